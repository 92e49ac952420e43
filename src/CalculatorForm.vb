' Implements a four-function calculator form with percent, square root, sign change and a
' one-value memory, driven by button clicks and by keyboard events that forward to the same
' handlers. All state lives in the _operands array (current entry, running total, memory), a
' pending-operation code, and a flag that makes the next digit start a fresh entry. Each operator
' press first applies any pending operation to the running total and then records the new one;
' Equals applies the last one and moves the result back into the entry. Every displayed number
' passes through FormatValue, whose format depends on a currency code chosen by pressing the hold
' button and then a digit; that code and the window size are saved with SaveSetting and read back
' on load. SendResultButton copies the entry into a control on another form, chosen by
' _copyTarget, and closes.
Imports C1.Win.C1Input

Public NotInheritable Class CalculatorForm
#Region " Calculadora "

    ''' <summary>
    ''' While True, the next digit click chooses the currency code instead of being typed.
    ''' HoldButton sets it, and either that digit click or the first HoldTimer tick clears it.
    ''' </summary>
    Private _selectingCurrency As Boolean = False
    ''' <summary>
    ''' Read by FormatValue to choose the number format. It is set from a digit caption or from the
    ''' saved setting at load.
    ''' </summary>
    Private _currency As Byte                                   'Indica a moeda correspondente
    ''' <summary>
    ''' Three slots. Index 0 is the entry being typed or the last result, 1 is the running total
    ''' that a pending operation applies to, and 2 is the memory register touched only by the memory
    ''' buttons.
    ''' </summary>
    Public _operands(2) As Double                               'Variavel que armazenara os numeros
    ''' <summary>
    ''' Compared in SendResultButton_Click against resource strings to pick which control on another
    ''' form receives the result. A value matching none of them sends nothing.
    ''' </summary>
    Public _copyTarget As String
    ''' <summary>
    ''' Set after an operator, Equals or ClearAll, so the next digit or decimal press replaces the
    ''' display instead of appending to it.
    ''' </summary>
    Private _newEntry As Boolean = False
    ''' <summary>
    ''' Codes are 0 for none, 1 add, 2 subtract, 3 multiply and 4 divide, matching the Select Case
    ''' branches in OperatorButton_Click and EqualsButton_Click.
    ''' </summary>
    Private _operation As Integer                               'Variavel que ira armazenar o tipo de operação
    'que se realizara

#Region " Tratar Numeros "
    ' Descricao Cálculo do numero decimal-------------------------------------------------------

    Public Function FormatValue(ByVal value As Double) As String
        Dim res As String
        ' Starts with the default format. _currency values 1 through 9 each swap in their own
        ' format string, and 0 or any value above 9 keeps the default.
        res = Format(value, StringResources.GetString(587006202))
        If _currency = 1 Then
            res = Format(value, StringResources.GetString(587006151))
        ElseIf _currency = 2 Then
            res = Format(value, StringResources.GetString(587006166))
        ElseIf _currency = 3 Then
            res = Format(value, StringResources.GetString(587006118))
        ElseIf _currency = 4 Then
            res = Format(value, StringResources.GetString(587006135))
        ElseIf _currency = 5 Then
            res = Format(value, StringResources.GetString(587006089))
        ElseIf _currency = 6 Then
            res = Format(value, StringResources.GetString(587006108))
        ElseIf _currency = 7 Then
            res = Format(value, StringResources.GetString(587006320))
        ElseIf _currency = 8 Then
            res = Format(value, StringResources.GetString(587006277))
        ElseIf _currency = 9 Then
            res = Format(value, StringResources.GetString(587006299))

        End If
        Return res
    End Function

#End Region

#Region " Funcoes dos Eventos "

    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Close()
    End Sub

    Private Sub HoldButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoldButton.Click
        ' Opens a selection window: the flag makes the next digit click choose a currency, and the
        ' timer's first Tick closes the window if no digit arrives.
        _selectingCurrency = True
        HoldTimer.Enabled = True
    End Sub

    Private Sub HoldTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoldTimer.Tick
        'freza o timer e coloca em false a selecao da moeda
        HoldTimer.Enabled = False
        _selectingCurrency = False
    End Sub

    Private Sub DigitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Digit0Button.Click, Digit1Button.Click, Digit2Button.Click, Digit3Button.Click, Digit4Button.Click, Digit5Button.Click, Digit6Button.Click, Digit7Button.Click, Digit8Button.Click, Digit9Button.Click
        Dim clc As Button
        'verifica se o evento ocorreu em outro componente para receber o seu valor
        clc = CType(sender, Button)
        Try
            If _selectingCurrency Then
                'salva a moeda
                HoldTimer.Enabled = False
                ' The digit's caption becomes the currency code, so only codes 0 to 9 can be
                ' chosen this way. Stopping the timer and clearing the flag end the window, so
                ' later digits type normally.
                _currency = CByte(clc.Text)
                ModeLabel.Text = clc.Text
                'faz o tratamento da moeda do valor do display
                If DisplayLabel.Text <> String.Empty Then DisplayLabel.Text = FormatValue(CDbl(DisplayLabel.Text))
                _selectingCurrency = False
                ' Stored under the same settings key that CalculatorForm_Load reads, so the chosen
                ' currency survives a restart.
                SaveSetting(StringResources.GetString(587006258), StringResources.GetString(587006212), StringResources.GetString(587006230), CStr(_currency))
            Else
                ' If the display shows exactly the cleared-display text and the pressed digit has
                ' that same caption, the press is ignored, so that character cannot be stacked.
                If DisplayLabel.Text = StringResources.GetString(587008628) And clc.Text = StringResources.GetString(587008628) Then
                    Exit Sub
                ElseIf DisplayLabel.Text.Length > 18 Then
                    Exit Sub
                Else

                    ' After an operator or Equals the display is emptied first, so the digit
                    ' starts a new number while _operands(1) keeps the total.
                    If _newEntry = True Then
                        DisplayLabel.Text = String.Empty
                        _newEntry = False
                    End If
                    DisplayLabel.Text = DisplayLabel.Text & clc.Text
                    ' If the display now begins with the cleared-display text and its second
                    ' character is not the resource text 587009983, the first character is
                    ' dropped. Typing after a reset therefore replaces that text instead of
                    ' following it.
                    If DisplayLabel.Text.Length > 1 AndAlso (DisplayLabel.Text.Substring(0, 1) = StringResources.GetString(587008628) And Not DisplayLabel.Text.Substring(1, 1) = StringResources.GetString(587009983)) Then
                        DisplayLabel.Text = DisplayLabel.Text.Substring(1, DisplayLabel.Text.Length - 1)
                    End If
                    ' The entry is re-parsed on every keystroke, keeping _operands(0) in step with
                    ' the display. A CDbl failure lands in the Catch and shows its message.
                    _operands(0) = CDbl(DisplayLabel.Text)
                    DisplayLabel.Focus()
                End If
            End If
        Catch ex As Exception
            ' The display keeps any change made before the failure, such as the digit already
            ' appended.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub OperatorButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlusButton.Click, MinusButton.Click, DivideButton.Click, MultiplyButton.Click
        Dim clc As Button
        'verifica se o evento ocorreu em outro componente para receber o seu valor
        clc = CType(sender, Button)
        Try
            ' Chaining: with an operation already pending, it is applied to the running total
            ' using the current entry before the new operator is recorded. For 5 + 3 -, this gives
            ' _operands(1) = 5 + 3 = 8 and then _operation = 2; typing 2 and pressing Equals gives
            ' 6.
            If _operation > 0 Then
                'Efectua a operacao pendente
                Select Case _operation
                    Case 1
                        _operands(1) = _operands(1) + _operands(0)
                        ' The display is reformatted from its own text, so it keeps showing the
                        ' entry just used, not the new total.
                        DisplayLabel.Text = FormatValue(CDbl(DisplayLabel.Text))
                        HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006438) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                    Case 2
                        _operands(1) = _operands(1) - _operands(0)
                        DisplayLabel.Text = FormatValue(CDbl(DisplayLabel.Text))
                        HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006457) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                    Case 3
                        _operands(1) = _operands(1) * _operands(0)
                        DisplayLabel.Text = FormatValue(CDbl(DisplayLabel.Text))
                        HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006403) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                    Case 4
                        ' Dividing a Double by a zero entry gives infinity or NaN rather than
                        ' raising an error.
                        _operands(1) = _operands(1) / _operands(0)
                        DisplayLabel.Text = FormatValue(CDbl(DisplayLabel.Text))
                        HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006413) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                End Select
                'Gravar a operacao que se vai executar, Facilita depois para realizar a operacao
                Select Case clc.Text
                    ' Captions are matched against resource strings, so keyboard routing must pass
                    ' the matching button as sender for the code to be recorded.
                    Case StringResources.GetString(587006469)
                        _operation = 1
                    Case StringResources.GetString(587011829)
                        _operation = 2
                    Case StringResources.GetString(587006656)
                        _operation = 3
                    Case StringResources.GetString(587013589)
                        _operation = 4
                End Select
            End If
            'Testa se o botao action nao foi premido primeiro
            If _operation = 0 Then
                ' Runs only when nothing was pending, because the block above already set
                ' _operation otherwise. The entry seeds the running total: typing 5 and then +
                ' gives _operands(1) = 5 and _operation = 1.
                If clc.Text = StringResources.GetString(587006469) Then
                    _operands(1) = _operands(0)
                    DisplayLabel.Text = FormatValue(CDbl(DisplayLabel.Text))
                    HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006423) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                    'Gravar a operacao que se vai executar, Facilita depois para realizar a operacao
                    _operation = 1
                ElseIf clc.Text = StringResources.GetString(587011829) Then
                    _operands(1) = _operands(0)
                    DisplayLabel.Text = FormatValue(CDbl(DisplayLabel.Text))
                    HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006423) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                    'Gravar a operacao que se vai executar, Facilita depois para realizar a operacao
                    _operation = 2
                ElseIf clc.Text = StringResources.GetString(587006656) Then
                    _operands(1) = _operands(0)
                    DisplayLabel.Text = FormatValue(CDbl(DisplayLabel.Text))
                    HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006423) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                    'Gravar a operacao que se vai executar, Facilita depois para realizar a operacao
                    _operation = 3
                ElseIf clc.Text = StringResources.GetString(587013589) Then
                    _operands(1) = _operands(0)
                    DisplayLabel.Text = FormatValue(CDbl(DisplayLabel.Text))
                    HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006423) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                    'Gravar a operacao que se vai executar, Facilita depois para realizar a operacao
                    _operation = 4
                End If
            End If
            ' Marks the next digit as a fresh entry, but _operands(0) still holds the old entry.
            ' Pressing Equals right away therefore reuses it, so 5 + = gives 10.
            _newEntry = True
            ' Moves the caret to the end of the history so the newest line scrolls into view.
            HistoryBox.SelectionStart = HistoryBox.TextLength - 1
            HistoryBox.ScrollToCaret()
            DisplayLabel.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub DecimalButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimalButton.Click

        Try
            ' A fresh entry starts from the cleared-display text before the separator is appended.
            If _newEntry = True Then
                DisplayLabel.Text = StringResources.GetString(587008628)
                _newEntry = False
            End If
            ' The separator is the text of ReportDataBridge.LastErrorMessage as it stands. If the
            ' display already contains it the press is ignored, so a number gets at most one.
            If DisplayLabel.Text.Contains(ReportDataBridge.LastErrorMessage) Then Exit Sub
            'Insere o ponto na virgula
            DisplayLabel.Text = DisplayLabel.Text & ReportDataBridge.LastErrorMessage
            _operands(0) = CDbl(DisplayLabel.Text)
            DisplayLabel.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub CalculatorForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Guarda a dimensao da Janela
        SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587006368), Me.Width.ToString)
        SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587006390), Me.Height.ToString)
    End Sub

    ''' <summary>
    ''' Shortcuts call the button handlers directly. Ctrl+Return is tested before plain Return
    ''' because the plain Return branch ignores modifiers and would otherwise catch both.
    ''' </summary>
    Private Sub CalculatorForm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        'Controla o Numpad dos botoes 
        If e.KeyCode = Keys.D5 And e.Modifiers = Keys.Shift Then
            PercentButton_Click(sender, e)
        ElseIf e.KeyCode = Keys.Add And e.Modifiers = Keys.Control Then
            MemoryAddButton_Click(sender, e)
        ElseIf e.KeyCode = Keys.Subtract And e.Modifiers = Keys.Control Then
            MemorySubtractButton_Click(sender, e)
        ElseIf e.KeyCode = Keys.Return And e.Modifiers = Keys.Control Then
            SendResultButton_Click(sender, e)
        ElseIf e.KeyCode = Keys.Return Then
            EqualsButton_Click(sender, e)
        ElseIf e.KeyCode = Keys.Back Then
            BackspaceButton_Click(sender, e)
        End If
        ' F1 is checked in its own If, so it works whichever branch above ran. The help file and
        ' topic come from resource strings.
        If e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587006348))
        End If
    End Sub

    ''' <summary>
    ''' Typed characters are routed with the matching button as sender, because DigitButton_Click
    ''' and OperatorButton_Click read the sender's caption. e is passed as Nothing since those
    ''' handlers never read it.
    ''' </summary>
    Private Sub CalculatorForm_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case "0"c : DigitButton_Click(Digit0Button, Nothing)
            Case "1"c : DigitButton_Click(Digit1Button, Nothing)
            Case "2"c : DigitButton_Click(Digit2Button, Nothing)
            Case "3"c : DigitButton_Click(Digit3Button, Nothing)
            Case "4"c : DigitButton_Click(Digit4Button, Nothing)
            Case "5"c : DigitButton_Click(Digit5Button, Nothing)
            Case "6"c : DigitButton_Click(Digit6Button, Nothing)
            Case "7"c : DigitButton_Click(Digit7Button, Nothing)
            Case "8"c : DigitButton_Click(Digit8Button, Nothing)
            Case "9"c : DigitButton_Click(Digit9Button, Nothing)
            ' Comma and period both reach the decimal handler, which appends its own separator
            ' text regardless of the key pressed.
            Case ","c : DecimalButton_Click(sender, e)
            Case "."c : DecimalButton_Click(sender, e)
            Case "+"c : OperatorButton_Click(PlusButton, Nothing)
            Case "-"c : OperatorButton_Click(MinusButton, Nothing)
            Case "x"c : OperatorButton_Click(MultiplyButton, Nothing)
            Case "*"c : OperatorButton_Click(MultiplyButton, Nothing)
            Case "/"c : OperatorButton_Click(DivideButton, Nothing)
        End Select

        DisplayLabel.Focus()
    End Sub
