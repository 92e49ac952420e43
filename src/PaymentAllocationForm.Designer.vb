<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaymentAllocationForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PaymentAllocationForm))
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.pcrdate = New C1.Win.C1Input.C1DateEdit()
        Me.pcdesig = New C1.Win.C1Input.C1TextBox()
        Me.pcnotas = New C1.Win.C1Input.C1TextBox()
        Me.pcvalor = New C1.Win.C1Input.C1NumericEdit()
        Me.pcadesig = New C1.Win.C1Input.C1TextBox()
        Me.pcasubclas = New C1.Win.C1Input.C1TextBox()
        Me.pcaclas = New C1.Win.C1Input.C1TextBox()
        Me.pcaubclas = New C1.Win.C1Input.C1TextBox()
        Me.pcasuserpc = New C1.Win.C1Input.C1TextBox()
        Me.pcadate = New C1.Win.C1Input.C1TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnAdd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUndo = New System.Windows.Forms.ToolStripButton()
        Me.btnAddRecord_ = New System.Windows.Forms.ToolStripButton()
        Me.btnDeleteRecord = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTagRecord = New System.Windows.Forms.ToolStripButton()
        Me.btnUntagRecord = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHelp_ = New System.Windows.Forms.ToolStripButton()
        Me.Totlal = New C1.Win.C1Input.C1NumericEdit()
        Me.C1Combo1 = New C1.Win.C1List.C1Combo()
        Me.FlexEdit = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pcaiva = New C1.Win.C1Input.C1NumericEdit()
        Me.C1Label2 = New C1.Win.C1Input.C1Label()
        Me.C1Label8 = New C1.Win.C1Input.C1Label()
        Me.C1Label16 = New C1.Win.C1Input.C1Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.XgSizer1 = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.lb7 = New C1.Win.C1Input.C1Label()
        Me.pcacomb = New C1.Win.C1List.C1Combo()
        CType(Me.pcrdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcdesig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcnotas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcvalor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcadesig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcasubclas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcaclas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcaubclas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcasuserpc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcadate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.Totlal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Combo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlexEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcaiva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XgSizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcacomb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButCancel
        '
        Me.ButCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCancel.Location = New System.Drawing.Point(446, 366)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(89, 25)
        Me.ButCancel.TabIndex = 13
        Me.ButCancel.Text = StringResources.GetString(587010498)
        Me.ButCancel.UseVisualStyleBackColor = True
        '
        'ButSave
        '
        Me.ButSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSave.Location = New System.Drawing.Point(351, 366)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(89, 25)
        Me.ButSave.TabIndex = 11
        Me.ButSave.Text = StringResources.GetString(587011198)
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'pcrdate
        '
        Me.pcrdate.AutoSize = False
        Me.pcrdate.Calendar.ClearText = StringResources.GetString(587010204)
        Me.pcrdate.Calendar.TodayText = "Hoje"
        Me.pcrdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcrdate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.pcrdate.Location = New System.Drawing.Point(243, 40)
        Me.pcrdate.MaximumSize = New System.Drawing.Size(200, 21)
        Me.pcrdate.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcrdate.Name = "pcrdate"
        Me.pcrdate.PostValidation.ErrorMessage = "Data inválida (ex:25/01/2006)"
        Me.pcrdate.PostValidation.Inherit = CType(1, C1.Win.C1Input.PostValidationInheritFlags)
        Me.pcrdate.Size = New System.Drawing.Size(121, 21)
        Me.pcrdate.TabIndex = 2
        Me.pcrdate.Tag = Nothing
        Me.pcrdate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.pcrdate.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'pcdesig
        '
        Me.pcdesig.AutoSize = False
        Me.pcdesig.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pcdesig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcdesig.Location = New System.Drawing.Point(14, 40)
        Me.pcdesig.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.pcdesig.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcdesig.Name = "pcdesig"
        Me.pcdesig.ReadOnly = True
        Me.pcdesig.Size = New System.Drawing.Size(66, 21)
        Me.pcdesig.TabIndex = 23
        Me.pcdesig.Tag = Nothing
        Me.pcdesig.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pcdesig.TextDetached = True
        '
        'pcnotas
        '
        Me.pcnotas.AutoSize = False
        Me.pcnotas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcnotas.Location = New System.Drawing.Point(104, 67)
        Me.pcnotas.MaximumSize = New System.Drawing.Size(2000, 21)
        Me.pcnotas.MaxLength = 250
        Me.pcnotas.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcnotas.Name = "pcnotas"
        Me.pcnotas.Size = New System.Drawing.Size(766, 21)
        Me.pcnotas.TabIndex = 5
        Me.pcnotas.Tag = Nothing
        Me.pcnotas.TextDetached = True
        Me.pcnotas.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'pcvalor
        '
        Me.pcvalor.AutoSize = False
        Me.pcvalor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcvalor.Calculator.DisplayFormat = "### ### ### ### .00"
        Me.pcvalor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcvalor.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.pcvalor.Location = New System.Drawing.Point(657, 322)
        Me.pcvalor.MaximumSize = New System.Drawing.Size(200, 21)
        Me.pcvalor.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcvalor.Name = "pcvalor"
        Me.pcvalor.NullText = "0"
        Me.pcvalor.Size = New System.Drawing.Size(106, 21)
        Me.pcvalor.TabIndex = 9
        Me.pcvalor.Tag = Nothing
        Me.pcvalor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.pcvalor.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.pcvalor.VisualStyle = CType(2, C1.Win.C1Input.VisualStyle)
        Me.pcvalor.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'pcadesig
        '
        Me.pcadesig.AutoSize = False
        Me.pcadesig.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pcadesig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcadesig.Location = New System.Drawing.Point(156, 40)
        Me.pcadesig.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.pcadesig.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcadesig.Name = "pcadesig"
        Me.pcadesig.ReadOnly = True
        Me.pcadesig.Size = New System.Drawing.Size(85, 21)
        Me.pcadesig.TabIndex = 33
        Me.pcadesig.Tag = Nothing
        Me.pcadesig.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pcadesig.TextDetached = True
        '
        'pcasubclas
        '
        Me.pcasubclas.AutoSize = False
        Me.pcasubclas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcasubclas.Location = New System.Drawing.Point(506, 40)
        Me.pcasubclas.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.pcasubclas.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcasubclas.Name = "pcasubclas"
        Me.pcasubclas.ReadOnly = True
        Me.pcasubclas.Size = New System.Drawing.Size(111, 21)
        Me.pcasubclas.TabIndex = 3
        Me.pcasubclas.Tag = Nothing
        Me.pcasubclas.TextDetached = True
        '
        'pcaclas
        '
        Me.pcaclas.AutoSize = False
        Me.pcaclas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pcaclas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcaclas.Location = New System.Drawing.Point(365, 40)
        Me.pcaclas.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.pcaclas.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcaclas.Name = "pcaclas"
        Me.pcaclas.ReadOnly = True
        Me.pcaclas.Size = New System.Drawing.Size(140, 21)
        Me.pcaclas.TabIndex = 34
        Me.pcaclas.Tag = Nothing
        Me.pcaclas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pcaclas.TextDetached = True
        '
        'pcaubclas
        '
        Me.pcaubclas.AutoSize = False
        Me.pcaubclas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcaubclas.Location = New System.Drawing.Point(759, 40)
        Me.pcaubclas.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.pcaubclas.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcaubclas.Name = "pcaubclas"
        Me.pcaubclas.ReadOnly = True
        Me.pcaubclas.Size = New System.Drawing.Size(111, 21)
        Me.pcaubclas.TabIndex = 4
        Me.pcaubclas.Tag = Nothing
        Me.pcaubclas.TextDetached = True
        '
        'pcasuserpc
        '
        Me.pcasuserpc.AutoSize = False
        Me.pcasuserpc.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pcasuserpc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcasuserpc.Location = New System.Drawing.Point(618, 40)
        Me.pcasuserpc.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.pcasuserpc.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcasuserpc.Name = "pcasuserpc"
        Me.pcasuserpc.ReadOnly = True
        Me.pcasuserpc.Size = New System.Drawing.Size(140, 21)
        Me.pcasuserpc.TabIndex = 36
        Me.pcasuserpc.Tag = Nothing
        Me.pcasuserpc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pcasuserpc.TextDetached = True
        '
        'pcadate
        '
        Me.pcadate.AutoSize = False
        Me.pcadate.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pcadate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcadate.Location = New System.Drawing.Point(14, 66)
        Me.pcadate.MaximumSize = New System.Drawing.Size(1000, 21)
        Me.pcadate.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcadate.Name = "pcadate"
        Me.pcadate.ReadOnly = True
        Me.pcadate.Size = New System.Drawing.Size(89, 21)
        Me.pcadate.TabIndex = 38
        Me.pcadate.Tag = Nothing
        Me.pcadate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pcadate.TextDetached = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.ToolStripSeparator12, Me.btnUndo, Me.btnAddRecord_, Me.btnDeleteRecord, Me.ToolStripSeparator15, Me.btnTagRecord, Me.btnUntagRecord, Me.ToolStripSeparator2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripSeparator14, Me.btnHelp_})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(882, 31)
        Me.ToolStrip1.TabIndex = 39
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnAdd
        '
        Me.btnAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(28, 28)
        Me.btnAdd.Text = StringResources.GetString(587021434)
        Me.btnAdd.ToolTipText = StringResources.GetString(587022241)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 31)
        '
        'btnUndo
        '
        Me.btnUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUndo.Image = CType(resources.GetObject("btnUndo.Image"), System.Drawing.Image)
        Me.btnUndo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(28, 28)
        Me.btnUndo.Text = StringResources.GetString(587015710)
        Me.btnUndo.ToolTipText = StringResources.GetString(587055936)
        '
        'btnAddRecord_
        '
        Me.btnAddRecord_.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAddRecord_.Image = CType(resources.GetObject("btnAddRecord_.Image"), System.Drawing.Image)
        Me.btnAddRecord_.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAddRecord_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddRecord_.Name = "btnAddRecord_"
        Me.btnAddRecord_.Size = New System.Drawing.Size(28, 28)
        Me.btnAddRecord_.Text = StringResources.GetString(587020801)
        Me.btnAddRecord_.ToolTipText = StringResources.GetString(587055886)
        '
        'btnDeleteRecord
        '
        Me.btnDeleteRecord.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDeleteRecord.Image = CType(resources.GetObject("btnDeleteRecord.Image"), System.Drawing.Image)
        Me.btnDeleteRecord.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDeleteRecord.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDeleteRecord.Name = "btnDeleteRecord"
        Me.btnDeleteRecord.Size = New System.Drawing.Size(28, 28)
        Me.btnDeleteRecord.Text = StringResources.GetString(587021464)
        Me.btnDeleteRecord.ToolTipText = StringResources.GetString(587056048)
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 31)
        '
        'btnTagRecord
        '
        Me.btnTagRecord.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTagRecord.Image = CType(resources.GetObject("btnTagRecord.Image"), System.Drawing.Image)
        Me.btnTagRecord.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTagRecord.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTagRecord.Name = "btnTagRecord"
        Me.btnTagRecord.Size = New System.Drawing.Size(28, 28)
        Me.btnTagRecord.Text = StringResources.GetString(587016582)
        Me.btnTagRecord.ToolTipText = StringResources.GetString(587036979)
        '
        'btnUntagRecord
        '
        Me.btnUntagRecord.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUntagRecord.Image = CType(resources.GetObject("btnUntagRecord.Image"), System.Drawing.Image)
        Me.btnUntagRecord.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnUntagRecord.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUntagRecord.Name = "btnUntagRecord"
        Me.btnUntagRecord.Size = New System.Drawing.Size(28, 28)
        Me.btnUntagRecord.Text = StringResources.GetString(587055169)
        Me.btnUntagRecord.ToolTipText = StringResources.GetString(587055192)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton3.Text = StringResources.GetString(587055331)
        Me.ToolStripButton3.ToolTipText = StringResources.GetString(587055354)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton4.Text = StringResources.GetString(587055237)
        Me.ToolStripButton4.ToolTipText = StringResources.GetString(587055260)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton5.Text = StringResources.GetString(587055407)
        Me.ToolStripButton5.ToolTipText = StringResources.GetString(587055366)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton6.Text = StringResources.GetString(587055574)
        Me.ToolStripButton6.ToolTipText = StringResources.GetString(587055534)
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 31)
        '
        'btnHelp_
        '
        Me.btnHelp_.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp_.Image = CType(resources.GetObject("btnHelp_.Image"), System.Drawing.Image)
        Me.btnHelp_.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHelp_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp_.Name = "btnHelp_"
        Me.btnHelp_.Size = New System.Drawing.Size(28, 28)
        Me.btnHelp_.Text = StringResources.GetString(587021434)
        Me.btnHelp_.ToolTipText = StringResources.GetString(587005977)
        '
        'Totlal
        '
        Me.Totlal.AutoSize = False
        Me.Totlal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Totlal.Calculator.DisplayFormat = "### ### ### ### .00"
        Me.Totlal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Totlal.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Totlal.Location = New System.Drawing.Point(765, 322)
        Me.Totlal.MaximumSize = New System.Drawing.Size(200, 21)
        Me.Totlal.MinimumSize = New System.Drawing.Size(0, 21)
        Me.Totlal.Name = "Totlal"
        Me.Totlal.NullText = "0"
        Me.Totlal.Size = New System.Drawing.Size(105, 21)
        Me.Totlal.TabIndex = 10
        Me.Totlal.Tag = Nothing
        Me.Totlal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Totlal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.Totlal.VisualStyle = CType(2, C1.Win.C1Input.VisualStyle)
        Me.Totlal.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'C1Combo1
        '
        Me.C1Combo1.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Combo1.AllowColSelect = True
        Me.C1Combo1.AllowSort = False
        Me.C1Combo1.Caption = "C1Combo1"
        Me.C1Combo1.CaptionHeight = 20
        Me.C1Combo1.CaptionVisible = False
        Me.C1Combo1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Combo1.ColumnCaptionHeight = 20
        Me.C1Combo1.ColumnFooterHeight = 20
        Me.C1Combo1.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1Combo1.ContentHeight = 16
        Me.C1Combo1.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1Combo1.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Combo1.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Combo1.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Combo1.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Combo1.EditorHeight = 16
        Me.C1Combo1.EmptyRows = True
        Me.C1Combo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Combo1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.C1Combo1.ItemHeight = 20
        Me.C1Combo1.LimitToList = True
        Me.C1Combo1.Location = New System.Drawing.Point(13, 322)
        Me.C1Combo1.MatchEntryTimeout = CType(2000, Long)
        Me.C1Combo1.MaxDropDownItems = CType(10, Short)
        Me.C1Combo1.MaximumSize = New System.Drawing.Size(400, 21)
        Me.C1Combo1.MaxLength = 32767
        Me.C1Combo1.MinimumSize = New System.Drawing.Size(0, 21)
        Me.C1Combo1.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Combo1.Name = "C1Combo1"
        Me.C1Combo1.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.C1Combo1.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Combo1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Combo1.ScrollTips = True
        Me.C1Combo1.Size = New System.Drawing.Size(320, 21)
        Me.C1Combo1.TabIndex = 7
        Me.C1Combo1.VisualStyle = CType(2, C1.Win.C1List.VisualStyle)
        Me.C1Combo1.PropBag = resources.GetString("C1Combo1.PropBag")
        '
        'FlexEdit
        '
        Me.FlexEdit.AllowEditing = False
        Me.FlexEdit.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.FlexEdit.BackColor = System.Drawing.Color.Gainsboro
        Me.FlexEdit.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.FlexEdit.ColumnInfo = resources.GetString("FlexEdit.ColumnInfo")
        Me.FlexEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexEdit.Location = New System.Drawing.Point(14, 94)
        Me.FlexEdit.Name = "FlexEdit"
        Me.FlexEdit.Rows.Count = 1
        Me.FlexEdit.Rows.DefaultSize = 18
        Me.FlexEdit.Rows.MinSize = 19
        Me.FlexEdit.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.FlexEdit.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WithFocus
        Me.FlexEdit.Size = New System.Drawing.Size(857, 211)
        Me.FlexEdit.StyleInfo = resources.GetString("FlexEdit.StyleInfo")
        Me.FlexEdit.TabIndex = 6
        '
        'pcaiva
        '
        Me.pcaiva.AutoSize = False
        Me.pcaiva.Calculator.DisplayFormat = "### ### ### ### .00"
        Me.pcaiva.DataType = GetType(Integer)
        Me.pcaiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcaiva.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.pcaiva.Location = New System.Drawing.Point(81, 40)
        Me.pcaiva.MaximumSize = New System.Drawing.Size(200, 21)
        Me.pcaiva.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcaiva.Name = "pcaiva"
        Me.pcaiva.NumericInputKeys = CType(8, C1.Win.C1Input.NumericInputKeyFlags)
        Me.pcaiva.Size = New System.Drawing.Size(74, 21)
        Me.pcaiva.TabIndex = 1
        Me.pcaiva.Tag = Nothing
        Me.pcaiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pcaiva.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.pcaiva.VisualStyleBaseStyle = CType(2, C1.Win.C1Input.VisualStyle)
        '
        'C1Label2
        '
        Me.C1Label2.AutoSize = True
        Me.C1Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.C1Label2.Location = New System.Drawing.Point(658, 308)
        Me.C1Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.C1Label2.Name = "C1Label2"
        Me.C1Label2.Size = New System.Drawing.Size(33, 14)
        Me.C1Label2.TabIndex = 42
        Me.C1Label2.Tag = Nothing
        Me.C1Label2.Text = "Total:"
        Me.C1Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.C1Label2.TextDetached = True
        '
        'C1Label8
        '
        Me.C1Label8.AutoSize = True
        Me.C1Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.C1Label8.Location = New System.Drawing.Point(14, 308)
        Me.C1Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.C1Label8.Name = "C1Label8"
        Me.C1Label8.Size = New System.Drawing.Size(41, 14)
        Me.C1Label8.TabIndex = 40
        Me.C1Label8.Tag = Nothing
        Me.C1Label8.Text = StringResources.GetString(587012208)
        Me.C1Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.C1Label8.TextDetached = True
        '
        'C1Label16
        '
        Me.C1Label16.AutoSize = True
        Me.C1Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.C1Label16.Location = New System.Drawing.Point(767, 308)
        Me.C1Label16.Margin = New System.Windows.Forms.Padding(0)
        Me.C1Label16.Name = "C1Label16"
        Me.C1Label16.Size = New System.Drawing.Size(42, 14)
        Me.C1Label16.TabIndex = 43
        Me.C1Label16.Tag = Nothing
        Me.C1Label16.Text = "Total €:"
        Me.C1Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.C1Label16.TextDetached = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'XgSizer1
        '
        Me.XgSizer1.ResizeFonts = False
        '
        'lb7
        '
        Me.lb7.AutoSize = True
        Me.lb7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb7.ForeColor = System.Drawing.Color.SteelBlue
        Me.lb7.Location = New System.Drawing.Point(339, 308)
        Me.lb7.Margin = New System.Windows.Forms.Padding(0)
        Me.lb7.Name = "lb7"
        Me.lb7.Size = New System.Drawing.Size(53, 14)
        Me.lb7.TabIndex = 47
        Me.lb7.Tag = Nothing
        Me.lb7.Text = StringResources.GetString(587013645)
        Me.lb7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lb7.TextDetached = True
        '
        'pcacomb
        '
        Me.pcacomb.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.pcacomb.Caption = ""
        Me.pcacomb.CaptionHeight = 17
        Me.pcacomb.CaptionVisible = False
        Me.pcacomb.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.pcacomb.ColumnCaptionHeight = 20
        Me.pcacomb.ColumnFooterHeight = 20
        Me.pcacomb.ColumnWidth = 100
        Me.pcacomb.ContentHeight = 16
        Me.pcacomb.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.pcacomb.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.pcacomb.EditorBackColor = System.Drawing.SystemColors.Window
        Me.pcacomb.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcacomb.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.pcacomb.EditorHeight = 16
        Me.pcacomb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcacomb.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.pcacomb.ItemHeight = 18
        Me.pcacomb.Location = New System.Drawing.Point(335, 322)
        Me.pcacomb.MatchEntryTimeout = CType(2000, Long)
        Me.pcacomb.MaxDropDownItems = CType(5, Short)
        Me.pcacomb.MaximumSize = New System.Drawing.Size(400, 21)
        Me.pcacomb.MaxLength = 32767
        Me.pcacomb.MinimumSize = New System.Drawing.Size(0, 21)
        Me.pcacomb.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.pcacomb.Name = "pcacomb"
        Me.pcacomb.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.pcacomb.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.pcacomb.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.pcacomb.Size = New System.Drawing.Size(320, 21)
        Me.pcacomb.TabIndex = 49
        Me.pcacomb.VisualStyle = CType(2, C1.Win.C1List.VisualStyle)
        Me.pcacomb.PropBag = resources.GetString("pcacomb.PropBag")
        Me.XgSizer1.SetAutoResize(Me, True)
        '
        'PaymentAllocationForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(882, 403)
        Me.Controls.Add(Me.pcacomb)
        Me.Controls.Add(Me.lb7)
        Me.Controls.Add(Me.C1Label16)
        Me.Controls.Add(Me.C1Label2)
        Me.Controls.Add(Me.C1Label8)
        Me.Controls.Add(Me.pcaiva)
        Me.Controls.Add(Me.FlexEdit)
        Me.Controls.Add(Me.C1Combo1)
        Me.Controls.Add(Me.Totlal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.pcadate)
        Me.Controls.Add(Me.pcaubclas)
        Me.Controls.Add(Me.pcasuserpc)
        Me.Controls.Add(Me.pcasubclas)
        Me.Controls.Add(Me.pcaclas)
        Me.Controls.Add(Me.pcadesig)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.pcrdate)
        Me.Controls.Add(Me.pcdesig)
        Me.Controls.Add(Me.pcnotas)
        Me.Controls.Add(Me.pcvalor)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PaymentAllocationForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Itens - Manual"
        CType(Me.pcrdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcdesig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcnotas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcvalor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcadesig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcasubclas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcaclas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcaubclas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcasuserpc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcadate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.Totlal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Combo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlexEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcaiva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XgSizer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcacomb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents pcrdate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents pcdesig As C1.Win.C1Input.C1TextBox
    Friend WithEvents pcnotas As C1.Win.C1Input.C1TextBox
    Friend WithEvents pcvalor As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents pcadesig As C1.Win.C1Input.C1TextBox
    Friend WithEvents pcasubclas As C1.Win.C1Input.C1TextBox
    Friend WithEvents pcaclas As C1.Win.C1Input.C1TextBox
    Friend WithEvents pcaubclas As C1.Win.C1Input.C1TextBox
    Friend WithEvents pcasuserpc As C1.Win.C1Input.C1TextBox
    Friend WithEvents pcadate As C1.Win.C1Input.C1TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Totlal As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1Combo1 As C1.Win.C1List.C1Combo
    Friend WithEvents FlexEdit As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAddRecord_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDeleteRecord As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTagRecord As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUntagRecord As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pcaiva As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1Label2 As C1.Win.C1Input.C1Label
    Friend WithEvents C1Label8 As C1.Win.C1Input.C1Label
    Friend WithEvents C1Label16 As C1.Win.C1Input.C1Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnHelp_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents XgSizer1 As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents lb7 As C1.Win.C1Input.C1Label
    Friend WithEvents pcacomb As C1.Win.C1List.C1Combo
End Class
