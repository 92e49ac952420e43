Imports System.IO

''' <summary>
''' A form that reads fixed-length record files from the folder chosen in PathBox and loads their
''' contents into a new company folder of databases under ReportDataBridge.ExportFolder.
''' ProcessButton drives the whole export. The Read/Write helpers at the end of the class keep two
''' lookup files, which translate source codes into the keys generated during the export.
''' </summary>
Public NotInheritable Class ExportForm

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only an OK result changes PathBox. Cancelling the dialog leaves any path typed or picked
    ''' earlier, and that path is what ProcessButton later validates.
    ''' </summary>
    Private Sub btnSelDri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        Try
            'Abre uma janela para selecionar a directoria
            If Me.FolderDialog.ShowDialog = DialogResult.OK Then
                Me.PathBox.Text = Me.FolderDialog.SelectedPath
            End If
        Catch ex As Exception
            ' Errors are reported and swallowed, so a failing dialog never stops the form. Every
            ' handler in this class shows failures with the Information icon rather than an error
            ' icon.
            MessageBox.Show("Erro: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the whole export in a fixed order. It validates the folder, reads the company name,
    ''' creates the target folder and copies the templates into it. It then builds the category
    ''' lookup file and the sub-code lookup file while inserting rows into empresa.dbf, and loads
    ''' movements into one database per ecft.dbf match. After that it loads valuations, codes,
    ''' ledger groups, accounts, balances, report rows and budget rows. Later stages depend on the
    ''' lookup files written by the earlier ones, so the order cannot be changed.
    ''' </summary>
    Private Sub btn_processa_Click(sender As System.Object, e As System.EventArgs) Handles ProcessButton.Click
        Dim Conta As ReportDataBridge.AccountRecord
        Dim Avaliacao As ReportDataBridge.ValuationRecord
        Dim CodigoEnt As ReportDataBridge.CodeEntry
        Dim Movimento As ReportDataBridge.TransactionRecord
        Dim Saldo As ReportDataBridge.MonthlyBalanceRecord
        Dim LinhaRel As ReportDataBridge.ReportRowRecord
        Dim Orcamento As ReportDataBridge.BudgetRecord
        Dim Linha As ReportDataBridge.LedgerLineRecord
        Dim Sujeito As ReportDataBridge.SubjectRecord
        Dim Valor As ReportDataBridge.AmountRecord
        Dim Categoria As ReportDataBridge.CategoryEntry
        Dim CHaveSaldo As Long

        ' FileGet fills a ValueType argument, so each record structure is boxed into a ValueType
        ' variable. After every read, that box is cast back into the typed variable to reach its
        ' fields.
        Dim RSujeito As ValueType = Sujeito
        ' Each FLAG variable holds the file number FreeFile returned for one source section.
        ' Because they are separate, a section's FileClose always targets its own file, even when
        ' another section's number has been reused.
        Dim NumFicheiro As Integer = 0
        Dim FLAGDADOS As Integer = 0
        Dim FLAGTEMPO As Integer = 0
        Dim FLAGTRAB As Integer = 0
        Dim FLAGARTIGOS As Integer = 0
        Dim FLAGMAT As Integer = 0
        Dim FLAGGRUPOS As Integer = 0
        Dim FLAGHOR As Integer = 0
        Dim FLAGAVE As Integer = 0
        Dim FLAGICONT As Integer = 0
        Dim FLAGSALDOS As Integer = 0
        Dim RCategoria As ValueType = Categoria
        Dim RValor As ValueType = Valor
        Dim RMovimento As ValueType = Movimento
        Dim RAvaliacao As ValueType = Avaliacao
        Dim RCodigoEnt As ValueType = CodigoEnt
        Dim RLinha As ValueType = Linha
        Dim RLinhaRel As ValueType = LinhaRel
        Dim ROrcamento As ValueType = Orcamento
        Dim RConta As ValueType = Conta
        Dim RSaldo As ValueType = Saldo
        ' A single loop counter is shared by every section. After the three-attempt prompt loop,
        ' its value also shows whether a valid code was accepted or every attempt was used up.
        Dim i As Integer = 0
        Dim Reg As Integer = 0
        ' This is the running key for generated categories. It is not reset between the six
        ' category files, so the numbering continues across all of them.
        Dim CHave As Long = 0
        Dim CodigoCat As String = String.Empty
        Dim ContadorSub As Long = 0
        Dim CodigoSub As String = String.Empty
        Dim CodigoPai As Long = 0
        Dim AnoFicheiro As String = String.Empty
        Dim CHaveMov As Long = 0
        Dim CodigoConta As String = String.Empty
        Dim CodigoCategoria As String = String.Empty
        ' VB array bounds are inclusive. These five-element arrays (indexes 0 to 4) hold one date,
        ' value and rate for each of the five valuation slots of a record.
        Dim DataNova(4) As DateTime
        Dim TMPARRAY(4) As Single
        Dim TMPARRAY2(4) As Single
        Dim LinhaAnterior As String = String.Empty
        Dim ContadorLinhas As Integer = 0
        Dim NomeFicheiro As String = String.Empty
        ' These six-element arrays (indexes 0 to 5) are reused by both the account section and the
        ' balance section. Each record overwrites all six slots before any of them is read, so
        ' nothing leaks from one record into the next.
        Dim CDFARRAY(5) As String
        Dim DESCARRAY(5) As String
        Dim TOARRAY(5) As Boolean
        Dim TOFARRAY(5) As Boolean
        Dim ZZZ As String = String.Empty
        Dim MONARRAY(5) As Double
        Dim MONFARRAY(5) As Double
        Dim ZZ As Integer = 0                       ' variável com o número de dias da periodicidade
        Dim DesignDrive As String = String.Empty
        Dim PathDataFileCriptoES As String = String.Empty
        Dim PathDataFile2 As String = String.Empty
        Dim NumeroEmp As String = String.Empty
        Dim FilesE() As String = Nothing
        Dim FileE As String = Nothing
        Dim CodItem As Long = 0
        Dim DescItem As String = String.Empty
        Dim DriveStartLen As Integer = 0
        Dim DriveLength As Integer = 0
        ' This is the header key for a balance record. The same value is written into every detail
        ' row of that record so the rows can be joined back to it.
        Dim RKEYSalv As Long = 0

        ' DoEvents lets the form repaint before the long synchronous work starts. The wait cursor
        ' is then set on both this form and MainForm2, because neither form responds until the
        ' handler returns.
        System.Windows.Forms.Application.DoEvents()
        'alterar o pointer do rato
        Me.Cursor = Cursors.WaitCursor
        'neste form
        MainForm2.Cursor = Cursors.WaitCursor
        Me.Refresh()
        MainForm2.Refresh()

        ' The two connections have different roles. mConnection is the target being written, and
        ' mConnection2 is a per-year database read during the valuation stage. All of these
        ' objects are declared before the Try so that Finally can close them on any exit.
        Dim mConnString As String = String.Empty
        Dim mCmd As New System.Data.OleDb.OleDbCommand
        Dim mConnection As System.Data.OleDb.OleDbConnection = Nothing
        Dim objReader3 As System.Data.OleDb.OleDbDataReader = Nothing
        Dim mConnString2 As String = String.Empty
        Dim mCmd2 As New System.Data.OleDb.OleDbCommand
        Dim mConnection2 As System.Data.OleDb.OleDbConnection = Nothing
        Dim objReader As System.Data.OleDb.OleDbDataReader = Nothing
        Try
            ' Concatenating String.Empty does not change the text. An empty or missing path makes
            ' Directory.Exists return False, so the export stops before any file is touched.
            If System.IO.Directory.Exists(String.Empty & PathBox.Text & String.Empty) = False Then
                MessageBox.Show("Pasta dos arquivos não seleccionada/inexistente!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                PathBox.Focus()
                Exit Sub
            End If

            FilesE = Nothing
            FileE = Nothing

            ' obter lista de ficheiros da pasta
            FilesE = System.IO.Directory.GetFiles(String.Empty & PathBox.Text & "\", "ecft.dbf")
            If FilesE.Length = 0 Then
                MessageBox.Show("Pasta dos arquivos duvidosa/inexistente!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                PathBox.Focus()
                Exit Sub
            End If
            ' This second check repeats the requirement with the literal file path. Both this
            ' check and the GetFiles check must pass before anything is read.
            If System.IO.File.Exists(String.Empty & PathBox.Text & "\ecft.dbf") = False Then
                MessageBox.Show("Pasta dos arquivos duvidosa/inexistente!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                PathBox.Focus()
                Exit Sub
            End If

            ' The target folder name is the last segment of the source path. For example,
            ' "D:\dados\EMP001" has its last backslash at index 8, so the start is 9 and the
            ' length is 15 - 9 = 6, which gives "EMP001". A path ending in a backslash produces an
            ' empty name.
            DriveStartLen = PathBox.Text.LastIndexOf("\") + 1
            DriveLength = PathBox.Text.Length - DriveStartLen

            DesignDrive = PathBox.Text.Substring(DriveStartLen, DriveLength)

            ' FreeFile returns a file number that is not in use, so this short open cannot collide
            ' with any other file the program has open.
            NumFicheiro = FreeFile()
            ' Only record 1 is read, with the record length taken from the structure itself. Its
            ' SubjectName is used for the confirmation prompt and for the first setup command.
            FileOpen(NumFicheiro, PathBox.Text & "\ecft.dbf", OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(Sujeito))
            FileGet(NumFicheiro, RSujeito, 1)
            Sujeito = CType(RSujeito, ReportDataBridge.SubjectRecord)
            FileClose(NumFicheiro)

            Dim vet(4) As String
            vet(0) = "Ficheiro: "
            vet(1) = DesignDrive
            vet(2) = " Empresa: "
            vet(3) = Sujeito.SubjectName.Trim
            vet(4) = " - Confirma ?"
            ' Answering No exits before any folder or file is created, so a cancelled export
            ' leaves no trace.
            If MessageBox.Show(String.Concat(vet), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' If a folder with the same name already exists, the user may choose an
                ' alternative EMP folder or cancel. The existing folder is never reused or
                ' overwritten.
                If Directory.Exists(ReportDataBridge.ExportFolder & "\" & DesignDrive) Then
                    Dim vet2(4) As String
                    vet2(0) = "Já existe uma base de dados criada com o nome: "
                    vet2(1) = DesignDrive
                    vet2(2) = StringResources.GetString(587032572)
                    vet2(3) = DesignDrive
                    vet2(4) = StringResources.GetString(587031666)
                    If MessageBox.Show(String.Concat(vet2), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The user gets at most three attempts at a three-digit code. An empty
                        ' answer, which is what InputBox returns on Cancel, exits immediately.
                        For i = 1 To 3
                            NumeroEmp = InputBox("Qual o seu número? (3 números)", "Número")
                            If NumeroEmp.Length = 0 Then
                                ' sair
                                Exit Sub
                            End If
                            ' validar caracteres
                            If NumeroEmp.Length <> 3 Or Not IsNumeric(NumeroEmp) Then
                                ' An invalid code only shows this message, and the loop goes on to
                                ' the next attempt.
                                MessageBox.Show("Código inválido (devem ser 3 caracteres numéricos).", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                ' For example, the input "042" gives the folder name "EMP042". If
                                ' that folder does not exist yet, Exit For keeps the counter at 3
                                ' or below.
                                DesignDrive = "EMP" & NumeroEmp
                                ' verificar existência. se não existe criar
                                If Directory.Exists(ReportDataBridge.ExportFolder & "\" & DesignDrive) = False Then
                                    ' sair do ciclo
                                    Exit For
                                End If
                                ' já existe
                                MessageBox.Show("Já existe uma base de dados com o código " & DesignDrive & " indicado.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' A valid code whose folder already exists ends the export at
                                ' once, without offering another attempt.
                                Exit Sub
                            End If
                        Next
                        ' When all three attempts are invalid, the For loop runs to completion and
                        ' leaves the counter at 4, so only that case reaches this exit.
                        If i > 3 Then
                            Exit Sub
                        End If
                        ' criar nova directoria
                        Directory.CreateDirectory(ReportDataBridge.ExportFolder & "\" & DesignDrive)
                    Else
                        ' Declining the alternative-folder question stops the export while the
                        ' existing folder stays untouched.
                        Exit Sub
                    End If
                Else
                    ' criar nova directoria
                    Directory.CreateDirectory(ReportDataBridge.ExportFolder & "\" & DesignDrive)
                End If
            Else
                ' This is where a No answer to the first confirmation ends the handler. The
                ' Finally block still restores the cursors.
                Exit Sub
            End If

            ' copiar as bases de dados para a nova directoria
            File.Copy(ReportDataBridge.ExportFolder & "\empresa.dbf", ReportDataBridge.ExportFolder & "\" & DesignDrive & "\empresa.dbf")
            File.Copy(ReportDataBridge.ExportFolder & "\Parametros.dbf", ReportDataBridge.ExportFolder & "\" & DesignDrive & "\Parametros.dbf")

            ' From here on, every empresa.dbf write goes to the copy inside the new folder, never
            ' to the template at the root.
            PathDataFileCriptoES = ReportDataBridge.ExportFolder & "\" & DesignDrive & "\empresa.dbf"
            ' The connection string is the copied file path placed between two StringResources
            ' texts. The same pattern is used for every database opened in this handler.
            mConnString = StringResources.GetString(587013842) & PathDataFileCriptoES & StringResources.GetString(587013998)

            'abrir ligação à BD Access
            mConnection = New System.Data.OleDb.OleDbConnection(mConnString)
            mConnection.Open()

            mCmd.Connection = mConnection
            ' Folder name and company name both pass through the same Replace, using two
            ' StringResources texts, before being embedded in the command text. Category, sub-code
            ' and account descriptions get the same treatment further down.
            mCmd.CommandText = StringResources.GetString(587031841) & Replace(DesignDrive, StringResources.GetString(587013677), StringResources.GetString(587010725)) & StringResources.GetString(587031811) & Replace(Sujeito.SubjectName.Trim, StringResources.GetString(587013677), StringResources.GetString(587010725)) & StringResources.GetString(587031829)
            ' ExecuteNonQuery returns the number of affected rows. Zero is treated as failure, and
            ' the export stops with the new folder left as it is.
            If mCmd.ExecuteNonQuery() = 0 Then
                MessageBox.Show(StringResources.GetString(587032048), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If mConnection.State = ConnectionState.Open Then
                    mConnection.Close()
                End If
                Exit Sub
            End If

            ' This is the second setup command on the same connection. It follows the same rule:
            ' zero affected rows closes the connection and ends the export.
            mCmd.CommandText = StringResources.GetString(587031986)
            If mCmd.ExecuteNonQuery() = 0 Then
                MessageBox.Show(StringResources.GetString(587031966), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If mConnection.State = ConnectionState.Open Then
                    mConnection.Close()
                End If
                Exit Sub
            End If

            ' This is the third setup command. All three must affect at least one row before any
            ' source data is read.
            mCmd.CommandText = StringResources.GetString(587031085)
            If mCmd.ExecuteNonQuery() = 0 Then
                MessageBox.Show(StringResources.GetString(587031063), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If mConnection.State = ConnectionState.Open Then
                    mConnection.Close()
                End If
                Exit Sub
            End If

            ' The UI refresh is repeated between stages because the loops below block the message
            ' loop. StatusLabel becomes visible here and is hidden again only in Finally.
            System.Windows.Forms.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            MainForm2.Cursor = Cursors.WaitCursor
            StatusLabel.Visible = True
            Me.Refresh()
            MainForm2.Refresh()

            ' The category lookup file is deleted first, so each export starts from an empty
            ' mapping. WriteCodeText appends, so a stale file would otherwise keep old entries.
            If File.Exists(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205)) Then
                File.Delete(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205))
            End If

            FLAGDADOS = FreeFile()
            ' Opening in Random mode with no real record length and closing at once creates the
            ' empty file. The WriteCodeText calls below need an existing file so they can measure
            ' its length.
            FileOpen(FLAGDADOS, ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Default, -1)
            FileClose(FLAGDADOS)

            ' Eight fixed (code, key) pairs are written first. Because WriteCodeText appends and
            ' ReadCodeText takes the first match, these entries come before any category generated
            ' below.
            WriteCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), StringResources.GetString(587031227), StringResources.GetString(587031174))
            WriteCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), StringResources.GetString(587031187), StringResources.GetString(587031198))
            WriteCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), StringResources.GetString(587031403), StringResources.GetString(587031414))
            WriteCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), StringResources.GetString(587031363), StringResources.GetString(587031374))
            WriteCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), StringResources.GetString(587031387), StringResources.GetString(587031334))
            WriteCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), StringResources.GetString(587031347), StringResources.GetString(587031358))
            WriteCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), StringResources.GetString(587031307), StringResources.GetString(587031318))
            WriteCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), StringResources.GetString(587031523), StringResources.GetString(587031534))

            ' The counter is incremented before use, so the first accepted category gets key 9.
            CHave = 8
            ' There are six numbered category files, 0 to 5. The file index plus one is stored
            ' with each row and becomes the first character of the generated code.
            For i = 0 To 5
                NumFicheiro = FreeFile()
                ' A file is opened only if it exists and is non-empty. Missing or zero-length
                ' numbered files are skipped without any message.
                If File.Exists(PathBox.Text & StringResources.GetString(587031547) & CStr(i) & StringResources.GetString(587031494)) AndAlso FileLen(PathBox.Text & StringResources.GetString(587031547) & CStr(i) & StringResources.GetString(587031494)) > 0 Then
                    FileOpen(NumFicheiro, PathBox.Text & StringResources.GetString(587031547) & CStr(i) & StringResources.GetString(587031494), OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(RCategoria))
                    Reg = 1
                    ' Reg is the 1-based record number. EOF becomes True once the last record has
                    ' been read, so this Do...Loop Until reads every record exactly once.
                    Do
                        FileGet(NumFicheiro, RCategoria, Reg)
                        Categoria = CType(RCategoria, ReportDataBridge.CategoryEntry)
                        CodItem = Categoria.CategoryOrder
                        DescItem = Categoria.CategoryName.Trim
                        ' The codes 5001 to 5005, 3004 and 6008 are skipped. For example, 5003
                        ' gets no row and no mapping, while 5006 and 3005 both pass.
                        If (CodItem < 5001 Or CodItem > 5005) And Not (CodItem = 3004) And Not (CodItem = 6008) Then
                            CHave = CHave + 1
                            ' This inserts one category row into empresa.dbf: the file index plus
                            ' one, the new key and the description after Replace.
                            mCmd.CommandText = StringResources.GetString(587031505) & CStr(i + 1) & StringResources.GetString(587009935) & CStr(CHave) & StringResources.GetString(587007948) & Replace(DescItem, StringResources.GetString(587013677), StringResources.GetString(587010725)) & StringResources.GetString(587008435)
                            If mCmd.ExecuteNonQuery() = 0 Then
                                MessageBox.Show(StringResources.GetString(587031432), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' A failed insert ends the whole export. Finally closes
                                ' mConnection and restores the cursors.
                                Exit Sub
                            End If
                            ' The generated code is the file index plus one followed by the
                            ' formatted key. ReadCodeNumber later drops that first character and
                            ' parses the next five as the parent key, so the format must produce
                            ' at least five characters.
                            CodigoCat = CStr(i + 1) & Format(CHave, StringResources.GetString(587030619))
                            ' The mapping is keyed by the formatted source CategoryOrder.
                            ' Sub-codes and ledger lines later find their category through this
                            ' entry.
                            WriteCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), Format(CodItem, StringResources.GetString(587030567)), CodigoCat)
                        End If
                        Reg = Reg + 1
                    Loop Until EOF(NumFicheiro)
                    FileClose(NumFicheiro)
                End If
            Next

            System.Windows.Forms.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            MainForm2.Cursor = Cursors.WaitCursor
            StatusLabel.Visible = True
            Me.Refresh()
            MainForm2.Refresh()

            ' The sub-code lookup file is cleared and recreated in the same way as the category
            ' file, so the mapping holds only entries from this run.
            If File.Exists(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578)) Then
                File.Delete(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578))
            End If

            FLAGTEMPO = FreeFile()
            FileOpen(FLAGTEMPO, ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578), OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Default, -1)
            FileClose(FLAGTEMPO)

            ' Three fixed (code, key) pairs are seeded before the generated ones. ReadRecordText
            ' returns the first match, so these take precedence over any later duplicate.
            WriteRecordText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578), StringResources.GetString(587030536), StringResources.GetString(587030552))
            WriteRecordText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578), StringResources.GetString(587030763), StringResources.GetString(587030779))
            WriteRecordText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578), StringResources.GetString(587030734), StringResources.GetString(587030750))

            ' The sub-code counter starts at 2 and is incremented before use, so the first
            ' sub-code gets 3. Like the category key, it runs on across all six files.
            ContadorSub = 2
            For i = 0 To 5
                NumFicheiro = FreeFile()
                ' The six numbered sub-code files use their own StringResources prefix but the
                ' same suffix as the category files. Missing or empty ones are skipped.
                If File.Exists(PathBox.Text & StringResources.GetString(587030705) & CStr(i) & StringResources.GetString(587031494)) AndAlso FileLen(PathBox.Text & StringResources.GetString(587030705) & CStr(i) & StringResources.GetString(587031494)) > 0 Then
                    FileOpen(NumFicheiro, PathBox.Text & StringResources.GetString(587030705) & CStr(i) & StringResources.GetString(587031494), OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(RValor))
                    Reg = 1
                    Do
                        FileGet(NumFicheiro, RValor, Reg)
                        Valor = CType(RValor, ReportDataBridge.AmountRecord)
                        ' The record's Amount field, converted to Long, serves as the sub-code
                        ' identifier. Its leading digits name the parent category.
                        CodItem = CLng(Valor.Amount)
                        ' Only the code 300200009 triggers an extra message pump here. Nothing
                        ' else about that record is treated differently.
                        If CodItem = 300200009 Then
                            System.Windows.Forms.Application.DoEvents()
                        End If
                        DescItem = Valor.AmountNote.Trim
                        ' The three codes 100000, 300400007 and 600800035 get neither a row nor a
                        ' mapping entry.
                        If Not (CodItem = 100000) And Not (CodItem = 300400007) And Not (CodItem = 600800035) Then
                            ContadorSub = ContadorSub + 1
                            ' Str puts a leading space before a positive number, so Substring(0,
                            ' 5) keeps the space plus four digits. For example, 300200009 becomes
                            ' " 300200009", then " 3002", which the trimmed compare matches
                            ' against category 3002. A parent that is not found yields 0.
                            CodigoPai = ReadCodeNumber(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), Str(CodItem).Substring(0, 5))
                            ' The row carries the file index plus one, the parent category key and
                            ' the new sub-code number, with the description after Replace.
                            mCmd.CommandText = StringResources.GetString(587030716) & CStr(i + 1) & StringResources.GetString(587009935) & CStr(CodigoPai) & StringResources.GetString(587009935) & CStr(ContadorSub) & StringResources.GetString(587007948) & Replace(DescItem, StringResources.GetString(587013677), StringResources.GetString(587010725)) & StringResources.GetString(587008435)
                            If mCmd.ExecuteNonQuery() = 0 Then
                                MessageBox.Show(StringResources.GetString(587030910), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            ' The sub-code's own generated code is the file index plus one, the
                            ' formatted parent key and the formatted counter, concatenated.
                            CodigoSub = CStr(i + 1) & Format(CodigoPai, StringResources.GetString(587030619)) & Format(ContadorSub, StringResources.GetString(587030802))
                            ' The mapping stores the formatted source code against the generated
                            ' code. Movements, valuations, accounts, balances and report rows all
                            ' translate their codes through it.
                            WriteRecordText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578), Format(CodItem, StringResources.GetString(587030815)), CodigoSub)
                        End If
                        Reg = Reg + 1
                    Loop Until EOF(NumFicheiro)
                    FileClose(NumFicheiro)
                End If
            Next

            ' The setup connection is closed here because mConnection is reassigned to a new
            ' per-year database for each movement file below.
            If mConnection.State = ConnectionState.Open Then
                mConnection.Close()
            End If

            FilesE = Nothing
            FileE = Nothing
            ' This is the same ecft.dbf match as before. Each match gets its own database, named
            ' from four characters of its path.
            FilesE = System.IO.Directory.GetFiles(PathBox.Text, "ecft.dbf")
            For Each FileE In FilesE
                System.Windows.Forms.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                MainForm2.Cursor = Cursors.WaitCursor
                StatusLabel.Visible = True
                Me.Refresh()
                MainForm2.Refresh()
                ' A zero-length file produces no per-year database at all.
                If FileLen(FileE) > 0 Then
                    ' The year is the four characters just before the last occurrence of a
                    ' StringResources marker in the path. These characters go into both the copied
                    ' file name and later lookups by valuation year.
                    AnoFicheiro = FileE.Substring(FileE.LastIndexOf(StringResources.GetString(587009927)) - 4, 4)
                    ' A fresh per-year database is copied from a template at the ExportFolder
                    ' root. File.Copy throws if that year's file already exists, and the outer
                    ' handler would then end the export.
                    File.Copy(ReportDataBridge.ExportFolder & StringResources.GetString(587018932), ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587020237) & AnoFicheiro & StringResources.GetString(587020251))
                    PathDataFileCriptoES = ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587020237) & AnoFicheiro & StringResources.GetString(587020251)
                    mConnString = StringResources.GetString(587013842) & PathDataFileCriptoES & StringResources.GetString(587013998)
                    mConnection = New System.Data.OleDb.OleDbConnection(mConnString)
                    mConnection.Open()
                    mCmd.Connection = mConnection
                    ' Both commands share the per-year connection here: mCmd2 runs the lookup and
                    ' mCmd runs the insert.
                    mCmd2.Connection = mConnection

                    FLAGTRAB = FreeFile()
                    ' The movement records are read with the length of the TransactionRecord
                    ' structure.
                    FileOpen(FLAGTRAB, FileE, OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(Movimento))
                    Reg = 1
                    Do
                        FileGet(FLAGTRAB, RMovimento, Reg)
                        Movimento = CType(RMovimento, ReportDataBridge.TransactionRecord)
                        ' The lookup matches an existing row by the movement's TransactionRate.
                        ' When a row is found, its key is reused, so movements with the same rate
                        ' share one key.
                        mCmd2.CommandText = StringResources.GetString(587031023) & CStr(Movimento.TransactionRate) & String.Empty
                        objReader = mCmd2.ExecuteReader()
                        If objReader.HasRows Then
                            objReader.Read()
                            CHaveMov = CLng(objReader(StringResources.GetString(587030998)))
                        Else
                            ' With no match, a new key comes from
                            ' DatabaseHelpers.GenerateUniqueId.
                            CHaveMov = DatabaseHelpers.GenerateUniqueId()
                        End If
                        ' The reader is closed before the next record reuses objReader for another
                        ' lookup.
                        If Not objReader.IsClosed Then
                            objReader.Close()
                        End If
                        ' The movement code is translated through the sub-code mapping. An
                        ' unmapped code gives an empty string, and the row is still inserted with
                        ' it.
                        CodigoConta = ReadRecordText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578), Movimento.TransactionCode)
                        ' And binds tighter than Or. A movement is therefore skipped when its rate
                        ' converts to 0, or when both debit and credit are 0. Only the Else branch
                        ' writes anything.
                        If CInt(Movimento.TransactionRate) = 0 Or Movimento.DebitAmount = 0 And Movimento.CreditAmount = 0 Then
                        Else
                            ' CStr formats amounts using the current culture. Each amount
                            ' therefore passes through a Replace of one StringResources text by
                            ' another before entering the command. The memo has the first of those
                            ' texts removed outright.
                            mCmd.CommandText = StringResources.GetString(587030948) & CStr(CHaveMov) & StringResources.GetString(587009935) & CStr(Movimento.TransactionRate) & StringResources.GetString(587009935) & CStr(Movimento.TransactionType) & StringResources.GetString(587008996) & Format(Movimento.TransactionDate, StringResources.GetString(587010004)) & StringResources.GetString(587009006) & CodigoConta & StringResources.GetString(587009017) & Replace(Movimento.TransactionMemo.Trim, StringResources.GetString(587013677), String.Empty) & StringResources.GetString(587009973) & Replace(CStr(Movimento.DebitAmount), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(CStr(Movimento.CreditAmount), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944)
                            ' A failed movement insert closes the connection and the source file
                            ' and ends the whole export. Per-year files already written stay in
                            ' place.
                            If mCmd.ExecuteNonQuery() = 0 Then
                                MessageBox.Show(StringResources.GetString(587046465) & AnoFicheiro & StringResources.GetString(587046445), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                If mConnection.State = ConnectionState.Open Then
                                    mConnection.Close()
                                End If
                                FileClose(FLAGTRAB)
                                Exit Sub
                            End If
                        End If
                        Reg = Reg + 1
                    Loop Until EOF(FLAGTRAB)
                    ' The per-year connection is closed after each file, before the next iteration
                    ' reopens mConnection on another year's copy.
                    If mConnection.State = ConnectionState.Open Then
                        mConnection.Close()
                    End If
                    FileClose(FLAGTRAB)
                End If
            Next

            ' The valuation stage runs only if that source file exists and is non-empty. Its
            ' output goes to the Parametros.dbf copied into the new folder.
            If File.Exists(PathBox.Text & StringResources.GetString(587046631)) AndAlso FileLen(PathBox.Text & StringResources.GetString(587046631)) > 0 Then
                PathDataFileCriptoES = ReportDataBridge.ExportFolder & "\" & DesignDrive & "\Parametros.dbf"
                mConnString = StringResources.GetString(587013842) & PathDataFileCriptoES & StringResources.GetString(587013998)
                mConnection = New System.Data.OleDb.OleDbConnection(mConnString)
                mConnection.Open()
                mCmd.Connection = mConnection

                FLAGARTIGOS = FreeFile()
                ' The valuation file stays open for the whole stage. Each exit path below closes
                ' it before leaving.
                FileOpen(FLAGARTIGOS, PathBox.Text & StringResources.GetString(587046631), OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(Avaliacao))
                Reg = 1
                Do
                    FileGet(FLAGARTIGOS, RAvaliacao, Reg)
                    Avaliacao = CType(RAvaliacao, ReportDataBridge.ValuationRecord)
                    ' A record with no matching row links its details to no parent, not to the last one.
                    CHaveSaldo = 0
                    ' Each valuation record picks its per-year database from the year of its
                    ' ValuationDate. That file must have been created by the movement stage, or
                    ' Open fails.
                    AnoFicheiro = CStr(Avaliacao.ValuationDate.Year)
                    PathDataFile2 = ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587020237) & AnoFicheiro & StringResources.GetString(587020251)
                    mConnString2 = StringResources.GetString(587013842) & PathDataFile2 & StringResources.GetString(587013998)
                    mConnection2 = New System.Data.OleDb.OleDbConnection(mConnString2)
                    mConnection2.Open()
                    mCmd2.Connection = mConnection2
                    ' The item code is translated through the sub-code mapping. The same
                    ' translated code is used for the header lookup and for all five detail
                    ' lookups.
                    CodigoConta = ReadRecordText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578), Avaliacao.ItemCode)
                    ' The lookup filters by translated code and valuation date, using the same
                    ' date format as the inserts.
                    mCmd2.CommandText = StringResources.GetString(587037258) & CodigoConta & StringResources.GetString(587046648) & Format(Avaliacao.ValuationDate, StringResources.GetString(587010004)) & StringResources.GetString(587017293)
                    objReader = mCmd2.ExecuteReader()
                    If objReader.HasRows Then
                        Do While objReader.Read()
                            ' The first row whose field minus UnitPrice times UnitCost is below 1
                            ' is taken. For example, 100 - 10 × 9.95 = 0.5 qualifies. Negative
                            ' differences also qualify.
                            If CDbl(objReader(StringResources.GetString(587007039))) - CDbl(Avaliacao.UnitPrice) * CDbl(Avaliacao.UnitCost) < 1 Then
                                ' The header row in Parametros.dbf records the date, the code,
                                ' both price figures and the key of the matched per-year row.
                                mCmd.CommandText = StringResources.GetString(587008722) & Format(Avaliacao.ValuationDate, StringResources.GetString(587010004)) & StringResources.GetString(587008875) & CodigoConta & StringResources.GetString(587009973) & Replace(CStr(Avaliacao.UnitPrice), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(CStr(Avaliacao.UnitCost), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & CStr(CLng(objReader(StringResources.GetString(587030998)))) & StringResources.GetString(587009944)
                                If mCmd.ExecuteNonQuery() = 0 Then
                                    MessageBox.Show(StringResources.GetString(587046606), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    If mConnection.State = ConnectionState.Open Then
                                        mConnection.Close()
                                    End If
                                    If mConnection2.State = ConnectionState.Open Then
                                        mConnection2.Close()
                                    End If
                                    FileClose(FLAGARTIGOS)
                                    Exit Sub
                                End If
                                ' The just-inserted header's key is read back on the Parametros
                                ' connection by the matched row's key. It is kept as the parent
                                ' key for this record's detail rows.
                                mCmd.CommandText = StringResources.GetString(587046764) & CStr(CLng(objReader(StringResources.GetString(587030998)))) & String.Empty
                                objReader3 = mCmd.ExecuteReader()
                                objReader3.Read()
                                CHaveSaldo = CLng(objReader3(StringResources.GetString(587012724)))
                                objReader3.Close()
                                ' Only one header is written per valuation record. The remaining
                                ' rows of the reader are ignored.
                                Exit Do
                            End If
                        Loop
                    End If
                    If Not objReader.IsClosed Then
                        objReader.Close()
                    End If
                    ' The header's year connection is closed before the slot loop, because each
                    ' slot may open a different year's file.
                    If mConnection2.State = ConnectionState.Open Then
                        mConnection2.Close()
                    End If

                    ' The five slots pair one date with one value and one rate. For example, slot
                    ' 0 is PurchaseDate with OpeningValue and TaxRate.
                    For i = 0 To 4
                        Select Case i
                            Case 0
                                DataNova(i) = Avaliacao.PurchaseDate
                                TMPARRAY(i) = Avaliacao.OpeningValue
                                TMPARRAY2(i) = Avaliacao.TaxRate
                            Case 1
                                DataNova(i) = Avaliacao.ReceiptDate
                                TMPARRAY(i) = Avaliacao.ClosingValue
                                TMPARRAY2(i) = Avaliacao.DiscountRate
                            Case 2
                                DataNova(i) = Avaliacao.ExpiryDate
                                TMPARRAY(i) = Avaliacao.MinimumStock
                                TMPARRAY2(i) = Avaliacao.MarginRate
                            Case 3
                                DataNova(i) = Avaliacao.CountDate
                                TMPARRAY(i) = Avaliacao.MaximumStock
                                TMPARRAY2(i) = Avaliacao.FreightCost
                            Case 4
                                DataNova(i) = Avaliacao.AdjustmentDate
                                TMPARRAY(i) = Avaliacao.ReorderLevel
                                TMPARRAY2(i) = Avaliacao.HandlingCost
                        End Select
                        ' A slot is used only when its value is above zero. A zero or negative
                        ' value skips both the year lookup and the insert.
                        If TMPARRAY(i) > 0 Then
                            AnoFicheiro = CStr(DataNova(i).Year)
                            PathDataFile2 = ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587020237) & AnoFicheiro & StringResources.GetString(587020251)
                            mConnString2 = StringResources.GetString(587013842) & PathDataFile2 & StringResources.GetString(587013998)
                            mConnection2 = New System.Data.OleDb.OleDbConnection(mConnString2)
                            mConnection2.Open()
                            mCmd2.Connection = mConnection2
                            ' This is the same lookup as the header, but against the database for
                            ' the slot date's year, using that date.
                            mCmd2.CommandText = StringResources.GetString(587037258) & CodigoConta & StringResources.GetString(587046648) & Format(DataNova(i), StringResources.GetString(587010004)) & StringResources.GetString(587017293)
                            objReader = mCmd2.ExecuteReader()
                            If objReader.HasRows Then
                                Do While objReader.Read()
                                    ' Int takes the floor of the field. A row with 0.7 gives 0 and
                                    ' is skipped, while 1.2 gives 1 and is used. Every qualifying
                                    ' row gets a detail row, not just the first.
                                    If Int(CDbl(objReader(StringResources.GetString(587006986)))) > 0 Then
                                        ' The detail row carries the slot's date, value and rate,
                                        ' the matched row's key, and CHaveSaldo. CHaveSaldo is 0
                                        ' when no header was written for this record.
                                        mCmd.CommandText = StringResources.GetString(587009842) & Format(DataNova(i), StringResources.GetString(587010004)) & StringResources.GetString(587009957) & CodigoConta & StringResources.GetString(587009973) & Replace(CStr(TMPARRAY(i)), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(CStr(TMPARRAY2(i)), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & CStr(CLng(objReader(StringResources.GetString(587030998)))) & StringResources.GetString(587009935) & CStr(CHaveSaldo) & StringResources.GetString(587009944)
                                        If mCmd.ExecuteNonQuery() = 0 Then
                                            MessageBox.Show(StringResources.GetString(587046749), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            If mConnection.State = ConnectionState.Open Then
                                                mConnection.Close()
                                            End If
                                            If mConnection2.State = ConnectionState.Open Then
                                                mConnection2.Close()
                                            End If
                                            FileClose(FLAGARTIGOS)
                                            Exit Sub
                                        End If
                                    End If
                                Loop
                            End If
                            ' The slot's reader and connection are closed before the next slot,
                            ' which may point mConnection2 at another year.
                            If Not objReader.IsClosed Then
                                objReader.Close()
                            End If
                            If mConnection2.State = ConnectionState.Open Then
                                mConnection2.Close()
                            End If
                        End If
                    Next
                    ' This close is a second guard: it runs even if no slot opened a connection,
                    ' leaving mConnection2 closed before the next record.
                    If mConnection2.State = ConnectionState.Open Then
                        mConnection2.Close()
                    End If
                    Reg = Reg + 1
                Loop Until EOF(FLAGARTIGOS)
                FileClose(FLAGARTIGOS)
                If mConnection.State = ConnectionState.Open Then
                    mConnection.Close()
                End If
            End If

            ' Each later stage has its own Try. An error there shows a message and moves on to the
            ' next stage, while only errors outside these blocks reach the outer handler.
            Try
                If File.Exists(PathBox.Text & StringResources.GetString(587046906)) AndAlso FileLen(PathBox.Text & StringResources.GetString(587046906)) > 0 Then
                    PathDataFileCriptoES = ReportDataBridge.ExportFolder & "\" & DesignDrive & "\empresa.dbf"
                    mConnString = StringResources.GetString(587013842) & PathDataFileCriptoES & StringResources.GetString(587013998)
                    mConnection = New System.Data.OleDb.OleDbConnection(mConnString)
                    mConnection.Open()
                    mCmd.Connection = mConnection
                    mCmd.CommandText = StringResources.GetString(587046860)
                    If mCmd.ExecuteNonQuery() = 0 Then
                        MessageBox.Show(StringResources.GetString(587046826), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        If mConnection.State = ConnectionState.Open Then
                            mConnection.Close()
                        End If
                        ' A failed preparatory command skips the rest of this stage only. The
                        ' following stages still run.
                        Exit Try
                    End If

                    FLAGMAT = FreeFile()
                    FileOpen(FLAGMAT, PathBox.Text & StringResources.GetString(587046906), OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(CodigoEnt))
                    Reg = 1
                    Do
                        FileGet(FLAGMAT, RCodigoEnt, Reg)
                        CodigoEnt = CType(RCodigoEnt, ReportDataBridge.CodeEntry)
                        ' Each code entry becomes one row, keyed by SortOrder, with the
                        ' description trimmed and stripped of a StringResources text.
                        mCmd.CommandText = StringResources.GetString(587015240) & CStr(CodigoEnt.SortOrder) & StringResources.GetString(587046011) & Replace(CodigoEnt.CodeDescription.Trim, StringResources.GetString(587013677), String.Empty) & StringResources.GetString(587008435)
                        If mCmd.ExecuteNonQuery() = 0 Then
                            ' From here on a failed insert only reports the entry and continues,
                            ' unlike the earlier stages, which ended the export.
                            MessageBox.Show(StringResources.GetString(587045958) & CodigoEnt.CodeDescription.Trim & StringResources.GetString(587009927), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Reg = Reg + 1
                    Loop Until EOF(FLAGMAT)
                    If mConnection.State = ConnectionState.Open Then
                        mConnection.Close()
                    End If
                    FileClose(FLAGMAT)
                End If
            Catch ex1 As Exception
                MessageBox.Show(StringResources.GetString(587045929) & ex1.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            Try
                If File.Exists(PathBox.Text & StringResources.GetString(587045889)) AndAlso FileLen(PathBox.Text & StringResources.GetString(587045889)) > 0 Then
                    PathDataFileCriptoES = ReportDataBridge.ExportFolder & "\" & DesignDrive & "\empresa.dbf"
                    mConnString = StringResources.GetString(587013842) & PathDataFileCriptoES & StringResources.GetString(587013998)
                    mConnection = New System.Data.OleDb.OleDbConnection(mConnString)
                    mConnection.Open()
                    mCmd.Connection = mConnection

                    FLAGGRUPOS = FreeFile()
                    FileOpen(FLAGGRUPOS, PathBox.Text & StringResources.GetString(587045889), OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(Linha))
                    Reg = 1
                    Do
                        FileGet(FLAGGRUPOS, RLinha, Reg)
                        Linha = CType(RLinha, ReportDataBridge.LedgerLineRecord)
                        ' A group row is written only when LineReference differs from the previous
                        ' record. This relies on records with the same reference being adjacent.
                        ' For example, references A, A, B, A give groups 1, 1, 2, 3.
                        If Linha.LineReference <> LinhaAnterior Then
                            LinhaAnterior = Linha.LineReference
                            ContadorLinhas = ContadorLinhas + 1
                            mCmd.CommandText = StringResources.GetString(587045904) & CStr(ContadorLinhas) & StringResources.GetString(587046011) & Replace(Linha.LineReference.Trim, StringResources.GetString(587013677), String.Empty) & StringResources.GetString(587008435)
                            If mCmd.ExecuteNonQuery() = 0 Then
                                MessageBox.Show(StringResources.GetString(587046084) & Linha.LineReference.Trim & StringResources.GetString(587009927), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If
                        ' The line code is translated through the category mapping. An unmapped
                        ' code gives an empty string, which is inserted as is.
                        CodigoCategoria = ReadCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), Linha.LineCode)
                        ' Each line row uses the current group counter, so it is linked to the
                        ' most recent group row written above.
                        mCmd.CommandText = StringResources.GetString(587046053) & CStr(ContadorLinhas) & StringResources.GetString(587007948) & CodigoCategoria & StringResources.GetString(587009017) & Replace(Linha.LineDescription.Trim, StringResources.GetString(587013677), String.Empty) & StringResources.GetString(587008435)
                        If mCmd.ExecuteNonQuery() = 0 Then
                            MessageBox.Show(StringResources.GetString(587046084) & Linha.LineDescription.Trim & StringResources.GetString(587009927), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Reg = Reg + 1
                    Loop Until EOF(FLAGGRUPOS)
                    If mConnection.State = ConnectionState.Open Then
                        mConnection.Close()
                    End If
                    FileClose(FLAGGRUPOS)
                End If
            Catch ex2 As Exception
                MessageBox.Show(StringResources.GetString(587046247) & ex2.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            Try
                If File.Exists(PathBox.Text & StringResources.GetString(587046270)) AndAlso FileLen(PathBox.Text & StringResources.GetString(587046270)) > 0 Then
                    PathDataFileCriptoES = ReportDataBridge.ExportFolder & "\" & DesignDrive & "\empresa.dbf"
                    mConnString = StringResources.GetString(587013842) & PathDataFileCriptoES & StringResources.GetString(587013998)
                    mConnection = New System.Data.OleDb.OleDbConnection(mConnString)
                    mConnection.Open()
                    mCmd.Connection = mConnection
                    mCmd.CommandText = StringResources.GetString(587046223)
                    If mCmd.ExecuteNonQuery() = 0 Then
                        MessageBox.Show(StringResources.GetString(587046192), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        If mConnection.State = ConnectionState.Open Then
                            mConnection.Close()
                        End If
                        Exit Try
                    End If

                    FLAGICONT = FreeFile()
                    ' The account records are read with the length of the AccountRecord structure.
                    ' A preparatory command must affect at least one row before any are read.
                    FileOpen(FLAGICONT, PathBox.Text & StringResources.GetString(587046270), OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(Conta))
                    Reg = 1
                    Do
                        FileGet(FLAGICONT, RConta, Reg)
                        Conta = CType(RConta, ReportDataBridge.AccountRecord)
                        ' The six slots pair a code, a text and two flags taken from the account
                        ' record's fields.
                        For i = 0 To 5
                            Select Case i
                                Case 0
                                    CDFARRAY(i) = Conta.DebitCode
                                    DESCARRAY(i) = Conta.Description
                                    TOARRAY(i) = Conta.IsActive
                                    TOFARRAY(i) = Conta.IsCarriedOver
                                Case 1
                                    CDFARRAY(i) = Conta.CreditCode
                                    DESCARRAY(i) = Conta.Comment
                                    TOARRAY(i) = Conta.IsLocked
                                    TOFARRAY(i) = Conta.IsApproved
                                Case 2
                                    CDFARRAY(i) = Conta.CostCenterCode
                                    DESCARRAY(i) = Conta.ReferenceText
                                    TOARRAY(i) = Conta.IsReconciled
                                    TOFARRAY(i) = Conta.IsPrinted
                                Case 3
                                    CDFARRAY(i) = Conta.ProjectCode
                                    DESCARRAY(i) = Conta.OwnerName
                                    TOARRAY(i) = Conta.IsPosted
                                    TOFARRAY(i) = Conta.IsExported
                                Case 4
                                    CDFARRAY(i) = Conta.PartnerCode
                                    DESCARRAY(i) = Conta.ContactName
                                    TOARRAY(i) = Conta.IsTaxable
                                    TOFARRAY(i) = Conta.IsDeleted
                                Case 5
                                    CDFARRAY(i) = Conta.DocumentCode
                                    DESCARRAY(i) = Conta.AddressLine
                                    TOARRAY(i) = Conta.IsForeign
                                    TOFARRAY(i) = Conta.IsMarked
                            End Select
                            ' Blank codes produce no row. An account therefore yields zero to six
                            ' rows, one per non-blank slot.
                            If CDFARRAY(i).Trim <> String.Empty Then
                                CodigoConta = ReadRecordText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578), CDFARRAY(i))
                                ' IIf evaluates both StringResources calls and returns an Object.
                                ' CStr turns the chosen text into the flag value for the row.
                                ZZZ = CStr(IIf(TOARRAY(i), StringResources.GetString(587013861), StringResources.GetString(587013879)))
                                ' The branch code is converted to Integer and formatted. It goes
                                ' into the row together with the account name, the translated
                                ' code, the slot text and the flag.
                                mCmd.CommandText = StringResources.GetString(587008280) & Format(CInt(Conta.BranchCode), StringResources.GetString(587046349)) & StringResources.GetString(587009017) & Replace(Conta.AccountName.Trim, StringResources.GetString(587013677), StringResources.GetString(587010725)) & StringResources.GetString(587009017) & CodigoConta & StringResources.GetString(587009017) & Replace(DESCARRAY(i).Trim, StringResources.GetString(587013677), StringResources.GetString(587010725)) & StringResources.GetString(587009017) & ZZZ & StringResources.GetString(587008435)
                                ' Unlike the balance stage, the row is inserted even if the code
                                ' translation returned an empty string.
                                If mCmd.ExecuteNonQuery() = 0 Then
                                    MessageBox.Show(StringResources.GetString(587046359), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            End If
                        Next
                        Reg = Reg + 1
                    Loop Until EOF(FLAGICONT)
                    FileClose(FLAGICONT)
                    If mConnection.State = ConnectionState.Open Then
                        mConnection.Close()
                    End If
                End If
            Catch ex3 As Exception
                MessageBox.Show(StringResources.GetString(587046334) & ex3.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            Try
                If File.Exists(PathBox.Text & StringResources.GetString(587046291)) AndAlso FileLen(PathBox.Text & StringResources.GetString(587046291)) > 0 Then
                    PathDataFileCriptoES = ReportDataBridge.ExportFolder & "\" & DesignDrive & "\empresa.dbf"
                    mConnString = StringResources.GetString(587013842) & PathDataFileCriptoES & StringResources.GetString(587013998)
                    mConnection = New System.Data.OleDb.OleDbConnection(mConnString)
                    mConnection.Open()
                    mCmd.Connection = mConnection

                    FLAGSALDOS = FreeFile()
                    FileOpen(FLAGSALDOS, PathBox.Text & StringResources.GetString(587046291), OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(Saldo))
                    Reg = 1
                    Do
                        FileGet(FLAGSALDOS, RSaldo, Reg)
                        Saldo = CType(RSaldo, ReportDataBridge.MonthlyBalanceRecord)
                        For i = 0 To 5
                            Select Case i
                                Case 0
                                    CDFARRAY(i) = Saldo.Code1
                                    DESCARRAY(i) = Saldo.Label1
                                    MONARRAY(i) = Saldo.Balance1
                                    MONFARRAY(i) = Saldo.Balance7
                                Case 1
                                    CDFARRAY(i) = Saldo.Code2
                                    DESCARRAY(i) = Saldo.Label2
                                    MONARRAY(i) = Saldo.Balance2
                                    MONFARRAY(i) = Saldo.Balance8
                                Case 2
                                    CDFARRAY(i) = Saldo.Code3
                                    DESCARRAY(i) = Saldo.Label3
                                    MONARRAY(i) = Saldo.Balance3
                                    MONFARRAY(i) = Saldo.Balance9
                                Case 3
                                    CDFARRAY(i) = Saldo.Code4
                                    DESCARRAY(i) = Saldo.Label4
                                    MONARRAY(i) = Saldo.Balance4
                                    MONFARRAY(i) = Saldo.Balance10
                                Case 4
                                    CDFARRAY(i) = Saldo.Code5
                                    DESCARRAY(i) = Saldo.Label5
                                    MONARRAY(i) = Saldo.Balance5
                                    MONFARRAY(i) = Saldo.Balance11
                                Case 5
                                    CDFARRAY(i) = Saldo.Code6
                                    DESCARRAY(i) = Saldo.Label6
                                    MONARRAY(i) = Saldo.Balance6
                                    MONFARRAY(i) = Saldo.Balance12
                            End Select
                        Next
                        ' Periods per year are turned into days per period. For example, 4 periods
                        ' become 90 days and 52 become 7. Any other count leaves 0. Twelve 30-day
                        ' periods make 360 days, while 26 × 14 and 52 × 7 make 364.
                        ZZ = 0
                        Select Case Saldo.FiscalYear
                            Case 1
                                ZZ = 360
                            Case 2
                                ZZ = 180
                            Case 4
                                ZZ = 90
                            Case 6
                                ZZ = 60
                            Case 12
                                ZZ = 30
                            Case 26
                                ZZ = 14
                            Case 52
                                ZZ = 7
                            Case 365
                                ZZ = 1
                        End Select
                        ' The header key comes from DatabaseHelpers.GenerateUniqueIdFromTable and
                        ' is reused for every detail row of this balance record.
                        RKEYSalv = DatabaseHelpers.GenerateUniqueIdFromTable()
                        mCmd.CommandText = StringResources.GetString(587045476) & CStr(RKEYSalv) & StringResources.GetString(587045377) & Format(Saldo.EndDate, StringResources.GetString(587010004)) & StringResources.GetString(587045386) & CStr(ZZ) & StringResources.GetString(587007948) & Replace(Saldo.AccountNumber.Trim, StringResources.GetString(587013677), StringResources.GetString(587010725)) & StringResources.GetString(587008435)
                        ' When the header insert affects no rows, all six detail rows of this
                        ' record are skipped.
                        If mCmd.ExecuteNonQuery() = 0 Then
                            MessageBox.Show(StringResources.GetString(587045399), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            For i = 0 To 5
                                If CDFARRAY(i).Trim <> String.Empty Then
                                    CodigoConta = ReadRecordText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578), CDFARRAY(i))
                                    ' Slots whose code has no mapping are skipped here, so only
                                    ' translated codes receive balance rows.
                                    If CodigoConta <> String.Empty Then
                                        ' Each detail row pairs one of the first six balance
                                        ' fields with the field six places later. For example,
                                        ' Balance1 goes with Balance7, and both amounts pass
                                        ' through the culture Replace.
                                        mCmd.CommandText = StringResources.GetString(587007958) & CStr(RKEYSalv) & StringResources.GetString(587045571) & CodigoConta & StringResources.GetString(587009017) & Replace(DESCARRAY(i).Trim, StringResources.GetString(587013677), StringResources.GetString(587010725)) & StringResources.GetString(587009973) & Replace(CStr(MONARRAY(i)), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) & Replace(CStr(MONFARRAY(i)), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944)
                                        If mCmd.ExecuteNonQuery() = 0 Then
                                            MessageBox.Show(StringResources.GetString(587045399), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        Reg = Reg + 1
                    Loop Until EOF(FLAGSALDOS)
                    FileClose(FLAGSALDOS)
                    If mConnection.State = ConnectionState.Open Then
                        mConnection.Close()
                    End If
                End If
            Catch ex4 As Exception
                MessageBox.Show(StringResources.GetString(587045590) & ex4.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            Try
                FilesE = Nothing
                FileE = Nothing
                ' The report-row files are found with a StringResources pattern. Each non-empty
                ' match gets its own database in the new folder.
                FilesE = System.IO.Directory.GetFiles(PathBox.Text, StringResources.GetString(587045546))
                System.Windows.Forms.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                MainForm2.Cursor = Cursors.WaitCursor
                StatusLabel.Visible = True
                Me.Refresh()
                MainForm2.Refresh()
                For Each FileE In FilesE
                    If FileLen(FileE) > 0 Then
                        ' The file name loses its last four characters. For example,
                        ' "C:\x\abc2020.dbf" has its last backslash at 4 and a length of 16, so
                        ' Substring(5, 7) gives "abc2020".
                        NomeFicheiro = FileE.Substring(FileE.LastIndexOf("\") + 1, FileE.Length - FileE.LastIndexOf("\") - 5)
                        ' The report and budget stages copy the same template and differ only in
                        ' the appended suffix. An existing target makes File.Copy throw, which
                        ' ends this stage.
                        File.Copy(ReportDataBridge.ExportFolder & StringResources.GetString(587023457), ReportDataBridge.ExportFolder & "\" & DesignDrive & "\" & NomeFicheiro & StringResources.GetString(587016711))
                        PathDataFileCriptoES = ReportDataBridge.ExportFolder & "\" & DesignDrive & "\" & NomeFicheiro & StringResources.GetString(587016711)
                        mConnString = StringResources.GetString(587013842) & PathDataFileCriptoES & StringResources.GetString(587013998)
                        mConnection = New System.Data.OleDb.OleDbConnection(mConnString)
                        mConnection.Open()
                        mCmd.Connection = mConnection

                        FLAGHOR = FreeFile()
                        ' The report rows are read with the length of the ReportRowRecord
                        ' structure.
                        FileOpen(FLAGHOR, FileE, OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(LinhaRel))
                        Reg = 1
                        Do
                            FileGet(FLAGHOR, RLinhaRel, Reg)
                            LinhaRel = CType(RLinhaRel, ReportDataBridge.ReportRowRecord)
                            ' The row code is translated through the sub-code mapping. An unmapped
                            ' code is inserted as an empty string.
                            CodigoConta = ReadRecordText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587030578), LinhaRel.RowCode)
                            ' Thirteen amount fields follow the translated code, each passing
                            ' through the culture Replace. Two separator texts from
                            ' StringResources alternate between groups of three.
                            mCmd.CommandText = StringResources.GetString(587025287) & CodigoConta & StringResources.GetString(587009973) &
                                Replace(CStr(LinhaRel.RowSubtotal), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(LinhaRel.RowBudget), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(LinhaRel.RowActual), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) &
                                Replace(CStr(LinhaRel.RowVariance), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(LinhaRel.RowPercent), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(LinhaRel.RowPrior), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) &
                                Replace(CStr(LinhaRel.RowBalance), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(LinhaRel.RowNet), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(LinhaRel.RowGross), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) &
                                Replace(CStr(LinhaRel.RowTax), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(LinhaRel.RowDiscount), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(LinhaRel.RowAdjustment), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) &
                                Replace(CStr(LinhaRel.RowAmount), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944)
                            ' A failed row is reported with the file name, and the loop goes on
                            ' with the next record.
                            If mCmd.ExecuteNonQuery() = 0 Then
                                MessageBox.Show(StringResources.GetString(587045558) & NomeFicheiro & StringResources.GetString(587046445), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            Reg = Reg + 1
                        Loop Until EOF(FLAGHOR)
                        If mConnection.State = ConnectionState.Open Then
                            mConnection.Close()
                        End If
                        FileClose(FLAGHOR)
                    End If
                Next
            Catch ex5 As Exception
                ' Any error closes the current report file and skips all remaining report files.
                ' The budget stage still runs.
                FileClose(FLAGHOR)
                MessageBox.Show(StringResources.GetString(587045532) & ex5.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            Try
                FilesE = Nothing
                FileE = Nothing
                ' The budget stage repeats the report stage with another StringResources pattern
                ' and suffix, and with BudgetRecord-sized reads.
                FilesE = System.IO.Directory.GetFiles(PathBox.Text, StringResources.GetString(587045749))
                System.Windows.Forms.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                MainForm2.Cursor = Cursors.WaitCursor
                StatusLabel.Visible = True
                Me.Refresh()
                MainForm2.Refresh()
                For Each FileE In FilesE
                    If FileLen(FileE) > 0 Then
                        ' The file name is derived in the same way as in the report stage, so both
                        ' stages assume a four-character extension including the dot.
                        NomeFicheiro = FileE.Substring(FileE.LastIndexOf("\") + 1, FileE.Length - FileE.LastIndexOf("\") - 5)
                        File.Copy(ReportDataBridge.ExportFolder & StringResources.GetString(587023457), ReportDataBridge.ExportFolder & "\" & DesignDrive & "\" & NomeFicheiro & StringResources.GetString(587017051))
                        PathDataFileCriptoES = ReportDataBridge.ExportFolder & "\" & DesignDrive & "\" & NomeFicheiro & StringResources.GetString(587017051)
                        mConnString = StringResources.GetString(587013842) & PathDataFileCriptoES & StringResources.GetString(587013998)
                        mConnection = New System.Data.OleDb.OleDbConnection(mConnString)
                        mConnection.Open()
                        mCmd.Connection = mConnection

                        FLAGAVE = FreeFile()
                        FileOpen(FLAGAVE, FileE, OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(Orcamento))
                        Reg = 1
                        Do
                            FileGet(FLAGAVE, ROrcamento, Reg)
                            Orcamento = CType(ROrcamento, ReportDataBridge.BudgetRecord)
                            ' Budget codes are translated through the category mapping, not the
                            ' sub-code mapping.
                            CodigoCategoria = ReadCodeText(ReportDataBridge.ExportFolder & "\" & DesignDrive & StringResources.GetString(587031205), Orcamento.BudgetCode)
                            ' Thirteen budget fields follow the translated code in the order
                            ' shown, each passing through the culture Replace.
                            mCmd.CommandText = StringResources.GetString(587024616) & CodigoCategoria & StringResources.GetString(587009973) &
                                Replace(CStr(Orcamento.BudgetFeb), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(Orcamento.BudgetMar), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(Orcamento.BudgetApr), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) &
                                Replace(CStr(Orcamento.BudgetMay), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(Orcamento.BudgetJun), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(Orcamento.BudgetJul), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) &
                                Replace(CStr(Orcamento.BudgetAug), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(Orcamento.BudgetSep), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(Orcamento.BudgetOct), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) &
                                Replace(CStr(Orcamento.BudgetNov), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(Orcamento.BudgetDec), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587045580) &
                                Replace(CStr(Orcamento.BudgetTotal), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) &
                                Replace(CStr(Orcamento.BudgetAmount), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944)
                            If mCmd.ExecuteNonQuery() = 0 Then
                                MessageBox.Show(StringResources.GetString(587045558) & NomeFicheiro & StringResources.GetString(587046445), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            Reg = Reg + 1
                        Loop Until EOF(FLAGAVE)
                        If mConnection.State = ConnectionState.Open Then
                            mConnection.Close()
                        End If
                        FileClose(FLAGAVE)
                    End If
                Next
            Catch ex6 As Exception
                ' A budget-stage error closes the current file and skips the rest of the budget
                ' files before the final message.
                FileClose(FLAGAVE)
                MessageBox.Show(StringResources.GetString(587045532) & ex6.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            ' The completion message appears whenever the outer Try finishes. This includes runs
            ' where inner stages reported errors and skipped work.
            MessageBox.Show(StringResources.GetString(587045697), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Erro: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        Finally
            ' alterar o pointer do rato
            Me.Cursor = Cursors.Default
            'neste form
            MainForm2.Cursor = Cursors.Default
            ' Finally runs on every exit from the Try, including each Exit Sub above. The cursors
            ' and StatusLabel are therefore always restored.
            Me.StatusLabel.Visible = False
            If objReader3 IsNot Nothing AndAlso Not objReader3.IsClosed Then objReader3.Close()
            If objReader IsNot Nothing AndAlso Not objReader.IsClosed Then objReader.Close()
            ' Both connections are closed when they exist. Close on an already closed
            ' OleDbConnection does nothing, so no state check is needed.
            If mConnection2 IsNot Nothing Then mConnection2.Close()
            If mConnection IsNot Nothing Then mConnection.Close()

        End Try
    End Sub

    ' Procura o código no ficheiro de correspondências e devolve o valor associado
    Function ReadRecordText(ByVal File As String, ByVal Comparar As String) As String
        Dim PFile As Integer = 0
        Dim Reg As Integer = 0
        ' Nothing assigned to a structure yields its default value. The boxed copy in R supplies
        ' the record length and receives each read.
        Dim PinAux As ReportDataBridge.BankCodeRecord = Nothing
        Dim R As ValueType = PinAux

        ' The result starts empty, so a missing code, an empty match and a read error all return
        ' an empty string.
        ReadRecordText = String.Empty
        Try
            PFile = FreeFile()
            ' The lookup file is opened with the BankCodeRecord length. This must match the length
            ' WriteRecordText used, or records would be read misaligned.
            FileOpen(PFile, File, OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(R))
            Reg = 1
            Do
                FileGet(PFile, R, Reg)
                PinAux = CType(R, ReportDataBridge.BankCodeRecord)
                ' Both sides are trimmed before comparing. Records are scanned from record 1, so
                ' the first matching entry wins and duplicates written later are never returned.
                If PinAux.BankCode.Trim = Comparar.Trim Then
                    ReadRecordText = PinAux.BranchNumber
                    Exit Do
                End If
                Reg += 1
            Loop Until EOF(PFile)

            FileClose(PFile)
        Catch myex As Exception
            ' On error the file is closed and a message is shown. The function then returns
            ' whatever was set, normally the empty string.
            FileClose(PFile)
            MessageBox.Show("Erro: " & myex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Function

    ' Procura o código no ficheiro de categorias e devolve o valor associado
    Function ReadCodeText(ByVal File As String, ByVal Comparar As String) As String
        Dim PFile As Integer = 0
        Dim Reg As Integer = 0
        ' This reads the category lookup file using the PeriodKey layout, the same layout
        ' WriteCodeText writes.
        Dim PinAux As ReportDataBridge.PeriodKey = Nothing
        Dim R As ValueType = PinAux

        ReadCodeText = String.Empty
        Try
            PFile = FreeFile()
            FileOpen(PFile, File, OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(R))
            Reg = 1
            Do
                FileGet(PFile, R, Reg)
                PinAux = CType(R, ReportDataBridge.PeriodKey)
                ' The scan runs from record 1, so the first entry whose trimmed YearCode equals
                ' the trimmed input decides the result.
                If PinAux.YearCode.Trim = Comparar.Trim Then
                    ReadCodeText = PinAux.MonthCode
                    Exit Do
                End If
                Reg += 1
            Loop Until EOF(PFile)

            FileClose(PFile)
        Catch myex As Exception
            FileClose(PFile)
            MessageBox.Show("Erro: " & myex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Function

    ' Procura o código no ficheiro de categorias e devolve a parte numérica do valor associado
    Function ReadCodeNumber(ByVal File As String, ByVal Comparar As String) As Long
        Dim PFile As Integer = 0
        Dim Reg As Integer = 0
        Dim PinAux As ReportDataBridge.PeriodKey = Nothing
        Dim R As ValueType = PinAux

        ' No result is assigned before the scan, so a code that is not found returns 0, the
        ' default Long value.
        Try
            PFile = FreeFile()
            FileOpen(PFile, File, OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(R))
            Reg = 1
            Do
                FileGet(PFile, R, Reg)
                PinAux = CType(R, ReportDataBridge.PeriodKey)
                If PinAux.YearCode.Trim = Comparar.Trim Then
                    ' The first character, which is the file index, is dropped and the next five
                    ' characters are parsed. For example, "112345" gives 12345. A shorter or
                    ' non-numeric code throws, which is reported, and the function returns 0.
                    ReadCodeNumber = CLng(PinAux.MonthCode.Substring(1, 5))
                    Exit Do
                End If
                Reg += 1
            Loop Until EOF(PFile)

            FileClose(PFile)
        Catch myex As Exception
            FileClose(PFile)
            MessageBox.Show("Erro: " & myex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Function

    ' Acrescenta um registo (código, valor) no fim do ficheiro de correspondências
    Sub WriteRecordText(ByVal File As String, ByVal ch As String, ByVal Chave As String)
        Dim T As Integer = 0
        Dim vai As Long
        Dim c As ReportDataBridge.BankCodeRecord = Nothing

        Try

            ' Localiza o fim de um ficheiro 
            Dim Tamanho_Info As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(File)
            ' The append position is the file length divided by the record length. CLng rounds the
            ' quotient. For example, 200 bytes of 40-byte records gives 5, so the new record is
            ' written as record 6, and an empty file gets record 1.
            vai = CLng(Tamanho_Info.Length / Len(c))

            T = FreeFile()
            ' The file is opened for writing only, with the record length of the structure.
            ' ReadRecordText must use the same length.
            FileOpen(T, File, OpenMode.Random, OpenAccess.Write, OpenShare.Default, Len(c))
            c.BankCode = ch
            c.BranchNumber = Chave
            ' Writing past the current last record extends the file by one record. No check for an
            ' existing code is made, so a repeated code adds a second entry that lookups never
            ' reach.
            FilePut(T, c, vai + 1)
            ' FileClose accepts an array of file numbers. Wrapping T in a one-element array closes
            ' just this file.
            Dim C1(0) As Integer
            C1(0) = T
            FileClose(C1)

        Catch EX As Exception
            ' The catch closes the same file number. If the failure came before FreeFile, T is
            ' still 0.
            Dim c1(0) As Integer
            c1(0) = T

            FileClose(c1)
            MessageBox.Show("Erro: " & EX.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    ' Acrescenta um registo (código, valor) no fim do ficheiro de categorias
    Sub WriteCodeText(ByVal File As String, ByVal ch As String, ByVal Chave As String)
        Dim T As Integer = 0
        Dim vai As Long
        Dim c As ReportDataBridge.PeriodKey = Nothing

        Try

            ' Localiza o fim de um ficheiro 
            Dim Tamanho_Info As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(File)
            ' The append position is computed as in WriteRecordText, but with the PeriodKey record
            ' length, the layout ReadCodeText and ReadCodeNumber expect.
            vai = CLng(Tamanho_Info.Length / Len(c))

            T = FreeFile()
            FileOpen(T, File, OpenMode.Random, OpenAccess.Write, OpenShare.Default, Len(c))
            c.YearCode = ch
            c.MonthCode = Chave
            ' The new (code, value) pair goes after the last existing record, so entries keep the
            ' order in which the export generated them.
            FilePut(T, c, vai + 1)
            Dim C1(0) As Integer
            C1(0) = T
            FileClose(C1)

        Catch EX As Exception
            Dim c1(0) As Integer
            c1(0) = T

            FileClose(c1)
            MessageBox.Show("Erro: " & EX.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    'Botao sair 
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Closing the form does not wait for or cancel anything, because the export runs
        ' synchronously inside the ProcessButton handler.
        Me.Close()

    End Sub

    'Botao ajuda
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowHelpButton.Click
        ' Both the help file and the topic id are StringResources texts, so a wrong entry there
        ' opens the wrong help rather than failing at compile time.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587045653))
    End Sub

    Private Sub ExportForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
