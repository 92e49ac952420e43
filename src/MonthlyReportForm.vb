' Builds a yearly grid in FlexGrid with one row per beneficiary and one column per month, in two
' sections that are each followed by a sub-total row, plus a final row of per-month differences
' between the two sections. LoadReport runs on form load and records in fields the first and last
' data row of each section, which the sort handlers later use as row ranges. The print handlers
' reset two shared counters, and the PrintPage handler then walks the grid rows and uses those
' counters to continue across landscape pages. A mouse-down handler stores the clicked row so the
' detail handler can open that beneficiary's movements.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid

Public Class MonthlyReportForm

    ''' <summary>
    ''' First data row of the first section: row 0 is the header row and row 1 is the section title,
    ''' so the first beneficiary row is row 2.
    ''' </summary>
    Private linha_total_mensal As Integer
    ''' <summary>
    ''' Last beneficiary row of the first section, taken before its sub-total row is added; it is
    ''' the end of the sort range for that section.
    ''' </summary>
    Private linha_total_mensal_pontual As Integer
    ''' <summary>
    ''' First beneficiary row of the second section, which is the row index just after that
    ''' section's title row.
    ''' </summary>
    Private linha_final_total_mensal_pontual As Integer
    ''' <summary>
    ''' Last beneficiary row of the second section, taken just before its sub-total row is appended.
    ''' </summary>
    Private linha_final_total_mensal As Integer
    ''' <summary>
    ''' Grid row under the mouse at the last mouse-down; RsAbrir reads it, and only values above 0
    ''' open the detail form.
    ''' </summary>
    Private intActiveLine As Integer

    ''' <summary>
    ''' Rebuilds the grid from scratch: each tblPrestacoes row gets twelve monthly SUM queries per
    ''' section, and the per-month and overall totals are kept in local arrays and doubles, then
    ''' written as sub-total and grand-total rows.
    ''' </summary>
    Public Sub LoadReport()
        Dim has_dado As Boolean = False
        Dim j As Integer, conta_valor_inicial As Double = 0, conta_valor_final As Double = 0
        Dim datareader As OleDbDataReader, datareaderPrestacoes As OleDbDataReader
        Dim total_mensal As Double = 0, total_mensal_pontual As Double = 0
        Dim total_mensal_final As Double = 0, total_mensal_pontual_final As Double = 0
        Dim style_totais As CellStyle
        Dim style_inicio_mensal As CellStyle, font_inicio_mensal As Font
        Dim font_data As Font, font_obs As Font, font_titulo As Font
        ' Indexes 1 to 12 hold one running total per month for every beneficiary in the section;
        ' index 0 is never used.
        Dim total_mensal_t As Double() = New Double(12) {}, total_mensal_pontual_t As Double() = New Double(12) {}

        Try
            ' Definição de Fonts a usar
            font_data = New Font("Tahoma", 10, FontStyle.Italic)
            font_titulo = New Font("Tahoma", 14, FontStyle.Bold Or FontStyle.Underline)
            font_inicio_mensal = New Font("Tahoma", 12, FontStyle.Bold)
            font_obs = New Font("Tahoma", 10, FontStyle.Regular) : font_obs = New Font("Tahoma", 10, FontStyle.Bold)
            ' Setting Rows.Count to 1 keeps only the header row, so a reload starts from an empty
            ' body.
            Cursor = Cursors.WaitCursor : FlexGrid.Rows.Count = 1

            'Definição de Estilos
            style_inicio_mensal = FlexGrid.Styles.Add("Inicio_mensal") : style_inicio_mensal.BackColor = Color.Khaki
            style_inicio_mensal.Font = New Font("Tahoma", 11, FontStyle.Bold Or FontStyle.Italic)
            style_totais = FlexGrid.Styles.Add("totais") : style_totais.Font = New Font("Tahoma", 11, FontStyle.Bold)
            ' The title row has text only in column 0, with columns 13 and 14 left empty; the
            ' print routine relies on that pattern to draw such rows as section headings.
            FlexGrid.AddItem("Totais Gerais de Contas Mensais") : FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, 0, style_inicio_mensal) : linha_total_mensal = 2
            ' The beneficiary reader stays open on Connection for the whole loop, while each month
            ' query runs on ActiveConnection.
            datareaderPrestacoes = DataAccess.Connection.QueryReader("Select * from tblPrestacoes ")
            If datareaderPrestacoes.HasRows Then
                While datareaderPrestacoes.Read
                    ' has_dado is reset for each beneficiary so that its grid row is added at most
                    ' once, at the first month whose sum is not null.
                    has_dado = False : total_mensal = 0 : j = 1
                    Do
                        ' Builds the first day of month j as the text "1.j.year" and parses it
                        ' with CDate under the current culture; the year comes from
                        ' ReportDataBridge.DataSourceName.
                        Dim data_inicio_temp As Date = CDate("1" & "." & j & "." & ReportDataBridge.DataSourceName & String.Empty)
                        ' The last day comes from DaysInMonth for that year and month, so for j =
                        ' 2 the string starts with 28 or 29 depending on the year.
                        Dim data_fim_temp As Date = CDate(DateTime.DaysInMonth(CInt(ReportDataBridge.DataSourceName), j) & "." & j & "." & ReportDataBridge.DataSourceName & String.Empty)
                        ' Filters on the beneficiary id and on the two period dates, both
                        ' formatted with gVarGobal; SUM returns one row that holds DBNull when
                        ' nothing matches.
                        datareader = DataAccess.ActiveConnection.QueryReader("Select Sum(conta_valor) as conta_valor from tblStatus_contas_pagas where beneficiario='" & CStr(datareaderPrestacoes("idBeneficiario")) & "' and status_conta ='" & _
                                                            Format(data_inicio_temp, gVarGobal) & "' and data_fim_conta = '" & Format(data_fim_temp, gVarGobal) & "'")
                        If datareader.HasRows Then
                            datareader.Read() : conta_valor_inicial = 0 : conta_valor_final = 0
                            ' A month with a null sum adds no row and writes no cell, so a
                            ' beneficiary with every month null never appears in the grid.
                            If Not IsDBNull(datareader("conta_valor")) Or Not IsDBNull(datareader("conta_valor")) Then
                                ' The row is added even when the sum is zero; column 14 gets the
                                ' beneficiary id, which later marks the row as a beneficiary row
                                ' for printing and for RsAbrir.
                                If Not has_dado Then
                                    FlexGrid.AddItem(CStr(datareaderPrestacoes("nome"))) : FlexGrid(FlexGrid.Rows.Count - 1, 14) = CStr(datareaderPrestacoes("idBeneficiario")) : has_dado = True
                                End If
                                If Not IsDBNull(datareader("conta_valor")) Then
                                    conta_valor_inicial = CDbl(datareader("conta_valor"))
                                End If
                                If Not IsDBNull(datareader("conta_valor")) Then
                                    conta_valor_final = CDbl(datareader("conta_valor"))
                                End If
                                ' Cells and totals are written only when one of the two values is
                                ' nonzero, so those month cells stay empty.
                                If conta_valor_inicial <> 0 Or conta_valor_final <> 0 Then
                                    FlexGrid(FlexGrid.Rows.Count - 1, j) = Format(conta_valor_final - conta_valor_inicial, "0.00")
                                    ' The same difference is added to three totals: the month
                                    ' column for the section, the beneficiary's row total, and the
                                    ' section's overall total.
                                    total_mensal_t(j) = total_mensal_t(j) + conta_valor_final - conta_valor_inicial
                                    total_mensal = total_mensal + conta_valor_final - conta_valor_inicial
                                    total_mensal_final = total_mensal_final + conta_valor_final - conta_valor_inicial
                                End If
                                datareader.Close()
                            End If
                        End If
                        datareader.Close() : j = j + 1
                    Loop While j <= 12
                    ' Column 13 gets the row total as an unformatted Double, while the month cells
                    ' get strings formatted with "0.00".
                    If has_dado Then
                        FlexGrid(FlexGrid.Rows.Count - 1, 13) = total_mensal
                    End If
                End While
                ' Captured before AddItem, so this is the last beneficiary row rather than the
                ' sub-total row.
                linha_total_mensal_pontual = FlexGrid.Rows.Count - 1
                ' The sub-total row has no id in column 14 but does have a value in column 13, so
                ' the print routine draws it in bold like a data row.
                FlexGrid.AddItem("Sub-Totais de Contas Mensais") : j = 1
                Do
                    FlexGrid(FlexGrid.Rows.Count - 1, j) = Format(total_mensal_t(j), "0.00") : FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, j, style_totais) : j = j + 1
                Loop While j <= 12
                ' Column 13 of the sub-total row holds the section's overall total, which equals
                ' the sum of its twelve month totals.
                FlexGrid(FlexGrid.Rows.Count - 1, 13) = Format(total_mensal_final, "0.00") : FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, 0, style_totais)
                FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, 13, style_totais) : FlexGrid.AddItem(String.Empty)

            End If
            ' Rows.Count is read after the title row is added, so it points at the first
            ' beneficiary row of the second section.
            FlexGrid.AddItem("Totais Gerais de Contas Pontuais") : FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, 0, style_inicio_mensal) : linha_final_total_mensal_pontual = FlexGrid.Rows.Count
            datareaderPrestacoes.Close()
            ' The beneficiaries are queried again with a new reader, so the second section goes
            ' through the same beneficiaries in the same way.
            datareaderPrestacoes = DataAccess.Connection.QueryReader("Select * from tblPrestacoes")
            If datareaderPrestacoes.HasRows Then
                While datareaderPrestacoes.Read
                    has_dado = False : total_mensal_pontual = 0 : j = 1
                    Do
                        Dim data_inicio_temp As Date = CDate("1" & "." & j & "." & ReportDataBridge.DataSourceName & String.Empty)
                        Dim data_fim_temp As Date = CDate(DateTime.DaysInMonth(CInt(ReportDataBridge.DataSourceName), j) & "." & j & "." & ReportDataBridge.DataSourceName & String.Empty)
                        datareader = DataAccess.ActiveConnection.QueryReader("Select Sum(conta_valor) as conta_valor from tblStatus_contas_pagas where beneficiario='" & CStr(datareaderPrestacoes("idBeneficiario")) & "' and status_conta ='" & _
                                                            Format(data_inicio_temp, gVarGobal) & "' and data_fim_conta = '" & Format(data_fim_temp, gVarGobal) & "'")
                        If datareader.HasRows Then
                            datareader.Read() : conta_valor_inicial = 0 : conta_valor_final = 0
                            ' Same month query as in the first section, but here the stored
                            ' difference is initial minus final, the reverse sign.
                            If Not IsDBNull(datareader("conta_valor")) Or Not IsDBNull(datareader("conta_valor")) Then
                                If Not has_dado Then
                                    FlexGrid.AddItem(CStr(datareaderPrestacoes("nome"))) : FlexGrid(FlexGrid.Rows.Count - 1, 14) = CStr(datareaderPrestacoes("idBeneficiario")) : has_dado = True
                                End If
                                If Not IsDBNull(datareader("conta_valor")) Then
                                    conta_valor_inicial = CDbl(datareader("conta_valor"))
                                End If
                                If Not IsDBNull(datareader("conta_valor")) Then
                                    conta_valor_final = CDbl(datareader("conta_valor"))
                                End If
                                If conta_valor_inicial <> 0 Or conta_valor_final <> 0 Then
                                    FlexGrid(FlexGrid.Rows.Count - 1, j) = Format(conta_valor_inicial - conta_valor_final, "0.00")
                                    total_mensal_pontual_t(j) = total_mensal_pontual_t(j) + conta_valor_inicial - conta_valor_final
                                    total_mensal_pontual = total_mensal_pontual + conta_valor_inicial - conta_valor_final
                                    total_mensal_pontual_final = total_mensal_pontual_final + conta_valor_inicial - conta_valor_final
                                End If
                                datareader.Close()
                            End If
                        End If
                        datareader.Close() : j = j + 1
                    Loop While j <= 12
                    If has_dado Then
                        FlexGrid(FlexGrid.Rows.Count - 1, 13) = total_mensal_pontual
                    End If
                End While
                ' Records the last beneficiary row of the second section before its sub-total row
                ' is appended.
                linha_final_total_mensal = FlexGrid.Rows.Count - 1 : FlexGrid.AddItem("Sub-Totais de Contas Pontuais") : j = 1
                Do
                    FlexGrid(FlexGrid.Rows.Count - 1, j) = Format(total_mensal_pontual_t(j), "0.00") : FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, j, style_totais) : j = j + 1
                Loop While j <= 12
                FlexGrid(FlexGrid.Rows.Count - 1, 13) = Format(total_mensal_pontual_final, "0.00") : FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, 0, style_totais) : FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, 13, style_totais)
                FlexGrid.AddItem(String.Empty)
            End If
            ' The grand total row runs even when either beneficiary query returned no rows,
            ' because both totals start at zero.
            FlexGrid.AddItem("Totais Gerais Mensais") : j = 1
            Do
                ' For each month, the first section's total minus the second section's total.
                FlexGrid(FlexGrid.Rows.Count - 1, j) = Format(total_mensal_t(j) - total_mensal_pontual_t(j), "0.00") : FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, j, style_totais) : j = j + 1
            Loop While j <= 12
            FlexGrid(FlexGrid.Rows.Count - 1, 13) = Format(total_mensal_final - total_mensal_pontual_final, "0.00") : FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, 0, style_totais)
            ' LeftCol scrolls the grid so that the column for the current month is the first
            ' scrollable column shown.
            FlexGrid.SetCellStyle(FlexGrid.Rows.Count - 1, 13, style_totais) : FlexGrid.LeftCol = Now.Month
            FlexGrid.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
            ' Both connections are closed whether the load succeeds or fails, so the next reload
            ' opens them again.
            DataAccess.Connection.CloseConnection()
            DataAccess.ActiveConnection.CloseConnection()
        End Try
    End Sub

    'Carregamento das listagem de gastos para o flex

    Private Sub Resumo_anual_Complete(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The header row is made taller before the first load fills the grid.
        FlexGrid.Rows(0).Height = 30
        LoadReport()
    End Sub

    ' Recarga da Listagem, ordenada por Nome (pela coluna 0)
    Private Sub Resumo_anual_Nome(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortByNameButton.Click
        ' Sorts each section's beneficiary rows by the name in column 0, using the row ranges
        ' LoadReport stored, so title and sub-total rows stay in place.
        Dim cellRange As C1.Win.C1FlexGrid.CellRange
        'Ordena as Contas Mensais
        cellRange = FlexGrid.GetCellRange(linha_total_mensal, 0, linha_total_mensal_pontual, 0)
        FlexGrid.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, cellRange)
        'Ordena as Contas pontuais
        cellRange = FlexGrid.GetCellRange(linha_final_total_mensal_pontual, 0, linha_final_total_mensal, 0)
        FlexGrid.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, cellRange)
    End Sub

    ' Recarga da Listagem, ordenada por Montante (pela coluna 13)
    Private Sub Resumo_anual_Montante(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortByTotalButton.Click
        ' Sorts each section by column 13 in descending order; in beneficiary rows that column
        ' holds the row total as a Double.
        Dim cellRange As C1.Win.C1FlexGrid.CellRange

        ' Ordena as Contas Mensais
        cellRange = FlexGrid.GetCellRange(linha_total_mensal, 13, linha_total_mensal_pontual, 13)
        FlexGrid.Sort(C1.Win.C1FlexGrid.SortFlags.Descending, cellRange)
        ' Ordena as Contas pontuais
        cellRange = FlexGrid.GetCellRange(linha_final_total_mensal_pontual, 13, linha_final_total_mensal, 13)
        FlexGrid.Sort(C1.Win.C1FlexGrid.SortFlags.Descending, cellRange)
    End Sub

    Private Sub Resumo_anual_Fechar(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ' Copiar para área de transferência (X selecções)

    Private Sub Resumo_anual_Copia(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        Dim conteudo As String
        With Me.FlexGrid
            Try
                ' Reapplies the current selection through Row, Col, RowSel and ColSel so that Clip
                ' returns the text of exactly those cells.
                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2
                'obter conteudo da selecção
                conteudo = .Clip
                'copiar conteudo para área de transferência
                Clipboard.SetText(conteudo)
            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End With
    End Sub

    ' Gravar para um ficheiro
    Private Sub Resumo_anual_Save(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        Dim path As String
        Try
            With ExportDialog
                ' The third filter entry has no matching Case below, so choosing it closes the
                ' dialog without writing a file.
                .Filter = "Documentos Excel (*.xls)|*.xls|MS-DOS  (*.txt)|*.txt|Documentos xBase (*.dbf)|*.dbf"
                .FilterIndex = 1
                If .ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                path = .FileName
                If path = String.Empty Then Exit Sub
                ' FilterIndex is 1-based; both formats save only visible cells and include the
                ' fixed header cells.
                Select Case .FilterIndex
                    Case 1 'Excel (.xls)
                        FlexGrid.SaveGrid(String.Empty & path & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.Excel, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly)
                    Case 2 'MS DOS (.txt)
                        FlexGrid.SaveGrid(String.Empty & path & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.TextCustom, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly)
                End Select
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub AbrirResumo_anual(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAboutMenuItem.Click
        YearSummaryDetailForm.Show()
    End Sub

#Region " Imprimir Lista Resumo "

    ''' <summary>
    ''' Page number of the page being printed; it is incremented once at the start of each PrintPage
    ''' call.
    ''' </summary>
    Dim intNumPrintImprimir As Integer
    ''' <summary>
    ''' Grid row where the next page resumes; it starts at 1 to skip the header row and moves past
    ''' each data row once that row is drawn.
    ''' </summary>
    Dim intNumPrintContas As Integer

    Private Sub Resumo_anual_imprimir(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewMenuItem.Click
        Try
            ' Both counters are reset before the dialog so every preview starts at row 1 on page
            ' 1.
            intNumPrintContas = 1
            intNumPrintImprimir = 0
            With PrinterChooser
                .AllowSomePages = False
                .AllowSelection = False
                .AllowPrintToFile = False
                If .ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    ReportDocument.PrinterSettings = .PrinterSettings
                    ' Landscape is set on each run, after the chosen printer settings are copied
                    ' in.
                    ReportDocument.DefaultPageSettings.Landscape = True
                    PreviewForm.Document = ReportDocument
                    ' The preview window is sized like MainForm2 and placed at the top-left
                    ' corner.
                    PreviewForm.Width = MainForm2.Width
                    PreviewForm.Height = MainForm2.Height
                    PreviewForm.Left = 0
                    PreviewForm.Top = 0
                    PreviewForm.ShowDialog()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ' Imprimir lista: X páginas (O impresso sai horizontal)
    Private Sub Resumo_anual_imprimi(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDirectMenuItem.Click
        Try
            intNumPrintContas = 1
            intNumPrintImprimir = 0
            With PrinterChooser
                .AllowSomePages = False
                .AllowSelection = False
                .AllowPrintToFile = False
                If .ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    ReportDocument.PrinterSettings = .PrinterSettings
                    ReportDocument.DefaultPageSettings.Landscape = True
                    ' Print raises PrintPage once per page until the handler sets HasMorePages to
                    ' False.
                    ReportDocument.Print()

                End If
            End With
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ' Esquema de impressão das x páginas
    Private Sub Resumo_anual_EsquemaiImprime(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles ReportDocument.PrintPage
        Dim i As Integer, size As System.Drawing.SizeF, fillerText As String = String.Empty
        Dim j As Integer, k As Integer, lblFonte_Mono As Font, linha As Integer
        Dim hspace As Integer, col_position_1 As Integer, col_width As Integer, col_position_2 As Integer, col_position_3 As Integer
        Dim col_position_4 As Integer, col_position_5 As Integer, col_position_6 As Integer
        Dim col_position_7 As Integer, col_position_8 As Integer, col_position_9 As Integer
        Dim col_position_10 As Integer, col_position_11 As Integer, col_position_12 As Integer
        Dim col_position_13 As Integer, posicao_total As Integer, largura As Integer
        Dim lblFonte As Font, vspace As Integer, obersavacoes As Font, limite_baixo As Integer
        Dim linha2 As Integer, font_data As Font
        Dim lblFtLagoaC As Font = Nothing
        Dim lblFtBase5 As Font = Nothing

        Try
            Cursor = Cursors.WaitCursor
            ' Font name and size are read from the registry through GetSetting, with defaults, and
            ' the size is reduced by 2 points; this regular font is used for beneficiary rows.
            lblFonte_Mono = New Font(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasFonte, "Tahoma"), CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasTamanho, ReportDataBridge.TamCelulasTamanho)) - 2, FontStyle.Regular)
            lblFonte = New Font(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasFonte, "Tahoma"), CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasTamanho, ReportDataBridge.TamCelulasTamanho)) - 2, FontStyle.Bold)
            font_data = New Font("Tahoma", 8, FontStyle.Italic) : lblFtLagoaC = New Font("Tahoma", 14, FontStyle.Regular)
            lblFtBase5 = New Font("Tahoma", 12, FontStyle.Bold Or FontStyle.Underline)
            obersavacoes = New Font(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasFonte, "Tahoma"), CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasTamanho, ReportDataBridge.TamCelulasTamanho)) - 2, FontStyle.Bold Or FontStyle.Underline)
            ' The line height comes from the height of "A" in the row font; the top margin setting
            ' (default "0.39") is multiplied by 3.94, so the default gives CInt(1.5366) = 2.
            size = e.Graphics.MeasureString("A", lblFonte_Mono) : vspace = CInt(size.Height) : posicao_total = CInt(CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeMargemTopo, "0.39")) * 3.94)
            hspace = CInt(CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeMargemEsquerda, ReportDataBridge.TamCelulasTamanho)) * 3.94)
            ' linha2 is the right edge of the layout, and rows stop once the vertical position
            ' reaches limite_baixo; largura is not used after this.
            linha = posicao_total : linha2 = 1127 : limite_baixo = 727 : largura = linha2 - hspace
            e.Graphics.DrawString("Listagem dos Resumos de Conta Anuais", lblFtLagoaC, Brushes.Black, hspace, linha) : linha = linha + CInt(e.Graphics.MeasureString("A", lblFtLagoaC).Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader & "Ano: " & ReportDataBridge.DataSourceName, lblFtBase5, Brushes.Black, hspace, linha)
            linha = linha + 2 * CInt(e.Graphics.MeasureString("A", lblFtBase5).Height)
            ' The name column takes 10% of the width. With hspace = 39: 39 + CInt(1088 / 100 * 10)
            ' = 39 + 109 = 148.
            col_position_1 = hspace + CInt((linha2 - hspace) / 100 * 10)
            ' The remaining width is split into 13 columns, twelve months plus the total.
            ' Continuing the example, CInt((1127 - 148) / 13) = 75, so each col_position_n is 148
            ' + 75 * (n - 1).
            col_width = CInt((linha2 - col_position_1) / 13) : col_position_2 = col_position_1 + col_width : col_position_3 = col_position_2 + col_width : col_position_4 = col_position_3 + col_width
            col_position_5 = col_position_4 + col_width : col_position_6 = col_position_5 + col_width : col_position_7 = col_position_6 + col_width : col_position_8 = col_position_7 + col_width
            col_position_9 = col_position_8 + col_width : col_position_10 = col_position_9 + col_width : col_position_11 = col_position_10 + col_width
            col_position_12 = col_position_11 + col_width : col_position_13 = col_position_12 + col_width
            ' Each label is right-aligned to the right edge of its month column, which is the
            ' start of the next column; JAN ends at col_position_2.
            e.Graphics.DrawString("JAN", obersavacoes, Brushes.Black, col_position_2 - e.Graphics.MeasureString("JAN", obersavacoes).Width, linha)
            e.Graphics.DrawString("FEV", obersavacoes, Brushes.Black, col_position_3 - e.Graphics.MeasureString("FEV", obersavacoes).Width, linha)
            e.Graphics.DrawString("MAR", obersavacoes, Brushes.Black, col_position_4 - e.Graphics.MeasureString("MAR", obersavacoes).Width, linha)
            e.Graphics.DrawString("ABR", obersavacoes, Brushes.Black, col_position_5 - e.Graphics.MeasureString("ABR", obersavacoes).Width, linha)
            e.Graphics.DrawString("MAI", obersavacoes, Brushes.Black, col_position_6 - e.Graphics.MeasureString("MAI", obersavacoes).Width, linha)
            e.Graphics.DrawString("JUN", obersavacoes, Brushes.Black, col_position_7 - e.Graphics.MeasureString("JUN", obersavacoes).Width, linha)
            e.Graphics.DrawString("JUL", obersavacoes, Brushes.Black, col_position_8 - e.Graphics.MeasureString("JUL", obersavacoes).Width, linha)
            e.Graphics.DrawString("AGO", obersavacoes, Brushes.Black, col_position_9 - e.Graphics.MeasureString("AGO", obersavacoes).Width, linha)
            e.Graphics.DrawString("SET", obersavacoes, Brushes.Black, col_position_10 - e.Graphics.MeasureString("SET", obersavacoes).Width, linha)
            e.Graphics.DrawString("OUT", obersavacoes, Brushes.Black, col_position_11 - e.Graphics.MeasureString("OUT", obersavacoes).Width, linha)
            e.Graphics.DrawString("NOV", obersavacoes, Brushes.Black, col_position_12 - e.Graphics.MeasureString("NOV", obersavacoes).Width, linha)
            e.Graphics.DrawString("DEZ", obersavacoes, Brushes.Black, col_position_13 - e.Graphics.MeasureString("DEZ", obersavacoes).Width, linha)
            e.Graphics.DrawString("TOTAL", obersavacoes, Brushes.Black, linha2 - e.Graphics.MeasureString("TOTAL", obersavacoes).Width, linha)
            ' Each PrintPage call is one page, so the page number goes up here.
            linha = CInt(linha + (1.5 * vspace)) : intNumPrintImprimir = intNumPrintImprimir + 1

