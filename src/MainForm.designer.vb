<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
    Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
    Me.PreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
    Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
    Me.ExitButton = New System.Windows.Forms.ToolStripButton()
    Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
    Me.DeleteButton = New System.Windows.Forms.ToolStripButton()
    Me.ViewButton = New System.Windows.Forms.ToolStripButton()
    Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
    Me.PrintSplitButton = New System.Windows.Forms.ToolStripSplitButton()
    Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator()
    Me.HelpToolButton = New System.Windows.Forms.ToolStripButton()
    Me.DataGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
    Me.PrintDialog = New System.Windows.Forms.PrintDialog()
    Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
    CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainToolStrip.SuspendLayout()
    CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Sizer
    '
    Me.Sizer.ResizeFonts = False
    Me.Sizer.SetAutoResize(Me.PreviewDialog, True)
    '
    'PreviewDialog
    '
    Me.PreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.PreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.PreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
    Me.PreviewDialog.Enabled = True
    Me.PreviewDialog.Icon = CType(resources.GetObject("PreviewDialog.Icon"), System.Drawing.Icon)
    Me.PreviewDialog.Name = "PreviewDialog"
    Me.PreviewDialog.Visible = False
    '
    'MainToolStrip
    '
    Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitButton, Me.FirstSeparator, Me.DeleteButton, Me.ViewButton, Me.SecondSeparator, Me.PrintSplitButton, Me.ThirdSeparator, Me.HelpToolButton})
    Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
    Me.MainToolStrip.Name = "MainToolStrip"
    Me.MainToolStrip.Size = New System.Drawing.Size(453, 31)
    Me.MainToolStrip.TabIndex = 0
    Me.MainToolStrip.Text = "MainToolStrip"
    '
    'ExitButton
    '
    Me.ExitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ExitButton.Image = CType(resources.GetObject("ExitButton.Image"), System.Drawing.Image)
    Me.ExitButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.ExitButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ExitButton.Name = "ExitButton"
    Me.ExitButton.Size = New System.Drawing.Size(28, 28)
    Me.ExitButton.Text = "Fechar"
    Me.ExitButton.ToolTipText = "Fecha o Calículo"
    '
    'FirstSeparator
    '
    Me.FirstSeparator.Name = "FirstSeparator"
    Me.FirstSeparator.Size = New System.Drawing.Size(6, 31)
    '
    'DeleteButton
    '
    Me.DeleteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.DeleteButton.Image = CType(resources.GetObject("DeleteButton.Image"), System.Drawing.Image)
    Me.DeleteButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.DeleteButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.DeleteButton.Name = "DeleteButton"
    Me.DeleteButton.Size = New System.Drawing.Size(28, 28)
    Me.DeleteButton.Text = "Imprimir"
    Me.DeleteButton.ToolTipText = "Imprimir Registro"
    '
    'ViewButton
    '
    Me.ViewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ViewButton.Image = CType(resources.GetObject("ViewButton.Image"), System.Drawing.Image)
    Me.ViewButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.ViewButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ViewButton.Name = "ViewButton"
    Me.ViewButton.Size = New System.Drawing.Size(28, 28)
    Me.ViewButton.Text = "Impr. Form"
    Me.ViewButton.ToolTipText = "Imprimir Formulário"
    '
    'SecondSeparator
    '
    Me.SecondSeparator.Name = "SecondSeparator"
    Me.SecondSeparator.Size = New System.Drawing.Size(6, 31)
    '
    'PrintSplitButton
    '
    Me.PrintSplitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.PrintSplitButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.PrintPreviewMenuItem, Me.PrintMenuItem})
    Me.PrintSplitButton.Image = CType(resources.GetObject("PrintSplitButton.Image"), System.Drawing.Image)
    Me.PrintSplitButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.PrintSplitButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.PrintSplitButton.Name = "PrintSplitButton"
    Me.PrintSplitButton.Size = New System.Drawing.Size(40, 28)
    Me.PrintSplitButton.Text = StringResources.GetString(587015710)
    Me.PrintSplitButton.ToolTipText = StringResources.GetString(587015925)
    '
    'OpenMenuItem
    '
    Me.OpenMenuItem.Name = "OpenMenuItem"
    Me.OpenMenuItem.Size = New System.Drawing.Size(196, 22)
    Me.OpenMenuItem.Text = StringResources.GetString(587021662)
    '
    'PrintPreviewMenuItem
    '
    Me.PrintPreviewMenuItem.Name = "PrintPreviewMenuItem"
    Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(196, 22)
    Me.PrintPreviewMenuItem.Text = StringResources.GetString(587021592)
    '
    'PrintMenuItem
    '
    Me.PrintMenuItem.Name = "PrintMenuItem"
    Me.PrintMenuItem.Size = New System.Drawing.Size(196, 22)
    Me.PrintMenuItem.Text = StringResources.GetString(587022187)
    '
    'ThirdSeparator
    '
    Me.ThirdSeparator.Name = "ThirdSeparator"
    Me.ThirdSeparator.Size = New System.Drawing.Size(6, 31)
    '
    'HelpToolButton
    '
    Me.HelpToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.HelpToolButton.Image = CType(resources.GetObject("HelpToolButton.Image"), System.Drawing.Image)
    Me.HelpToolButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.HelpToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.HelpToolButton.Name = "HelpToolButton"
    Me.HelpToolButton.Size = New System.Drawing.Size(28, 28)
    Me.HelpToolButton.Text = "Ajuda"
    Me.HelpToolButton.ToolTipText = "Ajuda"
    '
    'DataGrid
    '
    Me.DataGrid.AllowEditing = False
    Me.DataGrid.BackColor = System.Drawing.Color.Linen
    Me.DataGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
    Me.DataGrid.ColumnInfo = resources.GetString("DataGrid.ColumnInfo")
    Me.DataGrid.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DataGrid.Location = New System.Drawing.Point(13, 58)
    Me.DataGrid.Name = "DataGrid"
    Me.DataGrid.Rows.Count = 1
    Me.DataGrid.Rows.DefaultSize = 19
    Me.DataGrid.Rows.MinSize = 20
    Me.DataGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
    Me.DataGrid.Size = New System.Drawing.Size(428, 407)
    Me.DataGrid.StyleInfo = resources.GetString("DataGrid.StyleInfo")
    Me.DataGrid.TabIndex = 1
    '
    'PrintDialog
    '
    Me.PrintDialog.UseEXDialog = True
    '
    'PrintDocument
    '
    '
    'MainForm
    '
    Me.Sizer.SetAutoResize(Me, True)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.ClientSize = New System.Drawing.Size(453, 477)
    Me.Controls.Add(Me.DataGrid)
    Me.Controls.Add(Me.MainToolStrip)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "MainForm"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Ajuda"
    CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainToolStrip.ResumeLayout(False)
    Me.MainToolStrip.PerformLayout()
    CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
  Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
  Friend WithEvents ExitButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents DeleteButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents ViewButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents HelpToolButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
  Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
  Friend WithEvents DataGrid As C1.Win.C1FlexGrid.C1FlexGrid
  Friend WithEvents PrintSplitButton As ToolStripSplitButton
  Friend WithEvents OpenMenuItem As ToolStripMenuItem
  Friend WithEvents PrintPreviewMenuItem As ToolStripMenuItem
  Friend WithEvents PrintMenuItem As ToolStripMenuItem
  Friend WithEvents PreviewDialog As System.Windows.Forms.PrintPreviewDialog
End Class
