''' <summary>
''' Searches the text cells of the ReportForm2 grid for the search box text, ignoring case, in
''' either the chosen column or columns 0 to 5, and moves the grid cursor to each match. FindButton
''' starts a search at row 1 and FindNextButton resumes it, with nextRow carrying the resume point
''' between the two handlers. After a match, only Find Next is enabled. Editing the text or changing
''' the column enables only Find again, so the next search restarts from the top.
''' </summary>
Public NotInheritable Class FindForm

    ''' <summary>
    ''' Next grid row to examine, one past the last match; it is reset only by FindButton.
    ''' </summary>
    Private nextRow As Integer = 0

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        Me.InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    Private Sub FindForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts with grid column 2 as the search target; index 6 is the choice that searches
        ' columns 0 to 5.
        Me.ColumnComboBox.SelectedIndex = 2
    End Sub

    Private Sub FindButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindButton.Click

        Dim col As Integer = 0
        Dim row As Integer = 0

        If Me.SearchTextBox.Text = String.Empty Then
            MessageBox.Show(StringResources.GetString(587007331), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try

            ' Row 0 is never searched; each new search starts at row 1.
            nextRow = 1
            Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ReportForm2.DataGrid
            If (Me.ColumnComboBox.SelectedIndex = 6) Then

                ' Scans each row left to right across columns 0 to 5, so the first match is the
                ' topmost row and, within that row, the leftmost column.
                For row = nextRow To grid.Rows.Count - 1
                    For col = 0 To 5
                        ' A null cell converts to Nothing, and VB treats Nothing as equal to
                        ' String.Empty, so empty cells are skipped. Upper-casing both sides makes
                        ' the match case-insensitive.
                        If CType(grid.Item(row, col), String) <> String.Empty AndAlso CType(grid.Item(row, col), String).ToUpper.Contains(Me.SearchTextBox.Text.ToUpper) Then
                            ' Example: a match at row 4, column 3 sets nextRow to 5 and puts the
                            ' cursor on cell (4, 3).
                            nextRow = row + 1
                            grid.Col = col
                            grid.Row = row
                            GoTo ok
                        End If
                    Next
                Next

                MessageBox.Show(StringResources.GetString(587007312), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Any other index is taken as the column number to search.
            col = Me.ColumnComboBox.SelectedIndex

            For row = nextRow To grid.Rows.Count - 1
                If CType(grid.Item(row, col), String) <> String.Empty AndAlso CType(grid.Item(row, col), String).ToUpper.Contains(Me.SearchTextBox.Text.ToUpper) Then
                    nextRow = row + 1
                    grid.Col = col
                    grid.Row = row
                    GoTo ok
                End If
            Next

            MessageBox.Show(StringResources.GetString(587007312), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
' Here row still holds the matched row, because leaving the loop with GoTo keeps the loop
' variable's value.
ok:
            grid.RowSel = row
            ' Only Find Next stays enabled, so later clicks continue from nextRow.
            Me.FindButton.Enabled = False
            Me.FindNextButton.Enabled = True
        Catch ex As Exception
            ' Any exception is shown as a message, for example a cell value that cannot convert to
            ' String.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click

        Me.Close()

    End Sub

    Private Sub SearchTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextBox.TextChanged
        Me.FindButton.Enabled = True
        Me.FindNextButton.Enabled = False
    End Sub

    Private Sub ColumnComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnComboBox.SelectedIndexChanged
        Me.FindButton.Enabled = True
        Me.FindNextButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Repeats FindButton's search but starts at the stored nextRow rather than resetting it. When
    ''' no match is left, nextRow stays unchanged, so further clicks report no match again until the
    ''' text or column changes.
    ''' </summary>
    Private Sub FindNextButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindNextButton.Click

        Dim col As Integer = 0
        Dim row As Integer = 0

        If Me.SearchTextBox.Text = String.Empty Then
            MessageBox.Show(StringResources.GetString(587007331), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try

            Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ReportForm2.DataGrid
            If (Me.ColumnComboBox.SelectedIndex = 6) Then

                For row = nextRow To grid.Rows.Count - 1
                    For col = 0 To 5
                        If CType(grid.Item(row, col), String) <> String.Empty AndAlso CType(grid.Item(row, col), String).ToUpper.Contains(Me.SearchTextBox.Text.ToUpper) Then
                            nextRow = row + 1
                            grid.Col = col
                            grid.Row = row
                            GoTo ok
                        End If
                    Next
                Next

                MessageBox.Show(StringResources.GetString(587007312), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            col = Me.ColumnComboBox.SelectedIndex

            For row = nextRow To grid.Rows.Count - 1
                If CType(grid.Item(row, col), String) <> String.Empty AndAlso CType(grid.Item(row, col), String).ToUpper.Contains(Me.SearchTextBox.Text.ToUpper) Then
                    nextRow = row + 1
                    grid.Col = col
                    grid.Row = row
                    GoTo ok
                End If
            Next

            MessageBox.Show(StringResources.GetString(587007312), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
ok:
            grid.RowSel = row
            Me.FindButton.Enabled = False
            Me.FindNextButton.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

End Class