#Region " Impressão do Flex Grid "

            With FlexGrid
                ' Resumes at the row stored by the previous page; on page 1 this is row 1, just
                ' below the header row.
                For j = intNumPrintContas To .Rows.Count - 1
                    ' Spacer rows added with String.Empty only move the position down a line.
                    If CStr(.Item(j, 0)) = String.Empty Then 'linha A deixar em branco
                        linha = linha + vspace
                    ElseIf ((CStr(.Item(j, 13)) = String.Empty) And (CStr(.Item(j, 14)) = String.Empty)) Then ' linha  - Totais gerais
                        ' Rows with no total and no id are section titles, drawn in underlined
                        ' bold with a little extra space below.
                        e.Graphics.DrawString(CStr(.Item(j, 0)), obersavacoes, Brushes.Black, hspace, linha) : linha = linha + CInt(1.25 * vspace)
                    Else 'Imprimir os meses
                        ' Tries ever shorter prefixes of the name, from its full length down,
                        ' until one fits. With the layout example, CInt(109 / 3.94) - 1 = 27, so
                        ' the prefix width divided by 3.94 must round below 27; if no prefix fits,
                        ' fillerText keeps its previous value.
                        For i = CStr(.Item(j, 0)).Length To 1 Step -1 ' vai imprimir apenas com o numero de caracteres visiveis
                            size = e.Graphics.MeasureString(CStr(.Item(j, 0)).Substring(0, i), lblFonte_Mono)
                            ' Both widths are divided by 3.94 and rounded before the comparison.
                            If (CInt(size.Width / 3.94) < CInt((col_position_1 - hspace) / 3.94) - 1) Then
                                fillerText = CStr(.Item(j, 0)).Substring(0, i) : Exit For
                            End If
                        Next i
                        ' Rows without an id are sub-total or grand-total rows and are drawn in
                        ' the bold font; beneficiary rows use the regular one.
                        If CStr(.Item(j, 14)) = String.Empty Then
                            e.Graphics.DrawString(fillerText, lblFonte, Brushes.Black, hspace, linha)
                            For k = 1 To 13 ' Totais do centro
                                e.Graphics.DrawString(Format(.Item(j, k), "0.00"), lblFonte, Brushes.Black, col_position_1 + k * col_width - e.Graphics.MeasureString(Format(.Item(j, k), "0.00"), lblFonte).Width, linha)
                            Next
                        Else
                            e.Graphics.DrawString(fillerText, lblFonte_Mono, Brushes.Black, hspace, linha)
                            For k = 1 To 13 ' Totais do centro
                                e.Graphics.DrawString(Format(.Item(j, k), "0.00"), lblFonte_Mono, Brushes.Black, col_position_1 + k * col_width - e.Graphics.MeasureString(Format(.Item(j, k), "0.00"), lblFonte_Mono).Width, linha)
                            Next
                        End If
                        ' The next page resumes after this data row; title and spacer rows do not
                        ' move the counter and are never checked against the page limit.
                        linha = linha + vspace : intNumPrintContas = j + 1
                        ' When the page is full, the footer is drawn 25 units below limite_baixo,
                        ' and HasMorePages makes the print system call this handler again for the
                        ' next page.
                        If linha >= limite_baixo Then
                            e.Graphics.DrawString(StringResources.GetString(587013732), font_data, Brushes.Black, hspace, limite_baixo + 25)
                            e.Graphics.DrawString(StringResources.GetString(587020429) & CStr(intNumPrintImprimir), font_data, Brushes.Black, linha2 - e.Graphics.MeasureString(StringResources.GetString(587020429) & CStr(intNumPrintImprimir), font_data).Width, limite_baixo + 25)
                            e.HasMorePages = True : Exit Sub
                        End If
                    End If
                Next
            End With
