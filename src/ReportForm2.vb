' Shows the movements of one item, picked from a grouped combo, as a grid with running balances,
' and lets the user mark rows, filter them, copy, export, print or preview the grid. Load fills
' the combo and limits both date editors to the year held in ReportDataBridge.DataSourceName.
' Choosing a combo item, changing a date or pressing Apply calls LoadGridRows with the id in the
' item's second column. LoadGridRows runs RunStartupCommand and a configuration check, then
' rebuilds DataGrid, whose seven columns (id, date, comment, payment, receipt, balance, check)
' every later handler reads by index. The form-level counters nPagLinDetail and nPagCount carry
' the print position between PrintPage calls and are reset before each print or preview.
Imports System.IO

Public Class ReportForm2

#Region "Declarações Globais"

    'variaveis da janela de impressão
    Dim nPagLinDetail As Integer
    ''' <summary>
    ''' Print state shared by the print and preview handlers with PrintPage: nPagLinDetail is the
    ''' next grid row to print, starting at 1 to skip the header row, and nPagCount is the page
    ''' number drawn in the footer.
    ''' </summary>
    Dim nPagCount As Integer

    'variaveis de posicionamento e zoom
    Dim row_atual As Integer 'linha selecionada
    ''' <summary>
    ''' Width of one percent of the grid, recomputed by ResizeColumns before it is used, so the
    ''' starting 0 is never read.
    ''' </summary>
    Dim zoom As Single = 0

#End Region

#Region "Rotinas"

    ''' <summary>
    ''' Opens an ACE OLE DB connection to the file named by ExportFolder, UserName and
    ''' DataSourceName and executes UPDATE_LINKS on it. Errors thrown inside the Try are swallowed
    ''' by the empty Catch. LoadGridRows calls this first on every load.
    ''' </summary>
    Public Sub RunStartupCommand()

        Dim ConnB As System.Data.OleDb.OleDbConnection
        Dim objOledbCommand As New System.Data.OleDb.OleDbCommand
        Dim ConnBStr As String = String.Empty
        Dim Dir_Dados As String

        Try
            'atualiza localizações do ficheiro bd a configuiração
            Dir_Dados = ReportDataBridge.ExportFolder & ReportDataBridge.UserName & ReportDataBridge.DataSourceName

            ' The three parts are joined with nothing between them; ExportFolder is also joined
            ' directly with configura.xsd in LoadGridRows, so it is expected to end with a path
            ' separator.
            ConnBStr = "provider=Microsoft.ACE.OLEDB.12.0;data source=" & Dir_Dados & ";"
            ConnB = New System.Data.OleDb.OleDbConnection(ConnBStr)
            ConnB.Open()
            objOledbCommand.Connection = ConnB

            ' CommandType is left at its default, so UPDATE_LINKS is sent as the command text
            ' itself.
            objOledbCommand.CommandText = "UPDATE_LINKS"
            objOledbCommand.ExecuteNonQuery()

        Catch
        Finally
            ConnB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds DataGrid for the item id nmes, the second column of the selected combo row.
    ''' Movements dated before StartDateEdit are not listed but summed into a previous balance.
    ''' Movements from the start date up to EndDateEdit become rows, and column 5 then gets a
    ''' balance built from the last row upward. A missing or empty configuration file stops the load
    ''' with a message and leaves the grid as it was.
    ''' </summary>
    Public Sub LoadGridRows(ByVal nmes As String)

        Dim GridRdr As OleDb.OleDbDataReader
        Dim g As C1.Win.C1FlexGrid.C1FlexGrid
        Dim Total_Des As Double = 0
        Dim Total_Rec As Double = 0
        Dim TotalAnterior As Double = 0
        Dim linha As Integer

        ' Called outside the Try below, so anything it lets escape is not handled by this method's
        ' Catch.
        RunStartupCommand()

        Try

            ' Set inside the Try, so the Finally restores the default cursor on every path,
            ' including the early Exit Sub ones.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            'inicializar o texto da label da Credito
            TotalLabel.Text = String.Empty

            'carrega configuração
            If File.Exists(String.Empty & ReportDataBridge.ExportFolder & "configura.xsd") Then
                ' The file must exist and be non-empty; in both failing cases the same "no data"
                ' message is shown and the method returns before the grid is touched, though the
                ' Finally still runs.
                If FileLen(String.Empty & ReportDataBridge.ExportFolder & "configura.xsd") > 0 Then
                    ' Decrypts configura.xsd into a plain configura.xml in the same folder, keyed
                    ' by the value DatabaseHelpers.ReadVersionFromFile returns; the plain copy is
                    ' deleted as soon as its strings are read.
                    CryptoFiles.DecryptFile(String.Empty & ReportDataBridge.ExportFolder & "configura.xsd", String.Empty & ReportDataBridge.ExportFolder & "configura.xml", DatabaseHelpers.ReadVersionFromFile())
                    Dim stream As New FileStream(String.Empty & ReportDataBridge.ExportFolder & "configura.xml", FileMode.Open, FileAccess.Read)
                    Dim reader As New BinaryReader(stream)

                    Dim Cfg_Temp2 As String
                    ' The file is read as length-prefixed strings in the BinaryWriter layout; the
                    ' first two are read only to move past them, and the third is what gets
                    ' compared with BuildMachineId.
                    reader.ReadString()
                    reader.ReadString()
                    Cfg_Temp2 = reader.ReadString
                    ' Reader and stream are released before File.Delete, which would otherwise
                    ' fail on a file that is still open.
                    reader.Dispose()
                    stream.Dispose()
                    File.Delete(String.Empty & ReportDataBridge.ExportFolder & "configura.xml")
                    ' When the third string differs from the id built for this machine, the
                    ' encrypted file is deleted and End terminates the whole application at once,
                    ' not just this form.
                    If Cfg_Temp2 <> MachineIdentity.BuildMachineId() Then
                        File.Delete(String.Empty & ReportDataBridge.ExportFolder & "configura.xsd")
                        End
                    End If
                Else
                    MessageBox.Show("Não existem dados para apresentar.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                MessageBox.Show("Não existem dados para apresentar.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            g = DataGrid
            ' Keeps only the fixed header row 0, so every data row comes from this load; this
            ' happens only after the configuration check passed.
            g.Rows.Count = 1
            Dim reRender As Boolean

            ' The previous Redraw value is restored after the fill, and the Finally then forces
            ' Redraw on in any case.
            reRender = DataGrid.Redraw
            g.Redraw = False

            ' A row needs a DOCP match of type C, because the pc_tipo test sits in the WHERE
            ' clause. It also needs mmodo equal to nmes and a date up to the end date; the start
            ' date is applied in the loop. CLng(nmes) throws for a non-numeric id and the error
            ' reaches the message box. Ordering by date, then row id, fixes the row order the
            ' bottom-up balance loop runs over.
            GridRdr = DataAccess.ActiveConnection.QueryReader("SELECT doci.mvalpag as mvalpag,doci.mvalrec as mvalrec,doci.mcoment as mcoment,doci.mdata as mdata ,doci.mrowID as mrowID, docp.pc_rowid as pc_rowid ,docp.pc_tipo as pc_tipo, doci.manalise as manalise " & _
                                  "FROM DOCI as doci LEFT OUTER JOIN DOCP as docp on doci.mrowid = docp.di_rowid " & _
                                  "where docp.pc_tipo = 'C'  and  doci.mmodo = " & CStr(CLng(nmes)) & _
                                  " and doci.mdata <= #" & Format(EndDateEdit.Value, "yyyy-MM-dd") & _
                                  "# order by doci.mdata ,doci.mrowID ")

            ' With no rows at all, the grid keeps only its header, TotalLabel stays empty and
            ' BalanceLabel keeps its earlier text.
            If GridRdr.HasRows Then
                Do While GridRdr.Read

                    'saldo anterior
                    If CDate(GridRdr("mdata")) < CDate(StartDateEdit.Value) Then
                        ' Movements before the start date only feed the previous balance as
                        ' payment minus receipt; payments of 100 and 40 with a receipt of 30 give
                        ' 110.
                        TotalAnterior = TotalAnterior + CDbl(GridRdr("mvalpag")) - CDbl(GridRdr("mvalrec"))
                    Else
                        ' The double tab leaves column 5 empty. The balance loop below fills it.
                        ' Column 6 is the check that AfterEdit stores in DOCI.manalise.
                        g.AddItem(CStr(CInt(GridRdr("mrowID"))) & vbTab & _
                                  CStr(CDate(GridRdr("mdata"))) & vbTab & _
                                  CStr(GridRdr("mcoment")) & vbTab & _
                                  CStr(CDbl(GridRdr("mvalpag"))) & vbTab & _
                                  CStr(CDbl(GridRdr("mvalrec"))) & vbTab & vbTab & _
                                  CStr(CBool(GridRdr("manalise"))))

                        ' Period totals cover listed rows only; TotalAnterior is kept apart and
                        ' added only for TotalLabel.
                        Total_Des = Total_Des + CDbl(GridRdr("mvalpag"))
                        Total_Rec = Total_Rec + CDbl(GridRdr("mvalrec"))
                    End If

                Loop
                ' The labels are set only when either period total is non-zero. If every listed
                ' amount is 0, TotalLabel stays empty and BalanceLabel keeps its earlier text.
                ' Example: period payments 100, receipts 30 and previous balance 50 give 120 on
                ' TotalLabel and 70 on BalanceLabel.
                If Not (Total_Des = 0) Or Not (Total_Rec = 0) Then
                    TotalLabel.Text = Format(Total_Des - Total_Rec + TotalAnterior, "###,###,###,##0.00")
                    BalanceLabel.Text = Format(Total_Des - Total_Rec, "###,###,###,##0.00")
                End If

                If g.Rows.Count > 1 Then

                    ' When there is a previous balance, it is appended as an extra last row with
                    ' its amount in column 3 and as its balance in column 5. When there is none,
                    ' the last movement's balance is just its own payment minus receipt.
                    If TotalAnterior <> 0 Then
                        ' The label text goes into column 0 where ids normally are; Delete's
                        ' IsNumeric test skips this row.
                        DataGrid.AddItem("Saldo Anterior" & vbTab & vbTab & vbTab & Format(TotalAnterior, "###,###,###,##0.00"))
                        g(g.Rows.Count - 1, 5) = TotalAnterior
                    Else
                        ' With no previous balance, the last listed movement starts the chain with
                        ' only its own amounts.
                        g(g.Rows.Count - 1, 5) = CDbl(g(g.Rows.Count - 1, 3)) - CDbl(g(g.Rows.Count - 1, 4))
                    End If

                    ' Each row's balance is its payment minus receipt plus the balance of the row
                    ' below, so row 1 ends with the full total. Example: A (payment 100) and B
                    ' (receipt 30) with previous balance 50 give Saldo Anterior 50, B 20, A 120.
                    ' Without a previous balance they give B −30 and A 70.
                    For linha = g.Rows.Count - 2 To 1 Step -1
                        g(linha, 5) = CDbl(g(linha, 3)) - CDbl(g(linha, 4)) + CDbl(g(linha + 1, 5))
                    Next
                End If

            End If

            g.Redraw = reRender

            ' Recomputed here because the new row count decides whether room is left for the
            ' vertical scrollbar.
            ResizeColumns()

            g.Focus()

            g = Nothing

        Catch ex As Exception
            ' A conversion error in any field or a failing query ends here, possibly with the grid
            ' partly filled.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            DataGrid.Redraw = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ' Closes ActiveConnection even when the method returned before querying it.
            DataAccess.ActiveConnection.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Sizes columns 0, 1, 3, 4, 5 and 6 at 8, 10, 12, 12, 12 and 8 percent of the grid width, and
    ''' gives column 2 what is left. Called on Shown, on every SizeChanged and after each grid load.
    ''' </summary>
    Public Sub ResizeColumns()

        Dim c1G As C1.Win.C1FlexGrid.C1FlexGrid
        c1G = DataGrid
        ' Example: a 1000-pixel-wide grid gives zoom 10 and widths of 80, 100, 120, 120, 120 and
        ' 80.
        zoom = CSng(c1G.Width / 100)

        c1G.Cols(0).Width = CInt(8 * zoom)
        c1G.Cols(1).Width = CInt(10 * zoom)
        c1G.Cols(3).Width = CInt(12 * zoom)
        c1G.Cols(4).Width = CInt(12 * zoom)
        c1G.Cols(5).Width = CInt(12 * zoom)
        c1G.Cols(6).Width = CInt(8 * zoom)

        ' Tests whether all data rows fit at their minimum size plus 30 for the header row. If
        ' they fit, column 2 gets the rest minus 4, which is 376 in the 1000-pixel example.
        If (c1G.Rows.Count - 1) * c1G.Rows.MinSize + 30 < c1G.Height Then
            c1G.Cols(2).Width = c1G.Width - c1G.Cols(0).Width - c1G.Cols(1).Width _
                                          - c1G.Cols(3).Width - c1G.Cols(4).Width _
                                          - c1G.Cols(5).Width - c1G.Cols(6).Width - 4

        Else
            ' When the rows do not fit, the system scrollbar width is also taken off, giving 376
            ' minus that width in the same example.
            c1G.Cols(2).Width = c1G.Width - c1G.Cols(0).Width - c1G.Cols(1).Width _
                                         - c1G.Cols(4).Width - c1G.Cols(4).Width _
                                         - c1G.Cols(5).Width - c1G.Cols(6).Width _
                                         - 4 - SystemInformation.VerticalScrollBarWidth
        End If
        ' The 30 in the fit test above assumes this header height.
        c1G.Rows(0).Height = 30
        c1G = Nothing

    End Sub

    ''' <summary>
    ''' Fills ItemCombo from table MESES, grouping rows by their MMES code. The first row seen for
    ''' each code JAN to JUL adds a month-name header, preceded by a blank item for every month but
    ''' January. Every row adds an item made of MLBMES and MRowId joined by a semicolon. Headers and
    ''' blanks have nothing after a semicolon, which is how RowChange and Apply tell them from real
    ''' items.
    ''' </summary>
    Public Sub LoadItemCombo()

        Dim Combomes As C1.Win.C1List.C1Combo
        Dim GridRdr As OleDb.OleDbDataReader = Nothing

        Dim Mes_atual As String
        ' One flag per handled month code, set once its header is added, so each header appears at
        ' most once.
        Dim jan As Boolean = False
        Dim fev As Boolean = False
        Dim mar As Boolean = False
        Dim abr As Boolean = False
        Dim mai As Boolean = False
        Dim jun As Boolean = False
        Dim jul As Boolean = False

        Try

            ' There is no ORDER BY, so rows arrive in table order, and a code seen again after
            ' another month is listed under that later header. Codes other than the seven handled
            ' in the Select Case add nothing.
            GridRdr = DataAccess.Connection.QueryReader("SELECT * FROM  MESES")
            ' With no rows, the combo keeps its earlier items.
            If GridRdr.HasRows Then
                Combomes = ItemCombo
                Combomes.ClearItems()

                Dim style3 As New C1.Win.C1List.Style
                Dim style4 As New C1.Win.C1List.Style
                Dim style5 As New C1.Win.C1List.Style
                Dim style6 As New C1.Win.C1List.Style
                Dim style7 As New C1.Win.C1List.Style
                Dim style8 As New C1.Win.C1List.Style
                Dim style9 As New C1.Win.C1List.Style

                ' Bold Arial 11 styles, applied to the month headers through AddRegexCellStyle
                ' below.
                style3.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)
                style4.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)
                style5.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)
                style6.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)
                style7.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)
                style8.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)
                style9.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)

                ' Each style applies to cells matching the month-name pattern when the cell is
                ' current, under the marquee or in a selected row; as a pattern it also matches
                ' any item text containing the name.
                Combomes.AddRegexCellStyle(C1.Win.C1List.CellStyleFlag.CurrentCell Or C1.Win.C1List.CellStyleFlag.MarqueeRow Or C1.Win.C1List.CellStyleFlag.SelectedRow, style3, "Janeiro")
                Combomes.AddRegexCellStyle(C1.Win.C1List.CellStyleFlag.CurrentCell Or C1.Win.C1List.CellStyleFlag.MarqueeRow Or C1.Win.C1List.CellStyleFlag.SelectedRow, style4, "Fevereiro")
                Combomes.AddRegexCellStyle(C1.Win.C1List.CellStyleFlag.CurrentCell Or C1.Win.C1List.CellStyleFlag.MarqueeRow Or C1.Win.C1List.CellStyleFlag.SelectedRow, style5, "Março")
                Combomes.AddRegexCellStyle(C1.Win.C1List.CellStyleFlag.CurrentCell Or C1.Win.C1List.CellStyleFlag.MarqueeRow Or C1.Win.C1List.CellStyleFlag.SelectedRow, style6, "Abril")
                Combomes.AddRegexCellStyle(C1.Win.C1List.CellStyleFlag.CurrentCell Or C1.Win.C1List.CellStyleFlag.MarqueeRow Or C1.Win.C1List.CellStyleFlag.SelectedRow, style6, "Maio")
                Combomes.AddRegexCellStyle(C1.Win.C1List.CellStyleFlag.CurrentCell Or C1.Win.C1List.CellStyleFlag.MarqueeRow Or C1.Win.C1List.CellStyleFlag.SelectedRow, style6, "Junho")
                Combomes.AddRegexCellStyle(C1.Win.C1List.CellStyleFlag.CurrentCell Or C1.Win.C1List.CellStyleFlag.MarqueeRow Or C1.Win.C1List.CellStyleFlag.SelectedRow, style6, "Julho")

                Do While GridRdr.Read()
                    ' The Case values are compared exactly against MMES.
                    Mes_atual = CStr(GridRdr("MMES"))
                    Select Case Mes_atual
                        ' First JAN row: a header without a leading blank, then the item; later
                        ' JAN rows add only the item.
                        Case "JAN"
                            If jan = False Then
                                Combomes.AddItem("Janeiro")
                                jan = True
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            Else
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            End If
                        Case "FEV"
                            If fev = False Then
                                ' Blank separator item before each header after January.
                                Combomes.AddItem(" ")
                                Combomes.AddItem("Fevereiro")
                                fev = True
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            Else
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            End If
                        Case "MAR"
                            If mar = False Then
                                Combomes.AddItem(" ")
                                Combomes.AddItem("Março")
                                mar = True
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            Else
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            End If
                        Case "ABR"
                            If abr = False Then
                                Combomes.AddItem(" ")
                                Combomes.AddItem("Abril")
                                abr = True
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            Else
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            End If
                        Case "MAI"
                            If mai = False Then
                                Combomes.AddItem(" ")
                                Combomes.AddItem("Maio")
                                mai = True
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            Else
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            End If
                        Case "JUN"
                            If jun = False Then
                                Combomes.AddItem(" ")
                                Combomes.AddItem("Junho")
                                jun = True
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            Else
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            End If
                        Case "JUL"
                            If jul = False Then
                                Combomes.AddItem(" ")
                                Combomes.AddItem("Julho")
                                jul = True
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            Else
                                Combomes.AddItem(CStr(GridRdr("MLBMES")) & ";" & CStr(GridRdr("MRowId")))
                            End If

                    End Select

                Loop
                Combomes = Nothing
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs on every outcome, including an exception from QueryReader.
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub

