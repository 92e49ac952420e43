Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid

Public Class ReportForm

    ''' <summary>
    ''' Index of the next grid row to print. It starts at 1 so the header row 0 is skipped. Print
    ''' and preview reset it to 1, and PrintDocument_PrintPage moves it forward so that each call
    ''' for a new page resumes where the previous page stopped.
    ''' </summary>
    Dim printItem As Integer
    ''' <summary>
    ''' Page counter for the page-number footer. It is reset to 0 before printing, raised by one at
    ''' the start of every PrintPage call, and reset again after the last page.
    ''' </summary>
    Dim printPage As Integer
    ''' <summary>
    ''' Grid row under the mouse at the last MouseDown. OpenDetailButton_Click reads it and rejects
    ''' the header row and values outside the grid's row count.
    ''' </summary>
    Dim selectedRow As Integer

#Region "Private Functions"

    ''' <summary>
    ''' Llena la lista Nickname de las herramientas de transacciones
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadItemCombo()

        ' Declared outside the Try so that the Finally block can close the reader when the query
        ' or the reading loop throws.
        Dim dataReader As OleDbDataReader = Nothing

        Try

            ' The reader comes from DataAccess.Connection, so Finally closes both the reader and
            ' that shared connection after the fill.
            dataReader = DataAccess.Connection.QueryReader(StringResources.GetString(587042332))

            ' The old items are only cleared when the query returns rows. When it returns nothing,
            ' the combo keeps whatever it held before.
            If dataReader.HasRows Then

                With Me.ItemCombo

                    ' Clearing first stops a second call, such as a reload, from appending
                    ' duplicate entries.
                    .ClearItems()

                    While dataReader.Read

                        ' Only rows whose type column is exactly "tExpenses" can reach the combo.
                        ' Every other row is skipped.
                        If CStr(dataReader.Item(StringResources.GetString(587010788))) = "tExpenses" Then
                            ' Takes the five characters after the first one of the key column,
                            ' converts them to a number and keeps only values 3 through 7. For
                            ' "X00005…", Substring(1, 5) gives "00005", which is 5 and kept.
                            ' "X00002…" gives 2 and is dropped. A key shorter than six characters,
                            ' or with non-digits in that span, throws, and the Catch ends the fill
                            ' with a message.
                            If CLng(CStr(dataReader.Item(StringResources.GetString(587013685))).Substring(1, 5)) > 2 And CLng(CStr(dataReader.Item(StringResources.GetString(587013685))).Substring(1, 5)) < 8 Then
                                ' Each entry is "first;second". RunButton_Click reads the second
                                ' part through GetItemText(SelectedIndex, 1) to filter its
                                ' queries, so the order of the two parts matters.
                                .AddItem((CStr(dataReader.Item(StringResources.GetString(587012208))) & ";" & CStr(dataReader.Item(StringResources.GetString(587013685)))))
                            End If
                        End If

                    End While

                End With


            End If


        Catch ex As Exception
            ' Errors are reported and swallowed, so form load still finishes with whatever the
            ' combo already held.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The reader is closed before the connection, and this runs on success and on failure
            ' alike.
            If dataReader IsNot Nothing Then dataReader.Close()
            DataAccess.Connection.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Permite configurar el ancho de columnas del tFlexGrid
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ResizeGridColumns()

        ' One percent of the grid width. Every fixed column is sized as a multiple of it.
        Dim modCoeficient As Single

        With Me.Grid
            modCoeficient = 0
            'Aumentamos el ancho de las columnas según el tamaño del tFlexGrid
            modCoeficient = CSng(.Width / 100)
            ' Column 1 gets 10% and columns 2–6 get 11% each, so they take 65% together. With a
            ' width of 1000, the coefficient is 10, column 1 is 100 and each of the others is 110.
            .Cols(1).Width = CInt(10 * modCoeficient)
            .Cols(2).Width = CInt(11 * modCoeficient)
            .Cols(3).Width = CInt(11 * modCoeficient)
            .Cols(4).Width = CInt(11 * modCoeficient)
            .Cols(5).Width = CInt(11 * modCoeficient)
            .Cols(6).Width = CInt(11 * modCoeficient)

            ' Estimates whether all rows fit without a vertical scrollbar: row count times minimum
            ' row height, plus 30, compared with the grid height. Column 0 takes what is left
            ' minus 3. When the rows overflow, the scrollbar width is also subtracted. With a
            ' width of 1000 that gives 347, or 347 minus the scrollbar width.
            If .Rows.Count * .Rows.MinSize + 30 < .Height Then
                'Ajustamos el ancho de la columna DESCRIPCIÓN a la sobrante
                .Cols(0).Width = .Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - .Cols(4).Width - .Cols(5).Width - .Cols(6).Width - 3
            Else
                'Ajustamos el ancho de la columna DESCRIPCIÓN a la sobrante
                .Cols(0).Width = .Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - .Cols(4).Width - .Cols(5).Width - .Cols(6).Width - 3 - SystemInformation.VerticalScrollBarWidth

            End If

            ' The header row is fixed at 30 high on every resize, whatever MinSize gives the data
            ' rows.
            .Rows(0).Height = 30
        End With

    End Sub

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Presets the date range to the first and last day of the year held in
    ''' ReportDataBridge.DataSourceName. The strings use an MM/dd/yyyy shape parsed with the
    ''' invariant culture, so that value must be a plain year. Otherwise Date.Parse throws, and
    ''' there is no Try here to catch it. The item combo is then filled.
    ''' </summary>
    Private Sub ReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim dateBegin As Date
        Dim dateEnd As Date
        dateBegin = Date.Parse("01/01/" & ReportDataBridge.DataSourceName & String.Empty, System.Globalization.CultureInfo.InvariantCulture)
        dateEnd = Date.Parse("12/31/" & ReportDataBridge.DataSourceName & String.Empty, System.Globalization.CultureInfo.InvariantCulture)
        ' CStr writes the dates in the current culture's short format. RunButton_Click reads them
        ' back with CDate under the same culture, so the round trip agrees.
        Me.FromDateEdit.Text = CStr(dateBegin)
        Me.ToDateEdit.Text = CStr(dateEnd)

        ' Sizing the combo's default and single column to the control width lets the first part of
        ' each "first;second" entry fill the visible list.
        Me.ItemCombo.DefColWidth = Me.ItemCombo.Width
        Me.ItemCombo.ColumnWidth = Me.ItemCombo.Width

        'Llenamos la lista con los nickname registrados por el usuario
        LoadItemCombo()
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

    End Sub

    ''' <summary>
    ''' Recorded on mouse down rather than from the selection, so the detail action, from the button
    ''' or the context menu, opens the row the user last pressed on.
    ''' </summary>
    Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseDown
        selectedRow = Me.Grid.MouseRow
    End Sub

    ''' <summary>
    ''' Widths are percentages of the grid width, so they must be recomputed after every size
    ''' change.
    ''' </summary>
    Private Sub Grid_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SizeChanged
        ResizeGridColumns()
    End Sub

    ''' <summary>
    ''' Only enables or disables the editors. RunButton_Click reads the checkbox itself and ignores
    ''' the editors' text when it is unchecked.
    ''' </summary>
    Private Sub UseRangeCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UseRangeCheckBox.CheckedChanged
        'CHEQUE PARA DEFINIR SI SE DESEA O NO FILTRAR POR RANGO DE FECHAS

        If UseRangeCheckBox.Checked Then
            Me.FromDateEdit.Enabled = True
            Me.ToDateEdit.Enabled = True
        Else
            Me.FromDateEdit.Enabled = False
            Me.ToDateEdit.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Leaving the single-item option clears the combo text. RunButton_Click checks for an empty
    ''' nickname only while this radio is checked.
    ''' </summary>
    Private Sub SelectItemRadio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectItemRadio.CheckedChanged

        If SelectItemRadio.Checked Then
            Me.ItemCombo.Enabled = True
        Else
            Me.ItemCombo.Text = String.Empty
            Me.ItemCombo.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Builds the report into the grid. It validates the date range and the nickname first, then
    ''' keeps only the header row and fills rows by one of four paths. DetailRadio chooses between
    ''' unfiltered queries and queries filtered by the second part of the selected combo entry. The
    ''' range radios choose between a flat periodic listing and parent rows with nested related
    ''' rows. Rows are tab-delimited strings added with AddItem, and the grid is resized at the end.
    ''' </summary>
    Private Sub RunButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunButton.Click

        Dim title As String = String.Empty
        Dim budget As String = String.Empty
        Dim conStr As String = String.Empty
        ' The command is reused for both outer queries in the nested paths, with only its
        ' CommandText changed.
        Dim selectCmd As New System.Data.OleDb.OleDbCommand
        ' Both readers and the connection are declared before the Try so that Finally can close
        ' whichever is still open. This includes the early Exit Sub returns, because Finally runs
        ' on those as well.
        Dim dataReader As System.Data.OleDb.OleDbDataReader = Nothing
        Dim connection As System.Data.OleDb.OleDbConnection = Nothing
        Dim dataReader1 As System.Data.OleDb.OleDbDataReader = Nothing

        Try
            With Me.Grid
                Dim dateBegin As Date
                Dim dateEnd As Date

                ' CDate parses the editor text in the current culture. Text that is not a date
                ' throws and is reported by the Catch.
                If Me.UseRangeCheckBox.Checked = True Then
                    dateBegin = CDate(Me.FromDateEdit.Text)
                    dateEnd = CDate(Me.ToDateEdit.Text)

                    'Validamos que el rango de fechas sea correcto o valido
                    If dateBegin > dateEnd Then
                        ' A reversed range stops the run before anything is queried, so the grid
                        ' keeps its previous contents.
                        MessageBox.Show("El rango de fechas no es el correcto", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.FromDateEdit.Focus()
                        Exit Sub
                    End If

                Else
                    ' Without a range, the limits run from year 1 to the end of 2050, so only
                    ' dated rows after 2050 are excluded.
                    dateBegin = New Date(1, 1, 1)
                    dateEnd = New Date(2050, 12, 31)
                End If

                'El nickname debe estar seleccionado
                If Me.SelectItemRadio.Checked And Me.ItemCombo.Text = String.Empty Then

                    ' The grid is still untouched at this point. Only after both validations pass
                    ' is it cut down to the header row.
                    MessageBox.Show("Aún no ha seleccionado un nickname", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.ItemCombo.Focus()
                    Exit Sub
                End If

                'Limpiamos las filas del flexgrid
                .Rows.Count = 1

                ' DetailRadio checked means the queries carry no item filter. Otherwise the
                ' Else-If and Else paths add the selected combo item to every query.
                If Me.DetailRadio.Checked Then

                    ' With a range radio, the report is a flat periodic listing. Without one, it
                    ' falls through to the nested parent/related-rows layout.
                    If Me.PrimaryRangeRadio.Checked Or Me.SecondaryRangeRadio.Checked Then

                        ' title is spliced into the query text, and budget is written as the
                        ' second cell of every row. If both radios were checked, the later
                        ' assignment of "Semana"/"52" would win.
                        If Me.PrimaryRangeRadio.Checked Then
                            title = "Quincena"
                            budget = "99"
                        End If
                        If Me.SecondaryRangeRadio.Checked Then
                            title = "Semana"
                            budget = "52"
                        End If

                        ' Dates go into the query as MM/dd/yyyy text between # delimiters, which
                        ' is how the query expects date literals, whatever the current short date
                        ' format.
                        dataReader = DataAccess.QueryGateway.QueryReader(StringResources.GetString(587042655) & title & StringResources.GetString(587018143) & _
                                                                         Format(dateBegin, "MM/dd/yyyy") & "#) AND ([Fecha] <= #" & Format(dateEnd, "MM/dd/yyyy") & _
                                                                         StringResources.GetString(587042568))

                        ' Each row holds, in order: column 0 as the key column's value passed
                        ' through DatabaseHelpers.GetStringFromQuery, the budget text, the date,
                        ' two numeric fields, and their product. For values 2 and 3.5 the product
                        ' cell is 7. The raw key value is appended last, after a resource-defined
                        ' separator.
                        If dataReader.HasRows Then
                            Do While dataReader.Read

                                .AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dataReader.Item(StringResources.GetString(587013685)))) & _
                                         vbTab & budget & _
                                         vbTab & CStr(CDate(dataReader.Item("Fecha"))) & _
                                         vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827)))) & _
                                         vbTab & CStr(CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                         vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827))) * CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                         StringResources.GetString(587021309) & CStr(dataReader.Item(StringResources.GetString(587013685))))

                            Loop
                        End If
                        ' Closed here so the reader does not stay open until Finally. Closing it
                        ' again in Finally causes no further effect.
                        dataReader.Close()

                    Else

                        ' The outer query runs on its own OleDbConnection built from resources
                        ' plus ReportDataBridge.ReportFooter. Each inner query goes through
                        ' DataAccess.QueryGateway, so the outer reader stays open while each inner
                        ' reader is used.
                        conStr = StringResources.GetString(587013842) & ReportDataBridge.ReportFooter & StringResources.GetString(587013998)
                        connection = New System.Data.OleDb.OleDbConnection(conStr)
                        connection.Open()
                        selectCmd.Connection = connection
                        ' The first outer query is bounded only by dateBegin. The second outer
                        ' query below uses the full range.
                        selectCmd.CommandText = StringResources.GetString(587042591) & Format(dateBegin, "MM/dd/yyyy") & StringResources.GetString(587042776)

                        dataReader = selectCmd.ExecuteReader

                        If dataReader.HasRows Then

                            Do While dataReader.Read

                                ' For each outer row, fetches its related rows by the outer row's
                                ' numeric id, converted through CLng, limited to the same date
                                ' range.
                                dataReader1 = DataAccess.QueryGateway.QueryReader(StringResources.GetString(587042746) & CStr(CLng(dataReader.Item(StringResources.GetString(587012724)))) & _
                                                                                  ") AND ([Fecha] >= #" & Format(dateBegin, "MM/dd/yyyy") & "#) AND ([Fecha] <= #" & Format(dateEnd, "MM/dd/yyyy") & _
                                                                                  StringResources.GetString(587042568))

                                ' In this first pass, an outer row is added only when related rows
                                ' exist. An outer row with none produces neither its line nor a
                                ' blank separator.
                                If dataReader1.HasRows Then

                                    ' Parent rows use a resource separator after column 0 in place
                                    ' of the tab plus budget cell used by the periodic layout,
                                    ' then the date, the two numbers, their product and the raw
                                    ' key.
                                    .AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dataReader.Item(StringResources.GetString(587013685)))) & _
                                             StringResources.GetString(587041864) & CStr(CDate(dataReader.Item("Fecha"))) & _
                                             vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827)))) & _
                                             vbTab & CStr(CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                             vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827))) * CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                             StringResources.GetString(587021309) & CStr(dataReader.Item(StringResources.GetString(587013685))))

                                    ' Each related row starts with a resource prefix, then its
                                    ' date, its two numbers, their product and a fifth value. That
                                    ' value is the related row's first number times the difference
                                    ' between its second number and the parent's second number.
                                    ' For a child with 10 and 12.5 under a parent with 11, it is
                                    ' 10 × 1.5 = 15.
                                    Do While dataReader1.Read

                                        .AddItem(StringResources.GetString(587041879) & CStr(CDate(dataReader1.Item("Fecha"))) & _
                                                 vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827)))) & _
                                                 vbTab & CStr(CDbl(dataReader1.Item(StringResources.GetString(587009120)))) & _
                                                 vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827))) * CDbl(dataReader1.Item(StringResources.GetString(587009120)))) & _
                                                 vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827))) * (CDbl(dataReader1.Item(StringResources.GetString(587009120))) - CDbl(dataReader.Item(StringResources.GetString(587009120))))))

                                    Loop

                                    ' A blank row separates groups. PrintDocument_PrintPage treats
                                    ' a row with an empty second cell as a spacer line.
                                    .AddItem(String.Empty)
                                End If

                                ' Closed on every pass, because the next iteration assigns a new
                                ' reader to the same variable and QueryGateway opens another
                                ' query.
                                dataReader1.Close()

                            Loop

                        End If
                        ' The outer reader must be closed before selectCmd runs again on the same
                        ' connection.
                        dataReader.Close()

                        ' The second outer query is bounded on both ends. Unlike the first pass,
                        ' each of its rows is added even when no related rows follow.
                        selectCmd.CommandText = StringResources.GetString(587041829) & Format(dateBegin, "MM/dd/yyyy") & "#) AND ([Fecha] <= #" & Format(dateEnd, "MM/dd/yyyy") & StringResources.GetString(587042776)
                        dataReader = selectCmd.ExecuteReader

                        If dataReader.HasRows Then
                            Do While dataReader.Read

                                ' The parent line is written before its related rows are queried,
                                ' so a parent with no related rows still appears, followed by a
                                ' blank separator.
                                .AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dataReader.Item(StringResources.GetString(587013685)))) & _
                                         StringResources.GetString(587041864) & CStr(CDate(dataReader.Item("Fecha"))) & _
                                         vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827)))) & _
                                         vbTab & CStr(CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                         vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827))) * CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                         StringResources.GetString(587021309) & CStr(dataReader.Item(StringResources.GetString(587013685))))

                                'Seleccionamos las transacciones relacionadas
                                dataReader1 = DataAccess.QueryGateway.QueryReader(StringResources.GetString(587042746) & CStr(CLng(dataReader.Item(StringResources.GetString(587012724)))) & _
                                                                                  ") AND ([Fecha] >= #" & Format(dateBegin, "MM/dd/yyyy") & "#) AND ([Fecha] <= #" & Format(dateEnd, "MM/dd/yyyy") & _
                                                                                  StringResources.GetString(587042568))

                                ' The parent's second number is still read from the outer reader
                                ' inside this loop, so the outer reader must stay positioned on
                                ' its row until the inner loop ends.
                                If dataReader1.HasRows Then
                                    Do While dataReader1.Read

                                        .AddItem(StringResources.GetString(587041879) & CStr(CDate(dataReader1.Item("Fecha"))) & _
                                                 vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827)))) & _
                                                 vbTab & CStr(CDbl(dataReader1.Item(StringResources.GetString(587009120)))) & _
                                                 vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827))) * CDbl(dataReader1.Item(StringResources.GetString(587009120)))) & _
                                                 vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827))) * (CDbl(dataReader1.Item(StringResources.GetString(587009120))) - CDbl(dataReader.Item(StringResources.GetString(587009120))))))

                                    Loop
                                End If

                                ' Added for every parent in this pass, including parents without
                                ' related rows.
                                .AddItem(String.Empty)
                                dataReader1.Close()

                            Loop
                        End If
                        ' Both outer readers are done, so the private connection is closed here.
                        ' Finally closes it again if an error occurs before this point.
                        dataReader.Close()
                        connection.Close()
                    End If

                ElseIf Me.PrimaryRangeRadio.Checked Or Me.SecondaryRangeRadio.Checked Then

                    ' Same title and budget choice as the unfiltered periodic path. Only the query
                    ' differs, by the item filter.
                    If Me.PrimaryRangeRadio.Checked Then
                        title = "Quincena"
                        budget = "99"
                    End If
                    If Me.SecondaryRangeRadio.Checked Then
                        title = "Semana"
                        budget = "52"
                    End If

                    ' GetItemText(SelectedIndex, 1) supplies the second part of the "first;second"
                    ' combo entry built in LoadItemCombo as the filter value.
                    dataReader = DataAccess.QueryGateway.QueryReader(StringResources.GetString(587041823) & Me.ItemCombo.GetItemText(Me.ItemCombo.SelectedIndex, 1) & _
                                                                     StringResources.GetString(587041997) & title & StringResources.GetString(587018143) & _
                                                                     Format(dateBegin, "MM/dd/yyyy") & "#) AND ([Fecha] <= #" & Format(dateEnd, "MM/dd/yyyy") & _
                                                                     StringResources.GetString(587042568))

                    ' Rows have the same layout as the unfiltered periodic listing, so printing
                    ' and detail lookup treat both alike.
                    If dataReader.HasRows Then
                        Do While dataReader.Read

                            .AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dataReader.Item(StringResources.GetString(587013685)))) & _
                                     vbTab & budget & _
                                     vbTab & CStr(CDate(dataReader.Item("Fecha"))) & _
                                     vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827)))) & _
                                     vbTab & CStr(CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                     vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827))) * CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                     StringResources.GetString(587021309) & CStr(dataReader.Item(StringResources.GetString(587013685))))

                        Loop
                    End If
                    dataReader.Close()

                Else

                    'LISTADO DE TRANSACCIONES RELACIONADAS CON EL NICKNAME SELECCIONADO
                    conStr = StringResources.GetString(587013842) & ReportDataBridge.ReportFooter & StringResources.GetString(587013998)
                    ' The filtered nested path also gives the outer query a private connection, so
                    ' inner QueryGateway queries can run while it is being read.
                    connection = New System.Data.OleDb.OleDbConnection(conStr)
                    connection.Open()
                    selectCmd.Connection = connection
                    ' Filtered counterpart of the first outer query, bounded only by dateBegin.
                    selectCmd.CommandText = StringResources.GetString(587041823) & Me.ItemCombo.GetItemText(Me.ItemCombo.SelectedIndex, 1) & _
                                            StringResources.GetString(587041952) & Format(dateBegin, "MM/dd/yyyy") & StringResources.GetString(587042776)
                    dataReader = selectCmd.ExecuteReader

                    If dataReader.HasRows Then
                        Do While dataReader.Read

                            ' The inner query combines the item filter with the outer row's id and
                            ' the full date range.
                            dataReader1 = DataAccess.QueryGateway.QueryReader(StringResources.GetString(587041823) & Me.ItemCombo.GetItemText(Me.ItemCombo.SelectedIndex, 1) & _
                                                                              StringResources.GetString(587009857) & CStr(CLng(dataReader.Item(StringResources.GetString(587012724)))) & _
                                                                              ") AND ([Fecha] >= #" & Format(dateBegin, "MM/dd/yyyy") & "#) AND ([Fecha] <= #" & Format(dateEnd, "MM/dd/yyyy") & _
                                                                              StringResources.GetString(587042568))

                            ' As in the unfiltered first pass, parents without related rows are
                            ' left out entirely.
                            If dataReader1.HasRows Then

                                .AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dataReader.Item(StringResources.GetString(587013685)))) & _
                                         StringResources.GetString(587041864) & CStr(CDate(dataReader.Item("Fecha"))) & _
                                         vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827)))) & _
                                         vbTab & CStr(CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                         vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827))) * CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                         StringResources.GetString(587021309) & CStr(dataReader.Item(StringResources.GetString(587013685))))

                                Do While dataReader1.Read

                                    .AddItem(StringResources.GetString(587041879) & CStr(CDate(dataReader1.Item("Fecha"))) & _
                                             vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827)))) & _
                                             vbTab & CStr(CDbl(dataReader1.Item(StringResources.GetString(587009120)))) & _
                                             vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827))) * CDbl(dataReader1.Item(StringResources.GetString(587009120)))) & _
                                             vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827))) * (CDbl(dataReader1.Item(StringResources.GetString(587009120))) - CDbl(dataReader.Item(StringResources.GetString(587009120))))))

                                Loop

                                .AddItem(String.Empty)
                            End If

                            dataReader1.Close()

                        Loop
                    End If
                    ' Must close before selectCmd is reused for the second outer query.
                    dataReader.Close()

                    ' Filtered counterpart of the second outer query, with both date bounds.
                    selectCmd.CommandText = StringResources.GetString(587041823) & Me.ItemCombo.GetItemText(Me.ItemCombo.SelectedIndex, 1) & _
                                            StringResources.GetString(587041923) & Format(dateBegin, "MM/dd/yyyy") & "#) AND ([Fecha] <= #" & Format(dateEnd, "MM/dd/yyyy") & _
                                            StringResources.GetString(587042776)
                    dataReader = selectCmd.ExecuteReader

                    If dataReader.HasRows Then
                        Do While dataReader.Read

                            ' Written unconditionally, so every matching parent is listed even
                            ' without related rows.
                            .AddItem(DatabaseHelpers.GetStringFromQuery(CStr(dataReader.Item(StringResources.GetString(587013685)))) & _
                                     StringResources.GetString(587041864) & CStr(CDate(dataReader.Item("Fecha"))) & _
                                     vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827)))) & _
                                     vbTab & CStr(CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                     vbTab & CStr(CSng(dataReader.Item(StringResources.GetString(587009827))) * CDbl(dataReader.Item(StringResources.GetString(587009120)))) & _
                                     StringResources.GetString(587021309) & CStr(dataReader.Item(StringResources.GetString(587013685))))

                            'Seleccionamos las transacciones relacionadas
                            dataReader1 = DataAccess.QueryGateway.QueryReader(StringResources.GetString(587041823) & Me.ItemCombo.GetItemText(Me.ItemCombo.SelectedIndex, 1) & _
                                                                              StringResources.GetString(587009857) & CStr(CLng(dataReader.Item(StringResources.GetString(587012724)))) & _
                                                                              ") AND ([Fecha] >= #" & Format(dateBegin, "MM/dd/yyyy") & "#) AND ([Fecha] <= #" & Format(dateEnd, "MM/dd/yyyy") & _
                                                                              StringResources.GetString(587042568))

                            ' The difference column again reads the parent's second number from
                            ' the still-open outer reader.
                            If dataReader1.HasRows Then
                                Do While dataReader1.Read

                                    .AddItem(StringResources.GetString(587041879) & CStr(CDate(dataReader1.Item("Fecha"))) & _
                                             vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827)))) & _
                                             vbTab & CStr(CDbl(dataReader1.Item(StringResources.GetString(587009120)))) & _
                                             vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827))) * CDbl(dataReader1.Item(StringResources.GetString(587009120)))) & _
                                             vbTab & CStr(CSng(dataReader1.Item(StringResources.GetString(587009827))) * (CDbl(dataReader1.Item(StringResources.GetString(587009120))) - CDbl(dataReader.Item(StringResources.GetString(587009120))))))

                                Loop
                            End If

                            ' One separator per parent, whether or not related rows were found.
                            .AddItem(String.Empty)
                            dataReader1.Close()

                        Loop
                    End If
                    dataReader.Close()
                    ' Every path that opened the private connection closes it here on success.
                    connection.Close()
                End If

                ' Puts the cursor back on the header row after filling.
                .Row = 0
            End With

            'Actualizamos el dimensionado del grid
            ResizeGridColumns()

        Catch ex As Exception
            ' Any query, conversion or date error ends here, leaving the rows added so far in the
            ' grid.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The inner reader is closed before the outer one, then the connection. Each is closed
            ' only when it was ever assigned.
            If dataReader1 IsNot Nothing Then dataReader1.Close()
            If dataReader IsNot Nothing Then dataReader.Close()
            If connection IsNot Nothing Then connection.Close()
        End Try

    End Sub

