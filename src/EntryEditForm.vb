''' <summary>
''' Lets the user edit an entry's description and a grid of item rows whose two amount columns must
''' net to zero before saving. Each finished grid edit calls RecalculateBalance, which writes the
''' net into BalanceBox, and SaveButton_Click reads that box back and refuses to store anything
''' unless it is zero. Saving runs one statement for the description and one per grid row, each
''' keyed by _selectedId, which must be set before Save is clicked. The window size carries over
''' between openings through the settings read on Load and written on FormClosing.
''' </summary>
Public NotInheritable Class EntryEditForm
    ''' <summary>
    ''' Ties the saved description and every saved item to the same entry; nothing in this form
    ''' assigns it.
    ''' </summary>
    Public _selectedId As Long
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Public Sub RecalculateBalance()

        Dim total As Double = 0
        Dim i As Integer = 0

        With ItemGrid
            ' Row 0 is the header row, so summing starts at row 1. Column 2 adds and column 3
            ' subtracts, so rows of 100/0 and 0/100 net to 0. A cell whose value cannot convert to
            ' Double makes CDbl throw.
            For i = 1 To .Rows.Count - 1
                total = total + CDbl(.Item(i, 2)) - CDbl(.Item(i, 3))
            Next
        End With

        BalanceBox.Text = Format(total, StringResources.GetString(587020421))

    End Sub

    Public Sub ResizeGridColumns()

        Dim unit As Single = 0

        With ItemGrid

            ' The unit is one percent of the grid width. A width of 500 gives 5, so columns 0, 2
            ' and 3 get 160, 70 and 70.
            unit = .Width / 100

            .Cols(0).Width = CInt(32 * unit)
            .Cols(2).Width = CInt(14 * unit)
            .Cols(3).Width = CInt(14 * unit)

            ' Column 1 takes what is left minus 4, which is 196 in that example. When the row
            ' count times the header row height reaches the grid height, a vertical scroll bar is
            ' expected, so its width is subtracted as well.
            If (.Rows.Count * .Rows(0).Height) < .Height Then
                .Cols(1).Width = .Width - .Cols(0).Width - .Cols(2).Width - .Cols(3).Width - 4
            Else
                .Cols(1).Width = .Width - .Cols(0).Width - .Cols(2).Width - .Cols(3).Width - 4 - SystemInformation.VerticalScrollBarWidth
            End If

        End With

    End Sub

    Private Sub CancelEntryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelEntryButton.Click
        Close()
    End Sub

    Private Sub EntryEditForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The size is stored only in the Normal state, so a maximized or minimized size is not
        ' restored on the next opening.
        If WindowState = FormWindowState.Normal Then
            SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587069503), Me.Width.ToString)
            SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587069456), Me.Height.ToString)
        End If
    End Sub

    Private Sub EntryEditForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Each dimension is applied only when a value was stored, so the first opening keeps the
        ' designer size.
        If GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587069503), String.Empty) <> String.Empty Then
            Me.Width = CInt(GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587069503), String.Empty))
        End If

        If GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587069456), String.Empty) <> String.Empty Then
            Me.Height = CInt(GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587069456), String.Empty))
        End If

        ReferenceBox.Text = StringResources.GetString(587009655)
        CodeBox.Text = StringResources.GetString(587030292)
        CaptionBox.Text = StringResources.GetString(587010083)

    End Sub

    Private Sub ItemGrid_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles ItemGrid.AfterEdit
        RecalculateBalance()
    End Sub

    Private Sub ItemGrid_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles ItemGrid.BeforeEdit
        With ItemGrid
            ' Column 0 is read-only, and every other column can be edited.
            If e.Col = 0 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End With
    End Sub

    Private Sub ItemGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemGrid.Click
    End Sub

    Private Sub ItemGrid_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemGrid.SizeChanged
        ResizeGridColumns()
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        Dim i As Integer = 0

        Try

            ' The check reads the formatted text that RecalculateBalance last wrote, not the grid
            ' itself.
            If CDbl(BalanceBox.Text) <> 0 Then
                MessageBox.Show(StringResources.GetString(587069665), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The description and the items are written in one transaction. If an item throws
            ' later, none of them stays stored, and the form stays open with the error shown.
            DataAccess.Connection.BeginTransaction()
            DataAccess.Connection.RunNonQuery(StringResources.GetString(587069605) & Replace(DescriptionBox.Text, "'", "''") & StringResources.GetString(587069591) & _selectedId & String.Empty, String.Empty)

            With ItemGrid
                For i = 1 To .Rows.Count - 1

                    ' Single quotes in the text cells are doubled before concatenation. Each
                    ' amount goes through CDbl, and then one resource string in its text form is
                    ' replaced by another before it goes into the statement.
                    DataAccess.Connection.RunNonQuery(StringResources.GetString(587069805) & Replace(CStr(.Item(i, 1)), "'", "''") & StringResources.GetString(587069788) & Replace(CStr(CDbl(.Item(i, 2))), StringResources.GetString(587009983), StringResources.GetString(587009927)) _
                              & StringResources.GetString(587069739) & Replace(CStr(CDbl(.Item(i, 3))), StringResources.GetString(587009983), StringResources.GetString(587009927)) _
                              & StringResources.GetString(587043756) & _selectedId & StringResources.GetString(587069754) & Replace(CStr(.Item(i, 4)), "'", "''") & StringResources.GetString(587013677), String.Empty)

                Next
            End With
            DataAccess.Connection.EndTransaction(True)

            Close()

        Catch ex As Exception
            DataAccess.Connection.EndTransaction(False)
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

End Class
