<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProcessDateForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProcessDateForm))
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ValueLabel = New System.Windows.Forms.Label()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.RunOnceButton = New System.Windows.Forms.Button()
        Me.RunUntilButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.DateEdit = New C1.Win.C1Input.C1DateEdit()
        CType(Me.DateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font(StringResources.GetString(587011928), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(12, 19)
        Me.TitleLabel.Name = StringResources.GetString(587011320)
        Me.TitleLabel.Size = New System.Drawing.Size(471, 23)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = StringResources.GetString(587014193)
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ValueLabel
        '
        Me.ValueLabel.BackColor = System.Drawing.SystemColors.HighlightText
        Me.ValueLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ValueLabel.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel.Location = New System.Drawing.Point(86, 76)
        Me.ValueLabel.Name = StringResources.GetString(587017558)
        Me.ValueLabel.Size = New System.Drawing.Size(371, 23)
        Me.ValueLabel.TabIndex = 1
        Me.ValueLabel.Text = StringResources.GetString(587009788)
        '
        'FromLabel
        '
        Me.FromLabel.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromLabel.Location = New System.Drawing.Point(5, 73)
        Me.FromLabel.Name = StringResources.GetString(587011114)
        Me.FromLabel.Size = New System.Drawing.Size(75, 23)
        Me.FromLabel.TabIndex = 2
        Me.FromLabel.Text = StringResources.GetString(587009788)
        Me.FromLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateLabel
        '
        Me.DateLabel.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.Location = New System.Drawing.Point(5, 102)
        Me.DateLabel.Name = StringResources.GetString(587011149)
        Me.DateLabel.Size = New System.Drawing.Size(75, 23)
        Me.DateLabel.TabIndex = 4
        Me.DateLabel.Text = StringResources.GetString(587009655)
        Me.DateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RunOnceButton
        '
        Me.RunOnceButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RunOnceButton.Location = New System.Drawing.Point(86, 196)
        Me.RunOnceButton.Name = StringResources.GetString(587014166)
        Me.RunOnceButton.Size = New System.Drawing.Size(156, 26)
        Me.RunOnceButton.TabIndex = 5
        Me.RunOnceButton.Text = StringResources.GetString(587014380)
        Me.RunOnceButton.UseVisualStyleBackColor = True
        '
        'RunUntilButton
        '
        Me.RunUntilButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RunUntilButton.Location = New System.Drawing.Point(86, 228)
        Me.RunUntilButton.Name = StringResources.GetString(587014399)
        Me.RunUntilButton.Size = New System.Drawing.Size(318, 26)
        Me.RunUntilButton.TabIndex = 6
        Me.RunUntilButton.Text = StringResources.GetString(587014354)
        Me.RunUntilButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(248, 196)
        Me.CancelButton.Name = StringResources.GetString(587014315)
        Me.CancelButton.Size = New System.Drawing.Size(156, 26)
        Me.CancelButton.TabIndex = 7
        Me.CancelButton.Text = StringResources.GetString(587014275)
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Location = New System.Drawing.Point(86, 260)
        Me.DeleteButton.Name = StringResources.GetString(587014297)
        Me.DeleteButton.Size = New System.Drawing.Size(318, 26)
        Me.DeleteButton.TabIndex = 8
        Me.DeleteButton.Text = StringResources.GetString(587014507)
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'HelpButton
        '
        Me.HelpButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Location = New System.Drawing.Point(86, 292)
        Me.HelpButton.Name = StringResources.GetString(587011578)
        Me.HelpButton.Size = New System.Drawing.Size(318, 26)
        Me.HelpButton.TabIndex = 9
        Me.HelpButton.Text = StringResources.GetString(587011529)
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'DateEdit
        '
        Me.DateEdit.AutoSize = False
        Me.DateEdit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateEdit.Calendar.ClearText = StringResources.GetString(587010204)
        Me.DateEdit.Calendar.TodayDate = New Date(CType(0, Long))
        Me.DateEdit.Calendar.TodayText = StringResources.GetString(587010410)
        Me.DateEdit.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEdit.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.DateEdit.Location = New System.Drawing.Point(86, 104)
        Me.DateEdit.MaximumSize = New System.Drawing.Size(200, 21)
        Me.DateEdit.MinimumSize = New System.Drawing.Size(0, 21)
        Me.DateEdit.Name = StringResources.GetString(587010421)
        Me.DateEdit.PostValidation.ErrorMessage = StringResources.GetString(587010375)
        Me.DateEdit.PostValidation.Inherit = CType(1, C1.Win.C1Input.PostValidationInheritFlags)
        Me.DateEdit.Size = New System.Drawing.Size(121, 21)
        Me.DateEdit.TabIndex = 10
        Me.DateEdit.Tag = Nothing
        Me.DateEdit.VisibleButtons = CType(2, C1.Win.C1Input.DropDownControlButtonFlags)
        Me.DateEdit.VisualStyle = CType(2, C1.Win.C1Input.VisualStyle)
        Me.DateEdit.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'ProcessDateForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 352)
        Me.ControlBox = False
        Me.Controls.Add(Me.DateEdit)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.RunUntilButton)
        Me.Controls.Add(Me.RunOnceButton)
        Me.Controls.Add(Me.DateLabel)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.ValueLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Icon = CType(resources.GetObject(StringResources.GetString(587011237)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = StringResources.GetString(587014476)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringResources.GetString(587013732)
        CType(Me.DateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents RunOnceButton As System.Windows.Forms.Button
    Friend WithEvents RunUntilButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents DateEdit As C1.Win.C1Input.C1DateEdit

End Class