#End Region

#Region "Rotina Eventos"
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Closing this form also closes FindForm and SearchForm2 through their My.Forms default
    ''' instances; accessing a default instance creates it if needed, so a form never opened is
    ''' created and then closed here.
    ''' </summary>
    Private Sub ReportForm2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        My.Forms.FindForm.Close()
        My.Forms.SearchForm2.Close()

    End Sub

    ''' <summary>
    ''' Sets the labels, limits both date editors to the year taken from DataSourceName, defaults
    ''' them to that year's first and last day, and then fills ItemCombo.
    ''' </summary>
    Private Sub ReportForm2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            StartDateLabel.Text = "Data Inicial"
            EndDateLabel.Text = "Data Final"

            Dim ini_da As Object
            Dim fin_da As Object

            ' DataSourceName serves as the year in a day/month/year string, which CDate parses
            ' with the current culture; this needs a culture that reads the day first, otherwise
            ' 31/12 throws and the Catch shows the error.
            ini_da = CDate("01/01/" & ReportDataBridge.DataSourceName & String.Empty)
            fin_da = CDate("31/12/" & ReportDataBridge.DataSourceName & String.Empty)

            ' Both ends are inclusive, so only dates inside that year pass post-validation.
            StartDateEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(ini_da, fin_da, True, True))
            EndDateEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(ini_da, fin_da, True, True))

            ' Setting Text raises TextChanged, whose handlers return early while ItemCombo.Text is
            ' empty; the combo is only filled afterwards.
            StartDateEdit.Text = CStr(ini_da)
            EndDateEdit.Text = CStr(fin_da)

            LoadItemCombo()

            ItemCombo.DefColWidth = ItemCombo.Width
            ItemCombo.ColumnWidth = ItemCombo.Width

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub ReportForm2_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Widths need the final control size, so they are set again once the form is shown.
        Call ResizeColumns()

    End Sub

    Private Sub ReportForm2_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Call ResizeColumns()
    End Sub

    Private Sub C1ComboMes_RowChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemCombo.RowChange

        ' Headers and blank items have nothing in column 1 and are ignored; any real item reloads
        ' the grid with its id.
        If ((ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1) = String.Empty)) Then
            Exit Sub
        End If

        Call LoadGridRows(ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1))

    End Sub

    ''' <summary>
    ''' Copies the selected cell block as text. The selection is set again through Row, Col, RowSel
    ''' and ColSel so that Clip covers exactly that range.
    ''' </summary>
    Private Sub CopiarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click

        Dim g As C1.Win.C1FlexGrid.C1FlexGrid
        Dim s As String
        g = DataGrid

        Try
            Dim bloco As C1.Win.C1FlexGrid.CellRange = g.Selection
            g.Row = bloco.r1
            g.Col = bloco.c1
            g.RowSel = bloco.r2
            g.ColSel = bloco.c2

            s = g.Clip

            'Put string s into the clipboard
            System.Windows.Forms.Clipboard.SetText(s)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        g = Nothing

    End Sub

    ''' <summary>
    ''' Saves the grid as Excel with the first filter and as delimited text with the second. Both
    ''' include the fixed header row and leave out hidden rows and columns; cancelling or an empty
    ''' file name returns without saving.
    ''' </summary>
    Private Sub ExportarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click

        ' This local shadows System.IO.File within this method, so File here is only the chosen
        ' path.
        Dim File As String

        Try

            Dim sf As System.Windows.Forms.SaveFileDialog
            sf = SaveDialog

            sf.Filter = "Planilha do Excel (*.xls)|*.xls|Vírgula separada por (*.csv)|*.csv"
            sf.FilterIndex = 1
            If sf.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            File = sf.FileName

            If File = String.Empty Then Exit Sub

            Select Case sf.FilterIndex

                Case 1
                    Me.DataGrid.SaveGrid(String.Empty & File & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.Excel, C1.Win.C1FlexGrid.FileFlags.VisibleOnly Or C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
                Case 2
                    Me.DataGrid.SaveGrid(String.Empty & File & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.TextCustom, C1.Win.C1FlexGrid.FileFlags.VisibleOnly Or C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)

            End Select

            sf = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

#Region "Eventos Impressora"
    ''' <summary>
    ''' The counters are reset before the dialog because PrintPage resumes from them; Print then
    ''' raises PrintPage once per page until HasMorePages is False.
    ''' </summary>
    Private Sub ImprimirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click

        Try

            'inicialização
            nPagLinDetail = 1
            nPagCount = 0

            With PrintSetupDialog

                ' Page ranges and selection are not offered; PrintPage prints from nPagLinDetail
                ' to the last grid row.
                .AllowSomePages = False
                .AllowSelection = False
                .AllowPrintToFile = False

                ' Any result except Cancel prints to the printer chosen in the dialog.
                If .ShowDialog <> DialogResult.Cancel Then
                    ReportDocument.PrinterSettings = .PrinterSettings
                    ReportDocument.Print()
                End If
            End With

        Catch ex As Exception
            MessageBox.Show("Erro de impressão" & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Draws one page: title from the combo text, report header, column captions, then grid rows
    ''' from nPagLinDetail on, until a row pushes yPos to the bottom limit. On a break it sets
    ''' HasMorePages and leaves nPagLinDetail at the first unprinted row, so the next call continues
    ''' there. After the last row it resets both counters.
    ''' </summary>
    Private Sub printDoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles ReportDocument.PrintPage

        Dim nlinhaPrint As Integer
        Dim j As Integer
        Dim gImp As C1.Win.C1FlexGrid.C1FlexGrid
        Dim fontHeader, fonttitle, fontrodape, fontDetail, fontTotalHeader As System.Drawing.Font
        Dim stringComent As String = String.Empty

        Try

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            'definicao da font
            fontHeader = New Drawing.Font(GetSetting(ReportDataBridge.MessageCaption, "Config", "Impressora_Tipo", "Arial"), CSng(GetSetting(ReportDataBridge.MessageCaption, "Config", "Impressora_Tamanho", "8")), System.Drawing.FontStyle.Regular)
            ' fontHeader and fontDetail take face and size from the Impressora_Tipo and
            ' Impressora_Tamanho settings under the MessageCaption key, defaulting to Arial 8; all
            ' five fonts are disposed in the Finally.
            fontrodape = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Italic)
            fonttitle = New System.Drawing.Font("Arial", 14, System.Drawing.FontStyle.Regular)
            fontTotalHeader = New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Underline Or FontStyle.Bold)
            fontDetail = New Drawing.Font(GetSetting(ReportDataBridge.MessageCaption, "Config", "Impressora_Tipo", "Arial"), CSng(GetSetting(ReportDataBridge.MessageCaption, "Config", "Impressora_Tamanho", "8")), System.Drawing.FontStyle.Underline Or FontStyle.Bold)

            Dim lineh As SizeF
            ' The row pitch is the measured height of a sample string in the detail font.
            lineh = e.Graphics.MeasureString("Aj", fontHeader)
            Dim lineHeight As Integer = CInt(lineh.Height)

            'definições de margem
            Dim Topmargin As Integer = CInt(CSng(GetSetting(ReportDataBridge.MessageCaption, "Config", "Impressora_Margins_Top", "1")) * 3.94)
            ' Margins are configured values multiplied by 3.94. With the defaults, Topmargin is
            ' CInt(3.94) = 4 and LeftMargin is CInt(31.52) = 32.
            Dim LeftMargin As Integer = CInt(CSng(GetSetting(ReportDataBridge.MessageCaption, "Config", "Impressora_Margins_Bottom", "8")) * 3.94)

            'initial Y coordnates
            Dim yPos As Integer = Topmargin

            'defince header location parameters
            Dim Bottommargin As Integer
            Dim Xtotal As Integer
            Dim PrintWidth As Integer
            Dim XPos1 As Integer
            Dim Xpos2 As Integer
            Dim XPos3 As Integer
            Dim XPos4 As Integer
            Dim Xchars As Integer

            ' The page extent is fixed per orientation: Xtotal is the right edge for right-aligned
            ' text, and Bottommargin is the y value at which a break is taken.
            If ReportDocument.DefaultPageSettings.Landscape = False Then
                Xtotal = 784
                Bottommargin = 1070
            Else
                Xtotal = 1111
                Bottommargin = 727
            End If

            ' With the default left margin, portrait gives 784 − 32 = 752.
            PrintWidth = Xtotal - LeftMargin

            'titulo
            e.Graphics.DrawString("Mês de " & ItemCombo.Text & String.Empty, fonttitle, Brushes.Black, LeftMargin, yPos)

            ' Each line advance uses the height of Aj measured in the font just drawn.
            yPos = yPos + CInt(e.Graphics.MeasureString("Aj", fonttitle).Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader & "  " & ReportDataBridge.DataSourceName, fontTotalHeader, Brushes.Black, LeftMargin, yPos)

            'let's create a column header
            yPos = yPos + 2 * CInt(e.Graphics.MeasureString("Aj", fontTotalHeader).Height)

            'positions parameters for header columns
            XPos1 = LeftMargin + CInt(PrintWidth / 100 * 7)
            ' Column starts add up percentages of PrintWidth: 7, 12, 36, 15 and 15. In the
            ' portrait default (left 32, width 752) the date starts at 85 and the comment at 175,
            ' with its limit at 446. Payment and receipt end at 559 and 672, and the balance ends
            ' at Xtotal 784.
            Xpos2 = XPos1 + CInt(PrintWidth / 100 * 12)
            Xchars = Xpos2 + CInt(PrintWidth / 100 * 36)
            XPos3 = Xchars + CInt(PrintWidth / 100 * 15)
            XPos4 = XPos3 + CInt(PrintWidth / 100 * 15)

            'print column header
            e.Graphics.DrawString("Código", fontDetail, Brushes.Black, LeftMargin, yPos)
            e.Graphics.DrawString("Data", fontDetail, Brushes.Black, XPos1, yPos)
            e.Graphics.DrawString("Descrição", fontDetail, Brushes.Black, Xpos2, yPos)
            ' Amount captions end at the same right edge as their values, by subtracting the
            ' measured text width.
            e.Graphics.DrawString("Pagamento", fontDetail, Brushes.Black, XPos3 - (e.Graphics.MeasureString("Pagamento", fontDetail).Width), yPos)
            e.Graphics.DrawString("Recebimento", fontDetail, Brushes.Black, XPos4 - (e.Graphics.MeasureString("Recebimento", fontDetail).Width), yPos)
            e.Graphics.DrawString("Saldo", fontDetail, Brushes.Black, Xtotal - (e.Graphics.MeasureString("Saldo", fontDetail).Width), yPos)

            'move down
            yPos = CInt(yPos + 1.5 * lineHeight)

            'increase page count
            nPagCount = nPagCount + 1

            ' Prints straight from the grid on screen, so filters and row removals made in the
            ' form show on paper.
            gImp = DataGrid

            'print subscriptions
            For j = nPagLinDetail To gImp.Rows.Count - 1

                'print in columns
                e.Graphics.DrawString(CStr(gImp(j, 0)), fontHeader, Brushes.Black, XPos1 - 12 - e.Graphics.MeasureString(CStr(gImp(j, 0)), fontHeader).Width, yPos)
                ' The id drawn just before this is right-aligned 12 units to the left of the date
                ' column.
                e.Graphics.DrawString(CStr(gImp(j, 1)), fontHeader, Brushes.Black, XPos1, yPos)

                ' The comment is cut to the longest prefix that fits its column; if not even one
                ' character fits, nothing is drawn.
                stringComent = String.Empty
                For nlinhaPrint = CStr(gImp(j, 2)).Length To 1 Step -1
                    ' Both widths are divided by 3.94 and rounded. In the portrait default the
                    ' column is 271 wide, giving a limit of 69 − 1 = 68, so a prefix passes when
                    ' its width is below about 266. Lengths are tried from the longest down, one
                    ' measurement per removed character.
                    If CInt(e.Graphics.MeasureString(CStr(gImp(j, 2)).Substring(0, nlinhaPrint), fontHeader).Width / 3.94) < CInt((Xchars - Xpos2) / 3.94) - 1 Then
                        stringComent = CStr(gImp(j, 2)).Substring(0, nlinhaPrint)
                        Exit For
                    End If
                Next

                e.Graphics.DrawString(stringComent, fontHeader, Brushes.Black, Xpos2, yPos)
                ' Amounts use thousands grouping with two decimals and are right-aligned on their
                ' column edge.
                e.Graphics.DrawString(Format(gImp(j, 3), "###,###,###,##0.00"), fontHeader, Brushes.Black, XPos3 - (e.Graphics.MeasureString(Format(gImp(j, 3), "###,###,###,##0.00"), fontHeader).Width), yPos)
                e.Graphics.DrawString(Format(gImp(j, 4), "###,###,###,##0.00"), fontHeader, Brushes.Black, XPos4 - (e.Graphics.MeasureString(Format(gImp(j, 4), "###,###,###,##0.00"), fontHeader).Width), yPos)
                e.Graphics.DrawString(Format(gImp(j, 5), "###,###,###,##0.00"), fontHeader, Brushes.Black, Xtotal - (e.Graphics.MeasureString(Format(gImp(j, 5), "###,###,###,##0.00"), fontHeader).Width), yPos)

                'next line
                yPos = (yPos + lineHeight)
                ' Advanced after each drawn row, so a page break resumes with the next row.
                nPagLinDetail = j + 1

                'page break
                If yPos >= Bottommargin Then

                    ' The footer sits 25 below the break line, with the page number right-aligned
                    ' on Xtotal.
                    e.Graphics.DrawString("Continua", fontrodape, Brushes.Black, LeftMargin, Bottommargin + 25)
                    e.Graphics.DrawString("Página " & CStr(nPagCount), fontrodape, Brushes.Black, Xtotal - (e.Graphics.MeasureString("Página " & CStr(nPagCount), fontrodape).Width), Bottommargin + 25)

                    e.HasMorePages = True
                    ' Returns before the reset at the end, keeping nPagLinDetail and nPagCount for
                    ' the next page.
                    Exit Sub

                End If

            Next

            'page footer
            e.Graphics.DrawString("Continua", fontrodape, Brushes.Black, LeftMargin, Bottommargin + 25)
            ' The last page gets the same footer text as continued pages.
            e.Graphics.DrawString("Página " & CStr(nPagCount), fontrodape, Brushes.Black, Xtotal - (e.Graphics.MeasureString("Página " & CStr(nPagCount), fontrodape).Width), Bottommargin + 25)

            e.HasMorePages = False
            ' Reset so a later print, or the preview rendering the document again, starts at row 1
            ' and page 1.
            nPagLinDetail = 1
            nPagCount = 0

            gImp = Nothing

        Catch ex As Exception
            ' After an exception HasMorePages stays False, ending the job on this page; the
            ' counters are reset only by the next print or preview click.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ' A font may still be Nothing if the exception came before it was created.
            If fontHeader IsNot Nothing Then fontHeader.Dispose()
            If fonttitle IsNot Nothing Then fonttitle.Dispose()
            If fontrodape IsNot Nothing Then fontrodape.Dispose()
            If fontDetail IsNot Nothing Then fontDetail.Dispose()
            If fontTotalHeader IsNot Nothing Then fontTotalHeader.Dispose()
        End Try

    End Sub

