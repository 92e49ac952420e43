' Checks for an update of the network-deployed application when the check button is clicked, and
' keeps a yes/no preference for the automatic check in the registry. The check first asks the
' deployment whether an update exists. It then decrypts a local config file to build a request to
' the update server, and the server's reply code decides what happens next. Only a "V" reply whose
' date is not older than the local updater executable's creation date leads to ad.Update and a
' restart; every other outcome leaves text in ErrorLabel or shows a message box. The form's Load
' handler reads the preference into the check box, and the box's change handler writes it back.
Imports System.Deployment.Application
Imports System.IO
Imports System.Net

Partial Public NotInheritable Class UpdateForm

    Private Sub Idel_Load(sender As Object, e As EventArgs) Handles CheckUpdateButton.Click

        ' Hides the progress labels and clears the error text, so a repeated click starts from an
        ' empty display.
        Me.Label13.Visible = False
        Me.DownloadLabel.Visible = False
        Me.lblUpdateStatus.Visible = False
        Me.ErrorLabel.Text = String.Empty

        ' Without a network deployment, CurrentDeployment cannot be used, so the check goes
        ' straight to the warning.
        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then

            Dim ad As ApplicationDeployment

            Dim blnMotorUpdateExiste As Boolean = False
            Dim dtFechaUltimaMotor As DateTime = Nothing
            Dim dtVersionCreacionLocal As DateTime = Nothing
            Dim strVersionMotorActual As String = String.Empty

            Try

                ad = System.Deployment.Application.ApplicationDeployment.CurrentDeployment
                Me.Label13.Visible = True
                ' DoEvents repaints the label before CheckForUpdate blocks the UI thread.
                Application.DoEvents()
                blnMotorUpdateExiste = ad.CheckForUpdate

            Catch de As DeploymentDownloadException

                ' Only download errors are caught here; any other exception from the check reaches
                ' the application's UnhandledException handler, which shows its message and keeps
                ' the program running.
                MsgBox("No hay configuración de Actualización disponible.", MsgBoxStyle.Critical)
                Exit Sub

            End Try

            If blnMotorUpdateExiste Then

                Try

                    Me.DownloadLabel.Visible = True
                    Application.DoEvents()

                    Dim strVersionMotor, strMotor1, strMotor2 As String
                    strVersionMotor = String.Empty
                    strMotor1 = String.Empty
                    strMotor2 = String.Empty
                    strVersionMotorActual = String.Empty

                    If File.Exists(String.Empty & ReportDataBridge.ExportFolder & "Actualizar_Temp.enc") Then

                        If FileLen(String.Empty & ReportDataBridge.ExportFolder & "Actualizar_Temp.enc") > 0 Then

                            ' The third argument is the value returned by
                            ' DatabaseHelpers.ReadVersionFromFile; the decrypted copy is written
                            ' beside the encrypted file.
                            CryptoFiles.DecryptFile(String.Empty & ReportDataBridge.ExportFolder & "Actualizar_Temp.enc", String.Empty & ReportDataBridge.ExportFolder & "Actualizar_Temp.Config", DatabaseHelpers.ReadVersionFromFile())
                            Dim lcfReaderPath As String = String.Empty & ReportDataBridge.ExportFolder & "Actualizar_Temp.Config"
                            Dim fsReaderMotor As New FileStream(lcfReaderPath, FileMode.Open, FileAccess.Read)
                            Dim brReaderMotor As New BinaryReader(fsReaderMotor)
                            ' The config holds length-prefixed strings read in order: the first is
                            ' skipped, and the next two become path segments of the server
                            ' request.
                            brReaderMotor.ReadString() 'Descartar
                            strVersionMotor = brReaderMotor.ReadString()
                            strMotor1 = brReaderMotor.ReadString()
                            brReaderMotor.Dispose()
                            fsReaderMotor.Dispose()
                            ' The plain copy is deleted as soon as it is read, so only the
                            ' encrypted file stays on disk.
                            File.Delete(String.Empty & ReportDataBridge.ExportFolder & "Actualizar_Temp.Config")

                            Dim wc As New System.Net.WebClient
                            strMotor2 = wc.DownloadString(String.Concat("https://updates.example/index.php/dev/up_down/index/", strVersionMotor, "/", strMotor1, String.Empty))
                            ' The reply is cut between two markers. For example, with "||||||" at
                            ' index 10 and "| >" at index 40, the start is 19 and the length is
                            ' 19, ending three characters before "| >". If either marker is
                            ' missing, Substring throws, and the outer Catch shows the connection
                            ' message.
                            strVersionMotorActual = strMotor2.Substring(strMotor2.IndexOf("||||||") + 9, strMotor2.IndexOf("| >") - strMotor2.IndexOf("||||||") - 11)
                            ' The first character is the reply code; the branches below handle V,
                            ' X, Z and W, and any other code sets nothing.
                            Dim strOpcionMotor As String = strVersionMotorActual.Substring(0, 1)

                            If strOpcionMotor = "V" Then

                                ' Everything after the code and one separator character is parsed
                                ' with CDate in the current culture, and the time of day is
                                ' dropped.
                                dtFechaUltimaMotor = CDate(strVersionMotorActual.Substring(2)).Date

                            ElseIf strOpcionMotor = "X" Then

                                ' Deleting the encrypted config makes every later check stop at
                                ' the missing-file branch with its message.
                                File.Delete(String.Empty & ReportDataBridge.ExportFolder & "Actualizar_Temp.enc")
                                Me.ErrorLabel.Text = "El sistema fue utilizado como demo, reinstálelo por favor."

                            ElseIf strOpcionMotor = "Z" Then

                                Me.ErrorLabel.Text = "No hay actualización disponible"

                            ElseIf strOpcionMotor = "W" Then

                                Me.ErrorLabel.Text = "El instalador ha caducado, actualizelo"

                            End If

                        Else

                            Me.ErrorLabel.Text = "No se pudo desencriptar o conectarse al Servidor"
                            File.Delete(String.Empty & ReportDataBridge.ExportFolder & "Actualizar_Temp.enc")
                            Exit Sub

                        End If

                    Else

                        Me.ErrorLabel.Text = "No se pudo desencriptar o conectarse al Servidor"
                        Exit Sub

                    End If

                    ''Bajar el update
                    Dim wcMotor As New System.Net.WebClient
                    ' The download runs in the background, and the code does not wait for it; the
                    ' file is saved by a relative name in the current directory.
                    wcMotor.DownloadFileAsync(New Uri("https://updates.example/Updates/ActualizadorCasa/Actualizador.exe"), "Actualizador2.15.NO")

                    If File.Exists(Application.StartupPath & "\Actualizador.exe") Then
                        ' The comparison uses the creation date of the updater already in the
                        ' startup folder, with the time dropped.
                        dtVersionCreacionLocal = File.GetCreationTime(Application.StartupPath & "\Actualizador.exe").Date
                        Application.DoEvents()
                    End If

                Catch ex As Exception

                    MessageBox.Show("Hubo un error con la conexión a Internet o el Servidor de [PContaCasa]." & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub

                End Try

                'Parte 2
                Try

                    ' Only a "V" reply sets the server date; with any other reply it stays
                    ' Nothing (MinValue), nothing is updated and the reply's message stays shown.
                    ' The local date is a DateTime, so IsNothing is always false for it.
                    If Not IsNothing(dtVersionCreacionLocal) And dtFechaUltimaMotor <> Nothing Then

                        ' Equal dates also update. With no local updater the local date is
                        ' MinValue, so the update runs.
                        If dtFechaUltimaMotor >= dtVersionCreacionLocal Then

                            Me.lblUpdateStatus.Visible = True
                            Application.DoEvents()
                            ' Update runs synchronously, and Restart then starts the newly
                            ' installed version.
                            ad.Update()
                            MessageBox.Show("Se ha actualizado si era necesario el sistema de actualización automática." & String.Empty & String.Empty & "El Sistema se reiniciará ahora.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Application.Restart()

                        Else

                            Me.ErrorLabel.Text = "El motor actualizador de la copia local tiene una versión más antigua"
                            Exit Sub

                        End If


                    End If

                Catch ex As Exception
                    ' Any failure in Update or Restart only shows this warning, and the form stays
                    ' open.
                    MessageBox.Show("[PContaCasa] no pudo actualizar el Motor", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try

            Else
                'No hay una última actualización
                Me.ErrorLabel.Text = "El [Motor Actualizador de PContaCasa] no tiene Actualizaciones Disponibles"
            End If


        Else

            MessageBox.Show("No hay configuración de Actualización disponible.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The check box's value is stored with SaveSetting in the current user's registry as the text
    ''' "Sim" or "Não".
    ''' </summary>
    Private Sub Check_Click(sender As Object, e As EventArgs) Handles AutoCheckBox.CheckedChanged

        If Me.AutoCheckBox.Checked Then
            SaveSetting("PContaCasa", "Opcoes", "VerificarAtualizacao", "Sim")
        Else
            SaveSetting("PContaCasa", "Opcoes", "VerificarAtualizacao", "Não")
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on form Load. Setting Checked here raises CheckedChanged, which
    ''' writes the same value back to the registry.
    ''' </summary>
    Private Sub Idel_GotFocus(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default is "Sim", so the startup check stays on until the box is cleared.
        If GetSetting("PContaCasa", "Opcoes", "VerificarAtualizacao", "Sim") = "Sim" Then
            Me.AutoCheckBox.Checked = True
        Else
            Me.AutoCheckBox.Checked = False
        End If
    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The help file is given by a relative name, so it is looked up from the current
        ' directory.
        Help.ShowHelp(Me, "Ayuda.chm", HelpNavigator.TopicId, "4028")
    End Sub
End Class
