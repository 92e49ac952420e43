' A search dialog that scans the grid on ReportForm4 for cells whose text contains the entered
' text, ignoring case, and moves the grid cursor to the first match. Find always starts at row 1,
' while Find Next resumes from the row after the previous match, which is stored in nFil. Changing
' the text or the column choice re-enables Find and disables Find Next, so a new search must start
' over after the criteria change. Combo index 6 searches grid columns 2 through 7; any other index
' searches the single column at index plus 2.
Option Explicit On

#Region "Imports"
Imports C1.Win.C1FlexGrid
#End Region

Public NotInheritable Class SearchForm3

#Region "Variable"
    ''' <summary>
    ''' Row where the next scan begins, set to the row after the last match. Because it holds a row
    ''' rather than a cell, later columns of a matched row are not revisited.
    ''' </summary>
    Private nFil As Integer = 0
#End Region

#Region "Inicializar"

    Public Sub New()
        ' Llamada necesaria para diseñador.
        InitializeComponent()
    End Sub

#End Region

#Region "Proceso"

    Private Sub FindButton_Click(sender As Object, e As EventArgs) Handles FindButton.Click
        Dim iColumnaAyuda As Integer = 0
        Dim iFila As Integer = 0

        If SearchTextBox.Text = String.Empty Then
            MessageBox.Show("NO PUEDE BUSCAR CUANDO EL TEXTO ES BLANCO", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            ' Restarts the scan, so row 0 is never searched.
            nFil = 1

            Dim GFTotal As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ReportForm4.Grid

            ' For each row, columns 2 to 7 are checked left to right, and the first match found is
            ' the one selected.
            If ColumnComboBox.SelectedIndex = 6 Then
                For iFila = Me.nFil To GFTotal.Rows.Count - 1
                    For iColumnaAyuda = 2 To 7
                        If Not CStr(GFTotal(iFila, iColumnaAyuda)) = String.Empty Then
                            If CStr(GFTotal(iFila, iColumnaAyuda)).ToUpper.Contains(SearchTextBox.Text.ToUpper) Then
                                nFil = iFila + 1
                                GFTotal.Col = iColumnaAyuda
                                GFTotal.Row = iFila
                                ' Leaves both loops with iFila still holding the matched row.
                                GoTo Muestra
                            End If
                        End If
                    Next
                Next
                ' Reached when no row from nFil to the end matches. nFil is left unchanged, so
                ' pressing Find Next again shows this message again.
                MessageBox.Show("NO DESEA MAS BUSQUEDAS", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' Example: index 2, the default set in Load, searches grid column 4.
                iColumnaAyuda = ColumnComboBox.SelectedIndex + 2
                For iFila = Me.nFil To GFTotal.Rows.Count - 1
                    If Not CStr(GFTotal(iFila, iColumnaAyuda)) = String.Empty Then
                        If CStr(GFTotal(iFila, iColumnaAyuda)).ToUpper.Contains(SearchTextBox.Text.ToUpper) Then
                            nFil = iFila + 1
                            GFTotal.Col = iColumnaAyuda
                            GFTotal.Row = iFila
                            GoTo Muestra
                        End If
                    End If
                Next
                MessageBox.Show("NO DESEA MAS BUSQUEDAS", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

Muestra:
            ' Row and RowSel both become the matched row, so the selection covers that one row.
            GFTotal.RowSel = iFila
            ' After a hit, only Find Next stays usable until the text or column changes.
            FindButton.Enabled = False
            FindNextButton.Enabled = True
            ' Clears only this local reference; the grid itself stays on ReportForm4.
            GFTotal = Nothing
        Catch ex As Exception
            ' Any failure, such as a computed column past the grid's last column, is shown as a
            ' message instead of being raised.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' Editing the text invalidates nFil, so the next search has to begin from row 1 through Find.
    ''' </summary>
    Private Sub SearchTextBox_TextChanged(sender As Object, e As EventArgs) Handles SearchTextBox.TextChanged
        FindButton.Enabled = True
        FindNextButton.Enabled = False
    End Sub

    Private Sub SearchForm3_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Sets the default column choice; this also raises SelectedIndexChanged, which resets the
        ' buttons.
        ColumnComboBox.SelectedIndex = 2
    End Sub

    Private Sub SearchForm3_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 opens the help file at the topic for this dialog.
            Call Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, "FRMC_BUSQUE")
        End If
    End Sub

    ''' <summary>
    ''' Same scan as Find, except nFil is not reset, so it continues from the row after the last
    ''' match.
    ''' </summary>
    Private Sub FindNextButton_Click(sender As Object, e As EventArgs) Handles FindNextButton.Click
        Dim iColumnaAyuda As Integer = 0
        Dim iFila As Integer = 0

        If SearchTextBox.Text = String.Empty Then
            MessageBox.Show("NO PUEDE BUSCAR CUANDO EL TEXTO ES BLANCO", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            Dim GFTotal As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ReportForm4.Grid

            If ColumnComboBox.SelectedIndex = 6 Then
                For iFila = Me.nFil To GFTotal.Rows.Count - 1
                    For iColumnaAyuda = 2 To 7
                        If Not CStr(GFTotal(iFila, iColumnaAyuda)) = String.Empty Then
                            If CStr(GFTotal(iFila, iColumnaAyuda)).ToUpper.Contains(SearchTextBox.Text.ToUpper) Then
                                nFil = iFila + 1
                                GFTotal.Col = iColumnaAyuda
                                GFTotal.Row = iFila
                                GoTo Muestra
                            End If
                        End If
                    Next
                Next
                MessageBox.Show("NO DESEA MAS BUSQUEDAS", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                iColumnaAyuda = ColumnComboBox.SelectedIndex + 2
                For iFila = Me.nFil To GFTotal.Rows.Count - 1
                    If Not CStr(GFTotal(iFila, iColumnaAyuda)) = String.Empty Then
                        If CStr(GFTotal(iFila, iColumnaAyuda)).ToUpper.Contains(SearchTextBox.Text.ToUpper) Then
                            nFil = iFila + 1
                            GFTotal.Col = iColumnaAyuda
                            GFTotal.Row = iFila
                            GoTo Muestra
                        End If
                    End If
                Next
                MessageBox.Show("NO DESEA MAS BUSQUEDAS", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

Muestra:
            GFTotal.RowSel = iFila
            FindButton.Enabled = False
            FindNextButton.Enabled = True
            GFTotal = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' A different column makes the stored resume row meaningless, so the search must restart.
    ''' </summary>
    Private Sub ColumnComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ColumnComboBox.SelectedIndexChanged
        FindButton.Enabled = True
        FindNextButton.Enabled = False
    End Sub
#End Region

End Class
