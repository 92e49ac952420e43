<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EntryForm))
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.LinkedRadio = New System.Windows.Forms.RadioButton()
        Me.ItemLabel = New System.Windows.Forms.Label()
        Me.ItemCombo = New System.Windows.Forms.ComboBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.ExistingCodeBox = New C1.Win.C1Input.C1TextBox()
        Me.NewRadio = New System.Windows.Forms.RadioButton()
        Me.NewCodeBox = New C1.Win.C1Input.C1TextBox()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        CType(Me.ExistingCodeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewCodeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(26, 24)
        Me.TitleLabel.Name = StringResources.GetString(587011320)
        Me.TitleLabel.Size = New System.Drawing.Size(308, 16)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = StringResources.GetString(587020560)
        '
        'LinkedRadio
        '
        Me.LinkedRadio.AutoSize = True
        Me.LinkedRadio.Font = New System.Drawing.Font(StringResources.GetString(587011172), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkedRadio.Location = New System.Drawing.Point(29, 63)
        Me.LinkedRadio.Name = StringResources.GetString(587020744)
        Me.LinkedRadio.Size = New System.Drawing.Size(84, 21)
        Me.LinkedRadio.TabIndex = 1
        Me.LinkedRadio.Text = StringResources.GetString(587020760)
        Me.LinkedRadio.UseVisualStyleBackColor = True
        '
        'ItemLabel
        '
        Me.ItemLabel.AutoSize = True
        Me.ItemLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemLabel.Location = New System.Drawing.Point(51, 102)
        Me.ItemLabel.Name = StringResources.GetString(587011114)
        Me.ItemLabel.Size = New System.Drawing.Size(87, 15)
        Me.ItemLabel.TabIndex = 2
        Me.ItemLabel.Text = StringResources.GetString(587020712)
        '
        'ItemCombo
        '
        Me.ItemCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ItemCombo.FormattingEnabled = True
        Me.ItemCombo.Location = New System.Drawing.Point(159, 96)
        Me.ItemCombo.Name = StringResources.GetString(587020734)
        Me.ItemCombo.Size = New System.Drawing.Size(101, 21)
        Me.ItemCombo.TabIndex = 30
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.Location = New System.Drawing.Point(51, 138)
        Me.DescriptionLabel.Name = StringResources.GetString(587011149)
        Me.DescriptionLabel.Size = New System.Drawing.Size(219, 68)
        Me.DescriptionLabel.TabIndex = 31
        Me.DescriptionLabel.Text = StringResources.GetString(587020689)
        '
        'ExistingCodeBox
        '
        Me.ExistingCodeBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ExistingCodeBox.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExistingCodeBox.Location = New System.Drawing.Point(276, 167)
        Me.ExistingCodeBox.MaxLength = 4
        Me.ExistingCodeBox.Name = StringResources.GetString(587019777)
        Me.ExistingCodeBox.NumericInputKeys = C1.Win.C1Input.NumericInputKeyFlags.None
        Me.ExistingCodeBox.Size = New System.Drawing.Size(64, 20)
        Me.ExistingCodeBox.TabIndex = 32
        Me.ExistingCodeBox.Tag = Nothing
        Me.ExistingCodeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ExistingCodeBox.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.ExistingCodeBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'NewRadio
        '
        Me.NewRadio.AutoSize = True
        Me.NewRadio.Checked = True
        Me.NewRadio.Font = New System.Drawing.Font(StringResources.GetString(587011172), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewRadio.Location = New System.Drawing.Point(29, 225)
        Me.NewRadio.Name = StringResources.GetString(587019793)
        Me.NewRadio.Size = New System.Drawing.Size(186, 21)
        Me.NewRadio.TabIndex = 33
        Me.NewRadio.TabStop = True
        Me.NewRadio.Text = StringResources.GetString(587020003)
        Me.NewRadio.UseVisualStyleBackColor = True
        '
        'NewCodeBox
        '
        Me.NewCodeBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NewCodeBox.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewCodeBox.Location = New System.Drawing.Point(276, 281)
        Me.NewCodeBox.MaxLength = 4
        Me.NewCodeBox.Name = StringResources.GetString(587019968)
        Me.NewCodeBox.NumericInputKeys = C1.Win.C1Input.NumericInputKeyFlags.None
        Me.NewCodeBox.Size = New System.Drawing.Size(64, 20)
        Me.NewCodeBox.TabIndex = 35
        Me.NewCodeBox.Tag = Nothing
        Me.NewCodeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NewCodeBox.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.NewCodeBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'NoteLabel
        '
        Me.NoteLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.Location = New System.Drawing.Point(51, 268)
        Me.NoteLabel.Name = StringResources.GetString(587011891)
        Me.NoteLabel.Size = New System.Drawing.Size(209, 42)
        Me.NoteLabel.TabIndex = 34
        Me.NoteLabel.Text = StringResources.GetString(587019981)
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(262, 342)
        Me.CancelButton.Name = StringResources.GetString(587010544)
        Me.CancelButton.Size = New System.Drawing.Size(89, 25)
        Me.CancelButton.TabIndex = 38
        Me.CancelButton.Text = StringResources.GetString(587010498)
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'HelpButton
        '
        Me.HelpButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Location = New System.Drawing.Point(167, 342)
        Me.HelpButton.Name = StringResources.GetString(587011578)
        Me.HelpButton.Size = New System.Drawing.Size(89, 25)
        Me.HelpButton.TabIndex = 37
        Me.HelpButton.Text = StringResources.GetString(587011529)
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(72, 342)
        Me.SaveButton.Name = StringResources.GetString(587010335)
        Me.SaveButton.Size = New System.Drawing.Size(89, 25)
        Me.SaveButton.TabIndex = 36
        Me.SaveButton.Text = StringResources.GetString(587011198)
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'EntryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(421, 396)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.NewCodeBox)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.NewRadio)
        Me.Controls.Add(Me.ExistingCodeBox)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.ItemCombo)
        Me.Controls.Add(Me.ItemLabel)
        Me.Controls.Add(Me.LinkedRadio)
        Me.Controls.Add(Me.TitleLabel)
        Me.Icon = CType(resources.GetObject(StringResources.GetString(587011237)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = StringResources.GetString(587019917)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringResources.GetString(587020134)
        CType(Me.ExistingCodeBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewCodeBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents LinkedRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ItemLabel As System.Windows.Forms.Label
    Friend WithEvents ItemCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents ExistingCodeBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents NewRadio As System.Windows.Forms.RadioButton
    Friend WithEvents NewCodeBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
End Class
