' A dialog that manages the per-user "Casa-Numero…Gerencial" files and the entry list shown in
' PGerencial.cmb_CasasLista. Four radio buttons pick one action: create, load, edit or delete.
' Their CheckedChanged handlers enable only the input that goes with the chosen action.
' OkButton_Click then carries out whichever radio is checked, changing both the file folder and
' the PGerencial list. The Load handler copies that list into the two combo boxes, so PGerencial
' must already be filled when this form opens.
Imports System.IO

Public NotInheritable Class PresetManagerForm

    ''' <summary>
    ''' Carries the KeyDown verdict over to the KeyPress event of the same keystroke, since
    ''' KeyPressEventArgs has no KeyCode or modifier data.
    ''' </summary>
    Dim NumberHasErrors As Boolean

    ''' <summary>
    ''' KeyDown fires before KeyPress for the same key, so this flag is reset and recomputed on
    ''' every key and then read by the KeyPress handler below. Unshifted top-row digits, keypad digits and
    ''' Backspace are allowed; any other key marks the keystroke as rejected.
    ''' </summary>
    Private Sub NewNameTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NewNameTextBox.KeyDown

        Me.NumberHasErrors = False

        ' The checks nest, so a key is rejected only if it fails all three tests. Shift+D5 fails
        ' the top-row test and is not a keypad digit or Backspace, so it is rejected.
        ' Shift+NumPad3 fails the first test but passes the keypad range, so it is accepted.
        If e.Shift OrElse e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9 Then
            If e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9 Then
                If e.KeyCode <> Keys.Back Then

                    NumberHasErrors = True

                End If
            End If
        End If


    End Sub

    Private Sub NewNameTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NewNameTextBox.KeyPress

        ' Arrow and other non-character keys raise no KeyPress, so setting the flag for them has
        ' no effect here.
        If NumberHasErrors Then

            ' Set e.Handled to true if the KeyPress event was not digit.  
            e.Handled = True

        End If

    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click

        Try

            ' Exactly one branch runs, picked by the checked radio. If no radio is checked, the
            ' form simply closes.
            If CreateRadio.Checked = True Then

                If NewNameTextBox.Text = String.Empty Then
                    MessageBox.Show("Introduza o numero da casa a criar", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    NewNameTextBox.Focus()
                    Return

                ElseIf Me.NewNameTextBox.Text.Length < 4 Then
                    MessageBox.Show("Caracter errado. Introduza um numero de casa correcto a criar", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    NewNameTextBox.Focus()
                    Return
                End If

                Dim ii As Integer = 0
                ' The duplicate test is an exact, case-sensitive text match against every entry
                ' already in PGerencial's list.
                For ii = 0 To PGerencial.cmb_CasasLista.Items.Count - 1

                    If CStr(PGerencial.cmb_CasasLista.Items(ii)) = Me.NewNameTextBox.Text Then
                        MessageBox.Show("Casa já existe. Não pode inserir outra com o mesmo numero", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.NewNameTextBox.Focus()
                        Return
                    End If
                Next ii

                Dim modelFile As String = ReportDataBridge.ExportFolder & "Casa-Modelo.Gerencial"
                ' Both paths join ExportFolder directly to a name, so ExportFolder must end with a
                ' path separator. For "1234", the copy target is ExportFolder & "Casas\" &
                ' UserName & "\Casa-Numero1234.Gerencial".
                Dim copys As String = ReportDataBridge.ExportFolder & "Casas\" & ReportDataBridge.UserName & "\Casa-Numero" & Me.NewNameTextBox.Text & ".Gerencial"

                ' File.Copy is called without overwrite, so it throws if the target already exists
                ' or the user folder is missing. The Catch block then shows the error, the form
                ' stays open, and the list is left unchanged.
                File.Copy(modelFile, copys)

                ' The new entry is added and selected only after the copy succeeds.
                PGerencial.cmb_CasasLista.Items.Add(Me.NewNameTextBox.Text)
                PGerencial.cmb_CasasLista.Text = Me.NewNameTextBox.Text

            ElseIf LoadRadio.Checked = True Then

                If LoadComboBox.Text <> String.Empty Then
                    PGerencial.cmb_CasasLista.Text = LoadComboBox.Text
                Else
                    MessageBox.Show("Deve escolher uma conta da lista das contas", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    LoadComboBox.Focus()
                    Return
                End If

            ElseIf EditRadio.Checked = True Then

                ' This branch has no validation. It opens PAnexo with two preset options, then
                ' falls through to close this form.
                PAnexo.Show()
                PAnexo.rdb_Contas.Checked = True
                PAnexo.rdb_Anual.Checked = True

            ElseIf DeleteRadio.Checked = True Then

                If DeleteComboBox.Text <> String.Empty Then

                    ' The entry currently open in PGerencial cannot be deleted.
                    If PGerencial.cmb_CasasLista.Text <> DeleteComboBox.Text Then
                    Else
                        MessageBox.Show("Não pode Excluir a Casa que está aberta [ Actualmente ].", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        DeleteComboBox.Focus()
                        Return
                    End If

                    ' Deletion needs two Yes answers. If either answer is No, nothing is deleted
                    ' and the form still closes below.
                    If MessageBox.Show("Deseja Excluir a casa : " & DeleteComboBox.Text & " ???", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        If MessageBox.Show("Tem a Certeza de excluir a casa : " & DeleteComboBox.Text & " ???", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

                            Dim casaFile As String = ReportDataBridge.ExportFolder & "Casas\" & ReportDataBridge.UserName & "\Casa-Numero" & DeleteComboBox.Text & ".Gerencial"

                            ' File.Delete does not throw when the file is absent, so the list
                            ' entry is still removed in that case.
                            File.Delete(casaFile)

                            Dim iii As Integer = 0
                            ' The loop bound is fixed before the loop starts. Exit For after
                            ' RemoveAt is what keeps the index from running past the shortened
                            ' list.
                            For iii = 0 To PGerencial.cmb_CasasLista.Items.Count - 1

                                If CStr(PGerencial.cmb_CasasLista.Items(iii)) = DeleteComboBox.Text Then

                                    PGerencial.cmb_CasasLista.Items.RemoveAt(iii)

                                    MessageBox.Show("Casa/Conta : " & DeleteComboBox.Text & "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit For
                                End If
                            Next iii

                        End If
                    End If

                Else
                    MessageBox.Show("Deve escolher uma conta da lista das contas", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DeleteComboBox.Focus()
                    Return
                End If

            End If

            ' Reached after every completed action, including a declined deletion. Validation
            ' failures return earlier and keep the dialog open.
            Me.Close()


        Catch ex As Exception
            ' Any failure, such as a file or path error, is reported here and leaves the dialog
            ' open for another try.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

        End Try

    End Sub

    Private Sub PresetManagerForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim AA As Integer = 0

        ' Report complete list of contas
        For AA = 0 To PGerencial.cmb_CasasLista.Items.Count - 1

            ' Both combo boxes start as text snapshots of PGerencial's list. Later create or
            ' delete actions change only PGerencial's list, which does not matter because the form
            ' closes after them.
            LoadComboBox.Items.Add(CType(PGerencial.cmb_CasasLista.Items(AA), String))
            DeleteComboBox.Items.Add(CType(PGerencial.cmb_CasasLista.Items(AA), String))

        Next AA

    End Sub

    Private Sub CreateRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateRadio.CheckedChanged
        If CreateRadio.Checked = True Then
            NewNameLabel.Enabled = True
            NewNameTextBox.Enabled = True
            ' Focus moves to the newly enabled text box so typing can start right away.
            NewNameTextBox.Focus()
        Else
            NewNameLabel.Enabled = False
            NewNameTextBox.Enabled = False
        End If

    End Sub

    Private Sub LoadRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadRadio.CheckedChanged
        If LoadRadio.Checked = True Then
            LoadComboBox.Enabled = True
            LoadComboBox.Focus()
        Else
            ' Clearing the selection before disabling means the box returns empty if this action
            ' is chosen again.
            LoadComboBox.SelectedIndex = -1
            LoadComboBox.Enabled = False
        End If

    End Sub

    Private Sub EditRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditRadio.CheckedChanged

        If EditRadio.Checked = True Then
            EditInfoLabel.Enabled = True
        Else
            EditInfoLabel.Enabled = False
        End If

    End Sub

    Private Sub DeleteRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRadio.CheckedChanged
        If DeleteRadio.Checked = True Then
            DeleteComboBox.Enabled = True
            DeleteComboBox.Focus()
        Else
            DeleteComboBox.SelectedIndex = -1
            DeleteComboBox.Enabled = False
        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub HelpButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButton.Click
        ' Opens a fixed topic ID in the "HelpScreens" help source, shown with this form as its
        ' parent.
        System.Windows.Forms.Help.ShowHelp(Me, "HelpScreens", HelpNavigator.TopicId, "167")
    End Sub

End Class
