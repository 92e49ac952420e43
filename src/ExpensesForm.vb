Public NotInheritable Class ExpensesForm

    ' Cada abertura lista de novo as despesas do centro de custo escolhido
    Private Sub ExpensesForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ExpensesGrid.Rows.Count = ExpensesGrid.Rows.Fixed
    End Sub

End Class
