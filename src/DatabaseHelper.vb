Imports System.Data.OleDb

''' <summary>
''' One connection serves every call; each command reopens it if closed, the scalar helpers close it
''' again after reading, and QueryReader leaves it open.
''' </summary>
Public NotInheritable Class DatabaseHelper
    ' Acesso a Dados
    Private dbConnection As System.Data.OleDb.OleDbConnection
    ' Transação aberta por BeginTransaction, ou Nothing
    Private dbTransaction As OleDbTransaction

    ''' <summary>
    ''' Cria o objeto de comunicação com o Data Source
    ''' </summary>
    ''' <param name="sPath">Indica o caminho onde está localizado o ficheiro MDB (Access)</param>
    Public Sub New(ByVal sPath As String)
        Try
            ' Definição da connection string
            Dim sConnString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sPath & ";"
            ' Only the connection object is built here; nothing is opened until the first
            ' CreateCommand, so a bad path shows up there rather than in this Try.
            dbConnection = New System.Data.OleDb.OleDbConnection(sConnString)
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Cria e retorna um objecto Command
    ''' </summary>
    ''' <returns>Objecto Command</returns>
    Private Function CreateCommand() As OleDbCommand
        Dim ComandoSQL As New System.Data.OleDb.OleDbCommand

        ' Faz um teste para verificar o estado da ligação,
        ' caso esteja fechada tenta de novo estabelecer ligação
        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        ' Associa à connection do Command o objecto de ligação

        ComandoSQL.Connection = dbConnection
        ComandoSQL.Transaction = dbTransaction

        Return ComandoSQL
    End Function

    ''' <summary>
    ''' Destroi a ligação com a Base de Dados
    ''' </summary>
    Public Sub CloseConnection()
        Try
            ' Encerra a ligação com a Base de Dados
            If dbConnection.State = ConnectionState.Open Then
                dbConnection.Close()
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Abre uma transação: os comandos seguintes ficam nela até EndTransaction
    ''' </summary>
    Public Sub BeginTransaction()
        If dbConnection.State = ConnectionState.Closed Then dbConnection.Open()
        dbTransaction = dbConnection.BeginTransaction()
    End Sub

    ''' <summary>
    ''' Confirma ou desfaz a transação aberta, se a houver, e fecha a ligação
    ''' </summary>
    Public Sub EndTransaction(ByVal confirmar As Boolean)
        If dbTransaction Is Nothing Then Exit Sub
        If confirmar Then dbTransaction.Commit() Else dbTransaction.Rollback()
        dbTransaction = Nothing
        CloseConnection()
    End Sub

    ''' <summary>
    ''' Executa um determinado comando SQL
    ''' </summary>
    ''' <param name="SQL">Comando SQL de INSERT, UPDATE, DELETE</param>
    ''' <returns>Número de registos afectados</returns>
    ''' <remarks>Pode ser utilizado para CREATE, DROP e ALTER</remarks>
    Public Function RunNonQuery(ByVal SQL As String, ByVal aMemo As String, Optional ByVal aValue As Object = Nothing) As Integer
        ' Stays 0 when SQL is empty or the command throws, so 0 cannot tell "nothing affected"
        ' from "not run".
        Dim result As Integer = 0
        Dim PMemo As New OleDb.OleDbParameter("MemoParameter", OleDbType.LongVarWChar)
        ' Teste de argumento
        If SQL <> String.Empty Then

            Try

                Dim dbCommand As OleDbCommand = CreateCommand()

                ' Popula o comando a ser executado com o comando SQL a utilizar
                dbCommand.CommandText = SQL
                ' OLE DB binds parameters by position, not name: with a non-empty aMemo the SQL
                ' must hold exactly one ? placeholder, and with an empty one it must hold none.
                ' aValue, when given, fills one more ? after aMemo's.
                If aMemo <> String.Empty Then
                    PMemo.Value = aMemo
                    dbCommand.Parameters.Add(PMemo)
                End If
                If aValue IsNot Nothing Then dbCommand.Parameters.AddWithValue("Valor", aValue)
                ' Executa o comando e atribui a uma variável o número de registos que foram
                ' afectados por este comando
                result = dbCommand.ExecuteNonQuery()

                ' Reached only on success; after an exception the connection is left open and the
                ' next CreateCommand reuses it as is. Inside a transaction it stays open until
                ' EndTransaction.
                If dbTransaction Is Nothing Then CloseConnection()

            Catch Ex As Exception
                MessageBox.Show("Deve escrever algo!" + Ex.Message + String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End If

        Return result
    End Function

    ''' <summary>
    ''' Executa um determinado comando SQL
    ''' </summary>
    ''' <param name="SQL">Comando SQL de SELECT</param>
    ''' <returns>1ª coluna do SELECT</returns>
    Public Function QueryString(ByVal SQL As String) As String
        Dim result As String = String.Empty

        ' CreateCommand runs before the Try here and in the other query helpers, so a failure to
        ' open the database reaches the caller instead of a message box.
        Dim dbCommand As OleDbCommand = CreateCommand()

        Try

            ' Popula o comando a ser executado com o comando SQL a utilizar
            dbCommand.CommandText = SQL

            Dim dbReader As OleDbDataReader = dbCommand.ExecuteReader()

            ' Only the first column of the first row is read and any further rows are ignored; no
            ' rows, NULL or an error all leave the empty string.
            If dbReader.HasRows Then
                dbReader.Read()

                If Not IsDBNull(dbReader.Item(0)) Then
                    result = dbReader.Item(0).ToString
                End If
            End If

            CloseConnection()

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Return result
    End Function

    Public Function QueryLong(ByVal SQL As String, Optional ByVal aValue As Object = Nothing) As Long
        ' -1 comes back for no rows, NULL or any failure, which a caller cannot tell from a stored
        ' -1.
        Dim result As Long = -1
        Dim dbCommand As OleDbCommand
        dbCommand = CreateCommand()
        Try
            ' Popula o comando a ser executado com o comando SQL a utilizar
            dbCommand.CommandText = SQL
            If aValue IsNot Nothing Then dbCommand.Parameters.AddWithValue("Valor", aValue)

            Dim dbReader As OleDbDataReader = dbCommand.ExecuteReader()

            If dbReader.HasRows Then
                dbReader.Read()

                If Not IsDBNull(dbReader.Item(0)) Then
                    ' CLng rounds halves to even, so 2.5 gives 2 and 3.5 gives 4; text that is not
                    ' numeric throws and -1 is returned.
                    result = CLng(dbReader.Item(0))
                End If
            End If

            CloseConnection()

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            CloseConnection()
        End Try

        Return result
    End Function

    Public Function QueryInt(ByVal SQL As String) As Integer
        Dim result As Integer = -1
        Dim dbCommand As OleDbCommand
        dbCommand = CreateCommand()
        Try

            ' Popula o comando a ser executado com o comando SQL a utilizar
            dbCommand.CommandText = SQL

            Dim dbReader As OleDbDataReader = dbCommand.ExecuteReader()

            If dbReader.HasRows Then
                dbReader.Read()

                If Not IsDBNull(dbReader.Item(0)) Then
                    ' CInt rounds the same way, and a value outside the Integer range overflows,
                    ' is reported and leaves -1.
                    result = CInt(dbReader.Item(0))
                End If
            End If

            CloseConnection()

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            CloseConnection()
        End Try

        Return result
    End Function

    Public Function QueryDouble(ByVal SQL As String) As Double
        Dim result As Double = -1
        Dim dbCommand As OleDbCommand
        dbCommand = CreateCommand()
        Try
            ' Popula o comando a ser executado com o comando SQL a utilizar
            dbCommand.CommandText = SQL

            Dim dbReader As OleDbDataReader = dbCommand.ExecuteReader()

            If dbReader.HasRows Then
                dbReader.Read()

                If Not IsDBNull(dbReader.Item(0)) Then
                    result = CDbl(dbReader.Item(0))
                End If
            End If

            CloseConnection()

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            CloseConnection()
        End Try

        Return result
    End Function

    Public Function QueryFloat(ByVal SQL As String) As Single
        Dim result As Single = -1
        Dim dbCommand As OleDbCommand
        dbCommand = CreateCommand()
        Try
            ' Popula o comando a ser executado com o comando SQL a utilizar
            dbCommand.CommandText = SQL

            Dim dbReader As OleDbDataReader = dbCommand.ExecuteReader()

            If dbReader.HasRows Then
                dbReader.Read()

                If Not IsDBNull(dbReader.Item(0)) Then
                    result = CSng(dbReader.Item(0))
                End If
            End If

            CloseConnection()

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            CloseConnection()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Executa um determinado comando SQL
    ''' </summary>
    ''' <param name="SQL">Comando SQL de SELECT</param>
    ''' <param name="aValue">Valor do único ? do SQL, quando o tem</param>
    ''' <returns>OleDbDataReader</returns>
    Public Function QueryReader(ByVal SQL As String, Optional ByVal aValue As Object = Nothing) As System.Data.OleDb.OleDbDataReader
        Dim Comando As OleDbCommand = CreateCommand()
        Dim Leitor As OleDbDataReader = Nothing

        Try
            ' Popula o comando a ser executado com o comando SQL a utilizar
            Comando.CommandText = SQL
            If aValue IsNot Nothing Then Comando.Parameters.AddWithValue("Valor", aValue)

            ' The connection must stay open while the reader is read; the caller closes the reader
            ' and then calls CloseConnection. Nothing is returned if the command fails.
            Leitor = Comando.ExecuteReader()
            ' ATENÇÃO: Por causa do ADO.NET funcionar com ligação parcial à BD,
            'não se deve fechar a connection ao fim de aqui, para que o utilizador
            'possa percorrer os resultados obtidos
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Return Leitor
    End Function
End Class
