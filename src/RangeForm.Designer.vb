<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RangeForm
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim componentResources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RangeForm))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnConfirm = New System.Windows.Forms.Button()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.numTo = New C1.Win.C1Input.C1NumericEdit()
        Me.numFrom = New C1.Win.C1Input.C1NumericEdit()
        Me.rbRange = New System.Windows.Forms.RadioButton()
        Me.rbSingle = New System.Windows.Forms.RadioButton()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.numNumber = New C1.Win.C1Input.C1NumericEdit()
        CType(Me.numTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(254, 201)
        Me.btnClose.Name = StringResources.GetString(587010544)
        Me.btnClose.Size = New System.Drawing.Size(89, 25)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = StringResources.GetString(587010498)
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Location = New System.Drawing.Point(159, 201)
        Me.btnHelp.Name = StringResources.GetString(587011578)
        Me.btnHelp.Size = New System.Drawing.Size(89, 25)
        Me.btnHelp.TabIndex = 6
        Me.btnHelp.Text = StringResources.GetString(587011529)
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnConfirm
        '
        Me.btnConfirm.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirm.Location = New System.Drawing.Point(64, 201)
        Me.btnConfirm.Name = StringResources.GetString(587010335)
        Me.btnConfirm.Size = New System.Drawing.Size(89, 25)
        Me.btnConfirm.TabIndex = 5
        Me.btnConfirm.Text = StringResources.GetString(587011198)
        Me.btnConfirm.UseVisualStyleBackColor = True
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(222, 143)
        Me.lblTo.Name = StringResources.GetString(587011149)
        Me.lblTo.Size = New System.Drawing.Size(52, 15)
        Me.lblTo.TabIndex = 3
        Me.lblTo.Text = StringResources.GetString(587036583)
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(87, 143)
        Me.lblFrom.Name = StringResources.GetString(587011114)
        Me.lblFrom.Size = New System.Drawing.Size(58, 15)
        Me.lblFrom.TabIndex = 1
        Me.lblFrom.Text = StringResources.GetString(587036598)
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numTo
        '
        Me.numTo.AutoSize = False
        Me.numTo.Calculator.DisplayFormat = StringResources.GetString(587010211)
        Me.numTo.DataType = GetType(Integer)
        Me.numTo.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTo.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.numTo.Location = New System.Drawing.Point(283, 140)
        Me.numTo.MaximumSize = New System.Drawing.Size(200, 21)
        Me.numTo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.numTo.Name = StringResources.GetString(587036549)
        Me.numTo.NumericInputKeys = CType(8, C1.Win.C1Input.NumericInputKeyFlags)
        Me.numTo.Size = New System.Drawing.Size(60, 21)
        Me.numTo.TabIndex = 4
        Me.numTo.Tag = Nothing
        Me.numTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTo.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.numTo.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'numFrom
        '
        Me.numFrom.AutoSize = False
        Me.numFrom.Calculator.DisplayFormat = StringResources.GetString(587010211)
        Me.numFrom.DataType = GetType(Integer)
        Me.numFrom.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numFrom.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.numFrom.Location = New System.Drawing.Point(155, 140)
        Me.numFrom.MaximumSize = New System.Drawing.Size(200, 21)
        Me.numFrom.MinimumSize = New System.Drawing.Size(0, 21)
        Me.numFrom.Name = StringResources.GetString(587036571)
        Me.numFrom.NumericInputKeys = CType(8, C1.Win.C1Input.NumericInputKeyFlags)
        Me.numFrom.Size = New System.Drawing.Size(60, 21)
        Me.numFrom.TabIndex = 2
        Me.numFrom.Tag = Nothing
        Me.numFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numFrom.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.numFrom.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'rbRange
        '
        Me.rbRange.AutoSize = True
        Me.rbRange.Font = New System.Drawing.Font(StringResources.GetString(587011172), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRange.Location = New System.Drawing.Point(66, 114)
        Me.rbRange.Name = StringResources.GetString(587035762)
        Me.rbRange.Size = New System.Drawing.Size(193, 22)
        Me.rbRange.TabIndex = 10
        Me.rbRange.Text = StringResources.GetString(587035722)
        Me.rbRange.UseVisualStyleBackColor = True
        '
        'rbSingle
        '
        Me.rbSingle.AutoSize = True
        Me.rbSingle.Font = New System.Drawing.Font(StringResources.GetString(587011172), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSingle.Location = New System.Drawing.Point(65, 41)
        Me.rbSingle.Name = StringResources.GetString(587035689)
        Me.rbSingle.Size = New System.Drawing.Size(159, 22)
        Me.rbSingle.TabIndex = 8
        Me.rbSingle.Text = StringResources.GetString(587035710)
        Me.rbSingle.UseVisualStyleBackColor = True
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.Location = New System.Drawing.Point(87, 71)
        Me.lblNumber.Name = StringResources.GetString(587011320)
        Me.lblNumber.Size = New System.Drawing.Size(62, 15)
        Me.lblNumber.TabIndex = 9
        Me.lblNumber.Text = StringResources.GetString(587035672)
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numNumber
        '
        Me.numNumber.AutoSize = False
        Me.numNumber.Calculator.DisplayFormat = StringResources.GetString(587010211)
        Me.numNumber.DataType = GetType(Integer)
        Me.numNumber.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numNumber.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.numNumber.Location = New System.Drawing.Point(155, 68)
        Me.numNumber.MaximumSize = New System.Drawing.Size(200, 21)
        Me.numNumber.MinimumSize = New System.Drawing.Size(0, 21)
        Me.numNumber.Name = StringResources.GetString(587019777)
        Me.numNumber.NumericInputKeys = CType(8, C1.Win.C1Input.NumericInputKeyFlags)
        Me.numNumber.Size = New System.Drawing.Size(60, 21)
        Me.numNumber.TabIndex = 0
        Me.numNumber.Tag = Nothing
        Me.numNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numNumber.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.numNumber.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'RangeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 262)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.numNumber)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.numTo)
        Me.Controls.Add(Me.numFrom)
        Me.Controls.Add(Me.rbRange)
        Me.Controls.Add(Me.rbSingle)
        Me.Icon = CType(componentResources.GetObject(StringResources.GetString(587011237)), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = StringResources.GetString(587035881)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringResources.GetString(587035901)
        CType(Me.numTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents numTo As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents numFrom As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents rbRange As System.Windows.Forms.RadioButton
    Friend WithEvents rbSingle As System.Windows.Forms.RadioButton
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents numNumber As C1.Win.C1Input.C1NumericEdit
End Class
