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

                Dim descricao_deposito As String

                If objReader.HasRows Then
                    While objReader.Read()
                        If IsDBNull(objReader.Item(StringResources.GetString(587010083))) = True Then
                            descricao_deposito = String.Empty
                        Else
                            descricao_deposito = CType(objReader.Item(StringResources.GetString(587010083)), String)
                        End If

                        .AddItem(CStr(CInt(objReader.Item(StringResources.GetString(587036302)))) & StringResources.GetString(587013637) &
                                 CStr(CInt(objReader.Item(StringResources.GetString(587036312)))) & StringResources.GetString(587013637) &
                                 CStr(CDate(objReader.Item(StringResources.GetString(587009655)))) & StringResources.GetString(587013637) &
                                 DatabaseHelpers.GetStringFromQuery(CType(objReader.Item(StringResources.GetString(587013685)), String)) & StringResources.GetString(587013637) &
                                 CType(objReader.Item(StringResources.GetString(587013645)), String) & StringResources.GetString(587013637) &
                                 CStr(CDbl(objReader.Item(StringResources.GetString(587007039)))) & StringResources.GetString(587013637) &
                                 CStr(CDbl(objReader.Item(StringResources.GetString(587006986)))) & StringResources.GetString(587013637) &
                                 descricao_deposito & StringResources.GetString(587013637) &
                                 CType(objReader.Item(StringResources.GetString(587013685)), String))
                    End While
                End If
            End With

            DataAccess.ActiveConnection.CloseConnection()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
