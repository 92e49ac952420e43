<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordDialog
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.PasswordTextBox = New C1.Win.C1Input.C1TextBox()
        CType(Me.PasswordTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(198, 105)
        Me.CancelButton.Name = StringResources.GetString(587010544)
        Me.CancelButton.Size = New System.Drawing.Size(104, 25)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Text = StringResources.GetString(587010498)
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(88, 105)
        Me.OkButton.Name = StringResources.GetString(587010335)
        Me.OkButton.Size = New System.Drawing.Size(104, 25)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Text = StringResources.GetString(587011198)
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.Font = New System.Drawing.Font(StringResources.GetString(587011269), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.Location = New System.Drawing.Point(3, 9)
        Me.MessageLabel.Name = StringResources.GetString(587011320)
        Me.MessageLabel.Size = New System.Drawing.Size(381, 35)
        Me.MessageLabel.TabIndex = 36
        Me.MessageLabel.Text = StringResources.GetString(587018895)
        Me.MessageLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.AutoSize = False
        Me.PasswordTextBox.Font = New System.Drawing.Font(StringResources.GetString(587011269), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordTextBox.Location = New System.Drawing.Point(88, 60)
        Me.PasswordTextBox.Name = StringResources.GetString(587019123)
        Me.PasswordTextBox.PasswordChar = CType("*", Char)
        Me.PasswordTextBox.Size = New System.Drawing.Size(214, 25)
        Me.PasswordTextBox.TabIndex = 0
        Me.PasswordTextBox.Tag = Nothing
        '
        'PasswordDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 142)
        Me.ControlBox = False
        Me.Controls.Add(Me.PasswordTextBox)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Name = StringResources.GetString(587019074)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PasswordTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordTextBox As C1.Win.C1Input.C1TextBox

End Class
