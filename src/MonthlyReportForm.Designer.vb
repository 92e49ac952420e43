<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MonthlyReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MonthlyReportForm))
        Me.FlexGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenDetailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SortByNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortByTotalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrinterChooser = New System.Windows.Forms.PrintDialog()
        Me.ReportDocument = New System.Drawing.Printing.PrintDocument()
        Me.ExportDialog = New System.Windows.Forms.SaveFileDialog()
        Me.PreviewForm = New System.Windows.Forms.PrintPreviewDialog()
        Me.MainToolbar = New System.Windows.Forms.ToolStrip()
        Me.CloseButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ShowAboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDirectMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.DetailButton = New System.Windows.Forms.ToolStripButton()
        Me.SortByNameButton = New System.Windows.Forms.ToolStripButton()
        Me.SortByTotalButton = New System.Windows.Forms.ToolStripButton()
        Me.SortSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.MainToolbar.SuspendLayout()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlexGrid
        '
        Me.FlexGrid.AllowEditing = False
        Me.FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.FlexGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FlexGrid.AutoClipboard = True
        Me.FlexGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FlexGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.FlexGrid.ColumnInfo = resources.GetString("FlexGrid.ColumnInfo")
        Me.FlexGrid.ContextMenuStrip = Me.GridContextMenu
        Me.FlexGrid.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexGrid.Location = New System.Drawing.Point(12, 49)
        Me.FlexGrid.Name = "FlexGrid"
        Me.FlexGrid.Rows.Count = 1
        Me.FlexGrid.Rows.DefaultSize = 20
        Me.FlexGrid.Rows.MinSize = 21
        Me.FlexGrid.Size = New System.Drawing.Size(1060, 600)
        Me.FlexGrid.StyleInfo = resources.GetString("FlexGrid.StyleInfo")
        Me.FlexGrid.TabIndex = 32
        Me.FlexGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.ExportMenuItem, Me.PrintMenuItem, Me.FirstSeparator, Me.OpenDetailMenuItem, Me.SecondSeparator, Me.SortByNameMenuItem, Me.SortByTotalMenuItem, Me.SortMenuSeparator, Me.CloseMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(234, 176)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CopyMenuItem.Text = "&Selecção para a área de transferência"
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ExportMenuItem.Text = "&Exportar para ficheiro"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PrintMenuItem.Text = "&Visualizar Página"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "FirstSeparator"
        Me.FirstSeparator.Size = New System.Drawing.Size(230, 6)
        '
        'OpenDetailMenuItem
        '
        Me.OpenDetailMenuItem.Name = "OpenDetailMenuItem"
        Me.OpenDetailMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.OpenDetailMenuItem.Text = "&Detalhes deste resumo"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "SecondSeparator"
        Me.SecondSeparator.Size = New System.Drawing.Size(230, 6)
        '
        'SortByNameMenuItem
        '
        Me.SortByNameMenuItem.Name = "SortByNameMenuItem"
        Me.SortByNameMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SortByNameMenuItem.Text = "Ordenado por &Data"
        '
        'SortByTotalMenuItem
        '
        Me.SortByTotalMenuItem.Name = "SortByTotalMenuItem"
        Me.SortByTotalMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SortByTotalMenuItem.Text = "Ordenado por &Valor"
        '
        'SortMenuSeparator
        '
        Me.SortMenuSeparator.Name = "SortMenuSeparator"
        Me.SortMenuSeparator.Size = New System.Drawing.Size(230, 6)
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = "CloseMenuItem"
        Me.CloseMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CloseMenuItem.Text = "Fecha esta janela"
        '
        'PrinterChooser
        '
        Me.PrinterChooser.UseEXDialog = True
        '
        'ReportDocument
        '
        '
        'ExportDialog
        '
        '
        'PreviewForm
        '
        Me.Sizer.SetAutoResize(Me.PreviewForm, True)
        Me.PreviewForm.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PreviewForm.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PreviewForm.ClientSize = New System.Drawing.Size(400, 300)
        Me.PreviewForm.Enabled = True
        Me.PreviewForm.Icon = CType(resources.GetObject("PreviewForm.Icon"), System.Drawing.Icon)
        Me.PreviewForm.Name = "PreviewForm"
        Me.PreviewForm.Visible = False
        '
        'MainToolbar
        '
        Me.MainToolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseButton, Me.ToolbarSeparator, Me.CopyButton, Me.ExportButton, Me.PrintDropDownButton, Me.PrintSeparator, Me.DetailButton, Me.SortByNameButton, Me.SortByTotalButton, Me.SortSeparator, Me.HelpButton})
        Me.MainToolbar.Location = New System.Drawing.Point(0, 0)
        Me.MainToolbar.Name = "MainToolbar"
        Me.MainToolbar.Size = New System.Drawing.Size(1084, 25)
        Me.MainToolbar.TabIndex = 53
        Me.MainToolbar.Text = "MainToolbar"
        '
        'CloseButton
        '
        Me.CloseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CloseButton.Image = CType(resources.GetObject("CloseButton.Image"), System.Drawing.Image)
        Me.CloseButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(23, 22)
        Me.CloseButton.Text = "&Fechar"
        Me.CloseButton.ToolTipText = "Fecha esta janela"
        '
        'ToolbarSeparator
        '
        Me.ToolbarSeparator.Name = "ToolbarSeparator"
        Me.ToolbarSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = CType(resources.GetObject("CopyButton.Image"), System.Drawing.Image)
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyButton.Text = "&Fechar"
        Me.CopyButton.ToolTipText = "&Selecção para a área de transferência"
        '
        'ExportButton
        '
        Me.ExportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportButton.Image = CType(resources.GetObject("ExportButton.Image"), System.Drawing.Image)
        Me.ExportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(23, 22)
        Me.ExportButton.Text = "&Fechar"
        Me.ExportButton.ToolTipText = "Exportar para fiheiro"
        '
        'PrintDropDownButton
        '
        Me.PrintDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowAboutMenuItem, Me.PreviewMenuItem, Me.PrintDirectMenuItem})
        Me.PrintDropDownButton.Image = CType(resources.GetObject("PrintDropDownButton.Image"), System.Drawing.Image)
        Me.PrintDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintDropDownButton.Name = "PrintDropDownButton"
        Me.PrintDropDownButton.Size = New System.Drawing.Size(29, 22)
        Me.PrintDropDownButton.Text = "Imprimir"
        Me.PrintDropDownButton.ToolTipText = "Opções de Impressão"
        '
        'ShowAboutMenuItem
        '
        Me.ShowAboutMenuItem.Name = "ShowAboutMenuItem"
        Me.ShowAboutMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ShowAboutMenuItem.Text = "&Imprimir todos os resumos"
        '
        'PreviewMenuItem
        '
        Me.PreviewMenuItem.Name = "PreviewMenuItem"
        Me.PreviewMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PreviewMenuItem.Text = "&Visualizar Página"
        '
        'PrintDirectMenuItem
        '
        Me.PrintDirectMenuItem.Name = "PrintDirectMenuItem"
        Me.PrintDirectMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintDirectMenuItem.Text = "&Visualizar Página"
        '
        'PrintSeparator
        '
        Me.PrintSeparator.Name = "PrintSeparator"
        Me.PrintSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'DetailButton
        '
        Me.DetailButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DetailButton.Image = CType(resources.GetObject("DetailButton.Image"), System.Drawing.Image)
        Me.DetailButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DetailButton.Name = "DetailButton"
        Me.DetailButton.Size = New System.Drawing.Size(23, 22)
        Me.DetailButton.Text = "&Fechar"
        Me.DetailButton.ToolTipText = "&Detalhes deste resumo"
        '
        'SortByNameButton
        '
        Me.SortByNameButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortByNameButton.Image = CType(resources.GetObject("SortByNameButton.Image"), System.Drawing.Image)
        Me.SortByNameButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortByNameButton.Name = "SortByNameButton"
        Me.SortByNameButton.Size = New System.Drawing.Size(23, 22)
        Me.SortByNameButton.Text = "Ordenado por &Data"
        '
        'SortByTotalButton
        '
        Me.SortByTotalButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortByTotalButton.Image = CType(resources.GetObject("SortByTotalButton.Image"), System.Drawing.Image)
        Me.SortByTotalButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortByTotalButton.Name = "SortByTotalButton"
        Me.SortByTotalButton.Size = New System.Drawing.Size(23, 22)
        Me.SortByTotalButton.Text = "Ordenado por &Valor"
        Me.SortByTotalButton.ToolTipText = "Ordenado por &Valor"
        '
        'SortSeparator
        '
        Me.SortSeparator.Name = "SortSeparator"
        Me.SortSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject("HelpButton.Image"), System.Drawing.Image)
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpButton.Text = StringResources.GetString(587020801)
        Me.HelpButton.ToolTipText = StringResources.GetString(587005977)
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        Me.Sizer.SetAutoResize(Me, True)
        '
        'MonthlyReportForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.MainToolbar)
        Me.Controls.Add(Me.FlexGrid)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MonthlyReportForm"
        Me.Text = "Listagem dos Resumos de conta anuais"
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.MainToolbar.ResumeLayout(False)
        Me.MainToolbar.PerformLayout()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FlexGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenDetailMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrinterChooser As System.Windows.Forms.PrintDialog
    Friend WithEvents ReportDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents ExportDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PreviewForm As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents MainToolbar As System.Windows.Forms.ToolStrip
    Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ShowAboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDirectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DetailButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SortByNameButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SortByTotalButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SortSeparator As System.Windows.Forms.ToolStripSeparator
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SortByNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortByTotalMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
End Class
