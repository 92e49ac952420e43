<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PriceReportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PriceReportForm))
        Me.ReportGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DetailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.CloseButton = New System.Windows.Forms.ToolStripButton()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintDropDown = New System.Windows.Forms.ToolStripDropDownButton()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.DetailButton = New System.Windows.Forms.ToolStripButton()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.Resizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.ReportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.Resizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReportGrid
        '
        Me.ReportGrid.AllowEditing = False
        Me.ReportGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.ReportGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReportGrid.AutoClipboard = True
        Me.ReportGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ReportGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.ReportGrid.ColumnInfo = resources.GetString("ReportGrid.ColumnInfo")
        Me.ReportGrid.ContextMenuStrip = Me.GridContextMenu
        Me.ReportGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportGrid.Location = New System.Drawing.Point(12, 54)
        Me.ReportGrid.Name = "ReportGrid"
        Me.ReportGrid.Rows.Count = 1
        Me.ReportGrid.Rows.DefaultSize = 18
        Me.ReportGrid.Rows.MinSize = 21
        Me.ReportGrid.Size = New System.Drawing.Size(1063, 602)
        Me.ReportGrid.StyleInfo = resources.GetString("ReportGrid.StyleInfo")
        Me.ReportGrid.TabIndex = 19
        Me.ReportGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.SaveMenuItem, Me.PageSetupMenuItem, Me.ContextSeparator1, Me.DetailMenuItem, Me.ContextSeparator2, Me.CloseMenuItem})
        Me.GridContextMenu.Name = "MenuStrip1"
        Me.GridContextMenu.Size = New System.Drawing.Size(234, 126)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CopyMenuItem.Text = "&Selecionar Tudo"
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "SaveMenuItem"
        Me.SaveMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SaveMenuItem.Text = "&Copiar"
        '
        'PageSetupMenuItem
        '
        Me.PageSetupMenuItem.Name = "PageSetupMenuItem"
        Me.PageSetupMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PageSetupMenuItem.Text = "&Imprimir"
        '
        'ContextSeparator1
        '
        Me.ContextSeparator1.Name = "ContextSeparator1"
        Me.ContextSeparator1.Size = New System.Drawing.Size(230, 6)
        '
        'DetailMenuItem
        '
        Me.DetailMenuItem.Name = "DetailMenuItem"
        Me.DetailMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.DetailMenuItem.Text = "&Exportar para Excell"
        '
        'ContextSeparator2
        '
        Me.ContextSeparator2.Name = "ContextSeparator2"
        Me.ContextSeparator2.Size = New System.Drawing.Size(230, 6)
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = "CloseMenuItem"
        Me.CloseMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CloseMenuItem.Text = "Sai&r"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseButton, Me.FirstSeparator, Me.CopyButton, Me.ExportButton, Me.PrintDropDown, Me.MenuSeparator, Me.DetailButton, Me.SecondSeparator, Me.HelpToolButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1087, 25)
        Me.ToolStrip.TabIndex = 18
        Me.ToolStrip.Text = "Mapa de Venda"
        '
        'CloseButton
        '
        Me.CloseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CloseButton.Image = CType(resources.GetObject("CloseButton.Image"), System.Drawing.Image)
        Me.CloseButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(23, 22)
        Me.CloseButton.Text = " "
        Me.CloseButton.ToolTipText = "Sai&r"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "FirstSeparator"
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = CType(resources.GetObject("CopyButton.Image"), System.Drawing.Image)
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyButton.Text = " "
        Me.CopyButton.ToolTipText = "&Selecionar Tudo"
        '
        'ExportButton
        '
        Me.ExportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportButton.Image = CType(resources.GetObject("ExportButton.Image"), System.Drawing.Image)
        Me.ExportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(23, 22)
        Me.ExportButton.Text = " "
        Me.ExportButton.ToolTipText = "Copiar"
        '
        'PrintDropDown
        '
        Me.PrintDropDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.PreviewMenuItem, Me.PrintMenuItem})
        Me.PrintDropDown.Image = CType(resources.GetObject("PrintDropDown.Image"), System.Drawing.Image)
        Me.PrintDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintDropDown.Name = "PrintDropDown"
        Me.PrintDropDown.Size = New System.Drawing.Size(29, 22)
        Me.PrintDropDown.Text = "&Arquivo"
        Me.PrintDropDown.ToolTipText = "Exportar para Excell"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "OpenMenuItem"
        Me.OpenMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.OpenMenuItem.Text = "&Imprimir"
        '
        'PreviewMenuItem
        '
        Me.PreviewMenuItem.Name = "PreviewMenuItem"
        Me.PreviewMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.PreviewMenuItem.Text = "&Pré-visualizar Impressão"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.PrintMenuItem.Text = "&Exportar para Excell"
        '
        'MenuSeparator
        '
        Me.MenuSeparator.Name = "MenuSeparator"
        Me.MenuSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'DetailButton
        '
        Me.DetailButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DetailButton.Image = CType(resources.GetObject("DetailButton.Image"), System.Drawing.Image)
        Me.DetailButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DetailButton.Name = "DetailButton"
        Me.DetailButton.Size = New System.Drawing.Size(23, 22)
        Me.DetailButton.Text = " "
        Me.DetailButton.ToolTipText = "&Exportar para Excell"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "SecondSeparator"
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolButton
        '
        Me.HelpToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolButton.Image = CType(resources.GetObject("HelpToolButton.Image"), System.Drawing.Image)
        Me.HelpToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolButton.Name = "HelpToolButton"
        Me.HelpToolButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolButton.Text = " "
        Me.HelpToolButton.ToolTipText = "Ajuda"
        '
        'PrintPreviewDialog
        '
        Me.Resizer.SetAutoResize(Me.PrintPreviewDialog, True)
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = "PrintPreviewDialog"
        Me.PrintPreviewDialog.Visible = False
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'Resizer
        '
        Me.Resizer.ResizeFonts = False
        '
        'PriceReportForm
        '
        Me.Resizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1087, 662)
        Me.Controls.Add(Me.ReportGrid)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PriceReportForm"
        Me.Text = "Mapa venda"
        CType(Me.ReportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.Resizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ReportGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DetailButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DetailMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Resizer As C1.Win.C1Sizer.C1SizerLight
End Class
