' Shows records from a date range in a C1FlexGrid with a signed amount per row and a running
' total, and lets the user copy, save, print, open, edit or remove rows. Load sets the date bounds
' and calls LoadReport, which rebuilds the grid from a query; the radio buttons and date editors
' call LoadReport again once 閲覧フラグ is set. The grid always ends with a blank row and then a total
' row, so the handlers treat rows 1 to Rows.Count - 3 as data. GridMousDclick, set on mouse down,
' picks the row the buttons act on. 開始行 and 開始ページ carry the print position from one PrintPage call
' to the next.
Imports C1.Win.C1FlexGrid

Public Class ReportForm9

    ''' <summary>
    ''' Next grid row for PrintPage to draw; set to 1 before each print job and after its last page.
    ''' </summary>
    Dim 開始行 As Integer
    ''' <summary>
    ''' Page counter for the footer; it goes up as each page starts and is set back to 0 after the
    ''' last page.
    ''' </summary>
    Dim 開始ページ As Integer
    ''' <summary>
    ''' Stays False until Load has finished its first LoadReport, so the TextChanged and
    ''' CheckedChanged events raised while Load sets up the controls don't trigger extra reloads.
    ''' </summary>
    Dim 閲覧フラグ As Boolean = False
    ''' <summary>
    ''' Grid row under the mouse at the last mouse down. The Detail, Edit and Delete handlers act on
    ''' this row and reject values of 0 or less.
    ''' </summary>
    Dim GridMousDclick As Integer


    Private Sub ReportForm9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim EndDate As Object
            ' Both bounds come from CDate on a resource string joined with DataSourceName. If
            ' either fails to parse, the catch shows the message and 閲覧フラグ stays False, so later
            ' date or radio changes won't reload.
            Dim StartDate As Object = CDate(StringResources.GetString(587009087) & ReportDataBridge.DataSourceName & String.Empty)
            EndDate = CDate(StringResources.GetString(587009034) & ReportDataBridge.DataSourceName & String.Empty)
            ' The interval is inclusive at both ends, so each editor accepts only dates from
            ' StartDate through EndDate.
            Me.FromDateEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(StartDate, EndDate, True, True))
            Me.ToDateEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(StartDate, EndDate, True, True))
            Me.FromDateEdit.Text = CStr(StartDate)
            Me.ToDateEdit.Text = CStr(EndDate)
            LoadReport()
            閲覧フラグ = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


    ''' <summary>
    ''' Rebuilds the grid from a query over the chosen date range. Each added row holds an integer
    ''' key in column 0, a date in 1, text looked up from the code field in 2, a text field in 3,
    ''' the signed amount in 4 and the raw code field in 5.
    ''' </summary>
    Public Sub LoadReport()

        Dim MyDataReader As System.Data.OleDb.OleDbDataReader
        Dim DR As Double
        Dim NumFont_Normal, NumFont_Bold_U As System.Drawing.Font
        Dim NumFont_B As System.Drawing.Font
        Dim TelFont As System.Drawing.Font
        Dim NumFont_B_U As System.Drawing.Font
        Dim RedrawFlag As Boolean

        Dim F As C1.Win.C1FlexGrid.C1FlexGrid

        Dim SytleT As C1.Win.C1FlexGrid.CellStyle
        Dim Style1 As C1.Win.C1FlexGrid.CellStyle

        Try

            NumFont_Normal = New Font(StringResources.GetString(587011172), 10, FontStyle.Italic)
            NumFont_Bold_U = New Font(StringResources.GetString(587011172), 14, FontStyle.Bold Or FontStyle.Underline)
            NumFont_B = New Font(StringResources.GetString(587011172), 12, FontStyle.Bold)
            TelFont = New Font(StringResources.GetString(587011172), 10, FontStyle.Regular)
            NumFont_B_U = New Font(StringResources.GetString(587011172), 10, FontStyle.Bold)

            F = Me.ResultGrid

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Keeps only the fixed header row and drops the data, spacer and total rows from a
            ' previous load.
            F.Rows.Count = 1
            ' Redraw is switched off while rows are added so the grid repaints once.
            RedrawFlag = Me.ResultGrid.Redraw
            F.Redraw = False


            SytleT = F.Styles.Add(StringResources.GetString(587017603))

            SytleT.BackColor = System.Drawing.Color.Yellow
            SytleT.Font = New Font(StringResources.GetString(587011172), 13, FontStyle.Bold Or FontStyle.Underline)

            ' This bold style is given to columns 3 and 4 of the total row below.
            Style1 = F.Styles.Add(StringResources.GetString(587016807))
            Style1.Font = New Font(StringResources.GetString(587011172), 10, FontStyle.Bold)


            ' The SQL is built by joining resource fragments with both editor values, each
            ' formatted by the same pattern. Finally closes the connection.
            MyDataReader = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587044001) & Format(Me.FromDateEdit.Value, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(Me.ToDateEdit.Value, StringResources.GetString(587010004)) & StringResources.GetString(587043982))

            If MyDataReader.HasRows = True Then
                DR = 0
                Do While MyDataReader.Read

                    ' Summary mode keeps rows whose code field starts with one character and takes
                    ' the first amount field minus the second. Detail mode keeps rows that start
                    ' with another character and reverses the subtraction. For a row with 1000 and
                    ' 300, summary shows 700 and adds 700 to DR, while detail shows -700.
                    If Me.SummaryRadio.Checked = True Then
                        If CStr(MyDataReader(StringResources.GetString(587013685))).Substring(0, 1) = StringResources.GetString(587010695) Then

                            ' Fields are joined with one separator string, which AddItem spreads
                            ' across columns 0 to 5. The same difference is added to DR on the
                            ' next line, so the total matches the sum of column 4.
                            Me.ResultGrid.AddItem(CInt(MyDataReader(StringResources.GetString(587036302))) & StringResources.GetString(587013637) & CDate(MyDataReader(StringResources.GetString(587009655))) & StringResources.GetString(587013637) & DatabaseHelpers.GetStringFromQuery(CStr(MyDataReader(StringResources.GetString(587013685)))) & StringResources.GetString(587013637) & CStr(MyDataReader(StringResources.GetString(587013645))) & StringResources.GetString(587013637) & (CDbl(MyDataReader(StringResources.GetString(587006986))) - CDbl(MyDataReader(StringResources.GetString(587007039)))) & StringResources.GetString(587013637) & CStr(MyDataReader(StringResources.GetString(587013685))))
                            DR = DR + CDbl(MyDataReader(StringResources.GetString(587006986))) - CDbl(MyDataReader(StringResources.GetString(587007039)))
                        End If
                    Else
                        If CStr(MyDataReader(StringResources.GetString(587013685))).Substring(0, 1) = StringResources.GetString(587010867) Then

                            Me.ResultGrid.AddItem(CInt(MyDataReader(StringResources.GetString(587036302))) & StringResources.GetString(587013637) & CDate(MyDataReader(StringResources.GetString(587009655))) & StringResources.GetString(587013637) & DatabaseHelpers.GetStringFromQuery(CStr(MyDataReader(StringResources.GetString(587013685)))) & StringResources.GetString(587013637) & CStr(MyDataReader(StringResources.GetString(587013645))) & StringResources.GetString(587013637) & (CDbl(MyDataReader(StringResources.GetString(587007039))) - CDbl(MyDataReader(StringResources.GetString(587006986)))) & StringResources.GetString(587013637) & CStr(MyDataReader(StringResources.GetString(587013685))))
                            DR = DR + CDbl(MyDataReader(StringResources.GetString(587007039))) - CDbl(MyDataReader(StringResources.GetString(587006986)))

                        End If

                    End If
                Loop
            End If

            ' Blank spacer row. It becomes Rows.Count - 2, which printing and the buttons skip.
            F.AddItem(String.Empty)
            If Me.SummaryRadio.Checked = True Then
                ' The total row, Rows.Count - 1. Its label and total fill columns 3 and 4, which
                ' printing reads and DeleteButton_Click overwrites. If no rows matched, DR is 0
                ' and the grid holds only the header, spacer and total rows.
                F.AddItem(StringResources.GetString(587044202) & Format(DR, StringResources.GetString(587020421)))

            Else
                F.AddItem(StringResources.GetString(587044163) & Format(DR, StringResources.GetString(587020421)))

            End If
            F.SetCellStyle(F.Rows.Count - 1, 3, Style1)
            F.SetCellStyle(F.Rows.Count - 1, 4, Style1)
            F.Row = F.Rows.Count - 1
            F.Col = 5


            ' Column widths depend on the row count, so they are worked out after all rows are in.
            Call ResizeColumns()
            F.Redraw = RedrawFlag

            F.Focus()
            F = Nothing


        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)


        Finally
            'ダイナミックカーソル解除
            Me.ResultGrid.Redraw = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ' Runs on success and on failure, so the connection is closed even when the query or a
            ' conversion throws.
            DataAccess.ActiveConnection.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Columns 0, 1, 2 and 4 get fixed percentages of the grid width, and column 3 takes the rest;
    ''' column 5 is left as it is. For a width of 1000 they get 70, 120, 280 and 150, so column 3
    ''' gets 1000 - 620 - 4 = 376 when all rows fit, minus the vertical scroll bar width when they
    ''' don't.
    ''' </summary>
    Public Sub ResizeColumns()

        Dim Zyun As Single
        With Me.ResultGrid
            Zyun = .Width / 100
            .Cols.Item(0).Width = 7 * Zyun
            .Cols.Item(1).Width = 12 * Zyun
            .Cols.Item(2).Width = 28 * Zyun
            .Cols.Item(4).Width = 15 * Zyun

            ' Estimates whether all rows fit, using the non-header rows at minimum height plus the
            ' 30-pixel header set below. If they don't fit, a scroll bar is assumed to take width
            ' from column 3.
            If (.Rows.Count - 1) * .Rows.MinSize + 30 < .Height Then
                .Cols.Item(3).Width = .Width - .Cols.Item(0).Width - .Cols.Item(1).Width - .Cols.Item(2).Width - .Cols.Item(4).Width - 4
            Else
                .Cols.Item(3).Width = .Width - .Cols.Item(0).Width - .Cols.Item(1).Width - .Cols.Item(2).Width - .Cols.Item(4).Width - 4 - SystemInformation.VerticalScrollBarWidth
            End If
            .Rows.Item(0).Height = 30
        End With
    End Sub


    Private Sub ResultGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles ResultGrid.MouseDown
        ' Only mouse downs on the grid update this, so clicking a toolbar button afterwards leaves
        ' the chosen row in place.
        GridMousDclick = Me.ResultGrid.MouseRow
    End Sub


    Private Sub ResultGrid_SizeChanged(sender As Object, e As EventArgs) Handles ResultGrid.SizeChanged
        ' Keeps column widths proportional as the grid is resized.
        ResizeColumns()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when DetailRadio becomes checked and when it is cleared, so both
    ''' branches set the title and reload. Each reload waits for 閲覧フラグ.
    ''' </summary>
    Private Sub 出荷選択(sender As Object, e As EventArgs) Handles DetailRadio.CheckedChanged

        If Me.DetailRadio.Checked = True Then
            TitleLabel.Text = StringResources.GetString(587043935)
            Me.Text = StringResources.GetString(587043935)
            If 閲覧フラグ = True Then
                LoadReport()
            End If
        Else
            TitleLabel.Text = StringResources.GetString(587044186)
            Me.Text = StringResources.GetString(587044186)
            If 閲覧フラグ = True Then
                LoadReport()
            End If
        End If
    End Sub

    Private Sub FromDateEdit_TextChanged(sender As Object, e As EventArgs) Handles FromDateEdit.TextChanged
        ' Each text change reloads with the new range once Load has finished; ToDateEdit below
        ' does the same.
        If 閲覧フラグ = True Then
            LoadReport()
        End If
    End Sub

    Private Sub ToDateEdit_TextChanged(sender As Object, e As EventArgs) Handles ToDateEdit.TextChanged
        If 閲覧フラグ = True Then
            LoadReport()
        End If
    End Sub

    Private Sub 全件選択(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyButton.Click


        Dim SelectAddstring As String


        With Me.ResultGrid
            Try

                ' Makes the current selection one range, so Clip returns the whole block as text.
                ' The range is read first, because setting Row or Col collapses the selection.
                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2
                SelectAddstring = .Clip

                ' Clipboard.SetText throws on an empty string, and the catch reports that as a
                ' message.
                Clipboard.SetText(SelectAddstring)

            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Try
        End With

    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        Dim saveFileName As String   '保存ファイル名
        Try


            With SaveFileDialog
                .Filter = StringResources.GetString(587020440)
                .FilterIndex = 1
                If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return

                saveFileName = .FileName
                If saveFileName = String.Empty Then Return
                ' Filter index 1 saves as Excel and 2 as custom text; any other index writes
                ' nothing. Both formats include the fixed header row and skip hidden rows and
                ' columns.
                Select Case .FilterIndex
                    Case 1
                        Me.ResultGrid.SaveGrid(String.Empty & saveFileName & String.Empty, FileFormatEnum.Excel, FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly)
                    Case 2
                        Me.ResultGrid.SaveGrid(String.Empty & saveFileName & String.Empty, FileFormatEnum.TextCustom, FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly)
                End Select
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub

    Private Sub ExcelMenuItem_Click(sender As Object, e As EventArgs) Handles ExcelMenuItem.Click
        My.Forms.SettingsForm.Show()
    End Sub


    Private Sub ToolStripButtonPrint1_Click(sender As Object, e As EventArgs) Handles PrinterMenuItem.Click
        ' The print position is reset before the dialog, so the preview starts at row 1, page 1
        ' even if an earlier job stopped part-way.
        Try
            開始行 = 1
            開始ページ = 0

            PrintDialog.AllowSomePages = False
            PrintDialog.AllowSelection = False
            PrintDialog.AllowPrintToFile = False
            If PrintDialog.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then


                ' The preview renders PrintDocument through the 印刷 handler using the printer the
                ' user chose. It is sized like MainForm2 and placed at the top-left corner.
                PrintDocument.PrinterSettings = PrintDialog.PrinterSettings

                PrintPreviewDialog.Document = PrintDocument
                PrintPreviewDialog.Width = My.Forms.MainForm2.Width   '配置場所を指定します。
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
    ''' Same setup as the preview, but prints straight to the chosen printer.
    ''' </summary>
    Private Sub Toolbtn条件設定_Click(sender As Object, e As EventArgs) Handles ExportPrintMenuItem.Click


        Try
            開始行 = 1
            開始ページ = 0

            PrintDialog.AllowSomePages = False
            PrintDialog.AllowSelection = False
            PrintDialog.AllowPrintToFile = False

            If PrintDialog.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then


                PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
                PrintDocument.Print()
            End If

        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' PrintPage handler, called once per page. It draws the header block, then grid rows from 開始行
    ''' until the page's bottom cut-off, and sets HasMorePages to ask for another call. Positions
    ''' are in the Graphics page units, and settings in millimetres are multiplied by 3.94 to
    ''' convert them to hundredths of an inch.
    ''' </summary>
    Private Overloads Sub 印刷(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        Dim szX As Integer   '印字開始位置X
        Dim szY As Integer   '印字開始位置Y

        Dim BaseFont As System.Drawing.Font

        Dim NumFont_B_U As System.Drawing.Font
        Dim NumFont_Normal As System.Drawing.Font
        Dim NumFont_N As System.Drawing.Font
        Dim NumFont_BN As System.Drawing.Font

        Dim TextSize As SizeF
        Dim 行高さ As Integer
        Dim shiten_Kana1Col As Integer
        Dim shiten_KanaCol As Integer
        Dim 状態Column As Integer
        Dim 内容Column As Integer
        Dim 配送日ColumnB As Integer
        Dim 右端 As Integer
        Dim 切取Y下端 As Integer
        Dim 切取幅 As Integer
        Dim Fontup As System.Drawing.Font
        Dim FontBold As System.Drawing.Font

        Dim szText As String = String.Empty

        Try

            Dim i As Integer
            Dim ii As Integer

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor   'ダイナミックカーソル変更

            ' Font name and size come from user settings through GetSetting, with resource
            ' defaults as fallback. The bold and underlined variants below read the same settings,
            ' so all table text shares one face and size.
            BaseFont = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Regular)

            Fontup = New Font(StringResources.GetString(587011172), 8, FontStyle.Italic)
            NumFont_Normal = New Font(StringResources.GetString(587011172), 14, FontStyle.Regular)
            NumFont_B_U = New Font(StringResources.GetString(587011172), 12, FontStyle.Bold Or FontStyle.Underline)
            NumFont_N = New Font(StringResources.GetString(587011172), 11, FontStyle.Regular)


            NumFont_BN = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Bold Or FontStyle.Underline)
            FontBold = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Bold)

            '開始点Xの設定
            TextSize = e.Graphics.MeasureString(StringResources.GetString(587021245), BaseFont)
            行高さ = CInt(TextSize.Height)

            ' Top and left margins are settings in millimetres times 3.94. For a 20 mm left
            ' margin, szX is CInt(78.8) = 79.
            szY = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021192), StringResources.GetString(587021208))) * 3.94)
            szX = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587020385), StringResources.GetString(587021236))) * 3.94)
            shiten_Kana1Col = szY
            ' The right edge and the bottom cut-off are fixed for each orientation.
            If PrintDocument.DefaultPageSettings.Landscape = False Then
                右端 = 784
                切取Y下端 = 1070
            Else
                右端 = 1111
                切取Y下端 = 727
            End If

            切取幅 = 右端 - szX

            'タイトル印字
            e.Graphics.DrawString(Me.TitleLabel.Text, NumFont_Normal, System.Drawing.Brushes.Black, szX, shiten_Kana1Col)

            ' Each header line moves down by the measured height of the sample string in the font
            ' that line used.
            shiten_Kana1Col = shiten_Kana1Col + CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), NumFont_Normal).Height)

            e.Graphics.DrawString(StringResources.GetString(587044146) & Me.FromDateEdit.Text & StringResources.GetString(587044103) & Me.ToDateEdit.Text & String.Empty, BaseFont, System.Drawing.Brushes.Black, szX, shiten_Kana1Col)
            shiten_Kana1Col = shiten_Kana1Col + 1 * CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), BaseFont).Height)

            'タイトル設定
            e.Graphics.DrawString(ReportDataBridge.ReportHeader & StringResources.GetString(587020369) & ReportDataBridge.DataSourceName, NumFont_B_U, System.Drawing.Brushes.Black, szX, shiten_Kana1Col)
            shiten_Kana1Col = shiten_Kana1Col + 2 * CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), NumFont_B_U).Height)

            ' Column starts are 9, 12, 32 and 32 percent of the printable width. With szX = 79 in
            ' portrait, the width is 784 - 79 = 705, which puts the starts at 142, 227, 453 and
            ' 679.
            shiten_KanaCol = szX + CInt(切取幅 / 100 * 9)
            状態Column = shiten_KanaCol + CInt(切取幅 / 100 * 12)
            内容Column = 状態Column + CInt(切取幅 / 100 * 32)
            配送日ColumnB = 内容Column + CInt(切取幅 / 100 * 32)

            e.Graphics.DrawString(StringResources.GetString(587036533), NumFont_BN, System.Drawing.Brushes.Black, szX, shiten_Kana1Col)
            e.Graphics.DrawString(StringResources.GetString(587044113), NumFont_BN, System.Drawing.Brushes.Black, shiten_KanaCol, shiten_Kana1Col)
            e.Graphics.DrawString(StringResources.GetString(587033431), NumFont_BN, System.Drawing.Brushes.Black, 状態Column, shiten_Kana1Col)
            e.Graphics.DrawString(StringResources.GetString(587044125), NumFont_BN, System.Drawing.Brushes.Black, 内容Column, shiten_Kana1Col)
            ' The last heading is right-aligned to 右端, matching the amounts printed under it.
            e.Graphics.DrawString(StringResources.GetString(587033380), NumFont_BN, System.Drawing.Brushes.Black, 右端 - e.Graphics.MeasureString(StringResources.GetString(587033380), NumFont_BN).Width, shiten_Kana1Col)

            ' Data starts one and a half line heights below the headings. The page count goes up
            ' on the next line, so the footer shows 1 on the first page.
            shiten_Kana1Col = CInt(shiten_Kana1Col + 1.5 * 行高さ)
            開始ページ = 開始ページ + 1

            With Me.ResultGrid

                ' Resumes at 開始行, which the previous call left at the first row not yet drawn.
                For i = 開始行 To .Rows.Count - 1
                    ' Rows below Rows.Count - 2 are data. Rows.Count - 2 is the spacer and is
                    ' drawn as an extra line gap. Rows.Count - 1 is the total and is drawn in
                    ' bold.
                    If (i < .Rows.Count - 2) Then
                        ' Column 0 is right-aligned so it ends 12 units left of where column 1
                        ' starts.
                        e.Graphics.DrawString(CStr(.Item(i, 0)), BaseFont, System.Drawing.Brushes.Black, shiten_KanaCol - 12 - e.Graphics.MeasureString(CStr(.Item(i, 0)), BaseFont).Width, shiten_Kana1Col)

                        e.Graphics.DrawString(CStr(.Item(i, 1)), BaseFont, System.Drawing.Brushes.Black, shiten_KanaCol, shiten_Kana1Col)

                        ' Finds the longest prefix whose width in millimetres stays more than 1
                        ' below the column's width, so long text is cut instead of running into
                        ' the next column. An empty text, or one with no prefix that fits, prints nothing.
                        szText = String.Empty
                        For ii = CStr(.Item(i, 2)).Length To 1 Step -1
                            If CInt(e.Graphics.MeasureString(CStr(.Item(i, 2)).Substring(0, ii), BaseFont).Width / 3.94) < CInt((内容Column - 状態Column) / 3.94) - 1 Then
                                szText = CStr(.Item(i, 2)).Substring(0, ii)
                                Exit For
                            End If
                        Next
                        e.Graphics.DrawString(szText, BaseFont, System.Drawing.Brushes.Black, 状態Column, shiten_Kana1Col)

                        szText = String.Empty
                        ' Same rule for column 3, measured against the span from 内容Column to
                        ' 配送日ColumnB. With a span of 226 the limit is CInt(57.36) - 1 = 56. A
                        ' prefix 224 wide gives 57 and is too long, while one 218 wide gives 55
                        ' and is used.
                        For ii = CStr(.Item(i, 3)).Length To 1 Step -1
                            If CInt(e.Graphics.MeasureString(CStr(.Item(i, 3)).Substring(0, ii), BaseFont).Width / 3.94) < CInt((配送日ColumnB - 内容Column) / 3.94) - 1 Then
                                szText = CStr(.Item(i, 3)).Substring(0, ii)
                                Exit For
                            End If
                        Next
                        e.Graphics.DrawString(szText, BaseFont, System.Drawing.Brushes.Black, 内容Column, shiten_Kana1Col)

                        ' Amounts use the same format string as LoadReport's total and are
                        ' right-aligned at 右端.
                        e.Graphics.DrawString(Format(.Item(i, 4), StringResources.GetString(587020421)), BaseFont, System.Drawing.Brushes.Black, 右端 - e.Graphics.MeasureString(Format(.Item(i, 4), StringResources.GetString(587020421)), BaseFont).Width, shiten_Kana1Col)


                    ElseIf i = .Rows.Count - 2 Then
                        ' Together with the advance below, the spacer row leaves a gap of two line
                        ' heights.
                        shiten_Kana1Col = shiten_Kana1Col + 行高さ

                    ElseIf i = .Rows.Count - 1 Then
                        e.Graphics.DrawString(CStr(.Item(i, 3)), FontBold, System.Drawing.Brushes.Black, 内容Column, shiten_Kana1Col)

                        e.Graphics.DrawString(Format(.Item(i, 4), StringResources.GetString(587020421)), FontBold, System.Drawing.Brushes.Black, 右端 - e.Graphics.MeasureString(Format(.Item(i, 4), StringResources.GetString(587020421)), FontBold).Width, shiten_Kana1Col)

                    End If

                    ' 開始行 is updated after every row, so a page break resumes on the next row.
                    shiten_Kana1Col = shiten_Kana1Col + 行高さ
                    開始行 = i + 1

                    ' Once the next line would start at or below the cut-off, the footer is drawn
                    ' 25 units under it. HasMorePages then asks for another page and the sub
                    ' exits, and Finally still disposes the fonts.
                    If shiten_Kana1Col >= 切取Y下端 Then
                        e.Graphics.DrawString(StringResources.GetString(587013732), Fontup, System.Drawing.Brushes.Black, szX, 切取Y下端 + 25)
                        e.Graphics.DrawString(StringResources.GetString(587020429) & 開始ページ, Fontup, System.Drawing.Brushes.Black, 右端 - e.Graphics.MeasureString(StringResources.GetString(587020429) & 開始ページ, Fontup).Width, 切取Y下端 + 25)
                        e.HasMorePages = True
                        Exit Sub
                    End If

                Next

                ' After the last row the footer is drawn at the same fixed position. The counters
                ' are reset so the next job starts at row 1, page 1.
                e.Graphics.DrawString(StringResources.GetString(587013732), Fontup, System.Drawing.Brushes.Black, szX, 切取Y下端 + 25)
                e.Graphics.DrawString(StringResources.GetString(587020429) & 開始ページ, Fontup, System.Drawing.Brushes.Black, 右端 - e.Graphics.MeasureString(StringResources.GetString(587020429) & 開始ページ, Fontup).Width, 切取Y下端 + 25)

                e.HasMorePages = False
                開始行 = 1
                開始ページ = 0

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            If BaseFont IsNot Nothing Then BaseFont.Dispose()
            If Fontup IsNot Nothing Then Fontup.Dispose()
            If NumFont_Normal IsNot Nothing Then NumFont_Normal.Dispose()
            If NumFont_B_U IsNot Nothing Then NumFont_B_U.Dispose()
            If NumFont_N IsNot Nothing Then NumFont_N.Dispose()
            If NumFont_BN IsNot Nothing Then NumFont_BN.Dispose()
            If FontBold IsNot Nothing Then FontBold.Dispose()
        End Try

    End Sub

    Private Sub ResultGrid_Click(sender As Object, e As EventArgs) Handles ResultGrid.Click

    End Sub

    Private Sub DetailButton_Click(sender As Object, e As EventArgs) Handles DetailButton.Click
        Try
            With Me.ResultGrid
                ' Acts only on data rows, 1 to Rows.Count - 3, so the header, spacer and total
                ' rows are ignored.
                If GridMousDclick > 0 And GridMousDclick < .Rows.Count - 2 Then
                    My.Forms.PaymentAllocationForm.Show()
                    ' The row's column 0 value goes into pcaiva. The same value, read back as an
                    ' integer, is then passed to GetOffSetRoW.
                    My.Forms.PaymentAllocationForm.pcaiva.Value = CStr(.Item(GridMousDclick, 0))
                    My.Forms.PaymentAllocationForm.GetOffSetRoW(CInt(My.Forms.PaymentAllocationForm.pcaiva.Text))
                    My.Forms.PaymentAllocationForm.TopLevel = True
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub EditButton_Click(sender As Object, e As EventArgs) Handles EditButton.Click
        Try
            ' Opens MovementsForm as a maximized MDI child of MainForm2, fills its search box with
            ' the row's column 2 text and loads it by the raw code in column 5. Any row of 1 or
            ' above is accepted.
            If GridMousDclick > 0 Then
                My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
                My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
                My.Forms.MovementsForm.Text = StringResources.GetString(587020583)
                My.Forms.MovementsForm.Show()
                With Me.ResultGrid
                    My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(.Item(GridMousDclick, 2))
                    My.Forms.MovementsForm.LoadMovements(CStr(.Item(GridMousDclick, 5)))
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub DeleteButton_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click
        Dim Total As Double = 0
        Dim i As Integer
        Dim Id As Integer

        With Me.ResultGrid
            If GridMousDclick > 0 And GridMousDclick < .Rows.Count - 2 Then
                Id = CInt(.Item(GridMousDclick, 0))
                If MessageBox.Show(StringResources.GetString(587036437) & Id & StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' Runs after the user confirms. A return of -1 shows a message and leaves the
                    ' grid unchanged.
                    If DatabaseHelpers.EnsureUniqueRecord(CLng(CStr(.Item(GridMousDclick, 0)))) = -1 Then
                        MessageBox.Show(StringResources.GetString(587036665), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' Walks the data rows from the bottom up, so removing a row doesn't shift
                        ' rows not yet visited. Every row with the same Id is removed, and the
                        ' amounts of the others in column 4 are summed.
                        For i = .Rows.Count - 3 To 1 Step -1
                            If CInt(.Item(i, 0)) = Id Then
                                .Rows.Remove(i)
                            Else
                                Total += CDbl(.Item(i, 4))
                            End If
                        Next
                        ' The spacer and total rows stay last after removals, so Rows.Count - 1 is
                        ' still the total row. For rows of 700, -200 and 50 with the 50 row
                        ' removed, the total becomes 500.
                        .Item(.Rows.Count - 1, 4) = Total
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub SettingsButton_Click(sender As Object, e As EventArgs) Handles SettingsButton.Click
        My.Forms.SettingsForm.Show()
    End Sub

    Private Sub CloseMenuItem_Click(sender As Object, e As EventArgs) Handles CloseMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs) Handles CopyMenuItem.Click
        全件選択(sender, e)
    End Sub

    Private Sub SaveMenuItem_Click(sender As Object, e As EventArgs) Handles SaveMenuItem.Click
        SaveButton_Click(sender, e)
    End Sub

    Private Sub PrintMenuItem_Click(sender As Object, e As EventArgs) Handles PrintMenuItem.Click
        ' The Print menu prints directly, through the same dialog as ExportPrintMenuItem.
        Toolbtn条件設定_Click(sender, e)
    End Sub

    Private Sub EditMenuItem_Click(sender As Object, e As EventArgs) Handles EditMenuItem.Click
        ' EditMenuItem runs DetailButton_Click, and DetailMenuItem below runs EditButton_Click.
        DetailButton_Click(sender, e)
    End Sub

    Private Sub DetailMenuItem_Click(sender As Object, e As EventArgs) Handles DetailMenuItem.Click
        EditButton_Click(sender, e)
    End Sub

    Private Sub DeleteMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteMenuItem.Click
        DeleteButton_Click(sender, e)
    End Sub

    Private Sub SettingsMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsMenuItem.Click
        My.Forms.SettingsForm.Show()
    End Sub

    Private Sub ResultGrid_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ResultGrid.MouseWheel

        Dim Grid As C1.Win.C1FlexGrid.C1FlexGrid = Me.ResultGrid

        ' Scrolls one row per wheel event, whatever the size of Delta; a negative Delta moves
        ' down.
        Dim dest As Integer = e.Delta
        If dest < 0 Then
            Grid.TopRow = Grid.TopRow + 1
        ElseIf dest > 0 Then
            Grid.TopRow = Grid.TopRow - 1
        End If

        Grid = Nothing

    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        ' Opens the help file at a topic ID; both come from resources.
        System.Windows.Forms.Help.ShowHelp(Me, StringResources.GetString(587011206), System.Windows.Forms.HelpNavigator.TopicId, StringResources.GetString(587044332))
    End Sub

    Private Sub RefreshButton_Click(sender As Object, e As EventArgs) Handles RefreshButton.Click
        ' Reloads with the current dates and mode, so changes made through the other forms show
        ' up.
        LoadReport()
    End Sub

End Class
