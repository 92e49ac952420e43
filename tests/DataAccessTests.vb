Public Class DataAccessTests

    ' Sem o motor de base de dados, a ligação falha ao ser criada (uma mensagem do próprio programa)
    ' e cada consulta devolve a falha a quem a chamou, sem nova mensagem.
    <Fact>
    Public Sub QueryWithoutTheEngineReachesTheCallerInsteadOfAMessage()
        Dim aoCriar As Integer = ModalDialogs.CloseEach(Sub() DataAccess.Connection = New DatabaseHelper(Path.Combine(Path.GetTempPath(), "nenhuma.mdb")))
        Dim aoConsultar As Integer = ModalDialogs.CloseEach(Sub() Assert.ThrowsAny(Of Exception)(Function() DataAccess.Connection.QueryLong("SELECT 1")))

        Assert.Equal(1, aoCriar)
        Assert.Equal(0, aoConsultar)
    End Sub

End Class
