<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm10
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm10))
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ExitButton = New System.Windows.Forms.ToolStripButton()
        Me.ExitSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveButton = New System.Windows.Forms.ToolStripButton()
        Me.ReportMenuButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FormsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.DetailsButton = New System.Windows.Forms.ToolStripButton()
        Me.SortNameButton = New System.Windows.Forms.ToolStripButton()
        Me.SortAmountButton = New System.Windows.Forms.ToolStripButton()
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.DailyRadio = New System.Windows.Forms.RadioButton()
        Me.MonthlyRadio = New System.Windows.Forms.RadioButton()
        Me.ResultGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyCellMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintGridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SortNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortAmountMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.ToDateEdit = New C1.Win.C1Input.C1DateEdit()
        Me.FromDateEdit = New C1.Win.C1Input.C1DateEdit()
        Me.PrintPreviewDialogInstance = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialogInstance = New System.Windows.Forms.PrintDialog()
        Me.ReportDocument = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialogInstance = New System.Windows.Forms.SaveFileDialog()
        Me.YearlyRadio = New System.Windows.Forms.RadioButton()
        Me.LayoutSizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.RefreshButton = New C1.Win.C1Input.C1Button()
        Me.MainToolStrip.SuspendLayout()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.ToDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutSizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitButton, Me.ExitSeparator, Me.CopyButton, Me.SaveButton, Me.ReportMenuButton, Me.ReportSeparator, Me.DetailsButton, Me.SortNameButton, Me.SortAmountButton, Me.HelpSeparator, Me.HelpButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Size = New System.Drawing.Size(1084, 25)
        Me.MainToolStrip.TabIndex = 52
        Me.MainToolStrip.Text = "MainToolStrip"
        '
        'ExitButton
        '
        Me.ExitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitButton.Image = CType(resources.GetObject("ExitButton.Image"), System.Drawing.Image)
        Me.ExitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(23, 22)
        Me.ExitButton.Text = "&Actualizar"
        Me.ExitButton.ToolTipText = "Actualizar"
        '
        'ExitSeparator
        '
        Me.ExitSeparator.Name = "ExitSeparator"
        Me.ExitSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = CType(resources.GetObject("CopyButton.Image"), System.Drawing.Image)
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyButton.Text = "&Actualizar"
        Me.CopyButton.ToolTipText = "Copiar"
        '
        'SaveButton
        '
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Image = CType(resources.GetObject("SaveButton.Image"), System.Drawing.Image)
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveButton.Text = "&Actualizar"
        Me.SaveButton.ToolTipText = "Editar"
        '
        'ReportMenuButton
        '
        Me.ReportMenuButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ReportMenuButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormsMenuItem, Me.PreviewMenuItem, Me.PrintMenuItem})
        Me.ReportMenuButton.Image = CType(resources.GetObject("ReportMenuButton.Image"), System.Drawing.Image)
        Me.ReportMenuButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReportMenuButton.Name = "ReportMenuButton"
        Me.ReportMenuButton.Size = New System.Drawing.Size(29, 22)
        Me.ReportMenuButton.Text = StringResources.GetString(587021464)
        Me.ReportMenuButton.ToolTipText = "Histórico"
        '
        'FormsMenuItem
        '
        Me.FormsMenuItem.Name = "FormsMenuItem"
        Me.FormsMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FormsMenuItem.Text = "Histórico do artigo"
        '
        'PreviewMenuItem
        '
        Me.PreviewMenuItem.Name = "PreviewMenuItem"
        Me.PreviewMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PreviewMenuItem.Text = StringResources.GetString(587021592)
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintMenuItem.Text = "Actualizar os artigos"
        '
        'ReportSeparator
        '
        Me.ReportSeparator.Name = "ReportSeparator"
        Me.ReportSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'DetailsButton
        '
        Me.DetailsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DetailsButton.Image = CType(resources.GetObject("DetailsButton.Image"), System.Drawing.Image)
        Me.DetailsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DetailsButton.Name = "DetailsButton"
        Me.DetailsButton.Size = New System.Drawing.Size(23, 22)
        Me.DetailsButton.Text = "&Actualizar"
        Me.DetailsButton.ToolTipText = StringResources.GetString(587022087)
        '
        'SortNameButton
        '
        Me.SortNameButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortNameButton.Image = CType(resources.GetObject("SortNameButton.Image"), System.Drawing.Image)
        Me.SortNameButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortNameButton.Name = "SortNameButton"
        Me.SortNameButton.Size = New System.Drawing.Size(23, 22)
        Me.SortNameButton.Text = StringResources.GetString(587034092)
        '
        'SortAmountButton
        '
        Me.SortAmountButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortAmountButton.Image = CType(resources.GetObject("SortAmountButton.Image"), System.Drawing.Image)
        Me.SortAmountButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortAmountButton.Name = "SortAmountButton"
        Me.SortAmountButton.Size = New System.Drawing.Size(23, 22)
        Me.SortAmountButton.Text = StringResources.GetString(587033760)
        Me.SortAmountButton.ToolTipText = StringResources.GetString(587033760)
        '
        'HelpSeparator
        '
        Me.HelpSeparator.Name = "HelpSeparator"
        Me.HelpSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject("HelpButton.Image"), System.Drawing.Image)
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpButton.Text = StringResources.GetString(587020801)
        Me.HelpButton.ToolTipText = "Ajuda"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(258, 34)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(280, 22)
        Me.TitleLabel.TabIndex = 51
        Me.TitleLabel.Text = "Histórico do Artigo Seleccionado"
        '
        'DailyRadio
        '
        Me.DailyRadio.AutoSize = True
        Me.DailyRadio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DailyRadio.Location = New System.Drawing.Point(102, 78)
        Me.DailyRadio.Name = "DailyRadio"
        Me.DailyRadio.Size = New System.Drawing.Size(65, 19)
        Me.DailyRadio.TabIndex = 45
        Me.DailyRadio.Text = "Saidas"
        Me.DailyRadio.UseVisualStyleBackColor = True
        '
        'MonthlyRadio
        '
        Me.MonthlyRadio.AutoSize = True
        Me.MonthlyRadio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthlyRadio.Location = New System.Drawing.Point(102, 56)
        Me.MonthlyRadio.Name = "MonthlyRadio"
        Me.MonthlyRadio.Size = New System.Drawing.Size(74, 19)
        Me.MonthlyRadio.TabIndex = 44
        Me.MonthlyRadio.Text = "Entradas"
        Me.MonthlyRadio.UseVisualStyleBackColor = True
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
        Me.ResultGrid.ColumnInfo = resources.GetString("ResultGrid.ColumnInfo")
        Me.ResultGrid.ContextMenuStrip = Me.GridContextMenu
        Me.ResultGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultGrid.Location = New System.Drawing.Point(101, 107)
        Me.ResultGrid.Name = "ResultGrid"
        Me.ResultGrid.Rows.Count = 1
        Me.ResultGrid.Rows.DefaultSize = 20
        Me.ResultGrid.Rows.MinSize = 21
        Me.ResultGrid.Size = New System.Drawing.Size(891, 549)
        Me.ResultGrid.StyleInfo = resources.GetString("ResultGrid.StyleInfo")
        Me.ResultGrid.TabIndex = 48
        Me.ResultGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.System
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyCellMenuItem, Me.SaveMenuItem, Me.PrintGridMenuItem, Me.GridSeparator1, Me.SortNameMenuItem, Me.SortAmountMenuItem, Me.DetailsMenuItem, Me.GridSeparator2, Me.ExitMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(234, 170)
        '
        'CopyCellMenuItem
        '
        Me.CopyCellMenuItem.Name = "CopyCellMenuItem"
        Me.CopyCellMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CopyCellMenuItem.Text = "Copiar"
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "SaveMenuItem"
        Me.SaveMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SaveMenuItem.Text = StringResources.GetString(587022009)
        '
        'PrintGridMenuItem
        '
        Me.PrintGridMenuItem.Name = "PrintGridMenuItem"
        Me.PrintGridMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PrintGridMenuItem.Text = "Actualizar os artigos"
        '
        'GridSeparator1
        '
        Me.GridSeparator1.Name = "GridSeparator1"
        Me.GridSeparator1.Size = New System.Drawing.Size(230, 6)
        '
        'SortNameMenuItem
        '
        Me.SortNameMenuItem.Name = "SortNameMenuItem"
        Me.SortNameMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SortNameMenuItem.Text = "Ordenar asc/desc (Saidas)"
        '
        'SortAmountMenuItem
        '
        Me.SortAmountMenuItem.Name = "SortAmountMenuItem"
        Me.SortAmountMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SortAmountMenuItem.Text = StringResources.GetString(587033760)
        '
        'DetailsMenuItem
        '
        Me.DetailsMenuItem.Name = "DetailsMenuItem"
        Me.DetailsMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.DetailsMenuItem.Text = StringResources.GetString(587022087)
        '
        'GridSeparator2
        '
        Me.GridSeparator2.Name = "GridSeparator2"
        Me.GridSeparator2.Size = New System.Drawing.Size(230, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ExitMenuItem.Text = "Actualizar"
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Location = New System.Drawing.Point(433, 68)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(35, 13)
        Me.FromLabel.TabIndex = 50
        Me.FromLabel.Text = "Final:"
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Location = New System.Drawing.Point(260, 68)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(38, 13)
        Me.ToLabel.TabIndex = 49
        Me.ToLabel.Text = "Inicial:"
        '
        'ToDateEdit
        '
        Me.ToDateEdit.AutoSize = False
        Me.ToDateEdit.Calendar.ClearText = "Limpar"
        Me.ToDateEdit.Calendar.TodayText = "Hoje"
        Me.ToDateEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDateEdit.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateCurrentCulture
        Me.ToDateEdit.Location = New System.Drawing.Point(474, 64)
        Me.ToDateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.ToDateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ToDateEdit.Name = "ToDateEdit"
        Me.ToDateEdit.PostValidation.ErrorMessage = "Introduzir uma data no intervalo [01-01-2000 , 01-01-2200]"
        Me.ToDateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.All
        Me.ToDateEdit.Size = New System.Drawing.Size(123, 21)
        Me.ToDateEdit.TabIndex = 47
        Me.ToDateEdit.Tag = Nothing
        Me.ToDateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.ToDateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'FromDateEdit
        '
        Me.FromDateEdit.AutoSize = False
        Me.FromDateEdit.Calendar.ClearText = "Limpar"
        Me.FromDateEdit.Calendar.TodayText = "Hoje"
        Me.FromDateEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDateEdit.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateCurrentCulture
        Me.FromDateEdit.Location = New System.Drawing.Point(304, 64)
        Me.FromDateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.FromDateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.FromDateEdit.Name = "FromDateEdit"
        Me.FromDateEdit.PostValidation.ErrorMessage = "Introduzir uma data no intervalo [01-01-2000 , 01-01-2200]"
        Me.FromDateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.All
        Me.FromDateEdit.Size = New System.Drawing.Size(123, 21)
        Me.FromDateEdit.TabIndex = 46
        Me.FromDateEdit.Tag = Nothing
        Me.FromDateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.FromDateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'PrintPreviewDialogInstance
        '
        Me.LayoutSizer.SetAutoResize(Me.PrintPreviewDialogInstance, True)
        Me.PrintPreviewDialogInstance.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialogInstance.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialogInstance.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialogInstance.Enabled = True
        Me.PrintPreviewDialogInstance.Icon = CType(resources.GetObject("PrintPreviewDialogInstance.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialogInstance.Name = "PrintPreviewDialogInstance"
        Me.PrintPreviewDialogInstance.Visible = False
        '
        'PrintDialogInstance
        '
        Me.PrintDialogInstance.UseEXDialog = True
        '
        'YearlyRadio
        '
        Me.YearlyRadio.AutoSize = True
        Me.YearlyRadio.Checked = True
        Me.YearlyRadio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YearlyRadio.Location = New System.Drawing.Point(102, 34)
        Me.YearlyRadio.Name = "YearlyRadio"
        Me.YearlyRadio.Size = New System.Drawing.Size(125, 19)
        Me.YearlyRadio.TabIndex = 54
        Me.YearlyRadio.TabStop = True
        Me.YearlyRadio.Text = "Todos os Artigos"
        Me.YearlyRadio.UseVisualStyleBackColor = True
        '
        'LayoutSizer
        '
        Me.LayoutSizer.ResizeFonts = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Image = CType(resources.GetObject("RefreshButton.Image"), System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(603, 63)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(44, 22)
        Me.RefreshButton.TabIndex = 55
        Me.RefreshButton.UseVisualStyleBackColor = True
        Me.RefreshButton.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ReportForm10
        '
        Me.LayoutSizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.YearlyRadio)
        Me.Controls.Add(Me.ResultGrid)
        Me.Controls.Add(Me.DailyRadio)
        Me.Controls.Add(Me.MonthlyRadio)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.ToDateEdit)
        Me.Controls.Add(Me.FromDateEdit)
        Me.Controls.Add(Me.FromLabel)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportForm10"
        Me.Text = "Histórico do Artigo Seleccionado"
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.ToDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FromDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutSizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ExitButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ReportMenuButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FormsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DetailsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SortAmountButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents DailyRadio As System.Windows.Forms.RadioButton
    Friend WithEvents MonthlyRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ResultGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents ToDateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents FromDateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents PrintPreviewDialogInstance As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialogInstance As System.Windows.Forms.PrintDialog
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyCellMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintGridMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SortNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents SaveFileDialogInstance As System.Windows.Forms.SaveFileDialog
    Friend WithEvents YearlyRadio As System.Windows.Forms.RadioButton
    Friend WithEvents SortAmountMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortNameButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LayoutSizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents RefreshButton As C1.Win.C1Input.C1Button
End Class