#End Region

#Region " Botoes da Calculadoras "

    ''' <summary>
    ''' Full reset of the entry, running total and pending operation. Memory in _operands(2) and the
    ''' history text are left alone.
    ''' </summary>
    Private Sub ClearAllButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearAllButton.Click
        'Inicializar a calculadora
        DisplayLabel.Text = StringResources.GetString(587008628)
        _operands(0) = 0
        _operands(1) = 0
        _operation = 0
        _newEntry = True
        DisplayLabel.Focus()
    End Sub

    ''' <summary>
    ''' Clears only the entry, so the running total and pending operation survive and the current
    ''' operand can be retyped. _newEntry is not changed.
    ''' </summary>
    Private Sub ClearEntryButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearEntryButton.Click
        'Limpar a calculadora
        DisplayLabel.Text = StringResources.GetString(587008628)
        _operands(0) = 0
        DisplayLabel.Focus()
    End Sub

    ''' <summary>
    ''' Does nothing without a pending operation. Otherwise it applies the operation, moves the
    ''' result into the entry slot and zeroes the total, so a following operator starts a new chain
    ''' from the result.
    ''' </summary>
    Private Sub EqualsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EqualsButton.Click
        If _operation > 0 Then
            'Efectua a operação
            If _operation = 1 Then
                _operands(1) = _operands(1) + _operands(0)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006438) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
            ElseIf _operation = 2 Then
                _operands(1) = _operands(1) - _operands(0)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006457) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
            ElseIf _operation = 3 Then
                _operands(1) = _operands(1) * _operands(0)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006403) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
            ElseIf _operation = 4 Then
                _operands(1) = _operands(1) / _operands(0)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006413) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
            End If
            'Calcula o resultado
            _operands(0) = _operands(1)
            _operands(1) = 0
            DisplayLabel.Text = FormatValue(_operands(0))
            _operation = 0
            _newEntry = True
            ' Logs the result, then adds two more resource strings that close this calculation's
            ' block in the history.
            HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006357) & DisplayLabel.Text & StringResources.GetString(587006448)
            HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587021920)
            HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006423)
            HistoryBox.SelectionStart = HistoryBox.TextLength - 1
            HistoryBox.ScrollToCaret()
            DisplayLabel.Focus()
        End If
    End Sub

    Private Sub SignButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SignButton.Click
        ' Zero and an empty display are skipped. The sign is flipped on _operands(0) and the
        ' display rebuilt from it, so the text also picks up the current currency format.
        If DisplayLabel.Text <> String.Empty AndAlso CDbl(DisplayLabel.Text) <> 0 Then
            _operands(0) = _operands(0) * -1
            DisplayLabel.Text = FormatValue(_operands(0))
        End If
        DisplayLabel.Focus()
    End Sub

    ''' <summary>
    ''' An emptied display sets the entry to 0. Other parse failures are swallowed by the empty Catch.
    ''' </summary>
    Private Sub BackspaceButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackspaceButton.Click
        'Apaga um caracter do numero atribuido 
        Try
            If DisplayLabel.Text.Length > 0 Then
                ' Trims the last character of whatever is shown, including text produced by
                ' FormatValue, and the entry is re-parsed from what remains.
                DisplayLabel.Text = DisplayLabel.Text.Substring(0, DisplayLabel.Text.Length - 1)
                _operands(0) = If(DisplayLabel.Text = String.Empty, 0, CDbl(DisplayLabel.Text))
            End If
            DisplayLabel.Focus()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Width and height are applied only when a saved value exists. The currency code falls back to
    ''' the resource default 587010781 and must convert with CByte to a value from 0 to 255.
    ''' </summary>
    Private Sub CalculatorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Carrega a dimensao da Janela
        If GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587006368), String.Empty) <> String.Empty Then Me.Width = CInt(GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587006368), String.Empty))
        If GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587006390), String.Empty) <> String.Empty Then Me.Height = CInt(GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587006390), String.Empty))
        _currency = CByte(GetSetting(StringResources.GetString(587006258), StringResources.GetString(587006212), StringResources.GetString(587006230), StringResources.GetString(587010781)))
        ModeLabel.Text = CStr(_currency)
    End Sub

    Private Sub DisplayLabel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DisplayLabel.MouseDown
    End Sub

    Private Sub PercentButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PercentButton.Click
        If DisplayLabel.Text <> String.Empty Then
            ' Takes a percentage of the running total, using the entry as the rate, with a =
            ' _operands(1) and b = _operands(0). Add gives a + a*b/100 (a = 200, b = 10 gives
            ' 220), subtract gives a - a*b/100 (180), and multiply gives a*b/100 (20). Division or
            ' no pending operation computes nothing.
            If _operation = 1 Then
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006438) & FormatValue(_operands(1)) & StringResources.GetString(587006448)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587021898) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                _operands(0) = _operands(1) + _operands(1) * _operands(0) / 100
                DisplayLabel.Text = FormatValue(_operands(0))
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006357) & DisplayLabel.Text & StringResources.GetString(587006448)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587021920)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006423)
                HistoryBox.SelectionStart = HistoryBox.TextLength - 1
                HistoryBox.ScrollToCaret()
            ElseIf _operation = 2 Then
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006457) & FormatValue(_operands(1)) & StringResources.GetString(587006448)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587021898) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                _operands(0) = _operands(1) - _operands(1) * _operands(0) / 100
                DisplayLabel.Text = FormatValue(_operands(0))
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006357) & DisplayLabel.Text & StringResources.GetString(587006448)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587021920)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006423)
                HistoryBox.SelectionStart = HistoryBox.TextLength - 1
                HistoryBox.ScrollToCaret()
            ElseIf _operation = 3 Then
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587021898) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
                _operands(0) = _operands(1) * _operands(0) / 100
                DisplayLabel.Text = FormatValue(_operands(0))
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006357) & DisplayLabel.Text & StringResources.GetString(587006448)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587021920)
                HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006423)
                HistoryBox.SelectionStart = HistoryBox.TextLength - 1
                HistoryBox.ScrollToCaret()
            End If
        End If
        ' The pending operation is cleared in every case, so the next operator seeds the total
        ' from the entry again.
        _operation = 0
        DisplayLabel.Focus()
    End Sub

    Private Sub SqrtButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SqrtButton.Click
        If DisplayLabel.Text <> String.Empty Then
            HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587021908) & FormatValue(_operands(0)) & StringResources.GetString(587006448)
            ' Raising to the power 0.5 gives the square root, and a negative entry yields NaN. It
            ' acts on the entry alone and cancels any pending operation below.
            _operands(0) = _operands(0) ^ 0.5
            DisplayLabel.Text = FormatValue(_operands(0))
            HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006357) & DisplayLabel.Text & StringResources.GetString(587006448)
            HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587021920)
            HistoryBox.Text = HistoryBox.Text & StringResources.GetString(587006423)
            HistoryBox.SelectionStart = HistoryBox.TextLength - 1
            HistoryBox.ScrollToCaret()
        End If
        _operation = 0
        DisplayLabel.Focus()

    End Sub

    Private Sub MemoryClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoryClearButton.Click
        _operands(2) = 0
    End Sub

    Private Sub MemoryRecallButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoryRecallButton.Click
        ' Recall replaces the entry without setting _newEntry, so a following digit appends to the
        ' recalled, formatted text.
        _operands(0) = _operands(2)
        DisplayLabel.Text = FormatValue(_operands(0))
        DisplayLabel.Focus()
    End Sub

    Private Sub MemoryAddButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoryAddButton.Click
        If DisplayLabel.Text <> String.Empty Then
            ' The entry is added into memory, then the entry and the display are reset. Memory
            ' subtract below mirrors this with subtraction.
            _operands(2) = _operands(2) + _operands(0)
            _operands(0) = 0
            DisplayLabel.Text = StringResources.GetString(587008628)
            DisplayLabel.Focus()
        End If
    End Sub

    Private Sub MemorySubtractButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemorySubtractButton.Click
        If DisplayLabel.Text <> String.Empty Then
            _operands(2) = _operands(2) - _operands(0)
            _operands(0) = 0
            DisplayLabel.Text = StringResources.GetString(587008628)
            DisplayLabel.Focus()
        End If
    End Sub

    Private Sub SendResultButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SendResultButton.Click
        If DisplayLabel.Text <> String.Empty Then
            ' The destination is a control on another form reached through My.Forms. The
            ' calculator closes whenever the display is not empty, even when no case matches.
            Select Case _copyTarget
                Case StringResources.GetString(587008005)
                    My.Forms.AllocationForm.AmountEdit.Value = _operands(0)
                    My.Forms.AllocationForm.AmountEdit.Focus()
                Case StringResources.GetString(587021857)
                    My.Forms.PaymentAllocationForm.pcvalor.Value = _operands(0)
                    My.Forms.PaymentAllocationForm.pcvalor.Focus()
                Case StringResources.GetString(587021875)
                    My.Forms.PaymentAllocationForm.Totlal.Value = _operands(0)
                    My.Forms.PaymentAllocationForm.Totlal.Focus()
                Case StringResources.GetString(587021830)
                    My.Forms.ReportForm3.C1NumericEdit1.Value = _operands(0)
                    My.Forms.ReportForm3.C1NumericEdit1.Focus()
                Case StringResources.GetString(587021851)
                    My.Forms.ReportForm3.C1NumericEdit2.Value = _operands(0)
                    My.Forms.ReportForm3.C1NumericEdit2.Focus()
            End Select
            Me.Close()
        End If
    End Sub

    Private Sub ClearHistoryItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearHistoryItem.Click
        'Limpar o papel da calculadora
        HistoryBox.Text = String.Empty
        HistoryBox.SelectionStart = 0
        HistoryBox.ScrollToCaret()
    End Sub


#End Region
#End Region


End Class
