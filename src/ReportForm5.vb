' Builds an income and expense summary for a chosen date range in a C1FlexGrid, then lets the user
' copy, export, print or open a row's movements. LoadReport walks the account list and then the
' expense list, sums each one's transactions between DateFrom and DateTo, and adds one row for
' each non-zero sum, plus section totals and a net line. The Load handler limits both date pickers
' to one year and fills them before the first load, and only then sets verdadeiro so that later
' date edits reload. Printing resumes across PrintPage calls through iPage and lPage, which the
' print handlers reset before each job. A mouse-down stores the row in mi, and the detail handler
' reads that row.
Imports System.Data.OleDb

Public Class ReportForm5
    ''' <summary>
    ''' Next grid row to print. PrintPage starts each page from it, and it is reset to 1 so that
    ''' header row 0 is never printed.
    ''' </summary>
    Dim iPage As Integer
    ''' <summary>
    ''' Page counter. PrintPage raises it before drawing each page, and the footer prints it.
    ''' </summary>
    Dim lPage As Integer
    ''' <summary>
    ''' Grid row under the pointer at the last mouse-down. The detail handler reads this value
    ''' instead of the grid's current row.
    ''' </summary>
    Dim mi As Integer
    ''' <summary>
    ''' Stays False until the first load in the Load handler finishes, so setting DateFrom.Text and
    ''' DateTo.Text there does not start extra loads through the TextChanged handlers.
    ''' </summary>
    Dim verdadeiro As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from nothing. The outer list is read through DataAccess.Connection while
    ''' each inner transaction query goes through DataAccess.ActiveConnection, because the outer
    ''' reader is still being read while each inner query runs. Errors are shown in a message box
    ''' and are not passed to the caller.
    ''' </summary>
    Public Sub LoadReport()
        Try
            ' estilos e fontes
            Dim fontNormal As New System.Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Italic)
            Dim fontTitilo As New System.Drawing.Font("Microsoft Sans Serif", 14, FontStyle.Underline Or FontStyle.Bold)
            Dim fontSubTitilo As New System.Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            Dim fontNormalBold As New System.Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            Dim fontLinhaCabec As New System.Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Bold)

            Dim fl As C1.Win.C1FlexGrid.C1FlexGrid = Grid

            Me.Cursor = Windows.Forms.Cursors.WaitCursor

            ' Keeps only the fixed header row, so reloading after a date change replaces the old
            ' rows and does not add to them.
            fl.Rows.Count = 1


            Dim sTitilo As C1.Win.C1FlexGrid.CellStyle = fl.Styles.Add("TITLE")
            sTitilo.BackColor = System.Drawing.Color.Khaki
            sTitilo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11, FontStyle.Italic Or FontStyle.Bold)

            Dim totalLinha As C1.Win.C1FlexGrid.CellStyle = fl.Styles.Add("totallinhas")
            totalLinha.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Bold)

            ' despesatotal is the running sum for one account or expense and is reused in both
            ' sections. The two section totals build up across the whole load.
            Dim despesatotal As Double = 0
            Dim totaldespesas As Double = 0
            Dim totalReceita As Double = 0


            ' A string with no tabs fills only column 0, so section titles have no amount and no
            ' ID.
            fl.AddItem("RECEITAS")
            fl.SetCellStyle(fl.Rows.Count - 1, 0, sTitilo)

            'ESTE PRIMEIRO BLOCO EH PARA AS RECEITAS

            Dim qRead As OleDbDataReader = DataAccess.Connection.QueryReader(" select ID_CONTA,CONTA from conta  c  Order by  c.ID_CONTA ")
            If qRead.HasRows Then

                While qRead.Read

                    ' Fetches the transactions for the current list row, matched by its ID, whose
                    ' DT_FAC falls in the inclusive range. The dates are written into the query as
                    ' yyyy-MM-dd text.
                    Dim qReadTrans As OleDbDataReader = _
                                            DataAccess.ActiveConnection.QueryReader("select t.DESCRICAO,t.DEBITO ,t.CREDITO,t.ID_OPERACAO from transacao t" + _
                                            " where t.ID_CONTA_D='" & CStr(qRead(StringResources.GetString(587013685))) & "' and t.DT_FAC >='" & Format(DateFrom.Value, "yyyy-MM-dd") & "' and t.DT_FAC <='" & Format(DateTo.Value, "yyyy-MM-dd") & "'")


                    ' A row with no matching transactions adds no grid row at all.
                    If qReadTrans.HasRows Then
                        despesatotal = 0
                        While qReadTrans.Read

                            ' The sign depends on a value read from the account row. When it is 2
                            ' or 3, each transaction adds the first column minus the second;
                            ' otherwise it adds the second minus the first. For example, pairs
                            ' (100, 30) and (0, 20) give 50 in the first case and -50 otherwise.
                            If CInt(qRead(StringResources.GetString(587010788))) = 2 Or CInt(qRead(StringResources.GetString(587010788))) = 3 Then
                                despesatotal = despesatotal + CDbl(qReadTrans(StringResources.GetString(587006986))) - CDbl(qReadTrans(StringResources.GetString(587007039)))
                            Else
                                despesatotal = despesatotal + CDbl(qReadTrans(StringResources.GetString(587007039))) - CDbl(qReadTrans(StringResources.GetString(587006986)))
                            End If

                        End While


                        ' Compares the formatted text, so a sum that rounds to zero, such as
                        ' 0.004, is dropped as well as an exact zero.
                        If Format(despesatotal, "0.00") <> "0.00" Then
                            ' The cells are separated by tabs: name, amount, then the value that
                            ' DetailButton_Click passes to LoadMovements. Title, total and
                            ' blank rows leave the third cell empty, so they cannot be opened.
                            Grid.AddItem(CStr(qRead(StringResources.GetString(587012208))) & vbTab & _
                            Format(despesatotal, "0.00") & vbTab & CStr(qRead(StringResources.GetString(587013685))))
                            ' Adds the unrounded sum, so the section total can differ by a cent
                            ' from the sum of the displayed amounts.
                            totalReceita += despesatotal

                        End If
                    End If

                End While


                ' The total line is added only when the sum is non-zero. All its text sits in
                ' column 0, and column 1 only gets the bold style. Setting Row to 0 moves the
                ' cursor back to the header.
                If totalReceita <> 0 Then
                    Grid.AddItem("Total de Receitas " & Format(totalReceita, "0.00"))
                    fl.SetCellStyle(fl.Rows.Count - 1, 0, totalLinha)
                    fl.SetCellStyle(fl.Rows.Count - 1, 1, totalLinha)
                    Grid.Row = 0

                End If

            End If





            ' A blank row between the sections. It has no third cell, so the detail handler
            ' ignores it.
            Grid.AddItem(String.Empty)
            fl.AddItem("DESPESAS")
            fl.SetCellStyle(fl.Rows.Count - 1, 0, sTitilo)



            ' Reuses qRead for the expense list. Each expense goes through the same transaction
            ' query, keyed by the same column name as in the account section.
            qRead = DataAccess.Connection.QueryReader("SELECT d.ID_DESPESA,d.DESPESA  FROM" + _
                                   " despesa d  Order by d.ID_DESPESA")

            If qRead.HasRows Then

                While qRead.Read

                    Dim qReadTrans As OleDbDataReader = _
                                           DataAccess.ActiveConnection.QueryReader("select t.DESCRICAO,t.DEBITO ,t.CREDITO,t.ID_OPERACAO from transacao t" + _
                                           " where t.ID_CONTA_D='" & CStr(qRead(StringResources.GetString(587013685))) & "' and t.DT_FAC >='" & Format(DateFrom.Value, "yyyy-MM-dd") & "' and t.DT_FAC <='" & Format(DateTo.Value, "yyyy-MM-dd") & "'")


                    If qReadTrans.HasRows Then
                        despesatotal = 0
                        While qReadTrans.Read

                            ' Expenses always add the first column minus the second, with no
                            ' switch on type. For example, (100, 30) adds 70.
                            despesatotal = despesatotal + CDbl(qReadTrans(StringResources.GetString(587006986))) - CDbl(qReadTrans(StringResources.GetString(587007039)))

                        End While


                        ' Uses the same zero-rounding filter as the income section.
                        If Format(despesatotal, "0.00") <> "0.00" Then
                            Grid.AddItem(CStr(qRead(StringResources.GetString(587012208))) & vbTab & _
                            Format(despesatotal, "0.00") & vbTab & CStr(qRead(StringResources.GetString(587013685))))
                            totaldespesas += despesatotal

                        End If
                    End If


                End While


                ' The expense total line follows the same rules as the income total: added only
                ' when non-zero, with the cursor returned to the header.
                If totaldespesas <> 0 Then
                    Grid.AddItem("Total de Despesas " & Format(totaldespesas, "0.00"))
                    fl.SetCellStyle(fl.Rows.Count - 1, 0, totalLinha)
                    fl.SetCellStyle(fl.Rows.Count - 1, 1, totalLinha)
                    Grid.Row = 0

                End If

            End If




            ' A blank row, then the net line. This line is always added, even when both sections
            ' are empty.
            fl.AddItem(String.Empty)

            'linha do resultado
            fl.AddItem("TOTAL     " & Format(totalReceita - totaldespesas, "0.00"))
            fl.SetCellStyle(fl.Rows.Count - 1, 0, totalLinha)
            fl.SetCellStyle(fl.Rows.Count - 1, 1, totalLinha)


            ' Resized after filling, because whether to leave room for the scroll bar depends on
            ' the final row count.
            ResizeGridColumns()

            fl.Focus()
            fl = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Windows.Forms.Cursors.Default
            'LIBERTAR RECURSO
            DataAccess.Connection.CloseConnection()
            DataAccess.ActiveConnection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Gives column 1 one fifth of the grid width and column 0 the rest, less 4 pixels. The scroll
    ''' bar width is also taken away when the estimated height does not fit. For example, a width of
    ''' 500 gives relPosic 5, column 1 gets 100 and column 0 gets 396. The header row is then fixed
    ''' at 30, which matches the 30 in the height estimate.
    ''' </summary>
    Public Sub ResizeGridColumns()
        Dim relPosic As Single = 0
        Dim fl As C1.Win.C1FlexGrid.C1FlexGrid = Grid

        relPosic = fl.Width / 100


        fl.Cols(1).Width = 20 * relPosic

        ' Estimates the height as data rows times MinSize plus the header. For example, 20 rows
        ' with MinSize 20 give 19*20+30 = 410, which does not fit a 400-pixel grid, so the scroll
        ' bar width is taken away.
        If ((fl.Rows.Count - 1) * fl.Rows.MinSize) + 30 < fl.Height Then
            fl.Cols(0).Width = fl.Width - fl.Cols(1).Width - 4
        Else
            fl.Cols(0).Width = fl.Width - fl.Cols(1).Width - 4 - SystemInformation.VerticalScrollBarWidth
        End If


        'CORRIGIR REDIMENSIONAMENTO ALTURA DA CELULA
        fl.Rows(0).Height = 30

        fl = Nothing
    End Sub

    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads ReportDataBridge.DataSourceName as a year and sets the range from its first to its
    ''' last day. The day-first strings rely on CDate under the current culture. If parsing fails,
    ''' the catch runs before the load, verdadeiro stays False, and only the Refresh button can then
    ''' load data.
    ''' </summary>
    Private Sub ReportForm5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dataInf As Object = CDate("01/01/" & ReportDataBridge.DataSourceName & String.Empty)
            Dim dataSup As Object = CDate("31/12/" & ReportDataBridge.DataSourceName & String.Empty)

            ' The inclusive intervals keep both pickers within that single year.
            DateFrom.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(dataInf, dataSup, True, True))
            DateTo.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(dataInf, dataSup, True, True))

            ' These assignments fire TextChanged, but verdadeiro is still False, so LoadReport
            ' runs only once, at the next step.
            DateFrom.Text = CStr(dataInf)
            DateTo.Text = CStr(dataSup)


            LoadReport()
            ' From here on, every text change in either date picker reloads the grid.
            verdadeiro = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click follows the mouse-down that set mi, so it opens the row that was clicked.
    ''' </summary>
    Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DoubleClick
        DetailButton_Click(sender, e)
    End Sub

    Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseDown
        ' MouseRow is negative outside the rows. The range check in the detail handler rejects
        ' that value.
        mi = Grid.MouseRow
    End Sub

    ''' <summary>
    ''' Keeps the column split at 20/80 whenever the grid is resized.
    ''' </summary>
    Private Sub Grid_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SizeChanged
        ResizeGridColumns()
    End Sub

    ''' <summary>
    ''' Resets the selection to the same corner-to-corner range before reading Clip, which returns
    ''' the selected cells as text. An empty result makes Clipboard.SetText throw, and the catch
    ''' reports it.
    ''' </summary>
    Private Sub CopyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        Dim s As String
        Dim fl As C1.Win.C1FlexGrid.C1FlexGrid = Grid
        Try
            Dim bloco As C1.Win.C1FlexGrid.CellRange = fl.Selection
            fl.Row = bloco.r1
            fl.Col = bloco.c1
            fl.RowSel = bloco.r2
            fl.ColSel = bloco.c2
            s = fl.Clip
            Clipboard.SetText(s)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        fl = Nothing
    End Sub

    ''' <summary>
    ''' Filter index 1 writes an Excel file and index 2 writes custom text. A cancel or an empty
    ''' name returns without saving. IncludeFixedCells writes the header row, and VisibleOnly leaves
    ''' out hidden cells.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim s As String ' filename
        Try
            Dim dlg As System.Windows.Forms.SaveFileDialog = Me.SaveFileDialog
            dlg.Filter = "Microsoft Excel Files|*.xls|All Files|*.*"
            dlg.FilterIndex = 1
            If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            s = dlg.FileName
            If s = String.Empty Then Exit Sub ' nothing selected
            Select Case dlg.FilterIndex
                Case 1 ' binary Excel
                    Grid.SaveGrid(String.Empty & s & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.Excel, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly)
                Case 2
                    Grid.SaveGrid(String.Empty & s & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.TextCustom, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly)
            End Select
            dlg = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub OptionsMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsMenuItem.Click
        My.Forms.SettingsForm.Show()
    End Sub

    ''' <summary>
    ''' Resets the pagination state so the preview starts at row 1 and page 1. The preview then
    ''' draws its pages by raising PrintPage, sized to MainForm2 and placed at the top-left corner.
    ''' </summary>
    Private Sub PrintPreviewMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewMenuItem.Click
        Try

            iPage = 1
            lPage = 0

            ' Page ranges and selection printing are turned off because PrintPage always prints
            ' every row from iPage onward.
            PrintDialog.AllowSomePages = False
            PrintDialog.AllowSelection = False
            PrintDialog.AllowPrintToFile = False

            If PrintDialog.ShowDialog <> DialogResult.Cancel Then

                ' Print the document.
                PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
                PrintPreview.Document = PrintDocument


                PrintPreview.Width = My.Forms.MainForm2.Width
                PrintPreview.Height = My.Forms.MainForm2.Height

                PrintPreview.Left = 0
                PrintPreview.Top = 0
                PrintPreview.ShowDialog()

            End If
        Catch ex As Exception
            MessageBox.Show("Ocorreu o Seguinte Problema - " & ex.Message + "" _
                          , ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same reset as the preview. Print raises PrintPage until HasMorePages is False.
    ''' </summary>
    Private Sub PrintMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        Try

            iPage = 1
            lPage = 0

            PrintDialog.AllowSomePages = False
            PrintDialog.AllowSelection = False
            PrintDialog.AllowPrintToFile = False

            If PrintDialog.ShowDialog <> DialogResult.Cancel Then

                ' Print the document.
                PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
                PrintDocument.Print()
            End If
        Catch ex As Exception
            MessageBox.Show("Ocorreu o Seguinte Problema - " & ex.Message + "" _
                           , ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the heading block on every page and then the grid rows from iPage until the vertical
    ''' offset reaches lPage2. Then it draws the footer and asks for another page. Font and margin
    ''' settings are read with GetSetting, and each has a fallback default.
    ''' </summary>
    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles PrintDocument.PrintPage
        Dim fontNormal As System.Drawing.Font = Nothing
        Dim fontAssinatura As System.Drawing.Font = Nothing
        Dim fontTitilo As System.Drawing.Font = Nothing
        Dim fontSubTitilo As System.Drawing.Font = Nothing
        Dim fontSubTit As System.Drawing.Font = Nothing
        Dim fontNormalBold As System.Drawing.Font = Nothing
        Try

            Me.Cursor = Windows.Forms.Cursors.WaitCursor

            Dim lOffsetReal As Integer
            Dim lOffset As Integer
            Dim lPageWidth As Integer
            Dim lPage2 As Integer
            Dim SizeFloat As System.Drawing.SizeF


            Dim lineHeigth As Integer


            fontNormal = New System.Drawing.Font(GetSetting(StringResources.GetString(587006258), "PrimeirosPassos", "LetraNormal", "Microsoft Sans Serif"), CSng(GetSetting(StringResources.GetString(587006258), "PrimeirosPassos", "Tamanho", "10")), FontStyle.Regular)
            fontAssinatura = New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Italic)

            fontTitilo = New System.Drawing.Font("Microsoft Sans Serif", 14, FontStyle.Regular)
            fontSubTitilo = New System.Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Underline Or FontStyle.Bold)
            fontSubTit = New System.Drawing.Font("Microsoft Sans Serif", 11, FontStyle.Regular)


            fontNormalBold = New System.Drawing.Font(GetSetting(StringResources.GetString(587006258), "PrimeirosPassos", "LetraNormal", "Microsoft Sans Serif"), CSng(GetSetting(StringResources.GetString(587006258), "PrimeirosPassos", "Tamanho", "10")), FontStyle.Bold Or FontStyle.Underline)

            SizeFloat = e.Graphics.MeasureString(StringResources.GetString(587021245), fontNormal)
            ' Line height is measured from a sample string and rounded to Integer on assignment.
            lineHeigth = SizeFloat.Height

            ' The margins are multiplied by 3.94. The default top margin of 0.5 gives 1.97, stored
            ' as 2. The left margin of 10 plus 5 gives 59.1, stored as 59.
            Dim inicioVertical As Integer = CSng(GetSetting(StringResources.GetString(587006258), "PrimeirosPassos", "TopMargem", "0.5")) * 3.94
            lOffset = (CDbl(GetSetting(StringResources.GetString(587006258), "PrimeirosPassos", "LeftMargem", "10")) + 5) * 3.94
            lOffsetReal = inicioVertical

            '3,94 ponts = 1mm

            If PrintDocument.DefaultPageSettings.Landscape = False Then
                ' lPageWidth is the right edge used for right-aligned text. lPage2 is the vertical
                ' limit that ends a page, and the footer is drawn at lPage2 + 25.
                lPageWidth = 749
                lPage2 = 1070
            Else
                lPageWidth = 1111
                lPage2 = 727
            End If

            Dim nm As Integer = (lPageWidth - (lOffset))
            'cabecalho

            e.Graphics.DrawString(StringResources.GetString(587056941), fontTitilo, Brushes.Black, lOffset, lOffsetReal)

            SizeFloat = e.Graphics.MeasureString(StringResources.GetString(587021245), fontTitilo)

            ' Moves down by the title font's line height.
            lOffsetReal += CInt(SizeFloat.Height)

            'tipo de minuto
            e.Graphics.DrawString("Mapa de despesa e Receitas do " & DateFrom.Text & " a " & DateTo.Text & "" _
                                       , fontNormal, Brushes.Black, lOffset, lOffsetReal)

            SizeFloat = e.Graphics.MeasureString(StringResources.GetString(587021245), fontNormal)

            lOffsetReal += 1 * CInt(SizeFloat.Height)

            ' titulo nome

            e.Graphics.DrawString(ReportDataBridge.ReportHeader & StringResources.GetString(587020369) & ReportDataBridge.DataSourceName, fontSubTitilo, Brushes.Black, lOffset, lOffsetReal)

            SizeFloat = e.Graphics.MeasureString(StringResources.GetString(587021245), fontSubTitilo)
            ' Leaves two subtitle lines of space before the column headings.
            lOffsetReal += 2 * CInt(SizeFloat.Height)


            e.Graphics.DrawString("Banco Ja Imprecsa Assim", fontNormalBold, Brushes.Black, lOffset, lOffsetReal)
            ' Right-aligned: starting at lPageWidth minus the measured width makes the text end at
            ' lPageWidth.
            e.Graphics.DrawString(StringResources.GetString(587060357), fontNormalBold, Brushes.Black, lPageWidth - e.Graphics.MeasureString(StringResources.GetString(587060357), fontNormalBold).Width, lOffsetReal)

            ' Adds one and a half lines. A lineHeigth of 16 adds 24.
            lOffsetReal = lOffsetReal + (3 / 2) * lineHeigth

            ' Raised before the rows, so the first page is numbered 1 after the handlers reset
            ' lPage to 0.
            lPage += 1

            With Me.Grid

                ' Starting at iPage makes each page continue where the previous one stopped.
                For idx As Integer = iPage To .Rows.Count - 1

                    e.Graphics.DrawString(CStr(.Item(idx, 0)), fontNormal, Brushes.Black, lOffset, lOffsetReal)
                    ' The amount column is formatted with two decimals and right-aligned, the same
                    ' way as the heading on the right.
                    e.Graphics.DrawString(Format(.Item(idx, 1), "0.00"), fontNormal, Brushes.Black, lPageWidth - e.Graphics.MeasureString(Format(.Item(idx, 1), "0.00"), fontNormal).Width, lOffsetReal)

                    lOffsetReal = lOffsetReal + lineHeigth
                    ' Set before the page-break check, so the next page starts at the row after
                    ' the last one drawn.
                    iPage = idx + 1


                    ' The page ends after the row that reaches lPage2. In portrait with lineHeigth
                    ' 16, a row drawn at 1060 moves the offset to 1076, which is at least 1070, so
                    ' the next page starts with the following row.
                    If lOffsetReal >= lPage2 Then
                        e.Graphics.DrawString("Rita Almeida", fontAssinatura, Brushes.Black, lOffset, lPage2 + 25)
                        e.Graphics.DrawString("Pag.: " & CStr(lPage), fontAssinatura, Brushes.Black, lPageWidth - e.Graphics.MeasureString("Pag.: " & CStr(lPage), fontAssinatura).Width, lPage2 + 25)
                        e.HasMorePages = True
                        ' Leaving here still runs Finally, so the fonts are disposed on every
                        ' page.
                        Exit Sub
                    End If
                Next
                e.Graphics.DrawString("Rita Almeida", fontAssinatura, Brushes.Black, lOffset, lPage2 + 25)
                e.Graphics.DrawString("Pag.: " & CStr(lPage), fontAssinatura, Brushes.Black, lPageWidth - e.Graphics.MeasureString("Pag.: " & CStr(lPage), fontAssinatura).Width, lPage2 + 25)

                ' The last page resets both counters, so the next job starts over even without the
                ' handlers' reset.
                e.HasMorePages = False
                iPage = 1
                lPage = 0

            End With

        Catch ex As Exception
            ' If an error is caught mid-page, HasMorePages was not set to True, so the job stops
            ' after this page.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Windows.Forms.Cursors.Default
            If fontNormal IsNot Nothing Then fontNormal.Dispose()
            If fontAssinatura IsNot Nothing Then fontAssinatura.Dispose()
            If fontTitilo IsNot Nothing Then fontTitilo.Dispose()
            If fontSubTitilo IsNot Nothing Then fontSubTitilo.Dispose()
            If fontSubTit IsNot Nothing Then fontSubTit.Dispose()
            If fontNormalBold IsNot Nothing Then fontNormalBold.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the movements of the row from the last mouse-down, not of the selected row. Only
    ''' account and expense rows carry an ID in the third cell.
    ''' </summary>
    Private Sub DetailButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailButton.Click
        ' Skips the header row, any mouse position outside the rows, and a row that a reload
        ' with fewer rows took away.
        If mi > 0 AndAlso mi < Grid.Rows.Count Then
            If CStr(Me.Grid.Item(mi, 2)) <> String.Empty Then
                My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
                My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
                My.Forms.MovementsForm.Text = "Contas"
                My.Forms.MovementsForm.Show()

                Dim fl As C1.Win.C1FlexGrid.C1FlexGrid = Grid

                ' Assigning SelectedText replaces only the selected part of the search box, or
                ' inserts at the caret. The row's ID then goes to LoadMovements.
                My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(fl.Item(mi, 0))
                My.Forms.MovementsForm.LoadMovements(CStr(fl.Item(mi, 2)))
                fl = Nothing
            End If
        End If

    End Sub

    Private Sub CopyMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
        CopyButton_Click(sender, e)
    End Sub

    Private Sub SaveMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveMenuItem.Click
        SaveButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Prints directly after the printer dialog, with no preview.
    ''' </summary>
    Private Sub ContextPrintMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextPrintMenuItem.Click
        PrintMenuItem_Click(sender, e)
    End Sub

    Private Sub ContextDetailMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextDetailMenuItem.Click
        DetailButton_Click(sender, e)
    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every text change reloads the grid, so typing a date can run several loads.
    ''' </summary>
    Private Sub DateFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateFrom.TextChanged
        If verdadeiro Then LoadReport()
    End Sub

    Private Sub DateTo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTo.TextChanged
        If verdadeiro Then LoadReport()
    End Sub

    Private Sub Grid_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseWheel

        Dim fl As C1.Win.C1FlexGrid.C1FlexGrid = Grid

        ' Scrolls exactly one row for each wheel event, whatever the size of Delta.
        If e.Delta < 0 Then
            fl.TopRow += 1
        ElseIf e.Delta > 0 Then
            fl.TopRow -= 1
        End If

        fl = Nothing

    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

    End Sub

    Private Sub HelpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        Help.ShowHelp(Me, "3.0_Mestre_Conta.chm", HelpNavigator.TopicId, "40001")
    End Sub

    Private Sub RefreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        ' Reloads with the current dates, even before verdadeiro is set.
        LoadReport()
    End Sub
End Class
