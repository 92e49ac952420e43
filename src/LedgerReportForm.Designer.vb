<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LedgerReportForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LedgerReportForm))
        Me.ReportGrid = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextCopyItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextExportItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextPrintItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextFirstSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ContextSortCodeItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSortNameItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextOpenDetailItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSecondSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ContextExitItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToLabel = New System.Windows.Forms.Label
        Me.FromLabel = New System.Windows.Forms.Label
        Me.ToDateEdit = New C1.Win.C1Input.C1DateEdit
        Me.FromDateEdit = New C1.Win.C1Input.C1DateEdit
        Me.AccountLabel = New System.Windows.Forms.Label
        Me.AccountCombo = New C1.Win.C1List.C1Combo
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Me.ToolBar = New System.Windows.Forms.ToolStrip
        Me.ExitButton = New System.Windows.Forms.ToolStripButton
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.CopyButton = New System.Windows.Forms.ToolStripButton
        Me.ExportButton = New System.Windows.Forms.ToolStripButton
        Me.PrintDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.OpenFormMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DropDownSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.OpenDetailButton = New System.Windows.Forms.ToolStripButton
        Me.SortCodeButton = New System.Windows.Forms.ToolStripButton
        Me.SortNameButton = New System.Windows.Forms.ToolStripButton
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.HelpButton = New System.Windows.Forms.ToolStripButton
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.PrintSetupDialog = New System.Windows.Forms.PrintDialog
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.SearchButton = New C1.Win.C1Input.C1Button
        CType(Me.ReportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.ToDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'ReportGrid
        '
        Me.ReportGrid.AllowEditing = False
        Me.ReportGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.ReportGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ReportGrid.AutoClipboard = True
        Me.ReportGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.ReportGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.ReportGrid.ColumnInfo = resources.GetString("c1DFC.ColumnInfo")
        Me.ReportGrid.ContextMenuStrip = Me.GridContextMenu
        Me.ReportGrid.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportGrid.Location = New System.Drawing.Point(199, 112)
        Me.ReportGrid.Name = "ReportGrid"
        Me.ReportGrid.Rows.Count = 1
        Me.ReportGrid.Rows.DefaultSize = 18
        Me.ReportGrid.Rows.MinSize = 21
        Me.ReportGrid.Size = New System.Drawing.Size(694, 538)
        Me.ReportGrid.StyleInfo = resources.GetString("c1DFC.StyleInfo")
        Me.ReportGrid.TabIndex = 32
        Me.ReportGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextCopyItem, Me.ContextExportItem, Me.ContextPrintItem, Me.ContextFirstSeparator, Me.ContextSortCodeItem, Me.ContextSortNameItem, Me.ContextOpenDetailItem, Me.ContextSecondSeparator, Me.ContextExitItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(234, 170)
        '
        'ContextCopyItem
        '
        Me.ContextCopyItem.Name = "ContextCopyItem"
        Me.ContextCopyItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextCopyItem.Text = "Exportar Dados"
        '
        'ContextExportItem
        '
        Me.ContextExportItem.Name = "ContextExportItem"
        Me.ContextExportItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextExportItem.Text = "Importar Dados"
        '
        'ContextPrintItem
        '
        Me.ContextPrintItem.Name = "ContextPrintItem"
        Me.ContextPrintItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextPrintItem.Text = "Localizar Lançamento"
        '
        'ContextFirstSeparator
        '
        Me.ContextFirstSeparator.Name = "ContextFirstSeparator"
        Me.ContextFirstSeparator.Size = New System.Drawing.Size(230, 6)
        '
        'ContextSortCodeItem
        '
        Me.ContextSortCodeItem.Name = "ContextSortCodeItem"
        Me.ContextSortCodeItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextSortCodeItem.Text = "Visualizar Lançamentos"
        '
        'ContextSortNameItem
        '
        Me.ContextSortNameItem.Name = "ContextSortNameItem"
        Me.ContextSortNameItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextSortNameItem.Text = "Atualizar Lançamentos"
        '
        'ContextOpenDetailItem
        '
        Me.ContextOpenDetailItem.Name = "ContextOpenDetailItem"
        Me.ContextOpenDetailItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextOpenDetailItem.Text = "Excluir Lançamentos"
        '
        'ContextSecondSeparator
        '
        Me.ContextSecondSeparator.Name = "ContextSecondSeparator"
        Me.ContextSecondSeparator.Size = New System.Drawing.Size(230, 6)
        '
        'ContextExitItem
        '
        Me.ContextExitItem.Name = "ContextExitItem"
        Me.ContextExitItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextExitItem.Text = "Impressão de Fechamento"
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Location = New System.Drawing.Point(371, 79)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(35, 13)
        Me.ToLabel.TabIndex = 34
        Me.ToLabel.Text = "Fim... :"
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Location = New System.Drawing.Point(201, 79)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(38, 13)
        Me.FromLabel.TabIndex = 33
        Me.FromLabel.Text = "Inicio... :"
        '
        'ToDateEdit
        '
        Me.ToDateEdit.AutoSize = False
        Me.ToDateEdit.Calendar.ClearText = ""
        Me.ToDateEdit.Calendar.TodayText = ""
        Me.ToDateEdit.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDateEdit.FormatType = C1.Win.C1Input.FormatTypeEnum.DateFull
        Me.ToDateEdit.Location = New System.Drawing.Point(412, 75)
        Me.ToDateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.ToDateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ToDateEdit.Name = "ToDateEdit"
        Me.ToDateEdit.PostValidation.ErrorMessage = ""
        Me.ToDateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.None
        Me.ToDateEdit.Size = New System.Drawing.Size(121, 21)
        Me.ToDateEdit.TabIndex = 31
        Me.ToDateEdit.Tag = Nothing
        Me.ToDateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.ToDateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'FromDateEdit
        '
        Me.FromDateEdit.AutoSize = False
        Me.FromDateEdit.Calendar.ClearText = ""
        Me.FromDateEdit.Calendar.TodayText = ""
        Me.FromDateEdit.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDateEdit.FormatType = C1.Win.C1Input.FormatTypeEnum.DateFull
        Me.FromDateEdit.Location = New System.Drawing.Point(245, 75)
        Me.FromDateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.FromDateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.FromDateEdit.Name = "FromDateEdit"
        Me.FromDateEdit.PostValidation.ErrorMessage = ""
        Me.FromDateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.None
        Me.FromDateEdit.Size = New System.Drawing.Size(121, 21)
        Me.FromDateEdit.TabIndex = 30
        Me.FromDateEdit.Tag = Nothing
        Me.FromDateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.FromDateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'AccountLabel
        '
        Me.AccountLabel.AutoSize = True
        Me.AccountLabel.Location = New System.Drawing.Point(201, 53)
        Me.AccountLabel.Name = "AccountLabel"
        Me.AccountLabel.Size = New System.Drawing.Size(38, 13)
        Me.AccountLabel.TabIndex = 29
        Me.AccountLabel.Text = "Grupo.:"
        '
        'AccountCombo
        '
        Me.AccountCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.AccountCombo.AllowColSelect = True
        Me.AccountCombo.AllowSort = False
        Me.AccountCombo.Caption = ""
        Me.AccountCombo.CaptionHeight = 20
        Me.AccountCombo.CaptionVisible = False
        Me.AccountCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.AccountCombo.ColumnCaptionHeight = 20
        Me.AccountCombo.ColumnFooterHeight = 20
        Me.AccountCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.AccountCombo.ContentHeight = 16
        Me.AccountCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.AccountCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.AccountCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.AccountCombo.EditorFont = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.AccountCombo.EditorHeight = 16
        Me.AccountCombo.EmptyRows = True
        Me.AccountCombo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountCombo.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.AccountCombo.ItemHeight = 20
        Me.AccountCombo.LimitToList = True
        Me.AccountCombo.Location = New System.Drawing.Point(245, 48)
        Me.AccountCombo.MatchEntryTimeout = CType(2000, Long)
        Me.AccountCombo.MaxDropDownItems = CType(10, Short)
        Me.AccountCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.AccountCombo.MaxLength = 32767
        Me.AccountCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.AccountCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.AccountCombo.Name = "AccountCombo"
        Me.AccountCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.AccountCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.AccountCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.AccountCombo.ScrollTips = True
        Me.AccountCombo.Size = New System.Drawing.Size(238, 21)
        Me.AccountCombo.TabIndex = 28
        Me.AccountCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.AccountCombo.PropBag = resources.GetString("cmbEmpresa.PropBag")
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        Me.Sizer.SetAutoResize(Me.PrintPreviewDialog, True)
        '
        'PrintPreviewDialog
        '
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject(StringResources.GetString(587020824)), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = "PrintPreviewDialog"
        Me.PrintPreviewDialog.Visible = False
        '
        'ToolBar
        '
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitButton, Me.FirstSeparator, Me.CopyButton, Me.ExportButton, Me.PrintDropDownButton, Me.DropDownSeparator, Me.OpenDetailButton, Me.SortCodeButton, Me.SortNameButton, Me.SecondSeparator, Me.HelpButton})
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(1084, 25)
        Me.ToolBar.TabIndex = 53
        Me.ToolBar.Text = "ToolBar"
        '
        'ExitButton
        '
        Me.ExitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitButton.Image = CType(resources.GetObject("tmiImportar.Image"), System.Drawing.Image)
        Me.ExitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(23, 22)
        Me.ExitButton.Text = "Copiar"
        Me.ExitButton.ToolTipText = "Impressão de Fechamento"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "FirstSeparator"
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = CType(resources.GetObject("tmiLocalizar.Image"), System.Drawing.Image)
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyButton.Text = "Copiar"
        Me.CopyButton.ToolTipText = "Exportar Dados"
        '
        'ExportButton
        '
        Me.ExportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportButton.Image = CType(resources.GetObject("tmiVisualizar.Image"), System.Drawing.Image)
        Me.ExportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(23, 22)
        Me.ExportButton.Text = "Copiar"
        Me.ExportButton.ToolTipText = "Localizar Lançamentos"
        '
        'PrintDropDownButton
        '
        Me.PrintDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFormMenuItem, Me.PrintPreviewMenuItem, Me.PrintMenuItem})
        Me.PrintDropDownButton.Image = CType(resources.GetObject("tmiExportar.Image"), System.Drawing.Image)
        Me.PrintDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintDropDownButton.Name = "PrintDropDownButton"
        Me.PrintDropDownButton.Size = New System.Drawing.Size(29, 22)
        Me.PrintDropDownButton.Text = "Exportação"
        Me.PrintDropDownButton.ToolTipText = "Exportação/Importação"
        '
        'OpenFormMenuItem
        '
        Me.OpenFormMenuItem.Name = "OpenFormMenuItem"
        Me.OpenFormMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.OpenFormMenuItem.Text = "Planilha/Texto"
        '
        'PrintPreviewMenuItem
        '
        Me.PrintPreviewMenuItem.Name = "PrintPreviewMenuItem"
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintPreviewMenuItem.Text = "Texto/Planilha"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintMenuItem.Text = "Localizar Lançamento"
        '
        'DropDownSeparator
        '
        Me.DropDownSeparator.Name = "DropDownSeparator"
        Me.DropDownSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'OpenDetailButton
        '
        Me.OpenDetailButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenDetailButton.Image = CType(resources.GetObject("tmiNovo.Image"), System.Drawing.Image)
        Me.OpenDetailButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenDetailButton.Name = "OpenDetailButton"
        Me.OpenDetailButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenDetailButton.Text = "Copiar"
        Me.OpenDetailButton.ToolTipText = "Excluir Lançamentos"
        '
        'SortCodeButton
        '
        Me.SortCodeButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortCodeButton.Image = CType(resources.GetObject("tmiAtualizar.Image"), System.Drawing.Image)
        Me.SortCodeButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortCodeButton.Name = "SortCodeButton"
        Me.SortCodeButton.Size = New System.Drawing.Size(23, 22)
        Me.SortCodeButton.Text = "Abrir"
        '
        'SortNameButton
        '
        Me.SortNameButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortNameButton.Image = CType(resources.GetObject("tmiExcluir.Image"), System.Drawing.Image)
        Me.SortNameButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortNameButton.Name = "SortNameButton"
        Me.SortNameButton.Size = New System.Drawing.Size(23, 22)
        Me.SortNameButton.Text = "Atualizar Lançamentos"
        Me.SortNameButton.ToolTipText = "Atualizar Lançamentos"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "SecondSeparator"
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject("tmiImpressao.Image"), System.Drawing.Image)
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpButton.Text = "Impressão"
        Me.HelpButton.ToolTipText = "Impressão de Fechamento"
        '
        'PrintSetupDialog
        '
        Me.PrintSetupDialog.UseEXDialog = True
        '
        'SearchButton
        '
        Me.SearchButton.Image = CType(resources.GetObject("c1Pesquisa.Image"), System.Drawing.Image)
        Me.SearchButton.Location = New System.Drawing.Point(489, 48)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(44, 22)
        Me.SearchButton.TabIndex = 54
        Me.SearchButton.UseVisualStyleBackColor = True
        Me.SearchButton.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'LedgerReportForm
        '
        Me.Sizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.ReportGrid)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.ToDateEdit)
        Me.Controls.Add(Me.FromDateEdit)
        Me.Controls.Add(Me.AccountLabel)
        Me.Controls.Add(Me.AccountCombo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LedgerReportForm"
        Me.Text = " Visualização do Fluxo de Caixa Híbrido / Direto / Compensado"
        CType(Me.ReportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.ToDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FromDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ReportGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents ToDateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents FromDateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents AccountLabel As System.Windows.Forms.Label
    Friend WithEvents AccountCombo As C1.Win.C1List.C1Combo
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents ExitButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OpenFormMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DropDownSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenDetailButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SortCodeButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SortNameButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintSetupDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextCopyItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextExportItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextPrintItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextFirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextSortCodeItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSortNameItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextOpenDetailItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextExitItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchButton As C1.Win.C1Input.C1Button
End Class
