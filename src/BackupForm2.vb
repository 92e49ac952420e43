Imports System.Data.OleDb

Public NotInheritable Class BackupForm2

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click

        Me.Close()

    End Sub

    Private Sub RunButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunButton.Click

        ' cadFolder starts as the last segment of the chosen path and may be replaced by the
        ' renamed export folder. It names the destination for every copy and the value written
        ' back on rename.
        Dim cadFolder As String = String.Empty
        Dim CaminhoMDB As String = String.Empty

        Dim Values As String()

        Dim ResultadoCPFCNPJ As String

        ' Becomes True only when a valid new folder name was accepted. It makes the handler abort
        ' after three failed attempts and triggers the database update after copying.
        Dim L_Compl As Boolean = False
        Dim ResultadoMemoria As String = String.Empty

        Dim connstr As String = String.Empty


        Dim cmd As New OleDbCommand()
        Dim Conn As OleDbConnection = Nothing
        Dim reader As OleDbDataReader = Nothing


        Try

            If System.IO.Directory.Exists(String.Empty & Me.PathTextBox.Text & String.Empty) = False Then
                MessageBox.Show("This Folder is not valid!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.PathTextBox.Focus()
                Exit Sub
            End If

            ' Or evaluates both checks, so the export aborts if either file is absent.
            If System.IO.File.Exists(String.Empty & Me.PathTextBox.Text & "\Backup.mdb") = False Or System.IO.File.Exists(String.Empty & Me.PathTextBox.Text & "\Backup.rad") = False Then
                MessageBox.Show("following files are missing:" & vbNewLine & "'Backup.mdb' ; 'Backup.rad'", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.PathTextBox.Focus()
                Exit Sub
            End If

            Dim intDelimeterPosition1 As Integer
            ' Takes the last path segment. For "C:\Data\CADASTRO 123", LastIndexOf gives 7, the
            ' start is 8 and the length is 20 - 8 = 12, so cadFolder becomes "CADASTRO 123". A
            ' path ending in a backslash yields an empty name.
            intDelimeterPosition1 = Me.PathTextBox.Text.LastIndexOf("\") + 1

            Dim intDataLength1 As Integer
            intDataLength1 = Me.PathTextBox.Text.Length - intDelimeterPosition1

            cadFolder = Me.PathTextBox.Text().Substring(intDelimeterPosition1, intDataLength1)

            CaminhoMDB = Me.PathTextBox.Text & "\Backup.mdb"

            ' Opens the source Backup.mdb with the Jet 4.0 provider and an empty database
            ' password.
            connstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + CaminhoMDB + ";Jet OLEDB:Database Password=;"


            Conn = New OleDbConnection(connstr)
            Conn.Open()
            cmd.Connection = Conn

            cmd.CommandText = "SELECT * FROM cadastro"

            reader = cmd.ExecuteReader()

            ' An empty cadastro table skips the whole export without any message. Only the first
            ' row is read.
            If reader.HasRows Then

                reader.Read()
                ' This parses as (cadFolder = stored value) = False, so it is true when the
                ' folder's name differs from the stored cadFolder. Exporting is allowed only from
                ' a folder whose name matches the database.
                If cadFolder = CStr(reader("cadFolder")) = False Then

                    MessageBox.Show("This property received your registration! Can be exported only to the folder date '" & CStr(reader("cadFolder")) & "'", ReportDataBridge.MessageCaption, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    reader.Close()

                    Exit Sub
                End If

                If MessageBox.Show("Cadastro: " & cadFolder & vbNewLine & "This property received your registration from " & CStr(reader("cadUser")) & vbNewLine & "Do you want to export the cadastration? ", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                    If System.IO.Directory.Exists(ReportDataBridge.ExportFolder & "\" & cadFolder) = True Then

                        If MessageBox.Show("the group " & cadFolder & " has already been exported!" & vbNewLine & "Do you want overwrite this?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                            ' Overwrite keeps the existing destination folder and goes on to copy
                            ' into it.
                            reader.Close()

                        Else
                            reader.Close()

                            If MessageBox.Show("Do you want rename the folder date '" & cadFolder & "' the export of this cadastration? ", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                                ' Gives the user up to three tries. An invalid entry shows a
                                ' message and loops, and a name that already exists aborts at
                                ' once.
                                For iCancel As Integer = 1 To 3

                                    ResultadoMemoria = InputBox("write the new name of the folder as example, current year YYYY " & vbNewLine & "  it is not necessary to put [.....CASA ....] inside of the folder's name", "Export Register", String.Empty)

                                    ' Only a three-character numeric entry is accepted. For
                                    ' example, "123" produces the folder "CADASTRO 123".
                                    If ResultadoMemoria.Length = 3 And IsNumeric(ResultadoMemoria) Then

                                        cadFolder = "CADASTRO " & ResultadoMemoria

                                        L_Compl = True

                                        If System.IO.Directory.Exists(ReportDataBridge.ExportFolder & "\" & cadFolder) = True Then

                                            MessageBox.Show("the folder name ' " & cadFolder & " ' already exists in the program" & vbNewLine & "Try another name and try again!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

                                            Exit Sub

                                        Else

                                            System.IO.Directory.CreateDirectory(ReportDataBridge.ExportFolder & "\" & cadFolder)
                                            Exit For

                                        End If

                                    Else

                                        MessageBox.Show("the name entered is INVALID !!!" & vbNewLine & "the name must contain 3 (three) numbers exatas" & vbNewLine & "Try again!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

                                    End If
                                Next

                                ' All three attempts were invalid, so nothing is copied.
                                If L_Compl = False Then
                                    Exit Sub
                                End If

                            Else
                                ' Declining both the overwrite and the rename keeps the existing
                                ' folder as it is.
                                Exit Sub
                            End If
                        End If
                    Else

                        System.IO.Directory.CreateDirectory(ReportDataBridge.ExportFolder & "\" & cadFolder)

                    End If

                Else

                    ' The user declined the export, so nothing is created or copied.
                    reader.Close()
                    Exit Sub

                End If

                Me.Cursor = Cursors.WaitCursor

                ' The source connection is closed here, before Backup.mdb itself is copied from
                ' the same folder.
                If Conn.State = ConnectionState.Open Then
                    Conn.Close()
                End If

                System.Threading.Thread.Sleep(3000)

                Values = Nothing

                ResultadoCPFCNPJ = Nothing

                ' Matches files whose names contain "Casa" and end in "__.mdb", such as
                ' "xCasa1__.mdb". At least one must exist or the export stops. By this point the
                ' destination folder has already been created.
                Values = System.IO.Directory.GetFiles(String.Empty & Me.PathTextBox.Text & "\", "*Casa*__.mdb")

                If Values.Length = 0 Then

                    MessageBox.Show("following files are missing:" & vbNewLine & "'*Casa*__.mdb'", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.PathTextBox.Focus()
                    ' Return inside Try still runs Finally, so the wait cursor is reset.
                    Return

                End If

                For Each ResultadoCPFCNPJ In Values

                    FileCopy(String.Empty & Me.PathTextBox.Text & ("\") & (System.IO.Path.GetFileName(ResultadoCPFCNPJ)) & String.Empty, String.Empty & ReportDataBridge.ExportFolder & ("\") & cadFolder & ("\") & (System.IO.Path.GetFileName(ResultadoCPFCNPJ)) & String.Empty)

                Next

                FileCopy(String.Empty & Me.PathTextBox.Text & "\Backup.mdb", String.Empty & ReportDataBridge.ExportFolder & "\" & cadFolder & "\Backup.mdb")
                FileCopy(String.Empty & Me.PathTextBox.Text & "\Backup.rad", String.Empty & ReportDataBridge.ExportFolder & "\" & cadFolder & "\Backup.rad")

                ' Unlike the Casa files, HomeDirectory files are optional, and an empty match list
                ' copies nothing.
                Values = System.IO.Directory.GetFiles(String.Empty & Me.PathTextBox.Text & "\", "*HomeDirectory*__.mdb")

                For Each ResultadoCPFCNPJ In Values

                    FileCopy(String.Empty & Me.PathTextBox.Text & ("\") & (System.IO.Path.GetFileName(ResultadoCPFCNPJ)) & String.Empty, String.Empty & ReportDataBridge.ExportFolder & ("\") & cadFolder & ("\") & (System.IO.Path.GetFileName(ResultadoCPFCNPJ)) & String.Empty)

                Next

                MessageBox.Show("Registration imported successfully", ReportDataBridge.MessageCaption, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

                ' Only after a rename: the copied Backup.mdb still holds the old folder name, so
                ' it is rewritten. A later run from the new folder can then pass the name check.
                If L_Compl = True Then

                    CaminhoMDB = ReportDataBridge.ExportFolder & "\" & cadFolder & "\Backup.mdb"

                    connstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + CaminhoMDB + ";Jet OLEDB:Database Password=;"

                    ' This connection targets the exported copy, not the source, and replaces the
                    ' closed source connection in Conn so that Finally closes it.
                    Conn = New OleDbConnection(connstr)

                    Conn.Open()

                    cmd.Connection = Conn

                    ' There is no WHERE clause, so every row in cadastro gets the new name. The
                    ' OLE DB ? placeholder is positional, so the parameter's name is not used for
                    ' matching.
                    cmd.CommandText = "UPDATE cadastro SET cadFolder = ?"
                    cmd.Parameters.AddWithValue("@cadFolder", cadFolder)

                    ' Zero affected rows means the copied cadastro table had no rows to update.
                    If cmd.ExecuteNonQuery() = 0 Then

                        MessageBox.Show("Erro 041, Error changing the name of the folder '" & ResultadoMemoria & "' in the database", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                End If
            End If

        Catch ex As Exception

            ' Any failure in validation, database access or copying ends here, and already copied
            ' files stay in the destination.
            MessageBox.Show("the error ocurred:" & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            Me.Cursor = Cursors.Default

            ' Conn is still Nothing if the failure came before the first connection was created.
            If Conn IsNot Nothing AndAlso Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If

        End Try


    End Sub

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click

        Try

            ' The path box is changed only when the dialog is confirmed with OK.
            If FolderDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.PathTextBox.Text = FolderDialog.SelectedPath()
            End If

        Catch ex As Exception

            MessageBox.Show("the error ocurred:" & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub

    Private Sub ShowHelpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowHelpButton.Click
        ' Opens help.chm at topic ID "205" with this form as the parent.
        Help.ShowHelp(Me, "help.chm", HelpNavigator.TopicId, "205")
    End Sub
End Class
