<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProjectManagerForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProjectManagerForm))
        Me.CreateRadio = New System.Windows.Forms.RadioButton()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New C1.Win.C1Input.C1TextBox()
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.ArchiveCheck = New System.Windows.Forms.CheckBox()
        Me.HiddenCheck = New System.Windows.Forms.CheckBox()
        Me.ReadOnlyCheck = New System.Windows.Forms.CheckBox()
        Me.SourceCombo = New C1.Win.C1List.C1Combo()
        Me.ExistingRadio = New System.Windows.Forms.RadioButton()
        Me.DefaultRadio = New System.Windows.Forms.RadioButton()
        Me.TemplateRadio = New System.Windows.Forms.RadioButton()
        Me.OpenRadio = New System.Windows.Forms.RadioButton()
        Me.CodeTextBox = New C1.Win.C1Input.C1TextBox()
        Me.ProjectCombo = New C1.Win.C1List.C1Combo()
        Me.ViewCombo = New C1.Win.C1List.C1Combo()
        Me.DeleteRadio = New System.Windows.Forms.RadioButton()
        Me.DeleteCombo = New C1.Win.C1List.C1Combo()
        CType(Me.NameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup.SuspendLayout()
        CType(Me.SourceCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ViewCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeleteCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CreateRadio
        '
        Me.CreateRadio.AutoSize = True
        Me.CreateRadio.Font = New System.Drawing.Font(StringResources.GetString(587011928), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateRadio.Location = New System.Drawing.Point(23, 24)
        Me.CreateRadio.Name = StringResources.GetString(587040806)
        Me.CreateRadio.Size = New System.Drawing.Size(140, 24)
        Me.CreateRadio.TabIndex = 0
        Me.CreateRadio.TabStop = True
        Me.CreateRadio.Text = StringResources.GetString(587040824)
        Me.CreateRadio.UseVisualStyleBackColor = True
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Location = New System.Drawing.Point(68, 62)
        Me.CodeLabel.Name = StringResources.GetString(587011320)
        Me.CodeLabel.Size = New System.Drawing.Size(83, 13)
        Me.CodeLabel.TabIndex = 1
        Me.CodeLabel.Text = StringResources.GetString(587040780)
        Me.CodeLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(257, 471)
        Me.CancelButton.Name = StringResources.GetString(587010544)
        Me.CancelButton.Size = New System.Drawing.Size(89, 25)
        Me.CancelButton.TabIndex = 17
        Me.CancelButton.Text = StringResources.GetString(587010498)
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'HelpButton
        '
        Me.HelpButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Location = New System.Drawing.Point(162, 471)
        Me.HelpButton.Name = StringResources.GetString(587011578)
        Me.HelpButton.Size = New System.Drawing.Size(89, 25)
        Me.HelpButton.TabIndex = 16
        Me.HelpButton.Text = StringResources.GetString(587011529)
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(67, 471)
        Me.OkButton.Name = StringResources.GetString(587010335)
        Me.OkButton.Size = New System.Drawing.Size(89, 25)
        Me.OkButton.TabIndex = 15
        Me.OkButton.Text = StringResources.GetString(587011198)
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(39, 89)
        Me.NameLabel.Name = StringResources.GetString(587011114)
        Me.NameLabel.Size = New System.Drawing.Size(112, 13)
        Me.NameLabel.TabIndex = 18
        Me.NameLabel.Text = StringResources.GetString(587040996)
        Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NameTextBox
        '
        Me.NameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NameTextBox.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(162, 85)
        Me.NameTextBox.MaxLength = 50
        Me.NameTextBox.Name = StringResources.GetString(587016053)
        Me.NameTextBox.Size = New System.Drawing.Size(229, 20)
        Me.NameTextBox.TabIndex = 2
        Me.NameTextBox.Tag = Nothing
        Me.NameTextBox.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.NameTextBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.ArchiveCheck)
        Me.OptionsGroup.Controls.Add(Me.HiddenCheck)
        Me.OptionsGroup.Controls.Add(Me.ReadOnlyCheck)
        Me.OptionsGroup.Controls.Add(Me.SourceCombo)
        Me.OptionsGroup.Controls.Add(Me.ExistingRadio)
        Me.OptionsGroup.Controls.Add(Me.DefaultRadio)
        Me.OptionsGroup.Controls.Add(Me.TemplateRadio)
        Me.OptionsGroup.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsGroup.Location = New System.Drawing.Point(42, 111)
        Me.OptionsGroup.Name = StringResources.GetString(587040960)
        Me.OptionsGroup.Size = New System.Drawing.Size(349, 171)
        Me.OptionsGroup.TabIndex = 20
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = StringResources.GetString(587018317)
        '
        'ArchiveCheck
        '
        Me.ArchiveCheck.AutoSize = True
        Me.ArchiveCheck.Enabled = False
        Me.ArchiveCheck.Font = New System.Drawing.Font(StringResources.GetString(587011928), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArchiveCheck.Location = New System.Drawing.Point(49, 140)
        Me.ArchiveCheck.Name = StringResources.GetString(587040977)
        Me.ArchiveCheck.Size = New System.Drawing.Size(101, 17)
        Me.ArchiveCheck.TabIndex = 9
        Me.ArchiveCheck.Text = StringResources.GetString(587040937)
        Me.ArchiveCheck.UseVisualStyleBackColor = True
        '
        'HiddenCheck
        '
        Me.HiddenCheck.AutoSize = True
        Me.HiddenCheck.Enabled = False
        Me.HiddenCheck.Font = New System.Drawing.Font(StringResources.GetString(587011928), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenCheck.Location = New System.Drawing.Point(49, 119)
        Me.HiddenCheck.Name = StringResources.GetString(587040959)
        Me.HiddenCheck.Size = New System.Drawing.Size(160, 17)
        Me.HiddenCheck.TabIndex = 8
        Me.HiddenCheck.Text = StringResources.GetString(587040917)
        Me.HiddenCheck.UseVisualStyleBackColor = True
        '
        'ReadOnlyCheck
        '
        Me.ReadOnlyCheck.AutoSize = True
        Me.ReadOnlyCheck.Enabled = False
        Me.ReadOnlyCheck.Font = New System.Drawing.Font(StringResources.GetString(587011928), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadOnlyCheck.Location = New System.Drawing.Point(49, 97)
        Me.ReadOnlyCheck.Name = StringResources.GetString(587041144)
        Me.ReadOnlyCheck.Size = New System.Drawing.Size(151, 17)
        Me.ReadOnlyCheck.TabIndex = 7
        Me.ReadOnlyCheck.Text = StringResources.GetString(587041106)
        Me.ReadOnlyCheck.UseVisualStyleBackColor = True
        '
        'SourceCombo
        '
        Me.SourceCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.SourceCombo.AllowColSelect = True
        Me.SourceCombo.AllowSort = False
        Me.SourceCombo.Caption = StringResources.GetString(587041075)
        Me.SourceCombo.CaptionHeight = 20
        Me.SourceCombo.CaptionVisible = False
        Me.SourceCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.SourceCombo.ColumnCaptionHeight = 20
        Me.SourceCombo.ColumnFooterHeight = 20
        Me.SourceCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.SourceCombo.ContentHeight = 16
        Me.SourceCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.SourceCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.SourceCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.SourceCombo.EditorFont = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.SourceCombo.EditorHeight = 16
        Me.SourceCombo.EmptyRows = True
        Me.SourceCombo.Enabled = False
        Me.SourceCombo.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceCombo.Images.Add(CType(resources.GetObject(StringResources.GetString(587041028)), System.Drawing.Image))
        Me.SourceCombo.ItemHeight = 20
        Me.SourceCombo.LimitToList = True
        Me.SourceCombo.Location = New System.Drawing.Point(179, 69)
        Me.SourceCombo.MatchEntryTimeout = CType(2000, Long)
        Me.SourceCombo.MaxDropDownItems = CType(10, Short)
        Me.SourceCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.SourceCombo.MaxLength = 32767
        Me.SourceCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.SourceCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.SourceCombo.Name = StringResources.GetString(587041053)
        Me.SourceCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.SourceCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.SourceCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.SourceCombo.ScrollTips = True
        Me.SourceCombo.Size = New System.Drawing.Size(155, 22)
        Me.SourceCombo.TabIndex = 6
        Me.SourceCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.SourceCombo.PropBag = resources.GetString(StringResources.GetString(587041263))
        '
        'ExistingRadio
        '
        Me.ExistingRadio.AutoSize = True
        Me.ExistingRadio.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExistingRadio.Location = New System.Drawing.Point(20, 71)
        Me.ExistingRadio.Name = StringResources.GetString(587041225)
        Me.ExistingRadio.Size = New System.Drawing.Size(144, 19)
        Me.ExistingRadio.TabIndex = 5
        Me.ExistingRadio.TabStop = True
        Me.ExistingRadio.Text = StringResources.GetString(587041244)
        Me.ExistingRadio.UseVisualStyleBackColor = True
        '
        'DefaultRadio
        '
        Me.DefaultRadio.AutoSize = True
        Me.DefaultRadio.Checked = True
        Me.DefaultRadio.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DefaultRadio.Location = New System.Drawing.Point(20, 46)
        Me.DefaultRadio.Name = StringResources.GetString(587041207)
        Me.DefaultRadio.Size = New System.Drawing.Size(81, 19)
        Me.DefaultRadio.TabIndex = 4
        Me.DefaultRadio.TabStop = True
        Me.DefaultRadio.Text = StringResources.GetString(587041162)
        Me.DefaultRadio.UseVisualStyleBackColor = True
        '
        'TemplateRadio
        '
        Me.TemplateRadio.AutoSize = True
        Me.TemplateRadio.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TemplateRadio.Location = New System.Drawing.Point(20, 21)
        Me.TemplateRadio.Name = StringResources.GetString(587041178)
        Me.TemplateRadio.Size = New System.Drawing.Size(72, 19)
        Me.TemplateRadio.TabIndex = 3
        Me.TemplateRadio.Text = StringResources.GetString(587040363)
        Me.TemplateRadio.UseVisualStyleBackColor = True
        '
        'OpenRadio
        '
        Me.OpenRadio.AutoSize = True
        Me.OpenRadio.Font = New System.Drawing.Font(StringResources.GetString(587011928), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenRadio.Location = New System.Drawing.Point(23, 299)
        Me.OpenRadio.Name = StringResources.GetString(587040377)
        Me.OpenRadio.Size = New System.Drawing.Size(176, 24)
        Me.OpenRadio.TabIndex = 10
        Me.OpenRadio.TabStop = True
        Me.OpenRadio.Text = StringResources.GetString(587040333)
        Me.OpenRadio.UseVisualStyleBackColor = True
        '
        'CodeTextBox
        '
        Me.CodeTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodeTextBox.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(162, 59)
        Me.CodeTextBox.MaxLength = 3
        Me.CodeTextBox.Name = StringResources.GetString(587016038)
        Me.CodeTextBox.NumericInputKeys = CType(0, C1.Win.C1Input.NumericInputKeyFlags)
        Me.CodeTextBox.Size = New System.Drawing.Size(56, 20)
        Me.CodeTextBox.TabIndex = 1
        Me.CodeTextBox.Tag = Nothing
        Me.CodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CodeTextBox.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.CodeTextBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ProjectCombo
        '
        Me.ProjectCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ProjectCombo.AllowColSelect = True
        Me.ProjectCombo.AllowSort = False
        Me.ProjectCombo.Caption = StringResources.GetString(587041075)
        Me.ProjectCombo.CaptionHeight = 20
        Me.ProjectCombo.CaptionVisible = False
        Me.ProjectCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ProjectCombo.ColumnCaptionHeight = 20
        Me.ProjectCombo.ColumnFooterHeight = 20
        Me.ProjectCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.ProjectCombo.ContentHeight = 16
        Me.ProjectCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.ProjectCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.ProjectCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.ProjectCombo.EditorFont = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProjectCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ProjectCombo.EditorHeight = 16
        Me.ProjectCombo.EmptyRows = True
        Me.ProjectCombo.Enabled = False
        Me.ProjectCombo.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProjectCombo.Images.Add(CType(resources.GetObject(StringResources.GetString(587040294)), System.Drawing.Image))
        Me.ProjectCombo.ItemHeight = 20
        Me.ProjectCombo.LimitToList = True
        Me.ProjectCombo.Location = New System.Drawing.Point(236, 58)
        Me.ProjectCombo.MatchEntryTimeout = CType(2000, Long)
        Me.ProjectCombo.MaxDropDownItems = CType(10, Short)
        Me.ProjectCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.ProjectCombo.MaxLength = 32767
        Me.ProjectCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ProjectCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ProjectCombo.Name = StringResources.GetString(587041075)
        Me.ProjectCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.ProjectCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.ProjectCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ProjectCombo.ScrollTips = True
        Me.ProjectCombo.Size = New System.Drawing.Size(155, 22)
        Me.ProjectCombo.TabIndex = 18
        Me.ProjectCombo.Visible = False
        Me.ProjectCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.ProjectCombo.PropBag = resources.GetString(StringResources.GetString(587040318))
        '
        'ViewCombo
        '
        Me.ViewCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ViewCombo.AllowColSelect = True
        Me.ViewCombo.AllowSort = False
        Me.ViewCombo.Caption = StringResources.GetString(587041075)
        Me.ViewCombo.CaptionHeight = 20
        Me.ViewCombo.CaptionVisible = False
        Me.ViewCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ViewCombo.ColumnCaptionHeight = 20
        Me.ViewCombo.ColumnFooterHeight = 20
        Me.ViewCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.ViewCombo.ContentHeight = 16
        Me.ViewCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.ViewCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.ViewCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.ViewCombo.EditorFont = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ViewCombo.EditorHeight = 16
        Me.ViewCombo.EmptyRows = True
        Me.ViewCombo.Enabled = False
        Me.ViewCombo.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewCombo.Images.Add(CType(resources.GetObject(StringResources.GetString(587040279)), System.Drawing.Image))
        Me.ViewCombo.ItemHeight = 20
        Me.ViewCombo.LimitToList = True
        Me.ViewCombo.Location = New System.Drawing.Point(71, 327)
        Me.ViewCombo.MatchEntryTimeout = CType(2000, Long)
        Me.ViewCombo.MaxDropDownItems = CType(10, Short)
        Me.ViewCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.ViewCombo.MaxLength = 32767
        Me.ViewCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ViewCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ViewCombo.Name = StringResources.GetString(587040496)
        Me.ViewCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.ViewCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.ViewCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ViewCombo.ScrollTips = True
        Me.ViewCombo.Size = New System.Drawing.Size(320, 22)
        Me.ViewCombo.TabIndex = 11
        Me.ViewCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.ViewCombo.PropBag = resources.GetString(StringResources.GetString(587040450))
        '
        'DeleteRadio
        '
        Me.DeleteRadio.AutoSize = True
        Me.DeleteRadio.Font = New System.Drawing.Font(StringResources.GetString(587011928), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteRadio.Location = New System.Drawing.Point(23, 376)
        Me.DeleteRadio.Name = StringResources.GetString(587040476)
        Me.DeleteRadio.Size = New System.Drawing.Size(151, 24)
        Me.DeleteRadio.TabIndex = 13
        Me.DeleteRadio.TabStop = True
        Me.DeleteRadio.Text = StringResources.GetString(587040433)
        Me.DeleteRadio.UseVisualStyleBackColor = True
        '
        'DeleteCombo
        '
        Me.DeleteCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.DeleteCombo.AllowColSelect = True
        Me.DeleteCombo.AllowSort = False
        Me.DeleteCombo.Caption = StringResources.GetString(587041075)
        Me.DeleteCombo.CaptionHeight = 20
        Me.DeleteCombo.CaptionVisible = False
        Me.DeleteCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.DeleteCombo.ColumnCaptionHeight = 20
        Me.DeleteCombo.ColumnFooterHeight = 20
        Me.DeleteCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.DeleteCombo.ContentHeight = 16
        Me.DeleteCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.DeleteCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.DeleteCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.DeleteCombo.EditorFont = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.DeleteCombo.EditorHeight = 16
        Me.DeleteCombo.EmptyRows = True
        Me.DeleteCombo.Enabled = False
        Me.DeleteCombo.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteCombo.Images.Add(CType(resources.GetObject(StringResources.GetString(587040392)), System.Drawing.Image))
        Me.DeleteCombo.ItemHeight = 20
        Me.DeleteCombo.LimitToList = True
        Me.DeleteCombo.Location = New System.Drawing.Point(71, 404)
        Me.DeleteCombo.MatchEntryTimeout = CType(2000, Long)
        Me.DeleteCombo.MaxDropDownItems = CType(10, Short)
        Me.DeleteCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.DeleteCombo.MaxLength = 32767
        Me.DeleteCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.DeleteCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.DeleteCombo.Name = StringResources.GetString(587040609)
        Me.DeleteCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.DeleteCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.DeleteCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.DeleteCombo.ScrollTips = True
        Me.DeleteCombo.Size = New System.Drawing.Size(320, 22)
        Me.DeleteCombo.TabIndex = 14
        Me.DeleteCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.DeleteCombo.PropBag = resources.GetString(StringResources.GetString(587040627))
        '
        'ProjectManagerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(424, 520)
        Me.Controls.Add(Me.DeleteCombo)
        Me.Controls.Add(Me.DeleteRadio)
        Me.Controls.Add(Me.ViewCombo)
        Me.Controls.Add(Me.ProjectCombo)
        Me.Controls.Add(Me.CodeTextBox)
        Me.Controls.Add(Me.OpenRadio)
        Me.Controls.Add(Me.OptionsGroup)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CodeLabel)
        Me.Controls.Add(Me.CreateRadio)
        Me.Icon = CType(resources.GetObject(StringResources.GetString(587011237)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = StringResources.GetString(587040589)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringResources.GetString(587040545)
        CType(Me.NameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        CType(Me.SourceCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ViewCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeleteCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CreateRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ExistingRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DefaultRadio As System.Windows.Forms.RadioButton
    Friend WithEvents TemplateRadio As System.Windows.Forms.RadioButton
    Friend WithEvents SourceCombo As C1.Win.C1List.C1Combo
    Friend WithEvents OpenRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CodeTextBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents ArchiveCheck As System.Windows.Forms.CheckBox
    Friend WithEvents HiddenCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ReadOnlyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ProjectCombo As C1.Win.C1List.C1Combo
    Friend WithEvents ViewCombo As C1.Win.C1List.C1Combo
    Friend WithEvents DeleteRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DeleteCombo As C1.Win.C1List.C1Combo
End Class
