Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' The module declares no fields, so the only state shared between calls is whatever DataAccess and
''' ReportDataBridge hold. Most functions here catch exceptions and show the message in a box
''' instead of letting them reach the caller.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.StandardModule()> _
Friend Module DatabaseHelpers
    '
    '
    'Funçao que retorna a soma dos valores mensais no intervalo de meses especificado, o primeiro parâmetro é o filtro da consulta e o segundo é o caminho do banco
    Public Function SumMonthlyAmounts(ByVal filter As String, ByVal databasePath As String, ByVal startMonth As Integer, ByVal endMonth As Integer) As Double

        ' Opens its own connection to the file named by databasePath and reads only the first row
        ' of the query built around filter. It returns either one pre-summed field (full year) or
        ' the sum of a slice of twelve monthly fields; on any failure the message is shown and the
        ' total reached so far is returned, 0 if nothing was added.
        Dim reader As OleDbDataReader = Nothing
        Dim monthValues As Double()
        Dim total As Double
        Dim index As Integer
        Dim command As OleDbCommand
        Dim conn As OleDbConnection = Nothing

        'dim string de conexao
        Dim stringdeconexao As String = String.Empty
        command = New OleDbCommand
        ' Twelve slots, index 0 to 11; slot n-1 is what the summing loop below uses for month n.
        monthValues = New Double(11) {}
        index = 0
        total = 0


        Try

            'string de conexao
            stringdeconexao = StringResources.GetString(587013842) & databasePath & StringResources.GetString(587013998)

            conn = New OleDbConnection(stringdeconexao)
            conn.Open()
            command.Connection = conn
            'passando as intruçoes sql 
            command.CommandText = StringResources.GetString(587013955) & filter & StringResources.GetString(587013677)


            'executando 
            reader = command.ExecuteReader()


            ' Only the exact pair 1 and 12 takes the single-field shortcut; a range such as 1 to
            ' 6, or even 2 to 12, goes through the per-month branch and adds the monthly fields.
            If (startMonth = 1 And endMonth = 12) Then

                'caso seja 1 a 12 
                If reader.HasRows Then

                    ' Only the first row is read; any further rows the query returns are ignored.
                    reader.Read()

                    ' The field comes back as Object and is converted to Double implicitly; a
                    ' DBNull value makes that conversion throw, which lands in the catch and
                    ' leaves total at 0.
                    total = reader.Item(StringResources.GetString(587013942))


                Else

                    total = 0

                End If
            Else
                'caso nao seja 1 a 12 
                If reader.HasRows Then

                    reader.Read()

                    ' All twelve fields are loaded before the loop even when the range needs
                    ' fewer, so a DBNull in any of them sends the whole call to the catch before
                    ' anything is summed.
                    monthValues(0) = reader.Item(StringResources.GetString(587013895))
                    monthValues(1) = reader.Item(StringResources.GetString(587013908))
                    monthValues(2) = reader.Item(StringResources.GetString(587014113))
                    monthValues(3) = reader.Item(StringResources.GetString(587014126))
                    monthValues(4) = reader.Item(StringResources.GetString(587014139))
                    monthValues(5) = reader.Item(StringResources.GetString(587014088))
                    monthValues(6) = reader.Item(StringResources.GetString(587014101))
                    monthValues(7) = reader.Item(StringResources.GetString(587014050))
                    monthValues(8) = reader.Item(StringResources.GetString(587014063))
                    monthValues(9) = reader.Item(StringResources.GetString(587014076))
                    monthValues(10) = reader.Item(StringResources.GetString(587014026))
                    monthValues(11) = reader.Item(StringResources.GetString(587014040))
                    ' Turns the 1-based months into array slots: startMonth 3 and endMonth 5 add
                    ' slots 2, 3 and 4. If startMonth is greater than endMonth the body never runs
                    ' and 0 is returned. A month outside 1 to 12 pushes the index off the array;
                    ' the exception is shown and total keeps whatever was added before it.
                    For index = startMonth - 1 To endMonth - 1

                        total += monthValues(index)

                    Next

                Else

                    total = 0

                End If
            End If



        Catch ex As Exception

            ' Errors are shown, not rethrown, so a caller receives the same kind of Double whether
            ' the query worked or failed.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            'fechando 
            If reader IsNot Nothing AndAlso Not reader.IsClosed Then reader.Close()
            ' Runs in Finally so the connection is released on both the success and the error
            ' path; conn is still Nothing if building or opening it threw before assignment.
            If conn IsNot Nothing Then conn.Close()

        End Try

        'retornando o valor
        Return total

    End Function

    '
    '
    'Funçao que retorna a soma dos totais mensais no intervalo de meses especificado, o primeiro parâmetro é o filtro da consulta e o segundo é o caminho do banco
    Public Function SumMonthlyTotals(ByVal filter As String, ByVal databasePath As String, ByVal startMonth As Integer, ByVal endMonth As Integer) As Double

        ' Same flow as SumMonthlyAmounts, including the full-year shortcut and the month slicing;
        ' only the leading query text differs, while the connection string, the closing fragment
        ' and every field read back use the same resource strings.
        Dim reader As OleDbDataReader = Nothing
        Dim monthValues As Double()
        Dim total As Double
        Dim index As Integer
        Dim command As OleDbCommand
        Dim conn As OleDbConnection = Nothing

        'dim string de conexao
        Dim stringdeconexao As String = String.Empty
        command = New OleDbCommand
        monthValues = New Double(11) {}
        index = 0
        total = 0


        Try

            'string de conexao
            stringdeconexao = StringResources.GetString(587013842) & databasePath & StringResources.GetString(587013998)

            conn = New OleDbConnection(stringdeconexao)
            conn.Open()
            command.Connection = conn
            'passando as intruçoes sql 
            command.CommandText = StringResources.GetString(587013222) & filter & StringResources.GetString(587013677)


            'executando 
            reader = command.ExecuteReader()


            ' Example: startMonth 10 and endMonth 12 skip the shortcut and, below, add slots 9, 10
            ' and 11.
            If (startMonth = 1 And endMonth = 12) Then

                'caso seja 1 a 12 
                If reader.HasRows Then

                    reader.Read()

                    total = reader.Item(StringResources.GetString(587013942))


                Else

                    total = 0

                End If
            Else
                'caso nao seja 1 a 12 
                If reader.HasRows Then

                    reader.Read()

                    monthValues(0) = reader.Item(StringResources.GetString(587013895))
                    monthValues(1) = reader.Item(StringResources.GetString(587013908))
                    monthValues(2) = reader.Item(StringResources.GetString(587014113))
                    monthValues(3) = reader.Item(StringResources.GetString(587014126))
                    monthValues(4) = reader.Item(StringResources.GetString(587014139))
                    monthValues(5) = reader.Item(StringResources.GetString(587014088))
                    monthValues(6) = reader.Item(StringResources.GetString(587014101))
                    monthValues(7) = reader.Item(StringResources.GetString(587014050))
                    monthValues(8) = reader.Item(StringResources.GetString(587014063))
                    monthValues(9) = reader.Item(StringResources.GetString(587014076))
                    monthValues(10) = reader.Item(StringResources.GetString(587014026))
                    monthValues(11) = reader.Item(StringResources.GetString(587014040))
                    ' The loop bounds follow the same rule as in SumMonthlyAmounts: a reversed
                    ' range adds nothing, and an index past 11 ends the loop through the catch.
                    For index = startMonth - 1 To endMonth - 1

                        total += monthValues(index)

                    Next

                Else

                    total = 0

                End If
            End If



        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            'fechando 
            If reader IsNot Nothing AndAlso Not reader.IsClosed Then reader.Close()
            If conn IsNot Nothing Then conn.Close()

        End Try

        'retornando o valor
        Return total

    End Function

    '
    '
    'funçao que retorna o saldo com base no filtro informado
    '
    Public Function GetBalanceDifference(ByVal filter As String) As Single

        'declarando as variaveis 
        Dim income As Single = 0
        ' Returns income minus expenses as Single, each fetched through QueryGateway.QueryFloat
        ' with the same leading text and filter and a different closing fragment. Nothing here
        ' catches exceptions, so any that QueryFloat raises reach the caller.
        Dim balance As Single
        Dim expenses As Single = 0

        'dim da funçao
        balance = 0

        'das queries
        '
        'receitas
        income = DataAccess.QueryGateway.QueryFloat(StringResources.GetString(587013208) & filter & StringResources.GetString(587013138))
        '
        'despesas
        expenses = DataAccess.QueryGateway.QueryFloat(StringResources.GetString(587013208) & filter & StringResources.GetString(587013351))

        'verificando se os valores estao nulos 
        If income = -1 Then

            ' The code treats -1 from QueryFloat as "no value" and counts it as zero; income 500
            ' with expenses -1 yields 500. A genuine amount of exactly -1 is handled the same way.
            income = 0

        End If

        If expenses = -1 Then

            expenses = 0

        End If

        'calculando 
        balance = income - expenses

        ' Negative results are returned as they are: income 200 and expenses 350 give -150.
        Return balance

    End Function
    '
    '
    'funçao que retorna o nome do mes com base no numero do mes 
    '
    Public Function GetMonthName(ByVal month As Integer) As String

        ' Each of 1 to 12 picks a fixed resource string; any other number matches no Case and the
        ' empty string is returned, so callers have to expect it.
        Dim monthName As String = String.Empty

        'verificando 
        Select Case month

            Case 1

                monthName = StringResources.GetString(587013372)

            Case 2

                monthName = StringResources.GetString(587013320)

            Case 3

                monthName = StringResources.GetString(587013334)

            Case 4

                monthName = StringResources.GetString(587013282)

            Case 5

                monthName = StringResources.GetString(587013294)

            Case 6

                monthName = StringResources.GetString(587013305)

            Case 7

                monthName = StringResources.GetString(587013253)

            Case 8

                monthName = StringResources.GetString(587013265)

            Case 9

                monthName = StringResources.GetString(587013278)

            Case 10

                monthName = StringResources.GetString(587013487)

            Case 11

                monthName = StringResources.GetString(587013501)

            Case 12

                monthName = StringResources.GetString(587013453)


        End Select

        Return monthName

    End Function
    '
    '
    'funçao que retorna o nome curto do mes com base no numero do mes 

    Public Function GetMonthAbbreviation(ByVal month As Integer) As String

        ' Same mapping as GetMonthName but over a separate set of resource strings; numbers
        ' outside 1 to 12 also return the empty string.
        Dim monthName As String = String.Empty

        'verificando 
        Select Case month

            Case 1

                monthName = StringResources.GetString(587013469)

            Case 2

                monthName = StringResources.GetString(587013415)

            Case 3

                monthName = StringResources.GetString(587013425)

            Case 4

                monthName = StringResources.GetString(587013435)

            Case 5

                monthName = StringResources.GetString(587013381)

            Case 6

                monthName = StringResources.GetString(587013391)

            Case 7

                monthName = StringResources.GetString(587013401)

            Case 8

                monthName = StringResources.GetString(587013603)

            Case 9

                monthName = StringResources.GetString(587013613)

            Case 10

                monthName = StringResources.GetString(587013623)

            Case 11

                monthName = StringResources.GetString(587013569)

            Case 12

                monthName = StringResources.GetString(587013579)

        End Select

        Return monthName

    End Function
    '
    '
    'funçao que retorna a proxima data conforme a frequencia avançada
    Public Function ComputeNextDate(ByVal baseDate As DateTime, ByVal frequency As Integer, ByVal lastDayOfMonth As Boolean) As DateTime

        'dim da data
        Dim result As DateTime = baseDate

        ' frequency is a code, not a count of one unit: 1, 7 and 14 add that many days, while 30,
        ' 60, 90, 180 and 360 add 1, 2, 3, 6 and 12 calendar months. Any other value matches no
        ' Case and baseDate comes back unchanged.
        Try
            'verificando 
            Select Case frequency
                Case 1


                    result = baseDate.AddDays(1)

                Case 7

                    result = baseDate.AddDays(7)

                Case 14

                    result = baseDate.AddDays(14)

                Case 30

                    If lastDayOfMonth Then

                        ' With lastDayOfMonth set, the result is built as text from the target
                        ' month's day count, a resource separator, the month and the year, then
                        ' converted to Date implicitly. That conversion reads the text in the
                        ' current culture's date order, and baseDate's time of day is not carried
                        ' over. For a January base the target is February, so the day is 28 or 29
                        ' depending on the year.
                        result = Date.DaysInMonth(baseDate.AddMonths(1).Year, baseDate.AddMonths(1).Month) & StringResources.GetString(587013589) & baseDate.AddMonths(1).Month & StringResources.GetString(587013589) & baseDate.AddMonths(1).Year


                    Else

                        ' AddMonths keeps the day when the target month has it and otherwise
                        ' clamps to that month's last day, so day 31 moved into a 30-day month
                        ' lands on 30, and later steps from that result stay on 30.
                        result = baseDate.AddMonths(1)

                    End If
                Case 60

                    If lastDayOfMonth Then

                        ' Same text construction two months ahead; every AddMonths(2) here starts
                        ' from the same baseDate, so day count, month and year all describe one
                        ' target month.
                        result = Date.DaysInMonth(baseDate.AddMonths(2).Year, baseDate.AddMonths(2).Month) & StringResources.GetString(587013589) & baseDate.AddMonths(2).Month & StringResources.GetString(587013589) & baseDate.AddMonths(2).Year


                    Else

                        result = baseDate.AddMonths(2)

                    End If

                Case 90

                    If lastDayOfMonth Then

                        ' Three months ahead, built the same way; a base in November targets
                        ' February of the next year, and the year part follows from AddMonths.
                        result = Date.DaysInMonth(baseDate.AddMonths(3).Year, baseDate.AddMonths(3).Month) & StringResources.GetString(587013589) & baseDate.AddMonths(3).Month & StringResources.GetString(587013589) & baseDate.AddMonths(3).Year


                    Else

                        result = baseDate.AddMonths(3)

                    End If
                Case 180

                    If lastDayOfMonth Then

                        ' Six months ahead, same construction.
                        result = Date.DaysInMonth(baseDate.AddMonths(6).Year, baseDate.AddMonths(6).Month) & StringResources.GetString(587013589) & baseDate.AddMonths(6).Month & StringResources.GetString(587013589) & baseDate.AddMonths(6).Year


                    Else

                        result = baseDate.AddMonths(6)

                    End If
                Case 360

                    If lastDayOfMonth Then

                        ' Twelve months ahead lands in the same month next year, so the day count
                        ' differs from baseDate's month only for February, 28 or 29.
                        result = Date.DaysInMonth(baseDate.AddMonths(12).Year, baseDate.AddMonths(12).Month) & StringResources.GetString(587013589) & baseDate.AddMonths(12).Month & StringResources.GetString(587013589) & baseDate.AddMonths(12).Year


                    Else

                        result = baseDate.AddMonths(12)

                    End If
            End Select

        Catch ex As Exception

            ' If a conversion or an AddMonths call fails, result still holds baseDate, and that is
            ' what gets returned after the message.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


        Return result

    End Function
    '
    '
    'Funçao que realiza a delete no rows verificando os vínculos 
    Public Function EnsureUniqueRecord(ByVal recordId As Long) As Integer

        'dim da funçao
        Dim linkedId As Long = 0
        ' Deletes record recordId after first removing a linked record found through it. It
        ' returns -1 and shows a message when no linked key is found, when the linked record is
        ' still referenced, or when deleting it reports 0; otherwise it returns what RunNonQuery
        ' gives for the final delete. An exception leaves whatever value was set so far, 0 if the
        ' final delete never ran.
        Dim deleteResult As Long
        Dim relatedId As Long = 0
        Dim datarec As OleDbDataReader

        'dim da funçao 
        deleteResult = 0
        ' The function name doubles as the return variable; it starts at 0 and is what Return
        ' hands back.
        EnsureUniqueRecord = 0

        'realizando a query 
        Try



            'primeiro recupera a chave vinculada ao registro 
            linkedId = DataAccess.ActiveConnection.QueryLong(StringResources.GetString(587013597) & recordId & String.Empty)
            ' -1 from QueryLong is read as "no linked key"; that path shows a message and returns
            ' -1 before anything is deleted.
            If linkedId <> -1 Then

                'realiza a query do registro vinculado 
                datarec = DataAccess.QueryGateway.QueryReader(StringResources.GetString(587013513) & linkedId & String.Empty)

                'caso encontre um campo ele lê e delete  
                If datarec.HasRows = True Then

                    'leitura
                    datarec.Read()

                    'verificando o status 
                    relatedId = datarec.Item(StringResources.GetString(587012724))
                    ' Only when this status field equals the resource value does the code look for
                    ' rows that refer to relatedId; any other status goes straight to deleting the
                    ' linked record.
                    If CStr(datarec.Item(StringResources.GetString(587012674))) = StringResources.GetString(587012685) Then
                        ' The reader is closed before datarec is reassigned to the next query,
                        ' since the old reader would otherwise stay open with nothing left
                        ' referring to it.
                        datarec.Close()
                        'caso seja ele n pode deletar 
                        datarec = DataAccess.QueryGateway.QueryReader(StringResources.GetString(587012693) & relatedId & String.Empty)
                        ' Any row here means relatedId is still referenced, so nothing is deleted
                        ' and -1 is returned; Exit Function still passes through Finally, which
                        ' closes the QueryGateway connection.
                        If datarec.HasRows Then

                            MessageBox.Show(StringResources.GetString(587012608), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            datarec.Close()
                            EnsureUniqueRecord = -1
                            Exit Function
                        Else


                            datarec.Close()
                            'delete
                            deleteResult = DataAccess.QueryGateway.RunNonQuery(StringResources.GetString(587012943) & linkedId & String.Empty, String.Empty)

                            'verificando se houve erro 
                            If deleteResult = 0 Then

                                ' A 0 from RunNonQuery is treated as a failed delete of the linked
                                ' record, and the function stops before touching recordId itself.
                                MessageBox.Show(StringResources.GetString(587012922), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                EnsureUniqueRecord = -1
                                Exit Function
                            End If
                        End If

                    Else
                        ' Any other status: the reader is closed and the linked record is deleted
                        ' with the same 0 check as the branch above.
                        datarec.Close()
                        'delete
                        deleteResult = DataAccess.QueryGateway.RunNonQuery(StringResources.GetString(587012943) & linkedId & String.Empty, String.Empty)

                        'verificando se houve erro 
                        If deleteResult = 0 Then

                            MessageBox.Show(StringResources.GetString(587012922), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            EnsureUniqueRecord = -1
                            Exit Function
                        End If

                    End If


                Else


                    ' When the linked key leads to no row, nothing is deleted on that side and the
                    ' code still goes on to delete recordId.
                    datarec.Close()

                End If

            Else

                MessageBox.Show(StringResources.GetString(587013100), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                EnsureUniqueRecord = -1
                Exit Function

            End If

            'deletando
            'delete a fonte 
            EnsureUniqueRecord = DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587013075) & recordId & String.Empty, String.Empty)



            EnsureUniqueRecord = EnsureUniqueRecord

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            ' Runs on error too, after the catch shows the message.
            DataAccess.QueryGateway.CloseConnection()

        End Try

        ' Finally closes only the QueryGateway connection; nothing in this function closes
        ' ActiveConnection, which serves the first lookup and the final delete.
        Return EnsureUniqueRecord

    End Function
    '
    '
    'funcao que recupera um texto do banco com base na chave 
    '
    Public Function GetStringFromQuery(ByVal key As String) As String

        'dim string de conexao
        Dim connectionString As String = String.Empty
        'dim do comando
        Dim command As OleDbCommand = New OleDbCommand
        '
        Dim reader As OleDbDataReader = Nothing
        ' Opens its own connection, using ReportDataBridge.CompanyName where the monthly sums use
        ' databasePath, and reads one field from the first row of a query built around key.
        Dim conn As OleDbConnection = Nothing

        ' The result starts empty because Read's return value is never checked: with no row,
        ' reading the item throws, the catch shows the message and this empty value is returned; a
        ' DBNull field fails the same way.
        Dim result As String = String.Empty
        '
        'iniciando o conn
        '
        Try

            'string de conexao
            connectionString = StringResources.GetString(587013842) & ReportDataBridge.CompanyName & StringResources.GetString(587013998)

            conn = New OleDbConnection(connectionString)
            conn.Open()
            command.Connection = conn
            'passando as intruçoes sql 
            command.CommandText = StringResources.GetString(587013049) & key & StringResources.GetString(587013677)


            'executando 
            reader = command.ExecuteReader()

            'caso tenha algum retorno 
            reader.Read()

            'pegando o valor
            result = reader.Item(StringResources.GetString(587012208))


        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Finally
            'fechando 
            If reader IsNot Nothing AndAlso Not reader.IsClosed Then
                reader.Close()
            End If
            'fechando
            If conn IsNot Nothing AndAlso conn.State = ConnectionState.Open Then

                ' Close is skipped unless the state is Open, so a connection whose Open call
                ' failed is left as it is.
                conn.Close()

            End If
        End Try



        Return result
    End Function
    '
    '
    'funçao que recupera um texto do banco com base na chave 
    '
    Public Function GetTextFromQuery(ByVal key As String) As String

        'dim string de conexao
        Dim connectionString As String = String.Empty
        'dim do comando
        Dim command As OleDbCommand = New OleDbCommand
        '
        Dim reader As OleDbDataReader = Nothing
        ' Same steps as GetStringFromQuery with a different query prefix and a different field
        ' read back, and the same empty-string result when no row or a DBNull comes back.
        Dim conn As OleDbConnection = Nothing

        Dim result As String = String.Empty
        '
        'iniciando o conn
        '
        Try

            'string de conexao
            connectionString = StringResources.GetString(587013842) & ReportDataBridge.CompanyName & StringResources.GetString(587013998)

            conn = New OleDbConnection(connectionString)
            conn.Open()
            command.Connection = conn
            'passando as intruçoes sql 
            command.CommandText = StringResources.GetString(587012221) & key & StringResources.GetString(587013677)


            'executando 
            reader = command.ExecuteReader()

            'caso tenha algum retorno 
            reader.Read()

            'pegando o valor
            result = reader.Item(StringResources.GetString(587012145))


        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Finally
            'fechando 
            If reader IsNot Nothing AndAlso Not reader.IsClosed Then
                reader.Close()
            End If
            'fechando
            If conn IsNot Nothing AndAlso conn.State = ConnectionState.Open Then

                conn.Close()

            End If
        End Try



        Return result
    End Function
    '
    '
    'funçao que retorna um id primário unico
    Public Function GenerateUniqueId() As Long


        'dim da funçao
        Dim newId As Long = 0


        'vai entrar em loop ate achar um numero aleatorio que nao tenha sido usado 
        While True

            ' Each pass reseeds from the system timer with Randomize and draws Rnd, which is at
            ' least 0 and below 1, so the candidate is rounded from a value between 1 and just
            ' under 2000000001. The loop ends once QueryLong returns -1, which the code reads as
            ' "no record has this id".
            Try
                'iniciando a semente 
                Randomize()
                'chamando a funçao para gerar o numero 
                newId = CLng(Rnd() * 2000000000 + 1)

                'verificando se esse valor nao existe 
                'sql 
                If DataAccess.ActiveConnection.QueryLong(StringResources.GetString(587012157) & newId & String.Empty) = -1 Then

                    'nao existe 
                    'saindo do loop 
                    Exit While

                End If

            Catch ex As Exception

                'show
                Windows.Forms.MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                ' On an exception the loop ends and the last candidate is returned without a
                ' completed lookup behind it.
                Exit While

            End Try

        End While


        Return newId


    End Function
    '
    '
    'funçao que retorna o id primário unico da tabela 
    Public Function GenerateUniqueIdFromTable() As Long


        'dim da funçao
        Dim newId As Long = 0


        'vai entrar em loop ate achar um numero aleatorio que nao tenha sido usado 
        While True

            ' Same draw as GenerateUniqueId but through DataAccess.Connection. Before the
            ' existence check a separate query runs, and if the named field of its first row is
            ' DBNull the candidate is accepted without being looked up.
            Try
                'iniciando a semente 
                Randomize()
                'chamando a funçao para gerar o numero 
                newId = CLng(Rnd() * 2000000000 + 1)

                'verificando se a tabela esta vazia 
                Dim datarec As OleDbDataReader = DataAccess.Connection.QueryReader(StringResources.GetString(587012329))
                ' Read's result is not checked; with no row, reading the item throws and the catch
                ' ends the loop with the unchecked candidate.
                datarec.Read()

                If IsDBNull(datarec.Item(StringResources.GetString(587012261))) Then

                    'saindo do loop 
                    Exit While

                End If

                'verificando se esse valor nao existe 
                'sql 
                If DataAccess.Connection.QueryLong(StringResources.GetString(587012274) & newId & String.Empty) = -1 Then

                    'nao existe 
                    'saindo do loop 
                    Exit While

                End If

            Catch ex As Exception

                'show
                Windows.Forms.MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Exit While

            Finally

                ' Finally runs on every pass, including the Exit While paths, so the connection is
                ' closed after each candidate is tried.
                DataAccess.Connection.CloseConnection()

            End Try

        End While


        Return newId

    End Function
    '
    '
    'funçao que retorna o proximo numero da sequencia da tabela destino 
    Public Function GetNextSequenceNumber() As Long

        ' Returns one more than a stored number, or 1 when the checked field is DBNull; the check
        ' and the increment read two different fields of the same first row. On an exception the
        ' message is shown and the function's default of 0 is returned.
        Dim datarec As OleDbDataReader

        Try

            datarec = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587012461))


            datarec.Read()

            If IsDBNull(datarec.Item(StringResources.GetString(587012261))) Then

                GetNextSequenceNumber = 1

            Else
                ' Example: a stored 41 gives 42; CLng first rounds a fractional value to the
                ' nearest whole number.
                GetNextSequenceNumber = CLng(datarec.Item(StringResources.GetString(587012441))) + 1
            End If


            GetNextSequenceNumber = GetNextSequenceNumber


        Catch ex As Exception

            'show
            Windows.Forms.MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)


        Finally

            'fechando 
            DataAccess.ActiveConnection.CloseConnection()

        End Try


        ' The connection has already been closed in Finally, on the error path too, before this
        ' value is returned.
        Return GetNextSequenceNumber

    End Function
    '
    'funçao que retorna a diferença entre os dois valores consultados 
    '
    Public Function GetValueDifference(ByVal filter As String) As Double

        'dim da funçao 
        Dim difference As Double = 0
        ' Two QueryDouble calls share filter and the closing fragment but use different leading
        ' text; the result is the first minus the second, so 120.5 and 20 give 100.5. Unlike
        ' GetBalanceDifference there is no -1 substitution, and whatever QueryDouble returns is
        ' subtracted as it is.
        Dim firstValue As Double = 0
        Dim secondValue As Double = 0


        '
        Try

            firstValue = DataAccess.ActiveConnection.QueryDouble(StringResources.GetString(587012390) & filter & StringResources.GetString(587013677))
            secondValue = DataAccess.ActiveConnection.QueryDouble(StringResources.GetString(587012379) & filter & StringResources.GetString(587013677))


            difference = firstValue - secondValue


        Catch ex As Exception
            ' If either query throws, difference stays 0 even when the first value was already
            ' read.
            Windows.Forms.MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

        End Try


        Return difference


    End Function
    '
    '
    '
    'funçao que le os arquivos binarios e retorna o valor gravado
    Public Function ReadVersionFromFile() As String


        'dim do leitor
        Dim reader As BinaryReader
        'dim do valor de saida 
        Dim result As String = StringResources.GetString(587012561)
        'starts
        Try

            ' Both files must exist in ReportDataBridge.ExportFolder; if either is missing nothing
            ' is read and the default resource string is returned. The first file supplies a mode
            ' byte that decides where the 64-bit value sits in the second file.
            If File.Exists(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587012572)) Then


                If File.Exists(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587013887)) Then

                    Dim stream As FileStream = New FileStream(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587012572), FileMode.Open, FileAccess.Read)
                    reader = New BinaryReader(stream)
                    'pulando os primeiros 11 bytes
                    Dim value As Long
                    Dim mode As Byte


                    'lendo e jogando fora 11 bytes 
                    reader.ReadByte()
                    ' With the ReadByte before it these skip 1 + 8 + 2 = 11 bytes, so mode is the
                    ' byte at offset 11.
                    reader.ReadInt64()
                    reader.ReadInt16()
                    'pegando o indicador 
                    mode = reader.ReadByte()
                    'fechando o leitor binario 
                    reader.Dispose()
                    'dispose do stream 
                    stream.Dispose()
                    ' The first file is released before the second is opened, and stream and
                    ' reader are reused for it.
                    stream = New FileStream(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587013887), FileMode.Open, FileAccess.Read)
                    reader = New BinaryReader(stream)
                    'lendo
                    Select Case mode

                        ' Each case skips a different number of bytes before the Int64 that
                        ' becomes result, read little-endian as BinaryReader does. Mode 0 skips 1
                        ' + 1 + 2 + 8 + 2 = 14 bytes, so the value is bytes 14 to 21; the reads
                        ' after it only require the file to be that much longer.
                        Case 0
                            reader.ReadByte()
                            reader.ReadByte()
                            reader.ReadInt16()
                            reader.ReadInt64()
                            reader.ReadInt16()
                            value = reader.ReadInt64()
                            result = value.ToString
                            reader.ReadInt32()


                        ' Mode 1 skips 2 + 4 = 6 bytes, so the value starts at offset 6.
                        Case 1
                            reader.ReadInt16()
                            reader.ReadInt32()
                            value = reader.ReadInt64()
                            result = value.ToString
                            reader.ReadInt16()
                            reader.ReadInt64()
                            reader.ReadByte()
                            reader.ReadInt16()


                        ' Mode 2 skips 4 + 2 + 8 + 4 + 2 = 20 bytes.
                        Case 2
                            reader.ReadInt32()
                            reader.ReadInt16()
                            reader.ReadInt64()
                            reader.ReadInt32()
                            reader.ReadInt16()
                            value = reader.ReadInt64()
                            result = value.ToString
                            reader.ReadByte()


                        ' Mode 3 skips 8 + 8 + 2 + 2 + 4 + 1 = 25 bytes.
                        Case 3
                            reader.ReadInt64()
                            reader.ReadInt64()
                            reader.ReadInt16()
                            reader.ReadInt16()
                            reader.ReadInt32()
                            reader.ReadByte()
                            value = reader.ReadInt64()
                            result = value.ToString


                        ' Mode 4 skips 1 + 1 + 2 + 8 = 12 bytes.
                        Case 4
                            reader.ReadByte()
                            reader.ReadByte()
                            reader.ReadInt16()
                            reader.ReadInt64()
                            value = reader.ReadInt64()
                            result = value.ToString
                            reader.ReadByte()
                            reader.ReadInt16()
                            reader.ReadInt32()

                        ' Mode 5 skips 2 + 2 + 8 + 1 + 2 + 4 + 2 = 21 bytes.
                        Case 5
                            reader.ReadInt16()
                            reader.ReadInt16()
                            reader.ReadInt64()
                            reader.ReadByte()
                            reader.ReadInt16()
                            reader.ReadInt32()
                            reader.ReadInt16()
                            value = reader.ReadInt64()
                            result = value.ToString
                        ' Mode 6 skips 4 + 4 + 2 + 2 + 8 = 20 bytes, the same offset as mode 2
                        ' with different trailing reads.
                        Case 6
                            reader.ReadInt32()
                            reader.ReadInt32()
                            reader.ReadInt16()
                            reader.ReadInt16()
                            reader.ReadInt64()
                            value = reader.ReadInt64()
                            result = value.ToString
                            reader.ReadByte()
                            reader.ReadInt32()

                        ' Mode 7 skips 8 + 8 + 2 + 8 + 4 + 2 = 32 bytes.
                        Case 7
                            reader.ReadInt64()
                            reader.ReadInt64()
                            reader.ReadInt16()
                            reader.ReadInt64()
                            reader.ReadInt32()
                            reader.ReadInt16()
                            value = reader.ReadInt64()
                            result = value.ToString
                            reader.ReadByte()

                        ' Mode 8 skips 2 + 1 + 8 + 2 + 1 = 14 bytes, the same offset as mode 0.
                        Case 8
                            reader.ReadInt16()
                            reader.ReadByte()
                            reader.ReadInt64()
                            reader.ReadInt16()
                            reader.ReadByte()
                            value = reader.ReadInt64()
                            result = value.ToString
                            reader.ReadInt16()
                            reader.ReadInt32()

                        ' Mode 9 skips 2 + 4 + 8 + 1 = 15 bytes. A mode above 9 matches no Case,
                        ' reads nothing and keeps the default result.
                        Case 9
                            reader.ReadInt16()
                            reader.ReadInt32()
                            reader.ReadInt64()
                            reader.ReadByte()
                            value = reader.ReadInt64()
                            result = value.ToString
                            reader.ReadInt16()
                            reader.ReadInt32()
                            reader.ReadInt16()


                    End Select

                    ' These disposals run only on the normal path. If a trailing read throws, the
                    ' catch shows the message, and the value already placed in result is still
                    ' returned.
                    reader.Dispose()
                    stream.Dispose()

                End If
            End If
        Catch ex As Exception


            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Return result
    End Function
    '
    '
    '
    'funçao que retorna um numero aleatorio do tipo byte 
    Public Function GenerateRandomByte() As Byte

        'semente
        Randomize()
        ' Randomize reseeds from the system timer on each call and Rnd is at least 0 and below 1,
        ' so the expression spans 1 to just under 256 before CByte rounds it to the nearest whole
        ' number.
        GenerateRandomByte = CByte(Rnd() * 255 + 1)
        Return GenerateRandomByte

    End Function
    '
    '
    '
    'funçao que retorna um numero aleatorio do tipo short 
    Public Function GenerateRandomShort() As Int16

        'semente
        Randomize()
        ' Same pattern scaled by 32767: before CShort the value lies from 1 to just under 32768,
        ' then is rounded.
        GenerateRandomShort = CShort(Rnd() * 32767 + 1)
        Return GenerateRandomShort
    End Function
    '
    '
    'funçao que retorna um numero aleatorio do tipo int 
    Public Function GenerateRandomInt() As Int32

        'semente
        Randomize()
        ' Same pattern scaled by 2147483647: before CInt the value lies from 1 to just under
        ' 2147483648.
        GenerateRandomInt = CInt(Rnd() * 2147483647 + 1)
        Return GenerateRandomInt
    End Function
    '
    '
    'funçao que retorna um numero aleatorio do tipo long
    Public Function GenerateRandomLong() As Int64

        'semente
        Randomize()
        ' Same pattern with the largest Long as the scale; Rnd returns a Single, so the arithmetic
        ' is done in Single and the results step in large increments instead of covering every
        ' Long.
        GenerateRandomLong = CLng(Rnd() * 9223372036854775807 + 1)
        Return GenerateRandomLong
    End Function
End Module
