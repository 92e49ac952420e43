<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordListForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordListForm))
        Me.RecordGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.CloseButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddButton = New System.Windows.Forms.ToolStripButton()
        Me.ViewButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintSplitButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.RecordGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.ToolBar.SuspendLayout()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RecordGrid
        '
        Me.RecordGrid.BackColor = System.Drawing.Color.PapayaWhip
        Me.RecordGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.RecordGrid.ColumnInfo = resources.GetString("FgHist.ColumnInfo")
        Me.RecordGrid.ContextMenuStrip = Me.GridContextMenu
        Me.RecordGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordGrid.Location = New System.Drawing.Point(12, 51)
        Me.RecordGrid.Name = "FgHist"
        Me.RecordGrid.Rows.Count = 1
        Me.RecordGrid.Rows.DefaultSize = 19
        Me.RecordGrid.Rows.MinSize = 20
        Me.RecordGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.RecordGrid.Size = New System.Drawing.Size(595, 358)
        Me.RecordGrid.StyleInfo = resources.GetString("FgHist.StyleInfo")
        Me.RecordGrid.TabIndex = 10
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewMenuItem, Me.DeleteMenuItem})
        Me.GridContextMenu.Name = "ContextMenuStrip1"
        Me.GridContextMenu.Size = New System.Drawing.Size(156, 48)
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.Name = "MarcarLeituraToolStripMenuItem"
        Me.ViewMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ViewMenuItem.Text = "Marcar Leitura..."
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = "RemoverLeituraToolStripMenuItem"
        Me.DeleteMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.DeleteMenuItem.Text = "Remover Leitura"
        '
        'ToolBar
        '
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseButton, Me.ToolBarSeparator1, Me.AddButton, Me.ViewButton, Me.ToolBarSeparator2, Me.PrintSplitButton, Me.ToolBarSeparator3, Me.HelpButton})
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolStrip1"
        Me.ToolBar.Size = New System.Drawing.Size(619, 31)
        Me.ToolBar.TabIndex = 15
        Me.ToolBar.Text = "ToolStrip1"
        '
        'CloseButton
        '
        Me.CloseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CloseButton.Image = CType(resources.GetObject("AtualizarToolStripButton.Image"), System.Drawing.Image)
        Me.CloseButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CloseButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseButton.Name = "AtualizarToolStripButton"
        Me.CloseButton.Size = New System.Drawing.Size(28, 28)
        Me.CloseButton.Text = "Atualizar"
        Me.CloseButton.ToolTipText = "Atualizar Lista de cedências"
        '
        'ToolBarSeparator1
        '
        Me.ToolBarSeparator1.Name = "ToolStripSeparator1"
        Me.ToolBarSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'AddButton
        '
        Me.AddButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddButton.Image = CType(resources.GetObject("AdicionarToolStripButton.Image"), System.Drawing.Image)
        Me.AddButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AddButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddButton.Name = "AdicionarToolStripButton"
        Me.AddButton.Size = New System.Drawing.Size(28, 28)
        Me.AddButton.Text = "Acrescentar"
        Me.AddButton.ToolTipText = "Adicionar/Marcar Leitura"
        '
        'ViewButton
        '
        Me.ViewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ViewButton.Image = CType(resources.GetObject("ConsultarToolStripButton.Image"), System.Drawing.Image)
        Me.ViewButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ViewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ViewButton.Name = "ConsultarToolStripButton"
        Me.ViewButton.Size = New System.Drawing.Size(28, 28)
        Me.ViewButton.Text = "Consultar"
        Me.ViewButton.ToolTipText = "Consultar Entrega..."
        '
        'ToolBarSeparator2
        '
        Me.ToolBarSeparator2.Name = "ToolStripSeparator2"
        Me.ToolBarSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'PrintSplitButton
        '
        Me.PrintSplitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintSplitButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.PrintPreviewMenuItem, Me.PrintMenuItem})
        Me.PrintSplitButton.Image = CType(resources.GetObject("ImprimirSplitButton.Image"), System.Drawing.Image)
        Me.PrintSplitButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PrintSplitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintSplitButton.Name = "ImprimirSplitButton"
        Me.PrintSplitButton.Size = New System.Drawing.Size(40, 28)
        Me.PrintSplitButton.Text = "Print"
        Me.PrintSplitButton.ToolTipText = "Imprimir o Histórico de um empréstimo"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "AvisoMIToolStripMenuItem"
        Me.OpenMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.OpenMenuItem.Text = "Avisos de Cedência"
        '
        'PrintPreviewMenuItem
        '
        Me.PrintPreviewMenuItem.Name = "ResumoMIToolStripMenuItem"
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintPreviewMenuItem.Text = "Resumo de Cedências"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "GreficoToolStripMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintMenuItem.Text = "Gráfico de Cedências-Total"
        '
        'ToolBarSeparator3
        '
        Me.ToolBarSeparator3.Name = "ToolStripSeparator3"
        Me.ToolBarSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject("AjudaToolStripButton.Image"), System.Drawing.Image)
        Me.HelpButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = "AjudaToolStripButton"
        Me.HelpButton.Size = New System.Drawing.Size(28, 28)
        Me.HelpButton.Text = "Ajuda"
        Me.HelpButton.ToolTipText = StringResources.GetString(587005977)
        '
        'PrintPreviewDialog
        '
        Me.Sizer.SetAutoResize(Me.PrintPreviewDialog, True)
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("printPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = "printPreviewDialog1"
        Me.PrintPreviewDialog.Visible = False
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'PrintDocument
        '
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        Me.Sizer.SetAutoResize(Me, True)
        '
        'RecordListForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(619, 421)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.RecordGrid)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Cedinte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Empréstimos dados- Histórico de Empréstimos"
        CType(Me.RecordGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RecordGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ViewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintSplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
End Class
