' Builds a per-concept balance report on a grid, with a header row plus total rows. ReportCombo is
' filled with concepts grouped under parent-type headings. Choosing an entry, pressing LoadButton
' or editing a date passes column 1 of the selected item to LoadReport. LoadReport sums each child
' concept's movements between StartDate and EndDate into one grid row and adds a grand total. The
' grid can then be copied, saved, previewed or printed. Printing pages through the rows using
' iLineaActual and dContadorPaginas, which the print handlers reset before each job. A mouse-down
' stores the clicked row so OpenButton_Click can open MovementsForm for that row's id.
Imports C1.Win.C1FlexGrid

Public NotInheritable Class ReportForm7
    ''' <summary>
    ''' iPaginaActual holds the grid row under the last mouse-down (-1 off the rows). iLineaActual
    ''' is the next grid row PrintPage will draw and persists between page calls.
    ''' </summary>
    Dim iPaginaActual As Integer, iLineaActual As Integer
    ''' <summary>
    ''' Number of the page being printed, incremented once per PrintPage call and reset to 0 when a
    ''' job starts and after its last page.
    ''' </summary>
    Dim dContadorPaginas As Integer


    ''' <summary>
    ''' Rebuilds the grid for one parent id: each child concept in conceptos with movements in the
    ''' date range becomes a row of description, formatted total and id, followed by a grand total.
    ''' ConceptoPadre must convert with CInt once a movement is read; otherwise the Catch reports
    ''' the error and the grid keeps only what was added before.
    ''' </summary>
    Public Sub LoadReport(ConceptoPadre As String)

        Try
            Dim dataReader As OleDb.OleDbDataReader, dataReader2 As OleDb.OleDbDataReader
            Dim dTotal As Double = 0, dTotalConcepto As Double = 0
            Me.Cursor = Cursors.WaitCursor

            ' Keeps just the fixed header row, so every load starts from an empty body.
            Grid.Rows.Count = 1


            ' Single quotes are doubled so the value stays inside the SQL string literal.
            dataReader = DataAccess.Connection.QueryReader("SELECT descripcionType, conceptos.idConceptos FROM conceptos WHERE conceptoPadre='" & Replace(ConceptoPadre, "'", "''") & "';")

            If dataReader.HasRows Then

                While dataReader.Read

                    ' Both date bounds are inclusive and written as yyyy-MM-dd inside #
                    ' delimiters. The outer reader on Connection is still open, so this query runs
                    ' on ActiveConnection; both connections are closed in the Finally.
                    dataReader2 = DataAccess.ActiveConnection.QueryReader("SELECT cantidad, movimientos.concepto, tipo FROM movimientos  WHERE movimientos.concepto=" & CStr(dataReader("idConceptos")) & " AND movimientos.fecha>=#" & Format(StartDate.Value, "yyyy-MM-dd") & "# AND movimientos.fecha<=#" & Format(EndDate.Value, "yyyy-MM-dd") & "#;")

                    If dataReader2.HasRows Then
                        ' Reset per concept. A concept with no movements in the range adds no row
                        ' and leaves dTotal unchanged.
                        dTotalConcepto = 0
                        While dataReader2.Read
                            'Meto los datos del concepto actual en la línea
                            If CInt(ConceptoPadre) = 2 Or CInt(ConceptoPadre) = 3 Then 'Es un gasto
                                ' For parents 2 and 3 each movement adds the first named column
                                ' minus the second, and other parents use the reverse. Example: a
                                ' movement reading 100 in the first and 30 in the second adds 70
                                ' under parent 2, but -70 under parent 1.
                                dTotalConcepto = dTotalConcepto + CDbl(dataReader2(StringResources.GetString(587006986))) - CDbl(dataReader2(StringResources.GetString(587007039)))
                            Else
                                dTotalConcepto = dTotalConcepto + CDbl(dataReader2(StringResources.GetString(587007039))) - CDbl(dataReader2(StringResources.GetString(587006986)))
                            End If

                        End While


                        'Agrego la fila con los datos del concepto
                        Grid.AddItem(CStr(dataReader("descripcionType")) & vbTab & Format(dTotalConcepto, "#,##0.00 €") & vbTab & CStr(dataReader("idConceptos")))
                        ' The grand total is the plain sum of the per-concept totals already
                        ' shown, so it uses the same sign rule.
                        dTotal += dTotalConcepto
                    End If
                End While

                ' With no movements at all, or with totals that cancel exactly (150 and -150), no
                ' spacer or total line is written.
                If dTotal <> 0 Then
                    ' The spacer and the total line have no tab, so their column 2 stays empty and
                    ' OpenButton_Click ignores these rows.
                    Grid.AddItem(String.Empty)
                    Grid.AddItem("TOTAL A FIN DE MES: " & Format(dTotal, "#,##0.00 €"))
                    ' Moves the current row back to the header after the rows were appended.
                    Grid.Row = 0
                End If
            End If

            ' Runs after the rows are added because the scrollbar allowance in ResizeGridColumns
            ' depends on the row count. It also runs when nothing was found.
            ResizeGridColumns()
            Grid.Focus()

        Catch ex As Exception
            ' Shown as an information box. Rows added before the failure stay in the grid.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally
            Me.Cursor = Cursors.Default
            DataAccess.Connection.CloseConnection()
            DataAccess.ActiveConnection.CloseConnection()
        End Try

    End Sub


    ''' <summary>
    ''' Fills ReportCombo with every concept in description order. Each concept's item text is
    ''' Cuenta and idConceptos joined by ";". Seven parent types are recognised by comparing
    ''' conceptoPadre with resource strings, and concepts of any other type are skipped. Because
    ''' rows come sorted by description and not by type, an item need not sit directly below its own
    ''' type's heading.
    ''' </summary>
    Public Sub LoadReportCombo()
        Dim lector As OleDb.OleDbDataReader = Nothing
        Dim tipoActual As String

        Dim bHayIngreso As Boolean = False
        Dim bHayGasto As Boolean = False
        Dim bHayAhorro As Boolean = False
        Dim bHayAportacion As Boolean = False
        Dim bFuegoIngreso As Boolean = False
        Dim bFuegoGasto As Boolean = False
        Dim bFuegoAhorro As Boolean = False

        Try

            'Leo los conceptos
            lector = DataAccess.Connection.QueryReader("SELECT * FROM conceptos ORDER BY conceptos.descripcionType ASC;")

            ' ClearItems only runs when the query returns rows, so an empty table leaves the
            ' previous items in place.
            If lector.HasRows Then

                With ReportCombo
                    .ClearItems()
                    Dim Estilo As New C1.Win.C1List.Style
                    'le aplicamos el estilo
                    Estilo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)

                    ' Only items whose text begins with one of these four words get the bold
                    ' 11-point style.
                    .AddRegexCellStyle(CType(11, C1.Win.C1List.CellStyleFlag), Estilo, "^Ingresos|^Gastos|^Ahorros|^Aportaciones")

                    'Los añado al combo
                    While lector.Read


                        ' A NULL conceptoPadre cannot convert to String here, so the Catch ends
                        ' the fill at that row.
                        tipoActual = lector("conceptoPadre")
                        If tipoActual = StringResources.GetString(587008628) Then
                            ' The first concept of this type is preceded by the heading, and the
                            ' flag keeps the heading from repeating. Unlike the other types, no
                            ' extra item is added before it.
                            If bHayIngreso = False Then
                                .AddItem(StringResources.GetString(587018507))
                                bHayIngreso = True
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            Else
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))

                            End If

                        ElseIf tipoActual = StringResources.GetString(587010800) Then
                            ' For this and the following types, the item from resource 587010725
                            ' goes in before the type's heading, and only on its first occurrence.
                            If bHayGasto = False Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587018724))
                                bHayGasto = True
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            Else
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            End If

                        ElseIf tipoActual = StringResources.GetString(587010781) Then
                            If bHayAhorro = False Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587018750))
                                bHayAhorro = True
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            Else
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            End If

                        ElseIf tipoActual = StringResources.GetString(587010695) Then
                            If bHayAportacion = False Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587018714))
                                bHayAportacion = True
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            Else
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            End If

                        ElseIf tipoActual = StringResources.GetString(587010920) Then
                            If bFuegoIngreso = False Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587018677))
                                bFuegoIngreso = True
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            Else
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            End If

                        ElseIf tipoActual = StringResources.GetString(587010891) Then
                            If bFuegoGasto = False Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587018642))
                                bFuegoGasto = True
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            Else
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            End If

                        ElseIf tipoActual = StringResources.GetString(587010867) Then
                            If bFuegoAhorro = False Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587017844))
                                bFuegoAhorro = True
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            Else
                                .AddItem(CStr(lector("Cuenta")) & ";" & CStr(lector("idConceptos")))
                            End If

                        End If
                    End While
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The reader was opened on Connection, so closing it here releases the query.
            DataAccess.Connection.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Gives column 1 a fifth of the grid width and column 0 the rest minus 4 pixels, also minus
    ''' the scrollbar width when the rows would overflow. Example: width 500 gives fCorrector 5,
    ''' column 1 100 and column 0 396, less the scrollbar. Column 2 is not touched.
    ''' </summary>
    Public Sub ResizeGridColumns()
        Dim fCorrector As Single = 0

        With Grid
            fCorrector = .Width / 100
            .Cols(1).Width = 20 * fCorrector

            ' Estimates content height as body rows times MinSize plus 30 for the header, whose
            ' height is set to 30 below. Example: 11 rows with MinSize 20 give 230, so a 300-pixel
            ' grid gets no scrollbar allowance.
            If (.Rows.Count - 1) * .Rows.MinSize + 30 < .Height Then

                .Cols(0).Width = .Width - .Cols(1).Width - 4
            Else
                .Cols(0).Width = .Width - .Cols(1).Width - 4 - SystemInformation.VerticalScrollBarWidth
            End If

            .Rows(0).Height = 30
        End With

    End Sub

