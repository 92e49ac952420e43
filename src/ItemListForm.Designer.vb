<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemListForm
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemListForm))
        Me.ItemsGrid = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.ExitButton = New System.Windows.Forms.ToolStripButton
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SaveButton = New System.Windows.Forms.ToolStripButton
        Me.DeleteButton = New System.Windows.Forms.ToolStripButton
        Me.EditButton = New System.Windows.Forms.ToolStripButton
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.PrintSplitButton = New System.Windows.Forms.ToolStripSplitButton
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolButton = New System.Windows.Forms.ToolStripButton
        Me.CodeTextBox = New C1.Win.C1Input.C1TextBox
        Me.NameTextBox = New C1.Win.C1Input.C1TextBox
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainToolStrip.SuspendLayout()
        CType(Me.CodeTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'capitolo_Colonna
        '
        Me.ItemsGrid.AllowEditing = False
        Me.ItemsGrid.BackColor = System.Drawing.Color.Honeydew
        Me.ItemsGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.ItemsGrid.ColumnInfo = resources.GetString("capitolo_Colonna.ColumnInfo")
        Me.ItemsGrid.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsGrid.Location = New System.Drawing.Point(12, 47)
        Me.ItemsGrid.Name = "capitolo_Colonna"
        Me.ItemsGrid.Rows.Count = 1
        Me.ItemsGrid.Rows.DefaultSize = 18
        Me.ItemsGrid.Rows.MinSize = 20
        Me.ItemsGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.ItemsGrid.Size = New System.Drawing.Size(428, 362)
        Me.ItemsGrid.StyleInfo = resources.GetString("capitolo_Colonna.StyleInfo")
        Me.ItemsGrid.TabIndex = 3
        '
        'capitolo_ToolBar
        '
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitButton, Me.FirstSeparator, Me.SaveButton, Me.DeleteButton, Me.EditButton, Me.SecondSeparator, Me.PrintSplitButton, Me.ThirdSeparator, Me.HelpToolButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = "capitolo_ToolBar"
        Me.MainToolStrip.Size = New System.Drawing.Size(453, 31)
        Me.MainToolStrip.TabIndex = 2
        Me.MainToolStrip.Text = "capitolo_ToolBar"
        '
        'capitolo_Annulla
        '
        Me.ExitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitButton.Image = CType(resources.GetObject("capitolo_Annulla.Image"), System.Drawing.Image)
        Me.ExitButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitButton.Name = "capitolo_Annulla"
        Me.ExitButton.Size = New System.Drawing.Size(28, 28)
        Me.ExitButton.Text = "&Esci"
        Me.ExitButton.ToolTipText = "Annulla"
        '
        'capitolo_Separatore2
        '
        Me.FirstSeparator.Name = "capitolo_Separatore2"
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 31)
        '
        'capitolo_Salva
        '
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Image = CType(resources.GetObject("capitolo_Salva.Image"), System.Drawing.Image)
        Me.SaveButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = "capitolo_Salva"
        Me.SaveButton.Size = New System.Drawing.Size(28, 28)
        Me.SaveButton.Text = "Salva"
        '
        'DeleteButton
        '
        Me.DeleteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteButton.Image = CType(resources.GetObject(StringResources.GetString(587016656)), System.Drawing.Image)
        Me.DeleteButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DeleteButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteButton.Name = StringResources.GetString(587016622)
        Me.DeleteButton.Size = New System.Drawing.Size(28, 28)
        Me.DeleteButton.Text = StringResources.GetString(587016582)
        Me.DeleteButton.ToolTipText = StringResources.GetString(587016605)
        '
        'capitolo_Modifica
        '
        Me.EditButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditButton.Image = CType(resources.GetObject("capitolo_Modifica.Image"), System.Drawing.Image)
        Me.EditButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EditButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditButton.Name = "capitolo_Modifica"
        Me.EditButton.Size = New System.Drawing.Size(28, 28)
        Me.EditButton.Text = "&Modifica"
        Me.EditButton.ToolTipText = "Modifica Capitolo"
        '
        'capitolo_Separatore1
        '
        Me.SecondSeparator.Name = "capitolo_Separatore1"
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 31)
        '
        'toolStripSplitButton1
        '
        Me.PrintSplitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintSplitButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsMenuItem, Me.PrintPreviewMenuItem, Me.PrintMenuItem})
        Me.PrintSplitButton.Image = CType(resources.GetObject("toolStripSplitButton1.Image"), System.Drawing.Image)
        Me.PrintSplitButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PrintSplitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintSplitButton.Name = "toolStripSplitButton1"
        Me.PrintSplitButton.Size = New System.Drawing.Size(40, 28)
        Me.PrintSplitButton.Text = StringResources.GetString(587015710)
        Me.PrintSplitButton.ToolTipText = "Stampa Capitoli"
        '
        'menuItem1
        '
        Me.SettingsMenuItem.Name = "menuItem1"
        Me.SettingsMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.SettingsMenuItem.Text = "Imposta pagina"
        '
        'menuItem2
        '
        Me.PrintPreviewMenuItem.Name = "menuItem2"
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintPreviewMenuItem.Text = "Anteprima di stampa"
        '
        'menuItem3
        '
        Me.PrintMenuItem.Name = "menuItem3"
        Me.PrintMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintMenuItem.Text = "Stampa"
        '
        'ToolStripSeparator1
        '
        Me.ThirdSeparator.Name = "ToolStripSeparator1"
        Me.ThirdSeparator.Size = New System.Drawing.Size(6, 31)
        '
        'capitolo_Help
        '
        Me.HelpToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolButton.Image = CType(resources.GetObject("capitolo_Help.Image"), System.Drawing.Image)
        Me.HelpToolButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.HelpToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolButton.Name = "capitolo_Help"
        Me.HelpToolButton.Size = New System.Drawing.Size(28, 28)
        Me.HelpToolButton.Text = "Help"
        Me.HelpToolButton.ToolTipText = StringResources.GetString(587005977)
        '
        'capitolo_Capitolo
        '
        Me.CodeTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodeTextBox.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(12, 427)
        Me.CodeTextBox.MaxLength = 3
        Me.CodeTextBox.Name = "capitolo_Capitolo"
        Me.CodeTextBox.NumericInputKeys = C1.Win.C1Input.NumericInputKeyFlags.None
        Me.CodeTextBox.Size = New System.Drawing.Size(84, 20)
        Me.CodeTextBox.TabIndex = 24
        Me.CodeTextBox.Tag = Nothing
        Me.CodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CodeTextBox.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.CodeTextBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'capitolo_Descrizione
        '
        Me.NameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NameTextBox.Font = New System.Drawing.Font(StringResources.GetString(587011928), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(95, 427)
        Me.NameTextBox.MaxLength = 50
        Me.NameTextBox.Name = "capitolo_Descrizione"
        Me.NameTextBox.Size = New System.Drawing.Size(345, 20)
        Me.NameTextBox.TabIndex = 25
        Me.NameTextBox.Tag = Nothing
        Me.NameTextBox.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.NameTextBox.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'printPreviewDialog1
        '
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("printPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = "printPreviewDialog1"
        Me.PrintPreviewDialog.Visible = False
        '
        'printDialog1
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'dtAnagraficaCCLibera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(453, 477)
        Me.Controls.Add(Me.CodeTextBox)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.ItemsGrid)
        Me.Controls.Add(Me.MainToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "dtAnagraficaCCLibera"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Capitolo"
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        CType(Me.CodeTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ItemsGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ExitButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CodeTextBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents NameTextBox As C1.Win.C1Input.C1TextBox
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintSplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
End Class
