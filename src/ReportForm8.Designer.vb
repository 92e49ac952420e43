<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm8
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm8))
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.ExitButton = New System.Windows.Forms.ToolStripButton()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ShowViewerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.EditButton = New System.Windows.Forms.ToolStripButton()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.DataGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DirectPrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ReportDocument = New System.Drawing.Printing.PrintDocument()
        Me.PreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrinterDialog = New System.Windows.Forms.PrintDialog()
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ToolBar.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitButton, Me.FirstSeparator, Me.CopyButton, Me.SaveButton, Me.ExportButton, Me.ExportSeparator, Me.EditButton, Me.SecondSeparator, Me.HelpButton})
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolStrip1"
        Me.ToolBar.Size = New System.Drawing.Size(1087, 25)
        Me.ToolBar.TabIndex = 2
        Me.ToolBar.Text = "ToolStrip1"
        '
        'ExitButton
        '
        Me.ExitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitButton.Image = CType(resources.GetObject("btnCopiar.Image"), System.Drawing.Image)
        Me.ExitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitButton.Name = "btnCopiar"
        Me.ExitButton.Size = New System.Drawing.Size(23, 22)
        Me.ExitButton.Text = "&l"
        Me.ExitButton.ToolTipText = "Ajuda"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "ToolStripSeparator1"
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = CType(resources.GetObject("tsbSalvar.Image"), System.Drawing.Image)
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = "tsbSalvar"
        Me.CopyButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyButton.Text = "&l"
        Me.CopyButton.ToolTipText = "Copiar Células Selecionadas"
        '
        'SaveButton
        '
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Image = CType(resources.GetObject("btnImprimirGrid.Image"), System.Drawing.Image)
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = "btnImprimirGrid"
        Me.SaveButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveButton.Text = "&l"
        Me.SaveButton.ToolTipText = "Imprimir"
        '
        'ExportButton
        '
        Me.ExportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowViewerMenuItem, Me.PreviewMenuItem, Me.PrintMenuItem})
        Me.ExportButton.Image = CType(resources.GetObject("btnExportar.Image"), System.Drawing.Image)
        Me.ExportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportButton.Name = "btnExportar"
        Me.ExportButton.Size = New System.Drawing.Size(29, 22)
        Me.ExportButton.Text = "&Exportar"
        Me.ExportButton.ToolTipText = "Exportar arquivo"
        '
        'ShowViewerMenuItem
        '
        Me.ShowViewerMenuItem.Name = "ToolStripMenuItem3"
        Me.ShowViewerMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ShowViewerMenuItem.Text = "Grade Formatada (*.txt)"
        '
        'PreviewMenuItem
        '
        Me.PreviewMenuItem.Name = "ToolStripMenuItem2"
        Me.PreviewMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PreviewMenuItem.Text = "Grade Separada Por Virgula"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "ToolStripMenuItem4"
        Me.PrintMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintMenuItem.Text = "Grade Separada Por Ponto Virgula"
        '
        'ExportSeparator
        '
        Me.ExportSeparator.Name = "ToolStripSeparator2"
        Me.ExportSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'EditButton
        '
        Me.EditButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditButton.Image = CType(resources.GetObject("btnEditar.Image"), System.Drawing.Image)
        Me.EditButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditButton.Name = "btnEditar"
        Me.EditButton.Size = New System.Drawing.Size(23, 22)
        Me.EditButton.Text = "&l"
        Me.EditButton.ToolTipText = "Editar Lançamento"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "ToolStripSeparator3"
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject("btnAjuda.Image"), System.Drawing.Image)
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = "btnAjuda"
        Me.HelpButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpButton.Text = "Aj&uda"
        Me.HelpButton.ToolTipText = "Ajuda"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(27, 39)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.Size = New System.Drawing.Size(46, 16)
        Me.TitleLabel.TabIndex = 3
        Me.TitleLabel.Text = "label1"
        '
        'DataGrid
        '
        Me.DataGrid.AllowEditing = False
        Me.DataGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.DataGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGrid.AutoClipboard = True
        Me.DataGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.DataGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.DataGrid.ColumnInfo = resources.GetString("FlexRSM.ColumnInfo")
        Me.DataGrid.ContextMenuStrip = Me.GridContextMenu
        Me.DataGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid.Location = New System.Drawing.Point(30, 69)
        Me.DataGrid.Name = "FlexRSM"
        Me.DataGrid.Rows.Count = 1
        Me.DataGrid.Rows.DefaultSize = 18
        Me.DataGrid.Rows.MinSize = 21
        Me.DataGrid.Size = New System.Drawing.Size(1031, 581)
        Me.DataGrid.StyleInfo = resources.GetString("FlexRSM.StyleInfo")
        Me.DataGrid.TabIndex = 17
        Me.DataGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.System
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.SaveMenuItem, Me.DirectPrintMenuItem, Me.ContextSeparator, Me.EditMenuItem, Me.ExitSeparator, Me.ExitMenuItem})
        Me.GridContextMenu.Name = "ContextMenuStrip1"
        Me.GridContextMenu.Size = New System.Drawing.Size(234, 126)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "mnuCopiar"
        Me.CopyMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CopyMenuItem.Text = "Copiar Células Selecionadas"
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "mnuSalvar"
        Me.SaveMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SaveMenuItem.Text = "Salvar Grade Como..."
        '
        'DirectPrintMenuItem
        '
        Me.DirectPrintMenuItem.Name = "ToolStripMenuItem1"
        Me.DirectPrintMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.DirectPrintMenuItem.Text = "Visualizar Lançamento"
        '
        'ContextSeparator
        '
        Me.ContextSeparator.Name = "ToolStripSeparator4"
        Me.ContextSeparator.Size = New System.Drawing.Size(230, 6)
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = "mnuEditar"
        Me.EditMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.EditMenuItem.Text = "Editar Lançamento"
        '
        'ExitSeparator
        '
        Me.ExitSeparator.Name = "ToolStripSeparator5"
        Me.ExitSeparator.Size = New System.Drawing.Size(230, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "mnuAjuda"
        Me.ExitMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ExitMenuItem.Text = "Ajuda"
        '
        'SaveDialog
        '
        '
        'ReportDocument
        '
        '
        'PreviewDialog
        '
        Me.Sizer.SetAutoResize(Me.PreviewDialog, True)
        Me.PreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PreviewDialog.Enabled = True
        Me.PreviewDialog.Icon = CType(resources.GetObject("prwVisualizador.Icon"), System.Drawing.Icon)
        Me.PreviewDialog.Name = "prwVisualizador"
        Me.PreviewDialog.Visible = False
        '
        'PrinterDialog
        '
        Me.PrinterDialog.UseEXDialog = True
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        Me.Sizer.SetAutoResize(Me, True)
        '
        'ReportForm8
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1087, 662)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.ToolBar)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "cm"
        Me.Text = "Pesquisar Conta Movimento"
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents ExitButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ShowViewerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents DataGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ReportDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents PreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrinterDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DirectPrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
End Class
