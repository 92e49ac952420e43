<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashForm))
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.LblWindowsXP = New System.Windows.Forms.Label()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.CopyrightLabel = New System.Windows.Forms.Label()
        Me.SplashTimer = New System.Windows.Forms.Timer(Me.components)
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LogoPicture
        '
        Me.LogoPicture.Image = CType(resources.GetObject("PbxLogo.Image"), System.Drawing.Image)
        Me.LogoPicture.Location = New System.Drawing.Point(2, 1)
        Me.LogoPicture.Name = "LogoPicture"
        Me.LogoPicture.Size = New System.Drawing.Size(414, 288)
        Me.LogoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPicture.TabIndex = 11
        Me.LogoPicture.TabStop = False
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.StatusLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(232, 103)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(184, 18)
        Me.StatusLabel.TabIndex = 10
        Me.StatusLabel.Text = "Verificando conexão..."
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblWindowsXP
        '
        Me.LblWindowsXP.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.LblWindowsXP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWindowsXP.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblWindowsXP.Location = New System.Drawing.Point(232, 161)
        Me.LblWindowsXP.Name = "LblWindowsXP"
        Me.LblWindowsXP.Size = New System.Drawing.Size(184, 18)
        Me.LblWindowsXP.TabIndex = 9
        Me.LblWindowsXP.Text = "Verificando configurações..."
        Me.LblWindowsXP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.DescriptionLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DescriptionLabel.Location = New System.Drawing.Point(232, 121)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(184, 49)
        Me.DescriptionLabel.TabIndex = 8
        Me.DescriptionLabel.Text = "Verificando comunicação com o servidor..."
        Me.DescriptionLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.AutoSize = True
        Me.CopyrightLabel.BackColor = System.Drawing.Color.Gold
        Me.CopyrightLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyrightLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.CopyrightLabel.Location = New System.Drawing.Point(42, 253)
        Me.CopyrightLabel.Name = "CopyrightLabel"
        Me.CopyrightLabel.Size = New System.Drawing.Size(0, 16)
        Me.CopyrightLabel.TabIndex = 7
        '
        'SplashTimer
        '
        Me.SplashTimer.Interval = 4000
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 20000
        '
        'SplashForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(421, 286)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.LblWindowsXP)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.CopyrightLabel)
        Me.Controls.Add(Me.LogoPicture)
        Me.Name = "SplashForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents LblWindowsXP As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents SplashTimer As System.Windows.Forms.Timer
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer

End Class
