Partial Class frmITR1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR1))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSaveToComputation = New System.Windows.Forms.Button()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.lblChrome = New System.Windows.Forms.Label()
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.picValidateXML = New System.Windows.Forms.PictureBox()
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.PicValidateData = New System.Windows.Forms.PictureBox()
        Me.PicUploadReturn = New System.Windows.Forms.PictureBox()
        Me.PicImportXML = New System.Windows.Forms.PictureBox()
        Me.PicGenerateXML = New System.Windows.Forms.PictureBox()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.PicSave = New System.Windows.Forms.PictureBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ITRTab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.txtAadharId = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.txtNoticeNumber = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.lblAdhar = New System.Windows.Forms.Label()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mskSpousePAN = New System.Windows.Forms.MaskedTextBox()
        Me.txtPAN = New System.Windows.Forms.MaskedTextBox()
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboEmployerCategory = New System.Windows.Forms.ComboBox()
        Me.txtIntermediaryCity = New System.Windows.Forms.TextBox()
        Me.txtIntemediaryName = New System.Windows.Forms.TextBox()
        Me.chkERI = New System.Windows.Forms.CheckBox()
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.cboPCivilCode = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboReturnType = New System.Windows.Forms.ComboBox()
        Me.txtRetDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtAcknowNo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMobileNo1 = New System.Windows.Forms.TextBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.mskDOB = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtMiddleName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.txtTotal80DDeduction = New System.Windows.Forms.TextBox()
        Me.txt80DMedical = New System.Windows.Forms.TextBox()
        Me.txt80DPreventive = New System.Windows.Forms.TextBox()
        Me.txt80DHealth = New System.Windows.Forms.TextBox()
        Me.cbo80DPreventive = New System.Windows.Forms.ComboBox()
        Me.cbo80DMedical = New System.Windows.Forms.ComboBox()
        Me.cbo80DHealth = New System.Windows.Forms.ComboBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSalLieu = New System.Windows.Forms.TextBox()
        Me.txtHPMuncipal = New System.Windows.Forms.TextBox()
        Me.txtHPAnnu = New System.Windows.Forms.TextBox()
        Me.txtHP30 = New System.Windows.Forms.TextBox()
        Me.txtHpInterest = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtSalAllow = New System.Windows.Forms.TextBox()
        Me.txtSalPer = New System.Windows.Forms.TextBox()
        Me.txtSalDed = New System.Windows.Forms.TextBox()
        Me.txtHPRent = New System.Windows.Forms.TextBox()
        Me.txtSal = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDeduction = New System.Windows.Forms.TextBox()
        Me.cboHPType = New System.Windows.Forms.ComboBox()
        Me.txtTotalIncome = New System.Windows.Forms.TextBox()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherIncome = New System.Windows.Forms.TextBox()
        Me.txtHouseIncome = New System.Windows.Forms.TextBox()
        Me.txtSalIncome = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.txtExemptOth = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtExempt38 = New System.Windows.Forms.TextBox()
        Me.lblExempt = New System.Windows.Forms.Label()
        Me.sprExemptIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprExemptIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtExmtAgri = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtExempt34 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtInterest234F = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtInterest234A = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtTotTxplsIntrst = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtInterest234B = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtTotIntrstPayable = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtInterest234C = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtBalanceTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableAfterRebate = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtRelief89 = New System.Windows.Forms.TextBox()
        Me.txt87A = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtTaxPayableIncome = New System.Windows.Forms.TextBox()
        Me.txtTaxPlusSCEduCess = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtEducationCess = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtbankAccountNumber = New System.Windows.Forms.TextBox()
        Me.txtIFSCCODE = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxPaid = New System.Windows.Forms.TextBox()
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtTDS26QC = New System.Windows.Forms.TextBox()
        Me.sprTDS26QC = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotTaxDeductedFrmSal = New System.Windows.Forms.TextBox()
        Me.txtTotAdvTxAmt = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.sprTxPayment = New FarPoint.Win.Spread.FpSpread()
        Me.sprTxPayment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotAmtClaimed = New System.Windows.Forms.TextBox()
        Me.txtTotTaxDctdOthThanSal = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.sprTDS16AB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16AB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cboCapacity = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.sprPreviewTDS = New FarPoint.Win.Spread.FpSpread()
        Me.sprPreviewTDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtVerificationPAN = New System.Windows.Forms.MaskedTextBox()
        Me.txtTRPAmount = New System.Windows.Forms.TextBox()
        Me.txtNameOfTRP = New System.Windows.Forms.TextBox()
        Me.txtTRPIDNo = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtFormPlace = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtAssessmentYear = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTotEligibleDonat80G = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationD = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationC = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationB = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationA = New System.Windows.Forms.TextBox()
        Me.txtTotalDonat80G = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationD = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationC = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationB = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationA = New System.Windows.Forms.TextBox()
        Me.spr80GD = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GC = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GB = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PicDSC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picValidateXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFillFrmComputation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNonEReturnAckno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicValidateData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicUploadReturn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImportXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGenerateXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ITRTab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuOption.SuspendLayout()
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.sprExemptIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExemptIncome_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.sprSchBA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchBA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.sprTDS26QC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTDS26QC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTCS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTCS_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTxPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTxPayment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTDS16A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTDS16A_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTDS16AB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTDS16AB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.sprPreviewTDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPreviewTDS_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.spr80GD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnSaveToComputation)
        Me.Panel1.Controls.Add(Me.Label93)
        Me.Panel1.Controls.Add(Me.lblChrome)
        Me.Panel1.Controls.Add(Me.lblDITLogin)
        Me.Panel1.Controls.Add(Me.Label287)
        Me.Panel1.Controls.Add(Me.Label286)
        Me.Panel1.Controls.Add(Me.lblDSCUseManual)
        Me.Panel1.Controls.Add(Me.PicDSC)
        Me.Panel1.Controls.Add(Me.btnNext)
        Me.Panel1.Controls.Add(Me.btnPrev)
        Me.Panel1.Controls.Add(Me.Label92)
        Me.Panel1.Controls.Add(Me.Label289)
        Me.Panel1.Controls.Add(Me.Label285)
        Me.Panel1.Controls.Add(Me.Label284)
        Me.Panel1.Controls.Add(Me.Label283)
        Me.Panel1.Controls.Add(Me.Label282)
        Me.Panel1.Controls.Add(Me.Label281)
        Me.Panel1.Controls.Add(Me.Label280)
        Me.Panel1.Controls.Add(Me.Label279)
        Me.Panel1.Controls.Add(Me.picValidateXML)
        Me.Panel1.Controls.Add(Me.PicPrint)
        Me.Panel1.Controls.Add(Me.PicFillFrmComputation)
        Me.Panel1.Controls.Add(Me.PicNonEReturnAckno)
        Me.Panel1.Controls.Add(Me.PicValidateData)
        Me.Panel1.Controls.Add(Me.PicUploadReturn)
        Me.Panel1.Controls.Add(Me.PicImportXML)
        Me.Panel1.Controls.Add(Me.PicGenerateXML)
        Me.Panel1.Controls.Add(Me.PicPreview)
        Me.Panel1.Controls.Add(Me.PicSave)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Controls.Add(Me.lblFillFrom)
        Me.Panel1.Controls.Add(Me.txtAY)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 71)
        Me.Panel1.TabIndex = 0
        '
        'btnSaveToComputation
        '
        Me.btnSaveToComputation.Location = New System.Drawing.Point(973, 8)
        Me.btnSaveToComputation.Name = "btnSaveToComputation"
        Me.btnSaveToComputation.Size = New System.Drawing.Size(39, 23)
        Me.btnSaveToComputation.TabIndex = 200
        Me.btnSaveToComputation.Text = "....."
        Me.ToolTip1.SetToolTip(Me.btnSaveToComputation, "Click here to Save Data in Computation.")
        Me.btnSaveToComputation.UseVisualStyleBackColor = True
        Me.btnSaveToComputation.Visible = False
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(669, 36)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(68, 29)
        Me.Label93.TabIndex = 166
        Me.Label93.Text = "DSC Utility  [ F12]"
        '
        'lblChrome
        '
        Me.lblChrome.AutoSize = True
        Me.lblChrome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChrome.ForeColor = System.Drawing.Color.Blue
        Me.lblChrome.Location = New System.Drawing.Point(836, 36)
        Me.lblChrome.Name = "lblChrome"
        Me.lblChrome.Size = New System.Drawing.Size(166, 16)
        Me.lblChrome.TabIndex = 199
        Me.lblChrome.Text = "Upload ITR by Chrome"
        Me.ToolTip1.SetToolTip(Me.lblChrome, "Login Income Tax Website from Google Chrome")
        '
        'lblDITLogin
        '
        Me.lblDITLogin.AutoSize = True
        Me.lblDITLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDITLogin.ForeColor = System.Drawing.Color.Blue
        Me.lblDITLogin.Location = New System.Drawing.Point(741, 36)
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.lblDITLogin.Size = New System.Drawing.Size(88, 16)
        Me.lblDITLogin.TabIndex = 168
        Me.lblDITLogin.Text = "Upload ITR"
        Me.ToolTip1.SetToolTip(Me.lblDITLogin, "Login Income Tax Website from GalreRen Webbrowser")
        '
        'Label287
        '
        Me.Label287.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label287.Location = New System.Drawing.Point(607, 36)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(70, 29)
        Me.Label287.TabIndex = 134
        Me.Label287.Text = "Upload  ITR [F11]"
        Me.ToolTip1.SetToolTip(Me.Label287, "Login to Department of Income Tax and Upload Return")
        '
        'Label286
        '
        Me.Label286.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label286.Location = New System.Drawing.Point(550, 36)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(61, 29)
        Me.Label286.TabIndex = 133
        Me.Label286.Text = "  Import" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "XML[F10]"
        '
        'lblDSCUseManual
        '
        Me.lblDSCUseManual.AutoSize = True
        Me.lblDSCUseManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSCUseManual.ForeColor = System.Drawing.Color.Blue
        Me.lblDSCUseManual.Location = New System.Drawing.Point(836, 11)
        Me.lblDSCUseManual.Name = "lblDSCUseManual"
        Me.lblDSCUseManual.Size = New System.Drawing.Size(130, 16)
        Me.lblDSCUseManual.TabIndex = 167
        Me.lblDSCUseManual.Text = "DSC User Manual"
        Me.ToolTip1.SetToolTip(Me.lblDSCUseManual, "DSC Management Utility User Manual")
        '
        'PicDSC
        '
        Me.PicDSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicDSC.Image = My.Resources.Resources.DSC
        Me.PicDSC.Location = New System.Drawing.Point(681, 2)
        Me.PicDSC.Name = "PicDSC"
        Me.PicDSC.Size = New System.Drawing.Size(35, 31)
        Me.PicDSC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicDSC.TabIndex = 165
        Me.PicDSC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicDSC, "DSC Management Utility")
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Location = New System.Drawing.Point(778, 8)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(39, 21)
        Me.btnNext.TabIndex = 164
        Me.btnNext.Text = ">>Next>>"
        Me.ToolTip1.SetToolTip(Me.btnNext, "Next Schedule")
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrev.Location = New System.Drawing.Point(741, 8)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(38, 21)
        Me.btnPrev.TabIndex = 163
        Me.btnPrev.Text = "<<Previous<<"
        Me.ToolTip1.SetToolTip(Me.btnPrev, "Previous Schedule")
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Blue
        Me.Label92.Location = New System.Drawing.Point(9, 47)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(118, 16)
        Me.Label92.TabIndex = 162
        Me.Label92.Text = "Validation Rule "
        Me.ToolTip1.SetToolTip(Me.Label92, "Click here to see validation rules given by DIT")
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label289.Location = New System.Drawing.Point(310, 36)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(56, 26)
        Me.Label289.TabIndex = 135
        Me.Label289.Text = "Non-Ack" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   [F5]"
        '
        'Label285
        '
        Me.Label285.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label285.Location = New System.Drawing.Point(513, 36)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(33, 28)
        Me.Label285.TabIndex = 132
        Me.Label285.Text = "Print" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " [F9]"
        Me.Label285.Visible = False
        '
        'Label284
        '
        Me.Label284.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label284.Location = New System.Drawing.Point(404, 36)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(55, 26)
        Me.Label284.TabIndex = 131
        Me.Label284.Text = "Validate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "XML[F7]"
        '
        'Label283
        '
        Me.Label283.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label283.Location = New System.Drawing.Point(460, 36)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(52, 28)
        Me.Label283.TabIndex = 130
        Me.Label283.Text = "Preview" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   [F8]"
        '
        'Label282
        '
        Me.Label282.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label282.Location = New System.Drawing.Point(368, 36)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(33, 29)
        Me.Label282.TabIndex = 129
        Me.Label282.Text = "XML" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[F6]"
        '
        'Label281
        '
        Me.Label281.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label281.Location = New System.Drawing.Point(253, 36)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(61, 27)
        Me.Label281.TabIndex = 128
        Me.Label281.Text = "Validate Data [F4]"
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label280.Location = New System.Drawing.Point(178, 36)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(29, 26)
        Me.Label280.TabIndex = 127
        Me.Label280.Text = "Fill " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[F2]"
        '
        'Label279
        '
        Me.Label279.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label279.Location = New System.Drawing.Point(216, 36)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(36, 28)
        Me.Label279.TabIndex = 126
        Me.Label279.Text = "Save [F3]"
        '
        'picValidateXML
        '
        Me.picValidateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picValidateXML.Image = CType(resources.GetObject("picValidateXML.Image"), System.Drawing.Image)
        Me.picValidateXML.Location = New System.Drawing.Point(413, 2)
        Me.picValidateXML.Name = "picValidateXML"
        Me.picValidateXML.Size = New System.Drawing.Size(35, 31)
        Me.picValidateXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picValidateXML.TabIndex = 125
        Me.picValidateXML.TabStop = False
        '
        'PicPrint
        '
        Me.PicPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPrint.Image = CType(resources.GetObject("PicPrint.Image"), System.Drawing.Image)
        Me.PicPrint.Location = New System.Drawing.Point(514, 2)
        Me.PicPrint.Name = "PicPrint"
        Me.PicPrint.Size = New System.Drawing.Size(35, 31)
        Me.PicPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPrint.TabIndex = 124
        Me.PicPrint.TabStop = False
        Me.PicPrint.Visible = False
        '
        'PicFillFrmComputation
        '
        Me.PicFillFrmComputation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicFillFrmComputation.Image = CType(resources.GetObject("PicFillFrmComputation.Image"), System.Drawing.Image)
        Me.PicFillFrmComputation.Location = New System.Drawing.Point(177, 2)
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicFillFrmComputation.Size = New System.Drawing.Size(35, 31)
        Me.PicFillFrmComputation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicFillFrmComputation.TabIndex = 123
        Me.PicFillFrmComputation.TabStop = False
        '
        'PicNonEReturnAckno
        '
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNonEReturnAckno.Image = CType(resources.GetObject("PicNonEReturnAckno.Image"), System.Drawing.Image)
        Me.PicNonEReturnAckno.Location = New System.Drawing.Point(316, 2)
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.PicNonEReturnAckno.Size = New System.Drawing.Size(35, 31)
        Me.PicNonEReturnAckno.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicNonEReturnAckno.TabIndex = 121
        Me.PicNonEReturnAckno.TabStop = False
        '
        'PicValidateData
        '
        Me.PicValidateData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicValidateData.Image = CType(resources.GetObject("PicValidateData.Image"), System.Drawing.Image)
        Me.PicValidateData.Location = New System.Drawing.Point(267, 2)
        Me.PicValidateData.Name = "PicValidateData"
        Me.PicValidateData.Size = New System.Drawing.Size(35, 31)
        Me.PicValidateData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicValidateData.TabIndex = 120
        Me.PicValidateData.TabStop = False
        '
        'PicUploadReturn
        '
        Me.PicUploadReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicUploadReturn.Image = CType(resources.GetObject("PicUploadReturn.Image"), System.Drawing.Image)
        Me.PicUploadReturn.Location = New System.Drawing.Point(616, 2)
        Me.PicUploadReturn.Name = "PicUploadReturn"
        Me.PicUploadReturn.Size = New System.Drawing.Size(35, 31)
        Me.PicUploadReturn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicUploadReturn.TabIndex = 119
        Me.PicUploadReturn.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicUploadReturn, "Login Income Tax Website from Internet Explorer")
        '
        'PicImportXML
        '
        Me.PicImportXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicImportXML.Image = CType(resources.GetObject("PicImportXML.Image"), System.Drawing.Image)
        Me.PicImportXML.Location = New System.Drawing.Point(561, 2)
        Me.PicImportXML.Name = "PicImportXML"
        Me.PicImportXML.Size = New System.Drawing.Size(35, 31)
        Me.PicImportXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicImportXML.TabIndex = 118
        Me.PicImportXML.TabStop = False
        '
        'PicGenerateXML
        '
        Me.PicGenerateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicGenerateXML.Image = CType(resources.GetObject("PicGenerateXML.Image"), System.Drawing.Image)
        Me.PicGenerateXML.Location = New System.Drawing.Point(368, 2)
        Me.PicGenerateXML.Name = "PicGenerateXML"
        Me.PicGenerateXML.Size = New System.Drawing.Size(33, 31)
        Me.PicGenerateXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicGenerateXML.TabIndex = 117
        Me.PicGenerateXML.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicGenerateXML, "Generate XML for e-Return")
        '
        'PicPreview
        '
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPreview.Image = CType(resources.GetObject("PicPreview.Image"), System.Drawing.Image)
        Me.PicPreview.Location = New System.Drawing.Point(469, 2)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.Size = New System.Drawing.Size(35, 31)
        Me.PicPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPreview.TabIndex = 116
        Me.PicPreview.TabStop = False
        '
        'PicSave
        '
        Me.PicSave.BackgroundImage = My.Resources.Resources._2_Save
        Me.PicSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicSave.Location = New System.Drawing.Point(218, 2)
        Me.PicSave.Name = "PicSave"
        Me.PicSave.Size = New System.Drawing.Size(35, 31)
        Me.PicSave.TabIndex = 115
        Me.PicSave.TabStop = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Maroon
        Me.Label61.Location = New System.Drawing.Point(56, 5)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(36, 16)
        Me.Label61.TabIndex = 88
        Me.Label61.Text = "A.Y."
        '
        'lblFillFrom
        '
        Me.lblFillFrom.AutoSize = True
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.Location = New System.Drawing.Point(9, 28)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(176, 16)
        Me.lblFillFrom.TabIndex = 25
        Me.lblFillFrom.Text = "Filled From Computation"
        '
        'txtAY
        '
        Me.txtAY.BackColor = System.Drawing.SystemColors.Window
        Me.txtAY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAY.ForeColor = System.Drawing.Color.Maroon
        Me.txtAY.Location = New System.Drawing.Point(97, 5)
        Me.txtAY.Name = "txtAY"
        Me.txtAY.ReadOnly = True
        Me.txtAY.Size = New System.Drawing.Size(61, 15)
        Me.txtAY.TabIndex = 17
        Me.txtAY.Text = "2018-19"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(9, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "ITR-1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 71)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 642)
        Me.Panel2.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ITRTab)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1016, 642)
        Me.Panel4.TabIndex = 2
        '
        'ITRTab
        '
        Me.ITRTab.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.ITRTab.Controls.Add(Me.TabPage1)
        Me.ITRTab.Controls.Add(Me.TabPage2)
        Me.ITRTab.Controls.Add(Me.TabPage8)
        Me.ITRTab.Controls.Add(Me.TabPage3)
        Me.ITRTab.Controls.Add(Me.TabPage4)
        Me.ITRTab.Controls.Add(Me.TabPage5)
        Me.ITRTab.Controls.Add(Me.TabPage6)
        Me.ITRTab.Controls.Add(Me.TabPage7)
        Me.ITRTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ITRTab.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.ITRTab.ItemSize = New System.Drawing.Size(30, 120)
        Me.ITRTab.Location = New System.Drawing.Point(0, 0)
        Me.ITRTab.Multiline = True
        Me.ITRTab.Name = "ITRTab"
        Me.ITRTab.SelectedIndex = 0
        Me.ITRTab.Size = New System.Drawing.Size(1016, 642)
        Me.ITRTab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.ITRTab.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.cboReturnType)
        Me.TabPage1.Controls.Add(Me.lblHeader)
        Me.TabPage1.Controls.Add(Me.txtAadharId)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Controls.Add(Me.txtNoticeNumber)
        Me.TabPage1.Controls.Add(Me.Label75)
        Me.TabPage1.Controls.Add(Me.lblAdhar)
        Me.TabPage1.Controls.Add(Me.txtAadharNo)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.mskSpousePAN)
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.TabPage1.Controls.Add(Me.mskNoticeDate)
        Me.TabPage1.Controls.Add(Me.Label86)
        Me.TabPage1.Controls.Add(Me.Label79)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.cboEmployerCategory)
        Me.TabPage1.Controls.Add(Me.txtIntermediaryCity)
        Me.TabPage1.Controls.Add(Me.txtIntemediaryName)
        Me.TabPage1.Controls.Add(Me.chkERI)
        Me.TabPage1.Controls.Add(Me.cboReturnCode)
        Me.TabPage1.Controls.Add(Me.cboPCivilCode)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.txtRetDate)
        Me.TabPage1.Controls.Add(Me.txtAcknowNo)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.txtMobileNo1)
        Me.TabPage1.Controls.Add(Me.cboState)
        Me.TabPage1.Controls.Add(Me.txtAddress4)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Me.txtPIN)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.TabPage1.Controls.Add(Me.txtAddress3)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.mskDOB)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtLastName)
        Me.TabPage1.Controls.Add(Me.txtMiddleName)
        Me.TabPage1.Controls.Add(Me.txtFirstName)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabPage1.Location = New System.Drawing.Point(124, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(888, 634)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Personal Details        "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Maroon
        Me.lblHeader.Location = New System.Drawing.Point(6, 3)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(872, 55)
        Me.lblHeader.TabIndex = 79
        Me.lblHeader.Text = "[For individuals being a resident other than not ordinarily resident having Incom" &
    "e from Salaries, one house property, other sources (Interest etc.) and having to" &
    "tal income upto Rs.50 lakh]"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAadharId
        '
        Me.txtAadharId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAadharId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAadharId.Location = New System.Drawing.Point(621, 256)
        Me.txtAadharId.MaxLength = 30
        Me.txtAadharId.Name = "txtAadharId"
        Me.txtAadharId.Size = New System.Drawing.Size(221, 20)
        Me.txtAadharId.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAadharId, resources.GetString("txtAadharId.ToolTip"))
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(443, 259)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(146, 14)
        Me.Label98.TabIndex = 76
        Me.Label98.Text = "Aadhaar Enrolment Id"
        '
        'txtNoticeNumber
        '
        Me.txtNoticeNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoticeNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoticeNumber.Location = New System.Drawing.Point(616, 372)
        Me.txtNoticeNumber.MaxLength = 30
        Me.txtNoticeNumber.Name = "txtNoticeNumber"
        Me.txtNoticeNumber.Size = New System.Drawing.Size(223, 20)
        Me.txtNoticeNumber.TabIndex = 33
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(442, 370)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(98, 16)
        Me.Label75.TabIndex = 74
        Me.Label75.Text = "Notice Number"
        '
        'lblAdhar
        '
        Me.lblAdhar.AutoSize = True
        Me.lblAdhar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdhar.Location = New System.Drawing.Point(21, 257)
        Me.lblAdhar.Name = "lblAdhar"
        Me.lblAdhar.Size = New System.Drawing.Size(81, 16)
        Me.lblAdhar.TabIndex = 73
        Me.lblAdhar.Text = "Aadhar No *"
        '
        'txtAadharNo
        '
        Me.txtAadharNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAadharNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAadharNo.Location = New System.Drawing.Point(175, 259)
        Me.txtAadharNo.MaxLength = 12
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.txtAadharNo.Size = New System.Drawing.Size(221, 20)
        Me.txtAadharNo.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAadharNo, "Adhar Number (12 digit)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 304)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 16)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "FILING STATUS "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mskSpousePAN
        '
        Me.mskSpousePAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskSpousePAN.Location = New System.Drawing.Point(177, 394)
        Me.mskSpousePAN.Mask = "LLLLL0000L"
        Me.mskSpousePAN.Name = "mskSpousePAN"
        Me.mskSpousePAN.Size = New System.Drawing.Size(220, 20)
        Me.mskSpousePAN.TabIndex = 28
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAN.Location = New System.Drawing.Point(620, 105)
        Me.txtPAN.Mask = "LLLLL0000L"
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(220, 20)
        Me.txtPAN.TabIndex = 6
        '
        'mskNoticeDate
        '
        Me.mskNoticeDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskNoticeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskNoticeDate.Location = New System.Drawing.Point(616, 395)
        Me.mskNoticeDate.Mask = "00/00/0000"
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.mskNoticeDate.Size = New System.Drawing.Size(223, 20)
        Me.mskNoticeDate.TabIndex = 34
        Me.mskNoticeDate.ValidatingType = GetType(Date)
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(442, 394)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(81, 19)
        Me.Label86.TabIndex = 68
        Me.Label86.Text = "Notice Date"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(19, 396)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(160, 16)
        Me.Label79.TabIndex = 66
        Me.Label79.Text = "If Yes ,PAN of the Spouse"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(441, 236)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 17)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Mobile No *"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(224, 22)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Part-A :- Personal Information"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddress2
        '
        Me.txtAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(621, 129)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress2.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtAddress2, "Name of Premises/Building/Village")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(441, 131)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(119, 16)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "Name of Premises"
        '
        'cboEmployerCategory
        '
        Me.cboEmployerCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployerCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEmployerCategory.FormattingEnabled = True
        Me.cboEmployerCategory.Items.AddRange(New Object() {"Government", "PSU", "Others", "NA"})
        Me.cboEmployerCategory.Location = New System.Drawing.Point(621, 203)
        Me.cboEmployerCategory.Name = "cboEmployerCategory"
        Me.cboEmployerCategory.Size = New System.Drawing.Size(220, 21)
        Me.cboEmployerCategory.TabIndex = 16
        '
        'txtIntermediaryCity
        '
        Me.txtIntermediaryCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntermediaryCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntermediaryCity.Location = New System.Drawing.Point(617, 448)
        Me.txtIntermediaryCity.Name = "txtIntermediaryCity"
        Me.txtIntermediaryCity.Size = New System.Drawing.Size(224, 20)
        Me.txtIntermediaryCity.TabIndex = 37
        '
        'txtIntemediaryName
        '
        Me.txtIntemediaryName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntemediaryName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntemediaryName.Location = New System.Drawing.Point(246, 449)
        Me.txtIntemediaryName.Name = "txtIntemediaryName"
        Me.txtIntemediaryName.Size = New System.Drawing.Size(366, 20)
        Me.txtIntemediaryName.TabIndex = 36
        '
        'chkERI
        '
        Me.chkERI.AutoSize = True
        Me.chkERI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkERI.Location = New System.Drawing.Point(22, 448)
        Me.chkERI.Name = "chkERI"
        Me.chkERI.Size = New System.Drawing.Size(223, 20)
        Me.chkERI.TabIndex = 35
        Me.chkERI.Text = "e-Return Intermediary Name, City"
        Me.chkERI.UseVisualStyleBackColor = True
        '
        'cboReturnCode
        '
        Me.cboReturnCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturnCode.DropDownWidth = 275
        Me.cboReturnCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReturnCode.FormattingEnabled = True
        Me.cboReturnCode.Items.AddRange(New Object() {"11-On or Before due date u/s 139(1)", "12-Belated u/s 139(4)", "13-In Response to Notice u/s 142(1)", "14-In Response to Notice u/s 148", "15-Response to Notice u/s 153A", "16-Response to Notice u/s 153C", "17-Revised u/s 139(5)", "18-Defective u/s 139(9)", "20-u/s 119(2)(b)"})
        Me.cboReturnCode.Location = New System.Drawing.Point(175, 326)
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.cboReturnCode.Size = New System.Drawing.Size(221, 21)
        Me.cboReturnCode.TabIndex = 25
        '
        'cboPCivilCode
        '
        Me.cboPCivilCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
