Partial Class frmBulkITR1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBulkITR1))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUpdateMaster = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picImport = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picExport = New System.Windows.Forms.PictureBox()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.picValidateXML = New System.Windows.Forms.PictureBox()
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.PicValidateData = New System.Windows.Forms.PictureBox()
        Me.PicGenerateXML = New System.Windows.Forms.PictureBox()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.PicSave = New System.Windows.Forms.PictureBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.sprITR = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AssignValueForAllRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprITR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.picImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFillFrmComputation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picValidateXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNonEReturnAckno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicValidateData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGenerateXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.sprITR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprITR_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnUpdateMaster)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.picImport)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.picExport)
        Me.Panel1.Controls.Add(Me.Label280)
        Me.Panel1.Controls.Add(Me.PicFillFrmComputation)
        Me.Panel1.Controls.Add(Me.Label289)
        Me.Panel1.Controls.Add(Me.Label284)
        Me.Panel1.Controls.Add(Me.Label283)
        Me.Panel1.Controls.Add(Me.Label282)
        Me.Panel1.Controls.Add(Me.Label281)
        Me.Panel1.Controls.Add(Me.Label279)
        Me.Panel1.Controls.Add(Me.picValidateXML)
        Me.Panel1.Controls.Add(Me.PicNonEReturnAckno)
        Me.Panel1.Controls.Add(Me.PicValidateData)
        Me.Panel1.Controls.Add(Me.PicGenerateXML)
        Me.Panel1.Controls.Add(Me.PicPreview)
        Me.Panel1.Controls.Add(Me.PicSave)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Controls.Add(Me.txtAY)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1144, 69)
        Me.Panel1.TabIndex = 0
        '
        'btnUpdateMaster
        '
        Me.btnUpdateMaster.Location = New System.Drawing.Point(772, 9)
        Me.btnUpdateMaster.Name = "btnUpdateMaster"
        Me.btnUpdateMaster.Size = New System.Drawing.Size(138, 23)
        Me.btnUpdateMaster.TabIndex = 294
        Me.btnUpdateMaster.Text = "Update General Info."
        Me.btnUpdateMaster.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(769, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 13)
        Me.Label4.TabIndex = 293
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(628, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 28)
        Me.Label3.TabIndex = 292
        Me.Label3.Text = "Export Excel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   [F10]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picImport
        '
        Me.picImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picImport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImport.Image = CType(resources.GetObject("picImport.Image"), System.Drawing.Image)
        Me.picImport.Location = New System.Drawing.Point(576, 8)
        Me.picImport.Name = "picImport"
        Me.picImport.Size = New System.Drawing.Size(29, 28)
        Me.picImport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImport.TabIndex = 291
        Me.picImport.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(551, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 28)
        Me.Label2.TabIndex = 290
        Me.Label2.Text = "Import Excel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   [F9]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picExport
        '
        Me.picExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picExport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picExport.Image = CType(resources.GetObject("picExport.Image"), System.Drawing.Image)
        Me.picExport.Location = New System.Drawing.Point(660, 8)
        Me.picExport.Name = "picExport"
        Me.picExport.Size = New System.Drawing.Size(29, 28)
        Me.picExport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picExport.TabIndex = 289
        Me.picExport.TabStop = False
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label280.Location = New System.Drawing.Point(152, 39)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(82, 26)
        Me.Label280.TabIndex = 184
        Me.Label280.Text = "Fill from 24Q " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[F2]"
        Me.Label280.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicFillFrmComputation
        '
        Me.PicFillFrmComputation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicFillFrmComputation.Image = CType(resources.GetObject("PicFillFrmComputation.Image"), System.Drawing.Image)
        Me.PicFillFrmComputation.Location = New System.Drawing.Point(176, 8)
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicFillFrmComputation.Size = New System.Drawing.Size(29, 28)
        Me.PicFillFrmComputation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicFillFrmComputation.TabIndex = 183
        Me.PicFillFrmComputation.TabStop = False
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label289.Location = New System.Drawing.Point(336, 39)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(56, 26)
        Me.Label289.TabIndex = 182
        Me.Label289.Text = "Non-Ack" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   [F5]"
        '
        'Label284
        '
        Me.Label284.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label284.Location = New System.Drawing.Point(435, 39)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(55, 26)
        Me.Label284.TabIndex = 180
        Me.Label284.Text = "Validate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "XML[F7]"
        '
        'Label283
        '
        Me.Label283.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label283.Location = New System.Drawing.Point(493, 39)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(53, 28)
        Me.Label283.TabIndex = 179
        Me.Label283.Text = "Preview" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   [F8]"
        '
        'Label282
        '
        Me.Label282.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label282.Location = New System.Drawing.Point(396, 39)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(33, 29)
        Me.Label282.TabIndex = 178
        Me.Label282.Text = "XML" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[F6]"
        '
        'Label281
        '
        Me.Label281.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label281.Location = New System.Drawing.Point(276, 39)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(61, 27)
        Me.Label281.TabIndex = 177
        Me.Label281.Text = "Validate Data [F4]"
        '
        'Label279
        '
        Me.Label279.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label279.Location = New System.Drawing.Point(231, 39)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(36, 28)
        Me.Label279.TabIndex = 175
        Me.Label279.Text = "Save [F3]"
        '
        'picValidateXML
        '
        Me.picValidateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picValidateXML.Image = CType(resources.GetObject("picValidateXML.Image"), System.Drawing.Image)
        Me.picValidateXML.Location = New System.Drawing.Point(450, 8)
        Me.picValidateXML.Name = "picValidateXML"
        Me.picValidateXML.Size = New System.Drawing.Size(29, 28)
        Me.picValidateXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picValidateXML.TabIndex = 174
        Me.picValidateXML.TabStop = False
        '
        'PicNonEReturnAckno
        '
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNonEReturnAckno.Image = CType(resources.GetObject("PicNonEReturnAckno.Image"), System.Drawing.Image)
        Me.PicNonEReturnAckno.Location = New System.Drawing.Point(350, 8)
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.PicNonEReturnAckno.Size = New System.Drawing.Size(29, 28)
        Me.PicNonEReturnAckno.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicNonEReturnAckno.TabIndex = 171
        Me.PicNonEReturnAckno.TabStop = False
        '
        'PicValidateData
        '
        Me.PicValidateData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicValidateData.Image = CType(resources.GetObject("PicValidateData.Image"), System.Drawing.Image)
        Me.PicValidateData.Location = New System.Drawing.Point(292, 8)
        Me.PicValidateData.Name = "PicValidateData"
        Me.PicValidateData.Size = New System.Drawing.Size(29, 28)
        Me.PicValidateData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicValidateData.TabIndex = 170
        Me.PicValidateData.TabStop = False
        '
        'PicGenerateXML
        '
        Me.PicGenerateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicGenerateXML.Image = CType(resources.GetObject("PicGenerateXML.Image"), System.Drawing.Image)
        Me.PicGenerateXML.Location = New System.Drawing.Point(398, 8)
        Me.PicGenerateXML.Name = "PicGenerateXML"
        Me.PicGenerateXML.Size = New System.Drawing.Size(29, 28)
        Me.PicGenerateXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicGenerateXML.TabIndex = 169
        Me.PicGenerateXML.TabStop = False
        '
        'PicPreview
        '
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPreview.Image = CType(resources.GetObject("PicPreview.Image"), System.Drawing.Image)
        Me.PicPreview.Location = New System.Drawing.Point(507, 8)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.Size = New System.Drawing.Size(29, 28)
        Me.PicPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPreview.TabIndex = 168
        Me.PicPreview.TabStop = False
        '
        'PicSave
        '
        Me.PicSave.BackgroundImage = My.Resources.Resources._2_Save
        Me.PicSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicSave.Location = New System.Drawing.Point(234, 8)
        Me.PicSave.Name = "PicSave"
        Me.PicSave.Size = New System.Drawing.Size(29, 28)
        Me.PicSave.TabIndex = 167
        Me.PicSave.TabStop = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Maroon
        Me.Label61.Location = New System.Drawing.Point(56, 15)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(36, 16)
        Me.Label61.TabIndex = 166
        Me.Label61.Text = "A.Y."
        '
        'txtAY
        '
        Me.txtAY.BackColor = System.Drawing.SystemColors.Window
        Me.txtAY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAY.ForeColor = System.Drawing.Color.Maroon
        Me.txtAY.Location = New System.Drawing.Point(97, 15)
        Me.txtAY.Name = "txtAY"
        Me.txtAY.ReadOnly = True
        Me.txtAY.Size = New System.Drawing.Size(61, 15)
        Me.txtAY.TabIndex = 164
        Me.txtAY.Text = "2017-18"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 163
        Me.Label1.Text = "ITR-1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.sprITR)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1130, 437)
        Me.Panel2.TabIndex = 1
        '
        'sprITR
        '
        Me.sprITR.About = "3.0.2004.2005"
        Me.sprITR.AccessibleDescription = "sprITR, Sheet1, Row 0, Column 0, "
        Me.sprITR.BackColor = System.Drawing.SystemColors.Control
        Me.sprITR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprITR.ClipboardOptions = CType(FarPoint.Win.Spread.ClipboardOptions.NoHeaders, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprITR.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprITR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprITR.EditModeReplace = True
        Me.sprITR.Location = New System.Drawing.Point(0, 0)
        Me.sprITR.Name = "sprITR"
        Me.sprITR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprITR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR_Sheet1})
        Me.sprITR.Size = New System.Drawing.Size(1130, 437)
        Me.sprITR.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprITR.TextTipAppearance = TipAppearance1
        Me.sprITR.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AssignValueForAllRowToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(200, 26)
        '
        'AssignValueForAllRowToolStripMenuItem
        '
        Me.AssignValueForAllRowToolStripMenuItem.Name = "AssignValueForAllRowToolStripMenuItem"
        Me.AssignValueForAllRowToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.AssignValueForAllRowToolStripMenuItem.Text = "Assign Value for all Row"
        '
        'sprITR_Sheet1
        '
        Me.sprITR_Sheet1.Reset()
        Me.sprITR_Sheet1.SheetName = "Sheet1"
        Me.sprITR_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprITR_Sheet1.ColumnCount = 78
        Me.sprITR_Sheet1.ColumnHeader.RowCount = 3
        Me.sprITR_Sheet1.RowCount = 100
        Me.sprITR_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Tick, Generate XML,Non e-Return Ack and Print ITR"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 3
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Assessee Name"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Permanent Account Number *"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Sex *"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Date of Birth *"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Income Tax Ward / Circle"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 9).ColumnSpan = 7
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Address Details"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 16).ColumnSpan = 6
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Contact Details"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 22).ColumnSpan = 5
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "Filing Status"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 27).ColumnSpan = 4
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "Income Details"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 31).ColumnSpan = 19
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 31).Value = "Chap VIA Deduction"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 50).ColumnSpan = 9
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 50).Value = "Tax Calculation"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 59).ColumnSpan = 4
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 59).Value = "Interest u/s234 and Tax"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 63).ColumnSpan = 3
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 63).Value = "Tax Payable or Refund"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 66).ColumnSpan = 3
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 66).Value = "TDS Details"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 69).RowSpan = 2
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 69).Value = "Exempt Income only for Reporting Purpose"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 70).ColumnSpan = 7
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(0, 70).Value = "Verification and Bank Details"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Id"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "First Name"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Middle Name"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Last Name  *"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Permanent Account Number *"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "G"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "Flat/Door/Building"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "Name of Premises/ Building/ Village"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "Road/Street"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "Area/locality"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "Town / City / District"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 14).Value = "State"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = "Pin Code"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 16).Value = "Email Address"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 17).Value = "STD"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 18).Value = "Phone"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 19).Value = "Mobile No.1"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 20).Value = "Mobile No.2"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 21).Value = "Aadhar No"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 22).Value = "Employee Category"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 23).Value = "Return Filing Code"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 24).Value = "Return Type"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 25).Value = "Residential Status"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 26).Value = "Tax Payable Status"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 27).Value = "Income From Salary /Pension"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 28).Value = "Income from One house property"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 29).Value = "Income from Other Sources"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 30).Value = "Gross Total Income (27+28+29)"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 31).Value = "80C"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 32).Value = "80CCC"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 33).Value = "80CCDEmployeeOrSE"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 34).Value = "80CCD1B"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 35).Value = "80CCDEmployer"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 36).Value = "80D"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 37).Value = "80DD"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 38).Value = "80DDB"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 39).Value = "80E"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 40).Value = "80G"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 41).Value = "80GG"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 42).Value = "80GGA"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 43).Value = "80GGC"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 44).Value = "80U"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 45).Value = "80RRB"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 46).Value = "8QQB"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 47).Value = "80CCG"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 48).Value = "80TTA"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 49).Value = "Total Deductions (31 to 48)"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 50).Value = "Total Taxable Income (30-49)"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 51).Value = "Tax Payable on Total Income"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 52).Value = "Rebate on 87A"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 53).Value = "Tax Payable after Rebate (51-52)"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 54).Value = "Surcharge if C20 exceeds"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 55).Value = "Cess,"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 56).Value = "Total Tax Surcharge and Cess (53+54+55)"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 57).Value = "Relief u/s 89"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 58).Value = "Balance Tax after Relief (56-57)"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 59).Value = "Total Interest u/s 234A"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 60).Value = "Total Interest u/s 234B"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 61).Value = "Total Interest u/s 234C"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 62).Value = "Total Tax and Interest (58+59+60+61)"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 63).Value = "Tax Deducted (TDS)"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 64).Value = "Amount Payable (62-63)"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 65).Value = "Refund (62-63)"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 66).Value = "TAN"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 67).Value = "Name of the Employer"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 68).Value = "Income chargeable under Salaries"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 70).Value = "Name of Verified Person"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 71).Value = "Son / Daughter of"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 72).Value = "Place"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 73).Value = "Verification Date"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 74).Value = "Name of Bank"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 75).Value = "IFSC"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 76).Value = "Account No"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(1, 77).Value = "Senior"
        Me.sprITR_Sheet1.ColumnHeader.Cells.Get(2, 30).Value = "30 "
        Me.sprITR_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprITR_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        Me.sprITR_Sheet1.ColumnHeader.Rows.Get(1).Height = 58.0!
        Me.sprITR_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.sprITR_Sheet1.Columns.Get(0).Locked = True
        Me.sprITR_Sheet1.Columns.Get(0).Visible = False
        Me.sprITR_Sheet1.Columns.Get(1).CellType = CheckBoxCellType1
        Me.sprITR_Sheet1.Columns.Get(1).Width = 73.0!
        Me.sprITR_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprITR_Sheet1.Columns.Get(2).Width = 123.0!
        Me.sprITR_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprITR_Sheet1.Columns.Get(3).Width = 124.0!
        Me.sprITR_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.sprITR_Sheet1.Columns.Get(4).Width = 125.0!
        MaskCellType1.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprITR_Sheet1.Columns.Get(5).CellType = MaskCellType1
        Me.sprITR_Sheet1.Columns.Get(5).Width = 106.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Male", "Female"}
        Me.sprITR_Sheet1.Columns.Get(6).CellType = ComboBoxCellType1
        Me.sprITR_Sheet1.Columns.Get(6).Width = 85.0!
        MaskCellType2.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprITR_Sheet1.Columns.Get(7).CellType = MaskCellType2
        Me.sprITR_Sheet1.Columns.Get(7).Width = 85.0!
        Me.sprITR_Sheet1.Columns.Get(8).CellType = TextCellType4
        Me.sprITR_Sheet1.Columns.Get(8).Width = 85.0!
        Me.sprITR_Sheet1.Columns.Get(9).CellType = TextCellType5
        Me.sprITR_Sheet1.Columns.Get(9).Width = 128.0!
        Me.sprITR_Sheet1.Columns.Get(10).CellType = TextCellType6
        Me.sprITR_Sheet1.Columns.Get(10).Width = 132.0!
        Me.sprITR_Sheet1.Columns.Get(11).CellType = TextCellType7
        Me.sprITR_Sheet1.Columns.Get(11).Width = 124.0!
        Me.sprITR_Sheet1.Columns.Get(12).CellType = TextCellType8
        Me.sprITR_Sheet1.Columns.Get(12).Width = 96.0!
        Me.sprITR_Sheet1.Columns.Get(13).CellType = TextCellType9
        Me.sprITR_Sheet1.Columns.Get(13).Width = 106.0!
        Me.sprITR_Sheet1.Columns.Get(14).Width = 121.0!
        TextCellType10.MaxLength = 6
        Me.sprITR_Sheet1.Columns.Get(15).CellType = TextCellType10
        Me.sprITR_Sheet1.Columns.Get(15).Width = 66.0!
        Me.sprITR_Sheet1.Columns.Get(16).CellType = TextCellType11
        Me.sprITR_Sheet1.Columns.Get(16).Width = 175.0!
        TextCellType12.MaxLength = 10
        Me.sprITR_Sheet1.Columns.Get(17).CellType = TextCellType12
        TextCellType13.MaxLength = 10
        Me.sprITR_Sheet1.Columns.Get(18).CellType = TextCellType13
        Me.sprITR_Sheet1.Columns.Get(18).Width = 78.0!
        TextCellType14.MaxLength = 10
        Me.sprITR_Sheet1.Columns.Get(19).CellType = TextCellType14
        Me.sprITR_Sheet1.Columns.Get(19).Width = 78.0!
        TextCellType15.MaxLength = 10
        Me.sprITR_Sheet1.Columns.Get(20).CellType = TextCellType15
        Me.sprITR_Sheet1.Columns.Get(20).Width = 78.0!
        TextCellType16.MaxLength = 20
        Me.sprITR_Sheet1.Columns.Get(21).CellType = TextCellType16
        Me.sprITR_Sheet1.Columns.Get(21).Width = 134.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Government", "PSU", "Others", "NA"}
        Me.sprITR_Sheet1.Columns.Get(22).CellType = ComboBoxCellType2
        Me.sprITR_Sheet1.Columns.Get(22).Width = 92.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"11-On or Before due date 139(1)", "12-After due date 139(4)"}
        Me.sprITR_Sheet1.Columns.Get(23).CellType = ComboBoxCellType3
        Me.sprITR_Sheet1.Columns.Get(23).Width = 97.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Original"}
        Me.sprITR_Sheet1.Columns.Get(24).CellType = ComboBoxCellType4
        Me.sprITR_Sheet1.Columns.Get(24).Locked = False
        Me.sprITR_Sheet1.Columns.Get(24).Width = 96.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"Resident", "Non-Resident", "R-NOR"}
        Me.sprITR_Sheet1.Columns.Get(25).CellType = ComboBoxCellType5
        Me.sprITR_Sheet1.Columns.Get(25).Width = 97.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"Tax Refundable", "Tax Payable", "Nil Return"}
        Me.sprITR_Sheet1.Columns.Get(26).CellType = ComboBoxCellType6
        Me.sprITR_Sheet1.Columns.Get(26).Width = 85.0!
        Me.sprITR_Sheet1.Columns.Get(27).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType2.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(27).CellType = NumberCellType2
        Me.sprITR_Sheet1.Columns.Get(27).Width = 87.0!
        Me.sprITR_Sheet1.Columns.Get(28).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType3.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(28).CellType = NumberCellType3
        Me.sprITR_Sheet1.Columns.Get(28).Width = 89.0!
        Me.sprITR_Sheet1.Columns.Get(29).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType4.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(29).CellType = NumberCellType4
        Me.sprITR_Sheet1.Columns.Get(29).Width = 92.0!
        Me.sprITR_Sheet1.Columns.Get(30).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType5.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(30).CellType = NumberCellType5
        Me.sprITR_Sheet1.Columns.Get(30).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(30).Label = "30 "
        Me.sprITR_Sheet1.Columns.Get(30).Locked = False
        Me.sprITR_Sheet1.Columns.Get(30).Width = 105.0!
        Me.sprITR_Sheet1.Columns.Get(31).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType6.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(31).CellType = NumberCellType6
        Me.sprITR_Sheet1.Columns.Get(32).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType7.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(32).CellType = NumberCellType7
        Me.sprITR_Sheet1.Columns.Get(33).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType8.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(33).CellType = NumberCellType8
        Me.sprITR_Sheet1.Columns.Get(33).Width = 84.0!
        Me.sprITR_Sheet1.Columns.Get(34).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType9.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(34).CellType = NumberCellType9
        Me.sprITR_Sheet1.Columns.Get(34).Width = 96.0!
        Me.sprITR_Sheet1.Columns.Get(35).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType10.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(35).CellType = NumberCellType10
        Me.sprITR_Sheet1.Columns.Get(35).Width = 80.0!
        Me.sprITR_Sheet1.Columns.Get(36).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType11.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(36).CellType = NumberCellType11
        Me.sprITR_Sheet1.Columns.Get(37).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType12.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(37).CellType = NumberCellType12
        Me.sprITR_Sheet1.Columns.Get(38).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        NumberCellType13.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType13.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(38).CellType = NumberCellType13
        Me.sprITR_Sheet1.Columns.Get(39).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType14.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(39).CellType = NumberCellType14
        Me.sprITR_Sheet1.Columns.Get(40).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        NumberCellType15.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType15.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(40).CellType = NumberCellType15
        Me.sprITR_Sheet1.Columns.Get(41).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType16.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(41).CellType = NumberCellType16
        Me.sprITR_Sheet1.Columns.Get(42).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        NumberCellType17.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType17.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(42).CellType = NumberCellType17
        Me.sprITR_Sheet1.Columns.Get(43).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        NumberCellType18.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType18.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(43).CellType = NumberCellType18
        Me.sprITR_Sheet1.Columns.Get(44).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        NumberCellType19.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType19.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(44).CellType = NumberCellType19
        Me.sprITR_Sheet1.Columns.Get(45).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        NumberCellType20.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType20.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(45).CellType = NumberCellType20
        Me.sprITR_Sheet1.Columns.Get(46).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        NumberCellType21.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType21.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(46).CellType = NumberCellType21
        Me.sprITR_Sheet1.Columns.Get(47).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        NumberCellType22.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType22.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(47).CellType = NumberCellType22
        Me.sprITR_Sheet1.Columns.Get(48).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        NumberCellType23.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType23.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(48).CellType = NumberCellType23
        Me.sprITR_Sheet1.Columns.Get(49).BackColor = System.Drawing.SystemColors.Control
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        NumberCellType24.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType24.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(49).CellType = NumberCellType24
        Me.sprITR_Sheet1.Columns.Get(49).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(49).Width = 97.0!
        Me.sprITR_Sheet1.Columns.Get(50).BackColor = System.Drawing.SystemColors.Control
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999999.0R
        NumberCellType25.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType25.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(50).CellType = NumberCellType25
        Me.sprITR_Sheet1.Columns.Get(50).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(50).Width = 96.0!
        Me.sprITR_Sheet1.Columns.Get(51).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999999.0R
        NumberCellType26.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType26.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(51).CellType = NumberCellType26
        Me.sprITR_Sheet1.Columns.Get(51).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(51).Width = 110.0!
        Me.sprITR_Sheet1.Columns.Get(52).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -99999999999999.0R
        NumberCellType27.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType27.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(52).CellType = NumberCellType27
        Me.sprITR_Sheet1.Columns.Get(52).Width = 75.0!
        Me.sprITR_Sheet1.Columns.Get(53).BackColor = System.Drawing.SystemColors.Control
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        NumberCellType28.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType28.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(53).CellType = NumberCellType28
        Me.sprITR_Sheet1.Columns.Get(53).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(53).Width = 102.0!
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        NumberCellType29.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType29.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(54).CellType = NumberCellType29
        Me.sprITR_Sheet1.Columns.Get(54).Width = 88.0!
        Me.sprITR_Sheet1.Columns.Get(55).BackColor = System.Drawing.SystemColors.Control
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999999.0R
        NumberCellType30.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType30.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(55).CellType = NumberCellType30
        Me.sprITR_Sheet1.Columns.Get(55).Width = 73.0!
        Me.sprITR_Sheet1.Columns.Get(56).BackColor = System.Drawing.SystemColors.Control
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999999.0R
        NumberCellType31.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType31.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(56).CellType = NumberCellType31
        Me.sprITR_Sheet1.Columns.Get(56).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(56).Width = 123.0!
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -99999999999999.0R
        NumberCellType32.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType32.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(57).CellType = NumberCellType32
        Me.sprITR_Sheet1.Columns.Get(57).Width = 83.0!
        Me.sprITR_Sheet1.Columns.Get(58).BackColor = System.Drawing.SystemColors.Control
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999999.0R
        NumberCellType33.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType33.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(58).CellType = NumberCellType33
        Me.sprITR_Sheet1.Columns.Get(58).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(58).Width = 109.0!
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = -99999999999999.0R
        NumberCellType34.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType34.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(59).CellType = NumberCellType34
        Me.sprITR_Sheet1.Columns.Get(59).Width = 92.0!
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = -99999999999999.0R
        NumberCellType35.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType35.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(60).CellType = NumberCellType35
        Me.sprITR_Sheet1.Columns.Get(60).Width = 99.0!
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = -99999999999999.0R
        NumberCellType36.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType36.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(61).CellType = NumberCellType36
        Me.sprITR_Sheet1.Columns.Get(61).Width = 92.0!
        Me.sprITR_Sheet1.Columns.Get(62).BackColor = System.Drawing.SystemColors.Control
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = -99999999999999.0R
        NumberCellType37.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType37.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(62).CellType = NumberCellType37
        Me.sprITR_Sheet1.Columns.Get(62).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(62).Width = 117.0!
        Me.sprITR_Sheet1.Columns.Get(63).BackColor = System.Drawing.SystemColors.Control
        NumberCellType38.DecimalPlaces = 0
        NumberCellType38.MaximumValue = 99999999999999.0R
        NumberCellType38.MinimumValue = -99999999999999.0R
        NumberCellType38.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType38.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(63).CellType = NumberCellType38
        Me.sprITR_Sheet1.Columns.Get(63).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(63).Width = 76.0!
        Me.sprITR_Sheet1.Columns.Get(64).BackColor = System.Drawing.SystemColors.Control
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = -99999999999999.0R
        NumberCellType39.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType39.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(64).CellType = NumberCellType39
        Me.sprITR_Sheet1.Columns.Get(64).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(64).Width = 86.0!
        Me.sprITR_Sheet1.Columns.Get(65).BackColor = System.Drawing.SystemColors.Control
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = -99999999999999.0R
        NumberCellType40.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType40.ShowSeparator = True
        Me.sprITR_Sheet1.Columns.Get(65).CellType = NumberCellType40
        Me.sprITR_Sheet1.Columns.Get(65).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITR_Sheet1.Columns.Get(65).Width = 92.0!
        Me.sprITR_Sheet1.Columns.Get(66).BackColor = System.Drawing.Color.AliceBlue
        TextCellType17.MaxLength = 10
        Me.sprITR_Sheet1.Columns.Get(66).CellType = TextCellType17
        Me.sprITR_Sheet1.Columns.Get(66).Width = 79.0!
        Me.sprITR_Sheet1.Columns.Get(67).BackColor = System.Drawing.Color.AliceBlue
        Me.sprITR_Sheet1.Columns.Get(67).CellType = TextCellType18
        Me.sprITR_Sheet1.Columns.Get(67).Width = 112.0!
        Me.sprITR_Sheet1.Columns.Get(68).BackColor = System.Drawing.Color.AliceBlue
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = -99999999999999.0R
        Me.sprITR_Sheet1.Columns.Get(68).CellType = NumberCellType41
        Me.sprITR_Sheet1.Columns.Get(68).Width = 123.0!
        NumberCellType42.DecimalPlaces = 0
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = -99999999999999.0R
        Me.sprITR_Sheet1.Columns.Get(69).CellType = NumberCellType42
        Me.sprITR_Sheet1.Columns.Get(69).Width = 88.0!
        Me.sprITR_Sheet1.Columns.Get(70).BackColor = System.Drawing.Color.AliceBlue
        Me.sprITR_Sheet1.Columns.Get(70).CellType = TextCellType19
        Me.sprITR_Sheet1.Columns.Get(70).Width = 142.0!
        Me.sprITR_Sheet1.Columns.Get(71).BackColor = System.Drawing.Color.AliceBlue
        Me.sprITR_Sheet1.Columns.Get(71).CellType = TextCellType20
        Me.sprITR_Sheet1.Columns.Get(71).Width = 142.0!
        Me.sprITR_Sheet1.Columns.Get(72).BackColor = System.Drawing.Color.AliceBlue
        Me.sprITR_Sheet1.Columns.Get(72).CellType = TextCellType21
        Me.sprITR_Sheet1.Columns.Get(72).Width = 91.0!
        Me.sprITR_Sheet1.Columns.Get(73).BackColor = System.Drawing.Color.AliceBlue
        MaskCellType3.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprITR_Sheet1.Columns.Get(73).CellType = MaskCellType3
        Me.sprITR_Sheet1.Columns.Get(73).Width = 91.0!
        Me.sprITR_Sheet1.Columns.Get(74).BackColor = System.Drawing.Color.AliceBlue
        Me.sprITR_Sheet1.Columns.Get(74).CellType = TextCellType22
        Me.sprITR_Sheet1.Columns.Get(74).Width = 145.0!
        Me.sprITR_Sheet1.Columns.Get(75).BackColor = System.Drawing.Color.AliceBlue
        Me.sprITR_Sheet1.Columns.Get(75).CellType = TextCellType23
        Me.sprITR_Sheet1.Columns.Get(75).Width = 123.0!
        Me.sprITR_Sheet1.Columns.Get(76).BackColor = System.Drawing.Color.AliceBlue
        Me.sprITR_Sheet1.Columns.Get(76).CellType = TextCellType24
        Me.sprITR_Sheet1.Columns.Get(76).Width = 118.0!
        Me.sprITR_Sheet1.Columns.Get(77).Width = 96.0!
        Me.sprITR_Sheet1.DataAutoCellTypes = False
        Me.sprITR_Sheet1.DataAutoHeadings = False
        Me.sprITR_Sheet1.DataAutoSizeColumns = False
        Me.sprITR_Sheet1.FrozenRowCount = 5
        CType(Me.sprITR_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprITR_Sheet1.StartingColumnNumber = 0
        Me.sprITR_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprITR.SetViewportLeftColumn(0, 0, 1)
        Me.sprITR.SetViewportTopRow(0, 0, 5)
        Me.sprITR.SetActiveViewport(0, -1, 0)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1144, 469)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1136, 443)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ITR"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.sprValidation)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1136, 443)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Validation"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'sprValidation
        '
        Me.sprValidation.About = "3.0.2004.2005"
        Me.sprValidation.AccessibleDescription = "sprValidation, Sheet1, Row 0, Column 0, "
        Me.sprValidation.BackColor = System.Drawing.Color.Transparent
        Me.sprValidation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprValidation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprValidation.Location = New System.Drawing.Point(3, 3)
        Me.sprValidation.Name = "sprValidation"
        Me.sprValidation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation.Size = New System.Drawing.Size(1130, 251)
        Me.sprValidation.TabIndex = 117
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprValidation.TextTipAppearance = TipAppearance2
        Me.sprValidation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprValidation_Sheet1
        '
        Me.sprValidation_Sheet1.Reset()
        Me.sprValidation_Sheet1.SheetName = "Sheet1"
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprValidation_Sheet1.ColumnCount = 11
        Me.sprValidation_Sheet1.RowCount = 1
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Main Goods"
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Nil"
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = " "
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "5 %"
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = " "
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "12 %"
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = " "
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "18 %"
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = " "
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "28 %"
        Me.sprValidation_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprValidation_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprValidation_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        TextCellType25.MaxLength = 10000
        TextCellType25.WordWrap = True
        Me.sprValidation_Sheet1.Columns.Get(0).CellType = TextCellType25
        Me.sprValidation_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(0).Label = "Main Goods"
        Me.sprValidation_Sheet1.Columns.Get(0).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always
        Me.sprValidation_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(0).Width = 210.0!
        Me.sprValidation_Sheet1.Columns.Get(1).CellType = CheckBoxCellType2
        Me.sprValidation_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(1).Label = " "
        Me.sprValidation_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(1).Width = 48.0!
        Me.sprValidation_Sheet1.Columns.Get(2).Label = "Nil"
        Me.sprValidation_Sheet1.Columns.Get(2).Locked = False
        Me.sprValidation_Sheet1.Columns.Get(2).Width = 199.0!
        Me.sprValidation_Sheet1.Columns.Get(3).CellType = CheckBoxCellType3
        Me.sprValidation_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(3).Label = " "
        Me.sprValidation_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(3).Width = 45.0!
        Me.sprValidation_Sheet1.Columns.Get(4).Label = "5 %"
        Me.sprValidation_Sheet1.Columns.Get(4).Width = 199.0!
        Me.sprValidation_Sheet1.Columns.Get(5).CellType = CheckBoxCellType4
        Me.sprValidation_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(5).Label = " "
        Me.sprValidation_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(5).Width = 49.0!
        Me.sprValidation_Sheet1.Columns.Get(6).Label = "12 %"
        Me.sprValidation_Sheet1.Columns.Get(6).Width = 199.0!
        Me.sprValidation_Sheet1.Columns.Get(7).CellType = CheckBoxCellType5
        Me.sprValidation_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(7).Label = " "
        Me.sprValidation_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(8).Label = "18 %"
        Me.sprValidation_Sheet1.Columns.Get(8).Width = 199.0!
        Me.sprValidation_Sheet1.Columns.Get(9).CellType = CheckBoxCellType6
        Me.sprValidation_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(9).Label = " "
        Me.sprValidation_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprValidation_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprValidation_Sheet1.Columns.Get(10).Label = "28 %"
        Me.sprValidation_Sheet1.Columns.Get(10).Width = 199.0!
        CType(Me.sprValidation_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprValidation_Sheet1.RowHeader.Columns.Get(0).Width = 33.0!
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 69)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1144, 469)
        Me.Panel3.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(456, 303)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(196, 23)
        Me.Button1.TabIndex = 118
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmBulkITR1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 538)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmBulkITR1"
        Me.Text = "ITR-1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFillFrmComputation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picValidateXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNonEReturnAckno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicValidateData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGenerateXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.sprITR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprITR_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
