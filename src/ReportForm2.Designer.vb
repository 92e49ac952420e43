<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class ReportForm2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm2))
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.CloseButton = New System.Windows.Forms.ToolStripButton()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintDropDown = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ListMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.EditButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteButton = New System.Windows.Forms.ToolStripButton()
        Me.SearchButton = New System.Windows.Forms.ToolStripButton()
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.ItemCombo = New C1.Win.C1List.C1Combo()
        Me.SelectorLabel = New System.Windows.Forms.Label()
        Me.EndDateEdit = New C1.Win.C1Input.C1DateEdit()
        Me.EndDateLabel = New C1.Win.C1Input.C1Label()
        Me.StartDateLabel = New C1.Win.C1Input.C1Label()
        Me.StartDateEdit = New C1.Win.C1Input.C1DateEdit()
        Me.DataGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintGridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveUnselectedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeepSelectedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.PrintSetupDialog = New System.Windows.Forms.PrintDialog()
        Me.ReportDocument = New System.Drawing.Printing.PrintDocument()
        Me.PreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.TotalCaptionLabel = New C1.Win.C1Input.C1Label()
        Me.TotalLabel = New C1.Win.C1Input.C1Label()
        Me.ApplyButton = New C1.Win.C1Input.C1Button()
        Me.BalanceLabel = New C1.Win.C1Input.C1Label()
        Me.BalanceCaptionLabel = New C1.Win.C1Input.C1Label()
        Me.ReportButton = New System.Windows.Forms.ToolStripButton()
        Me.MainToolStrip.SuspendLayout()
        CType(Me.ItemCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.TotalCaptionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BalanceLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BalanceCaptionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseButton, Me.FirstSeparator, Me.CopyButton, Me.ExportButton, Me.PrintDropDown, Me.SecondSeparator, Me.EditButton, Me.DeleteButton, Me.SearchButton, Me.ReportButton, Me.HelpSeparator, Me.HelpButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Size = New System.Drawing.Size(1084, 25)
        Me.MainToolStrip.TabIndex = 1
        Me.MainToolStrip.Text = "MainToolStrip"
        '
        'CloseButton
        '
        Me.CloseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CloseButton.Image = CType(resources.GetObject("CloseButton.Image"), System.Drawing.Image)
        Me.CloseButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(23, 22)
        Me.CloseButton.Text = "ReportButton"
        Me.CloseButton.ToolTipText = "Sair"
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
        Me.CopyButton.Text = "ReportButton"
        Me.CopyButton.ToolTipText = "Copiar"
        '
        'ExportButton
        '
        Me.ExportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportButton.Image = CType(resources.GetObject("ExportButton.Image"), System.Drawing.Image)
        Me.ExportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(23, 22)
        Me.ExportButton.Text = "ReportButton"
        Me.ExportButton.ToolTipText = "Exportar"
        '
        'PrintDropDown
        '
        Me.PrintDropDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListMenuItem, Me.PreviewMenuItem, Me.PrintMenuItem})
        Me.PrintDropDown.Image = CType(resources.GetObject("PrintDropDown.Image"), System.Drawing.Image)
        Me.PrintDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintDropDown.Name = "PrintDropDown"
        Me.PrintDropDown.Size = New System.Drawing.Size(29, 22)
        Me.PrintDropDown.Text = "Impressão"
        Me.PrintDropDown.ToolTipText = "Opções de impressão"
        '
        'ListMenuItem
        '
        Me.ListMenuItem.Name = "ListMenuItem"
        Me.ListMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ListMenuItem.Text = "Fichas de análise mensais"
        '
        'PreviewMenuItem
        '
        Me.PreviewMenuItem.Name = "PreviewMenuItem"
        Me.PreviewMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.PreviewMenuItem.Text = "Visualizar Prévia"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.PrintMenuItem.Text = "Imprimir"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "SecondSeparator"
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'EditButton
        '
        Me.EditButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditButton.Image = CType(resources.GetObject("EditButton.Image"), System.Drawing.Image)
        Me.EditButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(23, 22)
        Me.EditButton.Text = "ReportButton"
        Me.EditButton.ToolTipText = "Editar"
        '
        'DeleteButton
        '
        Me.DeleteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteButton.Image = CType(resources.GetObject("DeleteButton.Image"), System.Drawing.Image)
        Me.DeleteButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(23, 22)
        Me.DeleteButton.Text = "Eliminar movimento"
        Me.DeleteButton.ToolTipText = "Eliminar"
        '
        'SearchButton
        '
        Me.SearchButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SearchButton.Image = CType(resources.GetObject("SearchButton.Image"), System.Drawing.Image)
        Me.SearchButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(23, 22)
        Me.SearchButton.Text = "Pesquisar"
        Me.SearchButton.ToolTipText = "Pesquisar movimentos"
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
        Me.HelpButton.Text = "Ajuda"
        Me.HelpButton.ToolTipText = "Mostrar ajuda"
        '
        'ItemCombo
        '
        Me.ItemCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ItemCombo.AllowColSelect = True
        Me.ItemCombo.AllowSort = False
        Me.ItemCombo.Caption = "ItemCombo"
        Me.ItemCombo.CaptionHeight = 20
        Me.ItemCombo.CaptionVisible = False
        Me.ItemCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ItemCombo.ColumnCaptionHeight = 20
        Me.ItemCombo.ColumnFooterHeight = 20
        Me.ItemCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.ItemCombo.ContentHeight = 16
        Me.ItemCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.ItemCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.ItemCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.ItemCombo.EditorFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ItemCombo.EditorHeight = 16
        Me.ItemCombo.EmptyRows = True
        Me.ItemCombo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCombo.Images.Add(CType(resources.GetObject("ItemCombo.Images"), System.Drawing.Image))
        Me.ItemCombo.ItemHeight = 20
        Me.ItemCombo.LimitToList = True
        Me.ItemCombo.Location = New System.Drawing.Point(22, 52)
        Me.ItemCombo.MatchEntryTimeout = CType(2000, Long)
        Me.ItemCombo.MaxDropDownItems = CType(10, Short)
        Me.ItemCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.ItemCombo.MaxLength = 32767
        Me.ItemCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ItemCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ItemCombo.Name = "ItemCombo"
        Me.ItemCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.ItemCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.ItemCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ItemCombo.ScrollTips = True
        Me.ItemCombo.Size = New System.Drawing.Size(306, 21)
        Me.ItemCombo.TabIndex = 8
        Me.ItemCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.ItemCombo.PropBag = resources.GetString("ItemCombo.PropBag")
        '
        'SelectorLabel
        '
        Me.SelectorLabel.AutoSize = True
        Me.SelectorLabel.Location = New System.Drawing.Point(19, 38)
        Me.SelectorLabel.Name = "SelectorLabel"
        Me.SelectorLabel.Size = New System.Drawing.Size(41, 13)
        Me.SelectorLabel.TabIndex = 11
        Me.SelectorLabel.Text = "MLBMES"
        '
        'EndDateEdit
        '
        Me.EndDateEdit.AutoSize = False
        Me.EndDateEdit.Calendar.ClearText = "Limpar"
        Me.EndDateEdit.Calendar.TodayText = "Hoje"
        Me.EndDateEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDateEdit.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.EndDateEdit.Location = New System.Drawing.Point(253, 79)
        Me.EndDateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.EndDateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.EndDateEdit.Name = "EndDateEdit"
        Me.EndDateEdit.PostValidation.ErrorMessage = "Data fora do intervalo permitido"
        Me.EndDateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.CaseSensitive
        Me.EndDateEdit.Size = New System.Drawing.Size(124, 21)
        Me.EndDateEdit.TabIndex = 15
        Me.EndDateEdit.Tag = Nothing
        Me.EndDateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.EndDateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'EndDateLabel
        '
        Me.EndDateLabel.AutoSize = True
        Me.EndDateLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDateLabel.Location = New System.Drawing.Point(203, 82)
        Me.EndDateLabel.Name = "EndDateLabel"
        Me.EndDateLabel.Size = New System.Drawing.Size(61, 15)
        Me.EndDateLabel.TabIndex = 14
        Me.EndDateLabel.Tag = Nothing
        Me.EndDateLabel.Text = "EndDateLabel"
        Me.EndDateLabel.TextDetached = True
        '
        'StartDateLabel
        '
        Me.StartDateLabel.AutoSize = True
        Me.StartDateLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDateLabel.Location = New System.Drawing.Point(24, 82)
        Me.StartDateLabel.Name = "StartDateLabel"
        Me.StartDateLabel.Size = New System.Drawing.Size(61, 15)
        Me.StartDateLabel.TabIndex = 13
        Me.StartDateLabel.Tag = Nothing
        Me.StartDateLabel.Text = "StartDateLabel"
        Me.StartDateLabel.TextDetached = True
        '
        'StartDateEdit
        '
        Me.StartDateEdit.AutoSize = False
        Me.StartDateEdit.Calendar.ClearText = "Limpar"
        Me.StartDateEdit.Calendar.TodayText = "Hoje"
        Me.StartDateEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDateEdit.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.StartDateEdit.Location = New System.Drawing.Point(73, 79)
        Me.StartDateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.StartDateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.StartDateEdit.Name = "StartDateEdit"
        Me.StartDateEdit.PostValidation.ErrorMessage = "Data fora do intervalo permitido"
        Me.StartDateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.CaseSensitive
        Me.StartDateEdit.Size = New System.Drawing.Size(124, 21)
        Me.StartDateEdit.TabIndex = 12
        Me.StartDateEdit.Tag = Nothing
        Me.StartDateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.StartDateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'DataGrid
        '
        Me.DataGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.DataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid.AutoClipboard = True
        Me.DataGrid.BackColor = System.Drawing.Color.Cornsilk
        Me.DataGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.DataGrid.ColumnInfo = resources.GetString("DataGrid.ColumnInfo")
        Me.DataGrid.ContextMenuStrip = Me.GridContextMenu
        Me.DataGrid.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid.Location = New System.Drawing.Point(22, 106)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.Rows.Count = 1
        Me.DataGrid.Rows.DefaultSize = 20
        Me.DataGrid.Rows.MinSize = 21
        Me.DataGrid.Size = New System.Drawing.Size(1043, 544)
        Me.DataGrid.StyleInfo = resources.GetString("DataGrid.StyleInfo")
        Me.DataGrid.TabIndex = 16
        Me.DataGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.System
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.ExportMenuItem, Me.PrintGridMenuItem, Me.GridSeparatorOne, Me.PrintMenuSeparator, Me.PrintMenu, Me.EditMenuItem, Me.DeleteMenuItem, Me.SearchMenuItem, Me.GridSeparatorTwo, Me.CloseMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(191, 198)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.CopyMenuItem.Text = "Copiar"
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ExportMenuItem.Text = "Exportar para"
        '
        'PrintGridMenuItem
        '
        Me.PrintGridMenuItem.Name = "PrintGridMenuItem"
        Me.PrintGridMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PrintGridMenuItem.Text = "Imprimir"
        '
        'GridSeparatorOne
        '
        Me.GridSeparatorOne.Name = "GridSeparatorOne"
        Me.GridSeparatorOne.Size = New System.Drawing.Size(187, 6)
        '
        'PrintMenuSeparator
        '
        Me.PrintMenuSeparator.Name = "PrintMenuSeparator"
        Me.PrintMenuSeparator.Size = New System.Drawing.Size(187, 6)
        '
        'PrintMenu
        '
        Me.PrintMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveUnselectedMenuItem, Me.KeepSelectedMenuItem, Me.ShowAllMenuItem})
        Me.PrintMenu.Name = "PrintMenu"
        Me.PrintMenu.Size = New System.Drawing.Size(190, 22)
        Me.PrintMenu.Text = "Seleção"
        '
        'RemoveUnselectedMenuItem
        '
        Me.RemoveUnselectedMenuItem.Name = "RemoveUnselectedMenuItem"
        Me.RemoveUnselectedMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.RemoveUnselectedMenuItem.Text = "Desbloquear"
        '
        'KeepSelectedMenuItem
        '
        Me.KeepSelectedMenuItem.Name = "KeepSelectedMenuItem"
        Me.KeepSelectedMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.KeepSelectedMenuItem.Text = "Bloquear"
        '
        'ShowAllMenuItem
        '
        Me.ShowAllMenuItem.Name = "ShowAllMenuItem"
        Me.ShowAllMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ShowAllMenuItem.Text = "Todos"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = "EditMenuItem"
        Me.EditMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.EditMenuItem.Text = "Editar"
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = "DeleteMenuItem"
        Me.DeleteMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DeleteMenuItem.Text = "Eliminar"
        '
        'SearchMenuItem
        '
        Me.SearchMenuItem.Name = "SearchMenuItem"
        Me.SearchMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SearchMenuItem.Text = "Pesquisar"
        '
        'GridSeparatorTwo
        '
        Me.GridSeparatorTwo.Name = "GridSeparatorTwo"
        Me.GridSeparatorTwo.Size = New System.Drawing.Size(187, 6)
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = "CloseMenuItem"
        Me.CloseMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.CloseMenuItem.Text = "Sair"
        '
        'PrintSetupDialog
        '
        Me.PrintSetupDialog.UseEXDialog = True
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
        'TotalCaptionLabel
        '
        Me.TotalCaptionLabel.AutoSize = True
        Me.TotalCaptionLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalCaptionLabel.Location = New System.Drawing.Point(383, 82)
        Me.TotalCaptionLabel.Name = "TotalCaptionLabel"
        Me.TotalCaptionLabel.Size = New System.Drawing.Size(42, 15)
        Me.TotalCaptionLabel.TabIndex = 17
        Me.TotalCaptionLabel.Tag = Nothing
        Me.TotalCaptionLabel.Text = "Saldo"
        Me.TotalCaptionLabel.TextDetached = True
        '
        'TotalLabel
        '
        Me.TotalLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.TotalLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel.ForeColor = System.Drawing.Color.Black
        Me.TotalLabel.Location = New System.Drawing.Point(431, 79)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(115, 21)
        Me.TotalLabel.TabIndex = 18
        Me.TotalLabel.Tag = Nothing
        Me.TotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TotalLabel.TextDetached = True
        Me.TotalLabel.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.TotalLabel.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ApplyButton
        '
        Me.ApplyButton.Image = CType(resources.GetObject("ApplyButton.Image"), System.Drawing.Image)
        Me.ApplyButton.Location = New System.Drawing.Point(334, 52)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(44, 22)
        Me.ApplyButton.TabIndex = 35
        Me.ApplyButton.UseVisualStyleBackColor = True
        Me.ApplyButton.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'BalanceLabel
        '
        Me.BalanceLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.BalanceLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BalanceLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceLabel.ForeColor = System.Drawing.Color.Black
        Me.BalanceLabel.Location = New System.Drawing.Point(684, 79)
        Me.BalanceLabel.Name = "BalanceLabel"
        Me.BalanceLabel.Size = New System.Drawing.Size(115, 21)
        Me.BalanceLabel.TabIndex = 37
        Me.BalanceLabel.Tag = Nothing
        Me.BalanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BalanceLabel.TextDetached = True
        Me.BalanceLabel.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.BalanceLabel.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'BalanceCaptionLabel
        '
        Me.BalanceCaptionLabel.AutoSize = True
        Me.BalanceCaptionLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceCaptionLabel.Location = New System.Drawing.Point(562, 81)
        Me.BalanceCaptionLabel.Name = "BalanceCaptionLabel"
        Me.BalanceCaptionLabel.Size = New System.Drawing.Size(116, 15)
        Me.BalanceCaptionLabel.TabIndex = 36
        Me.BalanceCaptionLabel.Tag = Nothing
        Me.BalanceCaptionLabel.Text = "Gastos do período"
        Me.BalanceCaptionLabel.TextDetached = True
        '
        'ReportButton
        '
        Me.ReportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ReportButton.Image = CType(resources.GetObject("ReportButton.Image"), System.Drawing.Image)
        Me.ReportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReportButton.Name = "ReportButton"
        Me.ReportButton.Size = New System.Drawing.Size(23, 22)
        Me.ReportButton.Text = "ReportButton"
        Me.ReportButton.ToolTipText = "Relatório"
        '
        'ReportForm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.BalanceLabel)
        Me.Controls.Add(Me.BalanceCaptionLabel)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.TotalLabel)
        Me.Controls.Add(Me.TotalCaptionLabel)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.EndDateEdit)
        Me.Controls.Add(Me.EndDateLabel)
        Me.Controls.Add(Me.StartDateLabel)
        Me.Controls.Add(Me.StartDateEdit)
        Me.Controls.Add(Me.SelectorLabel)
        Me.Controls.Add(Me.ItemCombo)
        Me.Controls.Add(Me.MainToolStrip)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportForm2"
        Me.Text = "Análise de Gastos do Cartão"
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        CType(Me.ItemCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.TotalCaptionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BalanceLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BalanceCaptionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SearchButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpSeparator As System.Windows.Forms.ToolStripSeparator
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ItemCombo As C1.Win.C1List.C1Combo
    Friend WithEvents SelectorLabel As System.Windows.Forms.Label
    Friend WithEvents EndDateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents EndDateLabel As C1.Win.C1Input.C1Label
    Friend WithEvents StartDateLabel As C1.Win.C1Input.C1Label
    Friend WithEvents StartDateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents DataGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintSetupDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents ReportDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents PreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintGridMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalCaptionLabel As C1.Win.C1Input.C1Label
    Friend WithEvents TotalLabel As C1.Win.C1Input.C1Label
    Friend WithEvents ApplyButton As C1.Win.C1Input.C1Button
    Friend WithEvents BalanceLabel As C1.Win.C1Input.C1Label
    Friend WithEvents BalanceCaptionLabel As C1.Win.C1Input.C1Label
    Friend WithEvents PrintMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveUnselectedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeepSelectedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportButton As System.Windows.Forms.ToolStripButton
End Class
