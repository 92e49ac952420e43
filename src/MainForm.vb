' Lists numbered messages read from a database in a two-column grid, lets the user open, delete,
' preview or print them, and remembers the window size between runs. LoadGridData fills the grid
' on load and again after a successful delete. The view button and a double-click both pass the
' first-column value of the selected row to ReportDataBridge.ShowRecordsInGrid. Printing and
' preview both reset the shared counters mPrinPag and mNumPags before PrintDocument raises
' PrintPage. PrintPage draws rows from mPrinPag onward and records where it stopped, so the next
' page resumes there.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public NotInheritable Class MainForm
    ''' <summary>
    ''' mPrinPag is the next grid row to print, where 1 skips header row 0. mNumPags counts the
    ''' pages drawn so far in the current job. Both carry state from one PrintPage call to the next.
    ''' </summary>
    Dim mPrinPag As Integer, mNumPags As Integer
    Public Sub LoadGridData()
		Dim rdX As OleDbDataReader
		Try
			' Setting the count to 1 drops every data row and keeps only row 0, so a reload after
			' a delete does not duplicate entries.
			DataGrid.Rows.Count = 1
			rdX = DataAccess.Connection.QueryReader(StringResources.GetString(587054219))
			If rdX.HasRows Then
				Do While rdX.Read
					' The sequence number is padded to two digits, so 7 becomes "07", and the tab
					' splits the text into the two columns.
					DataGrid.AddItem(Format(CInt(rdX("Num_Seq")), "00") & vbTab & CStr(rdX("Mens_s")))
				Loop
			End If
			' Selects the last row; with no data rows this is row 0, which the view and delete
			' handlers ignore.
			DataGrid.Row = DataGrid.Rows.Count - 1
		Catch ex As Exception
			MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
		Finally
			' Runs whether or not the query threw, so an exception does not leave the connection
			' open.
			DataAccess.Connection.CloseConnection()
		End Try
	End Sub
	Private Sub fGrade_DoubleClick(ByVal Sender As Object, ByVal e As EventArgs) Handles DataGrid.DoubleClick
		With DataGrid
			' Row 0 is the header, so nothing happens unless a data row is selected.
			If .Row > 0 Then ReportDataBridge.ShowRecordsInGrid(CStr(.Item(.Row, 0)))
		End With
	End Sub
	Private Sub fGrade_SizeChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles DataGrid.SizeChanged
		With DataGrid
			' The first column takes a fifth of the width. For a width of 500, it gets 100 and the
			' second column gets 398 (500-100-2) when every row fits; otherwise the scroll bar
			' width is also subtracted.
			.Cols(0).Width = .Width * 0.2
			If (.Rows.Count * .Rows(0).Height) < .Height Then
				.Cols(1).Width = .Width - .Cols(0).Width - 2
			Else
				.Cols(1).Width = .Width - .Cols(0).Width - 2 - SystemInformation.VerticalScrollBarWidth
			End If
			.Rows(0).Height = 27
		End With
	End Sub
	Private Sub Forms_Closing(ByVal Sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
		' Only the normal-state size is stored, so a maximized or minimized window does not
		' overwrite the remembered size.
		If Me.WindowState = FormWindowState.Normal Then
			SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587054402), Me.Width.ToString)
			SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587054425), Me.Height.ToString)
		End If
	End Sub
	Private Sub Forms_Load(ByVal Sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		' An empty stored value means no size was saved yet, and the designer size is kept.
		If GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587054402), String.Empty) <> String.Empty Then Me.Width = GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587054402), String.Empty)
		If GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587054425), String.Empty) <> String.Empty Then Me.Height = GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587054425), String.Empty)
		LoadGridData()
	End Sub
	Private Sub ExitButton_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles ExitButton.Click
		Me.Close()
	End Sub
	Private Sub fGrade_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles DataGrid.Click
	End Sub
	Private Sub PrintSplitButton_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles PrintSplitButton.Click
	End Sub
	Private Sub cmE_utili_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles OpenMenuItem.Click
		My.Forms.SettingsForm.Show()
	End Sub
	Private Sub cmE_impr_result_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles PrintPreviewMenuItem.Click
		Try
			' Resetting the counters makes the preview start from the first data row and page 1,
			' even if an earlier job stopped part-way.
			mPrinPag = 1
			mNumPags = 0
			PrintDialog.AllowSomePages = False
			PrintDialog.AllowSelection = False
			PrintDialog.AllowPrintToFile = False
			If Not PrintDialog.ShowDialog = DialogResult.Cancel Then
				PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
				PreviewDialog.Document = PrintDocument
				' The preview window takes MainForm2's size and opens at the top-left corner.
				PreviewDialog.Width = My.Forms.MainForm2.Width
				PreviewDialog.Height = My.Forms.MainForm2.Height
				PreviewDialog.Left = 0
				PreviewDialog.Top = 0
				PreviewDialog.ShowDialog()
			End If
		Catch ex As Exception
			MessageBox.Show("ERRO: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
		End Try
	End Sub
	Private Sub cmE_impr_setup_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles PrintMenuItem.Click
		Try
			mPrinPag = 1
			mNumPags = 0
			PrintDialog.AllowSomePages = False
			PrintDialog.AllowSelection = False
			PrintDialog.AllowPrintToFile = False
			' Cancel leaves without printing; otherwise the chosen printer is applied before Print
			' raises PrintPage.
			If PrintDialog.ShowDialog = DialogResult.Cancel Then Exit Sub
			PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
			PrintDocument.Print()
		Catch ex As Exception
			MessageBox.Show("ERRO: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
		End Try
	End Sub
	Private Sub PrintDocument_PrintPage(ByVal Sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument.PrintPage
		Dim Medidas As SizeF, mOL As Integer
		Dim txt As String = String.Empty
		Dim fonteNormal As Font, fonteItalic As Font
		Dim fonteTitulo1 As Font, fonteTitulo2 As Font, fonteResult As Font
		Dim pLarT As Integer, pPosY As Integer, pAltP As Integer, zLin As Font
		Dim pPosX As Integer, pLarP As Integer, pLarL As Integer
		Dim reSep As Integer, rItem As Integer, pAjuP As Integer
		Try
			Cursor = Cursors.WaitCursor
			' The body font's family and size come from stored settings, with "Arial" as the
			' default family. The same settings with bold and underline build zLin for the column
			' headings.
			fonteNormal = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Arial"), _
			   CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Regular)
			fonteItalic = New Font("Arial", 8, FontStyle.Italic)
			fonteTitulo1 = New Font("Arial", 14, FontStyle.Regular)
			fonteTitulo2 = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
			fonteResult = New Font("Arial", 11, FontStyle.Regular)
			zLin = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Arial"), _
			   CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Bold Or FontStyle.Underline)
			' pAltP, the height of one measured line in the body font, is the vertical step
			' between rows.
			Medidas = e.Graphics.MeasureString(StringResources.GetString(587021245), fonteNormal)
			pAltP = Medidas.Height
			' The top margin reSep is a stored value scaled by 3.94. The left margin pPosX is
			' another stored value plus 5, scaled the same way.
			reSep = CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021192), StringResources.GetString(587021208))) * 3.94
			pPosX = (GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), _
			   StringResources.GetString(587020385), StringResources.GetString(587021236)) + 5) * 3.94
			pLarT = reSep
			' pLarL is the right edge and mOL the vertical limit where a page ends. Landscape uses
			' a wider edge and a shorter limit.
			If Not PrintDocument.DefaultPageSettings.Landscape Then
				pLarL = 749
				mOL = 1070
			Else
				pLarL = 1111
				mOL = 727
			End If
			pLarP = pLarL - pPosX
			e.Graphics.DrawString("Ajuda", fonteTitulo1, Brushes.Black, pPosX, pLarT)
			pLarT = pLarT + CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), fonteTitulo1).Height)
			e.Graphics.DrawString(ReportDataBridge.ReportHeader, fonteTitulo2, Brushes.Black, pPosX, pLarT)
			pLarT = pLarT + 2 * CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), fonteTitulo2).Height)
			' The column split pPosY lies 15% of the printable width right of the left margin.
			' Numbers are right-aligned 25 units before it, and texts start at it.
			pPosY = pPosX + CInt(pLarP / 100 * 15)
			e.Graphics.DrawString("Valores Calculados:", zLin, Brushes.Black, pPosY - 25 _
					   - e.Graphics.MeasureString("Valores Calculados:", zLin).Width, _
					   pLarT)
			e.Graphics.DrawString(StringResources.GetString(587054384), zLin, Brushes.Black, pPosY, pLarT)
			pLarT = pLarT + 1.5 * pAltP
			mNumPags = mNumPags + 1
			With DataGrid
				' Starting at mPrinPag lets a continuation page pick up at the first row not yet
				' drawn.
				For rItem = mPrinPag To .Rows.Count - 1
					e.Graphics.DrawString(CStr(.Item(rItem, 0)), fonteNormal, Brushes.Black, pPosY - 25 _
							   - e.Graphics.MeasureString(CStr(.Item(rItem, 0)), fonteItalic).Width, pLarT)
					txt = String.Empty
					' Starting from the full length, the text is cut one character at a time until
					' its measured width fits between pPosY and the right edge. Both widths are
					' divided by 3.94, with one unit spare. If no prefix fits, txt stays empty.
					pAjuP = CStr(.Item(rItem, 1)).Length
					Do While pAjuP >= 1
						Medidas = e.Graphics.MeasureString(CStr(.Item(rItem, 1)).Substring(0, pAjuP), fonteNormal)
						If CInt(Medidas.Width / 3.94) < CInt((pLarL - pPosY) / 3.94) - 1 Then
							txt = CStr(.Item(rItem, 1)).Substring(0, pAjuP)
							Exit Do
						End If
						pAjuP -= 1
					Loop
					e.Graphics.DrawString(txt, fonteNormal, Brushes.Black, pPosY, pLarT)
					pLarT = pLarT + pAltP
					' The next row is recorded before the page-break check, so the early return
					' leaves mPrinPag pointing at the first row of the next page.
					mPrinPag = rItem + 1
					' Once the line position reaches mOL, the footer and page number are drawn 25
					' units below the limit. HasMorePages then makes the document call PrintPage
					' again.
					If pLarT >= mOL Then
						e.Graphics.DrawString(StringResources.GetString(587013732), fonteItalic, Brushes.Black, pPosX, mOL + 25)
						e.Graphics.DrawString("Página " & mNumPags.ToString, fonteItalic, Brushes.Black, pLarL - e.Graphics.MeasureString( _
						   "Página " & mNumPags.ToString, fonteItalic).Width, mOL + 25)
						e.HasMorePages = True
						Return
					End If
				Next
			End With
			e.Graphics.DrawString(StringResources.GetString(587013732), fonteItalic, Brushes.Black, pPosX, mOL + 25)
			e.Graphics.DrawString("Página " & mNumPags.ToString, fonteItalic, Brushes.Black, pLarL - e.Graphics.MeasureString("Página " & mNumPags.ToString, fonteItalic).Width, mOL + 25)
			e.HasMorePages = False
			' Resetting after the last page makes a later print, or a re-render in the preview,
			' start from row 1 and page 1.
			mPrinPag = 1 : mNumPags = 0
		Catch ex As Exception
			MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
		Finally
			Cursor = Cursors.Default
			' The fonts are disposed on every exit, including the early return at a page break.
			If fonteNormal IsNot Nothing Then fonteNormal.Dispose()
			If fonteItalic IsNot Nothing Then fonteItalic.Dispose()
			If fonteTitulo1 IsNot Nothing Then fonteTitulo1.Dispose()
			If fonteTitulo2 IsNot Nothing Then fonteTitulo2.Dispose()
			If fonteResult IsNot Nothing Then fonteResult.Dispose()
			If zLin IsNot Nothing Then zLin.Dispose()
		End Try
	End Sub
	Private Sub ViewButton_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles ViewButton.Click
		With DataGrid
			If .Row > 0 Then ReportDataBridge.ShowRecordsInGrid(CStr(.Item(.Row, 0)))
		End With
	End Sub
	Private Sub DeleteButton_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles DeleteButton.Click
		Dim max_reg As Integer = 0
		Try
			With DataGrid
				' Only a data row can be deleted, and only after the user confirms a prompt that
				' shows its second-column text.
				If .Row > 0 AndAlso MessageBox.Show(StringResources.GetString(587054345) & CStr(.Item(.Row, 1)) & "?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
					' Single quotes in the first-column key are doubled before the key is appended
					' to the command text and closed with a quote. If the returned count of
					' affected rows is 0, a message is shown; any other count reloads the grid.
					max_reg = DataAccess.Connection.RunNonQuery(StringResources.GetString(587054547) & CStr(.Item(.Row, 0)).Replace("'", "''") & "'", String.Empty)
					If max_reg = 0 Then
						MessageBox.Show(StringResources.GetString(587054467), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
					Else
						LoadGridData()
					End If
				End If
			End With
		Catch ex As Exception
			MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
		End Try
	End Sub
	Private Sub HelpToolButton_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles HelpToolButton.Click
		' Opens topic "40" of the help file named by the resource string.
		Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, "40")
	End Sub
End Class
