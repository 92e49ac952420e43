<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProjectListForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProjectListForm))
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnEdita = New System.Windows.Forms.Button()
        Me.btnCria = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ltwListaPlanilhas = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.ltwListaPlanilhas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Location = New System.Drawing.Point(373, 313)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(89, 25)
        Me.btnSair.TabIndex = 3
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnEdita
        '
        Me.btnEdita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdita.Location = New System.Drawing.Point(278, 313)
        Me.btnEdita.Name = "btnEdita"
        Me.btnEdita.Size = New System.Drawing.Size(89, 25)
        Me.btnEdita.TabIndex = 2
        Me.btnEdita.Text = "&Edita"
        Me.btnEdita.UseVisualStyleBackColor = True
        '
        'btnCria
        '
        Me.btnCria.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCria.Location = New System.Drawing.Point(183, 313)
        Me.btnCria.Name = "btnCria"
        Me.btnCria.Size = New System.Drawing.Size(89, 25)
        Me.btnCria.TabIndex = 1
        Me.btnCria.Text = "&Cria Novo"
        Me.btnCria.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(88, 313)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(89, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ltwListaPlanilhas
        '
        Me.ltwListaPlanilhas.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.ltwListaPlanilhas.ColumnInfo = resources.GetString("ltwListaPlanilhas.ColumnInfo")
        Me.ltwListaPlanilhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltwListaPlanilhas.Location = New System.Drawing.Point(13, 13)
        Me.ltwListaPlanilhas.Name = "ltwListaPlanilhas"
        Me.ltwListaPlanilhas.Rows.Count = 1
        Me.ltwListaPlanilhas.Rows.DefaultSize = 18
        Me.ltwListaPlanilhas.Rows.MinSize = 20
        Me.ltwListaPlanilhas.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.ltwListaPlanilhas.Size = New System.Drawing.Size(526, 283)
        Me.ltwListaPlanilhas.StyleInfo = resources.GetString("ltwListaPlanilhas.StyleInfo")
        Me.ltwListaPlanilhas.TabIndex = 4
        '
        'Seleciona
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 350)
        Me.ControlBox = False
        Me.Controls.Add(Me.ltwListaPlanilhas)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnEdita)
        Me.Controls.Add(Me.btnCria)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Seleciona"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abertura de Planilha"
        CType(Me.ltwListaPlanilhas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnEdita As System.Windows.Forms.Button
    Friend WithEvents btnCria As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ltwListaPlanilhas As C1.Win.C1FlexGrid.C1FlexGrid
End Class
