<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemPickerForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemPickerForm))
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.TableCombo = New C1.Win.C1List.C1Combo()
        Me.ColumnCombo = New C1.Win.C1List.C1Combo()
        Me.DefaultSourceRadio = New System.Windows.Forms.RadioButton()
        Me.TableSourceRadio = New System.Windows.Forms.RadioButton()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.LevelCombo = New System.Windows.Forms.ComboBox()
        CType(Me.TableCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(233, 218)
        Me.CancelButton.Name = "Button2"
        Me.CancelButton.Size = New System.Drawing.Size(86, 25)
        Me.CancelButton.TabIndex = 14
        Me.CancelButton.Text = "&Cancelar"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(141, 218)
        Me.OkButton.Name = "Button3"
        Me.OkButton.Size = New System.Drawing.Size(86, 25)
        Me.OkButton.TabIndex = 13
        Me.OkButton.Text = "&OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'TableCombo
        '
        Me.TableCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(44)
        Me.TableCombo.AllowColSelect = True
        Me.TableCombo.AllowSort = False
        Me.TableCombo.Caption = ""
        Me.TableCombo.CaptionHeight = 20
        Me.TableCombo.CaptionVisible = False
        Me.TableCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.TableCombo.ColumnCaptionHeight = 20
        Me.TableCombo.ColumnFooterHeight = 20
        Me.TableCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.TableCombo.ContentHeight = 16
        Me.TableCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.TableCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.TableCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.TableCombo.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.TableCombo.EditorHeight = 16
        Me.TableCombo.EmptyRows = True
        Me.TableCombo.Enabled = False
        Me.TableCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableCombo.Images.Add(CType(resources.GetObject("C1Cta.Images"), System.Drawing.Image))
        Me.TableCombo.ItemHeight = 20
        Me.TableCombo.LimitToList = True
        Me.TableCombo.Location = New System.Drawing.Point(38, 164)
        Me.TableCombo.MatchEntryTimeout = CType(2000, Long)
        Me.TableCombo.MaxDropDownItems = CType(10, Short)
        Me.TableCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.TableCombo.MaxLength = 32767
        Me.TableCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.TableCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.TableCombo.Name = ""
        Me.TableCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.TableCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.TableCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.TableCombo.ScrollTips = True
        Me.TableCombo.Size = New System.Drawing.Size(388, 22)
        Me.TableCombo.TabIndex = 61
        Me.TableCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.TableCombo.PropBag = resources.GetString("C1Cta.PropBag")
        '
        'ColumnCombo
        '
        Me.ColumnCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ColumnCombo.AllowColSelect = True
        Me.ColumnCombo.AllowSort = False
        Me.ColumnCombo.Caption = ""
        Me.ColumnCombo.CaptionHeight = 20
        Me.ColumnCombo.CaptionVisible = False
        Me.ColumnCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ColumnCombo.ColumnCaptionHeight = 20
        Me.ColumnCombo.ColumnFooterHeight = 20
        Me.ColumnCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.ColumnCombo.ContentHeight = 16
        Me.ColumnCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.ColumnCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.ColumnCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.ColumnCombo.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ColumnCombo.EditorHeight = 16
        Me.ColumnCombo.EmptyRows = True
        Me.ColumnCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnCombo.Images.Add(CType(resources.GetObject("C1Categorias.Images"), System.Drawing.Image))
        Me.ColumnCombo.ItemHeight = 20
        Me.ColumnCombo.LimitToList = True
        Me.ColumnCombo.Location = New System.Drawing.Point(38, 100)
        Me.ColumnCombo.MatchEntryTimeout = CType(2000, Long)
        Me.ColumnCombo.MaxDropDownItems = CType(10, Short)
        Me.ColumnCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.ColumnCombo.MaxLength = 32767
        Me.ColumnCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ColumnCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ColumnCombo.Name = "C1Categorias"
        Me.ColumnCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.ColumnCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.ColumnCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ColumnCombo.ScrollTips = True
        Me.ColumnCombo.Size = New System.Drawing.Size(388, 22)
        Me.ColumnCombo.TabIndex = 60
        Me.ColumnCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.ColumnCombo.PropBag = resources.GetString("C1Categorias.PropBag")
        '
        'DefaultSourceRadio
        '
        Me.DefaultSourceRadio.AutoSize = True
        Me.DefaultSourceRadio.Checked = True
        Me.DefaultSourceRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DefaultSourceRadio.Location = New System.Drawing.Point(38, 69)
        Me.DefaultSourceRadio.Name = "RadioButton3"
        Me.DefaultSourceRadio.Size = New System.Drawing.Size(83, 20)
        Me.DefaultSourceRadio.TabIndex = 62
        Me.DefaultSourceRadio.TabStop = True
        Me.DefaultSourceRadio.Text = "Categoria"
        Me.DefaultSourceRadio.UseVisualStyleBackColor = True
        '
        'TableSourceRadio
        '
        Me.TableSourceRadio.AutoSize = True
        Me.TableSourceRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableSourceRadio.Location = New System.Drawing.Point(38, 138)
        Me.TableSourceRadio.Name = "RadioButton4"
        Me.TableSourceRadio.Size = New System.Drawing.Size(98, 20)
        Me.TableSourceRadio.TabIndex = 63
        Me.TableSourceRadio.Text = "Liquidação"
        Me.TableSourceRadio.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(34, 30)
        Me.TitleLabel.Name = "Label2"
        Me.TitleLabel.Size = New System.Drawing.Size(311, 19)
        Me.TitleLabel.TabIndex = 64
        Me.TitleLabel.Text = "Selecionar a meta a analisar as transacções"
        '
        'LevelCombo
        '
        Me.LevelCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LevelCombo.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LevelCombo.FormattingEnabled = True
        Me.LevelCombo.Items.AddRange(New Object() {StringResources.GetString(587010781), StringResources.GetString(587010695), StringResources.GetString(587010920), StringResources.GetString(587010891)})
        Me.LevelCombo.Location = New System.Drawing.Point(372, 28)
        Me.LevelCombo.Name = "ComboBox1"
        Me.LevelCombo.Size = New System.Drawing.Size(54, 23)
        Me.LevelCombo.TabIndex = 65
        '
        'ItemPickerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(465, 274)
        Me.ControlBox = False
        Me.Controls.Add(Me.LevelCombo)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.TableSourceRadio)
        Me.Controls.Add(Me.DefaultSourceRadio)
        Me.Controls.Add(Me.TableCombo)
        Me.Controls.Add(Me.ColumnCombo)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Name = "ItemPickerForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.TableCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents TableCombo As C1.Win.C1List.C1Combo
    Friend WithEvents ColumnCombo As C1.Win.C1List.C1Combo
    Friend WithEvents DefaultSourceRadio As System.Windows.Forms.RadioButton
    Friend WithEvents TableSourceRadio As System.Windows.Forms.RadioButton
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents LevelCombo As System.Windows.Forms.ComboBox
End Class
