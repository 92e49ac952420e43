<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MonthlyComparisonForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MonthlyComparisonForm))
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YearLabel = New System.Windows.Forms.Label()
        Me.MonthLabel = New System.Windows.Forms.Label()
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.CloseButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportButton = New System.Windows.Forms.ToolStripButton()
        Me.MoreDropDown = New System.Windows.Forms.ToolStripDropDownButton()
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolbarSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarSeparatorThree = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.PeriodLabel = New System.Windows.Forms.Label()
        Me.ReportPrintDialog = New System.Windows.Forms.PrintDialog()
        Me.ExportFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.LayoutSizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.PreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.ReportDocument = New System.Drawing.Printing.PrintDocument()
        Me.AllMonthsRadio = New System.Windows.Forms.RadioButton()
        Me.CustomRangeRadio = New System.Windows.Forms.RadioButton()
        Me.cbomeso = New System.Windows.Forms.ComboBox()
        Me.ToMonthBox = New System.Windows.Forms.ComboBox()
        Me.GenerateButton = New System.Windows.Forms.Button()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.ToolBar.SuspendLayout()
        CType(Me.LayoutSizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowEditing = False
        Me.C1FlexGrid1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1FlexGrid1.AutoClipboard = True
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.C1FlexGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("C1FlexGrid1.ColumnInfo")
        Me.C1FlexGrid1.ContextMenuStrip = Me.GridContextMenu
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGrid1.Location = New System.Drawing.Point(71, 100)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 1
        Me.C1FlexGrid1.Rows.DefaultSize = 20
        Me.C1FlexGrid1.Rows.MinSize = 21
        Me.C1FlexGrid1.Size = New System.Drawing.Size(939, 549)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 36
        Me.C1FlexGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyContextItem, Me.ExportContextItem, Me.PrintContextItem, Me.MenuSeparatorOne, Me.OpenContextItem, Me.MenuSeparatorTwo, Me.CloseContextItem})
        Me.GridContextMenu.Name = "ContextMenuStrip1"
        Me.GridContextMenu.Size = New System.Drawing.Size(229, 126)
        '
        'CopyContextItem
        '
        Me.CopyContextItem.Name = "CopyToolStripMenuItem"
        Me.CopyContextItem.Size = New System.Drawing.Size(228, 22)
        Me.CopyContextItem.Text = "Copiar para Clipboard"
        '
        'ExportContextItem
        '
        Me.ExportContextItem.Name = "PrintPreviewToolStripMenuItem"
        Me.ExportContextItem.Size = New System.Drawing.Size(228, 22)
        Me.ExportContextItem.Text = "Antevisualizar Impressão"
        '
        'PrintContextItem
        '
        Me.PrintContextItem.Name = "PrintToolStripMenuItem"
        Me.PrintContextItem.Size = New System.Drawing.Size(228, 22)
        Me.PrintContextItem.Text = "Imprimir"
        '
        'MenuSeparatorOne
        '
        Me.MenuSeparatorOne.Name = "ToolStripSeparator4"
        Me.MenuSeparatorOne.Size = New System.Drawing.Size(225, 6)
        '
        'OpenContextItem
        '
        Me.OpenContextItem.Name = "SalvarComoExcelToolStripMenuItem"
        Me.OpenContextItem.Size = New System.Drawing.Size(228, 22)
        Me.OpenContextItem.Text = "Salvar como Ficheiro Excel"
        '
        'MenuSeparatorTwo
        '
        Me.MenuSeparatorTwo.Name = "ToolStripSeparator2"
        Me.MenuSeparatorTwo.Size = New System.Drawing.Size(225, 6)
        '
        'CloseContextItem
        '
        Me.CloseContextItem.Name = "AbrirDocumentoToolStripMenuItem"
        Me.CloseContextItem.Size = New System.Drawing.Size(228, 22)
        Me.CloseContextItem.Text = "Abrir Documento Relacionado"
        '
        'YearLabel
        '
        Me.YearLabel.AutoSize = True
        Me.YearLabel.Location = New System.Drawing.Point(351, 71)
        Me.YearLabel.Name = "LblEExit"
        Me.YearLabel.Size = New System.Drawing.Size(35, 13)
        Me.YearLabel.TabIndex = 38
        Me.YearLabel.Text = "Label5"
        '
        'MonthLabel
        '
        Me.MonthLabel.AutoSize = True
        Me.MonthLabel.Location = New System.Drawing.Point(172, 71)
        Me.MonthLabel.Name = "lknomecategoria"
        Me.MonthLabel.Size = New System.Drawing.Size(38, 13)
        Me.MonthLabel.TabIndex = 37
        Me.MonthLabel.Text = "label1"
        '
        'ToolBar
        '
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseButton, Me.ToolbarSeparatorOne, Me.CopyButton, Me.ExportButton, Me.MoreDropDown, Me.ToolbarSeparatorTwo, Me.OpenButton, Me.ToolbarSeparatorThree, Me.HelpButton})
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolStrip1"
        Me.ToolBar.Size = New System.Drawing.Size(1084, 25)
        Me.ToolBar.TabIndex = 33
        Me.ToolBar.Text = "ToolStrip1"
        '
        'CloseButton
        '
        Me.CloseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CloseButton.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.CloseButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseButton.Name = "ToolStripButton1"
        Me.CloseButton.Size = New System.Drawing.Size(23, 22)
        Me.CloseButton.Text = "Label1"
        Me.CloseButton.ToolTipText = "Abrir Documento Relacionado"
        '
        'ToolbarSeparatorOne
        '
        Me.ToolbarSeparatorOne.Name = "ToolStripSeparator1"
        Me.ToolbarSeparatorOne.Size = New System.Drawing.Size(6, 25)
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = CType(resources.GetObject("btnnovo.Image"), System.Drawing.Image)
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = "btnnovo"
        Me.CopyButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyButton.Text = "Label1"
        Me.CopyButton.ToolTipText = "Copiar para Clipboard"
        '
        'ExportButton
        '
        Me.ExportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportButton.Image = CType(resources.GetObject("btnedit.Image"), System.Drawing.Image)
        Me.ExportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportButton.Name = "btnedit"
        Me.ExportButton.Size = New System.Drawing.Size(23, 22)
        Me.ExportButton.Text = "Label1"
        Me.ExportButton.ToolTipText = "Editar"
        '
        'MoreDropDown
        '
        Me.MoreDropDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoreDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsMenuItem, Me.PreviewMenuItem, Me.PrintMenuItem})
        Me.MoreDropDown.Image = CType(resources.GetObject("btnsavePM.Image"), System.Drawing.Image)
        Me.MoreDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoreDropDown.Name = "btnsavePM"
        Me.MoreDropDown.Size = New System.Drawing.Size(29, 22)
        Me.MoreDropDown.Text = "Guardar como"
        Me.MoreDropDown.ToolTipText = "Guardar o Documento "
        '
        'OptionsMenuItem
        '
        Me.OptionsMenuItem.Name = "WordMenu"
        Me.OptionsMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.OptionsMenuItem.Text = "Word..."
        '
        'PreviewMenuItem
        '
        Me.PreviewMenuItem.Name = "ExcelMenu"
        Me.PreviewMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PreviewMenuItem.Text = "Excel..."
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PDFMenu"
        Me.PrintMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintMenuItem.Text = "Imprimir"
        '
        'ToolbarSeparatorTwo
        '
        Me.ToolbarSeparatorTwo.Name = "ToolStripSeparator3"
        Me.ToolbarSeparatorTwo.Size = New System.Drawing.Size(6, 25)
        '
        'OpenButton
        '
        Me.OpenButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenButton.Image = CType(resources.GetObject("BtnPreview.Image"), System.Drawing.Image)
        Me.OpenButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenButton.Name = "BtnPreview"
        Me.OpenButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenButton.Text = "Label1"
        Me.OpenButton.ToolTipText = "Visualizar"
        '
        'ToolbarSeparatorThree
        '
        Me.ToolbarSeparatorThree.Name = "ToolStripSeparator5"
        Me.ToolbarSeparatorThree.Size = New System.Drawing.Size(6, 25)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = "btnPrint"
        Me.HelpButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpButton.Text = "Imprimir"
        Me.HelpButton.ToolTipText = "Imprimir"
        '
        'StatusLabel
        '
        Me.StatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusLabel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StatusLabel.Location = New System.Drawing.Point(775, 63)
        Me.StatusLabel.Name = "Label1"
        Me.StatusLabel.Size = New System.Drawing.Size(235, 21)
        Me.StatusLabel.TabIndex = 39
        '
        'PeriodLabel
        '
        Me.PeriodLabel.AutoSize = True
        Me.PeriodLabel.Location = New System.Drawing.Point(725, 67)
        Me.PeriodLabel.Name = "Label2"
        Me.PeriodLabel.Size = New System.Drawing.Size(44, 13)
        Me.PeriodLabel.TabIndex = 40
        Me.PeriodLabel.Text = "Label0"
        '
        'ReportPrintDialog
        '
        Me.ReportPrintDialog.UseEXDialog = True
        '
        'LayoutSizer
        '
        Me.LayoutSizer.ResizeFonts = False
        Me.LayoutSizer.SetAutoResize(Me.PreviewDialog, True)
        '
        'PreviewDialog
        '
        Me.PreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PreviewDialog.Enabled = True
        Me.PreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PreviewDialog.Name = "PrintPreviewDialog1"
        Me.PreviewDialog.Visible = False
        '
        'AllMonthsRadio
        '
        Me.AllMonthsRadio.AutoSize = True
        Me.AllMonthsRadio.Checked = True
        Me.AllMonthsRadio.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllMonthsRadio.Location = New System.Drawing.Point(71, 41)
        Me.AllMonthsRadio.Name = "RadioButton1"
        Me.AllMonthsRadio.Size = New System.Drawing.Size(59, 20)
        Me.AllMonthsRadio.TabIndex = 42
        Me.AllMonthsRadio.TabStop = True
        Me.AllMonthsRadio.Text = "Todo"
        Me.AllMonthsRadio.UseVisualStyleBackColor = True
        '
        'CustomRangeRadio
        '
        Me.CustomRangeRadio.AutoSize = True
        Me.CustomRangeRadio.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomRangeRadio.Location = New System.Drawing.Point(71, 67)
        Me.CustomRangeRadio.Name = "RadioButton2"
        Me.CustomRangeRadio.Size = New System.Drawing.Size(75, 20)
        Me.CustomRangeRadio.TabIndex = 43
        Me.CustomRangeRadio.Text = "Período"
        Me.CustomRangeRadio.UseVisualStyleBackColor = True
        '
        'cbomeso
        '
        Me.cbomeso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomeso.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbomeso.FormattingEnabled = True
        Me.cbomeso.Items.AddRange(New Object() {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"})
        Me.cbomeso.Location = New System.Drawing.Point(216, 63)
        Me.cbomeso.Name = "cbomeso"
        Me.cbomeso.Size = New System.Drawing.Size(121, 23)
        Me.cbomeso.TabIndex = 44
        '
        'ToMonthBox
        '
        Me.ToMonthBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToMonthBox.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToMonthBox.FormattingEnabled = True
        Me.ToMonthBox.Items.AddRange(New Object() {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"})
        Me.ToMonthBox.Location = New System.Drawing.Point(392, 63)
        Me.ToMonthBox.Name = "cboano"
        Me.ToMonthBox.Size = New System.Drawing.Size(121, 23)
        Me.ToMonthBox.TabIndex = 45
        '
        'GenerateButton
        '
        Me.GenerateButton.BackColor = System.Drawing.SystemColors.Control
        Me.GenerateButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GenerateButton.Location = New System.Drawing.Point(544, 61)
        Me.GenerateButton.Name = "btncancel"
        Me.GenerateButton.Size = New System.Drawing.Size(75, 25)
        Me.GenerateButton.TabIndex = 46
        Me.GenerateButton.Text = "Gerar"
        Me.GenerateButton.UseVisualStyleBackColor = False
        '
        'MonthlyComparisonForm
        '
        Me.LayoutSizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.GenerateButton)
        Me.Controls.Add(Me.ToMonthBox)
        Me.Controls.Add(Me.cbomeso)
        Me.Controls.Add(Me.CustomRangeRadio)
        Me.Controls.Add(Me.AllMonthsRadio)
        Me.Controls.Add(Me.PeriodLabel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.C1FlexGrid1)
        Me.Controls.Add(Me.YearLabel)
        Me.Controls.Add(Me.MonthLabel)
        Me.Controls.Add(Me.ToolBar)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmABIPD_print"
        Me.Text = "Activo Vs Passivo por designações por períodos"
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        CType(Me.LayoutSizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents YearLabel As System.Windows.Forms.Label
    Friend WithEvents MonthLabel As System.Windows.Forms.Label
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MoreDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSeparatorThree As System.Windows.Forms.ToolStripSeparator
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents PeriodLabel As System.Windows.Forms.Label
    Friend WithEvents ReportPrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents ExportFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayoutSizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ReportDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents AllMonthsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CustomRangeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents cbomeso As System.Windows.Forms.ComboBox
    Friend WithEvents ToMonthBox As System.Windows.Forms.ComboBox
    Friend WithEvents GenerateButton As System.Windows.Forms.Button
    Friend WithEvents PreviewDialog As System.Windows.Forms.PrintPreviewDialog
End Class
