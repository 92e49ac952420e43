' Lets the user choose what MonthlyChartForm should chart: either an account from the Contas table
' or one of a fixed list of categories, along with a level. On load, ELoad sizes both combos,
' fills ColumnCombo with seven resource strings and then calls LoadTableItems to fill TableCombo
' from the database. The radio button keeps one combo enabled at a time and clears the other's
' selection. The OK button checks the level and then the chosen source, and writes them to the
' MonthlyChartForm default instance.
Imports System.Data.OleDb

Public NotInheritable Class ItemPickerForm

#Region "Load"
    ''' <summary>
    ''' Rebuilds TableCombo from every row of Contas, grouping accounts under header entries by
    ''' their TIPO value; rows whose TIPO matches none of the seven branches are skipped.
    ''' </summary>
    Public Sub LoadTableItems()

        Dim MyDataReader5 As OleDbDataReader = Nothing
        Dim tmp As String
        Dim tcp As C1.Win.C1List.C1Combo
        ' One flag per account type, set the first time that type is met, so each type's header
        ' entries are added only once per load.
        Dim p, c1, c2, c3, c4, c5, c6 As Boolean

        p = False
        c1 = False
        c2 = False
        c3 = False
        c4 = False
        c5 = False
        c6 = False

        Try
            MyDataReader5 = DataAccess.Connection.QueryReader("SELECT * FROM Contas ;")
            ' With no rows the combo is not cleared, so whatever items it already held stay in
            ' place.
            If MyDataReader5.HasRows Then
                tcp = Me.TableCombo
                tcp.ClearItems()

                While MyDataReader5.Read

                    ' Assigning a DBNull TIPO to a String throws InvalidCastException, which the
                    ' Catch below turns into a message box, leaving the combo partly filled.
                    tmp = MyDataReader5.Item("TIPO")

                    ' Headers are added when a type first appears in reader order, and the query
                    ' has no ORDER BY. Rows of types A, B, A therefore yield header A, row A1,
                    ' header B, row B1, row A2, so interleaved rows are not grouped under their
                    ' own header.
                    If tmp = "Crédito a Prazo" Then
                        If Not p Then
                            tcp.AddItem("Dum credito")
                            p = True
                            ' Each account entry is its name and its IDCONTAS value joined by a
                            ' comma. OkButton_Click reads the selected row back through columns 0
                            ' and 1.
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        Else
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        End If

                    ElseIf tmp = "Conta Ordenado" Then
                        ' This branch and each of the five below add the same "Do Ordenado" entry
                        ' before their own header. When several of these types are present, that
                        ' entry appears once per type.
                        If Not c1 Then
                            tcp.AddItem("Do Ordenado")
                            tcp.AddItem("Actividades")
                            c1 = True
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        Else
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        End If

                    ElseIf tmp = StringResources.GetString(587010781) Then
                        If Not c2 Then
                            tcp.AddItem("Do Ordenado")
                            tcp.AddItem("Cartão Crédito")
                            c2 = True
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        Else
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        End If

                    ElseIf tmp = StringResources.GetString(587010695) Then
                        If Not c3 Then
                            tcp.AddItem("Do Ordenado")
                            tcp.AddItem(StringResources.GetString(587010703))
                            c3 = True
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        Else
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        End If

                    ElseIf tmp = StringResources.GetString(587010920) Then
                        If Not c4 Then
                            tcp.AddItem("Do Ordenado")
                            tcp.AddItem(StringResources.GetString(587010928))
                            c4 = True
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        Else
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        End If

                    ElseIf tmp = StringResources.GetString(587010891) Then
                        If Not c5 Then
                            tcp.AddItem("Do Ordenado")
                            tcp.AddItem(StringResources.GetString(587010899))
                            c5 = True
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        Else
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        End If

                    ElseIf tmp = StringResources.GetString(587010867) Then
                        If Not c6 Then
                            tcp.AddItem("Do Ordenado")
                            tcp.AddItem(StringResources.GetString(587010875))
                            c6 = True
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        Else
                            tcp.AddItem(CStr(MyDataReader5.Item("NOME")) & "," & CStr(MyDataReader5.Item("IDCONTAS")))
                        End If
                    End If
                End While
                tcp = Nothing
            End If
        Catch ex As Exception
            ' Any failure, from the query or from reading a row, is reported as an information
            ' message rather than rethrown.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' This is reached after every read, whether it succeeds or fails.
            DataAccess.Connection.CloseConnection()
        End Try

    End Sub
