Imports C1.Win.C1FlexGrid

Public NotInheritable Class ReportForm4
    ''' <summary>
    ''' Chooses the query in LoadGrid. When it equals a resource string, the range query built from
    ''' RangeStart and RangeEnd runs; otherwise the FilterField/FilterValue query runs. It must be
    ''' set before the form loads, because Load calls LoadGrid.
    ''' </summary>
    Public SearchMode As String = String.Empty
    ''' <summary>
    ''' Bounds concatenated as text into the range query; they are read only when SearchMode selects
    ''' that query.
    ''' </summary>
    Public RangeStart As Long
    Public RangeEnd As Long
    ''' <summary>
    ''' Field name and value concatenated into the other query; they are read only when SearchMode
    ''' does not match.
    ''' </summary>
    Public FilterField As String
    Public FilterValue As String

    ''' <summary>
    ''' Grid row index where the next PrintPage call resumes. It starts at 1 to skip the header row,
    ''' is advanced past each printed row, and is reset to 1 when the last page is done.
    ''' </summary>
    Private ul_pag_imp As Integer
    ''' <summary>
    ''' Page counter shown in each footer; it is incremented once per PrintPage call and reset to 0
    ''' together with ul_pag_imp.
    ''' </summary>
    Private num_pag_imp As Integer

#Region "Preparar o C1Gridview"
    ''' <summary>
    ''' Clears the data rows, reruns the query chosen by SearchMode and refills the grid. Errors are
    ''' shown in a message box instead of being raised, and the Finally block closes the connection
    ''' in every case.
    ''' </summary>
    Public Sub LoadGrid()
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim redraw_status As Boolean

            With Me.Grid
                ' Saved so the caller's redraw state comes back after the fill; turning redraw off
                ' avoids one repaint per added row.
                redraw_status = Me.Grid.Redraw

                .Redraw = False

                ' Keeps only row 0, the header, so each reload replaces rows rather than appending
                ' them; the handlers below rely on row 0 being the header when they test Row > 0.
                .Rows.Count = 1

                Dim objReader As System.Data.OleDb.OleDbDataReader

                If SearchMode = StringResources.GetString(587036235) Then
                    objReader = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587036250) & RangeStart & StringResources.GetString(587036168) & RangeEnd & StringResources.GetString(587036180))

                Else

                    objReader = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587036397) & FilterField & StringResources.GetString(587036382) & FilterValue & StringResources.GetString(587036332))

                End If


                ' The whole reader is consumed here, before the Finally block closes the
                ' connection.
                AddRecordRows(Me.Grid, objReader)


                .Redraw = redraw_status

            End With

            ' Column widths depend on the row count through the scrollbar test, so they are
            ' recomputed after the fill.
            Call ResizeGridColumns()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Forced on even if an exception stopped the fill, so the grid never stays frozen.
            Me.Grid.Redraw = True
            Me.Cursor = Cursors.Default
            DataAccess.ActiveConnection.CloseConnection()
        End Try

    End Sub
    ' Acrescenta à grelha uma linha por lançamento lido (também usado pela janela de movimentos)
    Friend Shared Sub AddRecordRows(ByVal grade As C1FlexGrid, ByVal objReader As System.Data.OleDb.OleDbDataReader)
        ' Writes nine fields per record in a fixed column order that the rest of the form indexes
        ' by number. Columns 0 and 1 are integers, 2 a date, 3 text built by
        ' DatabaseHelpers.GetStringFromQuery, 4 text, 5 and 6 doubles, 7 the optional description,
        ' and 8 the raw value of the same field used for column 3.
        With grade
                Dim descricao_deposito As String

                ' With no rows nothing is added, and the grid keeps whatever it already had.
                If objReader.HasRows Then


                    While objReader.Read()

                        ' Only this field is checked for DBNull, which becomes an empty cell. The
                        ' other fields are converted directly, so a DBNull in any of them raises
                        ' an InvalidCastException to the caller.
                        If IsDBNull(objReader.Item(StringResources.GetString(587010083))) = True Then
                            descricao_deposito = String.Empty
                        Else
                            descricao_deposito = CType(objReader.Item(StringResources.GetString(587010083)), String)
                        End If

                        ' AddItem splits this text into cells at the grid's clip separators, so
                        ' the repeated resource string between values must be such a separator for
                        ' each value to land in its own column. Integer, date and double values
                        ' are normalised with CInt, CDate and CDbl, then turned back into text
                        ' with CStr.
                        .AddItem(CStr(CInt(objReader.Item(StringResources.GetString(587036302)))) & StringResources.GetString(587013637) &
                                 CStr(CInt(objReader.Item(StringResources.GetString(587036312)))) & StringResources.GetString(587013637) &
                                 CStr(CDate(objReader.Item(StringResources.GetString(587009655)))) & StringResources.GetString(587013637) &
                                 DatabaseHelpers.GetStringFromQuery(CType(objReader.Item(StringResources.GetString(587013685)), String)) & StringResources.GetString(587013637) &
                                 CType(objReader.Item(StringResources.GetString(587013645)), String) & StringResources.GetString(587013637) &
                                 CStr(CDbl(objReader.Item(StringResources.GetString(587007039)))) & StringResources.GetString(587013637) &
                                 CStr(CDbl(objReader.Item(StringResources.GetString(587006986)))) & StringResources.GetString(587013637) &
                                 descricao_deposito & StringResources.GetString(587013637) &
                                 CType(objReader.Item(StringResources.GetString(587013685)), String))

                    End While

                End If
        End With
    End Sub
    ''' <summary>
    ''' Sizes columns as percentages of the grid width and gives column 4 what remains. Example: a
    ''' grid 1000 wide gives PercLarg 10, so columns 0, 1, 2, 3, 5 and 6 get 80, 60, 100, 230, 110
    ''' and 110. Column 4 then gets 1000 - 690 - 4 = 306, less the scrollbar width when rows
    ''' overflow.
    ''' </summary>
    Public Sub ResizeGridColumns()
        Dim PercLarg As Single

        With Me.Grid
            PercLarg = .Width / 100

            .Cols(0).Width = (8 * PercLarg)
            .Cols(1).Width = (6 * PercLarg)
            .Cols(2).Width = (10 * PercLarg)
            .Cols(3).Width = (23 * PercLarg)
            .Cols(5).Width = (11 * PercLarg)
            .Cols(6).Width = (11 * PercLarg)
            ' Estimates whether all data rows fit: rows below the header times the minimum row
            ' height, plus 30 for the header height set below. If they fit there is no vertical
            ' scrollbar, so its width is not taken from column 4.
            If (.Rows.Count - 1) * .Rows.MinSize + 30 < .Height Then
                .Cols(4).Width = .Width - .Cols(0).Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - .Cols(5).Width - .Cols(6).Width - 4
            Else
                .Cols(4).Width = .Width - .Cols(0).Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - .Cols(5).Width - .Cols(6).Width - 4 - SystemInformation.VerticalScrollBarWidth
            End If
            ' Set outside the fill calculation, so at 45% this column extends past the width that
            ' columns 0 to 6 already fill; column 8 keeps its own width.
            .Cols(7).Width = (45 * PercLarg)
            ' The same 30 used in the fit test above.
            .Rows(0).Height = 30
        End With
    End Sub
