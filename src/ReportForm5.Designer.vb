<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm5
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm5))
        Me.Grid = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextPrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextDetailMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelTo = New System.Windows.Forms.Label
        Me.LabelFrom = New System.Windows.Forms.Label
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ExitButton = New System.Windows.Forms.ToolStripButton
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CopyButton = New System.Windows.Forms.ToolStripButton
        Me.SaveButton = New System.Windows.Forms.ToolStripButton
        Me.PrintDropDown = New System.Windows.Forms.ToolStripDropDownButton
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DropDownSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.DetailButton = New System.Windows.Forms.ToolStripButton
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpButton = New System.Windows.Forms.ToolStripButton
        Me.DateTo = New C1.Win.C1Input.C1DateEdit
        Me.DateFrom = New C1.Win.C1Input.C1DateEdit
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.PrintPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.RefreshButton = New C1.Win.C1Input.C1Button
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Grid.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Grid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.Grid.ColumnInfo = resources.GetString("c1Ativos.ColumnInfo")
        Me.Grid.ContextMenuStrip = Me.ContextMenu
        Me.Grid.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(188, 86)
        Me.Grid.Name = "c1Ativos"
        Me.Grid.Rows.Count = 1
        Me.Grid.Rows.DefaultSize = 20
        Me.Grid.Rows.MinSize = 21
        Me.Grid.Size = New System.Drawing.Size(721, 549)
        Me.Grid.StyleInfo = resources.GetString("c1Ativos.StyleInfo")
        Me.Grid.TabIndex = 30
        Me.Grid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.System
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.SaveMenuItem, Me.ContextPrintMenuItem, Me.ContextSeparator1, Me.ContextDetailMenuItem, Me.ContextSeparator2, Me.ExitMenuItem})
        Me.ContextMenu.Name = "ct1Menu"
        Me.ContextMenu.Size = New System.Drawing.Size(229, 126)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "mitens1"
        Me.CopyMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.CopyMenuItem.Text = "Copiar"
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "ToolStripMenuItem4"
        Me.SaveMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.SaveMenuItem.Text = "&Adicionar"
        '
        'ContextPrintMenuItem
        '
        Me.ContextPrintMenuItem.Name = "misubitem2"
        Me.ContextPrintMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ContextPrintMenuItem.Text = "Exportar para Excel"
        '
        'ContextSeparator1
        '
        Me.ContextSeparator1.Name = "ToolStripMenuItem5"
        Me.ContextSeparator1.Size = New System.Drawing.Size(225, 6)
        '
        'ContextDetailMenuItem
        '
        Me.ContextDetailMenuItem.Name = "items1"
        Me.ContextDetailMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ContextDetailMenuItem.Text = "&Mostrar Detalhe"
        '
        'ContextSeparator2
        '
        Me.ContextSeparator2.Name = "ToolStripMenuItem7"
        Me.ContextSeparator2.Size = New System.Drawing.Size(225, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "pimprimit1"
        Me.ExitMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ExitMenuItem.Text = "Imprimir"
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.Location = New System.Drawing.Point(358, 53)
        Me.LabelTo.Name = "lblDataInicio"
        Me.LabelTo.Size = New System.Drawing.Size(35, 13)
        Me.LabelTo.TabIndex = 32
        Me.LabelTo.Text = "Final"
        '
        'LabelFrom
        '
        Me.LabelFrom.AutoSize = True
        Me.LabelFrom.Location = New System.Drawing.Point(185, 53)
        Me.LabelFrom.Name = "Label1"
        Me.LabelFrom.Size = New System.Drawing.Size(38, 13)
        Me.LabelFrom.TabIndex = 31
        Me.LabelFrom.Text = "Inicial"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitButton, Me.Separator1, Me.CopyButton, Me.SaveButton, Me.PrintDropDown, Me.DropDownSeparator, Me.DetailButton, Me.Separator2, Me.HelpButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ts1Formularios"
        Me.ToolStrip.Size = New System.Drawing.Size(1084, 25)
        Me.ToolStrip.TabIndex = 27
        Me.ToolStrip.Text = "ts1Formularios"
        '
        'ExitButton
        '
        Me.ExitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitButton.Image = CType(resources.GetObject("i31Novo.Image"), System.Drawing.Image)
        Me.ExitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitButton.Name = "i31Novo"
        Me.ExitButton.Size = New System.Drawing.Size(23, 22)
        Me.ExitButton.Text = "Nova "
        Me.ExitButton.ToolTipText = "Adicionar"
        '
        'Separator1
        '
        Me.Separator1.Name = "ToolStripSeparator3"
        Me.Separator1.Size = New System.Drawing.Size(6, 25)
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = CType(resources.GetObject("i32Alterar.Image"), System.Drawing.Image)
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = "i32Alterar"
        Me.CopyButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyButton.Text = "Alterar"
        Me.CopyButton.ToolTipText = "Alterar"
        '
        'SaveButton
        '
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Image = CType(resources.GetObject("i33Remover.Image"), System.Drawing.Image)
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = "i33Remover"
        Me.SaveButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveButton.Text = "Eliminar"
        Me.SaveButton.ToolTipText = "Eliminar"
        '
        'PrintDropDown
        '
        Me.PrintDropDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsMenuItem, Me.PrintPreviewMenuItem, Me.PrintMenuItem})
        Me.PrintDropDown.Image = CType(resources.GetObject("i34Mais.Image"), System.Drawing.Image)
        Me.PrintDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintDropDown.Name = "i34Mais"
        Me.PrintDropDown.Size = New System.Drawing.Size(29, 22)
        Me.PrintDropDown.Text = "Mais"
        Me.PrintDropDown.ToolTipText = "Mais opções"
        '
        'OptionsMenuItem
        '
        Me.OptionsMenuItem.Name = "i3Detalhe"
        Me.OptionsMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.OptionsMenuItem.Text = "Mostrar detalhe"
        '
        'PrintPreviewMenuItem
        '
        Me.PrintPreviewMenuItem.Name = "i3Excel"
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.PrintPreviewMenuItem.Text = "Exportar para Excel"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "i3Pdf"
        Me.PrintMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.PrintMenuItem.Text = "Exportar para PDF OpenOffice Writer"
        '
        'DropDownSeparator
        '
        Me.DropDownSeparator.Name = "ToolStripMenuItem3"
        Me.DropDownSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'DetailButton
        '
        Me.DetailButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DetailButton.Image = CType(resources.GetObject("i35Actualizar.Image"), System.Drawing.Image)
        Me.DetailButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DetailButton.Name = "i35Actualizar"
        Me.DetailButton.Size = New System.Drawing.Size(23, 22)
        Me.DetailButton.Text = "Actualizar"
        Me.DetailButton.ToolTipText = "Botão de Actualização"
        '
        'Separator2
        '
        Me.Separator2.Name = "ToolStripSeparator1"
        Me.Separator2.Size = New System.Drawing.Size(6, 25)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject("i36Imprimir.Image"), System.Drawing.Image)
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = "i36Imprimir"
        Me.HelpButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpButton.Text = "Imprimir"
        Me.HelpButton.ToolTipText = "Imprimir"
        '
        'DateTo
        '
        Me.DateTo.AutoSize = False
        Me.DateTo.Calendar.ClearText = "Limpar"
        Me.DateTo.Calendar.TodayText = "Hoje"
        Me.DateTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTo.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateLongTime
        Me.DateTo.Location = New System.Drawing.Point(399, 49)
        Me.DateTo.MaximumSize = New System.Drawing.Size(200, 21)
        Me.DateTo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.DateTo.Name = "dateInicial"
        Me.DateTo.PostValidation.ErrorMessage = "Erro validacao: data maior [Final] e menor que Hoje."
        Me.DateTo.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.ValueInterval
        Me.DateTo.Size = New System.Drawing.Size(123, 21)
        Me.DateTo.TabIndex = 29
        Me.DateTo.Tag = Nothing
        Me.DateTo.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.DateTo.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'DateFrom
        '
        Me.DateFrom.AutoSize = False
        Me.DateFrom.Calendar.ClearText = "Limpar"
        Me.DateFrom.Calendar.TodayText = "Hoje"
        Me.DateFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFrom.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateLongTime
        Me.DateFrom.Location = New System.Drawing.Point(229, 49)
        Me.DateFrom.MaximumSize = New System.Drawing.Size(200, 21)
        Me.DateFrom.MinimumSize = New System.Drawing.Size(0, 21)
        Me.DateFrom.Name = "dateFinal"
        Me.DateFrom.PostValidation.ErrorMessage = "Erro validacao: data maior [Final] e menor que Hoje."
        Me.DateFrom.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.ValueInterval
        Me.DateFrom.Size = New System.Drawing.Size(123, 21)
        Me.DateFrom.TabIndex = 28
        Me.DateFrom.Tag = Nothing
        Me.DateFrom.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.DateFrom.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'PrintPreview
        '
        Me.Sizer.SetAutoResize(Me.PrintPreview, True)
        Me.PrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreview.Enabled = True
        Me.PrintPreview.Icon = CType(resources.GetObject("PPVPreview.Icon"), System.Drawing.Icon)
        Me.PrintPreview.Name = "PPVPreview"
        Me.PrintPreview.Visible = False
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Image = CType(resources.GetObject("btnActualizar.Image"), System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(528, 48)
        Me.RefreshButton.Name = "btnActualizar"
        Me.RefreshButton.Size = New System.Drawing.Size(44, 22)
        Me.RefreshButton.TabIndex = 34
        Me.RefreshButton.UseVisualStyleBackColor = True
        Me.RefreshButton.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ReportForm5
        '
        Me.Sizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.LabelTo)
        Me.Controls.Add(Me.LabelFrom)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DateTo)
        Me.Controls.Add(Me.DateFrom)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportForm5"
        Me.Text = "Relatorio de Mapa de Despesas"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents LabelFrom As System.Windows.Forms.Label
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ExitButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DropDownSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DetailButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DateTo As C1.Win.C1Input.C1DateEdit
    Friend WithEvents DateFrom As C1.Win.C1Input.C1DateEdit
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend Shadows WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextPrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextDetailMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents RefreshButton As C1.Win.C1Input.C1Button
End Class
