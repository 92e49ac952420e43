<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.btnSuccessivo = New System.Windows.Forms.Button()
        Me.FindButton = New System.Windows.Forms.Button()
        Me.ColumnBox = New System.Windows.Forms.ComboBox()
        Me.ColumnLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.SearchBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnCancella
        '
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Location = New System.Drawing.Point(298, 89)
        Me.CloseButton.Name = "btnCancella"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 13
        Me.CloseButton.Text = "Chiudi"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'btnSuccessivo
        '
        Me.btnSuccessivo.Enabled = False
        Me.btnSuccessivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSuccessivo.Location = New System.Drawing.Point(164, 89)
        Me.btnSuccessivo.Name = "btnSuccessivo"
        Me.btnSuccessivo.Size = New System.Drawing.Size(128, 23)
        Me.btnSuccessivo.TabIndex = 12
        Me.btnSuccessivo.Text = "Cerca successivo"
        Me.btnSuccessivo.UseVisualStyleBackColor = True
        '
        'btnPrecedente
        '
        Me.FindButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindButton.Location = New System.Drawing.Point(83, 89)
        Me.FindButton.Name = "btnPrecedente"
        Me.FindButton.Size = New System.Drawing.Size(75, 23)
        Me.FindButton.TabIndex = 11
        Me.FindButton.Text = "Cerca"
        Me.FindButton.UseVisualStyleBackColor = True
        '
        'cmbCampo
        '
        Me.ColumnBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColumnBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnBox.FormattingEnabled = True
        Me.ColumnBox.Items.AddRange(New Object() {"Nome ", "Progetto ", "Data ultimo contatto ", "Data prossimo contatto ", "Progetto/Pratica", "Qualsiasi colonna"})
        Me.ColumnBox.Location = New System.Drawing.Point(149, 41)
        Me.ColumnBox.Name = "cmbCampo"
        Me.ColumnBox.Size = New System.Drawing.Size(258, 23)
        Me.ColumnBox.TabIndex = 10
        '
        'Label2
        '
        Me.ColumnLabel.AutoSize = True
        Me.ColumnLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnLabel.Location = New System.Drawing.Point(37, 43)
        Me.ColumnLabel.Name = "Label2"
        Me.ColumnLabel.Size = New System.Drawing.Size(89, 15)
        Me.ColumnLabel.TabIndex = 9
        Me.ColumnLabel.Text = "Cerca nel campo"
        '
        'Label1
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(37, 12)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.Size = New System.Drawing.Size(62, 18)
        Me.TitleLabel.TabIndex = 8
        Me.TitleLabel.Text = "Cerca"
        '
        'txtEspressione
        '
        Me.SearchBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchBox.Location = New System.Drawing.Point(123, 12)
        Me.SearchBox.Name = "txtEspressione"
        Me.SearchBox.Size = New System.Drawing.Size(284, 21)
        Me.SearchBox.TabIndex = 7
        '
        'SearchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Khaki
        Me.ClientSize = New System.Drawing.Size(444, 124)
        Me.ControlBox = False
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.btnSuccessivo)
        Me.Controls.Add(Me.FindButton)
        Me.Controls.Add(Me.ColumnBox)
        Me.Controls.Add(Me.ColumnLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.SearchBox)
        Me.Name = "SearchForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ricerca"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents btnSuccessivo As System.Windows.Forms.Button
    Friend WithEvents FindButton As System.Windows.Forms.Button
    Friend WithEvents ColumnBox As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SearchBox As System.Windows.Forms.TextBox
End Class
