<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemManagerForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal [e] As Boolean)
        Try
            If [e] AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose([e])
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemManagerForm))
        Me.gcuentas = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Cms_Cuentas = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNuevo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBorrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbltitulo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbutonNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbotonEditar = New System.Windows.Forms.ToolStripButton()
        Me.tsbotonGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbotonBorrar = New System.Windows.Forms.ToolStripButton()
        Me.TsbotonImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbotonCerar = New System.Windows.Forms.ToolStripButton()
        Me.lblmenu = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1ComboCat = New C1.Win.C1List.C1Combo()
        Me.gPresupuesto = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Cms_Cuentas2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu_Eliminar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuIngreso = New System.Windows.Forms.ToolStripMenuItem()
        Me.Boton_Agregar = New System.Windows.Forms.Button()
        Me.Boton_Eliminar = New System.Windows.Forms.Button()
        Me.gPresupuestoG = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1ComboGas = New C1.Win.C1List.C1Combo()
        Me.lblgastos = New System.Windows.Forms.Label()
        Me.txtCat = New System.Windows.Forms.TextBox()
        Me.btnAGRe = New System.Windows.Forms.Button()
        Me.sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog2 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        CType(Me.gcuentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Cms_Cuentas.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.C1ComboCat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gPresupuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Cms_Cuentas2.SuspendLayout()
        CType(Me.gPresupuestoG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ComboGas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcuentas
        '
        Me.gcuentas.AllowEditing = False
        Me.gcuentas.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gcuentas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcuentas.AutoClipboard = True
        Me.gcuentas.BackColor = System.Drawing.Color.Azure
        Me.gcuentas.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.gcuentas.ColumnInfo = "9,2,0,0,0,105,Columns:"
        Me.gcuentas.ContextMenuStrip = Me.Cms_Cuentas
        Me.gcuentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcuentas.Location = New System.Drawing.Point(45, 84)
        Me.gcuentas.Name = "gcuentas"
        Me.gcuentas.Rows.Count = 1
        Me.gcuentas.Rows.DefaultSize = 18
        Me.gcuentas.Rows.MinSize = 21
        Me.gcuentas.Size = New System.Drawing.Size(350, 429)
        Me.gcuentas.StyleInfo = resources.GetString("gcuentas.StyleInfo")
        Me.gcuentas.TabIndex = 25
        '
        'Cms_Cuentas
        '
        Me.Cms_Cuentas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNuevo, Me.mnuBorrar})
        Me.Cms_Cuentas.Name = "Cms_Cuentas"
        Me.Cms_Cuentas.Size = New System.Drawing.Size(208, 48)
        '
        'mnuNuevo
        '
        Me.mnuNuevo.Name = "mnuNuevo"
        Me.mnuNuevo.Size = New System.Drawing.Size(207, 22)
        Me.mnuNuevo.Text = "Nueva Categoria"
        '
        'mnuBorrar
        '
        Me.mnuBorrar.Name = "mnuBorrar"
        Me.mnuBorrar.Size = New System.Drawing.Size(207, 22)
        Me.mnuBorrar.Text = "Borrar Categoria"
        '
        'lbltitulo
        '
        Me.lbltitulo.AutoSize = True
        Me.lbltitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitulo.ForeColor = System.Drawing.Color.DimGray
        Me.lbltitulo.Location = New System.Drawing.Point(41, 42)
        Me.lbltitulo.Name = "lbltitulo"
        Me.lbltitulo.Size = New System.Drawing.Size(205, 29)
        Me.lbltitulo.TabIndex = 26
        Me.lbltitulo.Text = "CATEGORIAS"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbutonNuevo, Me.ToolStripSeparator1, Me.tsbotonEditar, Me.tsbotonGrabar, Me.ToolStripSeparator2, Me.tsbotonBorrar, Me.TsbotonImprimir, Me.ToolStripSeparator3, Me.TsbotonCerar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1084, 25)
        Me.ToolStrip1.TabIndex = 27
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbutonNuevo
        '
        Me.tsbutonNuevo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbutonNuevo.Image = CType(resources.GetObject("tsbutonNuevo.Image"), System.Drawing.Image)
        Me.tsbutonNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbutonNuevo.Name = "tsbutonNuevo"
        Me.tsbutonNuevo.Size = New System.Drawing.Size(23, 22)
        Me.tsbutonNuevo.Text = "&Nuevo"
        Me.tsbutonNuevo.ToolTipText = "Nuevo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbotonEditar
        '
        Me.tsbotonEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbotonEditar.Image = CType(resources.GetObject("tsbotonEditar.Image"), System.Drawing.Image)
        Me.tsbotonEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbotonEditar.Name = "tsbotonEditar"
        Me.tsbotonEditar.Size = New System.Drawing.Size(23, 22)
        Me.tsbotonEditar.Text = "&Nuevo"
        Me.tsbotonEditar.ToolTipText = "Nueva Categoria"
        '
        'tsbotonGrabar
        '
        Me.tsbotonGrabar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbotonGrabar.Image = CType(resources.GetObject("tsbotonGrabar.Image"), System.Drawing.Image)
        Me.tsbotonGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbotonGrabar.Name = "tsbotonGrabar"
        Me.tsbotonGrabar.Size = New System.Drawing.Size(23, 22)
        Me.tsbotonGrabar.Text = "&Nuevo"
        Me.tsbotonGrabar.ToolTipText = "Borrar Categoria"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbotonBorrar
        '
        Me.tsbotonBorrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbotonBorrar.Image = CType(resources.GetObject("tsbotonBorrar.Image"), System.Drawing.Image)
        Me.tsbotonBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbotonBorrar.Name = "tsbotonBorrar"
        Me.tsbotonBorrar.Size = New System.Drawing.Size(23, 22)
        Me.tsbotonBorrar.Text = "&Nuevo"
        Me.tsbotonBorrar.ToolTipText = "Borrar"
        '
        'TsbotonImprimir
        '
        Me.TsbotonImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbotonImprimir.Image = CType(resources.GetObject("TsbotonImprimir.Image"), System.Drawing.Image)
        Me.TsbotonImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbotonImprimir.Name = "TsbotonImprimir"
        Me.TsbotonImprimir.Size = New System.Drawing.Size(23, 22)
        Me.TsbotonImprimir.Text = "&Nuevo"
        Me.TsbotonImprimir.ToolTipText = "Imprimir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TsbotonCerar
        '
        Me.TsbotonCerar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbotonCerar.Image = CType(resources.GetObject("TsbotonCerar.Image"), System.Drawing.Image)
        Me.TsbotonCerar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbotonCerar.Name = "TsbotonCerar"
        Me.TsbotonCerar.Size = New System.Drawing.Size(23, 22)
        Me.TsbotonCerar.Text = "&Nuevo"
        Me.TsbotonCerar.ToolTipText = "Cerrar"
        '
        'lblmenu
        '
        Me.lblmenu.AutoSize = True
        Me.lblmenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmenu.ForeColor = System.Drawing.Color.DimGray
        Me.lblmenu.Location = New System.Drawing.Point(451, 42)
        Me.lblmenu.Name = "lblmenu"
        Me.lblmenu.Size = New System.Drawing.Size(195, 29)
        Me.lblmenu.TabIndex = 28
        Me.lblmenu.Text = "PRESUPUESTO"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.PaleGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(451, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 24)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Presupuesto "
        '
        'C1ComboCat
        '
        Me.C1ComboCat.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1ComboCat.AllowColSelect = True
        Me.C1ComboCat.AllowSort = False
        Me.C1ComboCat.Caption = ""
        Me.C1ComboCat.CaptionHeight = 20
        Me.C1ComboCat.CaptionVisible = False
        Me.C1ComboCat.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1ComboCat.ColumnCaptionHeight = 20
        Me.C1ComboCat.ColumnFooterHeight = 20
        Me.C1ComboCat.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1ComboCat.ContentHeight = 16
        Me.C1ComboCat.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1ComboCat.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1ComboCat.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1ComboCat.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1ComboCat.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1ComboCat.EditorHeight = 16
        Me.C1ComboCat.EmptyRows = True
        Me.C1ComboCat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1ComboCat.Images.Add(CType(resources.GetObject("C1ComboCat.Images"), System.Drawing.Image))
        Me.C1ComboCat.ItemHeight = 20
        Me.C1ComboCat.LimitToList = True
        Me.C1ComboCat.Location = New System.Drawing.Point(451, 111)
        Me.C1ComboCat.MatchEntryTimeout = CType(2000, Long)
        Me.C1ComboCat.MaxDropDownItems = CType(10, Short)
        Me.C1ComboCat.MaximumSize = New System.Drawing.Size(400, 21)
        Me.C1ComboCat.MaxLength = 32767
        Me.C1ComboCat.MinimumSize = New System.Drawing.Size(0, 21)
        Me.C1ComboCat.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1ComboCat.Name = "C1ComboCat"
        Me.C1ComboCat.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.C1ComboCat.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1ComboCat.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1ComboCat.ScrollTips = True
        Me.C1ComboCat.Size = New System.Drawing.Size(244, 21)
        Me.C1ComboCat.TabIndex = 30
        Me.C1ComboCat.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.C1ComboCat.PropBag = resources.GetString("C1ComboCat.PropBag")
        '
        'gPresupuesto
        '
        Me.gPresupuesto.AllowEditing = False
        Me.gPresupuesto.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gPresupuesto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gPresupuesto.AutoClipboard = True
        Me.gPresupuesto.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gPresupuesto.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.gPresupuesto.ColumnInfo = "9,1,0,0,0,105,Columns:"
        Me.gPresupuesto.ContextMenuStrip = Me.Cms_Cuentas2
        Me.gPresupuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gPresupuesto.Location = New System.Drawing.Point(701, 112)
        Me.gPresupuesto.Name = "gPresupuesto"
        Me.gPresupuesto.Rows.Count = 1
        Me.gPresupuesto.Rows.DefaultSize = 18
        Me.gPresupuesto.Rows.MinSize = 21
        Me.gPresupuesto.Size = New System.Drawing.Size(335, 206)
        Me.gPresupuesto.StyleInfo = resources.GetString("gPresupuesto.StyleInfo")
        Me.gPresupuesto.TabIndex = 31
        '
        'Cms_Cuentas2
        '
        Me.Cms_Cuentas2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Eliminar, Me.MenuIngreso})
        Me.Cms_Cuentas2.Name = "Cms_Cuentas2"
        Me.Cms_Cuentas2.Size = New System.Drawing.Size(217, 48)
        '
        'Menu_Eliminar
        '
        Me.Menu_Eliminar.Name = "Menu_Eliminar"
        Me.Menu_Eliminar.Size = New System.Drawing.Size(216, 22)
        Me.Menu_Eliminar.Text = "Eliminar"
        '
        'MenuIngreso
        '
        Me.MenuIngreso.Name = "MenuIngreso"
        Me.MenuIngreso.Size = New System.Drawing.Size(216, 22)
        Me.MenuIngreso.Text = "Ir al Detalle Del Presupuesto"
        '
        'Boton_Agregar
        '
        Me.Boton_Agregar.Enabled = False
        Me.Boton_Agregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Agregar.Location = New System.Drawing.Point(451, 139)
        Me.Boton_Agregar.Name = "Boton_Agregar"
        Me.Boton_Agregar.Size = New System.Drawing.Size(114, 25)
        Me.Boton_Agregar.TabIndex = 32
        Me.Boton_Agregar.Text = "&AGREGAR"
        Me.Boton_Agregar.UseVisualStyleBackColor = True
        '
        'Boton_Eliminar
        '
        Me.Boton_Eliminar.Enabled = False
        Me.Boton_Eliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Eliminar.Location = New System.Drawing.Point(451, 387)
        Me.Boton_Eliminar.Name = "Boton_Eliminar"
        Me.Boton_Eliminar.Size = New System.Drawing.Size(114, 25)
        Me.Boton_Eliminar.TabIndex = 36
        Me.Boton_Eliminar.Text = "&AGREGAR"
        Me.Boton_Eliminar.UseVisualStyleBackColor = True
        '
        'gPresupuestoG
        '
        Me.gPresupuestoG.AllowEditing = False
        Me.gPresupuestoG.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gPresupuestoG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gPresupuestoG.AutoClipboard = True
        Me.gPresupuestoG.BackColor = System.Drawing.Color.Linen
        Me.gPresupuestoG.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.gPresupuestoG.ColumnInfo = "9,1,0,0,0,105,Columns:"
        Me.gPresupuestoG.ContextMenuStrip = Me.Cms_Cuentas2
        Me.gPresupuestoG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gPresupuestoG.Location = New System.Drawing.Point(701, 360)
        Me.gPresupuestoG.Name = "gPresupuestoG"
        Me.gPresupuestoG.Rows.Count = 1
        Me.gPresupuestoG.Rows.DefaultSize = 18
        Me.gPresupuestoG.Rows.MinSize = 21
        Me.gPresupuestoG.Size = New System.Drawing.Size(335, 206)
        Me.gPresupuestoG.StyleInfo = resources.GetString("gPresupuestoG.StyleInfo")
        Me.gPresupuestoG.TabIndex = 35
        '
        'C1ComboGas
        '
        Me.C1ComboGas.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1ComboGas.AllowColSelect = True
        Me.C1ComboGas.AllowSort = False
        Me.C1ComboGas.Caption = ""
        Me.C1ComboGas.CaptionHeight = 20
        Me.C1ComboGas.CaptionVisible = False
        Me.C1ComboGas.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1ComboGas.ColumnCaptionHeight = 20
        Me.C1ComboGas.ColumnFooterHeight = 20
        Me.C1ComboGas.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1ComboGas.ContentHeight = 16
        Me.C1ComboGas.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1ComboGas.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1ComboGas.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1ComboGas.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1ComboGas.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1ComboGas.EditorHeight = 16
        Me.C1ComboGas.EmptyRows = True
        Me.C1ComboGas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1ComboGas.Images.Add(CType(resources.GetObject("C1ComboGas.Images"), System.Drawing.Image))
        Me.C1ComboGas.ItemHeight = 20
        Me.C1ComboGas.LimitToList = True
        Me.C1ComboGas.Location = New System.Drawing.Point(451, 359)
        Me.C1ComboGas.MatchEntryTimeout = CType(2000, Long)
        Me.C1ComboGas.MaxDropDownItems = CType(10, Short)
        Me.C1ComboGas.MaximumSize = New System.Drawing.Size(400, 21)
        Me.C1ComboGas.MaxLength = 32767
        Me.C1ComboGas.MinimumSize = New System.Drawing.Size(0, 21)
        Me.C1ComboGas.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1ComboGas.Name = "C1ComboGas"
        Me.C1ComboGas.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.C1ComboGas.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1ComboGas.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1ComboGas.ScrollTips = True
        Me.C1ComboGas.Size = New System.Drawing.Size(244, 21)
        Me.C1ComboGas.TabIndex = 34
        Me.C1ComboGas.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.C1ComboGas.PropBag = resources.GetString("C1ComboGas.PropBag")
        '
        'lblgastos
        '
        Me.lblgastos.AutoSize = True
        Me.lblgastos.BackColor = System.Drawing.Color.LightSalmon
        Me.lblgastos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblgastos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgastos.Location = New System.Drawing.Point(451, 332)
        Me.lblgastos.Name = "lblgastos"
        Me.lblgastos.Size = New System.Drawing.Size(94, 24)
        Me.lblgastos.TabIndex = 33
        Me.lblgastos.Text = "Ocupado"
        '
        'txtCat
        '
        Me.txtCat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCat.Location = New System.Drawing.Point(45, 530)
        Me.txtCat.Name = "txtCat"
        Me.txtCat.Size = New System.Drawing.Size(350, 22)
        Me.txtCat.TabIndex = 37
        '
        'btnAGRe
        '
        Me.btnAGRe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAGRe.Location = New System.Drawing.Point(45, 558)
        Me.btnAGRe.Name = "btnAGRe"
        Me.btnAGRe.Size = New System.Drawing.Size(137, 25)
        Me.btnAGRe.TabIndex = 38
        Me.btnAGRe.Text = "AGREGAR CATEGORIA"
        Me.btnAGRe.UseVisualStyleBackColor = True
        '
        'sizer
        '
        Me.sizer.ResizeFonts = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'PrintDialog2
        '
        Me.PrintDialog2.Document = Me.PrintDocument2
        Me.PrintDialog2.UseEXDialog = True
        '
        'PrintDocument2
        '
        '
        'ItemManagerForm
        '
        Me.sizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.btnAGRe)
        Me.Controls.Add(Me.txtCat)
        Me.Controls.Add(Me.Boton_Eliminar)
        Me.Controls.Add(Me.gPresupuestoG)
        Me.Controls.Add(Me.C1ComboGas)
        Me.Controls.Add(Me.lblgastos)
        Me.Controls.Add(Me.Boton_Agregar)
        Me.Controls.Add(Me.gPresupuesto)
        Me.Controls.Add(Me.C1ComboCat)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblmenu)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lbltitulo)
        Me.Controls.Add(Me.gcuentas)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ItemManagerForm"
        Me.Text = "ADMINISTRAR CATEGORIAS Y PRESUPUESTO"
        CType(Me.gcuentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Cms_Cuentas.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.C1ComboCat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gPresupuesto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Cms_Cuentas2.ResumeLayout(False)
        CType(Me.gPresupuestoG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ComboGas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gcuentas As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lbltitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbutonNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbotonEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbotonGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblmenu As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1ComboCat As C1.Win.C1List.C1Combo
    Friend WithEvents gPresupuesto As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Boton_Agregar As System.Windows.Forms.Button
    Friend WithEvents Boton_Eliminar As System.Windows.Forms.Button
    Friend WithEvents gPresupuestoG As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1ComboGas As C1.Win.C1List.C1Combo
    Friend WithEvents lblgastos As System.Windows.Forms.Label
    Friend WithEvents txtCat As System.Windows.Forms.TextBox
    Friend WithEvents btnAGRe As System.Windows.Forms.Button
    Friend WithEvents sizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents tsbotonBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbotonImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsbotonCerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cms_Cuentas As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNuevo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBorrar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cms_Cuentas2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Menu_Eliminar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuIngreso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog2 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
End Class
