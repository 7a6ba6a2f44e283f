Partial Class frm10IEAReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10IEAReport))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.pnlForm10IEA = New System.Windows.Forms.Panel()
        Me.btnCopy10IEA = New System.Windows.Forms.Button()
        Me.PanelNotApp = New System.Windows.Forms.Panel()
        Me.lbl10IEA_C = New System.Windows.Forms.Label()
        Me.Label497 = New System.Windows.Forms.Label()
        Me.cbo3 = New System.Windows.Forms.ComboBox()
        Me.Label496 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.mskForm10IEADate3 = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtForm10IEAAckNo3 = New System.Windows.Forms.TextBox()
        Me.PanelNo = New System.Windows.Forms.Panel()
        Me.lbl10IEA_B = New System.Windows.Forms.Label()
        Me.Label499 = New System.Windows.Forms.Label()
        Me.cbo2 = New System.Windows.Forms.ComboBox()
        Me.Label498 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.mskForm10IEADate2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtForm10IEAAckNo2 = New System.Windows.Forms.TextBox()
        Me.PanelYes = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl10IEA_A = New System.Windows.Forms.Label()
        Me.Label501 = New System.Windows.Forms.Label()
        Me.cbo1 = New System.Windows.Forms.ComboBox()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label500 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.mskForm10IEADate1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtForm10IEAAckNo = New System.Windows.Forms.TextBox()
        Me.txtForm10IEAAckNo1 = New System.Windows.Forms.TextBox()
        Me.mskForm10IEADate = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnclose10IEA = New System.Windows.Forms.Button()
        Me.picdeleteForm10IEA = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.link10IEANotif = New System.Windows.Forms.LinkLabel()
        Me.linkSave10IEAAck = New System.Windows.Forms.LinkLabel()
        Me.btnUpdateAll = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblUploadFormBB = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboOutNewTax = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picdeleteForm10IFAAck = New System.Windows.Forms.PictureBox()
        Me.lblForm10IFAAck = New System.Windows.Forms.LinkLabel()
        Me.btnUpdateAll10IFA = New System.Windows.Forms.Button()
        Me.lblUploadForm10IFA = New System.Windows.Forms.LinkLabel()
        Me.btncopy10IFA = New System.Windows.Forms.Button()
        Me.btnCopydata = New System.Windows.Forms.Button()
        Me.LinkSave = New System.Windows.Forms.LinkLabel()
        Me.LinkUpload = New System.Windows.Forms.LinkLabel()
        Me.Ack2 = New System.Windows.Forms.TextBox()
        Me.mskDate2 = New System.Windows.Forms.MaskedTextBox()
        Me.Ack4 = New System.Windows.Forms.TextBox()
        Me.mskDate4 = New System.Windows.Forms.MaskedTextBox()
        Me.Ack3 = New System.Windows.Forms.TextBox()
        Me.mskDate3 = New System.Windows.Forms.MaskedTextBox()
        Me.Ack1 = New System.Windows.Forms.TextBox()
        Me.mskDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pnlForm10IFA = New System.Windows.Forms.Panel()
        Me.cboIs115BAE2 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboIs115BAE1 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtForm10IFAAckNo = New System.Windows.Forms.TextBox()
        Me.MskForm10IFADate = New System.Windows.Forms.MaskedTextBox()
        Me.cboIs115BAE = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnclose10IFA = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.btnSave10IFA = New System.Windows.Forms.Button()
        Me.TabForm10IEA = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PnlTaxRegime = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnCloseData = New System.Windows.Forms.Button()
        Me.btnSaveData = New System.Windows.Forms.Button()
        Me.cboAY2 = New System.Windows.Forms.ComboBox()
        Me.cboAY1 = New System.Windows.Forms.ComboBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cboYN4 = New System.Windows.Forms.ComboBox()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.cboYN3 = New System.Windows.Forms.ComboBox()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.cboYN2 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboYN1 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.sprForm10IEA = New FarPoint.Win.Spread.FpSpread()
        Me.sprForm10IEA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Pnl10IEAReport = New System.Windows.Forms.Panel()
        Me.btnexport10IEA = New System.Windows.Forms.Button()
        Me.btnReport10IEA = New System.Windows.Forms.Button()
        Me.A = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.sprForm10IFA = New FarPoint.Win.Spread.FpSpread()
        Me.sprForm10IFA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnExport10IFA = New System.Windows.Forms.Button()
        Me.btnGenerate10IFA = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.pnlForm10IEA.SuspendLayout()
        Me.PanelNotApp.SuspendLayout()
        Me.PanelNo.SuspendLayout()
        Me.PanelYes.SuspendLayout()
        CType(Me.picdeleteForm10IEA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picdeleteForm10IFAAck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlForm10IFA.SuspendLayout()
        Me.TabForm10IEA.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PnlTaxRegime.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.sprForm10IEA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForm10IEA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl10IEAReport.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.sprForm10IFA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForm10IFA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlForm10IEA
        '
        Me.pnlForm10IEA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlForm10IEA.Controls.Add(Me.btnCopy10IEA)
        Me.pnlForm10IEA.Controls.Add(Me.PanelNotApp)
        Me.pnlForm10IEA.Controls.Add(Me.PanelNo)
        Me.pnlForm10IEA.Controls.Add(Me.PanelYes)
        Me.pnlForm10IEA.Controls.Add(Me.Label10)
        Me.pnlForm10IEA.Controls.Add(Me.btnclose10IEA)
        Me.pnlForm10IEA.Controls.Add(Me.picdeleteForm10IEA)
        Me.pnlForm10IEA.Controls.Add(Me.LinkLabel1)
        Me.pnlForm10IEA.Controls.Add(Me.link10IEANotif)
        Me.pnlForm10IEA.Controls.Add(Me.linkSave10IEAAck)
        Me.pnlForm10IEA.Controls.Add(Me.btnUpdateAll)
        Me.pnlForm10IEA.Controls.Add(Me.btnSave)
        Me.pnlForm10IEA.Controls.Add(Me.lblUploadFormBB)
        Me.pnlForm10IEA.Controls.Add(Me.Label5)
        Me.pnlForm10IEA.Controls.Add(Me.cboOutNewTax)
        Me.pnlForm10IEA.Controls.Add(Me.Label4)
        Me.pnlForm10IEA.Location = New System.Drawing.Point(3, 3)
        Me.pnlForm10IEA.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlForm10IEA.Name = "pnlForm10IEA"
        Me.pnlForm10IEA.Size = New System.Drawing.Size(409, 397)
        Me.pnlForm10IEA.TabIndex = 0
        Me.pnlForm10IEA.Visible = False
        '
        'btnCopy10IEA
        '
        Me.btnCopy10IEA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCopy10IEA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopy10IEA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopy10IEA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy10IEA.Location = New System.Drawing.Point(-8, 458)
        Me.btnCopy10IEA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopy10IEA.Name = "btnCopy10IEA"
        Me.btnCopy10IEA.Size = New System.Drawing.Size(122, 31)
        Me.btnCopy10IEA.TabIndex = 351
        Me.btnCopy10IEA.Text = "Copy Data"
        Me.ToolTip1.SetToolTip(Me.btnCopy10IEA, "Copy From 10IEA Details from Previous AY.")
        Me.btnCopy10IEA.UseVisualStyleBackColor = True
        '
        'PanelNotApp
        '
        Me.PanelNotApp.Controls.Add(Me.lbl10IEA_C)
        Me.PanelNotApp.Controls.Add(Me.Label497)
        Me.PanelNotApp.Controls.Add(Me.cbo3)
        Me.PanelNotApp.Controls.Add(Me.Label496)
        Me.PanelNotApp.Controls.Add(Me.Label16)
        Me.PanelNotApp.Controls.Add(Me.mskForm10IEADate3)
        Me.PanelNotApp.Controls.Add(Me.Label15)
        Me.PanelNotApp.Controls.Add(Me.txtForm10IEAAckNo3)
        Me.PanelNotApp.Enabled = False
        Me.PanelNotApp.Location = New System.Drawing.Point(15, 389)
        Me.PanelNotApp.Name = "PanelNotApp"
        Me.PanelNotApp.Size = New System.Drawing.Size(924, 110)
        Me.PanelNotApp.TabIndex = 350
        '
        'lbl10IEA_C
        '
        Me.lbl10IEA_C.AutoSize = True
        Me.lbl10IEA_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10IEA_C.ForeColor = System.Drawing.Color.DarkRed
        Me.lbl10IEA_C.Location = New System.Drawing.Point(27, 6)
        Me.lbl10IEA_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl10IEA_C.Name = "lbl10IEA_C"
        Me.lbl10IEA_C.Size = New System.Drawing.Size(836, 18)
        Me.lbl10IEA_C.TabIndex = 328
        Me.lbl10IEA_C.Text = "(c) Not Applicable (Return was filed in ITR 1/ ITR 2 / ITR 3 without requirement o" & _
    "f Form 10-IEA) for AY 2024-25"
        '
        'Label497
        '
        Me.Label497.AutoSize = True
        Me.Label497.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label497.ForeColor = System.Drawing.Color.Black
        Me.Label497.Location = New System.Drawing.Point(43, 30)
        Me.Label497.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label497.Name = "Label497"
        Me.Label497.Size = New System.Drawing.Size(512, 18)
        Me.Label497.TabIndex = 322
        Me.Label497.Text = "Do you wish to opt OLD TAX REGIME for current assessment year"
        '
        'cbo3
        '
        Me.cbo3.DropDownWidth = 200
        Me.cbo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo3.FormattingEnabled = True
        Me.cbo3.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo3.Location = New System.Drawing.Point(774, 28)
        Me.cbo3.Margin = New System.Windows.Forms.Padding(4)
        Me.cbo3.Name = "cbo3"
        Me.cbo3.Size = New System.Drawing.Size(109, 25)
        Me.cbo3.TabIndex = 323
        '
        'Label496
        '
        Me.Label496.AutoSize = True
        Me.Label496.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label496.ForeColor = System.Drawing.Color.Black
        Me.Label496.Location = New System.Drawing.Point(42, 57)
        Me.Label496.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label496.Name = "Label496"
        Me.Label496.Size = New System.Drawing.Size(811, 18)
        Me.Label496.TabIndex = 324
        Me.Label496.Text = "(If 'Yes', please furnish date of filing and Ack number of Form 10-IEA for AY 202" & _
    "5-26) (For Old Tax Regime)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(398, 81)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 20)
        Me.Label16.TabIndex = 347
        Me.Label16.Text = "Ack No."
        '
        'mskForm10IEADate3
        '
        Me.mskForm10IEADate3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskForm10IEADate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskForm10IEADate3.Location = New System.Drawing.Point(253, 78)
        Me.mskForm10IEADate3.Margin = New System.Windows.Forms.Padding(4)
        Me.mskForm10IEADate3.Mask = "00/00/0000"
        Me.mskForm10IEADate3.Name = "mskForm10IEADate3"
        Me.mskForm10IEADate3.Size = New System.Drawing.Size(109, 27)
        Me.mskForm10IEADate3.TabIndex = 326
        Me.ToolTip1.SetToolTip(Me.mskForm10IEADate3, "Date")
        Me.mskForm10IEADate3.ValidatingType = GetType(Date)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(179, 81)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 20)
        Me.Label15.TabIndex = 346
        Me.Label15.Text = "Date"
        '
        'txtForm10IEAAckNo3
        '
        Me.txtForm10IEAAckNo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForm10IEAAckNo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForm10IEAAckNo3.Location = New System.Drawing.Point(514, 78)
        Me.txtForm10IEAAckNo3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtForm10IEAAckNo3.MaxLength = 15
        Me.txtForm10IEAAckNo3.Name = "txtForm10IEAAckNo3"
        Me.txtForm10IEAAckNo3.Size = New System.Drawing.Size(237, 27)
        Me.txtForm10IEAAckNo3.TabIndex = 325
        Me.ToolTip1.SetToolTip(Me.txtForm10IEAAckNo3, "Acknowledgement no")
        '
        'PanelNo
        '
        Me.PanelNo.Controls.Add(Me.lbl10IEA_B)
        Me.PanelNo.Controls.Add(Me.Label499)
        Me.PanelNo.Controls.Add(Me.cbo2)
        Me.PanelNo.Controls.Add(Me.Label498)
        Me.PanelNo.Controls.Add(Me.Label14)
        Me.PanelNo.Controls.Add(Me.mskForm10IEADate2)
        Me.PanelNo.Controls.Add(Me.Label13)
        Me.PanelNo.Controls.Add(Me.txtForm10IEAAckNo2)
        Me.PanelNo.Enabled = False
        Me.PanelNo.Location = New System.Drawing.Point(15, 276)
        Me.PanelNo.Name = "PanelNo"
        Me.PanelNo.Size = New System.Drawing.Size(924, 111)
        Me.PanelNo.TabIndex = 349
        '
        'lbl10IEA_B
        '
        Me.lbl10IEA_B.AutoSize = True
        Me.lbl10IEA_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10IEA_B.ForeColor = System.Drawing.Color.DarkRed
        Me.lbl10IEA_B.Location = New System.Drawing.Point(26, 7)
        Me.lbl10IEA_B.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl10IEA_B.Name = "lbl10IEA_B"
        Me.lbl10IEA_B.Size = New System.Drawing.Size(679, 18)
        Me.lbl10IEA_B.TabIndex = 327
        Me.lbl10IEA_B.Text = "(b)"" No"" (Please select 'No', even if Form 10-IEA was filed after due date for AY 202" & _
    "4-25) "
        '
        'Label499
        '
        Me.Label499.AutoSize = True
        Me.Label499.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label499.ForeColor = System.Drawing.Color.Black
        Me.Label499.Location = New System.Drawing.Point(48, 31)
        Me.Label499.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label499.Name = "Label499"
        Me.Label499.Size = New System.Drawing.Size(512, 18)
        Me.Label499.TabIndex = 317
        Me.Label499.Text = "Do you wish to opt OLD TAX REGIME for current assessment year"
        '
        'cbo2
        '
        Me.cbo2.DropDownWidth = 200
        Me.cbo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo2.FormattingEnabled = True
        Me.cbo2.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo2.Location = New System.Drawing.Point(774, 25)
        Me.cbo2.Margin = New System.Windows.Forms.Padding(4)
        Me.cbo2.Name = "cbo2"
        Me.cbo2.Size = New System.Drawing.Size(109, 25)
        Me.cbo2.TabIndex = 318
        '
        'Label498
        '
        Me.Label498.AutoSize = True
        Me.Label498.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label498.ForeColor = System.Drawing.Color.Black
        Me.Label498.Location = New System.Drawing.Point(47, 56)
        Me.Label498.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label498.Name = "Label498"
        Me.Label498.Size = New System.Drawing.Size(811, 18)
        Me.Label498.TabIndex = 319
        Me.Label498.Text = "(If 'Yes', please furnish date of filing and Ack number of Form 10-IEA for AY 202" & _
    "5-26) (For Old Tax Regime)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(396, 86)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 20)
        Me.Label14.TabIndex = 345
        Me.Label14.Text = "Ack No."
        '
        'mskForm10IEADate2
        '
        Me.mskForm10IEADate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskForm10IEADate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskForm10IEADate2.Location = New System.Drawing.Point(258, 80)
        Me.mskForm10IEADate2.Margin = New System.Windows.Forms.Padding(4)
        Me.mskForm10IEADate2.Mask = "00/00/0000"
        Me.mskForm10IEADate2.Name = "mskForm10IEADate2"
        Me.mskForm10IEADate2.Size = New System.Drawing.Size(109, 27)
        Me.mskForm10IEADate2.TabIndex = 321
        Me.ToolTip1.SetToolTip(Me.mskForm10IEADate2, "Date")
        Me.mskForm10IEADate2.ValidatingType = GetType(Date)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(177, 82)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 20)
        Me.Label13.TabIndex = 344
        Me.Label13.Text = "Date"
        '
        'txtForm10IEAAckNo2
        '
        Me.txtForm10IEAAckNo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForm10IEAAckNo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForm10IEAAckNo2.Location = New System.Drawing.Point(519, 80)
        Me.txtForm10IEAAckNo2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtForm10IEAAckNo2.MaxLength = 15
        Me.txtForm10IEAAckNo2.Name = "txtForm10IEAAckNo2"
        Me.txtForm10IEAAckNo2.Size = New System.Drawing.Size(237, 27)
        Me.txtForm10IEAAckNo2.TabIndex = 320
        Me.ToolTip1.SetToolTip(Me.txtForm10IEAAckNo2, "Acknowledgement no")
        '
        'PanelYes
        '
        Me.PanelYes.Controls.Add(Me.Label18)
        Me.PanelYes.Controls.Add(Me.Label8)
        Me.PanelYes.Controls.Add(Me.lbl10IEA_A)
        Me.PanelYes.Controls.Add(Me.Label501)
        Me.PanelYes.Controls.Add(Me.cbo1)
        Me.PanelYes.Controls.Add(Me.Label190)
        Me.PanelYes.Controls.Add(Me.Label500)
        Me.PanelYes.Controls.Add(Me.Label189)
        Me.PanelYes.Controls.Add(Me.Label12)
        Me.PanelYes.Controls.Add(Me.mskForm10IEADate1)
        Me.PanelYes.Controls.Add(Me.Label11)
        Me.PanelYes.Controls.Add(Me.txtForm10IEAAckNo)
        Me.PanelYes.Controls.Add(Me.txtForm10IEAAckNo1)
        Me.PanelYes.Controls.Add(Me.mskForm10IEADate)
        Me.PanelYes.Enabled = False
        Me.PanelYes.Location = New System.Drawing.Point(15, 132)
        Me.PanelYes.Name = "PanelYes"
        Me.PanelYes.Size = New System.Drawing.Size(924, 143)
        Me.PanelYes.TabIndex = 348
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(179, 114)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 20)
        Me.Label18.TabIndex = 346
        Me.Label18.Text = "Date"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(177, 32)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 20)
        Me.Label8.TabIndex = 345
        Me.Label8.Text = "Date"
        '
        'lbl10IEA_A
        '
        Me.lbl10IEA_A.AutoSize = True
        Me.lbl10IEA_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10IEA_A.ForeColor = System.Drawing.Color.Maroon
        Me.lbl10IEA_A.Location = New System.Drawing.Point(26, 5)
        Me.lbl10IEA_A.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl10IEA_A.Name = "lbl10IEA_A"
        Me.lbl10IEA_A.Size = New System.Drawing.Size(882, 18)
        Me.lbl10IEA_A.TabIndex = 237
        Me.lbl10IEA_A.Text = "(a) ""Yes"" (If 'Yes', please furnish date of filing and Ack number of Form 10-IEA " & _
    "for AY 2024-25) (For Old Tax Regime)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label501
        '
        Me.Label501.AutoSize = True
        Me.Label501.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label501.ForeColor = System.Drawing.Color.Black
        Me.Label501.Location = New System.Drawing.Point(50, 60)
        Me.Label501.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label501.Name = "Label501"
        Me.Label501.Size = New System.Drawing.Size(601, 18)
        Me.Label501.TabIndex = 312
        Me.Label501.Text = "Do you wish to continue to opt OLD TAX REGIME for current assessment year"
        '
        'cbo1
        '
        Me.cbo1.DropDownWidth = 200
        Me.cbo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo1.FormattingEnabled = True
        Me.cbo1.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo1.Location = New System.Drawing.Point(774, 57)
        Me.cbo1.Margin = New System.Windows.Forms.Padding(4)
        Me.cbo1.Name = "cbo1"
        Me.cbo1.Size = New System.Drawing.Size(109, 25)
        Me.cbo1.TabIndex = 313
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.Location = New System.Drawing.Point(398, 28)
        Me.Label190.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(67, 20)
        Me.Label190.TabIndex = 228
        Me.Label190.Text = "Ack No."
        '
        'Label500
        '
        Me.Label500.AutoSize = True
        Me.Label500.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label500.ForeColor = System.Drawing.Color.Red
        Me.Label500.Location = New System.Drawing.Point(49, 85)
        Me.Label500.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label500.Name = "Label500"
        Me.Label500.Size = New System.Drawing.Size(812, 18)
        Me.Label500.TabIndex = 314
        Me.Label500.Text = "(If 'No', please furnish date of filing and Ack number of Form 10-IEA for AY 2025" & _
    "-26) (For New Tax Regime)"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label189.Location = New System.Drawing.Point(-104, 46)
        Me.Label189.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(45, 20)
        Me.Label189.TabIndex = 227
        Me.Label189.Text = "Date"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(398, 114)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 20)
        Me.Label12.TabIndex = 343
        Me.Label12.Text = "Ack No."
        '
        'mskForm10IEADate1
        '
        Me.mskForm10IEADate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskForm10IEADate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskForm10IEADate1.Location = New System.Drawing.Point(269, 108)
        Me.mskForm10IEADate1.Margin = New System.Windows.Forms.Padding(4)
        Me.mskForm10IEADate1.Mask = "00/00/0000"
        Me.mskForm10IEADate1.Name = "mskForm10IEADate1"
        Me.mskForm10IEADate1.Size = New System.Drawing.Size(109, 27)
        Me.mskForm10IEADate1.TabIndex = 316
        Me.ToolTip1.SetToolTip(Me.mskForm10IEADate1, "Date")
        Me.mskForm10IEADate1.ValidatingType = GetType(Date)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(-104, 147)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 20)
        Me.Label11.TabIndex = 342
        Me.Label11.Text = "Date"
        '
        'txtForm10IEAAckNo
        '
        Me.txtForm10IEAAckNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForm10IEAAckNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForm10IEAAckNo.Location = New System.Drawing.Point(521, 27)
        Me.txtForm10IEAAckNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtForm10IEAAckNo.MaxLength = 15
        Me.txtForm10IEAAckNo.Name = "txtForm10IEAAckNo"
        Me.txtForm10IEAAckNo.Size = New System.Drawing.Size(237, 27)
        Me.txtForm10IEAAckNo.TabIndex = 223
        '
        'txtForm10IEAAckNo1
        '
        Me.txtForm10IEAAckNo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForm10IEAAckNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForm10IEAAckNo1.Location = New System.Drawing.Point(521, 107)
        Me.txtForm10IEAAckNo1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtForm10IEAAckNo1.MaxLength = 15
        Me.txtForm10IEAAckNo1.Name = "txtForm10IEAAckNo1"
        Me.txtForm10IEAAckNo1.Size = New System.Drawing.Size(237, 27)
        Me.txtForm10IEAAckNo1.TabIndex = 315
        Me.ToolTip1.SetToolTip(Me.txtForm10IEAAckNo1, "Acknowledgement no")
        '
        'mskForm10IEADate
        '
        Me.mskForm10IEADate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskForm10IEADate.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskForm10IEADate.Location = New System.Drawing.Point(260, 27)
        Me.mskForm10IEADate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskForm10IEADate.Mask = "00/00/0000"
        Me.mskForm10IEADate.Name = "mskForm10IEADate"
        Me.mskForm10IEADate.Size = New System.Drawing.Size(109, 27)
        Me.mskForm10IEADate.TabIndex = 224
        Me.mskForm10IEADate.ValidatingType = GetType(Date)
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(16, 13)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(953, 41)
        Me.Label10.TabIndex = 206
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'btnclose10IEA
        '
        Me.btnclose10IEA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnclose10IEA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnclose10IEA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose10IEA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose10IEA.Location = New System.Drawing.Point(254, 458)
        Me.btnclose10IEA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnclose10IEA.Name = "btnclose10IEA"
        Me.btnclose10IEA.Size = New System.Drawing.Size(122, 31)
        Me.btnclose10IEA.TabIndex = 341
        Me.btnclose10IEA.Text = "Close"
        Me.btnclose10IEA.UseVisualStyleBackColor = True
        '
        'picdeleteForm10IEA
        '
        Me.picdeleteForm10IEA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picdeleteForm10IEA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picdeleteForm10IEA.BackgroundImage = My.Resources.Resources.Delete
        Me.picdeleteForm10IEA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picdeleteForm10IEA.Location = New System.Drawing.Point(500, 431)
        Me.picdeleteForm10IEA.Margin = New System.Windows.Forms.Padding(4)
        Me.picdeleteForm10IEA.Name = "picdeleteForm10IEA"
        Me.picdeleteForm10IEA.Size = New System.Drawing.Size(18, 23)
        Me.picdeleteForm10IEA.TabIndex = 340
        Me.picdeleteForm10IEA.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picdeleteForm10IEA, "Click here to delete saved acknowledgement file.")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Maroon
        Me.LinkLabel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Maroon
        Me.LinkLabel1.Location = New System.Drawing.Point(387, 55)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(190, 18)
        Me.LinkLabel1.TabIndex = 299
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Know about Form 10IEA"
        '
        'link10IEANotif
        '
        Me.link10IEANotif.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.link10IEANotif.AutoSize = True
        Me.link10IEANotif.Cursor = System.Windows.Forms.Cursors.Hand
        Me.link10IEANotif.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.link10IEANotif.LinkColor = System.Drawing.Color.Black
        Me.link10IEANotif.Location = New System.Drawing.Point(137, 78)
        Me.link10IEANotif.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.link10IEANotif.Name = "link10IEANotif"
        Me.link10IEANotif.Size = New System.Drawing.Size(640, 18)
        Me.link10IEANotif.TabIndex = 298
        Me.link10IEANotif.TabStop = True
        Me.link10IEANotif.Text = "Notification - Notification No. 43/2023 [F. No. 370142/15/2023-TPL] / GSR 452(E) " & _
    "- 21 June 2023"
        '
        'linkSave10IEAAck
        '
        Me.linkSave10IEAAck.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.linkSave10IEAAck.AutoSize = True
        Me.linkSave10IEAAck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkSave10IEAAck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkSave10IEAAck.Location = New System.Drawing.Point(233, 427)
        Me.linkSave10IEAAck.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.linkSave10IEAAck.Name = "linkSave10IEAAck"
        Me.linkSave10IEAAck.Size = New System.Drawing.Size(171, 18)
        Me.linkSave10IEAAck.TabIndex = 300
        Me.linkSave10IEAAck.TabStop = True
        Me.linkSave10IEAAck.Text = "Save Form 10IEA Ack"
        Me.ToolTip1.SetToolTip(Me.linkSave10IEAAck, "Click here to Save Uploaded Form 10IEA Ack file.")
        '
        'btnUpdateAll
        '
        Me.btnUpdateAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnUpdateAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateAll.Location = New System.Drawing.Point(-274, 451)
        Me.btnUpdateAll.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdateAll.Name = "btnUpdateAll"
        Me.btnUpdateAll.Size = New System.Drawing.Size(119, 44)
        Me.btnUpdateAll.TabIndex = 206
        Me.btnUpdateAll.Text = "Update for All Assessee."
        Me.ToolTip1.SetToolTip(Me.btnUpdateAll, "Update above details for All Assessee those")
        Me.btnUpdateAll.UseVisualStyleBackColor = True
        Me.btnUpdateAll.UseWaitCursor = True
        Me.btnUpdateAll.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(123, 458)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(122, 31)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblUploadFormBB
        '
        Me.lblUploadFormBB.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUploadFormBB.AutoSize = True
        Me.lblUploadFormBB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUploadFormBB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadFormBB.Location = New System.Drawing.Point(-142, 427)
        Me.lblUploadFormBB.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblUploadFormBB.Name = "lblUploadFormBB"
        Me.lblUploadFormBB.Size = New System.Drawing.Size(322, 18)
        Me.lblUploadFormBB.TabIndex = 141
        Me.lblUploadFormBB.TabStop = True
        Me.lblUploadFormBB.Text = "Upload Form 10IEA (For Old Tax Regime)"
        Me.ToolTip1.SetToolTip(Me.lblUploadFormBB, "Click  here to Upload form 10IEA on DIT portal for opted old Tax Regime.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(55, 103)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(690, 18)
        Me.Label5.TabIndex = 217
        Me.Label5.Text = "Have you exercised the option u/s 115BAC(6) of Opting OLD TAX REGIME in AY 2024-2" & _
    "5? "
        '
        'cboOutNewTax
        '
        Me.cboOutNewTax.DropDownWidth = 200
        Me.cboOutNewTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutNewTax.FormattingEnabled = True
        Me.cboOutNewTax.Items.AddRange(New Object() {"Yes-within the due date", "Yes-but beyond the due date", "No", "NA"})
        Me.cboOutNewTax.Location = New System.Drawing.Point(789, 100)
        Me.cboOutNewTax.Margin = New System.Windows.Forms.Padding(4)
        Me.cboOutNewTax.Name = "cboOutNewTax"
        Me.cboOutNewTax.Size = New System.Drawing.Size(109, 25)
        Me.cboOutNewTax.TabIndex = 218
        Me.ToolTip1.SetToolTip(Me.cboOutNewTax, resources.GetString("cboOutNewTax.ToolTip"))
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(32, 505)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(857, 24)
        Me.Label4.TabIndex = 205
        Me.Label4.Text = "Note-For Opting out, option should be exercised on or before the due date for fil" & _
    "ing return u/s 139(1)"
        '
        'picdeleteForm10IFAAck
        '
        Me.picdeleteForm10IFAAck.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picdeleteForm10IFAAck.BackgroundImage = My.Resources.Resources.Delete
        Me.picdeleteForm10IFAAck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picdeleteForm10IFAAck.Location = New System.Drawing.Point(742, 390)
        Me.picdeleteForm10IFAAck.Margin = New System.Windows.Forms.Padding(4)
        Me.picdeleteForm10IFAAck.Name = "picdeleteForm10IFAAck"
        Me.picdeleteForm10IFAAck.Size = New System.Drawing.Size(18, 21)
        Me.picdeleteForm10IFAAck.TabIndex = 340
        Me.picdeleteForm10IFAAck.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picdeleteForm10IFAAck, "Click here to delete saved acknowledgement file.")
        '
        'lblForm10IFAAck
        '
        Me.lblForm10IFAAck.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblForm10IFAAck.AutoSize = True
        Me.lblForm10IFAAck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblForm10IFAAck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm10IFAAck.Location = New System.Drawing.Point(520, 391)
        Me.lblForm10IFAAck.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblForm10IFAAck.Name = "lblForm10IFAAck"
        Me.lblForm10IFAAck.Size = New System.Drawing.Size(170, 18)
        Me.lblForm10IFAAck.TabIndex = 300
        Me.lblForm10IFAAck.TabStop = True
        Me.lblForm10IFAAck.Text = "Save Form 10IFA Ack"
        Me.ToolTip1.SetToolTip(Me.lblForm10IFAAck, "Click here to Save Uploaded Form 10IEA Ack file.")
        '
        'btnUpdateAll10IFA
        '
        Me.btnUpdateAll10IFA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdateAll10IFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateAll10IFA.Location = New System.Drawing.Point(5, 424)
        Me.btnUpdateAll10IFA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdateAll10IFA.Name = "btnUpdateAll10IFA"
        Me.btnUpdateAll10IFA.Size = New System.Drawing.Size(381, 32)
        Me.btnUpdateAll10IFA.TabIndex = 206
        Me.btnUpdateAll10IFA.Text = "Update for All Assessee."
        Me.ToolTip1.SetToolTip(Me.btnUpdateAll10IFA, "Update above details for All Assessee those")
        Me.btnUpdateAll10IFA.UseVisualStyleBackColor = True
        Me.btnUpdateAll10IFA.Visible = False
        '
        'lblUploadForm10IFA
        '
        Me.lblUploadForm10IFA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUploadForm10IFA.AutoSize = True
        Me.lblUploadForm10IFA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUploadForm10IFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadForm10IFA.Location = New System.Drawing.Point(153, 393)
        Me.lblUploadForm10IFA.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblUploadForm10IFA.Name = "lblUploadForm10IFA"
        Me.lblUploadForm10IFA.Size = New System.Drawing.Size(293, 18)
        Me.lblUploadForm10IFA.TabIndex = 141
        Me.lblUploadForm10IFA.TabStop = True
        Me.lblUploadForm10IFA.Text = "Upload Form 10IFA (For U/S 115BAE)"
        Me.ToolTip1.SetToolTip(Me.lblUploadForm10IFA, "Click  here to Upload form 10IEA on DIT portal for opted old Tax Regime.")
        '
        'btncopy10IFA
        '
        Me.btncopy10IFA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btncopy10IFA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btncopy10IFA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncopy10IFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncopy10IFA.Location = New System.Drawing.Point(397, 500)
        Me.btncopy10IFA.Margin = New System.Windows.Forms.Padding(4)
        Me.btncopy10IFA.Name = "btncopy10IFA"
        Me.btncopy10IFA.Size = New System.Drawing.Size(122, 28)
        Me.btncopy10IFA.TabIndex = 355
        Me.btncopy10IFA.Text = "Copy Data"
        Me.ToolTip1.SetToolTip(Me.btncopy10IFA, "Copy Form 10IFA Details From Previous year")
        Me.btncopy10IFA.UseVisualStyleBackColor = True
        '
        'btnCopydata
        '
        Me.btnCopydata.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnCopydata.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopydata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopydata.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopydata.Location = New System.Drawing.Point(349, 629)
        Me.btnCopydata.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopydata.Name = "btnCopydata"
        Me.btnCopydata.Size = New System.Drawing.Size(122, 31)
        Me.btnCopydata.TabIndex = 357
        Me.btnCopydata.Text = "Copy Data"
        Me.ToolTip1.SetToolTip(Me.btnCopydata, "Copy From 10IEA Details from Previous AY.")
        Me.btnCopydata.UseVisualStyleBackColor = True
        '
        'LinkSave
        '
        Me.LinkSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LinkSave.AutoSize = True
        Me.LinkSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkSave.Location = New System.Drawing.Point(571, 598)
        Me.LinkSave.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LinkSave.Name = "LinkSave"
        Me.LinkSave.Size = New System.Drawing.Size(171, 18)
        Me.LinkSave.TabIndex = 354
        Me.LinkSave.TabStop = True
        Me.LinkSave.Text = "Save Form 10IEA Ack"
        Me.ToolTip1.SetToolTip(Me.LinkSave, "Click here to Save Uploaded Form 10IEA Ack file.")
        '
        'LinkUpload
        '
        Me.LinkUpload.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LinkUpload.AutoSize = True
        Me.LinkUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkUpload.Location = New System.Drawing.Point(349, 598)
        Me.LinkUpload.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LinkUpload.Name = "LinkUpload"
        Me.LinkUpload.Size = New System.Drawing.Size(154, 18)
        Me.LinkUpload.TabIndex = 353
        Me.LinkUpload.TabStop = True
        Me.LinkUpload.Text = "Upload Form 10IEA"
        Me.ToolTip1.SetToolTip(Me.LinkUpload, "Click  here to Upload form 10IEA on DIT portal.")
        '
        'Ack2
        '
        Me.Ack2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ack2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ack2.Location = New System.Drawing.Point(918, 291)
        Me.Ack2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Ack2.MaxLength = 15
        Me.Ack2.Name = "Ack2"
        Me.Ack2.Size = New System.Drawing.Size(216, 24)
        Me.Ack2.TabIndex = 337
        Me.ToolTip1.SetToolTip(Me.Ack2, "Acknowledgement no")
        '
        'mskDate2
        '
        Me.mskDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDate2.Location = New System.Drawing.Point(793, 291)
        Me.mskDate2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.mskDate2.Mask = "00/00/0000"
        Me.mskDate2.Name = "mskDate2"
        Me.mskDate2.Size = New System.Drawing.Size(107, 24)
        Me.mskDate2.TabIndex = 338
        Me.ToolTip1.SetToolTip(Me.mskDate2, "Date")
        Me.mskDate2.ValidatingType = GetType(Date)
        '
        'Ack4
        '
        Me.Ack4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ack4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ack4.Location = New System.Drawing.Point(918, 535)
        Me.Ack4.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Ack4.MaxLength = 15
        Me.Ack4.Name = "Ack4"
        Me.Ack4.Size = New System.Drawing.Size(216, 24)
        Me.Ack4.TabIndex = 333
        Me.ToolTip1.SetToolTip(Me.Ack4, "Acknowledgement no")
        '
        'mskDate4
        '
        Me.mskDate4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDate4.Location = New System.Drawing.Point(795, 535)
        Me.mskDate4.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.mskDate4.Mask = "00/00/0000"
        Me.mskDate4.Name = "mskDate4"
        Me.mskDate4.Size = New System.Drawing.Size(107, 24)
        Me.mskDate4.TabIndex = 334
        Me.ToolTip1.SetToolTip(Me.mskDate4, "Date")
        Me.mskDate4.ValidatingType = GetType(Date)
        '
        'Ack3
        '
        Me.Ack3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ack3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ack3.Location = New System.Drawing.Point(918, 402)
        Me.Ack3.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Ack3.MaxLength = 15
        Me.Ack3.Name = "Ack3"
        Me.Ack3.Size = New System.Drawing.Size(216, 24)
        Me.Ack3.TabIndex = 330
        Me.ToolTip1.SetToolTip(Me.Ack3, "Acknowledgement no")
        '
        'mskDate3
        '
        Me.mskDate3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDate3.Location = New System.Drawing.Point(793, 402)
        Me.mskDate3.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.mskDate3.Mask = "00/00/0000"
        Me.mskDate3.Name = "mskDate3"
        Me.mskDate3.Size = New System.Drawing.Size(107, 24)
        Me.mskDate3.TabIndex = 331
        Me.ToolTip1.SetToolTip(Me.mskDate3, "Date")
        Me.mskDate3.ValidatingType = GetType(Date)
        '
        'Ack1
        '
        Me.Ack1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ack1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ack1.Location = New System.Drawing.Point(920, 149)
        Me.Ack1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Ack1.MaxLength = 15
        Me.Ack1.Name = "Ack1"
        Me.Ack1.Size = New System.Drawing.Size(216, 24)
        Me.Ack1.TabIndex = 322
        Me.ToolTip1.SetToolTip(Me.Ack1, "Acknowledgement no")
        '
        'mskDate1
        '
        Me.mskDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDate1.Location = New System.Drawing.Point(795, 149)
        Me.mskDate1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.mskDate1.Mask = "00/00/0000"
        Me.mskDate1.Name = "mskDate1"
        Me.mskDate1.Size = New System.Drawing.Size(107, 24)
        Me.mskDate1.TabIndex = 323
        Me.ToolTip1.SetToolTip(Me.mskDate1, "Date")
        Me.mskDate1.ValidatingType = GetType(Date)
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.Delete
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.Location = New System.Drawing.Point(774, 597)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(18, 23)
        Me.PictureBox2.TabIndex = 361
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Click here to delete saved acknowledgement file.")
        '
        'pnlForm10IFA
        '
        Me.pnlForm10IFA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlForm10IFA.Controls.Add(Me.btncopy10IFA)
        Me.pnlForm10IFA.Controls.Add(Me.cboIs115BAE2)
        Me.pnlForm10IFA.Controls.Add(Me.Label17)
        Me.pnlForm10IFA.Controls.Add(Me.cboIs115BAE1)
        Me.pnlForm10IFA.Controls.Add(Me.Label20)
        Me.pnlForm10IFA.Controls.Add(Me.Label1)
        Me.pnlForm10IFA.Controls.Add(Me.Label2)
        Me.pnlForm10IFA.Controls.Add(Me.Label3)
        Me.pnlForm10IFA.Controls.Add(Me.Label6)
        Me.pnlForm10IFA.Controls.Add(Me.txtForm10IFAAckNo)
        Me.pnlForm10IFA.Controls.Add(Me.MskForm10IFADate)
        Me.pnlForm10IFA.Controls.Add(Me.cboIs115BAE)
        Me.pnlForm10IFA.Controls.Add(Me.Label7)
        Me.pnlForm10IFA.Controls.Add(Me.btnclose10IFA)
        Me.pnlForm10IFA.Controls.Add(Me.Label9)
        Me.pnlForm10IFA.Controls.Add(Me.LinkLabel4)
        Me.pnlForm10IFA.Controls.Add(Me.picdeleteForm10IFAAck)
        Me.pnlForm10IFA.Controls.Add(Me.btnSave10IFA)
        Me.pnlForm10IFA.Controls.Add(Me.lblUploadForm10IFA)
        Me.pnlForm10IFA.Controls.Add(Me.btnUpdateAll10IFA)
        Me.pnlForm10IFA.Controls.Add(Me.lblForm10IFAAck)
        Me.pnlForm10IFA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlForm10IFA.Location = New System.Drawing.Point(3, 3)
        Me.pnlForm10IFA.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlForm10IFA.Name = "pnlForm10IFA"
        Me.pnlForm10IFA.Size = New System.Drawing.Size(1222, 708)
        Me.pnlForm10IFA.TabIndex = 1
        '
        'cboIs115BAE2
        '
        Me.cboIs115BAE2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIs115BAE2.DropDownWidth = 200
        Me.cboIs115BAE2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIs115BAE2.ForeColor = System.Drawing.Color.Black
        Me.cboIs115BAE2.FormattingEnabled = True
        Me.cboIs115BAE2.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIs115BAE2.Location = New System.Drawing.Point(812, 201)
        Me.cboIs115BAE2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIs115BAE2.Name = "cboIs115BAE2"
        Me.cboIs115BAE2.Size = New System.Drawing.Size(135, 25)
        Me.cboIs115BAE2.TabIndex = 354
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(18, 201)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(736, 36)
        Me.Label17.TabIndex = 353
        Me.Label17.Text = "ii) If the answer to (A) is ""No"", do you wish to exercise the option u/s 115BAE o" & _
    "f Opting of New Tax regime in AY 2025-26"
        '
        'cboIs115BAE1
        '
        Me.cboIs115BAE1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIs115BAE1.DropDownWidth = 200
        Me.cboIs115BAE1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIs115BAE1.ForeColor = System.Drawing.Color.Black
        Me.cboIs115BAE1.FormattingEnabled = True
        Me.cboIs115BAE1.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIs115BAE1.Location = New System.Drawing.Point(812, 144)
        Me.cboIs115BAE1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIs115BAE1.Name = "cboIs115BAE1"
        Me.cboIs115BAE1.Size = New System.Drawing.Size(135, 25)
        Me.cboIs115BAE1.TabIndex = 352
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(18, 142)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(753, 42)
        Me.Label20.TabIndex = 351
        Me.Label20.Text = "i) If the answer to (A) is ""Yes"", whether you have exercised the option u/s 115BA" & _
    "E of Opting of new tax regime in A.Y 2024-25?"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(30, 253)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(859, 27)
        Me.Label1.TabIndex = 350
        Me.Label1.Text = "If A(i) or A(ii) is selected as ‘Yes’, please furnish date of filing of Form 10-IF" & _
    "A and Ack number" & Global.Microsoft.VisualBasic.vbCrLf
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(446, 299)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 18)
        Me.Label2.TabIndex = 349
        Me.Label2.Text = "Ack No."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(30, 342)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(857, 21)
        Me.Label3.TabIndex = 343
        Me.Label3.Text = "Note-Option in form 10-IFA should be exercised on or before the due date for fili" & _
    "ng return u/s 139(1)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(199, 298)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 18)
        Me.Label6.TabIndex = 348
        Me.Label6.Text = "Date"
        '
        'txtForm10IFAAckNo
        '
        Me.txtForm10IFAAckNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForm10IFAAckNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForm10IFAAckNo.Location = New System.Drawing.Point(532, 294)
        Me.txtForm10IFAAckNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtForm10IFAAckNo.MaxLength = 15
        Me.txtForm10IFAAckNo.Name = "txtForm10IFAAckNo"
        Me.txtForm10IFAAckNo.Size = New System.Drawing.Size(237, 24)
        Me.txtForm10IFAAckNo.TabIndex = 346
        '
        'MskForm10IFADate
        '
        Me.MskForm10IFADate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MskForm10IFADate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskForm10IFADate.Location = New System.Drawing.Point(261, 294)
        Me.MskForm10IFADate.Margin = New System.Windows.Forms.Padding(4)
        Me.MskForm10IFADate.Mask = "00/00/0000"
        Me.MskForm10IFADate.Name = "MskForm10IFADate"
        Me.MskForm10IFADate.Size = New System.Drawing.Size(109, 24)
        Me.MskForm10IFADate.TabIndex = 347
        Me.MskForm10IFADate.ValidatingType = GetType(Date)
        '
        'cboIs115BAE
        '
        Me.cboIs115BAE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIs115BAE.DropDownWidth = 200
        Me.cboIs115BAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIs115BAE.FormattingEnabled = True
        Me.cboIs115BAE.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIs115BAE.Location = New System.Drawing.Point(812, 86)
        Me.cboIs115BAE.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIs115BAE.Name = "cboIs115BAE"
        Me.cboIs115BAE.Size = New System.Drawing.Size(135, 25)
        Me.cboIs115BAE.TabIndex = 345
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(18, 86)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(753, 41)
        Me.Label7.TabIndex = 344
        Me.Label7.Text = "A) If you are a new manufacturing cooperative society, whether you were required " & _
    "to furnish the return of income mandatorily u/s 139(1) for the AY 2024-25?"
        '
        'btnclose10IFA
        '
        Me.btnclose10IFA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnclose10IFA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnclose10IFA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose10IFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose10IFA.Location = New System.Drawing.Point(659, 500)
        Me.btnclose10IFA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnclose10IFA.Name = "btnclose10IFA"
        Me.btnclose10IFA.Size = New System.Drawing.Size(122, 28)
        Me.btnclose10IFA.TabIndex = 342
        Me.btnclose10IFA.Text = "Close"
        Me.btnclose10IFA.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(49, 12)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(884, 20)
        Me.Label9.TabIndex = 341
        Me.Label9.Text = "Form 10IFA(115BAE of the Act, a new manufacturing co-operative society set up on " & _
    "or after 01.04.2023)" & Global.Microsoft.VisualBasic.vbCrLf
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LinkLabel4
        '
        Me.LinkLabel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(293, 47)
        Me.LinkLabel4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(371, 17)
        Me.LinkLabel4.TabIndex = 298
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "CBDT Income Tax Notification 83/2023 dated 29/09/2023:"
        Me.LinkLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnSave10IFA
        '
        Me.btnSave10IFA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave10IFA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave10IFA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave10IFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave10IFA.Location = New System.Drawing.Point(527, 500)
        Me.btnSave10IFA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave10IFA.Name = "btnSave10IFA"
        Me.btnSave10IFA.Size = New System.Drawing.Size(122, 28)
        Me.btnSave10IFA.TabIndex = 0
        Me.btnSave10IFA.Text = "Save"
        Me.btnSave10IFA.UseVisualStyleBackColor = True
        '
        'TabForm10IEA
        '
        Me.TabForm10IEA.Controls.Add(Me.TabPage1)
        Me.TabForm10IEA.Controls.Add(Me.TabPage2)
        Me.TabForm10IEA.Controls.Add(Me.TabPage3)
        Me.TabForm10IEA.Controls.Add(Me.TabPage4)
        Me.TabForm10IEA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabForm10IEA.Location = New System.Drawing.Point(0, 0)
        Me.TabForm10IEA.Name = "TabForm10IEA"
        Me.TabForm10IEA.SelectedIndex = 0
        Me.TabForm10IEA.Size = New System.Drawing.Size(1236, 743)
        Me.TabForm10IEA.TabIndex = 351
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.PnlTaxRegime)
        Me.TabPage1.Controls.Add(Me.pnlForm10IEA)
        Me.TabPage1.ForeColor = System.Drawing.Color.Black
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1228, 710)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Form 10IEA"
        '
        'PnlTaxRegime
        '
        Me.PnlTaxRegime.AllowDrop = True
        Me.PnlTaxRegime.AutoScroll = True
        Me.PnlTaxRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlTaxRegime.Controls.Add(Me.PictureBox2)
        Me.PnlTaxRegime.Controls.Add(Me.Label27)
        Me.PnlTaxRegime.Controls.Add(Me.Label26)
        Me.PnlTaxRegime.Controls.Add(Me.Label25)
        Me.PnlTaxRegime.Controls.Add(Me.btnCopydata)
        Me.PnlTaxRegime.Controls.Add(Me.btnCloseData)
        Me.PnlTaxRegime.Controls.Add(Me.LinkSave)
        Me.PnlTaxRegime.Controls.Add(Me.btnSaveData)
        Me.PnlTaxRegime.Controls.Add(Me.LinkUpload)
        Me.PnlTaxRegime.Controls.Add(Me.cboAY2)
        Me.PnlTaxRegime.Controls.Add(Me.cboAY1)
        Me.PnlTaxRegime.Controls.Add(Me.Label138)
        Me.PnlTaxRegime.Controls.Add(Me.Label137)
        Me.PnlTaxRegime.Controls.Add(Me.Label136)
        Me.PnlTaxRegime.Controls.Add(Me.Ack2)
        Me.PnlTaxRegime.Controls.Add(Me.mskDate2)
        Me.PnlTaxRegime.Controls.Add(Me.Label21)
        Me.PnlTaxRegime.Controls.Add(Me.Label22)
        Me.PnlTaxRegime.Controls.Add(Me.Ack4)
        Me.PnlTaxRegime.Controls.Add(Me.mskDate4)
        Me.PnlTaxRegime.Controls.Add(Me.cboYN4)
        Me.PnlTaxRegime.Controls.Add(Me.Ack3)
        Me.PnlTaxRegime.Controls.Add(Me.mskDate3)
        Me.PnlTaxRegime.Controls.Add(Me.Label196)
        Me.PnlTaxRegime.Controls.Add(Me.cboYN3)
        Me.PnlTaxRegime.Controls.Add(Me.Label197)
        Me.PnlTaxRegime.Controls.Add(Me.Label194)
        Me.PnlTaxRegime.Controls.Add(Me.cboYN2)
        Me.PnlTaxRegime.Controls.Add(Me.Ack1)
        Me.PnlTaxRegime.Controls.Add(Me.mskDate1)
        Me.PnlTaxRegime.Controls.Add(Me.Label23)
        Me.PnlTaxRegime.Controls.Add(Me.cboYN1)
        Me.PnlTaxRegime.Controls.Add(Me.Label24)
        Me.PnlTaxRegime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlTaxRegime.Location = New System.Drawing.Point(3, 3)
        Me.PnlTaxRegime.Name = "PnlTaxRegime"
        Me.PnlTaxRegime.Size = New System.Drawing.Size(1222, 704)
        Me.PnlTaxRegime.TabIndex = 321
        Me.PnlTaxRegime.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Maroon
        Me.Label27.Location = New System.Drawing.Point(585, 293)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 20)
        Me.Label27.TabIndex = 360
        Me.Label27.Text = "A.Y."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Maroon
        Me.Label26.Location = New System.Drawing.Point(585, 150)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(42, 20)
        Me.Label26.TabIndex = 359
        Me.Label26.Text = "A.Y."
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(32, 9)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(953, 41)
        Me.Label25.TabIndex = 358
        Me.Label25.Text = resources.GetString("Label25.Text")
        '
        'btnCloseData
        '
        Me.btnCloseData.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnCloseData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCloseData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseData.Location = New System.Drawing.Point(611, 629)
        Me.btnCloseData.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCloseData.Name = "btnCloseData"
        Me.btnCloseData.Size = New System.Drawing.Size(122, 31)
        Me.btnCloseData.TabIndex = 356
        Me.btnCloseData.Text = "Close"
        Me.btnCloseData.UseVisualStyleBackColor = True
        '
        'btnSaveData
        '
        Me.btnSaveData.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSaveData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveData.Location = New System.Drawing.Point(480, 629)
        Me.btnSaveData.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveData.Name = "btnSaveData"
        Me.btnSaveData.Size = New System.Drawing.Size(122, 31)
        Me.btnSaveData.TabIndex = 352
        Me.btnSaveData.Text = "Save"
        Me.btnSaveData.UseVisualStyleBackColor = True
        '
        'cboAY2
        '
        Me.cboAY2.DropDownWidth = 200
        Me.cboAY2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY2.FormattingEnabled = True
        Me.cboAY2.Items.AddRange(New Object() {"2024-25", "2025-26"})
        Me.cboAY2.Location = New System.Drawing.Point(638, 290)
        Me.cboAY2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.cboAY2.Name = "cboAY2"
        Me.cboAY2.Size = New System.Drawing.Size(137, 25)
        Me.cboAY2.TabIndex = 343
        '
        'cboAY1
        '
        Me.cboAY1.DropDownWidth = 200
        Me.cboAY1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY1.FormattingEnabled = True
        Me.cboAY1.Items.AddRange(New Object() {"2024-25", "2025-26"})
        Me.cboAY1.Location = New System.Drawing.Point(639, 148)
        Me.cboAY1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.cboAY1.Name = "cboAY1"
        Me.cboAY1.Size = New System.Drawing.Size(137, 25)
        Me.cboAY1.TabIndex = 342
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.Maroon
        Me.Label138.Location = New System.Drawing.Point(68, 406)
        Me.Label138.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(350, 20)
        Me.Label138.TabIndex = 341
        Me.Label138.Text = "(b)(ii) If No, then furnish ITR in old tax regime."
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.Black
        Me.Label137.Location = New System.Drawing.Point(68, 364)
        Me.Label137.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(784, 20)
        Me.Label137.TabIndex = 340
        Me.Label137.Text = "(b)(i) If yes, then provide the acknowledgement number of form 10IEA and furnish I" & _
    "TR in new tax regime,"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.ForeColor = System.Drawing.Color.Maroon
        Me.Label136.Location = New System.Drawing.Point(41, 324)
        Me.Label136.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(918, 18)
        Me.Label136.TabIndex = 339
        Me.Label136.Text = "b)  If answer to (A)(ii) is No, have you furnished form 10IEA for re-entering in " & _
    "new tax regime in current assessment year?"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Maroon
        Me.Label21.Location = New System.Drawing.Point(15, 184)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(859, 36)
        Me.Label21.TabIndex = 336
        Me.Label21.Text = resources.GetString("Label21.Text")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(18, 447)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(872, 18)
        Me.Label22.TabIndex = 335
        Me.Label22.Text = "(B)"" No"" - Have you furnished form 10IEA within due date for current assessment year " & _
    "for choosing old tax regime?"
        '
        'cboYN4
        '
        Me.cboYN4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYN4.DropDownWidth = 200
        Me.cboYN4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYN4.FormattingEnabled = True
        Me.cboYN4.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYN4.Location = New System.Drawing.Point(1021, 443)
        Me.cboYN4.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.cboYN4.Name = "cboYN4"
        Me.cboYN4.Size = New System.Drawing.Size(113, 25)
        Me.cboYN4.TabIndex = 332
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label196.ForeColor = System.Drawing.Color.Black
        Me.Label196.Location = New System.Drawing.Point(45, 487)
        Me.Label196.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(837, 40)
        Me.Label196.TabIndex = 329
        Me.Label196.Text = "i).If answer to (B) is Yes, provide the acknowledgement number of form 10IEA, and " & _
    "then furnish return in old tax" & Global.Microsoft.VisualBasic.vbCrLf & "regime"
        '
        'cboYN3
        '
        Me.cboYN3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYN3.DropDownWidth = 200
        Me.cboYN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYN3.FormattingEnabled = True
        Me.cboYN3.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYN3.Location = New System.Drawing.Point(1026, 321)
        Me.cboYN3.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.cboYN3.Name = "cboYN3"
        Me.cboYN3.Size = New System.Drawing.Size(108, 25)
        Me.cboYN3.TabIndex = 328
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.ForeColor = System.Drawing.Color.Maroon
        Me.Label197.Location = New System.Drawing.Point(45, 543)
        Me.Label197.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(417, 20)
        Me.Label197.TabIndex = 327
        Me.Label197.Text = "ii. If answer to (B) is No, furnish ITR in new tax regime."
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.ForeColor = System.Drawing.Color.Black
        Me.Label194.Location = New System.Drawing.Point(41, 241)
        Me.Label194.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(799, 40)
        Me.Label194.TabIndex = 326
        Me.Label194.Text = resources.GetString("Label194.Text")
        '
        'cboYN2
        '
        Me.cboYN2.BackColor = System.Drawing.SystemColors.Window
        Me.cboYN2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYN2.DropDownWidth = 200
        Me.cboYN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYN2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboYN2.FormattingEnabled = True
        Me.cboYN2.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYN2.Location = New System.Drawing.Point(1026, 184)
        Me.cboYN2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.cboYN2.Name = "cboYN2"
        Me.cboYN2.Size = New System.Drawing.Size(108, 25)
        Me.cboYN2.TabIndex = 325
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(12, 91)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(972, 36)
        Me.Label23.TabIndex = 321
        Me.Label23.Text = "(A) ""Yes"" (If 'Yes', " & Global.Microsoft.VisualBasic.vbCrLf & "i) Furnish form 10IEA acknowledgement number and assessment year for wh" & _
    "ich this form for choosing old tax regime was filed.)"
        '
        'cboYN1
        '
        Me.cboYN1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYN1.DropDownWidth = 200
        Me.cboYN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYN1.FormattingEnabled = True
        Me.cboYN1.Items.AddRange(New Object() {"Yes", "No", "NA"})
        Me.cboYN1.Location = New System.Drawing.Point(1000, 56)
        Me.cboYN1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.cboYN1.Name = "cboYN1"
        Me.cboYN1.Size = New System.Drawing.Size(137, 25)
        Me.cboYN1.TabIndex = 320
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DarkRed
        Me.Label24.Location = New System.Drawing.Point(21, 63)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(798, 18)
        Me.Label24.TabIndex = 319
        Me.Label24.Text = "*  Have you filed form 10IEA within due date for any earlier assessment year for c" & _
    "hoosing old tax regime?"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlForm10IFA)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1228, 714)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Form 10IFA"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.Controls.Add(Me.Pnl10IEAReport)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1228, 714)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Form 10IEA Report"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.sprForm10IEA)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1222, 649)
        Me.Panel2.TabIndex = 1
        '
        'sprForm10IEA
        '
        Me.sprForm10IEA.About = "3.0.2004.2005"
        Me.sprForm10IEA.AccessibleDescription = "sprForm10IEA, Sheet1, Row 0, Column 0, "
        Me.sprForm10IEA.BackColor = System.Drawing.Color.Transparent
        Me.sprForm10IEA.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprForm10IEA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprForm10IEA.EditModeReplace = True
        Me.sprForm10IEA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForm10IEA.Location = New System.Drawing.Point(0, 0)
        Me.sprForm10IEA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprForm10IEA.Name = "sprForm10IEA"
        Me.sprForm10IEA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprForm10IEA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForm10IEA_Sheet1})
        Me.sprForm10IEA.Size = New System.Drawing.Size(1222, 649)
        Me.sprForm10IEA.TabIndex = 2
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprForm10IEA.TextTipAppearance = TipAppearance1
        Me.sprForm10IEA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprForm10IEA_Sheet1
        '
        Me.sprForm10IEA_Sheet1.Reset()
        Me.sprForm10IEA_Sheet1.SheetName = "Sheet1"
        Me.sprForm10IEA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForm10IEA_Sheet1.ColumnCount = 12
        Me.sprForm10IEA_Sheet1.RowCount = 2
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AY"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.Black
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessee Name"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.Red
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Opted Old Tax Regime In AY 2024-25"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Form 10IEA Filing Date"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Form 10IEA Filing Acknowledgement No"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.Red
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Opted New Tax Regime In Current AY"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Form 10IEA Filing Date"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Form 10IEA Filing Acknowledgement No"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.Red
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Opted Old Tax Regime In Current AY"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Form 10IEA Filing Date"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Form 10IEA Filing Acknowledgement No"
        Me.sprForm10IEA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForm10IEA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForm10IEA_Sheet1.ColumnHeader.Rows.Get(0).Height = 78.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(0).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.White
        Me.sprForm10IEA_Sheet1.Columns.Get(0).Label = "AY"
        Me.sprForm10IEA_Sheet1.Columns.Get(0).Width = 79.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(1).BackColor = System.Drawing.SystemColors.Window
        Me.sprForm10IEA_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprForm10IEA_Sheet1.Columns.Get(1).Label = "Assessee Name"
        Me.sprForm10IEA_Sheet1.Columns.Get(1).Width = 313.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(2).BackColor = System.Drawing.SystemColors.Window
        Me.sprForm10IEA_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprForm10IEA_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprForm10IEA_Sheet1.Columns.Get(2).Width = 159.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(3).BackColor = System.Drawing.SystemColors.Window
        Me.sprForm10IEA_Sheet1.Columns.Get(3).Label = "Opted Old Tax Regime In AY 2024-25"
        Me.sprForm10IEA_Sheet1.Columns.Get(3).Width = 139.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(4).BackColor = System.Drawing.SystemColors.Window
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprForm10IEA_Sheet1.Columns.Get(4).CellType = MaskCellType1
        Me.sprForm10IEA_Sheet1.Columns.Get(4).Label = "Form 10IEA Filing Date"
        Me.sprForm10IEA_Sheet1.Columns.Get(4).Width = 122.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(5).BackColor = System.Drawing.SystemColors.Window
        Me.sprForm10IEA_Sheet1.Columns.Get(5).CellType = TextCellType3
        Me.sprForm10IEA_Sheet1.Columns.Get(5).Label = "Form 10IEA Filing Acknowledgement No"
        Me.sprForm10IEA_Sheet1.Columns.Get(5).Width = 182.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.White
        Me.sprForm10IEA_Sheet1.Columns.Get(6).CellType = TextCellType4
        Me.sprForm10IEA_Sheet1.Columns.Get(6).Label = "Opted New Tax Regime In Current AY"
        Me.sprForm10IEA_Sheet1.Columns.Get(6).Width = 120.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(7).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.White
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprForm10IEA_Sheet1.Columns.Get(7).CellType = MaskCellType2
        Me.sprForm10IEA_Sheet1.Columns.Get(7).Label = "Form 10IEA Filing Date"
        Me.sprForm10IEA_Sheet1.Columns.Get(7).Width = 116.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(8).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.White
        Me.sprForm10IEA_Sheet1.Columns.Get(8).CellType = TextCellType5
        Me.sprForm10IEA_Sheet1.Columns.Get(8).Label = "Form 10IEA Filing Acknowledgement No"
        Me.sprForm10IEA_Sheet1.Columns.Get(8).Width = 162.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(9).BackColor = System.Drawing.SystemColors.Window
        Me.sprForm10IEA_Sheet1.Columns.Get(9).Label = "Opted Old Tax Regime In Current AY"
        Me.sprForm10IEA_Sheet1.Columns.Get(9).Width = 99.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(10).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(10).BackColor = System.Drawing.SystemColors.Window
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprForm10IEA_Sheet1.Columns.Get(10).CellType = MaskCellType3
        Me.sprForm10IEA_Sheet1.Columns.Get(10).Label = "Form 10IEA Filing Date"
        Me.sprForm10IEA_Sheet1.Columns.Get(10).Width = 140.0!
        Me.sprForm10IEA_Sheet1.Columns.Get(11).AllowAutoFilter = True
        Me.sprForm10IEA_Sheet1.Columns.Get(11).BackColor = System.Drawing.SystemColors.Window
        Me.sprForm10IEA_Sheet1.Columns.Get(11).CellType = TextCellType6
        Me.sprForm10IEA_Sheet1.Columns.Get(11).Label = "Form 10IEA Filing Acknowledgement No"
        Me.sprForm10IEA_Sheet1.Columns.Get(11).Width = 182.0!
        Me.sprForm10IEA_Sheet1.DataAutoCellTypes = False
        Me.sprForm10IEA_Sheet1.DataAutoHeadings = False
        Me.sprForm10IEA_Sheet1.DataAutoSizeColumns = False
        Me.sprForm10IEA_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForm10IEA_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprForm10IEA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprForm10IEA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprForm10IEA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForm10IEA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprForm10IEA_Sheet1.Rows.Get(0).Height = 29.0!
        Me.sprForm10IEA_Sheet1.Rows.Get(1).Height = 29.0!
        Me.sprForm10IEA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForm10IEA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprForm10IEA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Pnl10IEAReport
        '
        Me.Pnl10IEAReport.Controls.Add(Me.btnexport10IEA)
        Me.Pnl10IEAReport.Controls.Add(Me.btnReport10IEA)
        Me.Pnl10IEAReport.Controls.Add(Me.A)
        Me.Pnl10IEAReport.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pnl10IEAReport.Location = New System.Drawing.Point(3, 3)
        Me.Pnl10IEAReport.Name = "Pnl10IEAReport"
        Me.Pnl10IEAReport.Size = New System.Drawing.Size(1222, 59)
        Me.Pnl10IEAReport.TabIndex = 0
        '
        'btnexport10IEA
        '
        Me.btnexport10IEA.AutoSize = True
        Me.btnexport10IEA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnexport10IEA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexport10IEA.Location = New System.Drawing.Point(170, 20)
        Me.btnexport10IEA.Name = "btnexport10IEA"
        Me.btnexport10IEA.Size = New System.Drawing.Size(124, 32)
        Me.btnexport10IEA.TabIndex = 2
        Me.btnexport10IEA.Text = "Export Report"
        Me.btnexport10IEA.UseVisualStyleBackColor = True
        '
        'btnReport10IEA
        '
        Me.btnReport10IEA.AutoSize = True
        Me.btnReport10IEA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReport10IEA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReport10IEA.Location = New System.Drawing.Point(20, 20)
        Me.btnReport10IEA.Name = "btnReport10IEA"
        Me.btnReport10IEA.Size = New System.Drawing.Size(145, 32)
        Me.btnReport10IEA.TabIndex = 1
        Me.btnReport10IEA.Text = "Generate Report"
        Me.btnReport10IEA.UseVisualStyleBackColor = True
        '
        'A
        '
        Me.A.AutoSize = True
        Me.A.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.A.Location = New System.Drawing.Point(328, 24)
        Me.A.Name = "A"
        Me.A.Size = New System.Drawing.Size(366, 20)
        Me.A.TabIndex = 0
        Me.A.Text = "FORM 10-IEA FILED ASSESSEE REPORT"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Controls.Add(Me.Panel3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1228, 714)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Form 10IFA Report"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.sprForm10IFA)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 62)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1222, 649)
        Me.Panel4.TabIndex = 0
        '
        'sprForm10IFA
        '
        Me.sprForm10IFA.About = "3.0.2004.2005"
        Me.sprForm10IFA.AccessibleDescription = "sprForm10IFA, Sheet1, Row 0, Column 0, "
        Me.sprForm10IFA.BackColor = System.Drawing.Color.Transparent
        Me.sprForm10IFA.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprForm10IFA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprForm10IFA.EditModeReplace = True
        Me.sprForm10IFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForm10IFA.Location = New System.Drawing.Point(0, 0)
        Me.sprForm10IFA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprForm10IFA.Name = "sprForm10IFA"
        Me.sprForm10IFA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprForm10IFA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForm10IFA_Sheet1})
        Me.sprForm10IFA.Size = New System.Drawing.Size(1222, 649)
        Me.sprForm10IFA.TabIndex = 190
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprForm10IFA.TextTipAppearance = TipAppearance2
        Me.sprForm10IFA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprForm10IFA_Sheet1
        '
        Me.sprForm10IFA_Sheet1.Reset()
        Me.sprForm10IFA_Sheet1.SheetName = "Sheet1"
        Me.sprForm10IFA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForm10IFA_Sheet1.ColumnCount = 8
        Me.sprForm10IFA_Sheet1.RowCount = 2
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AY"
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.Black
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessee Name"
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.Red
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Wheather Manufacturing Co-operative Society"
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.Red
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Opted New Tax Regime In AY 2024-25"
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.Red
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Opted New Tax Regime In Current AY"
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Form 10IFA Filing Date"
        Me.sprForm10IFA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Form 10IFA Filing Acknowledgement No"
        Me.sprForm10IFA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForm10IFA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForm10IFA_Sheet1.ColumnHeader.Rows.Get(0).Height = 72.0!
        Me.sprForm10IFA_Sheet1.Columns.Get(0).AllowAutoFilter = True
        Me.sprForm10IFA_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.White
        Me.sprForm10IFA_Sheet1.Columns.Get(0).Label = "AY"
        Me.sprForm10IFA_Sheet1.Columns.Get(0).Width = 81.0!
        Me.sprForm10IFA_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprForm10IFA_Sheet1.Columns.Get(1).BackColor = System.Drawing.SystemColors.Window
        Me.sprForm10IFA_Sheet1.Columns.Get(1).CellType = TextCellType7
        Me.sprForm10IFA_Sheet1.Columns.Get(1).Label = "Assessee Name"
        Me.sprForm10IFA_Sheet1.Columns.Get(1).Width = 313.0!
        Me.sprForm10IFA_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprForm10IFA_Sheet1.Columns.Get(2).BackColor = System.Drawing.SystemColors.Window
        Me.sprForm10IFA_Sheet1.Columns.Get(2).CellType = TextCellType8
        Me.sprForm10IFA_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprForm10IFA_Sheet1.Columns.Get(2).Width = 140.0!
        Me.sprForm10IFA_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprForm10IFA_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.White
        Me.sprForm10IFA_Sheet1.Columns.Get(3).CellType = TextCellType9
        Me.sprForm10IFA_Sheet1.Columns.Get(3).Label = "Wheather Manufacturing Co-operative Society"
        Me.sprForm10IFA_Sheet1.Columns.Get(3).Width = 140.0!
        Me.sprForm10IFA_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprForm10IFA_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.White
        Me.sprForm10IFA_Sheet1.Columns.Get(4).CellType = TextCellType10
        Me.sprForm10IFA_Sheet1.Columns.Get(4).Label = "Opted New Tax Regime In AY 2024-25"
        Me.sprForm10IFA_Sheet1.Columns.Get(4).Width = 115.0!
        Me.sprForm10IFA_Sheet1.Columns.Get(5).BackColor = System.Drawing.SystemColors.Window
        Me.sprForm10IFA_Sheet1.Columns.Get(5).Label = "Opted New Tax Regime In Current AY"
        Me.sprForm10IFA_Sheet1.Columns.Get(5).Width = 116.0!
        Me.sprForm10IFA_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprForm10IFA_Sheet1.Columns.Get(6).BackColor = System.Drawing.SystemColors.Window
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "##/##/####"
        Me.sprForm10IFA_Sheet1.Columns.Get(6).CellType = MaskCellType4
        Me.sprForm10IFA_Sheet1.Columns.Get(6).Label = "Form 10IFA Filing Date"
        Me.sprForm10IFA_Sheet1.Columns.Get(6).Width = 137.0!
        Me.sprForm10IFA_Sheet1.Columns.Get(7).AllowAutoFilter = True
        Me.sprForm10IFA_Sheet1.Columns.Get(7).BackColor = System.Drawing.SystemColors.Window
        Me.sprForm10IFA_Sheet1.Columns.Get(7).CellType = TextCellType11
        Me.sprForm10IFA_Sheet1.Columns.Get(7).Label = "Form 10IFA Filing Acknowledgement No"
        Me.sprForm10IFA_Sheet1.Columns.Get(7).Width = 182.0!
        Me.sprForm10IFA_Sheet1.DataAutoCellTypes = False
        Me.sprForm10IFA_Sheet1.DataAutoHeadings = False
        Me.sprForm10IFA_Sheet1.DataAutoSizeColumns = False
        Me.sprForm10IFA_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForm10IFA_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprForm10IFA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprForm10IFA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprForm10IFA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForm10IFA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprForm10IFA_Sheet1.Rows.Get(0).Height = 29.0!
        Me.sprForm10IFA_Sheet1.Rows.Get(1).Height = 29.0!
        Me.sprForm10IFA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForm10IFA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprForm10IFA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnExport10IFA)
        Me.Panel3.Controls.Add(Me.btnGenerate10IFA)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1222, 59)
        Me.Panel3.TabIndex = 1
        '
        'btnExport10IFA
        '
        Me.btnExport10IFA.AutoSize = True
        Me.btnExport10IFA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExport10IFA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport10IFA.Location = New System.Drawing.Point(170, 20)
        Me.btnExport10IFA.Name = "btnExport10IFA"
        Me.btnExport10IFA.Size = New System.Drawing.Size(124, 32)
        Me.btnExport10IFA.TabIndex = 5
        Me.btnExport10IFA.Text = "Export Report"
        Me.btnExport10IFA.UseVisualStyleBackColor = True
        '
        'btnGenerate10IFA
        '
        Me.btnGenerate10IFA.AutoSize = True
        Me.btnGenerate10IFA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGenerate10IFA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerate10IFA.Location = New System.Drawing.Point(20, 20)
        Me.btnGenerate10IFA.Name = "btnGenerate10IFA"
        Me.btnGenerate10IFA.Size = New System.Drawing.Size(145, 32)
        Me.btnGenerate10IFA.TabIndex = 4
        Me.btnGenerate10IFA.Text = "Generate Report"
        Me.btnGenerate10IFA.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label19.Location = New System.Drawing.Point(328, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(365, 20)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "FORM 10-IFA FILED ASSESSEE REPORT"
        '
        'frm10IEAReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1236, 743)
        Me.Controls.Add(Me.TabForm10IEA)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frm10IEAReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm10IEAReport"
        Me.pnlForm10IEA.ResumeLayout(False)
        Me.pnlForm10IEA.PerformLayout()
        Me.PanelNotApp.ResumeLayout(False)
        Me.PanelNotApp.PerformLayout()
        Me.PanelNo.ResumeLayout(False)
        Me.PanelNo.PerformLayout()
        Me.PanelYes.ResumeLayout(False)
        Me.PanelYes.PerformLayout()
        CType(Me.picdeleteForm10IEA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picdeleteForm10IFAAck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlForm10IFA.ResumeLayout(False)
        Me.pnlForm10IFA.PerformLayout()
        Me.TabForm10IEA.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PnlTaxRegime.ResumeLayout(False)
        Me.PnlTaxRegime.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.sprForm10IEA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForm10IEA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl10IEAReport.ResumeLayout(False)
        Me.Pnl10IEAReport.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.sprForm10IFA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForm10IFA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
