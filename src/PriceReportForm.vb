' Builds a sales report grid from the Fx_SC_TV_S table, listing only rows whose requested quantity
' still exceeds what Fx_ST_Itm already records for the same product and client. When
' ConvertCurrency is set, it asks for a replacement price per product and adds columns comparing
' the stored and new values. ReportGrid then feeds landscape printing and preview, clipboard copy,
' Excel export and a per-item detail form. Printing is paged through the shared fields
' nextPrintRow and pageNumber, which the print and preview handlers reset before each job. The
' detail view reads clickedRow, which is captured on mouse down.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid

Public NotInheritable Class PriceReportForm

    ''' <summary>
    ''' nextPrintRow is the grid row where the next printed page resumes, and pageNumber counts the
    ''' pages of the current job; PrintPage advances both between calls. clickedRow holds the grid
    ''' row under the mouse at the last MouseDown and is read by ShowItemDetail.
    ''' </summary>
    Dim nextPrintRow, pageNumber, clickedRow As Integer
    ''' <summary>
    ''' Chooses the grid layout and the price prompt in LoadReportData. The Load handler calls
    ''' LoadReportData, so this must be set before the form is shown.
    ''' </summary>
    Public ConvertCurrency As Boolean = False

    ''' <summary>
    ''' Appends rows to ReportGrid without clearing it first, so a second call adds the same rows
    ''' again below the existing ones. After the data rows it adds one blank row and one total row.
    ''' </summary>
    Public Sub LoadReportData()
        Dim cc_Sql As String = String.Empty
        Dim cc_LeitorDados As OleDbDataReader = Nothing
        Dim cc_LigacaoDados As OleDbConnection = Nothing
        Dim cc_Comando As New OleDbCommand
        Dim cc_QtdCS As Single = 0
        Dim cc_QtdsVD As Single = 0
        Dim cc_PVC As Double = 0
        Dim cc_Pvd As Single = 0
        Dim cc_Ltr As Single = 0
        Dim cc_Mtd As String = String.Empty
        Dim cc_PvdNx As String = String.Empty
        Dim cc_Vl As Single = 0
        Dim cc_Av As Double = 0
        Try
            With Me.ReportGrid

                ' The connection string is joined from two resource strings with
                ' ReportDataBridge.ReportFooter between them.
                cc_Sql = StringResources.GetString(587013842) & ReportDataBridge.ReportFooter & StringResources.GetString(587013998)
                cc_LigacaoDados = New OleDbConnection(cc_Sql)
                cc_LigacaoDados.Open()
                cc_Comando.Connection = cc_LigacaoDados
                cc_Comando.CommandText = "Select * from Fx_SC_TV_S order by Nome_Cliente asc"
                cc_LeitorDados = cc_Comando.ExecuteReader
                ' With no rows, the loop is skipped and the grid gets just the blank row and a
                ' total of 0.
                If cc_LeitorDados.HasRows Then
                    While cc_LeitorDados.Read
                        ' Sums the quantity already recorded for this row's product (p_c1) and
                        ' client. Single quotes in p_c1 are doubled so they do not end the SQL
                        ' literal.
                        cc_QtdCS = DataAccess.QueryGateway.QueryFloat("Select sum(Quant_Solicitada) from Fx_ST_Itm where p_c1='" & Replace(CStr(cc_LeitorDados.Item("p_c1")), "'", "''") & "' and nrcliente=" & CLng(cc_LeitorDados.Item("codigo_cliente")) & "")
                        ' A result of -1 is treated as nothing recorded yet.
                        If cc_QtdCS = -1 Then : cc_QtdCS = 0 : End If
                        ' Outstanding quantity. For example, 10 requested minus 4 recorded gives
                        ' 6, and a row with 0 or less outstanding is not listed.
                        cc_QtdsVD = CSng(cc_LeitorDados.Item("Quant_Solicitada")) - cc_QtdCS
                        If cc_QtdsVD > 0 Then
                            ' cc_Mtd becomes the text of column 0. The price prompt below compares
                            ' it with the previous row's column 0.
                            cc_Mtd = DatabaseHelpers.GetStringFromQuery(CStr(cc_LeitorDados.Item("p_c1")))
                            If Not ConvertCurrency Then
                                ' Plain layout: name, outstanding quantity, request date, sale
                                ' price, line value (quantity times price), then p_c1.
                                .AddItem(cc_Mtd & StringResources.GetString(587013637) & cc_QtdsVD & StringResources.GetString(587013637) & CDate(cc_LeitorDados.Item("Data_Solicitacao")) & StringResources.GetString(587013637) & CDbl(cc_LeitorDados.Item("Preco_Venda")) & StringResources.GetString(587013637) & (cc_QtdsVD * CDbl(cc_LeitorDados.Item("Preco_Venda"))) & StringResources.GetString(587021133) & CStr(cc_LeitorDados.Item("p_c1")))
                                ' Running total of line values at the stored price. For example, 6
                                ' units at 2.5 add 15.
                                cc_PVC = cc_PVC + cc_QtdsVD * CDbl(cc_LeitorDados.Item("Preco_Venda"))
                            Else
                                Try
                                    ' A new price is asked for only when the product name differs
                                    ' from the last row added, so consecutive rows for the same
                                    ' product reuse the answer in cc_PvdNx. Rows are ordered by client name, so a
                                    ' product that reappears after a different product prompts
                                    ' again. The first comparison is against the header row.
                                    If Not cc_Mtd = CStr(.Item(.Rows.Count - 1, 0)) Then
                                        ' InputBox returns an empty string when cancelled or left
                                        ' blank. That value is kept, so CSng below fails and the
                                        ' row falls to the Catch branch.
                                        cc_PvdNx = InputBox("Insira o preço de venda apartir do produto " & cc_Mtd & String.Empty, ReportDataBridge.MessageCaption)
                                        ' Points become commas so that a price typed with a point
                                        ' still parses where the current culture uses a comma as
                                        ' the decimal separator.
                                        If Not cc_PvdNx = String.Empty Then : cc_PvdNx = Replace(cc_PvdNx, ".", ",") : End If
                                    End If
                                    ' The current answer in cc_PvdNx is reused for rows that did
                                    ' not prompt. A non-numeric answer throws here, before
                                    ' anything is added for this row.
                                    cc_Ltr = CSng(cc_PvdNx)
                                    ' Example: 6 units at a stored price of 2.5 give cc_Pvd = 15.
                                    ' A new price of 3 gives cc_Vl = 18, a difference of 3, and a
                                    ' ratio of 3 / 15 = 0.2, formatted with the resource format
                                    ' string. The p_c1 value goes to column 8 and the ratio to
                                    ' column 9.
                                    cc_Pvd = cc_QtdsVD * CDbl(cc_LeitorDados.Item("Preco_Venda"))
                                    cc_Vl = cc_QtdsVD * cc_Ltr
                                    .AddItem(cc_Mtd & StringResources.GetString(587013637) & cc_QtdsVD & StringResources.GetString(587013637) & CDate(cc_LeitorDados.Item("Data_Solicitacao")) & StringResources.GetString(587013637) & CDbl(cc_LeitorDados.Item("Preco_Venda")) & StringResources.GetString(587013637) & cc_Pvd & StringResources.GetString(587013637) & cc_Ltr & StringResources.GetString(587013637) & cc_Vl & StringResources.GetString(587013637) & (cc_Vl - cc_Pvd) & StringResources.GetString(587013637) & CStr(cc_LeitorDados.Item("p_c1")) & StringResources.GetString(587013637) & Format(((cc_Vl - cc_Pvd) / cc_Pvd), StringResources.GetString(587021079)))
                                    cc_PVC = cc_PVC + cc_QtdsVD * CDbl(cc_LeitorDados.Item("Preco_Venda"))
                                    ' cc_Av totals the new-price values, but just for rows whose
                                    ' price parsed.
                                    cc_Av = cc_Av + cc_QtdsVD * cc_Ltr
                                Catch
                                    ' Fallback when the new price cannot be used: the row gets the
                                    ' plain layout and still counts toward cc_PVC, but adds
                                    ' nothing to cc_Av.
                                    .AddItem(cc_Mtd & StringResources.GetString(587013637) & cc_QtdsVD & StringResources.GetString(587013637) & CDate(cc_LeitorDados.Item("Data_Solicitacao")) & StringResources.GetString(587013637) & CDbl(cc_LeitorDados.Item("Preco_Venda")) & StringResources.GetString(587013637) & (cc_QtdsVD * CDbl(cc_LeitorDados.Item("Preco_Venda"))) & StringResources.GetString(587021133) & CStr(cc_LeitorDados.Item("p_c1")))
                                    cc_PVC = cc_PVC + cc_QtdsVD * CDbl(cc_LeitorDados.Item("Preco_Venda"))
                                End Try
                            End If
                        End If
                    End While
                End If

                ' A blank row, which PrintPage renders as one line of vertical space.
                .AddItem(String.Empty)

                ' Total row. In convert mode it also shows cc_Av and cc_Av minus cc_PVC; with the
                ' example above that is 18 and 3.
                If Not ConvertCurrency Then : .AddItem("Preço de Venda Total-->>" & cc_PVC) : Else : .AddItem("Preço de Venda Total-->>" & cc_PVC & StringResources.GetString(587021309) & cc_Av & StringResources.GetString(587013637) & (cc_Av - cc_PVC)) : End If

            End With

        Catch ex As Exception
            ' Rows added before a failure stay in the grid.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The reader is closed before its connection, and each is closed only if it was
            ' actually opened.
            If cc_LeitorDados IsNot Nothing AndAlso Not cc_LeitorDados.IsClosed Then : cc_LeitorDados.Close() : End If
            If cc_LigacaoDados IsNot Nothing AndAlso cc_LigacaoDados.State = ConnectionState.Open Then : cc_LigacaoDados.Close() : End If
        End Try

    End Sub

    ''' <summary>
    ''' Sizes columns in units of 1% of the grid width. Columns 1 to 7 and 9 get fixed shares,
    ''' column 8 is left untouched, and column 0 takes the remainder. For a 1000-wide grid the unit
    ''' is 10, so the fixed columns total 780 and column 0 gets 1000 - 780 - 3 = 217.
    ''' </summary>
    Public Sub ResizeColumns()
        Dim cc_Solidos As Single = 0
        cc_Solidos = (ReportGrid.Width) / 100
        With Me.ReportGrid
            .Cols(1).Width = 9 * cc_Solidos
            .Cols(2).Width = 10 * cc_Solidos
            .Cols(3).Width = 10 * cc_Solidos
            .Cols(4).Width = 10 * cc_Solidos
            .Cols(5).Width = 10 * cc_Solidos
            .Cols(6).Width = 10 * cc_Solidos
            .Cols(7).Width = 10 * cc_Solidos
            .Cols(9).Width = 9 * cc_Solidos
            ' Estimates whether all rows fit: data rows at the minimum row height plus the 30-high
            ' header. If they would overflow, column 0 also gives up the width of the vertical
            ' scroll bar.
            If (ReportGrid.Rows.Count - 1) * ReportGrid.Rows.MinSize + 30 < ReportGrid.Height Then
                .Cols(0).Width = ReportGrid.Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - .Cols(4).Width - .Cols(5).Width - .Cols(6).Width - .Cols(7).Width - .Cols(9).Width - 3
            Else
                .Cols(0).Width = ReportGrid.Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - .Cols(4).Width - .Cols(5).Width - .Cols(6).Width - .Cols(7).Width - .Cols(9).Width - 3 - SystemInformation.VerticalScrollBarWidth
            End If
            ' Header height of 30, the same value assumed in the fit estimate above.
            .Rows(0).Height = 30
        End With

    End Sub

    Private Sub PriceReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The grid is filled once on load, using whatever ConvertCurrency holds at that moment.
        LoadReportData()
    End Sub

    Private Sub ReportGrid_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ReportGrid.MouseDown
        ' ShowItemDetail accepts only values above 0, which excludes the header row 0.
        clickedRow = ReportGrid.MouseRow
    End Sub

    Private Sub ReportGrid_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportGrid.SizeChanged
        ' Keeps the column proportions in step with the grid width whenever the grid is resized.
        ResizeColumns()
    End Sub

    Private Sub OpenMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenMenuItem.Click
        My.Forms.SettingsForm.Show()
    End Sub


    ''' <summary>
    ''' Resets the paging state before each preview, so rendering restarts at grid row 1, the first
    ''' row below the header. The preview pulls pages by raising PrintDocument.PrintPage.
    ''' </summary>
    Private Sub ShowPrintPreview(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewMenuItem.Click
        Try
            nextPrintRow = 1 : pageNumber = 0
            With Me.PrintDialog
                .AllowSomePages = False
                .AllowSelection = False
                .AllowPrintToFile = False
                If .ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                    Me.PrintDocument.PrinterSettings = .PrinterSettings
                    Me.PrintDocument.DefaultPageSettings.Landscape = True
                    Me.PrintPreviewDialog.Document = Me.PrintDocument
                    ' The preview is sized to the main window and placed at the top-left corner.
                    ' ShowDialog blocks until the preview is closed.
                    Me.PrintPreviewDialog.Width = My.Forms.MainForm2.Width
                    Me.PrintPreviewDialog.Height = My.Forms.MainForm2.Height
                    Me.PrintPreviewDialog.Left = 0 : Me.PrintPreviewDialog.Top = 0 : Me.PrintPreviewDialog.ShowDialog()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Prints directly with the same reset and the same landscape settings as the preview.
    ''' Resetting matters because a job stopped mid-way can leave nextPrintRow pointing into the
    ''' grid.
    ''' </summary>
    Private Sub PrintReport(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        Try
            nextPrintRow = 1 : pageNumber = 0
            With Me.PrintDialog
                .AllowSomePages = False
                .AllowSelection = False
                .AllowPrintToFile = False
                If .ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                    Me.PrintDocument.PrinterSettings = .PrinterSettings
                    Me.PrintDocument.DefaultPageSettings.Landscape = True
                    Me.PrintDocument.Print()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Runs once per page. It draws the title, subtitle and column headings, then grid rows
    ''' starting at nextPrintRow until the vertical position reaches cc_Lf_h. It then writes the
    ''' footer and sets HasMorePages.
    ''' </summary>
    Private Sub PrintDocument_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        Dim cc_Linha_Txt As String = String.Empty
        Dim cc_Font, cc_FontLs, cc_FontPN, cc_FontT, cc_FontC, cc_FontCi As Font
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Body fonts use the family and size stored in the settings, shrunk by 2. The default
            ' 8.25 gives 6.25.
            cc_Font = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Microsoft Sans Serif"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), "8.25")) - 2, FontStyle.Regular)
            cc_FontLs = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Microsoft Sans Serif"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), "8.25")) - 2, FontStyle.Bold)
            cc_FontPN = New Font("Microsoft Sans Serif", 8, FontStyle.Italic)
            cc_FontT = New Font("Microsoft Sans Serif", 14, FontStyle.Regular)
            cc_FontC = New Font("Microsoft Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline)
            cc_FontCi = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Microsoft Sans Serif"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), "8.25")) - 2, FontStyle.Bold Or FontStyle.Underline)
            ' The height of a single space in the body font serves as the line height for row
            ' spacing.
            Dim cc_Tfl As SizeF = e.Graphics.MeasureString(" ", cc_Font)
            Dim cc_Lnh As Integer = CInt(cc_Tfl.Height)
            ' Margin settings are treated as millimetres and multiplied by 3.94 to get hundredths
            ' of an inch. The default 8.25 for the left margin gives CInt(32.505) = 33.
            Dim cc_Mgs As Integer = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021192), "0.2")) * 3.94)
            Dim cc_Mgd As Integer = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587020385), "8.25")) * 3.94)
            Dim cc_PsI_V As Integer = cc_Mgs
            ' cc_Hsh_V is the right edge of the page and cc_Lf_h the bottom limit for rows; the
            ' footer is drawn 25 below that limit.
            Dim cc_Hsh_V As Integer = 1127
            Dim cc_Lf_h As Integer = 727 '(1127 - 400)
            e.Graphics.DrawString("Mapa Vendas", cc_FontT, Brushes.Black, cc_Mgd, cc_PsI_V) : cc_PsI_V = cc_PsI_V + CInt(e.Graphics.MeasureString(" ", cc_FontT).Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader & StringResources.GetString(587020369) & ReportDataBridge.DataSourceName, cc_FontC, Brushes.Black, cc_Mgd, cc_PsI_V) : cc_PsI_V = cc_PsI_V + 2 * CInt(e.Graphics.MeasureString(" ", cc_FontC).Height)
            ' The label column takes 20% of the width from the left margin, and the rest is split
            ' into eight equal columns. With cc_Mgd = 33: the first column starts at 33 + 219 =
            ' 252 and cc_Tm_C = CInt(875 / 8) = 109, so cc_C7 = 1015.
            Dim cc_Dfe_Clm As Integer = cc_Mgd + CInt(((cc_Hsh_V - cc_Mgd) / 100) * 20)
            Dim cc_Tm_C As Integer = CInt((cc_Hsh_V - cc_Dfe_Clm) / 8)
            Dim cc_C1 As Integer = cc_Dfe_Clm + cc_Tm_C
            Dim cc_C2 As Integer = cc_C1 + cc_Tm_C
            Dim cc_C3 As Integer = cc_C2 + cc_Tm_C
            Dim cc_c4 As Integer = cc_C3 + cc_Tm_C
            Dim cc_C5 As Integer = cc_c4 + cc_Tm_C
            Dim cc_C6 As Integer = cc_C5 + cc_Tm_C
            Dim cc_C7 As Integer = cc_C6 + cc_Tm_C
            ' The right edge is recomputed from the rounded column widths. In the example it moves
            ' from 1127 to 1124, so the last heading and the page number align with the last
            ' column.
            cc_Hsh_V = cc_C7 + cc_Tm_C
            e.Graphics.DrawString(StringResources.GetString(587020379), cc_FontCi, Brushes.Black, cc_Mgd, cc_PsI_V)
            ' Headings are right-aligned to each column's right boundary by subtracting their
            ' measured width.
            e.Graphics.DrawString(StringResources.GetString(587020328), cc_FontCi, Brushes.Black, cc_C1 - e.Graphics.MeasureString(StringResources.GetString(587020328), cc_FontCi).Width, cc_PsI_V)
            e.Graphics.DrawString(StringResources.GetString(587020345), cc_FontCi, Brushes.Black, cc_C2 - e.Graphics.MeasureString(StringResources.GetString(587020345), cc_FontCi).Width, cc_PsI_V)
            e.Graphics.DrawString(StringResources.GetString(587020296), cc_FontCi, Brushes.Black, cc_C3 - e.Graphics.MeasureString(StringResources.GetString(587020296), cc_FontCi).Width, cc_PsI_V)
            e.Graphics.DrawString(StringResources.GetString(587020313), cc_FontCi, Brushes.Black, cc_c4 - e.Graphics.MeasureString(StringResources.GetString(587020313), cc_FontCi).Width, cc_PsI_V)
            e.Graphics.DrawString(StringResources.GetString(587020522), cc_FontCi, Brushes.Black, cc_C5 - e.Graphics.MeasureString(StringResources.GetString(587020522), cc_FontCi).Width, cc_PsI_V)
            e.Graphics.DrawString(StringResources.GetString(587020536), cc_FontCi, Brushes.Black, cc_C6 - e.Graphics.MeasureString(StringResources.GetString(587020536), cc_FontCi).Width, cc_PsI_V)
            e.Graphics.DrawString(StringResources.GetString(587020488), cc_FontCi, Brushes.Black, cc_C7 - e.Graphics.MeasureString(StringResources.GetString(587020488), cc_FontCi).Width, cc_PsI_V)
            e.Graphics.DrawString(StringResources.GetString(587020504), cc_FontCi, Brushes.Black, cc_Hsh_V - e.Graphics.MeasureString(StringResources.GetString(587020504), cc_FontCi).Width, cc_PsI_V) : cc_PsI_V = CInt(cc_PsI_V + 1.5 * cc_Lnh)
            ' Incremented once per page, so the footer shows 1 on the first page of each job.
            pageNumber = pageNumber + 1
            With Me.ReportGrid
                ' Resumes where the previous page stopped.
                For I = nextPrintRow To .Rows.Count - 1
                    ' A row with an empty first cell adds one line of space and is not printed.
                    If CStr(.Item(I, 0)) = String.Empty Then
                        cc_PsI_V = cc_PsI_V + cc_Lnh
                    ElseIf CStr(.Item(I, 0)) = StringResources.GetString(587020465) Then
                        e.Graphics.DrawString(CStr(.Item(I, 0)), cc_FontCi, Brushes.Black, cc_Mgd, cc_PsI_V)
                        ' dfe + 4 * width is the right boundary of column 4, the same point as
                        ' cc_c4.
                        If CStr(.Item(I, 4)) <> String.Empty Then : e.Graphics.DrawString(Format(.Item(I, 4), StringResources.GetString(587020421)), cc_FontLs, Brushes.Black, cc_Dfe_Clm + (4 * cc_Tm_C) - e.Graphics.MeasureString(Format(.Item(I, 4), StringResources.GetString(587020421)), cc_FontLs).Width, cc_PsI_V) : End If
                        If CStr(.Item(I, 6)) <> String.Empty Then : e.Graphics.DrawString(Format(.Item(I, 6), StringResources.GetString(587020421)), cc_FontLs, Brushes.Black, cc_Dfe_Clm + (6 * cc_Tm_C) - e.Graphics.MeasureString(Format(.Item(I, 6), StringResources.GetString(587020421)), cc_FontLs).Width, cc_PsI_V) : End If
                        If CStr(.Item(I, 7)) <> String.Empty Then : e.Graphics.DrawString(Format(.Item(I, 7), StringResources.GetString(587020421)), cc_FontLs, Brushes.Black, cc_Dfe_Clm + (7 * cc_Tm_C) - e.Graphics.MeasureString(Format(.Item(I, 7), StringResources.GetString(587020421)), cc_FontLs).Width, cc_PsI_V) : End If
                        cc_PsI_V = cc_PsI_V + CInt(1.25 * cc_Lnh)
                    Else
                        ' Shortens the name one character at a time, from its full length down,
                        ' until its width fits the label column less about one unit. Widths are
                        ' divided by 3.94 so the comparison is made in the margin units.
                        For V = CStr(.Item(I, 0)).Length To 1 Step -1
                            If CInt(e.Graphics.MeasureString(CStr(.Item(I, 0)).Substring(0, V), cc_Font).Width / 3.94) < CInt((cc_Dfe_Clm - cc_Mgd) / 3.94) - 1 Then : cc_Linha_Txt = CStr(.Item(I, 0)).Substring(0, V) : Exit For : End If
                        Next
                        e.Graphics.DrawString(cc_Linha_Txt, cc_Font, Brushes.Black, cc_Mgd, cc_PsI_V)
                        ' Prints columns 1 to 9 but skips column 8 (p_c1). Column 2 is printed as
                        ' it is; column 9 is right-aligned to column 8's boundary, filling that
                        ' slot; the others use the numeric format string.
                        For u As Integer = 1 To 9
                            If Not CStr(.Item(I, u)) = String.Empty And Not u = 8 Then
                                If u = 2 Then
                                    e.Graphics.DrawString(CStr(.Item(I, u)), cc_Font, Brushes.Black, cc_Dfe_Clm + (u * cc_Tm_C) - e.Graphics.MeasureString(CStr(.Item(I, u)), cc_Font).Width, cc_PsI_V)
                                ElseIf u = 9 Then
                                    e.Graphics.DrawString(CStr(.Item(I, u)), cc_Font, Brushes.Black, cc_Dfe_Clm + ((u - 1) * cc_Tm_C) - e.Graphics.MeasureString(CStr(.Item(I, u)), cc_Font).Width, cc_PsI_V)
                                Else
                                    e.Graphics.DrawString(Format(.Item(I, u), StringResources.GetString(587020421)), cc_Font, Brushes.Black, cc_Dfe_Clm + (u * cc_Tm_C) - e.Graphics.MeasureString(Format(.Item(I, u), StringResources.GetString(587020421)), cc_Font).Width, cc_PsI_V)
                                End If
                            End If
                        Next
                        ' Only rows printed in this branch advance nextPrintRow and can end the
                        ' page.
                        cc_PsI_V = cc_PsI_V + cc_Lnh : nextPrintRow = I + 1
                        ' Page full: writes the footer and page number, and asks for another page.
                        ' The Finally block still runs after Exit Sub, so the fonts are disposed.
                        If cc_PsI_V >= cc_Lf_h Then
                            e.Graphics.DrawString(StringResources.GetString(587013732), cc_FontPN, Brushes.Black, cc_Mgd, cc_Lf_h + 25)
                            e.Graphics.DrawString(StringResources.GetString(587020429) & pageNumber, cc_FontPN, Brushes.Black, cc_Hsh_V - e.Graphics.MeasureString(StringResources.GetString(587020429) & pageNumber, cc_FontPN).Width, cc_Lf_h + 25)
                            e.HasMorePages = True : Exit Sub
                        End If
                    End If
                Next
            End With
            ' Last page: writes the footer and clears the paging state so the next job starts at
            ' row 1.
            e.Graphics.DrawString(StringResources.GetString(587013732), cc_FontPN, Brushes.Black, cc_Mgd, cc_Lf_h + 25)
            e.Graphics.DrawString(StringResources.GetString(587020429) & pageNumber, cc_FontPN, Brushes.Black, cc_Hsh_V - e.Graphics.MeasureString(StringResources.GetString(587020429) & pageNumber, cc_FontPN).Width, cc_Lf_h + 25)
            e.HasMorePages = False : nextPrintRow = 1 : pageNumber = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs on every exit, including the early page break, restoring the cursor and
            ' disposing of the fonts built for this page.
            Me.Cursor = Cursors.Default
            If cc_Font IsNot Nothing Then cc_Font.Dispose()
            If cc_FontLs IsNot Nothing Then cc_FontLs.Dispose()
            If cc_FontPN IsNot Nothing Then cc_FontPN.Dispose()
            If cc_FontT IsNot Nothing Then cc_FontT.Dispose()
            If cc_FontC IsNot Nothing Then cc_FontC.Dispose()
            If cc_FontCi IsNot Nothing Then cc_FontCi.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the grid's selection block to Row, Col, RowSel and ColSel so that Clip returns the
    ''' text of exactly that block. If the text is empty, Clipboard.SetText throws, and the message
    ''' box shows the error.
    ''' </summary>
    Private Sub CopySelection(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        'Locals
        Dim s As String
        With Me.ReportGrid
            Try
                'Set grid properties
                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2
                'Get clip text
                s = .Clip
                'Send it to clipboard
                Clipboard.SetText(s)
            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' The filter the user picks decides the format: index 1 saves as xlsx and index 2 as Excel
    ''' 97-2003. Both save visible cells only, including the fixed header cells.
    ''' </summary>
    Private Sub ExportGrid(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        Try
            With Me.SaveFileDialog
                .Filter = "Programa Desenvolvimento(*.xlsx) |*.xlsx|Excel (97-2003)(*.xls)|*.xls"
                .FilterIndex = 1
                If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                Dim fileName As String = .FileName
                ' Guards against an empty file name even after OK.
                If (fileName = "") Then Exit Sub
                Select Case .FilterIndex
                    Case 1
                        Me.ReportGrid.SaveGrid(String.Empty & fileName & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.Excel2007, FileFlags.VisibleOnly Or FileFlags.IncludeFixedCells)
                    Case 2
                        Me.ReportGrid.SaveGrid(String.Empty & fileName & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.Excel, FileFlags.VisibleOnly Or FileFlags.IncludeFixedCells)
                End Select
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the item report for the last clicked row. The row must be below the header and have a
    ''' value in column 8, which in the converted layout holds p_c1; blank and total rows are
    ''' therefore ignored.
    ''' </summary>
    Private Sub ShowItemDetail(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailButton.Click
        Try
            If clickedRow > 0 AndAlso Not CStr(Me.ReportGrid.Item(clickedRow, 8)) = String.Empty Then
                With My.Forms.ItemReportForm
                    .MdiParent = My.Forms.MainForm2
                    .WindowState = FormWindowState.Maximized
                    .Text = "Mapa Venda Item"
                    ' The form is shown before LoadItem is called, and its selector shows the
                    ' row's column 0 text.
                    .Show() : My.Forms.ItemReportForm.ItemSelector.SelectedText = CStr(Me.ReportGrid.Item(clickedRow, 0))
                    My.Forms.ItemReportForm.LoadItem(CStr(Me.ReportGrid.Item(clickedRow, 8)))
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ReportGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportGrid.Click

    End Sub

    Private Sub CloseMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CopyMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
        CopySelection(sender, e)
    End Sub

    Private Sub SaveMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveMenuItem.Click
        ExportGrid(sender, e)
    End Sub

    Private Sub PageSetupMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupMenuItem.Click
        ' Page setup opens the print preview path, so it also resets the paging state.
        ShowPrintPreview(sender, e)
    End Sub

    Private Sub DetailMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailMenuItem.Click
        ShowItemDetail(sender, e)
    End Sub

    Private Sub HelpToolButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolButton.Click
        ' Opens help topic "7" in the help file named by the resource string.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, "7")
    End Sub
End Class
