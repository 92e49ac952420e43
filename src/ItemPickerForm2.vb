' Fills a combo box with entries read from a database query and hands the user's choice to the
' monthly chart form. On load, the form sizes the combo's columns and calls LoadItems, which
' groups the rows by a type column and inserts heading entries before the first row of each
' recognised type. OK copies two columns of the selected entry into MonthlyChartForm's
' SelectedFilter and ReportTitle. Cancel clears SelectedFilter before closing, so the chart form
' can tell that nothing was chosen.
Imports System.Windows.Forms.DataVisualization.Charting
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List
Imports System.Data.OleDb

Public NotInheritable Class ItemPickerForm2
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Rebuilds the combo entries from one query, keeping the order in which the reader returns its
    ''' rows. A type's headings are added when its first row appears, so the entries are only
    ''' grouped under their headings if the query returns each type's rows together.
    ''' </summary>
    Public Sub LoadItems()
        Dim dr As OleDbDataReader = Nothing
        Dim tpmovimento As String
        ' One flag per recognised type, all starting False. A flag turns True once that type's
        ' headings have been added, so each heading appears at most once per call.
        Dim asd, bas, por, ret, alp, juro, pag As Boolean

        Try
            dr = DataAccess.Connection.QueryReader(StringResources.GetString(587023949))
            ' ClearItems runs only when the query returns rows, so an empty result leaves any
            ' existing entries in place.
            If dr.HasRows Then
                With ItemCombo
                    .ClearItems()
                    Do While dr.Read()
                        tpmovimento = CStr(dr(StringResources.GetString(587010788)))
                        ' A row whose type matches none of the seven cases adds nothing to the
                        ' combo.
                        Select Case tpmovimento
                            Case StringResources.GetString(587008628)
                                ' The first type gets a single heading entry. Each of the other
                                ' six gets two: a shared entry, then a heading of its own.
                                If Not asd Then
                                    .AddItem(StringResources.GetString(587057946))
                                    asd = True
                                    ' Joins two fields of the row with a fixed string. OK later
                                    ' reads columns 0 and 1 of the selected entry, so this text is
                                    ' expected to fill two columns. CStr raises an error on a
                                    ' DBNull field, and the Catch below then ends the whole load.
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                End If
                            ' Follows the same pattern as the cases below: add the headings and
                            ' set the flag on the first row of the type, then add the row's entry.
                            ' Every later row of the type adds only its entry.
                            Case StringResources.GetString(587010800)
                                If Not bas Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587010808))
                                    bas = True
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                End If
                            Case StringResources.GetString(587010781)
                                If Not por Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587010733))
                                    por = True
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                End If
                            Case StringResources.GetString(587010695)
                                If Not ret Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587010703))
                                    ret = True
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                End If
                            Case StringResources.GetString(587010920)
                                If Not alp Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587010928))
                                    alp = True
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                End If
                            Case StringResources.GetString(587010891)
                                If Not juro Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587010899))
                                    juro = True
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                End If
                            Case StringResources.GetString(587010867)
                                If Not pag Then
                                    .AddItem(StringResources.GetString(587010725))
                                    .AddItem(StringResources.GetString(587010875))
                                    pag = True
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                Else
                                    .AddItem(CStr(dr(StringResources.GetString(587012208))) & StringResources.GetString(587009737) & CStr(dr(StringResources.GetString(587013685))))
                                End If
                        End Select
                    Loop
                End With
            End If

        Catch ex As Exception
            ' Any failure, whether in the query or on a bad field, stops the load with the entries
            ' added so far and shows the exception message.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The reader is closed before the connection is closed. It runs whether or not the
            ' load succeeded, and the Nothing check covers a query that failed before returning a
            ' reader.
            If dr IsNot Nothing Then dr.Close()
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub
    Private Sub ItemPickerForm2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Both column widths are set to the control's own width before loading, so each
            ' entry's visible column spans the full combo.
            Me.ItemCombo.DefColWidth = Me.ItemCombo.Width
            Me.ItemCombo.ColumnWidth = Me.ItemCombo.Width
            LoadItems()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' Only an empty combo text blocks OK. A heading entry counts as a selection and is passed
        ' on like any other entry.
        If Me.ItemCombo.Text <> String.Empty Then
            ' Column 1 of the selected entry becomes the chart's filter, and column 0 becomes its
            ' title. Both are read by SelectedIndex, so they come from the same entry.
            My.Forms.MonthlyChartForm.SelectedFilter = Me.ItemCombo.GetItemText(Me.ItemCombo.SelectedIndex, 1)
            My.Forms.MonthlyChartForm.ReportTitle = Me.ItemCombo.GetItemText(Me.ItemCombo.SelectedIndex, 0)
            ' Setting DialogResult to OK on a form shown modally also closes it, so no explicit
            ' Close is needed here.
            Me.DialogResult = DialogResult.OK
        Else
            MessageBox.Show(StringResources.GetString(587018165), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Clearing the filter keeps a value from an earlier selection from reaching the chart
        ' after a cancel.
        My.Forms.MonthlyChartForm.SelectedFilter = String.Empty
        ' None does not close a modal form, so the explicit Close that follows is what dismisses
        ' it.
        Me.DialogResult = DialogResult.None
        Me.Close()
    End Sub
End Class
