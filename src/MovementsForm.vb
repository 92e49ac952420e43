Public NotInheritable Class MovementsForm

    ' Código da conta cujos movimentos estão na grelha
    Private _codigoConta As String = String.Empty

    ' Lista os movimentos da conta escolhida no relatório que abriu a janela
    Public Sub LoadMovements(ByVal code As String)
        Try
            Me.Cursor = Cursors.WaitCursor

            _codigoConta = code

            With Me.Grid
                .Rows.Count = 1

                ' Mesma consulta da listagem de lançamentos (ReportForm4), filtrada pelo código da conta
                Dim objReader As System.Data.OleDb.OleDbDataReader = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587036397) & StringResources.GetString(587013685) & StringResources.GetString(587036382) & _codigoConta & StringResources.GetString(587036332))

                ReportForm4.AddRecordRows(Me.Grid, objReader)
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
            DataAccess.ActiveConnection.CloseConnection()
        End Try
    End Sub

End Class
