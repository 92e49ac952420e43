''' <summary>
''' Modal choice dialog that stays open until one of its two radio buttons is picked, then reports
''' the choice to its caller through DialogResult: OK for AcceptRadio, No for DeclineRadio.
''' </summary>
Public NotInheritable Class AgreementForm

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click

        If AcceptRadio.Checked = False And DeclineRadio.Checked = False Then
            MessageBox.Show("Selecione uma opção de Adicionar Tarefas.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If AcceptRadio.Checked = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
     
        Me.Close()

    End Sub

End Class
