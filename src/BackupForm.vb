' Lets the user pick a backup folder and a backup period, keeps those choices in a small binary
' settings file for each user, and copies that user's account files into the chosen folder. The
' Load handler reads the settings file back into the controls. Save checks the controls and
' rewrites that file in the same field order, and Reset deletes it. Start, or a Yes answer after
' Save, runs CopyDataToTarget, which shows progress on InfoForm while it prepares the target
' folders and copies three groups of files from the export folder. Load, Save and Reset build the
' settings path the same way, so they must stay in step.
Imports System.Threading
Imports System.IO

Public NotInheritable Class BackupForm

    Private Sub BrowseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BrowseButton.Click
        'Procurar a pasta de backup
        Try
            ' Only an OK result replaces the path; cancelling the dialog keeps the current text.
            If FolderDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PathTextBox.Text = FolderDialog.SelectedPath
            End If

        Catch ed As Exception
            ' Errors are shown as a resource prefix followed by the exception message, the same
            ' pattern the other handlers use.
            MessageBox.Show(StringResources.GetString(587011914) & ed.Message & vbCrLf, _
                              ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        'Fechar o formulário
        Me.Close()
    End Sub

    Private Sub BackupForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Carrega as definições anteriores
        Dim sfBackup As FileStream = Nothing
        Dim stFolder As BinaryReader = Nothing

        'Verifica o caminho para o directotio seguro
        DescriptionLabel.Text = "Escolha um directório seguro para backup:" & vbCrLf & ReportDataBridge.ReportHeader & "\"

        'Simula o período definido anteriormente
        If File.Exists("" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587027325)) Then
            ' With no settings file the controls keep their designer defaults.
            Try
                sfBackup = New FileStream("" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587027325), FileMode.Open, FileAccess.Read)
                stFolder = New BinaryReader(sfBackup)

                ' An empty file counts as no saved settings and leaves the check box clear.
                If sfBackup.Length > 0 Then
                    ' Setting Checked raises EnableCheckBox_CheckedChanged, which enables the
                    ' period box and radio buttons before they are filled.
                    EnableCheckBox.Checked = True
                    ' Fields are read in the order SaveButton_Click writes them: user name, report
                    ' header, path, period, date, primary flag. The first two are read only to
                    ' move past them.
                    stFolder.ReadString()
                    stFolder.ReadString()
                    PathTextBox.Text = stFolder.ReadString()
                    CodeTextBox.Value = stFolder.ReadInt32()
                    ' The date has to be read to move past its eight bytes, so that the Boolean
                    ' below lines up.
                    Dim ddTime As Date = Date.FromOADate(stFolder.ReadDouble())

                    ' True selects PrimaryRadioButton, matching the flag written in
                    ' SaveButton_Click.
                    If stFolder.ReadBoolean() Then
                        PrimaryRadioButton.Checked = True
                    Else
                        SecondaryRadioButton.Checked = True
                    End If
                End If

                stFolder.Dispose()
                sfBackup.Dispose()

            Catch ed As Exception
                ' Any read failure ends here, for example a file shorter than the full record,
                ' which makes a read throw at end of stream. Only the objects already created are
                ' disposed.
                If stFolder IsNot Nothing Then stFolder.Dispose()
                If sfBackup IsNot Nothing Then sfBackup.Dispose()
                MessageBox.Show(StringResources.GetString(587011914) & ed.Message & vbCrLf, _
                                ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
            End Try
        End If

    End Sub

    Private Sub EnableCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles EnableCheckBox.CheckedChanged
        'Eventos de backup automático
        If EnableCheckBox.Checked Then
            CodeTextBox.Enabled = True
            PrimaryRadioButton.Enabled = True
            SecondaryRadioButton.Enabled = True
            CodeTextBox.Focus()

        Else
            ' Clearing the text means that if the box is checked again, Save rejects it until a
            ' new period is typed.
            CodeTextBox.Text = String.Empty
            CodeTextBox.Enabled = False
            PrimaryRadioButton.Enabled = False
            SecondaryRadioButton.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Works in two stages. The first Try checks the controls and deletes the old settings file.
    ''' The second writes the new record, offers to run the copy and then closes the form.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        Dim sfBackup As FileStream = Nothing
        Dim stFolder As BinaryWriter = Nothing

        'Realiza o cópia de segurança e da arquivalção das contas com mensagens se necessário
        Try
            ' Each Exit Sub below still passes through Finally, so the wait cursor is restored on
            ' every early return.
            Me.Cursor = Cursors.WaitCursor
            'Cópia de segurança
            If EnableCheckBox.Checked = False Then
                MessageBox.Show("Deverá definir um período de cópia de segurança.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, _
                                MessageBoxIcon.Information)
                Exit Sub

            End If

            If CodeTextBox.Text = String.Empty Then
                MessageBox.Show("Deverá definir um número de meses ou semanas" & vbCr & _
                                "do período de cópia de segurança.", ReportDataBridge.MessageCaption, _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                CodeTextBox.Focus()
                Exit Sub
            End If

            If PathTextBox.Text = String.Empty Then
                MessageBox.Show("Deverá definir um directório" & vbCr & _
                                "para o período de cópia de segurança.", ReportDataBridge.MessageCaption, _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                PathTextBox.Focus()
                Exit Sub
            End If

            If Not Directory.Exists("" & PathTextBox.Text & "") Then
                MessageBox.Show("O directório para o período de cópia de" & vbCr & _
                                "segurança deverá existir. O directório " & ControlChars.Quote & _
                                PathTextBox.Text & _
                                 ControlChars.Quote & " não existe.", ReportDataBridge.MessageCaption, _
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)
                PathTextBox.Focus()
                Exit Sub
            End If

            If File.Exists("" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587027325)) Then
                File.Delete("" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587027325))
            End If

        Catch ed As Exception
            ' After this message, execution continues into the second Try, which still writes the
            ' settings file.
            MessageBox.Show(StringResources.GetString(587011914) & ed.Message & vbCrLf, _
                            ReportDataBridge.MessageCaption, MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try

        'Salva as definições de cópia automática
        Try
            ' FileMode.Create creates the file, or empties it if it already exists.
            sfBackup = New FileStream("" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587027325), FileMode.Create, FileAccess.Write)
            stFolder = New BinaryWriter(sfBackup)
            Me.Cursor = Cursors.WaitCursor
            'Escrever a cópia de segurança
            stFolder.Write("" & ReportDataBridge.UserName & "")
            stFolder.Write("" & ReportDataBridge.ReportHeader & "")
            stFolder.Write("" & PathTextBox.Text & "")
            ' CInt throws on text that is not a whole number. The Catch below then disposes the
            ' writer, so the three strings already written stay in the file and a later Load fails
            ' at this field.
            stFolder.Write(CInt(CodeTextBox.Text))
            ' Stores today's date at midnight as an OLE Automation double, which Load turns back
            ' with Date.FromOADate.
            stFolder.Write(Now.Date.ToOADate)
            ' IIf returns an Object, so CBool turns it back into the Boolean flag, which is True
            ' when the primary option is selected.
            stFolder.Write(CBool(IIf(PrimaryRadioButton.Checked = True, True, False)))
            stFolder.Dispose()
            sfBackup.Dispose()

            If MessageBox.Show("Deseja fazer o backup das contas para a(s) pasta(s) definida(s)?", _
                                ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Reuses the Start handler, which copies to the path in PathTextBox.Text that was
                ' just saved.
                StartButton_Click(sender, e)
            End If

        Catch ed As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ed.Message & vbCrLf, _
                            ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            If stFolder IsNot Nothing Then stFolder.Dispose()
            If sfBackup IsNot Nothing Then sfBackup.Dispose()
        Finally
            Me.Cursor = Cursors.Default
        End Try

        ' Reached after either outcome of the second stage, so the form closes even when writing
        ' failed, though not after a failed check's Exit Sub.
        Close()

    End Sub

    Private Sub OpenHelpButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenHelpButton.Click
        'Aponta para o ficheiro de ajuda computadorizado chm
        Help.ShowHelp(Me, "Gestao_Empresarial_prisaRex.chm", HelpNavigator.TopicId, "16000380")
    End Sub

    Private Sub ResetButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetButton.Click
        'Confirmação do backup automático a apagar
        Try
            ' The file is deleted and the form closed only on Yes. Answering No leaves both
            ' untouched.
            If MessageBox.Show("Tem a certeza que deseja apagar o seu período de cópia de segurança?", _
                                ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                'Apagar o backup
                If File.Exists("" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587027325)) Then
                    File.Delete("" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587027325))
                End If
                Close()
            End If

        Catch ed As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ed.Message & vbCrLf, _
                            ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub StartButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StartButton.Click
        'Inicia a cópia para o directório escolhido
        If PathTextBox.Text <> String.Empty Then
            ' Sleep blocks the UI thread for 1.2 seconds before the copy starts.
            Thread.Sleep(1200)
            CopyDataToTarget(PathTextBox.Text)
        Else
            MessageBox.Show(StringResources.GetString(587027430), ReportDataBridge.MessageCaption, _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            PathTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Public, so other code can run the copy with a folder of its own. It uses the default
    ''' InfoForm instance from My.Forms as a progress window and reports both success and failure
    ''' there, without rethrowing.
    ''' </summary>
    Public Sub CopyDataToTarget(ByVal targetFolder As String)
        'Copia os ficheiros das contas para o directório de destino
        Try
            ' Each Refresh forces InfoForm to repaint, because the Sleep calls hold the UI thread
            ' and paint messages would not be handled otherwise.
            My.Forms.InfoForm.Show()
            My.Forms.InfoForm.Refresh()
            Thread.Sleep(2000)
            My.Forms.InfoForm.FirstLineLabel.Text = StringResources.GetString(587027478)
            My.Forms.InfoForm.Refresh()
            Thread.Sleep(3000)

            ' A missing target shows a message for five seconds, closes InfoForm and copies
            ' nothing.
            If Not Directory.Exists("" & targetFolder & "") Then
                My.Forms.InfoForm.SecondLineLabel.Text = StringResources.GetString(587027710)
                My.Forms.InfoForm.FootnoteLabel.Text = StringResources.GetString(587027622)
                My.Forms.InfoForm.Refresh()
                Thread.Sleep(5000)
                My.Forms.InfoForm.Close()
                Exit Sub
            End If

            Dim fileName As String
            Dim files As String()

            'Prepara o directório de destino
            If Not Directory.Exists("" & targetFolder & StringResources.GetString(587027587)) Then
                Directory.CreateDirectory("" & targetFolder & StringResources.GetString(587027587))
                If Not Directory.Exists("" & targetFolder & StringResources.GetString(587027615) & ReportDataBridge.UserName & StringResources.GetString(587020229)) Then
                    Directory.CreateDirectory("" & targetFolder & StringResources.GetString(587027615) & ReportDataBridge.UserName & "")
                End If
            Else
                If Not Directory.Exists("" & targetFolder & StringResources.GetString(587027615) & ReportDataBridge.UserName & StringResources.GetString(587020229)) Then
                    Directory.CreateDirectory("" & targetFolder & StringResources.GetString(587027615) & ReportDataBridge.UserName & "")
                Else
                    'Apaga as cópias anteriores
                    files = Directory.GetFiles("" & targetFolder & StringResources.GetString(587027615) & ReportDataBridge.UserName & StringResources.GetString(587020229), StringResources.GetString(587027836))
                    ' Each path from GetFiles is cut to its file name and joined again to the user
                    ' folder, which names the same file.
                    For Each fileName In files
                        File.Delete("" & targetFolder & StringResources.GetString(587027615) & ReportDataBridge.UserName & StringResources.GetString(587020229) & Path.GetFileName(fileName) & "")
                    Next
                End If
            End If

            'Copia os ficheiros das contas
            files = Directory.GetFiles("" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020229), StringResources.GetString(587027782))
            For Each fileName In files
                Dim sourceFile As String = "" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020229) & Path.GetFileName(fileName) & ""
                FileCopy(sourceFile, "" & targetFolder & StringResources.GetString(587027615) & ReportDataBridge.UserName & StringResources.GetString(587020229) & Path.GetFileName(fileName) & "")
            Next

            files = Directory.GetFiles("" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020229), StringResources.GetString(587027794))
            For Each fileName In files
                Dim sourceFile As String = "" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020229) & Path.GetFileName(fileName) & ""
                FileCopy(sourceFile, "" & targetFolder & StringResources.GetString(587027615) & ReportDataBridge.UserName & StringResources.GetString(587020229) & Path.GetFileName(fileName) & "")
            Next

            files = Directory.GetFiles("" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020229), StringResources.GetString(587027806))
            For Each fileName In files
                Dim sourceFile As String = "" & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020229) & Path.GetFileName(fileName) & ""
                FileCopy(sourceFile, "" & targetFolder & StringResources.GetString(587027615) & ReportDataBridge.UserName & StringResources.GetString(587020229) & Path.GetFileName(fileName) & "")
            Next

            ' The success text names the user and the report header, and it appears as the
            ' footnote after the status line.
            Dim resultMessage As String = StringResources.GetString(587027754) & ReportDataBridge.UserName & StringResources.GetString(587027742) & ReportDataBridge.ReportHeader & ""
            My.Forms.InfoForm.SecondLineLabel.Text = StringResources.GetString(587027953)
            My.Forms.InfoForm.Refresh()
            Thread.Sleep(1000)
            My.Forms.InfoForm.FootnoteLabel.Text = resultMessage
            My.Forms.InfoForm.Refresh()
            Thread.Sleep(3000)
            My.Forms.InfoForm.Close()

        Catch ed As Exception
            ' The exception itself is not shown. The failure label stays for five seconds, then
            ' InfoForm closes, and any files already copied remain in the target.
            My.Forms.InfoForm.SecondLineLabel.Text = StringResources.GetString(587027916)
            My.Forms.InfoForm.Refresh()
            Thread.Sleep(5000)
            My.Forms.InfoForm.Close()
        End Try
    End Sub

End Class
