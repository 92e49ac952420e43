' Prints a two-table report from the form's two grids, saves the report to a per-user file, and
' handles grid selection, wheel scrolling, row deletion, record opening and the calculator
' hand-off. Printing runs through repeated PrintPage calls that share _currentPage, _secondRow and
' _pageCount, so each call resumes where the previous page stopped. A mouse-down on a grid records
' _currentCode and _selectedRow, and the open and delete actions read that pair, so they act on
' whichever grid was pressed last. Deleting a row lowers the total shown in Label6 or TitleLabel,
' the same labels the printout uses for its closing lines. The mode text in Label3 picks the
' printed heading, the saved file's extension and the window captions.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class ReportForm3
    Inherits Form

#Region "Printing DataGrids"
    '/////////////////////////////////////////////////////////////////////////////////
    'Impressao do relatorio pivot, 2 datagrids do mesmo formato, mesmo numero de colunas
    '/////////////////////////////////////////////////////////////////////////////////
    Private Sub RenderPrintPage(ByVal e As Object, ByVal s As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' PrintDocument1 raises this once per page. Each call redraws the page heading and prints
        ' grid rows from where the previous call stopped. As soon as a row crosses borderBottom it
        ' sets HasMorePages and returns. Once both tables are done it prints their totals and
        ' resets the counters. The fonts are declared before Try so that Finally can dispose
        ' whichever of them were created.
        Dim TextFont As Font = Nothing
        Dim HeaderFont As Font = Nothing
        Dim hintFont As Font = Nothing
        Dim HeadFont As Font = Nothing
        Dim IDFont As Font = Nothing
        Dim RowFont As Font = Nothing
        Dim ColFont As Font = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Family and size of the text, header and column fonts come from GetSetting registry
            ' values, with the last argument as the fallback when no value is stored. A stored
            ' size that CSng cannot convert throws and ends up in the Catch.
            TextFont = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Regular)
            HeaderFont = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Bold)
            hintFont = New Font(StringResources.GetString(587011172), 8, FontStyle.Italic)
            HeadFont = New Font(StringResources.GetString(587011172), 14, FontStyle.Regular)
            IDFont = New Font(StringResources.GetString(587011172), 12, FontStyle.Bold Or FontStyle.Underline)
            RowFont = New Font(StringResources.GetString(587011172), 12, FontStyle.Regular)
            ColFont = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Bold Or FontStyle.Underline)

            ' k, the height of one text line measured on a sample string, is the step between
            ' rows; assigning it to an Integer rounds the Single height.
            Dim ys As SizeF = s.Graphics.MeasureString(StringResources.GetString(587021245), TextFont)
            Dim k As Integer = ys.Height
            ' Top and left margins are read from settings and scaled by 3.94 before rounding; a
            ' stored 10 gives CInt(39.4) = 39 page units.
            Dim yPos As Integer = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021192), StringResources.GetString(587021208))) * 3.94)
            Dim xPos As Integer = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587020385), StringResources.GetString(587021208))) * 3.94)
            Dim iPos As Integer = yPos
            Dim borderLeft As Integer
            Dim borderBottom As Integer
            ' The right edge (borderLeft) and the bottom limit are fixed numbers per orientation
            ' rather than values read from the page bounds.
            If Not PrintDocument1.DefaultPageSettings.Landscape Then      'portrait mode default
                borderLeft = 749
                borderBottom = 1070
            Else
                borderLeft = 1072
                borderBottom = 727
            End If
            ' borderRight is the width between the left margin and the right edge; in portrait
            ' with xPos 39 it is 749 - 39 = 710.
            Dim borderRight As Integer = borderLeft - xPos
            Dim pageRight As Integer = borderLeft
            s.Graphics.DrawString(StringResources.GetString(587016242) + StatusLabel.Text + StringResources.GetString(587010725), HeadFont, Brushes.Black, xPos, iPos)
            iPos = iPos + CInt(s.Graphics.MeasureString(StringResources.GetString(587021245), HeadFont).Height)
            s.Graphics.DrawString(ReportDataBridge.ReportHeader + StringResources.GetString(587020369) + ReportDataBridge.DataSourceName, IDFont, Brushes.Black, xPos, iPos)
            iPos = iPos + 2 * CInt(s.Graphics.MeasureString(StringResources.GetString(587021245), IDFont).Height)
            ' Names may use 70 percent of that width: 39 + CInt(710 / 100 * 70) = 39 + 497 = 536
            ' is the x beyond which names are cut.
            Dim RightTableCorner As Integer = xPos + CInt(borderRight / 100 * 70)
            ' The column heading follows the mode Label3 shows, the same test SaveReport uses to
            ' choose the file extension.
            If Label3.Text = StringResources.GetString(587012208) Then
                s.Graphics.DrawString(StringResources.GetString(587012208), ColFont, Brushes.Black, xPos, iPos)
            Else
                s.Graphics.DrawString(StringResources.GetString(587012145), ColFont, Brushes.Black, xPos, iPos)
            End If
            ' Right-aligned items are drawn at borderLeft minus their measured width, so their
            ' right edges line up on borderLeft.
            s.Graphics.DrawString(StringResources.GetString(587023481), ColFont, Brushes.Black, borderLeft - s.Graphics.MeasureString(StringResources.GetString(587023481), ColFont).Width, iPos)
            ' 1.5 * k is a Double, so the sum is rounded back to an Integer; with k = 15 the
            ' heading gap is 22.5, which VB rounds to even.
            iPos = iPos + (1.5 * k)
            ' _pageCount goes up once per call, so it holds the number of the page being drawn and
            ' feeds the footer.
            _pageCount = _pageCount + 1
            Dim tempRows As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid1
            Dim i As Integer, j As Integer, temp As String = String.Empty
            s.Graphics.DrawString(StringResources.GetString(587016722), HeaderFont, Brushes.Black, xPos, iPos)
            iPos = iPos + k

            ' _currentPage holds a row index, not a page number; once the first grid is done it
            ' equals Rows.Count, so later pages skip this loop and go straight to the first total
            ' and the second table.
            For i = _currentPage To tempRows.Rows.Count - 1
                ' Shortens the name one character at a time from its full length until it fits
                ' left of RightTableCorner, keeping a gap of one unit before the amount column.
                ' An empty name, or one with no prefix that fits, prints nothing.
                temp = String.Empty
                For j = CStr(tempRows.Item(i, 0)).Length To 1 Step -1
                    ' Both sides are divided by 3.94 and rounded. With the 536 and 39 above, the
                    ' limit is CInt(497 / 3.94) - 1 = 126 - 1 = 125, so a prefix fits when its
                    ' width divided by 3.94 rounds to 124 or less.
                    If CInt(s.Graphics.MeasureString(CStr(tempRows.Item(i, 0)).Substring(0, j), TextFont).Width / 3.94) < CInt((RightTableCorner - xPos) / 3.94) - 1 Then
                        temp = CStr(tempRows.Item(i, 0)).Substring(0, j)
                        Exit For
                    End If
                Next j

                s.Graphics.DrawString(temp, TextFont, Brushes.Black, xPos, iPos)
                ' Column 1 is formatted with the same format string used for the totals and drawn
                ' right-aligned on borderLeft.
                s.Graphics.DrawString(Format(tempRows.Item(i, 1), StringResources.GetString(587020421)), TextFont, Brushes.Black, borderLeft - s.Graphics.MeasureString(Format(tempRows.Item(i, 1), StringResources.GetString(587020421)), TextFont).Width, iPos)
                iPos = iPos + k
                ' The counter moves past the row just drawn before the bottom check, so the next
                ' page starts at the following row and no row is printed twice.
                _currentPage = i + 1
                ' The check comes after drawing, so the last row on a page can reach up to one
                ' line height past borderBottom; the footer is drawn 25 units below that limit.
                If iPos >= borderBottom Then
                    s.Graphics.DrawString(StringResources.GetString(587013732), hintFont, Brushes.Black, xPos, borderBottom + 25)
                    s.Graphics.DrawString(StringResources.GetString(587020429) & _pageCount, hintFont, Brushes.Black, pageRight - s.Graphics.MeasureString(StringResources.GetString(587020429) & _pageCount, hintFont).Width, borderBottom + 25)
                    s.HasMorePages = True
                    Return
                End If
            Next
            ' The first table closes with the text of Label6, the total that DeleteSelectedRow
            ' keeps in step with the rows of C1FlexGrid1.
            s.Graphics.DrawString(StringResources.GetString(587023437), HeaderFont, Brushes.Black, xPos, iPos)
            s.Graphics.DrawString(Label6.Text, HeaderFont, Brushes.Black, borderLeft - s.Graphics.MeasureString(Label6.Text, HeaderFont).Width, iPos)
            iPos = iPos + k
            tempRows = Nothing
            Dim tempCols As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid3
            ' The second grid has its own row counter, _secondRow. It starts at 1, so row 0 is
            ' skipped, and a page break inside the second table resumes there.
            iPos = iPos + k
            s.Graphics.DrawString(StringResources.GetString(587023394), HeaderFont, Brushes.Black, xPos, iPos)
            iPos = iPos + k
            ' Rows of C1FlexGrid3 use the same name cutting, amount formatting and page-break test
            ' as the first table.
            For i = _secondRow To tempCols.Rows.Count - 1
                temp = String.Empty
                For j = CStr(tempCols.Item(i, 0)).Length To 1 Step -1
                    If CInt(s.Graphics.MeasureString(CStr(tempCols.Item(i, 0)).Substring(0, j), TextFont).Width / 3.94) < CInt((RightTableCorner - xPos) / 3.94) - 1 Then
                        temp = CStr(tempCols.Item(i, 0)).Substring(0, j)
                        Exit For
                    End If
                Next j
                s.Graphics.DrawString(temp, TextFont, Brushes.Black, xPos, iPos)
                s.Graphics.DrawString(Format(tempCols.Item(i, 1), StringResources.GetString(587020421)), TextFont, Brushes.Black, borderLeft - s.Graphics.MeasureString(Format(tempCols.Item(i, 1), StringResources.GetString(587020421)), TextFont).Width, iPos)
                iPos = iPos + k
                ' Like _currentPage above, this moves past the printed row before the break test,
                ' so a resumed page starts at the next row.
                _secondRow = i + 1
                If iPos >= borderBottom Then
                    s.Graphics.DrawString(StringResources.GetString(587013732), hintFont, Brushes.Black, xPos, borderBottom + 25)
                    s.Graphics.DrawString(StringResources.GetString(587020429) & _pageCount, hintFont, Brushes.Black, pageRight - s.Graphics.MeasureString(StringResources.GetString(587020429) & _pageCount, hintFont).Width, borderBottom + 25)
                    s.HasMorePages = True
                    Return
                End If
            Next
            ' The second table closes with TitleLabel, which DeleteSelectedRow updates from
            ' _runningTotal.
            s.Graphics.DrawString(StringResources.GetString(587023412), HeaderFont, Brushes.Black, xPos, iPos)
            s.Graphics.DrawString(TitleLabel.Text, HeaderFont, Brushes.Black, borderLeft - s.Graphics.MeasureString(TitleLabel.Text, HeaderFont).Width, iPos)
            tempCols = Nothing
            ' The last page gets the same footer as a broken page, using the current _pageCount.
            s.Graphics.DrawString(StringResources.GetString(587013732), hintFont, Brushes.Black, xPos, borderBottom + 25)
            s.Graphics.DrawString(StringResources.GetString(587020429) & _pageCount, hintFont, Brushes.Black, pageRight - s.Graphics.MeasureString(StringResources.GetString(587020429) & _pageCount, hintFont).Width, borderBottom + 25)
            s.HasMorePages = False
            ' Resets the counters after the last page, so the next print or preview starts again
            ' at row 1 and page 1.
            _currentPage = 1 : _pageCount = 0 : _secondRow = 1
        Catch ex As Exception
            ' On an exception the message is shown and HasMorePages stays at its default of False,
            ' so the print job ends with this page.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Finally also runs after the Return statements on a page break, so every font created
            ' in this call is disposed on every page.
            Me.Cursor = Cursors.Default
            If TextFont IsNot Nothing Then TextFont.Dispose()
            If HeaderFont IsNot Nothing Then HeaderFont.Dispose()
            If hintFont IsNot Nothing Then hintFont.Dispose()
            If HeadFont IsNot Nothing Then HeadFont.Dispose()
            If IDFont IsNot Nothing Then IDFont.Dispose()
            If RowFont IsNot Nothing Then RowFont.Dispose()
            If ColFont IsNot Nothing Then ColFont.Dispose()
        End Try
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////
    Private Sub CloseFromMenu(ByVal e As Object, ByVal s As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The menu item and the toolbar button both just close the form.
        Me.Close()
    End Sub
    Private Sub CloseFromToolbar(ByVal e As Object, ByVal s As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Without a name in StatusLabel, asks for one, creates the file by copying a template from the
    ''' export folder, then saves. With a name, opens the existing file over OleDb, runs one command
    ''' on it, then saves. Both paths pass only the bare name to SaveGridToDatabase.
    ''' </summary>
    Private Sub SaveReport(ByVal e As Object, ByVal s As System.EventArgs) Handles ToolStripButton3.Click
        Dim CatFromTB As String = String.Empty
        Dim CompleteCatFromTB As String = String.Empty
        Dim bCmd As New OleDbCommand
        Dim DBLine As String = String.Empty
        Try
            '20150407 Verificar se já existe o sumário definido
            If StatusLabel.Text = String.Empty Then
                ' InputBox returns an empty string on Cancel, so Cancel and a blank entry both
                ' leave without creating anything.
                CatFromTB = InputBox(StringResources.GetString(587024346), StringResources.GetString(587013732))
                If CatFromTB = String.Empty Then
                    Exit Sub
                End If
                ' Names longer than 30 characters are cut, so a 35-character name keeps its first
                ' 30 characters.
                If CatFromTB.Length > 30 Then CatFromTB = CatFromTB.Substring(0, 30)
                ' The path is ExportFolder, a separator, UserName, another separator, the name and
                ' an extension; the two branches differ only in the extension, picked by the mode
                ' in Label3.
                If Label3.Text = StringResources.GetString(587012208) Then
                    CompleteCatFromTB = ReportDataBridge.ExportFolder + StringResources.GetString(587020229) + ReportDataBridge.UserName + StringResources.GetString(587020229) + CatFromTB + StringResources.GetString(587016711)
                Else
                    CompleteCatFromTB = ReportDataBridge.ExportFolder + StringResources.GetString(587020229) + ReportDataBridge.UserName + StringResources.GetString(587020229) + CatFromTB + StringResources.GetString(587017051)
                End If

                ' File.Copy without overwrite throws if the target file already exists; the Catch
                ' then shows the message and the grid is not saved.
                File.Copy(ReportDataBridge.ExportFolder + StringResources.GetString(587023457), CompleteCatFromTB)
                SaveGridToDatabase(CatFromTB)
                ' Leaving here keeps a newly created file from also running the OleDb command
                ' below.
                Exit Sub
            End If
            ' The path is rebuilt from StatusLabel in the same way as above, so it points at the
            ' file made on the first save.
            CatFromTB = StatusLabel.Text
            If Label3.Text = StringResources.GetString(587012208) Then
                CompleteCatFromTB = ReportDataBridge.ExportFolder + StringResources.GetString(587020229) + ReportDataBridge.UserName + StringResources.GetString(587020229) + CatFromTB + StringResources.GetString(587016711)
            Else
                CompleteCatFromTB = ReportDataBridge.ExportFolder + StringResources.GetString(587020229) + ReportDataBridge.UserName + StringResources.GetString(587020229) + CatFromTB + StringResources.GetString(587017051)
            End If
            ' The connection string is the file path placed between two resource strings.
            DBLine = StringResources.GetString(587013842) + CompleteCatFromTB + StringResources.GetString(587013998)
            Dim MyAccessConn As System.Data.OleDb.OleDbConnection
            MyAccessConn = New OleDb.OleDbConnection(DBLine)
            ' The connection is opened, used for one command and closed before SaveGridToDatabase
            ' runs, which takes only the name and not this connection.
            MyAccessConn.Open()
            bCmd.Connection = MyAccessConn
            bCmd.CommandText = StringResources.GetString(587023367)
            Dim j As Long = bCmd.ExecuteNonQuery()
            bCmd.Dispose()
            MyAccessConn.Close()
            SaveGridToDatabase(CatFromTB)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub ToolStripMenuItem8_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles ToolStripMenuItem8.Click
        ' Forwards the menu click to OnCreateFileClick with the same arguments.
        OnCreateFileClick(e, s)
    End Sub
    Private Sub HandlePreviewRequest(ByVal e As Object, ByVal s As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Forwards the menu click to OnPrintPreviewClick with the same arguments.
        OnPrintPreviewClick(e, s)
    End Sub
    ''' <summary>
    ''' Each time the context menu opens, the caption of ToolStripMenuItem7, which opens the record,
    ''' is set to follow the current mode in Label3.
    ''' </summary>
    Private Sub UpdateModeLabel(ByVal e As Object, ByVal s As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If Label3.Text = StringResources.GetString(587012208) Then
            ToolStripMenuItem7.Text = StringResources.GetString(587016366)
        Else : ToolStripMenuItem7.Text = StringResources.GetString(587016331)
        End If
    End Sub
    ''' <summary>
    ''' Opens MovementsForm as a maximized child of MainForm2 for the row last pressed; the two mode
    ''' branches differ only in the window caption. A _selectedRow of 0 or less does nothing, so row
    ''' 0 and any negative value are ignored.
    ''' </summary>
    Private Sub OpenSelectedRecord(ByVal e As Object, ByVal s As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If _selectedRow > 0 Then
                If Label3.Text = StringResources.GetString(587012208) Then
                    My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
                    My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
                    My.Forms.MovementsForm.Text = StringResources.GetString(587020583)
                    ' The form is shown before its search box and movements are filled in.
                    My.Forms.MovementsForm.Show()
                    ' _currentCode, set by the last mouse-down, tells which grid _selectedRow
                    ' belongs to. Column 0 fills the search box and column 2 is passed to
                    ' LoadMovements.
                    If _currentCode = StringResources.GetString(587025596) Then
                        Dim tempGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid1
                        My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(tempGrid.Item(_selectedRow, 0))
                        My.Forms.MovementsForm.LoadMovements(CStr(tempGrid.Item(_selectedRow, 2)))
                        tempGrid = Nothing
                    Else
                        Dim tempGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid3
                        My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(tempGrid.Item(_selectedRow, 0))
                        My.Forms.MovementsForm.LoadMovements(CStr(tempGrid.Item(_selectedRow, 2)))
                        tempGrid = Nothing
                    End If
                Else
                    My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
                    My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
                    My.Forms.MovementsForm.Text = StringResources.GetString(587016266)
                    My.Forms.MovementsForm.Show()
                    If _currentCode = StringResources.GetString(587025596) Then
                        Dim tempGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid1
                        My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(tempGrid.Item(_selectedRow, 0))
                        My.Forms.MovementsForm.LoadMovements(CStr(tempGrid.Item(_selectedRow, 2)))
                        tempGrid = Nothing
                    Else
                        Dim tempGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid3
                        My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(tempGrid.Item(_selectedRow, 0))
                        My.Forms.MovementsForm.LoadMovements(CStr(tempGrid.Item(_selectedRow, 2)))
                        tempGrid = Nothing
                    End If
                End If
            End If
        Catch exc As Exception
            ' Any failure while opening is reported with a fixed prefix before the exception
            ' message.
            MessageBox.Show(StringResources.GetString(587011914) + exc.Message + String.Empty, ReportDataBridge.MessageCaption, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub C1FlexGrid1_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles C1FlexGrid1.Click
    End Sub
    ''' <summary>
    ''' Records which grid and which row were under the pointer at mouse-down. Any _currentCode
    ''' other than the one set here makes OpenSelectedRecord and DeleteSelectedRow use C1FlexGrid3.
    ''' </summary>
    Private Sub SelectFirstGridRow(ByVal e As System.Object, ByVal s As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid1.MouseDown
        _currentCode = StringResources.GetString(587025596)
        _selectedRow = C1FlexGrid1.MouseRow

    End Sub
    Private Sub C1FlexGrid3_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles C1FlexGrid3.Click

    End Sub
    ''' <summary>
    ''' Marks C1FlexGrid3 as the grid for the next open or delete, with the row under the pointer.
    ''' </summary>
    Private Sub SelectSecondGridRow(ByVal e As Object, ByVal s As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid3.MouseDown
        _currentCode = StringResources.GetString(587025382)
        _selectedRow = C1FlexGrid3.MouseRow
    End Sub

#Region "MouseWheel event"
    ''' <summary>
    ''' Each wheel event moves the first visible row by exactly one, whatever the size of Delta; a
    ''' Delta of zero changes nothing.
    ''' </summary>
    Private Sub ScrollFirstGrid(ByVal e As Object, ByVal s As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid1.MouseWheel
        Dim tempRow As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid1
        If s.Delta < 0 Then
            tempRow.TopRow = tempRow.TopRow + 1
        ElseIf s.Delta > 0 Then
            tempRow.TopRow = tempRow.TopRow - 1
        End If
        tempRow = Nothing
    End Sub
    Private Sub ScrollSecondGrid(ByVal e As Object, ByVal s As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid3.MouseWheel
        ' Same one-row-per-event scrolling for the second grid.
        Dim tempRow As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid3
        If s.Delta < 0 Then
            tempRow.TopRow = tempRow.TopRow + 1
        ElseIf s.Delta > 0 Then
            tempRow.TopRow = tempRow.TopRow - 1
        End If
        tempRow = Nothing
    End Sub
#End Region

    Private Sub HandleOpenRecord(ByVal e As Object, ByVal s As System.EventArgs) Handles ToolStripMenuItem7.Click
        ' The context-menu item forwards to OpenSelectedRecord, so it acts on the last pressed
        ' grid and row.
        OpenSelectedRecord(e, s)
    End Sub
    ''' <summary>
    ''' The keypad plus key opens CalculatorForm. When the field holds text, its value seeds the
    ''' display and the first operand, _copyTarget gets this field's resource string and focus moves
    ''' to the display. An empty field opens the calculator without seeding it.
    ''' </summary>
    Private Sub ApplyFirstInputValue(ByVal e As Object, ByVal s As System.Windows.Forms.KeyEventArgs) Handles C1NumericEdit1.KeyDown
        If s.KeyCode = Keys.Add Then
            My.Forms.CalculatorForm.Show()
            If C1NumericEdit1.Text <> String.Empty Then
                ' The CDbl then CStr round trip puts the number in the display in its plain string
                ' form rather than as typed.
                My.Forms.CalculatorForm.DisplayLabel.Text = CStr(CDbl(C1NumericEdit1.Text))
                My.Forms.CalculatorForm._operands(0) = CDbl(C1NumericEdit1.Text)
                ' The two handlers differ only in the field they read and the _copyTarget they set.
                My.Forms.CalculatorForm._copyTarget = StringResources.GetString(587021830)
                My.Forms.CalculatorForm.DisplayLabel.Focus()
            End If

        End If
    End Sub
    Private Sub ApplySecondInputValue(ByVal e As Object, ByVal s As System.Windows.Forms.KeyEventArgs) Handles C1NumericEdit2.KeyDown
        If s.KeyCode = Keys.Add Then
            My.Forms.CalculatorForm.Show()
            If C1NumericEdit2.Text <> String.Empty Then
                My.Forms.CalculatorForm.DisplayLabel.Text = CStr(CDbl(C1NumericEdit2.Text))
                My.Forms.CalculatorForm._operands(0) = CDbl(C1NumericEdit2.Text)
                My.Forms.CalculatorForm._copyTarget = StringResources.GetString(587021851)
                My.Forms.CalculatorForm.DisplayLabel.Focus()
            End If

        End If
    End Sub
    ''' <summary>
    ''' After the user confirms, subtracts the row's column 1 amount from that grid's total and
    ''' refreshes the total label before RemoveItem. After the removal, _selectedRow would point at
    ''' a different row. The first grid uses _accumulatedTotal and Label6, the second _runningTotal
    ''' and TitleLabel, the labels the printout shows as totals.
    ''' </summary>
    Private Sub DeleteSelectedRow(ByVal e As Object, ByVal s As System.EventArgs) Handles RefreshButton.Click
        Try
            If _selectedRow > 0 Then
                If _currentCode = StringResources.GetString(587025596) Then
                    Dim tempI As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid1
                    ' The confirmation names the row by its column 0 text; answering No leaves the
                    ' totals and the grid as they were.
                    If MessageBox.Show(StringResources.GetString(587023591) + CStr(tempI.Item(_selectedRow, 0)) + StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        _accumulatedTotal -= CDbl(tempI.Item(_selectedRow, 1)) : Label6.Text = Format(_accumulatedTotal, StringResources.GetString(587020421))
                        tempI.RemoveItem(_selectedRow)
                        ' ClearPrimaryGrid runs only after a confirmed removal from the first
                        ' grid.
                        ClearPrimaryGrid()
                    End If
                    tempI = Nothing
                Else
                    Dim tempI As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid3
                    If MessageBox.Show(StringResources.GetString(587023591) + CStr(tempI.Item(_selectedRow, 0)) + StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        _runningTotal -= CDbl(tempI.Item(_selectedRow, 1)) : TitleLabel.Text = Format(_runningTotal, StringResources.GetString(587020421))
                        tempI.RemoveItem(_selectedRow)
                        ' ClearSecondaryGrid runs only after a confirmed removal from the second
                        ' grid.
                        ClearSecondaryGrid()
                    End If
                    tempI = Nothing
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) + ex.Message + String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub ResetEmptyFirstInput(ByVal e As Object, ByVal s As System.EventArgs) Handles C1NumericEdit1.LostFocus
        ' A field left blank is set to 0 when it loses focus, so it never stays empty after the
        ' user leaves it.
        If C1NumericEdit1.Text = String.Empty Then
            C1NumericEdit1.Value = 0
        End If
    End Sub
    Private Sub ResetEmptySecondInput(ByVal e As Object, ByVal s As System.EventArgs) Handles C1NumericEdit2.LostFocus
        If C1NumericEdit2.Text = String.Empty Then
            C1NumericEdit2.Value = 0
        End If
    End Sub
    Private Sub C1FlexGrid3_SizeChanged(ByVal e As Object, ByVal s As System.EventArgs) Handles C1FlexGrid3.SizeChanged
        ' Column fitting runs again on every size change of the second grid.
        FitLookupGridColumns()
    End Sub
    Private Sub HandleDeleteRequest(ByVal e As Object, ByVal s As System.EventArgs) Handles ExportMenuItem.Click
        ' This menu item forwards to DeleteSelectedRow with the same arguments, so it acts on the
        ' last pressed grid and row.
        DeleteSelectedRow(e, s)
    End Sub
    Private Sub ShowContextHelp(ByVal e As Object, ByVal s As System.EventArgs) Handles ToolStripButton4.Click
        ' The help topic depends on whether the first five characters of the form's caption equal
        ' a resource string; both topics come from the same help file.
        If Text.Substring(0, 5) = StringResources.GetString(587023576) Then
            Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587023524))
        Else
            Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587023533))
        End If
    End Sub
End Class
