<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MovementsForm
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
        Me.SearchTextBox = New System.Windows.Forms.ComboBox()
        Me.Grid = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.SearchTextBox.Name = "SearchTextBox"
        Me.SearchTextBox.TabIndex = 0
        '
        'Grid
        '
        Me.Grid.Cols.Count = 9
        Me.Grid.Cols.Fixed = 0
        Me.Grid.Rows.Count = 1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.Name = "Grid"
        Me.Grid.TabIndex = 1
        '
        'MovementsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.SearchTextBox)
        Me.Name = "MovementsForm"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SearchTextBox As System.Windows.Forms.ComboBox
    Friend WithEvents Grid As C1.Win.C1FlexGrid.C1FlexGrid
End Class
