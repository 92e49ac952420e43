<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DueDateDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DueDateDialog))
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.OneDayRadio = New System.Windows.Forms.RadioButton()
        Me.OneWeekRadio = New System.Windows.Forms.RadioButton()
        Me.TwoWeekRadio = New System.Windows.Forms.RadioButton()
        Me.OneMonthRadio = New System.Windows.Forms.RadioButton()
        Me.OneYearRadio = New System.Windows.Forms.RadioButton()
        Me.SixMonthRadio = New System.Windows.Forms.RadioButton()
        Me.ThreeMonthRadio = New System.Windows.Forms.RadioButton()
        Me.TwoMonthRadio = New System.Windows.Forms.RadioButton()
        Me.NoticeLabel = New System.Windows.Forms.Label()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.LastDayCheckBox = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.Location = New System.Drawing.Point(13, 13)
        Me.HeaderLabel.Name = "Label1"
        Me.HeaderLabel.Size = New System.Drawing.Size(341, 49)
        Me.HeaderLabel.TabIndex = 0
        Me.HeaderLabel.Text = "Especifique a data de vencimento para todas as contas que deseja compartilhar."
        Me.HeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OneDayRadio
        '
        Me.OneDayRadio.AutoSize = True
        Me.OneDayRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OneDayRadio.Location = New System.Drawing.Point(52, 84)
        Me.OneDayRadio.Name = "RadioButton7"
        Me.OneDayRadio.Size = New System.Drawing.Size(59, 20)
        Me.OneDayRadio.TabIndex = 1
        Me.OneDayRadio.Text = "1 dia"
        Me.OneDayRadio.UseVisualStyleBackColor = True
        '
        'OneWeekRadio
        '
        Me.OneWeekRadio.AutoSize = True
        Me.OneWeekRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OneWeekRadio.Location = New System.Drawing.Point(52, 109)
        Me.OneWeekRadio.Name = "RadioButton6"
        Me.OneWeekRadio.Size = New System.Drawing.Size(77, 20)
        Me.OneWeekRadio.TabIndex = 2
        Me.OneWeekRadio.Text = "1 semana"
        Me.OneWeekRadio.UseVisualStyleBackColor = True
        '
        'TwoWeekRadio
        '
        Me.TwoWeekRadio.AutoSize = True
        Me.TwoWeekRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TwoWeekRadio.Location = New System.Drawing.Point(52, 134)
        Me.TwoWeekRadio.Name = "RadioButton5"
        Me.TwoWeekRadio.Size = New System.Drawing.Size(84, 20)
        Me.TwoWeekRadio.TabIndex = 3
        Me.TwoWeekRadio.Text = "2 semanas"
        Me.TwoWeekRadio.UseVisualStyleBackColor = True
        '
        'OneMonthRadio
        '
        Me.OneMonthRadio.AutoSize = True
        Me.OneMonthRadio.Checked = True
        Me.OneMonthRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OneMonthRadio.Location = New System.Drawing.Point(52, 159)
        Me.OneMonthRadio.Name = "RadioButton4"
        Me.OneMonthRadio.Size = New System.Drawing.Size(75, 20)
        Me.OneMonthRadio.TabIndex = 4
        Me.OneMonthRadio.TabStop = True
        Me.OneMonthRadio.Text = "1 mês"
        Me.OneMonthRadio.UseVisualStyleBackColor = True
        '
        'OneYearRadio
        '
        Me.OneYearRadio.AutoSize = True
        Me.OneYearRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OneYearRadio.Location = New System.Drawing.Point(214, 159)
        Me.OneYearRadio.Name = "RadioButton3"
        Me.OneYearRadio.Size = New System.Drawing.Size(59, 20)
        Me.OneYearRadio.TabIndex = 8
        Me.OneYearRadio.Text = "1 ano"
        Me.OneYearRadio.UseVisualStyleBackColor = True
        '
        'SixMonthRadio
        '
        Me.SixMonthRadio.AutoSize = True
        Me.SixMonthRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SixMonthRadio.Location = New System.Drawing.Point(214, 134)
        Me.SixMonthRadio.Name = "RadioButton2"
        Me.SixMonthRadio.Size = New System.Drawing.Size(85, 20)
        Me.SixMonthRadio.TabIndex = 7
        Me.SixMonthRadio.Text = "6 meses"
        Me.SixMonthRadio.UseVisualStyleBackColor = True
        '
        'ThreeMonthRadio
        '
        Me.ThreeMonthRadio.AutoSize = True
        Me.ThreeMonthRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThreeMonthRadio.Location = New System.Drawing.Point(214, 109)
        Me.ThreeMonthRadio.Name = "RadioButton1"
        Me.ThreeMonthRadio.Size = New System.Drawing.Size(83, 20)
        Me.ThreeMonthRadio.TabIndex = 6
        Me.ThreeMonthRadio.Text = "3 meses"
        Me.ThreeMonthRadio.UseVisualStyleBackColor = True
        '
        'TwoMonthRadio
        '
        Me.TwoMonthRadio.AutoSize = True
        Me.TwoMonthRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TwoMonthRadio.Location = New System.Drawing.Point(214, 84)
        Me.TwoMonthRadio.Name = "RadioButton8"
        Me.TwoMonthRadio.Size = New System.Drawing.Size(87, 20)
        Me.TwoMonthRadio.TabIndex = 5
        Me.TwoMonthRadio.Text = "2 meses"
        Me.TwoMonthRadio.UseVisualStyleBackColor = True
        '
        'NoticeLabel
        '
        Me.NoticeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoticeLabel.Location = New System.Drawing.Point(14, 199)
        Me.NoticeLabel.Name = "Label2"
        Me.NoticeLabel.Size = New System.Drawing.Size(312, 19)
        Me.NoticeLabel.TabIndex = 9
        Me.NoticeLabel.Text = "Data de vencimento:"
        '
        'DateLabel
        '
        Me.DateLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.Location = New System.Drawing.Point(189, 218)
        Me.DateLabel.Name = "Label4"
        Me.DateLabel.Size = New System.Drawing.Size(100, 19)
        Me.DateLabel.TabIndex = 10
        Me.DateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OkButton
        '
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OkButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(53, 305)
        Me.OkButton.Name = "Label5"
        Me.OkButton.Size = New System.Drawing.Size(83, 25)
        Me.OkButton.TabIndex = 11
        Me.OkButton.Text = "Concluir"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'HelpButton
        '
        Me.HelpButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Location = New System.Drawing.Point(142, 305)
        Me.HelpButton.Name = "Button1"
        Me.HelpButton.Size = New System.Drawing.Size(83, 25)
        Me.HelpButton.TabIndex = 12
        Me.HelpButton.Text = "Ajuda"
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(231, 305)
        Me.CancelButton.Name = "Button2"
        Me.CancelButton.Size = New System.Drawing.Size(83, 25)
        Me.CancelButton.TabIndex = 13
        Me.CancelButton.Text = "Cancelar"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'LastDayCheckBox
        '
        Me.LastDayCheckBox.AutoSize = True
        Me.LastDayCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastDayCheckBox.Location = New System.Drawing.Point(17, 255)
        Me.LastDayCheckBox.Name = "CheckBox1"
        Me.LastDayCheckBox.Size = New System.Drawing.Size(219, 20)
        Me.LastDayCheckBox.TabIndex = 14
        Me.LastDayCheckBox.Text = "Vencimento no último dia do mês"
        Me.LastDayCheckBox.UseVisualStyleBackColor = True
        '
        'DueDateDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(366, 355)
        Me.Controls.Add(Me.LastDayCheckBox)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.DateLabel)
        Me.Controls.Add(Me.NoticeLabel)
        Me.Controls.Add(Me.OneYearRadio)
        Me.Controls.Add(Me.SixMonthRadio)
        Me.Controls.Add(Me.ThreeMonthRadio)
        Me.Controls.Add(Me.TwoMonthRadio)
        Me.Controls.Add(Me.OneMonthRadio)
        Me.Controls.Add(Me.TwoWeekRadio)
        Me.Controls.Add(Me.OneWeekRadio)
        Me.Controls.Add(Me.OneDayRadio)
        Me.Controls.Add(Me.HeaderLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DueDateDialog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents HeaderLabel As Label
    Friend WithEvents OneDayRadio As RadioButton
    Friend WithEvents OneWeekRadio As RadioButton
    Friend WithEvents TwoWeekRadio As RadioButton
    Friend WithEvents OneMonthRadio As RadioButton
    Friend WithEvents OneYearRadio As RadioButton
    Friend WithEvents SixMonthRadio As RadioButton
    Friend WithEvents ThreeMonthRadio As RadioButton
    Friend WithEvents TwoMonthRadio As RadioButton
    Friend WithEvents NoticeLabel As Label
    Friend WithEvents DateLabel As Label
    Friend WithEvents OkButton As Button
    Friend WithEvents HelpButton As Button
    Friend WithEvents CancelButton As Button
    Friend WithEvents LastDayCheckBox As CheckBox
End Class
