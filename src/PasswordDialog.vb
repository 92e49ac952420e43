''' <summary>
''' Asks the user for a password and compares it with a value read through
''' DataAccess.Connection.QueryString, and closes with DialogResult.OK only when the two match.
''' Pressing Enter in the text box runs the same check as the OK button, and the box is cleared each
''' time the form is shown.
''' </summary>
Public NotInheritable Class PasswordDialog
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim strPass As String = String.Empty

        Try

            ' An empty entry ends the dialog as cancelled without running the query; when the form
            ' is shown modally, setting DialogResult closes it.
            If Me.PasswordTextBox.Text = String.Empty Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If

            strPass = DataAccess.Connection.QueryString(StringResources.GetString(587019092))

            ' On a mismatch the form stays open with the box cleared, so the user can try again.
            If strPass <> Me.PasswordTextBox.Text Then
                MessageBox.Show(StringResources.GetString(587019014), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.PasswordTextBox.Text = String.Empty
                Exit Sub
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            ' Any exception in the check, including one from the query, leaves the dialog open.
            MessageBox.Show(StringResources.GetString(587019225), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PasswordTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is routed to the OK handler so the keyboard and the button follow one path.
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordTextBox.TextChanged

    End Sub

    Private Sub Ask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Ask_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Clears any text left from an earlier showing of the same instance.
        Me.PasswordTextBox.Text = String.Empty
    End Sub
End Class
