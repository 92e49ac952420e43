Public Class SearchForm
    ''' <summary>
    ''' Row from which the next search starts. Find resets it to 1, and every match moves it to the
    ''' row after the match.
    ''' </summary>
    Private prima As Integer = 0

    Public Sub New()

        ' Inizializza il form
        Me.InitializeComponent()

    End Sub

    Private Sub Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo index doubles as the grid column index (0 to 4), and 5 means all columns, so
        ' the combo items must stay in grid column order. This also raises SelectedIndexChanged,
        ' which enables Find and disables Next.
        Me.ColumnBox.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Find always searches from the top, so pressing it again returns the same first match.
    ''' </summary>
    Private Sub btnPrecedente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindButton.Click
        Dim k As Integer = 0
        Dim w As Integer = 0
        'controllo se il capo parola è vuoto
        If Me.SearchBox.Text = String.Empty Then
            MessageBox.Show("Non è stata inserita alcuna parola da cercare.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Try
                ' The search starts at row 1, so row 0 is never searched.
                Me.prima = 1
                Dim griglia As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ContactsForm.fg
                'se il campo da cercare è qualsiasi colonna
                If Me.ColumnBox.SelectedIndex = 5 Then
                    ' Rows are scanned top to bottom and columns 0 to 4 left to right. Cells that
                    ' are Nothing become an empty string through CStr and are skipped.
                    For w = Me.prima To griglia.Rows.Count - 1
                        For k = 0 To 4
                            ' controllo se la cella è vuota
                            If CStr(griglia(w, k)) <> String.Empty Then
                                ' cerca sempre in maiuscole, la stringa da cercare e quella in cui è cercata.
                                If CStr(griglia(w, k)).ToUpper.Contains(Me.SearchBox.Text.ToUpper) = True Then
                                    ' Only the first match in a row counts, because Next resumes
                                    ' at the following row. For example, a match at row 7 makes
                                    ' Next start at row 8.
                                    Me.prima = w + 1
                                    griglia.Col = k
                                    griglia.Row = w
                                    ' The jump leaves w on the matched row, which the selection
                                    ' below relies on.
                                    GoTo matched
                                End If
                            End If
                        Next
                    Next
                    ' With no match, the buttons stay as they are and prima stays 1.
                    MessageBox.Show("Non è stato trovato nessun elemento corrispondente.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    k = Me.ColumnBox.SelectedIndex
                    For w = Me.prima To griglia.Rows.Count - 1
                        If CStr(griglia(w, k)) <> String.Empty Then
                            ' cerca sempre in maiuscole, la stringa da cercare e quella in cui è cercata.
                            If CStr(griglia(w, k)).ToUpper.Contains(Me.SearchBox.Text.ToUpper) = True Then
                                Me.prima = w + 1
                                griglia.Col = k
                                griglia.Row = w
                                GoTo matched
                            End If
                        End If

                    Next
                    MessageBox.Show("Non è stato trovato nessun elemento corrispondente.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                'se il valore è 5 cerca in ogni caso in tutto il datagrid

matched:        'evidenzia tutta la linea
                ' Row was already set to w, so the selection covers only the matched row.
                griglia.RowSel = w
                ' After a match only Next is active. Editing the word or the column turns Find
                ' back on.
                Me.FindButton.Enabled = False
                Me.btnSuccessivo.Enabled = True
                griglia = Nothing

            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End If


    End Sub

    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A new word must start from Find, not continue from the old prima.
    ''' </summary>
    Private Sub txtEspressione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchBox.TextChanged
        Me.FindButton.Enabled = True
        Me.btnSuccessivo.Enabled = False
    End Sub

    Private Sub cmbCampo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColumnBox.SelectedIndexChanged
        Me.FindButton.Enabled = True
        Me.btnSuccessivo.Enabled = False
    End Sub

    ''' <summary>
    ''' Does not reset prima. Once the last match has been passed, every click shows the no-match
    ''' message until Find is used again.
    ''' </summary>
    Private Sub btnSuccessivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuccessivo.Click
        Dim k As Integer = 0
        Dim w As Integer = 0

        'controllo se il capo parola è vuoto
        If Me.SearchBox.Text = String.Empty Then
            MessageBox.Show("Non è stata inserita alcuna parola da cercare.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Try


                Dim griglia As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ContactsForm.fg


                'se il campo da cercare è qualsiasi colonna
                If Me.ColumnBox.SelectedIndex = 5 Then
                    ' Scans from the row after the previous match, in the same order as Find.
                    For w = Me.prima To griglia.Rows.Count - 1
                        For k = 0 To 4
                            ' controllo se la cella è vuota
                            If CStr(griglia(w, k)) <> String.Empty Then
                                ' cerca sempre in maiuscole, la stringa da cercare e quella in cui è cercata.

                                If CStr(griglia(w, k)).ToUpper.Contains(Me.SearchBox.Text.ToUpper) = True Then
                                    'se la trova fa ripartire il ciclo dall'elemento successivo a quello trovato
                                    Me.prima = w + 1
                                    'e imposta le coordinate in cui si trova l'elemento da cercare
                                    griglia.Col = k
                                    griglia.Row = w
                                    GoTo matched
                                End If
                            End If
                        Next
                    Next
                    'Segnala che non è stato trovato nessun elemento corrispondente.
                    MessageBox.Show("Non è stato trovato nessun elemento corrispondente.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else

                    k = Me.ColumnBox.SelectedIndex
                    For w = Me.prima To griglia.Rows.Count - 1
                        If CStr(griglia(w, k)) <> String.Empty Then
                            ' cerca sempre in maiuscole, la stringa da cercare e quella in cui è cercata.
                            If CStr(griglia(w, k)).ToUpper.Contains(Me.SearchBox.Text.ToUpper) = True Then
                                'se la trova fa ripartire il ciclo dall'elemento successivo a quello trovato
                                Me.prima = w + 1
                                'e imposta le coordinate in cui si trova l'elemento da cercare
                                griglia.Col = k
                                griglia.Row = w
                                GoTo matched
                            End If
                        End If

                    Next
                    MessageBox.Show("Non è stato trovato nessun elemento corrispondente.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                'se il valore è 5 cerca in ogni caso in tutto il datagrid

matched:        'evidenzia tutta la linea
                griglia.RowSel = w
                Me.FindButton.Enabled = False
                Me.btnSuccessivo.Enabled = True
                griglia = Nothing

            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End If

    End Sub
End Class
