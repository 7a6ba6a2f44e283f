Partial Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR1U_20))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnSaveToComputation = New System.Windows.Forms.Button()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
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
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ITRTab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cboElectric = New System.Windows.Forms.ComboBox()
        Me.cboTravelExpenses = New System.Windows.Forms.ComboBox()
        Me.cboDiposited1Crore = New System.Windows.Forms.ComboBox()
        Me.txtElectric = New System.Windows.Forms.TextBox()
        Me.txtTravelExpenses = New System.Windows.Forms.TextBox()
        Me.txtDiposited1Crore = New System.Windows.Forms.TextBox()
        Me.txtAadharId = New System.Windows.Forms.TextBox()
        Me.txtNoticeNumber = New System.Windows.Forms.TextBox()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtIntermediaryCity = New System.Windows.Forms.TextBox()
        Me.txtIntemediaryName = New System.Windows.Forms.TextBox()
        Me.txtAcknowNo = New System.Windows.Forms.TextBox()
        Me.txtMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtMiddleName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.cboSevenProvo = New System.Windows.Forms.ComboBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.cboReturnType = New System.Windows.Forms.ComboBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.lblAdhar = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.MaskedTextBox()
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboEmployerCategory = New System.Windows.Forms.ComboBox()
        Me.chkERI = New System.Windows.Forms.CheckBox()
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtRetDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cboState = New System.Windows.Forms.ComboBox()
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.sprOS = New FarPoint.Win.Spread.FpSpread()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprOS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSalAllowance = New FarPoint.Win.Spread.FpSpread()
        Me.sprSalAllowance_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDed57iia = New System.Windows.Forms.TextBox()
        Me.txtHPUnrealiseRent = New System.Windows.Forms.TextBox()
        Me.txtSalNet = New System.Windows.Forms.TextBox()
        Me.txtSal16iiDed = New System.Windows.Forms.TextBox()
        Me.txtSal16iiiDed = New System.Windows.Forms.TextBox()
        Me.txtSalLieu = New System.Windows.Forms.TextBox()
        Me.txtHPMuncipal = New System.Windows.Forms.TextBox()
        Me.txtHPAnnu = New System.Windows.Forms.TextBox()
        Me.txtHP30 = New System.Windows.Forms.TextBox()
        Me.txtHpInterest = New System.Windows.Forms.TextBox()
        Me.txtSalAllow = New System.Windows.Forms.TextBox()
        Me.txtSalPer = New System.Windows.Forms.TextBox()
        Me.txtSal16iaDed = New System.Windows.Forms.TextBox()
        Me.txtHPRent = New System.Windows.Forms.TextBox()
        Me.txtSal = New System.Windows.Forms.TextBox()
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherIncome = New System.Windows.Forms.TextBox()
        Me.txtHouseIncome = New System.Windows.Forms.TextBox()
        Me.txtSalIncome = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboHPType = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.txtExemptOth = New System.Windows.Forms.TextBox()
        Me.sprExemptIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprExemptIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDednAttrInvstExpndTotal = New System.Windows.Forms.TextBox()
        Me.txtDeduction = New System.Windows.Forms.TextBox()
        Me.txtEligibleAmountDedTotal = New System.Windows.Forms.TextBox()
        Me.txtParentsSeniorCitizen = New System.Windows.Forms.TextBox()
        Me.txtParents = New System.Windows.Forms.TextBox()
        Me.txtSelfAndFamilySeniorCitizen = New System.Windows.Forms.TextBox()
        Me.txtSelfAndFamily = New System.Windows.Forms.TextBox()
        Me.txtEligibleAmountOfDedn = New System.Windows.Forms.TextBox()
        Me.txtMedicalExpParentsSrCtzn = New System.Windows.Forms.TextBox()
        Me.txtPrevHlthChckUpParentsSrCtzn = New System.Windows.Forms.TextBox()
        Me.txtHlthInsPremParentsSrCtzn = New System.Windows.Forms.TextBox()
        Me.txtPrevHlthChckUpParents = New System.Windows.Forms.TextBox()
        Me.txtHlthInsPremParents = New System.Windows.Forms.TextBox()
        Me.txtMedicalExpSlfFamSrCtzn = New System.Windows.Forms.TextBox()
        Me.txtPrevHlthChckUpSlfFamSrCtzn = New System.Windows.Forms.TextBox()
        Me.txtHlthInsPremSlfFamSrCtzn = New System.Windows.Forms.TextBox()
        Me.txtPrevHlthChckUpSlfFam = New System.Windows.Forms.TextBox()
        Me.txtHealthInsPremSlfFam = New System.Windows.Forms.TextBox()
        Me.sprSchDI = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchDI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.txtTotalIncome = New System.Windows.Forms.TextBox()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboParentsSeniorCitizenFlag = New System.Windows.Forms.ComboBox()
        Me.cboSeniorCitizenFlag = New System.Windows.Forms.ComboBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.cboDepPayInvClmUndDednVIA = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtRelief89 = New System.Windows.Forms.TextBox()
        Me.txtEducationCess = New System.Windows.Forms.TextBox()
        Me.txtBalanceTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.txtInterest234C = New System.Windows.Forms.TextBox()
        Me.txtTotIntrstPayable = New System.Windows.Forms.TextBox()
        Me.txtTaxPlusSCEduCess = New System.Windows.Forms.TextBox()
        Me.txtInterest234B = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableIncome = New System.Windows.Forms.TextBox()
        Me.txtTotTxplsIntrst = New System.Windows.Forms.TextBox()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtInterest234A = New System.Windows.Forms.TextBox()
        Me.txt87A = New System.Windows.Forms.TextBox()
        Me.txtInterest234F = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableAfterRebate = New System.Windows.Forms.TextBox()
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxPaid = New System.Windows.Forms.TextBox()
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtTDS26QC = New System.Windows.Forms.TextBox()
        Me.sprTDS26QC = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotTaxDeductedFrmSal = New System.Windows.Forms.TextBox()
        Me.txtTotAdvTxAmt = New System.Windows.Forms.TextBox()
        Me.sprTxPayment = New FarPoint.Win.Spread.FpSpread()
        Me.sprTxPayment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotAmtClaimed = New System.Windows.Forms.TextBox()
        Me.txtTotTaxDctdOthThanSal = New System.Windows.Forms.TextBox()
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTDS16AB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16AB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cboCapacity = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.sprPreviewTDS = New FarPoint.Win.Spread.FpSpread()
        Me.sprPreviewTDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTRPAmount = New System.Windows.Forms.TextBox()
        Me.txtNameOfTRP = New System.Windows.Forms.TextBox()
        Me.txtTRPIDNo = New System.Windows.Forms.TextBox()
        Me.txtFormPlace = New System.Windows.Forms.TextBox()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtVerificationPAN = New System.Windows.Forms.MaskedTextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTotalOthDonat80G = New System.Windows.Forms.TextBox()
        Me.txtTotalCashDonat80G = New System.Windows.Forms.TextBox()
        Me.txtOthDonationD = New System.Windows.Forms.TextBox()
        Me.txtCashDonationd = New System.Windows.Forms.TextBox()
        Me.txtOthDonationC = New System.Windows.Forms.TextBox()
        Me.txtCashDonationC = New System.Windows.Forms.TextBox()
        Me.txtCashDonationB = New System.Windows.Forms.TextBox()
        Me.txtOthDonationB = New System.Windows.Forms.TextBox()
        Me.txtOthDonationA = New System.Windows.Forms.TextBox()
        Me.txtCashDonationA = New System.Windows.Forms.TextBox()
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
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.txt80GGAOthMode = New System.Windows.Forms.TextBox()
        Me.txt80GGACash = New System.Windows.Forms.TextBox()
        Me.txt80GGAEligibleDon = New System.Windows.Forms.TextBox()
        Me.txt80GGADonation = New System.Windows.Forms.TextBox()
        Me.spr80GGA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GGA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.mskITRUPAN = New System.Windows.Forms.MaskedTextBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.cboITRUITRType = New System.Windows.Forms.ComboBox()
        Me.sprITRUReturn = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUReturn_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITRUReasons = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUReasons_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtITRUAssesseeName = New System.Windows.Forms.TextBox()
        Me.txtITRUAdhaarId = New System.Windows.Forms.TextBox()
        Me.txtITRUAdhaarNo = New System.Windows.Forms.TextBox()
        Me.txtITRUAck = New System.Windows.Forms.TextBox()
        Me.cboITRUTaxReturn = New System.Windows.Forms.ComboBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.cboITRUTaxcredit = New System.Windows.Forms.ComboBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.cboITRUAssyr = New System.Windows.Forms.ComboBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.cboITRUField139 = New System.Windows.Forms.ComboBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.cboITRUpdatingInc = New System.Windows.Forms.ComboBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.cboITRUfill139 = New System.Windows.Forms.ComboBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.mskITRUDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.txtITRUTax140B = New System.Windows.Forms.TextBox()
        Me.txtITRUTaxDue = New System.Windows.Forms.TextBox()
        Me.txtITRUNetAmtPayable = New System.Windows.Forms.TextBox()
        Me.txtITRURegularSA = New System.Windows.Forms.TextBox()
        Me.txtITRU234F = New System.Windows.Forms.TextBox()
        Me.txtITRURefundIssue = New System.Windows.Forms.TextBox()
        Me.txtITRURefundClaimed = New System.Windows.Forms.TextBox()
        Me.txtITRUAmtPayableonLastValidRet = New System.Windows.Forms.TextBox()
        Me.txtITRUAmtPayable = New System.Windows.Forms.TextBox()
        Me.txtITRUAddiTaxLia = New System.Windows.Forms.TextBox()
        Me.txtITRUAggTaxLiaRefundNotIssue = New System.Windows.Forms.TextBox()
        Me.txtITRUAggTaxLiaRefundIssue = New System.Windows.Forms.TextBox()
        Me.txtITRUtotInconLastValidRet = New System.Windows.Forms.TextBox()
        Me.txtITRUTotHead = New System.Windows.Forms.TextBox()
        Me.txtITRUCG = New System.Windows.Forms.TextBox()
        Me.txtITRUHP = New System.Windows.Forms.TextBox()
        Me.txtITRUOS = New System.Windows.Forms.TextBox()
        Me.txtITRUTotIncPartBTI = New System.Windows.Forms.TextBox()
        Me.txtITRUBP = New System.Windows.Forms.TextBox()
        Me.txtITRUAmtRefundable = New System.Windows.Forms.TextBox()
        Me.txtITRUSal = New System.Windows.Forms.TextBox()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.sprITRUTxPayment2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUTxPayment2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtITRU140B2 = New System.Windows.Forms.TextBox()
        Me.txtITRURelifamt = New System.Windows.Forms.TextBox()
        Me.sprITRUTxPayment = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUTxPayment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtITRU140B = New System.Windows.Forms.TextBox()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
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
        CType(Me.sprOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuOption.SuspendLayout()
        CType(Me.sprOS_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSalAllowance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSalAllowance_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.sprExemptIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExemptIncome_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchDI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchDI_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabPage9.SuspendLayout()
        CType(Me.spr80GGA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GGA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        CType(Me.sprITRUReturn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUReturn_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUReasons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUReasons_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        CType(Me.sprITRUTxPayment2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUTxPayment2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUTxPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUTxPayment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.btnSaveToComputation)
        Me.Panel1.Controls.Add(Me.Label93)
        Me.Panel1.Controls.Add(Me.lblDITLogin)
        Me.Panel1.Controls.Add(Me.Label287)
        Me.Panel1.Controls.Add(Me.Label286)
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
        Me.Panel1.Controls.Add(Me.lblFillFrom)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1371, 87)
        Me.Panel1.TabIndex = 0
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(1027, 9)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(108, 20)
        Me.LinkLabel1.TabIndex = 201
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Instructions"
        '
        'btnSaveToComputation
        '
        Me.btnSaveToComputation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveToComputation.Location = New System.Drawing.Point(1308, 9)
        Me.btnSaveToComputation.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveToComputation.Name = "btnSaveToComputation"
        Me.btnSaveToComputation.Size = New System.Drawing.Size(193, 32)
        Me.btnSaveToComputation.TabIndex = 200
        Me.btnSaveToComputation.Text = "Save to Computation"
        Me.ToolTip1.SetToolTip(Me.btnSaveToComputation, "Click here to Save Data in Computation.")
        Me.btnSaveToComputation.UseVisualStyleBackColor = True
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(823, 46)
        Me.Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(91, 36)
        Me.Label93.TabIndex = 166
        Me.Label93.Text = "DSC Utility  [ F12]"
        '
        'lblDITLogin
        '
        Me.lblDITLogin.AutoSize = True
        Me.lblDITLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDITLogin.ForeColor = System.Drawing.Color.Blue
        Me.lblDITLogin.Location = New System.Drawing.Point(1027, 57)
        Me.lblDITLogin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.lblDITLogin.Size = New System.Drawing.Size(150, 20)
        Me.lblDITLogin.TabIndex = 168
        Me.lblDITLogin.Text = "Upload ITR by IE"
        Me.ToolTip1.SetToolTip(Me.lblDITLogin, "Login Income Tax Website from GalreRen Webbrowser")
        '
        'Label287
        '
        Me.Label287.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label287.Location = New System.Drawing.Point(915, 49)
        Me.Label287.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(93, 34)
        Me.Label287.TabIndex = 134
        Me.Label287.Text = "Upload  ITR [F11]"
        Me.ToolTip1.SetToolTip(Me.Label287, "Login to Department of Income Tax and Upload Return")
        '
        'Label286
        '
        Me.Label286.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label286.Location = New System.Drawing.Point(733, 44)
        Me.Label286.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(81, 36)
        Me.Label286.TabIndex = 133
        Me.Label286.Text = "  Import" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "XML[F10]"
        '
        'PicDSC
        '
        Me.PicDSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicDSC.Image = Global.NorraVio.My.Resources.Resources.DSC
        Me.PicDSC.Location = New System.Drawing.Point(839, 2)
        Me.PicDSC.Margin = New System.Windows.Forms.Padding(4)
        Me.PicDSC.Name = "PicDSC"
        Me.PicDSC.Size = New System.Drawing.Size(46, 38)
        Me.PicDSC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicDSC.TabIndex = 165
        Me.PicDSC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicDSC, "DSC Management Utility")
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Location = New System.Drawing.Point(1248, 9)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(52, 26)
        Me.btnNext.TabIndex = 164
        Me.btnNext.Text = ">>Next>>"
        Me.ToolTip1.SetToolTip(Me.btnNext, "Next Schedule")
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrev.Location = New System.Drawing.Point(1193, 9)
        Me.btnPrev.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(51, 26)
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
        Me.Label92.Location = New System.Drawing.Point(1027, 34)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(142, 20)
        Me.Label92.TabIndex = 162
        Me.Label92.Text = "Validation Rule "
        Me.ToolTip1.SetToolTip(Me.Label92, "Click here to see validation rules given by DIT")
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label289.Location = New System.Drawing.Point(413, 44)
        Me.Label289.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(69, 34)
        Me.Label289.TabIndex = 135
        Me.Label289.Text = "Non-Ack" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   [F5]"
        '
        'Label285
        '
        Me.Label285.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label285.Location = New System.Drawing.Point(684, 44)
        Me.Label285.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(53, 34)
        Me.Label285.TabIndex = 132
        Me.Label285.Text = "ITR V" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " [F9]"
        '
        'Label284
        '
        Me.Label284.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label284.Location = New System.Drawing.Point(539, 44)
        Me.Label284.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(73, 32)
        Me.Label284.TabIndex = 131
        Me.Label284.Text = "Validate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "XML[F7]"
        '
        'Label283
        '
        Me.Label283.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label283.Location = New System.Drawing.Point(613, 44)
        Me.Label283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(69, 34)
        Me.Label283.TabIndex = 130
        Me.Label283.Text = "Preview" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   [F8]"
        '
        'Label282
        '
        Me.Label282.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label282.Location = New System.Drawing.Point(491, 44)
        Me.Label282.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(44, 36)
        Me.Label282.TabIndex = 129
        Me.Label282.Text = "XML" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[F6]"
        '
        'Label281
        '
        Me.Label281.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label281.Location = New System.Drawing.Point(337, 44)
        Me.Label281.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(81, 34)
        Me.Label281.TabIndex = 128
        Me.Label281.Text = "Validate Data [F4]"
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label280.Location = New System.Drawing.Point(237, 44)
        Me.Label280.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(36, 34)
        Me.Label280.TabIndex = 127
        Me.Label280.Text = "Fill " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[F2]"
        '
        'Label279
        '
        Me.Label279.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label279.Location = New System.Drawing.Point(288, 44)
        Me.Label279.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(48, 34)
        Me.Label279.TabIndex = 126
        Me.Label279.Text = "Save [F3]"
        '
        'picValidateXML
        '
        Me.picValidateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picValidateXML.Image = CType(resources.GetObject("picValidateXML.Image"), System.Drawing.Image)
        Me.picValidateXML.Location = New System.Drawing.Point(551, 2)
        Me.picValidateXML.Margin = New System.Windows.Forms.Padding(4)
        Me.picValidateXML.Name = "picValidateXML"
        Me.picValidateXML.Size = New System.Drawing.Size(46, 38)
        Me.picValidateXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picValidateXML.TabIndex = 125
        Me.picValidateXML.TabStop = False
        '
        'PicPrint
        '
        Me.PicPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPrint.Image = CType(resources.GetObject("PicPrint.Image"), System.Drawing.Image)
        Me.PicPrint.Location = New System.Drawing.Point(685, 2)
        Me.PicPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPrint.Name = "PicPrint"
        Me.PicPrint.Size = New System.Drawing.Size(46, 38)
        Me.PicPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPrint.TabIndex = 124
        Me.PicPrint.TabStop = False
        '
        'PicFillFrmComputation
        '
        Me.PicFillFrmComputation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicFillFrmComputation.Image = CType(resources.GetObject("PicFillFrmComputation.Image"), System.Drawing.Image)
        Me.PicFillFrmComputation.Location = New System.Drawing.Point(236, 2)
        Me.PicFillFrmComputation.Margin = New System.Windows.Forms.Padding(4)
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicFillFrmComputation.Size = New System.Drawing.Size(46, 38)
        Me.PicFillFrmComputation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicFillFrmComputation.TabIndex = 123
        Me.PicFillFrmComputation.TabStop = False
        '
        'PicNonEReturnAckno
        '
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNonEReturnAckno.Image = CType(resources.GetObject("PicNonEReturnAckno.Image"), System.Drawing.Image)
        Me.PicNonEReturnAckno.Location = New System.Drawing.Point(421, 2)
        Me.PicNonEReturnAckno.Margin = New System.Windows.Forms.Padding(4)
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.PicNonEReturnAckno.Size = New System.Drawing.Size(46, 38)
        Me.PicNonEReturnAckno.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicNonEReturnAckno.TabIndex = 121
        Me.PicNonEReturnAckno.TabStop = False
        '
        'PicValidateData
        '
        Me.PicValidateData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicValidateData.Image = CType(resources.GetObject("PicValidateData.Image"), System.Drawing.Image)
        Me.PicValidateData.Location = New System.Drawing.Point(356, 2)
        Me.PicValidateData.Margin = New System.Windows.Forms.Padding(4)
        Me.PicValidateData.Name = "PicValidateData"
        Me.PicValidateData.Size = New System.Drawing.Size(46, 38)
        Me.PicValidateData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicValidateData.TabIndex = 120
        Me.PicValidateData.TabStop = False
        '
        'PicUploadReturn
        '
        Me.PicUploadReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicUploadReturn.Image = CType(resources.GetObject("PicUploadReturn.Image"), System.Drawing.Image)
        Me.PicUploadReturn.Location = New System.Drawing.Point(927, 4)
        Me.PicUploadReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.PicUploadReturn.Name = "PicUploadReturn"
        Me.PicUploadReturn.Size = New System.Drawing.Size(46, 41)
        Me.PicUploadReturn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicUploadReturn.TabIndex = 119
        Me.PicUploadReturn.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicUploadReturn, "Login Income Tax website from Google Chrome")
        '
        'PicImportXML
        '
        Me.PicImportXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicImportXML.Image = CType(resources.GetObject("PicImportXML.Image"), System.Drawing.Image)
        Me.PicImportXML.Location = New System.Drawing.Point(748, 2)
        Me.PicImportXML.Margin = New System.Windows.Forms.Padding(4)
        Me.PicImportXML.Name = "PicImportXML"
        Me.PicImportXML.Size = New System.Drawing.Size(46, 38)
        Me.PicImportXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicImportXML.TabIndex = 118
        Me.PicImportXML.TabStop = False
        '
        'PicGenerateXML
        '
        Me.PicGenerateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicGenerateXML.Image = CType(resources.GetObject("PicGenerateXML.Image"), System.Drawing.Image)
        Me.PicGenerateXML.Location = New System.Drawing.Point(491, 2)
        Me.PicGenerateXML.Margin = New System.Windows.Forms.Padding(4)
        Me.PicGenerateXML.Name = "PicGenerateXML"
        Me.PicGenerateXML.Size = New System.Drawing.Size(43, 38)
        Me.PicGenerateXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicGenerateXML.TabIndex = 117
        Me.PicGenerateXML.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicGenerateXML, "Generate XML for e-Return")
        '
        'PicPreview
        '
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPreview.Image = CType(resources.GetObject("PicPreview.Image"), System.Drawing.Image)
        Me.PicPreview.Location = New System.Drawing.Point(625, 2)
        Me.PicPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.Size = New System.Drawing.Size(46, 38)
        Me.PicPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPreview.TabIndex = 116
        Me.PicPreview.TabStop = False
        '
        'PicSave
        '
        Me.PicSave.BackgroundImage = Global.NorraVio.My.Resources.Resources._2_Save
        Me.PicSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicSave.Location = New System.Drawing.Point(291, 2)
        Me.PicSave.Margin = New System.Windows.Forms.Padding(4)
        Me.PicSave.Name = "PicSave"
        Me.PicSave.Size = New System.Drawing.Size(46, 38)
        Me.PicSave.TabIndex = 115
        Me.PicSave.TabStop = False
        '
        'lblFillFrom
        '
        Me.lblFillFrom.AutoSize = True
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.Location = New System.Drawing.Point(12, 34)
        Me.lblFillFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(215, 20)
        Me.lblFillFrom.TabIndex = 25
        Me.lblFillFrom.Text = "Filled From Computation"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "ITR-1U AY 2020-21"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 87)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1371, 663)
        Me.Panel2.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ITRTab)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1371, 663)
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
        Me.ITRTab.Controls.Add(Me.TabPage9)
        Me.ITRTab.Controls.Add(Me.TabPage10)
        Me.ITRTab.Controls.Add(Me.TabPage11)
        Me.ITRTab.Controls.Add(Me.TabPage12)
        Me.ITRTab.Controls.Add(Me.TabPage7)
        Me.ITRTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ITRTab.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.ITRTab.ItemSize = New System.Drawing.Size(30, 120)
        Me.ITRTab.Location = New System.Drawing.Point(0, 0)
        Me.ITRTab.Margin = New System.Windows.Forms.Padding(4)
        Me.ITRTab.Multiline = True
        Me.ITRTab.Name = "ITRTab"
        Me.ITRTab.SelectedIndex = 0
        Me.ITRTab.Size = New System.Drawing.Size(1371, 663)
        Me.ITRTab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.ITRTab.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.cboElectric)
        Me.TabPage1.Controls.Add(Me.cboTravelExpenses)
        Me.TabPage1.Controls.Add(Me.cboDiposited1Crore)
        Me.TabPage1.Controls.Add(Me.txtElectric)
        Me.TabPage1.Controls.Add(Me.txtTravelExpenses)
        Me.TabPage1.Controls.Add(Me.txtDiposited1Crore)
        Me.TabPage1.Controls.Add(Me.txtAadharId)
        Me.TabPage1.Controls.Add(Me.txtNoticeNumber)
        Me.TabPage1.Controls.Add(Me.txtAadharNo)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.TabPage1.Controls.Add(Me.txtIntermediaryCity)
        Me.TabPage1.Controls.Add(Me.txtIntemediaryName)
        Me.TabPage1.Controls.Add(Me.txtAcknowNo)
        Me.TabPage1.Controls.Add(Me.txtMobileNo1)
        Me.TabPage1.Controls.Add(Me.txtAddress4)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Me.txtPIN)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.TabPage1.Controls.Add(Me.txtAddress3)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.TabPage1.Controls.Add(Me.txtLastName)
        Me.TabPage1.Controls.Add(Me.txtMiddleName)
        Me.TabPage1.Controls.Add(Me.txtFirstName)
        Me.TabPage1.Controls.Add(Me.Label103)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label99)
        Me.TabPage1.Controls.Add(Me.Label91)
        Me.TabPage1.Controls.Add(Me.cboSevenProvo)
        Me.TabPage1.Controls.Add(Me.Label87)
        Me.TabPage1.Controls.Add(Me.Label75)
        Me.TabPage1.Controls.Add(Me.cboReturnType)
        Me.TabPage1.Controls.Add(Me.lblHeader)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Controls.Add(Me.lblAdhar)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.TabPage1.Controls.Add(Me.mskNoticeDate)
        Me.TabPage1.Controls.Add(Me.Label86)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.cboEmployerCategory)
        Me.TabPage1.Controls.Add(Me.chkERI)
        Me.TabPage1.Controls.Add(Me.cboReturnCode)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.txtRetDate)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.cboState)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Call Me.InitializeComponentPart2()
        Call Me.InitializeComponentPart3()
        Call Me.InitializeComponentPart4()
        Call Me.InitializeComponentPart5()
        Call Me.InitializeComponentPart6()
        Call Me.InitializeComponentPart7()
        Call Me.InitializeComponentPart8()
    End Sub

End Class
