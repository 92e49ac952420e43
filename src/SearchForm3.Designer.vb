<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchForm3
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.FindNextButton = New System.Windows.Forms.Button()
        Me.FindButton = New System.Windows.Forms.Button()
        Me.ColumnComboBox = New System.Windows.Forms.ComboBox()
        Me.ColumnLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CloseButton
        '
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Location = New System.Drawing.Point(298, 89)
        Me.CloseButton.Name = "cmdCancelButto"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 13
        Me.CloseButton.Text = "&Cancelar"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'FindNextButton
        '
        Me.FindNextButton.Enabled = False
        Me.FindNextButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindNextButton.Location = New System.Drawing.Point(164, 89)
        Me.FindNextButton.Name = "cmdContiButto"
        Me.FindNextButton.Size = New System.Drawing.Size(128, 23)
        Me.FindNextButton.TabIndex = 12
        Me.FindNextButton.Text = "&Continuar Busqueda"
        Me.FindNextButton.UseVisualStyleBackColor = True
        '
        'FindButton
        '
        Me.FindButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindButton.Location = New System.Drawing.Point(83, 89)
        Me.FindButton.Name = "cmdInicioButto"
        Me.FindButton.Size = New System.Drawing.Size(75, 23)
        Me.FindButton.TabIndex = 11
        Me.FindButton.Text = "&Inicio"
        Me.FindButton.UseVisualStyleBackColor = True
        '
        'ColumnComboBox
        '
        Me.ColumnComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnComboBox.FormattingEnabled = True
        Me.ColumnComboBox.Items.AddRange(New Object() {"Codigo", "Compania", "Razon Social", "Contacto", "Telefono", "Celular", "Todos"})
        Me.ColumnComboBox.Location = New System.Drawing.Point(149, 41)
        Me.ColumnComboBox.Name = "CmbAyuda"
        Me.ColumnComboBox.Size = New System.Drawing.Size(258, 23)
        Me.ColumnComboBox.TabIndex = 10
        '
        'ColumnLabel
        '
        Me.ColumnLabel.AutoSize = True
        Me.ColumnLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnLabel.Location = New System.Drawing.Point(37, 43)
        Me.ColumnLabel.Name = "nlbTipoAyuda"
        Me.ColumnLabel.Size = New System.Drawing.Size(89, 15)
        Me.ColumnLabel.TabIndex = 9
        Me.ColumnLabel.Text = "Tipo de Ayuda:"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(37, 12)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.Size = New System.Drawing.Size(62, 18)
        Me.TitleLabel.TabIndex = 8
        Me.TitleLabel.Text = "Buscar:"
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchTextBox.Location = New System.Drawing.Point(123, 12)
        Me.SearchTextBox.Name = "txtBuscTexto"
        Me.SearchTextBox.Size = New System.Drawing.Size(284, 21)
        Me.SearchTextBox.TabIndex = 7
        '
        'SearchForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(444, 124)
        Me.ControlBox = False
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.FindNextButton)
        Me.Controls.Add(Me.FindButton)
        Me.Controls.Add(Me.ColumnComboBox)
        Me.Controls.Add(Me.ColumnLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.SearchTextBox)
        Me.KeyPreview = True
        Me.Name = "frmC_Busque"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Forma de Ayuda de Busqueda"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents FindNextButton As System.Windows.Forms.Button
    Friend WithEvents FindButton As System.Windows.Forms.Button
    Friend WithEvents ColumnComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox

End Class
