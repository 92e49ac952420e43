<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Cedinte_Consultar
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
        Me.tbx_Nome = New System.Windows.Forms.TextBox()
        Me.DateNow = New System.Windows.Forms.TextBox()
        Me.tbx_Cod = New System.Windows.Forms.TextBox()
        Me.fgDEV = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.tbx_ValEmp = New System.Windows.Forms.TextBox()
        CType(Me.fgDEV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbx_Nome
        '
        Me.tbx_Nome.Location = New System.Drawing.Point(12, 12)
        Me.tbx_Nome.Name = "tbx_Nome"
        Me.tbx_Nome.ReadOnly = True
        Me.tbx_Nome.Size = New System.Drawing.Size(300, 20)
        Me.tbx_Nome.TabIndex = 0
        '
        'DateNow
        '
        Me.DateNow.Location = New System.Drawing.Point(318, 12)
        Me.DateNow.Name = "DateNow"
        Me.DateNow.ReadOnly = True
        Me.DateNow.Size = New System.Drawing.Size(100, 20)
        Me.DateNow.TabIndex = 1
        '
        'tbx_Cod
        '
        Me.tbx_Cod.Location = New System.Drawing.Point(424, 12)
        Me.tbx_Cod.Name = "tbx_Cod"
        Me.tbx_Cod.ReadOnly = True
        Me.tbx_Cod.Size = New System.Drawing.Size(100, 20)
        Me.tbx_Cod.TabIndex = 2
        '
        'fgDEV
        '
        Me.fgDEV.AllowEditing = False
        Me.fgDEV.Cols.Count = 5
        Me.fgDEV.Cols.Fixed = 0
        Me.fgDEV.Location = New System.Drawing.Point(12, 38)
        Me.fgDEV.Name = "fgDEV"
        Me.fgDEV.Rows.Count = 1
        Me.fgDEV.Size = New System.Drawing.Size(512, 250)
        Me.fgDEV.TabIndex = 3
        '
        'tbx_ValEmp
        '
        Me.tbx_ValEmp.Location = New System.Drawing.Point(424, 294)
        Me.tbx_ValEmp.Name = "tbx_ValEmp"
        Me.tbx_ValEmp.ReadOnly = True
        Me.tbx_ValEmp.Size = New System.Drawing.Size(100, 20)
        Me.tbx_ValEmp.TabIndex = 4
        Me.tbx_ValEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'F_Cedinte_Consultar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 326)
        Me.Controls.Add(Me.tbx_ValEmp)
        Me.Controls.Add(Me.fgDEV)
        Me.Controls.Add(Me.tbx_Cod)
        Me.Controls.Add(Me.DateNow)
        Me.Controls.Add(Me.tbx_Nome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "F_Cedinte_Consultar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.fgDEV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbx_Nome As System.Windows.Forms.TextBox
    Friend WithEvents DateNow As System.Windows.Forms.TextBox
    Friend WithEvents tbx_Cod As System.Windows.Forms.TextBox
    Friend WithEvents fgDEV As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tbx_ValEmp As System.Windows.Forms.TextBox
End Class
