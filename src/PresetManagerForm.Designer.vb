<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PresetManagerForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CreateRadio As System.Windows.Forms.RadioButton
    Friend WithEvents NewNameTextBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents NewNameLabel As System.Windows.Forms.Label
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents LoadRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LoadComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents EditRadio As System.Windows.Forms.RadioButton
    Friend WithEvents EditInfoLabel As System.Windows.Forms.Label
    Friend WithEvents DeleteComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DeleteRadio As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PresetManagerForm))
        Me.CreateRadio = New System.Windows.Forms.RadioButton()
        Me.NewNameTextBox = New C1.Win.C1Input.C1TextBox()
        Me.NewNameLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.LoadRadio = New System.Windows.Forms.RadioButton()
        Me.LoadComboBox = New System.Windows.Forms.ComboBox()
        Me.EditRadio = New System.Windows.Forms.RadioButton()
        Me.EditInfoLabel = New System.Windows.Forms.Label()
        Me.DeleteComboBox = New System.Windows.Forms.ComboBox()
        Me.DeleteRadio = New System.Windows.Forms.RadioButton()
        CType(Me.NewNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CreateRadio
        '
        Me.CreateRadio.AutoSize = True
        Me.CreateRadio.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateRadio.Location = New System.Drawing.Point(37, 30)
        Me.CreateRadio.Name = "CreateRadio"
        Me.CreateRadio.Size = New System.Drawing.Size(135, 24)
        Me.CreateRadio.TabIndex = 1
        Me.CreateRadio.Text = "Abrir Conta ?"
        Me.CreateRadio.UseVisualStyleBackColor = True
        '
        'NewNameTextBox
        '
        Me.NewNameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NewNameTextBox.Enabled = False
        Me.NewNameTextBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewNameTextBox.Location = New System.Drawing.Point(256, 63)
        Me.NewNameTextBox.MaxLength = 4
        Me.NewNameTextBox.Name = "NewNameTextBox"
        Me.NewNameTextBox.NumericInputKeys = C1.Win.C1Input.NumericInputKeyFlags.None
        Me.NewNameTextBox.Size = New System.Drawing.Size(64, 20)
        Me.NewNameTextBox.TabIndex = 24
        Me.NewNameTextBox.Tag = Nothing
        Me.NewNameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NewNameTextBox.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.NewNameTextBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'NewNameLabel
        '
        Me.NewNameLabel.AutoSize = True
        Me.NewNameLabel.Enabled = False
        Me.NewNameLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewNameLabel.Location = New System.Drawing.Point(78, 65)
        Me.NewNameLabel.Name = "NewNameLabel"
        Me.NewNameLabel.Size = New System.Drawing.Size(160, 15)
        Me.NewNameLabel.TabIndex = 23
        Me.NewNameLabel.Text = "Casa Numero: (Obrigat. ?)"
        Me.NewNameLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(256, 457)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(89, 25)
        Me.CancelButton.TabIndex = 27
        Me.CancelButton.Text = "Cancelar"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'HelpButton
        '
        Me.HelpButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Location = New System.Drawing.Point(161, 457)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(89, 25)
        Me.HelpButton.TabIndex = 26
        Me.HelpButton.Text = "&Ajuda"
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(66, 457)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(89, 25)
        Me.OkButton.TabIndex = 25
        Me.OkButton.Text = "Inserir"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'LoadRadio
        '
        Me.LoadRadio.AutoSize = True
        Me.LoadRadio.Checked = True
        Me.LoadRadio.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadRadio.Location = New System.Drawing.Point(37, 118)
        Me.LoadRadio.Name = "LoadRadio"
        Me.LoadRadio.Size = New System.Drawing.Size(173, 24)
        Me.LoadRadio.TabIndex = 28
        Me.LoadRadio.TabStop = True
        Me.LoadRadio.Text = "Abrir Conta Casa ?"
        Me.LoadRadio.UseVisualStyleBackColor = True
        '
        'LoadComboBox
        '
        Me.LoadComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LoadComboBox.FormattingEnabled = True
        Me.LoadComboBox.Location = New System.Drawing.Point(81, 159)
        Me.LoadComboBox.Name = "LoadComboBox"
        Me.LoadComboBox.Size = New System.Drawing.Size(101, 21)
        Me.LoadComboBox.TabIndex = 29
        '
        'EditRadio
        '
        Me.EditRadio.AutoSize = True
        Me.EditRadio.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditRadio.Location = New System.Drawing.Point(37, 223)
        Me.EditRadio.Name = "EditRadio"
        Me.EditRadio.Size = New System.Drawing.Size(248, 24)
        Me.EditRadio.TabIndex = 30
        Me.EditRadio.Text = "Abrir Conta Anexo às Despesas?"
        Me.EditRadio.UseVisualStyleBackColor = True
        '
        'EditInfoLabel
        '
        Me.EditInfoLabel.Enabled = False
        Me.EditInfoLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditInfoLabel.Location = New System.Drawing.Point(78, 250)
        Me.EditInfoLabel.Name = "EditInfoLabel"
        Me.EditInfoLabel.Size = New System.Drawing.Size(300, 50)
        Me.EditInfoLabel.TabIndex = 31
        Me.EditInfoLabel.Text = "*** Esta opção está inactiva. Ela permite abrir uma conta anexo às despesas, nas c" & _
    "uais os registos são feitos em anexo à despesa."
        '
        'DeleteComboBox
        '
        Me.DeleteComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DeleteComboBox.Enabled = False
        Me.DeleteComboBox.FormattingEnabled = True
        Me.DeleteComboBox.Location = New System.Drawing.Point(81, 364)
        Me.DeleteComboBox.Name = "DeleteComboBox"
        Me.DeleteComboBox.Size = New System.Drawing.Size(101, 21)
        Me.DeleteComboBox.TabIndex = 33
        '
        'DeleteRadio
        '
        Me.DeleteRadio.AutoSize = True
        Me.DeleteRadio.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteRadio.Location = New System.Drawing.Point(37, 323)
        Me.DeleteRadio.Name = "DeleteRadio"
        Me.DeleteRadio.Size = New System.Drawing.Size(146, 24)
        Me.DeleteRadio.TabIndex = 32
        Me.DeleteRadio.Text = "Excluir Conta ?"
        Me.DeleteRadio.UseVisualStyleBackColor = True
        '
        'PresetManagerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(424, 520)
        Me.Controls.Add(Me.DeleteComboBox)
        Me.Controls.Add(Me.DeleteRadio)
        Me.Controls.Add(Me.EditInfoLabel)
        Me.Controls.Add(Me.EditRadio)
        Me.Controls.Add(Me.LoadComboBox)
        Me.Controls.Add(Me.LoadRadio)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.NewNameTextBox)
        Me.Controls.Add(Me.NewNameLabel)
        Me.Controls.Add(Me.CreateRadio)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PresetManagerForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Montar Nova Conta"
        CType(Me.NewNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