#End Region

#Region "Toolbar"

    ''' <summary>
    ''' Copies the selected block as text. The selection's corners are applied again through
    ''' Row/Col/RowSel/ColSel, Clip returns that range as one string, and the string is placed on
    ''' the clipboard. An empty result makes Clipboard.SetText throw, which the Catch reports.
    ''' </summary>
    Private Sub CopyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click

        Dim aData As String

        With Me.Grid

            Try

                Dim bloco As C1.Win.C1FlexGrid.CellRange = .Selection
                .Row = bloco.r1
                .Col = bloco.c1
                .RowSel = bloco.r2
                .ColSel = bloco.c2
                aData = .Clip
                Clipboard.SetText(aData)


            Catch ex As Exception
                MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        End With

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        ' Closes only this form.
        Me.Close()

    End Sub


#End Region

#Region "Menu ContextMenu"

    Private Sub ShowFormMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowFormMenuItem.Click
        ' Shows the project's default instance of SettingsForm without blocking this form.
        My.Forms.SettingsForm.Show()

    End Sub

    ''' <summary>
    ''' Opens a print preview. The pagination state is reset first so the preview starts at grid row
    ''' 1 and page 1. The user picks a printer, the page is forced to landscape, and a full-size
    ''' preview sized like MainForm2 is shown. The preview triggers PrintDocument_PrintPage once per
    ''' page.
    ''' </summary>
    Private Sub PreviewMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewMenuItem.Click

        Try

            ' -------- VALORES DEFAULT PARA IMPRESIÓN --------

            ' Todas las páginas
            printItem = 1
            ' printPage is raised at the start of every page, so 0 here makes the first page
            ' number 1.
            printPage = 0

            ' Establece si se puede imprimir un rango finito de páginas.
            PrintDialog.AllowSomePages = False

            ' Establece si se puede configurar la impresión durante la impresión.
            PrintDialog.AllowSelection = False

            ' Establece si se permite imprimir en archivo
            PrintDialog.AllowPrintToFile = False

            ' Muestra el cuadro de diálogo y obtiene la respuesta.
            If PrintDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                ' The printer chosen in the dialog replaces the document's settings before the
                ' orientation is forced to landscape.
                PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
                PrintDocument.DefaultPageSettings.Landscape = True

                ' The preview is sized to MainForm2 and placed at the top-left of the screen.
                PrintPreviewDialog.Document = PrintDocument
                PrintPreviewDialog.Width = My.Forms.MainForm2.Width
                PrintPreviewDialog.Height = My.Forms.MainForm2.Height
                PrintPreviewDialog.Left = 0
                PrintPreviewDialog.Top = 0
                PrintPreviewDialog.ShowDialog()
            End If

        Catch ex As Exception
            ' Setup or rendering errors are shown and swallowed, so the report form stays open.
            MessageBox.Show("Préparativos para impresión fallaron: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Prints directly, with the same reset and dialog setup as the preview. Print() runs
    ''' PrintDocument_PrintPage once per page until HasMorePages is False.
    ''' </summary>
    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        Try

            ' -------- VALORES DEFAULT PARA IMPRESIÓN --------

            ' Todas las páginas
            printItem = 1
            printPage = 0

            ' Establece si se puede imprimir un rango finito de páginas.
            PrintDialog.AllowSomePages = False

            ' Establece si se puede configurar la impresión durante la impresión.
            PrintDialog.AllowSelection = False

            ' Establece si se permite imprimir en archivo
            PrintDialog.AllowPrintToFile = False

            ' Muestra el cuadro de diálogo y obtiene la respuesta.
            If PrintDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                ' Same printer and landscape setup as the preview, so printed and previewed pages
                ' lay out alike.
                PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
                PrintDocument.DefaultPageSettings.Landscape = True
                ' Pages are printed from the current grid contents. Nothing is queried again.
                PrintDocument.Print()
            End If

        Catch ex As Exception
            MessageBox.Show("Préparativos para impresión fallaron: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Draws one page of the grid. Stored font and margin settings are read, a title, subtitle and
    ''' column headers are drawn, then rows are laid out from printItem down. When the bottom limit
    ''' is reached, the footer is drawn, HasMorePages is set and the method returns. On the final
    ''' page, printItem and printPage are reset for the next run.
    ''' </summary>
    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage

        Dim curY As Integer
        Dim gridRow As Integer
        Dim curX2 As Integer
        Dim curX3 As Integer
        Dim curX4 As Integer
        Dim colX1 As Integer
        Dim colX2 As Integer
        Dim colX3 As Integer
        Dim colX4 As Integer
        Dim colX5 As Integer
        Dim curX7 As Integer
        Dim curY7 As Integer
        Dim stringSize As SizeF ' Tamaño de la cadena.
        Dim textHeight As Integer ' Alto del texto.
        Dim txtCell2 As String = String.Empty
        ' Every font created below is added here so that Finally disposes all of them, whether the
        ' page ends normally, breaks early or fails.
        Dim pageFonts As New System.Collections.Generic.List(Of Font)

        Try

            Me.Cursor = Cursors.WaitCursor

            ' Define los valores de la fuente a usar ----------------------------------------------------------------
            '
            Dim datafont As New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Microsoft Sans Serif"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))) - 2, FontStyle.Regular)
            ' The bold number font uses the same stored family and size, minus 2, as the data
            ' font. CSng throws if the stored size is not numeric.
            Dim numberfont As New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Microsoft Sans Serif"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))) - 2, FontStyle.Bold)
            Dim dateFont As New Font("Microsoft Sans Serif", 8, FontStyle.Italic)
            Dim ReportTitleFont As New Font("Microsoft Sans Serif", 14, FontStyle.Regular)
            Dim ReportUndertitleFont As New Font("Microsoft Sans Serif", 12, FontStyle.Underline Or FontStyle.Bold)
            Dim headerFont As New Font(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021271), "Microsoft Sans Serif"), CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021220), StringResources.GetString(587021236))) - 2, FontStyle.Bold Or FontStyle.Underline)

            ' The fonts are collected right after creation so none escapes disposal. An exception
            ' while creating them ends the page before they are collected.
            pageFonts.AddRange(New Font() {datafont, numberfont, dateFont, ReportTitleFont, ReportUndertitleFont, headerFont})
            ' The height of a sample string in the data font sets the step between every printed
            ' row.
            stringSize = e.Graphics.MeasureString(StringResources.GetString(587021245), datafont) ' Obtener el alto del texto.
            textHeight = CInt(stringSize.Height)

            ' Coloca la posición actual del cursor en el margen izquierdo y en la parte superior del área imprimible.
            curY = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587021192), StringResources.GetString(587021208))) * 3.94)
            ' The stored left margin is scaled by 3.94, the same factor the description-width test
            ' uses below.
            curX2 = CInt(CSng(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587021254), StringResources.GetString(587020385), StringResources.GetString(587021236))) * 3.94)
            ' The right edge and the bottom limit are fixed values, not read from the printer's
            ' page settings.
            curX7 = 1127
            curY7 = 727

            ' ENCABEZADOS ------------------------------------------------------------------------------------------------------------------------------------

            e.Graphics.DrawString("Historial de transacciones", ReportTitleFont, Brushes.Black, CSng(curX2), CSng(curY))
            ' Moves down by the title font's line height before the subtitle.
            curY = curY + CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), ReportTitleFont).Height) ' Obtener el alto del texto.

            ' The subtitle joins ReportDataBridge.ReportHeader, a resource separator and the
            ' DataSourceName value, and two of its line heights follow.
            e.Graphics.DrawString(ReportDataBridge.ReportHeader & StringResources.GetString(587020369) & ReportDataBridge.DataSourceName, ReportUndertitleFont, Brushes.Black, CSng(curX2), CSng(curY))
            curY = curY + 2 * CInt(e.Graphics.MeasureString(StringResources.GetString(587021245), ReportUndertitleFont).Height) ' Obtener el alto del texto.

            ' The second column starts a quarter of the way from the left margin to the right
            ' edge. With curX2 = 100, (1127 − 100) / 100 × 25 = 256.75, which rounds to 257, so
            ' curX3 = 357.
            curX3 = curX2 + CInt(((curX7 - curX2) / 100) * 25) ' Posición de la primera y la segunda columna

            ' The remaining width is split into six equal steps, and the right edge is recomputed
            ' from them so the last column lines up after rounding. With curX3 = 357, the step is
            ' CInt(770 / 6) = 128, the boundaries are 485, 613, 741, 869 and 997, and curX7
            ' becomes 1125.
            curX4 = CInt((curX7 - curX3) / 6)
            colX1 = curX3 + curX4
            colX2 = colX1 + curX4
            colX3 = colX2 + curX4
            colX4 = colX3 + curX4
            colX5 = colX4 + curX4
            curX7 = colX5 + curX4

            ' Headers share the row positions: description at the margin, the second column 15 to
            ' the right of curX3, and the rest right-aligned on boundaries 2 to 6.
            e.Graphics.DrawString("Descripción", headerFont, Brushes.Black, CSng(curX2), CSng(curY))
            e.Graphics.DrawString("Categoria ", headerFont, Brushes.Black, CSng(curX3 + 15), CSng(curY))
            ' Right alignment subtracts the measured text width from the boundary. The trailing
            ' spaces in some header texts pull them left of their boundary.
            e.Graphics.DrawString("Fecha", headerFont, Brushes.Black, CSng(colX2) - e.Graphics.MeasureString("Fecha", headerFont).Width, CSng(curY))
            e.Graphics.DrawString("Precio  ", headerFont, Brushes.Black, CSng(colX3) - e.Graphics.MeasureString("Precio  ", headerFont).Width, CSng(curY))
            e.Graphics.DrawString("Q.              ", headerFont, Brushes.Black, CSng(colX4) - e.Graphics.MeasureString("Q.              ", headerFont).Width, CSng(curY))
            e.Graphics.DrawString("Importe en Q.  ", headerFont, Brushes.Black, CSng(colX5) - e.Graphics.MeasureString("Importe en Q.  ", headerFont).Width, CSng(curY))
            e.Graphics.DrawString("Part. %", headerFont, Brushes.Black, CSng(curX7) - e.Graphics.MeasureString("Part. %", headerFont).Width, CSng(curY))
            ' Leaves one and a half line heights between the headers and the first row.
            curY = CInt(curY + ((3 / 2) * textHeight))

            ' RENGLONES ---------------------------------------------------------------------------------------------------------------------
            printPage = printPage + 1

            With Me.Grid
                ' Starts at printItem, so a later page continues with the row after the last one
                ' printed.
                For gridRow = printItem To .Rows.Count - 1

                    ' Rows with an empty second cell are the blank separators added by
                    ' RunButton_Click. They only add vertical space, do not move printItem, and
                    ' never trigger a page break themselves.
                    If CStr(.Item(gridRow, 1)) = String.Empty Then
                        ' Si es una división de subtotales se espacia una línea horizontalmente.
                        curY = curY + textHeight

                    Else
                        ' Related rows have no description, so nothing is drawn at the margin for
                        ' them.
                        If CStr(.Item(gridRow, 0)) = String.Empty Then
                        Else
                            ' Tries ever shorter prefixes of the description, starting at its full
                            ' length, and keeps the first one whose scaled width is less than the
                            ' scaled column width minus 1. A text that already fits is drawn
                            ' whole.
                            For letras As Integer = CStr(.Item(gridRow, 0)).Length To 1 Step -1

                                ' Si la descripción de la posición es mayor al área disponible se va reduciendo haciendo pruebas una por una hasta que  quepa en la descripción
                                If CInt(e.Graphics.MeasureString(CStr(.Item(gridRow, 0)).Substring(0, letras), datafont).Width / 3.94) < CInt((curX3 - curX2) / 3.94) - 1 Then ' Una letra menos que el espacio en blanco
                                    txtCell2 = CStr(.Item(gridRow, 0)).Substring(0, letras)
                                    Exit For
                                End If
                            Next
                            e.Graphics.DrawString(txtCell2, datafont, Brushes.Black, CSng(curX2), CSng(curY))
                        End If

                        ' Cell 1 is left-aligned 15 right of curX3. Cell 2 is right-aligned as
                        ' plain text at curX3 + 2·curX4. Cells 3–6 are formatted with a resource
                        ' format string and right-aligned at curX3 + a·curX4, which is 741 for a =
                        ' 3 in the example above. Empty cells are skipped.
                        For a As Integer = 1 To 6
                            If CStr(.Item(gridRow, a)) = String.Empty Then
                            Else
                                If a = 2 Then
                                    e.Graphics.DrawString(CStr(.Item(gridRow, a)), datafont, Brushes.Black, CSng(curX3 + (a * curX4)) - e.Graphics.MeasureString(CStr(.Item(gridRow, a)), datafont).Width, CSng(curY))
                                ElseIf a = 1 Then
                                    e.Graphics.DrawString(CStr(.Item(gridRow, a)), datafont, Brushes.Black, CSng(curX3 + 15), CSng(curY))
                                Else
                                    e.Graphics.DrawString(Format(.Item(gridRow, a), StringResources.GetString(587020421)), datafont, Brushes.Black, CSng(curX3 + (a * curX4)) - e.Graphics.MeasureString(Format(.Item(gridRow, a), StringResources.GetString(587020421)), datafont).Width, CSng(curY))
                                End If
                            End If
                        Next
                        ' The bottom check runs after the row is drawn, so the last row on a page
                        ' can reach the limit by up to one line.
                        curY = curY + textHeight

                        ' REVISIÓN DEL MARGEN INFERIOR.
                        printItem = gridRow + 1

                        ' Page full: draws the resource footer text and the right-aligned page
                        ' number 25 below the limit, asks for another page and returns. printItem
                        ' already points at the next row.
                        If curY >= curY7 Then

                            ' El cursor alcanzó el margen inferior de la página, imprimir el número de página y saltar a la siguiente.
                            e.Graphics.DrawString(StringResources.GetString(587013732), dateFont, Brushes.Black, CSng(curX2), CSng(curY7 + 25))
                            e.Graphics.DrawString(StringResources.GetString(587020429) & CStr(printPage), dateFont, Brushes.Black, CSng(curX7) - e.Graphics.MeasureString(StringResources.GetString(587020429) & CStr(printPage), dateFont).Width, CSng(curY7 + 25))
                            e.HasMorePages = True
                            Exit Sub ' Imprimir la siguiente página.
                        End If
                    End If
                Next
            End With

            ' The last page gets the same footer at the same fixed height, even when its rows end
            ' higher up.
            e.Graphics.DrawString(StringResources.GetString(587013732), dateFont, Brushes.Black, CSng(curX2), CSng(curY7 + 25))
            e.Graphics.DrawString(StringResources.GetString(587020429) & CStr(printPage), dateFont, Brushes.Black, CSng(curX7) - e.Graphics.MeasureString(StringResources.GetString(587020429) & CStr(printPage), dateFont).Width, CSng(curY7 + 25))

            ' Resetting both counters lets the next preview or print start again at the first row
            ' and page 1.
            e.HasMorePages = False ' Se acabaron las páginas, esto forzara a llamar otra vez desde la primera página para la próxima impresión.
            printItem = 1
            printPage = 0

            ' Leaving here still runs Finally, which disposes the fonts and restores the cursor.
            Exit Sub

        Catch ex As Exception
            ' An error ends the page without setting HasMorePages to True, so printing stops after
            ' it.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs on every exit path, releasing all fonts created for this page.
            For Each pageFont As Font In pageFonts
                pageFont.Dispose()
            Next
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Exports the grid. Filter index 1 writes an Excel file, and index 2 writes a text file
    ''' through TextCustom. Both include the fixed header row and only visible rows and columns.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim stExportFileName As String

        Try

            With Me.SaveFileDialog
                .Filter = "Archivos XLS (*.xls)|*.xls|Archivos CSV (*.csv)|*.csv"
                .FilterIndex = 1
                ' Cancelling the dialog leaves without writing anything.
                If .ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                stExportFileName = .FileName
            End With

            ' The choice follows the filter the user picked, not the extension typed in the file
            ' name.
            Select Case Me.SaveFileDialog.FilterIndex
                Case 1
                    ' An empty name ends the export without error.
                    If stExportFileName = String.Empty Then Exit Sub
                    With Me.Grid
                        ' Adding String.Empty around the name leaves the path as the dialog
                        ' returned it.
                        .SaveGrid(String.Empty & stExportFileName & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.Excel, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly)
                    End With
                Case 2
                    If stExportFileName = String.Empty Then Exit Sub
                    With Me.Grid
                        ' Same flags as the Excel export, so both files contain the same cells.
                        .SaveGrid(String.Empty & stExportFileName & String.Empty, C1.Win.C1FlexGrid.FileFormatEnum.TextCustom, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly)
                    End With
            End Select

        Catch ex As Exception

            ' Write errors, such as a file locked by another program, are shown and the grid is
            ' unchanged.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the movements view for the last clicked row. Header rows, out-of-range rows and rows
    ''' whose column 7 is empty are ignored. MovementsForm is shown as a maximized MDI child of
    ''' MainForm2 before its search text is filled and its movements are loaded.
    ''' </summary>
    Private Sub OpenDetailButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenDetailButton.Click

        Try

            ' AndAlso stops evaluation early, so the cell is read only after the row index is
            ' known to be inside the grid.
            If selectedRow > 0 AndAlso selectedRow < Me.Grid.Rows.Count AndAlso Not (CStr(Me.Grid.Item(selectedRow, 7)) = String.Empty) Then
                My.Forms.MovementsForm.MdiParent = My.Forms.MainForm2
                My.Forms.MovementsForm.WindowState = FormWindowState.Maximized
                My.Forms.MovementsForm.Text = StringResources.GetString(587020583)
                ' Shown before its controls are used, so the default instance is created and
                ' loaded first.
                My.Forms.MovementsForm.Show()

                With Me.Grid
                    ' SelectedText inserts the row's description at the caret, replacing any
                    ' selected text in the search box, rather than setting the whole text.
                    My.Forms.MovementsForm.SearchTextBox.SelectedText = CStr(.Item(selectedRow, 0))
                    ' Column 7 holds the value passed to LoadMovements. The description above only
                    ' fills the search box.
                    My.Forms.MovementsForm.LoadMovements(CStr(.Item(selectedRow, 7)))
                End With
            End If

        Catch ex As Exception
            MessageBox.Show("Préparativos para impresión fallaron: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub ContextCopyItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextCopyItem.Click
        ' Calls the toolbar handler directly, so the context menu copies exactly what the button
        ' copies.
        CopyButton_Click(sender, e)
    End Sub

    Private Sub ContextSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextSaveItem.Click
        ' Shares the toolbar export logic, including its dialog and format choice.
        SaveButton_Click(sender, e)
    End Sub

    Private Sub ContextPreviewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextPreviewItem.Click
        ' Runs the same preview setup, so the print counters are reset here as well.
        PreviewMenuItem_Click(sender, e)
    End Sub

    Private Sub ContextOpenItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextOpenItem.Click
        ' Uses the same selectedRow checks as the toolbar button.
        OpenDetailButton_Click(sender, e)
    End Sub

    Private Sub ContextExitItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextExitItem.Click
        ' Same effect as the toolbar exit button.
        Me.Close()
    End Sub

    Private Sub HelpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        ' Opens a help topic by id from the help file named in the string resources, with this
        ' form as the parent.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587042094))
    End Sub

#End Region

End Class
