<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ReportForm7
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm7))
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Grid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.EndDate = New C1.Win.C1Input.C1DateEdit()
        Me.StartDate = New C1.Win.C1Input.C1DateEdit()
        Me.DateRangeLabel = New System.Windows.Forms.Label()
        Me.ReportCombo = New C1.Win.C1List.C1Combo()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ExitButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintDropDown = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ShowWindowMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintButtonMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDropDownSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.EndDateLabel = New System.Windows.Forms.Label()
        Me.ReportLabel = New System.Windows.Forms.Label()
        Me.LoadButton = New C1.Win.C1Input.C1Button()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridMenu.SuspendLayout()
        CType(Me.EndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintPreviewDialog1
        '
        Me.Sizer.SetAutoResize(Me.PrintPreviewDialog1, True)
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Grid
        '
        Me.Grid.AllowEditing = False
        Me.Grid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.AutoClipboard = True
        Me.Grid.BackColor = System.Drawing.Color.Beige
        Me.Grid.BorderStyle = CType(3, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.Grid.ColumnInfo = resources.GetString("c1BalanceConceptos.ColumnInfo")
        Me.Grid.ContextMenuStrip = Me.GridMenu
        Me.Grid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.ForeColor = System.Drawing.Color.Black
        Me.Grid.Location = New System.Drawing.Point(185, 106)
        Me.Grid.Name = "c1BalanceConceptos"
        Me.Grid.Rows.Count = 1
        Me.Grid.Rows.DefaultSize = 18
        Me.Grid.Rows.MinSize = 21
        Me.Grid.Size = New System.Drawing.Size(709, 544)
        Me.Grid.StyleInfo = resources.GetString("c1BalanceConceptos.StyleInfo")
        Me.Grid.TabIndex = 24
        Me.Grid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.System
        '
        'GridMenu
        '
        Me.GridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.SaveMenuItem, Me.PrintMenuItem, Me.ToolStripSeparator3, Me.OpenReportMenuItem, Me.ToolStripSeparator7, Me.CerrarToolStripMenuItem})
        Me.GridMenu.Name = "mnuBalance"
        Me.GridMenu.Size = New System.Drawing.Size(229, 126)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopiarToolStripMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.CopyMenuItem.Text = "Copiar"
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "SeleccionarTodoToolStripMenuItem"
        Me.SaveMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.SaveMenuItem.Text = "Seleccionar todo"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "LimpiarSeleccionToolStripMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.PrintMenuItem.Text = "Limpiar seleccion"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(225, 6)
        '
        'OpenReportMenuItem
        '
        Me.OpenReportMenuItem.Name = "tsbImprimir"
        Me.OpenReportMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.OpenReportMenuItem.Text = "Imprimir"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(225, 6)
        '
        'CerrarToolStripMenuItem
        '
        Me.CerrarToolStripMenuItem.Name = "CerrarToolStripMenuItem"
        Me.CerrarToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.CerrarToolStripMenuItem.Text = "Cerrar"
        '
        'EndDate
        '
        Me.EndDate.AutoSize = False
        Me.EndDate.Calendar.ClearText = "Vaciar"
        Me.EndDate.Calendar.TodayText = "Hoy"
        Me.EndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.EndDate.Location = New System.Drawing.Point(402, 76)
        Me.EndDate.MaximumSize = New System.Drawing.Size(200, 21)
        Me.EndDate.MinimumSize = New System.Drawing.Size(0, 21)
        Me.EndDate.Name = "c1FechaFin"
        Me.EndDate.PostValidation.ErrorMessage = "Introduzca una fecha válida."
        Me.EndDate.PostValidation.Inherit = CType(1, C1.Win.C1Input.PostValidationInheritFlags)
        Me.EndDate.Size = New System.Drawing.Size(125, 21)
        Me.EndDate.TabIndex = 23
        Me.EndDate.Tag = Nothing
        Me.EndDate.VisibleButtons = CType(2, C1.Win.C1Input.DropDownControlButtonFlags)
        Me.EndDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'StartDate
        '
        Me.StartDate.AutoSize = False
        Me.StartDate.Calendar.ClearText = "Vaciar"
        Me.StartDate.Calendar.TodayText = "Hoy"
        Me.StartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.StartDate.Location = New System.Drawing.Point(229, 76)
        Me.StartDate.MaximumSize = New System.Drawing.Size(200, 21)
        Me.StartDate.MinimumSize = New System.Drawing.Size(0, 21)
        Me.StartDate.Name = "c1FechaIni"
        Me.StartDate.PostValidation.ErrorMessage = "Introduzca una fecha válida."
        Me.StartDate.PostValidation.Inherit = CType(1, C1.Win.C1Input.PostValidationInheritFlags)
        Me.StartDate.Size = New System.Drawing.Size(125, 21)
        Me.StartDate.TabIndex = 20
        Me.StartDate.Tag = Nothing
        Me.StartDate.VisibleButtons = CType(2, C1.Win.C1Input.DropDownControlButtonFlags)
        Me.StartDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'DateRangeLabel
        '
        Me.DateRangeLabel.AutoSize = True
        Me.DateRangeLabel.Location = New System.Drawing.Point(185, 54)
        Me.DateRangeLabel.Name = "Label1"
        Me.DateRangeLabel.Size = New System.Drawing.Size(36, 13)
        Me.DateRangeLabel.TabIndex = 19
        Me.DateRangeLabel.Text = "Cuenta"
        '
        'ReportCombo
        '
        Me.ReportCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ReportCombo.AllowColSelect = True
        Me.ReportCombo.AllowSort = False
        Me.ReportCombo.Caption = "Todos mis conceptos"
        Me.ReportCombo.CaptionHeight = 20
        Me.ReportCombo.CaptionVisible = False
        Me.ReportCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ReportCombo.ColumnCaptionHeight = 20
        Me.ReportCombo.ColumnFooterHeight = 20
        Me.ReportCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.ReportCombo.ContentHeight = 16
        Me.ReportCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.ReportCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.ReportCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.ReportCombo.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ReportCombo.EditorHeight = 16
        Me.ReportCombo.EmptyRows = True
        Me.ReportCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportCombo.Images.Add(CType(resources.GetObject("c1Conceptos.Images"), System.Drawing.Image))
        Me.ReportCombo.ItemHeight = 20
        Me.ReportCombo.LimitToList = True
        Me.ReportCombo.Location = New System.Drawing.Point(229, 49)
        Me.ReportCombo.MatchEntryTimeout = CType(2000, Long)
        Me.ReportCombo.MaxDropDownItems = CType(10, Short)
        Me.ReportCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.ReportCombo.MaxLength = 32767
        Me.ReportCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ReportCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ReportCombo.Name = "c1Conceptos"
        Me.ReportCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.ReportCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.ReportCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ReportCombo.ScrollTips = True
        Me.ReportCombo.Size = New System.Drawing.Size(249, 21)
        Me.ReportCombo.TabIndex = 18
        Me.ReportCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.ReportCombo.PropBag = resources.GetString("c1Conceptos.PropBag")
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitButton, Me.ToolStripSeparator1, Me.CopyButton, Me.SaveButton, Me.PrintDropDown, Me.PrintDropDownSeparator, Me.OpenButton, Me.ToolStripSeparator2, Me.HelpButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip1"
        Me.ToolStrip.Size = New System.Drawing.Size(1084, 25)
        Me.ToolStrip.TabIndex = 17
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'ExitButton
        '
        Me.ExitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitButton.Image = CType(resources.GetObject("tsbNuevo.Image"), System.Drawing.Image)
        Me.ExitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitButton.Name = "tsbNuevo"
        Me.ExitButton.Size = New System.Drawing.Size(23, 22)
        Me.ExitButton.Text = "ToolStripButton1"
        Me.ExitButton.ToolTipText = "Cerrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = CType(resources.GetObject("tsbNuevoGasto.Image"), System.Drawing.Image)
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = "tsbNuevoGasto"
        Me.CopyButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyButton.Text = "ToolStripButton1"
        Me.CopyButton.ToolTipText = "Copiar"
        '
        'SaveButton
        '
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Image = CType(resources.GetObject("tsbNuevoIngreso.Image"), System.Drawing.Image)
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = "tsbNuevoIngreso"
        Me.SaveButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveButton.Text = "ToolStripButton1"
        Me.SaveButton.ToolTipText = "Nuevo ingreso"
        '
        'PrintDropDown
        '
        Me.PrintDropDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowWindowMenuItem, Me.PrintPreviewMenuItem, Me.PrintButtonMenuItem})
        Me.PrintDropDown.Image = CType(resources.GetObject("tbnExportar.Image"), System.Drawing.Image)
        Me.PrintDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintDropDown.Name = "tbnExportar"
        Me.PrintDropDown.Size = New System.Drawing.Size(29, 22)
        Me.PrintDropDown.Text = "ToolStripDropDownButton1"
        Me.PrintDropDown.ToolTipText = "Exportar"
        '
        'ShowWindowMenuItem
        '
        Me.ShowWindowMenuItem.Name = "XLSToolStripMenuItem"
        Me.ShowWindowMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ShowWindowMenuItem.Text = "Microsoft Excel (XLSX)"
        '
        'PrintPreviewMenuItem
        '
        Me.PrintPreviewMenuItem.Name = "PDFToolStripMenuItem"
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.PrintPreviewMenuItem.Text = "Adobe Reader (PDF)"
        '
        'PrintButtonMenuItem
        '
        Me.PrintButtonMenuItem.Name = "HTMLToolStripMenuItem"
        Me.PrintButtonMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.PrintButtonMenuItem.Text = "Páginas web (HTML)"
        '
        'PrintDropDownSeparator
        '
        Me.PrintDropDownSeparator.Name = "ToolStripSeparator4"
        Me.PrintDropDownSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'OpenButton
        '
        Me.OpenButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenButton.Image = CType(resources.GetObject("tsbPersonalizar.Image"), System.Drawing.Image)
        Me.OpenButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenButton.Name = "tsbPersonalizar"
        Me.OpenButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenButton.Text = "ToolStripButton1"
        Me.OpenButton.ToolTipText = "Personalizar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject("tsbAyuda.Image"), System.Drawing.Image)
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = "tsbAyuda"
        Me.HelpButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpButton.Text = StringResources.GetString(587020801)
        Me.HelpButton.ToolTipText = "Acerca de"
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        '
        'EndDateLabel
        '
        Me.EndDateLabel.AutoSize = True
        Me.EndDateLabel.Location = New System.Drawing.Point(185, 80)
        Me.EndDateLabel.Name = "Label4"
        Me.EndDateLabel.Size = New System.Drawing.Size(38, 13)
        Me.EndDateLabel.TabIndex = 25
        Me.EndDateLabel.Text = "Desde"
        '
        'ReportLabel
        '
        Me.ReportLabel.AutoSize = True
        Me.ReportLabel.Location = New System.Drawing.Point(360, 80)
        Me.ReportLabel.Name = "Label2"
        Me.ReportLabel.Size = New System.Drawing.Size(35, 13)
        Me.ReportLabel.TabIndex = 26
        Me.ReportLabel.Text = "Hasta"
        '
        'LoadButton
        '
        Me.LoadButton.Image = CType(resources.GetObject("c1Mostrar.Image"), System.Drawing.Image)
        Me.LoadButton.Location = New System.Drawing.Point(483, 48)
        Me.LoadButton.Name = "c1Mostrar"
        Me.LoadButton.Size = New System.Drawing.Size(44, 22)
        Me.LoadButton.TabIndex = 35
        Me.LoadButton.UseVisualStyleBackColor = True
        Me.LoadButton.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ReportForm7
        '
        Me.Sizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.LoadButton)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.ReportLabel)
        Me.Controls.Add(Me.EndDateLabel)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.EndDate)
        Me.Controls.Add(Me.StartDate)
        Me.Controls.Add(Me.DateRangeLabel)
        Me.Controls.Add(Me.ReportCombo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportForm7"
        Me.Text = "Balance por concepto"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridMenu.ResumeLayout(False)
        CType(Me.EndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents Grid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GridMenu As ContextMenuStrip
    Friend WithEvents CopyMenuItem As ToolStripMenuItem
    Friend WithEvents SaveMenuItem As ToolStripMenuItem
    Friend WithEvents PrintMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents CerrarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenReportMenuItem As ToolStripMenuItem
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents StartDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents EndDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents DateRangeLabel As Label
    Friend WithEvents ReportCombo As C1.Win.C1List.C1Combo
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ExitButton As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents CopyButton As ToolStripButton
    Friend WithEvents SaveButton As ToolStripButton
    Friend WithEvents PrintDropDown As ToolStripDropDownButton
    Friend WithEvents ShowWindowMenuItem As ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuItem As ToolStripMenuItem
    Friend WithEvents PrintButtonMenuItem As ToolStripMenuItem
    Friend WithEvents PrintDropDownSeparator As ToolStripSeparator
    Friend WithEvents OpenButton As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents HelpButton As ToolStripButton
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents EndDateLabel As Label
    Friend WithEvents ReportLabel As Label
    Friend WithEvents LoadButton As C1.Win.C1Input.C1Button
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
End Class
