<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm))
        Me.Grid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextCopyItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSaveItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextPreviewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextOpenItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextExitSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextExitItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ExitButton = New System.Windows.Forms.ToolStripButton()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportDropDown = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ShowFormMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DropDownSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenDetailButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.LayoutSizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SecondaryRangeRadio = New System.Windows.Forms.RadioButton()
        Me.PrimaryRangeRadio = New System.Windows.Forms.RadioButton()
        Me.AllItemsRadio = New System.Windows.Forms.RadioButton()
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.UseRangeCheckBox = New System.Windows.Forms.CheckBox()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.ToDateEdit = New C1.Win.C1Input.C1DateEdit()
        Me.FromDateEdit = New C1.Win.C1Input.C1DateEdit()
        Me.ItemCombo = New C1.Win.C1List.C1Combo()
        Me.SelectItemRadio = New System.Windows.Forms.RadioButton()
        Me.DetailRadio = New System.Windows.Forms.RadioButton()
        Me.RunButton = New System.Windows.Forms.Button()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.LayoutSizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup.SuspendLayout()
        CType(Me.ToDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AllowEditing = False
        Me.Grid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.AutoClipboard = True
        Me.Grid.BackColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.Grid.ColumnInfo = resources.GetString("Grid.ColumnInfo")
        Me.Grid.ContextMenuStrip = Me.GridContextMenu
        Me.Grid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(12, 125)
        Me.Grid.Name = "Grid"
        Me.Grid.Rows.Count = 1
        Me.Grid.Rows.DefaultSize = 18
        Me.Grid.Rows.MinSize = 21
        Me.Grid.Size = New System.Drawing.Size(1063, 534)
        Me.Grid.StyleInfo = resources.GetString("Grid.StyleInfo")
        Me.Grid.TabIndex = 21
        Me.Grid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextCopyItem, Me.ContextSaveItem, Me.ContextPreviewItem, Me.ContextSeparator, Me.ContextOpenItem, Me.ContextExitSeparator, Me.ContextExitItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(234, 126)
        '
        'ContextCopyItem
        '
        Me.ContextCopyItem.Name = "ContextCopyItem"
        Me.ContextCopyItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextCopyItem.Text = "Nuevo"
        '
        'ContextSaveItem
        '
        Me.ContextSaveItem.Name = "ContextSaveItem"
        Me.ContextSaveItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextSaveItem.Text = "Editar"
        '
        'ContextPreviewItem
        '
        Me.ContextPreviewItem.Name = "ContextPreviewItem"
        Me.ContextPreviewItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextPreviewItem.Text = "Eliminar"
        '
        'ContextSeparator
        '
        Me.ContextSeparator.Name = "ContextSeparator"
        Me.ContextSeparator.Size = New System.Drawing.Size(230, 6)
        '
        'ContextOpenItem
        '
        Me.ContextOpenItem.Name = "ContextOpenItem"
        Me.ContextOpenItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextOpenItem.Text = "Copiar al portapapeles"
        '
        'ContextExitSeparator
        '
        Me.ContextExitSeparator.Name = "ContextExitSeparator"
        Me.ContextExitSeparator.Size = New System.Drawing.Size(230, 6)
        '
        'ContextExitItem
        '
        Me.ContextExitItem.Name = "ContextExitItem"
        Me.ContextExitItem.Size = New System.Drawing.Size(233, 22)
        Me.ContextExitItem.Text = "Abrir documento"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitButton, Me.FirstSeparator, Me.CopyButton, Me.SaveButton, Me.ExportDropDown, Me.DropDownSeparator, Me.OpenDetailButton, Me.ToolbarSeparator, Me.HelpButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1087, 25)
        Me.ToolStrip.TabIndex = 20
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ExitButton
        '
        Me.ExitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitButton.Image = CType(resources.GetObject("ExitButton.Image"), System.Drawing.Image)
        Me.ExitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(23, 22)
        Me.ExitButton.Text = "Toolbar"
        Me.ExitButton.ToolTipText = "Copiar al portapapeles"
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
        Me.CopyButton.Text = "Toolbar"
        Me.CopyButton.ToolTipText = "Nuevo"
        '
        'SaveButton
        '
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Image = CType(resources.GetObject("SaveButton.Image"), System.Drawing.Image)
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveButton.Text = "Toolbar"
        Me.SaveButton.ToolTipText = "Abrir documento"
        '
        'ExportDropDown
        '
        Me.ExportDropDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowFormMenuItem, Me.PreviewMenuItem, Me.PrintMenuItem})
        Me.ExportDropDown.Image = CType(resources.GetObject("ExportDropDown.Image"), System.Drawing.Image)
        Me.ExportDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportDropDown.Name = "ExportDropDown"
        Me.ExportDropDown.Size = New System.Drawing.Size(29, 22)
        Me.ExportDropDown.Text = "Eliminar registros"
        Me.ExportDropDown.ToolTipText = "Eliminar documento"
        '
        'ShowFormMenuItem
        '
        Me.ShowFormMenuItem.Name = "ShowFormMenuItem"
        Me.ShowFormMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ShowFormMenuItem.Text = "Eliminar registros"
        '
        'PreviewMenuItem
        '
        Me.PreviewMenuItem.Name = "PreviewMenuItem"
        Me.PreviewMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PreviewMenuItem.Text = "Periodo actual"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintMenuItem.Text = "Todos los períodos"
        '
        'DropDownSeparator
        '
        Me.DropDownSeparator.Name = "DropDownSeparator"
        Me.DropDownSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'OpenDetailButton
        '
        Me.OpenDetailButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenDetailButton.Image = CType(resources.GetObject("OpenDetailButton.Image"), System.Drawing.Image)
        Me.OpenDetailButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenDetailButton.Name = "OpenDetailButton"
        Me.OpenDetailButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenDetailButton.Text = "Toolbar"
        Me.OpenDetailButton.ToolTipText = "Búsqueda"
        '
        'ToolbarSeparator
        '
        Me.ToolbarSeparator.Name = "ToolbarSeparator"
        Me.ToolbarSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject("HelpButton.Image"), System.Drawing.Image)
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpButton.Text = "Ayuda"
        Me.HelpButton.ToolTipText = StringResources.GetString(587005977)
        '
        'PrintPreviewDialog
        '
        Me.LayoutSizer.SetAutoResize(Me.PrintPreviewDialog, True)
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
        'LayoutSizer
        '
        Me.LayoutSizer.ResizeFonts = False
        '
        'SecondaryRangeRadio
        '
        Me.SecondaryRangeRadio.AutoSize = True
        Me.SecondaryRangeRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryRangeRadio.Location = New System.Drawing.Point(12, 63)
        Me.SecondaryRangeRadio.Name = "SecondaryRangeRadio"
        Me.SecondaryRangeRadio.Size = New System.Drawing.Size(62, 19)
        Me.SecondaryRangeRadio.TabIndex = 40
        Me.SecondaryRangeRadio.Text = "Semana"
        Me.SecondaryRangeRadio.UseVisualStyleBackColor = True
        '
        'PrimaryRangeRadio
        '
        Me.PrimaryRangeRadio.AutoSize = True
        Me.PrimaryRangeRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryRangeRadio.Location = New System.Drawing.Point(12, 38)
        Me.PrimaryRangeRadio.Name = "PrimaryRangeRadio"
        Me.PrimaryRangeRadio.Size = New System.Drawing.Size(77, 19)
        Me.PrimaryRangeRadio.TabIndex = 39
        Me.PrimaryRangeRadio.Text = "Quincena"
        Me.PrimaryRangeRadio.UseVisualStyleBackColor = True
        '
        'AllItemsRadio
        '
        Me.AllItemsRadio.AutoSize = True
        Me.AllItemsRadio.Checked = True
        Me.AllItemsRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllItemsRadio.Location = New System.Drawing.Point(12, 88)
        Me.AllItemsRadio.Name = "AllItemsRadio"
        Me.AllItemsRadio.Size = New System.Drawing.Size(125, 19)
        Me.AllItemsRadio.TabIndex = 45
        Me.AllItemsRadio.TabStop = True
        Me.AllItemsRadio.Text = "Período calendario"
        Me.AllItemsRadio.UseVisualStyleBackColor = True
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.UseRangeCheckBox)
        Me.OptionsGroup.Controls.Add(Me.DateLabel)
        Me.OptionsGroup.Controls.Add(Me.ToDateEdit)
        Me.OptionsGroup.Controls.Add(Me.FromDateEdit)
        Me.OptionsGroup.Controls.Add(Me.ItemCombo)
        Me.OptionsGroup.Controls.Add(Me.SelectItemRadio)
        Me.OptionsGroup.Controls.Add(Me.DetailRadio)
        Me.OptionsGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptionsGroup.Location = New System.Drawing.Point(206, 28)
        Me.OptionsGroup.Name = "OptionsGroup"
        Me.OptionsGroup.Size = New System.Drawing.Size(411, 91)
        Me.OptionsGroup.TabIndex = 46
        Me.OptionsGroup.TabStop = False
        '
        'UseRangeCheckBox
        '
        Me.UseRangeCheckBox.AutoSize = True
        Me.UseRangeCheckBox.Checked = True
        Me.UseRangeCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UseRangeCheckBox.Location = New System.Drawing.Point(34, 63)
        Me.UseRangeCheckBox.Name = "UseRangeCheckBox"
        Me.UseRangeCheckBox.Size = New System.Drawing.Size(57, 17)
        Me.UseRangeCheckBox.TabIndex = 49
        Me.UseRangeCheckBox.Text = "Rango"
        Me.UseRangeCheckBox.UseVisualStyleBackColor = True
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.Location = New System.Drawing.Point(226, 63)
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.Size = New System.Drawing.Size(35, 13)
        Me.DateLabel.TabIndex = 48
        Me.DateLabel.Text = "Hasta"
        '
        'ToDateEdit
        '
        Me.ToDateEdit.AutoSize = False
        Me.ToDateEdit.Calendar.ClearText = "&Borrar"
        Me.ToDateEdit.Calendar.TodayText = "&Hoy"
        Me.ToDateEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDateEdit.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.ToDateEdit.Location = New System.Drawing.Point(267, 59)
        Me.ToDateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.ToDateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ToDateEdit.Name = "ToDateEdit"
        Me.ToDateEdit.PostValidation.ErrorMessage = "Fecha incorrecta"
        Me.ToDateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.ErrorMessage
        Me.ToDateEdit.Size = New System.Drawing.Size(123, 21)
        Me.ToDateEdit.TabIndex = 46
        Me.ToDateEdit.Tag = Nothing
        Me.ToDateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.ToDateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'FromDateEdit
        '
        Me.FromDateEdit.AutoSize = False
        Me.FromDateEdit.Calendar.ClearText = "&Borrar"
        Me.FromDateEdit.Calendar.TodayText = "&Hoy"
        Me.FromDateEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDateEdit.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.FromDateEdit.Location = New System.Drawing.Point(97, 59)
        Me.FromDateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.FromDateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.FromDateEdit.Name = "FromDateEdit"
        Me.FromDateEdit.PostValidation.ErrorMessage = "Fecha incorrecta"
        Me.FromDateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.ErrorMessage
        Me.FromDateEdit.Size = New System.Drawing.Size(123, 21)
        Me.FromDateEdit.TabIndex = 45
        Me.FromDateEdit.Tag = Nothing
        Me.FromDateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.FromDateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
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
        Me.ItemCombo.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ItemCombo.EditorHeight = 16
        Me.ItemCombo.EmptyRows = True
        Me.ItemCombo.Enabled = False
        Me.ItemCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCombo.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ItemCombo.ItemHeight = 20
        Me.ItemCombo.LimitToList = True
        Me.ItemCombo.Location = New System.Drawing.Point(97, 31)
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
        Me.ItemCombo.Size = New System.Drawing.Size(293, 21)
        Me.ItemCombo.TabIndex = 43
        Me.ItemCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.ItemCombo.PropBag = resources.GetString("ItemCombo.PropBag")
        '
        'SelectItemRadio
        '
        Me.SelectItemRadio.AutoSize = True
        Me.SelectItemRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectItemRadio.Location = New System.Drawing.Point(6, 33)
        Me.SelectItemRadio.Name = "SelectItemRadio"
        Me.SelectItemRadio.Size = New System.Drawing.Size(74, 19)
        Me.SelectItemRadio.TabIndex = 42
        Me.SelectItemRadio.Text = "Nickname"
        Me.SelectItemRadio.UseVisualStyleBackColor = True
        '
        'DetailRadio
        '
        Me.DetailRadio.AutoSize = True
        Me.DetailRadio.Checked = True
        Me.DetailRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailRadio.Location = New System.Drawing.Point(6, 8)
        Me.DetailRadio.Name = "DetailRadio"
        Me.DetailRadio.Size = New System.Drawing.Size(122, 19)
        Me.DetailRadio.TabIndex = 41
        Me.DetailRadio.TabStop = True
        Me.DetailRadio.Text = "Todos los pagos"
        Me.DetailRadio.UseVisualStyleBackColor = True
        '
        'RunButton
        '
        Me.RunButton.AutoSize = True
        Me.RunButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RunButton.Location = New System.Drawing.Point(639, 81)
        Me.RunButton.Name = "RunButton"
        Me.RunButton.Size = New System.Drawing.Size(87, 26)
        Me.RunButton.TabIndex = 66
        Me.RunButton.Text = "&Actualizar"
        Me.RunButton.UseVisualStyleBackColor = True
        '
        'ReportForm
        '
        Me.LayoutSizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1087, 662)
        Me.Controls.Add(Me.RunButton)
        Me.Controls.Add(Me.OptionsGroup)
        Me.Controls.Add(Me.AllItemsRadio)
        Me.Controls.Add(Me.SecondaryRangeRadio)
        Me.Controls.Add(Me.PrimaryRangeRadio)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.ToolStrip)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportForm"
        Me.Text = "Ranking de transacciones"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.LayoutSizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        CType(Me.ToDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FromDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ExitButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ShowFormMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DropDownSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenDetailButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents LayoutSizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextCopyItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSaveItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextPreviewItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextOpenItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextExitSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextExitItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondaryRangeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PrimaryRangeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents AllItemsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SelectItemRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DetailRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ItemCombo As C1.Win.C1List.C1Combo
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents ToDateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents FromDateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents UseRangeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RunButton As System.Windows.Forms.Button

End Class
