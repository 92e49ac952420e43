<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EntryEditForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EntryEditForm))
        Me.CancelEntryButton = New System.Windows.Forms.Button()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.ItemGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.CaptionBox = New C1.Win.C1Input.C1TextBox()
        Me.BalanceBox = New C1.Win.C1Input.C1TextBox()
        Me.CodeBox = New C1.Win.C1Input.C1TextBox()
        Me.TitleBox = New C1.Win.C1Input.C1TextBox()
        Me.ReferenceBox = New C1.Win.C1Input.C1TextBox()
        Me.DescriptionBox = New C1.Win.C1Input.C1TextBox()
        Me.SubtotalBox = New C1.Win.C1Input.C1TextBox()
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.ItemGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CaptionBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BalanceBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReferenceBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescriptionBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubtotalBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelEntryButton
        '
        Me.CancelEntryButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelEntryButton.Location = New System.Drawing.Point(415, 242)
        Me.CancelEntryButton.Name = "CancelEntryButton"
        Me.CancelEntryButton.Size = New System.Drawing.Size(89, 25)
        Me.CancelEntryButton.TabIndex = 53
        Me.CancelEntryButton.Text = "Sair"
        Me.CancelEntryButton.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.Location = New System.Drawing.Point(320, 242)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(89, 25)
        Me.ResetButton.TabIndex = 52
        Me.ResetButton.Text = "Imprimir"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(225, 242)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(89, 25)
        Me.SaveButton.TabIndex = 51
        Me.SaveButton.Text = "Adicionar"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'ItemGrid
        '
        Me.ItemGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.ItemGrid.BackColor = System.Drawing.Color.Gainsboro
        Me.ItemGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.ItemGrid.ColumnInfo = resources.GetString("ItemGrid.ColumnInfo")
        Me.ItemGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemGrid.Location = New System.Drawing.Point(10, 64)
        Me.ItemGrid.Name = "ItemGrid"
        Me.ItemGrid.Rows.Count = 1
        Me.ItemGrid.Rows.DefaultSize = 18
        Me.ItemGrid.Rows.MinSize = 19
        Me.ItemGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.ItemGrid.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WithFocus
        Me.ItemGrid.Size = New System.Drawing.Size(714, 161)
        Me.ItemGrid.StyleInfo = resources.GetString("ItemGrid.StyleInfo")
        Me.ItemGrid.TabIndex = 50
        '
        'CaptionBox
        '
        Me.CaptionBox.AutoSize = False
        Me.CaptionBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CaptionBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionBox.Location = New System.Drawing.Point(10, 37)
        Me.CaptionBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.CaptionBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.CaptionBox.Name = "CaptionBox"
        Me.CaptionBox.ReadOnly = True
        Me.CaptionBox.Size = New System.Drawing.Size(89, 21)
        Me.CaptionBox.TabIndex = 59
        Me.CaptionBox.Tag = Nothing
        Me.CaptionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CaptionBox.TextDetached = True
        '
        'BalanceBox
        '
        Me.BalanceBox.AutoSize = False
        Me.BalanceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceBox.Location = New System.Drawing.Point(607, 37)
        Me.BalanceBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.BalanceBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.BalanceBox.Name = "BalanceBox"
        Me.BalanceBox.ReadOnly = True
        Me.BalanceBox.Size = New System.Drawing.Size(115, 21)
        Me.BalanceBox.TabIndex = 58
        Me.BalanceBox.Tag = Nothing
        Me.BalanceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BalanceBox.TextDetached = True
        '
        'CodeBox
        '
        Me.CodeBox.AutoSize = False
        Me.CodeBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CodeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(513, 37)
        Me.CodeBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.CodeBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.CodeBox.Name = "CodeBox"
        Me.CodeBox.ReadOnly = True
        Me.CodeBox.Size = New System.Drawing.Size(92, 21)
        Me.CodeBox.TabIndex = 57
        Me.CodeBox.Tag = Nothing
        Me.CodeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CodeBox.TextDetached = True
        '
        'TitleBox
        '
        Me.TitleBox.AutoSize = False
        Me.TitleBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TitleBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleBox.Location = New System.Drawing.Point(12, 10)
        Me.TitleBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.TitleBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.ReadOnly = True
        Me.TitleBox.Size = New System.Drawing.Size(500, 21)
        Me.TitleBox.TabIndex = 55
        Me.TitleBox.Tag = Nothing
        Me.TitleBox.TextDetached = True
        '
        'ReferenceBox
        '
        Me.ReferenceBox.AutoSize = False
        Me.ReferenceBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ReferenceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceBox.Location = New System.Drawing.Point(513, 10)
        Me.ReferenceBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.ReferenceBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.ReferenceBox.Name = "ReferenceBox"
        Me.ReferenceBox.ReadOnly = True
        Me.ReferenceBox.Size = New System.Drawing.Size(92, 21)
        Me.ReferenceBox.TabIndex = 54
        Me.ReferenceBox.Tag = Nothing
        Me.ReferenceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ReferenceBox.TextDetached = True
        '
        'DescriptionBox
        '
        Me.DescriptionBox.AutoSize = False
        Me.DescriptionBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionBox.Location = New System.Drawing.Point(97, 37)
        Me.DescriptionBox.MaximumSize = New System.Drawing.Size(2000, 21)
        Me.DescriptionBox.MaxLength = 250
        Me.DescriptionBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.DescriptionBox.Name = "DescriptionBox"
        Me.DescriptionBox.Size = New System.Drawing.Size(415, 21)
        Me.DescriptionBox.TabIndex = 49
        Me.DescriptionBox.Tag = Nothing
        Me.DescriptionBox.TextDetached = True
        Me.DescriptionBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'SubtotalBox
        '
        Me.SubtotalBox.AutoSize = False
        Me.SubtotalBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtotalBox.Location = New System.Drawing.Point(607, 10)
        Me.SubtotalBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.SubtotalBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.SubtotalBox.Name = "SubtotalBox"
        Me.SubtotalBox.ReadOnly = True
        Me.SubtotalBox.Size = New System.Drawing.Size(115, 21)
        Me.SubtotalBox.TabIndex = 60
        Me.SubtotalBox.Tag = Nothing
        Me.SubtotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SubtotalBox.TextDetached = True
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        Me.Sizer.SetAutoResize(Me, True)
        '
        'EntryEditForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(734, 277)
        Me.Controls.Add(Me.SubtotalBox)
        Me.Controls.Add(Me.CancelEntryButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.ItemGrid)
        Me.Controls.Add(Me.CaptionBox)
        Me.Controls.Add(Me.BalanceBox)
        Me.Controls.Add(Me.CodeBox)
        Me.Controls.Add(Me.TitleBox)
        Me.Controls.Add(Me.ReferenceBox)
        Me.Controls.Add(Me.DescriptionBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "EntryEditForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Despesa da Conta"
        CType(Me.ItemGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CaptionBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BalanceBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReferenceBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubtotalBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CancelEntryButton As System.Windows.Forms.Button
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ItemGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents CaptionBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents BalanceBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents CodeBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents TitleBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents ReferenceBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents DescriptionBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents SubtotalBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
End Class