#Region "Eventos"

    ''' <summary>
    ''' Reads both range bounds through CDate from resource text joined with DataSourceName. It
    ''' restricts both pickers to that inclusive interval and starts them at its ends before filling
    ''' the combo. Setting Text raises the date TextChanged handler, which only reloads when the
    ''' combo has text.
    ''' </summary>
    Private Sub frmBalanceConceptos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim dFechaIni, dFechaFin As Object
            dFechaIni = CDate(StringResources.GetString(587009087) & ReportDataBridge.DataSourceName & "")
            dFechaFin = CDate(StringResources.GetString(587009034) & ReportDataBridge.DataSourceName & "")

            StartDate.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(dFechaIni, dFechaFin, True, True))
            EndDate.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(dFechaIni, dFechaFin, True, True))
            StartDate.Text = dFechaIni
            EndDate.Text = dFechaFin

            LoadReportCombo()

            ' Makes the list columns as wide as the combo itself.
            ReportCombo.DefColWidth = ReportCombo.Width
            ReportCombo.ColumnWidth = ReportCombo.Width
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub c1BalanceConceptos_MouseDown(sender As Object, e As MouseEventArgs) Handles Grid.MouseDown
        ' This remembers the clicked row for OpenButton_Click.
        iPaginaActual = Grid.MouseRow
    End Sub

    ''' <summary>
    ''' Keeps the column split in step with the grid's size.
    ''' </summary>
    Private Sub c1BalanceConceptos_SizeChanged(sender As Object, e As EventArgs) Handles Grid.SizeChanged

        ResizeGridColumns()

    End Sub

    ''' <summary>
    ''' Items with nothing in column 1 are ignored, so only entries carrying a value there load a
    ''' report.
    ''' </summary>
    Private Sub c1Conceptos_RowChange(sender As Object, e As EventArgs) Handles ReportCombo.RowChange
        If ReportCombo.GetItemText(ReportCombo.SelectedIndex, 1) <> String.Empty Then
            LoadReport(ReportCombo.GetItemText(ReportCombo.SelectedIndex, 1))
        End If
    End Sub

    Private Sub c1Conceptos_TextChanged(sender As Object, e As EventArgs) Handles ReportCombo.TextChanged

    End Sub

    ''' <summary>
    ''' Any edit of either date reloads the current selection. Unlike the other callers, this guard
    ''' checks the combo's Text, not column 1 of the item.
    ''' </summary>
    Private Sub c1FechaFin_TextChanged(sender As Object, e As EventArgs) Handles EndDate.TextChanged, StartDate.TextChanged
        If ReportCombo.Text <> String.Empty Then
            LoadReport(ReportCombo.GetItemText(ReportCombo.SelectedIndex, 1))
        End If
    End Sub

    ''' <summary>
    ''' Re-applies the current selection through Row, Col, RowSel and ColSel so Clip returns exactly
    ''' that cell range as text. Clipboard.SetText throws on an empty string, and the Catch then
    ''' shows the message.
    ''' </summary>
    Private Sub CopyButton_Click(sender As Object, e As EventArgs) Handles CopyButton.Click

        Dim TextoACopiar As String
        With Grid
            Try
                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2

                'Guardamos el texto a copiar del control FlexGrid
                TextoACopiar = .Clip

                'Guardamos el texto en el portapapeles
                System.Windows.Forms.Clipboard.SetText(TextoACopiar)

            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End With

    End Sub

    ''' <summary>
    ''' The menu entries below reuse the toolbar handlers, so both paths behave the same.
    ''' </summary>
    Private Sub CopiarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyMenuItem.Click
        CopyButton_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Saves the visible grid, fixed header row included, to the chosen file. The filter has one
    ''' entry, so FilterIndex reads 1 after the dialog and the first SaveGrid call is the one that
    ''' runs.
    ''' </summary>
    Private Sub mnuGrabarComo_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        Dim sNombreArchivo As String

        Try
            With SaveFileDialog1
                .Filter = "XML's de MS Excel (*.XLSX)|*.XLSX"
                .FilterIndex = 1
                If .ShowDialog() <> DialogResult.OK Then Exit Sub
                sNombreArchivo = .FileName
                ' An empty FileName ends without saving.
                If sNombreArchivo = String.Empty Then
                    Exit Sub
                End If

                Select Case .FilterIndex
                    Case 1
                        Grid.SaveGrid(String.Empty & sNombreArchivo & String.Empty, CType(3, FileFormatEnum), FileFlags.VisibleOnly Or FileFlags.IncludeFixedCells)
                    Case 2
                        Grid.SaveGrid(String.Empty & sNombreArchivo & String.Empty, CType(2, FileFormatEnum), FileFlags.VisibleOnly Or FileFlags.IncludeFixedCells)
                End Select
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub SaveMenuItem_Click(sender As Object, e As EventArgs) Handles SaveMenuItem.Click
        mnuGrabarComo_Click(sender, e)
    End Sub

    Private Sub ShowWindowMenuItem_Click(sender As Object, e As EventArgs) Handles ShowWindowMenuItem.Click
        SettingsForm.Show()
    End Sub


    Private Sub OpenReportMenuItem_Click(sender As Object, e As EventArgs) Handles OpenReportMenuItem.Click
        OpenButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Counters are reset before the dialog so the first PrintPage call starts at grid row 1 as
    ''' page 1. The preview renders pages by raising PrintPage, and PrintPage resets the counters
    ''' after the last page so a later render starts over.
    ''' </summary>
    Private Sub tsbImpresion_Click(sender As Object, e As EventArgs) Handles PrintPreviewMenuItem.Click
        Try
            ' Muestra ventana de selección de impresora
            iLineaActual = 1
            dContadorPaginas = 0

            PrintDialog1.AllowSomePages = False
            PrintDialog1.AllowSelection = False
            PrintDialog1.AllowPrintToFile = False


            If Not PrintDialog1.ShowDialog = DialogResult.Cancel Then
                ' Asigna la impresora seleccionada para imprimir
                PrintDocument.PrinterSettings = PrintDialog1.PrinterSettings

                PrintPreviewDialog1.Document = PrintDocument

                ' The preview window is sized to MainForm2 and placed at the top-left corner.
                PrintPreviewDialog1.Width = MainForm2.Width
                PrintPreviewDialog1.Height = MainForm2.Height

                PrintPreviewDialog1.Left = 0
                PrintPreviewDialog1.Top = 0

                PrintPreviewDialog1.ShowDialog()

            End If
        Catch ex As Exception
            MessageBox.Show("No se pudo mostrar la presentación " & vbCr & "preliminar debido al siguiente error: " & vbCr & vbCr & ex.Message & "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Print raises PrintPage repeatedly while the handler sets HasMorePages, using the counters
    ''' reset just above.
    ''' </summary>
    Private Sub PrintButtonMenuItem_Click(sender As Object, e As EventArgs) Handles PrintButtonMenuItem.Click
        Try
            iLineaActual = 1
            dContadorPaginas = 0

            PrintDialog1.AllowSomePages = False
            PrintDialog1.AllowSelection = False
            PrintDialog1.AllowPrintToFile = False

            If Not PrintDialog1.ShowDialog = DialogResult.Cancel Then
                PrintDocument.PrinterSettings = PrintDialog1.PrinterSettings
                PrintDocument.Print()
            End If
        Catch ex As Exception
            MessageBox.Show("No se pudo mostrar la presentación " & vbCr & "preliminar debido al siguiente error: " & vbCr & vbCr & ex.Message & "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub CerrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarToolStripMenuItem.Click

        Me.Close()

    End Sub

    Private Sub PrintMenuItem_Click(sender As Object, e As EventArgs) Handles PrintMenuItem.Click
        PrintButtonMenuItem_Click(sender, e)
    End Sub

    Private Sub ExitButton_Click(sender As Object, e As EventArgs) Handles ExitButton.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Scrolls one row per wheel event in the wheel's direction, whatever the size of Delta.
    ''' </summary>
    Private Sub c1BalanceConceptos_MouseWheel(sender As Object, e As MouseEventArgs) Handles Grid.MouseWheel

        With Grid
            Select Case e.Delta
                Case Is < 0
                    'Moves the cell descending
                    .TopRow += 1
                Case Is > 0
                    'Moves the cell ascending
                    .TopRow -= 1
            End Select
        End With

    End Sub