#End Region
            ' The last page gets the same footer, with the resource text on the left and the page
            ' number right-aligned at linha2.
            e.Graphics.DrawString(StringResources.GetString(587013732), font_data, Brushes.Black, hspace, limite_baixo + 25)
            e.Graphics.DrawString(StringResources.GetString(587020429) & CStr(intNumPrintImprimir), font_data, Brushes.Black, linha2 - e.Graphics.MeasureString(StringResources.GetString(587020429) & CStr(intNumPrintImprimir), font_data).Width, limite_baixo + 25)
            ' The counters are reset after the last page, so a later print run starts over even
            ' without going through a menu handler.
            e.HasMorePages = False : intNumPrintContas = 1 : intNumPrintImprimir = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
            ' The fonts are disposed on every page, including when an exception is shown, because
            ' each call creates them again.
            If lblFonte_Mono IsNot Nothing Then lblFonte_Mono.Dispose()
            If lblFonte IsNot Nothing Then lblFonte.Dispose()
            If font_data IsNot Nothing Then font_data.Dispose()
            If lblFtLagoaC IsNot Nothing Then lblFtLagoaC.Dispose()
            If lblFtBase5 IsNot Nothing Then lblFtBase5.Dispose()
            If obersavacoes IsNot Nothing Then obersavacoes.Dispose()
        End Try
    End Sub

