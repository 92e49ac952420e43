' Lets the user create, open or delete a project, each kept as its own subfolder of
' ReportDataBridge.ExportFolder holding database files. On load the form sizes its list columns
' and calls LoadProjects, which opens each subfolder's database, reads one row and adds the same
' entry to four combos. OkButton_Click acts on whichever action radio is checked. Create copies
' template or source databases into a new folder, open points the shared paths at an existing
' folder, and delete removes a folder after two confirmations. Other forms see the result only
' through shared ReportDataBridge paths, DataAccess helpers and MainForm2.
Imports System.IO
Imports System.Data.OleDb

Public Class ProjectManagerForm
    ''' <summary>
    ''' Set by CodeTextBox_KeyDown and read by CodeTextBox_KeyPress for the same keystroke, relying
    ''' on WinForms raising KeyDown before KeyPress.
    ''' </summary>
    Dim noKey As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens each matching subfolder's database in turn through the shared DataAccess.Connection,
    ''' so any connection held there before is replaced.
    ''' </summary>
    Public Sub LoadProjects()
        Dim reader As OleDbDataReader = Nothing
        ' nm and ej are declared outside the loop, so a folder whose query returns no rows reuses
        ' the previous folder's values, or empty strings for the first folder.
        Dim nm As String = String.Empty
        Dim ej As String = String.Empty

        Try
            Dim dirs() As String = Directory.GetDirectories(ReportDataBridge.ExportFolder, StringResources.GetString(587040529))
            For Each dir As String In dirs
                ' CompanyName is overwritten for every folder, so after the loop it holds the last
                ' folder's database path, not the project that was open before.
                ReportDataBridge.CompanyName = dir + StringResources.GetString(587031932)

                DataAccess.Connection = New DatabaseHelper(ReportDataBridge.CompanyName)

                reader = DataAccess.Connection.QueryReader(StringResources.GetString(587040540))
                If reader.HasRows Then
                    reader.Read()
                    nm = CStr(reader(StringResources.GetString(587040714)))
                    ej = CStr(reader(StringResources.GetString(587009788)))
                End If
                ' The reader is closed before the connection it reads from.
                If reader.IsClosed = False Then reader.Close()

                DataAccess.Connection.CloseConnection()

                ' nm.Substring(3, 3) needs nm to be at least six characters long. A shorter value
                ' throws, and the Catch shows the message and skips the remaining folders. Later
                ' code reads column 0 of these entries as the project name and column 1 as the
                ' folder code.
                ProjectCombo.AddItem(ej + StringResources.GetString(587009737) + nm.Substring(3, 3))
                SourceCombo.AddItem(ej + StringResources.GetString(587009737) + nm.Substring(3, 3))
                ViewCombo.AddItem(ej + StringResources.GetString(587009737) + nm.Substring(3, 3))
                DeleteCombo.AddItem(ej + StringResources.GetString(587009737) + nm.Substring(3, 3))
            Next

            ' Only SourceCombo is sorted. The other three combos keep the folder enumeration
            ' order.
            SourceCombo.Sort(0, C1.Win.C1List.SortDirEnum.Ascending)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Also runs when an exception leaves the loop early, so the last opened connection is
            ' closed either way. Closing after the normal close at the end of the loop is repeated
            ' deliberately.
            If DataAccess.Connection IsNot Nothing Then DataAccess.Connection.CloseConnection()
        End Try
    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub ProjectManagerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' SourceCombo shows one column at full width. The other two get 70 percent per column, so
        ' a width of 200 gives columns of CInt(140) = 140.
        SourceCombo.DefColWidth = SourceCombo.Width
        SourceCombo.ColumnWidth = SourceCombo.Width
        ViewCombo.DefColWidth = CInt(ViewCombo.Width * 0.7)
        ViewCombo.ColumnWidth = CInt(ViewCombo.Width * 0.7)
        DeleteCombo.DefColWidth = CInt(DeleteCombo.Width * 0.7)
        DeleteCombo.ColumnWidth = CInt(DeleteCombo.Width * 0.7)

        LoadProjects()
    End Sub

    ''' <summary>
    ''' Any validation failure focuses the offending control and exits with the form still open.
    ''' Me.Close is inside the Try, so an exception also leaves the form open after its message.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim i As Integer = 0
        Dim NewYear As String = CStr(Now.Year)
        Dim t1 As String = String.Empty
        Dim t2 As String = String.Empty

        ' IM0 doubles as the column index for project names and, with IM1 and IM2, as values
        ' inserted into the template statement below.
        Const IM0 = 0
        Const IM1 = 1
        Const IM2 = 2

        Try
            If CreateRadio.Checked Then
                ' Checks run in a fixed order before any disk change: code present, code at least
                ' 3 characters, code unused, name present, name at least 5 characters, name
                ' unused, source chosen.
                If CodeTextBox.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587040727), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CodeTextBox.Focus()
                    Exit Sub
                ElseIf CodeTextBox.Text.Length < 3 Then
                    MessageBox.Show(StringResources.GetString(587040668), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CodeTextBox.Focus()
                    Exit Sub
                End If

                ' The code is compared exactly against column 1 of every listed project.
                For i = 0 To ProjectCombo.ListCount - 1
                    If ProjectCombo.GetItemText(i, 1) = CodeTextBox.Text Then
                        MessageBox.Show(StringResources.GetString(587039825), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CodeTextBox.Focus()
                        Exit Sub
                    End If
                Next

                If NameTextBox.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587039747), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    NameTextBox.Focus()
                    Exit Sub
                ElseIf NameTextBox.Text.Length < 5 Then
                    MessageBox.Show(StringResources.GetString(587039964), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    NameTextBox.Focus()
                    Exit Sub
                End If

                ' The name comparison upper-cases both sides, so names differing only in case
                ' count as duplicates.
                For i = 0 To ProjectCombo.ListCount - 1
                    If ProjectCombo.GetItemText(i, IM0).ToUpper() = NameTextBox.Text.ToUpper() Then
                        MessageBox.Show(StringResources.GetString(587039889), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        NameTextBox.Focus()
                        Exit Sub
                    End If
                Next

                ' The existing-project base copies from the chosen source project, so one must be chosen.
                If ExistingRadio.Checked AndAlso SourceCombo.SelectedIndex < 0 Then
                    MessageBox.Show("Escolha o projecto de origem", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    SourceCombo.Focus()
                    Exit Sub
                End If

                ' The folder is created before any copy. If a later copy throws, the Catch only
                ' reports it and the new folder stays on disk.
                Directory.CreateDirectory(ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + CodeTextBox.Text + String.Empty)

                ' Default and template projects copy the master database at the root of the export
                ' folder. An existing-project base copies the database from the selected source
                ' project's folder, found by its code column. File.Copy without overwrite throws
                ' if the target already exists.
                If DefaultRadio.Checked Or TemplateRadio.Checked Then
                    File.Copy(ReportDataBridge.ExportFolder + StringResources.GetString(587031932), ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + CodeTextBox.Text + StringResources.GetString(587031932))
                ElseIf TemplateRadio.Checked = True Then
                    File.Copy(ReportDataBridge.ExportFolder + StringResources.GetString(587031932), ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + CodeTextBox.Text + StringResources.GetString(587031932))
                Else
                    File.Copy(ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + SourceCombo.GetItemText(SourceCombo.SelectedIndex, 1) + StringResources.GetString(587031932), ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + CodeTextBox.Text + StringResources.GetString(587031932))
                End If

                ' The year database's target name embeds the four-digit current year, taken from
                ' NewYear, between two resource strings.
                File.Copy(ReportDataBridge.ExportFolder + StringResources.GetString(587018932), ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + CodeTextBox.Text + StringResources.GetString(587020237) + NewYear + StringResources.GetString(587020251))
                File.Copy(ReportDataBridge.ExportFolder + StringResources.GetString(587031886), ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + CodeTextBox.Text + StringResources.GetString(587031886))
                ' These shared paths point the rest of the application at the new project.
                ' ReportTitle is the year database and DataSourceName is the year text.
                ReportDataBridge.CompanyName = ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + CodeTextBox.Text + StringResources.GetString(587031932)
                ReportDataBridge.ReportFooter = ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + CodeTextBox.Text + StringResources.GetString(587031886)

                ReportDataBridge.ReportTitle = ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + CodeTextBox.Text + StringResources.GetString(587020237) + NewYear + StringResources.GetString(587020251)

                ReportDataBridge.UserName = StringResources.GetString(587031717) + CodeTextBox.Text + String.Empty

                ReportDataBridge.ReportHeader = NameTextBox.Text

                ReportDataBridge.DataSourceName = NewYear

                ' The helpers are created only after the paths they receive are set.
                DataAccess.ActiveConnection = New DatabaseHelper(ReportDataBridge.ReportTitle)
                DataAccess.Connection = New DatabaseHelper(ReportDataBridge.CompanyName)
                DataAccess.QueryGateway = New DatabaseHelper(ReportDataBridge.ReportFooter)

                ' A template project gets one statement built from IM0, IM1 and IM2. An
                ' existing-project copy runs statements only for option boxes left unchecked, and
                ' checked boxes keep that data as copied.
                If TemplateRadio.Checked = True Then
                    DataAccess.Connection.RunNonQuery(StringResources.GetString(587040078) + CStr(IM0) + StringResources.GetString(587040058) + CStr(IM1) + StringResources.GetString(587040058) + CStr(IM2) + String.Empty, String.Empty)
                ElseIf ExistingRadio.Checked = True Then

                    If ReadOnlyCheck.Checked = False Then
                        DataAccess.Connection.RunNonQuery(StringResources.GetString(587040015), String.Empty)
                    End If

                    If ReadOnlyCheck.Checked = False Then
                        DataAccess.Connection.RunNonQuery(StringResources.GetString(587040246), String.Empty)
                    End If

                    If HiddenCheck.Checked = False Then
                        DataAccess.Connection.RunNonQuery(StringResources.GetString(587046223), String.Empty)
                    End If

                    If ArchiveCheck.Checked = False Then
                        DataAccess.Connection.RunNonQuery(StringResources.GetString(587040222), String.Empty)
                    End If

                    If ArchiveCheck.Checked = False Then
                        DataAccess.Connection.RunNonQuery(StringResources.GetString(587040128), String.Empty)
                    End If
                End If

                ' Single quotes are doubled so the user and project names stay inside their SQL
                ' literals. Only a return value of exactly 1 is treated as success. On success
                ' MainForm2's title changes and its year list holds only the new year.
                If DataAccess.Connection.RunNonQuery(StringResources.GetString(587031841) + ReportDataBridge.UserName.Replace("'", "''") + StringResources.GetString(587031811) + NameTextBox.Text.Replace("'", "''") + StringResources.GetString(587040157) + CStr(Now.Year) + StringResources.GetString(587031829), String.Empty) = 1 Then
                    My.Forms.MainForm2.Text = StringResources.GetString(587039346) + ReportDataBridge.ReportHeader

                    My.Forms.MainForm2.YearComboBox.Items.Clear()

                    My.Forms.MainForm2.YearComboBox.Items.Add(ReportDataBridge.DataSourceName)
                    My.Forms.MainForm2.YearComboBox.Text = ReportDataBridge.DataSourceName

                    MessageBox.Show(StringResources.GetString(587039310) + NameTextBox.Text + StringResources.GetString(587039295), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(StringResources.GetString(587039393), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ElseIf OpenRadio.Checked = True Then
                ' Only ViewCombo.Text is checked before the selected row's columns are read.
                If ViewCombo.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587039372), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ViewCombo.Focus()
                    Exit Sub
                End If

                ' The current database path is saved so that cancelling the password prompt can
                ' restore it and reconnect.
                t2 = ReportDataBridge.CompanyName

                ReportDataBridge.CompanyName = ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + ViewCombo.GetItemText(ViewCombo.SelectedIndex, 1) + StringResources.GetString(587031932)

                DataAccess.Connection = New DatabaseHelper(ReportDataBridge.CompanyName)

                ' A non-empty result from this query makes the password dialog appear. Only Cancel
                ' aborts the open, and any other result continues.
                t1 = DataAccess.Connection.QueryString(StringResources.GetString(587019092))


                If t1 <> String.Empty Then
                    My.Forms.PasswordDialog.ShowDialog()
                    If My.Forms.PasswordDialog.DialogResult = DialogResult.Cancel Then
                        ReportDataBridge.CompanyName = t2
                        DataAccess.Connection = New DatabaseHelper(ReportDataBridge.CompanyName)
                        Exit Sub
                    End If
                End If

                ' The footer path, user name and header are switched only after the password step,
                ' so a cancel leaves them on the previous project.
                ReportDataBridge.ReportFooter = ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + ViewCombo.GetItemText(ViewCombo.SelectedIndex, 1) + StringResources.GetString(587031886)

                ReportDataBridge.UserName = StringResources.GetString(587031717) + ViewCombo.GetItemText(ViewCombo.SelectedIndex, 1) + String.Empty

                ReportDataBridge.ReportHeader = ViewCombo.GetItemText(ViewCombo.SelectedIndex, IM0)

                Dim all As String() = Nothing
                Dim sll As String = Nothing

                ' Each matching file's year is the four characters just before the last occurrence
                ' of the separator string. If that string is absent, LastIndexOf returns -1,
                ' Substring throws, and the Catch reports it.
                all = Directory.GetFiles(ReportDataBridge.ExportFolder + StringResources.GetString(587020229) + ReportDataBridge.UserName, StringResources.GetString(587017881))

                My.Forms.MainForm2.YearComboBox.Items.Clear()

                For Each sll In all

                    ReportDataBridge.DataSourceName = sll.Substring(sll.LastIndexOf(StringResources.GetString(587009927)) - 4, 4)

                    My.Forms.MainForm2.YearComboBox.Items.Add(ReportDataBridge.DataSourceName)

                Next

                ' Sorting as text orders four-digit years correctly, so selecting the last item
                ' picks the highest year. With no files, Count - 1 is -1 and nothing is selected.
                My.Forms.MainForm2.YearComboBox.Sorted = True
                My.Forms.MainForm2.YearComboBox.SelectedIndex = My.Forms.MainForm2.YearComboBox.Items.Count - 1

                DataAccess.ActiveConnection = New DatabaseHelper(ReportDataBridge.ReportTitle)
                DataAccess.QueryGateway = New DatabaseHelper(ReportDataBridge.ReportFooter)

                My.Forms.MainForm2.Text = StringResources.GetString(587039346) + ReportDataBridge.ReportHeader

            ElseIf DeleteRadio.Checked = True Then
                If DeleteCombo.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587039605), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DeleteCombo.Focus()
                    Exit Sub
                End If

                ' The code column is compared with the three characters at index 3 of UserName,
                ' the same offset used for the list entries. A match refuses to delete that
                ' project.
                If DeleteCombo.GetItemText(DeleteCombo.SelectedIndex, 1) = ReportDataBridge.UserName.Substring(3, 3) Then
                    MessageBox.Show(StringResources.GetString(587039523), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    ' Deletion needs two Yes answers, the second under a warning icon.
                    ' folder.Delete(True) removes the folder recursively with all its files.
                    If MessageBox.Show(StringResources.GetString(587039742) + DeleteCombo.GetItemText(DeleteCombo.SelectedIndex, 0) + StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        If MessageBox.Show(StringResources.GetString(587039621) + DeleteCombo.GetItemText(DeleteCombo.SelectedIndex, 0) + StringResources.GetString(587038837), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                            Dim folder As New DirectoryInfo(ReportDataBridge.ExportFolder + StringResources.GetString(587040067) + DeleteCombo.GetItemText(DeleteCombo.SelectedIndex, 1) + String.Empty)

                            folder.Delete(True)
                            ' The combos are not refreshed here because the form closes right
                            ' after.
                            MessageBox.Show(StringResources.GetString(587038970) + DeleteCombo.GetItemText(DeleteCombo.SelectedIndex, 0) + StringResources.GetString(587009927), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If
                    End If
                End If
            End If

            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Unshifted top-row digits, keypad digits and Backspace pass. Any other key sets noKey so that KeyPress
    ''' discards its character.
    ''' </summary>
    Private Sub CodeTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodeTextBox.KeyDown
        ' Cleared on every KeyDown so a rejected key does not block the next one.
        noKey = False
        ' Shift with a digit key is rejected, while keypad digits pass with or without Shift. Keys
        ' such as arrows also set noKey but raise no KeyPress, so they still work.
        If e.Shift OrElse e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9 Then
            If e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9 Then
                ' Permitir borrar caracteres
                If e.KeyCode <> Keys.Back Then
                    noKey = True
                End If
            End If
        End If
    End Sub

    Private Sub CodeTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodeTextBox.KeyPress
        If noKey Then
            ' Marking the event handled stops the character from being inserted into the box.
            e.Handled = True
        End If
    End Sub

    Private Sub CodeTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodeTextBox.TextChanged

    End Sub

    ''' <summary>
    ''' Leaving the existing-project base clears SourceCombo's selection, so the SelectedIndex check
    ''' in OkButton_Click cannot act on a stale choice.
    ''' </summary>
    Private Sub ExistingRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExistingRadio.CheckedChanged
        If ExistingRadio.Checked = True Then
            SourceCombo.Enabled = True
            ReadOnlyCheck.Enabled = True
            HiddenCheck.Enabled = True
            ArchiveCheck.Enabled = True
        Else
            SourceCombo.SelectedIndex = -1
            SourceCombo.Enabled = False
            ReadOnlyCheck.Enabled = False
            HiddenCheck.Enabled = False
            ArchiveCheck.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' ViewCombo is usable only while the open action is selected.
    ''' </summary>
    Private Sub OpenRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenRadio.CheckedChanged
        If OpenRadio.Checked = True Then
            ViewCombo.Enabled = True
        Else
            ViewCombo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' DeleteCombo is usable only while the delete action is selected.
    ''' </summary>
    Private Sub DeleteRadio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteRadio.CheckedChanged
        If DeleteRadio.Checked = True Then
            DeleteCombo.Enabled = True
        Else
            DeleteCombo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The create inputs and the base-options group are enabled only while the create action is
    ''' selected.
    ''' </summary>
    Private Sub CreateRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateRadio.CheckedChanged
        If CreateRadio.Checked = True Then
            CodeTextBox.Enabled = True
            NameTextBox.Enabled = True
            OptionsGroup.Enabled = True
            CodeLabel.Enabled = True
            NameLabel.Enabled = True
        Else
            CodeTextBox.Enabled = False
            NameTextBox.Enabled = False
            OptionsGroup.Enabled = False
            CodeLabel.Enabled = False
            NameLabel.Enabled = False
        End If
    End Sub

    Private Sub CodeLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CodeLabel.Click

    End Sub

    Private Sub HelpButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButton.Click
        ' Opens the help file at a topic id, both taken from string resources.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587038890))
    End Sub
End Class
