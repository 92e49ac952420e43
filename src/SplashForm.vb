Imports System.IO
Imports System.Deployment.Application

Public NotInheritable Class SplashForm
    Public Sub New()

        ' Esta chamada é requerida pelo designer.
        InitializeComponent()

        ' Adicione qualquer inicialização depois da chamada InitializeComponent().

    End Sub
    ''' <summary>
    ''' Runs once when the splash form loads and fixes the startup order: prepare the working
    ''' folder, bring four support files up to date there, then read the saved session to decide
    ''' what the form shows. Each bare End stops the whole process at once, with no cleanup or
    ''' further events. SplashTimer, which hands over to the main form, is only switched on at the
    ''' end of the outer Try.
    ''' </summary>
    Private Sub SplashForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Obtem o caminho de arquivo da local do executável
        Dim LocalExecutavel As String = Application.StartupPath
        ' These four strings receive, in this order, the four values stored in the session file;
        ' they start empty so the later comparisons have a value even when no session file exists.
        Dim NomeArquivoBakSQL As String
        Dim UltimoUsuario As String = String.Empty
        Dim NomeCompletoUsuario As String
        Dim UltimaData As String
        NomeCompletoUsuario = ""
        UltimaData = ""
        NomeArquivoBakSQL = ""
        '--------------------------------------------------
        'Dimensiona objeto
        LogoPicture.Left = 0
        LogoPicture.Top = 0
        ' Places the logo at the form's origin and gives it the form's size, so the picture covers
        ' the whole splash area.
        LogoPicture.Size = Me.Size

        'Define a pasta de trabalho do sistema
        ReportDataBridge.ExportFolder = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\PContaCasa\"

        'Verifica a existencia do diretório PContaCasa
        If Not Directory.Exists(ReportDataBridge.ExportFolder) Then
            ' Only an IOException from creating the folder is handled: it shows the error text and
            ' a message, then ends the program.
            Try
                Directory.CreateDirectory(ReportDataBridge.ExportFolder)
            Catch ex As IOException
                MessageBox.Show(ex.Message)
                MessageBox.Show("Problemas ao construir a pasta de trabalho do sistema.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            End Try
        End If

        ' Same pattern for each support file. If the working copy is missing, it is copied from
        ' the executable folder, or the program ends when that source is missing too. If both
        ' exist, the working copy is replaced only when the executable's copy has a strictly later
        ' last-write time. Equal times, or a newer working copy, leave the working copy as it is.
        If Not File.Exists(ReportDataBridge.ExportFolder & "PContaCasa.mdf") Then
            If Not File.Exists(LocalExecutavel & "\PContaCasa.mdf") Then
                MessageBox.Show("Base de dados não encontrada nessa unidade de sistema.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            Else
                File.Copy(LocalExecutavel & "\PContaCasa.mdf", ReportDataBridge.ExportFolder & "PContaCasa.mdf")
            End If
        Else
            If File.Exists(LocalExecutavel & "\PContaCasa.mdf") Then
                If File.GetLastWriteTime(LocalExecutavel & "\PContaCasa.mdf") > File.GetLastWriteTime(ReportDataBridge.ExportFolder & "PContaCasa.mdf") Then
                    ' File.Copy without an overwrite flag throws when the destination exists, so
                    ' the old working copy is removed before copying.
                    File.Delete(ReportDataBridge.ExportFolder & "PContaCasa.mdf")
                    File.Copy(LocalExecutavel & "\PContaCasa.mdf", ReportDataBridge.ExportFolder & "PContaCasa.mdf")
                End If
            End If
        End If

        ' The log file follows the same rule, so the data file and its log must both be present in
        ' one of the two places or startup stops.
        If Not File.Exists(ReportDataBridge.ExportFolder & "PContaCasa_log.ldf") Then
            If Not File.Exists(LocalExecutavel & "\PContaCasa_log.ldf") Then
                MessageBox.Show("Base de dados não encontrada nessa unidade de sistema.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            Else
                File.Copy(LocalExecutavel & "\PContaCasa_log.ldf", ReportDataBridge.ExportFolder & "PContaCasa_log.ldf")
            End If
        Else
            If File.Exists(LocalExecutavel & "\PContaCasa_log.ldf") Then
                If File.GetLastWriteTime(LocalExecutavel & "\PContaCasa_log.ldf") > File.GetLastWriteTime(ReportDataBridge.ExportFolder & "PContaCasa_log.ldf") Then
                    File.Delete(ReportDataBridge.ExportFolder & "PContaCasa_log.ldf")
                    File.Copy(LocalExecutavel & "\PContaCasa_log.ldf", ReportDataBridge.ExportFolder & "PContaCasa_log.ldf")
                End If
            End If
        End If

        ' The support file bancodedados.bin is synchronized by the same rule and has its own
        ' message when missing.
        If Not File.Exists(ReportDataBridge.ExportFolder & "bancodedados.bin") Then
            If Not File.Exists(LocalExecutavel & "\bancodedados.bin") Then
                MessageBox.Show("Arquivo de apoio aos sistema não encontrado nessa unidade de sistema.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            Else
                File.Copy(LocalExecutavel & "\bancodedados.bin", ReportDataBridge.ExportFolder & "bancodedados.bin")
            End If
        Else
            If File.Exists(LocalExecutavel & "\bancodedados.bin") Then
                If File.GetLastWriteTime(LocalExecutavel & "\bancodedados.bin") > File.GetLastWriteTime(ReportDataBridge.ExportFolder & "bancodedados.bin") Then
                    File.Delete(ReportDataBridge.ExportFolder & "bancodedados.bin")
                    File.Copy(LocalExecutavel & "\bancodedados.bin", ReportDataBridge.ExportFolder & "bancodedados.bin")
                End If
            End If
        End If

        ' The configuration file is synchronized by the same rule, which is the last of the four
        ' checks.
        If Not File.Exists(ReportDataBridge.ExportFolder & "configuracao.bin") Then
            If Not File.Exists(LocalExecutavel & "\configuracao.bin") Then
                MessageBox.Show("Arquivo de configuração do sistema não encontrado nessa unidade de sistema.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            Else
                File.Copy(LocalExecutavel & "\configuracao.bin", ReportDataBridge.ExportFolder & "configuracao.bin")
            End If
        Else
            If File.Exists(LocalExecutavel & "\configuracao.bin") Then
                If File.GetLastWriteTime(LocalExecutavel & "\configuracao.bin") > File.GetLastWriteTime(ReportDataBridge.ExportFolder & "configuracao.bin") Then
                    File.Delete(ReportDataBridge.ExportFolder & "configuracao.bin")
                    File.Copy(LocalExecutavel & "\configuracao.bin", ReportDataBridge.ExportFolder & "configuracao.bin")
                End If
            End If
        End If

        ' This fixed value is later compared, as text, with the fourth stored session field; a
        ' stored value other than "65000" sends the session to the online check.
        ReportDataBridge.LastExportTicks = 65000
        ' Default session status; it is replaced with "Sessão ainda válida." only on the accepted
        ' paths below.
        ReportDataBridge.BackupFolder = "Sessão não validada."

        ' Any exception in the session handling that no inner handler catches falls to the bare
        ' Catch below, which ends the program without a message.
        Try
            If File.Exists("" & ReportDataBridge.ExportFolder & "currentuser.bin") Then ' Verifica se existe nome de usuário válido
                ' An empty session file is not decrypted; it is treated like a missing one,
                ' showing only the status text before the splash timer starts.
                If FileLen("" & ReportDataBridge.ExportFolder & "currentuser.bin") > 0 Then ' Se o nome de usuário não for vazio

                    ' Decrypts the session into a plain temporary file, using the key from
                    ' DatabaseHelpers.ReadVersionFromFile. The temporary file is deleted right
                    ' after reading.
                    CryptoFiles.DecryptFile("" & ReportDataBridge.ExportFolder & "currentuser.bin", "" & ReportDataBridge.ExportFolder & "currentuser.txt", DatabaseHelpers.ReadVersionFromFile())

                    Dim fstrmReadinguserfile = New FileStream("" & ReportDataBridge.ExportFolder & "currentuser.txt", FileMode.Open, FileAccess.Read)
                    Dim binReadingReadinguserfile = New BinaryReader(fstrmReadinguserfile)
                    Dim AbortProcess As Boolean = False

                    Try

                        ' BinaryReader.ReadString reads length-prefixed strings, so the four reads
                        ' must keep the same order as the four writes that rebuild the session
                        ' further down.
                        UltimoUsuario = binReadingReadinguserfile.ReadString()
                        NomeCompletoUsuario = binReadingReadinguserfile.ReadString()
                        UltimaData = binReadingReadinguserfile.ReadString()
                        NomeArquivoBakSQL = binReadingReadinguserfile.ReadString()

                        binReadingReadinguserfile.Dispose()
                        fstrmReadinguserfile.Dispose()

                    Catch
                        ' Em caso de falha na leitura, fecha o arquivo e marca o processo para ser abortado
                        binReadingReadinguserfile.Dispose()
                        fstrmReadinguserfile.Dispose()
                        ' A short or corrupt file makes a read throw; the reader and stream are
                        ' closed first so the temporary file can still be deleted.
                        AbortProcess = True
                    End Try


                    File.Delete("" & ReportDataBridge.ExportFolder & "currentuser.txt")

                    If AbortProcess = True Then
                        ' When the session could not be read, the session file, the user list and
                        ' cprovider.bin are all removed before the program ends, so the next start
                        ' finds no session at all.
                        File.Delete("" & ReportDataBridge.ExportFolder & "currentuser.bin")


                        ' Então verifica se o arquivo de control dos usuários(lista) também existe no sistema
                        If File.Exists("" & ReportDataBridge.ExportFolder & "userslist.bin") Then
                            File.Delete("" & ReportDataBridge.ExportFolder & "userslist.bin")
                        End If

                        ' Então verifica se o arquivo cprovider também existe no sistema
                        If File.Exists("" & ReportDataBridge.ExportFolder & "cprovider.bin") Then
                            File.Delete("" & ReportDataBridge.ExportFolder & "cprovider.bin")
                        End If

                        End

                    End If

                    ' The session is accepted offline only when the third field equals the
                    ' identity built for this machine and the fourth equals "65000". The user name
                    ' is then shown and also stored in ReportDataBridge.ArchiveFolder.
                    If UltimaData = MachineIdentity.BuildMachineId() And NomeArquivoBakSQL = ReportDataBridge.LastExportTicks.ToString() Then

                        CopyrightLabel.Text = "Usuário conectado: " & UltimoUsuario
                        StatusLabel.Text = "PContaCasa vs. " & Application.ProductVersion
                        ReportDataBridge.BackupFolder = "Sessão ainda válida."
                        ReportDataBridge.ArchiveFolder = UltimoUsuario

                        ' GetSetting reads the program's stored options; when the value is missing
                        ' it defaults to "Sim", so the update check runs unless it was turned off.
                        If GetSetting("PContaCasa", "Opcoes", "VerificarAtualizacao", "Sim") = "Sim" Then
                            UpdateTimer.Enabled = True
                        End If

                    Else
                        ' A session saved on another machine is discarded and the program
                        ' restarts; the next start then finds no session file.
                        If UltimaData <> MachineIdentity.BuildMachineId() Then
                            StatusLabel.Text = "Verificando conexão..."
                            File.Delete("" & ReportDataBridge.ExportFolder & "currentuser.bin")
                            Application.Restart()
                        Else
                            ' The machine matches but the control field is outdated, so the
                            ' session is checked online.
                            If NomeArquivoBakSQL <> ReportDataBridge.LastExportTicks.ToString() Then
                                Dim Web As System.Net.WebClient = New System.Net.WebClient()

                                Try

                                    ' The control field is set to the current value before the
                                    ' request, so the request and the rewritten session file both
                                    ' carry it.
                                    NomeArquivoBakSQL = ReportDataBridge.LastExportTicks.ToString()
                                    Dim FonteWeb1 As String = Web.DownloadString("http://licenca.example/registro.aspx?usuario=" & UltimoUsuario & "&nome=" & NomeCompletoUsuario & "&maquina=" & UltimaData & "&controle=" & NomeArquivoBakSQL & "&sistema=" & "PContaCasa" & "")
                                    ' Takes the text that starts right after the opening <retorno>
                                    ' tag (9 characters) and ends two characters before the
                                    ' closing tag.
                                    Dim FonteWeb2 As String = FonteWeb1.Substring(FonteWeb1.IndexOf("<retorno>") + 9, FonteWeb1.IndexOf("</retorno>") - FonteWeb1.IndexOf("<retorno>") - 11)
                                    ' A reply starting with "1" is accepted. Any other reply
                                    ' deletes the session and restarts. An empty reply makes
                                    ' Substring throw, which leads to the same result through the
                                    ' Catch below.
                                    If FonteWeb2.Substring(0, 1) = "1" Then

                                        ' The key is everything after the first "|"; for example,
                                        ' "1|98765" gives "98765".
                                        Dim ChaveRetorno As String = FonteWeb2.Substring(FonteWeb2.IndexOf("|") + 1, FonteWeb2.Length - FonteWeb2.IndexOf("|") - 1)
                                        Randomize()
                                        ' Rnd returns a value from 0 up to but not including 1.
                                        ' The product is rounded when converted to Byte, so the
                                        ' value is a whole number from 0 to 9. It is written into
                                        ' cprovider.bin and also passed with the key to
                                        ' WriteBinaryExport.
                                        Dim ByteAleatorio As Byte = Rnd() * 9
                                        Dim StrmWritingCProv As FileStream
                                        Dim BinWritingCProv As BinaryWriter

                                        If File.Exists("" & ReportDataBridge.ExportFolder & "cprovider.bin") Then
                                            File.Delete("" & ReportDataBridge.ExportFolder & "cprovider.bin")
                                        End If

                                        StrmWritingCProv = New FileStream("" & ReportDataBridge.ExportFolder & "cprovider.bin", FileMode.Create, FileAccess.Write)

                                        BinWritingCProv = New BinaryWriter(StrmWritingCProv)
                                        ' The order of these five writes sets the file layout, so
                                        ' whatever reads cprovider.bin depends on it.
                                        BinWritingCProv.Write(DatabaseHelpers.GenerateRandomByte())
                                        BinWritingCProv.Write(DatabaseHelpers.GenerateRandomLong())
                                        BinWritingCProv.Write(DatabaseHelpers.GenerateRandomShort())
                                        BinWritingCProv.Write(ByteAleatorio)
                                        BinWritingCProv.Write(DatabaseHelpers.GenerateRandomShort())
                                        BinWritingCProv.Dispose()
                                        StrmWritingCProv.Dispose()

                                        ' CLng throws when the returned key is not numeric, which
                                        ' sends control to the Catch that deletes the session and
                                        ' restarts.
                                        ReportDataBridge.WriteBinaryExport(ByteAleatorio, CLng(ChaveRetorno))

                                        File.Delete("" & ReportDataBridge.ExportFolder & "currentuser.bin")

                                        'Grava novamente os dados do último usuário
                                        Dim StrmWritingCurrentUser As FileStream
                                        Dim BinWritingCurrentUser As BinaryWriter

                                        ' The temporary text file was deleted after the earlier
                                        ' read, so OpenOrCreate starts from an empty file here;
                                        ' the four fields are written back in their original
                                        ' order.
                                        StrmWritingCurrentUser = New FileStream("" & ReportDataBridge.ExportFolder & "currentuser.txt", FileMode.OpenOrCreate, FileAccess.Write)

                                        BinWritingCurrentUser = New BinaryWriter(StrmWritingCurrentUser)
                                        BinWritingCurrentUser.Write(UltimoUsuario)
                                        BinWritingCurrentUser.Write(NomeCompletoUsuario)
                                        BinWritingCurrentUser.Write(UltimaData)
                                        BinWritingCurrentUser.Write(NomeArquivoBakSQL)
                                        BinWritingCurrentUser.Dispose()
                                        StrmWritingCProv.Dispose()
                                        ' The rebuilt session is encrypted with the key returned
                                        ' by the service, and only the encrypted copy is kept.
                                        CryptoFiles.EncryptFile("" & ReportDataBridge.ExportFolder & "currentuser.txt", "" & ReportDataBridge.ExportFolder & "currentuser.bin", ChaveRetorno)
                                        File.Delete("" & ReportDataBridge.ExportFolder & "currentuser.txt")
                                        CopyrightLabel.Text = "Usuário conectado: " & UltimoUsuario
                                        StatusLabel.Text = "PContaCasa vs. " & Application.ProductVersion
                                        ReportDataBridge.BackupFolder = "Sessão ainda válida."

                                    Else
                                        StatusLabel.Text = "Verificando conexão..."
                                        File.Delete("" & ReportDataBridge.ExportFolder & "currentuser.bin")
                                        Application.Restart()
                                    End If
                                Catch
                                    ' Any failure in the online check, whether network, parsing,
                                    ' conversion or file access, discards the session and restarts
                                    ' the program.
                                    File.Delete("" & ReportDataBridge.ExportFolder & "currentuser.bin")
                                    Application.Restart()

                                End Try
                            End If
                        End If
                    End If

                Else ' Se o nome for vazio
                    ' With no usable session the splash only shows this status, and the timer
                    ' below still opens the main form.
                    StatusLabel.Text = "Verificando conexão..."
                End If
            Else 'Caso não exista
                StatusLabel.Text = "Verificando conexão..."
            End If
            ' The splash timer is only switched on here, so the main form appears only after the
            ' file checks and session handling have finished without ending the program.
            SplashTimer.Enabled = True
        Catch
            End
        End Try
    End Sub

    ''' <summary>
    ''' Disabling the timer first makes this handler run only once. The splash is hidden, not
    ''' closed, after the main form is shown.
    ''' </summary>
    Private Sub TempoDeCargaTerminou(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplashTimer.Tick
        SplashTimer.Enabled = False
        My.Forms.MainForm2.Show()

        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Runs once, and only when the update check was allowed during load. The update query applies
    ''' only to network-deployed installs. Only a DeploymentDownloadException is ignored; any other
    ''' exception is not handled here. When the user answers Yes, the update form is opened. The
    ''' splash form then closes whether or not an update was found.
    ''' </summary>
    Private Sub UpdateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        UpdateTimer.Enabled = False

        If ApplicationDeployment.IsNetworkDeployed Then 'Se o sistema esta rodando baixado dos bits dos servidor siga essa parte do algorítimo
            Dim DeployedTasks As ApplicationDeployment    'Instancia objeto ApplicationDeployment
            Dim BoolUpdatedAvailable As Boolean = False 'Variável de verificação de Update Booleana

            DeployedTasks = ApplicationDeployment.CurrentDeployment 'Obtêm a versão de instalação atual

            ' Recupera o erro de não conectividade
            Try

                BoolUpdatedAvailable = DeployedTasks.CheckForUpdate
                If BoolUpdatedAvailable Then 'Se for verdadeira a existencia do update
                    'Então chama a caixa de diálogo e explica o ocorrido
                    If MessageBox.Show("Uma nova versão desse sistema está disponível, será necessário o download para utilizá-la, deseja atualizar?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        My.Forms.UpdateForm.Show()
                    End If
                End If
            Catch ex As System.Deployment.Application.DeploymentDownloadException
                Exit Try
            End Try

        End If
        Me.Close()

    End Sub
End Class