#End Region

    Private Sub RsAbrir(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailButton.Click
        Try
            ' MouseRow is -1 outside any row and 0 on the header, so only body rows pass this
            ' check.
            If intActiveLine > 0 Then
                MovementsForm.MdiParent = MainForm2
                MovementsForm.WindowState = FormWindowState.Maximized
                MovementsForm.Text = "Resumos de Contas Mensais"
                MovementsForm.Show()

                ' Inicializar com dados do resumo seleccionado
                With Me.FlexGrid

                    ' The row's name text is put into the detail form's search box.
                    MovementsForm.SearchTextBox.SelectedText = CStr(.Item(intActiveLine, 0))
                    ' Column 14 holds the beneficiary id; on title, sub-total or spacer rows it is
                    ' empty, so an empty string is passed.
                    MovementsForm.LoadMovements(CStr(.Item(intActiveLine, 14)))

                End With
            End If
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub flxgListagem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FlexGrid.MouseDown
        ' Records the row under the pointer at each mouse-down, whichever button is pressed.
        intActiveLine = Me.FlexGrid.MouseRow
    End Sub

    Private Sub itBase_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' These menu handlers forward to the matching button handlers, so the two entry points share
    ''' one code path.
    ''' </summary>
    Private Sub itemCopiar(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
        Resumo_anual_Copia(sender, e)
    End Sub

    Private Sub itemGravar(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportMenuItem.Click
        Resumo_anual_Save(sender, e)
    End Sub

    Private Sub itemImprimir(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        Resumo_anual_imprimi(sender, e)
    End Sub

    Private Sub itemRSAbrir(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenDetailMenuItem.Click
        RsAbrir(sender, e)
    End Sub

    Private Sub itemPIOrdenarRP(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortByNameMenuItem.Click
        Resumo_anual_Nome(sender, e)
    End Sub

    Private Sub itemRSOrdenarMontante(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortByTotalMenuItem.Click
        Resumo_anual_Montante(sender, e)
    End Sub

    Private Sub Resumo_anual_Ajuda(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        ' Opens the help file and topic that are named by resource strings, using the topic-id
        ' navigator.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587032780))
    End Sub

End Class
