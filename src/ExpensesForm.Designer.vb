<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExpensesForm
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
        Me.ExpensesGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.ExpensesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExpensesGrid
        '
        Me.ExpensesGrid.Cols.Count = 5
        Me.ExpensesGrid.Cols.Fixed = 0
        Me.ExpensesGrid.Rows.Count = 1
        Me.ExpensesGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExpensesGrid.Name = "ExpensesGrid"
        Me.ExpensesGrid.TabIndex = 0
        '
        'ExpensesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.ExpensesGrid)
        Me.Name = "ExpensesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.ExpensesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ExpensesGrid As C1.Win.C1FlexGrid.C1FlexGrid
End Class
