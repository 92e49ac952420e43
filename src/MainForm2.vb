' Acts as the MDI parent window of the application. Most handlers configure a shared form
' instance, make it a maximized MDI child and show it, and several menu entries just forward to
' another handler. Loading starts RefreshTimer, whose single tick runs RunScheduledBackups; that
' scan reads each backup record written by RunBackup and calls RunBackup again when its interval
' has run out. Showing the window runs LoadExpiringRecords, which opens ProcessDateForm modally
' for each due row. RepairItem_Click, UserItem_Click and EnglishItem_Click first compare a machine
' id from a decrypted file with this computer and end the application on a mismatch, and closing
' this form ends the whole process.
Imports System.Data.OleDb
Imports System.Threading

Public Class MainForm2

    Dim Data As Date
    Dim _contagem As Integer
    Dim _indice As Integer
    Dim Actualizacao As String

    ''' <summary>
    ''' InitializeComponent creates the designer controls and connects the Handles clauses below, so
    ''' nothing in the class may touch a control before it returns.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Copies files from the Pass folder under ExportFolder into a Pass folder under the Activar
    ''' root, then writes the record file that RunScheduledBackups reads to decide when the next
    ''' copy is due. Pass picks the folders and Nome only appears in progress text and in the
    ''' record. DataDias and Automatico are stored unchanged for the next scan. All work runs on the
    ''' UI thread, and every exception is caught here, so the caller never learns whether the copy
    ''' succeeded.
    ''' </summary>
    Public Sub RunBackup(Pass As String, Activar As String, Nome As String, DataDias As Integer, Automatico As Boolean)
        ' Declared outside the Try so the Catch can dispose whichever of the two was already
        ' opened when an exception hit.
        Dim FileStream As IO.FileStream = Nothing
        Dim BinaryWriter As IO.BinaryWriter = Nothing
        Dim Ficheiro As String

        Try

            InfoForm.Show()
            ' Refresh repaints InfoForm synchronously, so the new text is visible before
            ' Thread.Sleep blocks the UI thread; the window ignores input during each pause. The
            ' pauses add 5 seconds before any file is touched and 3 more after the copy.
            InfoForm.Refresh() : Thread.Sleep(2000)
            InfoForm.SubheadingLabel.Text = StringResources.GetString(587050160) & Nome
            InfoForm.FirstLineLabel.Text = StringResources.GetString(587027478)
            InfoForm.Refresh() : Thread.Sleep(3000)

            'Verifica se as directorias existem
            If Not IO.Directory.Exists(String.Empty & Activar & String.Empty) Then
                ' Returning here skips the record file, so the stored date of the last backup
                ' stays as it was and RunScheduledBackups finds the same backup due again on its
                ' next scan.
                InfoForm.SecondLineLabel.Text = StringResources.GetString(587027710)
                InfoForm.FootnoteLabel.Text = StringResources.GetString(587027622)
                InfoForm.Refresh() : Thread.Sleep(5000)
                InfoForm.Close()
                Exit Sub
            End If

            ' There are three cases. If the first subfolder under Activar is missing, it and the
            ' Pass folder are created. If only the Pass folder is missing, it alone is created. If
            ' both exist, the Pass folder is emptied of files matching the pattern. New folders
            ' start empty, so clearing is needed only in the last case, and subfolders inside the
            ' Pass folder are never removed.
            If Not IO.Directory.Exists(String.Empty & Activar & StringResources.GetString(587027587)) Then
                IO.Directory.CreateDirectory(String.Empty & Activar & StringResources.GetString(587027587))
                If Not IO.Directory.Exists(String.Empty & Activar & StringResources.GetString(587027615) & Pass & StringResources.GetString(587020229)) Then IO.Directory.CreateDirectory(String.Empty & Activar & StringResources.GetString(587027615) & Pass & String.Empty)
            ElseIf Not IO.Directory.Exists(String.Empty & Activar & StringResources.GetString(587027615) & Pass & StringResources.GetString(587020229)) Then
                IO.Directory.CreateDirectory(String.Empty & Activar & StringResources.GetString(587027615) & Pass & String.Empty)
            Else
                'Esvazia directoria de backup
                For Each Ficheiro In IO.Directory.GetFiles(String.Empty & Activar & StringResources.GetString(587027615) & Pass & StringResources.GetString(587020229), StringResources.GetString(587027836))
                    ' The path is rebuilt from the backup folder and the bare file name from
                    ' GetFiles; files the pattern does not match stay in the backup folder beside
                    ' the fresh copies.
                    IO.File.Delete(String.Empty & Activar & StringResources.GetString(587027615) & Pass & StringResources.GetString(587020229) & IO.Path.GetFileName(Ficheiro) & String.Empty)
                Next
            End If

            'Copia os ficheiros para a directoria de backup
            For Each Ficheiro In IO.Directory.GetFiles(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & Pass & StringResources.GetString(587020229), StringResources.GetString(587027782))
                ' Each of the three loops copies the files matching one pattern from the source
                ' folder and keeps the file name. An exception on any file, such as one held open
                ' elsewhere, jumps to the Catch and leaves the backup folder partly filled and the
                ' record file unwritten.
                FileCopy(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & Pass & StringResources.GetString(587020229) & IO.Path.GetFileName(Ficheiro) & String.Empty, String.Empty & Activar & StringResources.GetString(587027615) & Pass & StringResources.GetString(587020229) & IO.Path.GetFileName(Ficheiro) & String.Empty)
            Next

            For Each Ficheiro In IO.Directory.GetFiles(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & Pass & StringResources.GetString(587020229), StringResources.GetString(587027794))
                FileCopy(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & Pass & StringResources.GetString(587020229) & IO.Path.GetFileName(Ficheiro) & String.Empty, String.Empty & Activar & StringResources.GetString(587027615) & Pass & StringResources.GetString(587020229) & IO.Path.GetFileName(Ficheiro) & String.Empty)
            Next

            For Each Ficheiro In IO.Directory.GetFiles(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & Pass & StringResources.GetString(587020229), StringResources.GetString(587027806))
                FileCopy(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & Pass & StringResources.GetString(587020229) & IO.Path.GetFileName(Ficheiro) & String.Empty, String.Empty & Activar & StringResources.GetString(587027615) & Pass & StringResources.GetString(587020229) & IO.Path.GetFileName(Ficheiro) & String.Empty)
            Next


            ' Ficheiro is reused here for display text, not a path: two resource strings wrapped
            ' around Pass and Nome, shown as the footnote.
            Ficheiro = StringResources.GetString(587027754) & Pass & StringResources.GetString(587027742) & Nome & String.Empty
            InfoForm.SecondLineLabel.Text = StringResources.GetString(587027953)
            InfoForm.Refresh() : Thread.Sleep(1000)
            InfoForm.FootnoteLabel.Text = Ficheiro
            InfoForm.Refresh() : Thread.Sleep(2000)
            ' InfoForm is closed before the record is written; if writing fails, the Catch shows
            ' it again with the failure text.
            InfoForm.Close()

            ' The record file sits in the Pass folder under ExportFolder with the suffix resource
            ' 587027325. RunScheduledBackups appends the same suffix to each directory it lists,
            ' so it reads this file back only for the directory built here from Pass.
            If IO.File.Exists(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & Pass & StringResources.GetString(587027325)) = True Then IO.File.Delete(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & Pass & StringResources.GetString(587027325))
            FileStream = New IO.FileStream(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & Pass & StringResources.GetString(587027325), IO.FileMode.Create, IO.FileAccess.Write)
            BinaryWriter = New IO.BinaryWriter(FileStream)

            ' Field order and types form the record layout: string Pass, string Nome, string
            ' Activar, Int32 DataDias, Double date, Boolean Automatico. RunScheduledBackups reads
            ' them back in exactly this order, so any change here must be mirrored there, and
            ' record files already on disk would no longer read correctly. Strings are written
            ' length-prefixed, so empty values still take a slot.
            BinaryWriter.Write(String.Empty & Pass & String.Empty)
            BinaryWriter.Write(String.Empty & Nome & String.Empty)
            BinaryWriter.Write(String.Empty & Activar & String.Empty)
            BinaryWriter.Write(DataDias)
            ' Now.Date drops the time, so the stored value is midnight of today as an OLE
            ' Automation double; two runs on the same day store the same value.
            BinaryWriter.Write(Now.Date.ToOADate)
            BinaryWriter.Write(Automatico)
            ' Disposing the writer flushes its buffer to the file, and releasing the stream
            ' afterwards lets RunScheduledBackups open the file on a later scan.
            BinaryWriter.Dispose()
            FileStream.Dispose()

        Catch ex As Exception
            ' On failure both are released so the record file is not left open, then InfoForm is
            ' shown again with an error text for five seconds; the exception itself is not
            ' reported.
            If BinaryWriter IsNot Nothing Then BinaryWriter.Dispose()
            If FileStream IsNot Nothing Then FileStream.Dispose()
            InfoForm.Show()
            InfoForm.SecondLineLabel.Text = StringResources.GetString(587027916)
            InfoForm.Refresh() : Thread.Sleep(5000)
            InfoForm.Close()
            Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Looks at every directory under ExportFolder whose name matches a resource pattern. For each
    ''' one it reads the record file if that file exists and is not empty, and runs RunBackup when
    ''' the interval has elapsed. It runs once per session from RefreshTimer_Tick. RunBackup
    ''' rewrites the record with today's date, so a completed backup moves the next due day forward
    ''' by the stored interval. A declined prompt or a failed backup leaves the record as it was, so
    ''' the same backup is offered again next session.
    ''' </summary>
    Public Sub RunScheduledBackups()
        Dim Ficheiro As String
        Dim Ficheiros() As String
        Dim Backup As Integer = 0
        Dim tableDate As Date
        Dim Automatico As Boolean
        Dim Nome As String = String.Empty
        ' These hold the fields of the current record and are overwritten for each folder before
        ' they are used.
        Dim Pass As String = String.Empty
        Dim Activar As String = String.Empty
        Dim FileStream As IO.FileStream = Nothing
        Dim BinaryReader As IO.BinaryReader = Nothing

        ' The wait cursor stays for the whole scan, including the prompts and RunBackup's progress
        ' window.
        Me.Cursor = Cursors.WaitCursor
        Try
            Ficheiros = IO.Directory.GetDirectories(ReportDataBridge.ExportFolder, StringResources.GetString(587040529))
            For Each Ficheiro In Ficheiros

                'verifica se já existe o ficheiro de registo e lê a última vez que foi executado
                If IO.File.Exists(String.Empty & Ficheiro & StringResources.GetString(587027325)) = True Then
                    ' The file is opened read-only and closed again before RunBackup is called,
                    ' because RunBackup deletes and recreates this same file. With the stream
                    ' still open, that delete would fail on a sharing violation and the backup
                    ' would end in its error path.
                    FileStream = New IO.FileStream(String.Empty & Ficheiro & StringResources.GetString(587027325), IO.FileMode.Open, IO.FileAccess.Read)
                    BinaryReader = New IO.BinaryReader(FileStream)
                    ' A zero-length file is skipped. A file too short for all six fields throws
                    ' EndOfStreamException, which ends the whole scan in the Catch, so folders
                    ' later in the list are not checked that session.
                    If FileStream.Length > 0 Then
                        Pass = BinaryReader.ReadString
                        Nome = BinaryReader.ReadString
                        Activar = BinaryReader.ReadString
                        Backup = BinaryReader.ReadInt32
                        ' The stored double is turned back into a Date; RunBackup always stores
                        ' midnight, so the comparison below counts whole days.
                        tableDate = Date.FromOADate(BinaryReader.ReadDouble)
                        Automatico = BinaryReader.ReadBoolean
                        BinaryReader.Dispose()
                        FileStream.Dispose()

                        'se passar a data do último backup mais o nº de dias faz o backup
                        If tableDate.AddDays(Backup) <= Now.Date Then
                            ' Worked example: with Backup 7 and a stored date D, D.AddDays(7)
                            ' equals Now.Date on the seventh day after D. The backup becomes due
                            ' that day and stays due on every later day until a run succeeds.
                            ' Backup 0 makes it due every session.
                            If Automatico = True Then
                                ' Automatic records run without asking; Backup and Automatico are
                                ' passed back unchanged so the rewritten record keeps the same
                                ' interval and mode.
                                RunBackup(Pass, Activar, Nome, Backup, Automatico)
                            Else
                                ' Manual records ask first and name Pass and Nome in the question;
                                ' answering No leaves the record untouched.
                                If MessageBox.Show(StringResources.GetString(587050112) _
                                            & Pass & StringResources.GetString(587027742) & Nome & StringResources.GetString(587020285) _
                                            , ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                                    RunBackup(Pass, Activar, Nome, Backup, Automatico)
                                End If
                            End If
                        End If
                    Else
                        BinaryReader.Dispose()
                        FileStream.Dispose()
                    End If
                End If
            Next

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' An exception from any folder stops the loop, so later folders wait for the next
            ' session; the reader and stream are released so the record file is not left open.
            Me.Cursor = Cursors.Default
            If BinaryReader IsNot Nothing Then BinaryReader.Dispose()
            If FileStream IsNot Nothing Then FileStream.Dispose()
            MessageBox.Show(StringResources.GetString(587050312) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Finally

        End Try
    End Sub


    ''' <summary>
    ''' This walks the due records returned for today's date. A record dated before the year in
    ''' YearComboBox only raises a message. One dated after the year in DataSourceName is skipped.
    ''' Every other record opens ProcessDateForm modally, one at a time.
    ''' </summary>
    Public Sub LoadExpiringRecords()

        Dim DtReader As OleDbDataReader
        Dim DtCommand As OleDbCommand
        Dim ConexaoDb As OleDbConnection

        Dim strProvider As String
        Dim DataMovimento As Date

        strProvider = String.Empty
        DtCommand = New OleDbCommand
        ConexaoDb = Nothing

        Try

            ' Connects to the database named by CompanyName wrapped in two resource strings.
            ' RepairItem_Click builds its connection the same way but from ReportTitle, so the two
            ' can point at different files.
            strProvider = StringResources.GetString(587013842) & ReportDataBridge.CompanyName & StringResources.GetString(587013998)
            ConexaoDb = New OleDbConnection(strProvider)
            ConexaoDb.Open()
            DtCommand.Connection = ConexaoDb

            ' Today's date is formatted with a resource pattern and concatenated into the query
            ' text, so the rows returned change from day to day with no parameter involved.
            DtCommand.CommandText = StringResources.GetString(587050334) & Format(Now.Date, StringResources.GetString(587050261)) & StringResources.GetString(587050466)

            'Leitura de Todos os Campos
            DtReader = DtCommand.ExecuteReader()

            If DtReader.HasRows Then

                While DtReader.Read

                    DataMovimento = CDate(DtReader(StringResources.GetString(587009655)))
                    ' CType throws if YearComboBox.Text is not a whole number, for example when
                    ' nothing is selected; the Catch then shows the message and ends the loop, so
                    ' no further row is processed.
                    If DataMovimento.Year < CType(YearComboBox.Text, Integer) Then
                        MessageBox.Show(StringResources.GetString(587050489) & CStr(DtReader(StringResources.GetString(587043671))) & StringResources.GetString(587050400), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        DataMovimento = CDate(DtReader(StringResources.GetString(587009655)))
                        ' YearComboBox_SelectedIndexChanged sets DataSourceName from
                        ' YearComboBox.Text, so after a selection both bounds come from the same
                        ' year and only rows of that year reach ProcessDateForm. CDbl throws on a
                        ' non-numeric DataSourceName, with the same effect as above.
                        If DataMovimento.Year > CDbl(ReportDataBridge.DataSourceName) Then
                            Continue While
                        End If

                        ' The form's fields are set before ShowDialog, which blocks until the user
                        ' closes it. The reader and connection stay open across each dialog, and
                        ' the next row is read only afterwards.
                        ProcessDateForm.RecordId = CLng(DtReader(StringResources.GetString(587043622)))
                        ProcessDateForm.ValueLabel.Text = CStr(DtReader(StringResources.GetString(587043671)))
                        ProcessDateForm.DateEdit.Value = CDate(DtReader(StringResources.GetString(587009655)))
                        ProcessDateForm.Offset = CInt(DtReader(StringResources.GetString(587043496)))
                        ProcessDateForm.IncludeWeekends = CBool(DtReader(StringResources.GetString(587049567)))
                        ProcessDateForm.ShowDialog()
                    End If

                End While

            End If

            ' The reader is closed before the connection; on an exception the Catch closes only
            ' the connection.
            If Not DtReader.IsClosed Then DtReader.Close()

            ConexaoDb.Close()

        Catch ex As Exception
            If ConexaoDb IsNot Nothing Then ConexaoDb.Close()
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Configures the shared ReportForm4 instance as a maximized MDI child and shows it for either
    ''' a numeric range or a field filter. With Automatico True, Id and IdBens must convert to Long;
    ''' otherwise CType throws, the message is shown and ReportForm4 is not shown, although
    ''' MdiParent and WindowState were already set. With Automatico False, Preco and DataTexto are
    ''' passed on as text with no checks.
    ''' </summary>
    Public Sub OpenRecordWindow(Automatico As Boolean, Id As String, IdBens As String, Preco As String, DataTexto As String)

        ReportForm4.MdiParent = Me
        ReportForm4.WindowState = FormWindowState.Maximized

        Try
            If Automatico = True Then
                ReportForm4.SearchMode = StringResources.GetString(587036235)
                ReportForm4.RangeStart = CType(Id, Long)
                ReportForm4.RangeEnd = CType(IdBens, Long)
            Else
                ReportForm4.SearchMode = StringResources.GetString(587049516)
                ReportForm4.FilterField = Preco
                ReportForm4.FilterValue = DataTexto
            End If
            ReportForm4.Text = StringResources.GetString(587054074)
            ReportForm4.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

#Region "Carregamento MdiChilds"

    Private Sub SettingsItem_Click(sender As Object, e As EventArgs) Handles SettingsItem.Click
        PrintButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Public, and also reached from NewItem_Click, so changes here affect both menu paths.
    ''' </summary>
    Public Sub OpenCupForm(sender As Object, e As EventArgs) Handles SaveButton.Click
        ProjectManagerForm.MdiParent = Me
        ProjectManagerForm.WindowState = FormWindowState.Maximized
        ProjectManagerForm.Text = StringResources.GetString(587023624)
        ProjectManagerForm.Show()
    End Sub

    ''' <summary>
    ''' The form is hidden before its title and state are set and then shown again, so an already
    ''' open ReportForm5 is redisplayed maximized with its title reset.
    ''' </summary>
    Private Sub PrintButton_Click(sender As Object, e As EventArgs) Handles PrintButton.Click
        ReportForm5.MdiParent = Me
        ReportForm5.Hide()
        ReportForm5.Text = StringResources.GetString(587014380)
        ReportForm5.WindowState = FormWindowState.Maximized
        ReportForm5.Show()
    End Sub

    ''' <summary>
    ''' Runs whenever the user picks a year. The year text goes into ReportTitle, a file path built
    ''' from ExportFolder, UserName and resource strings. It also goes into DataSourceName, which
    ''' LoadExpiringRecords reads as its upper year bound. A new DatabaseHelper then becomes
    ''' ActiveConnection, which RepairItem_Click uses for its updates.
    ''' </summary>
    Private Sub YearComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles YearComboBox.SelectedIndexChanged
        Try
            ReportDataBridge.ReportTitle = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020237) & YearComboBox.Text & StringResources.GetString(587020251)
            ReportDataBridge.DataSourceName = YearComboBox.Text
            ' If this constructor throws, ReportTitle and DataSourceName already point at the
            ' new year while ActiveConnection keeps the previous database.
            DataAccess.ActiveConnection = New DatabaseHelper(ReportDataBridge.ReportTitle)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' PreviewButton and BackupNowItem both show BackupForm, and ExportItem and BackupOpenItem both
    ''' show BackupForm2.
    ''' </summary>
    Private Sub PreviewButton_Click(sender As Object, e As EventArgs) Handles PreviewButton.Click
        BackupForm.Show()
    End Sub

    Private Sub ExportItem_Click(sender As Object, e As EventArgs) Handles ExportItem.Click
        BackupForm2.Show()
    End Sub

    Private Sub RestoreItem_Click(sender As Object, e As EventArgs) Handles RestoreItem.Click
        AllocationForm.Show()
        ' When IsGridVisible is set, ReportForm4 is closed once the receipts window has been
        ' shown.
        If ReportDataBridge.IsGridVisible = True Then ReportForm4.Close()
    End Sub

    Private Sub BackupOpenItem_Click(sender As Object, e As EventArgs) Handles BackupOpenItem.Click
        BackupForm2.Show()
    End Sub

    ''' <summary>
    ''' SearchButton and CompactItem both show ReportForm8.
    ''' </summary>
    Private Sub SearchButton_Click(sender As Object, e As EventArgs) Handles SearchButton.Click
        ReportForm8.Show()
    End Sub

    Private Sub AboutItem_Click(sender As Object, e As EventArgs) Handles AboutItem.Click
        AboutForm.MdiParent = Me
        AboutForm.WindowState = FormWindowState.Maximized
        AboutForm.Text = StringResources.GetString(587011401)
        AboutForm.Show()
    End Sub

    Private Sub BackupNowItem_Click(sender As Object, e As EventArgs) Handles BackupNowItem.Click
        BackupForm.Show()
    End Sub

    ''' <summary>
    ''' Closing this form raises MainForm2_FormClosing, which ends the whole application.
    ''' </summary>
    Private Sub NewButton_Click(sender As Object, e As EventArgs) Handles NewButton.Click
        Close()
    End Sub

    Private Sub NewItem_Click(sender As Object, e As EventArgs) Handles NewItem.Click
        OpenCupForm(sender, e)
    End Sub

    Private Sub CompactItem_Click(sender As Object, e As EventArgs) Handles CompactItem.Click
        ReportForm8.Show()
    End Sub

    Private Sub FilterButton_Click(sender As Object, e As EventArgs) Handles FilterButton.Click
        ReportForm10.MdiParent = Me
        ReportForm10.WindowState = FormWindowState.Maximized
        ReportForm10.Text = StringResources.GetString(587020583)
        ReportForm10.Show()
    End Sub

    ''' <summary>
    ''' First checks a machine id stored in an encrypted file against this computer. It then
    ''' renumbers rows in the database named by ReportTitle: rows are read in the query's order,
    ''' each new value of the id column gets the next number from 1, and an update for it is run
    ''' through ActiveConnection. ReportForm4 is reloaded when visible, and a completion message
    ''' appears only when the query returned rows.
    ''' </summary>
    Private Sub RepairItem_Click(sender As Object, e As EventArgs) Handles RepairItem.Click
        Dim Leitor As OleDbDataReader = Nothing
        Dim Conexao As OleDbConnection = Nothing
        Dim BinaryReader As IO.BinaryReader
        Dim Comando As OleDbCommand
        Dim strProvider As String
        Dim Contador As Long
        Dim Resultado As Integer
        ' IdAnterior starts at 0, so leading rows with an id of 0 count as already seen and
        ' receive no number.
        Dim IdAnterior As Long = 0

        Contador = 0
        Resultado = 0
        Comando = New OleDbCommand

        Try
            Me.Cursor = Cursors.WaitCursor

            ' A missing or empty encrypted file shows a message and stops before the database is
            ' opened.
            If IO.File.Exists(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281)) Then
                If FileLen(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281)) > 0 Then
                    ' The file is decrypted to a second file with a key from
                    ' DatabaseHelpers.ReadVersionFromFile; that copy is read and then deleted a
                    ' few lines later, before the comparison.
                    CryptoFiles.DecryptFile(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281), String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045301), DatabaseHelpers.ReadVersionFromFile())
                    Dim FileStream As New IO.FileStream(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045301), IO.FileMode.Open, IO.FileAccess.Read)
                    BinaryReader = New IO.BinaryReader(FileStream)
                    ' The first two strings are read only to move the reader forward, and the
                    ' third holds the machine id; this layout must match whatever wrote the
                    ' encrypted file.
                    BinaryReader.ReadString()
                    BinaryReader.ReadString()
                    Dim Maquina As String = BinaryReader.ReadString()
                    BinaryReader.Dispose()
                    FileStream.Dispose()
                    IO.File.Delete(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045301))
                    ' On a mismatch the encrypted file is deleted and End stops the whole
                    ' application at once, so no later step of this handler runs; later calls then
                    ' stop at the missing-file message above.
                    If Maquina <> MachineIdentity.BuildMachineId() Then
                        IO.File.Delete(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281))
                        End
                    End If
                Else
                    MessageBox.Show(StringResources.GetString(587049529), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                MessageBox.Show(StringResources.GetString(587049529), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            strProvider = StringResources.GetString(587013842) & ReportDataBridge.ReportTitle & StringResources.GetString(587013998)
            Conexao = New OleDbConnection(strProvider)
            Conexao.Open()
            Comando.Connection = Conexao
            Comando.CommandText = StringResources.GetString(587049671)
            Leitor = Comando.ExecuteReader()

            If Leitor.HasRows Then
                While Leitor.Read
                    ' Worked example: ids read as 5, 5, 8 give Contador 1 for id 5 and 2 for id 8,
                    ' and two updates run; the second row of id 5 is passed over. Equal ids must
                    ' therefore arrive next to each other for each id to get a single number.
                    If CInt(Leitor(StringResources.GetString(587036302))) <> IdAnterior Then
                        IdAnterior = CInt(Leitor(StringResources.GetString(587036302)))
                        Contador += 1
                        ' The update text is a resource prefix, Contador, another resource string
                        ' and a second column's value converted to Long. It runs through
                        ' DataAccess.ActiveConnection, not through Conexao, which is still busy
                        ' with the open reader.
                        Resultado = DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587049608) & CStr(Contador) & StringResources.GetString(587049829) & CStr(CLng(Leitor(StringResources.GetString(587030998)))) & String.Empty, String.Empty)
                        ' Zero affected rows shows a message, but the loop goes on, so numbering
                        ' continues for the remaining ids.
                        If Resultado = 0 Then
                            MessageBox.Show(StringResources.GetString(587049851), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End While

                ' Closed here on both branches; the Finally repeats this cleanup so an exception
                ' also releases them.
                If Not Leitor.IsClosed Then Leitor.Close()
                If Conexao.State = ConnectionState.Open Then Conexao.Close()

                ' ReportForm4 reloads its list here so that it shows the new numbering.
                If ReportDataBridge.IsGridVisible = True Then
                    ReportForm4.LoadGrid()
                End If

                ' Shown only when the query returned rows; an empty result ends silently.
                MessageBox.Show(StringResources.GetString(587035179), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If Not Leitor.IsClosed Then Leitor.Close()
                If Conexao.State = ConnectionState.Open Then Conexao.Close()
            End If

        Catch ex As Exception
            ' Exit Sub still runs the Finally, which restores the cursor and closes the reader and
            ' connection.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            If Leitor IsNot Nothing AndAlso Not Leitor.IsClosed Then Leitor.Close()
            If Conexao IsNot Nothing Then Conexao.Close()
        End Try
    End Sub

    Private Sub RefreshButton_Click(sender As Object, e As EventArgs) Handles RefreshButton.Click
        ReportForm6.MdiParent = Me
        ReportForm6.WindowState = FormWindowState.Maximized
        ReportForm6.Text = StringResources.GetString(587053182)
        ReportForm6.Show()
    End Sub

    ''' <summary>
    ''' HistoryItem, LogItem, SettingsItem, PrintItem and IndexItem only forward to a button
    ''' handler, so each pair opens the same form.
    ''' </summary>
    Private Sub HistoryItem_Click(sender As Object, e As EventArgs) Handles HistoryItem.Click
        FilterButton_Click(sender, e)
    End Sub

    Private Sub MainForm2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub MainForm2_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 opens a topic from the help file named by a resource string; Exit Sub keeps the
            ' key from reaching the next check.
            Help.ShowHelp(CType(Me, Control), StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587014974))
            Exit Sub
        End If
        ' Modifiers must equal Keys.Control exactly, so Ctrl+Shift+Enter does not trigger
        ' PrintButton.
        If e.KeyCode = Keys.Enter And e.Modifiers = Keys.Control Then
            Call PrintButton_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Shown fires after the window is first displayed, so the ProcessDateForm dialogs opened by
    ''' LoadExpiringRecords appear over a visible main window.
    ''' </summary>
    Private Sub MainForm2_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LoadExpiringRecords()
    End Sub

    Private Sub ImportItem_Click(sender As Object, e As EventArgs) Handles ImportItem.Click
        ExportForm.Show()
    End Sub

    Private Sub LogItem_Click(sender As Object, e As EventArgs) Handles LogItem.Click
        RefreshButton_Click(sender, e)
    End Sub

    Private Sub StatisticsItem_Click(sender As Object, e As EventArgs) Handles StatisticsItem.Click
        ReportForm.MdiParent = Me
        ReportForm.WindowState = FormWindowState.Maximized
        ReportForm.Text = StringResources.GetString(587049813)
        ReportForm.Show()
    End Sub

    Private Sub PrintItem_Click(sender As Object, e As EventArgs) Handles PrintItem.Click
        NextButton_Click(sender, e)
    End Sub

    Private Sub ContentsItem_Click(sender As Object, e As EventArgs) Handles ContentsItem.Click
        ReportForm9.MdiParent = Me
        ReportForm9.WindowState = FormWindowState.Maximized
        ReportForm9.Text = StringResources.GetString(587043935)
        ReportForm9.Show()
    End Sub

    Private Sub IndexItem_Click(sender As Object, e As EventArgs) Handles IndexItem.Click
        PreviousButton_Click(sender, e)
    End Sub

    Private Sub PreviousButton_Click(sender As Object, e As EventArgs) Handles PreviousButton.Click
        DataImportForm.MdiParent = Me
        DataImportForm.WindowState = FormWindowState.Maximized
        DataImportForm.Text = StringResources.GetString(587053522)
        DataImportForm.Show()
    End Sub

    Private Sub NextButton_Click(sender As Object, e As EventArgs) Handles NextButton.Click
        RangeFilterForm.MdiParent = Me
        RangeFilterForm.WindowState = FormWindowState.Maximized
        RangeFilterForm.Text = StringResources.GetString(587053400)
        RangeFilterForm.Show()
    End Sub

    Private Sub UploadItem_Click(sender As Object, e As EventArgs) Handles UploadItem.Click
        ReportForm7.MdiParent = Me
        ReportForm7.WindowState = FormWindowState.Maximized
        ReportForm7.Text = StringResources.GetString(587033522)
        ReportForm7.Show()
    End Sub

    Private Sub DownloadItem_Click(sender As Object, e As EventArgs) Handles DownloadItem.Click
        LedgerReportForm.MdiParent = Me
        LedgerReportForm.WindowState = FormWindowState.Maximized
        LedgerReportForm.Text = StringResources.GetString(587053783)
        LedgerReportForm.Show()
    End Sub

    Private Sub CleanItem_Click(sender As Object, e As EventArgs) Handles CleanItem.Click
        CompactRepairForm.MdiParent = Me
        CompactRepairForm.WindowState = FormWindowState.Maximized
        CompactRepairForm.Text = StringResources.GetString(587033208)
        CompactRepairForm.Show()
    End Sub

    Private Sub ReminderItem_Click(sender As Object, e As EventArgs) Handles ReminderItem.Click
        SalesReportForm.MdiParent = Me
        SalesReportForm.WindowState = FormWindowState.Maximized
        SalesReportForm.Text = StringResources.GetString(587018091)
        SalesReportForm.Show()
    End Sub

    Private Sub DataFormItem_Click(sender As Object, e As EventArgs) Handles DataFormItem.Click
        MonthlyChartForm.MdiParent = Me
        MonthlyChartForm.WindowState = FormWindowState.Maximized
        MonthlyChartForm.Text = StringResources.GetString(587034317)
        MonthlyChartForm.Show()
    End Sub

    Private Sub YearComboBox_Click(sender As Object, e As EventArgs) Handles YearComboBox.Click

    End Sub

    ''' <summary>
    ''' PriceReportForm is a shared instance, and ConvertCurrency is only ever set True here, so
    ''' after one Yes a later No leaves it True. The form is hidden first so its title and state
    ''' change before it is shown again.
    ''' </summary>
    Private Sub NotificationsItem_Click(sender As Object, e As EventArgs) Handles NotificationsItem.Click
        PriceReportForm.MdiParent = Me
        PriceReportForm.Hide()
        PriceReportForm.Text = StringResources.GetString(587020968)
        PriceReportForm.WindowState = FormWindowState.Maximized
        If MessageBox.Show(StringResources.GetString(587049788), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            PriceReportForm.ConvertCurrency = True
        End If
        PriceReportForm.Show()
    End Sub

    Private Sub PasswordItem_Click(sender As Object, e As EventArgs) Handles PasswordItem.Click
        ChangePasswordForm.MdiParent = Me
        ChangePasswordForm.WindowState = FormWindowState.Maximized
        ChangePasswordForm.Text = StringResources.GetString(587042364)
        ChangePasswordForm.Show()
    End Sub

    Private Sub AuditItem_Click(sender As Object, e As EventArgs) Handles AuditItem.Click
        ReportForm3.MdiParent = Me
        ReportForm3.WindowState = FormWindowState.Maximized
        ReportForm3.Text = StringResources.GetString(587049964)
        ' Both labels get the same resource text; FrenchItem_Click fills the same form with a
        ' different one.
        ReportForm3.Label3.Text = StringResources.GetString(587012208)
        ReportForm3.UnitLabel.Text = StringResources.GetString(587012208)
        ReportForm3.Show()
    End Sub

    Private Sub LicenseItem_Click(sender As Object, e As EventArgs) Handles LicenseItem.Click
        Dim Ficheiro As String

        Try
            With OpenFileDialog
                .Filter = StringResources.GetString(587049936)
                .FilterIndex = 1
                .InitialDirectory = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName
                .FileName = StringResources.GetString(587027794)
                ' ShowDialog's result is not read. FileName is preset to a resource value, and a
                ' cancelled dialog leaves that value in place, so the comparison below ends the
                ' handler on cancel.
                .ShowDialog()
                Ficheiro = .FileName
                If Ficheiro = StringResources.GetString(587027794) Then Exit Sub

                ReportForm3.MdiParent = Me
                ReportForm3.WindowState = FormWindowState.Maximized
                ReportForm3.Text = StringResources.GetString(587049869)
                ReportForm3.Label3.Text = StringResources.GetString(587012208)
                ReportForm3.UnitLabel.Text = StringResources.GetString(587012208)
                ReportForm3.Show()
                ' The report form is shown before LoadPrimaryReport, so the load runs on a window
                ' that is already visible.
                ReportForm3.LoadPrimaryReport(Ficheiro)
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ActivateItem_Click(sender As Object, e As EventArgs) Handles ActivateItem.Click
        Dim Ficheiro As String
        Dim NomeFicheiro As String = String.Empty

        Try
            With OpenFileDialog
                .Filter = StringResources.GetString(587049936)
                .FilterIndex = 1
                .InitialDirectory = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName
                ' Here FileName starts empty, so an empty result after the dialog means it was
                ' cancelled.
                .FileName = String.Empty
                .ShowDialog()
                Ficheiro = .FileName
                NomeFicheiro = .SafeFileName
                If Ficheiro = String.Empty Then Exit Sub

                If MessageBox.Show(StringResources.GetString(587049077) & NomeFicheiro & StringResources.GetString(587022747), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' File.Delete removes the file at once and does not move it to the Recycle
                    ' Bin.
                    IO.File.Delete(Ficheiro)
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub FrenchItem_Click(sender As Object, e As EventArgs) Handles FrenchItem.Click
        ReportForm3.MdiParent = Me
        ReportForm3.WindowState = FormWindowState.Maximized
        ReportForm3.Text = StringResources.GetString(587049016)
        ReportForm3.Label3.Text = StringResources.GetString(587012145)
        ReportForm3.UnitLabel.Text = StringResources.GetString(587012145)
        ReportForm3.Show()
    End Sub

    ''' <summary>
    ''' Follows the same flow as LicenseItem_Click with a different filter and preset, and loads the
    ''' file through LoadSecondaryReport.
    ''' </summary>
    Private Sub GermanItem_Click(sender As Object, e As EventArgs) Handles GermanItem.Click
        Dim Ficheiro As String

        Try
            With OpenFileDialog
                .Filter = StringResources.GetString(587048987)
                .FilterIndex = 1
                .InitialDirectory = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName
                .FileName = StringResources.GetString(587027806)
                .ShowDialog()
                Ficheiro = .FileName
                If Ficheiro = StringResources.GetString(587027806) Then Exit Sub

                ReportForm3.MdiParent = Me
                ReportForm3.WindowState = FormWindowState.Maximized
                ReportForm3.Text = StringResources.GetString(587049175)
                ReportForm3.Label3.Text = StringResources.GetString(587012145)
                ReportForm3.UnitLabel.Text = StringResources.GetString(587012145)
                ReportForm3.Show()
                ReportForm3.LoadSecondaryReport(Ficheiro)
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as ActivateItem_Click, with the filter GermanItem_Click uses.
    ''' </summary>
    Private Sub SpanishItem_Click(sender As Object, e As EventArgs) Handles SpanishItem.Click
        Dim Ficheiro As String
        Dim NomeFicheiro As String = String.Empty

        Try
            With OpenFileDialog
                .Filter = StringResources.GetString(587048987)
                .FilterIndex = 1
                .InitialDirectory = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName
                .FileName = String.Empty
                .ShowDialog()
                Ficheiro = .FileName
                NomeFicheiro = .SafeFileName
                If Ficheiro = String.Empty Then Exit Sub

                If MessageBox.Show(StringResources.GetString(587049077) & NomeFicheiro & StringResources.GetString(587022747), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    IO.File.Delete(Ficheiro)
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same machine id check as RepairItem_Click, with a different message for a missing
    ''' or empty file. It then lets the user pick a file and opens MonthlyComparisonForm labelled
    ''' with part of the chosen path. EnglishItem_Click repeats this with another filter, preset,
    ''' title and ReportMode.
    ''' </summary>
    Private Sub UserItem_Click(sender As Object, e As EventArgs) Handles UserItem.Click
        Dim Ficheiro As String
        Dim BinaryReader As IO.BinaryReader
        Dim Inicio As Integer = 0
        Dim Fim As Integer = 0

        Try
            Me.Cursor = Cursors.WaitCursor

            If IO.File.Exists(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281)) Then
                If FileLen(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281)) > 0 Then
                    CryptoFiles.DecryptFile(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281), String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045301), DatabaseHelpers.ReadVersionFromFile())
                    Dim FileStream As New IO.FileStream(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045301), IO.FileMode.Open, IO.FileAccess.Read)
                    BinaryReader = New IO.BinaryReader(FileStream)
                    BinaryReader.ReadString()
                    BinaryReader.ReadString()
                    Dim Maquina As String = BinaryReader.ReadString()
                    BinaryReader.Dispose()
                    FileStream.Dispose()
                    IO.File.Delete(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045301))
                    If Maquina <> MachineIdentity.BuildMachineId() Then
                        IO.File.Delete(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281))
                        End
                    End If
                Else
                    MessageBox.Show(StringResources.GetString(587049150), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                MessageBox.Show(StringResources.GetString(587049150), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            With OpenFileDialog
                .Filter = StringResources.GetString(587049936)
                .FilterIndex = 1
                .InitialDirectory = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName
                .FileName = StringResources.GetString(587027794)
                .ShowDialog()
                Ficheiro = .FileName
                If Ficheiro = StringResources.GetString(587027794) Then Exit Sub

                ' Inicio is one past the last occurrence of the first resource string, and Fim is
                ' the start of the last occurrence of the second; the label gets the text between
                ' them. Worked example: occurrences at 10 and 17 give Inicio 11 and length 6, so
                ' characters 11 to 16. If the second is missing (Fim = -1) or lies before Inicio,
                ' Substring throws, and the Catch shows the message after the form is already on
                ' screen.
                Inicio = Ficheiro.LastIndexOf(StringResources.GetString(587020229)) + 1
                Fim = Ficheiro.LastIndexOf(StringResources.GetString(587009927))

                MonthlyComparisonForm.MdiParent = Me
                MonthlyComparisonForm.WindowState = FormWindowState.Maximized
                MonthlyComparisonForm.Text = StringResources.GetString(587049304)
                MonthlyComparisonForm.Show()
                MonthlyComparisonForm.StatusLabel.Text = Ficheiro.Substring(Inicio, Fim - Inicio)
                ' ReportMode is set after Show, so any code MonthlyComparisonForm runs while being
                ' shown sees its previous ReportMode.
                MonthlyComparisonForm.ReportMode = StringResources.GetString(587018317)
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The Finally restores the cursor on every exit, including the early Exit Sub paths.
            Me.Cursor = Me.DefaultCursor
        End Try
    End Sub

    Private Sub EnglishItem_Click(sender As Object, e As EventArgs) Handles EnglishItem.Click
        Dim Ficheiro As String
        Dim BinaryReader As IO.BinaryReader
        Dim Inicio As Integer = 0
        Dim Fim As Integer = 0

        Try
            Me.Cursor = Cursors.WaitCursor

            If IO.File.Exists(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281)) Then
                If FileLen(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281)) > 0 Then
                    CryptoFiles.DecryptFile(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281), String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045301), DatabaseHelpers.ReadVersionFromFile())
                    Dim FileStream As New IO.FileStream(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045301), IO.FileMode.Open, IO.FileAccess.Read)
                    BinaryReader = New IO.BinaryReader(FileStream)
                    BinaryReader.ReadString()
                    BinaryReader.ReadString()
                    Dim Maquina As String = BinaryReader.ReadString()
                    BinaryReader.Dispose()
                    FileStream.Dispose()
                    IO.File.Delete(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045301))
                    If Maquina <> MachineIdentity.BuildMachineId() Then
                        IO.File.Delete(String.Empty & ReportDataBridge.ExportFolder & StringResources.GetString(587045281))
                        End
                    End If
                Else
                    MessageBox.Show(StringResources.GetString(587049150), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                MessageBox.Show(StringResources.GetString(587049150), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            With OpenFileDialog
                .Filter = StringResources.GetString(587049216)
                .FilterIndex = 1
                .InitialDirectory = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName
                .FileName = StringResources.GetString(587027806)
                .ShowDialog()
                Ficheiro = .FileName
                If Ficheiro = StringResources.GetString(587027806) Then Exit Sub

                Inicio = Ficheiro.LastIndexOf(StringResources.GetString(587020229)) + 1
                Fim = Ficheiro.LastIndexOf(StringResources.GetString(587009927))

                MonthlyComparisonForm.MdiParent = Me
                MonthlyComparisonForm.WindowState = FormWindowState.Maximized
                MonthlyComparisonForm.Text = StringResources.GetString(587049468)
                MonthlyComparisonForm.Show()
                MonthlyComparisonForm.StatusLabel.Text = Ficheiro.Substring(Inicio, Fim - Inicio)
                ' This handler differs from UserItem_Click only in the filter, preset file name,
                ' title and the ReportMode assigned here.
                MonthlyComparisonForm.ReportMode = StringResources.GetString(587024072)
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' ImportButton, ArchiveButton and ExportButton forward to menu handlers, so each button opens
    ''' the same form as its menu entry.
    ''' </summary>
    Private Sub ImportButton_Click(sender As Object, e As EventArgs) Handles ImportButton.Click
        NotificationsItem_Click(sender, e)
    End Sub

    Private Sub ArchiveButton_Click(sender As Object, e As EventArgs) Handles ArchiveButton.Click
        PasswordItem_Click(sender, e)
    End Sub

    Private Sub ExportButton_Click(sender As Object, e As EventArgs) Handles ExportButton.Click
        DataFormItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' UpdateForm and SettingsForm are shown as normal top-level windows, not as MDI children.
    ''' </summary>
    Private Sub OptionsItem_Click(sender As Object, e As EventArgs) Handles OptionsItem.Click
        UpdateForm.WindowState = FormWindowState.Normal
        UpdateForm.Show()
    End Sub

    Private Sub PageSetupItem_Click(sender As Object, e As EventArgs) Handles PageSetupItem.Click
        SettingsForm.WindowState = FormWindowState.Normal
        SettingsForm.Show()
    End Sub

#End Region

    ''' <summary>
    ''' Stores the current culture's currency decimal separator in
    ''' ReportDataBridge.LastErrorMessage. It writes the current time, formatted by a resource
    ''' pattern, to the per-user registry area used by SaveSetting. It then starts RefreshTimer so
    ''' the scheduled backups run after the form is up.
    ''' </summary>
    Private Sub MainForm2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReportDataBridge.LastErrorMessage = Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator

        SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009536), StringResources.GetString(587009655), Format(Now, StringResources.GetString(587010999)))
        RefreshTimer.Enabled = True
    End Sub

    Private Sub DeleteRecordItem_Click(sender As Object, e As EventArgs) Handles DeleteRecordItem.Click
        RangeForm.Show()
    End Sub

    Private Sub RefreshTimer_Tick(sender As Object, e As EventArgs) Handles RefreshTimer.Tick
        ' The timer is disabled first, so RunScheduledBackups runs only once per session. The
        ' message boxes inside the scan pump messages, and an enabled timer could otherwise tick
        ' again and start a second scan on top of the first.
        RefreshTimer.Enabled = False
        RunScheduledBackups()
    End Sub

    Private Sub LinkItem_Click(sender As Object, e As EventArgs) Handles LinkItem.Click
        ItemMaintenanceForm.Show()
    End Sub

    Private Sub NewRecordItem_Click(sender As Object, e As EventArgs) Handles NewRecordItem.Click
        PaymentAllocationForm.Show()
    End Sub

    Private Sub SummaryItem_Click(sender As Object, e As EventArgs) Handles SummaryItem.Click
        MonthlyReportForm.Show()
    End Sub

    Private Sub InfoItem_Click(sender As Object, e As EventArgs) Handles InfoItem.Click
        AgreementForm.Show()
    End Sub

    Private Sub CheckItem_Click(sender As Object, e As EventArgs) Handles CheckItem.Click
        Try
            ' Uses DataAccess.Connection. A count of exactly 1 shows a confirmation and any other
            ' count is silent; an exception shows a fixed resource text instead of its own
            ' message.
            Dim Resultado As Integer = DataAccess.Connection.RunNonQuery(StringResources.GetString(587049379), String.Empty)
            If Resultado = 1 Then
                MessageBox.Show(StringResources.GetString(587049367), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587019225), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub HelpItem_Click(sender As Object, e As EventArgs) Handles HelpItem.Click
        ' HelpItem and PrintButtonTwo both show MainForm, and HelpButton and ManualItem open the
        ' same help topic.
        MainForm.Show()
    End Sub

    Private Sub PrintButtonTwo_Click(sender As Object, e As EventArgs) Handles PrintButtonTwo.Click
        MainForm.Show()
    End Sub

    Private Sub SaveAsButton_Click(sender As Object, e As EventArgs) Handles SaveAsButton.Click
        RangeForm.Show()
    End Sub

    Private Sub CloseItem_Click(sender As Object, e As EventArgs) Handles CloseItem.Click
        EntryForm.Show()
    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        Help.ShowHelp(CType(Me, Control), StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587010891))
    End Sub

    Private Sub ManualItem_Click(sender As Object, e As EventArgs) Handles ManualItem.Click
        Help.ShowHelp(CType(Me, Control), StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587010891))
    End Sub

    Private Sub QuitItem_Click(sender As Object, e As EventArgs) Handles QuitItem.Click
        ReportForm2.Show()
    End Sub

    Private Sub SendItem_Click(sender As Object, e As EventArgs) Handles SendItem.Click
        RecordListForm.Show()
    End Sub

    Private Sub LogOutItem_Click(sender As Object, e As EventArgs) Handles LogOutItem.Click
        ProjectListForm.Show()
    End Sub

    Private Sub SwitchItem_Click(sender As Object, e As EventArgs) Handles SwitchItem.Click
        Help.ShowHelp(CType(Me, Control), StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587048574))
    End Sub

    ''' <summary>
    ''' End stops the process as soon as this form starts closing. Every other open form closes with
    ''' it, the close cannot be cancelled, and the FormClosed handler is never reached.
    ''' </summary>
    Private Sub MainForm2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        End
    End Sub

End Class