#End Region

#Region "Eventos referentes a janela"
    Private Sub ReportForm4_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Shared flag that is True only while this form is open; Load sets it and this handler
        ' clears it.
        ReportDataBridge.IsGridVisible = False
    End Sub
    Private Sub ReportForm4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ReportDataBridge.IsGridVisible = True
        ' LoadGrid runs from Load, so SearchMode and the range or filter fields have to be set
        ' before the form is shown.
        Call LoadGrid()
    End Sub
    Private Sub ReportForm4_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeated once the form is shown, because the grid's final size is known only then.
        Call ResizeGridColumns()
    End Sub
    Private Sub ReportForm4_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        Call ResizeGridColumns()
    End Sub
    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        ' The button named AddButton closes the form.
        Close()
    End Sub
#End Region

#Region "Eventos toolstrip"
    ''' <summary>
    ''' Copies the selected block of cells to the clipboard as text; errors are reported in a
    ''' message box.
    ''' </summary>
    Private Sub CopyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        Dim texto_copia As String

        With Me.Grid
            Try
                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                ' Re-applies the selection's corners as cursor and extent, so Clip returns exactly
                ' that block.
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2
                texto_copia = .Clip
                Clipboard.SetText(texto_copia)
            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End With
    End Sub

    Private Sub DetailMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailMenuItem.Click
        My.Forms.SettingsForm.Show()
    End Sub

    ''' <summary>
    ''' Prints through PrintDocument, whose PrintPage handler below draws one page per call.
    ''' </summary>
    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        Try
            ' Reset here so printing starts at the first data row and page 1, even if an earlier
            ' run stopped midway and left the counters advanced.
            ul_pag_imp = 1
            num_pag_imp = 0

            ' Page ranges, selection and print-to-file are turned off because PrintPage always
            ' prints every row from ul_pag_imp onward.
            Me.PrintDialog.AllowSomePages = False
            Me.PrintDialog.AllowSelection = False
            Me.PrintDialog.AllowPrintToFile = False

            If Me.PrintDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Me.PrintDocument.PrinterSettings = Me.PrintDialog.PrinterSettings
                Me.PrintDocument.Print()
            End If

        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid to a file in the format picked from the dialog's filter list.
    ''' </summary>
    Private Sub ExportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        Try
            Dim sfd As SaveFileDialog = SaveDialog
            sfd.Filter = StringResources.GetString(587020440)
            sfd.FilterIndex = 1
            If sfd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            Dim selectedFileName As String = sfd.FileName
            If selectedFileName = String.Empty Then Exit Sub

            ' Asks before overwriting an existing file; answering No leaves it untouched.
            If System.IO.File.Exists(selectedFileName) Then
                If MessageBox.Show(StringResources.GetString(587036452), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            ' FilterIndex is 1-based: 1 saves in Excel format and 2 as custom text, while any
            ' other index saves nothing. IncludeFixedCells writes the header row too, and
            ' VisibleOnly leaves hidden rows and columns out.
            Select Case sfd.FilterIndex
                Case 1
                    Grid.SaveGrid(String.Empty & selectedFileName & String.Empty, FileFormatEnum.Excel, FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly)
                Case 2
                    Grid.SaveGrid(String.Empty & selectedFileName & String.Empty, FileFormatEnum.TextCustom, FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly)
            End Select

            sfd = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Opens PaymentAllocationForm on the record in the current row; the double-click handler below
    ''' does the same.
    ''' </summary>
    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton.Click
        Try
            With Me.Grid
                If .Row > 0 Then    'para não ser header

                    ' Show comes first, so the default instance is created and loaded before its
                    ' controls are written.
                    My.Forms.PaymentAllocationForm.Show()
                    ' Column 0 holds the record's integer id. It is written into pcaiva, then read
                    ' back as text and parsed for GetOffSetRoW, so the value must come through
                    ' that control as an integer.
                    My.Forms.PaymentAllocationForm.pcaiva.Value = CType(.Item(.Row, 0), String)
                    My.Forms.PaymentAllocationForm.GetOffSetRoW(CInt(My.Forms.PaymentAllocationForm.pcaiva.Text))
                    My.Forms.PaymentAllocationForm.TopLevel = True
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the current row's record after a Yes/No confirmation; on the header row or on No,
    ''' nothing happens.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Dim row_count As Integer
        Dim select_idtipmob As Integer

        With Me.Grid
            If .Row > 0 Then
                select_idtipmob = CInt(.Item(.Row, 0))

                If MessageBox.Show(StringResources.GetString(587036437) & CStr(select_idtipmob) & StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' A return of -1 only shows a message and leaves the grid as it is.
                    If DatabaseHelpers.EnsureUniqueRecord(CLng(CType(.Item(.Row, 0), String))) = -1 Then
                        MessageBox.Show(StringResources.GetString(587036665), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        'Remover item da Grid somente após a remoção do banco de dados:
                        For row_count = (.Rows.Count - 1) To 1 Step -1
                            ' Walks from the last row up to row 1, so removing a row does not
                            ' shift rows still to be checked. Every row with the deleted id in
                            ' column 0 is removed, not only the current one.
                            If CType(.Item(row_count, 0), Integer) = select_idtipmob Then
                                .Rows.Remove(row_count)
                            End If
                        Next
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same behaviour as the edit button.
    ''' </summary>
    Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.DoubleClick
        Try
            With Me.Grid
                If .Row > 0 Then    'para não ser header

                    My.Forms.PaymentAllocationForm.Show()
                    My.Forms.PaymentAllocationForm.pcaiva.Value = CType(.Item(.Row, 0), String)
                    My.Forms.PaymentAllocationForm.GetOffSetRoW(CInt(My.Forms.PaymentAllocationForm.pcaiva.Text))
                    My.Forms.PaymentAllocationForm.TopLevel = True
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Scrolls exactly one row per wheel event, whatever the size of Delta. A negative Delta moves
    ''' down, a positive one moves up, and zero does nothing.
    ''' </summary>
    Private Sub Grid_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseWheel
        With Me.Grid
            Select Case e.Delta
                Case Is < 0
                    .TopRow = .TopRow + 1
                Case Is > 0
                    .TopRow = .TopRow - 1
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same setup as PrintMenuItem_Click, but the document goes to the preview dialog, which runs
    ''' the same PrintPage handler to build its pages.
    ''' </summary>
    Private Sub PrintPreviewMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPreviewMenuItem.Click
        Try
            ul_pag_imp = 1
            num_pag_imp = 0

            Me.PrintDialog.AllowSomePages = False
            Me.PrintDialog.AllowSelection = False
            Me.PrintDialog.AllowPrintToFile = False

            If Me.PrintDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Me.PrintDocument.PrinterSettings = Me.PrintDialog.PrinterSettings
                Me.PrintPreview.Document = Me.PrintDocument
                ' The preview is sized to MainForm2 and placed at the top-left of the screen.
                Me.PrintPreview.Width = My.Forms.MainForm2.Width
                Me.PrintPreview.Height = My.Forms.MainForm2.Height
                Me.PrintPreview.Left = 0
                Me.PrintPreview.Top = 0
                Me.PrintPreview.ShowDialog()
            End If

        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Draws one page per call: the title, two heading lines, column captions, then rows from
    ''' ul_pag_imp until DeltaY reaches AlturaPagina. Grid columns 7 and 8 are not printed.
    ''' </summary>
    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        Dim DeltaY As Integer
        Dim grd_Imprimir As C1.Win.C1FlexGrid.C1FlexGrid
        Dim tamanho_fontetitulo As System.Drawing.Font
        Dim tamanho_fontetitulo_rodape As System.Drawing.Font
        Dim tamanho_fonteTituloPrincipal As System.Drawing.Font
        Dim AlturaDaFonte As Integer
        Dim Size As System.Drawing.SizeF
        Dim texto_print As Integer
        Dim fonte As System.Drawing.Font
        Dim MargemSuperior As Integer
        Dim MargemDeImp As Integer
        Dim LarguraDaPagina As Integer
        Dim AlturaPagina As Integer
        Dim LarguraMaximaTexto As Integer
        Dim CaracterLinha As String = String.Empty

        Dim coluna_1 As Integer
        Dim coluna_2 As Integer
        Dim coluna_3 As Integer
        Dim coluna_4 As Integer
        Dim coluna_5 As Integer
        Dim coluna_6 As Integer

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Body font face and size are read with GetSetting, each with a resource default; the
            ' caption font below uses the same settings in bold underline. A size that is not
            ' numeric makes CSng throw, and the page falls into the Catch block.
            fonte = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Regular)
            tamanho_fontetitulo_rodape = New Font(StringResources.GetString(587011172), 8, FontStyle.Italic)
            tamanho_fonteTituloPrincipal = New Font(StringResources.GetString(587011172), 12, FontStyle.Bold)
            tamanho_fontetitulo = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), StringResources.GetString(587011172)), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Bold Or FontStyle.Underline)

            ' Line height is the measured height of a resource string in the body font.
            Size = e.Graphics.MeasureString(StringResources.GetString(587021245), fonte)
            AlturaDaFonte = CInt(Size.Height)

            ' Both margins come from settings scaled by 3.94. For example, a setting of 10 gives
            ' CInt(39.4) = 39.
            MargemSuperior = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021192), StringResources.GetString(587021208))) * 3.94)
            MargemDeImp = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587020385), StringResources.GetString(587021236))) * 3.94)
            DeltaY = MargemSuperior
            ' Page size is fixed by orientation rather than read from the printer.
            If Me.PrintDocument.DefaultPageSettings.Landscape = False Then
                LarguraDaPagina = 784
                AlturaPagina = 1070
            Else
                LarguraDaPagina = 1111
                AlturaPagina = 727
            End If

            LarguraMaximaTexto = LarguraDaPagina - MargemDeImp

            e.Graphics.DrawString(StringResources.GetString(587036514), tamanho_fonteTituloPrincipal, Brushes.Black, MargemDeImp, DeltaY)
            DeltaY = DeltaY + CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), tamanho_fonteTituloPrincipal).Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader & StringResources.GetString(587020369) & ReportDataBridge.DataSourceName, tamanho_fonteTituloPrincipal, Brushes.Black, MargemDeImp, DeltaY)
            DeltaY = DeltaY + 2 * CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), tamanho_fonteTituloPrincipal).Height)


            ' Column start positions are percentages of the width to the right of the left margin,
            ' and coluna_1 is placed after coluna_2. Example, portrait with a margin of 39: the
            ' width is 745, so coluna_2 = 39 + 45 = 84, coluna_1 = 129, coluna_3 = 211, coluna_4 =
            ' 412, coluna_5 = 591 and coluna_6 = 688.
            coluna_2 = MargemDeImp + CInt(LarguraMaximaTexto / 100 * 6)
            coluna_1 = coluna_2 + CInt(LarguraMaximaTexto / 100 * 6)
            coluna_3 = coluna_1 + CInt(LarguraMaximaTexto / 100 * 11)
            coluna_4 = coluna_3 + CInt(LarguraMaximaTexto / 100 * 27)
            coluna_5 = coluna_4 + CInt(LarguraMaximaTexto / 100 * 24)
            coluna_6 = coluna_5 + CInt(LarguraMaximaTexto / 100 * 13)

            e.Graphics.DrawString(StringResources.GetString(587036533), tamanho_fontetitulo, Brushes.Black, MargemDeImp, DeltaY)
            e.Graphics.DrawString(StringResources.GetString(587036481), tamanho_fontetitulo, Brushes.Black, coluna_2, DeltaY)
            e.Graphics.DrawString(StringResources.GetString(587009655), tamanho_fontetitulo, Brushes.Black, coluna_1, DeltaY)
            e.Graphics.DrawString(StringResources.GetString(587012208), tamanho_fontetitulo, Brushes.Black, coluna_3, DeltaY)
            e.Graphics.DrawString(StringResources.GetString(587013645), tamanho_fontetitulo, Brushes.Black, coluna_4, DeltaY)

            ' The two number captions are right-aligned, ending at coluna_6 and at the page width,
            ' to match the values printed under them.
            e.Graphics.DrawString(StringResources.GetString(587036493), tamanho_fontetitulo, Brushes.Black, coluna_6 - e.Graphics.MeasureString(StringResources.GetString(587036493), tamanho_fontetitulo).Width, DeltaY)
            e.Graphics.DrawString(StringResources.GetString(587036504), tamanho_fontetitulo, Brushes.Black, LarguraDaPagina - e.Graphics.MeasureString(StringResources.GetString(587036504), tamanho_fontetitulo).Width, DeltaY)
            ' Leaves half a line between the captions and the first row.
            DeltaY = CInt(DeltaY + (1.5 * AlturaDaFonte))
            ' Counted before the rows are drawn, so the footer shows this page's number.
            num_pag_imp = num_pag_imp + 1

            grd_Imprimir = Me.Grid


            For X As Integer = ul_pag_imp To grd_Imprimir.Rows.Count - 1
                ' Columns 0 and 1 are right-aligned to end 12 units before the next start
                ' position; column 2 is left-aligned at coluna_1.
                e.Graphics.DrawString(CStr(grd_Imprimir.Item(X, 0)), fonte, Brushes.Black, coluna_2 - 12 - e.Graphics.MeasureString(CStr(grd_Imprimir.Item(X, 0)), fonte).Width, DeltaY)
                e.Graphics.DrawString(CStr(grd_Imprimir.Item(X, 1)), fonte, Brushes.Black, coluna_1 - 12 - e.Graphics.MeasureString(CStr(grd_Imprimir.Item(X, 1)), fonte).Width, DeltaY)
                e.Graphics.DrawString(CStr(grd_Imprimir.Item(X, 2)), fonte, Brushes.Black, coluna_1, DeltaY)

                CaracterLinha = String.Empty
                texto_print = CStr(grd_Imprimir.Item(X, 3)).Length
                ' Shortens the column 3 text one character at a time until it fits the coluna_3 to
                ' coluna_4 gap. Both widths are divided by 3.94 and rounded before comparing, with
                ' one unit to spare. Example: a gap of 201 gives CInt(51.02) - 1 = 50, so the text
                ' must measure under about 195. If no prefix fits, or the text is empty, nothing
                ' is drawn.
                Do While texto_print >= 1
                    Size = e.Graphics.MeasureString(CStr(grd_Imprimir.Item(X, 3)).Substring(0, texto_print), fonte)
                    If CInt(Size.Width / 3.94) < CInt((coluna_4 - coluna_3) / 3.94) - 1 Then
                        CaracterLinha = CStr(grd_Imprimir.Item(X, 3)).Substring(0, texto_print)
                        Exit Do
                    End If
                    texto_print -= 1
                Loop
                e.Graphics.DrawString(CaracterLinha, fonte, Brushes.Black, coluna_3, DeltaY)

                CaracterLinha = String.Empty
                texto_print = CStr(grd_Imprimir.Item(X, 4)).Length
                ' Same truncation for column 4, within the coluna_4 to coluna_5 gap.
                Do While texto_print >= 1
                    Size = e.Graphics.MeasureString(CStr(grd_Imprimir.Item(X, 4)).Substring(0, texto_print), fonte)
                    If CInt(Size.Width / 3.94) < CInt((coluna_5 - coluna_4) / 3.94) - 1 Then
                        CaracterLinha = CStr(grd_Imprimir.Item(X, 4)).Substring(0, texto_print)
                        Exit Do
                    End If
                    texto_print -= 1
                Loop
                e.Graphics.DrawString(CaracterLinha, fonte, Brushes.Black, coluna_4, DeltaY)

                ' Columns 5 and 6 use one resource format string and are right-aligned to coluna_6
                ' and to the page width.
                e.Graphics.DrawString(Format(grd_Imprimir.Item(X, 5), StringResources.GetString(587020421)), fonte, Brushes.Black, coluna_6 - e.Graphics.MeasureString(Format(grd_Imprimir.Item(X, 5), StringResources.GetString(587020421)), fonte).Width, DeltaY)
                e.Graphics.DrawString(Format(grd_Imprimir.Item(X, 6), StringResources.GetString(587020421)), fonte, Brushes.Black, LarguraDaPagina - e.Graphics.MeasureString(Format(grd_Imprimir.Item(X, 6), StringResources.GetString(587020421)), fonte).Width, DeltaY)

                DeltaY = DeltaY + AlturaDaFonte

                ' Advanced before the page-full test, so the next call starts at the row after the
                ' last one drawn.
                ul_pag_imp = X + 1

                ' The row that crosses AlturaPagina is still drawn. The footer goes 25 units below
                ' that limit, and HasMorePages makes the print system call this handler again for
                ' the next page.
                If DeltaY >= AlturaPagina Then
                    e.Graphics.DrawString(StringResources.GetString(587013732), tamanho_fontetitulo_rodape, Brushes.Black, MargemDeImp, AlturaPagina + 25)
                    e.Graphics.DrawString(StringResources.GetString(587020429) & CType(num_pag_imp, String), tamanho_fontetitulo_rodape, Brushes.Black, LarguraDaPagina - e.Graphics.MeasureString(StringResources.GetString(587020429) & CType(num_pag_imp, String), tamanho_fontetitulo_rodape).Width, AlturaPagina + 25)
                    e.HasMorePages = True

                    Exit Sub
                End If
            Next

            ' Reached only once every remaining row is printed; the last page gets the same
            ' footer.
            e.Graphics.DrawString(StringResources.GetString(587013732), tamanho_fontetitulo_rodape, Brushes.Black, MargemDeImp, AlturaPagina + 25)
            e.Graphics.DrawString(StringResources.GetString(587020429) & CType(num_pag_imp, String), tamanho_fontetitulo_rodape, Brushes.Black, LarguraDaPagina - e.Graphics.MeasureString(StringResources.GetString(587020429) & CType(num_pag_imp, String), tamanho_fontetitulo_rodape).Width, AlturaPagina + 25)

            e.HasMorePages = False

            ' Reset so that a later print or preview starts again at row 1 and page 1.
            ul_pag_imp = 1
            num_pag_imp = 0
            grd_Imprimir = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
            ' Each font is checked, because an exception may occur before all four are created.
            If fonte IsNot Nothing Then fonte.Dispose()
            If tamanho_fontetitulo_rodape IsNot Nothing Then tamanho_fontetitulo_rodape.Dispose()
            If tamanho_fonteTituloPrincipal IsNot Nothing Then tamanho_fonteTituloPrincipal.Dispose()
            If tamanho_fontetitulo IsNot Nothing Then tamanho_fontetitulo.Dispose()
        End Try

    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click

    End Sub

    ''' <summary>
    ''' Opens MovementsForm maximized inside MainForm2 for the current data row.
    ''' </summary>
    Private Sub OpenButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenButton.Click
        Try
            If Me.Grid.Row > 0 Then
                My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
                My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
                My.Forms.MovementsForm.Text = StringResources.GetString(587020583)
                My.Forms.MovementsForm.Show()

                With Me.Grid
                    ' The column 3 text goes into the search box, and the raw column 8 value from
                    ' the same field is passed to LoadMovements.
                    My.Forms.MovementsForm.SearchTextBox.SelectedText = CType(.Item(.Row, 3), String)
                    My.Forms.MovementsForm.LoadMovements(CType(.Item(.Row, 8), String))
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub ViewButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewButton.Click
        My.Forms.SearchForm3.Show()
    End Sub

#Region "Eventos do contextmenu"
    Private Sub GridMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMenu.Opening
        ' Edit, delete and open act on the current row, so they are enabled only when it is a data
        ' row rather than the header.
        If Me.Grid.Row > 0 Then
            'Logo abaixo, habilitando menuitens:
            Me.EditMenuItem.Enabled = True
            Me.DeleteMenuItem.Enabled = True
            Me.OpenMenuItem.Enabled = True

        Else
            Me.EditMenuItem.Enabled = False
            Me.DeleteMenuItem.Enabled = False
            Me.OpenMenuItem.Enabled = False

        End If
    End Sub
    Private Sub CopyMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyMenuItem.Click
        ' The menu items forward to the toolbar handlers, so both paths share one behaviour.
        Call CopyButton_Click(sender, e)
    End Sub
    Private Sub ExportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportMenuItem.Click
        Call ExportButton_Click(sender, e)
    End Sub
    Private Sub PrintPageMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPageMenuItem.Click
        Call PrintMenuItem_Click(sender, e)
    End Sub
    Private Sub EditMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenuItem.Click
        Call EditButton_Click(sender, e)
    End Sub
    Private Sub DeleteMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteMenuItem.Click
        Call DeleteButton_Click(sender, e)
    End Sub
    Private Sub OpenMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenMenuItem.Click
        Call OpenButton_Click(sender, e)
    End Sub
    Private Sub ViewItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call ViewButton_Click(sender, e)
    End Sub
    Private Sub ViewMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewMenuItem.Click
        Call ViewButton_Click(sender, e)
    End Sub
    Private Sub CloseMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseMenuItem.Click
        Close()
    End Sub
#End Region

    Private Sub HelpButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButton.Click
        ' Opens the help file named by one resource string at the topic id held in another.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587036638))
    End Sub

    Private Sub RefreshButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshButton.Click
        ' Reloads with the current SearchMode and range or filter fields.
        Call LoadGrid()
    End Sub
End Class
