' Builds a grouped account-balance report in a C1FlexGrid from the qry_RelatorioESMS query, then
' lets the user copy, save, preview, print or open a single account from it. LoadReport reads the
' query rows in order and files each one into a group by the first letter of its Conta code.
' Whenever the group changes it writes a bold subtotal row and a blank spacer, ends with a grand
' total row, and then sorts the account rows that sit between subtotal rows by name. Account rows
' keep their code in column 4, while subtotal, spacer and grand total rows leave it empty, and
' both ReportDocument_PrintPage and EditButton_Click depend on that split. Printing shares iniPag
' and paginas across PrintPage calls, so both print entry points reset them before a job starts,
' and MouseDown records the row that a later edit or double-click acts on.
Imports C1.Win.C1FlexGrid

Public Class ReportForm8

    ''' <summary>
    ''' Next grid row that ReportDocument_PrintPage draws. It carries over between the PrintPage
    ''' calls of one job so each page resumes where the previous one stopped, and it starts at 1 so
    ''' the header row is never printed as data.
    ''' </summary>
    Dim iniPag As Integer
    ''' <summary>
    ''' Page counter shown in the footer. It rises once per PrintPage call and is set back to 0 at
    ''' the end of a job and by both print entry points.
    ''' </summary>
    Dim paginas As Integer
    ''' <summary>
    ''' Grid row under the mouse at the last MouseDown, or -1 outside the rows. EditButton_Click
    ''' reads it, and double-click works because MouseDown fires before DoubleClick for the same
    ''' click.
    ''' </summary>
    Dim indexLinha As Integer

