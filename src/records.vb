''' <summary>
''' Registos dos contadores periódicos, criados pela janela RangeFilterForm.
''' </summary>
Friend Module records

    ' Instrução que cria os registos do intervalo escolhido (texto não conhecido)
    Private ReadOnly SqlCriaRecord As String = String.Empty

    ''' <summary>
    ''' Cria na base de dados do exercício os registos do intervalo de contadores (porContadores) ou de
    ''' datas; as datas chegam já formatadas pela janela.
    ''' </summary>
    Public Sub CreaRecordDB(ByVal porContadores As Boolean, ByVal contadorDe As String, ByVal contadorAte As String, ByVal dataDe As String, ByVal dataAte As String)
        Try
            DataAccess.ActiveConnection.RunNonQuery(SqlCriaRecord, String.Empty)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Module
