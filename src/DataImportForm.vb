' Renumbers the Codigo field of the Conta table, either for every account or for one chosen
' account. Before any change, the restore button decrypts a file under
' ReportDataBridge.ExportFolder and compares a string read from it with
' MachineIdentity.BuildMachineId, ending the application if they differ. In all-accounts mode, the
' button reads the table through its own Jet connection and writes its updates through
' DataAccess.ActiveConnection. In range mode, it moves a single account from the start box's code
' to the end box's code. The radio buttons decide which mode runs and which inputs are enabled.
Imports System.IO
Imports System.Data.OleDb

Public Class DataImportForm

    ''' <summary>
    ''' Runs when rbTodas changes. The start and end boxes and their labels can be used only while
    ''' rbApenas is checked, and checking rbApenas moves focus to the start box.
    ''' </summary>
    Private Sub rbApenas_CheckedChanged(sender As Object, e As EventArgs) Handles rbTodas.CheckedChanged
        If Me.rbApenas.Checked = True Then
            Me.Label1.Enabled = True
            Me.Label2.Enabled = True
            Me.txtContaInicial.Enabled = True
            Me.txtContaFinal.Enabled = True
            Me.txtContaInicial.Focus()
        Else
            Me.Label1.Enabled = False
            Me.Label2.Enabled = False
            Me.txtContaInicial.Enabled = False
            Me.txtContaFinal.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without renumbering anything.
    ''' </summary>
    Private Sub btnExecutar_Click(sender As Object, e As EventArgs) Handles btnExecutar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens in all-accounts mode by default.
    ''' </summary>
    Private Sub AtribuirValorInicialConta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.rbTodas.Checked = True
    End Sub

    ''' <summary>
    ''' Checks the file first, then runs the chosen renumbering. Every path, including early exits
    ''' and errors, passes through Finally, which restores the cursor and closes the reader and
    ''' connection if they were opened.
    ''' </summary>
    Private Sub btnRestaurarBackup_Click(sender As Object, e As EventArgs) Handles btnRestaurarBackup.Click

        Dim Contador As Long = 0
        Dim Codigo As Long = 0
        ' Holds the row count that RunNonQuery returns; zero is treated as a failed update.
        Dim Cancelar As Integer = 0

        Dim ConexaoBD As OleDbConnection = Nothing
        Dim Registros As OleDbDataReader = Nothing

        Dim Comando As New OleDbCommand
        Dim Caminho As String
        Dim Tipo_Banco As String

        Dim Fluxo As FileStream
        Dim Leitor As BinaryReader

        Try

            Me.Cursor = Cursors.WaitCursor

            ' A missing or empty file stops the action with the same not-found message.
            If File.Exists(ReportDataBridge.ExportFolder & "") = True Then
                If FileLen(ReportDataBridge.ExportFolder & "") > 0 Then
                    ' Decrypts the file onto its own path, using
                    ' DatabaseHelpers.ReadVersionFromFile as the key, before the binary read.
                    CryptoFiles.DecryptFile(ReportDataBridge.ExportFolder & "", ReportDataBridge.ExportFolder & "", DatabaseHelpers.ReadVersionFromFile())
                    Fluxo = New FileStream(ReportDataBridge.ExportFolder & "", FileMode.Open, FileAccess.Read)
                    Leitor = New BinaryReader(Fluxo)
                    ' The first two strings are skipped; only the third is compared.
                    Leitor.ReadString()
                    Leitor.ReadString()
                    Tipo_Banco = Leitor.ReadString
                    Leitor.Dispose()
                    Fluxo.Dispose()
                    ' The decrypted copy is removed as soon as its value is read.
                    File.Delete(ReportDataBridge.ExportFolder & "")
                    ' A mismatch ends the whole application, not just this action.
                    If Tipo_Banco <> MachineIdentity.BuildMachineId() Then
                        File.Delete(ReportDataBridge.ExportFolder & "")
                        End
                    End If
                Else
                    MessageBox.Show("Arquivo de Banco de Dados não encontrado", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                MessageBox.Show("Arquivo de Banco de Dados não encontrado", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Me.rbTodas.Checked = True Then
                Me.Cursor = Cursors.WaitCursor
                ' This read uses its own connection to the file named by
                ' ReportDataBridge.ReportTitle, while the updates go through
                ' DataAccess.ActiveConnection.
                Caminho = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ReportDataBridge.ReportTitle & ";"
                ConexaoBD = New OleDbConnection(Caminho)
                ConexaoBD.Open()
                Comando.Connection = ConexaoBD
                ' Sorting by Tipo and then Codigo sets the order in which the new sequential codes
                ' are handed out.
                Comando.CommandText = "SELECT * FROM Conta ORDER BY Tipo, Codigo"
                Registros = Comando.ExecuteReader
                ' With no rows, the method falls through to the final Exit Sub without showing a
                ' message.
                If Registros.HasRows = True Then
                    Do While Registros.Read
                        ' Codigo holds the last code seen, and Contador only grows on a new code.
                        ' For example, codes 5, 5, 9 give counters 1 and 2. Only adjacent repeats
                        ' are collapsed. Because Codigo starts at 0, a first row with code 0 is
                        ' not counted. The new code is first stored negated, so it never meets
                        ' an old code still waiting its turn; the signs are turned after the loop.
                        If CInt(Registros.Item("Codigo")) <> Codigo Then
                            Codigo = CInt(Registros.Item("Codigo"))
                            Contador = Contador + 1
                            Cancelar = DataAccess.ActiveConnection.RunNonQuery("UPDATE Conta SET Codigo=" & -Contador & " WHERE Codigo = " & CLng(Registros.Item("Codigo")) & "", "")
                            ' A failed update is reported, but the loop goes on to the next code.
                            If Cancelar = 0 Then
                                MessageBox.Show("Ocorreu um erro durante a alteração do Registro", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If
                    Loop
                    ' Turns every negative code back to positive, which leaves the final numbering
                    ' 1, 2, 3 and so on in sorted order.
                    DataAccess.ActiveConnection.RunNonQuery("UPDATE Conta SET Codigo = -Codigo WHERE Codigo < 0", "")
                    If Not Registros.IsClosed Then Registros.Close()
                    If ConexaoBD.State = ConnectionState.Open Then ConexaoBD.Close()
                    ' The records list is reloaded only while it is open.
                    If ReportDataBridge.IsGridVisible = True Then My.Forms.ReportForm4.LoadGrid()
                    MessageBox.Show("Valor Inicial da Conta alterado com sucesso!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                ' Range mode needs both boxes filled in; the first empty box gets focus.
                If Me.txtContaInicial.Text = "" Then
                    MessageBox.Show("Digite o Código do início do intervalo de Contas", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.txtContaInicial.Focus()
                    Exit Sub
                Else
                    If Me.txtContaFinal.Text = "" Then
                        MessageBox.Show("Digite o Código do final do intervalo de Contas", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.txtContaFinal.Focus()
                        Exit Sub
                    End If
                End If
                ' A return of -1 from QueryLong means no account matched, and the start code must
                ' exist.
                Codigo = DataAccess.ActiveConnection.QueryLong("SELECT * FROM Conta WHERE Codigo = " & Me.txtContaInicial.Text & "")
                If Codigo = -1 Then
                    MessageBox.Show("Não existe no Banco de Dados a Conta de Código " & Me.txtContaInicial.Text & "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.txtContaInicial.Focus()
                    Exit Sub
                Else
                    ' The end code must not exist yet, because the account is moved onto it.
                    Codigo = DataAccess.ActiveConnection.QueryLong("SELECT * FROM Conta WHERE Codigo = " & Me.txtContaFinal.Text & "")
                    If Codigo <> -1 Then
                        MessageBox.Show("Já existe no Banco de Dados a Conta de Código " & Me.txtContaFinal.Text & ". Redigite o Valor Inicial da Conta!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.txtContaFinal.Focus()
                        Exit Sub
                    Else
                        ' Moves the single account from the start code to the end code. For
                        ' example, 12 and 40 turn account 12 into account 40.
                        Cancelar = DataAccess.ActiveConnection.RunNonQuery("UPDATE Conta SET Codigo=" & Me.txtContaFinal.Text & " WHERE Codigo = " & Me.txtContaInicial.Text & "", "")
                        If Cancelar = 0 Then
                            MessageBox.Show("Ocorreu um erro durante a alteração do Valor Inicial da Conta", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            MessageBox.Show("Valor Inicial da Conta alterado com sucesso!", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Clears both boxes and puts focus back on the start box, ready for
                            ' the next move.
                            Me.txtContaInicial.Value = Nothing
                            Me.txtContaFinal.Value = Nothing
                            Me.txtContaInicial.Focus()
                        End If
                    End If
                End If
            End If
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            If Registros IsNot Nothing AndAlso Not Registros.IsClosed Then Registros.Close()
            If ConexaoBD IsNot Nothing Then ConexaoBD.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus from the start box to the end box, so the range can be typed in
    ''' without the mouse.
    ''' </summary>
    Private Sub txtContaInicial_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContaInicial.KeyDown
        If e.KeyCode = Keys.Enter Then Me.txtContaFinal.Focus()
    End Sub

    ''' <summary>
    ''' Pressing Enter in the end box moves focus to the run button.
    ''' </summary>
    Private Sub txtContaFinal_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContaFinal.KeyDown
        If e.KeyCode = Keys.Enter Then Me.btnRestaurarBackup.Focus()
    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar.Click
        ' Opens a help topic for this form through Help.ShowHelp.
        Help.ShowHelp(Me, "", HelpNavigator.TopicId, "")
    End Sub

End Class
