<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PAnexo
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ContasGroup = New System.Windows.Forms.GroupBox()
        Me.PeriodoGroup = New System.Windows.Forms.GroupBox()
        Me.rdb_Contas = New System.Windows.Forms.RadioButton()
        Me.rdb_Anual = New System.Windows.Forms.RadioButton()
        Me.ContasGroup.SuspendLayout()
        Me.PeriodoGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContasGroup
        '
        Me.ContasGroup.Controls.Add(Me.rdb_Contas)
        Me.ContasGroup.Location = New System.Drawing.Point(12, 12)
        Me.ContasGroup.Name = "ContasGroup"
        Me.ContasGroup.Size = New System.Drawing.Size(200, 48)
        Me.ContasGroup.TabIndex = 0
        Me.ContasGroup.TabStop = False
        '
        'PeriodoGroup
        '
        Me.PeriodoGroup.Controls.Add(Me.rdb_Anual)
        Me.PeriodoGroup.Location = New System.Drawing.Point(12, 66)
        Me.PeriodoGroup.Name = "PeriodoGroup"
        Me.PeriodoGroup.Size = New System.Drawing.Size(200, 48)
        Me.PeriodoGroup.TabIndex = 1
        Me.PeriodoGroup.TabStop = False
        '
        'rdb_Contas
        '
        Me.rdb_Contas.AutoSize = True
        Me.rdb_Contas.Location = New System.Drawing.Point(12, 20)
        Me.rdb_Contas.Name = "rdb_Contas"
        Me.rdb_Contas.TabIndex = 0
        Me.rdb_Contas.TabStop = True
        Me.rdb_Contas.UseVisualStyleBackColor = True
        '
        'rdb_Anual
        '
        Me.rdb_Anual.AutoSize = True
        Me.rdb_Anual.Location = New System.Drawing.Point(12, 20)
        Me.rdb_Anual.Name = "rdb_Anual"
        Me.rdb_Anual.TabIndex = 0
        Me.rdb_Anual.TabStop = True
        Me.rdb_Anual.UseVisualStyleBackColor = True
        '
        'PAnexo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(224, 126)
        Me.Controls.Add(Me.PeriodoGroup)
        Me.Controls.Add(Me.ContasGroup)
        Me.Name = "PAnexo"
        Me.ContasGroup.ResumeLayout(False)
        Me.ContasGroup.PerformLayout()
        Me.PeriodoGroup.ResumeLayout(False)
        Me.PeriodoGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ContasGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PeriodoGroup As System.Windows.Forms.GroupBox
    Friend WithEvents rdb_Contas As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_Anual As System.Windows.Forms.RadioButton
End Class
