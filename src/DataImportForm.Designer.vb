<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataImportForm))
        Me.rbTodas = New System.Windows.Forms.RadioButton()
        Me.rbApenas = New System.Windows.Forms.RadioButton()
        Me.txtContaInicial = New C1.Win.C1Input.C1NumericEdit()
        Me.txtContaFinal = New C1.Win.C1Input.C1NumericEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnExecutar = New System.Windows.Forms.Button()
        Me.btnFechar = New System.Windows.Forms.Button()
        Me.btnRestaurarBackup = New System.Windows.Forms.Button()
        CType(Me.txtContaInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContaFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbTodas
        '
        Me.rbTodas.AutoSize = True
        Me.rbTodas.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTodas.Location = New System.Drawing.Point(58, 40)
        Me.rbTodas.Name = "rbTodas"
        Me.rbTodas.Size = New System.Drawing.Size(206, 21)
        Me.rbTodas.TabIndex = 0
        Me.rbTodas.Text = "Restaurar todas as Contas"
        Me.rbTodas.UseVisualStyleBackColor = True
        '
        'rbApenas
        '
        Me.rbApenas.AutoSize = True
        Me.rbApenas.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbApenas.Location = New System.Drawing.Point(58, 79)
        Me.rbApenas.Name = "rbApenas"
        Me.rbApenas.Size = New System.Drawing.Size(171, 21)
        Me.rbApenas.TabIndex = 1
        Me.rbApenas.Text = "Restaurar apenas a conta"
        Me.rbApenas.UseVisualStyleBackColor = True
        '
        'txtContaInicial
        '
        Me.txtContaInicial.AutoSize = False
        Me.txtContaInicial.Calculator.DisplayFormat = "#,##0.00;[#,##0.00]"
        Me.txtContaInicial.DataType = GetType(Integer)
        Me.txtContaInicial.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaInicial.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomTextInput
        Me.txtContaInicial.Location = New System.Drawing.Point(136, 124)
        Me.txtContaInicial.MaximumSize = New System.Drawing.Size(200, 21)
        Me.txtContaInicial.MinimumSize = New System.Drawing.Size(0, 21)
        Me.txtContaInicial.Name = "txtContaInicial"
        Me.txtContaInicial.NumericInputKeys = C1.Win.C1Input.NumericInputKeyFlags.[Decimal]
        Me.txtContaInicial.Size = New System.Drawing.Size(60, 21)
        Me.txtContaInicial.TabIndex = 2
        Me.txtContaInicial.Tag = Nothing
        Me.txtContaInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtContaInicial.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.txtContaInicial.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'txtContaFinal
        '
        Me.txtContaFinal.AutoSize = False
        Me.txtContaFinal.Calculator.DisplayFormat = "#,##0.00;[#,##0.00]"
        Me.txtContaFinal.DataType = GetType(Integer)
        Me.txtContaFinal.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaFinal.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomTextInput
        Me.txtContaFinal.Location = New System.Drawing.Point(254, 124)
        Me.txtContaFinal.MaximumSize = New System.Drawing.Size(200, 21)
        Me.txtContaFinal.MinimumSize = New System.Drawing.Size(0, 21)
        Me.txtContaFinal.Name = "txtContaFinal"
        Me.txtContaFinal.NumericInputKeys = C1.Win.C1Input.NumericInputKeyFlags.[Decimal]
        Me.txtContaFinal.Size = New System.Drawing.Size(60, 21)
        Me.txtContaFinal.TabIndex = 3
        Me.txtContaFinal.Tag = Nothing
        Me.txtContaFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtContaFinal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.txtContaFinal.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(68, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Conta Inicial"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(202, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "até Final"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExecutar
        '
        Me.btnExecutar.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExecutar.Location = New System.Drawing.Point(247, 195)
        Me.btnExecutar.Name = "btnExecutar"
        Me.btnExecutar.Size = New System.Drawing.Size(89, 25)
        Me.btnExecutar.TabIndex = 16
        Me.btnExecutar.Text = "&Executar"
        Me.btnExecutar.UseVisualStyleBackColor = True
        '
        'btnFechar
        '
        Me.btnFechar.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFechar.Location = New System.Drawing.Point(152, 195)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(89, 25)
        Me.btnFechar.TabIndex = 15
        Me.btnFechar.Text = "&Fechar"
        Me.btnFechar.UseVisualStyleBackColor = True
        '
        'btnRestaurarBackup
        '
        Me.btnRestaurarBackup.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestaurarBackup.Location = New System.Drawing.Point(57, 195)
        Me.btnRestaurarBackup.Name = "btnRestaurarBackup"
        Me.btnRestaurarBackup.Size = New System.Drawing.Size(89, 25)
        Me.btnRestaurarBackup.TabIndex = 14
        Me.btnRestaurarBackup.Text = "&Restaurar"
        Me.btnRestaurarBackup.UseVisualStyleBackColor = True
        '
        'DataImportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(390, 262)
        Me.Controls.Add(Me.btnExecutar)
        Me.Controls.Add(Me.btnFechar)
        Me.Controls.Add(Me.btnRestaurarBackup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtContaFinal)
        Me.Controls.Add(Me.txtContaInicial)
        Me.Controls.Add(Me.rbApenas)
        Me.Controls.Add(Me.rbTodas)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "AtribuirValorInicialConta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Restaurar Valor Inicial da Conta"
        CType(Me.txtContaInicial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContaFinal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rbTodas As System.Windows.Forms.RadioButton
    Friend WithEvents rbApenas As System.Windows.Forms.RadioButton
    Friend WithEvents txtContaInicial As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtContaFinal As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnExecutar As System.Windows.Forms.Button
    Friend WithEvents btnFechar As System.Windows.Forms.Button
    Friend WithEvents btnRestaurarBackup As System.Windows.Forms.Button
End Class
