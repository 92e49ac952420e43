' Runs an accounting entry form around a grid. In the grid, column 0 holds the date, 2 the
' description, 3 and 4 the debit and credit amounts, 5 the account code, and 6 and 7 the grouped
' debit and credit text. Load restores the saved date and window size and fills the category list.
' SaveButton_Click, SplitButton_Click and PostButton_Click each fold rows that repeat an account
' code into one row, then write that row set through different resource-built SQL. The form-level
' amount fields carry values from SaveButton_Click into AllocateFromSources and back, so those two
' must run in that order.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input

Public NotInheritable Class AllocationForm
    Private wTexto As String = String.Empty
    ''' <summary>
    ''' Written as a value into the bulk header insert in PostButton_Click.
    ''' </summary>
    Public ReceiptNumber As Integer
    Public IsPosted As Boolean

    ''' <summary>
    ''' Amount the user types in SaveButton_Click when the grid has one cash or bank row;
    ''' AllocateFromSources receives it as wImporte.
    ''' </summary>
    Dim wImporteR As Single = 0
    ''' <summary>
    ''' Ratio of the cash or bank row's amount to wImporteR. Both insert paths write it next to the
    ''' amount.
    ''' </summary>
    Dim wImporte2R As Single = 0
    ''' <summary>
    ''' Set to "OK" at the start of AllocateFromSources and replaced by a resource string on
    ''' failure; SaveButton_Click compares it with that same string to decide whether to stop.
    ''' </summary>
    Dim wResultado As String = String.Empty
    ''' <summary>
    ''' Sum of each allocated amount times the source record's Cambio value, rebuilt on every
    ''' AllocateFromSources call and written as the cash row's line in SaveButton_Click.
    ''' </summary>
    Dim wTotalAplicado As Double = 0

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil; every string-built query in this form passes its text fields through here.
    ''' </summary>
    Private Function EscapeSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Refills CategoryCombo with one entry per row of cuentas, ordered by account, as the account
    ''' and its detail joined by five spaces.
    ''' </summary>
    Public Sub LoadCategories()
        Dim Buscar As OleDb.OleDbDataReader
        Try
            With CategoryCombo
                .ClearItems()

                Buscar = DataAccess.Connection.QueryReader("Select * from cuentas order by cuenta asc")
                If Buscar.HasRows = True Then
                    While Buscar.Read
                        ' CStr on a database null throws, which ends the loading at that row and
                        ' shows the message from the Catch.
                        .AddItem(CStr(Buscar("cuenta")) + "     " + CStr(Buscar("detalle")))
                    End While
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs on success and failure alike, so the shared connection behind the reader is
            ' released either way.
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first row whose column 5 code starts with "2" and whose next five digits are 3
    ''' to 7, or 0 if none matches. Rows with an empty code, such as repeats blanked by grouping,
    ''' are skipped; any other code needs to be numeric and at least six characters, or
    ''' Substring/CLng throws. PostButton_Click blocks the same range, 200003–200007.
    ''' </summary>
    Public Function FindMatchingRow() As Integer
        ' Row 0 is the header, so 0 can serve as "no match". SaveButton_Click calls this only
        ' after its own scan found a row passing the same test.
        FindMatchingRow = 0
        Dim wFila As Integer
        With ItemGrid
            For wFila = 1 To .Rows.Count - 1
                ' Example: code "200005A" starts with "2", and Substring(1, 5) gives "00005",
                ' which is 5 and inside 3 to 7, so it matches; "200002" gives 2 and does not.
                If CStr(.Item(wFila, 5)) <> String.Empty AndAlso _
                    CStr(.Item(wFila, 5)).Substring(0, 1) = "2" AndAlso _
                    (CLng(CStr(.Item(wFila, 5)).Substring(1, 5)) > 2 And _
                    CLng(CStr(.Item(wFila, 5)).Substring(1, 5)) < 8) Then

                    FindMatchingRow = wFila
                    Exit For
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Spreads wImporte over earlier income records of account wCuenta, newest first. From each it
    ''' takes what is still free, inserts one allocation row per source, and stops when the running
    ''' total reaches wImporte. If the records run out first, the loop simply ends with less than
    ''' wImporte applied and wResultado still "OK". The third argument is written into every insert;
    ''' SaveButton_Click passes its new receipt number there.
    ''' </summary>
    Public Sub AllocateFromSources(ByVal wImporte As Single, _
                      ByVal wCuenta As String, ByVal wIdCliente As Long)

        Dim rDatos As OleDb.OleDbDataReader
        Dim wTotalComprobante As Single = 0
        Dim cn As OleDb.OleDbConnection
        Dim wImporteOperar As Single
        Dim wDiferencia As Single
        Dim cmd As OleDb.OleDbCommand
        Dim wSaldoActual As Single
        Dim wConexion As String = String.Empty

        cmd = New OleDb.OleDbCommand

        rDatos = Nothing
        cn = Nothing
        wResultado = "OK"
        wTotalAplicado = 0

        Try
            ' Opens its own read-write Jet connection on the database path held by
            ' ReportDataBridge.ReportFooter, separate from the shared DataAccess connections used
            ' elsewhere in the form.
            wConexion = "Provider=Microsoft.Jet.OLEDB.4.0;data source=" + ReportDataBridge.ReportFooter + ";Mode=ReadWrite"
            cn = New OleDb.OleDbConnection(wConexion)
            cn.Open()

            cmd.Connection = cn

            ' Only records of this account flagged in enUsoporCC are candidates; the DESC order
            ' makes the newest records be used first.
            cmd.CommandText = "Select * from IngresosContables where cuenta = '" + EscapeSql(wCuenta) + "'  and enUsoporCC <> 0 order by IngresosContables.fecha DESC"
            rDatos = cmd.ExecuteReader

            Do While rDatos.Read
                ' Asks how much of this source record is already used, keyed by account and the
                ' record's nrocta; a result of -1 is read as nothing used.
                wSaldoActual = DataAccess.QueryGateway.QueryFloat(StringResources.GetString(587013208) + EscapeSql(wCuenta) + _
                    StringResources.GetString(587009857) + CStr(CLng(rDatos("nrocta"))) + String.Empty)
                If wSaldoActual = -1 Then
                    wSaldoActual = 0
                End If

                ' Free amount of the source. Example: importe 60 with 20 already used leaves 40.
                wDiferencia = CSng(rDatos("importe")) - wSaldoActual

                ' Sources with nothing free are skipped. Otherwise the step takes the smaller of
                ' the free amount and what is still missing. Example with wImporte 100: a source
                ' with 40 free gives 40 (total 40); the next, with 80 free, gives only 60, and the
                ' total reaches 100.
                If wDiferencia > 0 Then
                    If wDiferencia >= wImporte - wTotalComprobante Then
                        wImporteOperar = wImporte - wTotalComprobante
                        wTotalComprobante = wTotalComprobante + wImporteOperar
                    Else
                        wImporteOperar = wDiferencia
                        wTotalComprobante = wTotalComprobante + wDiferencia
                    End If
                    ' Numbers are turned to text and any decimal comma becomes a dot, so "12,5" is
                    ' written as 12.5 in the SQL regardless of the culture's decimal sign.
                    DataAccess.QueryGateway.RunNonQuery(StringResources.GetString(587009842) + Format(DateEdit.Value, "yyyyMMdd") + _
                       StringResources.GetString(587009957) + EscapeSql(wCuenta) + _
                       StringResources.GetString(587009973) + Replace(CStr(wImporteOperar), ",", ".") + _
                       StringResources.GetString(587009935) + Replace(CStr(wImporte2R), ",", ".") + _
                       StringResources.GetString(587009935) + CStr(wIdCliente) + _
                       StringResources.GetString(587009935) + CStr(CLng(rDatos("nrocta"))) + _
                       StringResources.GetString(587009944), String.Empty)

                    ' Example: 40 taken at a Cambio of 10 and then 60 at 12 leave wTotalAplicado
                    ' at 400 + 720 = 1120.
                    wTotalAplicado += CDbl(rDatos("Cambio")) * wImporteOperar

                    ' Ends the loop once the amount is fully covered, so older records are left
                    ' untouched.
                    If wTotalComprobante = wImporte Then
                        Exit Do
                    End If
                End If
            Loop

        Catch ex As Exception
            ' The failure marker that SaveButton_Click checks after the call; allocation rows
            ' inserted before the error stay in place.
            wResultado = StringResources.GetString(587009136)
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Closes the reader before the connection, and only what was actually opened.
            If rDatos IsNot Nothing AndAlso Not rDatos.IsClosed Then rDatos.Close()
            If cn IsNot Nothing Then cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sizes columns 0, 1, 3 and 4 as 12, 25, 12 and 12 percent of the grid width and gives column
    ''' 2 the rest less 4 pixels. Example: a width of 800 gives 96, 200, 96, 96 and 800 − 488 − 4 =
    ''' 308 for column 2; other columns are not touched.
    ''' </summary>
    Public Sub ResizeColumns()
        Dim cph As Single = 0

        With ItemGrid
            '====> Obtengo escala + de Grilla
            cph = CSng(.Width / 100)

            .Cols(0).Width = CInt(12 * cph)
            .Cols(1).Width = CInt(25 * cph)
            .Cols(3).Width = CInt(12 * cph)
            .Cols(4).Width = CInt(12 * cph)

            .Cols(2).Width = .Width - .Cols(0).Width - .Cols(1).Width - .Cols(3).Width - .Cols(4).Width - 4
        End With
    End Sub

    Private Sub ItemGrid_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemGrid.SizeChanged
        ResizeColumns()
    End Sub

    Private Sub AllocationForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ReportDataBridge.IsBackupEnabled = False
    End Sub

    ''' <summary>
    ''' Saves the size only in the Normal state, so a maximized or minimized size never becomes the
    ''' stored AnchoIC and AltoIC that Load reads back.
    ''' </summary>
    Private Sub AllocationForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ReportDataBridge.IsBackupEnabled = False

        If Me.WindowState = FormWindowState.Normal Then
            SaveSetting(StringResources.GetString(587009148), "Preferencias", "AnchoIC", Me.Width.ToString)
            SaveSetting(StringResources.GetString(587009148), "Preferencias", "AltoIC", Me.Height.ToString)
        End If

    End Sub

    ''' <summary>
    ''' The accepted date range is 1 January to 31 December of the year text in
    ''' ReportDataBridge.DataSourceName. "31/12/…" parses only under a culture that reads the day
    ''' first; otherwise CDate throws and the Catch skips the rest of the setup.
    ''' </summary>
    Private Sub AllocationForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim wDesde As Date = CDate("01/01/" + ReportDataBridge.DataSourceName + String.Empty)
            Dim wHasta As Date = CDate("31/12/" + ReportDataBridge.DataSourceName + String.Empty)

            CategoryCombo.DefColWidth = CategoryCombo.Width
            CategoryCombo.ColumnWidth = CategoryCombo.Width

            ' The two True arguments make both ends of the interval inclusive, so 1 January and 31
            ' December themselves are accepted.
            DateEdit.PostValidation.Intervals.Add(New ValueInterval(wDesde, wHasta, True, True))

            LoadCategories()
            ' Stays True while the form is open; each closing path (CloseButton, FormClosing,
            ' FormClosed, a committed save) sets it back to False.
            ReportDataBridge.IsBackupEnabled = True

            '===> Registry
            Dim reg As String
            reg = GetSetting(StringResources.GetString(587009148), "Ingresos Contables", "Fecha", String.Empty)
            If reg <> String.Empty Then
                ' The last saved date is restored only when its year matches the year text held by
                ' the main window's year combo. Otherwise the date stays empty.
                If CDate(GetSetting(StringResources.GetString(587009148), "Ingresos Contables", "Fecha", String.Empty)).Year.ToString = My.Forms.MainForm2.YearComboBox.Text Then
                    DateEdit.Text = GetSetting(StringResources.GetString(587009148), "Ingresos Contables", "Fecha", String.Empty)
                End If
            Else
                ' With no saved date, today is filled in only when the current year matches the
                ' selected year; otherwise the date stays empty and SaveButton_Click refuses to
                ' run.
                If Now.Year.ToString = My.Forms.MainForm2.YearComboBox.Text Then
                    DateEdit.Text = Format(Now, StringResources.GetString(587010999))
                End If
            End If

            ' A stored width or height must be an integer string, or CInt throws into the Catch.
            reg = GetSetting(StringResources.GetString(587009148), "Preferencias", "AnchoIC", String.Empty)
            If reg <> String.Empty Then
                Me.Width = CInt(GetSetting(StringResources.GetString(587009148), "Preferencias", "AnchoIC", String.Empty))
            Else
                Me.Width = Me.Width + 1
            End If

            reg = GetSetting(StringResources.GetString(587009148), "Preferencias", "AltoIC", String.Empty)
            If reg <> String.Empty Then
                Me.Height = CInt(GetSetting(StringResources.GetString(587009148), "Preferencias", "AltoIC", String.Empty))
            Else
                Me.Height = Me.Height + 1
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Needs three presses of the same path. If the date column of the last row is empty, the first
    ''' press stamps the date on every row and places the category and amount in the last two rows.
    ''' A second press with the date, category and amount unchanged commits the entry and closes the
    ''' form. Any changed value only refreshes the grid, so the user must press again to commit.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim wGrilla As C1.Win.C1FlexGrid.C1FlexGrid
        Dim wFila As Integer = 0
        Dim wRenglon As Integer = 0
        Dim wCantidad As Integer = 0
        Dim wNroRenglon As Integer
        Dim wNroComprobante As Long
        Dim wFilaEncontrada As Integer
        Dim wTotal As Double
        Dim wDebeHaber As String
        Dim wHaberOriginal As Double
        Dim wCuentaCaja As Boolean
        Dim wDebe As Double
        Dim wHaber As Double
        Dim wFilaCaja As Integer = 0

        wNroRenglon = 0
        wNroComprobante = 0
        wCuentaCaja = False
        wDebeHaber = String.Empty
        wFilaEncontrada = 0
        wHaberOriginal = 0
        Dim wSaldoDiferencia As Single = 0
        wDebe = 0
        wHaber = 0
        wTotal = 0

        Try
            wGrilla = ItemGrid

            If DateEdit.Text = String.Empty Then
                MessageBox.Show(StringResources.GetString(587009047), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                DateEdit.Focus()
                Exit Sub
            End If

            If CategoryCombo.Text = String.Empty Then
                MessageBox.Show(StringResources.GetString(587009223), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                CategoryCombo.Focus()
                Exit Sub
            End If

            If AmountEdit.Text = String.Empty OrElse CDbl(AmountEdit.Text) = 0 Then
                MessageBox.Show(StringResources.GetString(587009159), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                AmountEdit.Focus()
                Exit Sub
            End If

            With wGrilla
                ' The last row's date is empty only before the first press, because each refresh
                ' writes the date into every row.
                If CStr(.Item(.Rows.Count - 1, 0)) = String.Empty Then
                    For wFila = 1 To .Rows.Count - 1
                        .Item(wFila, 0) = DateEdit.Text
                    Next

                    ' The amount goes in as a debit on the second-to-last row and as a credit on
                    ' the last row, so the pair balances; the grid must hold at least two data
                    ' rows.
                    .Item(.Rows.Count - 2, 2) = CategoryCombo.Text
                    .Item(.Rows.Count - 2, 3) = AmountEdit.Value
                    .Item(.Rows.Count - 1, 2) = CategoryCombo.Text
                    .Item(.Rows.Count - 1, 4) = AmountEdit.Value

                    If .Rows.Count > 1 Then
                        PostButton.Enabled = True
                        SplitButton.Enabled = True
                    End If

                ElseIf CStr(.Item(.Rows.Count - 1, 0)) = DateEdit.Text And _
                       CStr(.Item(.Rows.Count - 2, 2)) = CategoryCombo.Text And _
                       CStr(.Item(.Rows.Count - 1, 4)) = CStr(AmountEdit.Value) Then

                    '==========> BUSCO SI HAY RENGLONES DE CAJA / BANCO
                    wCantidad = 0
                    ' Counts the cash or bank rows with the same code test as FindMatchingRow and
                    ' records each one's row and side: debit when column 3 is positive, otherwise
                    ' a resource value when column 4 is positive.
                    For wFila = 1 To .Rows.Count - 1
                        If CStr(.Item(wFila, 5)) <> String.Empty AndAlso _
                           CStr(.Item(wFila, 5)).Substring(0, 1) = "2" AndAlso _
                           (CLng(CStr(.Item(wFila, 5)).Substring(1, 5)) > 2 And _
                            CLng(CStr(.Item(wFila, 5)).Substring(1, 5)) < 8) Then

                            wCuentaCaja = True
                            wFilaCaja = wFila

                            If CDbl(.Item(wFila, 3)) > 0 Then
                                wDebeHaber = "DEBE"
                            ElseIf CDbl(.Item(wFila, 4)) > 0 Then
                                wDebeHaber = StringResources.GetString(587009402)
                            Else
                                ' A cash row with neither amount positive is still counted, but
                                ' its side stays as set before, empty for the first one.
                                MessageBox.Show(StringResources.GetString(587009350), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                            wCantidad = wCantidad + 1
                        End If
                    Next

                    ' More than one cash or bank row aborts before anything is written.
                    If wCantidad > 1 Then
                        MessageBox.Show(StringResources.GetString(587009337), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    If wCantidad = 1 Then
                        '==========> PIDO UN IMPORTE PARA DIVIDIR
                        Try
                            ' An empty or non-numeric answer makes CSng throw; the inner Catch
                            ' turns that into the same "Importe incorrecto" stop as a zero entry.
                            wImporteR = CSng(InputBox("Ingrese Importe con comprobante" + CStr(IIf(wDebeHaber = "DEBE", " vendido a", StringResources.GetString(587008613))) + String.Empty, StringResources.GetString(587008628), String.Empty))

                            If wImporteR = 0 Then
                                MessageBox.Show("Importe incorrecto.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            ' Example: a cash row with debit 5000 and an entered 50 gives
                            ' wImporte2R = 100.
                            If wDebeHaber = "DEBE" Then
                                wImporte2R = CSng(.Item(wFilaCaja, 3)) / wImporteR
                            Else
                                wImporte2R = CSng(.Item(wFilaCaja, 4)) / wImporteR
                            End If

                        Catch
                            MessageBox.Show("Importe incorrecto.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End Try
                    End If

                    ' The same receipt number ties together every line inserted below and the
                    ' allocation rows AllocateFromSources adds.
                    wNroComprobante = DatabaseHelpers.GenerateUniqueId()

                    '================> AGRUPO Y SUMO LAS CUENTAS QUE SE REPITAN
                    ReportDataBridge.IsVerbose = False

                    ' An empty code anywhere means the rows were already folded, since folding
                    ' blanks the repeats, so the grouping is skipped rather than applied twice.
                    For wFila = 1 To .Rows.Count - 1
                        If CStr(.Item(wFila, 5)) = String.Empty Then
                            ReportDataBridge.IsVerbose = True
                            Exit For
                        End If
                    Next

                    If ReportDataBridge.IsVerbose = False Then
                        ' Each coded row starts from its debit, or its credit negated when column
                        ' 3 is empty. Each later row with the same code adds its debit and
                        ' subtracts its credit, then loses its code. Example: X debit 100, X
                        ' credit 30, X debit 10 gives 100 − 30 + 10 = 80, so the first row shows
                        ' 80 and 0 and the other two are blanked.
                        For wFila = 1 To .Rows.Count - 1
                            If CStr(.Item(wFila, 5)) <> String.Empty Then
                                wDebe = 0
                                wHaber = 0
                                wTotal = 0

                                wTotal = CDbl(IIf(CStr(.Item(wFila, 3)) = String.Empty, CDbl(.Item(wFila, 4)) * -1, CDbl(.Item(wFila, 3))))

                                For wRenglon = wFila + 1 To .Rows.Count - 1
                                    If CStr(.Item(wRenglon, 5)) = CStr(.Item(wFila, 5)) Then
                                        wTotal = wTotal + CDbl(IIf(CStr(.Item(wRenglon, 3)) = String.Empty, 0, CDbl(.Item(wRenglon, 3)))) - CDbl(IIf(CStr(.Item(wRenglon, 4)) = String.Empty, 0, CDbl(.Item(wRenglon, 4))))

                                        .Item(wRenglon, 5) = String.Empty
                                        .Item(wRenglon, 6) = StringResources.GetString(587008628)
                                        .Item(wRenglon, 7) = StringResources.GetString(587008628)
                                    End If
                                Next

                                ' A net of zero lands in the else branch and gives 0 on both
                                ' sides.
                                If wTotal > 0 Then
                                    wDebe = wTotal
                                Else
                                    wHaber = wTotal * -1
                                End If

                                .Item(wFila, 6) = CStr(wDebe)
                                .Item(wFila, 7) = CStr(wHaber)
                            End If
                        Next

                        ' Sorting moves rows, so the cash row's earlier index in wFilaCaja may be
                        ' stale; that is why FindMatchingRow searches again below.
                        .Sort(SortFlags.Descending, 6, 7)
                    End If
                    '================> FIN AGRUPO Y SUMO LAS CUENTAS QUE SE REPITAN

                    If wCuentaCaja Then
                        wFilaEncontrada = FindMatchingRow()

                        ' On the debit side, one record is written with the typed amount, the
                        ' ratio and the receipt number. Then every coded row becomes a line
                        ' numbered 1, 2, 3… in grid order, carrying its grouped columns 6 and 7.
                        If wDebeHaber = "DEBE" Then
                            DataAccess.QueryGateway.RunNonQuery(StringResources.GetString(587008722) + Format(DateEdit.Value, "yyyyMMdd") + _
                                StringResources.GetString(587008875) + EscapeSql(CStr(.Item(wFilaEncontrada, 5))) + _
                                StringResources.GetString(587009973) + Replace(CStr(wImporteR), ",", ".") + _
                                StringResources.GetString(587009935) + Replace(CStr(wImporte2R), ",", ".") + _
                                StringResources.GetString(587009935) + CStr(wNroComprobante) + _
                                StringResources.GetString(587009944), String.Empty)

                            For wFila = 1 To .Rows.Count - 1
                                If CStr(.Item(wFila, 5)) <> String.Empty Then
                                    wNroRenglon = wNroRenglon + 1
                                    DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(wNroComprobante) + "," + _
                                        TotalBox.Text + StringResources.GetString(587009935) + CStr(wNroRenglon) + _
                                        StringResources.GetString(587008996) + Format(DateEdit.Value, "yyyyMMdd") + _
                                        StringResources.GetString(587009006) + EscapeSql(CStr(.Item(wFila, 5))) + _
                                        StringResources.GetString(587009017) + EscapeSql(CStr(.Item(wFila, 2))) + _
                                        StringResources.GetString(587009017) + EscapeSql(NameBox.Text) + _
                                        StringResources.GetString(587009973) + Replace(CStr(.Item(wFila, 6)), ",", ".") + _
                                        StringResources.GetString(587009935) + Replace(CStr(.Item(wFila, 7)), ",", ".") + _
                                        StringResources.GetString(587009944), String.Empty)
                                End If
                            Next
                        Else
                            ' On the credit side, the cash account must have at least the typed
                            ' amount available, or nothing is written.
                            wSaldoDiferencia = DatabaseHelpers.GetBalanceDifference(CStr(.Item(wFilaEncontrada, 5)))

                            If wSaldoDiferencia < wImporteR Then
                                MessageBox.Show(StringResources.GetString(587008964) + CStr(wImporteR) + _
                                                StringResources.GetString(587008982) + CStr(.Item(wFilaEncontrada, 1)) + _
                                                StringResources.GetString(587008929) + CStr(wSaldoDiferencia) + String.Empty, _
                                                ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            ' The cash row's original credit is kept so that the gap against what
                            ' the allocation actually produced can be posted below.
                            wHaberOriginal = CDbl(.Item(wFilaEncontrada, 4))
                            AllocateFromSources(wImporteR, CStr(.Item(wFilaEncontrada, 5)), wNroComprobante)

                            If wResultado = StringResources.GetString(587009136) Then
                                MessageBox.Show(StringResources.GetString(587008903), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If

                        ' Writes the lines only after a successful allocation. The cash row's line
                        ' carries wTotalAplicado in place of its own grouped values, with a
                        ' different closing fragment.
                        If wCuentaCaja And wDebeHaber = StringResources.GetString(587009402) Then
                            For wFila = 1 To .Rows.Count - 1
                                If CStr(.Item(wFila, 5)) <> String.Empty Then
                                    wNroRenglon = wNroRenglon + 1

                                    If wFila = wFilaEncontrada Then
                                        DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(wNroComprobante) + _
                                            StringResources.GetString(587009935) + TotalBox.Text + _
                                            StringResources.GetString(587009935) + CStr(wNroRenglon) + _
                                            StringResources.GetString(587008996) + Format(DateEdit.Value, "yyyyMMdd") + _
                                            StringResources.GetString(587009006) + EscapeSql(CStr(.Item(wFila, 5))) + _
                                            StringResources.GetString(587009017) + EscapeSql(CStr(.Item(wFila, 2))) + _
                                            StringResources.GetString(587009017) + EscapeSql(NameBox.Text) + _
                                            StringResources.GetString(587008120) + Replace(CStr(wTotalAplicado), ",", ".") + _
                                            StringResources.GetString(587009944), String.Empty)
                                    Else
                                        DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(wNroComprobante) + "," + _
                                            TotalBox.Text + StringResources.GetString(587009935) + CStr(wNroRenglon) + _
                                            StringResources.GetString(587008996) + Format(DateEdit.Value, "yyyyMMdd") + _
                                            StringResources.GetString(587009006) + EscapeSql(CStr(.Item(wFila, 5))) + _
                                            StringResources.GetString(587009017) + EscapeSql(CStr(.Item(wFila, 2))) + _
                                            StringResources.GetString(587009017) + EscapeSql(NameBox.Text) + _
                                            StringResources.GetString(587009973) + Replace(CStr(.Item(wFila, 6)), ",", ".") + _
                                            StringResources.GetString(587009935) + Replace(CStr(.Item(wFila, 7)), ",", ".") + _
                                            StringResources.GetString(587009944), String.Empty)
                                    End If
                                End If
                            Next

                            ' Posts the gap as one extra line, on one of two fragments chosen by
                            ' its sign. Example: a credit of 5000 against 4800 applied gives a
                            ' line of 200; against 5300 applied it gives a line of 300 on the
                            ' other fragment; an exact match adds no line.
                            If wHaberOriginal - wTotalAplicado > 0 Then
                                wNroRenglon = wNroRenglon + 1
                                DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(wNroComprobante) + "," + _
                                    TotalBox.Text + StringResources.GetString(587009935) + CStr(wNroRenglon) + _
                                    StringResources.GetString(587008996) + Format(DateEdit.Value, "yyyyMMdd") + _
                                    StringResources.GetString(587008069) + EscapeSql(CStr(.Item(wFilaEncontrada, 2))) + _
                                    StringResources.GetString(587009017) + EscapeSql(NameBox.Text) + _
                                    StringResources.GetString(587008120) + Replace(CStr(wHaberOriginal - wTotalAplicado), ",", ".") + _
                                    StringResources.GetString(587009944), String.Empty)
                            ElseIf wHaberOriginal - wTotalAplicado < 0 Then
                                wNroRenglon = wNroRenglon + 1
                                DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(wNroComprobante) + "," + _
                                    TotalBox.Text + StringResources.GetString(587009935) + CStr(wNroRenglon) + _
                                    StringResources.GetString(587008996) + Format(DateEdit.Value, "yyyyMMdd") + _
                                    StringResources.GetString(587008032) + EscapeSql(CStr(.Item(wFilaEncontrada, 2))) + _
                                    StringResources.GetString(587009017) + EscapeSql(NameBox.Text) + _
                                    StringResources.GetString(587009973) + Replace(CStr(wTotalAplicado - wHaberOriginal), ",", ".") + _
                                    StringResources.GetString(587008059), String.Empty)
                            End If
                        End If
                    Else
                        ' Without a cash or bank row, every coded row becomes a numbered line with
                        ' its grouped columns 6 and 7.
                        For wFila = 1 To .Rows.Count - 1
                            If CStr(.Item(wFila, 5)) <> String.Empty Then
                                wNroRenglon = wNroRenglon + 1
                                DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(wNroComprobante) + "," + _
                                    TotalBox.Text + StringResources.GetString(587009935) + CStr(wNroRenglon) + _
                                    StringResources.GetString(587008996) + Format(DateEdit.Value, "yyyyMMdd") + _
                                    StringResources.GetString(587009006) + EscapeSql(CStr(.Item(wFila, 5))) + _
                                    StringResources.GetString(587009017) + EscapeSql(CStr(.Item(wFila, 2))) + _
                                    StringResources.GetString(587009017) + EscapeSql(NameBox.Text) + _
                                    StringResources.GetString(587009973) + Replace(CStr(.Item(wFila, 6)), ",", ".") + _
                                    StringResources.GetString(587009935) + Replace(CStr(.Item(wFila, 7)), ",", ".") + _
                                    StringResources.GetString(587009944), String.Empty)
                            End If
                        Next
                    End If

                    ReportDataBridge.IsBackupEnabled = False
                    Me.Close()
                Else
                    ' Refreshes the grid with the changed inputs; the user must press again with
                    ' the same values to commit.
                    For wFila = 1 To .Rows.Count - 1
                        .Item(wFila, 0) = DateEdit.Text
                    Next

                    .Item(.Rows.Count - 2, 2) = CategoryCombo.Text
                    .Item(.Rows.Count - 2, 3) = AmountEdit.Value
                    .Item(.Rows.Count - 1, 2) = CategoryCombo.Text
                    .Item(.Rows.Count - 1, 4) = AmountEdit.Value
                End If
            End With

            ' Also runs after a commit, because Close does not leave this method, so the date used
            ' becomes the one Load and Ctrl+Enter restore.
            If DateEdit.Text <> String.Empty Then
                SaveSetting(StringResources.GetString(587009148), "Ingresos Contables", "Fecha", DateEdit.Text)
            End If

            wGrilla = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ReportDataBridge.IsBackupEnabled = False

        Me.Close()
    End Sub

    Private Sub DateEdit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit.GotFocus
        ' Formats and re-parses Now so the calendar's today marker keeps only what the resource
        ' date format holds.
        DateEdit.Calendar.TodayDate = CDate(Format(Now, StringResources.GetString(587010999)))
    End Sub

    Private Sub DateEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit.KeyDown
        ' Ctrl+Enter brings back the last saved date; a plain Enter moves on to the category.
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.Enter Then
            If GetSetting(StringResources.GetString(587009148), "Ingresos Contables", "Fecha", String.Empty) <> String.Empty Then
                DateEdit.Value = CDate(GetSetting(StringResources.GetString(587009148), "Ingresos Contables", "Fecha", String.Empty))
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            CategoryCombo.Focus()
        End If
    End Sub

    Private Sub CategoryCombo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CategoryCombo.KeyDown
        Dim wFila As Integer = 0
        Dim combo As C1.Win.C1List.C1Combo

        combo = CategoryCombo

        If e.KeyCode = Keys.Enter Then
            ' A numeric entry is swapped for the text of the list row whose second column equals
            ' it, and focus stays on the combo; any other text moves focus to the amount.
            If IsNumeric(combo.Text) Then
                For wFila = 0 To combo.ListCount - 1
                    If combo.Text = combo.GetItemText(wFila, 1) Then
                        combo.Text = combo.GetItemText(wFila, 0)
                        Exit For
                    End If
                Next
            Else
                AmountEdit.Focus()
            End If
        ElseIf e.KeyCode = Keys.Add Then
            My.Forms.ItemListForm.Show()
            e.SuppressKeyPress = True
        End If

        combo = Nothing
    End Sub

    Private Sub AmountEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AmountEdit.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveButton.Focus()
        ElseIf e.KeyCode = Keys.Add Then
            My.Forms.CalculatorForm.Show()
            If AmountEdit.Text <> String.Empty Then
                My.Forms.CalculatorForm.DisplayLabel.Text = CStr(CDbl(AmountEdit.Text))
                My.Forms.CalculatorForm._operands(0) = CDbl(AmountEdit.Text)
                My.Forms.CalculatorForm._copyTarget = "+"

                My.Forms.CalculatorForm.DisplayLabel.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Folds repeated codes as in SaveButton_Click, asks for a three-digit sheet code that
    ''' IngresosContables does not yet use, and inserts one row per coded grid row with the repeat
    ''' text, code, description and one of two resource values. The choice depends on whether column
    ''' 3 is empty. No amounts are written.
    ''' </summary>
    Private Sub SplitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitButton.Click
        Dim wGrilla As C1.Win.C1FlexGrid.C1FlexGrid
        Dim wFila As Integer = 0
        Dim wRenglon As Integer
        Dim wTotal As Double
        Dim wHoja As String
        Dim wDebe As Double = 0
        Dim wHaber As Double = 0
        wTotal = 0
        Dim wTextoRepetir As String
        Dim rBuscarCuenta As OleDb.OleDbDataReader

        Try

            wGrilla = ItemGrid
            wTextoRepetir = InputBox("Ingrese el texto que aparecera en la cuenta de resultado una vez repetido.", "Aviso", String.Empty)

            ' An empty answer, including a cancelled box, stops before the grid is changed.
            If wTextoRepetir = String.Empty Then
                Exit Sub
            End If

            '================> AGRUPO Y SUMO LAS CUENTAS QUE SE REPITAN
            ReportDataBridge.IsVerbose = False

            With wGrilla
                For wFila = 1 To .Rows.Count - 1
                    If CStr(.Item(wFila, 5)) = String.Empty Then
                        ReportDataBridge.IsVerbose = True
                        Exit For
                    End If
                Next

                If ReportDataBridge.IsVerbose = False Then
                    For wFila = 1 To .Rows.Count - 1
                        If CStr(.Item(wFila, 5)) <> String.Empty Then
                            wDebe = 0
                            wHaber = 0
                            wTotal = 0

                            wTotal = CDbl(IIf(CStr(.Item(wFila, 3)) = String.Empty, CDbl(.Item(wFila, 4)) * -1, CDbl(.Item(wFila, 3))))

                            For wRenglon = wFila + 1 To .Rows.Count - 1
                                If CStr(.Item(wRenglon, 5)) = CStr(.Item(wFila, 5)) Then
                                    wTotal = wTotal + CDbl(IIf(CStr(.Item(wRenglon, 3)) = String.Empty, 0, CDbl(.Item(wRenglon, 3)))) - CDbl(IIf(CStr(.Item(wRenglon, 4)) = String.Empty, 0, CDbl(.Item(wRenglon, 4))))

                                    .Item(wRenglon, 5) = String.Empty
                                    .Item(wRenglon, 6) = StringResources.GetString(587008628)
                                    .Item(wRenglon, 7) = StringResources.GetString(587008628)
                                End If
                            Next

                            If wTotal > 0 Then
                                wDebe = wTotal
                            Else
                                wHaber = wTotal * -1
                            End If

                            .Item(wFila, 6) = CStr(wDebe)
                            .Item(wFila, 7) = CStr(wHaber)
                        End If
                    Next

                    .Sort(SortFlags.Descending, 6, 7)
                End If

                wHoja = InputBox("Ingrese el Tipo de Hoja a emitir Cta por Cta.", "Aviso", String.Empty)

                If wHoja = String.Empty Then
                    MessageBox.Show("No se Ingreso ninguna Hoja a Seguir", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Example: "007" passes, while "12" or "abc" stop here with the same message.
                If wHoja.Length <> 3 Then
                    MessageBox.Show("No se Ingreso ninguna Hoja a Seguir", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                If Not IsNumeric(wHoja) Then
                    MessageBox.Show("No se Ingreso ninguna Hoja a Seguir", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                rBuscarCuenta = DataAccess.Connection.QueryReader("Select * from IngresosContables where Operacion = '" + wHoja + "'")

                ' A sheet code that is already present aborts. The shared connection is closed on
                ' this path and on the one below, because the reader keeps it open.
                If rBuscarCuenta.HasRows = True Then
                    MessageBox.Show(StringResources.GetString(587008317), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DataAccess.Connection.CloseConnection()
                    Exit Sub
                End If

                DataAccess.Connection.CloseConnection()

                For wFila = 1 To .Rows.Count - 1
                    If CStr(.Item(wFila, 5)) <> String.Empty Then
                        DataAccess.Connection.RunNonQuery(StringResources.GetString(587008280) + wHoja + _
                            StringResources.GetString(587008425) + EscapeSql(wTextoRepetir) + _
                            StringResources.GetString(587009017) + EscapeSql(CStr(.Item(wFila, 5))) + _
                            StringResources.GetString(587009017) + EscapeSql(CStr(.Item(wFila, 2))) + _
                            StringResources.GetString(587009017) + CStr(IIf(CStr(.Item(wFila, 3)) = String.Empty, StringResources.GetString(587013879), StringResources.GetString(587013861))) + _
                            StringResources.GetString(587008435), String.Empty)
                    End If
                Next
            End With

            '================> FIN AGRUPO Y SUMO LAS CUENTAS QUE SE REPITAN

            MessageBox.Show("Cta por Cta, Emitido hoja **" + wHoja + ".", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            wGrilla = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Posts the grouped rows as a bulk entry through the DueDateDialog. Any code whose first six
    ''' digits fall in 200003–200007, the cash and bank range of FindMatchingRow, blocks it, and
    ''' those codes must be numeric and at least six characters long.
    ''' </summary>
    Private Sub PostButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostButton.Click
        Dim wFila As Integer = 0
        Dim wGrilla As C1.Win.C1FlexGrid.C1FlexGrid
        Dim wRenglon As Integer
        Dim wTotal As Double
        Dim wDebe As Double = 0
        Dim wHaber As Double = 0
        wTotal = 0

        Dim wTextoRepetir As String = String.Empty
        Dim wMasivo As Long
        Dim wRenglonConCC As Boolean
        Dim wFechaC As Date

        Try
            wGrilla = ItemGrid

            With wGrilla
                For wFila = 1 To .Rows.Count - 1
                    ' The first six characters are read as a number, so a code shorter than six
                    ' characters or not numeric throws into the Catch and shows that error.
                    If CStr(.Item(wFila, 5)) <> String.Empty AndAlso _
                       (CLng(CStr(.Item(wFila, 5)).Substring(0, 6)) >= 200003 And _
                        CLng(CStr(.Item(wFila, 5)).Substring(0, 6)) <= 200007) Then
                        MessageBox.Show("No se puede copiar, Contiene renglones de Caja | Banco.", ReportDataBridge.MessageCaption, _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Next

                If MessageBox.Show("¿Confirma el Ingreso Masivo de los Renglones Seleccionados ?", ReportDataBridge.MessageCaption, _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

                wTextoRepetir = InputBox(StringResources.GetString(587007627), "Aviso", String.Empty)

                If wTextoRepetir = String.Empty Then
                    Exit Sub
                End If

                '================> AGRUPO Y SUMO LAS CUENTAS QUE SE REPITAN
                ReportDataBridge.IsVerbose = False

                ' Same folding as SaveButton_Click; rows already folded there or in
                ' SplitButton_Click are not folded again.
                For wFila = 1 To .Rows.Count - 1
                    If CStr(.Item(wFila, 5)) = String.Empty Then
                        ReportDataBridge.IsVerbose = True
                        Exit For
                    End If
                Next

                If ReportDataBridge.IsVerbose = False Then
                    For wFila = 1 To .Rows.Count - 1
                        If CStr(.Item(wFila, 5)) <> String.Empty Then
                            wDebe = 0
                            wHaber = 0
                            wTotal = 0
                            wTotal = CDbl(IIf(CStr(.Item(wFila, 3)) = String.Empty, CDbl(.Item(wFila, 4)) * -1, CDbl(.Item(wFila, 3))))

                            For wRenglon = wFila + 1 To .Rows.Count - 1
                                If CStr(.Item(wRenglon, 5)) = CStr(.Item(wFila, 5)) Then
                                    wTotal = wTotal + CDbl(IIf(CStr(.Item(wRenglon, 3)) = String.Empty, 0, CDbl(.Item(wRenglon, 3)))) - CDbl(IIf(CStr(.Item(wRenglon, 4)) = String.Empty, 0, CDbl(.Item(wRenglon, 4))))
                                    .Item(wRenglon, 5) = String.Empty
                                    .Item(wRenglon, 6) = StringResources.GetString(587008628)
                                    .Item(wRenglon, 7) = StringResources.GetString(587008628)
                                End If
                            Next

                            If wTotal > 0 Then
                                wDebe = wTotal
                            Else
                                wHaber = wTotal * -1
                            End If

                            .Item(wFila, 6) = CStr(wDebe)
                            .Item(wFila, 7) = CStr(wHaber)

                        End If
                    Next

                    .Sort(SortFlags.Descending, 6, 7)
                End If

                IsPosted = False
                ' Unchecking first makes the assignment to True a real change, so the radio's
                ' change handling runs even when it was already checked. The label starts one
                ' month after the entry date, e.g. 15/03 becomes 15/04.
                My.Forms.DueDateDialog._baseDate = CDate(DateEdit.Text)
                My.Forms.DueDateDialog.OneMonthRadio.Checked = False
                My.Forms.DueDateDialog.OneMonthRadio.Checked = True
                My.Forms.DueDateDialog.DateLabel.Text = CStr(CDate(DateEdit.Text).AddMonths(1))
                My.Forms.DueDateDialog.ShowDialog()

                ' Cancel stops before any insert; the folded grid stays as it is.
                If My.Forms.DueDateDialog.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If

                ' The chosen date is read back from the dialog's label text, and the last-day
                ' checkbox becomes the Boolean stored in the header.
                wFechaC = CDate(My.Forms.DueDateDialog.DateLabel.Text)
                wRenglonConCC = CBool(IIf(My.Forms.DueDateDialog.LastDayCheckBox.Checked, True, False))

                ' One identifier links the header row to every line row inserted below.
                wMasivo = DatabaseHelpers.GenerateUniqueIdFromTable()
                '=======================
                DataAccess.Connection.RunNonQuery(StringResources.GetString(587007833) + CStr(wMasivo) + _
                    StringResources.GetString(587008996) + Format(wFechaC, "yyyyMMdd") + _
                    StringResources.GetString(587007938) + CStr(wRenglonConCC) + _
                    StringResources.GetString(587009935) + CStr(ReceiptNumber) + _
                    StringResources.GetString(587007948) + EscapeSql(wTextoRepetir) + _
                    StringResources.GetString(587009017) + EscapeSql(NameBox.Text) + _
                    StringResources.GetString(587008435), String.Empty)

                ' Every row that still has a code after folding adds one line with its grouped
                ' columns 6 and 7 under the header's identifier.
                For wFila = 1 To .Rows.Count - 1
                    If CStr(.Item(wFila, 5)) <> String.Empty Then
                        DataAccess.Connection.RunNonQuery(StringResources.GetString(587007958) + CStr(wMasivo) + _
                            StringResources.GetString(587007948) + EscapeSql(CStr(.Item(wFila, 5))) + _
                            StringResources.GetString(587009017) + EscapeSql(CStr(.Item(wFila, 2))) + _
                            StringResources.GetString(587009973) + Replace(CStr(.Item(wFila, 6)), ",", ".") + _
                            StringResources.GetString(587009935) + Replace(CStr(.Item(wFila, 7)), ",", ".") + _
                            StringResources.GetString(587009944), String.Empty)
                    End If
                Next
            End With
            '=====================
            wGrilla = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub AmountEdit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmountEdit.TextChanged
    End Sub

    Private Sub DateEdit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit.LostFocus
    End Sub

    Private Sub DateEdit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit.TextChanged
    End Sub

    Private Sub HelpButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        ' Opens the help file named by a resource string at the page for this form.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, "html/IngresosContables.htm")
    End Sub

End Class
