''' <summary>
''' Lets the user pick either one number or an inclusive From–To range and, after a Yes/No prompt,
''' runs DatabaseHelpers.EnsureUniqueRecord on each number whose
''' DataAccess.ActiveConnection.QueryLong lookup does not return -1. The rbSingle/rbRange choice
''' decides which inputs are enabled, and btnConfirm_Click reads the same choice to pick its branch.
''' Enter-key handlers move focus along the inputs toward btnConfirm. Every shown text comes from
''' StringResources by numeric id, and every message box uses ReportDataBridge.MessageCaption.
''' </summary>
Public NotInheritable Class RangeForm

    Public Sub New()

        Me.InitializeComponent()

    End Sub

    '! --- Controla a abilitação dos campos referentes a tela
    Private Sub rbSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSingle.CheckedChanged

        ' Reads rbRange rather than the sender, so the enabled fields follow whichever option is
        ' now checked, and focus goes to the first field left enabled.
        If Me.rbRange.Checked = True Then
            '! --- Solicita que o conteúdo seja incluido
            Me.lblNumber.Enabled = False
            Me.numNumber.Enabled = False
            Me.lblFrom.Enabled = True
            Me.lblTo.Enabled = True
            Me.numFrom.Enabled = True
            Me.numTo.Enabled = True
            Me.numFrom.Focus()
        Else
            '! --- Solicita que o conteúdo seja individual
            Me.lblFrom.Enabled = False
            Me.lblTo.Enabled = False
            Me.numFrom.Enabled = False
            Me.numTo.Enabled = False
            Me.lblNumber.Enabled = True
            Me.numNumber.Enabled = True
            Me.numNumber.Focus()
        End If

    End Sub

    Private Sub RangeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Starts in single-number mode, and rbSingle_CheckedChanged sets the field states when
        ' this changes the check state.
        Me.rbSingle.Checked = True

    End Sub

    Private Sub numNumber_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles numNumber.KeyDown

        ' Enter only moves focus to btnConfirm and does not click it.
        If e.KeyCode = Keys.Enter Then
            Me.btnConfirm.Focus()
        End If

    End Sub

    Private Sub numFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles numFrom.KeyDown

        ' Enter walks focus from numFrom to numTo, and numTo_KeyDown then sends it on to
        ' btnConfirm.
        If e.KeyCode = Keys.Enter Then
            Me.numTo.Focus()
        End If

    End Sub

    Private Sub numTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles numTo.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.btnConfirm.Focus()
        End If

    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click

        ' nIndice1 and cTabaux1 hold a number's lookup result, where -1 means the number is
        ' skipped; nBloco1 and nBloco2 are the range bounds and nIndice2 the loop counter.
        Dim nIndice1 As Long = 0
        Dim nIndice2 As Long = 0

        Dim nBloco1 As Long = 0
        Dim nBloco2 As Long = 0

        Dim cTabaux1 As Long = 0

        Try

            If Me.rbSingle.Checked = True Then
                If Me.numNumber.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587035861), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.numNumber.Focus()
                    ' Exit Try leaves through Finally, so an empty field only shows the message
                    ' and gets focus back.
                    Exit Try
                Else
                    ' The number text is appended to a resource string and run through QueryLong,
                    ' and a result of -1 stops here with a message naming the number.
                    nIndice1 = DataAccess.ActiveConnection.QueryLong(StringResources.GetString(587013597) & Me.numNumber.Text & String.Empty)
                    If nIndice1 = -1 Then
                        MessageBox.Show(StringResources.GetString(587035781) & Me.numNumber.Text & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.numNumber.Focus()
                        Exit Try
                    Else
                        If MessageBox.Show(StringResources.GetString(587036009) & Me.numNumber.Text & StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' In single mode a message follows only when EnsureUniqueRecord
                            ' returns a value above zero.
                            If DatabaseHelpers.EnsureUniqueRecord(CLng(Me.numNumber.Text)) > 0 Then MessageBox.Show(StringResources.GetString(587035936) & Me.numNumber.Text & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            Else
                If Me.numFrom.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587035904), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.numFrom.Focus()
                    Exit Try
                Else
                    If Me.numTo.Text = String.Empty Then
                        MessageBox.Show(StringResources.GetString(587036153), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.numTo.Focus()
                        Exit Try
                    Else
                        ' CLng throws on non-numeric text, and the Catch block then shows the
                        ' exception message instead of continuing.
                        nBloco1 = CLng(Me.numFrom.Text)
                        nBloco2 = CLng(Me.numTo.Text)
                        If MessageBox.Show(StringResources.GetString(587036080) & Me.numFrom.Text & StringResources.GetString(587035246) & Me.numTo.Text & StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' Bounds are inclusive, so From 3 To 5 checks 3, 4 and 5. If From is
                            ' greater than To, the loop body never runs, yet the closing message
                            ' after the loop still appears.
                            For nIndice2 = nBloco1 To nBloco2
                                cTabaux1 = DataAccess.ActiveConnection.QueryLong(StringResources.GetString(587013597) & CStr(nIndice2) & String.Empty)
                                ' Numbers whose lookup returns -1 are skipped without a message; a
                                ' per-number message appears only when EnsureUniqueRecord returns
                                ' -1.
                                If Not cTabaux1 = -1 Then
                                    If DatabaseHelpers.EnsureUniqueRecord(nIndice2) = -1 Then
                                        MessageBox.Show(StringResources.GetString(587035202) & CStr(nIndice2) & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                                End If
                            Next nIndice2

                            MessageBox.Show(StringResources.GetString(587035179), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any exception, from conversion, the query or EnsureUniqueRecord, ends the whole run,
            ' and in range mode the numbers already handled are not revisited.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs on every exit path, including Exit Try, restoring the default cursor.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        ' Both the help file and the topic id come from StringResources, and the topic is opened
        ' with HelpNavigator.TopicId.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587035140))

    End Sub
End Class
