' Builds and shows a ledger report for the account chosen in AccountCombo over the range set by
' FromDateEdit and ToDateEdit. BuildReport fills ReportGrid with a credits block, a debits block,
' their totals and a final net line. Changing the account or either date reruns BuildReport, and
' resizing the grid reruns ResizeColumns. The nLinhaGrade fields record where each block starts
' and ends, so the sort handlers can reorder rows inside a block, and nLinhaStart remembers the
' row last pressed for the detail view. Printing goes through PrintDocument_PrintPage, which walks
' the grid rows page by page using PageNoPrint and PageNo, and the handlers that start a print job
' reset both fields first.
Imports C1.Win.C1FlexGrid

Public NotInheritable Class LedgerReportForm

    '===============================================================================================
    Private PageNo As Integer           'Current Page
    ''' <summary>
    ''' Grid row index where the next printed page resumes. It starts at 1, so row 0 is never
    ''' printed, and PrintPage moves it past each row it draws.
    ''' </summary>
    Private PageNoPrint As Integer

    Private bImpressao As Boolean

    ''' <summary>
    ''' Grid row under the mouse at the last MouseDown; OpenDetailButton_Click reads it to choose
    ''' the entry to open.
    ''' </summary>
    Private nLinhaStart As Integer

    ''' <summary>
    ''' nLinhaGrade1 and nLinhaGrade2 are the first and last rows of the credits block, and
    ''' nLinhaGrade3 and nLinhaGrade4 those of the debits block. BuildReport sets them and the two
    ''' sort handlers use them as row bounds.
    ''' </summary>
    Private nLinhaGrade1 As Integer
    Private nLinhaGrade2 As Integer
    Private nLinhaGrade3 As Integer
    Private nLinhaGrade4 As Integer

    ''' <summary>
    ''' Rebuilds ReportGrid from scratch for the selected account and date range. One query lists
    ''' the entries, then a second query per entry fetches CREDITO_SALDO and CREDITO_COMP, whose
    ''' difference is the amount shown. The same pattern runs twice, first for credits and then for
    ''' debits, and each pass ends with a totals row.
    ''' </summary>
    Public Sub BuildReport()
        Dim dtrExtrato As OleDb.OleDbDataReader
        Dim dtrContaPagar As OleDb.OleDbDataReader
        Dim dblCreditoSaldo As Double = 0
        Dim dblCreditoComp As Double = 0
        Dim styHead As C1.Win.C1FlexGrid.CellStyle
        Dim styRodape As C1.Win.C1FlexGrid.CellStyle
        Dim dblTotalDebito As Double = 0
        Dim dblTotalLiquido As Double = 0

        Try

            With ReportGrid
                Me.Cursor = Cursors.WaitCursor

                ' Keeps only row 0 and drops the previous report, so repeated calls don't append
                ' to old rows.
                .Rows.Count = 1

                'Modified Style Header
                styHead = .Styles.Add(StringResources.GetString(587017603))
                styHead.BackColor = Color.Gold
                styHead.Font = New System.Drawing.Font(StringResources.GetString(587017616), 11, FontStyle.Bold Or FontStyle.Italic)

                ' The footer style is later applied to columns 0 and 1 of each totals row and of
                ' the net line.
                styRodape = .Styles.Add(StringResources.GetString(587016807))
                styRodape.Font = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)

                'ADD A ROW!!!
                '------------
                .AddItem(StringResources.GetString(587016722))
                ' This heading becomes row 1, so the first credit row added below is row 2, which
                ' is why nLinhaGrade1 is set to 2.
                .SetCellStyle(.Rows.Count - 1, 0, styHead)

                'carregar dados para créditos
                '----------------------
                nLinhaGrade1 = 2
                ' Lists the entries for field 1 of the selected combo item. Single quotes in that
                ' text are doubled so it fits inside the SQL string literal.
                dtrExtrato = DataAccess.Connection.QueryReader(StringResources.GetString(587033181) & _
                    Replace(AccountCombo.GetItemText(AccountCombo.SelectedIndex, 1), "'", "''") & _
                    StringResources.GetString(587028074))
                If dtrExtrato.HasRows Then
                    While (dtrExtrato.Read())
                        ' The per-entry lookup runs on DataAccess.ActiveConnection while
                        ' dtrExtrato is still open on DataAccess.Connection. NUMLANC is quoted the
                        ' same way, and both dates are formatted with one format resource to bound
                        ' the period.
                        dtrContaPagar = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587019616) & _
                                            Replace(CStr(dtrExtrato.Item("NUMLANC")), "'", "''") & StringResources.GetString(587018143) & _
                                            Format(FromDateEdit.Value, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & _
                                            Format(ToDateEdit.Value, StringResources.GetString(587010004)) & StringResources.GetString(587017293))
                        ' Only the first row of the lookup is read, and a NULL in either column
                        ' counts as 0.
                        If dtrContaPagar.HasRows = True Then
                            dtrContaPagar.Read()
                            dblCreditoSaldo = 0
                            dblCreditoComp = 0

                            If Not IsDBNull(dtrContaPagar.Item("CREDITO_SALDO")) Then dblCreditoSaldo = CDbl(dtrContaPagar.Item("CREDITO_SALDO"))
                            If Not IsDBNull(dtrContaPagar.Item("CREDITO_COMP")) Then dblCreditoComp = CDbl(dtrContaPagar.Item("CREDITO_COMP"))

                            ' An entry whose two amounts are both zero is left out of both the
                            ' grid and the total.
                            If (dblCreditoSaldo <> 0) Or (dblCreditoComp <> 0) Then
                                With ReportGrid
                                    ' Joined by the separator resource, this text puts DATALANC,
                                    ' the amount and NUMLANC into successive columns. The detail
                                    ' and print code rely on NUMLANC being in column 2.
                                    .AddItem(CStr(dtrExtrato.Item("DATALANC")) & StringResources.GetString(587013637) & Format((dblCreditoComp - dblCreditoSaldo), StringResources.GetString(587020421)) & StringResources.GetString(587013637) & _
                                        CStr(dtrExtrato.Item("NUMLANC")))
                                    ' A credit is CREDITO_COMP minus CREDITO_SALDO. With saldo 100
                                    ' and comp 250, the row shows 150 and dblTotalLiquido grows by
                                    ' 150.
                                    dblTotalLiquido = dblTotalLiquido + dblCreditoComp - dblCreditoSaldo
                                End With
                            End If
                        End If
                        ' Closed on every iteration, including when the lookup had no rows, so no
                        ' reader is left open on ActiveConnection before the next lookup.
                        dtrContaPagar.Close()
                    End While

                    ' Last credit row. The totals row added next lies after this bound, so sorting
                    ' never moves it.
                    nLinhaGrade2 = .Rows.Count - 1

                    'FECHAMENTO DE CREDITOS
                    '----------------------
                    .AddItem(StringResources.GetString(587016870) & Format(dblTotalLiquido, StringResources.GetString(587020421)))
                    .SetCellStyle(.Rows.Count - 1, 0, styRodape)
                    .SetCellStyle(.Rows.Count - 1, 1, styRodape)

                Else
                    ' When the entry list is empty, the block bounds collapse to the single row 2.
                    nLinhaGrade2 = nLinhaGrade1
                End If

                ' Blank separator row. PrintPage skips a line for it without drawing anything.
                ReportGrid.AddItem(String.Empty)
                .AddItem(StringResources.GetString(587016892))
                .SetCellStyle(.Rows.Count - 1, 0, styHead)

                'LANÇAMENTOS DE DÉBITOS
                '---------------------
                nLinhaGrade3 = .Rows.Count
                ' Same flow as the credit pass, using a different entry query for the same
                ' account.
                dtrExtrato = DataAccess.Connection.QueryReader(StringResources.GetString(587033112) & _
                    Replace(AccountCombo.GetItemText(AccountCombo.SelectedIndex, 1), "'", "''") & _
                    StringResources.GetString(587028074))
                If dtrExtrato.HasRows Then
                    While (dtrExtrato.Read())
                        dtrContaPagar = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587019616) & _
                                            Replace(CStr(dtrExtrato.Item("NUMLANC")), "'", "''") & StringResources.GetString(587018143) & _
                                            Format(FromDateEdit.Value, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & _
                                            Format(ToDateEdit.Value, StringResources.GetString(587010004)) & StringResources.GetString(587017293))
                        If dtrContaPagar.HasRows = True Then
                            dtrContaPagar.Read()
                            dblCreditoSaldo = 0
                            dblCreditoComp = 0

                            If Not IsDBNull(dtrContaPagar.Item("CREDITO_SALDO")) Then dblCreditoSaldo = CDbl(dtrContaPagar.Item("CREDITO_SALDO"))
                            If Not IsDBNull(dtrContaPagar.Item("CREDITO_COMP")) Then dblCreditoComp = CDbl(dtrContaPagar.Item("CREDITO_COMP"))

                            If (dblCreditoSaldo <> 0) Or (dblCreditoComp <> 0) Then
                                With ReportGrid
                                    ' A debit takes the reverse sign, CREDITO_SALDO minus
                                    ' CREDITO_COMP. With saldo 100 and comp 60, the row shows 40
                                    ' and adds 40 to dblTotalDebito.
                                    .AddItem(CStr(dtrExtrato.Item("DATALANC")) & StringResources.GetString(587013637) & Format((dblCreditoSaldo - dblCreditoComp), StringResources.GetString(587020421)) & StringResources.GetString(587013637) & _
                                        CStr(dtrExtrato.Item("NUMLANC")))
                                    dblTotalDebito = dblTotalDebito + dblCreditoSaldo - dblCreditoComp
                                End With
                            End If
                        End If
                        dtrContaPagar.Close()
                    End While

                    nLinhaGrade4 = .Rows.Count - 1

                    'FECHAMENTO DEBITOS
                    '------------------
                    .AddItem(StringResources.GetString(587017031) & Format(dblTotalDebito, StringResources.GetString(587020421)))
                    .SetCellStyle(.Rows.Count - 1, 0, styRodape)
                    .SetCellStyle(.Rows.Count - 1, 1, styRodape)

                Else
                    ' When the debit list is empty, the block collapses to its start row.
                    nLinhaGrade4 = nLinhaGrade3
                End If

                .AddItem(String.Empty)
                ' The net line is dblTotalLiquido minus dblTotalDebito, so credits of 150 and
                ' debits of 40 give 110. A block with no rows leaves its total at 0.
                .AddItem(StringResources.GetString(587033300) & Format(dblTotalLiquido - dblTotalDebito, StringResources.GetString(587020421)))
                .SetCellStyle(.Rows.Count - 1, 0, styRodape)
                .SetCellStyle(.Rows.Count - 1, 1, styRodape)

                ' Column widths depend on the final row count, so sizing runs only after all rows
                ' are in.
                ResizeColumns()
                .Focus()
            End With

        Catch exErro As Exception
            ' Any failure is shown as a message, and the rows added before it stay in the grid.
            MessageBox.Show(exErro.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs on success or failure, restoring the cursor and closing both connections the
            ' two passes used.
            Me.Cursor = Cursors.Default
            DataAccess.Connection.CloseConnection()
            DataAccess.ActiveConnection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Fills AccountCombo with one item per CONTA_CADASTRO row, each made of two fields joined by
    ''' ';'. Field 1 is the value BuildReport puts into its queries, and field 0 is the name printed
    ''' in the page title.
    ''' </summary>
    Public Sub LoadAccounts()
        Dim dtrEmpresa As OleDb.OleDbDataReader = Nothing

        Try
            dtrEmpresa = DataAccess.Connection.QueryReader("SELECT Numero_Conta, nome_empresa FROM CONTA_CADASTRO")
            ' Old items are cleared only when the query returns rows; an empty result leaves the
            ' combo as it was.
            If dtrEmpresa.HasRows Then
                With AccountCombo
                    ' limpa itens
                    .ClearItems()
                    ' preenche combos
                    While (dtrEmpresa.Read())
                        .AddItem(CStr(dtrEmpresa(StringResources.GetString(587033757))) & ";" & CStr(dtrEmpresa(StringResources.GetString(587033444))))
                    End While
                End With

            End If

        Catch exErro As Exception
            MessageBox.Show(exErro.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Gives column 1 a fifth of the grid width and column 0 the rest, minus 4. When the rows would
    ''' overflow the grid height, column 0 also loses the vertical scrollbar width.
    ''' </summary>
    Public Sub ResizeColumns()
        Dim deWidth As Single = 0

        With ReportGrid

            ' A grid 500 wide gives deWidth 5 and column 1 a width of 100, which leaves 396 for
            ' column 0 when there is no scrollbar.
            deWidth = .Width / 100 'define a percentage value
            .Cols(1).Width = 20 * deWidth

            'verify if exists scroll
            If (.Rows.Count - 1) * .Rows.MinSize + 30 < .Height Then
                .Cols(0).Width = .Width - .Cols(1).Width - 4
            Else
                .Cols(0).Width = .Width - .Cols(1).Width - 4 - SystemInformation.VerticalScrollBarWidth
            End If

            'Set other rows
            .Rows(0).Height = 30

        End With
    End Sub


    '================================================================================================
    '                  =============  EVENTOS ===========
    '================================================================================================
    Private Sub LedgerReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dMinDate As Object
        Dim dMaxDate As Object

        Try

            ' Both bounds are built from resource text plus ReportDataBridge.DataSourceName and
            ' must convert with CDate. If they don't, the Catch shows the error and the rest of
            ' Load is skipped.
            dMinDate = CDate(StringResources.GetString(587009087) & ReportDataBridge.DataSourceName & String.Empty)
            dMaxDate = CDate(StringResources.GetString(587009034) & ReportDataBridge.DataSourceName & String.Empty)

            ' Each date edit accepts only values inside this interval, with both ends included.
            FromDateEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(dMinDate, dMaxDate, True, True))
            ToDateEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(dMinDate, dMaxDate, True, True))

            ' Setting these texts raises the TextChanged handlers, which rebuild only when
            ' AccountCombo already has text.
            FromDateEdit.Text = CStr(dMinDate)
            ToDateEdit.Text = CStr(dMaxDate)
            ' Accounts are loaded after the date bounds are set, and the combo's columns are then
            ' widened to the combo's own width.
            LoadAccounts()
            AccountCombo.DefColWidth = AccountCombo.Width
            AccountCombo.ColumnWidth = AccountCombo.Width

        Catch exErro As Exception
            MessageBox.Show(exErro.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    Private Sub ReportGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportGrid.Click

    End Sub
    Private Sub ReportGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ReportGrid.MouseDown

        ' The stored row lasts until the next press, so the detail command acts on the last row
        ' pressed, which need not be the selected one.
        nLinhaStart = ReportGrid.MouseRow

    End Sub
    Private Sub ReportGrid_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportGrid.SizeChanged
        ' Keeps the column split in step with the grid's new size.
        ResizeColumns()
    End Sub
    Private Sub AccountCombo_RowChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountCombo.RowChange
        ' Rebuilds only when the selected item has a non-empty field 1, the key used in the
        ' queries.
        If AccountCombo.GetItemText(AccountCombo.SelectedIndex, 1) <> String.Empty Then
            BuildReport()
        End If
    End Sub
    Private Sub AccountCombo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountCombo.TextChanged

    End Sub
    Private Sub FromDateEdit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromDateEdit.TextChanged
        ' Each change to the date text reruns the full query pass, provided the combo shows an
        ' account.
        If AccountCombo.Text <> String.Empty Then
            BuildReport()
        End If
    End Sub
    Private Sub ToDateEdit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToDateEdit.TextChanged
        If AccountCombo.Text <> String.Empty Then
            BuildReport()
        End If
    End Sub

    '==================================================================================
    '                       EVENTOS DE TOOLSTRIP
    '==================================================================================
    Private Sub CopyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        Dim S As String

        With ReportGrid
            Try
                ' Copies the selection's corners into Row, Col, RowSel and ColSel, so that Clip
                ' returns the text of exactly that range.
                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2

                ' Copy to Clipboard
                S = .Clip

                ' If the range yields an empty string, SetText raises an exception, which the
                ' Catch shows as a message.
                System.Windows.Forms.Clipboard.SetText(S)
            Catch exErro As Exception
                MessageBox.Show(exErro.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End With
    End Sub
    Private Sub ContextCopyItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextCopyItem.Click
        ' The context menu item reuses the toolbar handler with the same arguments; the other
        ' context items below follow the same pattern.
        CopyButton_Click(sender, e)
    End Sub
    Private Sub ExportButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        Dim strTexto As String

        Try
            With SaveDialog
                ' The filter order defines FilterIndex: 1 is the spreadsheet entry and 2 the text
                ' entry, and setting FilterIndex to 1 makes the spreadsheet the default.
                .Filter = "Spreadsheets only (*.xls)|*.xls|Text files only (*.txt)| *.*"
                .FilterIndex = 1
                If .ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

                strTexto = .FileName

                If strTexto = String.Empty Then Exit Sub

                ' After the dialog, FilterIndex holds the user's choice. 1 saves in Excel format
                ' and 2 in custom text format, both with visible cells only plus the fixed cells.
                Select Case .FilterIndex
                    Case 1
                        ReportGrid.SaveGrid(String.Empty & strTexto & String.Empty, FileFormatEnum.Excel, FileFlags.VisibleOnly Or FileFlags.IncludeFixedCells)

                    Case 2
                        ReportGrid.SaveGrid(String.Empty & strTexto & String.Empty, FileFormatEnum.TextCustom, FileFlags.VisibleOnly Or FileFlags.IncludeFixedCells)
                End Select

            End With

        Catch exErro As Exception
            MessageBox.Show(exErro.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub ContextExportItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextExportItem.Click
        ExportButton_Click(sender, e)
    End Sub
    Private Sub OpenFormMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenFormMenuItem.Click
        ' Shows the default instance of ExportForm without passing it any data.
        My.Forms.ExportForm.Show()
    End Sub
    Private Sub PrintPreviewMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewMenuItem.Click
        Try
            ' Both print paths reset the row cursor to 1 and the page counter to 0 before
            ' PrintPage runs, because PrintPage resumes from these fields.
            PageNoPrint = 1
            PageNo = 0
            PrintSetupDialog.AllowSomePages = False
            PrintSetupDialog.AllowSelection = False
            PrintSetupDialog.AllowPrintToFile = False
            ' Any result other than Cancel goes ahead, and the chosen printer settings are copied
            ' to PrintDocument before previewing.
            If PrintSetupDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                PrintDocument.PrinterSettings = PrintSetupDialog.PrinterSettings
                PrintPreviewDialog.Document = PrintDocument

                ' The preview is sized to MainForm2 and placed at the top-left corner.
                PrintPreviewDialog.Width = My.Forms.MainForm2.Width
                PrintPreviewDialog.Height = My.Forms.MainForm2.Height
                PrintPreviewDialog.Left = 0
                PrintPreviewDialog.Top = 0

                PrintPreviewDialog.ShowDialog()

            End If
        Catch exErro As Exception
            MessageBox.Show("Falha na criação do relatório: " & exErro.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub PrintMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        Try
            PageNoPrint = 1
            PageNo = 0
            PrintSetupDialog.AllowSomePages = False
            PrintSetupDialog.AllowSelection = False
            PrintSetupDialog.AllowPrintToFile = False
            If PrintSetupDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                PrintDocument.PrinterSettings = PrintSetupDialog.PrinterSettings
                ' Print raises PrintPage once per page until a call leaves HasMorePages False.
                PrintDocument.Print()
            End If
        Catch exErro As Exception
            MessageBox.Show("Falha na criação do relatório: " & exErro.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub ContextPrintItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextPrintItem.Click
        PrintMenuItem_Click(sender, e)
    End Sub

    Private Sub PrintDocument_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument.EndPrint

    End Sub
    ''' <summary>
    ''' Draws one page: title, subtitle and column headings, then grid rows from PageNoPrint onward
    ''' until the bottom limit, then a footer with the page number. The PageNo and PageNoPrint
    ''' fields carry the state from one call to the next.
    ''' </summary>
    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        Dim nTopTitulos As Integer
        Dim Cont As Integer
        Dim objGrid As C1.Win.C1FlexGrid.C1FlexGrid
        Dim iLeft As Integer
        Dim sizef As System.Drawing.SizeF
        Dim nTabFim As Integer
        Dim yLimit As Integer
        Dim font2 As System.Drawing.Font
        Dim X As Integer
        Dim FontEstilo As System.Drawing.Font
        Dim nHeightFont As Integer
        Dim FontUnderline As System.Drawing.Font
        Dim FontBold As System.Drawing.Font
        Dim strTruncaTexto As String = String.Empty
        Dim FontTitulo As System.Drawing.Font
        Dim FontSubTitulo As System.Drawing.Font
        Dim nLarguraUtil As Integer
        Dim nTabDescricao As Integer
        Dim iTop As Integer

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Body fonts take their name and size from saved settings read with GetSetting,
            ' falling back to Verdana and to a size resource.
            FontEstilo = New System.Drawing.Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Verdana"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), System.Drawing.FontStyle.Regular)
            FontBold = New System.Drawing.Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Verdana"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), System.Drawing.FontStyle.Bold)

            'Fontes padrão
            '------------
            font2 = New System.Drawing.Font("Verdana", 8, System.Drawing.FontStyle.Italic)
            FontTitulo = New System.Drawing.Font("Verdana", 14, System.Drawing.FontStyle.Regular)
            FontSubTitulo = New System.Drawing.Font("Verdana", 12, System.Drawing.FontStyle.Bold Or FontStyle.Underline)
            FontUnderline = New System.Drawing.Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Verdana"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), System.Drawing.FontStyle.Bold Or FontStyle.Underline)


            'altura da página
            sizef = e.Graphics.MeasureString(StringResources.GetString(587021245), FontEstilo)
            nHeightFont = CInt(sizef.Height)

            ' The top and left margins are saved settings multiplied by 3.94, so a setting of 20
            ' gives 79.
            iTop = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021192), StringResources.GetString(587021208))) * 3.94)
            iLeft = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587020385), StringResources.GetString(587021236))) * 3.94)
            nTopTitulos = iTop

            ' Fixed right edge nTabFim and bottom limit yLimit for each orientation; landscape
            ' uses a wider and shorter area.
            If PrintDocument.DefaultPageSettings.Landscape = False Then
                'Default sheet
                nTabFim = 764
                yLimit = 1070
            Else
                'Sheet in Landscape
                nTabFim = 1091
                yLimit = 727
            End If
            ' Usable width: with iLeft at 79 in portrait, it is 764-79 = 685.
            nLarguraUtil = nTabFim - iLeft

            'draw the header document
            e.Graphics.DrawString(StringResources.GetString(587033458) & AccountCombo.GetItemText(AccountCombo.SelectedIndex, 0), FontTitulo, Brushes.Black, iLeft, nTopTitulos)

            nTopTitulos += CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), FontTitulo).Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader & " a " & ReportDataBridge.DataSourceName, FontSubTitulo, Brushes.Black, iLeft, nTopTitulos)
            nTopTitulos += 2 * CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), FontSubTitulo).Height)
            ' Descriptions may use 70% of the usable width. With 685, that is 685/100*70 = 479.5,
            ' which CInt rounds to 480, so nTabDescricao is 559.
            nTabDescricao = iLeft + CInt(nLarguraUtil / 100 * 70)

            e.Graphics.DrawString("Descrição", FontUnderline, Brushes.Black, iLeft, nTopTitulos)
            ' Right-aligned at nTabFim by subtracting the measured width; the amounts below use
            ' the same rule.
            e.Graphics.DrawString("Valor", FontUnderline, Brushes.Black, nTabFim - e.Graphics.MeasureString("Valor", FontUnderline).Width, nTopTitulos)
            nTopTitulos = CInt(nTopTitulos + 1.5 * nHeightFont)
            ' Counted once per page, before the footer shows it.
            PageNo += 1

            objGrid = ReportGrid

            ' Starts at the row after the last one printed on the previous page.
            For Cont = PageNoPrint To objGrid.Rows.Count - 1

                ' Rows with an empty column 0 are blank separators. They only take up a line of
                ' space and don't move PageNoPrint.
                If CStr(objGrid.Item(Cont, 0)) <> String.Empty Then

                    'trunca o campo de descrição se textos maior que área disponível 
                    '-----------------------------------------------------------------------
                    For X = CStr(objGrid.Item(Cont, 0)).Length To 1 Step -1
                        ' Tries prefixes from the full text downward and keeps the longest whose
                        ' width, scaled down by 3.94, is below the description area's scaled width
                        ' minus 1. If no prefix fits, strTruncaTexto keeps the previous row's
                        ' text.
                        sizef = e.Graphics.MeasureString(CStr(objGrid.Item(Cont, 0)).Substring(0, X), FontEstilo)
                        If CInt(sizef.Width / 3.94) < CInt((nTabDescricao - iLeft) / 3.94) - 1 Then
                            strTruncaTexto = CStr(objGrid.Item(Cont, 0)).Substring(0, X)
                            Exit For
                        End If
                    Next
                    '-----------------------------------------------------------------------

                    If CStr(objGrid.Item(Cont, 2)) = String.Empty Then
                        ' Rows with an empty column 2 are headings and totals, drawn in bold; rows
                        ' that carry NUMLANC in column 2 use the regular font.
                        e.Graphics.DrawString(strTruncaTexto, FontBold, Brushes.Black, iLeft, nTopTitulos)
                        ' Column 1 is formatted with the same amount format the grid uses, then
                        ' right-aligned.
                        e.Graphics.DrawString(Format(objGrid.Item(Cont, 1), StringResources.GetString(587020421)), FontBold, Brushes.Black, nTabFim - e.Graphics.MeasureString(Format(objGrid.Item(Cont, 1), StringResources.GetString(587020421)), FontBold).Width, nTopTitulos)
                    Else
                        e.Graphics.DrawString(strTruncaTexto, FontEstilo, Brushes.Black, iLeft, nTopTitulos)
                        e.Graphics.DrawString(Format(objGrid.Item(Cont, 1), StringResources.GetString(587020421)), FontEstilo, Brushes.Black, nTabFim - e.Graphics.MeasureString(Format(objGrid.Item(Cont, 1), StringResources.GetString(587020421)), FontEstilo).Width, nTopTitulos)
                    End If
                    nTopTitulos += nHeightFont
                    ' Marks this row as printed, so the next page starts after it.
                    PageNoPrint = Cont + 1

                    ' The limit is checked after drawing, so a page's last row may start just
                    ' above yLimit. The footer goes 25 below yLimit, and Exit Sub leaves
                    ' HasMorePages set while the Finally still disposes the fonts.
                    If nTopTitulos >= yLimit Then
                        'rodapé
                        e.Graphics.DrawString(StringResources.GetString(587013732), font2, Brushes.Black, iLeft, yLimit + 25)
                        e.Graphics.DrawString(StringResources.GetString(587020429) & CStr(PageNo), font2, Brushes.Black, nTabFim - e.Graphics.MeasureString(StringResources.GetString(587020429) & CStr(PageNo), font2).Width, yLimit + 25)
                        e.HasMorePages = True
                        Exit Sub
                    End If
                Else
                    nTopTitulos += nHeightFont
                End If
            Next

            'rodapé
            e.Graphics.DrawString(StringResources.GetString(587013732), font2, Brushes.Black, iLeft, yLimit + 25)
            e.Graphics.DrawString(StringResources.GetString(587020429) & CStr(PageNo), font2, Brushes.Black, nTabFim - e.Graphics.MeasureString(StringResources.GetString(587020429) & CStr(PageNo), font2).Width, yLimit + 25)

            ' On the last page, HasMorePages is False and both counters are reset, so the next job
            ' starts from row 1 and page 1.
            e.HasMorePages = False
            PageNoPrint = 1
            PageNo = 0

        Catch exErro As Exception
            ' An exception here leaves HasMorePages False, which ends the job after this page.
            MessageBox.Show(exErro.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
            ' Fonts are created per page and disposed here on every exit path, including the early
            ' Exit Sub.
            If FontEstilo IsNot Nothing Then FontEstilo.Dispose()
            If FontBold IsNot Nothing Then FontBold.Dispose()
            If font2 IsNot Nothing Then font2.Dispose()
            If FontTitulo IsNot Nothing Then FontTitulo.Dispose()
            If FontSubTitulo IsNot Nothing Then FontSubTitulo.Dispose()
            If FontUnderline IsNot Nothing Then FontUnderline.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens MovementsForm inside MainForm2 for the row last pressed in the grid. It seeds the
    ''' form's search box with column 0 and loads movements by the NUMLANC in column 2.
    ''' </summary>
    Private Sub OpenDetailButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenDetailButton.Click
        Try
            ' Row 0 and non-positive values are skipped, and rows with an empty column 2
            ' (headings, totals, blanks) open nothing.
            If nLinhaStart > 0 Then
                If CStr(ReportGrid.Item(nLinhaStart, 2)) <> String.Empty Then
                    My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
                    My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
                    My.Forms.MovementsForm.Text = "Visualizacao do Fluxo de Caixa investimento"
                    My.Forms.MovementsForm.Show()
                    With ReportGrid
                        My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(.Item(nLinhaStart, 0))
                        My.Forms.MovementsForm.LoadMovements(CStr(.Item(nLinhaStart, 2)))
                    End With
                End If

            End If

        Catch exErro As Exception
            MessageBox.Show("Falha na criação do relatório: " & exErro.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Sorts each block by column 0 within the row bounds BuildReport saved; the totals rows lie
    ''' after those bounds and stay in place.
    ''' </summary>
    Private Sub SortCodeButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortCodeButton.Click
        Dim CtaCorrente As C1.Win.C1FlexGrid.CellRange

        With ReportGrid
            CtaCorrente = .GetCellRange(nLinhaGrade1, 0, nLinhaGrade2, 0)
            .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, CtaCorrente)
            CtaCorrente = .GetCellRange(nLinhaGrade3, 0, nLinhaGrade4, 0)
            .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, CtaCorrente)

        End With
    End Sub
    ''' <summary>
    ''' Same as the code sort, but on column 1, the amount.
    ''' </summary>
    Private Sub SortNameButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortNameButton.Click
        Dim CtaCorrente As C1.Win.C1FlexGrid.CellRange

        With ReportGrid
            CtaCorrente = .GetCellRange(nLinhaGrade1, 1, nLinhaGrade2, 1)
            .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, CtaCorrente)
            CtaCorrente = .GetCellRange(nLinhaGrade3, 1, nLinhaGrade4, 1)
            .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, CtaCorrente)

        End With
    End Sub
    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Close()
    End Sub
    Private Sub ContextSortCodeItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSortCodeItem.Click
        SortCodeButton_Click(sender, e)
    End Sub
    Private Sub ContextSortNameItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSortNameItem.Click
        SortNameButton_Click(sender, e)
    End Sub
    Private Sub ContextOpenDetailItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextOpenDetailItem.Click
        OpenDetailButton_Click(sender, e)
    End Sub

    Private Sub ContextExitItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextExitItem.Click
        Close()
    End Sub

    Private Sub HelpButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        ' Opens the help file named by one resource at the topic id held in another.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587033394))
    End Sub

    Private Sub SearchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        ' Same guard as the RowChange handler, so the button rebuilds only when a keyed account is
        ' selected.
        If AccountCombo.GetItemText(AccountCombo.SelectedIndex, 1) <> String.Empty Then
            BuildReport()
        End If
    End Sub
End Class
