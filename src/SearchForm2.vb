''' <summary>
''' Dialog that narrows the report grid to rows whose third column contains the typed text: OK
''' re-runs the report form's apply step, then deletes non-matching rows; Cancel only closes.
''' </summary>
Public NotInheritable Class SearchForm2

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Try
            ' Empty input shows a message and leaves the dialog open.
            If SearchTextBox.Text = String.Empty Then
                MessageBox.Show("O campo deve ser preenchido com o texto que você quer procurar na coluna título.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Runs first, so the search prunes whatever grid the apply step leaves.
            My.Forms.ReportForm2.OnApplyClick(sender, e)
            Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ReportForm2.DataGrid
            ' Runs bottom-up so removals don't shift unvisited rows; stops at 1, keeping row 0.
            For i As Integer = grid.Rows.Count - 1 To 1 Step -1
                ' The match is case-sensitive, and empty cells never match.
                If Convert.ToString(grid(i, 2)).IndexOf(SearchTextBox.Text) < 0 Then
                    grid.Rows.Remove(i)
                End If
            Next
            grid = Nothing
            Me.Close()
        Catch ex As Exception
            ' On any error, the dialog stays open.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
End Class
