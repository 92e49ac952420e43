<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SalesReportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SalesReportForm))
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.CloseToolButton = New System.Windows.Forms.ToolStripButton()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyToolButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.OpenViewerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolButton = New System.Windows.Forms.ToolStripButton()
        Me.ReportGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickPrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CodeRadioButton = New System.Windows.Forms.RadioButton()
        Me.ListRadioButton = New System.Windows.Forms.RadioButton()
        Me.CodeCombo = New C1.Win.C1List.C1Combo()
        Me.NameCombo = New C1.Win.C1List.C1Combo()
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.PeriodCountComboBox = New System.Windows.Forms.ComboBox()
        Me.RangeLabel = New System.Windows.Forms.Label()
        Me.StartYearComboBox = New System.Windows.Forms.ComboBox()
        Me.RunButton = New C1.Win.C1Input.C1Button()
        Me.MainToolStrip.SuspendLayout()
        CType(Me.ReportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.CodeCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolButton, Me.FirstSeparator, Me.CopyToolButton, Me.SaveToolButton, Me.PrintDropDownButton, Me.SecondSeparator, Me.HelpToolButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = StringResources.GetString(587022253)
        Me.MainToolStrip.Size = New System.Drawing.Size(1084, 25)
        Me.MainToolStrip.TabIndex = 54
        Me.MainToolStrip.Text = StringResources.GetString(587022253)
        '
        'CloseToolButton
        '
        Me.CloseToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CloseToolButton.Image = CType(resources.GetObject(StringResources.GetString(587022270)), System.Drawing.Image)
        Me.CloseToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseToolButton.Name = StringResources.GetString(587022239)
        Me.CloseToolButton.Size = New System.Drawing.Size(23, 22)
        Me.CloseToolButton.Text = StringResources.GetString(587021434)
        Me.CloseToolButton.ToolTipText = StringResources.GetString(587022241)
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = StringResources.GetString(587020919)
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'CopyToolButton
        '
        Me.CopyToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolButton.Image = CType(resources.GetObject(StringResources.GetString(587021355)), System.Drawing.Image)
        Me.CopyToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolButton.Name = StringResources.GetString(587021319)
        Me.CopyToolButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolButton.Text = StringResources.GetString(587021434)
        Me.CopyToolButton.ToolTipText = StringResources.GetString(587022028)
        '
        'SaveToolButton
        '
        Me.SaveToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolButton.Image = CType(resources.GetObject(StringResources.GetString(587021341)), System.Drawing.Image)
        Me.SaveToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolButton.Name = StringResources.GetString(587021563)
        Me.SaveToolButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolButton.Text = StringResources.GetString(587021434)
        Me.SaveToolButton.ToolTipText = StringResources.GetString(587021523)
        '
        'PrintDropDownButton
        '
        Me.PrintDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenViewerMenuItem, Me.PrintPreviewMenuItem, Me.PrintMenuItem})
        Me.PrintDropDownButton.Image = CType(resources.GetObject(StringResources.GetString(587021474)), System.Drawing.Image)
        Me.PrintDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintDropDownButton.Name = StringResources.GetString(587021440)
        Me.PrintDropDownButton.Size = New System.Drawing.Size(29, 22)
        Me.PrintDropDownButton.Text = StringResources.GetString(587021464)
        Me.PrintDropDownButton.ToolTipText = StringResources.GetString(587021679)
        '
        'OpenViewerMenuItem
        '
        Me.OpenViewerMenuItem.Name = StringResources.GetString(587021694)
        Me.OpenViewerMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.OpenViewerMenuItem.Text = StringResources.GetString(587021662)
        '
        'PrintPreviewMenuItem
        '
        Me.PrintPreviewMenuItem.Name = StringResources.GetString(587021628)
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintPreviewMenuItem.Text = StringResources.GetString(587021592)
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = StringResources.GetString(587021803)
        Me.PrintMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintMenuItem.Text = StringResources.GetString(587022187)
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = StringResources.GetString(587019143)
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolButton
        '
        Me.HelpToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolButton.Image = CType(resources.GetObject(StringResources.GetString(587020881)), System.Drawing.Image)
        Me.HelpToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolButton.Name = StringResources.GetString(587020844)
        Me.HelpToolButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolButton.Text = StringResources.GetString(587020801)
        Me.HelpToolButton.ToolTipText = StringResources.GetString(587005977)
        '
        'ReportGrid
        '
        Me.ReportGrid.AllowEditing = False
        Me.ReportGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.ReportGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ReportGrid.AutoClipboard = True
        Me.ReportGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ReportGrid.BorderStyle = CType(3, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.ReportGrid.ColumnInfo = resources.GetString(StringResources.GetString(587011423))
        Me.ReportGrid.ContextMenuStrip = Me.GridContextMenu
        Me.ReportGrid.Font = New System.Drawing.Font(StringResources.GetString(587011172), 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportGrid.Location = New System.Drawing.Point(42, 114)
        Me.ReportGrid.Name = StringResources.GetString(587011382)
        Me.ReportGrid.Rows.Count = 14
        Me.ReportGrid.Rows.DefaultSize = 20
        Me.ReportGrid.Rows.MinSize = 23
        Me.ReportGrid.SelectionMode = CType(4, C1.Win.C1FlexGrid.SelectionModeEnum)
        Me.ReportGrid.Size = New System.Drawing.Size(1001, 505)
        Me.ReportGrid.StyleInfo = resources.GetString(StringResources.GetString(587011330))
        Me.ReportGrid.TabIndex = 55
        Me.ReportGrid.VisualStyle = CType(3, C1.Win.C1FlexGrid.VisualStyle)
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.SaveMenuItem, Me.QuickPrintMenuItem, Me.MenuSeparator, Me.ExitMenuItem})
        Me.GridContextMenu.Name = StringResources.GetString(587006062)
        Me.GridContextMenu.Size = New System.Drawing.Size(130, 98)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = StringResources.GetString(587022062)
        Me.CopyMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.CopyMenuItem.Text = StringResources.GetString(587022028)
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = StringResources.GetString(587022041)
        Me.SaveMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.SaveMenuItem.Text = StringResources.GetString(587022009)
        '
        'QuickPrintMenuItem
        '
        Me.QuickPrintMenuItem.Name = StringResources.GetString(587021963)
        Me.QuickPrintMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.QuickPrintMenuItem.Text = StringResources.GetString(587022187)
        '
        'MenuSeparator
        '
        Me.MenuSeparator.Name = StringResources.GetString(587022314)
        Me.MenuSeparator.Size = New System.Drawing.Size(126, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = StringResources.GetString(587022276)
        Me.ExitMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ExitMenuItem.Text = StringResources.GetString(587022241)
        '
        'CodeRadioButton
        '
        Me.CodeRadioButton.AutoSize = True
        Me.CodeRadioButton.Checked = True
        Me.CodeRadioButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeRadioButton.Location = New System.Drawing.Point(43, 51)
        Me.CodeRadioButton.Name = StringResources.GetString(587018337)
        Me.CodeRadioButton.Size = New System.Drawing.Size(57, 19)
        Me.CodeRadioButton.TabIndex = 57
        Me.CodeRadioButton.TabStop = True
        Me.CodeRadioButton.Text = StringResources.GetString(587018352)
        Me.CodeRadioButton.UseVisualStyleBackColor = True
        '
        'ListRadioButton
        '
        Me.ListRadioButton.AutoSize = True
        Me.ListRadioButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListRadioButton.Location = New System.Drawing.Point(43, 78)
        Me.ListRadioButton.Name = StringResources.GetString(587018364)
        Me.ListRadioButton.Size = New System.Drawing.Size(72, 19)
        Me.ListRadioButton.TabIndex = 56
        Me.ListRadioButton.Text = StringResources.GetString(587018317)
        Me.ListRadioButton.UseVisualStyleBackColor = True
        '
        'CodeCombo
        '
        Me.CodeCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.CodeCombo.AllowColSelect = True
        Me.CodeCombo.AllowSort = False
        Me.CodeCombo.Caption = StringResources.GetString(587018331)
        Me.CodeCombo.CaptionHeight = 20
        Me.CodeCombo.CaptionVisible = False
        Me.CodeCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.CodeCombo.ColumnCaptionHeight = 20
        Me.CodeCombo.ColumnFooterHeight = 20
        Me.CodeCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.CodeCombo.ContentHeight = 16
        Me.CodeCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.CodeCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.CodeCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.CodeCombo.EditorFont = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.CodeCombo.EditorHeight = 16
        Me.CodeCombo.EmptyRows = True
        Me.CodeCombo.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeCombo.Images.Add(CType(resources.GetObject(StringResources.GetString(587018283)), System.Drawing.Image))
        Me.CodeCombo.ItemHeight = 20
        Me.CodeCombo.LimitToList = True
        Me.CodeCombo.Location = New System.Drawing.Point(134, 49)
        Me.CodeCombo.MatchEntryTimeout = CType(2000, Long)
        Me.CodeCombo.MaxDropDownItems = CType(10, Short)
        Me.CodeCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.CodeCombo.MaxLength = 32767
        Me.CodeCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.CodeCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.CodeCombo.Name = StringResources.GetString(587018240)
        Me.CodeCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.CodeCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.[None]
        Me.CodeCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.CodeCombo.ScrollTips = True
        Me.CodeCombo.Size = New System.Drawing.Size(273, 21)
        Me.CodeCombo.TabIndex = 58
        Me.CodeCombo.VisualStyle = CType(2, C1.Win.C1List.VisualStyle)
        Me.CodeCombo.PropBag = resources.GetString(StringResources.GetString(587018254))
        '
        'NameCombo
        '
        Me.NameCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.NameCombo.AllowColSelect = True
        Me.NameCombo.AllowSort = False
        Me.NameCombo.Caption = StringResources.GetString(587018331)
        Me.NameCombo.CaptionHeight = 20
        Me.NameCombo.CaptionVisible = False
        Me.NameCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.NameCombo.ColumnCaptionHeight = 20
        Me.NameCombo.ColumnFooterHeight = 20
        Me.NameCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.NameCombo.ContentHeight = 16
        Me.NameCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.NameCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.NameCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.NameCombo.EditorFont = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.NameCombo.EditorHeight = 16
        Me.NameCombo.EmptyRows = True
        Me.NameCombo.Enabled = False
        Me.NameCombo.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameCombo.Images.Add(CType(resources.GetObject(StringResources.GetString(587018468)), System.Drawing.Image))
        Me.NameCombo.ItemHeight = 20
        Me.NameCombo.LimitToList = True
        Me.NameCombo.Location = New System.Drawing.Point(134, 76)
        Me.NameCombo.MatchEntryTimeout = CType(2000, Long)
        Me.NameCombo.MaxDropDownItems = CType(10, Short)
        Me.NameCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.NameCombo.MaxLength = 32767
        Me.NameCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.NameCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.NameCombo.Name = StringResources.GetString(587018331)
        Me.NameCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.NameCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.[None]
        Me.NameCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.NameCombo.ScrollTips = True
        Me.NameCombo.Size = New System.Drawing.Size(273, 21)
        Me.NameCombo.TabIndex = 59
        Me.NameCombo.VisualStyle = CType(2, C1.Win.C1List.VisualStyle)
        Me.NameCombo.PropBag = resources.GetString(StringResources.GetString(587018491))
        '
        'PrintPreviewDialog
        '
        Me.Sizer.SetAutoResize(Me.PrintPreviewDialog, True)
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject(StringResources.GetString(587020824)), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = StringResources.GetString(587021047)
        Me.PrintPreviewDialog.Visible = False
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.Location = New System.Drawing.Point(435, 80)
        Me.CodeLabel.Name = StringResources.GetString(587011320)
        Me.CodeLabel.Size = New System.Drawing.Size(27, 16)
        Me.CodeLabel.TabIndex = 61
        Me.CodeLabel.Text = StringResources.GetString(587018451)
        '
        'PeriodCountComboBox
        '
        Me.PeriodCountComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PeriodCountComboBox.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PeriodCountComboBox.FormattingEnabled = True
        Me.PeriodCountComboBox.Items.AddRange(New Object() {StringResources.GetString(587010800), StringResources.GetString(587010781), StringResources.GetString(587010695), StringResources.GetString(587010920), StringResources.GetString(587010891)})
        Me.PeriodCountComboBox.Location = New System.Drawing.Point(477, 74)
        Me.PeriodCountComboBox.Name = StringResources.GetString(587018461)
        Me.PeriodCountComboBox.Size = New System.Drawing.Size(56, 23)
        Me.PeriodCountComboBox.TabIndex = 62
        '
        'RangeLabel
        '
        Me.RangeLabel.AutoSize = True
        Me.RangeLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RangeLabel.Location = New System.Drawing.Point(539, 80)
        Me.RangeLabel.Name = StringResources.GetString(587011114)
        Me.RangeLabel.Size = New System.Drawing.Size(77, 16)
        Me.RangeLabel.TabIndex = 63
        Me.RangeLabel.Text = StringResources.GetString(587018412)
        '
        'StartYearComboBox
        '
        Me.StartYearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StartYearComboBox.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartYearComboBox.FormattingEnabled = True
        Me.StartYearComboBox.Location = New System.Drawing.Point(633, 74)
        Me.StartYearComboBox.Name = StringResources.GetString(587018429)
        Me.StartYearComboBox.Size = New System.Drawing.Size(79, 23)
        Me.StartYearComboBox.TabIndex = 64
        '
        'RunButton
        '
        Me.RunButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RunButton.Location = New System.Drawing.Point(718, 74)
        Me.RunButton.Name = StringResources.GetString(587018380)
        Me.RunButton.Size = New System.Drawing.Size(75, 23)
        Me.RunButton.TabIndex = 66
        Me.RunButton.Text = StringResources.GetString(587011198)
        Me.RunButton.UseVisualStyleBackColor = True
        Me.RunButton.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'SalesReportForm
        '
        Me.Sizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.RunButton)
        Me.Controls.Add(Me.NameCombo)
        Me.Controls.Add(Me.PeriodCountComboBox)
        Me.Controls.Add(Me.RangeLabel)
        Me.Controls.Add(Me.CodeCombo)
        Me.Controls.Add(Me.CodeLabel)
        Me.Controls.Add(Me.StartYearComboBox)
        Me.Controls.Add(Me.CodeRadioButton)
        Me.Controls.Add(Me.ListRadioButton)
        Me.Controls.Add(Me.ReportGrid)
        Me.Controls.Add(Me.MainToolStrip)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject(StringResources.GetString(587011237)), System.Drawing.Icon)
        Me.Name = StringResources.GetString(587018396)
        Me.Text = StringResources.GetString(587018606)
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        CType(Me.ReportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.CodeCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents CloseToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OpenViewerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ReportGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents CodeRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ListRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CodeCombo As C1.Win.C1List.C1Combo
    Friend WithEvents NameCombo As C1.Win.C1List.C1Combo
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickPrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents PeriodCountComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RangeLabel As System.Windows.Forms.Label
    Friend WithEvents StartYearComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RunButton As C1.Win.C1Input.C1Button
End Class
