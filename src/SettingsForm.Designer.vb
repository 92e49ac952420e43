<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsForm))
    Me.TitleLabel = New System.Windows.Forms.Label()
    Me.FirstValueEdit = New C1.Win.C1Input.C1NumericEdit()
    Me.FirstValueLabel = New System.Windows.Forms.Label()
    Me.SecondValueEdit = New C1.Win.C1Input.C1NumericEdit()
    Me.SecondValueLabel = New System.Windows.Forms.Label()
    Me.ChoiceLabel = New System.Windows.Forms.Label()
    Me.ChoiceCombo = New System.Windows.Forms.ComboBox()
    Me.ComboLabel = New System.Windows.Forms.Label()
    Me.FontCombo = New System.Windows.Forms.ComboBox()
    Me.CloseButton = New System.Windows.Forms.Button()
    Me.HelpButton = New System.Windows.Forms.Button()
    Me.OkButton = New System.Windows.Forms.Button()
    CType(Me.FirstValueEdit, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SecondValueEdit, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'TitleLabel
    '
    Me.TitleLabel.Font = New System.Drawing.Font(ReportDataBridge.FontName, 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TitleLabel.Location = New System.Drawing.Point(46, 9)
    Me.TitleLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.TitleLabel.Name = "Label1"
    Me.TitleLabel.Size = New System.Drawing.Size(267, 53)
    Me.TitleLabel.TabIndex = 14
    Me.TitleLabel.Text = "Preferências do aplicativo"
    Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'FirstValueEdit
    '
    Me.FirstValueEdit.DataType = GetType(Short)
    Me.FirstValueEdit.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FirstValueEdit.Location = New System.Drawing.Point(295, 144)
    Me.FirstValueEdit.Margin = New System.Windows.Forms.Padding(2)
    Me.FirstValueEdit.MaxLength = 3
    Me.FirstValueEdit.Name = "c1ntGrid_Número"
    Me.FirstValueEdit.NullText = "0"
    Me.FirstValueEdit.NumericInputKeys = C1.Win.C1Input.NumericInputKeyFlags.None
    Me.FirstValueEdit.Size = New System.Drawing.Size(44, 22)
    Me.FirstValueEdit.TabIndex = 55
    Me.FirstValueEdit.Tag = Nothing
    Me.FirstValueEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.FirstValueEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
    '
    'FirstValueLabel
    '
    Me.FirstValueLabel.AutoSize = True
    Me.FirstValueLabel.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FirstValueLabel.Location = New System.Drawing.Point(21, 146)
    Me.FirstValueLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.FirstValueLabel.Name = "Label2"
    Me.FirstValueLabel.Size = New System.Drawing.Size(101, 16)
    Me.FirstValueLabel.TabIndex = 57
    Me.FirstValueLabel.Text = "Número de linhas:"
    '
    'SecondValueEdit
    '
    Me.SecondValueEdit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.SecondValueEdit.DataType = GetType(Short)
    Me.SecondValueEdit.DisableOnNoData = False
    Me.SecondValueEdit.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SecondValueEdit.Location = New System.Drawing.Point(295, 118)
    Me.SecondValueEdit.Margin = New System.Windows.Forms.Padding(2)
    Me.SecondValueEdit.MaxLength = 3
    Me.SecondValueEdit.Name = "c1ntTamanhoFonte"
    Me.SecondValueEdit.NullText = "0"
    Me.SecondValueEdit.NumericInputKeys = C1.Win.C1Input.NumericInputKeyFlags.None
    Me.SecondValueEdit.Size = New System.Drawing.Size(44, 20)
    Me.SecondValueEdit.TabIndex = 54
    Me.SecondValueEdit.Tag = Nothing
    Me.SecondValueEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.SecondValueEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
    '
    'SecondValueLabel
    '
    Me.SecondValueLabel.AutoSize = True
    Me.SecondValueLabel.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SecondValueLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
    Me.SecondValueLabel.Location = New System.Drawing.Point(21, 120)
    Me.SecondValueLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.SecondValueLabel.Name = "Label3"
    Me.SecondValueLabel.Size = New System.Drawing.Size(107, 16)
    Me.SecondValueLabel.TabIndex = 56
    Me.SecondValueLabel.Text = "Tamanho da fonte:"
    '
    'ChoiceLabel
    '
    Me.ChoiceLabel.AutoSize = True
    Me.ChoiceLabel.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ChoiceLabel.Location = New System.Drawing.Point(21, 207)
    Me.ChoiceLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.ChoiceLabel.Name = "lblTamanhoFonte"
    Me.ChoiceLabel.Size = New System.Drawing.Size(124, 16)
    Me.ChoiceLabel.TabIndex = 61
    Me.ChoiceLabel.Text = "Cor do fundo do grid:"
    '
    'ChoiceCombo
    '
    Me.ChoiceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ChoiceCombo.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ChoiceCombo.FormattingEnabled = True
    Me.ChoiceCombo.Items.AddRange(New Object() {"Branco", "Azul", "Vermelho", "Verde", "Amarelo"})
    Me.ChoiceCombo.Location = New System.Drawing.Point(295, 205)
    Me.ChoiceCombo.Margin = New System.Windows.Forms.Padding(2)
    Me.ChoiceCombo.Name = "Label8"
    Me.ChoiceCombo.Size = New System.Drawing.Size(44, 23)
    Me.ChoiceCombo.TabIndex = 59
    '
    'ComboLabel
    '
    Me.ComboLabel.AutoSize = True
    Me.ComboLabel.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ComboLabel.Location = New System.Drawing.Point(21, 178)
    Me.ComboLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.ComboLabel.Name = "Label9"
    Me.ComboLabel.Size = New System.Drawing.Size(89, 16)
    Me.ComboLabel.TabIndex = 60
    Me.ComboLabel.Text = "Tipo da fonte:"
    '
    'FontCombo
    '
    Me.FontCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.FontCombo.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FontCombo.FormattingEnabled = True
    Me.FontCombo.Location = New System.Drawing.Point(202, 176)
    Me.FontCombo.Margin = New System.Windows.Forms.Padding(2)
    Me.FontCombo.Name = "Label10"
    Me.FontCombo.Size = New System.Drawing.Size(137, 23)
    Me.FontCombo.TabIndex = 58
    '
    'CloseButton
    '
    Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.CloseButton.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CloseButton.Location = New System.Drawing.Point(220, 278)
    Me.CloseButton.Margin = New System.Windows.Forms.Padding(2)
    Me.CloseButton.Name = "c1btnCancel"
    Me.CloseButton.Size = New System.Drawing.Size(74, 25)
    Me.CloseButton.TabIndex = 64
    Me.CloseButton.Text = "Cancelar"
    Me.CloseButton.UseVisualStyleBackColor = True
    '
    'HelpButton
    '
    Me.HelpButton.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.HelpButton.Location = New System.Drawing.Point(142, 278)
    Me.HelpButton.Margin = New System.Windows.Forms.Padding(2)
    Me.HelpButton.Name = "c1btnAjuda"
    Me.HelpButton.Size = New System.Drawing.Size(74, 25)
    Me.HelpButton.TabIndex = 63
    Me.HelpButton.Text = "Ajuda"
    Me.HelpButton.UseVisualStyleBackColor = True
    '
    'OkButton
    '
    Me.OkButton.Font = New System.Drawing.Font(ReportDataBridge.FontName, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.OkButton.Location = New System.Drawing.Point(63, 278)
    Me.OkButton.Margin = New System.Windows.Forms.Padding(2)
    Me.OkButton.Name = "btnOK"
    Me.OkButton.Size = New System.Drawing.Size(74, 25)
    Me.OkButton.TabIndex = 62
    Me.OkButton.Text = "OK"
    Me.OkButton.UseVisualStyleBackColor = True
    '
    'BuscarPreferencias
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(357, 338)
    Me.Controls.Add(Me.CloseButton)
    Me.Controls.Add(Me.HelpButton)
    Me.Controls.Add(Me.OkButton)
    Me.Controls.Add(Me.ChoiceLabel)
    Me.Controls.Add(Me.ChoiceCombo)
    Me.Controls.Add(Me.ComboLabel)
    Me.Controls.Add(Me.FontCombo)
    Me.Controls.Add(Me.FirstValueEdit)
    Me.Controls.Add(Me.FirstValueLabel)
    Me.Controls.Add(Me.SecondValueEdit)
    Me.Controls.Add(Me.SecondValueLabel)
    Me.Controls.Add(Me.TitleLabel)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MinimizeBox = False
    Me.Name = "BuscarPreferencias"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Preferências do aplicativo"
    CType(Me.FirstValueEdit, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SecondValueEdit, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents TitleLabel As System.Windows.Forms.Label
  Friend WithEvents FirstValueEdit As C1.Win.C1Input.C1NumericEdit
  Friend WithEvents FirstValueLabel As System.Windows.Forms.Label
  Friend WithEvents SecondValueEdit As C1.Win.C1Input.C1NumericEdit
  Friend WithEvents SecondValueLabel As System.Windows.Forms.Label
  Friend WithEvents ChoiceLabel As System.Windows.Forms.Label
  Friend WithEvents ChoiceCombo As System.Windows.Forms.ComboBox
  Friend WithEvents ComboLabel As System.Windows.Forms.Label
  Friend WithEvents FontCombo As System.Windows.Forms.ComboBox
  Friend WithEvents CloseButton As System.Windows.Forms.Button
  Friend Shadows WithEvents HelpButton As System.Windows.Forms.Button
  Friend WithEvents OkButton As System.Windows.Forms.Button
End Class