#Region "Metodos"

    ''' <summary>
    ''' Rebuilds the whole report each time it is called. Running totals come in two layers: receita
    ''' and despesa hold the Valor and ValorConta sums of the open group, and when a group closes
    ''' they are written into its subtotal row, added into aux_receitaManutencao and
    ''' aux_despesaManutencao, and reset to zero. Any exception, for example a null amount reaching
    ''' CDbl or an empty Conta reaching Substring, stops the load with a message and leaves the grid
    ''' holding only the rows added so far.
    ''' </summary>
    Public Sub LoadReport()
        Try

            Dim FlexRelatorio As C1FlexGrid
            FlexRelatorio = Me.DataGrid
            Dim subTotal, aux_receitaManutencao, aux_despesaManutencao As Double
            Dim rowsCount As Integer
            subTotal = 0
            aux_receitaManutencao = 0
            aux_despesaManutencao = 0
            rowsCount = 0

            Me.Cursor = Cursors.WaitCursor
            ' Truncating to the header row discards the previous report, so calling LoadReport
            ' again never duplicates rows.
            FlexRelatorio.Rows.Count = 1
            ' The bold style is applied cell by cell, only to columns 0 to 3 of subtotal and grand
            ' total rows; account rows keep the grid's default style.
            Dim estiloBold As CellStyle = FlexRelatorio.Styles.Add("Bold")
            estiloBold.Font = New Font(FlexRelatorio.Font.Name, FlexRelatorio.Font.Size, FontStyle.Bold)

            ' The reader is forward-only, so rows are handled in the order the query returns them.
            ' That order decides the layout, because a subtotal is written each time the type
            ' letter changes, not once per distinct letter.
            Dim dados As OleDb.OleDbDataReader = DataAccess.ActiveConnection.QueryReader("SELECT * FROM qry_RelatorioESMS")

            'Verificar variáveis para agrupar Receitas e Despesas
            Dim receita, despesa As Double
            ' Number of the last non-R type seen (1 D, 2 G, 3 T, 4 E, 5 A, 6 S), or -1 before any.
            ' R rows never set it, so an R row cannot make the next row of the same type look like
            ' a new group.
            Dim tipoAnterior As Integer
            Dim id As String
            Dim inidice_despesa, inidice_receita, inidice_conta, indice_total, indice_retroativo, indice_subsequente, indice_subtipo As Integer
            receita = 0
            despesa = 0
            inidice_despesa = 0
            inidice_receita = 0
            inidice_conta = 0
            indice_total = 0
            indice_retroativo = 0
            indice_subsequente = 0
            indice_subtipo = 0
            tipoAnterior = -1

            'Definir Rows para juntar Despesas e Receitas
            Dim rowInicial, rowFim, rowFinal As Integer
            ' rowInicial and rowFim are reused later as the first and last row of each range that
            ' is sorted after the load.
            rowInicial = 0
            rowFim = 0
            ' Number of the type of the last account row added (0 R, 1 D, 2 G, 3 T, 4 E, 5 A, 6
            ' S), or -1 before any. It selects the label of the subtotal that closes the group,
            ' and -1 stops a group from being closed before any row exists.
            rowFinal = -1

            ' With an empty result the loop and the final totals are skipped, the grid keeps only
            ' its header, the index scan below runs zero times and no range is sorted.
            If dados.HasRows Then

                While dados.Read
                    '#Filtro para valores 0, não serão exibidos no relatório
                    If Format(CDbl(dados![Valor]), "0.00") = "0,00" And Format(CDbl(dados![ValorConta]), "0.00") = "0,00" Then
                        ' A row is dropped only when both amounts round to zero at two decimals,
                        ' e.g. Valor 0.004 and ValorConta 0.001. The literal it is compared with
                        ' uses a comma, so the test matches only where the current culture writes
                        ' decimals with a comma. Dropped rows add nothing to any total.
                        Continue While
                    End If

                    '#Cálculos de Subtotal
                    subTotal = CDbl(Format(CDbl(dados![Valor]) - CDbl(dados![ValorConta]), "0.00"))

                    '#Identifica o ID do Tipo de operação para efetuar alguns tratamentos
                    id = CStr(dados![Conta]).Substring(0, 1)

                    ' Only R, D, G, T, E, A and S are handled. A row whose code starts with any
                    ' other letter matches no case and is neither shown nor summed, and an empty
                    ' Conta makes Substring throw before this point.
                    Select Case id
                        Case "R"
                            ' Account row split on tabs: column 0 holds the text
                            ' GetStringFromQuery returns for the code, columns 1 and 2 the raw
                            ' amounts, column 3 the row's own difference (Valor 150.5 and
                            ' ValorConta 40.25 give 110.25), and column 4 the code. The R case
                            ' closes no group, so R rows arriving after another type join that
                            ' group's running sums.
                            FlexRelatorio.AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dados![Conta])) & vbTab & CDbl(dados![Valor]) & vbTab & CDbl(dados![ValorConta]) & vbTab & Format(subTotal, "0.00") & vbTab & CStr(dados![Conta]))
                            '#Atribui os valores de despesas totais e contas
                            receita += CDbl(dados![Valor])
                            despesa += CDbl(dados![ValorConta])
                            ' tipoAnterior is left alone here. For rows R, R, D the D row finds
                            ' rowFinal 0 and tipoAnterior -1, so it closes the two R rows with a
                            ' "Total Receitas: " row.
                            rowFinal = 0
                        ' The D branch closes the previous group with the fixed label "Total
                        ' Receitas: " and does not look at which type rowFinal names.
                        Case "D"
                            '#Altera o estilo SE A LINHA NÃO PERTENCER AO MESMO TIPO DE CONTA 
                            If rowFinal <> -1 And tipoAnterior <> 1 Then
                                ' Subtotal row layout: label, sum of Valor, sum of ValorConta,
                                ' their difference. Column 4 stays empty, and the print routine
                                ' and EditButton_Click both rely on that empty column to recognise
                                ' a non-account row.
                                FlexRelatorio.AddItem("Total Receitas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                ' The blank spacer has an empty column 0, so the print routine
                                ' turns it into a blank line. The sort ranges below add 2 to a
                                ' subtotal's row index to step over the subtotal and this spacer.
                                FlexRelatorio.AddItem(String.Empty)
                                'Variaveis de total
                                aux_receitaManutencao = aux_receitaManutencao + receita
                                ' The closed group is folded into the grand totals and its sums
                                ' restart at zero before the current row is counted.
                                aux_despesaManutencao = aux_despesaManutencao + despesa
                                receita = 0
                                despesa = 0
                                ' Count - 2 is the subtotal row, because the spacer was appended
                                ' after it.
                                FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                            End If
                            '#INSERE A CONTA DA LINHA ATUAL
                            FlexRelatorio.AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dados![Conta])) & vbTab & CDbl(dados![Valor]) & vbTab & CDbl(dados![ValorConta]) & vbTab & Format(subTotal, "0.00") & vbTab & CStr(dados![Conta]))
                            '#Atribui os valores de despesas totais e contas
                            receita += CDbl(dados![Valor])
                            despesa += CDbl(dados![ValorConta])
                            rowFinal = 1
                            tipoAnterior = 1
                        ' Each later case closes the previous group with a label chosen by
                        ' rowFinal. Here only rowFinal 0 and 1 have a label, so a group left at 3
                        ' to 6 (e.g. T rows followed by G rows) gets no subtotal row, yet its sums
                        ' are still folded into the grand totals and reset.
                        Case "G"
                            '#Altera o estilo SE A LINHA NÃO PERTENCER AO MESMO TIPO DE CONTA - Orçamentos
                            If rowFinal <> -1 And tipoAnterior <> 2 Then
                                ' For R rows followed by G rows, rowFinal is 0 here, so the R
                                ' group is closed as "Total Receitas: ".
                                If rowFinal = 0 Then
                                    'INSERIR TOTAL DE RECEITAS atribuidas a contas
                                    FlexRelatorio.AddItem("Total Receitas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 1 Then
                                    'INSERIR TOTAL DE DESPESAS
                                    FlexRelatorio.AddItem("Total Despesas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                End If
                                'Variaveis de total
                                aux_receitaManutencao = aux_receitaManutencao + receita
                                aux_despesaManutencao = aux_despesaManutencao + despesa
                                receita = 0
                                despesa = 0
                            End If
                            '#INSERE A CONTA DA LINHA ATUAL
                            FlexRelatorio.AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dados![Conta])) & vbTab & CDbl(dados![Valor]) & vbTab & CDbl(dados![ValorConta]) & vbTab & Format(subTotal, "0.00") & vbTab & CStr(dados![Conta]))
                            '#Atribui os valores de despesas totais e contas
                            receita += CDbl(dados![Valor])
                            despesa += CDbl(dados![ValorConta])
                            rowFinal = 2
                            tipoAnterior = 2
                        ' The T case adds one more label to the choice: rowFinal 2, a G group, is
                        ' closed as "Total Geral: ".
                        Case "T"
                            '#Altera o estilo SE A LINHA NÃO PERTENCER AO MESMO TIPO DE CONTA - Orçamentos
                            If rowFinal <> -1 And tipoAnterior <> 3 Then
                                If rowFinal = 0 Then
                                    'INSERIR TOTAL DE RECEITAS atribuidas a contas
                                    FlexRelatorio.AddItem("Total Receitas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 1 Then
                                    'INSERIR TOTAL DE DESPESAS
                                    FlexRelatorio.AddItem("Total Despesas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 2 Then
                                    ' This "Total Geral: " with a colon and a trailing space is a
                                    ' group subtotal and is found by the label scan, unlike the
                                    ' plain "Total Geral" grand total written at the end.
                                    FlexRelatorio.AddItem("Total Geral: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                End If
                                'Variaveis de total
                                aux_receitaManutencao = aux_receitaManutencao + receita
                                aux_despesaManutencao = aux_despesaManutencao + despesa
                                receita = 0
                                despesa = 0
                            End If
                            '#INSERE A CONTA DA LINHA ATUAL
                            FlexRelatorio.AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dados![Conta])) & vbTab & CDbl(dados![Valor]) & vbTab & CDbl(dados![ValorConta]) & vbTab & Format(subTotal, "0.00") & vbTab & CStr(dados![Conta]))
                            '#Atribui os valores de despesas totais e contas
                            receita += CDbl(dados![Valor])
                            despesa += CDbl(dados![ValorConta])
                            rowFinal = 3
                            tipoAnterior = 3
                        ' The E case can also close a T group (rowFinal 3), which it labels "Total
                        ' Retroativo: ".
                        Case "E"
                            '#Altera o estilo SE A LINHA NÃO PERTENCER AO MESMO TIPO DE CONTA - Orçamentos
                            If rowFinal <> -1 And tipoAnterior <> 4 Then
                                If rowFinal = 0 Then
                                    'INSERIR TOTAL DE RECEITAS atribuidas a contas
                                    FlexRelatorio.AddItem("Total Receitas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 1 Then
                                    'INSERIR TOTAL DE DESPESAS
                                    FlexRelatorio.AddItem("Total Despesas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 2 Then
                                    FlexRelatorio.AddItem("Total Geral: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 3 Then
                                    FlexRelatorio.AddItem("Total Retroativo: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                End If
                                'Variaveis de total
                                aux_receitaManutencao = aux_receitaManutencao + receita
                                aux_despesaManutencao = aux_despesaManutencao + despesa
                                receita = 0
                                despesa = 0
                            End If
                            '#INSERE A CONTA DA LINHA ATUAL
                            FlexRelatorio.AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dados![Conta])) & vbTab & CDbl(dados![Valor]) & vbTab & CDbl(dados![ValorConta]) & vbTab & Format(subTotal, "0.00") & vbTab & CStr(dados![Conta]))
                            '#Atribui os valores de despesas totais e contas
                            receita += CDbl(dados![Valor])
                            despesa += CDbl(dados![ValorConta])
                            rowFinal = 4
                            tipoAnterior = 4
                        ' The A case adds rowFinal 4, an E group, closed as "Total Subsequente: ".
                        Case "A"
                            '#Altera o estilo SE A LINHA NÃO PERTENCER AO MESMO TIPO DE CONTA - Orçamentos
                            If rowFinal <> -1 And tipoAnterior <> 5 Then
                                If rowFinal = 0 Then
                                    'INSERIR TOTAL DE RECEITAS atribuidas a contas
                                    FlexRelatorio.AddItem("Total Receitas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 1 Then
                                    'INSERIR TOTAL DE DESPESAS
                                    FlexRelatorio.AddItem("Total Despesas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 2 Then
                                    FlexRelatorio.AddItem("Total Geral: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 3 Then
                                    FlexRelatorio.AddItem("Total Retroativo: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 4 Then
                                    FlexRelatorio.AddItem("Total Subsequente: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                End If
                                'Variaveis de total
                                aux_receitaManutencao = aux_receitaManutencao + receita
                                aux_despesaManutencao = aux_despesaManutencao + despesa
                                receita = 0
                                despesa = 0
                            End If
                            '#INSERE A CONTA DA LINHA ATUAL
                            FlexRelatorio.AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dados![Conta])) & vbTab & CDbl(dados![Valor]) & vbTab & CDbl(dados![ValorConta]) & vbTab & Format(subTotal, "0.00") & vbTab & CStr(dados![Conta]))
                            '#Atribui os valores de despesas totais e contas
                            receita += CDbl(dados![Valor])
                            despesa += CDbl(dados![ValorConta])
                            rowFinal = 5
                            tipoAnterior = 5
                        ' The S case adds rowFinal 5, an A group, closed as "Total Subtipo: ". No
                        ' case closes an S group; only the code after the loop does.
                        Case "S"
                            '#Altera o estilo SE A LINHA NÃO PERTENCER AO MESMO TIPO DE CONTA - Orçamentos
                            If rowFinal <> -1 And tipoAnterior <> 6 Then
                                If rowFinal = 0 Then
                                    'INSERIR TOTAL DE RECEITAS atribuidas a contas
                                    FlexRelatorio.AddItem("Total Receitas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 1 Then
                                    'INSERIR TOTAL DE DESPESAS
                                    FlexRelatorio.AddItem("Total Despesas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 2 Then
                                    FlexRelatorio.AddItem("Total Geral: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 3 Then
                                    FlexRelatorio.AddItem("Total Retroativo: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 4 Then
                                    FlexRelatorio.AddItem("Total Subsequente: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                ElseIf rowFinal = 5 Then
                                    FlexRelatorio.AddItem("Total Subtipo: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                                    FlexRelatorio.AddItem(String.Empty)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                                End If
                                'Variaveis de total
                                aux_receitaManutencao = aux_receitaManutencao + receita
                                aux_despesaManutencao = aux_despesaManutencao + despesa
                                receita = 0
                                despesa = 0
                            End If
                            '#INSERE A CONTA DA LINHA ATUAL
                            FlexRelatorio.AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dados![Conta])) & vbTab & CDbl(dados![Valor]) & vbTab & CDbl(dados![ValorConta]) & vbTab & Format(subTotal, "0.00") & vbTab & CStr(dados![Conta]))
                            '#Atribui os valores de despesas totais e contas
                            receita += CDbl(dados![Valor])
                            despesa += CDbl(dados![ValorConta])
                            rowFinal = 6
                            tipoAnterior = 6
                    End Select
                End While

                ' Closes the group still open when the reader ends. If only R rows were read,
                ' tipoAnterior is still -1, so neither this last subtotal nor the grand total row
                ' is written and the R rows stand alone.
                If rowFinal <> -1 And tipoAnterior <> -1 Then
                    'Último Totalizador
                    If rowFinal = 0 Then
                        'INSERIR TOTAL DE RECEITAS atribuidas a contas
                        FlexRelatorio.AddItem("Total Receitas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                        FlexRelatorio.AddItem(String.Empty)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                    ElseIf rowFinal = 1 Then
                        'INSERIR TOTAL DE DESPESAS
                        FlexRelatorio.AddItem("Total Despesas: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                        FlexRelatorio.AddItem(String.Empty)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                    ElseIf rowFinal = 2 Then
                        FlexRelatorio.AddItem("Total Geral: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                        FlexRelatorio.AddItem(String.Empty)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                    ElseIf rowFinal = 3 Then
                        FlexRelatorio.AddItem("Total Retroativo: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                        FlexRelatorio.AddItem(String.Empty)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                    ElseIf rowFinal = 4 Then
                        FlexRelatorio.AddItem("Total Subsequente: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                        FlexRelatorio.AddItem(String.Empty)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                    ElseIf rowFinal = 5 Then
                        FlexRelatorio.AddItem("Total Subtipo: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                        FlexRelatorio.AddItem(String.Empty)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                    ElseIf rowFinal = 6 Then
                        ' "Total Anual: " is written only here, after a trailing S group, and it
                        ' is not among the labels the scan below looks for.
                        FlexRelatorio.AddItem("Total Anual: " & vbTab & receita & vbTab & despesa & vbTab & Format(receita - despesa, "0.00"))
                        FlexRelatorio.AddItem(String.Empty)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 0, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 1, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 2, estiloBold)
                        FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 2, 3, estiloBold)
                    End If
                    'Variaveis de total
                    aux_receitaManutencao = aux_receitaManutencao + receita
                    aux_despesaManutencao = aux_despesaManutencao + despesa
                    receita = 0
                    despesa = 0

                    'TOTAL GERAL
                    FlexRelatorio.AddItem("Total Geral" & vbTab & Format(aux_receitaManutencao, "0.00") & vbTab & Format(aux_despesaManutencao, "0.00") & vbTab & Format(aux_receitaManutencao - aux_despesaManutencao, "0.00"))
                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 1, 0, estiloBold)
                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 1, 1, estiloBold)
                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 1, 2, estiloBold)
                    FlexRelatorio.SetCellStyle(FlexRelatorio.Rows.Count - 1, 3, estiloBold)
                End If

            End If


            'Definir indexação Estatica
            For rowsCount = 1 To FlexRelatorio.Rows.Count - 1
                'Verificar index de linhas relacionado a contas
                Select Case CStr(FlexRelatorio(rowsCount, 0))
                    ' Starting at row 1, the scan records for each label the index of its last
                    ' occurrence, so a label written twice keeps the later row. An index of 0
                    ' means the label was not written, which is why every block below tests for >
                    ' 0.
                    Case "Total Despesas: "
                        inidice_despesa = rowsCount
                    Case "Total Receitas: "
                        inidice_receita = rowsCount
                    Case "Total Geral: "
                        inidice_conta = rowsCount
                    Case "Total Manutenção: "
                        indice_total = rowsCount
                    Case "Total Retroativo: "
                        indice_retroativo = rowsCount
                    Case "Total Subsequente: "
                        indice_subsequente = rowsCount
                    Case "Total Subtipo: "
                        indice_subtipo = rowsCount
                End Select
            Next

            '#Ordenar a grid por tipo de conta sem que a ordenação mude conforme o index das linhas
            If inidice_despesa > 0 Then
                ' Each block sorts the rows just below one subtotal. The range starts at that
                ' subtotal's index plus 2, past the subtotal and its spacer, and ends one row
                ' above the first later label in the listed order that was found. Rows in the
                ' range are reordered ascending by their column 0 text.
                rowInicial = inidice_despesa + 2
                If inidice_receita > 0 Then
                    rowFim = inidice_receita - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    ' GetCellRange builds the range from the two row bounds, with column 0 as the
                    ' sort key.
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf inidice_conta > 0 Then
                    rowFim = inidice_conta - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_total > 0 Then
                    rowFim = indice_total - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_retroativo > 0 Then
                    rowFim = indice_retroativo - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_subsequente > 0 Then
                    rowFim = indice_subsequente - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_subtipo > 0 Then
                    rowFim = indice_subtipo - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                End If
            End If

            '#Ordenar a grid por tipo de conta sem que a ordenação mude conforme o index das linhas
            If inidice_receita > 0 Then
                ' Example: rows R, R, G, G give "Total Receitas: " at row 3, the spacer at 4, the
                ' G rows at 5 and 6 and "Total Geral: " at 7, so this block sorts rows 5 to 6, the
                ' G group, by name.
                rowInicial = inidice_receita + 2
                If inidice_conta > 0 Then
                    rowFim = inidice_conta - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_total > 0 Then
                    rowFim = indice_total - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_retroativo > 0 Then
                    rowFim = indice_retroativo - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_subsequente > 0 Then
                    rowFim = indice_subsequente - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_subtipo > 0 Then
                    rowFim = indice_subtipo - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                End If
            End If

            '#Ordenar a grid por tipo de conta sem que a ordenação mude conforme o index das linhas
            If inidice_conta > 0 Then
                ' Rows after a "Total Geral: " subtotal are sorted up to the next label found
                ' among the later ones.
                rowInicial = inidice_conta + 2
                If indice_total > 0 Then
                    rowFim = indice_total - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_retroativo > 0 Then
                    rowFim = indice_retroativo - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_subsequente > 0 Then
                    rowFim = indice_subsequente - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_subtipo > 0 Then
                    rowFim = indice_subtipo - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                End If
            End If

            '#Ordenar a grid por tipo de conta sem que a ordenação mude conforme o index das linhas
            If indice_total > 0 Then
                ' Uses the same start and end rule as the blocks above, starting from "Total
                ' Manutenção: ".
                rowInicial = indice_total + 2
                If indice_retroativo > 0 Then
                    rowFim = indice_retroativo - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_subsequente > 0 Then
                    rowFim = indice_subsequente - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_subtipo > 0 Then
                    rowFim = indice_subtipo - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                End If
            End If

            '#Ordenar a grid por tipo de conta sem que a ordenação mude conforme o index das linhas
            If indice_retroativo > 0 Then
                ' Rows after "Total Retroativo: ", the E group, are sorted up to "Total
                ' Subsequente: " or, if that is absent, "Total Subtipo: ".
                rowInicial = indice_retroativo + 2
                If indice_subsequente > 0 Then
                    rowFim = indice_subsequente - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                ElseIf indice_subtipo > 0 Then
                    rowFim = indice_subtipo - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                End If
            End If

            '#Ordenar a grid por tipo de conta sem que a ordenação mude conforme o index das linhas
            If indice_subsequente > 0 Then
                ' Only the A group is sorted here. No block starts at "Total Subtipo: ", so the S
                ' rows below it keep query order.
                rowInicial = indice_subsequente + 2
                If indice_subtipo > 0 Then
                    rowFim = indice_subtipo - 1
                    Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                    FlexRelatorio.Sort(SortFlags.Ascending, Range)
                End If
            End If

            ' When "Total Subtipo: " is the only label found, the group above it is sorted
            ' starting from row 1. Example: A rows at 1 and 2 followed by S rows put "Total
            ' Subtipo: " at row 3, so rows 1 to 2 are sorted.
            If indice_subtipo > 0 And inidice_despesa = 0 And inidice_receita = 0 And inidice_conta = 0 And indice_total = 0 And indice_retroativo = 0 And indice_subsequente = 0 Then
                rowInicial = 1
                rowFim = indice_subtipo - 1
                Dim Range As CellRange = FlexRelatorio.GetCellRange(rowInicial, 0, rowFim, 0)
                FlexRelatorio.Sort(SortFlags.Ascending, Range)
            End If

            ' Column widths are set after filling because the scrollbar allowance in ResizeColumns
            ' depends on the row count.
            ResizeColumns()

            FlexRelatorio.Focus()
            FlexRelatorio = Nothing

        Catch ex As Exception
            ' Errors from the query, the conversions or the grid are reported here, and the load
            ' stops at the row that failed.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Finally
            Me.Cursor = Cursors.Default
            ' Runs on error too, after the catch shows the message.
            DataAccess.ActiveConnection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Columns 1 to 3 each take 15% of the grid width, and column 0 takes the rest minus 3, also
    ''' minus the vertical scrollbar width when the rows would not all fit. Example: width 800 gives
    ''' 120 for each amount column and 437 for column 0, or 420 with a 17-wide scrollbar. Column 4
    ''' is not sized here.
    ''' </summary>
    Public Sub ResizeColumns()
        With DataGrid
            Dim total As Single = 0.0
            total = (.Width / 100)
            .Cols(1).Width = total * 15
            .Cols(2).Width = total * 15
            .Cols(3).Width = total * 15
            ' The fit test adds the 30-high header set below to the data rows at Rows.MinSize
            ' each, e.g. 20 rows with MinSize 18 give 19 * 18 + 30 = 372, which is compared with
            ' the grid height.
            If ((.Rows.Count - 1) * .Rows.MinSize + 30) < .Height Then
                .Cols(0).Width = (.Width - (.Cols(1).Width + .Cols(2).Width + .Cols(3).Width + 3))
            Else
                .Cols(0).Width = (.Width - (.Cols(1).Width + .Cols(2).Width + .Cols(3).Width + 3 + System.Windows.Forms.SystemInformation.VerticalScrollBarWidth))
            End If
            .Rows(0).Height = 30
        End With
    End Sub

    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The title is set first, then the report is built, so the grid is filled every time the form
    ''' loads.
    ''' </summary>
    Private Sub ReportForm8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TitleLabel.Text = "Saldo em Conta Movimento (" & ReportDataBridge.DataSourceName & ")" & String.Empty
        LoadReport()
    End Sub

    ''' <summary>
    ''' Reuses the edit action. The row it opens is the one MouseDown stored during the same
    ''' double-click.
    ''' </summary>
    Private Sub DataGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid.DoubleClick
        EditButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Scrolls exactly one row per wheel event, whatever the size of Delta; only its sign chooses
    ''' the direction.
    ''' </summary>
    Private Sub DataGrid_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGrid.MouseWheel
        Dim rowCount As C1FlexGrid
        rowCount = DataGrid
        If e.Delta < 0 Then
            rowCount.TopRow = rowCount.TopRow + 1
        ElseIf e.Delta > 0 Then
            rowCount.TopRow = rowCount.TopRow - 1
        End If
        rowCount = Nothing
    End Sub

    ''' <summary>
    ''' Copies the selected cells as text. The corners of the current Selection are set again as
    ''' Row, Col, RowSel and ColSel, Clip then returns the cells in that block, and the text goes to
    ''' the clipboard. Clipboard.SetText throws on an empty string, and the Catch reports that as a
    ''' message.
    ''' </summary>
    Private Sub CopyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        Dim FlexRelatorio As C1.Win.C1FlexGrid.C1FlexGrid
        FlexRelatorio = DataGrid
        Dim sSeleccion As String
        Try
            With FlexRelatorio
                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2
                sSeleccion = .Clip
            End With
            System.Windows.Forms.Clipboard.SetText(sSeleccion)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        FlexRelatorio = Nothing
    End Sub

    ''' <summary>
    ''' Writes the grid to a file in the type chosen in the dialog. FilterIndex is read after the
    ''' dialog closes, so it holds the user's choice: 1 writes tab-separated text and 2 writes
    ''' comma-separated text.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim FileName As String
        Try
            Dim Dlg As SaveFileDialog = Me.SaveDialog
            Dlg.Filter = "Texto separado por tabulação|*.txt|CSV|*.csv"
            Dlg.FilterIndex = 1
            If Dlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            FileName = Dlg.FileName

            ' An empty name ends the save without writing anything.
            If FileName = String.Empty Then
                Exit Sub
            End If

            ' The extra Yes/No question means choosing No leaves an existing file untouched.
            If System.IO.File.Exists(FileName) Then
                If System.Windows.Forms.MessageBox.Show("Deseja substituir o arquivo?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            Select Case Dlg.FilterIndex
                Case 1
                    ' IncludeFixedCells writes the header row with the data, and VisibleOnly
                    ' leaves out hidden rows and columns.
                    DataGrid.SaveGrid(String.Empty & FileName & String.Empty, FileFormatEnum.TextTab, FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly)
                Case 2
                    DataGrid.SaveGrid(String.Empty & FileName & String.Empty, FileFormatEnum.TextComma, FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly)
            End Select
            Dlg = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    ''' <summary>
    ''' Only shows MainForm; the report form stays open.
    ''' </summary>
    Private Sub ShowViewerMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowViewerMenuItem.Click
        My.Forms.MainForm.Show()
    End Sub

    ''' <summary>
    ''' Opens the print preview. iniPag and paginas are reset first because ReportDocument_PrintPage
    ''' resumes from them, and a cancelled or failed earlier job may have left them mid-report.
    ''' </summary>
    Private Sub PreviewMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreviewMenuItem.Click
        Try
            'Formatar o documento para impressão a grid data
            iniPag = 1
            paginas = 0
            ' Page ranges, selection and print-to-file are turned off because PrintPage always
            ' prints every row from iniPag to the end.
            PrinterDialog.AllowSomePages = False
            PrinterDialog.AllowSelection = False
            PrinterDialog.AllowPrintToFile = False
            If PrinterDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                ReportDocument.PrinterSettings = PrinterDialog.PrinterSettings
                PreviewDialog.Document = ReportDocument
                ' The preview takes MainForm2's size and sits at the screen's top-left corner.
                PreviewDialog.Width = My.Forms.MainForm2.Width
                PreviewDialog.Height = My.Forms.MainForm2.Height
                PreviewDialog.Left = 0
                PreviewDialog.Top = 0
                ' ShowDialog returns when the preview is closed. The preview renders pages by
                ' running ReportDocument_PrintPage.
                PreviewDialog.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show("Erro ao executar comando de impressão: " & ex.Message & vbNewLine, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    ''' <summary>
    ''' Prints straight to the chosen printer with the same counter resets as the preview.
    ''' ReportDocument.Print raises PrintPage once for each page.
    ''' </summary>
    Private Sub PrintMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        Try
            'Formatar o documento para impressão a grid data
            iniPag = 1
            paginas = 0
            PrinterDialog.AllowSomePages = False
            PrinterDialog.AllowSelection = False
            PrinterDialog.AllowPrintToFile = False
            If PrinterDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                ReportDocument.PrinterSettings = PrinterDialog.PrinterSettings
                ReportDocument.Print()
            End If
        Catch ex As Exception
            MessageBox.Show("Erro ao executar comando de impressão: " & ex.Message & vbNewLine, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    ''' <summary>
    ''' Draws one page per call: a title, a header line, then grid rows from iniPag until the page
    ''' fills or the rows run out. Subtotal and grand total rows are bold, and each account name is
    ''' cut to fit its column. When more rows remain it sets HasMorePages, and the printing system
    ''' calls it again for the next page.
    ''' </summary>
    Private Sub ReportDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles ReportDocument.PrintPage
        Dim fPadraoNegrito As Font = Nothing
        Dim fPadraoSublinhado As Font = Nothing
        Dim fPadraoNormal As Font = Nothing
        Dim fCelulasArial18 As Font = Nothing
        Dim fCelulasArial14 As Font = Nothing
        Dim fCelulasArial8Italico As Font = Nothing
        Try
            Dim vsi As Integer
            Dim hsi As Integer

            Dim colunas As Integer

            Dim linha As Integer

            Dim h As Integer = 0

            Me.Cursor = Cursors.WaitCursor
            ' Fonts and sizes come from the saved application settings through GetSetting, falling
            ' back to Microsoft Sans Serif and the ReportDataBridge default size. A size setting
            ' that is not numeric makes CSng throw, which the Catch below reports.
            fPadraoNormal = New Font(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasFonte, "Microsoft Sans Serif"), CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasTamanho, ReportDataBridge.TamCelulasTamanho)), FontStyle.Regular)
            fPadraoNegrito = New Font(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasFonte, "Microsoft Sans Serif"), CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasTamanho, ReportDataBridge.TamCelulasTamanho)), FontStyle.Bold)

            fCelulasArial8Italico = New Font("Microsoft Sans Serif", 8, FontStyle.Italic)
            fCelulasArial18 = New Font("Microsoft Sans Serif", 14, FontStyle.Regular)
            fCelulasArial14 = New Font("Microsoft Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline)
            fPadraoSublinhado = New Font(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasFonte, "Microsoft Sans Serif"), CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasTamanho, ReportDataBridge.TamCelulasTamanho)), FontStyle.Bold Or FontStyle.Underline)

            ' h, the measured height of an empty string in the normal font, is the vertical step
            ' used for every printed row.
            h = e.Graphics.MeasureString("", fPadraoNormal).Height

            ' Both margin settings are multiplied by 3.94 and stored as integers, e.g. 10 gives
            ' 39.4, kept as 39. hsi is the x of the left column and vsi the y of the first line.
            vsi = CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeMargemTopo, ReportDataBridge.TamMargemTopo)) * 3.94
            hsi = CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeMargemEsquerda, ReportDataBridge.TamCelulasTamanho)) * 3.94

            linha = vsi
            ' Fixed per orientation: larguraPag is the x edge the Subtotal column right-aligns to,
            ' and larguraMm is the y at which a page is ended, with the footer drawn 25 below it.
            Dim larguraPag, larguraMm As Integer
            Dim larguraPgPaisagem As Integer

            'Verificar intendencia de trabalho
            If ReportDocument.DefaultPageSettings.Landscape = False Then
                'VERTICAL (retrato)
                larguraPag = 784
                larguraMm = 1070
            Else
                'HORIZONTAL (paisagem)
                larguraPag = 1111
                larguraMm = 727
            End If
            ' Width from the left margin to the right edge, e.g. 784 - 39 = 745 in portrait with a
            ' 39 margin.
            larguraPgPaisagem = larguraPag - hsi

            e.Graphics.DrawString("MOVIMENTAÇÃO DE CONTAS", fCelulasArial18, Brushes.Black, hsi, linha)
            linha += CInt(e.Graphics.MeasureString("", fCelulasArial18).Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader & " - " & "SISTEMA " & ReportDataBridge.DataSourceName, fCelulasArial14, Brushes.Black, hsi, linha)
            linha += 2 * CInt(e.Graphics.MeasureString("", fCelulasArial14).Height)

            'Imprimir conforme o número da página
            Dim j As Integer
            Dim coluna_1, colunaPgPaisagem_1, colunaMm_1 As Integer

            Dim strAux As String = String.Empty

            ' The three column edges are percentages of that width. With 745: coluna_1 = 39 + 343
            ' = 382, colunaPgPaisagem_1 = 382 + 134 = 516 and colunaMm_1 = 516 + 134 = 650, with
            ' Subtotal ending at 784.
            coluna_1 = hsi + CInt((larguraPgPaisagem / 100) * 46)
            colunaPgPaisagem_1 = coluna_1 + CInt((larguraPgPaisagem / 100) * 18)
            colunaMm_1 = colunaPgPaisagem_1 + CInt((larguraPgPaisagem / 100) * 18)

            e.Graphics.DrawString("Conta", fPadraoSublinhado, Brushes.Black, hsi, linha)
            ' Numbers and their headings are right-aligned by drawing at the column edge minus the
            ' measured text width.
            e.Graphics.DrawString("Valor", fPadraoSublinhado, Brushes.Black, colunaPgPaisagem_1 - e.Graphics.MeasureString("Valor", fPadraoSublinhado).Width, linha)
            e.Graphics.DrawString("Valor Conta M.", fPadraoSublinhado, Brushes.Black, colunaMm_1 - e.Graphics.MeasureString("Valor Conta M.", fPadraoSublinhado).Width, linha)
            e.Graphics.DrawString("Subtotal", fPadraoSublinhado, Brushes.Black, larguraPag - e.Graphics.MeasureString("Subtotal", fPadraoSublinhado).Width, linha)
            linha = linha + 1.5 * h
            ' Counted before any row is drawn, so the footer of the first page shows 1.
            paginas += 1

            With DataGrid
                ' Starts at iniPag, 1 on the first page and the row after the last one drawn on
                ' later pages.
                For j = iniPag To .Rows.Count - 1
                    ' Spacer rows only move the line down. They do not advance iniPag and never
                    ' trigger a page break.
                    If CStr(.Item(j, 0)) = String.Empty Then
                        linha = linha + h
                        Continue For
                    Else
                        '====================================
                        '# Definir um limitador de Linha    |
                        '====================================
                        For colunas = CStr(.Item(j, 0)).Length To 1 Step -1
                            ' Tries lengths from the full text down to one character and keeps the
                            ' longest prefix that fits left of coluna_1. Example: coluna_1 - hsi =
                            ' 343 gives a limit of 87 - 1 = 86, so the prefix must measure under
                            ' about 337 units.
                            If CInt(e.Graphics.MeasureString(CStr(.Item(j, 0)).Substring(0, colunas), fPadraoNormal).Width / 3.94) < CInt((coluna_1 - hsi) / 3.94) - 1 Then
                                strAux = CStr(.Item(j, 0)).Substring(0, colunas)
                                Exit For
                            End If
                        Next

                        ' An empty column 4 marks a subtotal or grand total row, which is printed
                        ' bold; account rows use the normal font.
                        If CStr(.Item(j, 4)) = String.Empty Then
                            e.Graphics.DrawString(strAux, fPadraoNegrito, Brushes.Black, hsi, linha) 'Conta
                            e.Graphics.DrawString(Format(.Item(j, 1), "0.00"), fPadraoNegrito, Brushes.Black, colunaPgPaisagem_1 - e.Graphics.MeasureString(Format(.Item(j, 1), "0.00"), fPadraoNegrito).Width, linha) 'Valor
                            e.Graphics.DrawString(Format(.Item(j, 2), "0.00"), fPadraoNegrito, Brushes.Black, colunaMm_1 - e.Graphics.MeasureString(Format(.Item(j, 2), "0.00"), fPadraoNegrito).Width, linha) 'Valor Conta M.
                            e.Graphics.DrawString(Format(.Item(j, 3), "0.00"), fPadraoNegrito, Brushes.Black, larguraPag - e.Graphics.MeasureString(Format(.Item(j, 3), "0.00"), fPadraoNegrito).Width, linha) 'Subtotal
                        Else
                            e.Graphics.DrawString(strAux, fPadraoNormal, Brushes.Black, hsi, linha) 'Conta
                            e.Graphics.DrawString(Format(.Item(j, 1), "0.00"), fPadraoNormal, Brushes.Black, colunaPgPaisagem_1 - e.Graphics.MeasureString(Format(.Item(j, 1), "0.00"), fPadraoNormal).Width, linha) 'Valor
                            e.Graphics.DrawString(Format(.Item(j, 2), "0.00"), fPadraoNormal, Brushes.Black, colunaMm_1 - e.Graphics.MeasureString(Format(.Item(j, 2), "0.00"), fPadraoNormal).Width, linha) 'Valor Conta M.
                            e.Graphics.DrawString(Format(.Item(j, 3), "0.00"), fPadraoNormal, Brushes.Black, larguraPag - e.Graphics.MeasureString(Format(.Item(j, 3), "0.00"), fPadraoNormal).Width, linha) 'Subtotal
                        End If
                        linha = linha + h
                        ' Moving iniPag past the row just drawn lets the next PrintPage call start
                        ' exactly there.
                        iniPag = j + 1
                        ' Once linha reaches larguraMm the page footer is drawn and the method
                        ' returns early, with iniPag and paginas kept for the next call.
                        If linha >= larguraMm Then
                            e.Graphics.DrawString("Página:", fCelulasArial8Italico, Brushes.Black, hsi, larguraMm + 25)
                            e.Graphics.DrawString("Página:" & paginas, fCelulasArial8Italico, Brushes.Black, larguraPag - e.Graphics.MeasureString("Página:" & paginas, fCelulasArial8Italico).Width, larguraMm + 25)
                            e.HasMorePages = True
                            Exit Sub
                        End If
                    End If
                Next
            End With
            ' Last page: the footer is drawn and HasMorePages is False, so the job ends.
            e.Graphics.DrawString("Página:", fCelulasArial8Italico, Brushes.Black, hsi, larguraMm + 25)
            e.Graphics.DrawString("Página:" & paginas, fCelulasArial8Italico, Brushes.Black, larguraPag - e.Graphics.MeasureString("Página:" & paginas, fCelulasArial8Italico).Width, larguraMm + 25)
            e.HasMorePages = False
            ' Reset so a later run of the same document, such as printing from the preview window,
            ' starts again at the first row and page 1.
            iniPag = 1
            paginas = 0
        Catch ex As Exception
            ' After an exception HasMorePages keeps its default False, so the job stops after this
            ' page. The counters are not reset here, but both print entry points reset them before
            ' the next job.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Finally
            Me.Cursor = Cursors.Default
            ' Fonts are created for each page and released here. The Nothing checks cover a
            ' failure that happens before some of them exist.
            If fPadraoNormal IsNot Nothing Then fPadraoNormal.Dispose()
            If fPadraoNegrito IsNot Nothing Then fPadraoNegrito.Dispose()
            If fCelulasArial8Italico IsNot Nothing Then fCelulasArial8Italico.Dispose()
            If fCelulasArial18 IsNot Nothing Then fCelulasArial18.Dispose()
            If fCelulasArial14 IsNot Nothing Then fCelulasArial14.Dispose()
            If fPadraoSublinhado IsNot Nothing Then fPadraoSublinhado.Dispose()
        End Try
    End Sub

    Private Sub EditButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditButton.Click
        ' Row 0 is the header, and MouseRow gives -1 outside the rows, so only data rows pass. In
        ' VB a Nothing cell equals "", so subtotal, spacer and grand total rows, which have no
        ' code in column 4, open nothing. Nor does a row that a reload with fewer rows took away.
        If indexLinha > 0 AndAlso indexLinha < DataGrid.Rows.Count AndAlso CStr(DataGrid.Item(indexLinha, 4)) <> "" Then
            ' Shows MovementsForm as a maximised MDI child of MainForm2 before filling it. The
            ' search box receives the row's displayed name, and LoadMovements receives the code
            ' from column 4.
            My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
            My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
            My.Forms.MovementsForm.Text = "Extrato da Conta"
            My.Forms.MovementsForm.Show()
            With DataGrid
                ' Assigning SelectedText replaces only the current selection in the search box, so
                ' any text outside that selection stays.
                My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(.Item(indexLinha, 0))
                My.Forms.MovementsForm.LoadMovements(CStr(.Item(indexLinha, 4)))
            End With
        End If
    End Sub

    ''' <summary>
    ''' Copy, save, direct print, edit and exit menu items run the same code as their buttons, so
    ''' each action behaves the same from either control.
    ''' </summary>
    Private Sub CopyMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
        CopyButton_Click(sender, e)
    End Sub

    Private Sub SaveMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveMenuItem.Click
        SaveButton_Click(sender, e)
    End Sub

    Private Sub DirectPrintMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DirectPrintMenuItem.Click
        PrintMenuItem_Click(sender, e)
    End Sub

    Private Sub EditMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditMenuItem.Click
        EditButton_Click(sender, e)
    End Sub

    Private Sub Sair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub DataGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid.MouseDown
        ' MouseRow is the row under the cursor, or -1 when the click falls outside the rows.
        indexLinha = DataGrid.MouseRow
    End Sub

    Private Sub DataGrid_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid.SizeChanged
        ' Recomputes the column widths so the percentage split and the scrollbar allowance follow
        ' the new size.
        ResizeColumns()
    End Sub

    Private Sub HelpButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        ' Opens a fixed topic ID in the help file whose name comes from the string resources.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, "Ajuda_RelatorioESMS")
    End Sub

#End Region

End Class
