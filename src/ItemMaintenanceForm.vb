' Windows form for maintaining month-keyed account lists, with the month picked in SelectorCombo,
' where the index plus one is the month number. In list mode, C1gradeMeses lists Conta_Efeito rows
' for that month. In grid mode, DataGrid lists the accounts linked to the month through
' Conta_Movimentos_Meses, and ItemCombo offers the month's accounts. Changing the month or the
' mode calls the loaders, and each loader closes the shared DataAccess.Connection in its Finally.
' After a successful add, update or delete, each handler sets SelectorCombo to -1 and then back to
' the saved index, so the reload runs again. The grid delete also queries every .pcs file in the
' user's export folder by repointing ReportDataBridge.ReportTitle and DataAccess.ActiveConnection,
' and restores both afterwards.
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Data.OleDb

''' <summary>
''' Holds no fields of its own: all state lives in the designer controls and in the shared
''' DataAccess and ReportDataBridge members, which the handlers read and write in sequence.
''' </summary>
Public Class ItemMaintenanceForm

    ''' <summary>
    ''' Rebuilds the list grid for month mes. A cleared selector passes 0, which simply queries
    ''' grades=0.
    ''' </summary>
    Public Sub LoadItems(ByVal mes As Integer)
        Dim rs1 As OleDbDataReader
        Try
            With C1gradeMeses

                ' Keeps only the fixed header row, so each reload replaces the previous month's
                ' rows instead of appending to them.
                .Rows.Count = 1

                ' The month is an Integer concatenated into the SQL, so only digits reach the
                ' query text.
                rs1 = DataAccess.Connection.QueryReader("select codigo, Descricao from Conta_Efeito where grades=" & mes & "")
                If rs1.HasRows Then
                    Do While rs1.Read
                        ' AddItem splits the text on vbTab, so the code and the description land
                        ' in consecutive cells of one new row. CStr on a null column raises an
                        ' error, which the Catch reports.
                        .AddItem(CStr(rs1.Item("Codigo")) & vbTab & CStr(rs1.Item("Descricao")))
                    Loop
                End If

                ' Sorts the data rows by column 0. The rows are sorted here because the query has
                ' no Order By.
                .Sort(SortFlags.Ascending, 0)
                CodeTextBox.Text = String.Empty
                SelectedCodeLabel.Text = String.Empty

            End With

        Catch ex As Exception

            ' A failed query or read is reported as an information message. Rows added before the
            ' failure stay in the grid.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            ' Runs on every path. The reader depends on the open connection, so the connection is
            ' closed only after the read loop has finished.
            Call DataAccess.Connection.CloseConnection()

        End Try

    End Sub
    ''' <summary>
    ''' Fills DataGrid with the accounts linked to month mes through Conta_Movimentos_Meses.
    ''' Each row holds the account code, its description and the month's description, the
    ''' columns the select names idconta, desc and descr.
    ''' </summary>
    Public Sub LoadDetailRows(ByVal mes As Integer)
        Dim rs2 As OleDbDataReader

        Try
            With DataGrid

                ' Drops the previous month's rows and keeps only the header row.
                .Rows.Count = 1

                ' The nested inner joins keep only links whose account exists in Conta_Efeito and
                ' whose month exists in Conta_Meses. A link missing either side is not shown.
                rs2 = DataAccess.Connection.QueryReader("select cm.idconta , conta_efeito.Descricao as desc, cm.Conta_Meses_id, Conta_Meses.Descricao as descr " _
                & "from  Conta_Meses inner join (Conta_Efeito inner join Conta_Movimentos_Meses as cm on Conta_Efeito.Codigo = cm.IDConta) " _
                & "on Conta_Meses.Codigo = cm.Conta_Meses_id where cm.Conta_Meses_ID=" & mes & "")
                If rs2.HasRows Then
                    Do While rs2.Read
                        ' Three tab-separated values become three cells. DataGrid_Click later
                        ' reads them back as columns 0, 1 and 2, and the update and delete
                        ' handlers parse the code from column 2.
                        .AddItem(CStr(rs2.Item("idconta")) & vbTab & CStr(rs2.Item("desc")) & vbTab & CStr(rs2.Item("descr")))
                    Loop
                End If

                ' Sorts the data rows using columns 0 and 1 as the key range.
                .Sort(SortFlags.Ascending, 0, 1)
                ' Clears the editor controls, so a stale selection from the previous month cannot
                ' feed an update or delete.
                ItemCombo.SelectedIndex = -1
                NameTextBox.Text = String.Empty
                SelectedItemLabel.Text = String.Empty

            End With

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            Call DataAccess.Connection.CloseConnection()

        End Try
    End Sub
    ''' <summary>
    ''' Fills ItemCombo with the month's Conta_Efeito accounts. AddGridButton_Click and
    ''' UpdateGridButton_Click read these entries back.
    ''' </summary>
    Public Sub LoadItemCombo(ByVal mes As Integer)
        Dim rs As OleDbDataReader

        Try
            With ItemCombo
                ' Empties the combo first, because every month change calls this method again.
                .ClearItems()

                ' The SQL orders by codigo, so the entries need no sorting after they are added.
                rs = DataAccess.Connection.QueryReader("select codigo, Descricao from Conta_Efeito where grades=" & mes & " Order by codigo")
                If rs.HasRows Then
                    Do While rs.Read
                        ' Each entry joins the code and the description with ';'. The add and
                        ' update handlers read the entry back through GetItemText(index, 1) and
                        ' take fixed character positions from it.
                        .AddItem(CStr(rs.Item("Codigo")) & ";" & CStr(rs.Item("Descricao")))
                    Loop
                End If

            End With

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            Call DataAccess.Connection.CloseConnection()

        End Try
    End Sub

    Private Sub CloseListButton_Click(sender As System.Object, e As System.EventArgs) Handles CloseListButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Chooses the panel from ListModeRadio.Checked, not from the sender. List mode shows
    ''' ListPanel; any other state shows GridPanel.
    ''' </summary>
    Private Sub GridModeRadio_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles GridModeRadio.CheckedChanged
        If ListModeRadio.Checked = True Then
            ListPanel.Visible = True
            GridPanel.Visible = False
        Else
            ListPanel.Visible = False
            GridPanel.Visible = True
        End If
    End Sub

    Private Sub C1gradeMeses_SizeChanged(sender As Object, e As System.EventArgs) Handles C1gradeMeses.SizeChanged
        With C1gradeMeses
            ' The single visible column takes the full grid width less 3 pixels. For example, an
            ' 800-pixel grid gives a 797-pixel column.
            .Cols(0).Width = .Width - 3

        End With
    End Sub

    Private Sub DataGrid_SizeChanged(sender As Object, e As System.EventArgs) Handles DataGrid.SizeChanged
        With DataGrid

            ' Column 0 gets three-eighths of the width, and column 1 gets what is left less 5. For
            ' example, 800 gives 300 and 495. For 801, the Double 300.375 is rounded to 300 and
            ' column 1 gets 496.
            .Cols(0).Width = .Width * 3 / 8
            .Cols(1).Width = .Width - .Cols(0).Width - 5

        End With
    End Sub

    ''' <summary>
    ''' Selector indexes 0 to 11 become months 1 to 12 for the queries. A cleared selection (-1)
    ''' becomes 0.
    ''' </summary>
    Private Sub SelectorCombo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles SelectorCombo.SelectedIndexChanged
        ' List mode needs only the list grid. Grid mode needs both the detail rows and the account
        ' combo, loaded one after the other because each loader closes the connection when it
        ' finishes.
        If ListModeRadio.Checked = True Then
            Call LoadItems(SelectorCombo.SelectedIndex + 1)
        Else
            Call LoadDetailRows(SelectorCombo.SelectedIndex + 1)
            Call LoadItemCombo(SelectorCombo.SelectedIndex + 1)
        End If

    End Sub

    ''' <summary>
    ''' Adds a new Conta_Meses description. The checks run in this order: month chosen, text
    ''' present, description not already stored. Only then is the next code computed and the row
    ''' inserted.
    ''' </summary>
    Private Sub AddButton_Click(sender As System.Object, e As System.EventArgs) Handles AddButton.Click
        Dim rs1 As OleDbDataReader
        Dim p As Integer = 0
        Dim id As Integer = 0

        Try
            With Me.C1gradeMeses

                If SelectorCombo.SelectedIndex = -1 Then
                    MessageBox.Show("Selecionar o mês para realizar esta operação", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    SelectorCombo.Focus()
                    Exit Sub
                Else
                    ' Saves the index so the month can be reselected after the insert.
                    p = SelectorCombo.SelectedIndex
                End If

                If CodeTextBox.Text = String.Empty Then
                    MessageBox.Show("Digite a descrição", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CodeTextBox.Focus()
                    Exit Sub
                End If

                ' Quotes are doubled so the typed text stays inside the SQL literal. An exact
                ' match between the returned desc and the typed text stops the insert.
                If CodeTextBox.Text = DataAccess.Connection.QueryString("select desc from Conta_Meses where desc like '" & CodeTextBox.Text.Replace("'", "''") & "'") Then
                    MessageBox.Show("Esta descrição já existe nesta tabela, digite outra descrição...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CodeTextBox.Focus()
                    Exit Sub
                End If

                ' The new code is the current maximum plus one. On an empty table Maximo is null,
                ' so CInt raises an error that the Catch reports.
                rs1 = DataAccess.Connection.QueryReader("Select max(codigo) as Maximo from Conta_Meses")
                rs1.Read()
                id = CInt(rs1.Item("Maximo"))

                ' Closes the reader's connection before RunNonQuery opens its own command.
                Call DataAccess.Connection.CloseConnection()

                ' With a maximum of 41, the new row gets codigo 42. The return value is the number
                ' of affected rows.
                Dim v As Long = DataAccess.Connection.RunNonQuery("insert into Conta_Meses (codigo, desc) Values (" _
                                                                   & id + 1 & ",'" _
                                                                   & CodeTextBox.Text.Replace("'", "''") & "')", String.Empty)
                ' Zero affected rows means nothing was written, so the form keeps its input for
                ' another try.
                If v = 0 Then
                    MessageBox.Show("Não foi efetivada a inclusão desta descrição, verifique...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else

                    ' Setting -1 and then p raises SelectedIndexChanged twice, even when p equals
                    ' the current index. The first pass loads month 0 and the second reloads the
                    ' chosen month.
                    SelectorCombo.SelectedIndex = -1
                    SelectorCombo.SelectedIndex = p
                    CodeTextBox.Text = String.Empty

                    CodeTextBox.Focus()

                End If

            End With

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            ' Runs on error too, after the catch shows the message.
            Call DataAccess.Connection.CloseConnection()

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected list row from Conta_Meses, but only for unprotected codes with no links
    ''' in Conta_Efeito_Meses and only after the user confirms.
    ''' </summary>
    Private Sub DeleteListButton_Click(sender As System.Object, e As System.EventArgs) Handles DeleteListButton.Click
        Dim codigoDB As Integer = 0
        Dim v As Integer = 0
        Dim p As Integer = 0
        Try
            With Me.C1gradeMeses

                ' Row 0 is the header and -1 means no selection, so only a data row proceeds.
                If .Row > 0 Then

                    p = SelectorCombo.SelectedIndex
                    ' Takes the five characters starting at index 1 of column 1 as the code. For
                    ' example, "[00012] x" gives "00012", which becomes 12. Text that is too short
                    ' or not numeric raises an error that the Catch reports.
                    codigoDB = CInt(CStr(.Item(.Row, 1)).Substring(1, 5))

                    ' Codes 1 to 8, and any code of 0 or below, are never deleted from this
                    ' screen.
                    If codigoDB < 9 Then
                        MessageBox.Show("Este registro não pode ser excluído...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else

                        ' Any row in Conta_Efeito_Meses pointing to this code blocks the delete,
                        ' so no link is left without its target.
                        v = DataAccess.Connection.QueryInt("select count(*) from Conta_Efeito_Meses where Conta_Meses_id=" & codigoDB & "")
                        If v > 0 Then
                            MessageBox.Show("Existem vínculos com esta descrição, verifique...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            If MessageBox.Show("Confirma exclusão -> " & CStr(.Item(.Row, 0)) & " ?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                                ' A return of zero affected rows is reported as a refusal, and the
                                ' grid is left unchanged.
                                v = DataAccess.Connection.RunNonQuery("delete from Conta_Meses where codigo=" & codigoDB & "", String.Empty)
                                If v = 0 Then
                                    MessageBox.Show("Este registro não pode ser excluído...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else

                                    ' Reselects the saved month so the list reloads without the
                                    ' deleted row.
                                    SelectorCombo.SelectedIndex = -1
                                    SelectorCombo.SelectedIndex = p

                                    CodeTextBox.Text = String.Empty
                                    SelectedCodeLabel.Text = String.Empty

                                    CodeTextBox.Focus()

                                End If
                            End If
                        End If
                    End If
                End If

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ListModeRadio_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ListModeRadio.CheckedChanged
        ' A list-mode change reloads the list only when a month is selected. Every other case,
        ' including list mode with no month, reloads the detail rows and the combo with
        ' SelectedIndex + 1, which is 0 when nothing is selected.
        If ListModeRadio.Checked = True And SelectorCombo.SelectedIndex <> -1 Then
            Call LoadItems(SelectorCombo.SelectedIndex + 1)
        Else
            Call LoadDetailRows(SelectorCombo.SelectedIndex + 1)
            Call LoadItemCombo(SelectorCombo.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Renames the selected list row in Conta_Meses. It parses the code the same way as the delete
    ''' and blocks codes below 9, empty text and an existing identical description.
    ''' </summary>
    Private Sub UpdateListButton_Click(sender As System.Object, e As System.EventArgs) Handles UpdateListButton.Click
        Dim codigoDB As Integer = 0
        Dim p As Integer
        Dim v As Integer = 0
        p = 0

        Try
            With Me.C1gradeMeses

                If .Row > 0 Then

                    p = SelectorCombo.SelectedIndex
                    codigoDB = CInt(CStr(.Item(.Row, 1)).Substring(1, 5))

                    If codigoDB < 9 Then
                        MessageBox.Show("Este registro não pode ser alterado...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    If CodeTextBox.Text = String.Empty Then
                        MessageBox.Show("Digite a descrição", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CodeTextBox.Focus()
                        Exit Sub
                    End If

                    ' The same duplicate test as the add path. Text equal to a stored description,
                    ' including the row's own current text, is refused.
                    If CodeTextBox.Text = DataAccess.Connection.QueryString("select desc from Conta_Meses where desc like '" & CodeTextBox.Text.Replace("'", "''") & "'") Then
                        MessageBox.Show("Esta descrição já existe nesta tabela, digite outra descrição...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CodeTextBox.Focus()
                        Exit Sub
                    End If

                    If MessageBox.Show("Confirma alteração -> " & CStr(.Item(.Row, 0)) & " ?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        ' Only desc changes. The code stays the same, so links that use it are
                        ' kept.
                        v = DataAccess.Connection.RunNonQuery("update Conta_Meses set desc='" & CodeTextBox.Text.Replace("'", "''") & "' where codigo=" & codigoDB & "", String.Empty)

                        If v = 0 Then
                            MessageBox.Show("Este registro não pode ser alterado...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            SelectorCombo.SelectedIndex = -1
                            SelectorCombo.SelectedIndex = p
                            CodeTextBox.Text = String.Empty
                            SelectedCodeLabel.Text = String.Empty
                            CodeTextBox.Focus()
                        End If
                    End If

                End If

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Links an account to the chosen month by inserting a row into Conta_Efeito_Meses with a new
    ''' code of the current maximum plus one.
    ''' </summary>
    Private Sub AddGridButton_Click(sender As System.Object, e As System.EventArgs) Handles AddGridButton.Click
        Dim p As Integer
        Dim id As Integer = 0
        p = 0

        Try
            With Me.DataGrid

                If SelectorCombo.SelectedIndex = -1 Then
                    MessageBox.Show("Selecionar o mês para realizar esta operação", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    SelectorCombo.Focus()
                    Exit Sub
                Else
                    p = SelectorCombo.SelectedIndex
                End If

                ' Reads column 1 text of the selected combo entry. An empty result stops the add
                ' before any parsing happens.
                If ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1) = String.Empty Then
                    MessageBox.Show("Selecionar o conta do mês para realizar esta operação", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ItemCombo.Focus()
                    Exit Sub
                End If

                If NameTextBox.Text = String.Empty Then
                    MessageBox.Show("Digite a descrição", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    NameTextBox.Focus()
                    Exit Sub
                End If

                ' Refuses a description that already exists anywhere in Conta_Efeito_Meses, not
                ' only in the chosen month.
                If NameTextBox.Text = DataAccess.Connection.QueryString("select desc from Conta_Efeito_Meses where desc like '" & NameTextBox.Text.Replace("'", "''") & "'") Then
                    MessageBox.Show("Esta descrição já existe nesta tabela, digite outra descrição...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    NameTextBox.Focus()
                    Exit Sub
                End If

                ' As in the list add, an empty table yields a null maximum and CInt raises an
                ' error that the Catch reports.
                Dim rs1 As OleDbDataReader = DataAccess.Connection.QueryReader("Select max(codigo) as Maximo from Conta_Efeito_Meses")
                rs1.Read()
                id = CInt(rs1.Item("Maximo"))

                Call DataAccess.Connection.CloseConnection()

                ' The month is the selector index plus one, and idconta is the five characters at
                ' index 1 of the combo's column 1 text. For example, index 2 with "[00015]"
                ' inserts month 3 and account 15.
                Dim v As Long = DataAccess.Connection.RunNonQuery("insert into Conta_Efeito_Meses (conta_meses_id, idconta, codigo, desc) Values (" _
                                                                   & SelectorCombo.SelectedIndex + 1 & "," _
                                                                   & CInt(ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1).Substring(1, 5)) & "," _
                                                                   & id + 1 & ",'" _
                                                                   & NameTextBox.Text.Replace("'", "''") & "')", String.Empty)
                If v = 0 Then
                    MessageBox.Show("Não foi efetivada a inclusão desta descrição, verifique...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else

                    SelectorCombo.SelectedIndex = -1
                    SelectorCombo.SelectedIndex = p

                    ItemCombo.SelectedIndex = -1
                    NameTextBox.Text = String.Empty
                    NameTextBox.Focus()
                    ' Reloads ReportForm4's grid only when ReportDataBridge reports it visible, so
                    ' that form shows the new link.
                    If ReportDataBridge.IsGridVisible Then Call My.Forms.ReportForm4.LoadGrid()
                End If

            End With

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            ' Runs on error too, after the catch shows the message.
            Call DataAccess.Connection.CloseConnection()

        End Try

    End Sub

    ''' <summary>
    ''' Changes the description of the Conta_Efeito_Meses row whose code is parsed from column 2 of
    ''' the selected detail row.
    ''' </summary>
    Private Sub UpdateGridButton_Click(sender As System.Object, e As System.EventArgs) Handles UpdateGridButton.Click
        Dim codigoDB As Integer = 0
        Dim p As Integer
        Dim v As Integer = 0
        p = 0

        Try
            With Me.DataGrid

                If .Row > 0 Then

                    p = SelectorCombo.SelectedIndex
                    ' Takes the six characters starting at index 6 of column 2 as the code. For
                    ' example, "xxxxxx000123" gives 123. Text shorter than 12 characters raises an
                    ' error that the Catch reports.
                    codigoDB = CInt(CStr(.Item(.Row, 2)).Substring(6, 6))

                    ' Codes below 3 are kept unchanged.
                    If codigoDB < 3 Then
                        MessageBox.Show("Este registro não pode ser alterado...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    ' Compares the first six characters of the clicked row's column 2 text with
                    ' those of the combo entry. Any difference stops the update. A label shorter
                    ' than six characters raises an error instead.
                    If SelectedItemLabel.Text.Substring(0, 6) <> ItemCombo.GetItemText(ItemCombo.SelectedIndex, 1).Substring(0, 6) Then
                        MessageBox.Show("Este mês é diferente do cadastrado, procure o outro mês...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    If MessageBox.Show("Confirma exclusão -> " & CStr(.Item(.Row, 1)) & " ?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        ' Writes NameTextBox as the new desc. An empty box is not checked here, so
                        ' an empty description can be stored.
                        v = DataAccess.Connection.RunNonQuery("update Conta_Efeito_Meses set desc='" & NameTextBox.Text.Replace("'", "''") & "' where codigo=" & codigoDB & "", String.Empty)

                        If v = 0 Then
                            MessageBox.Show("Este registro não pode ser excluído...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            SelectorCombo.SelectedIndex = -1
                            SelectorCombo.SelectedIndex = p

                            ItemCombo.SelectedIndex = -1
                            NameTextBox.Text = String.Empty
                            SelectedItemLabel.Text = String.Empty
                            NameTextBox.Focus()
                            If ReportDataBridge.IsGridVisible Then Call My.Forms.ReportForm4.LoadGrid()
                        End If
                    End If

                End If

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked detail row into the editors: column 2 to the label, column 0 to the combo
    ''' text and column 1 to the name box. The grid update and delete buttons compare or parse those
    ''' values.
    ''' </summary>
    Private Sub DataGrid_Click(sender As Object, e As System.EventArgs) Handles DataGrid.Click
        Try
            With Me.DataGrid

                If .Row > 0 Then
                    SelectedItemLabel.Text = CStr(.Item(.Row, 2))
                    Me.ItemCombo.Text = CStr(.Item(.Row, 0))
                    Me.NameTextBox.Text = CStr(.Item(.Row, 1))

                End If

            End With

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked list row into the label and the text box, so update and delete act on the
    ''' row last clicked.
    ''' </summary>
    Private Sub C1gradeMeses_Click(sender As Object, e As System.EventArgs) Handles C1gradeMeses.Click
        Try
            With Me.C1gradeMeses

                If .Row > 0 Then
                    SelectedCodeLabel.Text = CStr(.Item(.Row, 1))
                    Me.CodeTextBox.Text = CStr(.Item(.Row, 0))

                End If

            End With

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    ''' <summary>
    ''' Deletes an account's month links only when no .pcs database in the user's export folder, the
    ''' main Conta_Movimentos table or Conta_Resumo_Mes refers to it. It swaps the active database
    ''' while checking and restores it on every exit.
    ''' </summary>
    Private Sub DeleteGridButton_Click(sender As System.Object, e As System.EventArgs) Handles DeleteGridButton.Click
        Dim rsA As OleDbDataReader
        Dim s As String
        Dim codigoDB As Integer = 0
        Dim bcm As String
        Dim files() As String
        Dim p As Integer
        Dim dsc As Integer = 0
        p = 0
        bcm = String.Empty
        Dim path As String = String.Empty
        ' Saves the current report database path so the Finally can point ReportTitle and
        ' ActiveConnection back to it, including after an early Exit Sub.
        Dim dbAlteravel As String = ReportDataBridge.ReportTitle

        Try
            With Me.DataGrid

                If .Row > 0 Then

                    p = SelectorCombo.SelectedIndex
                    ' The code comes from the six characters starting at index 6 of column 2, as
                    ' in the update.
                    codigoDB = CInt(CStr(.Item(.Row, 2)).Substring(6, 6))

                    If codigoDB < 3 Then
                        MessageBox.Show("Este registro não pode ser excluído...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    path = ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName

                    files = Nothing
                    s = Nothing
                    ' A missing folder raises an error that the outer Catch reports. An empty
                    ' folder skips the loop.
                    files = Directory.GetFiles(path, "*.pcs")

                    For Each s In files

                        ' Takes the four characters just before the last "05" in the full path.
                        ' For example, "...\abcd05.pcs" gives "abcd". A path without "05" gives a
                        ' negative start index and raises an error.
                        bcm = s.Substring(s.LastIndexOf("05") - 4, 4)
                        ReportDataBridge.ReportTitle = ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\" & bcm & ".pcs"
                        ' Each file gets a new DatabaseHelper built from the rebuilt path. The
                        ' Finally restores the original one.
                        DataAccess.ActiveConnection = New DatabaseHelper(ReportDataBridge.ReportTitle)
                        ' The match is on the full column 2 text, quoted as a string, not on the
                        ' parsed numeric code.
                        rsA = DataAccess.ActiveConnection.QueryReader("select * from Conta_Efeito_Mes where IDConta='" & CStr(.Item(.Row, 2)) & "'")
                        If rsA.HasRows Then
                            MessageBox.Show(" consta registro no banco do mês de " & bcm & "05", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Stops at the first file that has a matching row. The Finally still
                            ' restores the original database.
                            Exit Sub
                        End If
                        Call DataAccess.ActiveConnection.CloseConnection()
                    Next

                    ' An error in this check is shown, and execution then continues to the next
                    ' check instead of stopping the delete.
                    Try
                        rsA = DataAccess.Connection.QueryReader("select * from Conta_Movimentos where IDConta='" & CStr(.Item(.Row, 2)) & "'")
                        If rsA.HasRows Then
                            MessageBox.Show(" consta registro no banco principal, verifique", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            Call DataAccess.Connection.CloseConnection()
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try

                    Try
                        ' The same column 2 text is matched against IDConta_Movimentos_Meses in
                        ' the summary table.
                        rsA = DataAccess.Connection.QueryReader("select * from Conta_Resumo_Mes where IDConta_Movimentos_Meses='" & CStr(.Item(.Row, 2)) & "'")
                        If rsA.HasRows Then
                            MessageBox.Show(" consta registro no banco do resumo, verifique", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Call DataAccess.Connection.CloseConnection()
                            Exit Sub
                        Else
                            Call DataAccess.Connection.CloseConnection()
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try

                    ' Returns to the original database before the confirmation and the delete.
                    ReportDataBridge.ReportTitle = dbAlteravel
                    DataAccess.ActiveConnection = New DatabaseHelper(ReportDataBridge.ReportTitle)

                    If MessageBox.Show("Confirma exclusão -> " & CStr(.Item(.Row, 1)) & " ?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        ' No month filter is used, so every Conta_Movimentos_Meses row with this
                        ' IDConta is removed, in all months.
                        dsc = DataAccess.Connection.RunNonQuery("delete from Conta_Movimentos_Meses where IDConta=" & codigoDB & "", String.Empty)

                        If dsc = 0 Then
                            MessageBox.Show("Este registro não pode ser excluído...", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else

                            SelectorCombo.SelectedIndex = -1
                            SelectorCombo.SelectedIndex = p

                            ItemCombo.SelectedIndex = -1
                            NameTextBox.Text = String.Empty
                            SelectedItemLabel.Text = String.Empty
                            NameTextBox.Focus()
                            If ReportDataBridge.IsGridVisible Then Call My.Forms.ReportForm4.LoadGrid()

                        End If
                    End If

                End If

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs after success, any Exit Sub or any error, so later queries never stay pointed
            ' at a scanned .pcs file.
            ReportDataBridge.ReportTitle = dbAlteravel
            DataAccess.ActiveConnection = New DatabaseHelper(ReportDataBridge.ReportTitle)
            Call DataAccess.Connection.CloseConnection()
        End Try
    End Sub

    Private Sub CloseGridButton_Click(sender As System.Object, e As System.EventArgs) Handles CloseGridButton.Click
        Me.Close()
    End Sub

    Private Sub PrintListButton_Click(sender As System.Object, e As System.EventArgs) Handles PrintListButton.Click
        Try

            ' Changes the grid's own print document settings, so the portrait layout and margin
            ' persist for later prints from this grid.
            Dim MyPrintDoc As System.Drawing.Printing.PrintDocument = C1gradeMeses.PrintParameters.PrintDocument
            Dim mySettings As Drawing.Printing.PageSettings = MyPrintDoc.DefaultPageSettings
            ' Usando retrato
            mySettings.Landscape = False
            ' PageSettings margins are in hundredths of an inch, so 120 is 1.2 inches.
            mySettings.Margins.Left = 120

            PrinterChooser.Reset()
            PrinterChooser.Document = MyPrintDoc

            PrinterChooser.AllowSomePages = True
            ' Mostra combo de seleção de impressora (ou de folhas)
            If PrinterChooser.ShowDialog = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                ' Copies the chosen printer onto the page settings before PrintGrid runs, so the
                ' print uses that printer.
                mySettings.PrinterSettings = PrinterChooser.PrinterSettings
                C1gradeMeses.PrintParameters.HeaderFont = New Font("Verdana", 12, FontStyle.Regular)
                C1gradeMeses.PrintParameters.FooterFont = New Font("Verdana", 8, FontStyle.Italic)
                ' Especifica cabeçalho e rodapé
                C1gradeMeses.PrintGrid("", PrintGridFlags.FitToPage Or PrintGridFlags.ShowPrintDialog, "Data resumo mês:  " & SelectorCombo.Text & "  -  Data impressão:" & Format(Date.Now, "dd/MM/yy"), "Página {0} de {1}")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally
            ' Restores the cursor even when the dialog is cancelled or printing fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub PrintGridButton_Click(sender As System.Object, e As System.EventArgs) Handles PrintGridButton.Click
        Try

            Dim MyPrintDoc As System.Drawing.Printing.PrintDocument = DataGrid.PrintParameters.PrintDocument
            Dim mySettings As Drawing.Printing.PageSettings = MyPrintDoc.DefaultPageSettings
            ' Usando retrato
            mySettings.Landscape = False
            ' The detail grid uses a 0.9-inch left margin, compared with 1.2 inches for the list
            ' grid.
            mySettings.Margins.Left = 90

            PrinterChooser.Reset()
            PrinterChooser.Document = MyPrintDoc

            PrinterChooser.AllowSomePages = True
            ' Mostra combo de seleção de impressora (ou de folhas)
            If PrinterChooser.ShowDialog = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                mySettings.PrinterSettings = PrinterChooser.PrinterSettings
                DataGrid.PrintParameters.HeaderFont = New Font("Verdana", 12, FontStyle.Regular)
                DataGrid.PrintParameters.FooterFont = New Font("Verdana", 8, FontStyle.Italic)
                ' Especifica cabeçalho e rodapé
                DataGrid.PrintGrid("", PrintGridFlags.FitToPage Or PrintGridFlags.ShowPrintDialog, "Data resumo mês: " & SelectorCombo.Text & "  -  Data impressão:" & Format(Date.Now, "dd/MM/yy"), "Página {0} de {1}")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ajusteGrades_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Sets the header row height for both grids once, when the form loads.
        Me.C1gradeMeses.Rows(0).Height = 27
        Me.DataGrid.Rows(0).Height = 27

        ' Makes the combo's columns as wide as the control itself.
        Me.ItemCombo.DefColWidth = Me.ItemCombo.Width
        Me.ItemCombo.ColumnWidth = Me.ItemCombo.Width

    End Sub

    Private Sub HelpGridButton_Click(sender As System.Object, e As System.EventArgs) Handles HelpGridButton.Click
        ' Opens the topic by its title string in the help file named SISDESCRESUM.
        Help.ShowHelp(Me, "SISDESCRESUM", HelpNavigator.TopicId, "Meses: Incluir/Alterar/Excluir/Guia de impressão")
    End Sub

    Private Sub HelpListButton_Click(sender As System.Object, e As System.EventArgs) Handles HelpListButton.Click
        Help.ShowHelp(Me, "SISDESCRESUM", HelpNavigator.TopicId, "Contas do mês: Incluir/Alterar/Excluir/Guia de impressão")
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub atualizarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

End Class
