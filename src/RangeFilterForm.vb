''' <summary>
''' A dialog that asks for either a numeric range or a date range and passes it to the main form's
''' record window. On load it fills the date boxes with bounds built from resource strings and the
''' data source name, and restricts both date editors to that interval. It also pre-fills the
''' numeric range from the first row of a query. The radio button decides which pair of editors is
''' enabled and which pair OK validates. Only a valid range reaches OpenRecordWindow, after which
''' the dialog closes.
''' </summary>
Public Class RangeFilterForm
    Private Sub RangeFilterForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            NumericFromLabel.Text = ""
            DateFromLabel.Text = ""
            NumericToLabel.Text = "Fascia"
            DateToLabel.Text = "Fascia"

            ' Both bounds come from concatenating a resource string with DataSourceName and
            ' converting with CDate; if the text is not a valid date, the exception goes to the
            ' Catch below.
            Dim DataI As Object = CDate(StringResources.GetString(587009087) & ReportDataBridge.DataSourceName & "")
            Dim DataF As Object = CDate(StringResources.GetString(587009034) & ReportDataBridge.DataSourceName & "")
            ' The interval's two True flags make both ends inclusive, so the editors accept
            ' exactly DataI through DataF.
            DateFromEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(DataI, DataF, True, True))
            DateToEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(DataI, DataF, True, True))
            DateFromEdit.Text = DataI
            DateToEdit.Text = DataF
            ' Only the first row is read, without checking what Read returns.
            Dim RDr As OleDb.OleDbDataReader = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587057168))
            RDr.Read()
            ' A DBNull column leaves both numeric boxes empty, so OK will insist on manual entry.
            ' Otherwise the upper bound is taken from the column.
            If IsDBNull(RDr(StringResources.GetString(587012441))) Then
                NumericFromEdit.Text = ""
                NumericToEdit.Text = ""
            Else
                NumericFromEdit.Text = StringResources.GetString(587010800)
                NumericToEdit.Text = RDr(StringResources.GetString(587012441))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs on success and on failure, so the shared connection is closed even when the
            ' date conversion throws before the query.
            DataAccess.ActiveConnection.CloseConnection()
        End Try

    End Sub
    Private Sub NumericRangeRadio_CheckedChanged(sender As Object, e As EventArgs) Handles NumericRangeRadio.CheckedChanged
        ' Exactly one pair of editors is enabled, so the user can only edit the range that OK will
        ' validate.
        If NumericRangeRadio.Checked = True Then
            NumericFromLabel.Enabled = True
            NumericToLabel.Enabled = True
            NumericFromEdit.Enabled = True
            NumericToEdit.Enabled = True
            DateFromLabel.Enabled = False
            DateToLabel.Enabled = False
            DateFromEdit.Enabled = False
            DateToEdit.Enabled = False
        Else
            NumericFromLabel.Enabled = False
            NumericToLabel.Enabled = False
            NumericFromEdit.Enabled = False
            NumericToEdit.Enabled = False
            DateFromLabel.Enabled = True
            DateToLabel.Enabled = True
            DateFromEdit.Enabled = True
            DateToEdit.Enabled = True
        End If
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        ' CONTROLLO DATI MANCANTI'
        If NumericRangeRadio.Checked = True Then
            If NumericFromEdit.Text = "" Then
                MessageBox.Show("ATTENZIONE dati sul Contatori da inserire !", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                NumericFromEdit.Focus()
                Exit Sub
            End If
            If NumericToEdit.Text = "" Then
                MessageBox.Show("ATTENZIONE dati sul Contatori da inserire !", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                NumericToEdit.Focus()
                Exit Sub
            End If
            ' The texts are compared as Long values, not as strings: from "9" and to "10" passes
            ' because 9 < 10, whereas a text comparison would reject it.
            If CLng(NumericFromEdit.Text) > CLng(NumericToEdit.Text) Then
                MessageBox.Show("ATTENZIONE dati Contatori in Errore !", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                NumericFromEdit.Focus()
                Exit Sub
            End If
        Else
            If DateFromEdit.Text = "" Then
                MessageBox.Show("ATTENZIONE Data risultato da inserire !", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                DateFromEdit.Focus()
                Exit Sub
            End If
            If DateToEdit.Text = "" Then
                MessageBox.Show("ATTENZIONE Importo da inserire !", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                DateToEdit.Focus()
                Exit Sub
            End If
            ' Both dates are formatted with the same resource pattern and compared as strings.
            ' That formatted text is also what is handed on below.
            If Format(DateFromEdit.Value, StringResources.GetString(587010004)) > Format(DateToEdit.Value, StringResources.GetString(587010004)) Then
                MessageBox.Show("ATTENZIONE data Inizio maggiore di data Fine !", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                DateFromEdit.Focus()
                Exit Sub
            End If
        End If
        ' Both ranges are always sent, and the first argument tells the receiver which one
        ' applies.
        My.Forms.MainForm2.OpenRecordWindow(NumericRangeRadio.Checked, NumericFromEdit.Text, NumericToEdit.Text, Format(DateFromEdit.Value, StringResources.GetString(587010004)), Format(DateToEdit.Value, StringResources.GetString(587010004)))
        Me.Close()
    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        ' Opens the help file named by one resource string at the topic id given by another.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587036638))
    End Sub
End Class