#End Region

#Region "Eventos Impressora Preview"

    ''' <summary>
    ''' Uses the same document and counters as printing. The preview is non-modal and sized like
    ''' MainForm2.
    ''' </summary>
    Private Sub VisualizarPräviaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewMenuItem.Click

        ' Same setup as printing; the preview renders its pages by raising PrintPage on
        ' ReportDocument, so the counters must start at row 1 and page 0 here too.
        Try

            'inicialização
            nPagLinDetail = 1
            nPagCount = 0

            With PrintSetupDialog

                .AllowSomePages = False
                .AllowSelection = False
                .AllowPrintToFile = False

                If .ShowDialog <> DialogResult.Cancel Then
                    ReportDocument.PrinterSettings = .PrinterSettings
                    PreviewDialog.Document = ReportDocument

                    ' The preview takes the size of MainForm2, with Left and Top set to 0.
                    PreviewDialog.Width = My.Forms.MainForm2.Width
                    PreviewDialog.Height = My.Forms.MainForm2.Height
                    PreviewDialog.Left = 0
                    PreviewDialog.Top = 0

                    ' ShowDialog blocks until the preview is closed.
                    PreviewDialog.ShowDialog()

                End If
            End With

        Catch ex As Exception
            MessageBox.Show("Erro de impressão" & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#End Region

    Private Sub FichAnalMensaisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListMenuItem.Click

        My.Forms.SettingsForm.Show()

    End Sub

    ''' <summary>
    ''' Opens PaymentAllocationForm for the row from the last mouse-down, when that row is not the
    ''' header and column 0 has text. The id is put into pcaiva, then GetOffSetRoW receives CInt of
    ''' pcaiva.Text. On the Saldo Anterior row that conversion throws and the Catch shows it.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton.Click
        Try

            Dim g As C1.Win.C1FlexGrid.C1FlexGrid
            g = DataGrid
            If row_atual > 0 AndAlso CStr(g.Item(row_atual, 0)) <> String.Empty Then
                My.Forms.PaymentAllocationForm.Show()
                My.Forms.PaymentAllocationForm.pcaiva.Value = CStr(g.Item(row_atual, 0))
                My.Forms.PaymentAllocationForm.GetOffSetRoW(CInt(My.Forms.PaymentAllocationForm.pcaiva.Text))
                My.Forms.PaymentAllocationForm.TopLevel = True
            End If
            g = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after any cell edit and writes the row's column 6 check to DOCI.manalise as 1 or 0. The
    ''' row is found by the selected combo id in mmodo and the column 0 id in mrowid. Edits to other
    ''' columns also rewrite the current check value. On the Saldo Anterior row, CLng of column 0
    ''' throws and the error is shown.
    ''' </summary>
    Private Sub C1FlexGrid_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles DataGrid.AfterEdit

        Try
            DataAccess.ActiveConnection.RunNonQuery("UPDATE DOCI SET manalise = " & CStr(IIf(CBool(DataGrid(e.Row, 6)), 1, 0)) & " WHERE mmodo = " & CStr(CLng(ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1))) & " AND mrowid = " & CStr(CLng(DataGrid(e.Row, 0))) & "  ", String.Empty)

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Like Edit, but takes the grid's current row instead of row_atual and converts column 0
    ''' without first checking it.
    ''' </summary>
    Private Sub C1FlexGrid_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid.DoubleClick

        Dim g As C1.Win.C1FlexGrid.C1FlexGrid

        Try
            g = DataGrid

            If g.Row > 0 Then

                My.Forms.PaymentAllocationForm.Show()
                My.Forms.PaymentAllocationForm.pcaiva.Value = CStr(g.Item(g.Row, 0))
                My.Forms.PaymentAllocationForm.GetOffSetRoW(CInt(My.Forms.PaymentAllocationForm.pcaiva.Text))
                My.Forms.PaymentAllocationForm.TopLevel = True

            End If
            g = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then calls DatabaseHelpers.EnsureUniqueRecord with the row id. A
    ''' result of -1 shows the in-use message; any other result reloads the grid for the selected
    ''' combo item.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click

        Dim g As C1.Win.C1FlexGrid.C1FlexGrid

        g = DataGrid
        ' The same row rules as Edit apply, on a row the grid still has. The id in column 0 must
        ' convert to a number, so the "Saldo Anterior" row deletes nothing.
        If row_atual > 0 AndAlso row_atual < g.Rows.Count AndAlso IsNumeric(g.Item(row_atual, 0)) Then

            Dim i_linha As Integer
            i_linha = CInt((g.Item(row_atual, 0)))

            ' Answering No leaves both the grid and the database unchanged.
            If MessageBox.Show("Pretende eliminar o movimento nº " & CStr(i_linha) & " ? ", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                'resultado igual a -1 significa que um data reader se encontra aberto.
                If DatabaseHelpers.EnsureUniqueRecord(CLng(CStr(g.Item(row_atual, 0)))) = -1 Then

                    MessageBox.Show("Movimento em Utilização em outro local. Tente mais tarde.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else

                    Call LoadGridRows(ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1))

                End If

            End If
        End If
        g = Nothing

    End Sub

    ''' <summary>
    ''' Changing either date reloads the grid once the combo shows text; the id is still read from
    ''' column 1 of the selected row, which is empty for header items.
    ''' </summary>
    Private Sub C1DataIni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartDateEdit.TextChanged

        If ((ItemCombo.Text = String.Empty)) Then
            Exit Sub
        End If

        Call LoadGridRows(ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1))

    End Sub

    Private Sub C1DataFim_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndDateEdit.TextChanged

        If ((ItemCombo.Text = String.Empty)) Then
            Exit Sub
        End If

        Call LoadGridRows(ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1))

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click

        My.Forms.FindForm.Show()

    End Sub

    ''' <summary>
    ''' Scrolls exactly one row per wheel event in the direction of Delta, whatever its size.
    ''' </summary>
    Private Sub ctl_region_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid.MouseWheel

        Dim g As C1.Win.C1FlexGrid.C1FlexGrid
        Dim i As Integer

        g = DataGrid

        i = e.Delta

        If i < 0 Then
            g.TopRow = g.TopRow + 1
        ElseIf i > 0 Then
            g.TopRow = g.TopRow - 1
        End If

        g = Nothing

    End Sub

    ''' <summary>
    ''' Context menu items reuse the toolbar handlers, so both paths run the same code.
    ''' </summary>
    Private Sub CopyMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
        CopiarToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ExportarParaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMenuItem.Click
        ExportarToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ImprimirToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintGridMenuItem.Click
        ImprimirToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub EditMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMenuItem.Click
        ToolStripButton5_Click(sender, e)
    End Sub

    Private Sub DeleteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMenuItem.Click
        ToolStripButton10_Click(sender, e)
    End Sub

    Private Sub PesquisarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchMenuItem.Click
        ToolStripButton9_Click(sender, e)
    End Sub

    Private Sub CloseMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Captured on every press, including presses outside the data rows, so row_atual can be 0 or
    ''' negative.
    ''' </summary>
    Private Sub C1FlexGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid.MouseDown
        row_atual = DataGrid.MouseRow
    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click

        ' Opens the given topic id in the compiled help file.
        Help.ShowHelp(Me, "AyudaPContaCasa.chm", HelpNavigator.TopicId, "anl_gastos_cartao")

    End Sub

    ''' <summary>
    ''' Public so the row-filter menu handlers can reload through it. It reloads only when the
    ''' selected combo item carries an id in column 1, so a header selection leaves the grid as it
    ''' is.
    ''' </summary>
    Public Sub OnApplyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        If Not (ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1) = String.Empty) Then
            Call LoadGridRows(ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1))
        End If
    End Sub

    Private Sub C1FlexGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid.Click

    End Sub

    ''' <summary>
    ''' Reloads the full list, then removes every row whose column 6 check is True, keeping the
    ''' unchecked ones. Rows are removed from the bottom up, so a removal never shifts rows still to
    ''' be visited. Column 5 and the labels keep the values computed over the full list.
    ''' </summary>
    Private Sub DesbloquearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveUnselectedMenuItem.Click
        Dim linha As Integer

        Try
            Dim g As C1.Win.C1FlexGrid.C1FlexGrid
            g = DataGrid
            ' The grid is emptied before the reload; if OnApplyClick does not reload because a
            ' header item is selected, the grid stays empty.
            g.Rows.Count = 1
            Call OnApplyClick(sender, e)

            Dim reRender As Boolean
            reRender = DataGrid.Redraw
            g.Redraw = False
            For linha = g.Rows.Count - 1 To 1 Step -1
                If CBool(g(linha, 6)) = True Then g.Rows.Remove(linha)
            Next
            g.Redraw = True
            g = Nothing

        Catch ex As Exception
            MessageBox.Show("Erro de impressão" & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the handler above: keeps only the rows whose check is True, with the same
    ''' bottom-up removal and unchanged balances.
    ''' </summary>
    Private Sub BloquearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeepSelectedMenuItem.Click
        Dim linha As Integer

        Try
            Dim g As C1.Win.C1FlexGrid.C1FlexGrid
            g = DataGrid
            g.Rows.Count = 1
            Call OnApplyClick(sender, e)

            Dim reRender As Boolean
            reRender = DataGrid.Redraw
            g.Redraw = False
            For linha = g.Rows.Count - 1 To 1 Step -1
                If Not CBool(g(linha, 6)) = True Then g.Rows.Remove(linha)
            Next
            g.Redraw = True
            g = Nothing

        Catch ex As Exception
            MessageBox.Show("Erro de impressão" & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Clears and reloads the full list, undoing either filter.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAllMenuItem.Click
        Try
            Dim g As C1.Win.C1FlexGrid.C1FlexGrid
            g = DataGrid
            g.Rows.Count = 1
            Call OnApplyClick(sender, e)
            g = Nothing

        Catch ex As Exception
            MessageBox.Show("Erro de impressão" & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens SearchForm2 through its default instance; closing this form closes it too.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportButton.Click
        My.Forms.SearchForm2.Show()
    End Sub

End Class
