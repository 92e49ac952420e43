''' <summary>
''' A dialog for picking a due interval: it previews the resulting date from _baseDate in DateLabel
''' and, on OK, hands the interval in days back to AllocationForm. Each radio handler refreshes the
''' preview. Day and week choices add days directly. Month-or-longer choices call
''' DatabaseHelpers.ComputeNextDate with a day count and a flag from LastDayCheckBox. That checkbox
''' is enabled only when _baseDate falls on the last day of its month. _baseDate must be set before
''' any radio is checked, because every handler reads it.
''' </summary>
Public NotInheritable Class DueDateDialog
    Private Sub DueDateDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Public so the caller can set the starting date before showing the dialog; if never set it
    ''' stays at the DateTime default, 0001-01-01.
    ''' </summary>
    Public _baseDate As DateTime

    Private Sub OneDayRadio_CheckedChanged(sender As Object, e As EventArgs) Handles OneDayRadio.CheckedChanged
        ' Assigning a DateTime to Text relies on implicit conversion, so the preview uses the
        ' current culture's date format.
        DateLabel.Text = _baseDate.AddDays(1)
        ' Day and week intervals clear and disable the last-day option, so the check at the end of
        ' OkButton_Click cannot set IsPosted for them.
        LastDayCheckBox.Checked = False
        LastDayCheckBox.Enabled = False
    End Sub

    Private Sub OneWeekRadio_CheckedChanged(sender As Object, e As EventArgs) Handles OneWeekRadio.CheckedChanged
        DateLabel.Text = _baseDate.AddDays(7)
        LastDayCheckBox.Checked = False
        LastDayCheckBox.Enabled = False
    End Sub

    Private Sub TwoWeekRadio_CheckedChanged(sender As Object, e As EventArgs) Handles TwoWeekRadio.CheckedChanged
        DateLabel.Text = _baseDate.AddDays(14)
        LastDayCheckBox.Checked = False
        LastDayCheckBox.Enabled = False
    End Sub

    Private Sub OneMonthRadio_CheckedChanged(sender As Object, e As EventArgs) Handles OneMonthRadio.CheckedChanged

        ' The last-day option only makes sense on a month's final day; for example 2024-04-30
        ' gives DaysInMonth(2024, 4) = 30 = Day, so the box is enabled, while 2024-04-29 leaves it
        ' disabled.
        If DateTime.DaysInMonth(_baseDate.Year, _baseDate.Month) = _baseDate.Day Then
            LastDayCheckBox.Enabled = True
        Else
            LastDayCheckBox.Enabled = False
        End If

        ' The current checkbox state decides which flag ComputeNextDate receives, so the preview
        ' matches what LastDayCheckBox_CheckedChanged would show.
        If LastDayCheckBox.Checked Then
            DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 30, True)
        Else
            DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 30, False)
        End If

    End Sub

    Private Sub TwoMonthRadio_CheckedChanged(sender As Object, e As EventArgs) Handles TwoMonthRadio.CheckedChanged

        ' Same month-end test as the one-month handler; the 60 passed below is the day count also
        ' sent back on OK.
        If DateTime.DaysInMonth(_baseDate.Year, _baseDate.Month) = _baseDate.Day Then
            LastDayCheckBox.Enabled = True
        Else
            LastDayCheckBox.Enabled = False
        End If

        If LastDayCheckBox.Checked Then
            DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 60, True)
        Else
            DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 60, False)
        End If
    End Sub

    Private Sub ThreeMonthRadio_CheckedChanged(sender As Object, e As EventArgs) Handles ThreeMonthRadio.CheckedChanged
        ' Same month-end test; 90 days stands for three months here.
        If DateTime.DaysInMonth(_baseDate.Year, _baseDate.Month) = _baseDate.Day Then
            LastDayCheckBox.Enabled = True
        Else
            LastDayCheckBox.Enabled = False
        End If

        If LastDayCheckBox.Checked Then
            DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 90, True)
        Else
            DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 90, False)
        End If
    End Sub

    Private Sub SixMonthRadio_CheckedChanged(sender As Object, e As EventArgs) Handles SixMonthRadio.CheckedChanged
        ' Same month-end test; 180 days stands for six months here.
        If DateTime.DaysInMonth(_baseDate.Year, _baseDate.Month) = _baseDate.Day Then
            LastDayCheckBox.Enabled = True
        Else
            LastDayCheckBox.Enabled = False
        End If

        If LastDayCheckBox.Checked Then
            DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 180, True)
        Else
            DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 180, False)
        End If
    End Sub

    Private Sub OneYearRadio_CheckedChanged(sender As Object, e As EventArgs) Handles OneYearRadio.CheckedChanged
        ' Same month-end test; a year is counted as 360 days, matching the value written on OK.
        If DateTime.DaysInMonth(_baseDate.Year, _baseDate.Month) = _baseDate.Day Then
            LastDayCheckBox.Enabled = True
        Else
            LastDayCheckBox.Enabled = False
        End If

        If LastDayCheckBox.Checked Then
            DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 360, True)
        Else
            DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 360, False)
        End If
    End Sub

    ''' <summary>
    ''' Results go to the default AllocationForm instance rather than through a dialog result. The
    ''' day counts written here mirror those used for the preview.
    ''' </summary>
    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click

        ' If no choice is checked, the caller's ReceiptNumber is left unchanged.
        If OneDayRadio.Checked Then
            My.Forms.AllocationForm.ReceiptNumber = 1
        ElseIf OneWeekRadio.Checked Then
            My.Forms.AllocationForm.ReceiptNumber = 7
        ElseIf TwoWeekRadio.Checked Then
            My.Forms.AllocationForm.ReceiptNumber = 14
        ElseIf OneMonthRadio.Checked Then
            My.Forms.AllocationForm.ReceiptNumber = 30
        ElseIf TwoMonthRadio.Checked Then
            My.Forms.AllocationForm.ReceiptNumber = 60
        ElseIf ThreeMonthRadio.Checked Then
            My.Forms.AllocationForm.ReceiptNumber = 90
        ElseIf SixMonthRadio.Checked Then
            My.Forms.AllocationForm.ReceiptNumber = 180
        ElseIf OneYearRadio.Checked Then
            My.Forms.AllocationForm.ReceiptNumber = 360
        End If

        ' Both Enabled and Checked are required, so a box left checked but disabled by a
        ' non-month-end date is ignored. IsPosted is only ever set to True here, never reset.
        If LastDayCheckBox.Enabled And LastDayCheckBox.Checked Then
            My.Forms.AllocationForm.IsPosted = True
        End If
    End Sub


    ''' <summary>
    ''' Toggling the box re-runs the preview for the selected month-based interval. With a day or
    ''' week interval selected, no branch matches and the label keeps its value.
    ''' </summary>
    Private Sub LastDayCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles LastDayCheckBox.CheckedChanged

        If LastDayCheckBox.Checked Then
            If OneMonthRadio.Checked Then
                DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 30, True)
            ElseIf TwoMonthRadio.Checked Then
                DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 60, True)
            ElseIf ThreeMonthRadio.Checked Then
                DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 90, True)
            ElseIf SixMonthRadio.Checked Then
                DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 180, True)
            ElseIf OneYearRadio.Checked Then
                DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 360, True)
            End If
        Else
            If OneMonthRadio.Checked Then
                DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 30, False)
            ElseIf TwoMonthRadio.Checked Then
                DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 60, False)
            ElseIf ThreeMonthRadio.Checked Then
                DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 90, False)
            ElseIf SixMonthRadio.Checked Then
                DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 180, False)
            ElseIf OneYearRadio.Checked Then
                DateLabel.Text = DatabaseHelpers.ComputeNextDate(_baseDate, 360, False)
            End If

        End If

    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        ' Opens help topic "4117" by topic ID in the help file whose path comes from the string
        ' resources.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, "4117")
    End Sub
End Class
