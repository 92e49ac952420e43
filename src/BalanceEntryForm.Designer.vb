<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BalanceEntryForm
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

        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BalanceEntryForm))
        Me.DtsGridView = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.HeaderBox = New C1.Win.C1Input.C1TextBox()
        Me.TotalBox = New C1.Win.C1Input.C1TextBox()
        Me.DueBox = New C1.Win.C1Input.C1TextBox()
        Me.BalanceBox = New C1.Win.C1Input.C1TextBox()
        Me.OpeningBox = New C1.Win.C1Input.C1TextBox()
        Me.CodeBox = New C1.Win.C1Input.C1TextBox()
        Me.DateBox = New C1.Win.C1Input.C1DateEdit()
        Me.MemoBox = New C1.Win.C1Input.C1TextBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.Sizer = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.DtsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DueBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BalanceBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpeningBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DtsGridView
        '
        Me.DtsGridView.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.DtsGridView.BackColor = System.Drawing.Color.Gainsboro
        Me.DtsGridView.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.DtsGridView.ColumnInfo = resources.GetString("DtsGridView.ColumnInfo")
        Me.DtsGridView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtsGridView.Location = New System.Drawing.Point(12, 62)
        Me.DtsGridView.Name = "DtsGridView"
        Me.DtsGridView.Rows.Count = 1
        Me.DtsGridView.Rows.DefaultSize = 18
        Me.DtsGridView.Rows.MinSize = 19
        Me.DtsGridView.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.DtsGridView.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WithFocus
        Me.DtsGridView.Size = New System.Drawing.Size(714, 161)
        Me.DtsGridView.StyleInfo = resources.GetString("DtsGridView.StyleInfo")
        Me.DtsGridView.TabIndex = 2
        '
        'HeaderBox
        '
        Me.HeaderBox.AutoSize = False
        Me.HeaderBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.HeaderBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderBox.Location = New System.Drawing.Point(12, 35)
        Me.HeaderBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.HeaderBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.HeaderBox.Name = "CampoDescrizione"
        Me.HeaderBox.ReadOnly = True
        Me.HeaderBox.Size = New System.Drawing.Size(89, 21)
        Me.HeaderBox.TabIndex = 47
        Me.HeaderBox.Tag = Nothing
        Me.HeaderBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HeaderBox.TextDetached = True
        '
        'TotalBox
        '
        Me.TotalBox.AutoSize = False
        Me.TotalBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalBox.Location = New System.Drawing.Point(615, 8)
        Me.TotalBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.TotalBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.TotalBox.Name = "TotCostoStorno"
        Me.TotalBox.ReadOnly = True
        Me.TotalBox.Size = New System.Drawing.Size(111, 21)
        Me.TotalBox.TabIndex = 10
        Me.TotalBox.Tag = Nothing
        Me.TotalBox.TextDetached = True
        '
        'DueBox
        '
        Me.DueBox.AutoSize = False
        Me.DueBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.DueBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueBox.Location = New System.Drawing.Point(471, 8)
        Me.DueBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.DueBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.DueBox.Name = "TotOneriPrevArr"
        Me.DueBox.ReadOnly = True
        Me.DueBox.Size = New System.Drawing.Size(143, 21)
        Me.DueBox.TabIndex = 9
        Me.DueBox.Tag = Nothing
        Me.DueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DueBox.TextDetached = True
        '
        'BalanceBox
        '
        Me.BalanceBox.AutoSize = False
        Me.BalanceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceBox.Location = New System.Drawing.Point(359, 8)
        Me.BalanceBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.BalanceBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.BalanceBox.Name = "TotOneriPrevArrArr"
        Me.BalanceBox.ReadOnly = True
        Me.BalanceBox.Size = New System.Drawing.Size(111, 21)
        Me.BalanceBox.TabIndex = 8
        Me.BalanceBox.Tag = Nothing
        Me.BalanceBox.TextDetached = True
        '
        'OpeningBox
        '
        Me.OpeningBox.AutoSize = False
        Me.OpeningBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.OpeningBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpeningBox.Location = New System.Drawing.Point(215, 8)
        Me.OpeningBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.OpeningBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.OpeningBox.Name = "TotTrasferimentoArr"
        Me.OpeningBox.ReadOnly = True
        Me.OpeningBox.Size = New System.Drawing.Size(143, 21)
        Me.OpeningBox.TabIndex = 7
        Me.OpeningBox.Tag = Nothing
        Me.OpeningBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OpeningBox.TextDetached = True
        '
        'CodeBox
        '
        Me.CodeBox.AutoSize = False
        Me.CodeBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CodeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(12, 8)
        Me.CodeBox.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.CodeBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.CodeBox.Name = "TotTrasferimentoCost"
        Me.CodeBox.ReadOnly = True
        Me.CodeBox.Size = New System.Drawing.Size(85, 21)
        Me.CodeBox.TabIndex = 6
        Me.CodeBox.Tag = Nothing
        Me.CodeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CodeBox.TextDetached = True
        '
        'DateBox
        '
        Me.DateBox.AutoSize = False
        Me.DateBox.Calendar.ClearText = "&Clear"
        Me.DateBox.Calendar.TodayText = "&Today"
        Me.DateBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateBox.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.DateBox.Location = New System.Drawing.Point(99, 8)
        Me.DateBox.MaximumSize = New System.Drawing.Size(200, 21)
        Me.DateBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.DateBox.Name = "C1DateEdit1"
        Me.DateBox.PostValidation.ErrorMessage = "Data fuori esercizio"
        Me.DateBox.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.ErrorMessage
        Me.DateBox.Size = New System.Drawing.Size(115, 21)
        Me.DateBox.TabIndex = 0
        Me.DateBox.Tag = Nothing
        Me.DateBox.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.DateBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'MemoBox
        '
        Me.MemoBox.AutoSize = False
        Me.MemoBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoBox.Location = New System.Drawing.Point(99, 35)
        Me.MemoBox.MaximumSize = New System.Drawing.Size(2000, 21)
        Me.MemoBox.MaxLength = 250
        Me.MemoBox.MinimumSize = New System.Drawing.Size(0, 21)
        Me.MemoBox.Name = "C1TextBox1"
        Me.MemoBox.Size = New System.Drawing.Size(627, 21)
        Me.MemoBox.TabIndex = 1
        Me.MemoBox.Tag = Nothing
        Me.MemoBox.TextDetached = True
        Me.MemoBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(417, 240)
        Me.OkButton.Name = "cmdOKDesc"
        Me.OkButton.Size = New System.Drawing.Size(89, 25)
        Me.OkButton.TabIndex = 5
        Me.OkButton.Text = "Ok"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(322, 240)
        Me.CancelButton.Name = "cmdCancelDesc"
        Me.CancelButton.Size = New System.Drawing.Size(89, 25)
        Me.CancelButton.TabIndex = 4
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'HelpButton
        '
        Me.HelpButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Location = New System.Drawing.Point(227, 240)
        Me.HelpButton.Name = "cmdHelp"
        Me.HelpButton.Size = New System.Drawing.Size(89, 25)
        Me.HelpButton.TabIndex = 3
        Me.HelpButton.Text = "Help"
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'Sizer
        '
        Me.Sizer.ResizeFonts = False
        Me.Sizer.SetAutoResize(Me, True)
        '
        'BalanceEntryForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(734, 277)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.DtsGridView)
        Me.Controls.Add(Me.HeaderBox)
        Me.Controls.Add(Me.TotalBox)
        Me.Controls.Add(Me.DueBox)
        Me.Controls.Add(Me.BalanceBox)
        Me.Controls.Add(Me.OpeningBox)
        Me.Controls.Add(Me.CodeBox)
        Me.Controls.Add(Me.DateBox)
        Me.Controls.Add(Me.MemoBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "VerificaIVA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verifica IVA"
        CType(Me.DtsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DueBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BalanceBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpeningBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DtsGridView As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents HeaderBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents TotalBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents DueBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents BalanceBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents OpeningBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents CodeBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents DateBox As C1.Win.C1Input.C1DateEdit
    Friend WithEvents MemoBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents Sizer As C1.Win.C1Sizer.C1SizerLight
End Class
