' Lists the spreadsheets found under the export folder, lets the user open one or create the first
' one, and passes the chosen file paths to the main editor form. CarregaGridExcel scans each year
' folder and adds one grid row per .pcc file, with the columns name, acronym, year and full path.
' On load, an empty grid leads to an offer to create a spreadsheet for the current year; otherwise
' the row saved in the registry as last opened is preselected. Opening a row sets the shared
' ReportDataBridge paths and DataAccess helpers, may ask for a password, fills MainForm2's year
' list and records the choice in the registry.
Option Strict On
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Public NotInheritable Class ProjectListForm

    ' Secção e chave do registo da última planilha aberta e tópico da ajuda (conteúdo desconhecido)
    Private Const sNomeUltimaPlanTrab As String = ""
    Private Const sNomeSecaoUltimoExercicio As String = ""
    Private Const STR_LINK_TELA_SELECIONA_PLANILHA As String = ""

#Region " Construtor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Métodos "

    ''' <summary>
    ''' Rebuilds the grid from disk. DataAccess.Connection and QueryGateway are replaced for each
    ''' folder, so after the loop they point at the last folder scanned. If a folder's Identificacao
    ''' table has no rows, its files get the name and acronym of the previous folder.
    ''' </summary>
    Public Sub CarregaGridExcel()
        Dim oDR As Data.OleDb.OleDbDataReader = Nothing
        Dim oFGridSelect As C1.Win.C1FlexGrid.C1FlexGrid

        Dim i As Integer, j As Integer
        Dim sDirAno As String
        Dim asDirs() As String
        Dim asFiles() As String
        Dim sArquivo As String
        Dim sNomeOrgano As String = String.Empty
        Dim sSiglaOrgano As String = String.Empty
        Dim sAno As String = String.Empty

        Try
            ' Only subfolders whose names start with "20" are treated as year folders.
            asDirs = Directory.GetDirectories(ReportDataBridge.ExportFolder, "20*")
            oFGridSelect = Me.ltwListaPlanilhas
            ' Setting the count to 1 keeps only the header row and drops all data rows.
            oFGridSelect.Rows.Count = 1

            ' Repainting is suspended during the bulk AddItem calls, and the previous Redraw value
            ' is restored after sorting.
            Dim bRedraw As Boolean = Me.ltwListaPlanilhas.Redraw
            oFGridSelect.Redraw = False

            For Each sDirAno In asDirs

                ReportDataBridge.CompanyName = sDirAno & "\" & ReportDataBridge.gsNomeArqBD & ".mdb"
                DataAccess.Connection = New DatabaseHelper(ReportDataBridge.CompanyName)

                ReportDataBridge.ReportFooter = sDirAno & "\" & ReportDataBridge.gsNomeArqConfig & ".mdb"
                DataAccess.QueryGateway = New DatabaseHelper(ReportDataBridge.ReportFooter)

                oDR = DataAccess.Connection.QueryReader("Select * from Identificacao")
                ' Only the first Identificacao row is read.
                If oDR.HasRows Then
                    oDR.Read()
                    sNomeOrgano = CStr(oDR("NomeEntidade"))
                    sSiglaOrgano = CStr(oDR("SiglaEntidade"))
                End If
                If Not oDR.IsClosed Then oDR.Close()
                DataAccess.Connection.CloseConnection()

                asFiles = Nothing
                sArquivo = Nothing
                asFiles = Directory.GetFiles(sDirAno, "*.pcc")

                For j = 0 To asFiles.Length - 1
                    sArquivo = asFiles(j)
                    ' The year comes from the four characters just before the last backslash,
                    ' which are the end of the parent folder name. For example, in
                    ' "C:\Exp\2023\a.pcc" the last backslash is followed by "a.pcc", and the four
                    ' characters before it are "2023".
                    sAno = sArquivo.Substring(sArquivo.LastIndexOf("\") - 4, 4)
                    ' The tab-separated values fill columns 0 to 3 in order. Other methods read
                    ' the year from column 2 and the path from column 3.
                    oFGridSelect.AddItem(sNomeOrgano & vbTab & sSiglaOrgano & vbTab & sAno & vbTab & sArquivo)
                Next
            Next
            ' The rows are sorted ascending by columns 0 through 2, which are name, acronym and
            ' year.
            oFGridSelect.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 0, 2)
            oFGridSelect.Redraw = bRedraw
            oFGridSelect = Nothing
        Catch oE As Exception
            MessageBox.Show(oE.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' ReportTitle is cleared and the main connection is closed on every exit, including
            ' after an error.
            ReportDataBridge.ReportTitle = String.Empty
            If DataAccess.Connection IsNot Nothing Then DataAccess.Connection.CloseConnection()
        End Try
    End Sub


    ''' <summary>
    ''' End terminates the whole application at once, not just this form.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        End
    End Sub

    Private Sub Seleciona_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, ReportDataBridge.gsNomeHelp, HelpNavigator.TopicId, CObj(STR_LINK_TELA_SELECIONA_PLANILHA))
        End If
    End Sub

    Private Sub Seleciona_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sAno As String = CStr(Now.Year)
        Dim i As Integer = 0

        Try
            CarregaGridExcel()
            ' A count of 1 means only the header row exists, so no .pcc file was found.
            If ltwListaPlanilhas.Rows.Count = 1 Then
                If MessageBox.Show("Nenhuma Planilha disponível. Deseja criar nova planilha?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim sNomeNovoFin As String = InputBox("Digite o nome desta nova planilha. Deve ter no minimo de 3 letras até 50.", "Criando Planilha", String.Empty)
                    ' A name shorter than 5 characters restarts the application, which runs this
                    ' load logic again.
                    If sNomeNovoFin.Length < 5 Then
                        MessageBox.Show("Você digitou um nome de planilha com menos de 5 letras que não é válido." & vbCrLf & _
                                        "Digite um nome válido, mais de 10 letras." & vbCrLf & _
                                        "Reiniciando...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Application.Restart()
                        Return
                    End If
                    If sNomeNovoFin.Length > 50 Then sNomeNovoFin = sNomeNovoFin.Substring(0, 50)
                    ' The new year folder is seeded by copying the template files from the export
                    ' folder root. The auxiliary template becomes the .pcc file, named gsNomeArqBD
                    ' plus the year. File.Copy throws if a target already exists, and the outer
                    ' Catch then shows the message.
                    Directory.CreateDirectory(ReportDataBridge.ExportFolder & "\" & sAno)
                    File.Copy(ReportDataBridge.ExportFolder & "\" & ReportDataBridge.gsNomeArqBD & ".mdb", ReportDataBridge.ExportFolder & "\" & sAno & "\" & ReportDataBridge.gsNomeArqBD & ".mdb")
                    File.Copy(ReportDataBridge.ExportFolder & "\" & ReportDataBridge.gsNomeArqAux & ".mdb", ReportDataBridge.ExportFolder & "\" & sAno & "\" & ReportDataBridge.gsNomeArqBD & sAno & ".pcc")
                    File.Copy(ReportDataBridge.ExportFolder & "\" & ReportDataBridge.gsNomeArqConfig & ".mdb", ReportDataBridge.ExportFolder & "\" & sAno & "\" & ReportDataBridge.gsNomeArqConfig & ".mdb")

                    ' These paths follow the same layout AtualizaDetalhesPlanilhaTrabalho builds
                    ' from a grid row, so the new spreadsheet opens just like an existing one.
                    ReportDataBridge.CompanyName = ReportDataBridge.ExportFolder & "\" & sAno & "\" & ReportDataBridge.gsNomeArqBD & ".mdb"
                    ReportDataBridge.ReportFooter = ReportDataBridge.ExportFolder & "\" & sAno & "\" & ReportDataBridge.gsNomeArqConfig & ".mdb"
                    ReportDataBridge.ReportTitle = ReportDataBridge.ExportFolder & "\" & sAno & "\" & ReportDataBridge.gsNomeArqBD & sAno & ".pcc"
                    ReportDataBridge.UserName = ReportDataBridge.gsNomePlanilha
                    ReportDataBridge.ReportHeader = sNomeNovoFin
                    ReportDataBridge.DataSourceName = sAno

                    ' The three helpers split the files: ActiveConnection uses the .pcc file,
                    ' Connection the main database and QueryGateway the configuration database.
                    DataAccess.ActiveConnection = New DatabaseHelper(ReportDataBridge.ReportTitle)
                    DataAccess.Connection = New DatabaseHelper(ReportDataBridge.CompanyName)
                    DataAccess.QueryGateway = New DatabaseHelper(ReportDataBridge.ReportFooter)

                    ' Success means exactly one row was affected. Apostrophes in the typed name
                    ' are doubled so it stays a valid SQL literal. UserName goes into the
                    ' entity-name column and the typed name into the acronym column.
                    If DataAccess.Connection.RunNonQuery("Insert into Identificacao (NomeEntidade,SiglaEntidade,Ano,DataInicio,MesRefMaxProcessado,NumPeriodosPorAno,NumFavorecidos,NumVencimentos,NumDescontos,Protecao,IP_Servidor,NumPort_Servidor,PathAplicativo,VersaoBD) values ('" & ReportDataBridge.UserName & "','" & sNomeNovoFin.Replace("'", "''") & "', " & Now.Year & ",'888', " & ReportDataBridge.VersaoBDConfig & ")", String.Empty) = 1 Then

                        My.Forms.MainForm2.Text = "Editor das Descrições da Séries de Datas: " & ReportDataBridge.ReportHeader

                        ' The year list holds only the new year, because this is the first
                        ' spreadsheet.
                        My.Forms.MainForm2.YearComboBox.Items.Clear()
                        My.Forms.MainForm2.YearComboBox.Items.Add(ReportDataBridge.DataSourceName)
                        My.Forms.MainForm2.YearComboBox.Text = ReportDataBridge.DataSourceName

                        MessageBox.Show("Planilha " & sNomeNovoFin & " criada com sucesso!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The added row uses the same four-column layout as the rows from
                        ' CarregaGridExcel.
                        ltwListaPlanilhas.AddItem(ReportDataBridge.UserName & vbTab & sNomeNovoFin & vbTab & sAno & vbTab & ReportDataBridge.ReportTitle)

                    Else
                        ' If the insert fails, or the user declines to create a spreadsheet, the
                        ' application ends.
                        MessageBox.Show("Falha no programa. Contacte Fornecedor do Software. O programa será encerrado!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End
                    End If
                Else
                    End
                End If
            Else
                ' Row 0 is the header, so the search starts at 1. The first row whose name and
                ' year match the saved registry values is selected. If none match, the grid's
                ' current row is left unchanged.
                For i = 1 To ltwListaPlanilhas.Rows.Count - 1
                    If CStr(ltwListaPlanilhas(i, 0)) = GetSetting("Financeiro", sNomeUltimaPlanTrab, "IDPlanilhaAberta", String.Empty) _
                    AndAlso CStr(ltwListaPlanilhas(i, 2)) = GetSetting("Financeiro", sNomeUltimaPlanTrab, sNomeSecaoUltimoExercicio, String.Empty) Then
                        ltwListaPlanilhas.Row = i
                        Exit For
                    End If
                Next
            End If
        Catch oErr As Exception
            MessageBox.Show(oErr.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    Private Sub ListaPlanilhas_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltwListaPlanilhas.SizeChanged
        With ltwListaPlanilhas
            ' Columns 0 and 2 each get a seventh of the width, and column 1 gets the rest minus 5
            ' pixels. For example, a width of 700 gives 100, 100 and 495. Column 3 keeps its own
            ' width.
            .Cols(0).Width = CInt(.Width / 7)
            .Cols(2).Width = CInt(.Width / 7)
            .Cols(1).Width = CInt(.Width - (.Width * 2 / 7) - 5)
        End With
    End Sub

    ''' <summary>
    ''' This handles DoubleClick. The header row is ignored, and any exception from opening the row
    ''' is discarded.
    ''' </summary>
    Private Sub ltwListaPlanilhas_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltwListaPlanilhas.DoubleClick
        Try
            If ltwListaPlanilhas.Row > 0 Then
                AtualizaDetalhesPlanilhaTrabalho(sender, e)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Handles the OK button and is also called by the double-click and Enter handlers. It turns
    ''' the selected row into shared paths and opens MainForm2.
    ''' </summary>
    Private Sub AtualizaDetalhesPlanilhaTrabalho(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim oRow As C1.Win.C1FlexGrid.Row
        Dim sDescricaoPlanilhaSelect As String = String.Empty

        Try
            With Me.ltwListaPlanilhas
                If .Row > 0 Then
                    ' Column 3 holds the full .pcc path.
                    ReportDataBridge.ReportTitle = CStr(Me.ltwListaPlanilhas.Item(Me.ltwListaPlanilhas.Row, 3))
                    ' The year in column 2 is the folder name under WorkFolder.
                    ReportDataBridge.CompanyName = ReportDataBridge.ExportFolder & "\" & CStr(ltwListaPlanilhas.Item(ltwListaPlanilhas.Row, 2)) & "\" & ReportDataBridge.gsNomeArqBD & ".mdb"
                    ReportDataBridge.ReportFooter = ReportDataBridge.ExportFolder & "\" & CStr(ltwListaPlanilhas.Item(ltwListaPlanilhas.Row, 2)) & "\" & ReportDataBridge.gsNomeArqConfig & ".mdb"
                    ReportDataBridge.UserName = CStr(ltwListaPlanilhas.Item(ltwListaPlanilhas.Row, 0))
                    ReportDataBridge.ReportHeader = CStr(ltwListaPlanilhas.Item(ltwListaPlanilhas.Row, 1))
                    ReportDataBridge.DataSourceName = CStr(ltwListaPlanilhas.Item(ltwListaPlanilhas.Row, 2))
                    ' Connection is created before the password check. ActiveConnection and
                    ' QueryGateway are created only after the check passes.
                    DataAccess.Connection = New DatabaseHelper(ReportDataBridge.CompanyName)
                    sDescricaoPlanilhaSelect = DataAccess.Connection.QueryString("Select DescricaoPlanilha From Identificacao")
                    ' A non-empty DescricaoPlanilha means the spreadsheet is protected. If the
                    ' password dialog is cancelled, all six bridge values are cleared and this
                    ' form stays open.
                    If sDescricaoPlanilhaSelect <> String.Empty Then
                        My.Forms.PasswordDialog.ShowDialog()
                        If My.Forms.PasswordDialog.DialogResult = Windows.Forms.DialogResult.Cancel Then
                            ReportDataBridge.ReportTitle = Nothing
                            ReportDataBridge.CompanyName = Nothing
                            ReportDataBridge.ReportFooter = Nothing
                            ReportDataBridge.UserName = Nothing
                            ReportDataBridge.ReportHeader = Nothing
                            ReportDataBridge.DataSourceName = Nothing
                            Return
                        End If
                    End If
                    DataAccess.ActiveConnection = New DatabaseHelper(ReportDataBridge.ReportTitle)
                    DataAccess.QueryGateway = New DatabaseHelper(ReportDataBridge.ReportFooter)

                    My.Forms.MainForm2.Text = "Editor das Descrições da Séries de Datas: " & ReportDataBridge.ReportHeader
                    My.Forms.MainForm2.YearComboBox.Items.Clear()

                    ' Every grid row with the same entity name adds its year, so the editor can
                    ' switch between that entity's years.
                    For Each oRow In ltwListaPlanilhas.Rows
                        If oRow.Index > 0 Then
                            If CStr(ltwListaPlanilhas(oRow.Index, 0)) = ReportDataBridge.UserName Then My.Forms.MainForm2.YearComboBox.Items.Add(CStr(ltwListaPlanilhas(oRow.Index, 2)))
                        End If
                    Next

                    My.Forms.MainForm2.YearComboBox.Text = ltwListaPlanilhas.Item(ltwListaPlanilhas.Row, 2).ToString
                    My.Forms.MainForm2.WindowState = FormWindowState.Maximized
                    My.Forms.MainForm2.Show()
                    ' Saves the same two registry values that Seleciona_Load compares to preselect
                    ' the row next time.
                    SaveSetting("Financeiro", sNomeUltimaPlanTrab, "IDPlanilhaAberta", CStr(ltwListaPlanilhas.Item(ltwListaPlanilhas.Row, 0)))
                    SaveSetting("Financeiro", sNomeUltimaPlanTrab, sNomeSecaoUltimoExercicio, CStr(ltwListaPlanilhas.Item(ltwListaPlanilhas.Row, 2)))
                    Me.Close()
                Else
                    MessageBox.Show("Selecione uma linha para prosseguir", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End With

        Catch oE As Exception
            MessageBox.Show(oE.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' NewProjectForm is shown modally with its exit and OK buttons disabled. Afterwards the grid
    ''' is reloaded so it includes any spreadsheet that form created.
    ''' </summary>
    Private Sub btnCria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCria.Click
        My.Forms.NewProjectForm.btnSair.Enabled = False
        My.Forms.NewProjectForm.btnOK.Enabled = False
        My.Forms.NewProjectForm.ShowDialog()
        CarregaGridExcel()
    End Sub

    Private Sub ListaPlanilhas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltwListaPlanilhas.Click
    End Sub

    Private Sub ltwListaPlanilhas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ltwListaPlanilhas.KeyDown
        Try
            ' Pressing Enter on a data row opens it, the same as a double-click.
            If e.KeyCode = Keys.Enter Then
                If ltwListaPlanilhas.Row > 0 Then
                    AtualizaDetalhesPlanilhaTrabalho(sender, e)
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub btnEdita_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdita.Click
        ' This button opens the same help topic as pressing F1 on the form.
        System.Windows.Forms.Help.ShowHelp(Me, ReportDataBridge.gsNomeHelp, HelpNavigator.TopicId, CObj(STR_LINK_TELA_SELECIONA_PLANILHA))
    End Sub

#End Region

End Class
