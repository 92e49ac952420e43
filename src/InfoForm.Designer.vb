<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoForm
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
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.FootnoteLabel = New System.Windows.Forms.Label()
        Me.SecondLineLabel = New System.Windows.Forms.Label()
        Me.FirstLineLabel = New System.Windows.Forms.Label()
        Me.SubheadingLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font(StringResources.GetString(587011100), 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.TitleLabel.Location = New System.Drawing.Point(22, 18)
        Me.TitleLabel.Name = StringResources.GetString(587011320)
        Me.TitleLabel.Size = New System.Drawing.Size(361, 41)
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Text = StringResources.GetString(587013732)
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FootnoteLabel
        '
        Me.FootnoteLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FootnoteLabel.ForeColor = System.Drawing.Color.MediumBlue
        Me.FootnoteLabel.Location = New System.Drawing.Point(61, 154)
        Me.FootnoteLabel.Name = StringResources.GetString(587028050)
        Me.FootnoteLabel.Size = New System.Drawing.Size(271, 50)
        Me.FootnoteLabel.TabIndex = 6
        '
        'SecondLineLabel
        '
        Me.SecondLineLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLineLabel.ForeColor = System.Drawing.Color.MediumBlue
        Me.SecondLineLabel.Location = New System.Drawing.Point(61, 124)
        Me.SecondLineLabel.Name = StringResources.GetString(587028002)
        Me.SecondLineLabel.Size = New System.Drawing.Size(271, 23)
        Me.SecondLineLabel.TabIndex = 5
        '
        'FirstLineLabel
        '
        Me.FirstLineLabel.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstLineLabel.ForeColor = System.Drawing.Color.MediumBlue
        Me.FirstLineLabel.Location = New System.Drawing.Point(61, 101)
        Me.FirstLineLabel.Name = StringResources.GetString(587028018)
        Me.FirstLineLabel.Size = New System.Drawing.Size(271, 23)
        Me.FirstLineLabel.TabIndex = 4
        '
        'SubheadingLabel
        '
        Me.SubheadingLabel.Font = New System.Drawing.Font(StringResources.GetString(587011269), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubheadingLabel.Location = New System.Drawing.Point(24, 59)
        Me.SubheadingLabel.Name = StringResources.GetString(587027970)
        Me.SubheadingLabel.Size = New System.Drawing.Size(365, 23)
        Me.SubheadingLabel.TabIndex = 7
        '
        'InfoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(395, 212)
        Me.ControlBox = False
        Me.Controls.Add(Me.SubheadingLabel)
        Me.Controls.Add(Me.FootnoteLabel)
        Me.Controls.Add(Me.SecondLineLabel)
        Me.Controls.Add(Me.FirstLineLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Name = StringResources.GetString(587027987)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents FootnoteLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLineLabel As System.Windows.Forms.Label
    Friend WithEvents FirstLineLabel As System.Windows.Forms.Label
    Friend WithEvents SubheadingLabel As System.Windows.Forms.Label
End Class
