<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindForm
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
        Me.SearchTextBox = New System.Windows.Forms.TextBox
        Me.SearchLabel = New System.Windows.Forms.Label
        Me.ColumnLabel = New System.Windows.Forms.Label
        Me.ColumnComboBox = New System.Windows.Forms.ComboBox
        Me.FindButton = New System.Windows.Forms.Button
        Me.FindNextButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchTextBox.Location = New System.Drawing.Point(121, 22)
        Me.SearchTextBox.Name = StringResources.GetString(587007139)
        Me.SearchTextBox.Size = New System.Drawing.Size(284, 21)
        Me.SearchTextBox.TabIndex = 0
        '
        'SearchLabel
        '
        Me.SearchLabel.AutoSize = True
        Me.SearchLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchLabel.Location = New System.Drawing.Point(35, 22)
        Me.SearchLabel.Name = StringResources.GetString(587011320)
        Me.SearchLabel.Size = New System.Drawing.Size(62, 18)
        Me.SearchLabel.TabIndex = 1
        Me.SearchLabel.Text = StringResources.GetString(587007189)
        '
        'ColumnLabel
        '
        Me.ColumnLabel.AutoSize = True
        Me.ColumnLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnLabel.Location = New System.Drawing.Point(35, 53)
        Me.ColumnLabel.Name = StringResources.GetString(587011114)
        Me.ColumnLabel.Size = New System.Drawing.Size(89, 15)
        Me.ColumnLabel.TabIndex = 2
        Me.ColumnLabel.Text = StringResources.GetString(587007168)
        '
        'ColumnComboBox
        '
        Me.ColumnComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColumnComboBox.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnComboBox.FormattingEnabled = True
        Me.ColumnComboBox.Items.AddRange(New Object() {StringResources.GetString(587009536), StringResources.GetString(587009655), StringResources.GetString(587013645), StringResources.GetString(587007039), StringResources.GetString(587006986), StringResources.GetString(587007243), StringResources.GetString(587006998)})
        Me.ColumnComboBox.Location = New System.Drawing.Point(147, 51)
        Me.ColumnComboBox.Name = StringResources.GetString(587007215)
        Me.ColumnComboBox.Size = New System.Drawing.Size(258, 23)
        Me.ColumnComboBox.TabIndex = 3
        '
        'FindButton
        '
        Me.FindButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindButton.Location = New System.Drawing.Point(81, 99)
        Me.FindButton.Name = StringResources.GetString(587007009)
        Me.FindButton.Size = New System.Drawing.Size(75, 23)
        Me.FindButton.TabIndex = 4
        Me.FindButton.Text = StringResources.GetString(587007025)
        Me.FindButton.UseVisualStyleBackColor = True
        '
        'FindNextButton
        '
        Me.FindNextButton.Enabled = False
        Me.FindNextButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindNextButton.Location = New System.Drawing.Point(162, 99)
        Me.FindNextButton.Name = StringResources.GetString(587007094)
        Me.FindNextButton.Size = New System.Drawing.Size(128, 23)
        Me.FindNextButton.TabIndex = 5
        Me.FindNextButton.Text = StringResources.GetString(587007049)
        Me.FindNextButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Location = New System.Drawing.Point(296, 99)
        Me.CloseButton.Name = StringResources.GetString(587011542)
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 6
        Me.CloseButton.Text = StringResources.GetString(587011493)
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'FindForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Khaki
        Me.ClientSize = New System.Drawing.Size(454, 134)
        Me.ControlBox = False
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.FindNextButton)
        Me.Controls.Add(Me.FindButton)
        Me.Controls.Add(Me.ColumnComboBox)
        Me.Controls.Add(Me.ColumnLabel)
        Me.Controls.Add(Me.SearchLabel)
        Me.Controls.Add(Me.SearchTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = StringResources.GetString(587007255)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringResources.GetString(587007117)
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FindButton As System.Windows.Forms.Button
    Friend WithEvents FindNextButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
