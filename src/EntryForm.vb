' Collects a target code, either picked from the main form's list or typed as a new one, and fills
' an OLE DB database file whose path is built from the export folder, the user name and that code.
' Save reads rows from two queries on DataAccess.Connection and, for each row, fetches two amounts
' through DataAccess.ActiveConnection. For each qualifying pair it inserts one row into the target
' file, then adds one balancing row from the running totals. The radio button decides which inputs
' are enabled and which branch Save takes. The main form's YearComboBox is read at load and
' updated after a successful save.
Imports System.Data.OleDb

Partial Public NotInheritable Class EntryForm
    Inherits Form

    ''' <summary>
    ''' Set by KeyDown and read by the KeyPress that follows for the same keystroke; True means the
    ''' typed character is swallowed.
    ''' </summary>
    Private bloquearTecla As Boolean

    ' Constructor
    Public Sub New()
        InitializeComponent()
    End Sub

    ' Eventos
    Private Sub EntryForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The loop starts at index 1, so the main list's first entry is never offered here. A main
        ' list with one item or none leaves ItemCombo empty.
        Dim Ncont As Integer
        '  Preenche Lista Contas
        For Ncont = 1 To My.Forms.MainForm2.YearComboBox.Items.Count - 1
            ItemCombo.Items.Add(CStr(My.Forms.MainForm2.YearComboBox.Items(Ncont)))
        Next
    End Sub

    Private Sub ExistingCodeBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ExistingCodeBox.KeyDown
        ' Reset on every key down so that a blocked key does not block the next one. Example:
        ' top-row '7' passes, 'A' sets the flag, and Backspace passes. Keys such as arrows or
        ' Delete also set the flag, but they raise no KeyPress, so they still act normally.
        bloquearTecla = False
        ' Only the top-row digits, the keypad digits and Backspace get through.
        If e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9 Then
            If e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9 Then
                If e.KeyCode <> Keys.Back Then bloquearTecla = True
            End If
        End If
        ' Shift plus a digit key is blocked too, because it does not type the plain digit on
        ' common layouts. Shift+Backspace still passes.
        If e.Shift AndAlso e.KeyCode <> Keys.Back Then bloquearTecla = True
    End Sub

    Private Sub ExistingCodeBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ExistingCodeBox.KeyPress
        ' Only KeyPress can cancel the character; KeyDown merely decides. Text pasted into the box
        ' bypasses both handlers.
        If bloquearTecla = True Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Two paths: the linked path writes into the file of an existing code, and the other path
    ''' first creates the file for a new code by copying a template. Both paths then run the same
    ''' two-pass transfer and the same balancing step.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        Dim cmaux As New OleDbCommand
        Dim LerLista As OleDbDataReader = Nothing
        Dim dbConexao As OleDbConnection = Nothing
        Dim rrconta As OleDbDataReader = Nothing
        ' VlrTrs and VlrInt hold the first-pass and second-pass totals. Like the other locals,
        ' they start at zero on each click.
        Dim VlrTemp As Double = 0
        Dim VlrRece As Double = 0
        Dim VlrPaga As Double = 0
        Dim VlrInt As Double = 0
        Dim VlrTrs As Double = 0
        ' nIDAuxRec, nConta and DataOperacao keep the values of the last row written in the loop.
        ' The balancing row after the loop reuses them.
        Dim nIDAuxRec As Long = 0
        Dim nConta As Integer = 0
        ' Written into every inserted row of this save as the shared group value.
        Dim nMudarIDConta As Long = 0
        Dim DataOperacao As Date
        Dim sConnection As String = System.String.Empty
        Dim sCamposSQL As String
        Dim xx As Integer
        Try
            '  TESTA PARA VER SE OR REGISTROS SÃO DE UMA CONTA
            If LinkedRadio.Checked = True Then
                ' A code must be chosen in the list before anything is opened.
                If ItemCombo.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587020114), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ExistingCodeBox.Focus()
                    Exit Sub
                End If
                ' Unless the user answers Yes, nothing is opened or written and the form stays
                ' open.
                If MessageBox.Show(StringResources.GetString(587020080) + My.Forms.MainForm2.YearComboBox.Text + StringResources.GetString(587020049) + ItemCombo.Text + StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    sCamposSQL = ReportDataBridge.ExportFolder + StringResources.GetString(587020229) + ReportDataBridge.UserName + StringResources.GetString(587020237) + ItemCombo.Text + StringResources.GetString(587020251)
                    sConnection = StringResources.GetString(587013842) & sCamposSQL & StringResources.GetString(587013998)
                    ' dbConexao points only at the target file. All source reads go through
                    ' DataAccess, which uses separate connections.
                    dbConexao = New OleDbConnection(sConnection)
                    dbConexao.Open()
                    cmaux.Connection = dbConexao
                    '  pega conta. se alterado, cria cod em ID0, senão le Id0 atual
                    If ExistingCodeBox.Text <> String.Empty Then
                        ' When the box holds exactly this resource text, nMudarIDConta stays 0 and
                        ' no command runs.
                        If ExistingCodeBox.Text <> StringResources.GetString(587008628) Then
                            ' Answering No closes the target connection and leaves the form open
                            ' with nothing written.
                            If MessageBox.Show(StringResources.GetString(587020198) + ExistingCodeBox.Text + StringResources.GetString(587020173) + ItemCombo.Text + StringResources.GetString(587019365), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                dbConexao.Close()
                                Exit Sub
                            End If
                            ' CInt throws on text that is not numeric or is out of Integer range,
                            ' which is possible through pasting. The Catch below reports it, and
                            ' Finally closes the connection.
                            nMudarIDConta = CInt(ExistingCodeBox.Text)
                            cmaux.CommandText = StringResources.GetString(587019359) + ExistingCodeBox.Text + String.Empty
                            cmaux.ExecuteNonQuery()
                        End If
                    Else
                        nMudarIDConta = 0
                        ' With no code typed, the next group value comes from one row read from
                        ' the target. A null gives 1; otherwise the stored value plus one is used,
                        ' so 7 becomes 8.
                        cmaux.CommandText = StringResources.GetString(587012461)
                        LerLista = cmaux.ExecuteReader
                        LerLista.Read()
                        If IsDBNull(LerLista.Item(StringResources.GetString(587012261))) Then
                            nMudarIDConta = 1
                        Else
                            nMudarIDConta = CLng(LerLista.Item(StringResources.GetString(587012441))) + 1
                        End If
                        LerLista.Close()
                    End If
                    ' Pass 1 and pass 2 use different source queries. Their amounts are signed
                    ' oppositely and accumulated into separate totals.
                    For xx = 1 To 2
                        If xx = 1 Then
                            rrconta = DataAccess.Connection.QueryReader(StringResources.GetString(587019270))
                        Else
                            rrconta = DataAccess.Connection.QueryReader(StringResources.GetString(587019425))
                        End If
                        If rrconta.HasRows = True Then
                            While rrconta.Read()
                                ' The inner lookup is keyed by a column of the current outer row.
                                ' Only the first returned row is used.
                                LerLista = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587019616) + CStr(rrconta.Item(StringResources.GetString(587013685))) + StringResources.GetString(587013677))
                                If LerLista.HasRows = True Then
                                    LerLista.Read()
                                    VlrRece = 0
                                    VlrPaga = 0
                                    ' Null amounts count as 0.
                                    If Not IsDBNull(LerLista.Item(StringResources.GetString(587019582))) Then VlrRece = CDbl(LerLista.Item(StringResources.GetString(587019582)))
                                    If Not IsDBNull(LerLista.Item(StringResources.GetString(587019535))) Then VlrPaga = CDbl(LerLista.Item(StringResources.GetString(587019535)))
                                    ' Pairs where both amounts are zero write nothing and leave
                                    ' the totals unchanged.
                                    If VlrRece <> 0 Or VlrPaga <> 0 Then
                                        If xx = 1 Then
                                            ' Example: pass 1 with 150 received and 50 paid adds
                                            ' +100 to VlrTrs. Pass 2 with 20 received and 80 paid
                                            ' adds +60 to VlrInt.
                                            VlrTemp = VlrRece - VlrPaga  'VlrCred - VlrDeb
                                            VlrTrs = VlrTrs + VlrTemp
                                        Else
                                            VlrTemp = VlrPaga - VlrRece
                                            VlrInt = VlrInt + VlrTemp
                                        End If
                                        ' This path writes a row only when the formatted amount
                                        ' differs from the resource text. The totals above are
                                        ' updated even when the row is skipped.
                                        If Format(VlrTemp, StringResources.GetString(587020421)) <> StringResources.GetString(587010176) Then
                                            ' Each written row gets a fresh id. nConta numbers the
                                            ' rows 1, 2, 3… in insertion order for this save.
                                            nIDAuxRec = DatabaseHelpers.GenerateUniqueId()
                                            nConta = nConta + 1
                                            ' The date is parsed from resource text joined with
                                            ' the chosen code. Text that does not convert to a
                                            ' Date throws, and the Catch handles it.
                                            DataOperacao = (CType(StringResources.GetString(587009087) + ItemCombo.Text + String.Empty, Date))
                                            If xx = 1 Then
                                                ' The two passes build the same statement except for
                                                ' the fragment after the account column and the
                                                ' closing fragment. In both, the amount text has one
                                                ' resource substring replaced by another.
                                                cmaux.CommandText = (StringResources.GetString(587008891) & CType(nIDAuxRec, String) & StringResources.GetString(587009935) & CType(nMudarIDConta, String) & StringResources.GetString(587009935) & CType(nConta, String) & StringResources.GetString(587008996) & Format(DataOperacao, StringResources.GetString(587010004)) & StringResources.GetString(587009006) & CStr(rrconta.Item(StringResources.GetString(587013685))) & StringResources.GetString(587019745) & Replace(CType(VlrTemp, String), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587019718))
                                            Else
                                                cmaux.CommandText = (StringResources.GetString(587008891) & CType(nIDAuxRec, String) & StringResources.GetString(587009935) & CType(nMudarIDConta, String) & StringResources.GetString(587009935) & CType(nConta, String) & StringResources.GetString(587008996) & Format(DataOperacao, StringResources.GetString(587010004)) & StringResources.GetString(587009006) & CStr(rrconta.Item(StringResources.GetString(587013685))) & StringResources.GetString(587019729) & Replace(CType(VlrTemp, String), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944))
                                            End If
                                            Dim nLinhas1 As Short = cmaux.ExecuteNonQuery()
                                        End If
                                    End If
                                End If
                                LerLista.Close()
                            End While
                        End If
                        ' The outer reader is closed before the next pass opens the next one.
                        rrconta.Close()
                    Next xx
                    ' Balancing example: with VlrTrs 100 and VlrInt 60, the Else branch writes 40.
                    ' With VlrTrs 30 and VlrInt 60, this branch writes 30. Equal totals go to the
                    ' Else branch with 0.
                    If VlrTrs < VlrInt Then
                        cmaux.CommandText = (StringResources.GetString(587008891) & CType(nIDAuxRec, String) & StringResources.GetString(587009935) & CType(nMudarIDConta, String) & StringResources.GetString(587009935) & CType(nConta, String) & StringResources.GetString(587008996) & Format(DataOperacao, StringResources.GetString(587010004)) & StringResources.GetString(587019705) & Replace(CType(VlrInt - VlrTrs, String), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587019718))
                    Else
                        cmaux.CommandText = (StringResources.GetString(587008891) & CType(nIDAuxRec, String) & StringResources.GetString(587009935) & CType(nMudarIDConta, String) & StringResources.GetString(587009935) & CType(nConta, String) & StringResources.GetString(587008996) & Format(DataOperacao, StringResources.GetString(587010004)) & StringResources.GetString(587018862) & Replace(CType(VlrTrs - VlrInt, String), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944))
                    End If
                    Dim nLinhas2 As Short = cmaux.ExecuteNonQuery()
                    ' Both connections are closed before the main form is updated and this form
                    ' closes.
                    dbConexao.Close()
                    DataAccess.ActiveConnection.CloseConnection()
                    ' Selects the chosen code in the main form's list.
                    My.Forms.MainForm2.YearComboBox.Text = ItemCombo.Text
                    Me.Close()
                End If
            Else
                ' The new code must be non-empty and at least four characters long, so "123" is
                ' rejected.
                If NewCodeBox.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587018790), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    NewCodeBox.Focus()
                    Exit Sub
                End If
                If NewCodeBox.Text.Length < 4 Then
                    MessageBox.Show(StringResources.GetString(587018978), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    NewCodeBox.Focus()
                    Exit Sub
                End If
                'teste se conta já existe
                For xx = 1 To My.Forms.MainForm2.YearComboBox.Items.Count - 1
                    ' An exact string match against the main list, skipping index 0 as Load does,
                    ' rejects a duplicate code.
                    If CStr(My.Forms.MainForm2.YearComboBox.Items(xx)) = NewCodeBox.Text Then
                        MessageBox.Show(StringResources.GetString(587018964), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        NewCodeBox.Focus()
                        Exit Sub
                    End If
                Next

                ' Path of the template file that the new code's database is copied from.
                Dim ficheiroLocal As String = ReportDataBridge.ExportFolder & StringResources.GetString(587018932)

                Dim ficheiroAMudar As String = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020237) & NewCodeBox.Text & StringResources.GetString(587020251)
                ' File.Copy without overwrite throws if the target file already exists, even when
                ' the code is missing from the list. The copy and the list entry below happen
                ' before the confirmation, so answering No keeps both.
                IO.File.Copy(ficheiroLocal, ficheiroAMudar)
                My.Forms.MainForm2.YearComboBox.Items.Add(NewCodeBox.Text)   'adiciona conta á lista da tabela
                If MessageBox.Show(StringResources.GetString(587020080) + My.Forms.MainForm2.YearComboBox.Text + StringResources.GetString(587020049) + NewCodeBox.Text + StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    sCamposSQL = ReportDataBridge.ExportFolder + StringResources.GetString(587020229) + ReportDataBridge.UserName + StringResources.GetString(587020237) + NewCodeBox.Text + StringResources.GetString(587020251)
                    sConnection = StringResources.GetString(587013842) & sCamposSQL & StringResources.GetString(587013998)
                    dbConexao = New OleDbConnection(sConnection)
                    dbConexao.Open()
                    cmaux.Connection = dbConexao
                    ' A freshly copied file always gets group value 1.
                    nMudarIDConta = 1
                    For xx = 1 To 2
                        If xx = 1 Then
                            rrconta = DataAccess.Connection.QueryReader(StringResources.GetString(587019270))
                        Else
                            rrconta = DataAccess.Connection.QueryReader(StringResources.GetString(587019425))
                        End If
                        If rrconta.HasRows = True Then
                            While rrconta.Read()
                                LerLista = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587019616) + CStr(rrconta.Item(StringResources.GetString(587013685))) + StringResources.GetString(587013677))
                                If LerLista.HasRows = True Then
                                    LerLista.Read()
                                    VlrRece = 0
                                    VlrPaga = 0
                                    If Not IsDBNull(LerLista.Item(StringResources.GetString(587019582))) Then VlrRece = CDbl(LerLista.Item(StringResources.GetString(587019582)))
                                    If Not IsDBNull(LerLista.Item(StringResources.GetString(587019535))) Then VlrPaga = CDbl(LerLista.Item(StringResources.GetString(587019535)))
                                    If VlrRece <> 0 Or VlrPaga <> 0 Then
                                        If xx = 1 Then
                                            VlrTemp = VlrRece - VlrPaga  'VlrCred - VlrDeb
                                            VlrTrs = VlrTrs + VlrTemp
                                        Else
                                            VlrTemp = VlrPaga - VlrRece
                                            VlrInt = VlrInt + VlrTemp
                                        End If
                                        ' Unlike the linked path, there is no formatted-amount
                                        ' check here. Every pair with a non-zero amount writes a
                                        ' row.
                                        nIDAuxRec = DatabaseHelpers.GenerateUniqueId()
                                        nConta = nConta + 1
                                        ' The date is built from the typed code, parsed the same
                                        ' way as in the linked path.
                                        DataOperacao = (CType(StringResources.GetString(587009087) + NewCodeBox.Text + String.Empty, Date))
                                        If xx = 1 Then
                                            cmaux.CommandText = (StringResources.GetString(587008891) & CType(nIDAuxRec, String) & StringResources.GetString(587009935) & CType(nMudarIDConta, String) & StringResources.GetString(587009935) & CType(nConta, String) & StringResources.GetString(587008996) & Format(DataOperacao, StringResources.GetString(587010004)) & StringResources.GetString(587009006) & CStr(rrconta.Item(StringResources.GetString(587013685))) & StringResources.GetString(587019745) & Replace(CType(VlrTemp, String), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587019718))
                                        Else
                                            cmaux.CommandText = (StringResources.GetString(587008891) & CType(nIDAuxRec, String) & StringResources.GetString(587009935) & CType(nMudarIDConta, String) & StringResources.GetString(587009935) & CType(nConta, String) & StringResources.GetString(587008996) & Format(DataOperacao, StringResources.GetString(587010004)) & StringResources.GetString(587009006) & CStr(rrconta.Item(StringResources.GetString(587013685))) & StringResources.GetString(587019729) & Replace(CType(VlrTemp, String), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944))
                                        End If
                                        Dim nLinhas3 As Short = cmaux.ExecuteNonQuery()
                                    End If
                                End If
                                LerLista.Close()
                            End While
                        End If
                        rrconta.Close()
                    Next xx
                    ' The same balancing rule as the linked path applies, again reusing the last
                    ' id, sequence number and date from the loop.
                    If VlrTrs < VlrInt Then
                        cmaux.CommandText = (StringResources.GetString(587008891) & CType(nIDAuxRec, String) & StringResources.GetString(587009935) & CType(nMudarIDConta, String) & StringResources.GetString(587009935) & CType(nConta, String) & StringResources.GetString(587008996) & Format(DataOperacao, StringResources.GetString(587010004)) & StringResources.GetString(587019705) & Replace(CType(VlrInt - VlrTrs, String), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587019718))
                    Else
                        cmaux.CommandText = (StringResources.GetString(587008891) & CType(nIDAuxRec, String) & StringResources.GetString(587009935) & CType(nMudarIDConta, String) & StringResources.GetString(587009935) & CType(nConta, String) & StringResources.GetString(587008996) & Format(DataOperacao, StringResources.GetString(587010004)) & StringResources.GetString(587018862) & Replace(CType(VlrTrs - VlrInt, String), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944))
                    End If
                    Dim nLinhas4 As Short = cmaux.ExecuteNonQuery()
                    dbConexao.Close()
                    DataAccess.ActiveConnection.CloseConnection()
                    ' The new code was added to the main list earlier and is now selected there.
                    My.Forms.MainForm2.YearComboBox.Text = NewCodeBox.Text
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            ' Any exception shows its message and leaves the form open. Rows inserted before the
            ' failure are not undone.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Readers are closed only if they are still open. Closing dbConexao again after a
            ' normal close has no effect.
            If LerLista IsNot Nothing AndAlso Not LerLista.IsClosed Then LerLista.Close()
            If rrconta IsNot Nothing AndAlso Not rrconta.IsClosed Then rrconta.Close()
            If dbConexao IsNot Nothing Then dbConexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Switches between the existing-code inputs and the new-code input. This also decides which
    ''' branch Save runs.
    ''' </summary>
    Private Sub LinkedRadio_CheckedChanged(sender As Object, e As EventArgs) Handles LinkedRadio.CheckedChanged
        If LinkedRadio.Checked = True Then
            ItemCombo.Enabled = True
            ExistingCodeBox.Enabled = True
            ' Linked mode preloads the code box with resource text.
            ExistingCodeBox.Text = StringResources.GetString(587010800)
            ItemLabel.Enabled = True
            DescriptionLabel.Enabled = True
            NoteLabel.Enabled = False
            NewCodeBox.Enabled = False
            ExistingCodeBox.Focus()
        Else
            ' The code box is cleared so that an old code does not carry over when switching back.
            ExistingCodeBox.Text = String.Empty
            ItemCombo.Enabled = False
            ExistingCodeBox.Enabled = False
            ItemLabel.Enabled = False
            DescriptionLabel.Enabled = False
            NoteLabel.Enabled = True
            NewCodeBox.Enabled = True
            NewCodeBox.Focus()
        End If
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        ' The help file and the topic id both come from resources.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587018886))
    End Sub

End Class
