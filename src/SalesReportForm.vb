' Builds a month-by-year comparison grid for one selected name item or code group, and lets the
' user copy, save, preview or print it. On load the form labels the grid rows, fills CodeCombo
' with fixed items, fills NameCombo from a database query through LoadCategoryItems, and fills the
' start-year combo from file names in a per-user export folder. RunButton_Click opens one database
' file per year, queries each month, and writes a signed monthly figure into rows 1 to 12 of that
' year's column, with the year's total in row 13. Printing relies on the fields iPAGE and ipg: the
' menu handlers reset them, and PrintDocument_PrintPage advances them from page to page and resets
' them after the last page.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.Win.C1List

Partial Public NotInheritable Class SalesReportForm

    ''' <summary>
    ''' Grid row where the next printed page starts. It is set to 1 before each print or preview and
    ''' after the last page, and PrintPage moves it forward when a page fills.
    ''' </summary>
    Private iPAGE As Integer
    ''' <summary>
    ''' Page number drawn in each page footer. It is set to 0 before printing and increased once per
    ''' PrintPage call, so the first page shows 1.
    ''' </summary>
    Private ipg As Integer

    ''' <summary>
    ''' Fills NameCombo from a query. Each row's group value picks one of seven cases. The first row
    ''' seen for a group adds that group's heading item or items before the row's own item, and
    ''' later rows of the same group add only their item. Headings therefore appear where a group
    ''' first shows up in the reader's order. Rows whose group value matches no case add nothing.
    ''' </summary>
    Public Sub LoadCategoryItems()

        Dim dtrSet As OleDbDataReader = Nothing

        Dim strAux1 As String
        ' Each flag belongs to one Select Case branch and records that its heading has been added,
        ' so each heading is added at most once per load.
        Dim bV As Boolean = False
        Dim bHS As Boolean = False
        Dim bDS As Boolean = False
        Dim bTS As Boolean = False
        Dim bQS As Boolean = False
        Dim bPS As Boolean = False
        Dim bSS As Boolean = False
        Try

            ' Whether or not loading succeeds, the Finally block closes the shared DataAccess
            ' connection this reader uses.
            dtrSet = DataAccess.Connection.QueryReader(StringResources.GetString(587018571))
            ' When the query returns no rows, ClearItems is never reached, so NameCombo keeps
            ' whatever items it already had.
            If (dtrSet.HasRows) Then

                With Me.NameCombo
                    .ClearItems()

                    Dim cStyle1 As New C1.Win.C1List.Style
                    cStyle1.Font = New System.Drawing.Font(StringResources.GetString(587011172), 11, System.Drawing.FontStyle.Bold)
                    ' Cells whose text matches the pattern are drawn with cStyle1, the bold
                    ' 11-point font created on the line above.
                    .AddRegexCellStyle(1 Or 2 Or 8, cStyle1, StringResources.GetString(587018497))
                    While (dtrSet.Read())
                        ' strAux1 holds the row's group value, which the cases below compare
                        ' against.
                        strAux1 = dtrSet(StringResources.GetString(587010788))
                        Select Case strAux1
                            ' This first branch adds one heading item. The other six branches
                            ' first add a shared leading item, then their own heading.
                            Case StringResources.GetString(587008628)
                                If Not bV Then
                                    .AddItem(StringResources.GetString(587018507))
                                    bV = True
                                    ' The item text joins two reader columns with a fixed string
                                    ' between them. RunButton_Click later reads column 1 of the
                                    ' selected item and uses it in its monthly query.
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                End If
                            ' The next six branches repeat the same pattern, each with its own
                            ' flag and heading resource.
                            Case StringResources.GetString(587010800)
                                If Not bHS Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587018724))
                                    bHS = True
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                End If
                            ' This group value and the one at the next branch are the same
                            ' resources RunButton_Click compares against to reverse the sign of
                            ' its figures.
                            Case StringResources.GetString(587010781)
                                If Not bDS Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587018750))
                                    bDS = True
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                End If
                            Case StringResources.GetString(587010695)
                                If Not bTS Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587018714))
                                    bTS = True
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                End If
                            Case StringResources.GetString(587010920)
                                If Not bQS Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587018677))
                                    bQS = True
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                End If
                            Case StringResources.GetString(587010891)
                                If Not bPS Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587018642))
                                    bPS = True
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                End If
                            Case StringResources.GetString(587010867)
                                If Not bSS Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587017844))
                                    bSS = True
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dtrSet(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dtrSet(StringResources.GetString(587013685))))
                                End If
                        End Select
                    End While
                End With

            End If

        Catch ex As Exception
            ' If reading fails partway through, the items added so far stay in the combo and the
            ' message is shown as information.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            DataAccess.Connection.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Gives columns 1 to 5 each 17 percent of the grid width, 85 percent in all, and gives column
    ''' 0 the rest minus 4 pixels. When rows are expected to overflow, it also subtracts the width
    ''' of a vertical scrollbar. Example: a width of 1000 gives fW 10, so each data column is 170
    ''' pixels and column 0 is 1000 - 850 - 4 = 146, less the scrollbar width when one is expected.
    ''' </summary>
    Public Sub ResizeGridColumns()

        Dim fW As Single = 0.0

        'Formatar Grid .Rows.Fixed
        With Me.ReportGrid

            fW = .Width / 100
            .Cols(1).Width = 17 * fW
            .Cols(2).Width = 17 * fW
            .Cols(3).Width = 17 * fW
            .Cols(4).Width = 17 * fW
            .Cols(5).Width = 17 * fW

            ' Estimates the content height as the data rows times the minimum row height, plus the
            ' 30-pixel header set below. Example: 14 rows with MinSize 20 gives 13 * 20 + 30 =
            ' 290, which fits in a height of 300, so no scrollbar width is subtracted.
            If ((.Rows.Count - 1) * .Rows.MinSize + 30) < .Height Then

                .Cols(0).Width = .Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - .Cols(4).Width - .Cols(5).Width - 4

            Else

                .Cols(0).Width = .Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - .Cols(4).Width - .Cols(5).Width - 4 - System.Windows.Forms.SystemInformation.VerticalScrollBarWidth

            End If

            ' The header row height matches the 30 assumed in the height estimate above.
            .Rows(0).Height = 30
        End With

    End Sub

    ''' <summary>
    ''' Sets up the form in this order: grid row labels, combo widths, CodeCombo items, NameCombo
    ''' items through LoadCategoryItems, then the year list from files on disk.
    ''' </summary>
    Private Sub SalesReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim file As String = String.Empty

        With Me.ReportGrid
            ' Writes column 0 labels for rows 1 to 13. RunButton_Click puts monthly figures in
            ' rows 1 to 12 and the yearly total in row 13, and PrintPage uses the row 13 label
            ' resource again for the total line.
            .Item(1, 0) = StringResources.GetString(587013372)
            .Item(2, 0) = StringResources.GetString(587013320)
            .Item(3, 0) = StringResources.GetString(587013334)
            .Item(4, 0) = StringResources.GetString(587013282)
            .Item(5, 0) = StringResources.GetString(587013294)
            .Item(6, 0) = StringResources.GetString(587013305)
            .Item(7, 0) = StringResources.GetString(587013253)
            .Item(8, 0) = StringResources.GetString(587013265)
            .Item(9, 0) = StringResources.GetString(587013278)
            .Item(10, 0) = StringResources.GetString(587013487)
            .Item(11, 0) = StringResources.GetString(587013501)
            .Item(12, 0) = StringResources.GetString(587013453)
            .Item(13, 0) = StringResources.GetString(587017804)
        End With

        With Me.CodeCombo
            ' Setting both widths to the control's width makes the dropdown's column as wide as
            ' the combo itself.
            .DefColWidth = Me.CodeCombo.Width
            .ColumnWidth = Me.CodeCombo.Width
        End With
        With Me.NameCombo
            .DefColWidth = Me.NameCombo.Width
            .ColumnWidth = Me.NameCombo.Width
        End With
        With Me.CodeCombo
            .ClearItems()
            ' These items are fixed. RunButton_Click reads column 1 of the selected item to find
            ' its member rows and to choose the sign rule.
            .AddItem(StringResources.GetString(587017816))
            .AddItem(StringResources.GetString(587017777))
            .AddItem(StringResources.GetString(587017739))
            .AddItem(StringResources.GetString(587017959))
            .AddItem(StringResources.GetString(587017922))
            .AddItem(StringResources.GetString(587017951))
            .AddItem(StringResources.GetString(587017857))
        End With
        'Preencher Sintético / Analítico
        Call LoadCategoryItems()

        Try

            'Linhas e Colunas
            Dim sFiles() As String = Nothing
            Dim sFile As String = Nothing

            'Pegos os arquivos da pasta
            sFiles = IO.Directory.GetFiles(ReportDataBridge.ExportFolder & StringResources.GetString(587013589) & ReportDataBridge.UserName, StringResources.GetString(587017881))

            For Each sFile In sFiles
                ' Takes the four characters just before the last occurrence of the marker string
                ' in the full path and uses them as the year. If the marker is missing,
                ' LastIndexOf returns -1, so Substring gets a start of -5 and throws. The Catch
                ' then stops the loop, and the years added so far remain.
                file = sFile.Substring(sFile.LastIndexOf(StringResources.GetString(587009927)) - 4, 4)
                ' Years are added in the order GetFiles returns them, with no sorting and no
                ' removal of duplicates.
                StartYearComboBox.Items.Add(file)
            Next

        Catch ex As Exception
            ' A missing folder also ends up here. The year combo then stays empty, and
            ' RunButton_Click asks for a year before running.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub ReportGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportGrid.Click

    End Sub

    Private Sub ReportGrid_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportGrid.SizeChanged
        ' Repeats the width split on every resize, so column 0 absorbs any change in grid width.
        Call ResizeGridColumns()
    End Sub

    ''' <summary>
    ''' Only one combo is active at a time. The combo being disabled loses its selection, so the
    ''' printed subtitle and RunButton_Click work from the active choice.
    ''' </summary>
    Private Sub ListRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListRadioButton.CheckedChanged

        If ListRadioButton.Checked Then
            CodeCombo.SelectedIndex = -1
            NameCombo.Enabled = True
            CodeCombo.Enabled = False
        Else
            NameCombo.SelectedIndex = -1
            NameCombo.Enabled = False
            CodeCombo.Enabled = True
        End If

    End Sub

    Private Sub UnusedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' When the selected name changes, empties the data cells in rows 1 to 13 and columns 1 to 5,
    ''' so figures from the earlier choice are not left beside the new one. Column 0 labels and the
    ''' row 0 year headings are left as they are.
    ''' </summary>
    Private Sub NameCombo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameCombo.TextChanged

        Dim iR As Integer = 1
        Dim iC As Integer = 1

        Do While iR <= 13
            iC = 1
            Do While iC <= 5
                Me.ReportGrid.Item(iR, iC) = String.Empty
                iC += 1
            Loop
            iR += 1
        Loop

    End Sub

    ''' <summary>
    ''' Same clearing as NameCombo_TextChanged, triggered here by a change in the code selection.
    ''' </summary>
    Private Sub CodeCombo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodeCombo.TextChanged

        Dim iR As Integer = 1
        Dim iC As Integer = 1

        Do While iR <= 13
            iC = 1
            Do While iC <= 5
                Me.ReportGrid.Item(iR, iC) = String.Empty
                iC += 1
            Loop
            iR += 1
        Loop

    End Sub

    ''' <summary>
    ''' Copies the text of the selected block to the clipboard. It first reapplies the selection's
    ''' corners as Row, Col, RowSel and ColSel, because Clip reads the range those properties
    ''' describe.
    ''' </summary>
    Private Sub CopyToolButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyToolButton.Click

        Dim Stext As String

        With Me.ReportGrid
            Try

                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2

                Stext = .Clip
                ' Clipboard.SetText throws on an empty string, for example when every selected
                ' cell is empty. The Catch below then shows the message.
                System.Windows.Forms.Clipboard.SetText(Stext)

            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Saves the grid, with the chosen filter deciding the format: the first filter writes an Excel
    ''' file, the second a custom text file, and any other index writes nothing. Both save only
    ''' visible cells, including the fixed heading cells.
    ''' </summary>
    Private Sub SaveToolButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolButton.Click

        Dim sFileName As String
        Try

            With Me.SaveDialog
                .Filter = StringResources.GetString(587020440)
                .FilterIndex = 1
                ' Cancelling the dialog returns without saving.
                If .ShowDialog() <> DialogResult.OK Then Exit Sub
                sFileName = .FileName
                If sFileName = String.Empty Then
                    Exit Sub
                End If
                Select Case .FilterIndex
                    Case 1
                        ' Adding String.Empty on either side of the file name leaves the name
                        ' unchanged.
                        Me.ReportGrid.SaveGrid(String.Empty & sFileName & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.Excel, C1.Win.C1FlexGrid.FileFlags.VisibleOnly Or C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
                    Case 2
                        Me.ReportGrid.SaveGrid(String.Empty & sFileName & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.TextCustom, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly)
                End Select
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub OpenViewerMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenViewerMenuItem.Click
        ' Shows the default SettingsForm instance through My.Forms, so repeated clicks reuse the
        ' same form.
        My.Forms.SettingsForm.Show()
    End Sub

    Private Sub PrintPreviewMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewMenuItem.Click
        'VISUALIZAR IMPRESSÃO
        Try
            ' Preview renders from the first page, so paging restarts at row 1 and page numbering
            ' restarts from zero.
            iPAGE = 1
            ipg = 0

            ' The dialog offers only whole-report printing, which is the only mode PrintPage
            ' handles.
            PrintDialog.AllowSomePages = False
            PrintDialog.AllowSelection = False
            PrintDialog.AllowPrintToFile = False

            ' Any result other than Cancel goes ahead, not only OK.
            If PrintDialog.ShowDialog() <> DialogResult.Cancel Then
                PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
                ' Landscape is set on every run and replaces whatever orientation was chosen in
                ' the dialog.
                PrintDocument.DefaultPageSettings.Landscape = True

                PrintPreviewDialog.Document = PrintDocument

                ' The preview window takes the size of MainForm2 and is placed at the top-left
                ' corner of the screen.
                PrintPreviewDialog.Width = My.Forms.MainForm2.Width
                PrintPreviewDialog.Height = My.Forms.MainForm2.Height
                PrintPreviewDialog.Left = 0
                PrintPreviewDialog.Top = 0

                PrintPreviewDialog.ShowDialog()

            End If
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Prints straight to the chosen printer. Print raises PrintPage again and again until a call
    ''' sets HasMorePages to False.
    ''' </summary>
    Private Sub PrintMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        'IMPRIMIR
        Try
            iPAGE = 1
            ipg = 0

            PrintDialog.AllowSomePages = False
            PrintDialog.AllowSelection = False
            PrintDialog.AllowPrintToFile = False

            If PrintDialog.ShowDialog() <> DialogResult.Cancel Then
                PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
                PrintDocument.DefaultPageSettings.Landscape = True
                PrintDocument.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Draws one page: a title, a subtitle with the current selection, a source line, the year
    ''' headings, then grid rows starting at iPAGE. When a row pushes Y to the fixed bottom of 727,
    ''' it draws the footer and asks for another page. Three fonts take their face and size from
    ''' GetSetting, which falls back to the given default when nothing is stored. A stored size that
    ''' cannot be converted to Single throws and is caught below.
    ''' </summary>
    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        Dim F158 As Font = Nothing
        Dim F148 As Font = Nothing
        Dim F118 As Font = Nothing
        Dim F208 As Font = Nothing
        Dim F120 As Font = Nothing
        Dim F158B As Font = Nothing

        Try

            Cursor = Cursors.WaitCursor

            F158 = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CType(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236)), Single), FontStyle.Regular)
            F148 = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CType(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236)), Single), FontStyle.Bold)
            F118 = New Font(StringResources.GetString(587011172), 8, FontStyle.Italic)
            F208 = New Font(StringResources.GetString(587011172), 14, FontStyle.Regular)
            F120 = New Font(StringResources.GetString(587011172), 12, FontStyle.Underline Or FontStyle.Bold)
            F158B = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CType(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236)), Single), FontStyle.Underline Or FontStyle.Bold)

            ' h208 is the line height of a sample string in the setting-based regular font. It
            ' sets the spacing between headings and rows.
            Dim w208 As SizeF = e.Graphics.MeasureString(StringResources.GetString(587021245), F158)
            Dim h208 As Integer = CType(w208.Height, Integer)

            ' The stored margins are multiplied by 3.94, which turns millimetres into the
            ' hundredths of an inch that print graphics use by default. Example: a stored 10 gives
            ' a margin of 39.
            Dim Top1 As Integer = CType(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021192), StringResources.GetString(587021208))) * 3.94, Integer)
            Dim Left1 As Integer = CType(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587020385), StringResources.GetString(587021236))) * 3.94, Integer)

            With Me
                ' Draw the report header.
                Dim Curheight2 As Integer
                Dim Width2 As Integer

                Dim Y As Integer = Top1

                ' Width2 is the right edge and Curheight2 the bottom limit for rows, both in page
                ' units. Width2 is recomputed below from the column layout.
                Width2 = 1111
                Curheight2 = 727

                e.Graphics.DrawString(StringResources.GetString(587018091), F208, Brushes.Black, Left1, Y)

                Y = Y + CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), F208).Height)

                ' The subtitle shows column 0 of the selected item from the combo matching the
                ' radio choice.
                If CodeRadioButton.Checked Then
                    e.Graphics.DrawString(StringResources.GetString(587018056) & CodeCombo.GetItemText(CodeCombo.SelectedIndex, 0), F158, Brushes.Black, Left1, Y)
                Else
                    e.Graphics.DrawString(StringResources.GetString(587018069) & NameCombo.GetItemText(NameCombo.SelectedIndex, 0), F158, Brushes.Black, Left1, Y)
                End If
                Dim I1YP1 As Integer = Y
                Dim L1YP1 As Integer = 1

                w208 = e.Graphics.MeasureString(StringResources.GetString(587021245), F158)
                ' Moves down one line of F158 below the subtitle.
                Y = I1YP1 + L1YP1 * CInt(w208.Height)

                e.Graphics.DrawString(ReportDataBridge.ReportHeader & StringResources.GetString(587020369) & ReportDataBridge.DataSourceName, F120, Brushes.Black, Left1, Y)

                Dim I1YP3 As Integer = Y
                Dim L1YP3 As Integer = 3

                w208 = e.Graphics.MeasureString(StringResources.GetString(587021245), F120)
                ' Moves down three lines of F120 to leave a gap before the year headings.
                Y = I1YP3 + L1YP3 * CInt(w208.Height)

                ' The label column ends 9 percent of the way from Left1 to 1111, and the rest is
                ' split into five equal year columns. Example: Left1 39 gives 39 + CInt(96.48) =
                ' 135. The column width is 976 / 5 = 195.2, stored as 195, so the boundaries fall
                ' at 330, 525, 720 and 915, and Width2 becomes 1110.
                Dim i1C1Left As Integer = Left1 + CInt(((Width2 - Left1) / 100) * 9)
                Dim IColWidth As Integer = (Width2 - i1C1Left) / 5

                Dim ICurwidth As Integer = i1C1Left + IColWidth
                Dim ICurwidth2 As Integer = ICurwidth + IColWidth
                Dim ICurwidth3 As Integer = ICurwidth2 + IColWidth
                Dim ICurwidth4 As Integer = ICurwidth3 + IColWidth
                Width2 = ICurwidth4 + IColWidth

                With Me.ReportGrid

                    If CStr(.Item(0, 1)) <> String.Empty Then
                        ' Each year heading is right-aligned so it ends at its column's right
                        ' boundary. An empty heading is skipped.
                        e.Graphics.DrawString(.Item(0, 1), F158B, Brushes.Black, ICurwidth - e.Graphics.MeasureString(.Item(0, 1), F158B).Width, Y)
                    Else
                    End If
                    If CStr(.Item(0, 2)) <> String.Empty Then
                        e.Graphics.DrawString(.Item(0, 2), F158B, Brushes.Black, ICurwidth2 - e.Graphics.MeasureString(.Item(0, 2), F158B).Width, Y)
                    Else
                    End If
                    If CStr(.Item(0, 3)) <> String.Empty Then
                        e.Graphics.DrawString(.Item(0, 3), F158B, Brushes.Black, ICurwidth3 - e.Graphics.MeasureString(.Item(0, 3), F158B).Width, Y)
                    Else
                    End If
                    If CStr(.Item(0, 4)) <> String.Empty Then
                        e.Graphics.DrawString(.Item(0, 4), F158B, Brushes.Black, ICurwidth4 - e.Graphics.MeasureString(.Item(0, 4), F158B).Width, Y)
                    Else
                    End If
                    If CStr(.Item(0, 5)) <> String.Empty Then
                        e.Graphics.DrawString(.Item(0, 5), F158B, Brushes.Black, Width2 - e.Graphics.MeasureString(.Item(0, 5), F158B).Width, Y)
                    Else
                    End If

                    ' Leaves one and a half lines under the headings. Assigning the product to the
                    ' Integer Y rounds it.
                    Y = Y + 1.5 * h208
                    ipg = ipg + 1
                    ' iPAGE is the grid row this page starts at: 1 on the first page, then the
                    ' row after the last one the previous page drew.
                    Dim I As Integer = iPAGE
                    ' Example: on a first page, if row 5 pushes Y to 727 or more, the page ends
                    ' after row 5, iPAGE becomes 6, and the next call resumes at row 6 under
                    ' freshly drawn headings.
                    Do While I <= 13
                        e.Graphics.DrawString(.Item(I, 0), F148, Brushes.Black, Left1, Y)

                        ' Row 13, the total row, is drawn in the bold F148 for both its label and
                        ' its figures. All other rows use regular F158 for their figures.
                        If I = 13 Then
                            e.Graphics.DrawString(StringResources.GetString(587017804), F148, Brushes.Black, Left1, Y)
                            Dim K As Integer = 1
                            Do While K <= 5
                                If CStr(.Item(I, K)) <> String.Empty Then
                                    ' The figure is right-aligned at the K-th column boundary. In
                                    ' the example above, K = 1 ends at 330 and K = 5 ends at 1110,
                                    ' so figures line up under their headings.
                                    e.Graphics.DrawString(.Item(I, K), F148, Brushes.Black, i1C1Left + (K * IColWidth) - e.Graphics.MeasureString(.Item(I, K), F148).Width, Y)
                                Else
                                End If
                                K = K + 1
                            Loop

                        Else

                            Dim K As Integer = 1
                            Do While K <= 5
                                If CStr(.Item(I, K)) <> String.Empty Then
                                    e.Graphics.DrawString(.Item(I, K), F158, Brushes.Black, i1C1Left + (K * IColWidth) - e.Graphics.MeasureString(.Item(I, K), F158).Width, Y)
                                Else
                                End If
                                K = K + 1
                            Loop

                        End If

                        ' Each row advances 1.3 line heights. Once Y reaches Curheight2, the
                        ' footer goes 25 units below that limit.
                        Y = Y + h208 * 1.3
                        If Y >= Curheight2 Then

                            e.Graphics.DrawString(StringResources.GetString(587013732), F118, Brushes.Black, Left1, Curheight2 + 25)

                            e.Graphics.DrawString(StringResources.GetString(587020429) & ipg, F118, Brushes.Black, Width2 - e.Graphics.MeasureString(StringResources.GetString(587020429) & ipg, F118).Width, Curheight2 + 25)

                            iPAGE = I + 1
                            e.HasMorePages = True
                            ' Exit Sub still runs the Finally block, so the fonts are disposed and
                            ' the cursor restored after every page.
                            Exit Sub
                        End If

                        I = I + 1
                    Loop

                    ' The last page gets the same footer once all rows through 13 have been drawn.
                    e.Graphics.DrawString(StringResources.GetString(587013732), F118, Brushes.Black, Left1, Curheight2 + 25)

                    e.Graphics.DrawString(StringResources.GetString(587020429) & ipg, F118, Brushes.Black, Width2 - e.Graphics.MeasureString(StringResources.GetString(587020429) & ipg, F118).Width, Curheight2 + 25)

                End With

                ' Resetting here means the next print or preview starts at row 1 and page 1, even
                ' without the menu handlers' reset.
                e.HasMorePages = False

                iPAGE = 1
                ipg = 0

            End With

        Catch ex As Exception

            ' HasMorePages is only set right before each exit, so after an error it keeps its
            ' default of False and the job ends with this page.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            ' Any font not yet created when an error struck is still Nothing and is skipped.
            Cursor = Cursors.Default
            If F158 IsNot Nothing Then F158.Dispose()
            If F148 IsNot Nothing Then F148.Dispose()
            If F118 IsNot Nothing Then F118.Dispose()
            If F208 IsNot Nothing Then F208.Dispose()
            If F120 IsNot Nothing Then F120.Dispose()
            If F158B IsNot Nothing Then F158B.Dispose()

        End Try

    End Sub

    Private Sub CopyMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
        ' The menu item shares the toolbar button's copy logic.
        CopyToolButton_Click(sender, e)
    End Sub

    Private Sub SaveMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveMenuItem.Click
        SaveToolButton_Click(sender, e)
    End Sub

    Private Sub QuickPrintMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuickPrintMenuItem.Click
        ' Quick print takes the same path as Print, including the printer dialog.
        PrintMenuItem_Click(sender, e)
    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        'FECHAR
        Me.Close()
    End Sub

    Private Sub HelpToolButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolButton.Click
        'AJUDA
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587018020))
    End Sub

    Private Sub CloseToolButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseToolButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the period count and start year, clears the grid, then fills one grid column per year
    ''' starting from the start year. For each year it opens that year's database file and queries
    ''' every month between its first and last day, either for the selected name item or for all
    ''' members of the selected code. Each nonzero month gets a signed difference of two summed
    ''' values, and Stot collects each column's total for row 13.
    ''' </summary>
    Private Sub RunButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RunButton.Click

        Dim Row As Integer = 0
        Dim Fld As Integer = 0
        Dim Col As Integer = 0

        Dim dbFile As String

        Dim vdbtx As Double = 0
        Dim vdcdt As Double = 0
        ' New Double(5) creates indices 0 to 5. Col starts at 1, so at most five years fit. A
        ' sixth year makes Stot(6) throw, which the Catch reports, and the first five columns stay
        ' filled.
        Dim Stot() As Double = New Double(5) {}

        ' One command object serves every year. Its Connection is pointed at each year's newly
        ' opened file.
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim dtr As OleDbDataReader = Nothing
        Dim dtr2 As OleDbDataReader = Nothing
        Dim oConn As OleDbConnection = Nothing

        Dim dtmI As Date
        Dim dtmF As Date

        Dim ConnectString As String

        'Caminho/Diretório
        Dim folder As String = ReportDataBridge.ExportFolder & StringResources.GetString(587013589) & ReportDataBridge.UserName

        vdbtx = 0
        vdcdt = 0

        'Carregar matriz
        Try

            With Me.ReportGrid

                ' Both checks run before the grid is cleared, so a missing input leaves the
                ' previous results on screen.
                If Me.PeriodCountComboBox.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587018029), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    PeriodCountComboBox.Focus()
                    Exit Sub
                End If
                If Me.StartYearComboBox.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587018222), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    StartYearComboBox.Focus()
                    Exit Sub
                End If

                'Limpar
                Row = 0
                ' This clears row 0 (year headings), months 1 to 12 and the yearly totals in row 13.
                ' Row 13 of each run column is rewritten after that year's months.
                Do While Row <= 13
                    Fld = 1
                    Do While Fld <= 5
                        .Item(Row, Fld) = String.Empty
                        Fld = Fld + 1
                    Loop
                    Row = Row + 1
                Loop

                If ListRadioButton.Checked Then
                    ' An item whose column 1 is empty is refused before any file is opened.
                    If NameCombo.GetItemText(NameCombo.SelectedIndex, 1) = String.Empty Then
                        MessageBox.Show(StringResources.GetString(587018165), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        NameCombo.Focus()
                        Exit Sub
                    End If

                    ' Example: a start year Y with a count of 3 loops over Y, Y+1 and Y+2 and
                    ' fills grid columns 1, 2 and 3.
                    For vano As Integer = CInt(Me.StartYearComboBox.Text) To (CInt(Me.StartYearComboBox.Text) + CInt(Me.PeriodCountComboBox.Text) - 1)
                        Col = Col + 1
                        .Item(0, Col) = vano
                        ' The file path is the per-user folder, a fixed prefix, the year and a
                        ' fixed suffix, in line with the files listed when the form loaded.
                        dbFile = folder & StringResources.GetString(587020237) & vano & StringResources.GetString(587020251)
                        ConnectString = StringResources.GetString(587013842) & dbFile & StringResources.GetString(587013998)

                        'Abrir conexão 
                        oConn = New OleDbConnection(ConnectString)
                        ' If a year's file cannot be opened, the exception ends the run. Earlier
                        ' years' columns keep their values and later ones stay empty.
                        oConn.Open()

                        'Preencher a tabela a partir do BD
                        cmd.Connection = oConn

                        'criar o reader
                        For Row = 1 To 12

                            ' Both dates are built as day, month, year strings and parsed by CDate
                            ' using the current culture. dtmF uses DaysInMonth, so month 2 of a
                            ' leap year ends on day 29.
                            dtmI = CDate(StringResources.GetString(587018134) & Row & StringResources.GetString(587013589) & vano & String.Empty)
                            dtmF = CDate(CStr(Date.DaysInMonth(vano, Row)) & StringResources.GetString(587013589) & Row & StringResources.GetString(587013589) & vano & String.Empty)
                            ' The query is assembled by joining column 1 of the selected item with
                            ' both dates, each written in the same format.
                            cmd.CommandText = StringResources.GetString(587019616) & Me.NameCombo.GetItemText(Me.NameCombo.SelectedIndex, 1) & StringResources.GetString(587018143) & Format(dtmI, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(dtmF, StringResources.GetString(587010004)) & StringResources.GetString(587017293)

                            dtr = cmd.ExecuteReader()

                            ' Only the first returned row is read. Both values start at zero, so a
                            ' NULL column counts as zero.
                            If dtr.HasRows Then
                                dtr.Read()
                                vdbtx = 0
                                vdcdt = 0
                                If Not IsDBNull(dtr.Item(StringResources.GetString(587019582))) Then
                                    vdbtx = dtr.Item(StringResources.GetString(587019582))
                                End If
                                If Not IsDBNull(dtr.Item(StringResources.GetString(587019535))) Then
                                    vdcdt = dtr.Item(StringResources.GetString(587019535))
                                End If

                                ' A month where both values are zero stays blank and adds nothing
                                ' to the total.
                                If vdbtx <> 0 Or vdcdt <> 0 Then
                                    ' If the first character of column 1 matches either of two
                                    ' group values, the figure is the second value minus the
                                    ' first. Otherwise it is the first minus the second. Example:
                                    ' 500 and 200 give 300 normally and -300 for those two groups.
                                    If Me.NameCombo.GetItemText(Me.NameCombo.SelectedIndex, 1).Substring(0, 1) = StringResources.GetString(587010781) Or Me.NameCombo.GetItemText(Me.NameCombo.SelectedIndex, 1).Substring(0, 1) = StringResources.GetString(587010695) Then
                                        .Item(Row, Col) = Format(vdcdt - vdbtx, StringResources.GetString(587020421))
                                        Stot(Col) = Stot(Col) + vdcdt - vdbtx
                                    Else
                                        .Item(Row, Col) = Format(vdbtx - vdcdt, StringResources.GetString(587020421))
                                        Stot(Col) = Stot(Col) + vdbtx - vdcdt
                                    End If
                                End If

                            End If
                            dtr.Close()
                        Next

                        ' The year total is written to row 13 even when it is zero, using the same
                        ' format as the monthly cells.
                        .Item(13, Col) = Format(Stot(Col), StringResources.GetString(587020421))
                        ' Each year's connection is closed before the next year's file is opened.
                        oConn.Close()
                    Next
                Else

                    'Verificar conta
                    If CodeCombo.Text = String.Empty Then
                        MessageBox.Show(StringResources.GetString(587017301), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CodeCombo.Focus()
                        Exit Sub
                    End If

                    For vano As Integer = CInt(Me.StartYearComboBox.Text) To (CInt(Me.StartYearComboBox.Text) + CInt(Me.PeriodCountComboBox.Text) - 1)
                        Col = Col + 1
                        .Item(0, Col) = vano

                        dbFile = folder & StringResources.GetString(587020237) & vano & StringResources.GetString(587020251)
                        ConnectString = StringResources.GetString(587013842) & dbFile & StringResources.GetString(587013998)

                        'Abrir conexão 
                        oConn = New OleDbConnection(ConnectString)
                        oConn.Open()

                        'Preencher a tabela a partir do BD
                        cmd.Connection = oConn

                        'criar o reader
                        For Row = 1 To 12

                            dtmI = CDate(StringResources.GetString(587018134) & Row & StringResources.GetString(587013589) & vano & String.Empty)
                            dtmF = CDate(CStr(Date.DaysInMonth(vano, Row)) & StringResources.GetString(587013589) & Row & StringResources.GetString(587013589) & vano & String.Empty)

                            vdbtx = 0
                            vdcdt = 0

                            ' Every month reruns the member lookup for the selected code on the
                            ' shared connection. Each member's monthly values are then added into
                            ' vdbtx and vdcdt, so the cell shows the combined figure for all
                            ' members.
                            dtr2 = DataAccess.Connection.QueryReader(StringResources.GetString(587017268) & Me.CodeCombo.GetItemText(Me.CodeCombo.SelectedIndex, 1) & String.Empty)

                            ' A code with no members leaves every month blank and the year total
                            ' at zero.
                            If dtr2.HasRows Then

                                While dtr2.Read

                                    ' Each member is looked up by the same column
                                    ' LoadCategoryItems uses for the second part of each name
                                    ' item.
                                    cmd.CommandText = StringResources.GetString(587019616) & CStr(dtr2.Item(StringResources.GetString(587013685))) & StringResources.GetString(587018143) & Format(dtmI, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(dtmF, StringResources.GetString(587010004)) & StringResources.GetString(587017293)
                                    dtr = cmd.ExecuteReader()

                                    If dtr.HasRows Then
                                        dtr.Read()
                                        ' Sums across members, so vdbtx and vdcdt are reset once
                                        ' per month above, not once per member.
                                        If Not IsDBNull(dtr.Item(StringResources.GetString(587019582))) Then
                                            vdbtx = vdbtx + CDbl(dtr.Item(StringResources.GetString(587019582)))
                                        End If
                                        If Not IsDBNull(dtr.Item(StringResources.GetString(587019535))) Then
                                            vdcdt = vdcdt + CDbl(dtr.Item(StringResources.GetString(587019535)))
                                        End If
                                    End If
                                    dtr.Close()

                                End While

                            End If

                            If vdbtx <> 0 Or vdcdt <> 0 Then
                                ' On this path the whole of column 1 is compared against the two
                                ' group values, not just its first character.
                                If Me.CodeCombo.GetItemText(Me.CodeCombo.SelectedIndex, 1) = StringResources.GetString(587010781) Or Me.CodeCombo.GetItemText(Me.CodeCombo.SelectedIndex, 1) = StringResources.GetString(587010695) Then
                                    .Item(Row, Col) = Format(vdcdt - vdbtx, StringResources.GetString(587020421))
                                    Stot(Col) = Stot(Col) + vdcdt - vdbtx
                                Else
                                    .Item(Row, Col) = Format(vdbtx - vdcdt, StringResources.GetString(587020421))
                                    Stot(Col) = Stot(Col) + vdbtx - vdcdt
                                End If
                            End If

                            ' The member reader is closed every month, because a new one is opened
                            ' for the next month.
                            dtr2.Close()

                        Next

                        .Item(13, Col) = Format(Stot(Col), StringResources.GetString(587020421))
                        oConn.Close()
                    Next
                End If
            End With

        Catch ex As Exception
            ' After an error the grid keeps whatever was filled before it.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs on error too, after the catch shows the message.
            If dtr IsNot Nothing AndAlso Not dtr.IsClosed Then dtr.Close()
            If dtr2 IsNot Nothing AndAlso Not dtr2.IsClosed Then dtr2.Close()
            ' Only the latest year's connection is still referenced here, since earlier ones were
            ' closed inside the loop. Closing an OleDbConnection that is already closed does
            ' nothing.
            If oConn IsNot Nothing Then oConn.Close()
        End Try

    End Sub

End Class
