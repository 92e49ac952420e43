' Builds a two-section balance report in a flexible grid from OLE DB queries, then lets the user
' sort, copy, export, print and drill into it. LoadReport fills the grid and records the first and
' last data row of each section in psaida/usaida and pentrada/uentrada, and the sort handlers
' depend on those fields. ResizeGridColumns lays out the columns whenever the grid changes size.
' Radio buttons and date edits reload the report only after the Load handler sets paginados. The
' PrintPage handler walks grid rows from linhainicial and keeps resposta2 as the page count across
' calls, so both are reset before each print or preview.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid

Public Class ReportForm10

    ''' <summary>
    ''' Next grid row to print; PrintPage advances it after each drawn row so the next page resumes
    ''' there, and it restarts at 1 to skip the fixed header row.
    ''' </summary>
    Dim linhainicial As Integer
    ''' <summary>
    ''' Number of the page being printed, incremented once per PrintPage call and reset to 0 when
    ''' the document ends or a new print starts.
    ''' </summary>
    Dim resposta2 As Integer
    ''' <summary>
    ''' Stays False until the first load in the Load handler finishes, so TextChanged and
    ''' CheckedChanged events raised while the form is being set up do not reload the report.
    ''' </summary>
    Dim paginados As Boolean
    ''' <summary>
    ''' First and last data row of the first section; LoadReport starts them at 0 and -1 so the sort
    ''' guard usaida &gt;= psaida fails when that section is not built.
    ''' </summary>
    Dim psaida As Integer
    Dim usaida As Integer
    ''' <summary>
    ''' Same pair of bounds for the second section, with the same 0 and -1 starting values.
    ''' </summary>
    Dim pentrada As Integer
    Dim uentrada As Integer
    ''' <summary>
    ''' Row under the mouse at the last MouseDown, read by DetailsButton; values of 0 or below mean
    ''' no data row.
    ''' </summary>
    Dim linhacmenu As Integer

    ''' <summary>
    ''' Rebuilds the grid from scratch: an optional first section with amounts credito minus custo,
    ''' an optional second with custo minus credito, then an optional balance row. Each built
    ''' section ends with its total row and a blank row.
    ''' </summary>
    Public Sub LoadReport()

        ' rstdebito lists the records to report, and rstcusto1 is reopened for each record to
        ' fetch its two sums for the chosen date range.
        Dim rstcusto1, rstdebito As OleDbDataReader
        Dim custo As Double = Nothing
        Dim credito As Double = Nothing
        Dim inv_body As Integer

        'Variáveis para guardar a quantidade total
        Dim quantidadetotal As Double = Nothing
        ' quantidadetotal accumulates the first section's amounts and quantidadeentrada the
        ' second's; both feed the final balance.
        Dim quantidadeentrada As Double = Nothing
        Dim cstyleheader As C1.Win.C1FlexGrid.CellStyle
        Dim csredres As C1.Win.C1FlexGrid.CellStyle

        Try
            Dim MyFontItalic As New Font("Segoe UI", 10, FontStyle.Italic)

            Dim MyFontBoldUnder As New Font("Segoe UI", 14, FontStyle.Underline Or FontStyle.Bold)

            Dim MyFontBold As New Font("Segoe UI", 12, FontStyle.Bold)

            Dim MyFont As New Font("Segoe UI", 10, FontStyle.Regular)

            Dim FontResumo As Font = New Font("Segoe UI", 10, FontStyle.Bold)

            With ResultGrid
                Cursor = Cursors.WaitCursor
                ' Keeps only the fixed header row, so every call starts from an empty body.
                .Rows.Count = 1
                ' The section bounds are reset so that a section skipped on this call cannot be
                ' sorted using rows left over from the previous call.
                psaida = 0
                usaida = -1
                pentrada = 0
                uentrada = -1

                cstyleheader = .Styles.Add("StyleBrancoHead")
                cstyleheader.BackColor = Color.Khaki
                cstyleheader.Font = New Font(StringResources.GetString(587017616), 11, FontStyle.Bold Or FontStyle.Italic)

                csredres = .Styles.Add("ResumoCat")
                csredres.Font = New Font("Segoe UI", 10, FontStyle.Bold)

                ' The first section is built unless DailyRadio is checked.
                If DailyRadio.Checked = False Then

                    .AddItem(StringResources.GetString(587016722))

                    .SetCellStyle(.Rows.Count - 1, 0, cstyleheader)

                    ' The header just added is row 1, so the first data row is 2.
                    psaida = 2

                    ' The per-record queries below run on ActiveConnection while rstdebito is
                    ' still being read from Connection.
                    rstdebito = DataAccess.Connection.QueryReader(StringResources.GetString(587016936))

                    If rstdebito.HasRows() Then

                        Do While rstdebito.Read

                            ' Query text is assembled from resource strings, the current record's
                            ' key column and both dates formatted with the same resource pattern;
                            ' only its first row is read.
                            rstcusto1 = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587019616) & CStr(rstdebito(StringResources.GetString(587013685))) & StringResources.GetString(587018143) & Format(FromDateEdit.Value, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(ToDateEdit.Value, StringResources.GetString(587010004)) & StringResources.GetString(587017293))

                            If rstcusto1.HasRows Then
                                rstcusto1.Read()
                                ' Reset for each record so a null column counts as 0 instead of
                                ' carrying the previous record's value.
                                custo = 0
                                credito = 0

                                If IsDBNull(rstcusto1(StringResources.GetString(587019582))) = False Then custo = CDbl(rstcusto1(StringResources.GetString(587019582)))
                                If IsDBNull(rstcusto1(StringResources.GetString(587019535))) = False Then credito = CDbl(rstcusto1(StringResources.GetString(587019535)))

                                ' Records whose two sums are both zero get no row.
                                If custo <> 0 Or credito <> 0 Then

                                    ' The new row carries the record's name, the net amount
                                    ' formatted with two decimals and the record key; later code
                                    ' reads the amount back from column 1 and the key from column
                                    ' 3.
                                    ResultGrid.AddItem(CStr(rstdebito(StringResources.GetString(587012208))) & StringResources.GetString(587013637) & Format(credito - custo, "#,##0.00") & StringResources.GetString(587021309) & CStr(rstdebito(StringResources.GetString(587013685))))

                                    quantidadetotal = quantidadetotal + credito - custo

                                End If
                                ' Each inner reader is closed before the next record's query is
                                ' opened.
                                rstcusto1.Close()
                            End If

                        Loop

                        ' usaida is the last data row; if no record produced a row it equals
                        ' psaida - 1, which leaves both the percentage loop and the sort guard
                        ' empty.
                        usaida = .Rows.Count - 1
                        ' The total row sits at usaida + 1, which the percentage loop uses as its
                        ' divisor.
                        .AddItem(StringResources.GetString(587016870) & Format(quantidadetotal, "#,##0.00"))
                        .SetCellStyle(.Rows.Count - 1, 0, csredres)
                        .SetCellStyle(.Rows.Count - 1, 1, csredres)
                        ' Column 2 gets each row's share of the section total; amounts 30 and 70
                        ' with a total of 100 give 30.00 and 70.00. Amounts are parsed back from
                        ' their formatted text, and a zero total yields a non-finite quotient
                        ' rather than an exception.
                        For inv_body = psaida To usaida Step 1
                            .Item(inv_body, 2) = Format(CDbl(.Item(inv_body, 1)) / CDbl(.Item(usaida + 1, 1)) * 100, "#,##0.00")
                        Next

                    Else
                        ' With no records at all, both bounds point at psaida.
                        usaida = psaida

                    End If

                    ' Blank separator row; PrintPage turns it into an empty printed line.
                    .AddItem(String.Empty)

                End If

                'Bloco de codigo para os resumos das entradas 
                If MonthlyRadio.Checked = False Then

                    ' The second section is built unless MonthlyRadio is checked; its header
                    ' follows the first section's blank row, or lands on row 1 when that section
                    ' was skipped.
                    .AddItem(StringResources.GetString(587016892))

                    .SetCellStyle(.Rows.Count - 1, 0, cstyleheader)

                    'definindo a linha do inicio das entradas
                    pentrada = .Rows.Count

                    ' Same per-record query as the first section, run over the records returned by
                    ' a different resource query.
                    rstdebito = DataAccess.Connection.QueryReader(StringResources.GetString(587016841))

                    If rstdebito.HasRows() Then

                        Do While rstdebito.Read

                            rstcusto1 = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587019616) & CStr(rstdebito(StringResources.GetString(587013685))) & StringResources.GetString(587018143) & Format(FromDateEdit.Value, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(ToDateEdit.Value, StringResources.GetString(587010004)) & StringResources.GetString(587017293))

                            If rstcusto1.HasRows Then
                                rstcusto1.Read()
                                custo = 0
                                credito = 0

                                If IsDBNull(rstcusto1(StringResources.GetString(587019582))) = False Then custo = CDbl(rstcusto1(StringResources.GetString(587019582)))
                                If IsDBNull(rstcusto1(StringResources.GetString(587019535))) = False Then credito = CDbl(rstcusto1(StringResources.GetString(587019535)))

                                If custo <> 0 Or credito <> 0 Then

                                    ' The sign is reversed here: custo minus credito, so this
                                    ' section's amounts and total are positive when custo exceeds
                                    ' credito.
                                    ResultGrid.AddItem(CStr(rstdebito(StringResources.GetString(587012208))) & StringResources.GetString(587013637) & Format(custo - credito, "#,##0.00") & StringResources.GetString(587021309) & CStr(rstdebito(StringResources.GetString(587013685))))

                                    quantidadeentrada = quantidadeentrada + custo - credito

                                End If
                                rstcusto1.Close()
                            End If

                        Loop

                        ' Same bounds, total row and percentage pass as the first section, with
                        ' quantidadeentrada as the divisor.
                        uentrada = .Rows.Count - 1
                        .AddItem(StringResources.GetString(587017031) & Format(quantidadeentrada, "#,##0.00"))
                        .SetCellStyle(.Rows.Count - 1, 0, csredres)
                        .SetCellStyle(.Rows.Count - 1, 1, csredres)
                        For inv_body = pentrada To uentrada Step 1
                            .Item(inv_body, 2) = Format(CDbl(.Item(inv_body, 1)) / CDbl(.Item(uentrada + 1, 1)) * 100, "#,##0.00")
                        Next

                    Else

                        uentrada = pentrada

                    End If

                    .AddItem(String.Empty)

                End If

                ' The balance row is added only when YearlyRadio is checked: first-section total
                ' minus second-section total. For example, 500.00 - 320.00 gives 180.00.
                If YearlyRadio.Checked Then

                    'Imprimir o resumo
                    .AddItem(StringResources.GetString(587033300) & Format(quantidadetotal - quantidadeentrada, "#,##0.00"))
                    .SetCellStyle(.Rows.Count - 1, 0, csredres)
                    .SetCellStyle(.Rows.Count - 1, 1, csredres)

                End If

                ' Column widths depend on the row count, so they are recomputed after filling.
                ResizeGridColumns()
                .Focus()
            End With

        Catch ex As Exception
            ' Any failure, including a query error, is reported and leaves the rows added so far
            ' in the grid.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Cursor = Cursors.Default
            ' Both connections are closed whether or not the load succeeded.
            DataAccess.Connection.CloseConnection()
            DataAccess.ActiveConnection.CloseConnection()
        End Try


    End Sub

    ''' <summary>
    ''' Gives column 1 20% and column 2 17% of the grid width, and column 0 the rest minus 4 pixels,
    ''' minus the scroll bar width as well when the rows would overflow. A 1000-wide grid gets 200
    ''' and 170, leaving 626 for column 0 without a scroll bar.
    ''' </summary>
    Public Sub ResizeGridColumns()
        Dim temp As Single = 0
        With ResultGrid
            temp = .Width / 100
            .Cols(1).Width = 20 * temp
            .Cols(2).Width = 17 * temp
            ' Estimates content height as the body rows at their minimum height plus the 30-pixel
            ' header height set below.
            If (((.Rows.Count - 1) * .Rows.MinSize) + 30) < .Height Then
                .Cols(0).Width = .Width - .Cols(1).Width - .Cols(2).Width - 4
            Else
                .Cols(0).Width = .Width - .Cols(1).Width - .Cols(2).Width - 4 - SystemInformation.VerticalScrollBarWidth
            End If
            .Rows(0).Height = 30
        End With
    End Sub

    ''' <summary>
    ''' Limits both date edits to an inclusive range built from resource strings combined with the
    ''' data source name, shows that full range, loads once, and only then enables automatic
    ''' reloads.
    ''' </summary>
    Private Sub ReportForm10_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Dim datamin, datamax As Object

            datamin = CDate(StringResources.GetString(587009087) & ReportDataBridge.DataSourceName & String.Empty)
            datamax = CDate(StringResources.GetString(587009034) & ReportDataBridge.DataSourceName & String.Empty)

            FromDateEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(datamin, datamax, True, True))
            ToDateEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(datamin, datamax, True, True))

            ' Setting Text raises TextChanged, but paginados is still False, so these assignments
            ' do not trigger extra loads.
            FromDateEdit.Text = datamin
            ToDateEdit.Text = datamax

            LoadReport()

            ' If anything above throws, paginados stays False and only RefreshButton reloads the
            ' report.
            paginados = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ResultGrid_CursorChanged(sender As Object, e As EventArgs) Handles ResultGrid.CursorChanged

    End Sub

    Private Sub ResultGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles ResultGrid.MouseDown
        ' MouseRow is -1 when the pointer is not over a row.
        linhacmenu = ResultGrid.MouseRow
    End Sub

    Private Sub ResultGrid_SizeChanged(sender As Object, e As EventArgs) Handles ResultGrid.SizeChanged
        ' Keeps the column proportions as the form resizes.
        ResizeGridColumns()
    End Sub

    'Sair
    Private Sub ExitMenuItem_Click(sender As Object, e As EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Menu items reuse the button handlers so both paths behave alike.
    ''' </summary>
    Private Sub SortAmountMenuItem_Click(sender As Object, e As EventArgs) Handles SortAmountMenuItem.Click
        Call SortAmountButton_Click(sender, e)
    End Sub

    Private Sub SortNameMenuItem_Click(sender As Object, e As EventArgs) Handles SortNameMenuItem.Click
        Call SortNameButton_Click(sender, e)
    End Sub

    Private Sub YearlyRadio_CheckedChanged(sender As Object, e As EventArgs) Handles YearlyRadio.CheckedChanged
        ' CheckedChanged also fires for the radio being unchecked; the Checked test makes only the
        ' newly selected one retitle the form and reload.
        If YearlyRadio.Checked Then
            TitleLabel.Text = "Histórico do Artigo Seleccionado"
            Text = "Histórico do Artigo Seleccionado"

            If paginados Then
                LoadReport()
            End If
        End If
    End Sub

    Private Sub MonthlyRadio_CheckedChanged(sender As Object, e As EventArgs) Handles MonthlyRadio.CheckedChanged
        If MonthlyRadio.Checked Then
            TitleLabel.Text = StringResources.GetString(587055849)
            Text = StringResources.GetString(587055849)

            If paginados Then
                LoadReport()
            End If
        End If
    End Sub

    Private Sub DailyRadio_CheckedChanged(sender As Object, e As EventArgs) Handles DailyRadio.CheckedChanged
        If DailyRadio.Checked Then
            TitleLabel.Text = "Histórico Total dos  Artigos"
            Text = "Histórico Total dos  Artigos"

            If paginados Then
                LoadReport()
            End If
        End If
    End Sub

    Private Sub FromDateEdit_TextChanged(sender As Object, e As EventArgs) Handles FromDateEdit.TextChanged
        ' Each date change reloads the whole report once the form has loaded.
        If paginados Then
            LoadReport()
        End If
    End Sub

    Private Sub ToDateEdit_TextChanged(sender As Object, e As EventArgs) Handles ToDateEdit.TextChanged
        If paginados Then
            LoadReport()
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the selection corners as cursor and selection extent, then copies the grid's Clip
    ''' text for that block. Clipboard.SetText throws on an empty string, which the Catch reports.
    ''' </summary>
    Private Sub CopyButton_Click(sender As Object, e As EventArgs) Handles CopyButton.Click
        Dim groupClip As String
        With ResultGrid
            Try
                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2
                groupClip = .Clip
                Clipboard.SetText(groupClip)
            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Try
        End With
    End Sub

    ''' <summary>
    ''' Exports the visible cells, header row included, to the chosen file; the format follows the
    ''' dialog's FilterIndex, and a cancelled dialog or an empty name does nothing.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        Dim file As String
        Try

            With SaveFileDialogInstance
                .Filter = "Excel|*.xls"
                .FilterIndex = 1
                If .ShowDialog() <> DialogResult.OK Then
                    Exit Sub
                End If
                file = .FileName

                If file = String.Empty Then
                    Exit Sub
                End If

                Select Case .FilterIndex
                    Case Is = 1
                        ResultGrid.SaveGrid(String.Empty & file & String.Empty, FileFormatEnum.Excel, C1.Win.C1FlexGrid.FileFlags.VisibleOnly Or C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
                    Case Is = 2
                        ResultGrid.SaveGrid(String.Empty & file & String.Empty, FileFormatEnum.TextCustom, C1.Win.C1FlexGrid.FileFlags.VisibleOnly Or C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
                End Select
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub FormsMenuItem_Click(sender As Object, e As EventArgs) Handles FormsMenuItem.Click
        My.Forms.SettingsForm.Show()
    End Sub

    Private Sub PreviewMenuItem_Click(sender As Object, e As EventArgs) Handles PreviewMenuItem.Click

        Try

            ' Counters are reset before the dialog so PrintPage starts at grid row 1 and page 1,
            ' even if an earlier print stopped midway.
            linhainicial = 1
            resposta2 = 0

            With PrintDialogInstance
                .AllowSomePages = False
                .AllowSelection = False
                .AllowPrintToFile = False

                If .ShowDialog <> DialogResult.Cancel Then
                    ReportDocument.PrinterSettings = PrintDialogInstance.PrinterSettings
                    PrintPreviewDialogInstance.Document = ReportDocument
                    ' The preview takes the main form's size and is placed at the screen origin.
                    PrintPreviewDialogInstance.Width = My.Forms.MainForm2.Width
                    PrintPreviewDialogInstance.Height = My.Forms.MainForm2.Height
                    PrintPreviewDialogInstance.Left = 0
                    PrintPreviewDialogInstance.Top = 0
                    PrintPreviewDialogInstance.ShowDialog()
                End If
            End With

        Catch ex As Exception
            MessageBox.Show("Problema na impressão " & ex.Message & "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Same counter reset and printer dialog as the preview, but the pages go straight to the
    ''' printer.
    ''' </summary>
    Private Sub PrintMenuItem_Click(sender As Object, e As EventArgs) Handles PrintMenuItem.Click

        Try

            linhainicial = 1
            resposta2 = 0

            With PrintDialogInstance
                .AllowSomePages = False
                .AllowSelection = False
                .AllowPrintToFile = False

                If .ShowDialog <> DialogResult.Cancel Then
                    ReportDocument.PrinterSettings = PrintDialogInstance.PrinterSettings
                    ReportDocument.Print()
                End If
            End With

        Catch ex As Exception
            MessageBox.Show("Problema na impressão " & ex.Message & "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Draws one page per call: title, report header, column headings, then grid rows from
    ''' linhainicial until the vertical limit is reached. It sets HasMorePages so the print system
    ''' calls it again for the remaining rows.
    ''' </summary>
    Private Sub ReportDocument_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles ReportDocument.PrintPage

        Dim linha As Integer
        Dim usc As Integer
        Dim iremtransferir As String = String.Empty
        Dim MyFont As Font = Nothing
        Dim MyFontBold As Font = Nothing
        Dim MyFontItalic As Font = Nothing
        Dim MyFontBoldHead As Font = Nothing
        Dim MyFontBold2 As Font = Nothing
        Dim MyFontBodyColor As Font = Nothing

        Try
            Cursor = Cursors.WaitCursor

            ' Body fonts take their face and size from stored application settings, falling back
            ' to defaults when no value is stored.
            MyFont = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Segoe UI"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Regular)

            MyFontBold = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Segoe UI"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Bold)

            MyFontItalic = New Font("Segoe UI", 8, FontStyle.Italic)

            MyFontBoldHead = New Font("Segoe UI", 14, FontStyle.Regular)

            MyFontBold2 = New Font("Segoe UI", 12, FontStyle.Bold Or FontStyle.Underline)

            MyFontBodyColor = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Segoe UI"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Bold Or FontStyle.Underline)

            Dim altura_da_linha As SizeF = e.Graphics.MeasureString("A", MyFont)
            Dim alturalinha As Integer = CInt(altura_da_linha.Height)

            '-- Margens ajustáveis
            Dim margem_sup As Integer = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021192), StringResources.GetString(587021208))) * 3.94)
            ' Both margins are stored settings scaled by 3.94 into drawing units.
            Dim margem_esq As Integer = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587020385), StringResources.GetString(587021236))) * 3.94)

            linha = margem_sup

            Dim FinalHorizontal As Integer, FinalVertical As Integer


            ' The right edge and the bottom limit are fixed per orientation; FinalVertical also
            ' decides when a page break happens.
            If ReportDocument.DefaultPageSettings.Landscape = False Then
                FinalHorizontal = 764
                FinalVertical = 1070
            Else
                FinalHorizontal = 1091
                FinalVertical = 727
            End If


            Dim uu As Integer = FinalHorizontal - margem_esq

            e.Graphics.DrawString(TitleLabel.Text, MyFontBoldHead, Brushes.Black, margem_esq, linha)

            linha = linha + CInt(e.Graphics.MeasureString("A", MyFontBoldHead).Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader & StringResources.GetString(587020369) & ReportDataBridge.DataSourceName, MyFontBold2, Brushes.Black, margem_esq, linha)
            linha = linha + (2 * CInt(e.Graphics.MeasureString("A", MyFontBold2).Height))

            ' uu is the usable width; the name column ends at uuu, 64% into it, and amounts are
            ' right-aligned at u, 20% further on. With margem_esq 79 in portrait: uu is 685, uuu
            ' is 79 + 438 = 517, and u is 517 + 137 = 654.
            Dim uuu As Integer = margem_esq + CInt(uu / 100 * 64)
            Dim u As Integer = uuu + CInt(uu / 100 * 20)

            e.Graphics.DrawString(StringResources.GetString(587012208), MyFontBodyColor, Brushes.Black, margem_esq, linha)
            e.Graphics.DrawString(StringResources.GetString(587033380), MyFontBodyColor, Brushes.Black, u - e.Graphics.MeasureString(StringResources.GetString(587033380), MyFontBodyColor).Width, linha)
            e.Graphics.DrawString(StringResources.GetString(587055835), MyFontBodyColor, Brushes.Black, FinalHorizontal - e.Graphics.MeasureString(StringResources.GetString(587055835), MyFontBodyColor).Width, linha)
            linha = CInt(linha + (1.5 * alturalinha))


            ' resposta2 becomes the number of this page, shown in the footer.
            resposta2 += 1

            Dim xrec As C1.Win.C1FlexGrid.C1FlexGrid

            xrec = ResultGrid
            For lcont = linhainicial To xrec.Rows.Count - 1

                ' Blank rows only advance the line and leave linhainicial unchanged.
                If CStr(xrec(lcont, 0)) = String.Empty Then

                    linha = linha + alturalinha

                Else

                    ' Searches from full length down for the longest prefix of the name whose
                    ' scaled width stays below the scaled name-column width minus one; the fitted
                    ' text is drawn in place of the full name.
                    For usc = CStr(xrec(lcont, 0)).Length To 1 Step -1
                        If CInt(e.Graphics.MeasureString(CStr(xrec(lcont, 0)).Substring(0, usc), MyFont).Width / 3.94) < CInt((uuu - margem_esq) / 3.94) - 1 Then
                            iremtransferir = CStr(xrec(lcont, 0)).Substring(0, usc)
                            Exit For
                        End If
                    Next

                    ' Rows without a key in column 3, such as section headers, totals and the
                    ' balance, print in bold; data rows print in the regular font.
                    If CStr(xrec(lcont, 3)) = String.Empty Then
                        e.Graphics.DrawString(iremtransferir, MyFontBold, Brushes.Black, margem_esq, linha)
                        e.Graphics.DrawString(Format(xrec(lcont, 1), "#,##0.00"), MyFontBold, Brushes.Black, u - e.Graphics.MeasureString(Format(xrec(lcont, 1), "#,##0.00"), MyFontBold).Width, linha)
                        e.Graphics.DrawString(Format(xrec(lcont, 2), "#,##0.00"), MyFontBold, Brushes.Black, FinalHorizontal - e.Graphics.MeasureString(Format(xrec(lcont, 2), "#,##0.00"), MyFontBold).Width, linha)

                    Else
                        e.Graphics.DrawString(iremtransferir, MyFont, Brushes.Black, margem_esq, linha)
                        e.Graphics.DrawString(Format(xrec(lcont, 1), "#,##0.00"), MyFont, Brushes.Black, u - e.Graphics.MeasureString(Format(xrec(lcont, 1), "#,##0.00"), MyFont).Width, linha)
                        e.Graphics.DrawString(Format(xrec(lcont, 2), "#,##0.00"), MyFont, Brushes.Black, FinalHorizontal - e.Graphics.MeasureString(Format(xrec(lcont, 2), "#,##0.00"), MyFont).Width, linha)

                    End If

                    linha = linha + alturalinha

                    ' Saved after each drawn row so the next PrintPage call continues with the
                    ' following row.
                    linhainicial = lcont + 1

                    ' The page is full: the footer is drawn below the limit, another page is
                    ' requested, and the handler returns with the counters kept.
                    If linha >= FinalVertical Then

                        e.Graphics.DrawString(StringResources.GetString(587013732), MyFontItalic, Brushes.Black, margem_esq, FinalVertical + 25)
                        e.Graphics.DrawString(StringResources.GetString(587020429) & CStr(resposta2), MyFontItalic, Brushes.Black, FinalHorizontal - e.Graphics.MeasureString(StringResources.GetString(587020429) & CStr(resposta2), MyFontItalic).Width, FinalVertical + 25)

                        e.HasMorePages = True

                        Exit Sub

                    End If
                End If

            Next lcont

            e.Graphics.DrawString(StringResources.GetString(587013732), MyFontItalic, Brushes.Black, margem_esq, FinalVertical + 25)
            e.Graphics.DrawString(StringResources.GetString(587020429) & CStr(resposta2), MyFontItalic, Brushes.Black, FinalHorizontal - e.Graphics.MeasureString(StringResources.GetString(587020429) & CStr(resposta2), MyFontItalic).Width, FinalVertical + 25)

            ' End of document: the counters are reset so the next print or preview starts again
            ' from row 1 and page 1.
            e.HasMorePages = False
            linhainicial = 1
            resposta2 = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Cursor = Cursors.Default
            ' Fonts are created on each page, so every call disposes them, including after an
            ' error.
            If MyFont IsNot Nothing Then MyFont.Dispose()
            If MyFontBold IsNot Nothing Then MyFontBold.Dispose()
            If MyFontItalic IsNot Nothing Then MyFontItalic.Dispose()
            If MyFontBoldHead IsNot Nothing Then MyFontBoldHead.Dispose()
            If MyFontBold2 IsNot Nothing Then MyFontBold2.Dispose()
            If MyFontBodyColor IsNot Nothing Then MyFontBodyColor.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Opens the movements form for the row last pressed, but only when that row is a data row with
    ''' a key in column 3; the row name goes into the search box and the key is passed to
    ''' LoadMovements.
    ''' </summary>
    Private Sub DetailsButton_Click(sender As Object, e As EventArgs) Handles DetailsButton.Click
        Try

            If linhacmenu > 0 Then
                If CStr(ResultGrid(linhacmenu, 3)) <> String.Empty Then

                    My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
                    My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
                    My.Forms.MovementsForm.Text = StringResources.GetString(587020583)
                    My.Forms.MovementsForm.Show()

                    With ResultGrid
                        ' SelectedText inserts the name at the text box's current selection,
                        ' replacing any selected text.
                        My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(.Item(linhacmenu, 0))
                        My.Forms.MovementsForm.LoadMovements(CStr(.Item(linhacmenu, 3)))
                    End With
                End If

            End If
        Catch ex As Exception
            MessageBox.Show("Problema na impressão " & ex.Message & "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ResultGrid_Click(sender As Object, e As EventArgs) Handles ResultGrid.Click

    End Sub

    Private Sub ResultGrid_MouseWheel(sender As Object, e As MouseEventArgs) Handles ResultGrid.MouseWheel
        ' Scrolls exactly one row per wheel event, whatever the size of Delta.
        With ResultGrid
            Select Case e.Delta
                Case Is < 0
                    .TopRow = .TopRow + 1
                Case Is > 0
                    .TopRow = .TopRow - 1
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Sorts each section's data rows separately by column 0 in ascending order, so headers, totals
    ''' and blank rows keep their places; a section whose bounds were left at 0 and -1 is skipped.
    ''' </summary>
    Private Sub SortNameButton_Click(sender As Object, e As EventArgs) Handles SortNameButton.Click

        Dim rng As C1.Win.C1FlexGrid.CellRange
        With ResultGrid
            If usaida >= psaida Then
                rng = .GetCellRange(psaida, 0, usaida, 0)
                .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, rng)
            End If

            If uentrada >= pentrada Then
                rng = .GetCellRange(pentrada, 0, uentrada, 0)
                .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, rng)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Same per-section sort, keyed on the percentage column 2.
    ''' </summary>
    Private Sub SortAmountButton_Click(sender As Object, e As EventArgs) Handles SortAmountButton.Click
        Dim rng As C1.Win.C1FlexGrid.CellRange
        With ResultGrid
            If usaida >= psaida Then
                rng = .GetCellRange(psaida, 2, usaida, 2)
                .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, rng)
            End If

            If uentrada >= pentrada Then
                rng = .GetCellRange(pentrada, 2, uentrada, 2)
                .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, rng)
            End If
        End With
    End Sub

    Private Sub CopyCellMenuItem_Click(sender As Object, e As EventArgs) Handles CopyCellMenuItem.Click
        Call CopyButton_Click(sender, e)
    End Sub

    Private Sub SaveMenuItem_Click(sender As Object, e As EventArgs) Handles SaveMenuItem.Click
        Call SaveButton_Click(sender, e)
    End Sub

    Private Sub PrintGridMenuItem_Click(sender As Object, e As EventArgs) Handles PrintGridMenuItem.Click
        Call PrintMenuItem_Click(sender, e)
    End Sub

    Private Sub DetailsMenuItem_Click(sender As Object, e As EventArgs) Handles DetailsMenuItem.Click
        Call DetailsButton_Click(sender, e)
    End Sub

    Private Sub ExitButton_Click(sender As Object, e As EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        ' Opens the help file named by a resource string at the topic with id "101".
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, "101")
    End Sub

    Private Sub RefreshButton_Click(sender As Object, e As EventArgs) Handles RefreshButton.Click
        ' Reloads regardless of paginados.
        Call LoadReport()
    End Sub

End Class
