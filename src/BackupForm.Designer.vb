<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackupForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackupForm))
        Me.StartButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.OpenHelpButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.EnableCheckBox = New System.Windows.Forms.CheckBox()
        Me.CodeTextBox = New C1.Win.C1Input.C1TextBox()
        Me.CodeSuffixLabel = New System.Windows.Forms.Label()
        Me.PrimaryRadioButton = New System.Windows.Forms.RadioButton()
        Me.SecondaryRadioButton = New System.Windows.Forms.RadioButton()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.HintLabel = New System.Windows.Forms.Label()
        CType(Me.CodeTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StartButton
        '
        Me.StartButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartButton.Location = New System.Drawing.Point(42, 153)
        Me.StartButton.Name = "btnAccept"
        Me.StartButton.Size = New System.Drawing.Size(159, 25)
        Me.StartButton.TabIndex = 58
        Me.StartButton.Text = "OK"
        Me.StartButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Location = New System.Drawing.Point(309, 351)
        Me.CloseButton.Name = "btnCancel"
        Me.CloseButton.Size = New System.Drawing.Size(84, 25)
        Me.CloseButton.TabIndex = 79
        Me.CloseButton.Text = "Fechar"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'OpenHelpButton
        '
        Me.OpenHelpButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenHelpButton.Location = New System.Drawing.Point(309, 321)
        Me.OpenHelpButton.Name = "btnHelp"
        Me.OpenHelpButton.Size = New System.Drawing.Size(84, 25)
        Me.OpenHelpButton.TabIndex = 78
        Me.OpenHelpButton.Text = "Ajuda"
        Me.OpenHelpButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(130, 321)
        Me.SaveButton.Name = "btnFind"
        Me.SaveButton.Size = New System.Drawing.Size(173, 25)
        Me.SaveButton.TabIndex = 76
        Me.SaveButton.Text = "Escolher Directório..."
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(446, 115)
        Me.BrowseButton.Name = "txtFolder"
        Me.BrowseButton.Size = New System.Drawing.Size(30, 23)
        Me.BrowseButton.TabIndex = 44
        Me.BrowseButton.Text = "..."
        Me.BrowseButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'PathTextBox
        '
        Me.PathTextBox.Font = New System.Drawing.Font(StringResources.GetString(587011172), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PathTextBox.Location = New System.Drawing.Point(42, 118)
        Me.PathTextBox.Name = "lblFolder"
        Me.PathTextBox.Size = New System.Drawing.Size(398, 20)
        Me.PathTextBox.TabIndex = 43
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Font = New System.Drawing.Font(StringResources.GetString(587011928), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.Location = New System.Drawing.Point(42, 34)
        Me.DescriptionLabel.Name = StringResources.GetString(587011114)
        Me.DescriptionLabel.Size = New System.Drawing.Size(434, 63)
        Me.DescriptionLabel.TabIndex = 42
        Me.DescriptionLabel.Text = StringResources.GetString(587028115)
        '
        'EnableCheckBox
        '
        Me.EnableCheckBox.AutoSize = True
        Me.EnableCheckBox.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnableCheckBox.Location = New System.Drawing.Point(42, 211)
        Me.EnableCheckBox.Name = "ckbPeriod"
        Me.EnableCheckBox.Size = New System.Drawing.Size(221, 20)
        Me.EnableCheckBox.TabIndex = 80
        Me.EnableCheckBox.Text = "Activar pedido de Período"
        Me.EnableCheckBox.UseVisualStyleBackColor = True
        '
        'CodeTextBox
        '
        Me.CodeTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodeTextBox.Enabled = False
        Me.CodeTextBox.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(272, 211)
        Me.CodeTextBox.MaxLength = 2
        Me.CodeTextBox.Name = "txtNum"
        Me.CodeTextBox.NumericInputKeys = C1.Win.C1Input.NumericInputKeyFlags.None
        Me.CodeTextBox.Size = New System.Drawing.Size(44, 20)
        Me.CodeTextBox.TabIndex = 81
        Me.CodeTextBox.Tag = Nothing
        Me.CodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CodeTextBox.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.CodeTextBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'CodeSuffixLabel
        '
        Me.CodeSuffixLabel.AutoSize = True
        Me.CodeSuffixLabel.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeSuffixLabel.Location = New System.Drawing.Point(328, 212)
        Me.CodeSuffixLabel.Name = "lblMonths"
        Me.CodeSuffixLabel.Size = New System.Drawing.Size(34, 16)
        Me.CodeSuffixLabel.TabIndex = 82
        Me.CodeSuffixLabel.Text = "mes"
        '
        'PrimaryRadioButton
        '
        Me.PrimaryRadioButton.AutoSize = True
        Me.PrimaryRadioButton.Checked = True
        Me.PrimaryRadioButton.Enabled = False
        Me.PrimaryRadioButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryRadioButton.Location = New System.Drawing.Point(76, 244)
        Me.PrimaryRadioButton.Name = "rbMonths"
        Me.PrimaryRadioButton.Size = New System.Drawing.Size(157, 19)
        Me.PrimaryRadioButton.TabIndex = 83
        Me.PrimaryRadioButton.TabStop = True
        Me.PrimaryRadioButton.Text = "Intervalo em mês(es)"
        Me.PrimaryRadioButton.UseVisualStyleBackColor = True
        '
        'SecondaryRadioButton
        '
        Me.SecondaryRadioButton.AutoSize = True
        Me.SecondaryRadioButton.Enabled = False
        Me.SecondaryRadioButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryRadioButton.Location = New System.Drawing.Point(76, 269)
        Me.SecondaryRadioButton.Name = "rbWeeks"
        Me.SecondaryRadioButton.Size = New System.Drawing.Size(213, 19)
        Me.SecondaryRadioButton.TabIndex = 84
        Me.SecondaryRadioButton.Text = "Intervalo em semana ao domingo"
        Me.SecondaryRadioButton.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.Location = New System.Drawing.Point(130, 351)
        Me.ResetButton.Name = "btnDeletePeriod"
        Me.ResetButton.Size = New System.Drawing.Size(173, 25)
        Me.ResetButton.TabIndex = 85
        Me.ResetButton.Text = "Eliminar Intervalo de tempo"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Location = New System.Drawing.Point(46, 102)
        Me.HintLabel.Name = "lblTitle"
        Me.HintLabel.Size = New System.Drawing.Size(205, 13)
        Me.HintLabel.TabIndex = 86
        Me.HintLabel.Text = "Escolha um directório seguro para backup:"
        '
        'BackupForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(523, 406)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.SecondaryRadioButton)
        Me.Controls.Add(Me.PrimaryRadioButton)
        Me.Controls.Add(Me.CodeSuffixLabel)
        Me.Controls.Add(Me.CodeTextBox)
        Me.Controls.Add(Me.EnableCheckBox)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.OpenHelpButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.PathTextBox)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBackup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup de Dados"
        CType(Me.CodeTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents OpenHelpButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents PathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents EnableCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CodeTextBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents CodeSuffixLabel As System.Windows.Forms.Label
    Friend WithEvents PrimaryRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SecondaryRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents HintLabel As System.Windows.Forms.Label
End Class
