<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AllocationForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AllocationForm))
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.TitleLabel = New C1.Win.C1Input.C1Label()
        Me.NameBox = New C1.Win.C1Input.C1TextBox()
        Me.NameLabel = New C1.Win.C1Input.C1Label()
        Me.ToolbarPanel = New System.Windows.Forms.Panel()
        Me.AmountHeaderLabel = New C1.Win.C1Input.C1Label()
        Me.DescriptionHeaderLabel = New C1.Win.C1Input.C1Label()
        Me.DateHeaderLabel = New C1.Win.C1Input.C1Label()
        Me.NameHeaderLabel = New C1.Win.C1Input.C1Label()
        Me.NumberHeaderLabel = New C1.Win.C1Input.C1Label()
        Me.AmountEdit = New C1.Win.C1Input.C1NumericEdit()
        Me.ItemGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TotalBox = New C1.Win.C1Input.C1TextBox()
        Me.DateEdit = New C1.Win.C1Input.C1DateEdit()
        Me.CategoryCombo = New C1.Win.C1List.C1Combo()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.PostButton = New System.Windows.Forms.Button()
        Me.SplitButton = New System.Windows.Forms.Button()
        Me.DateLabel = New C1.Win.C1Input.C1Label()
        Me.CategoryLabel = New C1.Win.C1Input.C1Label()
        Me.AmountLabel = New C1.Win.C1Input.C1Label()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolbarPanel.SuspendLayout()
        CType(Me.AmountHeaderLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescriptionHeaderLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateHeaderLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameHeaderLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberHeaderLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmountEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmountLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.SteelBlue
        Me.TitleLabel.Location = New System.Drawing.Point(13, 2)
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.TitleLabel.Name = "GroupBox1"
        Me.TitleLabel.Size = New System.Drawing.Size(58, 14)
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Tag = Nothing
        Me.TitleLabel.Text = "Detalle"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.TitleLabel.TextDetached = True
        '
        'NameBox
        '
        Me.NameBox.AutoSize = False
        Me.NameBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NameBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameBox.Location = New System.Drawing.Point(100, 16)
        Me.NameBox.MaximumSize = New System.Drawing.Size(2000, 21)
        Me.NameBox.MaxLength = 250
        Me.NameBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.NameBox.Name = "txtDetalle"
        Me.NameBox.Size = New System.Drawing.Size(769, 21)
        Me.NameBox.TabIndex = 2
        Me.NameBox.Tag = Nothing
        Me.NameBox.TextDetached = True
        Me.NameBox.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.NameBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.SteelBlue
        Me.NameLabel.Location = New System.Drawing.Point(98, 2)
        Me.NameLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.NameLabel.Name = "GroupBox2"
        Me.NameLabel.Size = New System.Drawing.Size(61, 14)
        Me.NameLabel.TabIndex = 3
        Me.NameLabel.Tag = Nothing
        Me.NameLabel.Text = "Contable"
        Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.NameLabel.TextDetached = True
        '
        'ToolbarPanel
        '
        Me.ToolbarPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolbarPanel.AutoSize = True
        Me.ToolbarPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ToolbarPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolbarPanel.Controls.Add(Me.AmountHeaderLabel)
        Me.ToolbarPanel.Controls.Add(Me.DescriptionHeaderLabel)
        Me.ToolbarPanel.Controls.Add(Me.DateHeaderLabel)
        Me.ToolbarPanel.Controls.Add(Me.NameHeaderLabel)
        Me.ToolbarPanel.Controls.Add(Me.NumberHeaderLabel)
        Me.ToolbarPanel.Location = New System.Drawing.Point(12, 41)
        Me.ToolbarPanel.Name = "Panel2"
        Me.ToolbarPanel.Size = New System.Drawing.Size(857, 25)
        Me.ToolbarPanel.TabIndex = 4
        '
        'AmountHeaderLabel
        '
        Me.AmountHeaderLabel.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.AmountHeaderLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AmountHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountHeaderLabel.Location = New System.Drawing.Point(732, 2)
        Me.AmountHeaderLabel.Name = "labEncabezado2"
        Me.AmountHeaderLabel.Size = New System.Drawing.Size(119, 19)
        Me.AmountHeaderLabel.TabIndex = 4
        Me.AmountHeaderLabel.Tag = Nothing
        Me.AmountHeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AmountHeaderLabel.TextDetached = True
        '
        'DescriptionHeaderLabel
        '
        Me.DescriptionHeaderLabel.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.DescriptionHeaderLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DescriptionHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionHeaderLabel.Location = New System.Drawing.Point(469, 2)
        Me.DescriptionHeaderLabel.Name = "labEncabezado6"
        Me.DescriptionHeaderLabel.Size = New System.Drawing.Size(260, 19)
        Me.DescriptionHeaderLabel.TabIndex = 3
        Me.DescriptionHeaderLabel.Tag = Nothing
        Me.DescriptionHeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DescriptionHeaderLabel.TextDetached = True
        '
        'DateHeaderLabel
        '
        Me.DateHeaderLabel.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.DateHeaderLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DateHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateHeaderLabel.Location = New System.Drawing.Point(347, 2)
        Me.DateHeaderLabel.Name = "labEncabezado4"
        Me.DateHeaderLabel.Size = New System.Drawing.Size(119, 19)
        Me.DateHeaderLabel.TabIndex = 2
        Me.DateHeaderLabel.Tag = Nothing
        Me.DateHeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DateHeaderLabel.TextDetached = True
        '
        'NameHeaderLabel
        '
        Me.NameHeaderLabel.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.NameHeaderLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NameHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameHeaderLabel.Location = New System.Drawing.Point(84, 2)
        Me.NameHeaderLabel.Name = "labEncabezado3"
        Me.NameHeaderLabel.Size = New System.Drawing.Size(260, 19)
        Me.NameHeaderLabel.TabIndex = 1
        Me.NameHeaderLabel.Tag = Nothing
        Me.NameHeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NameHeaderLabel.TextDetached = True
        '
        'NumberHeaderLabel
        '
        Me.NumberHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberHeaderLabel.Location = New System.Drawing.Point(4, 2)
        Me.NumberHeaderLabel.Name = "labEncabezado1"
        Me.NumberHeaderLabel.Size = New System.Drawing.Size(76, 18)
        Me.NumberHeaderLabel.TabIndex = 0
        Me.NumberHeaderLabel.Tag = Nothing
        Me.NumberHeaderLabel.Text = "#"
        Me.NumberHeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NumberHeaderLabel.TextDetached = True
        '
        'AmountEdit
        '
        Me.AmountEdit.AutoSize = False
        Me.AmountEdit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmountEdit.Calculator.DisplayFormat = "###,###,###,##0.00"
        Me.AmountEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountEdit.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
        Me.AmountEdit.Location = New System.Drawing.Point(482, 300)
        Me.AmountEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.AmountEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.AmountEdit.Name = "txtImporte"
        Me.AmountEdit.NullText = "0"
        Me.AmountEdit.Size = New System.Drawing.Size(108, 21)
        Me.AmountEdit.TabIndex = 11
        Me.AmountEdit.Tag = Nothing
        Me.AmountEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AmountEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.AmountEdit.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.AmountEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ItemGrid
        '
        Me.ItemGrid.AllowEditing = False
        Me.ItemGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.ItemGrid.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ItemGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.ItemGrid.ColumnInfo = resources.GetString("GridContable.ColumnInfo")
        Me.ItemGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemGrid.Location = New System.Drawing.Point(12, 72)
        Me.ItemGrid.Name = "GridContable"
        Me.ItemGrid.Rows.Count = 1
        Me.ItemGrid.Rows.DefaultSize = 18
        Me.ItemGrid.Rows.MinSize = 19
        Me.ItemGrid.ShowSort = False
        Me.ItemGrid.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Rows
        Me.ItemGrid.Size = New System.Drawing.Size(857, 211)
        Me.ItemGrid.StyleInfo = resources.GetString("GridContable.StyleInfo")
        Me.ItemGrid.TabIndex = 5
        '
        'TotalBox
        '
        Me.TotalBox.AutoSize = False
        Me.TotalBox.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.TotalBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalBox.Location = New System.Drawing.Point(13, 16)
        Me.TotalBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.TotalBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.TotalBox.Name = "txtIdForma"
        Me.TotalBox.ReadOnly = True
        Me.TotalBox.Size = New System.Drawing.Size(86, 21)
        Me.TotalBox.TabIndex = 6
        Me.TotalBox.Tag = Nothing
        Me.TotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TotalBox.TextDetached = True
        '
        'DateEdit
        '
        Me.DateEdit.AutoSize = False
        Me.DateEdit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateEdit.Calendar.ClearText = "Borrar"
        Me.DateEdit.Calendar.TodayDate = New Date(CType(0, Long))
        Me.DateEdit.Calendar.TodayText = "Hoy"
        Me.DateEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEdit.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.DateEdit.Location = New System.Drawing.Point(13, 300)
        Me.DateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.DateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.DateEdit.Name = "txtFecha"
        Me.DateEdit.PostValidation.ErrorMessage = "Fecha fuera de rango"
        Me.DateEdit.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.CaseSensitive
        Me.DateEdit.Size = New System.Drawing.Size(121, 21)
        Me.DateEdit.TabIndex = 9
        Me.DateEdit.Tag = Nothing
        Me.DateEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.DateEdit.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.DateEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'CategoryCombo
        '
        Me.CategoryCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.CategoryCombo.Caption = ""
        Me.CategoryCombo.CaptionHeight = 17
        Me.CategoryCombo.CaptionVisible = False
        Me.CategoryCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.CategoryCombo.ColumnCaptionHeight = 20
        Me.CategoryCombo.ColumnFooterHeight = 20
        Me.CategoryCombo.ColumnWidth = 100
        Me.CategoryCombo.ContentHeight = 16
        Me.CategoryCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.CategoryCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.CategoryCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.CategoryCombo.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.CategoryCombo.EditorHeight = 16
        Me.CategoryCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.Images.Add(CType(resources.GetObject("cboCtaContableBC.Images"), System.Drawing.Image))
        Me.CategoryCombo.ItemHeight = 18
        Me.CategoryCombo.Location = New System.Drawing.Point(135, 300)
        Me.CategoryCombo.MatchEntryTimeout = CType(2000, Long)
        Me.CategoryCombo.MaxDropDownItems = CType(5, Short)
        Me.CategoryCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.CategoryCombo.MaxLength = 32767
        Me.CategoryCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.CategoryCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.CategoryCombo.Name = "cboCtaContableBC"
        Me.CategoryCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.CategoryCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.CategoryCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.CategoryCombo.Size = New System.Drawing.Size(344, 21)
        Me.CategoryCombo.TabIndex = 10
        Me.CategoryCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.CategoryCombo.PropBag = resources.GetString("cboCtaContableBC.PropBag")
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(594, 298)
        Me.SaveButton.Name = "bttAceptar"
        Me.SaveButton.Size = New System.Drawing.Size(89, 23)
        Me.SaveButton.TabIndex = 12
        Me.SaveButton.Text = "&Aceptar"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'HelpButton
        '
        Me.HelpButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Location = New System.Drawing.Point(687, 298)
        Me.HelpButton.Name = "bttMasivo"
        Me.HelpButton.Size = New System.Drawing.Size(89, 23)
        Me.HelpButton.TabIndex = 13
        Me.HelpButton.Text = "Aceptar &Masivo"
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Location = New System.Drawing.Point(780, 298)
        Me.CloseButton.Name = "bttCopiar"
        Me.CloseButton.Size = New System.Drawing.Size(89, 23)
        Me.CloseButton.TabIndex = 14
        Me.CloseButton.Text = "Repetir"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'PostButton
        '
        Me.PostButton.Enabled = False
        Me.PostButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostButton.Location = New System.Drawing.Point(594, 324)
        Me.PostButton.Name = "bttCopiarSeleccionado"
        Me.PostButton.Size = New System.Drawing.Size(137, 23)
        Me.PostButton.TabIndex = 15
        Me.PostButton.Text = "Repetir Seleccionado"
        Me.PostButton.UseVisualStyleBackColor = True
        '
        'SplitButton
        '
        Me.SplitButton.Enabled = False
        Me.SplitButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitButton.Location = New System.Drawing.Point(732, 324)
        Me.SplitButton.Name = "bttQuitarSeleccionado"
        Me.SplitButton.Size = New System.Drawing.Size(137, 23)
        Me.SplitButton.TabIndex = 16
        Me.SplitButton.Text = "Quitar Seleccionado"
        Me.SplitButton.UseVisualStyleBackColor = True
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.ForeColor = System.Drawing.Color.SteelBlue
        Me.DateLabel.Location = New System.Drawing.Point(13, 286)
        Me.DateLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.DateLabel.Name = "Label1"
        Me.DateLabel.Size = New System.Drawing.Size(37, 14)
        Me.DateLabel.TabIndex = 17
        Me.DateLabel.Tag = Nothing
        Me.DateLabel.Text = "Fecha"
        Me.DateLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.DateLabel.TextDetached = True
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.SteelBlue
        Me.CategoryLabel.Location = New System.Drawing.Point(126, 286)
        Me.CategoryLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.CategoryLabel.Name = "Label2"
        Me.CategoryLabel.Size = New System.Drawing.Size(53, 14)
        Me.CategoryLabel.TabIndex = 18
        Me.CategoryLabel.Tag = Nothing
        Me.CategoryLabel.Text = "Cuenta..."
        Me.CategoryLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CategoryLabel.TextDetached = True
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.SteelBlue
        Me.AmountLabel.Location = New System.Drawing.Point(477, 286)
        Me.AmountLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.AmountLabel.Name = "Label3"
        Me.AmountLabel.Size = New System.Drawing.Size(42, 14)
        Me.AmountLabel.TabIndex = 19
        Me.AmountLabel.Tag = Nothing
        Me.AmountLabel.Text = "Debe"
        Me.AmountLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.AmountLabel.TextDetached = True
        '
        'AllocationForm
        '
        Me.Sizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(882, 359)
        Me.Controls.Add(Me.AmountLabel)
        Me.Controls.Add(Me.CategoryLabel)
        Me.Controls.Add(Me.DateLabel)
        Me.Controls.Add(Me.SplitButton)
        Me.Controls.Add(Me.PostButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.CategoryCombo)
        Me.Controls.Add(Me.DateEdit)
        Me.Controls.Add(Me.TotalBox)
        Me.Controls.Add(Me.ItemGrid)
        Me.Controls.Add(Me.AmountEdit)
        Me.Controls.Add(Me.ToolbarPanel)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.NameBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AllocationForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ingresos Contables"
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolbarPanel.ResumeLayout(False)
        CType(Me.AmountHeaderLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionHeaderLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateHeaderLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameHeaderLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberHeaderLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmountEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmountLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents TitleLabel As C1.Win.C1Input.C1Label
    Friend WithEvents NameBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents NameLabel As C1.Win.C1Input.C1Label
    Friend WithEvents ToolbarPanel As System.Windows.Forms.Panel
    Friend WithEvents AmountHeaderLabel As C1.Win.C1Input.C1Label
    Friend WithEvents DescriptionHeaderLabel As C1.Win.C1Input.C1Label
    Friend WithEvents DateHeaderLabel As C1.Win.C1Input.C1Label
    Friend WithEvents NameHeaderLabel As C1.Win.C1Input.C1Label
    Friend WithEvents NumberHeaderLabel As C1.Win.C1Input.C1Label
    Friend WithEvents AmountEdit As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ItemGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TotalBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents DateEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents CategoryCombo As C1.Win.C1List.C1Combo
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents PostButton As System.Windows.Forms.Button
    Friend WithEvents SplitButton As System.Windows.Forms.Button
    Friend WithEvents DateLabel As C1.Win.C1Input.C1Label
    Friend WithEvents CategoryLabel As C1.Win.C1Input.C1Label
    Friend WithEvents AmountLabel As C1.Win.C1Input.C1Label
End Class
