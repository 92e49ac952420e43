<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalculatorForm
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Digit0Button As System.Windows.Forms.Button
    Friend WithEvents Digit1Button As System.Windows.Forms.Button
    Friend WithEvents Digit2Button As System.Windows.Forms.Button
    Friend WithEvents Digit3Button As System.Windows.Forms.Button
    Friend WithEvents Digit6Button As System.Windows.Forms.Button
    Friend WithEvents Digit5Button As System.Windows.Forms.Button
    Friend WithEvents Digit4Button As System.Windows.Forms.Button
    Friend WithEvents Digit9Button As System.Windows.Forms.Button
    Friend WithEvents Digit8Button As System.Windows.Forms.Button
    Friend WithEvents Digit7Button As System.Windows.Forms.Button
    Friend WithEvents DecimalButton As System.Windows.Forms.Button
    Friend WithEvents EqualsButton As System.Windows.Forms.Button
    Friend WithEvents SendResultButton As System.Windows.Forms.Button
    Friend WithEvents PlusButton As System.Windows.Forms.Button
    Friend WithEvents MinusButton As System.Windows.Forms.Button
    Friend WithEvents DivideButton As System.Windows.Forms.Button
    Friend WithEvents MultiplyButton As System.Windows.Forms.Button
    Friend WithEvents SqrtButton As System.Windows.Forms.Button
    Friend WithEvents HoldButton As System.Windows.Forms.Button
    Friend WithEvents PercentButton As System.Windows.Forms.Button
    Friend WithEvents SignButton As System.Windows.Forms.Button
    Friend WithEvents BackspaceButton As System.Windows.Forms.Button
    Friend WithEvents ClearAllButton As System.Windows.Forms.Button
    Friend WithEvents ClearEntryButton As System.Windows.Forms.Button
    Friend WithEvents MemorySubtractButton As System.Windows.Forms.Button
    Friend WithEvents MemoryAddButton As System.Windows.Forms.Button
    Friend WithEvents MemoryRecallButton As System.Windows.Forms.Button
    Friend WithEvents MemoryClearButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents DisplayLabel As System.Windows.Forms.Label
    Friend WithEvents HistoryBox As System.Windows.Forms.TextBox
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents HoldTimer As System.Windows.Forms.Timer
    Friend WithEvents ModeLabel As System.Windows.Forms.Label
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ClearHistoryItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalculatorForm))
        Me.Digit0Button = New System.Windows.Forms.Button()
        Me.Digit1Button = New System.Windows.Forms.Button()
        Me.Digit2Button = New System.Windows.Forms.Button()
        Me.Digit3Button = New System.Windows.Forms.Button()
        Me.Digit6Button = New System.Windows.Forms.Button()
        Me.Digit5Button = New System.Windows.Forms.Button()
        Me.Digit4Button = New System.Windows.Forms.Button()
        Me.Digit9Button = New System.Windows.Forms.Button()
        Me.Digit8Button = New System.Windows.Forms.Button()
        Me.Digit7Button = New System.Windows.Forms.Button()
        Me.DecimalButton = New System.Windows.Forms.Button()
        Me.EqualsButton = New System.Windows.Forms.Button()
        Me.SendResultButton = New System.Windows.Forms.Button()
        Me.PlusButton = New System.Windows.Forms.Button()
        Me.MinusButton = New System.Windows.Forms.Button()
        Me.DivideButton = New System.Windows.Forms.Button()
        Me.MultiplyButton = New System.Windows.Forms.Button()
        Me.SqrtButton = New System.Windows.Forms.Button()
        Me.HoldButton = New System.Windows.Forms.Button()
        Me.PercentButton = New System.Windows.Forms.Button()
        Me.SignButton = New System.Windows.Forms.Button()
        Me.BackspaceButton = New System.Windows.Forms.Button()
        Me.ClearAllButton = New System.Windows.Forms.Button()
        Me.ClearEntryButton = New System.Windows.Forms.Button()
        Me.MemorySubtractButton = New System.Windows.Forms.Button()
        Me.MemoryAddButton = New System.Windows.Forms.Button()
        Me.MemoryRecallButton = New System.Windows.Forms.Button()
        Me.MemoryClearButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.DisplayLabel = New System.Windows.Forms.Label()
        Me.HistoryBox = New System.Windows.Forms.TextBox()
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.HoldTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ModeLabel = New System.Windows.Forms.Label()
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ClearHistoryItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Digit0Button
        '
        Me.Digit0Button.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Digit0Button.Location = New System.Drawing.Point(59, 386)
        Me.Digit0Button.Name = StringResources.GetString(587007469)
        Me.Digit0Button.Size = New System.Drawing.Size(40, 33)
        Me.Digit0Button.TabIndex = 0
        Me.Digit0Button.Text = StringResources.GetString(587008628)
        Me.Digit0Button.UseVisualStyleBackColor = True
        '
        'Digit1Button
        '
        Me.Digit1Button.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Digit1Button.Location = New System.Drawing.Point(58, 348)
        Me.Digit1Button.Name = StringResources.GetString(587007480)
        Me.Digit1Button.Size = New System.Drawing.Size(40, 33)
        Me.Digit1Button.TabIndex = 1
        Me.Digit1Button.Text = StringResources.GetString(587010800)
        Me.Digit1Button.UseVisualStyleBackColor = True
        '
        'Digit2Button
        '
        Me.Digit2Button.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Digit2Button.Location = New System.Drawing.Point(104, 348)
        Me.Digit2Button.Name = StringResources.GetString(587007427)
        Me.Digit2Button.Size = New System.Drawing.Size(40, 33)
        Me.Digit2Button.TabIndex = 2
        Me.Digit2Button.Text = StringResources.GetString(587010781)
        Me.Digit2Button.UseVisualStyleBackColor = True
        '
        'Digit3Button
        '
        Me.Digit3Button.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Digit3Button.Location = New System.Drawing.Point(150, 348)
        Me.Digit3Button.Name = StringResources.GetString(587007438)
        Me.Digit3Button.Size = New System.Drawing.Size(40, 33)
        Me.Digit3Button.TabIndex = 3
        Me.Digit3Button.Text = StringResources.GetString(587010695)
        Me.Digit3Button.UseVisualStyleBackColor = True
        '
        'Digit6Button
        '
        Me.Digit6Button.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Digit6Button.Location = New System.Drawing.Point(150, 309)
        Me.Digit6Button.Name = StringResources.GetString(587007449)
        Me.Digit6Button.Size = New System.Drawing.Size(40, 33)
        Me.Digit6Button.TabIndex = 6
        Me.Digit6Button.Text = StringResources.GetString(587010867)
        Me.Digit6Button.UseVisualStyleBackColor = True
        '
        'Digit5Button
        '
        Me.Digit5Button.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Digit5Button.Location = New System.Drawing.Point(104, 309)
        Me.Digit5Button.Name = StringResources.GetString(587007396)
        Me.Digit5Button.Size = New System.Drawing.Size(40, 33)
        Me.Digit5Button.TabIndex = 5
        Me.Digit5Button.Text = StringResources.GetString(587010891)
        Me.Digit5Button.UseVisualStyleBackColor = True
        '
        'Digit4Button
        '
        Me.Digit4Button.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Digit4Button.Location = New System.Drawing.Point(58, 309)
        Me.Digit4Button.Name = StringResources.GetString(587007407)
        Me.Digit4Button.Size = New System.Drawing.Size(40, 33)
        Me.Digit4Button.TabIndex = 4
        Me.Digit4Button.Text = StringResources.GetString(587010920)
        Me.Digit4Button.UseVisualStyleBackColor = True
        '
        'Digit9Button
        '
        Me.Digit9Button.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Digit9Button.Location = New System.Drawing.Point(150, 270)
        Me.Digit9Button.Name = StringResources.GetString(587007418)
        Me.Digit9Button.Size = New System.Drawing.Size(40, 33)
        Me.Digit9Button.TabIndex = 9
        Me.Digit9Button.Text = StringResources.GetString(587007365)
        Me.Digit9Button.UseVisualStyleBackColor = True
        '
        'Digit8Button
        '
        Me.Digit8Button.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Digit8Button.Location = New System.Drawing.Point(104, 270)
        Me.Digit8Button.Name = StringResources.GetString(587007373)
        Me.Digit8Button.Size = New System.Drawing.Size(40, 33)
        Me.Digit8Button.TabIndex = 8
        Me.Digit8Button.Text = StringResources.GetString(587007384)
        Me.Digit8Button.UseVisualStyleBackColor = True
        '
        'Digit7Button
        '
        Me.Digit7Button.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Digit7Button.Location = New System.Drawing.Point(58, 270)
        Me.Digit7Button.Name = StringResources.GetString(587006560)
        Me.Digit7Button.Size = New System.Drawing.Size(40, 33)
        Me.Digit7Button.TabIndex = 7
        Me.Digit7Button.Text = StringResources.GetString(587006571)
        Me.Digit7Button.UseVisualStyleBackColor = True
        '
        'DecimalButton
        '
        Me.DecimalButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalButton.Location = New System.Drawing.Point(105, 386)
        Me.DecimalButton.Name = StringResources.GetString(587006579)
        Me.DecimalButton.Size = New System.Drawing.Size(40, 33)
        Me.DecimalButton.TabIndex = 10
        Me.DecimalButton.Text = StringResources.GetString(587009983)
        Me.DecimalButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DecimalButton.UseVisualStyleBackColor = True
        '
        'EqualsButton
        '
        Me.EqualsButton.BackColor = System.Drawing.Color.Tan
        Me.EqualsButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EqualsButton.Location = New System.Drawing.Point(151, 387)
        Me.EqualsButton.Name = StringResources.GetString(587006529)
        Me.EqualsButton.Size = New System.Drawing.Size(86, 33)
        Me.EqualsButton.TabIndex = 11
        Me.EqualsButton.Text = StringResources.GetString(587006544)
        Me.EqualsButton.UseVisualStyleBackColor = False
        '
        'SendResultButton
        '
        Me.SendResultButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendResultButton.Location = New System.Drawing.Point(196, 348)
        Me.SendResultButton.Name = StringResources.GetString(587006556)
        Me.SendResultButton.Size = New System.Drawing.Size(40, 33)
        Me.SendResultButton.TabIndex = 12
        Me.SendResultButton.Text = StringResources.GetString(587006510)
        Me.SendResultButton.UseVisualStyleBackColor = True
        '
        'PlusButton
        '
        Me.PlusButton.BackColor = System.Drawing.Color.Khaki
        Me.PlusButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlusButton.Location = New System.Drawing.Point(12, 387)
        Me.PlusButton.Name = StringResources.GetString(587006519)
        Me.PlusButton.Size = New System.Drawing.Size(40, 33)
        Me.PlusButton.TabIndex = 13
        Me.PlusButton.Text = StringResources.GetString(587006469)
        Me.PlusButton.UseVisualStyleBackColor = False
        '
        'MinusButton
        '
        Me.MinusButton.BackColor = System.Drawing.Color.Khaki
        Me.MinusButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinusButton.Location = New System.Drawing.Point(12, 348)
        Me.MinusButton.Name = StringResources.GetString(587006477)
        Me.MinusButton.Size = New System.Drawing.Size(40, 33)
        Me.MinusButton.TabIndex = 14
        Me.MinusButton.Text = StringResources.GetString(587011829)
        Me.MinusButton.UseVisualStyleBackColor = False
        '
        'DivideButton
        '
        Me.DivideButton.BackColor = System.Drawing.Color.Khaki
        Me.DivideButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DivideButton.Location = New System.Drawing.Point(12, 271)
        Me.DivideButton.Name = StringResources.GetString(587006492)
        Me.DivideButton.Size = New System.Drawing.Size(40, 33)
        Me.DivideButton.TabIndex = 16
        Me.DivideButton.Text = StringResources.GetString(587013589)
        Me.DivideButton.UseVisualStyleBackColor = False
        '
        'MultiplyButton
        '
        Me.MultiplyButton.BackColor = System.Drawing.Color.Khaki
        Me.MultiplyButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MultiplyButton.Location = New System.Drawing.Point(12, 309)
        Me.MultiplyButton.Name = StringResources.GetString(587006700)
        Me.MultiplyButton.Size = New System.Drawing.Size(40, 33)
        Me.MultiplyButton.TabIndex = 15
        Me.MultiplyButton.Text = StringResources.GetString(587006656)
        Me.MultiplyButton.UseVisualStyleBackColor = False
        '
        'SqrtButton
        '
        Me.SqrtButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SqrtButton.Location = New System.Drawing.Point(196, 270)
        Me.SqrtButton.Name = StringResources.GetString(587006664)
        Me.SqrtButton.Size = New System.Drawing.Size(40, 33)
        Me.SqrtButton.TabIndex = 18
        Me.SqrtButton.Text = StringResources.GetString(587006678)
        Me.SqrtButton.UseVisualStyleBackColor = True
        '
        'HoldButton
        '
        Me.HoldButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HoldButton.Location = New System.Drawing.Point(196, 309)
        Me.HoldButton.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.HoldButton.Name = StringResources.GetString(587006687)
        Me.HoldButton.Size = New System.Drawing.Size(40, 33)
        Me.HoldButton.TabIndex = 17
        Me.HoldButton.Text = StringResources.GetString(587006642)
        Me.HoldButton.UseVisualStyleBackColor = True
        '
        'PercentButton
        '
        Me.PercentButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PercentButton.Location = New System.Drawing.Point(196, 231)
        Me.PercentButton.Name = StringResources.GetString(587006652)
        Me.PercentButton.Size = New System.Drawing.Size(40, 33)
        Me.PercentButton.TabIndex = 23
        Me.PercentButton.Text = StringResources.GetString(587006608)
        Me.PercentButton.UseVisualStyleBackColor = True
        '
        'SignButton
        '
        Me.SignButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SignButton.Location = New System.Drawing.Point(12, 232)
        Me.SignButton.Name = StringResources.GetString(587006616)
        Me.SignButton.Size = New System.Drawing.Size(40, 33)
        Me.SignButton.TabIndex = 22
        Me.SignButton.Text = StringResources.GetString(587006829)
        Me.SignButton.UseVisualStyleBackColor = True
        '
        'BackspaceButton
        '
        Me.BackspaceButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackspaceButton.Location = New System.Drawing.Point(150, 231)
        Me.BackspaceButton.Name = StringResources.GetString(587006837)
        Me.BackspaceButton.Size = New System.Drawing.Size(40, 33)
        Me.BackspaceButton.TabIndex = 21
        Me.BackspaceButton.Text = StringResources.GetString(587006790)
        Me.BackspaceButton.UseVisualStyleBackColor = True
        '
        'ClearAllButton
        '
        Me.ClearAllButton.BackColor = System.Drawing.Color.LightSalmon
        Me.ClearAllButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearAllButton.Location = New System.Drawing.Point(104, 231)
        Me.ClearAllButton.Name = StringResources.GetString(587006799)
        Me.ClearAllButton.Size = New System.Drawing.Size(40, 33)
        Me.ClearAllButton.TabIndex = 20
        Me.ClearAllButton.Text = StringResources.GetString(587012685)
        Me.ClearAllButton.UseVisualStyleBackColor = False
        '
        'ClearEntryButton
        '
        Me.ClearEntryButton.BackColor = System.Drawing.Color.LightSalmon
        Me.ClearEntryButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearEntryButton.Location = New System.Drawing.Point(58, 231)
        Me.ClearEntryButton.Name = StringResources.GetString(587006814)
        Me.ClearEntryButton.Size = New System.Drawing.Size(40, 33)
        Me.ClearEntryButton.TabIndex = 19
        Me.ClearEntryButton.Text = StringResources.GetString(587006768)
        Me.ClearEntryButton.UseVisualStyleBackColor = False
        '
        'MemorySubtractButton
        '
        Me.MemorySubtractButton.BackColor = System.Drawing.Color.LightSkyBlue
        Me.MemorySubtractButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemorySubtractButton.Location = New System.Drawing.Point(197, 192)
        Me.MemorySubtractButton.Name = StringResources.GetString(587006777)
        Me.MemorySubtractButton.Size = New System.Drawing.Size(40, 33)
        Me.MemorySubtractButton.TabIndex = 27
        Me.MemorySubtractButton.Text = StringResources.GetString(587006731)
        Me.MemorySubtractButton.UseVisualStyleBackColor = False
        '
        'MemoryAddButton
        '
        Me.MemoryAddButton.BackColor = System.Drawing.Color.LightSkyBlue
        Me.MemoryAddButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryAddButton.Location = New System.Drawing.Point(151, 192)
        Me.MemoryAddButton.Name = StringResources.GetString(587006740)
        Me.MemoryAddButton.Size = New System.Drawing.Size(40, 33)
        Me.MemoryAddButton.TabIndex = 26
        Me.MemoryAddButton.Text = StringResources.GetString(587006949)
        Me.MemoryAddButton.UseVisualStyleBackColor = False
        '
        'MemoryRecallButton
        '
        Me.MemoryRecallButton.BackColor = System.Drawing.Color.LightSkyBlue
        Me.MemoryRecallButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryRecallButton.Location = New System.Drawing.Point(105, 192)
        Me.MemoryRecallButton.Name = StringResources.GetString(587006958)
        Me.MemoryRecallButton.Size = New System.Drawing.Size(40, 33)
        Me.MemoryRecallButton.TabIndex = 25
        Me.MemoryRecallButton.Text = StringResources.GetString(587006915)
        Me.MemoryRecallButton.UseVisualStyleBackColor = False
        '
        'MemoryClearButton
        '
        Me.MemoryClearButton.BackColor = System.Drawing.Color.LightSkyBlue
        Me.MemoryClearButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryClearButton.Location = New System.Drawing.Point(59, 192)
        Me.MemoryClearButton.Name = StringResources.GetString(587006924)
        Me.MemoryClearButton.Size = New System.Drawing.Size(40, 33)
        Me.MemoryClearButton.TabIndex = 24
        Me.MemoryClearButton.Text = StringResources.GetString(587006942)
        Me.MemoryClearButton.UseVisualStyleBackColor = False
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.Color.SpringGreen
        Me.ExitButton.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Location = New System.Drawing.Point(13, 192)
        Me.ExitButton.Name = StringResources.GetString(587006887)
        Me.ExitButton.Size = New System.Drawing.Size(40, 33)
        Me.ExitButton.TabIndex = 28
        Me.ExitButton.Text = StringResources.GetString(587006900)
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'DisplayLabel
        '
        Me.DisplayLabel.BackColor = System.Drawing.Color.LightSlateGray
        Me.DisplayLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DisplayLabel.Font = New System.Drawing.Font(StringResources.GetString(587011269), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayLabel.ForeColor = System.Drawing.Color.Yellow
        Me.DisplayLabel.Location = New System.Drawing.Point(13, 151)
        Me.DisplayLabel.Name = StringResources.GetString(587006910)
        Me.DisplayLabel.Size = New System.Drawing.Size(223, 38)
        Me.DisplayLabel.TabIndex = 29
        Me.DisplayLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HistoryBox
        '
        Me.HistoryBox.BackColor = System.Drawing.Color.White
        Me.HistoryBox.Location = New System.Drawing.Point(12, 12)
        Me.HistoryBox.Multiline = True
        Me.HistoryBox.Name = StringResources.GetString(587006861)
        Me.HistoryBox.ReadOnly = True
        Me.HistoryBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HistoryBox.Size = New System.Drawing.Size(224, 136)
        Me.HistoryBox.TabIndex = 30
        Me.HistoryBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HoldTimer
        '
        Me.HoldTimer.Interval = 3000
        '
        'ModeLabel
        '
        Me.ModeLabel.AutoSize = True
        Me.ModeLabel.BackColor = System.Drawing.Color.LightSlateGray
        Me.ModeLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeLabel.ForeColor = System.Drawing.Color.LawnGreen
        Me.ModeLabel.Location = New System.Drawing.Point(14, 174)
        Me.ModeLabel.Name = StringResources.GetString(587006875)
        Me.ModeLabel.Size = New System.Drawing.Size(13, 14)
        Me.ModeLabel.TabIndex = 31
        Me.ModeLabel.Text = StringResources.GetString(587010781)
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearHistoryItem, Me.OptionsMenuItem})
        Me.ContextMenu.Name = StringResources.GetString(587006062)
        Me.ContextMenu.Size = New System.Drawing.Size(136, 48)
        '
        'ClearHistoryItem
        '
        Me.ClearHistoryItem.Name = StringResources.GetString(587006022)
        Me.ClearHistoryItem.Size = New System.Drawing.Size(135, 22)
        Me.ClearHistoryItem.Text = StringResources.GetString(587005993)
        '
        'OptionsMenuItem
        '
        Me.OptionsMenuItem.Name = StringResources.GetString(587006012)
        Me.OptionsMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.OptionsMenuItem.Text = StringResources.GetString(587005977)
        '
        'Sizer
        '
        Me.Sizer.SetAutoResize(Me, True)
        '
        'CalculatorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(248, 432)
        Me.ContextMenuStrip = Me.ContextMenu
        Me.ControlBox = False
        Me.Controls.Add(Me.ModeLabel)
        Me.Controls.Add(Me.HistoryBox)
        Me.Controls.Add(Me.DisplayLabel)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.MemorySubtractButton)
        Me.Controls.Add(Me.MemoryAddButton)
        Me.Controls.Add(Me.MemoryRecallButton)
        Me.Controls.Add(Me.MemoryClearButton)
        Me.Controls.Add(Me.PercentButton)
        Me.Controls.Add(Me.SignButton)
        Me.Controls.Add(Me.BackspaceButton)
        Me.Controls.Add(Me.ClearAllButton)
        Me.Controls.Add(Me.ClearEntryButton)
        Me.Controls.Add(Me.SqrtButton)
        Me.Controls.Add(Me.HoldButton)
        Me.Controls.Add(Me.DivideButton)
        Me.Controls.Add(Me.MultiplyButton)
        Me.Controls.Add(Me.MinusButton)
        Me.Controls.Add(Me.PlusButton)
        Me.Controls.Add(Me.SendResultButton)
        Me.Controls.Add(Me.EqualsButton)
        Me.Controls.Add(Me.DecimalButton)
        Me.Controls.Add(Me.Digit9Button)
        Me.Controls.Add(Me.Digit8Button)
        Me.Controls.Add(Me.Digit7Button)
        Me.Controls.Add(Me.Digit6Button)
        Me.Controls.Add(Me.Digit5Button)
        Me.Controls.Add(Me.Digit4Button)
        Me.Controls.Add(Me.Digit3Button)
        Me.Controls.Add(Me.Digit2Button)
        Me.Controls.Add(Me.Digit1Button)
        Me.Controls.Add(Me.Digit0Button)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject(StringResources.GetString(587011237)), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = StringResources.GetString(587006181)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringResources.GetString(587013732)
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
