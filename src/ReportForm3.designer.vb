Partial Class ReportForm3
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm3))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.RefreshButton = New System.Windows.Forms.ToolStripButton
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.C1SizerLight1 = New C1.Win.C1Sizer.C1SizerLight(Me._components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.C1FlexGrid2 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.C1NumericEdit1 = New C1.Win.C1Input.C1NumericEdit
        Me.C1Combo1 = New C1.Win.C1List.C1Combo
        Me.Label1 = New System.Windows.Forms.Label
        Me.C1FlexGrid3 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.HeaderLabel = New System.Windows.Forms.Label
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.Grid = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoLabel = New System.Windows.Forms.Label
        Me.OkButton = New System.Windows.Forms.Button
        Me.AmountLabel = New System.Windows.Forms.Label
        Me.UnitLabel = New System.Windows.Forms.Label
        Me.C1NumericEdit2 = New C1.Win.C1Input.C1NumericEdit
        Me.PageCombo = New C1.Win.C1List.C1Combo
        Me.ComboLabel = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.FooterLabel = New System.Windows.Forms.Label
        Me.ToolStrip1.SuspendLayout()
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.C1NumericEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Combo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu.SuspendLayout()
        CType(Me.C1NumericEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PageCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.RefreshButton, Me.ThirdSeparator, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripDropDownButton1, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.ToolStripSeparator3, Me.ToolStripButton5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1087, 25)
        Me.ToolStrip1.TabIndex = 22
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "btnAdd"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Novo (Ctrl N)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'RefreshButton
        '
        Me.RefreshButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefreshButton.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.RefreshButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshButton.Name = "btnDelete"
        Me.RefreshButton.Size = New System.Drawing.Size(23, 22)
        Me.RefreshButton.Text = "ToolStripButton2"
        Me.RefreshButton.ToolTipText = "Excluir (Ctrl K)"
        '
        'ThirdSeparator
        '
        Me.ThirdSeparator.Name = "ToolStripSeparator1"
        Me.ThirdSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "btnEdit"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton1"
        Me.ToolStripButton2.ToolTipText = "Editar (Ctrl E)"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "btnRefresh"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton1"
        Me.ToolStripButton3.ToolTipText = "Actualizar Lista"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "btnPrint"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton1.Text = "Imprimir"
        Me.ToolStripDropDownButton1.ToolTipText = "Imprimir (Ctrl P)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "btnPreview"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItem1.Text = "Vista previa página"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "btnPrinter"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItem2.Text = "Directamente"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "btnSection"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItem3.Text = "Imprimir página en uso"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "btnExcel"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ToolStripButton1"
        Me.ToolStripButton4.ToolTipText = "Exportar Excel (Crtl X)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "btnClose"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "ToolStripButton2"
        Me.ToolStripButton5.ToolTipText = "Salir (Ctrl S)"
        '
        'PrintPreviewDialog1
        '
        Me.C1SizerLight1.SetAutoResize(Me.PrintPreviewDialog1, True)
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("prtDialog.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "prtDialog"
        Me.PrintPreviewDialog1.Visible = False
        '
        'C1SizerLight1
        '
        Me.C1SizerLight1.ResizeFonts = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.SecondSeparator, Me.ExportMenuItem, Me.ToolStripMenuItem6, Me.ToolStripSeparator4, Me.ToolStripMenuItem7, Me.ToolStripSeparator5, Me.ToolStripMenuItem8})
        Me.ContextMenuStrip1.Name = "cmnuDescription"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(234, 154)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "mnuAdd"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem4.Text = "Editar (Ctrl E)"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "mnuEdit"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem5.Text = "Actualizar Lista"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "ToolStripSeparator11"
        Me.SecondSeparator.Size = New System.Drawing.Size(230, 6)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "mnuCopyClip"
        Me.ExportMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ExportMenuItem.Text = "Excluir (Ctrl K)"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "mnuCopyData"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem6.Text = "Imprimir página en uso"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(230, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "mnuExcel"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem7.Text = "Exportar Excel (Crtl X)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(230, 6)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "mnuFind"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem8.Text = "Novo (Ctrl N)"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.C1FlexGrid1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.C1FlexGrid2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.C1NumericEdit1)
        Me.Panel1.Controls.Add(Me.C1Combo1)
        Me.Panel1.Location = New System.Drawing.Point(86, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 272)
        Me.Panel1.TabIndex = 25
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowEditing = False
        Me.C1FlexGrid1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1FlexGrid1.AutoClipboard = True
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("ListaContaListas.ColumnInfo")
        Me.C1FlexGrid1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGrid1.Location = New System.Drawing.Point(41, 61)
        Me.C1FlexGrid1.Name = "ListaContaListas"
        Me.C1FlexGrid1.Rows.Count = 1
        Me.C1FlexGrid1.Rows.DefaultSize = 18
        Me.C1FlexGrid1.Rows.MinSize = 21
        Me.C1FlexGrid1.Size = New System.Drawing.Size(528, 182)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("ListaContaListas.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 49
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ToolStrip2)
        Me.Panel2.Location = New System.Drawing.Point(613, 21)
        Me.Panel2.Name = "Panel10"
        Me.Panel2.Size = New System.Drawing.Size(261, 30)
        Me.Panel2.TabIndex = 53
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(261, 25)
        Me.ToolStrip2.TabIndex = 23
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("btnAddTransf.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton1"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton1"
        Me.ToolStripButton6.ToolTipText = "Novo (Shif+Ctrl+N)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("btnDeleteTransf.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "btnDeleteTransf"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "ToolStripButton1"
        Me.ToolStripButton7.ToolTipText = "Excluir (Shift+Ctrl+K)"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("btnEditTransf.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "Imprimir"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ToolStripButton1"
        Me.ToolStripButton8.ToolTipText = "Editar (Shift +  Ctrl E)"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("btnRefreshTransf.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "btnRefreshTransf"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ToolStripButton1"
        Me.ToolStripButton9.ToolTipText = "Actualizar Lista"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(313, 247)
        Me.Label5.Name = "Label13"
        Me.Label5.Size = New System.Drawing.Size(84, 15)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Último Gasto €"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(422, 246)
        Me.Label6.Name = "Label27"
        Me.Label6.Size = New System.Drawing.Size(147, 20)
        Me.Label6.TabIndex = 51
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1FlexGrid2
        '
        Me.C1FlexGrid2.ColumnInfo = StringResources.GetString(587026074)
        Me.C1FlexGrid2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.C1FlexGrid2.Location = New System.Drawing.Point(613, 57)
        Me.C1FlexGrid2.Name = "PEditDareParaste"
        Me.C1FlexGrid2.Rows.Count = 12
        Me.C1FlexGrid2.Rows.DefaultSize = 17
        Me.C1FlexGrid2.Rows.Fixed = 0
        Me.C1FlexGrid2.Size = New System.Drawing.Size(261, 209)
        Me.C1FlexGrid2.TabIndex = 50
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripSeparator7, Me.ToolStripMenuItem11})
        Me.ContextMenuStrip2.Name = "cmnuDescription"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(239, 76)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "mnuCopyExtr"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem9.Text = "Nueva Transferência"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "mnuAddTransf"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem10.Text = "Editar último movimiento"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(235, 6)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "mnuEditTransf"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem11.Text = "Actualizar Lista"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(610, 5)
        Me.Label4.Name = "Label10"
        Me.Label4.Size = New System.Drawing.Size(162, 13)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Extracto mês anterior pagador "
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(485, 21)
        Me.Button1.Name = "NewMes"
        Me.Button1.Size = New System.Drawing.Size(84, 25)
        Me.Button1.TabIndex = 46
        Me.Button1.Text = "Nuevo mes"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(367, 9)
        Me.Label2.Name = "Label6"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Cuentas listas"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 7)
        Me.Label3.Name = "Label7"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Saldo €"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C1NumericEdit1
        '
        Me.C1NumericEdit1.AutoSize = False
        Me.C1NumericEdit1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1NumericEdit1.Calculator.DisplayFormat = "#,##0.00;-1.000"
        Me.C1NumericEdit1.Enabled = False
        Me.C1NumericEdit1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit1.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
        Me.C1NumericEdit1.Location = New System.Drawing.Point(367, 23)
        Me.C1NumericEdit1.MaximumSize = New System.Drawing.Size(200, 21)
        Me.C1NumericEdit1.MinimumSize = New System.Drawing.Size(0, 21)
        Me.C1NumericEdit1.Name = "TxtSaldo"
        Me.C1NumericEdit1.NullText = "0,00"
        Me.C1NumericEdit1.Size = New System.Drawing.Size(112, 21)
        Me.C1NumericEdit1.TabIndex = 45
        Me.C1NumericEdit1.Tag = Nothing
        Me.C1NumericEdit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit1.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.C1NumericEdit1.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.C1NumericEdit1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1Combo1
        '
        Me.C1Combo1.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Combo1.AllowColSelect = True
        Me.C1Combo1.AllowSort = False
        Me.C1Combo1.Caption = "Combo_Membro"
        Me.C1Combo1.CaptionHeight = 20
        Me.C1Combo1.CaptionVisible = False
        Me.C1Combo1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Combo1.ColumnCaptionHeight = 20
        Me.C1Combo1.ColumnFooterHeight = 20
        Me.C1Combo1.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1Combo1.ContentHeight = 16
        Me.C1Combo1.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1Combo1.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Combo1.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Combo1.EditorFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Combo1.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Combo1.EditorHeight = 16
        Me.C1Combo1.EmptyRows = True
        Me.C1Combo1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Combo1.Images.Add(CType(resources.GetObject("Combo_Mes.Images"), System.Drawing.Image))
        Me.C1Combo1.ItemHeight = 20
        Me.C1Combo1.LimitToList = True
        Me.C1Combo1.Location = New System.Drawing.Point(41, 23)
        Me.C1Combo1.MatchEntryTimeout = CType(2000, Long)
        Me.C1Combo1.MaxDropDownItems = CType(10, Short)
        Me.C1Combo1.MaximumSize = New System.Drawing.Size(400, 21)
        Me.C1Combo1.MaxLength = 32767
        Me.C1Combo1.MinimumSize = New System.Drawing.Size(0, 21)
        Me.C1Combo1.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Combo1.Name = "Combo_Membro"
        Me.C1Combo1.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.C1Combo1.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Combo1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Combo1.ScrollTips = True
        Me.C1Combo1.Size = New System.Drawing.Size(320, 21)
        Me.C1Combo1.TabIndex = 44
        Me.C1Combo1.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.C1Combo1.PropBag = resources.GetString("Combo_Mes.PropBag")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(117, 39)
        Me.Label1.Name = "Label8"
        Me.Label1.Size = New System.Drawing.Size(114, 22)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "MOVIMIENTOS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'C1FlexGrid3
        '
        Me.C1FlexGrid3.AllowEditing = False
        Me.C1FlexGrid3.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1FlexGrid3.AutoClipboard = True
        Me.C1FlexGrid3.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid3.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.C1FlexGrid3.ColumnInfo = resources.GetString("Lista.ColumnInfo")
        Me.C1FlexGrid3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.C1FlexGrid3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGrid3.Location = New System.Drawing.Point(41, 66)
        Me.C1FlexGrid3.Name = "Lista"
        Me.C1FlexGrid3.Rows.Count = 1
        Me.C1FlexGrid3.Rows.DefaultSize = 18
        Me.C1FlexGrid3.Rows.MinSize = 21
        Me.C1FlexGrid3.Size = New System.Drawing.Size(528, 182)
        Me.C1FlexGrid3.StyleInfo = resources.GetString("Lista.StyleInfo")
        Me.C1FlexGrid3.TabIndex = 49
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.C1FlexGrid3)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.HeaderLabel)
        Me.Panel3.Controls.Add(Me.TitleLabel)
        Me.Panel3.Controls.Add(Me.Grid)
        Me.Panel3.Controls.Add(Me.InfoLabel)
        Me.Panel3.Controls.Add(Me.OkButton)
        Me.Panel3.Controls.Add(Me.AmountLabel)
        Me.Panel3.Controls.Add(Me.UnitLabel)
        Me.Panel3.Controls.Add(Me.C1NumericEdit2)
        Me.Panel3.Controls.Add(Me.PageCombo)
        Me.Panel3.Location = New System.Drawing.Point(86, 362)
        Me.Panel3.Name = "PCabBusqueda"
        Me.Panel3.Size = New System.Drawing.Size(928, 276)
        Me.Panel3.TabIndex = 27
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ToolStrip3)
        Me.Panel4.Location = New System.Drawing.Point(613, 26)
        Me.Panel4.Name = "PPanelEdicion"
        Me.Panel4.Size = New System.Drawing.Size(261, 30)
        Me.Panel4.TabIndex = 53
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton10, Me.ToolStripSeparator8, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton13})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(261, 25)
        Me.ToolStrip3.TabIndex = 23
        Me.ToolStrip3.Text = "ToolStrip2"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "btnSave"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "ToolStripButton1"
        Me.ToolStripButton10.ToolTipText = "Novo (Shif+Ctrl+N)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "btnCancel"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "ToolStripButton1"
        Me.ToolStripButton11.ToolTipText = "Excluir (Shift+Ctrl+K)"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("btnDelete1.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "btnDelete1"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "ToolStripButton1"
        Me.ToolStripButton12.ToolTipText = "Editar (Shift +  Ctrl E)"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("btnDareParas.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "btnDareParas"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "ToolStripButton1"
        Me.ToolStripButton13.ToolTipText = "Actualizar Lista"
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.Location = New System.Drawing.Point(313, 252)
        Me.HeaderLabel.Name = "Label28"
        Me.HeaderLabel.Size = New System.Drawing.Size(75, 15)
        Me.HeaderLabel.TabIndex = 52
        Me.HeaderLabel.Text = "Despesas mês €"
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.White
        Me.TitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(422, 251)
        Me.TitleLabel.Name = StringResources.GetString(587024978)
        Me.TitleLabel.Size = New System.Drawing.Size(147, 20)
        Me.TitleLabel.TabIndex = 51
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Grid
        '
        Me.Grid.ColumnInfo = StringResources.GetString(587026074)
        Me.Grid.ContextMenuStrip = Me.ContextMenu
        Me.Grid.Location = New System.Drawing.Point(613, 62)
        Me.Grid.Name = StringResources.GetString(587024935)
        Me.Grid.Rows.Count = 12
        Me.Grid.Rows.DefaultSize = 17
        Me.Grid.Rows.Fixed = 0
        Me.Grid.Size = New System.Drawing.Size(261, 209)
        Me.Grid.TabIndex = 50
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.PasteMenuItem, Me.FirstSeparator, Me.DeleteMenuItem})
        Me.ContextMenu.Name = "cmnuDescription"
        Me.ContextMenu.Size = New System.Drawing.Size(239, 76)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "mnuDareParaste"
        Me.CopyMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.CopyMenuItem.Text = "Nueva Transferência"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "mnuDeleteDespesa"
        Me.PasteMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.PasteMenuItem.Text = "Editar último movimiento"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "ToolStripSeparator10"
        Me.FirstSeparator.Size = New System.Drawing.Size(235, 6)
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = "mnuEditValsUSD"
        Me.DeleteMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.DeleteMenuItem.Text = "Actualizar Lista"
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Location = New System.Drawing.Point(610, 10)
        Me.InfoLabel.Name = "Label5"
        Me.InfoLabel.Size = New System.Drawing.Size(162, 13)
        Me.InfoLabel.TabIndex = 49
        Me.InfoLabel.Text = "Extracto mês anterior pagador "
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(485, 26)
        Me.OkButton.Name = "ButExcluirDesp"
        Me.OkButton.Size = New System.Drawing.Size(84, 25)
        Me.OkButton.TabIndex = 46
        Me.OkButton.Text = "Nuevo mes"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Location = New System.Drawing.Point(367, 14)
        Me.AmountLabel.Name = "Label4"
        Me.AmountLabel.Size = New System.Drawing.Size(71, 13)
        Me.AmountLabel.TabIndex = 47
        Me.AmountLabel.Text = "Cuentas listas"
        Me.AmountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Location = New System.Drawing.Point(40, 12)
        Me.UnitLabel.Name = "Label1"
        Me.UnitLabel.Size = New System.Drawing.Size(41, 13)
        Me.UnitLabel.TabIndex = 46
        Me.UnitLabel.Text = "Saldo €"
        Me.UnitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C1NumericEdit2
        '
        Me.C1NumericEdit2.AutoSize = False
        Me.C1NumericEdit2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1NumericEdit2.Calculator.DisplayFormat = "#,##0.00;-1.000"
        Me.C1NumericEdit2.Enabled = False
        Me.C1NumericEdit2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit2.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
        Me.C1NumericEdit2.Location = New System.Drawing.Point(367, 28)
        Me.C1NumericEdit2.MaximumSize = New System.Drawing.Size(200, 21)
        Me.C1NumericEdit2.MinimumSize = New System.Drawing.Size(0, 21)
        Me.C1NumericEdit2.Name = "txtDareParaQtaUSD"
        Me.C1NumericEdit2.NullText = "0,00"
        Me.C1NumericEdit2.Size = New System.Drawing.Size(112, 21)
        Me.C1NumericEdit2.TabIndex = 45
        Me.C1NumericEdit2.Tag = Nothing
        Me.C1NumericEdit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit2.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.C1NumericEdit2.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.C1NumericEdit2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'PageCombo
        '
        Me.PageCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.PageCombo.AllowColSelect = True
        Me.PageCombo.AllowSort = False
        Me.PageCombo.Caption = "Combo_Membro"
        Me.PageCombo.CaptionHeight = 20
        Me.PageCombo.CaptionVisible = False
        Me.PageCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.PageCombo.ColumnCaptionHeight = 20
        Me.PageCombo.ColumnFooterHeight = 20
        Me.PageCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.PageCombo.ContentHeight = 16
        Me.PageCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.PageCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.PageCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.PageCombo.EditorFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.PageCombo.EditorHeight = 16
        Me.PageCombo.EmptyRows = True
        Me.PageCombo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageCombo.Images.Add(CType(resources.GetObject("ComboDesc.Images"), System.Drawing.Image))
        Me.PageCombo.ItemHeight = 20
        Me.PageCombo.LimitToList = True
        Me.PageCombo.Location = New System.Drawing.Point(41, 28)
        Me.PageCombo.MatchEntryTimeout = CType(2000, Long)
        Me.PageCombo.MaxDropDownItems = CType(10, Short)
        Me.PageCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.PageCombo.MaxLength = 32767
        Me.PageCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.PageCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.PageCombo.Name = "Combo_Membro"
        Me.PageCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.PageCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.PageCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.PageCombo.ScrollTips = True
        Me.PageCombo.Size = New System.Drawing.Size(320, 21)
        Me.PageCombo.TabIndex = 44
        Me.PageCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.PageCombo.PropBag = resources.GetString("ComboDesc.PropBag")
        '
        'ComboLabel
        '
        Me.ComboLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ComboLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboLabel.Location = New System.Drawing.Point(117, 345)
        Me.ComboLabel.Name = "Label12"
        Me.ComboLabel.Size = New System.Drawing.Size(114, 22)
        Me.ComboLabel.TabIndex = 28
        Me.ComboLabel.Text = "GASTOS"
        Me.ComboLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StatusLabel
        '
        Me.StatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StatusLabel.Location = New System.Drawing.Point(320, 30)
        Me.StatusLabel.Name = "Label3"
        Me.StatusLabel.Size = New System.Drawing.Size(336, 19)
        Me.StatusLabel.TabIndex = 29
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FooterLabel.ForeColor = System.Drawing.SystemColors.MenuText
        Me.FooterLabel.Location = New System.Drawing.Point(317, 16)
        Me.FooterLabel.Name = "Label2"
        Me.FooterLabel.Size = New System.Drawing.Size(50, 14)
        Me.FooterLabel.TabIndex = 30
        Me.FooterLabel.Text = "Ultimo"
        Me.FooterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FooterLabel.Visible = False
        '
        'ReportForm3
        '
        Me.C1SizerLight1.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1087, 665)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.FooterLabel)
        Me.Controls.Add(Me.ComboLabel)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Cuentas"
        Me.Text = "PContaCasa"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.C1NumericEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Combo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu.ResumeLayout(False)
        CType(Me.C1NumericEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PageCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
