<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MonthlyChartForm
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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint1 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MonthlyChartForm))
        Me.MainChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.CloseButton = New System.Windows.Forms.ToolStripButton()
        Me.CloseSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.LineChartButton = New System.Windows.Forms.ToolStripButton()
        Me.ColumnChartButton = New System.Windows.Forms.ToolStripButton()
        Me.PieChartButton = New System.Windows.Forms.ToolStripButton()
        Me.ViewSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.FlatViewButton = New System.Windows.Forms.ToolStripButton()
        Me.ThreeDViewButton = New System.Windows.Forms.ToolStripButton()
        Me.ToggleLabelsButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyImageButton = New System.Windows.Forms.ToolStripButton()
        Me.ChartTypeMenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PageSetupItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartSelectorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ChartSelector = New System.Windows.Forms.ToolStripComboBox()
        Me.HelpToolButton = New System.Windows.Forms.ToolStripButton()
        Me.DataGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.MainChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainChart
        '
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.BorderWidth = 0
        ChartArea1.Name = StringResources.GetString(587035472)
        Me.MainChart.ChartAreas.Add(ChartArea1)
        Legend1.Name = StringResources.GetString(587035425)
        Me.MainChart.Legends.Add(Legend1)
        Me.MainChart.Location = New System.Drawing.Point(42, 47)
        Me.MainChart.Name = StringResources.GetString(587035439)
        Series1.ChartArea = StringResources.GetString(587035472)
        Series1.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series1.IsVisibleInLegend = False
        Series1.Legend = StringResources.GetString(587035425)
        Series1.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Series1.MarkerSize = 6
        Series1.Name = StringResources.GetString(587035452)
        DataPoint1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Series1.Points.Add(DataPoint1)
        Series1.SmartLabelStyle.AllowOutsidePlotArea = System.Windows.Forms.DataVisualization.Charting.LabelOutsidePlotAreaStyle.Yes
        Me.MainChart.Series.Add(Series1)
        Me.MainChart.Size = New System.Drawing.Size(1006, 603)
        Me.MainChart.TabIndex = 0
        Me.MainChart.Text = StringResources.GetString(587035439)
        Title1.Font = New System.Drawing.Font(StringResources.GetString(587011928), 10.0!)
        Title1.Name = StringResources.GetString(587035402)
        Me.MainChart.Titles.Add(Title1)
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseButton, Me.CloseSeparator, Me.LineChartButton, Me.ColumnChartButton, Me.PieChartButton, Me.ViewSeparator, Me.FlatViewButton, Me.ThreeDViewButton, Me.ToggleLabelsButton, Me.ExportSeparator, Me.CopyImageButton, Me.ChartTypeMenu, Me.ChartSelectorSeparator, Me.ChartSelector, Me.HelpToolButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = StringResources.GetString(587022253)
        Me.ToolStrip.Size = New System.Drawing.Size(1084, 25)
        Me.ToolStrip.TabIndex = 55
        Me.ToolStrip.Text = StringResources.GetString(587022253)
        '
        'CloseButton
        '
        Me.CloseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CloseButton.Image = CType(resources.GetObject(StringResources.GetString(587022270)), System.Drawing.Image)
        Me.CloseButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseButton.Name = StringResources.GetString(587022239)
        Me.CloseButton.Size = New System.Drawing.Size(23, 22)
        Me.CloseButton.Text = StringResources.GetString(587021434)
        Me.CloseButton.ToolTipText = StringResources.GetString(587022241)
        '
        'CloseSeparator
        '
        Me.CloseSeparator.Name = StringResources.GetString(587020919)
        Me.CloseSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'LineChartButton
        '
        Me.LineChartButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LineChartButton.Image = CType(resources.GetObject(StringResources.GetString(587035415)), System.Drawing.Image)
        Me.LineChartButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LineChartButton.Name = StringResources.GetString(587035634)
        Me.LineChartButton.Size = New System.Drawing.Size(23, 22)
        Me.LineChartButton.Text = StringResources.GetString(587021434)
        Me.LineChartButton.ToolTipText = StringResources.GetString(587035591)
        '
        'ColumnChartButton
        '
        Me.ColumnChartButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ColumnChartButton.Image = CType(resources.GetObject(StringResources.GetString(587035615)), System.Drawing.Image)
        Me.ColumnChartButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ColumnChartButton.Name = StringResources.GetString(587035581)
        Me.ColumnChartButton.Size = New System.Drawing.Size(23, 22)
        Me.ColumnChartButton.Text = StringResources.GetString(587021434)
        Me.ColumnChartButton.ToolTipText = StringResources.GetString(587035541)
        '
        'PieChartButton
        '
        Me.PieChartButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PieChartButton.Image = CType(resources.GetObject(StringResources.GetString(587034733)), System.Drawing.Image)
        Me.PieChartButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PieChartButton.Name = StringResources.GetString(587034699)
        Me.PieChartButton.Size = New System.Drawing.Size(23, 22)
        Me.PieChartButton.Text = StringResources.GetString(587021434)
        Me.PieChartButton.ToolTipText = StringResources.GetString(587034659)
        '
        'ViewSeparator
        '
        Me.ViewSeparator.Name = StringResources.GetString(587021393)
        Me.ViewSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'FlatViewButton
        '
        Me.FlatViewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FlatViewButton.Image = CType(resources.GetObject(StringResources.GetString(587034682)), System.Drawing.Image)
        Me.FlatViewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FlatViewButton.Name = StringResources.GetString(587034642)
        Me.FlatViewButton.Size = New System.Drawing.Size(23, 22)
        Me.FlatViewButton.Text = StringResources.GetString(587016582)
        Me.FlatViewButton.ToolTipText = StringResources.GetString(587034852)
        '
        'ThreeDViewButton
        '
        Me.ThreeDViewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ThreeDViewButton.Image = CType(resources.GetObject(StringResources.GetString(587034821)), System.Drawing.Image)
        Me.ThreeDViewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ThreeDViewButton.Name = StringResources.GetString(587034845)
        Me.ThreeDViewButton.Size = New System.Drawing.Size(23, 22)
        Me.ThreeDViewButton.Text = StringResources.GetString(587021464)
        Me.ThreeDViewButton.ToolTipText = StringResources.GetString(587034799)
        '
        'ToggleLabelsButton
        '
        Me.ToggleLabelsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToggleLabelsButton.Image = CType(resources.GetObject(StringResources.GetString(587026026)), System.Drawing.Image)
        Me.ToggleLabelsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToggleLabelsButton.Name = StringResources.GetString(587016582)
        Me.ToggleLabelsButton.Size = New System.Drawing.Size(23, 22)
        Me.ToggleLabelsButton.Text = StringResources.GetString(587016582)
        Me.ToggleLabelsButton.ToolTipText = StringResources.GetString(587034769)
        '
        'ExportSeparator
        '
        Me.ExportSeparator.Name = StringResources.GetString(587021739)
        Me.ExportSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'CopyImageButton
        '
        Me.CopyImageButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyImageButton.Image = CType(resources.GetObject(StringResources.GetString(587021355)), System.Drawing.Image)
        Me.CopyImageButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyImageButton.Name = StringResources.GetString(587021319)
        Me.CopyImageButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyImageButton.Text = StringResources.GetString(587021434)
        Me.CopyImageButton.ToolTipText = StringResources.GetString(587022028)
        '
        'ChartTypeMenu
        '
        Me.ChartTypeMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ChartTypeMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PageSetupItem, Me.PrintPreviewItem, Me.PrintItem})
        Me.ChartTypeMenu.Image = CType(resources.GetObject(StringResources.GetString(587021474)), System.Drawing.Image)
        Me.ChartTypeMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChartTypeMenu.Name = StringResources.GetString(587021440)
        Me.ChartTypeMenu.Size = New System.Drawing.Size(29, 22)
        Me.ChartTypeMenu.Text = StringResources.GetString(587021464)
        Me.ChartTypeMenu.ToolTipText = StringResources.GetString(587021679)
        '
        'PageSetupItem
        '
        Me.PageSetupItem.Name = StringResources.GetString(587021694)
        Me.PageSetupItem.Size = New System.Drawing.Size(196, 22)
        Me.PageSetupItem.Text = StringResources.GetString(587021662)
        '
        'PrintPreviewItem
        '
        Me.PrintPreviewItem.Name = StringResources.GetString(587021628)
        Me.PrintPreviewItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintPreviewItem.Text = StringResources.GetString(587021592)
        '
        'PrintItem
        '
        Me.PrintItem.Name = StringResources.GetString(587021803)
        Me.PrintItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintItem.Text = StringResources.GetString(587022187)
        '
        'ChartSelectorSeparator
        '
        Me.ChartSelectorSeparator.Name = StringResources.GetString(587019143)
        Me.ChartSelectorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'ChartSelector
        '
        Me.ChartSelector.BackColor = System.Drawing.SystemColors.Window
        Me.ChartSelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChartSelector.DropDownWidth = 250
        Me.ChartSelector.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.ChartSelector.Items.AddRange(New Object() {StringResources.GetString(587034988), StringResources.GetString(587034953), StringResources.GetString(587034916), StringResources.GetString(587034886), StringResources.GetString(587035112), StringResources.GetString(587035074), StringResources.GetString(587035099), StringResources.GetString(587035060), StringResources.GetString(587035038), StringResources.GetString(587034229), StringResources.GetString(587034207), StringResources.GetString(587020401)})
        Me.ChartSelector.Name = StringResources.GetString(587034117)
        Me.ChartSelector.Size = New System.Drawing.Size(220, 25)
        Me.ChartSelector.ToolTipText = StringResources.GetString(587034137)
        '
        'HelpToolButton
        '
        Me.HelpToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolButton.Image = CType(resources.GetObject(StringResources.GetString(587020881)), System.Drawing.Image)
        Me.HelpToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolButton.Name = StringResources.GetString(587020844)
        Me.HelpToolButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolButton.Text = StringResources.GetString(587020801)
        Me.HelpToolButton.ToolTipText = StringResources.GetString(587005977)
        '
        'DataGrid
        '
        Me.DataGrid.ColumnInfo = resources.GetString(StringResources.GetString(587011423))
        Me.DataGrid.Location = New System.Drawing.Point(906, 543)
        Me.DataGrid.Name = StringResources.GetString(587011382)
        Me.DataGrid.Rows.Count = 1
        Me.DataGrid.Rows.DefaultSize = 17
        Me.DataGrid.Size = New System.Drawing.Size(178, 119)
        Me.DataGrid.TabIndex = 56
        Me.DataGrid.Visible = False
        '
        'MonthlyChartForm
        '
        Me.Sizer.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MainChart)
        Me.Icon = CType(resources.GetObject(StringResources.GetString(587011237)), System.Drawing.Icon)
        Me.Name = StringResources.GetString(587034363)
        Me.Text = StringResources.GetString(587034317)
        CType(Me.MainChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CloseSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LineChartButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PieChartButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChartTypeMenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PageSetupItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartSelectorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChartSelector As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ColumnChartButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ViewSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FlatViewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ThreeDViewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToggleLabelsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents CopyImageButton As System.Windows.Forms.ToolStripButton
End Class
