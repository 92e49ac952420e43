Imports System.Windows.Forms.DataVisualization.Charting
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ItemPickerForm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemPickerForm2))
        Me.PromptLabel = New System.Windows.Forms.Label()
        Me.ItemCombo = New C1.Win.C1List.C1Combo()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        CType(Me.ItemCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PromptLabel
        '
        Me.PromptLabel.AutoSize = True
        Me.PromptLabel.Font = New System.Drawing.Font(StringResources.GetString(587011100), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PromptLabel.Location = New System.Drawing.Point(26, 13)
        Me.PromptLabel.Name = StringResources.GetString(587011320)
        Me.PromptLabel.Size = New System.Drawing.Size(201, 22)
        Me.PromptLabel.TabIndex = 0
        Me.PromptLabel.Text = StringResources.GetString(587057630)
        '
        'ItemCombo
        '
        Me.ItemCombo.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ItemCombo.AllowColSelect = True
        Me.ItemCombo.AllowSort = False
        Me.ItemCombo.Caption = StringResources.GetString(587018331)
        Me.ItemCombo.CaptionHeight = 20
        Me.ItemCombo.CaptionVisible = False
        Me.ItemCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ItemCombo.ColumnCaptionHeight = 20
        Me.ItemCombo.ColumnFooterHeight = 20
        Me.ItemCombo.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.ItemCombo.ContentHeight = 16
        Me.ItemCombo.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.ItemCombo.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.ItemCombo.EditorBackColor = System.Drawing.SystemColors.Window
        Me.ItemCombo.EditorFont = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCombo.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ItemCombo.EditorHeight = 16
        Me.ItemCombo.EmptyRows = True
        Me.ItemCombo.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCombo.Images.Add(CType(resources.GetObject(StringResources.GetString(587018468)), System.Drawing.Image))
        Me.ItemCombo.ItemHeight = 20
        Me.ItemCombo.LimitToList = True
        Me.ItemCombo.Location = New System.Drawing.Point(30, 59)
        Me.ItemCombo.MatchEntryTimeout = CType(2000, Long)
        Me.ItemCombo.MaxDropDownItems = CType(10, Short)
        Me.ItemCombo.MaximumSize = New System.Drawing.Size(400, 21)
        Me.ItemCombo.MaxLength = 32767
        Me.ItemCombo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ItemCombo.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ItemCombo.Name = StringResources.GetString(587018331)
        Me.ItemCombo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.ItemCombo.RowDivider.Style = C1.Win.C1List.LineStyleEnum.[None]
        Me.ItemCombo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ItemCombo.ScrollTips = True
        Me.ItemCombo.Size = New System.Drawing.Size(400, 22)
        Me.ItemCombo.TabIndex = 9
        Me.ItemCombo.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.ItemCombo.PropBag = resources.GetString(StringResources.GetString(587018491))
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(138, 102)
        Me.OkButton.Name = StringResources.GetString(587010335)
        Me.OkButton.Size = New System.Drawing.Size(86, 25)
        Me.OkButton.TabIndex = 10
        Me.OkButton.Text = StringResources.GetString(587011198)
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font(StringResources.GetString(587011172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(230, 102)
        Me.CancelButton.Name = StringResources.GetString(587010544)
        Me.CancelButton.Size = New System.Drawing.Size(86, 25)
        Me.CancelButton.TabIndex = 11
        Me.CancelButton.Text = StringResources.GetString(587010498)
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ItemPickerForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(453, 139)
        Me.ControlBox = False
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.ItemCombo)
        Me.Controls.Add(Me.PromptLabel)
        Me.Name = StringResources.GetString(587057593)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.ItemCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PromptLabel As System.Windows.Forms.Label
    Friend WithEvents ItemCombo As C1.Win.C1List.C1Combo
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
End Class
