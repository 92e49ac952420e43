' Handles an entry screen where each row holds a coefficient and twelve monthly amounts. The
' twelve-row Grid edits the amounts for one entry, with column 1 as an include checkbox and column
' 2 as the amount. OnSaveClick copies those amounts into columns 3 to 14 of C1FlexGrid3, either as
' a new row keyed by the PageCombo choice or over the row picked by a double-click. OkButton's
' caption doubles as the mode flag: OnGridRowSelected sets the edit caption and ClearEntryForm
' sets it back. _runningTotal and TitleLabel track the sum of column 1 across saves, and the
' remaining handlers export a copy of a base file and print.
Imports System.IO
Imports C1.Win.C1FlexGrid

Partial Public NotInheritable Class ReportForm3
    Inherits Form

    ' atributos ---------------------------------------------------------------------------

    Private Sub ClearEntryForm(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton10.Click

        Dim index As Integer

        ' Sets OkButton back to the caption that OnSaveClick treats as add mode, since only the
        ' caption set on double-click selects the edit path.
        OkButton.Text = StringResources.GetString(587024031)

        ' habilita criação de categoria
        C1NumericEdit2.Enabled = True
        C1NumericEdit2.Value = Nothing

        ' prepara flex de ensaios
        For index = 0 To 11
            ' Unchecking and blanking all twelve Grid rows leaves nothing for the IIf in
            ' OnSaveClick to copy, so every month would be stored as 0.
            Grid(index, 1) = False
            Grid(index, 2) = Nothing
            C1NumericEdit2.Focus()
        Next

    End Sub

    ''' <summary>
    ''' Saves the Grid amounts into C1FlexGrid3. The OkButton caption picks the path: the edit
    ''' caption overwrites row _currentRow, and any other caption appends a new row. Both paths
    ''' reject an empty or zero coefficient and stop unless _isConfirmed is set after
    ''' ComputeSecondaryTotal. They then clear the inputs and refit the lookup columns.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click

        Dim index As Integer

        Try

            ' categoria
            If OkButton.Text = StringResources.GetString(587024085) Then

                ' verifica se coeficiente foi informado
                If C1NumericEdit2.Text = String.Empty Then
                    ' Empty text is handled first, so the ElseIf numeric comparison with zero is
                    ' reached only when text is present.
                    MessageBox.Show(StringResources.GetString(587024037), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    C1NumericEdit2.Focus()
                    Exit Sub
                ElseIf C1NumericEdit2.Text = 0 Then
                    MessageBox.Show(StringResources.GetString(587024037), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    C1NumericEdit2.Focus()
                    Exit Sub
                End If

                ' cria a categoria 
                Call ComputeSecondaryTotal(sender, e)
                ' ComputeSecondaryTotal runs first and _isConfirmed is read afterwards; when it is
                ' False the save stops before C1FlexGrid3 or the total changes.
                If _isConfirmed = False Then
                    Exit Sub
                End If

                ' acrescenta item na matriz
                With C1FlexGrid3
                    ' descrição da categoria
                    _runningTotal -= CDbl(.Item(_currentRow, 1))
                    ' The old coefficient was taken out of _runningTotal just above, so after the
                    ' addition below the total counts the new value once: a total of 10 with an
                    ' old 3 and a new 5 becomes 10 - 3 + 5 = 12.
                    .Item(_currentRow, 1) = C1NumericEdit2.Text
                    ' Grid row index maps to C1FlexGrid3 column index + 3, so the twelve amounts
                    ' land in columns 3 to 14, and unchecked rows are stored as 0.
                    For index = 0 To 11
                        ' coeficientes
                        .Item(_currentRow, index + 3) = IIf(Grid(index, 1), Grid(index, 2), 0)
                    Next
                End With

                ' incrementa total de coficientes
                _runningTotal += C1NumericEdit2.Text
                TitleLabel.Text = Format(_runningTotal, StringResources.GetString(587020421))

                PageCombo.SelectedIndex = -1
                Call ClearSecondaryGrid()
                Call PageCombo.Focus()

                C1NumericEdit2.Enabled = False
                ' Only the edit path restores the add caption; the add path leaves the caption
                ' unchanged.
                OkButton.Text = StringResources.GetString(587024031)

                ' habilita criação de novas categorias
                Call FitLookupGridColumns()

                ' centro de custo
            Else

                ' verifica se existe centro de custo selecionado
                If PageCombo.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587024188), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    PageCombo.Focus()
                    Exit Sub
                End If

                ' verifica se centro de custo já existe
                With C1FlexGrid3
                    ' Row 0 is skipped here, just as OnGridRowSelected loads only rows above 0. A
                    ' column 0 value equal to the combo text rejects the entry as a duplicate.
                    For index = 1 To .Rows.Count - 1
                        If CStr(.Item(index, 0)) = PageCombo.Text Then
                            MessageBox.Show(StringResources.GetString(587024354), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            PageCombo.Focus()
                            Exit Sub
                        End If
                    Next
                End With

                ' verifica se coeficiente foi informado
                If C1NumericEdit2.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587024037), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    C1NumericEdit2.Focus()
                    Exit Sub
                ElseIf C1NumericEdit2.Text = 0 Then
                    MessageBox.Show(StringResources.GetString(587024037), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    C1NumericEdit2.Focus()
                    Exit Sub
                End If

                ' cria o centro de custo
                Call ComputeSecondaryTotal(sender, e)
                If _isConfirmed = False Then
                    Exit Sub
                End If

                ' acrescenta item na matriz
                With C1FlexGrid3
                    ' The new row is built from the combo's first column, the typed coefficient
                    ' and the combo's second column, joined with a resource separator, so the
                    ' coefficient sits between the two combo values.
                    .AddItem(PageCombo.GetItemText(PageCombo.SelectedIndex, 0) & StringResources.GetString(587013637) & C1NumericEdit2.Text & StringResources.GetString(587013637) & PageCombo.GetItemText(PageCombo.SelectedIndex, 1))

                    For index = 0 To 11
                        ' The row just appended is the last one, Rows.Count - 1, so the amounts go
                        ' there with the same +3 column offset as the edit path.
                        .Item(.Rows.Count - 1, index + 3) = IIf(Grid(index, 1), Grid(index, 2), 0)
                    Next

                End With

                ' incrementa total de coficientes
                _runningTotal += C1NumericEdit2.Text
                TitleLabel.Text = Format(_runningTotal, StringResources.GetString(587020421))

                PageCombo.SelectedIndex = -1
                Call ClearSecondaryGrid()
                Call PageCombo.Focus()

                ' Both paths disable the coefficient editor after a save, so only ClearEntryForm
                ' or a double-click enables it again.
                C1NumericEdit2.Enabled = False

                ' habilita criação de novas categorias
                Call FitLookupGridColumns()

            End If

        Catch ex As Exception
            ' Any error, such as converting non-numeric text, is shown as a message, and whatever
            ' changes were already made stay in place.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the amount and checkbox of the Grid row last pressed with the mouse, as recorded by
    ''' OnGridMouseDown.
    ''' </summary>
    Private Sub ResetSelectedRow(ByVal sender As Object, ByVal e As EventArgs) Handles PasteMenuItem.Click
        Grid.Item(_selectedRow, 2) = Nothing
        Grid.Item(_selectedRow, 1) = False
    End Sub

    ''' <summary>
    ''' Gives the selected Grid row whatever part of the typed total the other checked rows do not
    ''' already use. For example, a total of 100 with rows 0 and 1 checked at 30 and 20 and row 2
    ''' selected leaves 100 - 30 - 20 = 50 for row 2, which is then checked.
    ''' </summary>
    Private Sub UpdateRowTotal(ByVal sender As Object, ByVal e As EventArgs) Handles CopyMenuItem.Click

        Dim index As Integer
        Dim total As Double = 0

        ' ****************************************************************************************
        '   efetua a divisão proporcional do valor do ensaio entre os meses
        ' ****************************************************************************************
        With Grid

            ' total do ensaio
            If C1NumericEdit2.Text <> String.Empty Then
                ' With an empty editor, total stays 0 and the selected row is left unchanged.
                total = C1NumericEdit2.Text
                For index = 0 To 11
                    If index <> _selectedRow And CBool(.Item(index, 1)) Then
                        total -= CDbl(.Item(index, 2))
                    End If
                Next
            End If

            ' caso exista valor a ser rateado
            If total <> 0 Then
                ' Only a zero remainder is skipped; a negative remainder, when the other rows
                ' exceed the total, is still written.
                .Item(_selectedRow, 2) = total
                .Item(_selectedRow, 1) = True
            End If

        End With

    End Sub

    Private Sub OnCalculateClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton13.Click
        ' Runs the same calculation OnSaveClick performs before saving, without changing
        ' C1FlexGrid3.
        Call ComputeSecondaryTotal(sender, e)
    End Sub

    ''' <summary>
    ''' Keeps each Grid row's checkbox in step with its amount after an edit. Unchecking clears the
    ''' amount, an empty or zero amount unchecks the row, and any other amount checks it.
    ''' </summary>
    Private Sub OnGridCellChanged(ByVal sender As Object, ByVal e As RowColEventArgs) Handles Grid.AfterEdit

        With Grid

            If e.Col = 1 Then

                If Not CBool(.Item(e.Row, 1)) Then
                    .Item(e.Row, 2) = Nothing
                End If

            ElseIf e.Col = 2 Then

                ' The empty test comes first so that CDbl is applied only to non-empty text.
                If CStr(.Item(e.Row, 2)) = String.Empty Then
                    .Item(e.Row, 2) = Nothing
                    .Item(e.Row, 1) = False
                ElseIf CDbl(.Item(e.Row, 2)) = 0 Then
                    .Item(e.Row, 2) = Nothing
                    .Item(e.Row, 1) = False
                Else
                    .Item(e.Row, 1) = True
                End If

            End If

        End With

    End Sub

    Private Sub OnGridMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Grid.MouseDown
        ' MouseRow is stored on every press so that the menu handlers act on the row under the
        ' pointer.
        _selectedRow = Grid.MouseRow
    End Sub

    Private Sub Grid_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.SizeChanged
        ' Column widths are refitted whenever Grid is resized.
        FitGridColumns()
    End Sub

    ''' <summary>
    ''' Loads a double-clicked C1FlexGrid3 row into the editors and switches OkButton to the edit
    ''' caption. _currentRow is kept even for row 0, but only rows above 0 are loaded, and
    ''' OnSaveClick later writes back into _currentRow.
    ''' </summary>
    Private Sub OnGridRowSelected(ByVal sender As Object, ByVal e As EventArgs) Handles C1FlexGrid3.DoubleClick

        Dim index As Integer

        Try
            With C1FlexGrid3

                ' verifica a linha selecionada
                _currentRow = .Row

                ' caso seja uma categoria
                If .Row > 0 Then

                    ' edição
                    C1NumericEdit2.Enabled = True
                    C1NumericEdit2.Text = .Item(.Row, 1)
                    OkButton.Text = StringResources.GetString(587024085)

                    ' prepara flex de ensaios
                    Call ClearSecondaryGrid()

                    ' carrega os coeficientes
                    For index = 0 To 11
                        ' Only non-zero months are copied back and checked, because OnSaveClick
                        ' stored unchecked months as 0; zero months stay as ClearSecondaryGrid
                        ' left them.
                        If CDbl(.Item(.Row, index + 3)) <> 0 Then
                            Grid.Item(index, 2) = CDbl(.Item(.Row, index + 3))
                            Grid.Item(index, 1) = True
                        End If
                    Next

                End If

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for a name, copies a base file from ExportFolder to a per-user path under that folder,
    ''' and then fills it through SaveGridToDatabase. An empty reply, which InputBox also returns on
    ''' cancel, stops here.
    ''' </summary>
    Private Sub OnCreateFileClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click

        Dim fileName As String = String.Empty
        Dim filePath As String = String.Empty

        Try
            fileName = InputBox(StringResources.GetString(587024346), StringResources.GetString(587013732))
            If fileName = String.Empty Then Exit Sub

            ' tamanho máximo do nome 
            If fileName.Length > 30 Then fileName = fileName.Substring(0, 30)

            ' Names longer than 30 characters were cut to their first 30 above. Label3's text
            ' picks which of two resource suffixes ends the path; the rest of the path is the same
            ' in both cases.
            If Label3.Text = StringResources.GetString(587012208) Then

                ' empresa
                filePath = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020229) & fileName & StringResources.GetString(587016711)

            Else

                ' empreendimento
                filePath = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020229) & fileName & StringResources.GetString(587017051)

            End If

            ' cria a cópia da base de dados
            File.Copy(ReportDataBridge.ExportFolder & StringResources.GetString(587023457), filePath)

            ' copia tabelas do arquivo original no destino
            Call SaveGridToDatabase(fileName)

        Catch ex As Exception
            ' File.Copy without overwrite throws when the target already exists, so a repeated
            ' name ends up here and SaveGridToDatabase is not called.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub OnOpenSettingsClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem3.Click
        My.Forms.SettingsForm.Show()
    End Sub

    Private Sub OnPrintPreviewClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click

        Try
            ' The paging fields are reset before the dialog so that every preview starts from page
            ' 1 with _pageCount 0 and _secondRow 1.
            _currentPage = 1
            _pageCount = 0 : _secondRow = 1

            ' preparar as configurações da impressão
            PrintDialog1.AllowSomePages = False
            PrintDialog1.AllowSelection = False
            PrintDialog1.AllowPrintToFile = False


            ' mostra o diálogo de configuração 
            If PrintDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

                ' configura o objeto de impressao com os parametros do dialogo 
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings

                ' configura o documento para visualizacao 
                PrintPreviewDialog1.Document = PrintDocument1

                'Mostra o diálogo de visualização 
                PrintPreviewDialog1.Width = My.Forms.MainForm2.Width
                PrintPreviewDialog1.Height = My.Forms.MainForm2.Height
                PrintPreviewDialog1.Left = 0
                PrintPreviewDialog1.Top = 0
                ' The preview is sized to the main form at the screen origin.
                PrintPreviewDialog1.ShowDialog()

            End If

        Catch ex As Exception
            ' The message is a resource prefix followed by the exception text.
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click

        Try
            ' Same reset as in OnPrintPreviewClick, so a print after a preview does not reuse the
            ' paging values the preview left behind.
            _currentPage = 1
            _pageCount = 0 : _secondRow = 1

            ' preparar as configurações da impressão 
            PrintDialog1.AllowSomePages = False
            PrintDialog1.AllowSelection = False
            PrintDialog1.AllowPrintToFile = False

            ' mostra o diálogo de configuração 
            If PrintDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

                ' configura o objeto de impressao com os parametros do dialogo 
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings

                ' manda imprimir 
                PrintDocument1.Print()

            End If

        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

End Class
