<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm4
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm4))
        Me.PrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.AddButton = New System.Windows.Forms.ToolStripButton()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintDropDown = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DetailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteButton = New System.Windows.Forms.ToolStripButton()
        Me.ViewButton = New System.Windows.Forms.ToolStripButton()
        Me.Separator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.RefreshButton = New System.Windows.Forms.ToolStripButton()
        Me.Separator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.Grid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPageMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.ToolStrip.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintPreview
        '
        Me.PrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreview.Document = Me.PrintDocument
        Me.PrintPreview.Enabled = True
        Me.PrintPreview.Icon = CType(resources.GetObject(StringResources.GetString(587020824)), System.Drawing.Icon)
        Me.PrintPreview.Name = StringResources.GetString(587021047)
        Me.PrintPreview.Visible = False
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddButton, Me.Separator1, Me.CopyButton, Me.ExportButton, Me.PrintDropDown, Me.Separator2, Me.EditButton, Me.OpenButton, Me.DeleteButton, Me.ViewButton, Me.Separator3, Me.RefreshButton, Me.Separator6, Me.HelpButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = StringResources.GetString(587022253)
        Me.ToolStrip.Size = New System.Drawing.Size(1084, 25)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = StringResources.GetString(587022253)
        '
        'AddButton
        '
        Me.AddButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddButton.Image = CType(resources.GetObject(StringResources.GetString(587022270)), System.Drawing.Image)
        Me.AddButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddButton.Name = StringResources.GetString(587022239)
        Me.AddButton.Size = New System.Drawing.Size(23, 22)
        Me.AddButton.Text = StringResources.GetString(587021434)
        Me.AddButton.ToolTipText = StringResources.GetString(587022241)
        '
        'Separator1
        '
        Me.Separator1.Name = StringResources.GetString(587021393)
        Me.Separator1.Size = New System.Drawing.Size(6, 25)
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
        'ExportButton
        '
        Me.ExportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportButton.Image = CType(resources.GetObject(StringResources.GetString(587021341)), System.Drawing.Image)
        Me.ExportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportButton.Name = StringResources.GetString(587021563)
        Me.ExportButton.Size = New System.Drawing.Size(23, 22)
        Me.ExportButton.Text = StringResources.GetString(587021434)
        Me.ExportButton.ToolTipText = StringResources.GetString(587021523)
        '
        'PrintDropDown
        '
        Me.PrintDropDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetailMenuItem, Me.PrintPreviewMenuItem, Me.PrintMenuItem})
        Me.PrintDropDown.Image = CType(resources.GetObject(StringResources.GetString(587021474)), System.Drawing.Image)
        Me.PrintDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintDropDown.Name = StringResources.GetString(587021440)
        Me.PrintDropDown.Size = New System.Drawing.Size(29, 22)
        Me.PrintDropDown.Text = StringResources.GetString(587021464)
        Me.PrintDropDown.ToolTipText = StringResources.GetString(587021679)
        '
        'DetailMenuItem
        '
        Me.DetailMenuItem.Name = StringResources.GetString(587021694)
        Me.DetailMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DetailMenuItem.Text = StringResources.GetString(587021662)
        '
        'PrintPreviewMenuItem
        '
        Me.PrintPreviewMenuItem.Name = StringResources.GetString(587021628)
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintPreviewMenuItem.Text = StringResources.GetString(587021592)
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = StringResources.GetString(587036925)
        Me.PrintMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintMenuItem.Text = StringResources.GetString(587036892)
        '
        'Separator2
        '
        Me.Separator2.Name = StringResources.GetString(587021739)
        Me.Separator2.Size = New System.Drawing.Size(6, 25)
        '
        'EditButton
        '
        Me.EditButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditButton.Image = CType(resources.GetObject(StringResources.GetString(587036853)), System.Drawing.Image)
        Me.EditButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditButton.Name = StringResources.GetString(587036816)
        Me.EditButton.Size = New System.Drawing.Size(23, 22)
        Me.EditButton.Text = StringResources.GetString(587021434)
        Me.EditButton.ToolTipText = StringResources.GetString(587037029)
        '
        'OpenButton
        '
        Me.OpenButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenButton.Image = CType(resources.GetObject(StringResources.GetString(587021701)), System.Drawing.Image)
        Me.OpenButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenButton.Name = StringResources.GetString(587020897)
        Me.OpenButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenButton.Text = StringResources.GetString(587021464)
        Me.OpenButton.ToolTipText = StringResources.GetString(587022087)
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
        'ViewButton
        '
        Me.ViewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ViewButton.Image = CType(resources.GetObject(StringResources.GetString(587036938)), System.Drawing.Image)
        Me.ViewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ViewButton.Name = StringResources.GetString(587037160)
        Me.ViewButton.Size = New System.Drawing.Size(23, 22)
        Me.ViewButton.Text = StringResources.GetString(587015710)
        Me.ViewButton.ToolTipText = StringResources.GetString(587037120)
        '
        'Separator3
        '
        Me.Separator3.Name = StringResources.GetString(587020919)
        Me.Separator3.Size = New System.Drawing.Size(6, 25)
        '
        'RefreshButton
        '
        Me.RefreshButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefreshButton.Image = CType(resources.GetObject(StringResources.GetString(587026907)), System.Drawing.Image)
        Me.RefreshButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshButton.Name = StringResources.GetString(587021434)
        Me.RefreshButton.Size = New System.Drawing.Size(23, 22)
        Me.RefreshButton.Text = StringResources.GetString(587037141)
        '
        'Separator6
        '
        Me.Separator6.Name = StringResources.GetString(587019143)
        Me.Separator6.Size = New System.Drawing.Size(6, 25)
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
        'Grid
        '
        Me.Grid.AllowEditing = False
        Me.Grid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.AutoClipboard = True
        Me.Grid.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Grid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.Grid.ColumnInfo = resources.GetString(StringResources.GetString(587011423))
        Me.Grid.ContextMenuStrip = Me.GridMenu
        Me.Grid.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(13, 34)
        Me.Grid.Name = StringResources.GetString(587011382)
        Me.Grid.Rows.Count = 1
        Me.Grid.Rows.DefaultSize = 18
        Me.Grid.Rows.MinSize = 21
        Me.Grid.Size = New System.Drawing.Size(1059, 566)
        Me.Grid.StyleInfo = resources.GetString(StringResources.GetString(587011330))
        Me.Grid.TabIndex = 1
        Me.Grid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.System
        '
        'GridMenu
        '
        Me.GridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.ExportMenuItem, Me.PrintPageMenuItem, Me.Separator4, Me.EditMenuItem, Me.OpenMenuItem, Me.DeleteMenuItem, Me.ViewMenuItem, Me.Separator5, Me.CloseMenuItem})
        Me.GridMenu.Name = StringResources.GetString(587006062)
        Me.GridMenu.Size = New System.Drawing.Size(234, 192)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = StringResources.GetString(587022062)
        Me.CopyMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CopyMenuItem.Text = StringResources.GetString(587022028)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = StringResources.GetString(587022041)
        Me.ExportMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ExportMenuItem.Text = StringResources.GetString(587022009)
        '
        'PrintPageMenuItem
        '
        Me.PrintPageMenuItem.Name = StringResources.GetString(587021963)
        Me.PrintPageMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PrintPageMenuItem.Text = StringResources.GetString(587022187)
        '
        'Separator4
        '
        Me.Separator4.Name = StringResources.GetString(587022205)
        Me.Separator4.Size = New System.Drawing.Size(230, 6)
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = StringResources.GetString(587017440)
        Me.EditMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.EditMenuItem.Text = StringResources.GetString(587037029)
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = StringResources.GetString(587022167)
        Me.OpenMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.OpenMenuItem.Text = StringResources.GetString(587022087)
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = StringResources.GetString(587037094)
        Me.DeleteMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.DeleteMenuItem.Text = StringResources.GetString(587036979)
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.Name = StringResources.GetString(587037069)
        Me.ViewMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ViewMenuItem.Text = StringResources.GetString(587036267)
        '
        'Separator5
        '
        Me.Separator5.Name = StringResources.GetString(587022314)
        Me.Separator5.Size = New System.Drawing.Size(230, 6)
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = StringResources.GetString(587022276)
        Me.CloseMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CloseMenuItem.Text = StringResources.GetString(587022241)
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'ReportForm4
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 612)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = StringResources.GetString(587036283)
        Me.ShowIcon = False
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents AddButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents DetailMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents ExportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ViewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator6 As System.Windows.Forms.ToolStripSeparator
End Class
