''' <summary>
''' About dialog that shows the product version, reports the archive folder when the backup folder
''' equals a resource string, opens a help topic on F1 and closes when OK is clicked.
''' </summary>
Public Class AboutForm

	Private Sub Acerca_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
		If e.KeyCode = Keys.F1 Then
			Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587011228))
		End If
	End Sub

    Private Sub Acerca_Load(sender As Object, e As EventArgs) Handles MyBase.Load

            VersionLabel.Text = StringResources.GetString(587011162) & Application.ProductVersion

			' StatusLabel changes only when this comparison matches; otherwise it keeps whatever
			' text it already had.
			If ReportDataBridge.BackupFolder = StringResources.GetString(587011429) Then
				StatusLabel.Text = StringResources.GetString(587011444) & ReportDataBridge.ArchiveFolder
			End If

	End Sub


    Private Sub Btn_Fechar_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub
End Class
