' Drives a twelve-row allocation grid (C1FlexGrid2), where each row has a check flag in column 1
' and an amount in column 2, plus a second grid (Grid) with the same layout that is fed from
' C1NumericEdit2. An amount typed in C1NumericEdit1 can be spread over the checked rows, topped up
' into one row, or checked against the grid's sum by ComputeEntryTotal, which sets the shared
' _isConfirmed flag. SubmitEntry then writes the amount and the twelve row values into C1FlexGrid1
' (columns 3 to 14), either appending a new row or overwriting the row picked by double-click, and
' keeps _accumulatedTotal and Label6 in step. Button1's caption decides whether SubmitEntry edits
' or adds: LoadSelectedRow sets it to one resource string, and ResetEntryForm and the edit path of
' SubmitEntry set it to another.
Partial Public NotInheritable Class ReportForm3
    Inherits Form

    ''' <summary>
    ''' Runs on form Load. Both grids get the same twelve resource labels in column 0. Row i of
    ''' C1FlexGrid2 maps to column i + 3 of C1FlexGrid1 in LoadSelectedRow and SubmitEntry.
    ''' </summary>
    Private Sub InitializeGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim monthGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid2

        FitGridColumns()
        monthGrid(0, 0) = StringResources.GetString(587013372)
        monthGrid(1, 0) = StringResources.GetString(587013320)
        monthGrid(2, 0) = StringResources.GetString(587013334)
        monthGrid(3, 0) = StringResources.GetString(587013282)
        monthGrid(4, 0) = StringResources.GetString(587013294)
        monthGrid(5, 0) = StringResources.GetString(587013305)
        monthGrid(6, 0) = StringResources.GetString(587013253)
        monthGrid(7, 0) = StringResources.GetString(587013265)
        monthGrid(8, 0) = StringResources.GetString(587013278)
        monthGrid(9, 0) = StringResources.GetString(587013487)
        monthGrid(10, 0) = StringResources.GetString(587013501)
        monthGrid(11, 0) = StringResources.GetString(587013453)
        monthGrid = Nothing

        Dim secondGrid As C1.Win.C1FlexGrid.C1FlexGrid = Grid

        FitGridColumns()
        secondGrid(0, 0) = StringResources.GetString(587013372)
        secondGrid(1, 0) = StringResources.GetString(587013320)
        secondGrid(2, 0) = StringResources.GetString(587013334)
        secondGrid(3, 0) = StringResources.GetString(587013282)
        secondGrid(4, 0) = StringResources.GetString(587013294)
        secondGrid(5, 0) = StringResources.GetString(587013305)
        secondGrid(6, 0) = StringResources.GetString(587013253)
        secondGrid(7, 0) = StringResources.GetString(587013265)
        secondGrid(8, 0) = StringResources.GetString(587013278)
        secondGrid(9, 0) = StringResources.GetString(587013487)
        secondGrid(10, 0) = StringResources.GetString(587013501)
        secondGrid(11, 0) = StringResources.GetString(587013453)
        secondGrid = Nothing

        Try
            ' Which loader fills the item lists depends on whether Label3 currently shows one
            ' particular resource string. Any exception from loading is shown in a message box
            ' instead of escaping the Load handler.
            If Label3.Text = StringResources.GetString(587012208) Then
                LoadItemLists()
            Else
                LoadItemListsSimple()
            End If
            ' Setting both widths to the control's own width makes the dropdown column as wide as
            ' the combo itself.
            C1Combo1.DefColWidth = C1Combo1.Width
            C1Combo1.ColumnWidth = C1Combo1.Width
            PageCombo.DefColWidth = PageCombo.Width
            PageCombo.ColumnWidth = PageCombo.Width
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


    ''' <summary>
    ''' Keeps a row's check flag and amount consistent after an edit. Unchecking clears the amount,
    ''' an empty or zero amount clears itself and unchecks the row, and any other amount checks it.
    ''' For example, typing 250 in column 2 checks that row, while typing 0 leaves the row unchecked
    ''' with no amount.
    ''' </summary>
    Private Sub GridAfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid2.AfterEdit

        Dim monthGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid2

        If e.Col = 1 Then
            If CBool(monthGrid((e.Row), 1)) = False Then
                monthGrid((e.Row), 2) = Nothing
            End If
        Else
            If e.Col = 2 Then
                ' The empty test must come before CDbl, because CDbl throws on an empty string.
                If CStr(monthGrid((e.Row), 2)) = String.Empty Then
                    monthGrid((e.Row), 2) = Nothing
                    monthGrid((e.Row), 1) = False
                Else
                    If CDbl(monthGrid((e.Row), 2)) = 0 Then
                        monthGrid((e.Row), 2) = Nothing
                        monthGrid((e.Row), 1) = False
                    Else
                        monthGrid((e.Row), 1) = True
                    End If
                End If
            End If
        End If

        monthGrid = Nothing

    End Sub
    Private Sub GridMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles C1FlexGrid2.MouseDown

        ' Records the row under the pointer when the mouse is pressed. ClearSelectedRow and
        ' FillRemainderRow act on this row, so they follow the last press, not the grid's current
        ' selection.
        _selectedRow = C1FlexGrid2.MouseRow


    End Sub


    Private Sub C1FlexGrid2_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid2.SizeChanged
        FitGridColumns()
    End Sub
    ''' <summary>
    ''' Loads an existing entry back into the form for editing. The Row &gt; 0 test skips header row
    ''' 0 and the no-selection value. _currentRow is saved before that test, and SubmitEntry later
    ''' writes back to whatever row it holds.
    ''' </summary>
    Private Sub LoadSelectedRow(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.DoubleClick

        Dim i As Integer = 0
        Try

            Dim entriesGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid1

            _currentRow = entriesGrid.Row
            If entriesGrid.Row > 0 Then
                C1NumericEdit1.Enabled = True
                C1NumericEdit1.Text = CStr(entriesGrid(entriesGrid.Row, 1))
                ' This caption change is what puts SubmitEntry into edit mode.
                Button1.Text = StringResources.GetString(587024085)
                ClearPrimaryGrid()

                ' Only nonzero stored values are copied and checked; zeros stay in the cleared
                ' state left by ClearPrimaryGrid. This matches SubmitEntry, which stores unchecked
                ' rows as 0.
                For i = 0 To 11
                    If CDbl(entriesGrid(entriesGrid.Row, (i + 3))) <> 0 Then
                        C1FlexGrid2(i, 2) = CDbl(entriesGrid(entriesGrid.Row, (i + 3)))
                        C1FlexGrid2(i, 1) = True
                    End If
                Next
            End If

            entriesGrid = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub

    Private Sub C1FlexGrid1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.SizeChanged
        FitLookupGridColumns()
    End Sub

    ''' <summary>
    ''' Splits the entered amount over the grid. With no rows checked, every row gets a twelfth and
    ''' becomes checked: 1200 gives 100 in each row. Otherwise only checked rows are overwritten:
    ''' 1200 with three checked rows gives 400 each, and unchecked rows are left alone.
    ''' </summary>
    Private Sub DistributeAmount(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        Dim amount As Double = Nothing
        Dim i As Integer = 0
        Dim checkedCount As Integer = 0

        If C1NumericEdit1.Text = String.Empty Then


            MessageBox.Show(StringResources.GetString(587024037), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            Dim monthGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid2
            i = 0
            ' Checked rows are counted first so the divisor is known before any cell is written.
            For i = 0 To 11
                If CBool(monthGrid(i, 1)) = True Then
                    checkedCount = checkedCount + 1
                End If
            Next
            If checkedCount = 0 Then
                amount = CDbl(C1NumericEdit1.Text) / 12
                For i = 0 To 11
                    monthGrid(i, 2) = amount
                    monthGrid(i, 1) = True
                Next
            Else
                amount = CDbl(C1NumericEdit1.Text) / checkedCount
                For i = 0 To 11
                    If CBool(monthGrid(i, 1)) = True Then
                        monthGrid(i, 2) = amount

                    End If
                Next
            End If

            monthGrid = Nothing

        End If


    End Sub
    ''' <summary>
    ''' Row 0's flag decides the direction: if it is checked, all twelve rows are unchecked;
    ''' otherwise all twelve are checked. Mixed states therefore become uniform in one click.
    ''' Amounts are not touched.
    ''' </summary>
    Private Sub ToggleAllChecks(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click

        Dim i As Integer = 0

        Dim monthGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid2

        If CBool(monthGrid(0, 1)) = True Then
            For i = 0 To 11
                monthGrid(i, 1) = False
            Next
        Else
            For i = 0 To 11
                monthGrid(i, 1) = True

            Next
        End If

        monthGrid = Nothing

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        ClearPrimaryGrid()

    End Sub
    ''' <summary>
    ''' Acts on the row last pressed with the mouse, as recorded by GridMouseDown.
    ''' </summary>
    Private Sub ClearSelectedRow(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        C1FlexGrid2(_selectedRow, 2) = Nothing
        C1FlexGrid2(_selectedRow, 1) = False
    End Sub

    ''' <summary>
    ''' Puts into the pressed row whatever the entered amount still lacks after the other checked
    ''' rows. For example, an amount of 1000 with other checked rows holding 300 and 200 writes 500
    ''' and checks the row. If the amount field is empty the remainder stays 0 and nothing is
    ''' written. Only a zero remainder is skipped, so a negative one is written too.
    ''' </summary>
    Private Sub FillRemainderRow(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click

        Dim i As Integer = 0
        Dim remainder As Double = 0
        Dim monthGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid2


        If C1NumericEdit1.Text <> String.Empty Then
            remainder = CDbl(C1NumericEdit1.Text)
            For i = 0 To 11
                ' The pressed row's own value is left out, so running this again replaces that
                ' value rather than subtracting it.
                If i <> _selectedRow And CBool(monthGrid(i, 1)) = True Then
                    remainder = remainder - CDbl(monthGrid(i, 2))
                End If
            Next
        End If
        If remainder <> 0 Then
            monthGrid(_selectedRow, 2) = remainder
            monthGrid(_selectedRow, 1) = True
        End If
        monthGrid = Nothing

    End Sub

    Private Sub C1FlexGrid2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid2.Click


    End Sub

    Private Sub GridKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles C1FlexGrid2.KeyDown

    End Sub


    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

    End Sub

    ''' <summary>
    ''' Returns the entry form to add mode. Button1 gets the caption SubmitEntry does not treat as
    ''' edit, the amount field is enabled and emptied, and every row is unchecked with no amount.
    ''' </summary>
    Private Sub ResetEntryForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        Dim i As Integer = 0
        Button1.Text = StringResources.GetString(587024031)
        C1NumericEdit1.Enabled = True

        C1NumericEdit1.Value = Nothing

        For i = 0 To 11

            C1FlexGrid2(i, 1) = False
            C1FlexGrid2(i, 2) = Nothing
            C1NumericEdit1.Focus()
        Next

    End Sub
    ''' <summary>
    ''' Has two roles, chosen by the amount field. With a nonzero amount, it sums column 2 of all
    ''' twelve rows, checked or not, compares the sum with the amount and sets _isConfirmed for
    ''' SubmitEntry to read. With an empty or zero amount, it only fills the field with the grid's
    ''' sum when that sum is nonzero, and leaves _isConfirmed unchanged.
    ''' </summary>
    Private Sub ComputeEntryTotal(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer = 0
        Dim total As Double = 0
        Try
            Dim monthGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid2

            If C1NumericEdit1.Text <> String.Empty Then
                If CDbl(C1NumericEdit1.Text) <> 0 Then
                    For i = 0 To 11
                        total = total + CDbl(monthGrid(i, 2))
                    Next

                    ' Both sides are formatted with the same resource format string and compared
                    ' as text. Differences finer than that format displays therefore do not count
                    ' as a mismatch, which matters for uneven splits such as 100 / 3 per row.
                    If Format(total, StringResources.GetString(587024236)) <> Format(CDbl(C1NumericEdit1.Text), StringResources.GetString(587024236)) Then
                        MessageBox.Show(StringResources.GetString(587024244), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        _isConfirmed = False
                    Else
                        _isConfirmed = True
                    End If
                Else


                    For i = 0 To 11
                        total = total + CDbl(monthGrid(i, 2))
                    Next
                    If total <> 0 Then C1NumericEdit1.Value = total
                End If
            Else
                For i = 0 To 11
                    total = total + CDbl(monthGrid(i, 2))
                Next
                If total <> 0 Then C1NumericEdit1.Value = total
            End If
            monthGrid = Nothing


        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub
    Private Sub ValidateTotalClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        ComputeEntryTotal(sender, e)

    End Sub

    ''' <summary>
    ''' Button1's caption selects the mode: the caption set by LoadSelectedRow means edit the row at
    ''' _currentRow, and any other caption means add a new row. Both paths require a nonzero amount
    ''' before calling ComputeEntryTotal, so that call always takes its comparing branch and sets
    ''' _isConfirmed.
    ''' </summary>
    Private Sub SubmitEntry(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer = 0
        Try
            If Button1.Text = StringResources.GetString(587024085) Then
                If C1NumericEdit1.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587024037), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    C1NumericEdit1.Focus()
                    Exit Sub
                End If
                If CDbl(C1NumericEdit1.Text) = 0 Then
                    MessageBox.Show(StringResources.GetString(587024037), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    C1NumericEdit1.Focus()
                    Exit Sub
                End If
                ComputeEntryTotal(sender, e)
                If Not _isConfirmed Then
                    Exit Sub
                End If

                Dim editGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid1
                ' Takes the row's old amount off the running total before the row is overwritten.
                ' For example, a total of 5000 with an old amount of 1000 and a new amount of 1200
                ' ends at 5200 once the new amount is added below.
                _accumulatedTotal -= CDbl(editGrid(_currentRow, 1))
                editGrid(_currentRow, 1) = C1NumericEdit1.Text
                For i = 0 To 11
                    ' Unchecked rows are stored as 0 rather than as their cell content.
                    ' LoadSelectedRow relies on this to leave them unchecked when the row is
                    ' reloaded.
                    editGrid(_currentRow, i + 3) = IIf(CBool(C1FlexGrid2(i, 1)), C1FlexGrid2(i, 2), 0)
                Next
                editGrid = Nothing

                ' The replaced row's old amount was taken off above, so the total counts it once.
                _accumulatedTotal += CDbl(C1NumericEdit1.Text)
                ' Label6 shows _accumulatedTotal, formatted with a resource format string.
                Label6.Text = Format(_accumulatedTotal, StringResources.GetString(587020421))
                C1Combo1.SelectedIndex = -1
                ClearPrimaryGrid()
                C1Combo1.Focus()
                ' The amount field is disabled after each submit; LoadSelectedRow and
                ' ResetEntryForm enable it again.
                C1NumericEdit1.Enabled = False
                Button1.Text = StringResources.GetString(587024031)
                FitLookupGridColumns()
                Exit Sub
            End If

            ' Add path. An item must be chosen, and its text must not already appear in column 0
            ' of any data row. The loop starts at row 1, past the header row, so this path adds
            ' each item at most once.
            If C1Combo1.Text = String.Empty Then
                MessageBox.Show(StringResources.GetString(587024188), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                C1Combo1.Focus()
                Exit Sub
            End If

            Dim lookupGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid1
            For i = 1 To lookupGrid.Rows.Count - 1
                If CStr(lookupGrid(i, 0)) = C1Combo1.Text Then
                    MessageBox.Show(StringResources.GetString(587024354), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    C1Combo1.Focus()
                    Exit Sub
                End If
            Next
            lookupGrid = Nothing

            If C1NumericEdit1.Text = String.Empty Then
                MessageBox.Show(StringResources.GetString(587024037), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                C1NumericEdit1.Focus()
                Exit Sub
            End If
            If CDbl(C1NumericEdit1.Text) = 0 Then
                MessageBox.Show(StringResources.GetString(587024037), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                C1NumericEdit1.Focus()
                Exit Sub
            End If
            ComputeEntryTotal(sender, e)
            If Not _isConfirmed Then
                Exit Sub
            End If

            Dim targetGrid As C1.Win.C1FlexGrid.C1FlexGrid = C1FlexGrid1
            With targetGrid
                ' The new row is built as one string: the combo's first item column, the entered
                ' amount and the combo's second item column, joined by a resource separator.
                ' AddItem splits that string across columns 0, 1 and 2, placing the amount in
                ' column 1, where the edit path and LoadSelectedRow read it.
                .AddItem(C1Combo1.GetItemText(C1Combo1.SelectedIndex, 0) & StringResources.GetString(587013637) & C1NumericEdit1.Text & StringResources.GetString(587013637) & C1Combo1.GetItemText(C1Combo1.SelectedIndex, 1))
            End With
            For i = 0 To 11
                ' Rows.Count - 1 is the row AddItem has just appended.
                targetGrid(targetGrid.Rows.Count - 1, i + 3) = IIf(CBool(C1FlexGrid2(i, 1)), C1FlexGrid2(i, 2), 0)
            Next
            targetGrid = Nothing

            _accumulatedTotal += CDbl(C1NumericEdit1.Text)
            Label6.Text = Format(_accumulatedTotal, StringResources.GetString(587020421))
            C1Combo1.SelectedIndex = -1
            ClearPrimaryGrid()
            C1Combo1.Focus()
            C1NumericEdit1.Enabled = False
            FitLookupGridColumns()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same split as DistributeAmount, but on Grid using C1NumericEdit2. With nothing checked, 1200
    ''' becomes 100 in every row and all rows are checked; otherwise it is divided among the checked
    ''' rows only.
    ''' </summary>
    Private Sub SpreadAmountAcrossRows(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click

        Dim amount As Double = 0
        Dim i As Integer = 0
        Dim checkedCount As Integer = 0

        If C1NumericEdit2.Text = String.Empty Then
            MessageBox.Show(StringResources.GetString(587024037), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim secondGrid As C1.Win.C1FlexGrid.C1FlexGrid = Grid
            For i = 0 To 11
                If CBool(secondGrid(i, 1)) = True Then
                    checkedCount = checkedCount + 1
                End If
            Next
            If checkedCount = 0 Then
                amount = CDbl(C1NumericEdit2.Text) / 12
                For i = 0 To 11
                    secondGrid(i, 2) = amount
                    secondGrid(i, 1) = True
                Next
            Else
                amount = CDbl(C1NumericEdit2.Text) / checkedCount
                For i = 0 To 11
                    If CBool(secondGrid(i, 1)) = True Then
                        secondGrid(i, 2) = amount
                    End If
                Next
            End If

            secondGrid = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Same as ToggleAllChecks but for Grid: row 0's flag decides whether all rows are cleared or
    ''' all are set.
    ''' </summary>
    Private Sub ToggleSecondaryChecks(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteMenuItem.Click

        Dim i As Integer = 0

        Dim secondGrid As C1.Win.C1FlexGrid.C1FlexGrid = Grid

        If CBool(secondGrid(0, 1)) = True Then
            For i = 0 To 11
                secondGrid(i, 1) = False
            Next
        Else
            For i = 0 To 11
                secondGrid(i, 1) = True
            Next
        End If

        secondGrid = Nothing

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ClearSecondaryGrid()
    End Sub

    ''' <summary>
    ''' Mirror of ComputeEntryTotal for Grid and C1NumericEdit2. It writes the same _isConfirmed
    ''' flag, so SubmitEntry sees the result of whichever check ran last.
    ''' </summary>
    Private Sub ComputeSecondaryTotal(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer = 0
        Dim total As Double = 0
        Try
            Dim secondGrid As C1.Win.C1FlexGrid.C1FlexGrid = Grid

            If C1NumericEdit2.Text <> String.Empty Then
                If CDbl(C1NumericEdit2.Text) <> 0 Then
                    For i = 0 To 11
                        total = total + CDbl(secondGrid(i, 2))
                    Next

                    If Format(total, StringResources.GetString(587024236)) <> Format(CDbl(C1NumericEdit2.Text), StringResources.GetString(587024236)) Then
                        MessageBox.Show(StringResources.GetString(587024244), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        _isConfirmed = False
                    Else
                        _isConfirmed = True
                    End If
                Else
                    For i = 0 To 11
                        total = total + CDbl(secondGrid(i, 2))
                    Next
                    If total <> 0 Then C1NumericEdit2.Value = total
                End If
            Else
                For i = 0 To 11
                    total = total + CDbl(secondGrid(i, 2))
                Next
                If total <> 0 Then C1NumericEdit2.Value = total
            End If
            secondGrid = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub
End Class
