''' <summary>
''' Lets the user post dated entries for one record, advance its date, or delete it, with RecordId,
''' Offset and IncludeWeekends set by the caller before the form is shown. Both run buttons follow
''' the same cycle. They read the record's rows and run one statement per row, stamped with a fresh
''' id, a sequence number and a 1-based counter. They then compute the next date from DateEdit,
''' Offset and IncludeWeekends and save it back. Run-once handles a single date, while run-until
''' repeats the cycle until the next date passes the present.
''' </summary>
Public NotInheritable Class ProcessDateForm
    Public RecordId As Long
    Public Offset As Integer
    Public IncludeWeekends As Boolean

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub RunOnceButton_Click(sender As Object, e As EventArgs) Handles RunOnceButton.Click


        Dim contador As Integer = 0

        Try
            ' The id and sequence number are taken once per click, so every row written in this
            ' pass shares them and the rows are told apart by contador.
            Dim cmpId As Int64 = DatabaseHelpers.GenerateUniqueId()
            Dim cmpLog As Int64 = DatabaseHelpers.GetNextSequenceNumber()

            Dim rd As OleDb.OleDbDataReader
            rd = DataAccess.Connection.QueryReader(StringResources.GetString(587014434) & RecordId & "")

            If rd.HasRows Then
                Do While rd.Read
                    ' contador numbers rows from 1 in reader order, so three rows get 1, 2 and 3.
                    contador += 1

                    DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) & cmpId & StringResources.GetString(587009983) & cmpLog & StringResources.GetString(587009935) & contador & StringResources.GetString(587008996) & Format(DateEdit.Value, StringResources.GetString(587010004)) &
                        StringResources.GetString(587009006) & CStr(rd.Item(StringResources.GetString(587013685))) & StringResources.GetString(587009017) & CStr(rd.Item(StringResources.GetString(587013645))) &
                        StringResources.GetString(587014423) & Replace(CStr(rd.Item(StringResources.GetString(587007039))), StringResources.GetString(587009983), StringResources.GetString(587009927)) &
                        StringResources.GetString(587009935) & Replace(CStr(rd.Item(StringResources.GetString(587006986))), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944), String.Empty)

                Loop
            End If
            ' The reader is closed before the date update runs on the same connection object.
            If rd.IsClosed = False Then
                rd.Close()
            End If

            ' The new date comes from the date just processed, not from today, so each pass moves
            ' on from DateEdit's current value.
            Dim finalValidade As Date = DatabaseHelpers.ComputeNextDate(DateEdit.Value, Offset, IncludeWeekends)

            DataAccess.Connection.RunNonQuery(StringResources.GetString(587014630) & Format(finalValidade, StringResources.GetString(587010004)) & StringResources.GetString(587014611) & RecordId & "", String.Empty)

            ' Format returns a String here, so VB converts it for the comparison with the Date. A
            ' next date not later than that point is still due, so the form is shown again with
            ' the advanced date.
            If finalValidade <= Format(Now, StringResources.GetString(587010999)) Then
                Me.Visible = False
                DateEdit.Value = Format(finalValidade, StringResources.GetString(587010999))
                ' The brief hide, pause and show lets the user see that DateEdit has moved on to
                ' the next date.
                Threading.Thread.Sleep(300)
                Me.Visible = True
            Else
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The connection is closed whether the pass succeeded or threw.
            DataAccess.Connection.CloseConnection()
        End Try

    End Sub

    Private Sub RunUntilButton_Click(sender As Object, e As EventArgs) Handles RunUntilButton.Click

        Dim contador As Integer = 0

        Try

            ' Each iteration is one full run-once cycle. The loop ends only when the computed date
            ' passes the present, so every date up to that point is processed in a single click.
            Do
                Dim cmpId As Int64 = DatabaseHelpers.GenerateUniqueId()
                Dim cmpLog As Int64 = DatabaseHelpers.GetNextSequenceNumber()

                ' The counter resets each pass, so row numbering restarts at 1 under each new id
                ' and sequence number.
                contador = 0
                Dim rd As OleDb.OleDbDataReader
                rd = DataAccess.Connection.QueryReader(StringResources.GetString(587014434) & RecordId & "")

                If rd.HasRows Then
                    Do While rd.Read
                        contador += 1

                        DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) & cmpId & StringResources.GetString(587009983) & cmpLog & StringResources.GetString(587009935) & contador & StringResources.GetString(587008996) & Format(DateEdit.Value, StringResources.GetString(587010004)) &
                            StringResources.GetString(587009006) & CStr(rd.Item(StringResources.GetString(587013685))) & StringResources.GetString(587009017) & CStr(rd.Item(StringResources.GetString(587013645))) &
                            StringResources.GetString(587014423) & Replace(CStr(rd.Item(StringResources.GetString(587007039))), StringResources.GetString(587009983), StringResources.GetString(587009927)) &
                            StringResources.GetString(587009935) & Replace(CStr(rd.Item(StringResources.GetString(587006986))), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944), String.Empty)

                    Loop
                End If
                If rd.IsClosed = False Then
                    rd.Close()
                End If

                Dim finalValidade As Date = DatabaseHelpers.ComputeNextDate(DateEdit.Value, Offset, IncludeWeekends)

                DataAccess.Connection.RunNonQuery(StringResources.GetString(587014630) & Format(finalValidade, StringResources.GetString(587010004)) & StringResources.GetString(587014611) & RecordId & "", String.Empty)

                If finalValidade > Format(Now, StringResources.GetString(587010999)) Then
                    Exit Do
                Else
                    ' Feeding the new date back into DateEdit makes it the base for the next pass
                    ' and the date stamped on its rows.
                    DateEdit.Value = Format(finalValidade, StringResources.GetString(587010999))
                End If
            Loop

            ' The form is closed only after the loop exits normally. An exception skips this,
            ' leaving the form open after the message.
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub

    Private Sub DeleteButton_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click

        Dim con As Integer = 0
        Try

            If MessageBox.Show(StringResources.GetString(587014569) & ValueLabel.Text & StringResources.GetString(587030120), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' RunNonQuery's return value is used as a count of affected rows. A result of 0
                ' means nothing was removed, so the form stays open.
                con = DataAccess.Connection.RunNonQuery(StringResources.GetString(587030130) & RecordId & "", String.Empty)
                If con = 0 Then
                    MessageBox.Show(StringResources.GetString(587030056), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(StringResources.GetString(587030039), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        ' Opens the help file named in resources at a fixed topic id.
        Windows.Forms.Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587030269))
    End Sub

    Private Sub ProcessDateForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim dataMinima As Object
        Dim dataMaxima As Object

        ' Each bound is a concatenated string converted with CType to Date, so text that does not
        ' parse as a date makes the load fail here.
        dataMinima = CType(StringResources.GetString(587009087) & ReportDataBridge.DataSourceName & "", Date)
        dataMaxima = CType(StringResources.GetString(587009034) & ReportDataBridge.DataSourceName & "", Date)

        ' Both True flags make the interval inclusive, so dates equal to either bound pass
        ' DateEdit's validation.
        DateEdit.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(dataMinima, dataMaxima, True, True))

    End Sub


End Class
