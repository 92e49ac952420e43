<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemMaintenanceForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemMaintenanceForm))
        Me.SizerLight1 = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.SeparatorLine = New System.Windows.Forms.Label()
        Me.SelectorCombo = New System.Windows.Forms.ComboBox()
        Me.SelectorCaption = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.GridModeRadio = New System.Windows.Forms.RadioButton()
        Me.ListModeRadio = New System.Windows.Forms.RadioButton()
        Me.ListPanel = New System.Windows.Forms.Panel()
        Me.SelectedCodeLabel = New System.Windows.Forms.Label()
        Me.CloseListButton = New System.Windows.Forms.Button()
        Me.HelpListButton = New System.Windows.Forms.Button()
        Me.PrintListButton = New System.Windows.Forms.Button()
        Me.UpdateListButton = New System.Windows.Forms.Button()
        Me.DeleteListButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.C1gradeMeses = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridPanel = New System.Windows.Forms.Panel()
        Me.ItemCombo = New C1.Win.C1List.C1Combo()
        Me.SelectedItemLabel = New System.Windows.Forms.Label()
        Me.CloseGridButton = New System.Windows.Forms.Button()
        Me.HelpGridButton = New System.Windows.Forms.Button()
        Me.PrintGridButton = New System.Windows.Forms.Button()
        Me.UpdateGridButton = New System.Windows.Forms.Button()
        Me.DeleteGridButton = New System.Windows.Forms.Button()
        Me.AddGridButton = New System.Windows.Forms.Button()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.DataGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.PrinterChooser = New System.Windows.Forms.PrintDialog()
        Me.ReportDocument = New System.Drawing.Printing.PrintDocument()
        CType(Me.SizerLight1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        Me.ListPanel.SuspendLayout()
        CType(Me.C1gradeMeses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridPanel.SuspendLayout()
        CType(Me.ItemCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SizerLight1
        '
        Me.SizerLight1.ResizeFonts = False
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.SeparatorLine)
        Me.HeaderPanel.Controls.Add(Me.SelectorCombo)
        Me.HeaderPanel.Controls.Add(Me.SelectorCaption)
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Controls.Add(Me.GridModeRadio)
        Me.HeaderPanel.Controls.Add(Me.ListModeRadio)
        Me.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.HeaderPanel.Location = New System.Drawing.Point(2, 1)
        Me.HeaderPanel.Name = "Panel1"
        Me.HeaderPanel.Size = New System.Drawing.Size(1082, 96)
        Me.HeaderPanel.TabIndex = 0
        '
        'SeparatorLine
        '
        Me.SeparatorLine.BackColor = System.Drawing.Color.Black
        Me.SeparatorLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SeparatorLine.Location = New System.Drawing.Point(300, 84)
        Me.SeparatorLine.Name = "Label3"
        Me.SeparatorLine.Size = New System.Drawing.Size(480, 3)
        Me.SeparatorLine.TabIndex = 8
        '
        'SelectorCombo
        '
        Me.SelectorCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectorCombo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectorCombo.FormattingEnabled = True
        Me.SelectorCombo.Items.AddRange(New Object() {"JANEIRO", "FEVEREIRO", "MARÇO", "ABRIL", "MAIO", "JUNHO", "JULHO", "AGOSTO", "SETEMBRO", "OUTUBRO", "NOVEMBRO", "DEZEMBRO"})
        Me.SelectorCombo.Location = New System.Drawing.Point(300, 57)
        Me.SelectorCombo.Name = "ComboBox1"
        Me.SelectorCombo.Size = New System.Drawing.Size(275, 24)
        Me.SelectorCombo.TabIndex = 0
        '
        'SelectorCaption
        '
        Me.SelectorCaption.AutoSize = True
        Me.SelectorCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectorCaption.Location = New System.Drawing.Point(297, 42)
        Me.SelectorCaption.Name = "Label2"
        Me.SelectorCaption.Size = New System.Drawing.Size(95, 15)
        Me.SelectorCaption.TabIndex = 3
        Me.SelectorCaption.Text = "Selecione o mês"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Verdana", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TitleLabel.Location = New System.Drawing.Point(296, 8)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.Size = New System.Drawing.Size(192, 24)
        Me.TitleLabel.TabIndex = 2
        Me.TitleLabel.Text = "AJUSTE DE GRADES"
        '
        'GridModeRadio
        '
        Me.GridModeRadio.AutoSize = True
        Me.GridModeRadio.Checked = True
        Me.GridModeRadio.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridModeRadio.Location = New System.Drawing.Point(615, 58)
        Me.GridModeRadio.Name = "RadioButton1"
        Me.GridModeRadio.Size = New System.Drawing.Size(74, 20)
        Me.GridModeRadio.TabIndex = 2
        Me.GridModeRadio.TabStop = True
        Me.GridModeRadio.Text = "Movimentos"
        Me.GridModeRadio.UseVisualStyleBackColor = True
        '
        'ListModeRadio
        '
        Me.ListModeRadio.AutoSize = True
        Me.ListModeRadio.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListModeRadio.Location = New System.Drawing.Point(615, 33)
        Me.ListModeRadio.Name = "RadioButton2"
        Me.ListModeRadio.Size = New System.Drawing.Size(68, 20)
        Me.ListModeRadio.TabIndex = 1
        Me.ListModeRadio.Text = "Meses"
        Me.ListModeRadio.UseVisualStyleBackColor = True
        '
        'ListPanel
        '
        Me.ListPanel.Controls.Add(Me.SelectedCodeLabel)
        Me.ListPanel.Controls.Add(Me.CloseListButton)
        Me.ListPanel.Controls.Add(Me.HelpListButton)
        Me.ListPanel.Controls.Add(Me.PrintListButton)
        Me.ListPanel.Controls.Add(Me.UpdateListButton)
        Me.ListPanel.Controls.Add(Me.DeleteListButton)
        Me.ListPanel.Controls.Add(Me.AddButton)
        Me.ListPanel.Controls.Add(Me.CodeTextBox)
        Me.ListPanel.Controls.Add(Me.C1gradeMeses)
        Me.ListPanel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListPanel.ForeColor = System.Drawing.Color.Black
        Me.ListPanel.Location = New System.Drawing.Point(2, 104)
        Me.ListPanel.Name = "Panel2"
        Me.ListPanel.Size = New System.Drawing.Size(1082, 457)
        Me.ListPanel.TabIndex = 1
        Me.ListPanel.Visible = False
        '
        'SelectedCodeLabel
        '
        Me.SelectedCodeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SelectedCodeLabel.Location = New System.Drawing.Point(788, 360)
        Me.SelectedCodeLabel.Name = "Label4"
        Me.SelectedCodeLabel.Size = New System.Drawing.Size(100, 23)
        Me.SelectedCodeLabel.TabIndex = 8
        Me.SelectedCodeLabel.Visible = False
        '
        'CloseListButton
        '
        Me.CloseListButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseListButton.Location = New System.Drawing.Point(726, 399)
        Me.CloseListButton.Name = "Button7"
        Me.CloseListButton.Size = New System.Drawing.Size(85, 25)
        Me.CloseListButton.TabIndex = 10
        Me.CloseListButton.Text = "Limpar"
        Me.CloseListButton.UseVisualStyleBackColor = True
        '
        'HelpListButton
        '
        Me.HelpListButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpListButton.Location = New System.Drawing.Point(635, 399)
        Me.HelpListButton.Name = "Button6"
        Me.HelpListButton.Size = New System.Drawing.Size(85, 25)
        Me.HelpListButton.TabIndex = 9
        Me.HelpListButton.Text = "Alterar"
        Me.HelpListButton.UseVisualStyleBackColor = True
        '
        'PrintListButton
        '
        Me.PrintListButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintListButton.Location = New System.Drawing.Point(544, 399)
        Me.PrintListButton.Name = "Button5"
        Me.PrintListButton.Size = New System.Drawing.Size(85, 25)
        Me.PrintListButton.TabIndex = 8
        Me.PrintListButton.Text = "Excluir"
        Me.PrintListButton.UseVisualStyleBackColor = True
        '
        'UpdateListButton
        '
        Me.UpdateListButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateListButton.Location = New System.Drawing.Point(362, 399)
        Me.UpdateListButton.Name = "Button4"
        Me.UpdateListButton.Size = New System.Drawing.Size(85, 25)
        Me.UpdateListButton.TabIndex = 6
        Me.UpdateListButton.Text = "Visualizar"
        Me.UpdateListButton.UseVisualStyleBackColor = True
        '
        'DeleteListButton
        '
        Me.DeleteListButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteListButton.Location = New System.Drawing.Point(453, 399)
        Me.DeleteListButton.Name = "Button3"
        Me.DeleteListButton.Size = New System.Drawing.Size(85, 25)
        Me.DeleteListButton.TabIndex = 7
        Me.DeleteListButton.Text = "Imprimir"
        Me.DeleteListButton.UseVisualStyleBackColor = True
        '
        'AddButton
        '
        Me.AddButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Location = New System.Drawing.Point(271, 399)
        Me.AddButton.Name = "Button8"
        Me.AddButton.Size = New System.Drawing.Size(85, 25)
        Me.AddButton.TabIndex = 5
        Me.AddButton.Text = "Novo"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'CodeTextBox
        '
        Me.CodeTextBox.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(301, 360)
        Me.CodeTextBox.Name = "TextBox1"
        Me.CodeTextBox.Size = New System.Drawing.Size(480, 21)
        Me.CodeTextBox.TabIndex = 4
        '
        'C1gradeMeses
        '
        Me.C1gradeMeses.AllowEditing = False
        Me.C1gradeMeses.BackColor = System.Drawing.Color.WhiteSmoke
        Me.C1gradeMeses.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.C1gradeMeses.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.C1gradeMeses.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1gradeMeses.Location = New System.Drawing.Point(301, 3)
        Me.C1gradeMeses.Name = "C1gradeMeses"
        Me.C1gradeMeses.Rows.Count = 1
        Me.C1gradeMeses.Rows.DefaultSize = 18
        Me.C1gradeMeses.Rows.MinSize = 20
        Me.C1gradeMeses.Size = New System.Drawing.Size(480, 350)
        Me.C1gradeMeses.StyleInfo = resources.GetString("C1gradeMeses.StyleInfo")
        Me.C1gradeMeses.TabIndex = 3
        '
        'GridPanel
        '
        Me.GridPanel.Controls.Add(Me.ItemCombo)
        Me.GridPanel.Controls.Add(Me.SelectedItemLabel)
        Me.GridPanel.Controls.Add(Me.CloseGridButton)
        Me.GridPanel.Controls.Add(Me.HelpGridButton)
        Me.GridPanel.Controls.Add(Me.PrintGridButton)
        Me.GridPanel.Controls.Add(Me.UpdateGridButton)
        Me.GridPanel.Controls.Add(Me.DeleteGridButton)
        Me.GridPanel.Controls.Add(Me.AddGridButton)
        Me.GridPanel.Controls.Add(Me.NameTextBox)
        Me.GridPanel.Controls.Add(Me.DataGrid)
        Me.GridPanel.ForeColor = System.Drawing.Color.Black
        Me.GridPanel.Location = New System.Drawing.Point(2, 104)
        Me.GridPanel.Name = "Panel3"
        Me.GridPanel.Size = New System.Drawing.Size(1082, 457)
        Me.GridPanel.TabIndex = 2
        '
        'ItemCombo
        '
        Me.ItemCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ItemCombo.AllowColSelect = True
        Me.ItemCombo.AllowSort = False
        Me.ItemCombo.Caption = ""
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
        Me.ItemCombo.EditorFont = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ItemCombo.EditorHeight = 16
        Me.ItemCombo.EmptyRows = True
        Me.ItemCombo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCombo.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ItemCombo.ItemHeight = 20
        Me.ItemCombo.LimitToList = True
        Me.ItemCombo.Location = New System.Drawing.Point(255, 362)
        Me.ItemCombo.MatchEntryTimeout = CType(2000, Long)
        Me.ItemCombo.MaxDropDownItems = CType(10, Short)
        Me.ItemCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.ItemCombo.MaxLength = 32767
        Me.ItemCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ItemCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ItemCombo.Name = "C1Combo1"
        Me.ItemCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.ItemCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.ItemCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ItemCombo.ScrollTips = True
        Me.ItemCombo.Size = New System.Drawing.Size(215, 22)
        Me.ItemCombo.TabIndex = 19
        Me.ItemCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.ItemCombo.PropBag = resources.GetString("C1Combo1.PropBag")
        '
        'SelectedItemLabel
        '
        Me.SelectedItemLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SelectedItemLabel.Location = New System.Drawing.Point(848, 358)
        Me.SelectedItemLabel.Name = "Label5"
        Me.SelectedItemLabel.Size = New System.Drawing.Size(100, 23)
        Me.SelectedItemLabel.TabIndex = 9
        Me.SelectedItemLabel.Visible = False
        '
        'CloseGridButton
        '
        Me.CloseGridButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseGridButton.Location = New System.Drawing.Point(726, 399)
        Me.CloseGridButton.Name = "Button10"
        Me.CloseGridButton.Size = New System.Drawing.Size(85, 25)
        Me.CloseGridButton.TabIndex = 8
        Me.CloseGridButton.Text = "Limpar"
        Me.CloseGridButton.UseVisualStyleBackColor = True
        '
        'HelpGridButton
        '
        Me.HelpGridButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpGridButton.Location = New System.Drawing.Point(635, 399)
        Me.HelpGridButton.Name = "Button9"
        Me.HelpGridButton.Size = New System.Drawing.Size(85, 25)
        Me.HelpGridButton.TabIndex = 7
        Me.HelpGridButton.Text = "Alterar"
        Me.HelpGridButton.UseVisualStyleBackColor = True
        '
        'PrintGridButton
        '
        Me.PrintGridButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintGridButton.Location = New System.Drawing.Point(544, 399)
        Me.PrintGridButton.Name = "Button14"
        Me.PrintGridButton.Size = New System.Drawing.Size(85, 25)
        Me.PrintGridButton.TabIndex = 6
        Me.PrintGridButton.Text = "Excluir"
        Me.PrintGridButton.UseVisualStyleBackColor = True
        '
        'UpdateGridButton
        '
        Me.UpdateGridButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateGridButton.Location = New System.Drawing.Point(362, 399)
        Me.UpdateGridButton.Name = "Button13"
        Me.UpdateGridButton.Size = New System.Drawing.Size(85, 25)
        Me.UpdateGridButton.TabIndex = 4
        Me.UpdateGridButton.Text = "Visualizar"
        Me.UpdateGridButton.UseVisualStyleBackColor = True
        '
        'DeleteGridButton
        '
        Me.DeleteGridButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteGridButton.Location = New System.Drawing.Point(453, 399)
        Me.DeleteGridButton.Name = "Button12"
        Me.DeleteGridButton.Size = New System.Drawing.Size(85, 25)
        Me.DeleteGridButton.TabIndex = 5
        Me.DeleteGridButton.Text = "Imprimir"
        Me.DeleteGridButton.UseVisualStyleBackColor = True
        '
        'AddGridButton
        '
        Me.AddGridButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddGridButton.Location = New System.Drawing.Point(271, 399)
        Me.AddGridButton.Name = "Button11"
        Me.AddGridButton.Size = New System.Drawing.Size(85, 25)
        Me.AddGridButton.TabIndex = 3
        Me.AddGridButton.Text = "Novo"
        Me.AddGridButton.UseVisualStyleBackColor = True
        '
        'NameTextBox
        '
        Me.NameTextBox.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(471, 362)
        Me.NameTextBox.Name = "TextBox3"
        Me.NameTextBox.Size = New System.Drawing.Size(358, 21)
        Me.NameTextBox.TabIndex = 2
        '
        'DataGrid
        '
        Me.DataGrid.AllowEditing = False
        Me.DataGrid.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.DataGrid.ColumnInfo = resources.GetString("c1gradeMovimentos.ColumnInfo")
        Me.DataGrid.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid.Location = New System.Drawing.Point(255, 3)
        Me.DataGrid.Name = "c1gradeMovimentos"
        Me.DataGrid.Rows.Count = 1
        Me.DataGrid.Rows.DefaultSize = 18
        Me.DataGrid.Rows.MinSize = 20
        Me.DataGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.DataGrid.Size = New System.Drawing.Size(574, 350)
        Me.DataGrid.StyleInfo = resources.GetString("c1gradeMovimentos.StyleInfo")
        Me.DataGrid.TabIndex = 12
        '
        'PrinterChooser
        '
        Me.PrinterChooser.Document = Me.ReportDocument
        Me.PrinterChooser.UseEXDialog = True
        '
        'ajusteGrades
        '
        Me.SizerLight1.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1084, 562)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.GridPanel)
        Me.Controls.Add(Me.ListPanel)
        Me.Name = "ajusteGrades"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.SizerLight1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ListPanel.ResumeLayout(False)
        Me.ListPanel.PerformLayout()
        CType(Me.C1gradeMeses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridPanel.ResumeLayout(False)
        Me.GridPanel.PerformLayout()
        CType(Me.ItemCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SizerLight1 As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents HeaderPanel As Panel
    Friend WithEvents SelectorCombo As ComboBox
    Friend WithEvents SelectorCaption As Label
    Friend WithEvents TitleLabel As Label
    Friend WithEvents GridModeRadio As RadioButton
    Friend WithEvents ListModeRadio As RadioButton
    Friend WithEvents ListPanel As Panel
    Friend WithEvents AddButton As Button
    Friend WithEvents CodeTextBox As TextBox
    Friend WithEvents C1gradeMeses As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents CloseListButton As Button
    Friend WithEvents HelpListButton As Button
    Friend WithEvents PrintListButton As Button
    Friend WithEvents UpdateListButton As Button
    Friend WithEvents DeleteListButton As Button
    Friend WithEvents SeparatorLine As Label
    Friend WithEvents GridPanel As Panel
    Friend WithEvents CloseGridButton As Button
    Friend WithEvents HelpGridButton As Button
    Friend WithEvents PrintGridButton As Button
    Friend WithEvents UpdateGridButton As Button
    Friend WithEvents DeleteGridButton As Button
    Friend WithEvents AddGridButton As Button
    Friend WithEvents NameTextBox As TextBox
    Friend WithEvents DataGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents SelectedCodeLabel As Label
    Friend WithEvents SelectedItemLabel As Label
    Friend WithEvents PrinterChooser As PrintDialog
    Friend WithEvents ReportDocument As Printing.PrintDocument
    Friend WithEvents ItemCombo As C1.Win.C1List.C1Combo
End Class
