''' <summary>
''' Maintains the anagraficaCCLibera table of numbered entries and their descriptions, shown in
''' ItemsGrid as a code column and a description column. On load the grid is sized and filled from
''' the table. The save, edit and delete buttons validate the two text boxes, run SQL through
''' DataAccess.Connection, then apply the same change to the grid, so grid and table stay in step
''' without a reload. After each change, one of two other forms is asked to reload, chosen by
''' ReportDataBridge flags. Print and preview share PrintDocument_PrintPage, which pages through the
''' grid rows using two fields that the menu handlers reset before each job.
''' </summary>
Public NotInheritable Class ItemListForm

    'variabili ad uso della form
    Private keyNotAllowed As Boolean
    ''' <summary>
    ''' Index of the next grid row to draw; it persists between PrintPage calls so each page resumes
    ''' where the previous one stopped.
    ''' </summary>
    Private nextRowToPrint As Integer
    ''' <summary>
    ''' Page number shown in the footer; PrintPage increments it at the start of each page it draws.
    ''' </summary>
    Private printedPages As Integer

    Public Sub LoadItems()
        Try
            Dim reader As System.Data.OleDb.OleDbDataReader
            ' Every column is selected but only cclIDCC and cclDescrizione are read; each record
            ' is appended to the grid as code, tab, description, and the tab splits the text into
            ' the two columns.
            reader = DataAccess.Connection.QueryReader("Select * From anagraficaCCLibera")

            If reader.HasRows = True Then
                Do While reader.Read() = True
                    Me.ItemsGrid.AddItem(CInt(reader("cclIDCC")) & vbTab & CStr(reader("cclDescrizione")))
                Loop
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs whether the read succeeded or threw, so the connection is closed in both cases.
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub

    Public Sub ResizeColumns()
        Dim unit As Single = 0
        With ItemsGrid
            ' Splits the grid width into hundredths: for a width of 500, unit is 5, the code
            ' column gets 90 and the description column gets 500 - 90 - 4 = 406.
            unit = .Width / 100
            .Cols(0).Width = unit * 18
            .Cols(1).Width = .Width - .Cols(0).Width - 4

            'ridimensiona la riga di intestazione
            .Rows(0).Height = 27
        End With
    End Sub

    Private Sub CodeTextBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CodeTextBox.KeyDown
        keyNotAllowed = False
        ' KeyDown flags every key other than the unshifted top-row digits, the keypad digits and Backspace.
        ' KeyPress then drops the flagged character, so only digits are typed, and with MaxLength
        ' 3 a typed code is at most three digits. Keys that raise no KeyPress, such as the arrows
        ' or Delete, are never blocked.
        If Not (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9 AndAlso Not e.Shift) Then
            If Not (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) Then
                If Not e.KeyCode = Keys.Back Then

                    keyNotAllowed = True
                End If
            End If
        End If
    End Sub

    Private Sub CodeTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CodeTextBox.KeyPress
        ' Relies on KeyDown having run for the same keystroke; KeyDown resets the flag on every
        ' key, so one blocked key does not block the next.
        If keyNotAllowed = True Then e.Handled = True
    End Sub

    Private Sub CodeTextBox_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CodeTextBox.SizeChanged
        ResizeColumns()
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub InsertItem(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        Try
            Dim grid As C1.Win.C1FlexGrid.C1FlexGrid
            grid = Me.ItemsGrid

            'verifica inserimento Capitolo
            If Me.CodeTextBox.Text = String.Empty Then
                ' Checks run in order: code present, code not already in the grid, description
                ' present; the first failure shows a message, focuses the box concerned and stops
                ' before anything is written.
                MessageBox.Show("Inserire il Capitolo.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.CodeTextBox.Focus()
                Exit Sub
            End If

            ' verifica che il capitolo non sia duplicato
            For row As Integer = 1 To (grid.Rows.Count - 1)
                ' Compares as integers, so a code typed as 007 matches an existing row 7; starting
                ' at 1 skips the header row 0.
                If CInt(grid(row, 0)) = CInt(Me.CodeTextBox.Text) Then
                    MessageBox.Show("Capitolo già inserito.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.CodeTextBox.Focus()
                    Exit Sub
                End If
            Next

            ' verifica inserimento descrizione
            If Me.NameTextBox.Text = String.Empty Then
                MessageBox.Show("Inserire la Descrizione.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.NameTextBox.Focus()
                Exit Sub
            End If

            ' inserisce il nuovo capitolo
            DataAccess.Connection.RunNonQuery("insert Into anagraficaCCLibera values (" & CStr(CInt(Me.CodeTextBox.Text)) & StringResources.GetString(587007948) & Me.NameTextBox.Text.Replace("'", "''") & StringResources.GetString(587008435), String.Empty)
            ' The grid row uses the same normalised code as the INSERT, so 007 appears as 7, and
            ' sorting on column 0 puts the new row in order.
            grid.AddItem(CStr(CInt(Me.CodeTextBox.Text)) & vbTab & Me.NameTextBox.Text)
            grid.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 0)
            Me.CodeTextBox.Text = String.Empty
            Me.NameTextBox.Text = String.Empty
            Me.CodeTextBox.Focus()

            ' Select Case True runs only the first case whose flag is True, so with both flags set
            ' only AllocationForm is refreshed.
            Select Case True
                Case ReportDataBridge.IsBackupEnabled
                    My.Forms.AllocationForm.LoadCategories()
                Case ReportDataBridge.IsArchiveEnabled
                    My.Forms.PaymentAllocationForm.comboRepFillF()
            End Select

            grid = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub ItemListForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ResizeColumns()
        LoadItems()
    End Sub

    Private Sub DeleteItem(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteButton.Click
        Try
            Dim grid As C1.Win.C1FlexGrid.C1FlexGrid
            grid = Me.ItemsGrid

            ' Row 0 is the header and a negative Row means nothing is selected; both cases do
            ' nothing.
            If Not grid.Row <= 0 Then
                ' After confirmation, the DELETE uses the integer code of the selected row, and
                ' the grid row is removed only when exactly one table row was deleted; otherwise a
                ' message is shown and the grid is left unchanged.
                If MessageBox.Show("Sei sicuro di voler cancellare il capitolo " & CStr(grid(grid.Row, 0)) & StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    'cancella il capitolo
                    If DataAccess.Connection.RunNonQuery("delete from anagraficaCCLibera where cclIDCC=" & CInt(grid(grid.Row, 0)) & String.Empty, String.Empty) = 1 Then
                        grid.RemoveItem(grid.Row)
                        Select Case True
                            Case ReportDataBridge.IsBackupEnabled
                                My.Forms.AllocationForm.LoadCategories()
                            Case ReportDataBridge.IsArchiveEnabled
                                My.Forms.PaymentAllocationForm.comboRepFillF()
                        End Select
                    Else
                        MessageBox.Show("E' impossibile cancellare il capitolo.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
            grid = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ItemsGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ItemsGrid.Click
    End Sub

    Private Sub ItemsGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ItemsGrid.DoubleClick
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid
        grid = Me.ItemsGrid

        If Not grid.Row <= 0 Then
            ' Copies the selected row into the two boxes so EditButton can change the description
            ' of that code.
            Me.CodeTextBox.Text = CStr(grid(grid.Row, 0))
            Me.NameTextBox.Text = CStr(grid(grid.Row, 1))
        End If

        grid = Nothing
    End Sub

    Private Sub UpdateItem(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditButton.Click
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid
        Dim todo As Boolean = False
        Dim i As Integer = 0

        Try
            grid = Me.ItemsGrid

            'verifica inserimento Capitolo
            If Me.CodeTextBox.Text = String.Empty Then
                MessageBox.Show(StringResources.GetString(587015321), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.CodeTextBox.Focus()
                Exit Sub
            End If

            ' verifica inserimento descrizione
            If Me.NameTextBox.Text = String.Empty Then
                MessageBox.Show(StringResources.GetString(587015321), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.NameTextBox.Focus()
                Exit Sub
            End If

            'verifico che il capitolo è contenuto nella griglia
            For i = 1 To grid.Rows.Count - 1
                ' Matches the typed text against the grid text rather than comparing integers as
                ' InsertItem does, so 007 is not matched to row 7 and takes the insert path below.
                If Me.CodeTextBox.Text = CStr(grid(i, 0)) Then
                    todo = True
                    Exit For
                End If
            Next

            If Not todo Then
                If MessageBox.Show("Il capitolo " & Me.CodeTextBox.Text & " non è presente nell'anagrafica. Vuoi inserirlo.", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    ' Reuses the save handler, which repeats the validation and the integer
                    ' duplicate check before inserting.
                    InsertItem(sender, e)
                End If
                Exit Sub
            End If

            'aggiorna la descrizione
            If DataAccess.Connection.RunNonQuery("UPDATE anagraficaCCLibera Set cclDescrizione='" & Me.NameTextBox.Text.Replace("'", "''") & "' WHERE cclIDCC=" & CInt(Me.CodeTextBox.Text) & String.Empty, String.Empty) = 1 Then
                ' Only the description changes, with the code as the key; the grid cell is updated
                ' and the boxes cleared only when exactly one table row was affected.
                For i = 1 To grid.Rows.Count - 1
                    If Me.CodeTextBox.Text = CStr(grid(i, 0)) Then
                        grid(i, 1) = Me.NameTextBox.Text
                        Me.CodeTextBox.Text = String.Empty
                        Me.NameTextBox.Text = String.Empty
                        Me.CodeTextBox.Focus()
                        Exit For
                    End If
                Next

                Select Case True
                    Case ReportDataBridge.IsBackupEnabled
                        My.Forms.AllocationForm.LoadCategories()
                    Case ReportDataBridge.IsArchiveEnabled
                        My.Forms.PaymentAllocationForm.comboRepFillF()
                End Select

            Else
                MessageBox.Show("Capitolo non aggiornato.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            grid = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ShowPrintSettings(ByVal sender As Object, ByVal e As EventArgs) Handles SettingsMenuItem.Click
        My.Forms.SettingsForm.Show()
    End Sub

    ' gestione stampa e anteprima di stampa flex
    Private Sub ShowPrintPreview(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPreviewMenuItem.Click
        Try

            ' Reset before the dialog so the first PrintPage call starts at grid row 1 on page 1.
            nextRowToPrint = 1 ' riga da stampare
            printedPages = 0 ' contatore delle pagine stampate

            ' Page ranges, selection and print-to-file are turned off because PrintPage prints
            ' every grid row from nextRowToPrint onward.
            PrintDialog.AllowSomePages = False
            PrintDialog.AllowSelection = False
            PrintDialog.AllowPrintToFile = False

            If PrintDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
                PrintPreviewDialog.Document = PrintDocument
                ' The preview window takes the size of MainForm2 and is placed at the top-left of
                ' the screen; its pages are produced by raising PrintPage.
                PrintPreviewDialog.Width = My.Forms.MainForm2.Width
                PrintPreviewDialog.Height = My.Forms.MainForm2.Height
                PrintPreviewDialog.Left = 0
                PrintPreviewDialog.Top = 0
                PrintPreviewDialog.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show("Impossibile stampare riepilogo." & Chr(13) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub PrintItems(ByVal sender As Object, ByVal e As EventArgs) Handles PrintMenuItem.Click
        Try

            nextRowToPrint = 1
            printedPages = 0

            PrintDialog.AllowSomePages = False
            PrintDialog.AllowSelection = False
            PrintDialog.AllowPrintToFile = False

            If PrintDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                PrintDocument.PrinterSettings = PrintDialog.PrinterSettings
                ' Print raises PrintPage once per page until a call leaves HasMorePages False.
                PrintDocument.Print()
            End If

        Catch ex As Exception

            MessageBox.Show("Impossibile stampare riepilogo." & Chr(13) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        Dim i As Integer
        Dim contatore As Integer
        Dim stampata As String
        stampata = String.Empty
        Dim fontRighe As System.Drawing.Font = Nothing
        Dim fontDescrizione As System.Drawing.Font = Nothing
        Dim fontTitolo1 As System.Drawing.Font = Nothing
        Dim fontTitolo2 As System.Drawing.Font = Nothing
        Dim fontIntestazione As System.Drawing.Font = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor

            'setta i caratteri da utilizzare per disegnare sul foglio
            fontRighe = New System.Drawing.Font(GetSetting("PContaCasa", "generale", "font", "Segoe UI"), CSng(GetSetting("PContaCasa", "generale", "dimensione_carattere_report", StringResources.GetString(587021236))), FontStyle.Regular)
            fontDescrizione = New System.Drawing.Font("Segoe UI", 8, FontStyle.Italic)
            fontTitolo1 = New System.Drawing.Font("Segoe UI", 14, FontStyle.Regular)
            fontTitolo2 = New System.Drawing.Font("Segoe UI", 12, FontStyle.Bold Or FontStyle.Underline)
            fontIntestazione = New System.Drawing.Font(GetSetting("PContaCasa", "generale", "font", "Segoe UI"), CSng(GetSetting("PContaCasa", "generale", "dimensione_carattere_report", StringResources.GetString(587021236))), FontStyle.Bold Or FontStyle.Underline)

            Dim taglia As SizeF
            Dim dimensioneCarattere As Integer
            ' The height of a sample string in the row font is the line step used for every grid
            ' row.
            taglia = e.Graphics.MeasureString("ZA", fontRighe)
            dimensioneCarattere = CInt(taglia.Height)

            ' The top offset is the titoli_a_partire_dal setting times 3.94; the left edge yy is
            ' colonna_partenza_riferimento plus 5, times 3.94, so a setting of 10 gives CInt(59.1)
            ' = 59.
            contatore = CInt(CSng(GetSetting("PContaCasa", "generale", "titoli_a_partire_dal", StringResources.GetString(587021208))) * 3.94)
            Dim yy As Integer = CInt((CDbl(GetSetting("PContaCasa", "generale", "colonna_partenza_riferimento", StringResources.GetString(587021236))) + 5) * 3.94)

            Dim partenzaY As Integer = contatore 'riga dalla quale iniziare a scrivere
            Dim partenzaX As Integer
            Dim larghezza As Integer
            Dim altezza As Integer

            ' Fixed printable width and height are chosen by orientation; they bound the
            ' description width and decide the page break.
            If Not PrintDocument.DefaultPageSettings.Landscape Then
                larghezza = 749
                altezza = 1070
            Else
                larghezza = 1111
                altezza = 727
            End If

            Dim LargSpazio As Integer
            LargSpazio = larghezza - yy

            'Stampa la riga dell'intestazione
            e.Graphics.DrawString("Capitolo", fontTitolo1, Brushes.Black, yy, partenzaY)

            'stampa la descrizione successiva
            taglia = e.Graphics.MeasureString("ZA", fontTitolo1)
            partenzaY = partenzaY + CInt(taglia.Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader, fontTitolo2, Brushes.Black, yy, partenzaY)

            'stampa la descrizione successiva
            taglia = e.Graphics.MeasureString("ZA", fontTitolo2)
            partenzaY = partenzaY + 2 * CInt(taglia.Height)

            'setto i limiti
            partenzaX = yy + CInt(LargSpazio / 100 * 15)

            ' partenzaX splits the columns at 15% of the space right of yy: with portrait width
            ' 749 and yy 59, 690 / 100 * 15 = 103.5 rounds to 104, so partenzaX is 163. Codes and
            ' the first heading are right-aligned to end 25 units left of it, and descriptions
            ' start at it.
            e.Graphics.DrawString("Entrate", fontIntestazione, Brushes.Black, partenzaX - 25 - (e.Graphics.MeasureString("Entrate", fontIntestazione)).Width, partenzaY)
            e.Graphics.DrawString("Uscite", fontIntestazione, Brushes.Black, partenzaX, partenzaY)

            'incremento di una riga per lasciare uno spazio vuoto
            partenzaY = CInt(partenzaY + 1.5 * dimensioneCarattere)

            'stampa la prima pagina
            printedPages = printedPages + 1

            ' The loop resumes at nextRowToPrint, and the titles and headings above are redrawn on
            ' every page.
            With ItemsGrid
                For i = nextRowToPrint To (.Rows.Count - 1)
                    'stampa il capitolo
                    e.Graphics.DrawString(CStr(.Item(i, 0)), fontRighe, Brushes.Black, partenzaX - 25 - (e.Graphics.MeasureString(CStr(.Item(i, 0)), fontRighe)).Width, partenzaY)

                    'verifico quanti caratteri entrano nello spazio a disposizione
                    stampata = String.Empty
                    ' Tries prefixes from the full description down to one character and keeps the
                    ' longest whose width / 3.94, rounded, is under the rounded (larghezza -
                    ' partenzaX) / 3.94 minus 1; with 749 - 163 = 586 that limit is 149 - 1 = 148.
                    ' An empty description, or one whose first character does not fit, prints as
                    ' nothing.
                    For q As Integer = CStr(.Item(i, 1)).Length To 1 Step -1
                        If CInt((e.Graphics.MeasureString(CStr(.Item(i, 1)).Substring(0, q), fontRighe)).Width / 3.94) < CInt((larghezza - partenzaX) / 3.94) - 1 Then
                            stampata = CStr(.Item(i, 1)).Substring(0, q)
                            Exit For
                        End If
                    Next

                    e.Graphics.DrawString(stampata, fontRighe, Brushes.Black, partenzaX, partenzaY)

                    partenzaY = partenzaY + dimensioneCarattere

                    ' Advanced after each drawn row so a page break resumes on the following row.
                    nextRowToPrint = i + 1

                    'se il prossimo giro non scrivibile sul foglio
                    If partenzaY >= altezza Then
                        ' Once the next line would start at or below altezza, the footer is drawn
                        ' 25 units below that limit and HasMorePages = True makes the document
                        ' raise PrintPage again for the next page.
                        e.Graphics.DrawString("Parte P.C.", fontDescrizione, Brushes.Black, yy, altezza + 25)
                        e.Graphics.DrawString("Pagina " & CStr(printedPages), fontDescrizione, Brushes.Black, larghezza - (e.Graphics.MeasureString("Pagina " & CStr(printedPages), fontDescrizione)).Width, altezza + 25)

                        e.HasMorePages = True
                        Exit Sub
                    End If
                Next
            End With

            ' Reached only after the last grid row, so the footer is drawn and the job ends.
            e.Graphics.DrawString("Parte P.C.", fontDescrizione, Brushes.Black, yy, altezza + 25)
            e.Graphics.DrawString("Pagina " & CStr(printedPages), fontDescrizione, Brushes.Black, larghezza - (e.Graphics.MeasureString("Pagina " & CStr(printedPages), fontDescrizione)).Width, altezza + 25)
            e.HasMorePages = False

            ' Resetting here lets a print started from the preview window, or a second preview
            ' pass, begin again at row 1 and page 1.
            nextRowToPrint = 1
            printedPages = 0

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Fonts are created for each page and disposed here, also when drawing throws.
            Me.Cursor = Cursors.Default
            If fontRighe IsNot Nothing Then fontRighe.Dispose()
            If fontDescrizione IsNot Nothing Then fontDescrizione.Dispose()
            If fontTitolo1 IsNot Nothing Then fontTitolo1.Dispose()
            If fontTitolo2 IsNot Nothing Then fontTitolo2.Dispose()
            If fontIntestazione IsNot Nothing Then fontIntestazione.Dispose()
        End Try

    End Sub

    Private Sub ShowHelpTopic(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolButton.Click
        ' The help file and topic id both come from StringResources.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587014908))
    End Sub
End Class
