' Builds a budget-versus-real comparison grid for two sections, labelled Activo and Passivo, over
' a whole year or a chosen month range. From the grid it can copy, export, print or open an
' account's movements. GenerateButton uses ReportMode to choose between LoadPrimaryReport, which
' lists one row per account, and LoadSecondaryReport, which lists one row per group. Both fill
' C1FlexGrid1 with name, budget, real, difference and an Id in column 4; title, total and blank
' rows leave column 4 empty. Printing and OpenButton read that same grid, and PrintPage relies on
' current_printing_row and current_printing_page, which the print and preview handlers reset
' before each run.
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class MonthlyComparisonForm
    ''' <summary>
    ''' Index of the first data row under the Activo title: row 0 is the fixed header and row 1 the
    ''' title, so data starts at 2.
    ''' </summary>
    Private intIniCalculatedRow As Integer
    ''' <summary>
    ''' Last Activo data row, just above the Total Activo line; when there are no Activo records it
    ''' falls back to intIniCalculatedRow.
    ''' </summary>
    Private intFinCalculatedRow As Integer
    ''' <summary>
    ''' Rows.Count taken right after the Passivo title is added, which is the index the first
    ''' Passivo data row will get.
    ''' </summary>
    Private intRepetedRow As Integer
    ''' <summary>
    ''' Last Passivo data row, just above Total Passivo; when there are no Passivo records it falls
    ''' back to intRepetedRow.
    ''' </summary>
    Private intFinalCalculatedRow As Integer
    ''' <summary>
    ''' Compared by exact text in several handlers: this value selects the per-account report and
    ''' its captions, and any other text selects the group report.
    ''' </summary>
    Public ReportMode As String = "Activo vs Passivo por Designacao por Periodos"
    ''' <summary>
    ''' Next grid row to print; it starts at 1 so the fixed header row 0 is never printed, and
    ''' PrintPage advances it so the next page resumes there.
    ''' </summary>
    Private current_printing_row As Integer
    ''' <summary>
    ''' Page number shown in each page footer; PrintPage increments it once per call.
    ''' </summary>
    Private current_printing_page As Integer
    ''' <summary>
    ''' Grid row under the mouse at the last mouse down; OpenButton only acts when it is above 0, so
    ''' header clicks and clicks outside cells do nothing.
    ''' </summary>
    Private current_printing_row_saved As Integer = 0

    ''' <summary>
    ''' Adds one row per account of type 'A' and then of type 'P'. Each row holds a budget from the
    ''' user's _contas.orc file, a real value from the summed movements in the period, and real
    ''' minus budget. Activo real is credit minus debit and is green when real &gt;= budget. Passivo
    ''' real is debit minus credit and is green when real &lt;= budget. For example, budget 100 and
    ''' real 130 give a difference of 30, which is green under Activo but red under Passivo.
    ''' </summary>
    Public Sub LoadPrimaryReport()
        Dim dblOrcamento, dblReal As Double
        Dim rdLista As OleDbDataReader
        Dim rdMov As OleDbDataReader = Nothing
        rdLista = Nothing
        dblOrcamento = 0
        dblReal = 0
        Dim stTotal As CellStyle
        Dim dblDebito As Double = 0
        Dim dblCredito As Double = 0
        ' Each section keeps its own budget and real totals, so each total row compares only its
        ' own accounts.
        Dim dblTotOrcPassivo As Double
        Dim dblTotOrcActivo As Double = 0
        Dim dblTotRealPassivo As Double
        Dim dblTotRealActivo As Double = 0
        dblTotOrcPassivo = 0
        dblTotRealPassivo = 0

        Try
            Dim stPositivo, stNegativo, stTitulo, stSemOrcamento, stTotalPositivo, stTotalNegativo As CellStyle
            Dim dtFim, dtInicio As Date
            Dim intMesIni, intMesFim As Integer
            Dim strFicheiro As String

            ' For the whole year the period runs from the first to the last day of the year held
            ' in DataSourceName, covering months 1 to 12. Otherwise the start combo gives the
            ' first month and ToMonthBox the last. For example, indexes 1 and 2 give months 2 to
            ' 3, ending on day 31.
            If AllMonthsRadio.Checked Then
                dtInicio = CDate("01/01/" & ReportDataBridge.DataSourceName & "")
                dtFim = CDate("31/12/" & ReportDataBridge.DataSourceName & "")
                intMesIni = 1
                intMesFim = 12
            Else
                ' The date is built as day/month/year text, so CDate must read the current
                ' culture's short date as day first for this to parse as intended.
                dtInicio = CDate("01/" & (cbomeso.SelectedIndex + 1) & "/" & ReportDataBridge.DataSourceName & "")
                ' DataSourceName is used as the year here through CInt, so it must be numeric;
                ' otherwise the conversion throws and the catch shows the message.
                Dim intDias As Integer = Date.DaysInMonth(CInt(ReportDataBridge.DataSourceName), ToMonthBox.SelectedIndex + 1)
                dtFim = CDate("" & intDias & "/" & (ToMonthBox.SelectedIndex + 1) & "/" & ReportDataBridge.DataSourceName & "")
                intMesIni = cbomeso.SelectedIndex + 1
                intMesFim = ToMonthBox.SelectedIndex + 1
            End If

            With C1FlexGrid1
                Me.Cursor = Cursors.WaitCursor
                ' Setting Rows.Count to 1 drops the previous report but keeps the fixed header
                ' row, so regenerating never appends to old rows.
                .Rows.Count = 1
                stTitulo = .Styles.Add("Titulo")
                stTitulo.BackColor = Color.Gold
                stTitulo.Font = New Font("Verdana", 11, FontStyle.Bold Or FontStyle.Italic)
                stTotal = .Styles.Add("Total")
                stTotal.Font = New Font("Verdana", 10, FontStyle.Bold)
                stPositivo = .Styles.Add("Positivo")
                stPositivo.BackColor = Color.PaleGreen
                stNegativo = .Styles.Add("Negativo")
                stNegativo.BackColor = Color.LightSalmon
                stSemOrcamento = .Styles.Add("SemOrcamento")
                stSemOrcamento.Font = New Font("Verdana", 10, FontStyle.Regular)
                stSemOrcamento.ForeColor = Color.OrangeRed
                stTotalPositivo = .Styles.Add("TotalPositivo")
                stTotalPositivo.Font = New Font("Verdana", 10, FontStyle.Bold)
                stTotalPositivo.BackColor = Color.Lime
                stTotalNegativo = .Styles.Add("TotalNegativo")
                stTotalNegativo.Font = New Font("Verdana", 10, FontStyle.Bold)
                stTotalNegativo.BackColor = Color.Tomato

                ' The budget file path is built from the export folder, the user name and the
                ' company text in StatusLabel; the group report reads a _grupos.orc file instead.
                strFicheiro = ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\" & StatusLabel.Text & "_contas.orc"
                .AddItem("Activo")
                .SetCellStyle(.Rows.Count - 1, 0, stTitulo)
                intIniCalculatedRow = 2

                ' The account list is read on Connection while each account's sums are queried on
                ' ActiveConnection, so the outer reader can stay open during the inner queries.
                rdLista = DataAccess.Connection.QueryReader("SELECT Id, Designacao FROM Contas WHERE Tipo = 'A' ORDER BY Designacao")
                If rdLista.HasRows Then
                    While rdLista.Read()
                        ' Dates go into the query as MM/dd/yyyy between # marks, the month-first
                        ' literal form the OLE DB Access query syntax expects whatever the display
                        ' culture.
                        rdMov = DataAccess.ActiveConnection.QueryReader("SELECT Sum(Debito) AS TDebito, Sum(Credito) AS TCredito FROM Movimentos WHERE IdConta = " & CStr(rdLista("Id")) & " AND Data >= #" & Format(dtInicio, "MM/dd/yyyy") & "# AND Data <= #" & Format(dtFim, "MM/dd/yyyy") & "#")
                        ' The budget is added to the section total before the zero check, so
                        ' accounts that end up hidden still count in Total Activo.
                        dblOrcamento = DatabaseHelpers.SumMonthlyAmounts(CStr(rdLista("Id")), strFicheiro, intMesIni, intMesFim)
                        dblTotOrcActivo += dblOrcamento
                        ' Reset for each account, so a missing sum row leaves real at 0 instead of
                        ' the previous account's value.
                        dblReal = 0
                        If rdMov.HasRows Then
                            rdMov.Read()
                            dblDebito = 0
                            dblCredito = 0
                            If Not IsDBNull(rdMov("TDebito")) Then
                                dblDebito = CDbl(rdMov("TDebito"))
                            End If
                            If Not IsDBNull(rdMov("TCredito")) Then
                                dblCredito = CDbl(rdMov("TCredito"))
                            End If
                            ' Activo real is credits minus debits; for example, credits 500 and
                            ' debits 120 give 380.
                            dblReal = dblCredito - dblDebito
                            dblTotRealActivo += dblReal
                            ' The test is on the formatted currency text. An amount that rounds to
                            ' zero cents under the current culture counts as zero. The sums come
                            ' back as one row even with no movements, so an account with a budget
                            ' is listed here too, with real at 0.
                            If Format(dblReal, "c") <> "0,00 €" Or Format(dblOrcamento, "c") <> "0,00 €" Then
                                ' AddItem splits the tab-separated text into columns 0 to 4: name,
                                ' budget, real, real minus budget, and the account Id. The Id in
                                ' column 4 is what lets printing and OpenButton tell account rows
                                ' apart from title and total rows.
                                C1FlexGrid1.AddItem(CStr(rdLista("Designacao")) & vbTab & Format(dblOrcamento, "c") & vbTab & Format(dblReal, "c") & vbTab & Format(dblReal - dblOrcamento, "c") & vbTab & CStr(rdLista("Id")))
                                If dblReal >= dblOrcamento Then
                                    .SetCellStyle(.Rows.Count - 1, 3, stPositivo)
                                Else
                                    .SetCellStyle(.Rows.Count - 1, 3, stNegativo)
                                End If
                                ' A zero budget colours the name orange-red; the ElseIf branch
                                ' below only runs for a nonzero budget, so it never needs this
                                ' style.
                                If dblOrcamento = 0 Then
                                    .SetCellStyle(.Rows.Count - 1, 0, stSemOrcamento)
                                End If
                            End If
                        ElseIf Format(dblOrcamento, "c") <> "0,00 €" Then
                            C1FlexGrid1.AddItem(CStr(rdLista("Designacao")) & vbTab & Format(dblOrcamento, "c") & vbTab & Format(dblReal, "c") & vbTab & Format(dblReal - dblOrcamento, "c") & vbTab & CStr(rdLista("Id")))
                            If dblReal >= dblOrcamento Then
                                .SetCellStyle(.Rows.Count - 1, 3, stPositivo)
                            Else
                                .SetCellStyle(.Rows.Count - 1, 3, stNegativo)
                            End If
                        End If
                        ' The movement reader is closed on every pass so the next account's query
                        ' can open on ActiveConnection.
                        rdMov.Close()
                    End While
                    ' At this point the last row is the final account row, because the total row
                    ' is added on the next line.
                    intFinCalculatedRow = .Rows.Count - 1
                    ' The totals include every account that was read, including ones skipped
                    ' because both of their values were zero.
                    .AddItem("Total Activo" & vbTab & Format(dblTotOrcActivo, "c") & vbTab & Format(dblTotRealActivo, "c") & vbTab & Format(dblTotRealActivo - dblTotOrcActivo, "c"))
                    .SetCellStyle(.Rows.Count - 1, 0, stTotal)
                    .SetCellStyle(.Rows.Count - 1, 1, stTotal)
                    .SetCellStyle(.Rows.Count - 1, 2, stTotal)
                    If dblTotRealActivo >= dblTotOrcActivo Then
                        .SetCellStyle(.Rows.Count - 1, 3, stTotalPositivo)
                    Else
                        .SetCellStyle(.Rows.Count - 1, 3, stTotalNegativo)
                    End If
                Else
                    ' Without Activo accounts no total row is added, and the last-row marker
                    ' points back at the first data row.
                    intFinCalculatedRow = intIniCalculatedRow
                End If

                ' The blank row separates the two sections; its empty column 0 makes PrintPage
                ' print an empty line.
                C1FlexGrid1.AddItem("")
                .AddItem("Passivo")
                .SetCellStyle(.Rows.Count - 1, 0, stTitulo)
                ' Rows.Count here is the index that the first Passivo row will take.
                intRepetedRow = .Rows.Count

                rdLista = DataAccess.Connection.QueryReader("SELECT Id, Designacao FROM Contas WHERE Tipo = 'P' ORDER BY Designacao")
                If rdLista.HasRows Then
                    While rdLista.Read()
                        rdMov = DataAccess.ActiveConnection.QueryReader("SELECT Sum(Debito) AS TDebito, Sum(Credito) AS TCredito FROM Movimentos WHERE IdConta = " & CStr(rdLista("Id")) & " AND Data >= #" & Format(dtInicio, "MM/dd/yyyy") & "# AND Data <= #" & Format(dtFim, "MM/dd/yyyy") & "#")
                        dblOrcamento = DatabaseHelpers.SumMonthlyAmounts(CStr(rdLista("Id")), strFicheiro, intMesIni, intMesFim)
                        dblTotOrcPassivo += dblOrcamento
                        dblReal = 0
                        If rdMov.HasRows Then
                            rdMov.Read()
                            dblDebito = 0
                            dblCredito = 0
                            If Not IsDBNull(rdMov("TDebito")) Then
                                dblDebito = CDbl(rdMov("TDebito"))
                            End If
                            If Not IsDBNull(rdMov("TCredito")) Then
                                dblCredito = CDbl(rdMov("TCredito"))
                            End If
                            ' Passivo real has the opposite sign to Activo: debits minus credits,
                            ' so debits 300 and credits 50 give 250.
                            dblReal = dblDebito - dblCredito
                            dblTotRealPassivo += dblReal
                            If Format(dblReal, "c") <> "0,00 €" Or Format(dblOrcamento, "c") <> "0,00 €" Then
                                C1FlexGrid1.AddItem(CStr(rdLista("Designacao")) & vbTab & Format(dblOrcamento, "c") & vbTab & Format(dblReal, "c") & vbTab & Format(dblReal - dblOrcamento, "c") & vbTab & CStr(rdLista("Id")))
                                ' The test is reversed for Passivo: budget 200 with real 250 gives
                                ' a difference of +50 but is styled red.
                                If dblReal <= dblOrcamento Then
                                    .SetCellStyle(.Rows.Count - 1, 3, stPositivo)
                                Else
                                    .SetCellStyle(.Rows.Count - 1, 3, stNegativo)
                                End If
                                If dblOrcamento = 0 Then
                                    .SetCellStyle(.Rows.Count - 1, 0, stSemOrcamento)
                                End If
                            End If
                        ElseIf Format(dblOrcamento, "c") <> "0,00 €" Then
                            C1FlexGrid1.AddItem(CStr(rdLista("Designacao")) & vbTab & Format(dblOrcamento, "c") & vbTab & Format(dblReal, "c") & vbTab & Format(dblReal - dblOrcamento, "c") & vbTab & CStr(rdLista("Id")))
                            If dblReal <= dblOrcamento Then
                                .SetCellStyle(.Rows.Count - 1, 3, stPositivo)
                            Else
                                .SetCellStyle(.Rows.Count - 1, 3, stNegativo)
                            End If
                        End If
                        rdMov.Close()
                    End While
                    ' This is the last Passivo account row, just above Total Passivo.
                    intFinalCalculatedRow = .Rows.Count - 1
                    .AddItem("Total Passivo" & vbTab & Format(dblTotOrcPassivo, "c") & vbTab & Format(dblTotRealPassivo, "c") & vbTab & Format(dblTotRealPassivo - dblTotOrcPassivo, "c"))
                    .SetCellStyle(.Rows.Count - 1, 0, stTotal)
                    .SetCellStyle(.Rows.Count - 1, 1, stTotal)
                    .SetCellStyle(.Rows.Count - 1, 2, stTotal)
                    ' Same reversed test as the rows: the Passivo total is green only when real
                    ' stays at or under budget.
                    If dblTotRealPassivo <= dblTotOrcPassivo Then
                        .SetCellStyle(.Rows.Count - 1, 3, stTotalPositivo)
                    Else
                        .SetCellStyle(.Rows.Count - 1, 3, stTotalNegativo)
                    End If
                Else
                    intFinalCalculatedRow = intRepetedRow
                End If

                ' A trailing blank row is added, then columns are resized after filling, because
                ' the scrollbar allowance in ResizeColumns depends on the final row count.
                .AddItem("")
                ResizeColumns()
                .Focus()
            End With

        Catch ex As Exception
            ' Any failure in the queries, the conversions or the budget helper ends the load with
            ' a message; the rows added so far remain in the grid.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The Finally block restores the cursor and closes both connections, whether or not
            ' the load succeeded.
            Me.Cursor = Cursors.Default
            DataAccess.Connection.CloseConnection()
            DataAccess.ActiveConnection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same grid layout as LoadPrimaryReport, with one row per group from Grupos and
    ''' IdGrupo in column 4. Real is built by walking every movement of every account in the group
    ''' rather than by SQL sums, and the budget comes from SumMonthlyTotals on the _grupos.orc file.
    ''' Rows are shown or hidden by exact numeric zero tests, not by formatted text.
    ''' </summary>
    Public Sub LoadSecondaryReport()
        Dim dblOrcamento, dblReal As Double
        Dim rdLista As OleDbDataReader
        Dim rdMov As OleDbDataReader = Nothing
        rdLista = Nothing
        Dim dblGrupo As Double
        Dim rdContas As OleDbDataReader = Nothing
        dblOrcamento = 0
        dblReal = 0
        Dim dblConta As Double
        Dim stTotal As CellStyle
        Dim dblTotOrcPassivo As Double
        Dim dblTotOrcActivo As Double = 0
        Dim dblTotRealPassivo As Double
        Dim dblTotRealActivo As Double = 0
        dblTotOrcPassivo = 0
        dblTotRealPassivo = 0
        dblConta = 0
        dblGrupo = 0

        Try
            Dim stPositivo, stNegativo, stTitulo, stSemOrcamento, stTotalPositivo, stTotalNegativo As CellStyle
            Dim dtFim, dtInicio As Date
            Dim intMesIni, intMesFim As Integer
            Dim strFicheiro As String

            If AllMonthsRadio.Checked Then
                dtInicio = CDate("01/01/" & ReportDataBridge.DataSourceName & "")
                dtFim = CDate("31/12/" & ReportDataBridge.DataSourceName & "")
                intMesIni = 1
                intMesFim = 12
            Else
                dtInicio = CDate("01/" & (cbomeso.SelectedIndex + 1) & "/" & ReportDataBridge.DataSourceName & "")
                Dim intDias As Integer = Date.DaysInMonth(CInt(ReportDataBridge.DataSourceName), ToMonthBox.SelectedIndex + 1)
                dtFim = CDate("" & intDias & "/" & (ToMonthBox.SelectedIndex + 1) & "/" & ReportDataBridge.DataSourceName & "")
                intMesIni = cbomeso.SelectedIndex + 1
                intMesFim = ToMonthBox.SelectedIndex + 1
            End If

            With C1FlexGrid1
                Me.Cursor = Cursors.WaitCursor
                .Rows.Count = 1
                stTitulo = .Styles.Add("Titulo")
                stTitulo.BackColor = Color.Yellow
                stTitulo.Font = New Font("Verdana", 13, FontStyle.Bold Or FontStyle.Underline)
                stTotal = .Styles.Add("Total")
                stTotal.Font = New Font("Verdana", 10, FontStyle.Bold)
                stPositivo = .Styles.Add("Positivo")
                stPositivo.BackColor = Color.PaleGreen
                stNegativo = .Styles.Add("Negativo")
                stNegativo.BackColor = Color.LightSalmon
                stSemOrcamento = .Styles.Add("SemOrcamento")
                stSemOrcamento.Font = New Font("Verdana", 10, FontStyle.Regular)
                stSemOrcamento.ForeColor = Color.OrangeRed
                stTotalPositivo = .Styles.Add("TotalPositivo")
                stTotalPositivo.Font = New Font("Verdana", 10, FontStyle.Bold)
                stTotalPositivo.BackColor = Color.Lime
                stTotalNegativo = .Styles.Add("TotalNegativo")
                stTotalNegativo.Font = New Font("Verdana", 10, FontStyle.Bold)
                stTotalNegativo.BackColor = Color.Tomato

                strFicheiro = ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\" & StatusLabel.Text & "_grupos.orc"
                .AddItem("Activo")
                .SetCellStyle(.Rows.Count - 1, 0, stTitulo)
                intIniCalculatedRow = 2

                ' Groups are listed on Connection, and each group's accounts are also queried on
                ' Connection while this reader is still being read.
                rdLista = DataAccess.Connection.QueryReader("SELECT IdGrupo, Grupo FROM Grupos WHERE Tipo = 'A' ORDER BY Grupo")
                If rdLista.HasRows Then
                    While rdLista.Read()
                        ' Reset for each group so one group's sum never carries into the next.
                        dblGrupo = 0
                        rdContas = DataAccess.Connection.QueryReader("SELECT Id FROM Contas WHERE IdGrupo = " + CStr(rdLista("IdGrupo")) + " ORDER BY Id")
                        If rdContas.HasRows Then
                            While rdContas.Read()
                                ' Individual movement rows are fetched, not sums, and added up in
                                ' the loop below.
                                rdMov = DataAccess.ActiveConnection.QueryReader("SELECT Debito, Credito FROM Movimentos WHERE IdConta = " & CStr(rdContas("Id")) & " AND Data >= #" & Format(dtInicio, "MM/dd/yyyy") & "# AND Data <= #" & Format(dtFim, "MM/dd/yyyy") & "#")
                                If rdMov.HasRows Then
                                    ' Reset for each account that has movements; accounts without
                                    ' movements add nothing to the group.
                                    dblConta = 0
                                    While rdMov.Read()
                                        ' For an Activo group each movement adds credit minus
                                        ' debit; for example, rows of (credit 100, debit 0) and
                                        ' (credit 0, debit 30) add up to 70.
                                        dblConta = dblConta + CDbl(rdMov("Credito")) - CDbl(rdMov("Debito"))
                                    End While
                                    dblGrupo += dblConta
                                End If
                                rdMov.Close()
                            End While
                        End If
                        rdContas.Close()
                        ' The group budget is fetched after its movements and is added to the
                        ' total whether or not the row is shown.
                        dblOrcamento = DatabaseHelpers.SumMonthlyTotals(CStr(rdLista("IdGrupo")), strFicheiro, intMesIni, intMesFim)
                        dblTotOrcActivo += dblOrcamento
                        dblReal = 0
                        ' A group whose movements net to exactly 0 is handled like a group with no
                        ' movements: it is shown only if its budget is nonzero.
                        If dblGrupo <> 0 Then
                            dblReal = dblGrupo
                            dblTotRealActivo += dblReal
                            C1FlexGrid1.AddItem(CStr(rdLista("Grupo")) & vbTab & Format(dblOrcamento, "c") & vbTab & Format(dblReal, "c") & vbTab & Format(dblReal - dblOrcamento, "c") & vbTab & CStr(rdLista("IdGrupo")))
                            If dblReal >= dblOrcamento Then
                                .SetCellStyle(.Rows.Count - 1, 3, stPositivo)
                            Else
                                .SetCellStyle(.Rows.Count - 1, 3, stNegativo)
                            End If
                            If dblOrcamento = 0 Then
                                .SetCellStyle(.Rows.Count - 1, 0, stSemOrcamento)
                            End If
                        ElseIf dblOrcamento <> 0 Then
                            C1FlexGrid1.AddItem(CStr(rdLista("Grupo")) & vbTab & Format(dblOrcamento, "c") & vbTab & Format(dblReal, "c") & vbTab & Format(dblReal - dblOrcamento, "c") & vbTab & CStr(rdLista("IdGrupo")))
                            If dblReal >= dblOrcamento Then
                                .SetCellStyle(.Rows.Count - 1, 3, stPositivo)
                            Else
                                .SetCellStyle(.Rows.Count - 1, 3, stNegativo)
                            End If
                        End If
                    End While
                    ' This is the last group row, just above Total Activo.
                    intFinCalculatedRow = .Rows.Count - 1
                    .AddItem("Total Activo" & vbTab & Format(dblTotOrcActivo, "c") & vbTab & Format(dblTotRealActivo, "c") & vbTab & Format(dblTotRealActivo - dblTotOrcActivo, "c"))
                    .SetCellStyle(.Rows.Count - 1, 0, stTotal)
                    .SetCellStyle(.Rows.Count - 1, 1, stTotal)
                    .SetCellStyle(.Rows.Count - 1, 2, stTotal)
                    If dblTotRealActivo >= dblTotOrcActivo Then
                        .SetCellStyle(.Rows.Count - 1, 3, stTotalPositivo)
                    Else
                        .SetCellStyle(.Rows.Count - 1, 3, stTotalNegativo)
                    End If
                Else
                    intFinCalculatedRow = intIniCalculatedRow
                End If

                C1FlexGrid1.AddItem("")
                .AddItem("Passivo")
                .SetCellStyle(.Rows.Count - 1, 0, stTitulo)
                ' This is the index the first Passivo group row will take.
                intRepetedRow = .Rows.Count

                rdLista = DataAccess.Connection.QueryReader("SELECT IdGrupo, Grupo FROM Grupos WHERE Tipo = 'P' ORDER BY Grupo")
                If rdLista.HasRows Then
                    While rdLista.Read()
                        dblGrupo = 0
                        rdContas = DataAccess.Connection.QueryReader("SELECT Id FROM Contas WHERE IdGrupo = " + CStr(rdLista("IdGrupo")) + " ORDER BY Id")
                        If rdContas.HasRows Then
                            While rdContas.Read()
                                rdMov = DataAccess.ActiveConnection.QueryReader("SELECT Debito, Credito FROM Movimentos WHERE IdConta = " & CStr(rdContas("Id")) & " AND Data >= #" & Format(dtInicio, "MM/dd/yyyy") & "# AND Data <= #" & Format(dtFim, "MM/dd/yyyy") & "#")
                                If rdMov.HasRows Then
                                    dblConta = 0
                                    While rdMov.Read()
                                        ' For a Passivo group each movement adds debit minus
                                        ' credit, the opposite sign to the Activo loop.
                                        dblConta = dblConta + CDbl(rdMov("Debito")) - CDbl(rdMov("Credito"))
                                    End While
                                    dblGrupo += dblConta
                                End If
                                rdMov.Close()
                            End While
                        End If
                        rdContas.Close()
                        dblOrcamento = DatabaseHelpers.SumMonthlyTotals(CStr(rdLista("IdGrupo")), strFicheiro, intMesIni, intMesFim)
                        dblTotOrcPassivo += dblOrcamento
                        dblReal = 0
                        If dblGrupo <> 0 Then
                            dblReal = dblGrupo
                            dblTotRealPassivo += dblReal
                            C1FlexGrid1.AddItem(CStr(rdLista("Grupo")) & vbTab & Format(dblOrcamento, "c") & vbTab & Format(dblReal, "c") & vbTab & Format(dblReal - dblOrcamento, "c") & vbTab & CStr(rdLista("IdGrupo")))
                            ' Reversed for Passivo: the row is green when real is at or under
                            ' budget.
                            If dblReal <= dblOrcamento Then
                                .SetCellStyle(.Rows.Count - 1, 3, stPositivo)
                            Else
                                .SetCellStyle(.Rows.Count - 1, 3, stNegativo)
                            End If
                            If dblOrcamento = 0 Then
                                .SetCellStyle(.Rows.Count - 1, 0, stSemOrcamento)
                            End If
                        ElseIf dblOrcamento <> 0 Then
                            C1FlexGrid1.AddItem(CStr(rdLista("Grupo")) & vbTab & Format(dblOrcamento, "c") & vbTab & Format(dblReal, "c") & vbTab & Format(dblReal - dblOrcamento, "c") & vbTab & CStr(rdLista("IdGrupo")))
                            If dblReal <= dblOrcamento Then
                                .SetCellStyle(.Rows.Count - 1, 3, stPositivo)
                            Else
                                .SetCellStyle(.Rows.Count - 1, 3, stNegativo)
                            End If
                        End If
                    End While
                    intFinalCalculatedRow = .Rows.Count - 1
                    .AddItem("Total Passivo" & vbTab & Format(dblTotOrcPassivo, "c") & vbTab & Format(dblTotRealPassivo, "c") & vbTab & Format(dblTotRealPassivo - dblTotOrcPassivo, "c"))
                    .SetCellStyle(.Rows.Count - 1, 0, stTotal)
                    .SetCellStyle(.Rows.Count - 1, 1, stTotal)
                    .SetCellStyle(.Rows.Count - 1, 2, stTotal)
                    ' The total row uses the same reversed comparison as the rows.
                    If dblTotRealPassivo <= dblTotOrcPassivo Then
                        .SetCellStyle(.Rows.Count - 1, 3, stTotalPositivo)
                    Else
                        .SetCellStyle(.Rows.Count - 1, 3, stTotalNegativo)
                    End If
                Else
                    intFinalCalculatedRow = intRepetedRow
                End If

                .AddItem("")
                ResizeColumns()
                .Focus()
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
            DataAccess.Connection.CloseConnection()
            DataAccess.ActiveConnection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Columns 1 to 3 each get 18% of the grid width, and column 0 takes the rest minus 4 pixels.
    ''' It also loses the scrollbar width when the rows are estimated not to fit. For example, a
    ''' width of 1000 gives 180 for each numeric column and 456 for column 0.
    ''' </summary>
    Public Sub ResizeColumns()
        Dim sngPercent As Single = 0
        With C1FlexGrid1
            sngPercent = .Width / 100
            .Cols(1).Width = CInt(18 * sngPercent)
            .Cols(2).Width = CInt(18 * sngPercent)
            .Cols(3).Width = CInt(18 * sngPercent)
            ' Height estimate: the data rows times Rows.MinSize, plus 30 for the header row set
            ' below. If that total is under the grid height, no vertical scrollbar is expected.
            If (.Rows.Count - 1) * .Rows.MinSize + 30 < .Height Then
                .Cols(0).Width = .Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - 4
            Else
                .Cols(0).Width = .Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - 4 - SystemInformation.VerticalScrollBarWidth
            End If
            ' The header height is fixed at 30, matching the allowance in the estimate above.
            .Rows(0).Height = 30
        End With
    End Sub

    Private Sub C1FlexGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid1.MouseDown
        ' MouseRow is the row under the pointer; OpenButton uses this stored row rather than the
        ' current selection.
        current_printing_row_saved = C1FlexGrid1.MouseRow
    End Sub

    ''' <summary>
    ''' Each wheel event scrolls exactly one row in the wheel's direction, whatever the size of
    ''' Delta.
    ''' </summary>
    Private Sub C1FlexGrid1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid1.MouseWheel
        With C1FlexGrid1
            If e.Delta < 0 Then
                .TopRow = .TopRow + 1
            ElseIf e.Delta > 0 Then
                .TopRow = .TopRow - 1
            End If
        End With
    End Sub

    Private Sub C1FlexGrid1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.SizeChanged
        ' Column widths are percentages of the grid width, so they must be recomputed whenever the
        ' grid is resized.
        ResizeColumns()
    End Sub

    ''' <summary>
    ''' Whole-year mode clears and disables both month pickers. Switching back selects months 1 and
    ''' 12, so the range starts as the full year.
    ''' </summary>
    Private Sub AllMonthsRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllMonthsRadio.CheckedChanged
        If AllMonthsRadio.Checked = True Then
            cbomeso.SelectedIndex = -1
            ToMonthBox.SelectedIndex = -1
            cbomeso.Enabled = False
            ToMonthBox.Enabled = False

        Else
            cbomeso.Enabled = True
            ToMonthBox.Enabled = True
            cbomeso.SelectedIndex = 0
            ToMonthBox.SelectedIndex = 11

        End If
    End Sub

    ''' <summary>
    ''' Keeps start &lt;= end by moving the end month forward. Setting ToMonthBox raises its own
    ''' handler, but that handler's test is then false, so the two never loop. For example, when the
    ''' start is 0 and the end is -1, the end becomes 0.
    ''' </summary>
    Private Sub cbomeso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomeso.SelectedIndexChanged
        If cbomeso.SelectedIndex > ToMonthBox.SelectedIndex Then
            ToMonthBox.SelectedIndex = cbomeso.SelectedIndex
        End If
    End Sub

    Private Sub ToMonthBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToMonthBox.SelectedIndexChanged
        ' The mirror of the start handler: lowering the end month below the start pulls the start
        ' back to it.
        If cbomeso.SelectedIndex > ToMonthBox.SelectedIndex Then
            cbomeso.SelectedIndex = ToMonthBox.SelectedIndex
        End If
    End Sub

    Private Sub GenerateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateButton.Click

        ' Only this exact ReportMode text builds the per-account report; every other value builds
        ' the group report.
        If ReportMode = "Activo vs Passivo por Designacao por Periodos" Then
            LoadPrimaryReport()
        Else
            LoadSecondaryReport()
        End If
    End Sub

    Private Sub CopyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        Dim strClip As String
        With C1FlexGrid1
            Try
                ' The selection's corners are applied again as Row, Col, RowSel and ColSel, so
                ' Clip returns the text of exactly that block. If that text is empty,
                ' Clipboard.SetText throws and the catch shows the message.
                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2
                strClip = .Clip
                Clipboard.SetText(strClip)
            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End With
    End Sub

    Private Sub ExportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        Try
            Dim Ficheiro As String

            With ExportFileDialog
                ' Chr(124) is the pipe that separates each description from its pattern in the
                ' dialog filter.
                .Filter = "Pasta Trabalho_1" + Chr(124) + "*.xlsx" + Chr(124) + " Pasta Trabalho 2003_2" + Chr(124) + "*.xls"
                .FilterIndex = 1
                ' Anything but OK, including Cancel, leaves without saving.
                If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                Ficheiro = .FileName

                If Ficheiro = "" Then Exit Sub

                ' Both filter choices call SaveGrid with the same Excel format and flags, which
                ' include the fixed header cells and only visible rows and columns.
                Select Case .FilterIndex
                    Case 1
                        Me.C1FlexGrid1.SaveGrid("" + Ficheiro + "", FileFormatEnum.Excel, FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly)
                    Case 2
                        Me.C1FlexGrid1.SaveGrid("" + Ficheiro + "", FileFormatEnum.Excel, FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly)
                End Select
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub OpenButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenButton.Click
        Try
            ' Only rows with an Id in column 4 open details. The mode picks the Activo or Passivo
            ' caption; the movements window receives the row's name from column 0 and the Id from
            ' column 4.
            If current_printing_row_saved > 0 Then
                ' An empty column 4 marks title, total and blank rows, which have no movements to
                ' open.
                If CStr(C1FlexGrid1(current_printing_row_saved, 4)) <> String.Empty Then
                    If ReportMode = "Activo vs Passivo por Designacao por Periodos" Then

                        ' MovementsForm is opened as a maximized MDI child of MainForm2 and shown
                        ' before its data is loaded.
                        My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
                        My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
                        My.Forms.MovementsForm.Text = "Activo por Designação"
                        My.Forms.MovementsForm.Show()

                        With C1FlexGrid1
                            ' Setting SelectedText replaces only the current selection in the
                            ' search box with the row's name, not the whole text.
                            My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(.Item(current_printing_row_saved, 0))
                            My.Forms.MovementsForm.LoadMovements(CStr(.Item(current_printing_row_saved, 4)))
                        End With
                    Else
                        My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
                        My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
                        My.Forms.MovementsForm.Text = "Passivo por Designação"
                        My.Forms.MovementsForm.Show()

                        With C1FlexGrid1
                            My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(.Item(current_printing_row_saved, 0))
                            My.Forms.MovementsForm.LoadMovements(CStr(.Item(current_printing_row_saved, 4)))
                        End With
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Erro " + ex.Message + "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub C1FlexGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.Click

    End Sub

    Private Sub OptionsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsMenuItem.Click
        ' The settings form opens without blocking this form.
        My.Forms.SettingsForm.Show()
    End Sub

    ''' <summary>
    ''' Resets the print position before previewing, because PrintPage resumes from these fields and
    ''' a previous run may have left them mid-report. The dialog disables page ranges, selection and
    ''' print-to-file, so the whole grid is always rendered. The preview is sized to MainForm2 at
    ''' the top-left corner.
    ''' </summary>
    Private Sub PreviewMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewMenuItem.Click
        Try
            current_printing_row = 1
            current_printing_page = 0
            Me.ReportPrintDialog.AllowSomePages = False
            ReportPrintDialog.AllowSelection = False
            ReportPrintDialog.AllowPrintToFile = False

            ' Only Cancel stops here; any other result goes on to the preview.
            If ReportPrintDialog.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                ReportDocument.PrinterSettings = ReportPrintDialog.PrinterSettings
                Me.PreviewDialog.Document = Me.ReportDocument
                Me.PreviewDialog.Width = My.Forms.MainForm2.Width
                Me.PreviewDialog.Height = My.Forms.MainForm2.Height
                Me.PreviewDialog.Left = 0
                Me.PreviewDialog.Top = 0
                Me.PreviewDialog.ShowDialog()
            End If

        Catch ee As Exception
            Dim ex As Exception
            ex = ee
            MessageBox.Show("Erro " + ex.Message + "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same reset and dialog setup as the preview, but the document goes straight to the chosen
    ''' printer.
    ''' </summary>
    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        Try
            current_printing_row = 1
            current_printing_page = 0
            ReportPrintDialog.AllowSomePages = False
            ReportPrintDialog.AllowSelection = False
            ReportPrintDialog.AllowPrintToFile = False

            If ReportPrintDialog.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                ReportDocument.PrinterSettings = ReportPrintDialog.PrinterSettings
                ReportDocument.Print()
            End If

        Catch ee As Exception
            Dim ex As Exception
            ex = ee
            MessageBox.Show("Erro " + ex.Message + "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Called once for each page. Each call draws the header block (company, period, report title
    ''' and column headings) and then grid rows from current_printing_row until the vertical
    ''' position reaches lineSize. HasMorePages tells the framework whether to call again. The fonts
    ''' are created on every call and released in Finally.
    ''' </summary>
    Private Sub ReportDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles ReportDocument.PrintPage
        Dim lineHeight, i, t, ii As Integer
        Dim Myfont, Myfont1, myfont3 As Font
        Dim MyPageSize As Integer
        Dim Wmm As SizeF
        Dim x As Integer
        Dim ff As Integer
        Dim SpDesig As String
        SpDesig = ""
        Dim Myfont12bi As Font = Nothing
        Dim Myfont12 As Font = Nothing
        Dim Myfont12veri As Font = Nothing
        Dim Myfont1bi As Font = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The font name and size come from stored user settings, defaulting to Verdana 10; the
            ' size text must convert with CSng.
            Myfont = New Font(GetSetting(AppName:="pnw_contaCasa", Section:="Printing", Key:="font", Default:="Verdana"), CSng(GetSetting(AppName:="pnw_contaCasa", Section:="Printing", Key:="size", Default:="10")), FontStyle.Regular)
            Myfont1 = New Font(GetSetting(AppName:="pnw_contaCasa", Section:="Printing", Key:="font", Default:="Verdana"), CSng(GetSetting(AppName:="pnw_contaCasa", Section:="Printing", Key:="size", Default:="10")), FontStyle.Bold)
            myfont3 = New Font("Verdana", 8, FontStyle.Italic)
            Myfont12bi = New Font("Verdana", 14, FontStyle.Regular)
            Myfont12 = New Font("Verdana", 12, FontStyle.Bold Or FontStyle.Underline)
            Myfont12veri = New Font("Verdana", 12, FontStyle.Regular)

            Myfont1bi = New Font(GetSetting(AppName:="pnw_contaCasa", Section:="Printing", Key:="font", Default:="Verdana"), CSng(GetSetting(AppName:="pnw_contaCasa", Section:="Printing", Key:="size", Default:="10")), FontStyle.Bold Or FontStyle.Underline)

            ' The body line height is the measured height of a short sample string in the body
            ' font.
            Wmm = e.Graphics.MeasureString("as", Myfont)
            lineHeight = CInt(Wmm.Height)
            ' The top and left margins come from settings scaled by 3.94, the same factor the
            ' name-width test uses below; the defaults give CInt(7.88) = 8 and CInt(39.4) = 39.
            MyPageSize = CInt(CSng(GetSetting(AppName:="pnw_contaCasa", Section:="Printing", Key:="MarginTop", Default:="2")) * 3.94)
            x = CInt(CSng(GetSetting(AppName:="pnw_contaCasa", Section:="Printing", Key:="MarginLeft", Default:="10")) * 3.94)
            i = MyPageSize
            Dim wid, lineSize, withc As Integer
            ' wid is the right edge for the numbers and lineSize the vertical limit that triggers
            ' a page break; landscape swaps these for a wider and shorter area.
            If Not ReportDocument.DefaultPageSettings.Landscape Then
                wid = 784
                lineSize = 1070
            Else
                wid = 1111
                lineSize = 727
            End If
            withc = wid - x

            ' Both modes print the same company line.
            If ReportMode = "Activo vs Passivo por Designacao por Periodos" Then
                e.Graphics.DrawString("Empresa : " + Me.StatusLabel.Text + " ", Myfont12bi, Brushes.Black, x, i)
            Else
                e.Graphics.DrawString("Empresa : " + Me.StatusLabel.Text + " ", Myfont12bi, Brushes.Black, x, i)
            End If

            i = i + CInt(e.Graphics.MeasureString("as", Myfont12bi).Height)

            If AllMonthsRadio.Checked = True Then
                e.Graphics.DrawString("Periodo : Todo", Myfont12veri, Brushes.Black, x, i)
            Else
                e.Graphics.DrawString("Periodo : " + cbomeso.Text + " a " + ToMonthBox.Text + " ", Myfont12veri, Brushes.Black, x, i)

            End If

            i = i + CInt(e.Graphics.MeasureString("as", Myfont12veri).Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader + " de " + ReportDataBridge.DataSourceName, Myfont12, Brushes.Black, x, i)

            Dim lx As Integer = 2
            ' Two lines of the heading font are left as space before the column headings.
            i = i + lx * CInt(e.Graphics.MeasureString("as", Myfont12).Height)

            ' Right edges of the columns: the name area takes 46% of the width past the margin,
            ' and budget and real take 18% each, ending at wid. For example, x 39 and wid 784 give
            ' withc 745, t 382, ii 516 and ff 650.
            t = x + CInt(withc / 100 * 46)
            ii = t + CInt(withc / 100 * 18)
            ff = ii + CInt(withc / 100 * 18)

            ' The headings name what the grid columns hold: budget, real and their difference.
            e.Graphics.DrawString("Orcamento", Myfont1bi, Brushes.Black, ii - e.Graphics.MeasureString("Orcamento", Myfont1bi).Width, i)
            e.Graphics.DrawString("Real", Myfont1bi, Brushes.Black, ff - e.Graphics.MeasureString("Real", Myfont1bi).Width, i)
            e.Graphics.DrawString("Diferenca", Myfont1bi, Brushes.Black, wid - e.Graphics.MeasureString("Diferenca", Myfont1bi).Width, i)
            i = CInt(i + 1.5 * lineHeight)

            'imprimir os itens 
            current_printing_page += 1
            With C1FlexGrid1
                ' Rows with an empty name only move down a line and never trigger a page break
                ' themselves; the next named row's check includes their space.
                For n As Integer = current_printing_row To .Rows.Count - 1
                    If CStr(.Item(n, 0)) = String.Empty Then
                        i = i + lineHeight
                    Else
                        ' Tries the longest prefix of the name first, dropping one character at a
                        ' time until the scaled measured width fits the name column minus one.
                        For y As Integer = CStr(.Item(n, 0)).Length To 1 Step -1
                            If CInt(e.Graphics.MeasureString(CStr(.Item(n, 0)).Substring(0, y), Myfont).Width / 3.94) < CInt((t - x) / 3.94) - 1 Then
                                SpDesig = CStr(.Item(n, 0)).Substring(0, y)
                                Exit For
                            End If
                        Next
                        ' Rows without an Id (titles and totals) print in bold, while account and
                        ' group rows use the regular body font.
                        If CStr(.Item(n, 4)) = String.Empty Then
                            e.Graphics.DrawString(SpDesig, Myfont1, Brushes.Black, x, i)

                            ' Each amount is right-aligned by subtracting its measured width from
                            ' the column's right edge.
                            e.Graphics.DrawString(Format(.Item(n, 1), "c"), Myfont1, Brushes.Black, ii - e.Graphics.MeasureString(Format(.Item(n, 1), "c"), Myfont1).Width, i)
                            e.Graphics.DrawString(Format(.Item(n, 2), "c"), Myfont1, Brushes.Black, ff - e.Graphics.MeasureString(Format(.Item(n, 2), "c"), Myfont1).Width, i)
                            e.Graphics.DrawString(Format(.Item(n, 3), "c"), Myfont1, Brushes.Black, wid - e.Graphics.MeasureString(Format(.Item(n, 3), "c"), Myfont1).Width, i)
                        Else
                            e.Graphics.DrawString(SpDesig, Myfont, Brushes.Black, x, i)

                            e.Graphics.DrawString(Format(.Item(n, 1), "c"), Myfont, Brushes.Black, ii - e.Graphics.MeasureString(Format(.Item(n, 1), "c"), Myfont).Width, i)
                            e.Graphics.DrawString(Format(.Item(n, 2), "c"), Myfont, Brushes.Black, ff - e.Graphics.MeasureString(Format(.Item(n, 2), "c"), Myfont).Width, i)
                            e.Graphics.DrawString(Format(.Item(n, 3), "c"), Myfont, Brushes.Black, wid - e.Graphics.MeasureString(Format(.Item(n, 3), "c"), Myfont).Width, i)

                        End If

                        i = i + lineHeight

                        ' The next row is saved before the page check, so the following page
                        ' resumes right after the last row drawn.
                        current_printing_row = n + 1

                        ' Once the position reaches the limit, the footer is drawn 25 units below
                        ' it with the page number, HasMorePages asks for another call, and the
                        ' method returns.
                        If i >= lineSize Then
                            e.Graphics.DrawString("Continua..", myfont3, Brushes.Black, x, lineSize + 25)
                            e.Graphics.DrawString("Pagina " + CStr(current_printing_page), myfont3, Brushes.Black, wid - e.Graphics.MeasureString("Pagina " + CStr(current_printing_page), myfont3).Width, lineSize + 25)
                            e.HasMorePages = True
                            Exit Sub
                        End If

                    End If
                Next
            End With
            ' After the last row the footer is drawn, printing ends, and the position is reset so
            ' the next print starts from the first row.
            e.Graphics.DrawString("Continua..", myfont3, Brushes.Black, x, lineSize + 25)
            e.Graphics.DrawString("Pagina " + CStr(current_printing_page), myfont3, Brushes.Black, wid - e.Graphics.MeasureString("Pagina " + CStr(current_printing_page), myfont3).Width, lineSize + 25)
            e.HasMorePages = False
            current_printing_row = 1
            current_printing_page = 0

        Catch ee As Exception
            Dim ex As Exception
            ex = ee
            ' On error the message is shown and HasMorePages stays at its default of false, so
            ' printing stops after this page.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The Finally block restores the cursor and disposes every font made for this page,
            ' since each page creates its own.
            Me.Cursor = Cursors.Default
            If Myfont IsNot Nothing Then Myfont.Dispose()
            If Myfont1 IsNot Nothing Then Myfont1.Dispose()
            If myfont3 IsNot Nothing Then myfont3.Dispose()
            If Myfont12bi IsNot Nothing Then Myfont12bi.Dispose()
            If Myfont12 IsNot Nothing Then Myfont12.Dispose()
            If Myfont12veri IsNot Nothing Then Myfont12veri.Dispose()
            If Myfont1bi IsNot Nothing Then Myfont1bi.Dispose()
        End Try

    End Sub

    Private Sub GridContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridContextMenu.Opening
        ' The context menu's open item caption follows ReportMode each time the menu opens.
        If ReportMode = "Activo vs Passivo por Designacao por Periodos" Then
            OpenContextItem.Text = "&Antever Balanco 1"
        Else
            OpenContextItem.Text = "&Antever Balanco 2"
        End If
    End Sub

    Private Sub CopyContextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyContextItem.Click
        ' The context menu items reuse the button and menu handlers, so each action has a single
        ' implementation.
        CopyButton_Click(sender, e)
    End Sub

    Private Sub ExportContextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportContextItem.Click
        ExportButton_Click(sender, e)
    End Sub

    Private Sub PrintContextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintContextItem.Click
        PrintMenuItem_Click(sender, e)
    End Sub

    Private Sub OpenContextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenContextItem.Click
        OpenButton_Click(sender, e)
    End Sub

    Private Sub CloseContextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseContextItem.Click
        Me.Close()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub MonthlyComparisonForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub HelpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        ' Opens the ContaCasa.chm help file at the topic id passed as text.
        Help.ShowHelp(Me, "ContaCasa.chm", HelpNavigator.TopicId, "12")
    End Sub

End Class
