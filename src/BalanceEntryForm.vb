''' <summary>
''' Lets the user balance a grid whose fixed row 0 is skipped and whose rows from 1 on hold two
''' amount columns, 2 and 3, plus text in columns 1 and 4. Every edit recomputes the running
''' difference of the two columns in TotalBox. OkButton_Click accepts the grid only when that
''' difference is zero, first letting BalanceRows fill a single zero cell with the gap. It then
''' inserts one VerificaIVA row per grid row under two ids fetched once per save. Form size is saved
''' on closing and restored on load, and a stored due date is reused only when its year matches the
''' year selected on MainForm2.
''' </summary>
Public Class BalanceEntryForm


    ''' <summary>
    ''' Walks rows 1 to Rows.Count - 1, adding column 2 and subtracting column 3, so a row with 100
    ''' and 0 and one with 0 and 40 give 60. OkButton_Click parses this TotalBox text back with CDbl
    ''' to decide whether the grid is balanced.
    ''' </summary>
    Public Sub RecalculateTotal()
        Dim Totale As Double = 0.0
        Dim M As Integer = 0

        With DtsGridView
            For M = 1 To .Rows.Count - 1
                Totale = Totale + CDbl(.Item(M, 2)) - CDbl(.Item(M, 3))
            Next M
            TotalBox.Text = Format(Totale, "#,##0.00")
        End With
    End Sub

    Public Sub ResizeColumns()
        Dim Rapporto As Single
        Dim LarghezzaGriglia As Integer

        With DtsGridView
            ' One percent of the grid width. Columns 0, 2 and 3 take 32, 14 and 14 percent and
            ' column 1 the rest, so a 500-pixel grid gives 160, 70, 70 and 500 - 300 - 4 = 196.
            Rapporto = .Width / 100 'Larghezza del Datagrid/100

            .Cols(0).Width = 32 * Rapporto
            .Cols(2).Width = 14 * Rapporto
            .Cols(3).Width = 14 * Rapporto

            ' Total height of all rows, taking each to be as tall as row 0. Once it reaches the
            ' grid height a vertical scroll bar is expected, and its width is also taken from
            ' column 1.
            LarghezzaGriglia = .Rows.Count * .Rows(0).Height

            If LarghezzaGriglia < .Height Then
                .Cols(1).Width = .Width - .Cols(0).Width - .Cols(2).Width - .Cols(3).Width - 4
            Else
                .Cols(1).Width = .Width - .Cols(0).Width - .Cols(2).Width - .Cols(3).Width - 4 - SystemInformation.VerticalScrollBarWidth
            End If
        End With
    End Sub

    Private Sub Frm_Dimensione_Closing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Size is stored only in the normal state, so a maximized or minimized window never
        ' overwrites the last normal size restored on load.
        If Me.WindowState = FormWindowState.Normal Then
            SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587030312), Me.Width.ToString)
            SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587030334), Me.Height.ToString)
        End If
    End Sub

    Private Sub Frm_Dimensione_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim scadenza As String

        Try
            ' A missing setting returns the empty default and leaves the designer size. A stored
            ' value that is not an integer makes CInt throw, which skips the rest of the load and
            ' shows the message.
            If GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587030312), String.Empty) <> String.Empty Then Me.Width = CInt(GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587030312), String.Empty))
            If GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587030334), String.Empty) <> String.Empty Then Me.Height = CInt(GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587030334), String.Empty))

            'Caption del Datagrid
            CodeBox.Text = "Verificare IVA Acquisti"
            OpeningBox.Text = "Verificare IVA Vendite"
            DueBox.Text = "Prorata Acquisti"
            HeaderBox.Text = "Data di Scadenza"
            TotalBox.Text = "Descrizione"

            ' Each limit is a resource string joined to ReportDataBridge.DataSourceName and
            ' converted with CDate. DateBox then only accepts dates inside this interval, both
            ' ends included.
            Dim DataLimiteMinima As Object = CDate(StringResources.GetString(587009087) & ReportDataBridge.DataSourceName & String.Empty)
            Dim DataLimiteMassima As Object = CDate(StringResources.GetString(587009034) & ReportDataBridge.DataSourceName & String.Empty)
            DateBox.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(DataLimiteMinima, DataLimiteMassima, True, True))

            ' The stored due date is applied only if its year equals the year shown in MainForm2's
            ' YearComboBox. With no stored date, today is used under the same year check, and a
            ' stored date of another year leaves DateBox unchanged.
            scadenza = GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009536), "Verificare IVA Acquisti", String.Empty)
            If scadenza <> String.Empty Then
                If CDate(GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009536), "Verificare IVA Acquisti", String.Empty)).Year.ToString = My.Forms.MainForm2.YearComboBox.Text Then
                    DateBox.Text = GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009536), "Verificare IVA Acquisti", String.Empty)
                End If

            Else
                If Now.Year.ToString = My.Forms.MainForm2.YearComboBox.Text Then DateBox.Text = Format(Now, "dd/MM/yyyy")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    'SELEZIONE DI UNA CELLA ED OPERAZIONI ASSOCIATE
    Private Sub DtsGridView_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles DtsGridView.BeforeEdit
        With DtsGridView
            ' Cells in the amount columns can be edited only if they already hold something, a
            ' zero included. Empty amount cells stay empty, and other columns are not restricted
            ' here.
            If e.Col = 2 Or e.Col = 3 Then
                If CStr(.Item(e.Row, e.Col)) = String.Empty Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        End With
    End Sub
    Private Sub DtsGridView_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles DtsGridView.AfterEdit
        ' Keeps TotalBox in step with every accepted edit.
        RecalculateTotal()
    End Sub
    Private Sub DtsGridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtsGridView.Click
    End Sub
    Private Sub DtsGridView_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtsGridView.RowColChange
        With DtsGridView
            ' Column 4 holds the value saved as Conto, and its figure from GetValueDifference is
            ' shown for the current row each time the selection moves.
            BalanceBox.Text = Format(DatabaseHelpers.GetValueDifference(CStr(.Item(.Row, 4))), "#,##0.00")
        End With
    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Compares the column 2 and column 3 sums, skipping empty cells, and writes the gap into each
    ''' non-empty zero cell on the smaller side. With sums 300 and 500, a zero cell in column 2
    ''' becomes 200 and the total drops to 0. Equal sums change nothing. Every zero cell on that
    ''' side gets the full gap, which is why OkButton_Click calls this only when exactly one zero
    ''' cell exists.
    ''' </summary>
    Public Sub BalanceRows()
        Dim R As Integer = 0
        Dim SommaImponibiliVenditaIVA As Double = 0
        Dim SommaImponibiliAcquistoIVA As Double = 0

        Try
            With DtsGridView
                'Controlli x non turbare la procedura
                For R = 1 To .Rows.Count - 1
                    If CStr(.Item(R, 2)) <> String.Empty Then SommaImponibiliVenditaIVA = SommaImponibiliVenditaIVA + CDbl(.Item(R, 2))
                    If CStr(.Item(R, 3)) <> String.Empty Then SommaImponibiliAcquistoIVA = SommaImponibiliAcquistoIVA + CDbl(.Item(R, 3))
                Next

                If SommaImponibiliVenditaIVA < SommaImponibiliAcquistoIVA Then
                    For R = 1 To .Rows.Count - 1
                        If CStr(.Item(R, 2)) <> String.Empty Then If CDbl(.Item(R, 2)) = 0 Then .Item(R, 2) = SommaImponibiliAcquistoIVA - SommaImponibiliVenditaIVA
                    Next
                End If

                If SommaImponibiliVenditaIVA > SommaImponibiliAcquistoIVA Then
                    For R = 1 To .Rows.Count - 1
                        If CStr(.Item(R, 3)) <> String.Empty Then If CDbl(.Item(R, 3)) = 0 Then .Item(R, 3) = SommaImponibiliVenditaIVA - SommaImponibiliAcquistoIVA
                    Next
                End If
            End With

            RecalculateTotal()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim R As Integer = 0
        Dim myStringa() As String
        Dim NumeroRisultati As Integer
        Dim i As Integer = 0

        Dim Imp As Double

        Dim ImpAcq As Long = 0
        Dim ImpVen As Long = 0

        Try
            With DtsGridView

                'Controlli per non interferire nella procedura
                If DateBox.Text = String.Empty Then
                    MessageBox.Show("Precisare la Data di Scadenza", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DateBox.Focus()
                    Exit Sub
                End If

                ' Imp adds both columns, so it is zero only when every amount is zero.
                ' NumeroRisultati counts the non-empty cells holding 0 in either column.
                For R = 1 To .Rows.Count - 1
                    Imp = Imp + CDbl(.Item(R, 2)) + CDbl(.Item(R, 3))
                    If CStr(.Item(R, 2)) <> String.Empty Then If CDbl(.Item(R, 2)) = 0 Then NumeroRisultati = NumeroRisultati + 1
                    If CStr(.Item(R, 3)) <> String.Empty Then If CDbl(.Item(R, 3)) = 0 Then NumeroRisultati = NumeroRisultati + 1
                Next
                If Imp = 0 Then
                    MessageBox.Show("Le registrazioni sono a saldo !", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    ' An unbalanced grid with exactly one zero cell is filled by BalanceRows. The
                    ' second test then rejects any grid that is still not balanced.
                    If CDbl(TotalBox.Text) <> 0 Then
                        If NumeroRisultati = 1 Then
                            BalanceRows()
                        End If
                    End If

                    If CDbl(TotalBox.Text) <> 0 Then
                        MessageBox.Show("Non risultano negative !", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                Cursor = Cursors.WaitCursor

                ' Both ids are taken once per save and shared by every inserted row, while Segno
                ' numbers the rows from 1 in grid order.
                ImpVen = DatabaseHelpers.GetNextSequenceNumber()
                ImpAcq = DatabaseHelpers.GenerateUniqueId()

                For R = 1 To .Rows.Count - 1
                    i += 1
                    ' Text values have single quotes doubled and amounts have commas replaced by
                    ' dots before being joined into the statement. A zero in column 2 or an empty
                    ' column 3 is written as a resource string instead of the cell value.
                    myStringa = {"INSERT INTO VerificaIVA (IdTemp,IdTrans,Segno,Scadenza,Conto,Colonna,Descrizione,ImportoVen,ImportoAcq) VALUES (", ImpAcq, ",", ImpVen, ",", i, ",", Format(DateBox.Value, StringResources.GetString(587010004)), ",'", Replace(CStr(.Item(R, 4)), "'", "''"), "','", Replace(CStr(.Item(R, 1)), "'", "''"), "','", Replace(MemoBox.Text, "'", "''"), "',", IIf(CDbl(.Item(R, 2)) = 0, StringResources.GetString(587008628), Replace(CStr(.Item(R, 2)), ",", ".")), ",", IIf(CStr(.Item(R, 3)) = String.Empty, StringResources.GetString(587008628), Replace(CStr(.Item(R, 3)), ",", ".")), ")"}

                    DataAccess.ActiveConnection.RunNonQuery(String.Concat(myStringa), String.Empty)
                Next

                Me.Close()
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Also runs after the early Exit Sub returns inside the Try, so the cursor is reset on
            ' every path.
            Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub DtsGridView_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtsGridView.SizeChanged
        ' Reapplies the percentage widths whenever the grid is resized.
        ResizeColumns()
    End Sub

    Private Sub HelpButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButton.Click
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587029596))
    End Sub
End Class
