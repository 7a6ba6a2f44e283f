Partial Class frmForm16
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmForm16))
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picCrystal = New System.Windows.Forms.PictureBox()
        Me.picPdf = New System.Windows.Forms.PictureBox()
        Me.picWord = New System.Windows.Forms.PictureBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.btnFillFrom = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.updwnTop = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.updwnLeft = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCertificateNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.mskPeriodFrom = New System.Windows.Forms.MaskedTextBox()
        Me.mskPeriodTo = New System.Windows.Forms.MaskedTextBox()
        Me.tab16 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkPartBPreview = New System.Windows.Forms.CheckBox()
        Me.txtEmployerName = New System.Windows.Forms.TextBox()
        Me.grbDeductorMaster = New System.Windows.Forms.GroupBox()
        Me.sprReceiptDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprReceiptDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.chkFillfromDeducteeMaster = New System.Windows.Forms.CheckBox()
        Me.btnReceiptNo = New System.Windows.Forms.Button()
        Me.cboReceipt = New System.Windows.Forms.ComboBox()
        Me.cboDesignation = New System.Windows.Forms.ComboBox()
        Me.cboEmployerList = New System.Windows.Forms.ComboBox()
        Me.txtTotalOfTotalTaxDeposited = New System.Windows.Forms.TextBox()
        Me.txtAmtPaid5 = New System.Windows.Forms.TextBox()
        Me.txtTotalOfTotalTaxDeducted = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtTotalTaxDeposited4 = New System.Windows.Forms.TextBox()
        Me.txtAmtPaid4 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeducted4 = New System.Windows.Forms.TextBox()
        Me.txtReceiptNumber4 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeposited3 = New System.Windows.Forms.TextBox()
        Me.txtAmtPaid3 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeducted3 = New System.Windows.Forms.TextBox()
        Me.txtReceiptNumber3 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeposited2 = New System.Windows.Forms.TextBox()
        Me.txtAmtPaid2 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeducted2 = New System.Windows.Forms.TextBox()
        Me.txtReceiptNumber2 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTotalTaxDeposited1 = New System.Windows.Forms.TextBox()
        Me.txtAmtPaid1 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeducted1 = New System.Windows.Forms.TextBox()
        Me.txtReceiptNumber1 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEmployeePAN = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtEmployeeAddress = New System.Windows.Forms.TextBox()
        Me.txtEmployeeName = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtCITCity = New System.Windows.Forms.TextBox()
        Me.txtCITPin = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCITAddress = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTAN = New System.Windows.Forms.TextBox()
        Me.txtEmployerPAN = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEmployerAddress = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtTotalDepositedII = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.sprAnnexureII = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprAnnexureII_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDepositedI = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.sprAnnexureI = New FarPoint.Win.Spread.FpSpread()
        Me.sprAnnexureI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboVerification = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.mskDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtCapacity = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtSonOrDaughterOf = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtPersonResponsibleName = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtGrossTotIncome = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTotalSalCurrEmpr = New System.Windows.Forms.TextBox()
        Me.txtReportedTotsalary = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtStandDediction = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTotalOtherIncome = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.sprOtherIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtIncomeChargeableToSalary = New System.Windows.Forms.TextBox()
        Me.txtTotal16Deduction = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtProfTax = New System.Windows.Forms.TextBox()
        Me.txtEntertainmentAllowance = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtDeduction10 = New System.Windows.Forms.TextBox()
        Me.sprSection10 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSection10_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtTotalGrossSalary = New System.Windows.Forms.TextBox()
        Me.txtSalaryC = New System.Windows.Forms.TextBox()
        Me.txtSalaryB = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtSalaryA = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txtOtherChapVIA = New System.Windows.Forms.TextBox()
        Me.txtDeductible80CCE = New System.Windows.Forms.TextBox()
        Me.txtGross80CCE = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableOrRefund = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeducted = New System.Windows.Forms.TextBox()
        Me.txtTDSPrevEmployer = New System.Windows.Forms.TextBox()
        Me.txtTaxDeductedCurrEmployer = New System.Windows.Forms.TextBox()
        Me.txtTaxAfterRelief = New System.Windows.Forms.TextBox()
        Me.txtRelief = New System.Windows.Forms.TextBox()
        Me.txtTaxPayble = New System.Windows.Forms.TextBox()
        Me.txtEC = New System.Windows.Forms.TextBox()
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.txtTaxAfterRebate = New System.Windows.Forms.TextBox()
        Me.txtRebate87A = New System.Windows.Forms.TextBox()
        Me.txtTaxOn11 = New System.Windows.Forms.TextBox()
        Me.txtTotIncome = New System.Windows.Forms.TextBox()
        Me.txtAgrDed = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprInvestment = New FarPoint.Win.Spread.FpSpread()
        Me.sprInvestment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.picCrystal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPdf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.updwnTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.updwnLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab16.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grbDeductorMaster.SuspendLayout()
        CType(Me.sprReceiptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprReceiptDetail_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.sprAnnexureII, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprAnnexureII_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAnnexureI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAnnexureI_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.sprOtherIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOtherIncome_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSection10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSection10_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInvestment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInvestment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.picCrystal)
        Me.Panel1.Controls.Add(Me.picPdf)
        Me.Panel1.Controls.Add(Me.picWord)
        Me.Panel1.Controls.Add(Me.lblMessage)
        Me.Panel1.Controls.Add(Me.btnFillFrom)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1336, 47)
        Me.Panel1.TabIndex = 115
        '
        'picCrystal
        '
        Me.picCrystal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCrystal.Image = My.Resources.Resources.Preview
        Me.picCrystal.Location = New System.Drawing.Point(569, 12)
        Me.picCrystal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picCrystal.Name = "picCrystal"
        Me.picCrystal.Size = New System.Drawing.Size(32, 26)
        Me.picCrystal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCrystal.TabIndex = 448
        Me.picCrystal.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCrystal, "Preview")
        '
        'picPdf
        '
        Me.picPdf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPdf.Image = My.Resources.Resources.pdf
        Me.picPdf.Location = New System.Drawing.Point(625, 11)
        Me.picPdf.Margin = New System.Windows.Forms.Padding(4)
        Me.picPdf.Name = "picPdf"
        Me.picPdf.Size = New System.Drawing.Size(29, 28)
        Me.picPdf.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPdf.TabIndex = 447
        Me.picPdf.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPdf, "Generate pdf file")
        '
        'picWord
        '
        Me.picWord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWord.Image = My.Resources.Resources.WORD
        Me.picWord.Location = New System.Drawing.Point(674, 9)
        Me.picWord.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picWord.Name = "picWord"
        Me.picWord.Size = New System.Drawing.Size(39, 32)
        Me.picWord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picWord.TabIndex = 449
        Me.picWord.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picWord, "Generate Word file")
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Maroon
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(0, 20)
        Me.lblMessage.TabIndex = 441
        '
        'btnFillFrom
        '
        Me.btnFillFrom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFillFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFillFrom.Location = New System.Drawing.Point(268, 9)
        Me.btnFillFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFillFrom.Name = "btnFillFrom"
        Me.btnFillFrom.Size = New System.Drawing.Size(199, 32)
        Me.btnFillFrom.TabIndex = 440
        Me.btnFillFrom.Text = "&Fill From Computation"
        Me.ToolTip1.SetToolTip(Me.btnFillFrom, "Fill Data from Computation")
        Me.btnFillFrom.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(933, 11)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(79, 32)
        Me.btnPrint.TabIndex = 431
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(749, 6)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(76, 32)
        Me.btnClose.TabIndex = 430
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(469, 9)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(79, 32)
        Me.btnSave.TabIndex = 428
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'updwnTop
        '
        Me.updwnTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updwnTop.Location = New System.Drawing.Point(96, 661)
        Me.updwnTop.Margin = New System.Windows.Forms.Padding(5)
        Me.updwnTop.Name = "updwnTop"
        Me.updwnTop.Size = New System.Drawing.Size(64, 23)
        Me.updwnTop.TabIndex = 444
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 665)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 17)
        Me.Label1.TabIndex = 442
        Me.Label1.Text = "Top Margin"
        '
        'updwnLeft
        '
        Me.updwnLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updwnLeft.Location = New System.Drawing.Point(259, 661)
        Me.updwnLeft.Margin = New System.Windows.Forms.Padding(5)
        Me.updwnLeft.Name = "updwnLeft"
        Me.updwnLeft.Size = New System.Drawing.Size(64, 23)
        Me.updwnLeft.TabIndex = 445
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(174, 665)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 17)
        Me.Label2.TabIndex = 443
        Me.Label2.Text = "Left Margin"
        '
        'txtCertificateNo
        '
        Me.txtCertificateNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCertificateNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertificateNo.Location = New System.Drawing.Point(700, 317)
        Me.txtCertificateNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCertificateNo.MaxLength = 10
        Me.txtCertificateNo.Name = "txtCertificateNo"
        Me.txtCertificateNo.Size = New System.Drawing.Size(181, 24)
        Me.txtCertificateNo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtCertificateNo, "Maximum 10 Char.")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(575, 320)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 20)
        Me.Label6.TabIndex = 395
        Me.Label6.Text = "Certificate No."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(575, 280)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 20)
        Me.Label21.TabIndex = 436
        Me.Label21.Text = "From"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(741, 281)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 20)
        Me.Label17.TabIndex = 438
        Me.Label17.Text = "To"
        '
        'mskPeriodFrom
        '
        Me.mskPeriodFrom.BackColor = System.Drawing.SystemColors.Control
        Me.mskPeriodFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskPeriodFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPeriodFrom.Location = New System.Drawing.Point(633, 278)
        Me.mskPeriodFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.mskPeriodFrom.Mask = "##/##/####"
        Me.mskPeriodFrom.Name = "mskPeriodFrom"
        Me.mskPeriodFrom.Size = New System.Drawing.Size(103, 24)
        Me.mskPeriodFrom.TabIndex = 12
        '
        'mskPeriodTo
        '
        Me.mskPeriodTo.BackColor = System.Drawing.SystemColors.Control
        Me.mskPeriodTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskPeriodTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPeriodTo.Location = New System.Drawing.Point(777, 278)
        Me.mskPeriodTo.Margin = New System.Windows.Forms.Padding(4)
        Me.mskPeriodTo.Mask = "##/##/####"
        Me.mskPeriodTo.Name = "mskPeriodTo"
        Me.mskPeriodTo.Size = New System.Drawing.Size(103, 24)
        Me.mskPeriodTo.TabIndex = 13
        '
        'tab16
        '
        Me.tab16.Controls.Add(Me.TabPage1)
        Me.tab16.Controls.Add(Me.TabPage2)
        Me.tab16.Controls.Add(Me.TabPage3)
        Me.tab16.Controls.Add(Me.TabPage4)
        Me.tab16.Controls.Add(Me.TabPage5)
        Me.tab16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab16.Location = New System.Drawing.Point(0, 0)
        Me.tab16.Margin = New System.Windows.Forms.Padding(4)
        Me.tab16.Name = "tab16"
        Me.tab16.Padding = New System.Drawing.Point(54, 3)
        Me.tab16.SelectedIndex = 0
        Me.tab16.Size = New System.Drawing.Size(1336, 829)
        Me.tab16.TabIndex = 116
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.chkPartBPreview)
        Me.TabPage1.Controls.Add(Me.updwnTop)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtEmployerName)
        Me.TabPage1.Controls.Add(Me.updwnLeft)
        Me.TabPage1.Controls.Add(Me.grbDeductorMaster)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.chkFillfromDeducteeMaster)
        Me.TabPage1.Controls.Add(Me.btnReceiptNo)
        Me.TabPage1.Controls.Add(Me.cboReceipt)
        Me.TabPage1.Controls.Add(Me.cboDesignation)
        Me.TabPage1.Controls.Add(Me.cboEmployerList)
        Me.TabPage1.Controls.Add(Me.txtTotalOfTotalTaxDeposited)
        Me.TabPage1.Controls.Add(Me.txtAmtPaid5)
        Me.TabPage1.Controls.Add(Me.txtTotalOfTotalTaxDeducted)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.txtCertificateNo)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeposited4)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.txtAmtPaid4)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeducted4)
        Me.TabPage1.Controls.Add(Me.mskPeriodFrom)
        Me.TabPage1.Controls.Add(Me.txtReceiptNumber4)
        Me.TabPage1.Controls.Add(Me.mskPeriodTo)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeposited3)
        Me.TabPage1.Controls.Add(Me.txtAmtPaid3)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeducted3)
        Me.TabPage1.Controls.Add(Me.txtReceiptNumber3)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeposited2)
        Me.TabPage1.Controls.Add(Me.txtAmtPaid2)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeducted2)
        Me.TabPage1.Controls.Add(Me.txtReceiptNumber2)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeposited1)
        Me.TabPage1.Controls.Add(Me.txtAmtPaid1)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeducted1)
        Me.TabPage1.Controls.Add(Me.txtReceiptNumber1)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtEmployeePAN)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.txtEmployeeAddress)
        Me.TabPage1.Controls.Add(Me.txtEmployeeName)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.txtCITCity)
        Me.TabPage1.Controls.Add(Me.txtCITPin)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.txtCITAddress)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtTAN)
        Me.TabPage1.Controls.Add(Me.txtEmployerPAN)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtEmployerAddress)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1328, 796)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General Info"
        '
        'chkPartBPreview
        '
        Me.chkPartBPreview.AutoSize = True
        Me.chkPartBPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPartBPreview.Location = New System.Drawing.Point(8, 619)
        Me.chkPartBPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPartBPreview.Name = "chkPartBPreview"
        Me.chkPartBPreview.Size = New System.Drawing.Size(272, 24)
        Me.chkPartBPreview.TabIndex = 482
        Me.chkPartBPreview.Text = "Print Part B from Next Page."
        Me.chkPartBPreview.UseVisualStyleBackColor = True
        '
        'txtEmployerName
        '
        Me.txtEmployerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmployerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerName.Location = New System.Drawing.Point(17, 109)
        Me.txtEmployerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerName.Multiline = True
        Me.txtEmployerName.Name = "txtEmployerName"
        Me.txtEmployerName.Size = New System.Drawing.Size(518, 30)
        Me.txtEmployerName.TabIndex = 481
        '
        'grbDeductorMaster
        '
        Me.grbDeductorMaster.Controls.Add(Me.sprReceiptDetail)
        Me.grbDeductorMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDeductorMaster.Location = New System.Drawing.Point(487, 11)
        Me.grbDeductorMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.grbDeductorMaster.Name = "grbDeductorMaster"
        Me.grbDeductorMaster.Padding = New System.Windows.Forms.Padding(4)
        Me.grbDeductorMaster.Size = New System.Drawing.Size(95, 28)
        Me.grbDeductorMaster.TabIndex = 480
        Me.grbDeductorMaster.TabStop = False
        Me.grbDeductorMaster.Text = "Deductor Master"
        Me.grbDeductorMaster.Visible = False
        '
        'sprReceiptDetail
        '
        Me.sprReceiptDetail.About = "3.0.2004.2005"
        Me.sprReceiptDetail.AccessibleDescription = "sprReceiptDetail, Sheet1, Row 0, Column 0, "
        Me.sprReceiptDetail.BackColor = System.Drawing.Color.Transparent
        Me.sprReceiptDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprReceiptDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprReceiptDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReceiptDetail.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprReceiptDetail.Location = New System.Drawing.Point(4, 23)
        Me.sprReceiptDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.sprReceiptDetail.Name = "sprReceiptDetail"
        Me.sprReceiptDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprReceiptDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReceiptDetail_Sheet1})
        Me.sprReceiptDetail.Size = New System.Drawing.Size(87, 1)
        Me.sprReceiptDetail.TabIndex = 478
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprReceiptDetail.TextTipAppearance = TipAppearance4
        Me.sprReceiptDetail.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprReceiptDetail.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprReceiptDetail_Sheet1
        '
        Me.sprReceiptDetail_Sheet1.Reset()
        Me.sprReceiptDetail_Sheet1.SheetName = "Sheet1"
        Me.sprReceiptDetail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprReceiptDetail_Sheet1.ColumnCount = 8
        Me.sprReceiptDetail_Sheet1.RowCount = 4
        Me.sprReceiptDetail_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deducter Name"
        Me.sprReceiptDetail_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.sprReceiptDetail_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprReceiptDetail_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "TAN"
        Me.sprReceiptDetail_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Receipt No1"
        Me.sprReceiptDetail_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Receipt No2"
        Me.sprReceiptDetail_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Receipt No3"
        Me.sprReceiptDetail_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Receipt No4"
        Me.sprReceiptDetail_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReceiptDetail_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprReceiptDetail_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprReceiptDetail_Sheet1.Columns.Get(0).AllowAutoFilter = True
        Me.sprReceiptDetail_Sheet1.Columns.Get(0).AllowAutoSort = True
        TextCellType14.MaxLength = 1000
        TextCellType14.WordWrap = True
        Me.sprReceiptDetail_Sheet1.Columns.Get(0).CellType = TextCellType14
        Me.sprReceiptDetail_Sheet1.Columns.Get(0).Label = "Deducter Name"
        Me.sprReceiptDetail_Sheet1.Columns.Get(0).Width = 207.0!
        TextCellType15.MaxLength = 1000
        TextCellType15.WordWrap = True
        Me.sprReceiptDetail_Sheet1.Columns.Get(1).CellType = TextCellType15
        Me.sprReceiptDetail_Sheet1.Columns.Get(1).Label = "Address"
        Me.sprReceiptDetail_Sheet1.Columns.Get(1).Width = 178.0!
        Me.sprReceiptDetail_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprReceiptDetail_Sheet1.Columns.Get(2).AllowAutoSort = True
        TextCellType16.MaxLength = 1000
        TextCellType16.WordWrap = True
        Me.sprReceiptDetail_Sheet1.Columns.Get(2).CellType = TextCellType16
        Me.sprReceiptDetail_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprReceiptDetail_Sheet1.Columns.Get(2).Width = 102.0!
        TextCellType17.MaxLength = 1000
        TextCellType17.WordWrap = True
        Me.sprReceiptDetail_Sheet1.Columns.Get(3).CellType = TextCellType17
        Me.sprReceiptDetail_Sheet1.Columns.Get(3).Label = "TAN"
        Me.sprReceiptDetail_Sheet1.Columns.Get(3).Width = 102.0!
        TextCellType18.MaxLength = 1000
        TextCellType18.WordWrap = True
        Me.sprReceiptDetail_Sheet1.Columns.Get(4).CellType = TextCellType18
        Me.sprReceiptDetail_Sheet1.Columns.Get(4).Label = "Receipt No1"
        Me.sprReceiptDetail_Sheet1.Columns.Get(4).Width = 126.0!
        TextCellType19.MaxLength = 1000
        TextCellType19.WordWrap = True
        Me.sprReceiptDetail_Sheet1.Columns.Get(5).CellType = TextCellType19
        Me.sprReceiptDetail_Sheet1.Columns.Get(5).Label = "Receipt No2"
        Me.sprReceiptDetail_Sheet1.Columns.Get(5).Width = 97.0!
        TextCellType20.MaxLength = 1000
        TextCellType20.WordWrap = True
        Me.sprReceiptDetail_Sheet1.Columns.Get(6).CellType = TextCellType20
        Me.sprReceiptDetail_Sheet1.Columns.Get(6).Label = "Receipt No3"
        Me.sprReceiptDetail_Sheet1.Columns.Get(6).Width = 102.0!
        Me.sprReceiptDetail_Sheet1.Columns.Get(7).Label = "Receipt No4"
        Me.sprReceiptDetail_Sheet1.Columns.Get(7).Width = 103.0!
        Me.sprReceiptDetail_Sheet1.FrozenColumnCount = 1
        Me.sprReceiptDetail_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprReceiptDetail_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprReceiptDetail_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReceiptDetail_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprReceiptDetail_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReceiptDetail_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprReceiptDetail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprReceiptDetail.SetViewportLeftColumn(0, 0, 1)
        Me.sprReceiptDetail.SetActiveViewport(0, 0, -1)
        '
        'chkFillfromDeducteeMaster
        '
        Me.chkFillfromDeducteeMaster.AutoSize = True
        Me.chkFillfromDeducteeMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkFillfromDeducteeMaster.Location = New System.Drawing.Point(19, 11)
        Me.chkFillfromDeducteeMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFillfromDeducteeMaster.Name = "chkFillfromDeducteeMaster"
        Me.chkFillfromDeducteeMaster.Size = New System.Drawing.Size(356, 24)
        Me.chkFillfromDeducteeMaster.TabIndex = 479
        Me.chkFillfromDeducteeMaster.Text = "Fill Employer Details from Deducter Master"
        Me.chkFillfromDeducteeMaster.UseVisualStyleBackColor = True
        '
        'btnReceiptNo
        '
        Me.btnReceiptNo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReceiptNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReceiptNo.Location = New System.Drawing.Point(401, 11)
        Me.btnReceiptNo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnReceiptNo.Name = "btnReceiptNo"
        Me.btnReceiptNo.Size = New System.Drawing.Size(64, 28)
        Me.btnReceiptNo.TabIndex = 477
        Me.btnReceiptNo.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnReceiptNo, "Deducter Master for Receipt No. (Open / Close)")
        Me.btnReceiptNo.UseVisualStyleBackColor = True
        '
        'cboReceipt
        '
        Me.cboReceipt.DropDownWidth = 350
        Me.cboReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cboReceipt.FormattingEnabled = True
        Me.cboReceipt.Location = New System.Drawing.Point(1215, 559)
        Me.cboReceipt.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReceipt.MaxDropDownItems = 10
        Me.cboReceipt.Name = "cboReceipt"
        Me.cboReceipt.Size = New System.Drawing.Size(64, 26)
        Me.cboReceipt.TabIndex = 476
        Me.ToolTip1.SetToolTip(Me.cboReceipt, "Fill Receipt No from Saved Data.")
        Me.cboReceipt.Visible = False
        '
        'cboDesignation
        '
        Me.cboDesignation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cboDesignation.FormattingEnabled = True
        Me.cboDesignation.Location = New System.Drawing.Point(836, 242)
        Me.cboDesignation.Margin = New System.Windows.Forms.Padding(4)
        Me.cboDesignation.Name = "cboDesignation"
        Me.cboDesignation.Size = New System.Drawing.Size(297, 26)
        Me.cboDesignation.TabIndex = 474
        '
        'cboEmployerList
        '
        Me.cboEmployerList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cboEmployerList.FormattingEnabled = True
        Me.cboEmployerList.Location = New System.Drawing.Point(8, 55)
        Me.cboEmployerList.Margin = New System.Windows.Forms.Padding(4)
        Me.cboEmployerList.Name = "cboEmployerList"
        Me.cboEmployerList.Size = New System.Drawing.Size(520, 26)
        Me.cboEmployerList.TabIndex = 310
        '
        'txtTotalOfTotalTaxDeposited
        '
        Me.txtTotalOfTotalTaxDeposited.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotalOfTotalTaxDeposited.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalOfTotalTaxDeposited.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalOfTotalTaxDeposited.Location = New System.Drawing.Point(979, 566)
        Me.txtTotalOfTotalTaxDeposited.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalOfTotalTaxDeposited.Name = "txtTotalOfTotalTaxDeposited"
        Me.txtTotalOfTotalTaxDeposited.ReadOnly = True
        Me.txtTotalOfTotalTaxDeposited.Size = New System.Drawing.Size(159, 24)
        Me.txtTotalOfTotalTaxDeposited.TabIndex = 473
        Me.txtTotalOfTotalTaxDeposited.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtPaid5
        '
        Me.txtAmtPaid5.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAmtPaid5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtPaid5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtPaid5.Location = New System.Drawing.Point(580, 568)
        Me.txtAmtPaid5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtPaid5.Name = "txtAmtPaid5"
        Me.txtAmtPaid5.ReadOnly = True
        Me.txtAmtPaid5.Size = New System.Drawing.Size(159, 24)
        Me.txtAmtPaid5.TabIndex = 472
        Me.txtAmtPaid5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalOfTotalTaxDeducted
        '
        Me.txtTotalOfTotalTaxDeducted.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotalOfTotalTaxDeducted.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalOfTotalTaxDeducted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalOfTotalTaxDeducted.Location = New System.Drawing.Point(779, 566)
        Me.txtTotalOfTotalTaxDeducted.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalOfTotalTaxDeducted.Name = "txtTotalOfTotalTaxDeducted"
        Me.txtTotalOfTotalTaxDeducted.ReadOnly = True
        Me.txtTotalOfTotalTaxDeducted.Size = New System.Drawing.Size(159, 24)
        Me.txtTotalOfTotalTaxDeducted.TabIndex = 471
        Me.txtTotalOfTotalTaxDeducted.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(495, 567)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(60, 18)
        Me.Label32.TabIndex = 470
        Me.Label32.Text = "TOTAL"
        '
        'txtTotalTaxDeposited4
        '
        Me.txtTotalTaxDeposited4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxDeposited4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxDeposited4.Location = New System.Drawing.Point(977, 530)
        Me.txtTotalTaxDeposited4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTaxDeposited4.Name = "txtTotalTaxDeposited4"
        Me.txtTotalTaxDeposited4.Size = New System.Drawing.Size(159, 24)
        Me.txtTotalTaxDeposited4.TabIndex = 29
        Me.txtTotalTaxDeposited4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtPaid4
        '
        Me.txtAmtPaid4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtPaid4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtPaid4.Location = New System.Drawing.Point(579, 532)
        Me.txtAmtPaid4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtPaid4.Name = "txtAmtPaid4"
        Me.txtAmtPaid4.Size = New System.Drawing.Size(159, 24)
        Me.txtAmtPaid4.TabIndex = 21
        Me.txtAmtPaid4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalTaxDeducted4
        '
        Me.txtTotalTaxDeducted4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxDeducted4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxDeducted4.Location = New System.Drawing.Point(777, 530)
        Me.txtTotalTaxDeducted4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTaxDeducted4.Name = "txtTotalTaxDeducted4"
        Me.txtTotalTaxDeducted4.Size = New System.Drawing.Size(159, 24)
        Me.txtTotalTaxDeducted4.TabIndex = 25
        Me.txtTotalTaxDeducted4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReceiptNumber4
        '
        Me.txtReceiptNumber4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReceiptNumber4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptNumber4.Location = New System.Drawing.Point(203, 530)
        Me.txtReceiptNumber4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReceiptNumber4.Name = "txtReceiptNumber4"
        Me.txtReceiptNumber4.Size = New System.Drawing.Size(183, 24)
        Me.txtReceiptNumber4.TabIndex = 17
        '
        'txtTotalTaxDeposited3
        '
        Me.txtTotalTaxDeposited3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxDeposited3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxDeposited3.Location = New System.Drawing.Point(977, 503)
        Me.txtTotalTaxDeposited3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTaxDeposited3.Name = "txtTotalTaxDeposited3"
        Me.txtTotalTaxDeposited3.Size = New System.Drawing.Size(159, 24)
        Me.txtTotalTaxDeposited3.TabIndex = 28
        Me.txtTotalTaxDeposited3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtPaid3
        '
        Me.txtAmtPaid3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtPaid3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtPaid3.Location = New System.Drawing.Point(579, 505)
        Me.txtAmtPaid3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtPaid3.Name = "txtAmtPaid3"
        Me.txtAmtPaid3.Size = New System.Drawing.Size(159, 24)
        Me.txtAmtPaid3.TabIndex = 20
        Me.txtAmtPaid3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalTaxDeducted3
        '
        Me.txtTotalTaxDeducted3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxDeducted3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxDeducted3.Location = New System.Drawing.Point(777, 503)
        Me.txtTotalTaxDeducted3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTaxDeducted3.Name = "txtTotalTaxDeducted3"
        Me.txtTotalTaxDeducted3.Size = New System.Drawing.Size(159, 24)
        Me.txtTotalTaxDeducted3.TabIndex = 24
        Me.txtTotalTaxDeducted3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReceiptNumber3
        '
        Me.txtReceiptNumber3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReceiptNumber3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptNumber3.Location = New System.Drawing.Point(203, 503)
        Me.txtReceiptNumber3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReceiptNumber3.Name = "txtReceiptNumber3"
        Me.txtReceiptNumber3.Size = New System.Drawing.Size(183, 24)
        Me.txtReceiptNumber3.TabIndex = 16
        '
        'txtTotalTaxDeposited2
        '
        Me.txtTotalTaxDeposited2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxDeposited2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxDeposited2.Location = New System.Drawing.Point(977, 476)
        Me.txtTotalTaxDeposited2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTaxDeposited2.Name = "txtTotalTaxDeposited2"
        Me.txtTotalTaxDeposited2.Size = New System.Drawing.Size(159, 24)
        Me.txtTotalTaxDeposited2.TabIndex = 27
        Me.txtTotalTaxDeposited2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtPaid2
        '
        Me.txtAmtPaid2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtPaid2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtPaid2.Location = New System.Drawing.Point(579, 478)
        Me.txtAmtPaid2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtPaid2.Name = "txtAmtPaid2"
        Me.txtAmtPaid2.Size = New System.Drawing.Size(159, 24)
        Me.txtAmtPaid2.TabIndex = 19
        Me.txtAmtPaid2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalTaxDeducted2
        '
        Me.txtTotalTaxDeducted2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxDeducted2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxDeducted2.Location = New System.Drawing.Point(777, 476)
        Me.txtTotalTaxDeducted2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTaxDeducted2.Name = "txtTotalTaxDeducted2"
        Me.txtTotalTaxDeducted2.Size = New System.Drawing.Size(159, 24)
        Me.txtTotalTaxDeducted2.TabIndex = 23
        Me.txtTotalTaxDeducted2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReceiptNumber2
        '
        Me.txtReceiptNumber2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReceiptNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptNumber2.Location = New System.Drawing.Point(203, 476)
        Me.txtReceiptNumber2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReceiptNumber2.Name = "txtReceiptNumber2"
        Me.txtReceiptNumber2.Size = New System.Drawing.Size(183, 24)
        Me.txtReceiptNumber2.TabIndex = 15
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(13, 505)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(31, 20)
        Me.Label31.TabIndex = 456
        Me.Label31.Text = "Q3"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(13, 478)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(31, 20)
        Me.Label30.TabIndex = 455
        Me.Label30.Text = "Q2"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(13, 532)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 20)
        Me.Label24.TabIndex = 453
        Me.Label24.Text = "Q4"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(13, 451)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 20)
        Me.Label20.TabIndex = 452
        Me.Label20.Text = "Q1"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(981, 396)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(153, 44)
        Me.Label19.TabIndex = 451
        Me.Label19.Text = "Amount of Tax Deposited" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " /remitted"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtTotalTaxDeposited1
        '
        Me.txtTotalTaxDeposited1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxDeposited1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxDeposited1.Location = New System.Drawing.Point(977, 449)
        Me.txtTotalTaxDeposited1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTaxDeposited1.Name = "txtTotalTaxDeposited1"
        Me.txtTotalTaxDeposited1.Size = New System.Drawing.Size(159, 24)
        Me.txtTotalTaxDeposited1.TabIndex = 26
        Me.txtTotalTaxDeposited1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtPaid1
        '
        Me.txtAmtPaid1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtPaid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtPaid1.Location = New System.Drawing.Point(579, 451)
        Me.txtAmtPaid1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtPaid1.Name = "txtAmtPaid1"
        Me.txtAmtPaid1.Size = New System.Drawing.Size(159, 24)
        Me.txtAmtPaid1.TabIndex = 18
        Me.txtAmtPaid1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalTaxDeducted1
        '
        Me.txtTotalTaxDeducted1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxDeducted1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxDeducted1.Location = New System.Drawing.Point(777, 449)
        Me.txtTotalTaxDeducted1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTaxDeducted1.Name = "txtTotalTaxDeducted1"
        Me.txtTotalTaxDeducted1.Size = New System.Drawing.Size(159, 24)
        Me.txtTotalTaxDeducted1.TabIndex = 22
        Me.txtTotalTaxDeducted1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReceiptNumber1
        '
        Me.txtReceiptNumber1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReceiptNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptNumber1.Location = New System.Drawing.Point(203, 449)
        Me.txtReceiptNumber1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReceiptNumber1.Name = "txtReceiptNumber1"
        Me.txtReceiptNumber1.Size = New System.Drawing.Size(183, 24)
        Me.txtReceiptNumber1.TabIndex = 14
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(784, 396)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(153, 43)
        Me.Label28.TabIndex = 450
        Me.Label28.Text = "Amount of Tax Deducted"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(575, 398)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(172, 41)
        Me.Label27.TabIndex = 449
        Me.Label27.Text = "Amount Paid / Credited"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(93, 396)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(443, 39)
        Me.Label26.TabIndex = 448
        Me.Label26.Text = "Receipt Numbers of Original Quarterly Statements " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    of TDS under s" & _
    "ub-section(3) of Section 200"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(12, 396)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(66, 20)
        Me.Label25.TabIndex = 447
        Me.Label25.Text = "Quarter"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(199, 372)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(753, 18)
        Me.Label12.TabIndex = 442
        Me.Label12.Text = "Summary of Amount Paid/Credited and Tax Deducted at Source thereon in respect of t" & _
    "he Employee"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(845, 215)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(263, 23)
        Me.Label10.TabIndex = 439
        Me.Label10.Text = "Designation"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtEmployeePAN
        '
        Me.txtEmployeePAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmployeePAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeePAN.Location = New System.Drawing.Point(579, 242)
        Me.txtEmployeePAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeePAN.MaxLength = 10
        Me.txtEmployeePAN.Name = "txtEmployeePAN"
        Me.txtEmployeePAN.Size = New System.Drawing.Size(195, 24)
        Me.txtEmployeePAN.TabIndex = 9
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(575, 217)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(168, 20)
        Me.Label22.TabIndex = 435
        Me.Label22.Text = "PAN of the Employee"
        '
        'txtEmployeeAddress
        '
        Me.txtEmployeeAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmployeeAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeAddress.Location = New System.Drawing.Point(579, 145)
        Me.txtEmployeeAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeAddress.Multiline = True
        Me.txtEmployeeAddress.Name = "txtEmployeeAddress"
        Me.txtEmployeeAddress.Size = New System.Drawing.Size(555, 68)
        Me.txtEmployeeAddress.TabIndex = 8
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmployeeName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeName.Location = New System.Drawing.Point(579, 109)
        Me.txtEmployeeName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Size = New System.Drawing.Size(555, 24)
        Me.txtEmployeeName.TabIndex = 7
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(575, 85)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(277, 20)
        Me.Label23.TabIndex = 434
        Me.Label23.Text = "Name and Address of the Employee"
        '
        'txtCITCity
        '
        Me.txtCITCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCITCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCITCity.Location = New System.Drawing.Point(111, 344)
        Me.txtCITCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCITCity.Name = "txtCITCity"
        Me.txtCITCity.Size = New System.Drawing.Size(267, 24)
        Me.txtCITCity.TabIndex = 5
        '
        'txtCITPin
        '
        Me.txtCITPin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCITPin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCITPin.Location = New System.Drawing.Point(423, 344)
        Me.txtCITPin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCITPin.MaxLength = 6
        Me.txtCITPin.Name = "txtCITPin"
        Me.txtCITPin.Size = New System.Drawing.Size(113, 24)
        Me.txtCITPin.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(381, 347)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 20)
        Me.Label15.TabIndex = 433
        Me.Label15.Text = "Pin"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(13, 347)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 20)
        Me.Label16.TabIndex = 432
        Me.Label16.Text = "City"
        '
        'txtCITAddress
        '
        Me.txtCITAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCITAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCITAddress.Location = New System.Drawing.Point(111, 270)
        Me.txtCITAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCITAddress.Multiline = True
        Me.txtCITAddress.Name = "txtCITAddress"
        Me.txtCITAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCITAddress.Size = New System.Drawing.Size(425, 72)
        Me.txtCITAddress.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(13, 306)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 20)
        Me.Label14.TabIndex = 431
        Me.Label14.Text = "Address"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(12, 270)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 20)
        Me.Label13.TabIndex = 430
        Me.Label13.Text = "CIT (TDS)"
        '
        'txtTAN
        '
        Me.txtTAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAN.Location = New System.Drawing.Point(351, 242)
        Me.txtTAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTAN.MaxLength = 10
        Me.txtTAN.Name = "txtTAN"
        Me.txtTAN.Size = New System.Drawing.Size(185, 24)
        Me.txtTAN.TabIndex = 3
        '
        'txtEmployerPAN
        '
        Me.txtEmployerPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmployerPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerPAN.Location = New System.Drawing.Point(17, 242)
        Me.txtEmployerPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerPAN.MaxLength = 10
        Me.txtEmployerPAN.Name = "txtEmployerPAN"
        Me.txtEmployerPAN.Size = New System.Drawing.Size(181, 24)
        Me.txtEmployerPAN.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(347, 217)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(163, 20)
        Me.Label9.TabIndex = 429
        Me.Label9.Text = "TAN of the Deductor"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 217)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(164, 20)
        Me.Label8.TabIndex = 428
        Me.Label8.Text = "PAN of the Deductor"
        '
        'txtEmployerAddress
        '
        Me.txtEmployerAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmployerAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerAddress.Location = New System.Drawing.Point(17, 145)
        Me.txtEmployerAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerAddress.Multiline = True
        Me.txtEmployerAddress.Name = "txtEmployerAddress"
        Me.txtEmployerAddress.Size = New System.Drawing.Size(518, 68)
        Me.txtEmployerAddress.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 85)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(274, 20)
        Me.Label7.TabIndex = 427
        Me.Label7.Text = "Name and Address of the Employer"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.txtTotalDepositedII)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.sprAnnexureII)
        Me.TabPage2.Controls.Add(Me.txtTotalDepositedI)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.sprAnnexureI)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1328, 796)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Annexure I && II"
        '
        'txtTotalDepositedII
        '
        Me.txtTotalDepositedII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDepositedII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDepositedII.Location = New System.Drawing.Point(65, 543)
        Me.txtTotalDepositedII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalDepositedII.Name = "txtTotalDepositedII"
        Me.txtTotalDepositedII.ReadOnly = True
        Me.txtTotalDepositedII.Size = New System.Drawing.Size(165, 24)
        Me.txtTotalDepositedII.TabIndex = 438
        Me.txtTotalDepositedII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(13, 543)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(46, 18)
        Me.Label34.TabIndex = 437
        Me.Label34.Text = "Total"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(148, 308)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(702, 18)
        Me.Label33.TabIndex = 436
        Me.Label33.Text = "(The deductor to provide payment wise details of tax deducted and deposited with " & _
    "respect to the deductee)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(8, 288)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(933, 20)
        Me.Label35.TabIndex = 435
        Me.Label35.Text = "II. DETAILS OF TAX DEDUCTED AND DEPOSITED IN THE CENTRAL GOVERNMENT ACCOUNT THROU" & _
    "GH CHALLAN"
        '
        'sprAnnexureII
        '
        Me.sprAnnexureII.About = "3.0.2004.2005"
        Me.sprAnnexureII.AccessibleDescription = "sprAnnexureII, Sheet1, Row 0, Column 0, "
        Me.sprAnnexureII.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAnnexureII.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAnnexureII.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAnnexureII.EditModeReplace = True
        Me.sprAnnexureII.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureII.Location = New System.Drawing.Point(17, 330)
        Me.sprAnnexureII.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAnnexureII.Name = "sprAnnexureII"
        Me.sprAnnexureII.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAnnexureII.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAnnexureII_Sheet1})
        Me.sprAnnexureII.Size = New System.Drawing.Size(798, 205)
        Me.sprAnnexureII.TabIndex = 434
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAnnexureII.TextTipAppearance = TipAppearance3
        Me.sprAnnexureII.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureII.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 28)
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(161, 24)
        Me.mnuDeleteRow.Text = "Delete Rows"
        '
        'sprAnnexureII_Sheet1
        '
        Me.sprAnnexureII_Sheet1.Reset()
        Me.sprAnnexureII_Sheet1.SheetName = "Sheet1"
        Me.sprAnnexureII_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAnnexureII_Sheet1.ColumnCount = 4
        Me.sprAnnexureII_Sheet1.ColumnHeader.RowCount = 2
        Me.sprAnnexureII_Sheet1.RowCount = 5
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Tax Deposited in respect  of the deductee (Rs)"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 3
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Challan identification number (CIN)"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Tax Deposited in respect  of the deductee (Rs)"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "BSR Code of the Bank Branch"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Date on which tax deposited (dd/mm/yyyy)"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Challan Serial Number"
        Me.sprAnnexureII_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureII_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Rows.Get(1).Height = 38.0!
        NumberCellType5.DecimalPlaces = 2
        NumberCellType5.MaximumValue = 9.9999999999999E+13R
        NumberCellType5.MinimumValue = 0.0R
        Me.sprAnnexureII_Sheet1.Columns.Get(0).CellType = NumberCellType5
        Me.sprAnnexureII_Sheet1.Columns.Get(0).Label = "Tax Deposited in respect  of the deductee (Rs)"
        Me.sprAnnexureII_Sheet1.Columns.Get(0).Width = 123.0!
        TextCellType21.MaxLength = 7
        TextCellType21.WordWrap = True
        Me.sprAnnexureII_Sheet1.Columns.Get(1).CellType = TextCellType21
        Me.sprAnnexureII_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAnnexureII_Sheet1.Columns.Get(1).Label = "BSR Code of the Bank Branch"
        Me.sprAnnexureII_Sheet1.Columns.Get(1).Width = 95.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "##/##/####"
        Me.sprAnnexureII_Sheet1.Columns.Get(2).CellType = MaskCellType5
        Me.sprAnnexureII_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAnnexureII_Sheet1.Columns.Get(2).Label = "Date on which tax deposited (dd/mm/yyyy)"
        Me.sprAnnexureII_Sheet1.Columns.Get(2).Width = 146.0!
        TextCellType22.MaxLength = 300
        TextCellType22.Multiline = True
        TextCellType22.WordWrap = True
        Me.sprAnnexureII_Sheet1.Columns.Get(3).CellType = TextCellType22
        Me.sprAnnexureII_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAnnexureII_Sheet1.Columns.Get(3).Label = "Challan Serial Number"
        Me.sprAnnexureII_Sheet1.Columns.Get(3).Width = 118.0!
        Me.sprAnnexureII_Sheet1.DataAutoCellTypes = False
        Me.sprAnnexureII_Sheet1.DataAutoHeadings = False
        Me.sprAnnexureII_Sheet1.DataAutoSizeColumns = False
        Me.sprAnnexureII_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureII_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAnnexureII_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureII_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAnnexureII_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureII_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAnnexureII_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTotalDepositedI
        '
        Me.txtTotalDepositedI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDepositedI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDepositedI.Location = New System.Drawing.Point(67, 258)
        Me.txtTotalDepositedI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalDepositedI.Name = "txtTotalDepositedI"
        Me.txtTotalDepositedI.ReadOnly = True
        Me.txtTotalDepositedI.Size = New System.Drawing.Size(163, 24)
        Me.txtTotalDepositedI.TabIndex = 433
        Me.txtTotalDepositedI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(13, 260)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(46, 18)
        Me.Label36.TabIndex = 432
        Me.Label36.Text = "Total"
        '
        'sprAnnexureI
        '
        Me.sprAnnexureI.About = "3.0.2004.2005"
        Me.sprAnnexureI.AccessibleDescription = "sprAnnexureI, Sheet1, Row 0, Column 0, "
        Me.sprAnnexureI.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAnnexureI.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAnnexureI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAnnexureI.EditModeReplace = True
        Me.sprAnnexureI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureI.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureI.Location = New System.Drawing.Point(17, 46)
        Me.sprAnnexureI.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAnnexureI.Name = "sprAnnexureI"
        Me.sprAnnexureI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAnnexureI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAnnexureI_Sheet1})
        Me.sprAnnexureI.Size = New System.Drawing.Size(798, 205)
        Me.sprAnnexureI.TabIndex = 431
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAnnexureI.TextTipAppearance = TipAppearance8
        Me.sprAnnexureI.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureI.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAnnexureI_Sheet1
        '
        Me.sprAnnexureI_Sheet1.Reset()
        Me.sprAnnexureI_Sheet1.SheetName = "Sheet1"
        Me.sprAnnexureI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAnnexureI_Sheet1.ColumnCount = 4
        Me.sprAnnexureI_Sheet1.ColumnHeader.RowCount = 2
        Me.sprAnnexureI_Sheet1.RowCount = 5
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Tax Deposited in respect  of the employee (Rs)"
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 3
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Book Identification Number (BIN)"
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Tax Deposited in respect  of the employee (Rs)"
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Receipt numbers of Form No. 24G"
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "DDO Sequence Number in Form No. 24G"
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureI_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Date of transfer voucher (dd/mm/yyyy)"
        Me.sprAnnexureI_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAnnexureI_Sheet1.ColumnHeader.Rows.Get(1).Height = 38.0!
        NumberCellType6.DecimalPlaces = 2
        NumberCellType6.MaximumValue = 9.9999999999999E+13R
        NumberCellType6.MinimumValue = 0.0R
        Me.sprAnnexureI_Sheet1.Columns.Get(0).CellType = NumberCellType6
        Me.sprAnnexureI_Sheet1.Columns.Get(0).Label = "Tax Deposited in respect  of the employee (Rs)"
        Me.sprAnnexureI_Sheet1.Columns.Get(0).Width = 123.0!
        TextCellType23.MaxLength = 300
        TextCellType23.Multiline = True
        TextCellType23.WordWrap = True
        Me.sprAnnexureI_Sheet1.Columns.Get(1).CellType = TextCellType23
        Me.sprAnnexureI_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAnnexureI_Sheet1.Columns.Get(1).Label = "Receipt numbers of Form No. 24G"
        Me.sprAnnexureI_Sheet1.Columns.Get(1).Width = 166.0!
        TextCellType24.MaxLength = 300
        TextCellType24.Multiline = True
        TextCellType24.WordWrap = True
        Me.sprAnnexureI_Sheet1.Columns.Get(2).CellType = TextCellType24
        Me.sprAnnexureI_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAnnexureI_Sheet1.Columns.Get(2).Label = "DDO Sequence Number in Form No. 24G"
        Me.sprAnnexureI_Sheet1.Columns.Get(2).Width = 134.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "##/##/####"
        Me.sprAnnexureI_Sheet1.Columns.Get(3).CellType = MaskCellType6
        Me.sprAnnexureI_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAnnexureI_Sheet1.Columns.Get(3).Label = "Date of transfer voucher (dd/mm/yyyy)"
        Me.sprAnnexureI_Sheet1.Columns.Get(3).Width = 132.0!
        Me.sprAnnexureI_Sheet1.DataAutoCellTypes = False
        Me.sprAnnexureI_Sheet1.DataAutoHeadings = False
        Me.sprAnnexureI_Sheet1.DataAutoSizeColumns = False
        Me.sprAnnexureI_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAnnexureI_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAnnexureI_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAnnexureI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(148, 23)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(702, 18)
        Me.Label37.TabIndex = 430
        Me.Label37.Text = "(The deductor to provide payment wise details of tax deducted and deposited with " & _
    "respect to the deductee)"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(8, 4)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(1017, 20)
        Me.Label38.TabIndex = 429
        Me.Label38.Text = "I. DETAILS OF TAX DEDUCTED AND DEPOSITED IN THE CENTRAL GOVERNMENT ACCOUNT THROUG" & _
    "H BOOK ADJUSTMENT"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.cboVerification)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.mskDate)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.txtPlace)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.txtCapacity)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.txtSonOrDaughterOf)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.txtPersonResponsibleName)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1328, 796)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Verification"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(215, 15)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(192, 20)
        Me.Label3.TabIndex = 476
        Me.Label3.Text = "Person Responsible List"
        '
        'cboVerification
        '
        Me.cboVerification.DropDownWidth = 500
        Me.cboVerification.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cboVerification.FormattingEnabled = True
        Me.cboVerification.Location = New System.Drawing.Point(424, 11)
        Me.cboVerification.Margin = New System.Windows.Forms.Padding(4)
        Me.cboVerification.Name = "cboVerification"
        Me.cboVerification.Size = New System.Drawing.Size(588, 26)
        Me.cboVerification.TabIndex = 475
        Me.ToolTip1.SetToolTip(Me.cboVerification, "List from Assessee Info Authorised Person Details.")
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(7, 452)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(783, 18)
        Me.Label49.TabIndex = 448
        Me.Label49.Text = "6.  In items I and II, in column for tax deposited in respect of deductee, furnish" & _
    " total amount of TDS and education cess."
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(7, 390)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(1141, 62)
        Me.Label48.TabIndex = 447
        Me.Label48.Text = resources.GetString("Label48.Text")
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(7, 338)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(1124, 37)
        Me.Label43.TabIndex = 446
        Me.Label43.Text = resources.GetString("Label43.Text")
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(7, 306)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(977, 18)
        Me.Label42.TabIndex = 445
        Me.Label42.Text = "3.  The deductor shall furnish the address of the Commissioner of Income-tax (TDS)" & _
    " having jurisdiction as regards TDS statements of the assessee."
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(7, 274)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(386, 18)
        Me.Label41.TabIndex = 444
        Me.Label41.Text = "2.  Non-Government deductors to fill information in item II."
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(7, 224)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(1189, 37)
        Me.Label52.TabIndex = 443
        Me.Label52.Text = "1.  Government deductors to fill information in item I if tax is paid without prod" & _
    "uction of an income-tax challan and in item II if tax is paid accompanied by an i" & _
    "ncome-tax challan."
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(7, 194)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 18)
        Me.Label40.TabIndex = 442
        Me.Label40.Text = "Notes"
        '
        'mskDate
        '
        Me.mskDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDate.Location = New System.Drawing.Point(860, 142)
        Me.mskDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDate.Mask = "##/##/####"
        Me.mskDate.Name = "mskDate"
        Me.mskDate.Size = New System.Drawing.Size(153, 23)
        Me.mskDate.TabIndex = 4
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(757, 144)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(45, 20)
        Me.Label39.TabIndex = 441
        Me.Label39.Text = "Date"
        '
        'txtPlace
        '
        Me.txtPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlace.Location = New System.Drawing.Point(424, 140)
        Me.txtPlace.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(325, 23)
        Me.txtPlace.TabIndex = 3
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(7, 143)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(51, 20)
        Me.Label44.TabIndex = 440
        Me.Label44.Text = "Place"
        '
        'txtCapacity
        '
        Me.txtCapacity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapacity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacity.Location = New System.Drawing.Point(424, 110)
        Me.txtCapacity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.Size = New System.Drawing.Size(589, 23)
        Me.txtCapacity.TabIndex = 2
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(7, 112)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(311, 20)
        Me.Label45.TabIndex = 439
        Me.Label45.Text = "Working in the Capacity of (Designation)"
        '
        'txtSonOrDaughterOf
        '
        Me.txtSonOrDaughterOf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSonOrDaughterOf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSonOrDaughterOf.Location = New System.Drawing.Point(424, 79)
        Me.txtSonOrDaughterOf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSonOrDaughterOf.Name = "txtSonOrDaughterOf"
        Me.txtSonOrDaughterOf.Size = New System.Drawing.Size(589, 23)
        Me.txtSonOrDaughterOf.TabIndex = 1
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(7, 81)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(141, 20)
        Me.Label46.TabIndex = 438
        Me.Label46.Text = "Son / Daughter of"
        '
        'txtPersonResponsibleName
        '
        Me.txtPersonResponsibleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPersonResponsibleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPersonResponsibleName.Location = New System.Drawing.Point(424, 47)
        Me.txtPersonResponsibleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPersonResponsibleName.Name = "txtPersonResponsibleName"
        Me.txtPersonResponsibleName.Size = New System.Drawing.Size(589, 23)
        Me.txtPersonResponsibleName.TabIndex = 0
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(7, 48)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(384, 20)
        Me.Label47.TabIndex = 437
        Me.Label47.Text = "Name of Person Responsible for Deduction of Tax"
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Controls.Add(Me.txtGrossTotIncome)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.txtTotalSalCurrEmpr)
        Me.TabPage4.Controls.Add(Me.txtReportedTotsalary)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.txtStandDediction)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.txtTotalOtherIncome)
        Me.TabPage4.Controls.Add(Me.Label77)
        Me.TabPage4.Controls.Add(Me.sprOtherIncome)
        Me.TabPage4.Controls.Add(Me.txtIncomeChargeableToSalary)
        Me.TabPage4.Controls.Add(Me.txtTotal16Deduction)
        Me.TabPage4.Controls.Add(Me.Label74)
        Me.TabPage4.Controls.Add(Me.Label75)
        Me.TabPage4.Controls.Add(Me.Label76)
        Me.TabPage4.Controls.Add(Me.txtProfTax)
        Me.TabPage4.Controls.Add(Me.txtEntertainmentAllowance)
        Me.TabPage4.Controls.Add(Me.Label71)
        Me.TabPage4.Controls.Add(Me.Label72)
        Me.TabPage4.Controls.Add(Me.Label73)
        Me.TabPage4.Controls.Add(Me.Label68)
        Me.TabPage4.Controls.Add(Me.txtDeduction10)
        Me.TabPage4.Controls.Add(Me.sprSection10)
        Me.TabPage4.Controls.Add(Me.Label67)
        Me.TabPage4.Controls.Add(Me.txtTotalGrossSalary)
        Me.TabPage4.Controls.Add(Me.txtSalaryC)
        Me.TabPage4.Controls.Add(Me.txtSalaryB)
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.TabPage4.Controls.Add(Me.Label63)
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.TabPage4.Controls.Add(Me.txtSalaryA)
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.TabPage4.Controls.Add(Me.Label51)
        Me.TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1328, 796)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Part-B (I)"
        '
        'txtGrossTotIncome
        '
        Me.txtGrossTotIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossTotIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotIncome.Location = New System.Drawing.Point(928, 812)
        Me.txtGrossTotIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGrossTotIncome.Name = "txtGrossTotIncome"
        Me.txtGrossTotIncome.ReadOnly = True
        Me.txtGrossTotIncome.Size = New System.Drawing.Size(126, 24)
        Me.txtGrossTotIncome.TabIndex = 462
        Me.txtGrossTotIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(49, 812)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(227, 17)
        Me.Label11.TabIndex = 461
        Me.Label11.Text = "9.     Gross total income (6+8)"
        '
        'txtTotalSalCurrEmpr
        '
        Me.txtTotalSalCurrEmpr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalSalCurrEmpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSalCurrEmpr.Location = New System.Drawing.Point(928, 399)
        Me.txtTotalSalCurrEmpr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalSalCurrEmpr.Name = "txtTotalSalCurrEmpr"
        Me.txtTotalSalCurrEmpr.ReadOnly = True
        Me.txtTotalSalCurrEmpr.Size = New System.Drawing.Size(126, 24)
        Me.txtTotalSalCurrEmpr.TabIndex = 460
        Me.txtTotalSalCurrEmpr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReportedTotsalary
        '
        Me.txtReportedTotsalary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReportedTotsalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReportedTotsalary.Location = New System.Drawing.Point(928, 188)
        Me.txtReportedTotsalary.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReportedTotsalary.Name = "txtReportedTotsalary"
        Me.txtReportedTotsalary.Size = New System.Drawing.Size(126, 24)
        Me.txtReportedTotsalary.TabIndex = 458
        Me.txtReportedTotsalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(93, 191)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(447, 17)
        Me.Label5.TabIndex = 457
        Me.Label5.Text = "(e)    Reported total amount of salary received from other employer(s)"
        '
        'txtStandDediction
        '
        Me.txtStandDediction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStandDediction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStandDediction.Location = New System.Drawing.Point(695, 516)
        Me.txtStandDediction.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStandDediction.Name = "txtStandDediction"
        Me.txtStandDediction.Size = New System.Drawing.Size(126, 24)
        Me.txtStandDediction.TabIndex = 456
        Me.txtStandDediction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(93, 523)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(301, 18)
        Me.Label4.TabIndex = 455
        Me.Label4.Text = "(c)    Standard Deduction (From AY 2019-20)"
        '
        'txtTotalOtherIncome
        '
        Me.txtTotalOtherIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalOtherIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalOtherIncome.Location = New System.Drawing.Point(928, 782)
        Me.txtTotalOtherIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalOtherIncome.Name = "txtTotalOtherIncome"
        Me.txtTotalOtherIncome.ReadOnly = True
        Me.txtTotalOtherIncome.Size = New System.Drawing.Size(126, 24)
        Me.txtTotalOtherIncome.TabIndex = 12
        Me.txtTotalOtherIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(49, 784)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(504, 18)
        Me.Label77.TabIndex = 451
        Me.Label77.Text = "8.        Total amount of other income reported by the employee [7]"
        '
        'sprOtherIncome
        '
        Me.sprOtherIncome.About = "3.0.2004.2005"
        Me.sprOtherIncome.AccessibleDescription = "sprOtherIncome, Sheet1, Row 0, Column 0, "
        Me.sprOtherIncome.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOtherIncome.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprOtherIncome.EditModeReplace = True
        Me.sprOtherIncome.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOtherIncome.Location = New System.Drawing.Point(93, 651)
        Me.sprOtherIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOtherIncome.Name = "sprOtherIncome"
        Me.sprOtherIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOtherIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherIncome_Sheet1})
        Me.sprOtherIncome.Size = New System.Drawing.Size(750, 124)
        Me.sprOtherIncome.TabIndex = 450
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOtherIncome.TextTipAppearance = TipAppearance5
        Me.sprOtherIncome.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOtherIncome.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprOtherIncome_Sheet1
        '
        Me.sprOtherIncome_Sheet1.Reset()
        Me.sprOtherIncome_Sheet1.SheetName = "Sheet1"
        Me.sprOtherIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOtherIncome_Sheet1.ColumnCount = 2
        Me.sprOtherIncome_Sheet1.RowCount = 6
        Me.sprOtherIncome_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherIncome_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income"
        Me.sprOtherIncome_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherIncome_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Rs."
        Me.sprOtherIncome_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherIncome_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        TextCellType1.MaxLength = 500
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprOtherIncome_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprOtherIncome_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprOtherIncome_Sheet1.Columns.Get(0).Label = "Income"
        Me.sprOtherIncome_Sheet1.Columns.Get(0).Width = 386.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9.9999999999999E+13R
        NumberCellType1.MinimumValue = -9.9999999999999E+13R
        Me.sprOtherIncome_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprOtherIncome_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprOtherIncome_Sheet1.Columns.Get(1).Label = "Rs."
        Me.sprOtherIncome_Sheet1.Columns.Get(1).Width = 121.0!
        Me.sprOtherIncome_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprOtherIncome_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprOtherIncome_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherIncome_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprOtherIncome_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherIncome_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprOtherIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtIncomeChargeableToSalary
        '
        Me.txtIncomeChargeableToSalary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeableToSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeChargeableToSalary.Location = New System.Drawing.Point(928, 587)
        Me.txtIncomeChargeableToSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeableToSalary.Name = "txtIncomeChargeableToSalary"
        Me.txtIncomeChargeableToSalary.ReadOnly = True
        Me.txtIncomeChargeableToSalary.Size = New System.Drawing.Size(126, 24)
        Me.txtIncomeChargeableToSalary.TabIndex = 11
        Me.txtIncomeChargeableToSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal16Deduction
        '
        Me.txtTotal16Deduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal16Deduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal16Deduction.Location = New System.Drawing.Point(928, 548)
        Me.txtTotal16Deduction.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal16Deduction.Name = "txtTotal16Deduction"
        Me.txtTotal16Deduction.ReadOnly = True
        Me.txtTotal16Deduction.Size = New System.Drawing.Size(126, 24)
        Me.txtTotal16Deduction.TabIndex = 10
        Me.txtTotal16Deduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(44, 629)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(370, 18)
        Me.Label74.TabIndex = 447
        Me.Label74.Text = "7.        Add: Any other income reported by the employee"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(44, 587)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(483, 18)
        Me.Label75.TabIndex = 446
        Me.Label75.Text = "6.        Income chargeable under the head 'salaries' (3+1(e) - 5)"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(44, 555)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(515, 18)
        Me.Label76.TabIndex = 445
        Me.Label76.Text = "5.        Total amount of deduction under under sectin 16[4a+4b+4c] "
        '
        'txtProfTax
        '
        Me.txtProfTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfTax.Location = New System.Drawing.Point(695, 487)
        Me.txtProfTax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProfTax.Name = "txtProfTax"
        Me.txtProfTax.Size = New System.Drawing.Size(126, 24)
        Me.txtProfTax.TabIndex = 9
        Me.txtProfTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEntertainmentAllowance
        '
        Me.txtEntertainmentAllowance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEntertainmentAllowance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntertainmentAllowance.Location = New System.Drawing.Point(695, 454)
        Me.txtEntertainmentAllowance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEntertainmentAllowance.Name = "txtEntertainmentAllowance"
        Me.txtEntertainmentAllowance.Size = New System.Drawing.Size(126, 24)
        Me.txtEntertainmentAllowance.TabIndex = 8
        Me.txtEntertainmentAllowance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(93, 495)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(174, 18)
        Me.Label71.TabIndex = 442
        Me.Label71.Text = "(b)    Tax on Employment"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(93, 462)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(203, 18)
        Me.Label72.TabIndex = 441
        Me.Label72.Text = "(a)    Entertainment allowance"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(44, 431)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(135, 18)
        Me.Label73.TabIndex = 440
        Me.Label73.Text = "4.         Deductions:"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(44, 401)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(537, 18)
        Me.Label68.TabIndex = 434
        Me.Label68.Text = "3.        Total amount of salary received from current employer [1(d)-2)]"
        '
        'txtDeduction10
        '
        Me.txtDeduction10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeduction10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeduction10.Location = New System.Drawing.Point(928, 255)
        Me.txtDeduction10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeduction10.Name = "txtDeduction10"
        Me.txtDeduction10.ReadOnly = True
        Me.txtDeduction10.Size = New System.Drawing.Size(126, 24)
        Me.txtDeduction10.TabIndex = 4
        Me.txtDeduction10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprSection10
        '
        Me.sprSection10.About = "3.0.2004.2005"
        Me.sprSection10.AccessibleDescription = "sprSection10, Sheet1, Row 0, Column 0, "
        Me.sprSection10.BackColor = System.Drawing.Color.Transparent
        Me.sprSection10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSection10.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSection10.EditModeReplace = True
        Me.sprSection10.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSection10.Location = New System.Drawing.Point(81, 255)
        Me.sprSection10.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSection10.Name = "sprSection10"
        Me.sprSection10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSection10.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSection10_Sheet1})
        Me.sprSection10.Size = New System.Drawing.Size(739, 142)
        Me.sprSection10.TabIndex = 432
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSection10.TextTipAppearance = TipAppearance1
        Me.sprSection10.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSection10.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSection10_Sheet1
        '
        Me.sprSection10_Sheet1.Reset()
        Me.sprSection10_Sheet1.SheetName = "Sheet1"
        Me.sprSection10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSection10_Sheet1.ColumnCount = 2
        Me.sprSection10_Sheet1.RowCount = 5
        Me.sprSection10_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSection10_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Allowance"
        Me.sprSection10_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSection10_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Rs."
        Me.sprSection10_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSection10_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSection10_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        TextCellType25.MaxLength = 500
        TextCellType25.Multiline = True
        TextCellType25.WordWrap = True
        Me.sprSection10_Sheet1.Columns.Get(0).CellType = TextCellType25
        Me.sprSection10_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSection10_Sheet1.Columns.Get(0).Label = "Allowance"
        Me.sprSection10_Sheet1.Columns.Get(0).Width = 373.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 9.9999999999999E+13R
        NumberCellType2.MinimumValue = -9.9999999999999E+13R
        Me.sprSection10_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprSection10_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSection10_Sheet1.Columns.Get(1).Label = "Rs."
        Me.sprSection10_Sheet1.Columns.Get(1).Width = 114.0!
        Me.sprSection10_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSection10_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSection10_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSection10_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSection10_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSection10_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSection10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(44, 226)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(339, 18)
        Me.Label67.TabIndex = 429
        Me.Label67.Text = "2.        Less: Allowance to the extent exempt u/s 10"
        '
        'txtTotalGrossSalary
        '
        Me.txtTotalGrossSalary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalGrossSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalGrossSalary.Location = New System.Drawing.Point(928, 154)
        Me.txtTotalGrossSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalGrossSalary.Name = "txtTotalGrossSalary"
        Me.txtTotalGrossSalary.ReadOnly = True
        Me.txtTotalGrossSalary.Size = New System.Drawing.Size(126, 24)
        Me.txtTotalGrossSalary.TabIndex = 3
        Me.txtTotalGrossSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalaryC
        '
        Me.txtSalaryC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalaryC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalaryC.Location = New System.Drawing.Point(796, 124)
        Me.txtSalaryC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalaryC.Name = "txtSalaryC"
        Me.txtSalaryC.Size = New System.Drawing.Size(126, 24)
        Me.txtSalaryC.TabIndex = 2
        Me.txtSalaryC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalaryB
        '
        Me.txtSalaryB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalaryB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalaryB.Location = New System.Drawing.Point(796, 92)
        Me.txtSalaryB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalaryB.Name = "txtSalaryB"
        Me.txtSalaryB.Size = New System.Drawing.Size(126, 24)
        Me.txtSalaryB.TabIndex = 1
        Me.txtSalaryB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(93, 161)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(75, 18)
        Me.Label62.TabIndex = 422
        Me.Label62.Text = "(d)    Total"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(93, 132)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(608, 18)
        Me.Label63.TabIndex = 421
        Me.Label63.Text = "(c)    Profit in lieu of salary under section 17(3) (as per Form No. 12BA, whereve" & _
    "r applicable)"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(93, 102)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(531, 18)
        Me.Label61.TabIndex = 420
        Me.Label61.Text = "(b)    Value of prequisites u/s 17(2) (as per Form No. 12BA, wherever applicable)"
        '
        'txtSalaryA
        '
        Me.txtSalaryA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalaryA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalaryA.Location = New System.Drawing.Point(796, 62)
        Me.txtSalaryA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalaryA.Name = "txtSalaryA"
        Me.txtSalaryA.Size = New System.Drawing.Size(126, 24)
        Me.txtSalaryA.TabIndex = 0
        Me.txtSalaryA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(93, 73)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(353, 18)
        Me.Label60.TabIndex = 403
        Me.Label60.Text = "(a)    Salary as per provisions contained in sec. 17(1)"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(44, 39)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(139, 18)
        Me.Label54.TabIndex = 397
        Me.Label54.Text = "1.        Gross Salary"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(44, 10)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(472, 18)
        Me.Label53.TabIndex = 396
        Me.Label53.Text = "Details of Salary paid and any other income and tax deducted."
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(963, 11)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(146, 18)
        Me.Label51.TabIndex = 395
        Me.Label51.Text = "Part B (Annexure) "
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.txtOtherChapVIA)
        Me.TabPage5.Controls.Add(Me.txtDeductible80CCE)
        Me.TabPage5.Controls.Add(Me.txtGross80CCE)
        Me.TabPage5.Controls.Add(Me.txtTaxPayableOrRefund)
        Me.TabPage5.Controls.Add(Me.txtTotalTaxDeducted)
        Me.TabPage5.Controls.Add(Me.txtTDSPrevEmployer)
        Me.TabPage5.Controls.Add(Me.txtTaxDeductedCurrEmployer)
        Me.TabPage5.Controls.Add(Me.txtTaxAfterRelief)
        Me.TabPage5.Controls.Add(Me.txtRelief)
        Me.TabPage5.Controls.Add(Me.txtTaxPayble)
        Me.TabPage5.Controls.Add(Me.txtEC)
        Me.TabPage5.Controls.Add(Me.txtSurcharge)
        Me.TabPage5.Controls.Add(Me.txtTaxAfterRebate)
        Me.TabPage5.Controls.Add(Me.txtRebate87A)
        Me.TabPage5.Controls.Add(Me.txtTaxOn11)
        Me.TabPage5.Controls.Add(Me.txtTotIncome)
        Me.TabPage5.Controls.Add(Me.txtAgrDed)
        Me.TabPage5.Controls.Add(Me.Label97)
        Me.TabPage5.Controls.Add(Me.Label98)
        Me.TabPage5.Controls.Add(Me.Label99)
        Me.TabPage5.Controls.Add(Me.Label100)
        Me.TabPage5.Controls.Add(Me.Label92)
        Me.TabPage5.Controls.Add(Me.Label93)
        Me.TabPage5.Controls.Add(Me.Label94)
        Me.TabPage5.Controls.Add(Me.Label95)
        Me.TabPage5.Controls.Add(Me.Label96)
        Me.TabPage5.Controls.Add(Me.Label87)
        Me.TabPage5.Controls.Add(Me.Label88)
        Me.TabPage5.Controls.Add(Me.Label89)
        Me.TabPage5.Controls.Add(Me.Label90)
        Me.TabPage5.Controls.Add(Me.Label91)
        Me.TabPage5.Controls.Add(Me.Label86)
        Me.TabPage5.Controls.Add(Me.sprDeduction)
        Me.TabPage5.Controls.Add(Me.sprInvestment)
        Me.TabPage5.Controls.Add(Me.Label80)
        Me.TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage5.Location = New System.Drawing.Point(4, 29)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1328, 796)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Part-B (II)"
        '
        'txtOtherChapVIA
        '
        Me.txtOtherChapVIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherChapVIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherChapVIA.Location = New System.Drawing.Point(1020, 318)
        Me.txtOtherChapVIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherChapVIA.Name = "txtOtherChapVIA"
        Me.txtOtherChapVIA.ReadOnly = True
        Me.txtOtherChapVIA.Size = New System.Drawing.Size(126, 24)
        Me.txtOtherChapVIA.TabIndex = 2
        Me.txtOtherChapVIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDeductible80CCE
        '
        Me.txtDeductible80CCE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeductible80CCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeductible80CCE.Location = New System.Drawing.Point(869, 202)
        Me.txtDeductible80CCE.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeductible80CCE.Name = "txtDeductible80CCE"
        Me.txtDeductible80CCE.Size = New System.Drawing.Size(126, 24)
        Me.txtDeductible80CCE.TabIndex = 1
        Me.txtDeductible80CCE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGross80CCE
        '
        Me.txtGross80CCE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGross80CCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGross80CCE.Location = New System.Drawing.Point(703, 202)
        Me.txtGross80CCE.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGross80CCE.Name = "txtGross80CCE"
        Me.txtGross80CCE.ReadOnly = True
        Me.txtGross80CCE.Size = New System.Drawing.Size(126, 24)
        Me.txtGross80CCE.TabIndex = 0
        Me.txtGross80CCE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPayableOrRefund
        '
        Me.txtTaxPayableOrRefund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableOrRefund.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableOrRefund.Location = New System.Drawing.Point(981, 756)
        Me.txtTaxPayableOrRefund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPayableOrRefund.Name = "txtTaxPayableOrRefund"
        Me.txtTaxPayableOrRefund.ReadOnly = True
        Me.txtTaxPayableOrRefund.Size = New System.Drawing.Size(126, 24)
        Me.txtTaxPayableOrRefund.TabIndex = 16
        Me.txtTaxPayableOrRefund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalTaxDeducted
        '
        Me.txtTotalTaxDeducted.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxDeducted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxDeducted.Location = New System.Drawing.Point(981, 722)
        Me.txtTotalTaxDeducted.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTaxDeducted.Name = "txtTotalTaxDeducted"
        Me.txtTotalTaxDeducted.ReadOnly = True
        Me.txtTotalTaxDeducted.Size = New System.Drawing.Size(126, 24)
        Me.txtTotalTaxDeducted.TabIndex = 15
        Me.txtTotalTaxDeducted.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTDSPrevEmployer
        '
        Me.txtTDSPrevEmployer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSPrevEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTDSPrevEmployer.Location = New System.Drawing.Point(981, 694)
        Me.txtTDSPrevEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDSPrevEmployer.Name = "txtTDSPrevEmployer"
        Me.txtTDSPrevEmployer.Size = New System.Drawing.Size(126, 24)
        Me.txtTDSPrevEmployer.TabIndex = 14
        Me.txtTDSPrevEmployer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxDeductedCurrEmployer
        '
        Me.txtTaxDeductedCurrEmployer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxDeductedCurrEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxDeductedCurrEmployer.Location = New System.Drawing.Point(981, 666)
        Me.txtTaxDeductedCurrEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxDeductedCurrEmployer.Name = "txtTaxDeductedCurrEmployer"
        Me.txtTaxDeductedCurrEmployer.Size = New System.Drawing.Size(126, 24)
        Me.txtTaxDeductedCurrEmployer.TabIndex = 13
        Me.txtTaxDeductedCurrEmployer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxAfterRelief
        '
        Me.txtTaxAfterRelief.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAfterRelief.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAfterRelief.Location = New System.Drawing.Point(981, 638)
        Me.txtTaxAfterRelief.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAfterRelief.Name = "txtTaxAfterRelief"
        Me.txtTaxAfterRelief.ReadOnly = True
        Me.txtTaxAfterRelief.Size = New System.Drawing.Size(126, 24)
        Me.txtTaxAfterRelief.TabIndex = 12
        Me.txtTaxAfterRelief.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRelief
        '
        Me.txtRelief.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRelief.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelief.Location = New System.Drawing.Point(981, 609)
        Me.txtRelief.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRelief.Name = "txtRelief"
        Me.txtRelief.Size = New System.Drawing.Size(126, 24)
        Me.txtRelief.TabIndex = 11
        Me.txtRelief.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPayble
        '
        Me.txtTaxPayble.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayble.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayble.Location = New System.Drawing.Point(981, 581)
        Me.txtTaxPayble.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPayble.Name = "txtTaxPayble"
        Me.txtTaxPayble.ReadOnly = True
        Me.txtTaxPayble.Size = New System.Drawing.Size(126, 24)
        Me.txtTaxPayble.TabIndex = 10
        Me.txtTaxPayble.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEC
        '
        Me.txtEC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEC.Location = New System.Drawing.Point(981, 553)
        Me.txtEC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEC.Name = "txtEC"
        Me.txtEC.ReadOnly = True
        Me.txtEC.Size = New System.Drawing.Size(126, 24)
        Me.txtEC.TabIndex = 9
        Me.txtEC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSurcharge
        '
        Me.txtSurcharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSurcharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSurcharge.Location = New System.Drawing.Point(981, 524)
        Me.txtSurcharge.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.txtSurcharge.Size = New System.Drawing.Size(126, 24)
        Me.txtSurcharge.TabIndex = 8
        Me.txtSurcharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxAfterRebate
        '
        Me.txtTaxAfterRebate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAfterRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAfterRebate.Location = New System.Drawing.Point(981, 496)
        Me.txtTaxAfterRebate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAfterRebate.Name = "txtTaxAfterRebate"
        Me.txtTaxAfterRebate.ReadOnly = True
        Me.txtTaxAfterRebate.Size = New System.Drawing.Size(126, 24)
        Me.txtTaxAfterRebate.TabIndex = 7
        Me.txtTaxAfterRebate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRebate87A
        '
        Me.txtRebate87A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRebate87A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRebate87A.Location = New System.Drawing.Point(981, 468)
        Me.txtRebate87A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRebate87A.Name = "txtRebate87A"
        Me.txtRebate87A.Size = New System.Drawing.Size(126, 24)
        Me.txtRebate87A.TabIndex = 6
        Me.txtRebate87A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxOn11
        '
        Me.txtTaxOn11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxOn11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxOn11.Location = New System.Drawing.Point(981, 439)
        Me.txtTaxOn11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxOn11.Name = "txtTaxOn11"
        Me.txtTaxOn11.Size = New System.Drawing.Size(126, 24)
        Me.txtTaxOn11.TabIndex = 5
        Me.txtTaxOn11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotIncome
        '
        Me.txtTotIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotIncome.Location = New System.Drawing.Point(981, 411)
        Me.txtTotIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotIncome.Name = "txtTotIncome"
        Me.txtTotIncome.ReadOnly = True
        Me.txtTotIncome.Size = New System.Drawing.Size(126, 24)
        Me.txtTotIncome.TabIndex = 4
        Me.txtTotIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAgrDed
        '
        Me.txtAgrDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgrDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgrDed.Location = New System.Drawing.Point(981, 383)
        Me.txtAgrDed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgrDed.Name = "txtAgrDed"
        Me.txtAgrDed.ReadOnly = True
        Me.txtAgrDed.Size = New System.Drawing.Size(126, 24)
        Me.txtAgrDed.TabIndex = 3
        Me.txtAgrDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(31, 754)
        Me.Label97.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(336, 18)
        Me.Label97.TabIndex = 479
        Me.Label97.Text = "22.        Balance Tax payable / Refund  (19 - 20(iii))"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(81, 721)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(163, 18)
        Me.Label98.TabIndex = 478
        Me.Label98.Text = "(iii)  Total Tax Deducted"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(83, 693)
        Me.Label99.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(289, 18)
        Me.Label99.TabIndex = 477
        Me.Label99.Text = "(ii)  Tax Deducted by Previous Employer(s)"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(32, 665)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(463, 18)
        Me.Label100.TabIndex = 476
        Me.Label100.Text = "21.        (i)  Tax Deducted by Current Employer as per Annexure-A && B"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(31, 636)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(234, 18)
        Me.Label92.TabIndex = 475
        Me.Label92.Text = "20.         Tax payable (18 - 19)"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(32, 608)
        Me.Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(354, 18)
        Me.Label93.TabIndex = 474
        Me.Label93.Text = "19.         Less: Relief under section 89 (attach details)"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(32, 580)
        Me.Label94.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(282, 18)
        Me.Label94.TabIndex = 473
        Me.Label94.Text = "18.         Tax Payable (13+16+17-14)"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(32, 551)
        Me.Label95.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(449, 18)
        Me.Label95.TabIndex = 472
        Me.Label95.Text = "17.         Education cess @ 3% (on tax computed at S. No. 14 + 15)"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(31, 523)
        Me.Label96.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(169, 18)
        Me.Label96.TabIndex = 471
        Me.Label96.Text = "16.        Surcharge on 14"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(32, 496)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(222, 18)
        Me.Label87.TabIndex = 470
        Me.Label87.Text = "15.        Tax After Rebate u/s 87A"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(32, 466)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(164, 18)
        Me.Label88.TabIndex = 469
        Me.Label88.Text = "14.         Rebate u/s 87A"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(32, 438)
        Me.Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(199, 18)
        Me.Label89.TabIndex = 468
        Me.Label89.Text = "13.         Tax on Total Income"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(32, 410)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(234, 18)
        Me.Label90.TabIndex = 467
        Me.Label90.Text = "12.         Total Income ( 9-11 )"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(32, 382)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(398, 18)
        Me.Label91.TabIndex = 466
        Me.Label91.Text = "11.         Aggregate of deductible amount under Chapter VI-A"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(51, 225)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(455, 18)
        Me.Label86.TabIndex = 465
        Me.Label86.Text = "(B)    Other sections (e.g. 80E, 80G, 80TTA etc.) under Chapter VI-A."
        '
        'sprDeduction
        '
        Me.sprDeduction.About = "3.0.2004.2005"
        Me.sprDeduction.AccessibleDescription = "sprDeduction, Sheet1, Row 0, Column 0, "
        Me.sprDeduction.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeduction.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeduction.EditModeReplace = True
        Me.sprDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDeduction.Location = New System.Drawing.Point(55, 247)
        Me.sprDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction.Size = New System.Drawing.Size(957, 115)
        Me.sprDeduction.TabIndex = 463
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeduction.TextTipAppearance = TipAppearance2
        Me.sprDeduction.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDeduction.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDeduction_Sheet1
        '
        Me.sprDeduction_Sheet1.Reset()
        Me.sprDeduction_Sheet1.SheetName = "Sheet1"
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeduction_Sheet1.ColumnCount = 5
        Me.sprDeduction_Sheet1.RowCount = 5
        Me.sprDeduction_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deduction For"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Sections"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Gross Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Qualifying Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Deductible Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeduction_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.ItemData = New String() {"80CCG", "80D", "80DD", "80DDB", "80E", "80EE", "80G", "80GG", "80GGA", "80GGB", "80GGC", "80IA", "80IAB", "80IB", "80IBA", "80IC", "80ID", "80JJA", "80L", "80P", "80PA", "80QQB", "80RRB", "80TTA", "80TTB", _
                "80U"}
        ComboBoxCellType2.Items = New String() {"80CCG - Investment made under any equity saving scheme", "80D - Mediclaim Insurance Premium", "80DD - Maintenance & Treatment of Handicapped Dependent", "80DDB - Medical Treatment of Specified Disease", "80E - Interest on Loan tak" & _
                "en for Higher Education", "80EE - Deduction in respect of interest on loan taken for residential properties", "80G - Donations to Certain Funds, Charitable Institutions", "80GG - Rent Paid for Residential Accomodtion", "80GGA - Donations for Scientific Re" & _
                "search or Rural Development", "80GGB - Deduction in respect of contributions given to political parties by companies.", "80GGC - Deduction in respect of contributions given to political parties by any Pe" & _
                "rson.", "80IA - Profits from industrial undertakings engaged in Infrastructure development, etc", "80IAB- Deduction in respect of profit and gains by an undertaking or enterpr" & _
                "ise engaged in development of Special  Economic Zone", "80IB - Profits from industrial undertakings other than Infrastructure development", "80IBA -Deductions in respect of profits and gains from Housing projects", "80IC - Dedu" & _
                "ction in respect of certain undertakings in Himachal Pradesh, Sikkim, Uttaranchal and North-Eastern States", "80ID- Deduction in respect of profit and gains from business " & _
                "of hotels/convention centres in NCR area", "80JJA - Deduction in Respect of Profit and Gain from Business of collecting and Processing of bio-degradable waste", "80JJAA - Deduction for additional wages", "80L - Interest on Investments & Depos" & _
                "ites", "80P - Deduction in Respect of Income of Co-Operative Society", "80PA - Deduction in respect of certain income of producer companies", "80QQB - Royalty income of aurthors of books other than text books", "80RRB - Royalty on patents", _
                "80TTA - Interest on deposites in Saving account.", "80TTB - Interest on deposites in case of senior citizen", "80U - Permanent Physical Disability"}
        ComboBoxCellType2.ListWidth = 0
        Me.sprDeduction_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprDeduction_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDeduction_Sheet1.Columns.Get(0).Label = "Deduction For"
        Me.sprDeduction_Sheet1.Columns.Get(0).Width = 306.0!
        TextCellType26.MaxLength = 500
        TextCellType26.Multiline = True
        TextCellType26.WordWrap = True
        Me.sprDeduction_Sheet1.Columns.Get(1).CellType = TextCellType26
        Me.sprDeduction_Sheet1.Columns.Get(1).Label = "Sections"
        Me.sprDeduction_Sheet1.Columns.Get(1).Width = 103.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 9.9999999999999E+13R
        NumberCellType3.MinimumValue = -9999999999999.0R
        Me.sprDeduction_Sheet1.Columns.Get(2).CellType = NumberCellType3
        Me.sprDeduction_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprDeduction_Sheet1.Columns.Get(2).Label = "Gross Amount"
        Me.sprDeduction_Sheet1.Columns.Get(2).Width = 82.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 9.9999999999999E+13R
        NumberCellType4.MinimumValue = -9999999999999.0R
        Me.sprDeduction_Sheet1.Columns.Get(3).CellType = NumberCellType4
        Me.sprDeduction_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprDeduction_Sheet1.Columns.Get(3).Label = "Qualifying Amount"
        Me.sprDeduction_Sheet1.Columns.Get(3).Width = 81.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 9.9999999999999E+13R
        NumberCellType7.MinimumValue = -9999999999999.0R
        Me.sprDeduction_Sheet1.Columns.Get(4).CellType = NumberCellType7
        Me.sprDeduction_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprDeduction_Sheet1.Columns.Get(4).Label = "Deductible Amount"
        Me.sprDeduction_Sheet1.Columns.Get(4).Width = 82.0!
        Me.sprDeduction_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeduction_Sheet1.SheetCornerStyle.BackColor = System.Drawing.SystemColors.Control
        Me.sprDeduction_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprInvestment
        '
        Me.sprInvestment.About = "3.0.2004.2005"
        Me.sprInvestment.AccessibleDescription = "sprInvestment, Sheet1, Row 0, Column 0, "
        Me.sprInvestment.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprInvestment.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprInvestment.EditModeReplace = True
        Me.sprInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprInvestment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprInvestment.Location = New System.Drawing.Point(56, 43)
        Me.sprInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.sprInvestment.Name = "sprInvestment"
        Me.sprInvestment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInvestment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInvestment_Sheet1})
        Me.sprInvestment.Size = New System.Drawing.Size(982, 152)
        Me.sprInvestment.TabIndex = 462
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInvestment.TextTipAppearance = TipAppearance6
        Me.sprInvestment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprInvestment.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprInvestment_Sheet1
        '
        Me.sprInvestment_Sheet1.Reset()
        Me.sprInvestment_Sheet1.SheetName = "Sheet1"
        Me.sprInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInvestment_Sheet1.ColumnCount = 4
        Me.sprInvestment_Sheet1.RowCount = 5
        Me.sprInvestment_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Investments"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Sections"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Gross Amount"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Deductible Amount"
        Me.sprInvestment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInvestment_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.ItemData = New String() {"80CCE", "80CCC", "80CCD(1)", "80CCD(2)", "80CCD1B"}
        ComboBoxCellType1.Items = New String() {"80C - Investments and Deposits", "80CCC - Contribution to Pension Funds", "80CCD(1) - Employees Contribution to New Pension Scheme", "80CCD(2) - Employer Contribution to New Pension Scheme", "80CCD1B - Contribution to NP" & _
                "S by Individual"}
        Me.sprInvestment_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprInvestment_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInvestment_Sheet1.Columns.Get(0).Label = "Investments"
        Me.sprInvestment_Sheet1.Columns.Get(0).Width = 339.0!
        TextCellType6.MaxLength = 500
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprInvestment_Sheet1.Columns.Get(1).CellType = TextCellType6
        Me.sprInvestment_Sheet1.Columns.Get(1).Label = "Sections"
        Me.sprInvestment_Sheet1.Columns.Get(1).Width = 105.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 9.9999999999999E+13R
        NumberCellType8.MinimumValue = -9.9999999999999E+13R
        Me.sprInvestment_Sheet1.Columns.Get(2).CellType = NumberCellType8
        Me.sprInvestment_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInvestment_Sheet1.Columns.Get(2).Label = "Gross Amount"
        Me.sprInvestment_Sheet1.Columns.Get(2).Width = 114.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 9.9999999999999E+13R
        NumberCellType9.MinimumValue = -9.9999999999999E+13R
        Me.sprInvestment_Sheet1.Columns.Get(3).CellType = NumberCellType9
        Me.sprInvestment_Sheet1.Columns.Get(3).Label = "Deductible Amount"
        Me.sprInvestment_Sheet1.Columns.Get(3).Width = 119.0!
        Me.sprInvestment_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprInvestment_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprInvestment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprInvestment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprInvestment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.SystemColors.Control
        Me.sprInvestment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(33, 16)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(533, 18)
        Me.Label80.TabIndex = 460
        Me.Label80.Text = "10.         Deduction under Chapter VI A    (A)    sections 80C, 80CCC and 80CC" & _
    "D"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.tab16)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 47)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1336, 829)
        Me.Panel2.TabIndex = 117
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmForm16
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1336, 876)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmForm16"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT -  Form 16"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picCrystal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPdf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.updwnTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.updwnLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab16.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.grbDeductorMaster.ResumeLayout(False)
        CType(Me.sprReceiptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprReceiptDetail_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.sprAnnexureII, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprAnnexureII_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAnnexureI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAnnexureI_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.sprOtherIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOtherIncome_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSection10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSection10_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInvestment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInvestment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