#End Region

#Region "Radio Button"
    Private Sub TableSourceRadio_CheckedChanged(sender As Object, e As EventArgs) Handles TableSourceRadio.CheckedChanged
        ' Clearing the selection of the combo being disabled keeps only one source selected.
        ' OkButton_Click tests TableCombo before ColumnCombo.
        If Me.TableSourceRadio.Checked Then
            Me.ColumnCombo.SelectedIndex = -1
            Me.TableCombo.Enabled = True
            Me.ColumnCombo.Enabled = False
        Else
            Me.TableCombo.SelectedIndex = -1
            Me.TableCombo.Enabled = False
            Me.ColumnCombo.Enabled = True
        End If
    End Sub
#End Region

#Region "Disposição"
    Private Sub ELoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim elf As C1.Win.C1List.C1Combo
        ' Setting the default and current column width to the control width makes the single
        ' visible column span the whole dropdown.
        Me.ColumnCombo.DefColWidth = Me.ColumnCombo.Width
        Me.ColumnCombo.ColumnWidth = Me.ColumnCombo.Width
        Me.TableCombo.DefColWidth = Me.TableCombo.Width
        Me.TableCombo.ColumnWidth = Me.TableCombo.Width

        elf = Me.ColumnCombo
        elf.ClearItems()
        elf.AddItem(StringResources.GetString(587017816))
        elf.AddItem(StringResources.GetString(587017777))
        elf.AddItem(StringResources.GetString(587017739))
        elf.AddItem(StringResources.GetString(587017959))
        elf.AddItem(StringResources.GetString(587017922))
        elf.AddItem(StringResources.GetString(587017951))
        elf.AddItem(StringResources.GetString(587017857))
        elf = Nothing
        ' The fixed category list is filled before the database load, so it is present even if
        ' LoadTableItems fails.
        LoadTableItems()
    End Sub
#End Region

#Region "Botões"
    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        ' Setting DialogResult before Close lets a caller using ShowDialog see Cancel.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        ' A level is required before any source is checked. Returning here leaves the form open
        ' with focus on the level combo.
        If Me.LevelCombo.SelectedIndex = -1 Then
            MessageBox.Show(StringResources.GetString(587058121), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.LevelCombo.Focus()
            Exit Sub
        Else
            My.Forms.MonthlyChartForm.PeriodCount = Me.LevelCombo.Text
        End If

        ' An account selection wins when both combos have text. ReportMode tells MonthlyChartForm
        ' which of the two value pairs it received. For modal use, assigning DialogResult.OK
        ' closes the form.
        If Me.TableCombo.Text <> String.Empty Then
            My.Forms.MonthlyChartForm.SelectedFilter = Me.TableCombo.GetItemText(Me.TableCombo.SelectedIndex, 1)
            My.Forms.MonthlyChartForm.ReportTitle = Me.TableCombo.GetItemText(Me.TableCombo.SelectedIndex, 0)
            My.Forms.MonthlyChartForm.ReportMode = "Contas"
            DialogResult = Windows.Forms.DialogResult.OK
        ElseIf Me.ColumnCombo.Text <> String.Empty Then
            My.Forms.MonthlyChartForm.SourceCategory = Me.ColumnCombo.GetItemText(Me.ColumnCombo.SelectedIndex, 1)
            My.Forms.MonthlyChartForm.SourceName = Me.ColumnCombo.GetItemText(Me.ColumnCombo.SelectedIndex, 0)
            My.Forms.MonthlyChartForm.ReportMode = "Categorias"
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' Neither combo has text, so DialogResult is left unset and the form stays open. The
            ' message shown depends on which radio button is checked.
            If Me.DefaultSourceRadio.Checked Then
                MessageBox.Show(StringResources.GetString(587017301), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(StringResources.GetString(587018165), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
#End Region
End Class
