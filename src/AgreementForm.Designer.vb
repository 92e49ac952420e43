<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AgreementForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AgreementForm))
        Me.OkButton = New System.Windows.Forms.Button()
        Me.DeclineRadio = New System.Windows.Forms.RadioButton()
        Me.AcceptRadio = New System.Windows.Forms.RadioButton()
        Me.AgreementTextBox = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(245, 424)
        Me.OkButton.Name = "Button2"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 8
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'DeclineRadio
        '
        Me.DeclineRadio.AutoSize = True
        Me.DeclineRadio.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeclineRadio.Location = New System.Drawing.Point(111, 427)
        Me.DeclineRadio.Name = "RadioButton2"
        Me.DeclineRadio.Size = New System.Drawing.Size(81, 19)
        Me.DeclineRadio.TabIndex = 7
        Me.DeclineRadio.TabStop = True
        Me.DeclineRadio.Text = "Principal"
        Me.DeclineRadio.UseVisualStyleBackColor = True
        '
        'AcceptRadio
        '
        Me.AcceptRadio.AutoSize = True
        Me.AcceptRadio.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcceptRadio.Location = New System.Drawing.Point(22, 427)
        Me.AcceptRadio.Name = "RadioButton1"
        Me.AcceptRadio.Size = New System.Drawing.Size(62, 19)
        Me.AcceptRadio.TabIndex = 6
        Me.AcceptRadio.TabStop = True
        Me.AcceptRadio.Text = "Lista"
        Me.AcceptRadio.UseVisualStyleBackColor = True
        '
        'AgreementTextBox
        '
        Me.AgreementTextBox.Location = New System.Drawing.Point(22, 73)
        Me.AgreementTextBox.Multiline = True
        Me.AgreementTextBox.Name = "TextBox1"
        Me.AgreementTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AgreementTextBox.Size = New System.Drawing.Size(350, 333)
        Me.AgreementTextBox.TabIndex = 9
        Me.AgreementTextBox.Text = resources.GetString("TextBox1.Text")
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(25, 9)
        Me.TitleLabel.Name = "Label2"
        Me.TitleLabel.Size = New System.Drawing.Size(347, 44)
        Me.TitleLabel.TabIndex = 5
        Me.TitleLabel.Text = "Como automatizar ações?"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AgreementForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 475)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.DeclineRadio)
        Me.Controls.Add(Me.AcceptRadio)
        Me.Controls.Add(Me.AgreementTextBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Minhas_Tarefas"
        Me.Text = "Dicas - Minhas Tarefas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents DeclineRadio As System.Windows.Forms.RadioButton
    Friend WithEvents AcceptRadio As System.Windows.Forms.RadioButton
    Friend WithEvents AgreementTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
End Class
