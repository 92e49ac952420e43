''' <summary>
''' Collects a new password twice and writes it to the Login row whose nlg matches
''' ReportDataBridge.ReportHeader. The OK handler checks in order that the new box is filled, that
''' the confirmation box is filled, and that both are equal. It then asks the user to confirm before
''' issuing the UPDATE. Each failed check shows a message, focuses a box and leaves the form open.
''' The form closes only on Cancel or when the update returns 1.
''' </summary>
Public NotInheritable Class ChangePasswordForm

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Try
            If NewPasswordTextBox.Text = String.Empty Then
                MessageBox.Show("Informe a nova senha.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                NewPasswordTextBox.Focus()
                Exit Sub
            End If
            If ConfirmPasswordTextBox.Text = String.Empty Then
                MessageBox.Show("Confirme a nova senha.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ConfirmPasswordTextBox.Focus()
                Exit Sub
            End If

            If NewPasswordTextBox.Text <> ConfirmPasswordTextBox.Text Then
                MessageBox.Show("As senhas digitadas não são iguais, " & vbNewLine & "Digite novamente.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Both boxes are cleared on a mismatch, so the user must retype both values rather
                ' than fix one.
                NewPasswordTextBox.Text = String.Empty
                ConfirmPasswordTextBox.Text = String.Empty
                NewPasswordTextBox.Focus()
                Exit Sub
            End If

            If MessageBox.Show("Você tem certeza que deseja alterar a senha do usuário " & ReportDataBridge.ReportHeader & " para o valor especificado ?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Single quotes are doubled in both values so each stays inside its SQL string
                ' literal; for example, O'Brien becomes O''Brien. Only a return value of exactly 1
                ' counts as success; any other count falls through to the failure message.
                If DataAccess.Connection.RunNonQuery("UPDATE Login SET Senha = '" & NewPasswordTextBox.Text.Replace("'", "''") & "' WHERE nlg='" & Replace(ReportDataBridge.ReportHeader, "'", "''") & "'", String.Empty) = 1 Then
                    MessageBox.Show("A senha do usuário foi alterada com sucesso !", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("A senha do susuário não foi alterada !", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            ' Any error is shown with its message, and the form stays open so the user can retry.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub HelpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        Help.ShowHelp(Me, "PContaCasa.chm", HelpNavigator.TopicId, "125")
    End Sub

End Class
