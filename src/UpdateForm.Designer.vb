<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdateForm))
        Me.AutoCheckBox = New System.Windows.Forms.CheckBox()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckUpdateButton = New System.Windows.Forms.Button()
        Me.UpdateGroup = New System.Windows.Forms.GroupBox()
        Me.ErrorLabel = New System.Windows.Forms.Label()
        Me.lblUpdateStatus = New System.Windows.Forms.Label()
        Me.DownloadLabel = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.UpdateGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'AutoCheckBox
        '
        Me.AutoCheckBox.AutoSize = True
        Me.AutoCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoCheckBox.Location = New System.Drawing.Point(52, 278)
        Me.AutoCheckBox.Name = "CheckBox1"
        Me.AutoCheckBox.Size = New System.Drawing.Size(345, 19)
        Me.AutoCheckBox.TabIndex = 15
        Me.AutoCheckBox.Text = "Chequear actualizaciones al iniciar el Sal√≥n (Obligatorio)"
        Me.AutoCheckBox.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Location = New System.Drawing.Point(277, 313)
        Me.CloseButton.Name = "Button1"
        Me.CloseButton.Size = New System.Drawing.Size(75, 25)
        Me.CloseButton.TabIndex = 14
        Me.CloseButton.Text = "Cerrar"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(196, 313)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 25)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Ayuda"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckUpdateButton
        '
        Me.CheckUpdateButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckUpdateButton.Location = New System.Drawing.Point(115, 313)
        Me.CheckUpdateButton.Name = "Button3"
        Me.CheckUpdateButton.Size = New System.Drawing.Size(75, 25)
        Me.CheckUpdateButton.TabIndex = 12
        Me.CheckUpdateButton.Text = "Probar"
        Me.CheckUpdateButton.UseVisualStyleBackColor = True
        '
        'UpdateGroup
        '
        Me.UpdateGroup.Controls.Add(Me.ErrorLabel)
        Me.UpdateGroup.Controls.Add(Me.lblUpdateStatus)
        Me.UpdateGroup.Controls.Add(Me.DownloadLabel)
        Me.UpdateGroup.Controls.Add(Me.Label13)
        Me.UpdateGroup.Location = New System.Drawing.Point(49, 57)
        Me.UpdateGroup.Name = "GroupBox4"
        Me.UpdateGroup.Size = New System.Drawing.Size(359, 195)
        Me.UpdateGroup.TabIndex = 11
        Me.UpdateGroup.TabStop = False
        '
        'ErrorLabel
        '
        Me.ErrorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLabel.ForeColor = System.Drawing.Color.Firebrick
        Me.ErrorLabel.Location = New System.Drawing.Point(17, 100)
        Me.ErrorLabel.Name = "lblUpdateCurrent"
        Me.ErrorLabel.Size = New System.Drawing.Size(328, 92)
        Me.ErrorLabel.TabIndex = 3
        '
        'lblUpdateStatus
        '
        Me.lblUpdateStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblUpdateStatus.Location = New System.Drawing.Point(17, 70)
        Me.lblUpdateStatus.Name = "lblUpdateStatus"
        Me.lblUpdateStatus.Size = New System.Drawing.Size(328, 17)
        Me.lblUpdateStatus.TabIndex = 2
        Me.lblUpdateStatus.Text = "Update Status"
        Me.lblUpdateStatus.Visible = False
        '
        'DownloadLabel
        '
        Me.DownloadLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DownloadLabel.ForeColor = System.Drawing.Color.Blue
        Me.DownloadLabel.Location = New System.Drawing.Point(17, 42)
        Me.DownloadLabel.Name = "lblLimiteAFIP"
        Me.DownloadLabel.Size = New System.Drawing.Size(328, 17)
        Me.DownloadLabel.TabIndex = 1
        Me.DownloadLabel.Text = "Status"
        Me.DownloadLabel.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(17, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(328, 17)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Motor de Actualización"
        Me.Label13.Visible = False
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TitleLabel.Location = New System.Drawing.Point(-1, 10)
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TitleLabel.Name = "Label2"
        Me.TitleLabel.Size = New System.Drawing.Size(460, 44)
        Me.TitleLabel.TabIndex = 10
        Me.TitleLabel.Text = "Sistema de Actualización Automática"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Idel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 348)
        Me.Controls.Add(Me.AutoCheckBox)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CheckUpdateButton)
        Me.Controls.Add(Me.UpdateGroup)
        Me.Controls.Add(Me.TitleLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Idel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones Avanzadas"
        Me.UpdateGroup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AutoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckUpdateButton As System.Windows.Forms.Button
    Friend WithEvents UpdateGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents lblUpdateStatus As System.Windows.Forms.Label
    Friend WithEvents DownloadLabel As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
End Class