#End Region

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        Help.ShowHelp(Me, "VACIOS.chm", HelpNavigator.TopicId, "BalanceIngresosPorMeses.htm")
    End Sub

    ''' <summary>
    ''' Same guard as the combo's RowChange handler.
    ''' </summary>
    Private Sub c1Mostrar_Click(sender As Object, e As EventArgs) Handles LoadButton.Click
        If ReportCombo.GetItemText(ReportCombo.SelectedIndex, 1) <> String.Empty Then
            LoadReport(ReportCombo.GetItemText(ReportCombo.SelectedIndex, 1))
        End If

    End Sub

    ''' <summary>
    ''' Draws one page: three title lines and the column captions on every page, then grid rows from
    ''' iLineaActual until the bottom limit. When the limit is reached it asks for another page.
    ''' Fonts come from stored settings with fallback defaults. The Finally disposes them even when
    ''' the loop leaves through Return.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        Dim sSize As SizeF
        Dim iAlto, iAlturaFinal As Integer, iAnchoDCHA As Integer
        Dim iAnchoTabulacion As Double
        Dim iIntervalos As Integer
        Dim impreFuente As Font = Nothing
        Dim impreFuenteNP As Font = Nothing
        Dim impreFuenteCab As Font = Nothing
        Dim impreFuenteMonth As Font = Nothing
        Dim impreFuenteResumen As Font = Nothing
        Dim impreFuenteMontos As Font = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor

            impreFuente = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Microsoft Sans Serif"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Regular)
            impreFuenteNP = New Font("Microsoft Sans Serif", 8, FontStyle.Italic)
            impreFuenteCab = New Font("Microsoft Sans Serif", 14, FontStyle.Regular)
            impreFuenteMonth = New Font("Microsoft Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline)
            impreFuenteResumen = New Font("Microsoft Sans Serif", 11, FontStyle.Regular)
            impreFuenteMontos = New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Microsoft Sans Serif"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))), FontStyle.Bold Or FontStyle.Underline)

            sSize = e.Graphics.MeasureString("A", impreFuente)
            ' Each body line advances by the height of "A" in the body font.
            iIntervalos = sSize.Height

            ' iLineLeft is the starting vertical position and iLineRigth the left x of all text,
            ' both from settings multiplied by 3.94; iLineRigth adds 5 before scaling.
            Dim iLineLeft As Integer = CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021192), StringResources.GetString(587021208))) * 3.94
            Dim iLineRigth As Integer = (GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587020385), StringResources.GetString(587021236)) + 5) * 3.94
            iAlto = iLineLeft

            ' The right edge and bottom limit are fixed per orientation, for example 749 and 1070
            ' in portrait.
            If PrintDocument.DefaultPageSettings.Landscape = False Then
                iAnchoDCHA = 749
                iAlturaFinal = 1070
            Else
                iAnchoDCHA = 1111
                iAlturaFinal = 727
            End If

            iAnchoTabulacion = iAnchoDCHA - iLineRigth

            e.Graphics.DrawString("Conceptos de " & ReportCombo.Text & "", impreFuenteCab, Brushes.Black, iLineRigth, iAlto)
            iAlto = iAlto + CInt(e.Graphics.MeasureString("A", impreFuenteCab).Height)

            e.Graphics.DrawString("Periodo del " & StartDate.Text & " al " & EndDate.Text & "", impreFuente, Brushes.Black, iLineRigth, iAlto)
            iAlto = iAlto + 1 * CInt(e.Graphics.MeasureString("A", impreFuente).Height)

            e.Graphics.DrawString(ReportDataBridge.ReportHeader & StringResources.GetString(587020369) & ReportDataBridge.DataSourceName, impreFuenteMonth, Brushes.Black, iLineRigth, iAlto)
            iAlto = iAlto + 2 * CInt(e.Graphics.MeasureString("A", impreFuenteMonth).Height)

            e.Graphics.DrawString("Resumen:", impreFuenteMontos, Brushes.Black, iLineRigth, iAlto)
            e.Graphics.DrawString("Cantidad", impreFuenteMontos, Brushes.Black, iAnchoDCHA - e.Graphics.MeasureString("Cantidad", impreFuenteMontos).Width, iAlto)

            ' Leaves a gap of one and a half lines. Example: iAlto 200 with iIntervalos 15 gives
            ' 222.5, which CType rounds to the even 222.
            iAlto = CType(iAlto + (1.5 * iIntervalos), Integer)

            dContadorPaginas += 1

            With Grid
                ' iLineaActual starts at 1, so the header row 0 is never printed as a body line.
                ' The spacer and total rows are printed like the others.
                For i As Integer = iLineaActual To .Rows.Count - 1

                    e.Graphics.DrawString(.Item(i, 0), impreFuente, Brushes.Black, iLineRigth, iAlto)
                    e.Graphics.DrawString(Format(.Item(i, 1), "#,##0.00 €"), impreFuente, Brushes.Black, iAnchoDCHA - e.Graphics.MeasureString(Format(.Item(i, 1), "#,##0.00 €"), impreFuente).Width, iAlto)

                    iAlto = iAlto + iIntervalos
                    ' Advanced before the page check, so the next page starts with the row after
                    ' the last one drawn.
                    iLineaActual = i + 1

                    ' The check comes after drawing, so the row that crosses the limit still
                    ' prints on this page.
                    If iAlto >= iAlturaFinal Then
                        e.Graphics.DrawString("-", impreFuenteNP, Brushes.Black, iLineRigth, iAlturaFinal + 25)
                        e.Graphics.DrawString("Página " & dContadorPaginas, impreFuenteNP, Brushes.Black, iAnchoDCHA - e.Graphics.MeasureString("Página " & dContadorPaginas, impreFuenteNP).Width, iAlturaFinal + 25)
                        e.HasMorePages = True
                        Return
                    End If
                Next
            End With

            e.Graphics.DrawString("-", impreFuenteNP, Brushes.Black, iLineRigth, iAlturaFinal + 25)
            e.Graphics.DrawString("Página " & dContadorPaginas, impreFuenteNP, Brushes.Black, iAnchoDCHA - e.Graphics.MeasureString("Página " & dContadorPaginas, impreFuenteNP).Width, iAlturaFinal + 25)
            e.HasMorePages = False

            ' Resets after the final page so a later preview or print starts again from row 1.
            iLineaActual = 1
            dContadorPaginas = 0

        Catch ex As Exception
            ' An error leaves HasMorePages at its default False, so the document ends with this
            ' page.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
            If impreFuente IsNot Nothing Then impreFuente.Dispose()
            If impreFuenteNP IsNot Nothing Then impreFuenteNP.Dispose()
            If impreFuenteCab IsNot Nothing Then impreFuenteCab.Dispose()
            If impreFuenteMonth IsNot Nothing Then impreFuenteMonth.Dispose()
            If impreFuenteResumen IsNot Nothing Then impreFuenteResumen.Dispose()
            If impreFuenteMontos IsNot Nothing Then impreFuenteMontos.Dispose()
        End Try


    End Sub

    Private Sub OpenButton_Click(sender As Object, e As EventArgs) Handles OpenButton.Click
        ' MouseRow is -1 off the rows and 0 on the header, so only data rows with an id in column
        ' 2 open the editor. This also excludes the blank and total lines, and a row that a
        ' reload with fewer rows took away.
        If iPaginaActual > 0 AndAlso iPaginaActual < Grid.Rows.Count AndAlso CStr(Grid.Item(iPaginaActual, 2)) <> String.Empty Then
            'Obtenemos el código en menú principal del ítem cuyo contenido se desea editar

            MovementsForm.MdiParent = MainForm2
            ' Opens the editor as a maximised MDI child of MainForm2 before loading it, so the
            ' search text and movements go into the visible form.
            MovementsForm.WindowState = FormWindowState.Maximized
            MovementsForm.Text = StringResources.GetString(587020583)
            MovementsForm.Show()

            'Posicionamos el combo en la apertura del item cuyo contenido se desea editar
            With Grid
                ' SelectedText replaces only the current selection in the search box, or inserts
                ' at the caret when nothing is selected.
                MovementsForm.SearchTextBox.SelectedText = .Item(iPaginaActual, 0)
                MovementsForm.LoadMovements(.Item(iPaginaActual, 2))
            End With


        End If
    End Sub
End Class
