<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RangeFilterForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RangeFilterForm))
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.NumericRangeRadio = New System.Windows.Forms.RadioButton()
        Me.DateRangeRadio = New System.Windows.Forms.RadioButton()
        Me.NumericFromLabel = New C1.Win.C1Input.C1Label()
        Me.DateFromEdit = New C1.Win.C1Input.C1DateEdit()
        Me.DateFromLabel = New C1.Win.C1Input.C1Label()
        Me.NumericFromEdit = New C1.Win.C1Input.C1NumericEdit()
        Me.NumericToLabel = New C1.Win.C1Input.C1Label()
        Me.NumericToEdit = New C1.Win.C1Input.C1NumericEdit()
        Me.DateToLabel = New C1.Win.C1Input.C1Label()
        Me.DateToEdit = New C1.Win.C1Input.C1DateEdit()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        CType(Me.NumericFromLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateFromEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateFromLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericFromEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericToLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericToEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateToLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateToEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 17.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(45, 26)
        Me.TitleLabel.Name = "Lab1"
        Me.TitleLabel.Size = New System.Drawing.Size(146, 27)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Variazione"
        '
        'NumericRangeRadio
        '
        Me.NumericRangeRadio.AutoSize = True
        Me.NumericRangeRadio.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericRangeRadio.Location = New System.Drawing.Point(49, 80)
        Me.NumericRangeRadio.Name = "RadioD"
        Me.NumericRangeRadio.Size = New System.Drawing.Size(120, 22)
        Me.NumericRangeRadio.TabIndex = 1
        Me.NumericRangeRadio.TabStop = True
        Me.NumericRangeRadio.Text = "giorni/ anni"
        Me.NumericRangeRadio.UseVisualStyleBackColor = True
        '
        'DateRangeRadio
        '
        Me.DateRangeRadio.AutoSize = True
        Me.DateRangeRadio.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateRangeRadio.Location = New System.Drawing.Point(49, 157)
        Me.DateRangeRadio.Name = "RadioM"
        Me.DateRangeRadio.Size = New System.Drawing.Size(69, 22)
        Me.DateRangeRadio.TabIndex = 2
        Me.DateRangeRadio.TabStop = True
        Me.DateRangeRadio.Text = "Mesi"
        Me.DateRangeRadio.UseVisualStyleBackColor = True
        '
        'NumericFromLabel
        '
        Me.NumericFromLabel.AutoSize = True
        Me.NumericFromLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericFromLabel.Location = New System.Drawing.Point(71, 119)
        Me.NumericFromLabel.Name = "C1LabelCont1D"
        Me.NumericFromLabel.Size = New System.Drawing.Size(61, 15)
        Me.NumericFromLabel.TabIndex = 3
        Me.NumericFromLabel.Tag = Nothing
        Me.NumericFromLabel.Text = "C1LabelCont1D"
        Me.NumericFromLabel.TextDetached = True
        '
        'DateFromEdit
        '
        Me.DateFromEdit.AutoSize = False
        Me.DateFromEdit.Calendar.ClearText = ""
        Me.DateFromEdit.Calendar.TodayText = "Oggi"
        Me.DateFromEdit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFromEdit.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.DateFromEdit.Location = New System.Drawing.Point(120, 197)
        Me.DateFromEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.DateFromEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.DateFromEdit.Name = "C1DateEditCont1D"
        Me.DateFromEdit.PostValidation.ErrorMessage = "Data Prevista non Corretta !!!"
        Me.DateFromEdit.PostValidation.Inherit = CType(1, C1.Win.C1Input.PostValidationInheritFlags)
        Me.DateFromEdit.Size = New System.Drawing.Size(115, 21)
        Me.DateFromEdit.TabIndex = 4
        Me.DateFromEdit.Tag = Nothing
        Me.DateFromEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.DateFromEdit.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'DateFromLabel
        '
        Me.DateFromLabel.AutoSize = True
        Me.DateFromLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFromLabel.Location = New System.Drawing.Point(71, 200)
        Me.DateFromLabel.Name = "C1LabelCont2D"
        Me.DateFromLabel.Size = New System.Drawing.Size(61, 15)
        Me.DateFromLabel.TabIndex = 5
        Me.DateFromLabel.Tag = Nothing
        Me.DateFromLabel.Text = "C1LabelCont2D"
        Me.DateFromLabel.TextDetached = True
        '
        'NumericFromEdit
        '
        Me.NumericFromEdit.AutoSize = False
        Me.NumericFromEdit.Calculator.DisplayFormat = "#,##0.00"
        Me.NumericFromEdit.DataType = GetType(Integer)
        Me.NumericFromEdit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericFromEdit.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.NumericFromEdit.Location = New System.Drawing.Point(121, 116)
        Me.NumericFromEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.NumericFromEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.NumericFromEdit.Name = "C1NumericEditCont2D"
        Me.NumericFromEdit.NumericInputKeys = CType(8, C1.Win.C1Input.NumericInputKeyFlags)
        Me.NumericFromEdit.Size = New System.Drawing.Size(67, 21)
        Me.NumericFromEdit.TabIndex = 6
        Me.NumericFromEdit.Tag = Nothing
        Me.NumericFromEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericFromEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.NumericFromEdit.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'NumericToLabel
        '
        Me.NumericToLabel.AutoSize = True
        Me.NumericToLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericToLabel.Location = New System.Drawing.Point(194, 119)
        Me.NumericToLabel.Name = "C1LabelCont4D"
        Me.NumericToLabel.Size = New System.Drawing.Size(38, 15)
        Me.NumericToLabel.TabIndex = 7
        Me.NumericToLabel.Tag = Nothing
        Me.NumericToLabel.Text = "Fascia"
        Me.NumericToLabel.TextDetached = True
        '
        'NumericToEdit
        '
        Me.NumericToEdit.AutoSize = False
        Me.NumericToEdit.Calculator.DisplayFormat = "#,##0.00"
        Me.NumericToEdit.DataType = GetType(Integer)
        Me.NumericToEdit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericToEdit.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.NumericToEdit.Location = New System.Drawing.Point(238, 116)
        Me.NumericToEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.NumericToEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.NumericToEdit.Name = "C1NumericEditCont4D"
        Me.NumericToEdit.NumericInputKeys = CType(8, C1.Win.C1Input.NumericInputKeyFlags)
        Me.NumericToEdit.Size = New System.Drawing.Size(67, 21)
        Me.NumericToEdit.TabIndex = 8
        Me.NumericToEdit.Tag = Nothing
        Me.NumericToEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericToEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.NumericToEdit.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'DateToLabel
        '
        Me.DateToLabel.AutoSize = True
        Me.DateToLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateToLabel.Location = New System.Drawing.Point(241, 200)
        Me.DateToLabel.Name = "C1LabelCont3D"
        Me.DateToLabel.Size = New System.Drawing.Size(61, 15)
        Me.DateToLabel.TabIndex = 9
        Me.DateToLabel.Tag = Nothing
        Me.DateToLabel.Text = "C1LabelCont3D"
        Me.DateToLabel.TextDetached = True
        '
        'DateToEdit
        '
        Me.DateToEdit.AutoSize = False
        Me.DateToEdit.Calendar.ClearText = ""
        Me.DateToEdit.Calendar.TodayText = "Oggi"
        Me.DateToEdit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateToEdit.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.DateToEdit.Location = New System.Drawing.Point(285, 197)
        Me.DateToEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.DateToEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.DateToEdit.Name = "C1DateEditCont3D"
        Me.DateToEdit.PostValidation.ErrorMessage = "Data Prevista non Corretta !!!"
        Me.DateToEdit.PostValidation.Inherit = CType(1, C1.Win.C1Input.PostValidationInheritFlags)
        Me.DateToEdit.Size = New System.Drawing.Size(115, 21)
        Me.DateToEdit.TabIndex = 10
        Me.DateToEdit.Tag = Nothing
        Me.DateToEdit.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.DateToEdit.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(271, 272)
        Me.CancelButton.Name = "Btn1"
        Me.CancelButton.Size = New System.Drawing.Size(89, 25)
        Me.CancelButton.TabIndex = 19
        Me.CancelButton.Text = "&Elimina"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'HelpButton
        '
        Me.HelpButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Location = New System.Drawing.Point(176, 272)
        Me.HelpButton.Name = "Btn2"
        Me.HelpButton.Size = New System.Drawing.Size(89, 25)
        Me.HelpButton.TabIndex = 18
        Me.HelpButton.Text = "Modific&a"
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(81, 272)
        Me.OkButton.Name = "Btn3"
        Me.OkButton.Size = New System.Drawing.Size(89, 25)
        Me.OkButton.TabIndex = 17
        Me.OkButton.Text = "&Inserisci"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'RangeFilterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(438, 330)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.DateToEdit)
        Me.Controls.Add(Me.DateToLabel)
        Me.Controls.Add(Me.NumericToEdit)
        Me.Controls.Add(Me.NumericToLabel)
        Me.Controls.Add(Me.NumericFromEdit)
        Me.Controls.Add(Me.DateFromLabel)
        Me.Controls.Add(Me.DateFromEdit)
        Me.Controls.Add(Me.NumericFromLabel)
        Me.Controls.Add(Me.DateRangeRadio)
        Me.Controls.Add(Me.NumericRangeRadio)
        Me.Controls.Add(Me.TitleLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Ris_9"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contatori Periodici"
        CType(Me.NumericFromLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateFromEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateFromLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericFromEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericToLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericToEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateToLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateToEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents NumericRangeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DateRangeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents NumericFromLabel As C1.Win.C1Input.C1Label
    Friend WithEvents DateFromEdit As C1.Win.C1Input.C1DateEdit
    Friend WithEvents DateFromLabel As C1.Win.C1Input.C1Label
    Friend WithEvents NumericFromEdit As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents NumericToLabel As C1.Win.C1Input.C1Label
    Friend WithEvents NumericToEdit As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents DateToLabel As C1.Win.C1Input.C1Label
    Friend WithEvents DateToEdit As C1.Win.C1Input.C1DateEdit
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
End Class
