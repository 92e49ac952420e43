Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid

''' <summary>
''' Formulário para consultar, adicionar entregas, consulta entregas e imprime
''' </summary>
''' <remarks></remarks>
Partial Public NotInheritable Class RecordListForm

    'constantes do form (prazos em dias)
    Const olb_TextM As Integer = 1
    ''' <summary>
    ''' The day counts are matched in both directions: OnLoad turns a stored count into a label and
    ''' OnClickRow turns the label back into the count, so both Select blocks must list the same
    ''' pairs.
    ''' </summary>
    Const olb_TextQ As Integer = 7
    Const olb_TextS As Integer = 14
    Const olb_TextQuinz As Integer = 30
    Const olb_Text2M As Integer = 60
    Const olb_Text3M As Integer = 90
    Const olb_Text6M As Integer = 180
    Const olb_Text12M As Integer = 360

    ' Constantes do programa de cedências (SQL, campos, legendas e mensagens de conteúdo desconhecido)
    Const gc_Sql_CedintePend As String = ""
    Const gc_sql_editarCedintePend As String = ""
    Const gc_sql_editarCedintePend_NPeriodo As String = ""
    Const gc_sql_editarCedintePend4 As String = ""
    Const gc_sql_remCedEntrega As String = ""
    Const gc_sql_remCedEntrega2 As String = ""
    Const gc_sql_Plano As String = ""
    Const gc_sql_Plano2b As String = ""
    Const gc_sql_Plano2c As String = ""
    Const gc_sql_Itens As String = ""
    Const gc_Prazo As String = ""
    Const gc_data As String = ""
    Const gc_Nome_Cli As String = ""
    Const gc_id As String = ""
    Const gc_Item As String = ""
    Const gc_obj_TextPreco As String = ""
    Const gc_dbQdevolv As String = ""
    Const gc_DbQtdFalta As String = ""
    Const olc_Prazo1 As String = ""
    Const olc_Prazo7 As String = ""
    Const olc_Prazo14 As String = ""
    Const olc_Prazo30 As String = ""
    Const olc_Prazo60 As String = ""
    Const olc_Prazo90 As String = ""
    Const olc_Prazo180 As String = ""
    Const olc_DateLong As String = ""
    Const gc_Msg_EditCedREmpt As String = ""
    Const gc_err_EditCedREmpt As String = ""
    Const gc_Msg_CanRemEnt As String = ""
    Const gc_Msg_CanRemEnt2 As String = ""
    Const gc_err_CanRemCedEnt As String = ""
    Const gc_ER_AlterarPendenteMac As String = ""
    Const gc_err_AlterarGeral As String = ""
    Const gc_final_Msg As String = ""
    Const gc_Msg_QtTitle As String = ""
    Const gc_Msg_descTitle As String = ""
    Const ReportCedinte As String = ""
    Const HelpCedintes As String = ""
    ' Separador das colunas no AddItem da grelha e formato dos valores
    Const gc_deli As String = vbTab
    Const olc_MoneyNumber2 As String = "#,##0.00"


    '
    Private FirstPage% ' Hold beginning page to print for preview
    ''' <summary>
    ''' Goes up by one on each PrintPage call and appears in the footer. It is reset to 0 before a
    ''' job and after the last page.
    ''' </summary>
    Private pPage%   ' Holds page number printing on


    ''' <summary>
    ''' Itializes the form
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Reziza o grid automaticamente quando o form é redimensionado
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ResizeColumns()

        Dim vwl_flt_TMP As Single = 0.0

        With Me.RecordGrid
            'ajustar o tamanho das colunas automaticamente
            vwl_flt_TMP = .Width / 100
            .Cols(0).Width = 18 * vwl_flt_TMP
            .Cols(2).Width = 18 * vwl_flt_TMP
            ' The header row is excluded from the count. When the data rows plus a 30-pixel
            ' allowance fit inside the grid height, no vertical scrollbar is expected; otherwise
            ' column 1 also gives up the system scrollbar width.
            If ((.Rows.Count - 1) * .Rows.MinSize + 30) < .Height Then
                'Não tem scrollbar
                .Cols(1).Width = .Width - .Cols(0).Width - .Cols(2).Width - 3
            Else
                'Tem scrollbar
                .Cols(1).Width = .Width - .Cols(0).Width - .Cols(2).Width - 3 - SystemInformation.VerticalScrollBarWidth
            End If
            ' Row 0 is the heading row. The row guards in the menu handlers skip it, and printing
            ' starts below it.
            .Rows(0).Height = 28
        End With

    End Sub
    ''' <summary>
    ''' Cria o form, carrega os dados
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim StrPeriodo As String = String.Empty
        Dim rs As OleDbDataReader = Nothing
        Try

            'incluir as cedências com movimento.
            rs = DataAccess.Connection.QueryReader(gc_Sql_CedintePend)

            ' Each record becomes one grid row. If the query throws, the rows already added stay
            ' in the grid and the message is shown.
            If rs.HasRows Then
                While rs.Read()

                    ' The stored day count picks the label for column 2. A count outside the
                    ' listed values leaves StrPeriodo holding the previous row's label, or an
                    ' empty string for the first row.
                    Select Case CInt(rs(gc_Prazo))
                        Case olb_TextM
                            StrPeriodo = olc_Prazo1
                        Case olb_TextQ
                            StrPeriodo = olc_Prazo7
                        Case olb_TextS
                            StrPeriodo = olc_Prazo14
                        Case olb_TextQuinz
                            StrPeriodo = olc_Prazo30
                        Case olb_Text2M
                            StrPeriodo = olc_Prazo60
                        Case olb_Text3M
                            StrPeriodo = olc_Prazo90
                        Case olb_Text6M
                            StrPeriodo = olc_Prazo180
                        Case olb_Text12M
                            StrPeriodo = StringResources.GetString(587017525)

                    End Select
                    ' Resulting column layout: 0 = date, 1 = client name, 2 = period label, 3 =
                    ' record id. All the other handlers read the grid by these indexes.
                    RecordGrid.AddItem(CDate(rs(gc_data)) & gc_deli & CStr(rs(gc_Nome_Cli)) & gc_deli & StrPeriodo & gc_deli & CStr(CLng(rs(gc_id))))
                End While
            End If
            If Not rs.IsClosed Then
                rs.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' This is reached again after the close in the Try block. The IsClosed check prevents
            ' a second close and also covers a reader left open by an exception.
            If rs IsNot Nothing AndAlso Not rs.IsClosed Then
                rs.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Resize grid on SizeChanged event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnResize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' The column widths are recomputed from the new grid size each time the form size changes.
        ResizeColumns()

    End Sub

    ''' <summary>
    ''' Called after a cell of the grid is edited, saves the changed row
    ''' </summary>
    ''' <param name="sender">The sendor object/control</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnClickRow(sender As System.Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles RecordGrid.AfterEdit
        Dim IntPeriodo As Integer
        Dim vfgHist As C1FlexGrid

        Dim Periodo As String
        Dim vL_Count_Err As Integer = 0

        Try
            vfgHist = Me.RecordGrid

            ' An edit that leaves column 1 empty is reported and not saved. The grid still shows
            ' the edited value.
            If CStr(Me.RecordGrid(e.Row, 1)) = String.Empty Then
                MessageBox.Show(gc_Msg_EditCedREmpt, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'converter meses em dias
            Periodo = CStr(vfgHist(e.Row, 2))

            ' The edited label in column 2 is mapped back to its day count. A label that matches
            ' none of the cases leaves IntPeriodo at 0, and that 0 is sent to the database.
            Select Case Periodo
                Case olc_Prazo1
                    IntPeriodo = olb_TextM
                Case olc_Prazo7
                    IntPeriodo = olb_TextQ
                Case olc_Prazo14
                    IntPeriodo = olb_TextS
                Case olc_Prazo30
                    IntPeriodo = olb_TextQuinz
                Case olc_Prazo60
                    IntPeriodo = olb_Text2M
                Case olc_Prazo90
                    IntPeriodo = olb_Text3M
                Case olc_Prazo180
                    IntPeriodo = olb_Text6M
                Case StringResources.GetString(587017525)
                    IntPeriodo = olb_Text12M
            End Select

            ' A different SQL fragment goes between the period and the id unless the date falls on
            ' the last day of its month with a period of 30 days or longer. For example, 15
            ' January with 30 days takes the first branch, while 31 January with 30 days takes the
            ' second.
            If Not (Date.DaysInMonth(CDate(vfgHist(e.Row, 0)).Year, CDate(vfgHist(e.Row, 0)).Month) = CDate(vfgHist(e.Row, 0)).Day) Or CStr(vfgHist(e.Row, 2)) = olc_Prazo1 Or CStr(vfgHist(e.Row, 2)) = olc_Prazo7 Or CStr(vfgHist(e.Row, 2)) = olc_Prazo14 Then
                ' Single quotes in the name are doubled so the name stays inside its SQL string
                ' literal. The row id from column 3 selects the record to update.
                vL_Count_Err = DataAccess.Connection.RunNonQuery(gc_sql_editarCedintePend & Format(CDate(vfgHist(e.Row, 0)), olc_DateLong) & StringResources.GetString(587043809) & Replace(CStr(vfgHist(e.Row, 1)), "'", "''") & gc_sql_editarCedintePend_NPeriodo & CStr(IntPeriodo) & StringResources.GetString(587043788) & CStr(CLng(vfgHist(e.Row, 3))) & gc_sql_editarCedintePend4, String.Empty)
            Else
                vL_Count_Err = DataAccess.Connection.RunNonQuery(gc_sql_editarCedintePend & Format(CDate(vfgHist(e.Row, 0)), olc_DateLong) & StringResources.GetString(587043809) & Replace(CStr(vfgHist(e.Row, 1)), "'", "''") & gc_sql_editarCedintePend_NPeriodo & CStr(IntPeriodo) & StringResources.GetString(587043756) & CStr(CLng(vfgHist(e.Row, 3))) & gc_sql_editarCedintePend4, String.Empty)
            End If

            ' RunNonQuery returns the number of rows affected, and 0 means no record matched the
            ' id.
            If vL_Count_Err = 0 Then
                MessageBox.Show(gc_err_EditCedREmpt, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub MeusFrantasiasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewMenuItem.Click

        ' Row 0 is the heading, so this needs a data row to be selected before the record is
        ' opened.
        If RecordGrid.Row > 0 Then
            ConsultarToolStripButton_Click(sender, e)
        End If

    End Sub

    Private Sub RecordGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecordGrid.Click

    End Sub

    Private Sub OnMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RecordGrid.MouseDown

        ' Moves the current row to the row under the pointer, so the context menu handlers act on
        ' the row that was clicked.
        Me.RecordGrid.Row = RecordGrid.MouseRow

    End Sub

    Private Sub DeleteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMenuItem.Click

        If RecordGrid.Row > 0 Then
            EliminarToolStripButtonHist_Click(sender, e)
        End If

    End Sub

    Private Sub MeusFScadastroToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click

        Me.Close()

    End Sub

    Private Sub EliminarToolStripButtonHist_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim vL_RowsAffected As Long = 0

        Try

            With Me.RecordGrid
                ' The confirmation text includes the client name from column 1. The delete runs
                ' only on Yes, and it uses the id from column 3.
                If MessageBox.Show(gc_Msg_CanRemEnt & CStr(.Item(.Row, 1)) & gc_Msg_CanRemEnt2, ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    vL_RowsAffected = DataAccess.Connection.RunNonQuery(gc_sql_remCedEntrega & CStr(CLng(.Item(.Row, 3))) & gc_sql_remCedEntrega2, String.Empty)

                    If vL_RowsAffected = 0 Then
                        MessageBox.Show(gc_err_CanRemCedEnt, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else

                        ' The grid row is removed only after the database reports a deleted row,
                        ' which keeps the grid and the table in step.
                        .RemoveItem(.Row)

                    End If

                End If

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub ConsultarToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewButton.Click

        Dim vfgHist As C1FlexGrid
        Dim rs As OleDbDataReader = Nothing
        Dim vStr_Sql As String()
        Dim vDbl_Val As Double = 0
        Dim vStr_cod As String = String.Empty

        Try
            vfgHist = Me.RecordGrid

            ' Fills the default F_Cedinte_Consultar instance from the selected row: name, date, a
            ' code from a scalar query, and one fgDEV row per item.
            If vfgHist.Row > 0 Then
                F_Cedinte_Consultar.tbx_Nome.Text = CStr(vfgHist(vfgHist.Row, 1))
                F_Cedinte_Consultar.DateNow.Text = CStr(vfgHist(vfgHist.Row, 0))

                vStr_cod = DataAccess.Connection.QueryString(gc_sql_Plano & CStr(CLng(vfgHist(vfgHist.Row, 3))) & gc_sql_Plano2b)

                F_Cedinte_Consultar.tbx_Cod.Text = vStr_cod

                rs = DataAccess.Connection.QueryReader(gc_sql_Itens & CStr(CLng(vfgHist(vfgHist.Row, 3))) & gc_sql_Plano2c)

                If rs.HasRows Then
                    While rs.Read()
                        ' Each item row has five cells. The first is the item as returned by
                        ' DatabaseHelpers.GetStringFromQuery, and the last is the raw item value.
                        ' The tabs are already separate elements, so Join uses no extra separator.
                        vStr_Sql = {DatabaseHelpers.GetStringFromQuery(CStr(rs(gc_Item))), gc_deli, CStr(rs(gc_obj_TextPreco)), gc_deli, CStr(CDbl(rs(gc_dbQdevolv))), gc_deli, CStr(CDbl(rs(gc_DbQtdFalta))), gc_deli, CStr(rs(gc_Item))}
                        F_Cedinte_Consultar.fgDEV.AddItem(Join(vStr_Sql, String.Empty))
                        ' The total is the sum of returned minus missing quantities over all
                        ' items. For example, items (5, 1) and (3, 0) give 4 + 3 = 7, which is
                        ' shown as 7.00.
                        vDbl_Val = vDbl_Val + CDbl(rs(gc_dbQdevolv)) - CDbl(rs(gc_DbQtdFalta))
                    End While

                    F_Cedinte_Consultar.tbx_ValEmp.Text = Format(vDbl_Val, olc_MoneyNumber2)

                    ' Id is set before Show so the detail form knows which record it displays.
                    ' With no item rows, the form is not shown, only the message.
                    F_Cedinte_Consultar.Id = CLng(vfgHist(vfgHist.Row, 3))
                    F_Cedinte_Consultar.Show()
                Else
                    MessageBox.Show(gc_ER_AlterarPendenteMac, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                If Not rs.IsClosed Then
                    rs.Close()
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            If rs IsNot Nothing AndAlso Not rs.IsClosed Then
                rs.Close()
            End If
        End Try

    End Sub

    Private Sub AdicionarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click, OpenMenuItem.Click

        F_CedintesAddEdit.Show()

    End Sub
    Private Sub ImprimirSplitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewMenuItem.Click

        Try
            ' Resets the shared print state so the job starts at grid row 1 on page 1, even if an
            ' earlier job ended partway. Page ranges, selection and print-to-file are turned off,
            ' so every job covers the whole grid.
            FirstPage = 1
            pPage = 0
            Me.PrintDialog.AllowSomePages = False
            Me.PrintDialog.AllowSelection = False
            Me.PrintDialog.AllowPrintToFile = False

            If Me.PrintDialog.ShowDialog() <> DialogResult.Cancel Then

                Me.PrintDocument.PrinterSettings = Me.PrintDialog.PrinterSettings
                Me.PrintPreviewDialog.Document = Me.PrintDocument
                ' The preview takes the size of MainForm2 and is placed at the top-left of the
                ' screen. Showing it triggers PrintPage through PrintDocument.
                Me.PrintPreviewDialog.Width = MainForm2.Width
                Me.PrintPreviewDialog.Height = MainForm2.Height
                Me.PrintPreviewDialog.Left = 0
                Me.PrintPreviewDialog.Top = 0
                Me.PrintPreviewDialog.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(gc_err_AlterarGeral & ex.Message & gc_final_Msg, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub AjudaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click

        ' Opens the help file named by the resource string at the topic given by HelpCedintes.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, CStr(HelpCedintes))

    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click

        Try
            FirstPage = 1
            pPage = 0
            Me.PrintDialog.AllowSomePages = False
            Me.PrintDialog.AllowSelection = False
            Me.PrintDialog.AllowPrintToFile = False

            If Me.PrintDialog.ShowDialog() <> DialogResult.Cancel Then

                ' Print raises PrintPage repeatedly, once per page, until HasMorePages is False.
                Me.PrintDocument.PrinterSettings = Me.PrintDialog.PrinterSettings
                Me.PrintDocument.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(gc_err_AlterarGeral & ex.Message & gc_final_Msg, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    Private Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage

        Dim vFlt_TempWidth, vFlt_TempHeight As Integer
        Dim LineFontHeigth, RideMargin, BottonPos, LeftPos, RightPos As Integer
        Dim LineFont, LineFontItalic, BoldFontPrintTitle, LineBoldFontUlineLarger, LineBoldFontUlineLargest, LineBoldFont As Font
        Dim pSize As SizeF
        Dim fgHist As C1FlexGrid
        Dim x As Integer
        Dim row As Integer
        Dim DescPos As Integer
        Dim ValPos As Integer
        Dim Nome As String = String.Empty

        Try

            ' Draws one page per call: title, report header and column headings, then grid rows
            ' from FirstPage until the bottom limit is reached. FirstPage and pPage carry the
            ' position between calls, so the printed output depends on the order of calls.
            Me.Cursor = Cursors.WaitCursor

            ' The family and size of the line font come from the registry through GetSetting, with
            ' ReportDataBridge values as defaults. The underlined heading font reads the same two
            ' settings, so the headings match the body text.
            LineFont = New Font(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, StringResources.GetString(587021271), ReportDataBridge.FontName), CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, StringResources.GetString(587021220), ReportDataBridge.TamCelulasTamanho)), FontStyle.Regular)
            LineFontItalic = New Font(ReportDataBridge.FontName, 8, FontStyle.Italic)
            BoldFontPrintTitle = New Font(ReportDataBridge.FontName, 14, FontStyle.Regular)

            LineBoldFontUlineLargest = New Font(ReportDataBridge.FontName, 12, (FontStyle.Bold Or FontStyle.Underline))
            LineBoldFont = New Font(ReportDataBridge.FontName, 11, FontStyle.Regular)
            LineBoldFontUlineLarger = New Font(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, StringResources.GetString(587021271), ReportDataBridge.FontName), CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, StringResources.GetString(587021220), ReportDataBridge.TamCelulasTamanho)), (FontStyle.Bold Or FontStyle.Underline))

            ' The height of a measured sample string in LineFont sets the step between printed
            ' rows.
            pSize = e.Graphics.MeasureString(StringResources.GetString(587021245), LineFont)
            LineFontHeigth = pSize.Height

            'IMPRIMIR TITULO E CASA-ADDRESS
            RideMargin = CInt(CSng(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeMargemTopo, ReportDataBridge.TamMargemTopo)) * 3.94)
            ' The top margin and the left position are registry values scaled by 3.94, with 5
            ' added to the left value before scaling. The title block starts at the top margin.
            LeftPos = CInt((CDbl(GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeMargemEsquerda, ReportDataBridge.TamCelulasTamanho)) + 5) * 3.94)

            'espaçamento entre a borda e o título
            BottonPos = RideMargin

            'Largura da página
            If Not Me.PrintDocument.DefaultPageSettings.Landscape Then

                ' The fixed values serve as the page width for column placement and as the bottom
                ' limit for rows. The landscape setting of DefaultPageSettings chooses which pair
                ' is used.
                vFlt_TempWidth = 749
                vFlt_TempHeight = 1070

            Else

                vFlt_TempWidth = 1111
                vFlt_TempHeight = 727

            End If
            ' Column positions are percentages of RightPos. For a LeftPos of 40 in portrait,
            ' RightPos = 709, the description column starts at 40 + 142 = 182 and the value column
            ' at 182 + 425 = 607.
            RightPos = vFlt_TempWidth - LeftPos
            'print title
            e.Graphics.DrawString(ReportCedinte, BoldFontPrintTitle, Brushes.Black, LeftPos, BottonPos)
            BottonPos = BottonPos + CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), BoldFontPrintTitle).Height)

            e.Graphics.DrawString(ReportDataBridge.ReportHeader, LineBoldFontUlineLargest, Brushes.Black, LeftPos, BottonPos)
            BottonPos = BottonPos + 2 * CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), LineBoldFontUlineLargest).Height)
            'alinhamento das colunas à esquerda
            ' Para as colunas alinhadas à esquerda simplesmente temos que desenhar as strings, uma após outra.
            'descrição do negócio
            DescPos = LeftPos + CInt(RightPos / 100 * 20)
            'valor
            ValPos = DescPos + CInt(RightPos / 100 * 60)

            e.Graphics.DrawString(gc_Msg_QtTitle, LineBoldFontUlineLarger, Brushes.Black, LeftPos, BottonPos)
            e.Graphics.DrawString(gc_Msg_descTitle, LineBoldFontUlineLarger, Brushes.Black, DescPos, BottonPos)
            e.Graphics.DrawString(gc_Prazo, LineBoldFontUlineLarger, Brushes.Black, ValPos, BottonPos)

            ' Leaves one and a half line heights between the headings and the first row.
            BottonPos = CInt(BottonPos + 1.5 * LineFontHeigth)

            ' mais uma pagina
            pPage = pPage + 1
            fgHist = Me.RecordGrid

            ' Starts at the first row not yet printed. If FirstPage is past the last row, only the
            ' headings and footer are drawn.
            For row = FirstPage To fgHist.Rows.Count - 1

                e.Graphics.DrawString(CStr(fgHist(row, 0)), LineFont, Brushes.Black, LeftPos, BottonPos)
                Nome = String.Empty

                ' Tries prefixes of the name from the full length downward and keeps the longest
                ' one narrower than the description column, less a margin of 3. If no prefix fits,
                ' or the name is empty, Nome stays empty.
                For x = CStr(fgHist(row, 1)).Length To 1 Step -1

                    pSize = e.Graphics.MeasureString(CStr(fgHist(row, 1)).Substring(0, x), LineFont)

                    If CInt(pSize.Width / 3.94) < CInt((ValPos - DescPos) / 3.94) - 3 Then

                        Nome = CStr(fgHist(row, 1)).Substring(0, x)

                        Exit For

                    End If

                Next

                e.Graphics.DrawString(Nome, LineFont, Brushes.Black, DescPos, BottonPos)
                e.Graphics.DrawString(CStr(fgHist(row, 2)), LineFont, Brushes.Black, ValPos, BottonPos)
                BottonPos = BottonPos + LineFontHeigth

                ' Have we reached the end of the page?
                FirstPage = row + 1

                ' The check runs after the row is drawn, so a page holds rows until BottonPos
                ' reaches the limit. The footer is drawn 25 units below that limit, and
                ' HasMorePages asks for another call that resumes at FirstPage.
                If BottonPos >= vFlt_TempHeight Then

                    e.Graphics.DrawString(StringResources.GetString(587013732), LineFontItalic, Brushes.Black, LeftPos, vFlt_TempHeight + 25)
                    e.Graphics.DrawString(StringResources.GetString(587020429) & CStr(pPage), LineFontItalic, Brushes.Black, vFlt_TempWidth - e.Graphics.MeasureString(StringResources.GetString(587020429) & CStr(pPage), LineFontItalic).Width, vFlt_TempHeight + 25)
                    e.HasMorePages = True
                    Return

                End If

            Next row

            e.Graphics.DrawString(StringResources.GetString(587013732), LineFontItalic, Brushes.Black, LeftPos, vFlt_TempHeight + 25)
            e.Graphics.DrawString(StringResources.GetString(587020429) & CStr(pPage), LineFontItalic, Brushes.Black, vFlt_TempWidth - e.Graphics.MeasureString(StringResources.GetString(587020429) & CStr(pPage), LineFontItalic).Width, vFlt_TempHeight + 25)
            ' This is the last page. Clearing FirstPage and pPage lets the next preview or print
            ' start again from row 1.
            e.HasMorePages = False

            ' Put printing indexes back to initial state.
            FirstPage = 1
            pPage = 0

            fgHist = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The cursor is restored and the fonts are disposed even if drawing fails. The Nothing
            ' checks skip fonts that were never created.
            Me.Cursor = Cursors.Default
            If LineFont IsNot Nothing Then LineFont.Dispose()
            If LineFontItalic IsNot Nothing Then LineFontItalic.Dispose()
            If BoldFontPrintTitle IsNot Nothing Then BoldFontPrintTitle.Dispose()
            If LineBoldFontUlineLargest IsNot Nothing Then LineBoldFontUlineLargest.Dispose()
            If LineBoldFont IsNot Nothing Then LineBoldFont.Dispose()
            If LineBoldFontUlineLarger IsNot Nothing Then LineBoldFontUlineLarger.Dispose()
        End Try

    End Sub
End Class
