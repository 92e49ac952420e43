<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PGerencial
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
        Me.cmb_CasasLista = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'cmb_CasasLista
        '
        Me.cmb_CasasLista.Location = New System.Drawing.Point(12, 12)
        Me.cmb_CasasLista.Name = "cmb_CasasLista"
        Me.cmb_CasasLista.Size = New System.Drawing.Size(200, 21)
        Me.cmb_CasasLista.TabIndex = 0
        '
        'PGerencial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(224, 45)
        Me.Controls.Add(Me.cmb_CasasLista)
        Me.Name = "PGerencial"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmb_CasasLista As System.Windows.Forms.ComboBox
End Class
