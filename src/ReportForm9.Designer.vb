<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm9
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm9))
        Me.ResultGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.ToDateEdit = New C1.Win.C1Input.C1DateEdit()
        Me.FromDateEdit = New C1.Win.C1Input.C1DateEdit()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.SummaryRadio = New System.Windows.Forms.RadioButton()
        Me.DetailRadio = New System.Windows.Forms.RadioButton()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.CloseButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportDropDown = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrinterMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportPrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolbarSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DetailButton = New System.Windows.Forms.ToolStripButton()
        Me.EditButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteButton = New System.Windows.Forms.ToolStripButton()
        Me.SettingsButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.RefreshButton = New C1.Win.C1Input.C1Button()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.ToDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ResultGrid
        '
        Me.ResultGrid.AllowEditing = False
        Me.ResultGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.ResultGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResultGrid.AutoClipboard = True
        Me.ResultGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ResultGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.ResultGrid.ColumnInfo = resources.GetString(StringResources.GetString(587011423))
        Me.ResultGrid.ContextMenuStrip = Me.GridContextMenu
        Me.ResultGrid.Font = New System.Drawing.Font(StringResources.GetString(587011172), 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultGrid.Location = New System.Drawing.Point(12, 100)
        Me.ResultGrid.Name = StringResources.GetString(587011382)
        Me.ResultGrid.Rows.Count = 1
        Me.ResultGrid.Rows.DefaultSize = 20
        Me.ResultGrid.Rows.MinSize = 21
        Me.ResultGrid.Size = New System.Drawing.Size(1060, 549)
        Me.ResultGrid.StyleInfo = resources.GetString(StringResources.GetString(587011330))
        Me.ResultGrid.TabIndex = 4
        Me.ResultGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.System
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.SaveMenuItem, Me.PrintMenuItem, Me.MenuSeparator1, Me.EditMenuItem, Me.DetailMenuItem, Me.DeleteMenuItem, Me.SettingsMenuItem, Me.MenuSeparator2, Me.CloseMenuItem})
        Me.GridContextMenu.Name = StringResources.GetString(587006062)
        Me.GridContextMenu.Size = New System.Drawing.Size(234, 192)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = StringResources.GetString(587022062)
        Me.CopyMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CopyMenuItem.Text = StringResources.GetString(587022028)
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = StringResources.GetString(587022041)
        Me.SaveMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SaveMenuItem.Text = StringResources.GetString(587022009)
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = StringResources.GetString(587021963)
        Me.PrintMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PrintMenuItem.Text = StringResources.GetString(587022187)
        '
        'MenuSeparator1
        '
        Me.MenuSeparator1.Name = StringResources.GetString(587022205)
        Me.MenuSeparator1.Size = New System.Drawing.Size(230, 6)
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = StringResources.GetString(587029541)
        Me.EditMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.EditMenuItem.Text = StringResources.GetString(587044738)
        '
        'DetailMenuItem
        '
        Me.DetailMenuItem.Name = StringResources.GetString(587017440)
        Me.DetailMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.DetailMenuItem.Text = StringResources.GetString(587022087)
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = StringResources.GetString(587026782)
        Me.DeleteMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.DeleteMenuItem.Text = StringResources.GetString(587036979)
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Name = StringResources.GetString(587044756)
        Me.SettingsMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SettingsMenuItem.Text = StringResources.GetString(587036267)
        '
        'MenuSeparator2
        '
        Me.MenuSeparator2.Name = StringResources.GetString(587022314)
        Me.MenuSeparator2.Size = New System.Drawing.Size(230, 6)
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = StringResources.GetString(587022276)
        Me.CloseMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CloseMenuItem.Text = StringResources.GetString(587022241)
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Location = New System.Drawing.Point(317, 74)
        Me.ToLabel.Name = StringResources.GetString(587011149)
        Me.ToLabel.Size = New System.Drawing.Size(35, 13)
        Me.ToLabel.TabIndex = 38
        Me.ToLabel.Text = StringResources.GetString(587017389)
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Location = New System.Drawing.Point(144, 74)
        Me.FromLabel.Name = StringResources.GetString(587011320)
        Me.FromLabel.Size = New System.Drawing.Size(38, 13)
        Me.FromLabel.TabIndex = 37
        Me.FromLabel.Text = StringResources.GetString(587017401)
        '
        'ToDateEdit
        '
        Me.ToDateEdit.AutoSize = False
        Me.ToDateEdit.Calendar.ClearText = StringResources.GetString(587010204)
        Me.ToDateEdit.Calendar.TodayText = StringResources.GetString(587010410)
        Me.ToDateEdit.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDateEdit.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.ToDateEdit.Location = New System.Drawing.Point(358, 70)
        Me.ToDateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.ToDateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ToDateEdit.Name = StringResources.GetString(587033787)
        Me.ToDateEdit.PostValidation.ErrorMessage = StringResources.GetString(587010375)
        Me.ToDateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.CaseSensitive
        Me.ToDateEdit.Size = New System.Drawing.Size(123, 21)
        Me.ToDateEdit.TabIndex = 3
        Me.ToDateEdit.Tag = Nothing
        Me.ToDateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.ToDateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'FromDateEdit
        '
        Me.FromDateEdit.AutoSize = False
        Me.FromDateEdit.Calendar.ClearText = StringResources.GetString(587010204)
        Me.FromDateEdit.Calendar.TodayText = StringResources.GetString(587010410)
        Me.FromDateEdit.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDateEdit.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.FromDateEdit.Location = New System.Drawing.Point(188, 70)
        Me.FromDateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.FromDateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.FromDateEdit.Name = StringResources.GetString(587033740)
        Me.FromDateEdit.PostValidation.ErrorMessage = StringResources.GetString(587010375)
        Me.FromDateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.CaseSensitive
        Me.FromDateEdit.Size = New System.Drawing.Size(123, 21)
        Me.FromDateEdit.TabIndex = 2
        Me.FromDateEdit.Tag = Nothing
        Me.FromDateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.FromDateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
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
        'SummaryRadio
        '
        Me.SummaryRadio.AutoSize = True
        Me.SummaryRadio.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryRadio.Location = New System.Drawing.Point(13, 39)
        Me.SummaryRadio.Name = StringResources.GetString(587043949)
        Me.SummaryRadio.Size = New System.Drawing.Size(74, 19)
        Me.SummaryRadio.TabIndex = 0
        Me.SummaryRadio.Text = StringResources.GetString(587025596)
        Me.SummaryRadio.UseVisualStyleBackColor = True
        '
        'DetailRadio
        '
        Me.DetailRadio.AutoSize = True
        Me.DetailRadio.Checked = True
        Me.DetailRadio.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailRadio.Location = New System.Drawing.Point(13, 64)
        Me.DetailRadio.Name = StringResources.GetString(587043967)
        Me.DetailRadio.Size = New System.Drawing.Size(65, 19)
        Me.DetailRadio.TabIndex = 1
        Me.DetailRadio.TabStop = True
        Me.DetailRadio.Text = StringResources.GetString(587025382)
        Me.DetailRadio.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(147, 39)
        Me.TitleLabel.Name = StringResources.GetString(587043919)
        Me.TitleLabel.Size = New System.Drawing.Size(154, 22)
        Me.TitleLabel.TabIndex = 42
        Me.TitleLabel.Text = StringResources.GetString(587043935)
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseButton, Me.ToolbarSeparator1, Me.CopyButton, Me.SaveButton, Me.ExportDropDown, Me.ToolbarSeparator2, Me.DetailButton, Me.EditButton, Me.DeleteButton, Me.SettingsButton, Me.ToolbarSeparator3, Me.HelpButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = StringResources.GetString(587022253)
        Me.ToolStrip.Size = New System.Drawing.Size(1084, 25)
        Me.ToolStrip.TabIndex = 43
        Me.ToolStrip.Text = StringResources.GetString(587022253)
        '
        'CloseButton
        '
        Me.CloseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CloseButton.Image = CType(resources.GetObject(StringResources.GetString(587022270)), System.Drawing.Image)
        Me.CloseButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseButton.Name = StringResources.GetString(587022239)
        Me.CloseButton.Size = New System.Drawing.Size(23, 22)
        Me.CloseButton.Text = StringResources.GetString(587021434)
        Me.CloseButton.ToolTipText = StringResources.GetString(587022241)
        '
        'ToolbarSeparator1
        '
        Me.ToolbarSeparator1.Name = StringResources.GetString(587021393)
        Me.ToolbarSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = CType(resources.GetObject(StringResources.GetString(587021355)), System.Drawing.Image)
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = StringResources.GetString(587021319)
        Me.CopyButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyButton.Text = StringResources.GetString(587021434)
        Me.CopyButton.ToolTipText = StringResources.GetString(587022028)
        '
        'SaveButton
        '
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Image = CType(resources.GetObject(StringResources.GetString(587021341)), System.Drawing.Image)
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = StringResources.GetString(587021563)
        Me.SaveButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveButton.Text = StringResources.GetString(587021434)
        Me.SaveButton.ToolTipText = StringResources.GetString(587021523)
        '
        'ExportDropDown
        '
        Me.ExportDropDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcelMenuItem, Me.PrinterMenuItem, Me.ExportPrintMenuItem})
        Me.ExportDropDown.Image = CType(resources.GetObject(StringResources.GetString(587021474)), System.Drawing.Image)
        Me.ExportDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportDropDown.Name = StringResources.GetString(587021440)
        Me.ExportDropDown.Size = New System.Drawing.Size(29, 22)
        Me.ExportDropDown.Text = StringResources.GetString(587021464)
        Me.ExportDropDown.ToolTipText = StringResources.GetString(587021679)
        '
        'ExcelMenuItem
        '
        Me.ExcelMenuItem.Name = StringResources.GetString(587021694)
        Me.ExcelMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ExcelMenuItem.Text = StringResources.GetString(587021662)
        '
        'PrinterMenuItem
        '
        Me.PrinterMenuItem.Name = StringResources.GetString(587021628)
        Me.PrinterMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrinterMenuItem.Text = StringResources.GetString(587021592)
        '
        'ExportPrintMenuItem
        '
        Me.ExportPrintMenuItem.Name = StringResources.GetString(587021803)
        Me.ExportPrintMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ExportPrintMenuItem.Text = StringResources.GetString(587022187)
        '
        'ToolbarSeparator2
        '
        Me.ToolbarSeparator2.Name = StringResources.GetString(587021739)
        Me.ToolbarSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'DetailButton
        '
        Me.DetailButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DetailButton.Image = CType(resources.GetObject(StringResources.GetString(587043893)), System.Drawing.Image)
        Me.DetailButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DetailButton.Name = StringResources.GetString(587043861)
        Me.DetailButton.Size = New System.Drawing.Size(23, 22)
        Me.DetailButton.Text = StringResources.GetString(587021434)
        Me.DetailButton.ToolTipText = StringResources.GetString(587037029)
        '
        'EditButton
        '
        Me.EditButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditButton.Image = CType(resources.GetObject(StringResources.GetString(587017374)), System.Drawing.Image)
        Me.EditButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditButton.Name = StringResources.GetString(587017597)
        Me.EditButton.Size = New System.Drawing.Size(23, 22)
        Me.EditButton.Text = StringResources.GetString(587021434)
        Me.EditButton.ToolTipText = StringResources.GetString(587022087)
        '
        'DeleteButton
        '
        Me.DeleteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteButton.Image = CType(resources.GetObject(StringResources.GetString(587036993)), System.Drawing.Image)
        Me.DeleteButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteButton.Name = StringResources.GetString(587037021)
        Me.DeleteButton.Size = New System.Drawing.Size(23, 22)
        Me.DeleteButton.Text = StringResources.GetString(587016582)
        Me.DeleteButton.ToolTipText = StringResources.GetString(587036979)
        '
        'SettingsButton
        '
        Me.SettingsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SettingsButton.Image = CType(resources.GetObject(StringResources.GetString(587036938)), System.Drawing.Image)
        Me.SettingsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SettingsButton.Name = StringResources.GetString(587037160)
        Me.SettingsButton.Size = New System.Drawing.Size(23, 22)
        Me.SettingsButton.Text = StringResources.GetString(587015710)
        Me.SettingsButton.ToolTipText = StringResources.GetString(587037120)
        '
        'ToolbarSeparator3
        '
        Me.ToolbarSeparator3.Name = StringResources.GetString(587020919)
        Me.ToolbarSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject(StringResources.GetString(587020881)), System.Drawing.Image)
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = StringResources.GetString(587020844)
        Me.HelpButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpButton.Text = StringResources.GetString(587020801)
        Me.HelpButton.ToolTipText = StringResources.GetString(587005977)
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Image = CType(resources.GetObject(StringResources.GetString(587033998)), System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(487, 69)
        Me.RefreshButton.Name = StringResources.GetString(587018380)
        Me.RefreshButton.Size = New System.Drawing.Size(44, 22)
        Me.RefreshButton.TabIndex = 44
        Me.RefreshButton.UseVisualStyleBackColor = True
        Me.RefreshButton.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ReportForm9
        '
        Me.Sizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.DetailRadio)
        Me.Controls.Add(Me.SummaryRadio)
        Me.Controls.Add(Me.ResultGrid)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.ToDateEdit)
        Me.Controls.Add(Me.FromDateEdit)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject(StringResources.GetString(587011237)), System.Drawing.Icon)
        Me.Name = StringResources.GetString(587044079)
        Me.Text = StringResources.GetString(587044032)
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.ToDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FromDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ResultGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents ToDateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents FromDateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DetailMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents SummaryRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DetailRadio As System.Windows.Forms.RadioButton
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ExcelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrinterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportPrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DetailButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SettingsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents RefreshButton As C1.Win.C1Input.C1Button
End Class
