<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompactRepairForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CompactRepairForm))
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.btnAyuda = New System.Windows.Forms.Button()
        Me.StartButton = New System.Windows.Forms.Button()
        Me.StepOneLabel = New System.Windows.Forms.Label()
        Me.StepTwoLabel = New System.Windows.Forms.Label()
        Me.StepFourLabel = New System.Windows.Forms.Label()
        Me.StepThreeLabel = New System.Windows.Forms.Label()
        Me.StepFiveLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'MessageLabel
        '
        Me.MessageLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.Location = New System.Drawing.Point(29, 27)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(433, 100)
        Me.MessageLabel.TabIndex = 0
        Me.MessageLabel.Text = "Los recursos del sistema están por ser utilizados. Omita las opciones, sólo debe " & _
    "hacerlo si está seguro de que ningún usuario esta usando el sistema."
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(301, 278)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(104, 29)
        Me.CancelButton.TabIndex = 30
        Me.CancelButton.Text = "C&errar"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'btnAyuda
        '
        Me.btnAyuda.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAyuda.Location = New System.Drawing.Point(190, 278)
        Me.btnAyuda.Name = "btnAyuda"
        Me.btnAyuda.Size = New System.Drawing.Size(104, 29)
        Me.btnAyuda.TabIndex = 29
        Me.btnAyuda.Text = "A&yuda"
        Me.btnAyuda.UseVisualStyleBackColor = True
        '
        'StartButton
        '
        Me.StartButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartButton.Location = New System.Drawing.Point(79, 278)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(104, 29)
        Me.StartButton.TabIndex = 28
        Me.StartButton.Text = "&Salvar base de datos"
        Me.StartButton.UseVisualStyleBackColor = True
        '
        'StepOneLabel
        '
        Me.StepOneLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StepOneLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StepOneLabel.Location = New System.Drawing.Point(33, 138)
        Me.StepOneLabel.Name = "StepOneLabel"
        Me.StepOneLabel.Size = New System.Drawing.Size(429, 22)
        Me.StepOneLabel.TabIndex = 31
        '
        'StepTwoLabel
        '
        Me.StepTwoLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StepTwoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StepTwoLabel.Location = New System.Drawing.Point(33, 160)
        Me.StepTwoLabel.Name = "StepTwoLabel"
        Me.StepTwoLabel.Size = New System.Drawing.Size(429, 22)
        Me.StepTwoLabel.TabIndex = 32
        '
        'StepFourLabel
        '
        Me.StepFourLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StepFourLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StepFourLabel.Location = New System.Drawing.Point(33, 201)
        Me.StepFourLabel.Name = "StepFourLabel"
        Me.StepFourLabel.Size = New System.Drawing.Size(429, 22)
        Me.StepFourLabel.TabIndex = 34
        '
        'StepThreeLabel
        '
        Me.StepThreeLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StepThreeLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StepThreeLabel.Location = New System.Drawing.Point(33, 179)
        Me.StepThreeLabel.Name = "StepThreeLabel"
        Me.StepThreeLabel.Size = New System.Drawing.Size(429, 22)
        Me.StepThreeLabel.TabIndex = 33
        '
        'StepFiveLabel
        '
        Me.StepFiveLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StepFiveLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StepFiveLabel.Location = New System.Drawing.Point(33, 223)
        Me.StepFiveLabel.Name = "StepFiveLabel"
        Me.StepFiveLabel.Size = New System.Drawing.Size(429, 22)
        Me.StepFiveLabel.TabIndex = 35
        '
        'CompactRepairForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 321)
        Me.Controls.Add(Me.StepFiveLabel)
        Me.Controls.Add(Me.StepFourLabel)
        Me.Controls.Add(Me.StepThreeLabel)
        Me.Controls.Add(Me.StepTwoLabel)
        Me.Controls.Add(Me.StepOneLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.btnAyuda)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.MessageLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "CompactRepairForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monitor del Sistema"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents btnAyuda As System.Windows.Forms.Button
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents StepOneLabel As System.Windows.Forms.Label
    Friend WithEvents StepTwoLabel As System.Windows.Forms.Label
    Friend WithEvents StepFourLabel As System.Windows.Forms.Label
    Friend WithEvents StepThreeLabel As System.Windows.Forms.Label
    Friend WithEvents StepFiveLabel As System.Windows.Forms.Label
End Class
