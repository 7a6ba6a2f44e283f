' The designer code of frmITR4U_23 did not come with the form: this is its plainest working view. Every
' declared control is created with its name. A control that 001's frmITR1U_20 (the sibling updated-return
' screen) also holds takes its parent, place, caption and list entries from there; the others sit on the
' parent of the control declared before them, in rows below. Grid sheets get the columns and rows that the
' code indexes; combo boxes the entries that the code sets or selects.
Partial Public Class frmITR4U_23

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtMobileNo2 = New System.Windows.Forms.TextBox()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.txtMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtPhoneNo = New System.Windows.Forms.TextBox()
        Me.txtSTDCode = New System.Windows.Forms.TextBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIntermediaryCity = New System.Windows.Forms.TextBox()
        Me.txtIntemediaryName = New System.Windows.Forms.TextBox()
        Me.chkERI = New System.Windows.Forms.CheckBox()
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboReturnType = New System.Windows.Forms.ComboBox()
        Me.txtRetDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtAcknowNo = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherIncom = New System.Windows.Forms.TextBox()
        Me.txtHouseIncome = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtTotalIncome = New System.Windows.Forms.TextBox()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtBusinessIncome = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtInterest234C = New System.Windows.Forms.TextBox()
        Me.txtInterest234B = New System.Windows.Forms.TextBox()
        Me.txtInterest234A = New System.Windows.Forms.TextBox()
        Me.txtTotIntrstPayable = New System.Windows.Forms.TextBox()
        Me.txtBalanceTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtRelief89 = New System.Windows.Forms.TextBox()
        Me.txtTaxPlusSCEduCess = New System.Windows.Forms.TextBox()
        Me.txtEducationCess = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableIncome = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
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
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtTRPAmount = New System.Windows.Forms.TextBox()
        Me.txtNameOfTRP = New System.Windows.Forms.TextBox()
        Me.txtTRPIDNo = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtVerificationPAN = New System.Windows.Forms.TextBox()
        Me.txtFormPlace = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.spr44ADBuss = New FarPoint.Win.Spread.FpSpread()
        Me.sprNatureOfBusiness = New FarPoint.Win.Spread.FpSpread()
        Me.sprNatureOfBusiness_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.txtPIncFrmHVehicles = New System.Windows.Forms.TextBox()
        Me.txtGTOother = New System.Windows.Forms.TextBox()
        Me.txtGTOaccount = New System.Windows.Forms.TextBox()
        Me.sprTDSOnSalary = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDSOnSalary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotTaxDeductedFrmSal = New System.Windows.Forms.TextBox()
        Me.sprTDSOnOthThanSal = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDSOnOthThanSal_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotAmtClaimed = New System.Windows.Forms.TextBox()
        Me.txtTCSTotAmtClaimed = New System.Windows.Forms.TextBox()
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
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboHPType = New System.Windows.Forms.ComboBox()
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtTaxPayableAfterRebate = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.MaskedTextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txt87A = New System.Windows.Forms.TextBox()
        Me.spr44AE = New FarPoint.Win.Spread.FpSpread()
        Me.spr44AE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
        Me.PicValidateData = New System.Windows.Forms.PictureBox()
        Me.PicUploadReturn = New System.Windows.Forms.PictureBox()
        Me.PicImportJson = New System.Windows.Forms.PictureBox()
        Me.PicGenerateJson = New System.Windows.Forms.PictureBox()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.PicSave = New System.Windows.Forms.PictureBox()
        Me.picValidateJson = New System.Windows.Forms.PictureBox()
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtNoticeNo = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtDeduction = New System.Windows.Forms.TextBox()
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.txtTotal44AE = New System.Windows.Forms.TextBox()
        Me.txtSalaryInterestPaid = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtTotAdvTxAmt = New System.Windows.Forms.TextBox()
        Me.sprTaxPayment = New FarPoint.Win.Spread.FpSpread()
        Me.sprTaxPayment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.txtGTO6Per = New System.Windows.Forms.TextBox()
        Me.txtGTO8Per = New System.Windows.Forms.TextBox()
        Me.txtTotal44AD = New System.Windows.Forms.TextBox()
        Me.txtGTO44ADA = New System.Windows.Forms.TextBox()
        Me.txt44ADA = New System.Windows.Forms.TextBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtTotalBP = New System.Windows.Forms.TextBox()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.txtAadharId = New System.Windows.Forms.TextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtHPMuncipal = New System.Windows.Forms.TextBox()
        Me.txtHPAnnu = New System.Windows.Forms.TextBox()
        Me.txtHP30 = New System.Windows.Forms.TextBox()
        Me.txtHpInterest = New System.Windows.Forms.TextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.txtHPRent = New System.Windows.Forms.TextBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.txtInterest234F = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtTotTxplsIntrst = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.txtFinSecured = New System.Windows.Forms.TextBox()
        Me.txtFinUnsecured = New System.Windows.Forms.TextBox()
        Me.txtFinAdvance = New System.Windows.Forms.TextBox()
        Me.txtFinSundryCre = New System.Windows.Forms.TextBox()
        Me.txtFinLia = New System.Windows.Forms.TextBox()
        Me.txtFinTotCapi = New System.Windows.Forms.TextBox()
        Me.txtFinFixed = New System.Windows.Forms.TextBox()
        Me.txtFinPartner = New System.Windows.Forms.TextBox()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.txtFinInventory = New System.Windows.Forms.TextBox()
        Me.txtFinDebtors = New System.Windows.Forms.TextBox()
        Me.txtFinBankBalance = New System.Windows.Forms.TextBox()
        Me.txtFinCash = New System.Windows.Forms.TextBox()
        Me.txtFinLoans = New System.Windows.Forms.TextBox()
        Me.txtFinOtherAsset = New System.Windows.Forms.TextBox()
        Me.txtFinTotAsset = New System.Windows.Forms.TextBox()
        Me.txtGSTTot = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtExemptOth = New System.Windows.Forms.TextBox()
        Me.sprExemptIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprExemptIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTDS26QC = New System.Windows.Forms.TextBox()
        Me.sprTDS26QC = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtMobCon = New System.Windows.Forms.TextBox()
        Me.txtMobCon1 = New System.Windows.Forms.TextBox()
        Me.btnBussMaster = New System.Windows.Forms.Button()
        Me.sprGST = New FarPoint.Win.Spread.FpSpread()
        Me.sprGST_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboCapacity = New System.Windows.Forms.ComboBox()
        Me.btnSaveToComputation = New System.Windows.Forms.Button()
        Me.txtSalNet = New System.Windows.Forms.TextBox()
        Me.txtSal16iiDed = New System.Windows.Forms.TextBox()
        Me.txtSal16iiiDed = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.txtSalLieu = New System.Windows.Forms.TextBox()
        Me.txtSalAllow = New System.Windows.Forms.TextBox()
        Me.txtSalPer = New System.Windows.Forms.TextBox()
        Me.txtSal16iaDed = New System.Windows.Forms.TextBox()
        Me.txtSal = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.txtSalIncome = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.txtHPUnrealiseRent = New System.Windows.Forms.TextBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.cboEmployerCategory = New System.Windows.Forms.ComboBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.txtDed57iia = New System.Windows.Forms.TextBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.sprOS = New FarPoint.Win.Spread.FpSpread()
        Me.sprOS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSalAllowance = New FarPoint.Win.Spread.FpSpread()
        Me.sprSalAllowance_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtOthDonationA = New System.Windows.Forms.TextBox()
        Me.txtCashDonationA = New System.Windows.Forms.TextBox()
        Me.txtCashDonationB = New System.Windows.Forms.TextBox()
        Me.txtOthDonationB = New System.Windows.Forms.TextBox()
        Me.txtOthDonationC = New System.Windows.Forms.TextBox()
        Me.txtCashDonationC = New System.Windows.Forms.TextBox()
        Me.txtTotalOthDonat80G = New System.Windows.Forms.TextBox()
        Me.txtTotalCashDonat80G = New System.Windows.Forms.TextBox()
        Me.txtOthDonationD = New System.Windows.Forms.TextBox()
        Me.txtCashDonationd = New System.Windows.Forms.TextBox()
        Me.mskReprPAN = New System.Windows.Forms.TextBox()
        Me.txtReprAddress = New System.Windows.Forms.TextBox()
        Me.txtReprName = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.cboRepCapacity = New System.Windows.Forms.ComboBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.cboAsseseeRepFlg = New System.Windows.Forms.ComboBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cboElectric = New System.Windows.Forms.ComboBox()
        Me.cboTravelExpenses = New System.Windows.Forms.ComboBox()
        Me.cboDiposited1Crore = New System.Windows.Forms.ComboBox()
        Me.txtElectric = New System.Windows.Forms.TextBox()
        Me.txtTravelExpenses = New System.Windows.Forms.TextBox()
        Me.txtDiposited1Crore = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.cboSevenProvo = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtParentsSeniorCitizen = New System.Windows.Forms.TextBox()
        Me.txtParents = New System.Windows.Forms.TextBox()
        Me.txtSelfAndFamilySeniorCitizen = New System.Windows.Forms.TextBox()
        Me.txtSelfAndFamily = New System.Windows.Forms.TextBox()
        Me.cboParentsSeniorCitizenFlag = New System.Windows.Forms.ComboBox()
        Me.cboSeniorCitizenFlag = New System.Windows.Forms.ComboBox()
        Me.txtEligibleAmountOfDedn = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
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
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtReprAadhar = New System.Windows.Forms.TextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.txtDeductionUs16 = New System.Windows.Forms.TextBox()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.txtEmailAddressSec = New System.Windows.Forms.TextBox()
        Me.mskForm10IEDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtForm10IEAckNo = New System.Windows.Forms.TextBox()
        Me.Label315 = New System.Windows.Forms.Label()
        Me.sprOSAccruDtls = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSAccruDtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoNotOpt = New System.Windows.Forms.RadioButton()
        Me.rdoOptNow = New System.Windows.Forms.RadioButton()
        Me.rdoContOpt = New System.Windows.Forms.RadioButton()
        Me.rdoOptOut = New System.Windows.Forms.RadioButton()
        Me.sprclauseiv7provisio139iType = New FarPoint.Win.Spread.FpSpread()
        Me.sprclauseiv7provisio139iType_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboclauseiv7provisio139i = New System.Windows.Forms.ComboBox()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.txtSalOthNotified89A = New System.Windows.Forms.TextBox()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.sprSal89A = New FarPoint.Win.Spread.FpSpread()
        Me.sprSal89A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSalNotified89A = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.txtIncreliefus89A = New System.Windows.Forms.TextBox()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.txtIncreliefus89AOS = New System.Windows.Forms.TextBox()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.cboNewTaxRegime = New System.Windows.Forms.ComboBox()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.cboTaxnew2 = New System.Windows.Forms.ComboBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.cboTaxnew1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtForm10IEAckNo2 = New System.Windows.Forms.TextBox()
        Me.mskForm10IEDate2 = New System.Windows.Forms.MaskedTextBox()
        Me.txtForm10IEAckNo1 = New System.Windows.Forms.TextBox()
        Me.mskForm10IEDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.CboAY2 = New System.Windows.Forms.ComboBox()
        Me.CboAY1 = New System.Windows.Forms.ComboBox()
        Me.rdoNoteligible = New System.Windows.Forms.RadioButton()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.sprITRUReturn = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUReturn_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mskITRUpan = New System.Windows.Forms.MaskedTextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.cboITRUITRType = New System.Windows.Forms.ComboBox()
        Me.cboITRUTaxReturn = New System.Windows.Forms.ComboBox()
        Me.sprITRUReasons = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUReasons_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.cboITRUAssyr = New System.Windows.Forms.ComboBox()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.cboITRUField139 = New System.Windows.Forms.ComboBox()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.txtITRUAssesseeName = New System.Windows.Forms.TextBox()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.cboITRUpdatingInc = New System.Windows.Forms.ComboBox()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.cboITRUfill139 = New System.Windows.Forms.ComboBox()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.txtITRUAdhaarId = New System.Windows.Forms.TextBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.txtITRUAdhaarNo = New System.Windows.Forms.TextBox()
        Me.mskITRUDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtITRUAck = New System.Windows.Forms.TextBox()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.txtITRUTax140B = New System.Windows.Forms.TextBox()
        Me.txtITRURegularSA = New System.Windows.Forms.TextBox()
        Me.txtITRU234F = New System.Windows.Forms.TextBox()
        Me.txtITRURefundIssue = New System.Windows.Forms.TextBox()
        Me.txtITRURefundClaimed = New System.Windows.Forms.TextBox()
        Me.txtITRUAmtPayableonLastValidRet = New System.Windows.Forms.TextBox()
        Me.txtITRUAmtPayable = New System.Windows.Forms.TextBox()
        Me.txtITRUTaxDue = New System.Windows.Forms.TextBox()
        Me.txtITRUNetAmtPayable = New System.Windows.Forms.TextBox()
        Me.txtITRUAddiTaxLia = New System.Windows.Forms.TextBox()
        Me.txtITRUAggTaxLiaRefundNotIssue = New System.Windows.Forms.TextBox()
        Me.txtITRUAggTaxLiaRefundIssue = New System.Windows.Forms.TextBox()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.txtITRUtotInconLastValidRet = New System.Windows.Forms.TextBox()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.txtITRUTotHead = New System.Windows.Forms.TextBox()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.txtITRUCG = New System.Windows.Forms.TextBox()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.txtITRUHP = New System.Windows.Forms.TextBox()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.txtITRUOS = New System.Windows.Forms.TextBox()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.txtITRUTotIncPartBTI = New System.Windows.Forms.TextBox()
        Me.txtITRUBP = New System.Windows.Forms.TextBox()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.txtITRUAmtRefundable = New System.Windows.Forms.TextBox()
        Me.txtITRUSal = New System.Windows.Forms.TextBox()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.Label227 = New System.Windows.Forms.Label()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.txtITRU140B2 = New System.Windows.Forms.TextBox()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.sprITRUTxPayment2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUTxPayment2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtITRURelifamt = New System.Windows.Forms.TextBox()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Label232 = New System.Windows.Forms.Label()
        Me.Label233 = New System.Windows.Forms.Label()
        Me.sprITRUTxPayment = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUTxPayment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label234 = New System.Windows.Forms.Label()
        Me.txtITRU140B = New System.Windows.Forms.TextBox()
        Me.cboITRU12 = New System.Windows.Forms.ComboBox()
        Me.Label517 = New System.Windows.Forms.Label()
        Me.mskDate148 = New System.Windows.Forms.MaskedTextBox()
        Me.txtDINNo = New System.Windows.Forms.TextBox()
        Me.Label518 = New System.Windows.Forms.Label()
        Me.Label519 = New System.Windows.Forms.Label()
        Me.mnuOption.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsertRow, Me.mnuDeleteRow, Me.mnuPreview, Me.mnuPrint})
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuInsertRow.Text = "Insert Row"
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Text = "Delete Row"
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Text = "Preview"
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Text = "Print"
        Me.SuspendLayout()
        'Panel1: the tool buttons above the tabs
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Size = New System.Drawing.Size(1371, 87)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Text = "General Info"
        Me.TabControl1.TabPages.Add(Me.TabPage2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Text = "Income Details"
        Me.TabControl1.TabPages.Add(Me.TabPage8)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Text = "Deduction/Exempt Income"
        Me.TabControl1.TabPages.Add(Me.TabPage3)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Text = "Taxes Paid, Bank Detail"
        Me.TabControl1.TabPages.Add(Me.TabPage4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Text = "Adv./TDS/TCS/SA"
        Me.TabControl1.TabPages.Add(Me.TabPage5)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Text = "Verification"
        Me.TabControl1.TabPages.Add(Me.TabPage6)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Text = "80G Details"
        Me.TabControl1.TabPages.Add(Me.TabPage9)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.Text = "80GGA Details"
        Me.TabControl1.TabPages.Add(Me.TabPage10)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.AutoScroll = True
        Me.TabPage10.Text = "ITR U Part A Gen"
        Me.TabControl1.TabPages.Add(Me.TabPage11)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.AutoScroll = True
        Me.TabPage11.Text = "ITR U Part B ATI"
        Me.TabControl1.TabPages.Add(Me.TabPage12)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.Text = "ITR U TaxPayments"
        Me.TabControl1.TabPages.Add(Me.TabPage7)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Text = "Validation Report"
        'Panel1
        Me.Panel1.Controls.Add(Me.btnNext)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.TabIndex = 1
        Me.btnNext.Location = New System.Drawing.Point(1248, 9)
        Me.btnNext.Size = New System.Drawing.Size(52, 26)
        Me.btnNext.Text = ">>Next>>"
        Me.Panel1.Controls.Add(Me.btnPrev)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.TabIndex = 2
        Me.btnPrev.Location = New System.Drawing.Point(1193, 9)
        Me.btnPrev.Size = New System.Drawing.Size(51, 26)
        Me.btnPrev.Text = "<<Previous<<"
        Me.Panel1.Controls.Add(Me.lblFillFrom)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.TabIndex = 3
        Me.lblFillFrom.Location = New System.Drawing.Point(12, 34)
        Me.lblFillFrom.Size = New System.Drawing.Size(215, 20)
        Me.lblFillFrom.Text = "Filled From Computation"
        Me.lblFillFrom.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label93)
        Me.Label93.Name = "Label93"
        Me.Label93.TabIndex = 4
        Me.Label93.Location = New System.Drawing.Point(823, 46)
        Me.Label93.Size = New System.Drawing.Size(91, 36)
        Me.Label93.Text = "DSC Utility  [ F12]"
        Me.Label93.AutoSize = True
        Me.Panel1.Controls.Add(Me.PicPrint)
        Me.PicPrint.Name = "PicPrint"
        Me.PicPrint.TabIndex = 5
        Me.PicPrint.Location = New System.Drawing.Point(685, 2)
        Me.PicPrint.Size = New System.Drawing.Size(46, 38)
        Me.PicPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.PicPrint, "Pic Print")
        Me.Panel1.Controls.Add(Me.PicFillFrmComputation)
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicFillFrmComputation.TabIndex = 6
        Me.PicFillFrmComputation.Location = New System.Drawing.Point(236, 2)
        Me.PicFillFrmComputation.Size = New System.Drawing.Size(46, 38)
        Me.PicFillFrmComputation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.PicFillFrmComputation, "Pic Fill Frm Computation")
        Me.Panel1.Controls.Add(Me.PicValidateData)
        Me.PicValidateData.Name = "PicValidateData"
        Me.PicValidateData.TabIndex = 7
        Me.PicValidateData.Location = New System.Drawing.Point(356, 2)
        Me.PicValidateData.Size = New System.Drawing.Size(46, 38)
        Me.PicValidateData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.PicValidateData, "Pic Validate Data")
        Me.Panel1.Controls.Add(Me.PicUploadReturn)
        Me.PicUploadReturn.Name = "PicUploadReturn"
        Me.PicUploadReturn.TabIndex = 8
        Me.PicUploadReturn.Location = New System.Drawing.Point(927, 4)
        Me.PicUploadReturn.Size = New System.Drawing.Size(46, 41)
        Me.PicUploadReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.PicUploadReturn, "Pic Upload Return")
        Me.Panel1.Controls.Add(Me.PicImportJson)
        Me.PicImportJson.Name = "PicImportJson"
        Me.PicImportJson.TabIndex = 9
        Me.PicImportJson.Location = New System.Drawing.Point(8, 89)
        Me.PicImportJson.Size = New System.Drawing.Size(46, 38)
        Me.PicImportJson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.PicImportJson, "Pic Import Json")
        Me.Panel1.Controls.Add(Me.PicGenerateJson)
        Me.PicGenerateJson.Name = "PicGenerateJson"
        Me.PicGenerateJson.TabIndex = 10
        Me.PicGenerateJson.Location = New System.Drawing.Point(60, 89)
        Me.PicGenerateJson.Size = New System.Drawing.Size(46, 38)
        Me.PicGenerateJson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.PicGenerateJson, "Pic Generate Json")
        Me.Panel1.Controls.Add(Me.PicPreview)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.TabIndex = 11
        Me.PicPreview.Location = New System.Drawing.Point(625, 2)
        Me.PicPreview.Size = New System.Drawing.Size(46, 38)
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.PicPreview, "Pic Preview")
        Me.Panel1.Controls.Add(Me.PicSave)
        Me.PicSave.Name = "PicSave"
        Me.PicSave.TabIndex = 12
        Me.PicSave.Location = New System.Drawing.Point(291, 2)
        Me.PicSave.Size = New System.Drawing.Size(46, 38)
        Me.PicSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.PicSave, "Pic Save")
        Me.Panel1.Controls.Add(Me.picValidateJson)
        Me.picValidateJson.Name = "picValidateJson"
        Me.picValidateJson.TabIndex = 13
        Me.picValidateJson.Location = New System.Drawing.Point(112, 89)
        Me.picValidateJson.Size = New System.Drawing.Size(46, 38)
        Me.picValidateJson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.picValidateJson, "Validate Json")
        Me.Panel1.Controls.Add(Me.PicNonEReturnAckno)
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.PicNonEReturnAckno.TabIndex = 14
        Me.PicNonEReturnAckno.Location = New System.Drawing.Point(421, 2)
        Me.PicNonEReturnAckno.Size = New System.Drawing.Size(46, 38)
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.PicNonEReturnAckno, "Pic Non EReturn Ackno")
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Label61.Name = "Label61"
        Me.Label61.TabIndex = 15
        Me.Label61.Location = New System.Drawing.Point(164, 89)
        Me.Label61.Size = New System.Drawing.Size(180, 24)
        Me.Label61.Text = "Label 61"
        Me.Label61.AutoSize = True
        Me.Panel1.Controls.Add(Me.PicDSC)
        Me.PicDSC.Name = "PicDSC"
        Me.PicDSC.TabIndex = 16
        Me.PicDSC.Location = New System.Drawing.Point(839, 2)
        Me.PicDSC.Size = New System.Drawing.Size(46, 38)
        Me.PicDSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolTip1.SetToolTip(Me.PicDSC, "Pic DSC")
        Me.Panel1.Controls.Add(Me.Label280)
        Me.Label280.Name = "Label280"
        Me.Label280.TabIndex = 17
        Me.Label280.Location = New System.Drawing.Point(237, 44)
        Me.Label280.Size = New System.Drawing.Size(36, 34)
        Me.Label280.Text = "Fill " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[F2]"
        Me.Label280.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label279)
        Me.Label279.Name = "Label279"
        Me.Label279.TabIndex = 18
        Me.Label279.Location = New System.Drawing.Point(288, 44)
        Me.Label279.Size = New System.Drawing.Size(48, 34)
        Me.Label279.Text = "Save [F3]"
        Me.Label279.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label287)
        Me.Label287.Name = "Label287"
        Me.Label287.TabIndex = 19
        Me.Label287.Location = New System.Drawing.Point(915, 49)
        Me.Label287.Size = New System.Drawing.Size(93, 34)
        Me.Label287.Text = "Upload  ITR [F11]"
        Me.Label287.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label286)
        Me.Label286.Name = "Label286"
        Me.Label286.TabIndex = 20
        Me.Label286.Location = New System.Drawing.Point(733, 44)
        Me.Label286.Size = New System.Drawing.Size(81, 36)
        Me.Label286.Text = "  Import" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Json[F10]"
        Me.Label286.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label289)
        Me.Label289.Name = "Label289"
        Me.Label289.TabIndex = 21
        Me.Label289.Location = New System.Drawing.Point(413, 44)
        Me.Label289.Size = New System.Drawing.Size(69, 34)
        Me.Label289.Text = "Non-Ack" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   [F5]"
        Me.Label289.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label285)
        Me.Label285.Name = "Label285"
        Me.Label285.TabIndex = 22
        Me.Label285.Location = New System.Drawing.Point(684, 44)
        Me.Label285.Size = New System.Drawing.Size(53, 34)
        Me.Label285.Text = "ITR V" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " [F9]"
        Me.Label285.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label284)
        Me.Label284.Name = "Label284"
        Me.Label284.TabIndex = 23
        Me.Label284.Location = New System.Drawing.Point(539, 44)
        Me.Label284.Size = New System.Drawing.Size(73, 32)
        Me.Label284.Text = "Validate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Json[F7]"
        Me.Label284.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label283)
        Me.Label283.Name = "Label283"
        Me.Label283.TabIndex = 24
        Me.Label283.Location = New System.Drawing.Point(613, 44)
        Me.Label283.Size = New System.Drawing.Size(69, 34)
        Me.Label283.Text = "Preview" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   [F8]"
        Me.Label283.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label282)
        Me.Label282.Name = "Label282"
        Me.Label282.TabIndex = 25
        Me.Label282.Location = New System.Drawing.Point(491, 44)
        Me.Label282.Size = New System.Drawing.Size(44, 36)
        Me.Label282.Text = "Json" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[F6]"
        Me.Label282.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label281)
        Me.Label281.Name = "Label281"
        Me.Label281.TabIndex = 26
        Me.Label281.Location = New System.Drawing.Point(337, 44)
        Me.Label281.Size = New System.Drawing.Size(81, 34)
        Me.Label281.Text = "Validate Data [F4]"
        Me.Label281.AutoSize = True
        Me.Panel1.Controls.Add(Me.lblDITLogin)
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.lblDITLogin.TabIndex = 27
        Me.lblDITLogin.Location = New System.Drawing.Point(1027, 57)
        Me.lblDITLogin.Size = New System.Drawing.Size(150, 20)
        Me.lblDITLogin.Text = "Upload ITR by IE"
        Me.lblDITLogin.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label92)
        Me.Label92.Name = "Label92"
        Me.Label92.TabIndex = 28
        Me.Label92.Location = New System.Drawing.Point(1027, 34)
        Me.Label92.Size = New System.Drawing.Size(142, 20)
        Me.Label92.Text = "Validation Rule "
        Me.Label92.AutoSize = True
        Me.Panel1.Controls.Add(Me.txtFinInventory)
        Me.txtFinInventory.Name = "txtFinInventory"
        Me.txtFinInventory.TabIndex = 29
        Me.txtFinInventory.Location = New System.Drawing.Point(350, 89)
        Me.txtFinInventory.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.txtFinDebtors)
        Me.txtFinDebtors.Name = "txtFinDebtors"
        Me.txtFinDebtors.TabIndex = 30
        Me.txtFinDebtors.Location = New System.Drawing.Point(506, 89)
        Me.txtFinDebtors.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.txtFinBankBalance)
        Me.txtFinBankBalance.Name = "txtFinBankBalance"
        Me.txtFinBankBalance.TabIndex = 31
        Me.txtFinBankBalance.Location = New System.Drawing.Point(662, 89)
        Me.txtFinBankBalance.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.txtFinCash)
        Me.txtFinCash.Name = "txtFinCash"
        Me.txtFinCash.TabIndex = 32
        Me.txtFinCash.Location = New System.Drawing.Point(818, 89)
        Me.txtFinCash.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.txtFinLoans)
        Me.txtFinLoans.Name = "txtFinLoans"
        Me.txtFinLoans.TabIndex = 33
        Me.txtFinLoans.Location = New System.Drawing.Point(974, 89)
        Me.txtFinLoans.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.txtFinOtherAsset)
        Me.txtFinOtherAsset.Name = "txtFinOtherAsset"
        Me.txtFinOtherAsset.TabIndex = 34
        Me.txtFinOtherAsset.Location = New System.Drawing.Point(1130, 89)
        Me.txtFinOtherAsset.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.txtFinTotAsset)
        Me.txtFinTotAsset.Name = "txtFinTotAsset"
        Me.txtFinTotAsset.TabIndex = 35
        Me.txtFinTotAsset.Location = New System.Drawing.Point(8, 133)
        Me.txtFinTotAsset.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.txtGSTTot)
        Me.txtGSTTot.Name = "txtGSTTot"
        Me.txtGSTTot.TabIndex = 36
        Me.txtGSTTot.Location = New System.Drawing.Point(164, 133)
        Me.txtGSTTot.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.btnSaveToComputation)
        Me.btnSaveToComputation.Name = "btnSaveToComputation"
        Me.btnSaveToComputation.TabIndex = 37
        Me.btnSaveToComputation.Location = New System.Drawing.Point(1308, 9)
        Me.btnSaveToComputation.Size = New System.Drawing.Size(193, 32)
        Me.btnSaveToComputation.Text = "Save to Computation"
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabIndex = 38
        Me.LinkLabel1.Location = New System.Drawing.Point(1027, 9)
        Me.LinkLabel1.Size = New System.Drawing.Size(108, 20)
        Me.LinkLabel1.Text = "Instructions"
        Me.LinkLabel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 39
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Size = New System.Drawing.Size(170, 20)
        Me.Label1.Text = "ITR-4U AY 2023-24"
        Me.Label1.AutoSize = True
        Me.Panel1.Controls.Add(Me.txtForm10IEAckNo2)
        Me.txtForm10IEAckNo2.Name = "txtForm10IEAckNo2"
        Me.txtForm10IEAckNo2.TabIndex = 40
        Me.txtForm10IEAckNo2.Location = New System.Drawing.Point(320, 133)
        Me.txtForm10IEAckNo2.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.mskForm10IEDate2)
        Me.mskForm10IEDate2.Name = "mskForm10IEDate2"
        Me.mskForm10IEDate2.TabIndex = 41
        Me.mskForm10IEDate2.Location = New System.Drawing.Point(476, 133)
        Me.mskForm10IEDate2.Size = New System.Drawing.Size(110, 24)
        Me.Panel1.Controls.Add(Me.txtForm10IEAckNo1)
        Me.txtForm10IEAckNo1.Name = "txtForm10IEAckNo1"
        Me.txtForm10IEAckNo1.TabIndex = 42
        Me.txtForm10IEAckNo1.Location = New System.Drawing.Point(592, 133)
        Me.txtForm10IEAckNo1.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.mskForm10IEDate1)
        Me.mskForm10IEDate1.Name = "mskForm10IEDate1"
        Me.mskForm10IEDate1.TabIndex = 43
        Me.mskForm10IEDate1.Location = New System.Drawing.Point(748, 133)
        Me.mskForm10IEDate1.Size = New System.Drawing.Size(110, 24)
        Me.Panel1.Controls.Add(Me.CboAY2)
        Me.CboAY2.Name = "CboAY2"
        Me.CboAY2.TabIndex = 44
        Me.CboAY2.Location = New System.Drawing.Point(864, 133)
        Me.CboAY2.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.CboAY1)
        Me.CboAY1.Name = "CboAY1"
        Me.CboAY1.TabIndex = 45
        Me.CboAY1.Location = New System.Drawing.Point(1020, 133)
        Me.CboAY1.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.Controls.Add(Me.rdoNoteligible)
        Me.rdoNoteligible.Name = "rdoNoteligible"
        Me.rdoNoteligible.TabIndex = 46
        Me.rdoNoteligible.Location = New System.Drawing.Point(1176, 133)
        Me.rdoNoteligible.Size = New System.Drawing.Size(140, 24)
        Me.rdoNoteligible.Text = "Noteligible"
        'TabPage1
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 47
        Me.Label3.Location = New System.Drawing.Point(588, 322)
        Me.Label3.Size = New System.Drawing.Size(105, 21)
        Me.Label3.Text = "Mobile No *"
        Me.Label3.AutoSize = True
        Me.TabPage1.Controls.Add(Me.cboStatus)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.TabIndex = 48
        Me.cboStatus.Location = New System.Drawing.Point(8, 793)
        Me.cboStatus.Size = New System.Drawing.Size(150, 24)
        Me.cboStatus.Items.AddRange(New Object() {"HUF", "Firm", "Individual"})
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.TabIndex = 49
        Me.txtAddress2.Location = New System.Drawing.Point(828, 191)
        Me.txtAddress2.Size = New System.Drawing.Size(293, 23)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 50
        Me.Label16.Location = New System.Drawing.Point(588, 193)
        Me.Label16.Size = New System.Drawing.Size(148, 20)
        Me.Label16.Text = "Name of Premises"
        Me.Label16.AutoSize = True
        Me.TabPage1.Controls.Add(Me.txtMobileNo2)
        Me.txtMobileNo2.Name = "txtMobileNo2"
        Me.txtMobileNo2.TabIndex = 51
        Me.txtMobileNo2.Location = New System.Drawing.Point(164, 793)
        Me.txtMobileNo2.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.cboCountry)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.TabIndex = 52
        Me.cboCountry.Location = New System.Drawing.Point(320, 793)
        Me.cboCountry.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.txtMobileNo1)
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtMobileNo1.TabIndex = 53
        Me.txtMobileNo1.Location = New System.Drawing.Point(828, 311)
        Me.txtMobileNo1.Size = New System.Drawing.Size(294, 23)
        Me.TabPage1.Controls.Add(Me.txtPhoneNo)
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.TabIndex = 54
        Me.txtPhoneNo.Location = New System.Drawing.Point(476, 793)
        Me.txtPhoneNo.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.txtSTDCode)
        Me.txtSTDCode.Name = "txtSTDCode"
        Me.txtSTDCode.TabIndex = 55
        Me.txtSTDCode.Location = New System.Drawing.Point(632, 793)
        Me.txtSTDCode.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.cboState)
        Me.cboState.Name = "cboState"
        Me.cboState.TabIndex = 56
        Me.cboState.Location = New System.Drawing.Point(828, 250)
        Me.cboState.Size = New System.Drawing.Size(292, 25)
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabPage1.Controls.Add(Me.txtAddress4)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.TabIndex = 57
        Me.txtAddress4.Location = New System.Drawing.Point(828, 220)
        Me.txtAddress4.Size = New System.Drawing.Size(293, 23)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.TabIndex = 58
        Me.txtEmail.Location = New System.Drawing.Point(233, 316)
        Me.txtEmail.Size = New System.Drawing.Size(294, 23)
        Me.TabPage1.Controls.Add(Me.txtPIN)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.TabIndex = 59
        Me.txtPIN.Location = New System.Drawing.Point(233, 286)
        Me.txtPIN.Size = New System.Drawing.Size(107, 23)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.TabIndex = 60
        Me.txtCity.Location = New System.Drawing.Point(233, 255)
        Me.txtCity.Size = New System.Drawing.Size(293, 23)
        Me.TabPage1.Controls.Add(Me.txtAddress3)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.TabIndex = 61
        Me.txtAddress3.Location = New System.Drawing.Point(233, 224)
        Me.txtAddress3.Size = New System.Drawing.Size(293, 23)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.TabIndex = 62
        Me.txtAddress1.Location = New System.Drawing.Point(233, 193)
        Me.txtAddress1.Size = New System.Drawing.Size(293, 23)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 63
        Me.Label17.Location = New System.Drawing.Point(25, 319)
        Me.Label17.Size = New System.Drawing.Size(135, 20)
        Me.Label17.Text = "E-mail Address *"
        Me.Label17.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 64
        Me.Label14.Location = New System.Drawing.Point(28, 288)
        Me.Label14.Size = New System.Drawing.Size(47, 20)
        Me.Label14.Text = "PIN *"
        Me.Label14.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 65
        Me.Label13.Location = New System.Drawing.Point(588, 256)
        Me.Label13.Size = New System.Drawing.Size(59, 20)
        Me.Label13.Text = "State *"
        Me.Label13.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 66
        Me.Label12.Location = New System.Drawing.Point(24, 257)
        Me.Label12.Size = New System.Drawing.Size(154, 20)
        Me.Label12.Text = "Town/City/District *"
        Me.Label12.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 67
        Me.Label11.Location = New System.Drawing.Point(588, 223)
        Me.Label11.Size = New System.Drawing.Size(118, 20)
        Me.Label11.Text = "Area/Locality *"
        Me.Label11.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 68
        Me.Label10.Location = New System.Drawing.Point(25, 226)
        Me.Label10.Size = New System.Drawing.Size(198, 20)
        Me.Label10.Text = "Road/Street/Post Office *"
        Me.Label10.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 69
        Me.Label9.Location = New System.Drawing.Point(25, 196)
        Me.Label9.Size = New System.Drawing.Size(163, 20)
        Me.Label9.Text = "Flat Door Block No *"
        Me.Label9.AutoSize = True
        Me.TabPage1.Controls.Add(Me.mskDOB)
        Me.mskDOB.Name = "mskDOB"
        Me.mskDOB.TabIndex = 70
        Me.mskDOB.Location = New System.Drawing.Point(233, 162)
        Me.mskDOB.Size = New System.Drawing.Size(126, 23)
        Me.mskDOB.Mask = "00/00/0000"
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 71
        Me.Label8.Location = New System.Drawing.Point(591, 162)
        Me.Label8.Size = New System.Drawing.Size(43, 20)
        Me.Label8.Text = "PAN"
        Me.Label8.AutoSize = True
        Me.TabPage1.Controls.Add(Me.txtLastName)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.TabIndex = 72
        Me.txtLastName.Location = New System.Drawing.Point(828, 132)
        Me.txtLastName.Size = New System.Drawing.Size(293, 23)
        Me.TabPage1.Controls.Add(Me.txtMiddleName)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.TabIndex = 73
        Me.txtMiddleName.Location = New System.Drawing.Point(531, 132)
        Me.txtMiddleName.Size = New System.Drawing.Size(293, 23)
        Me.TabPage1.Controls.Add(Me.txtFirstName)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.TabIndex = 74
        Me.txtFirstName.Location = New System.Drawing.Point(233, 132)
        Me.txtFirstName.Size = New System.Drawing.Size(293, 23)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 75
        Me.Label6.Location = New System.Drawing.Point(25, 165)
        Me.Label6.Size = New System.Drawing.Size(116, 20)
        Me.Label6.Text = "Date of Birth *"
        Me.Label6.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 76
        Me.Label5.Location = New System.Drawing.Point(25, 134)
        Me.Label5.Size = New System.Drawing.Size(64, 20)
        Me.Label5.Text = "Name *"
        Me.Label5.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 77
        Me.Label2.Location = New System.Drawing.Point(4, 96)
        Me.Label2.Size = New System.Drawing.Size(243, 20)
        Me.Label2.Text = "Part-A Personal Information"
        Me.Label2.AutoSize = True
        Me.TabPage1.Controls.Add(Me.txtIntermediaryCity)
        Me.txtIntermediaryCity.Name = "txtIntermediaryCity"
        Me.txtIntermediaryCity.TabIndex = 78
        Me.txtIntermediaryCity.Location = New System.Drawing.Point(831, 763)
        Me.txtIntermediaryCity.Size = New System.Drawing.Size(298, 23)
        Me.TabPage1.Controls.Add(Me.txtIntemediaryName)
        Me.txtIntemediaryName.Name = "txtIntemediaryName"
        Me.txtIntemediaryName.TabIndex = 79
        Me.txtIntemediaryName.Location = New System.Drawing.Point(336, 764)
        Me.txtIntemediaryName.Size = New System.Drawing.Size(487, 23)
        Me.TabPage1.Controls.Add(Me.chkERI)
        Me.chkERI.Name = "chkERI"
        Me.chkERI.TabIndex = 80
        Me.chkERI.Location = New System.Drawing.Point(37, 763)
        Me.chkERI.Size = New System.Drawing.Size(280, 24)
        Me.chkERI.Text = "e-Return Intermediary Name, City"
        Me.TabPage1.Controls.Add(Me.cboReturnCode)
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.cboReturnCode.TabIndex = 81
        Me.cboReturnCode.Location = New System.Drawing.Point(233, 411)
        Me.cboReturnCode.Size = New System.Drawing.Size(293, 25)
        Me.cboReturnCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturnCode.Items.AddRange(New Object() {"11-On or Before due date u/s 139(1)", "12-Belated u/s 139(4)", "13-In Response to Notice u/s 142(1)", "14-In Response to Notice u/s 148", "15-Response to Notice u/s 153A", "16-Response to Notice u/s 153C", "17-Revised u/s 139(5)", "18-Defective u/s 139(9)", "20-u/s 119(2)(b)", "21-139(8A)", "17-Revised Return-139(5)", "18-Response to Notice-u/s 139(9)", "", "17-Revised 139(5)", "12-After due date-139(4)"})
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 82
        Me.Label28.Location = New System.Drawing.Point(25, 417)
        Me.Label28.Size = New System.Drawing.Size(152, 20)
        Me.Label28.Text = "Return Filling Code"
        Me.Label28.AutoSize = True
        Me.TabPage1.Controls.Add(Me.cboReturnType)
        Me.cboReturnType.Name = "cboReturnType"
        Me.cboReturnType.TabIndex = 83
        Me.cboReturnType.Location = New System.Drawing.Point(824, 100)
        Me.cboReturnType.Size = New System.Drawing.Size(295, 25)
        Me.cboReturnType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised", "Rectification", "Defective Return u/s139(9)"})
        Me.TabPage1.Controls.Add(Me.txtRetDate)
        Me.txtRetDate.Name = "txtRetDate"
        Me.txtRetDate.TabIndex = 84
        Me.txtRetDate.Location = New System.Drawing.Point(821, 443)
        Me.txtRetDate.Size = New System.Drawing.Size(297, 23)
        Me.txtRetDate.Mask = "00/00/0000"
        Me.TabPage1.Controls.Add(Me.txtAcknowNo)
        Me.txtAcknowNo.Name = "txtAcknowNo"
        Me.txtAcknowNo.TabIndex = 85
        Me.txtAcknowNo.Location = New System.Drawing.Point(823, 411)
        Me.txtAcknowNo.Size = New System.Drawing.Size(295, 23)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 86
        Me.Label24.Location = New System.Drawing.Point(591, 448)
        Me.Label24.Size = New System.Drawing.Size(178, 20)
        Me.Label24.Text = "Date of Orignal Return"
        Me.Label24.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 87
        Me.Label23.Location = New System.Drawing.Point(589, 411)
        Me.Label23.Size = New System.Drawing.Size(181, 20)
        Me.Label23.Text = "Original Return Ack No"
        Me.Label23.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 88
        Me.Label22.Location = New System.Drawing.Point(681, 101)
        Me.Label22.Size = New System.Drawing.Size(99, 18)
        Me.Label22.Text = "Return Type"
        Me.Label22.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label75)
        Me.Label75.Name = "Label75"
        Me.Label75.TabIndex = 89
        Me.Label75.Location = New System.Drawing.Point(28, 480)
        Me.Label75.Size = New System.Drawing.Size(780, 48)
        Me.Label75.Text = "If filed in response to notice u/s 139(9)/142(1)/148/153A/153C or order u/s 119(2)" & "(b)- enter Unique Number/Document Identification Number (DIN)"
        Me.Label75.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label99)
        Me.Label99.Name = "Label99"
        Me.Label99.TabIndex = 90
        Me.Label99.Location = New System.Drawing.Point(53, 612)
        Me.Label99.Size = New System.Drawing.Size(796, 48)
        Me.Label99.Text = "Have you deposited amount or aggregate of amounts exceeding Rs. 1 Crore in one or" & " more current account during the previous year?"
        Me.Label99.AutoSize = True
        Me.TabPage1.Controls.Add(Me.txtPIncFrmHVehicles)
        Me.txtPIncFrmHVehicles.Name = "txtPIncFrmHVehicles"
        Me.txtPIncFrmHVehicles.TabIndex = 91
        Me.txtPIncFrmHVehicles.Location = New System.Drawing.Point(788, 793)
        Me.txtPIncFrmHVehicles.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.txtGTOother)
        Me.txtGTOother.Name = "txtGTOother"
        Me.txtGTOother.TabIndex = 92
        Me.txtGTOother.Location = New System.Drawing.Point(944, 793)
        Me.txtGTOother.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.txtGTOaccount)
        Me.txtGTOaccount.Name = "txtGTOaccount"
        Me.txtGTOaccount.TabIndex = 93
        Me.txtGTOaccount.Location = New System.Drawing.Point(8, 823)
        Me.txtGTOaccount.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.sprTDSOnSalary)
        Me.sprTDSOnSalary.Name = "sprTDSOnSalary"
        Me.sprTDSOnSalary.TabIndex = 94
        Me.sprTDSOnSalary.Location = New System.Drawing.Point(8, 853)
        Me.sprTDSOnSalary.Size = New System.Drawing.Size(1200, 160)
        Me.sprTDSOnSalary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDSOnSalary_Sheet1})
        Me.sprTDSOnSalary_Sheet1.SheetName = "Sheet1"
        Me.sprTDSOnSalary_Sheet1.ColumnCount = 4
        Me.sprTDSOnSalary_Sheet1.RowCount = 10
        Me.sprTDSOnSalary.ContextMenuStrip = Me.mnuOption
        Me.TabPage1.Controls.Add(Me.mskNoticeDate)
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.mskNoticeDate.TabIndex = 95
        Me.mskNoticeDate.Location = New System.Drawing.Point(233, 448)
        Me.mskNoticeDate.Size = New System.Drawing.Size(297, 23)
        Me.mskNoticeDate.Mask = "00/00/0000"
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.TabIndex = 96
        Me.txtPAN.Location = New System.Drawing.Point(827, 161)
        Me.txtPAN.Size = New System.Drawing.Size(293, 23)
        Me.txtPAN.Mask = "LLLLL0000L"
        Me.TabPage1.Controls.Add(Me.Label91)
        Me.Label91.Name = "Label91"
        Me.Label91.TabIndex = 97
        Me.Label91.Location = New System.Drawing.Point(36, 558)
        Me.Label91.Size = New System.Drawing.Size(1051, 37)
        Me.Label91.Text = "Label 91"
        Me.Label91.AutoSize = True
        Me.TabPage1.Controls.Add(Me.txtAadharNo)
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.txtAadharNo.TabIndex = 98
        Me.txtAadharNo.Location = New System.Drawing.Point(233, 347)
        Me.txtAadharNo.Size = New System.Drawing.Size(294, 23)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.Label98.Name = "Label98"
        Me.Label98.TabIndex = 99
        Me.Label98.Location = New System.Drawing.Point(591, 351)
        Me.Label98.Size = New System.Drawing.Size(195, 17)
        Me.Label98.Text = "Aadhaar Enrolment Id"
        Me.Label98.AutoSize = True
        Me.TabPage1.Controls.Add(Me.txtTotal44AE)
        Me.txtTotal44AE.Name = "txtTotal44AE"
        Me.txtTotal44AE.TabIndex = 100
        Me.txtTotal44AE.Location = New System.Drawing.Point(8, 1019)
        Me.txtTotal44AE.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.txtSalaryInterestPaid)
        Me.txtSalaryInterestPaid.Name = "txtSalaryInterestPaid"
        Me.txtSalaryInterestPaid.TabIndex = 101
        Me.txtSalaryInterestPaid.Location = New System.Drawing.Point(164, 1019)
        Me.txtSalaryInterestPaid.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.Label103)
        Me.Label103.Name = "Label103"
        Me.Label103.TabIndex = 102
        Me.Label103.Location = New System.Drawing.Point(53, 708)
        Me.Label103.Size = New System.Drawing.Size(825, 43)
        Me.Label103.Text = "Have you incurred expenditure of amount or aggregate of amount exceeding Rs. 1 la" & "kh on consumption of electricity during the previous year?"
        Me.Label103.AutoSize = True
        Me.TabPage1.Controls.Add(Me.txtTotalBP)
        Me.txtTotalBP.Name = "txtTotalBP"
        Me.txtTotalBP.TabIndex = 103
        Me.txtTotalBP.Location = New System.Drawing.Point(320, 1019)
        Me.txtTotalBP.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.txtZipCode)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.TabIndex = 104
        Me.txtZipCode.Location = New System.Drawing.Point(476, 1019)
        Me.txtZipCode.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.txtAadharId)
        Me.txtAadharId.Name = "txtAadharId"
        Me.txtAadharId.TabIndex = 105
        Me.txtAadharId.Location = New System.Drawing.Point(828, 341)
        Me.txtAadharId.Size = New System.Drawing.Size(294, 23)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 106
        Me.Label15.Location = New System.Drawing.Point(588, 284)
        Me.Label15.Size = New System.Drawing.Size(175, 20)
        Me.Label15.Text = "Nature of Employment"
        Me.Label15.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label87)
        Me.Label87.Name = "Label87"
        Me.Label87.TabIndex = 107
        Me.Label87.Location = New System.Drawing.Point(28, 533)
        Me.Label87.Size = New System.Drawing.Size(929, 17)
        Me.Label87.Text = "Are you filing return of income under Seventh proviso to section 139(1) but other" & "wise not required to furnish return of income?"
        Me.Label87.AutoSize = True
        Me.TabPage1.Controls.Add(Me.txtMobCon)
        Me.txtMobCon.Name = "txtMobCon"
        Me.txtMobCon.TabIndex = 108
        Me.txtMobCon.Location = New System.Drawing.Point(632, 1019)
        Me.txtMobCon.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.txtMobCon1)
        Me.txtMobCon1.Name = "txtMobCon1"
        Me.txtMobCon1.TabIndex = 109
        Me.txtMobCon1.Location = New System.Drawing.Point(788, 1019)
        Me.txtMobCon1.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Controls.Add(Me.btnBussMaster)
        Me.btnBussMaster.Name = "btnBussMaster"
        Me.btnBussMaster.TabIndex = 110
        Me.btnBussMaster.Location = New System.Drawing.Point(944, 1019)
        Me.btnBussMaster.Size = New System.Drawing.Size(100, 24)
        Me.btnBussMaster.Text = "Buss Master"
        Me.TabPage1.Controls.Add(Me.sprGST)
        Me.sprGST.Name = "sprGST"
        Me.sprGST.TabIndex = 111
        Me.sprGST.Location = New System.Drawing.Point(8, 1049)
        Me.sprGST.Size = New System.Drawing.Size(1200, 160)
        Me.sprGST.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGST_Sheet1})
        Me.sprGST_Sheet1.SheetName = "Sheet1"
        Me.sprGST_Sheet1.ColumnCount = 2
        Me.sprGST_Sheet1.RowCount = 10
        Me.sprGST.ContextMenuStrip = Me.mnuOption
        Me.TabPage1.Controls.Add(Me.cboEmployerCategory)
        Me.cboEmployerCategory.Name = "cboEmployerCategory"
        Me.cboEmployerCategory.TabIndex = 112
        Me.cboEmployerCategory.Location = New System.Drawing.Point(828, 281)
        Me.cboEmployerCategory.Size = New System.Drawing.Size(292, 25)
        Me.cboEmployerCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployerCategory.Items.AddRange(New Object() {"Central Government", "State Government", "Public Sector Unit", "Pensioners", "Others", "Not Applicable", "", "Not Applicable : NA", "State Government : SGOV", "Central Government : CGOV"})
        Me.TabPage1.Controls.Add(Me.lblHeader)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.TabIndex = 113
        Me.lblHeader.Location = New System.Drawing.Point(8, 4)
        Me.lblHeader.Size = New System.Drawing.Size(1163, 68)
        Me.lblHeader.Text = "Header"
        Me.lblHeader.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 114
        Me.Label27.Location = New System.Drawing.Point(53, 658)
        Me.Label27.Size = New System.Drawing.Size(817, 48)
        Me.Label27.Text = "Have you incurred expenditure of an amount or aggregate of amount exceeding Rs. 2" & " lakhs for travel to a foreign country for yourself or for any other person?"
        Me.Label27.AutoSize = True
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 115
        Me.Label4.Location = New System.Drawing.Point(8, 384)
        Me.Label4.Size = New System.Drawing.Size(151, 20)
        Me.Label4.Text = "FILING STATUS "
        Me.Label4.AutoSize = True
        Me.TabPage1.Controls.Add(Me.cboElectric)
        Me.cboElectric.Name = "cboElectric"
        Me.cboElectric.TabIndex = 116
        Me.cboElectric.Location = New System.Drawing.Point(879, 706)
        Me.cboElectric.Size = New System.Drawing.Size(68, 25)
        Me.cboElectric.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElectric.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.TabPage1.Controls.Add(Me.cboTravelExpenses)
        Me.cboTravelExpenses.Name = "cboTravelExpenses"
        Me.cboTravelExpenses.TabIndex = 117
        Me.cboTravelExpenses.Location = New System.Drawing.Point(879, 660)
        Me.cboTravelExpenses.Size = New System.Drawing.Size(68, 25)
        Me.cboTravelExpenses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTravelExpenses.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.TabPage1.Controls.Add(Me.cboDiposited1Crore)
        Me.cboDiposited1Crore.Name = "cboDiposited1Crore"
        Me.cboDiposited1Crore.TabIndex = 118
        Me.cboDiposited1Crore.Location = New System.Drawing.Point(879, 610)
        Me.cboDiposited1Crore.Size = New System.Drawing.Size(68, 25)
        Me.cboDiposited1Crore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDiposited1Crore.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.TabPage1.Controls.Add(Me.txtElectric)
        Me.txtElectric.Name = "txtElectric"
        Me.txtElectric.TabIndex = 119
        Me.txtElectric.Location = New System.Drawing.Point(955, 706)
        Me.txtElectric.Size = New System.Drawing.Size(167, 23)
        Me.TabPage1.Controls.Add(Me.txtTravelExpenses)
        Me.txtTravelExpenses.Name = "txtTravelExpenses"
        Me.txtTravelExpenses.TabIndex = 120
        Me.txtTravelExpenses.Location = New System.Drawing.Point(953, 658)
        Me.txtTravelExpenses.Size = New System.Drawing.Size(167, 23)
        Me.TabPage1.Controls.Add(Me.txtDiposited1Crore)
        Me.txtDiposited1Crore.Name = "txtDiposited1Crore"
        Me.txtDiposited1Crore.TabIndex = 121
        Me.txtDiposited1Crore.Location = New System.Drawing.Point(955, 612)
        Me.txtDiposited1Crore.Size = New System.Drawing.Size(167, 23)
        Me.TabPage1.Controls.Add(Me.cboSevenProvo)
        Me.cboSevenProvo.Name = "cboSevenProvo"
        Me.cboSevenProvo.TabIndex = 122
        Me.cboSevenProvo.Location = New System.Drawing.Point(1009, 527)
        Me.cboSevenProvo.Size = New System.Drawing.Size(68, 25)
        Me.cboSevenProvo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSevenProvo.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.TabPage1.Controls.Add(Me.Label86)
        Me.Label86.Name = "Label86"
        Me.Label86.TabIndex = 123
        Me.Label86.Location = New System.Drawing.Point(28, 449)
        Me.Label86.Size = New System.Drawing.Size(108, 23)
        Me.Label86.Text = "Notice Date"
        Me.Label86.AutoSize = True
        'TabPage2
        Me.TabPage2.Controls.Add(Me.Label85)
        Me.Label85.Name = "Label85"
        Me.Label85.TabIndex = 124
        Me.Label85.Location = New System.Drawing.Point(56, 287)
        Me.Label85.Size = New System.Drawing.Size(280, 20)
        Me.Label85.Text = "v. Entertainment allowance u/s 16(ii)"
        Me.Label85.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 125
        Me.Label19.Location = New System.Drawing.Point(664, 385)
        Me.Label19.Size = New System.Drawing.Size(592, 20)
        Me.Label19.Text = "Maximum Loss from House property that can be set-off is Rs. 2 Lakh"
        Me.Label19.AutoSize = True
        Me.TabPage2.Controls.Add(Me.txtGrossTotalIncome)
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtGrossTotalIncome.TabIndex = 126
        Me.txtGrossTotalIncome.Location = New System.Drawing.Point(927, 774)
        Me.txtGrossTotalIncome.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtOtherIncom)
        Me.txtOtherIncom.Name = "txtOtherIncom"
        Me.txtOtherIncom.TabIndex = 127
        Me.txtOtherIncom.Location = New System.Drawing.Point(8, 807)
        Me.txtOtherIncom.Size = New System.Drawing.Size(150, 24)
        Me.TabPage2.Controls.Add(Me.txtHouseIncome)
        Me.txtHouseIncome.Name = "txtHouseIncome"
        Me.txtHouseIncome.TabIndex = 128
        Me.txtHouseIncome.Location = New System.Drawing.Point(927, 598)
        Me.txtHouseIncome.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 129
        Me.Label32.Location = New System.Drawing.Point(28, 783)
        Me.Label32.Size = New System.Drawing.Size(242, 18)
        Me.Label32.Text = "B4.Gross Total Income(1+2+3)"
        Me.Label32.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 130
        Me.Label31.Location = New System.Drawing.Point(28, 629)
        Me.Label31.Size = New System.Drawing.Size(414, 18)
        Me.Label31.Text = "B3.Income chargeable under the head 'Other Sources'"
        Me.Label31.AutoSize = True
        Me.TabPage2.Controls.Add(Me.cboHPType)
        Me.cboHPType.Name = "cboHPType"
        Me.cboHPType.TabIndex = 131
        Me.cboHPType.Location = New System.Drawing.Point(541, 385)
        Me.cboHPType.Size = New System.Drawing.Size(112, 24)
        Me.cboHPType.Items.AddRange(New Object() {"Let Out", "Self-Occupied", "Deemed let out", "", "Self Occupied"})
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 132
        Me.Label20.Location = New System.Drawing.Point(8, 7)
        Me.Label20.Size = New System.Drawing.Size(1113, 27)
        Me.Label20.Text = "Part B && C  Gross Total Income"
        Me.Label20.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label100)
        Me.Label100.Name = "Label100"
        Me.Label100.TabIndex = 133
        Me.Label100.Location = New System.Drawing.Point(28, 386)
        Me.Label100.Size = New System.Drawing.Size(423, 18)
        Me.Label100.Text = "B2. House Property    (If let out, furnish details below –)"
        Me.Label100.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label96)
        Me.Label96.Name = "Label96"
        Me.Label96.TabIndex = 134
        Me.Label96.Location = New System.Drawing.Point(88, 560)
        Me.Label96.Size = New System.Drawing.Size(463, 20)
        Me.Label96.Text = "vi. Arrears/Unrealised rent received during the year less 30%"
        Me.Label96.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label102)
        Me.Label102.Name = "Label102"
        Me.Label102.TabIndex = 135
        Me.Label102.Location = New System.Drawing.Point(768, 69)
        Me.Label102.Size = New System.Drawing.Size(262, 20)
        Me.Label102.Text = "c. Profit in lieu of salary u/s  17(3)"
        Me.Label102.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label101)
        Me.Label101.Name = "Label101"
        Me.Label101.TabIndex = 136
        Me.Label101.Location = New System.Drawing.Point(56, 260)
        Me.Label101.Size = New System.Drawing.Size(255, 20)
        Me.Label101.Text = "iv. Standard deduction u/s 16(ia) "
        Me.Label101.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label106)
        Me.Label106.Name = "Label106"
        Me.Label106.TabIndex = 137
        Me.Label106.Location = New System.Drawing.Point(21, 38)
        Me.Label106.Size = New System.Drawing.Size(142, 18)
        Me.Label106.Text = "B1. Salary Details"
        Me.Label106.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label105)
        Me.Label105.Name = "Label105"
        Me.Label105.TabIndex = 138
        Me.Label105.Location = New System.Drawing.Point(49, 69)
        Me.Label105.Size = New System.Drawing.Size(202, 20)
        Me.Label105.Text = "ia. Salary as per u/s 17(1)"
        Me.Label105.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label104)
        Me.Label104.Name = "Label104"
        Me.Label104.TabIndex = 139
        Me.Label104.Location = New System.Drawing.Point(49, 102)
        Me.Label104.Size = New System.Drawing.Size(849, 20)
        Me.Label104.Text = "ii. Less allowances to the extent exempt u/s 10 (Ensure that it is included in Sa" & "lary income u/s 17(1)/17(2)/17(3))"
        Me.Label104.AutoSize = True
        Me.TabPage2.Controls.Add(Me.txtGTO6Per)
        Me.txtGTO6Per.Name = "txtGTO6Per"
        Me.txtGTO6Per.TabIndex = 140
        Me.txtGTO6Per.Location = New System.Drawing.Point(164, 807)
        Me.txtGTO6Per.Size = New System.Drawing.Size(150, 24)
        Me.TabPage2.Controls.Add(Me.txtGTO8Per)
        Me.txtGTO8Per.Name = "txtGTO8Per"
        Me.txtGTO8Per.TabIndex = 141
        Me.txtGTO8Per.Location = New System.Drawing.Point(320, 807)
        Me.txtGTO8Per.Size = New System.Drawing.Size(150, 24)
        Me.TabPage2.Controls.Add(Me.txtTotal44AD)
        Me.txtTotal44AD.Name = "txtTotal44AD"
        Me.txtTotal44AD.TabIndex = 142
        Me.txtTotal44AD.Location = New System.Drawing.Point(476, 807)
        Me.txtTotal44AD.Size = New System.Drawing.Size(150, 24)
        Me.TabPage2.Controls.Add(Me.txtGTO44ADA)
        Me.txtGTO44ADA.Name = "txtGTO44ADA"
        Me.txtGTO44ADA.TabIndex = 143
        Me.txtGTO44ADA.Location = New System.Drawing.Point(632, 807)
        Me.txtGTO44ADA.Size = New System.Drawing.Size(150, 24)
        Me.TabPage2.Controls.Add(Me.txt44ADA)
        Me.txt44ADA.Name = "txt44ADA"
        Me.txt44ADA.TabIndex = 144
        Me.txt44ADA.Location = New System.Drawing.Point(788, 807)
        Me.txt44ADA.Size = New System.Drawing.Size(150, 24)
        Me.TabPage2.Controls.Add(Me.Label109)
        Me.Label109.Name = "Label109"
        Me.Label109.TabIndex = 145
        Me.Label109.Location = New System.Drawing.Point(88, 530)
        Me.Label109.Size = New System.Drawing.Size(295, 20)
        Me.Label109.Text = "v. Interest payable on borrowed capital"
        Me.Label109.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label108)
        Me.Label108.Name = "Label108"
        Me.Label108.TabIndex = 146
        Me.Label108.Location = New System.Drawing.Point(88, 590)
        Me.Label108.Size = New System.Drawing.Size(522, 20)
        Me.Label108.Text = "vii. Income chargeable under the head ‘House Property’ (iii – iv – v+vi)"
        Me.Label108.AutoSize = True
        Me.TabPage2.Controls.Add(Me.txtHPMuncipal)
        Me.txtHPMuncipal.Name = "txtHPMuncipal"
        Me.txtHPMuncipal.TabIndex = 147
        Me.txtHPMuncipal.Location = New System.Drawing.Point(663, 438)
        Me.txtHPMuncipal.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtHPAnnu)
        Me.txtHPAnnu.Name = "txtHPAnnu"
        Me.txtHPAnnu.TabIndex = 148
        Me.txtHPAnnu.Location = New System.Drawing.Point(663, 469)
        Me.txtHPAnnu.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtHP30)
        Me.txtHP30.Name = "txtHP30"
        Me.txtHP30.TabIndex = 149
        Me.txtHP30.Location = New System.Drawing.Point(663, 500)
        Me.txtHP30.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtHpInterest)
        Me.txtHpInterest.Name = "txtHpInterest"
        Me.txtHpInterest.TabIndex = 150
        Me.txtHpInterest.Location = New System.Drawing.Point(663, 530)
        Me.txtHpInterest.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtHPRent)
        Me.txtHPRent.Name = "txtHPRent"
        Me.txtHPRent.TabIndex = 151
        Me.txtHPRent.Location = New System.Drawing.Point(663, 407)
        Me.txtHPRent.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 152
        Me.Label30.Location = New System.Drawing.Point(387, 69)
        Me.Label30.Size = New System.Drawing.Size(242, 20)
        Me.Label30.Text = "b. Value of perquisites u/s17(2)"
        Me.Label30.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label112)
        Me.Label112.Name = "Label112"
        Me.Label112.TabIndex = 153
        Me.Label112.Location = New System.Drawing.Point(88, 442)
        Me.Label112.Size = New System.Drawing.Size(231, 20)
        Me.Label112.Text = "ii. Tax paid to local authorities"
        Me.Label112.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label111)
        Me.Label111.Name = "Label111"
        Me.Label111.TabIndex = 154
        Me.Label111.Location = New System.Drawing.Point(88, 471)
        Me.Label111.Size = New System.Drawing.Size(172, 20)
        Me.Label111.Text = "iii. Annual Value (i – ii)"
        Me.Label111.AutoSize = True
        Me.TabPage2.Controls.Add(Me.txtSalNet)
        Me.txtSalNet.Name = "txtSalNet"
        Me.txtSalNet.TabIndex = 155
        Me.txtSalNet.Location = New System.Drawing.Point(927, 246)
        Me.txtSalNet.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtSal16iiDed)
        Me.txtSal16iiDed.Name = "txtSal16iiDed"
        Me.txtSal16iiDed.TabIndex = 156
        Me.txtSal16iiDed.Location = New System.Drawing.Point(456, 283)
        Me.txtSal16iiDed.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtSal16iiiDed)
        Me.txtSal16iiiDed.Name = "txtSal16iiiDed"
        Me.txtSal16iiiDed.TabIndex = 157
        Me.txtSal16iiiDed.Location = New System.Drawing.Point(456, 310)
        Me.txtSal16iiiDed.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 158
        Me.Label29.Location = New System.Drawing.Point(56, 343)
        Me.Label29.Size = New System.Drawing.Size(464, 20)
        Me.Label29.Text = "vii. Income chargeable under the head ‘Salaries’ ( iii - iv -v-vi)"
        Me.Label29.AutoSize = True
        Me.TabPage2.Controls.Add(Me.txtSalLieu)
        Me.txtSalLieu.Name = "txtSalLieu"
        Me.txtSalLieu.TabIndex = 159
        Me.txtSalLieu.Location = New System.Drawing.Point(1039, 69)
        Me.txtSalLieu.Size = New System.Drawing.Size(118, 23)
        Me.TabPage2.Controls.Add(Me.txtSalAllow)
        Me.txtSalAllow.Name = "txtSalAllow"
        Me.txtSalAllow.TabIndex = 160
        Me.txtSalAllow.Location = New System.Drawing.Point(927, 217)
        Me.txtSalAllow.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtSalPer)
        Me.txtSalPer.Name = "txtSalPer"
        Me.txtSalPer.TabIndex = 161
        Me.txtSalPer.Location = New System.Drawing.Point(645, 69)
        Me.txtSalPer.Size = New System.Drawing.Size(118, 23)
        Me.TabPage2.Controls.Add(Me.txtSal16iaDed)
        Me.txtSal16iaDed.Name = "txtSal16iaDed"
        Me.txtSal16iaDed.TabIndex = 162
        Me.txtSal16iaDed.Location = New System.Drawing.Point(456, 256)
        Me.txtSal16iaDed.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtSal)
        Me.txtSal.Name = "txtSal"
        Me.txtSal.TabIndex = 163
        Me.txtSal.Location = New System.Drawing.Point(259, 69)
        Me.txtSal.Size = New System.Drawing.Size(123, 23)
        Me.TabPage2.Controls.Add(Me.txtSalIncome)
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.txtSalIncome.TabIndex = 164
        Me.txtSalIncome.Location = New System.Drawing.Point(927, 319)
        Me.txtSalIncome.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtHPUnrealiseRent)
        Me.txtHPUnrealiseRent.Name = "txtHPUnrealiseRent"
        Me.txtHPUnrealiseRent.TabIndex = 165
        Me.txtHPUnrealiseRent.Location = New System.Drawing.Point(663, 561)
        Me.txtHPUnrealiseRent.Size = New System.Drawing.Size(194, 23)
        Me.TabPage2.Controls.Add(Me.txtDed57iia)
        Me.txtDed57iia.Name = "txtDed57iia"
        Me.txtDed57iia.TabIndex = 166
        Me.txtDed57iia.Location = New System.Drawing.Point(541, 754)
        Me.txtDed57iia.Size = New System.Drawing.Size(155, 23)
        Me.TabPage2.Controls.Add(Me.sprOS)
        Me.sprOS.Name = "sprOS"
        Me.sprOS.TabIndex = 167
        Me.sprOS.Location = New System.Drawing.Point(33, 655)
        Me.sprOS.Size = New System.Drawing.Size(882, 91)
        Me.sprOS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS_Sheet1})
        Me.sprOS_Sheet1.SheetName = "Sheet1"
        Me.sprOS_Sheet1.ColumnCount = 3
        Me.sprOS_Sheet1.RowCount = 10
        Me.sprOS.ContextMenuStrip = Me.mnuOption
        Me.TabPage2.Controls.Add(Me.sprSalAllowance)
        Me.sprSalAllowance.Name = "sprSalAllowance"
        Me.sprSalAllowance.TabIndex = 168
        Me.sprSalAllowance.Location = New System.Drawing.Point(55, 128)
        Me.sprSalAllowance.Size = New System.Drawing.Size(1022, 83)
        Me.sprSalAllowance.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSalAllowance_Sheet1})
        Me.sprSalAllowance_Sheet1.SheetName = "Sheet1"
        Me.sprSalAllowance_Sheet1.ColumnCount = 3
        Me.sprSalAllowance_Sheet1.RowCount = 10
        Me.sprSalAllowance.ContextMenuStrip = Me.mnuOption
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 169
        Me.Label63.Location = New System.Drawing.Point(56, 235)
        Me.Label63.Size = New System.Drawing.Size(152, 20)
        Me.Label63.Text = "iii. Net Salary (i – ii)"
        Me.Label63.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 170
        Me.Label64.Location = New System.Drawing.Point(88, 412)
        Me.Label64.Size = New System.Drawing.Size(359, 20)
        Me.Label64.Text = "i. Gross rent received/ receivable/ letable value"
        Me.Label64.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label95)
        Me.Label95.Name = "Label95"
        Me.Label95.TabIndex = 171
        Me.Label95.Location = New System.Drawing.Point(56, 315)
        Me.Label95.Size = New System.Drawing.Size(225, 20)
        Me.Label95.Text = "vi. Professional tax u/s 16(iii)"
        Me.Label95.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label97)
        Me.Label97.Name = "Label97"
        Me.Label97.TabIndex = 172
        Me.Label97.Location = New System.Drawing.Point(56, 754)
        Me.Label97.Size = New System.Drawing.Size(449, 20)
        Me.Label97.Text = "Less: Deduction u/s 57(iia) (in case of family pension only)"
        Me.Label97.AutoSize = True
        Me.TabPage2.Controls.Add(Me.Label110)
        Me.Label110.Name = "Label110"
        Me.Label110.TabIndex = 173
        Me.Label110.Location = New System.Drawing.Point(88, 501)
        Me.Label110.Size = New System.Drawing.Size(185, 20)
        Me.Label110.Text = "iv. 30% of Annual Value"
        Me.Label110.AutoSize = True
        'TabPage8
        Me.TabPage8.Controls.Add(Me.txtTotalIncome)
        Me.txtTotalIncome.Name = "txtTotalIncome"
        Me.txtTotalIncome.TabIndex = 174
        Me.txtTotalIncome.Location = New System.Drawing.Point(959, 266)
        Me.txtTotalIncome.Size = New System.Drawing.Size(205, 23)
        Me.TabPage8.Controls.Add(Me.sprDeduction)
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction.TabIndex = 175
        Me.sprDeduction.Location = New System.Drawing.Point(121, 85)
        Me.sprDeduction.Size = New System.Drawing.Size(1178, 135)
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction_Sheet1.SheetName = "Sheet1"
        Me.sprDeduction_Sheet1.ColumnCount = 4
        Me.sprDeduction_Sheet1.RowCount = 10
        Me.sprDeduction.ContextMenuStrip = Me.mnuOption
        Me.TabPage8.Controls.Add(Me.txtTotalDeduction)
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.txtTotalDeduction.TabIndex = 176
        Me.txtTotalDeduction.Location = New System.Drawing.Point(732, 229)
        Me.txtTotalDeduction.Size = New System.Drawing.Size(205, 23)
        Me.TabPage8.Controls.Add(Me.Label35)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 177
        Me.Label35.Location = New System.Drawing.Point(36, 265)
        Me.Label35.Size = New System.Drawing.Size(721, 18)
        Me.Label35.Text = "3. Total Income (B4-2) (To avail the benefit of carry forward and set-off loss, p" & "lease use ITR-2)"
        Me.Label35.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label33)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 178
        Me.Label33.Location = New System.Drawing.Point(36, 64)
        Me.Label33.Size = New System.Drawing.Size(245, 18)
        Me.Label33.Text = "1. Deduction under chapter VI A"
        Me.Label33.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label113)
        Me.Label113.Name = "Label113"
        Me.Label113.TabIndex = 179
        Me.Label113.Location = New System.Drawing.Point(117, 502)
        Me.Label113.Size = New System.Drawing.Size(149, 20)
        Me.Label113.Text = "i. Health Insurance"
        Me.Label113.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label114)
        Me.Label114.Name = "Label114"
        Me.Label114.TabIndex = 180
        Me.Label114.Location = New System.Drawing.Point(117, 532)
        Me.Label114.Size = New System.Drawing.Size(231, 20)
        Me.Label114.Text = "ii. Preventive Health CheckUp"
        Me.Label114.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label116)
        Me.Label116.Name = "Label116"
        Me.Label116.TabIndex = 181
        Me.Label116.Location = New System.Drawing.Point(805, 561)
        Me.Label116.Size = New System.Drawing.Size(181, 20)
        Me.Label116.Text = "iii. Medical Expenditure"
        Me.Label116.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label120)
        Me.Label120.Name = "Label120"
        Me.Label120.TabIndex = 182
        Me.Label120.Location = New System.Drawing.Point(805, 396)
        Me.Label120.Size = New System.Drawing.Size(149, 20)
        Me.Label120.Text = "i. Health Insurance"
        Me.Label120.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label121)
        Me.Label121.Name = "Label121"
        Me.Label121.TabIndex = 183
        Me.Label121.Location = New System.Drawing.Point(805, 430)
        Me.Label121.Size = New System.Drawing.Size(231, 20)
        Me.Label121.Text = "ii. Preventive Health CheckUp"
        Me.Label121.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label122)
        Me.Label122.Name = "Label122"
        Me.Label122.TabIndex = 184
        Me.Label122.Location = New System.Drawing.Point(768, 372)
        Me.Label122.Size = New System.Drawing.Size(85, 20)
        Me.Label122.Text = "a. Parents"
        Me.Label122.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label74)
        Me.Label74.Name = "Label74"
        Me.Label74.TabIndex = 185
        Me.Label74.Location = New System.Drawing.Point(117, 431)
        Me.Label74.Size = New System.Drawing.Size(231, 20)
        Me.Label74.Text = "ii. Preventive Health CheckUp"
        Me.Label74.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label115)
        Me.Label115.Name = "Label115"
        Me.Label115.TabIndex = 186
        Me.Label115.Location = New System.Drawing.Point(117, 561)
        Me.Label115.Size = New System.Drawing.Size(409, 48)
        Me.Label115.Text = "iii. Medical Expenditure (This deduction to be claimed on which health insurance " & "is not claimed)"
        Me.Label115.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label79)
        Me.Label79.Name = "Label79"
        Me.Label79.TabIndex = 187
        Me.Label79.Location = New System.Drawing.Point(117, 401)
        Me.Label79.Size = New System.Drawing.Size(149, 20)
        Me.Label79.Text = "i. Health Insurance"
        Me.Label79.AutoSize = True
        Me.TabPage8.Controls.Add(Me.txtDeduction)
        Me.txtDeduction.Name = "txtDeduction"
        Me.txtDeduction.TabIndex = 188
        Me.txtDeduction.Location = New System.Drawing.Point(491, 229)
        Me.txtDeduction.Size = New System.Drawing.Size(158, 23)
        Me.TabPage8.Controls.Add(Me.Label118)
        Me.Label118.Name = "Label118"
        Me.Label118.TabIndex = 189
        Me.Label118.Location = New System.Drawing.Point(805, 526)
        Me.Label118.Size = New System.Drawing.Size(231, 20)
        Me.Label118.Text = "ii. Preventive Health CheckUp"
        Me.Label118.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label123)
        Me.Label123.Name = "Label123"
        Me.Label123.TabIndex = 190
        Me.Label123.Location = New System.Drawing.Point(57, 618)
        Me.Label123.Size = New System.Drawing.Size(244, 18)
        Me.Label123.Text = "3. Eligible Amount of Deduction"
        Me.Label123.AutoSize = True
        Me.TabPage8.Controls.Add(Me.txtExemptOth)
        Me.txtExemptOth.Name = "txtExemptOth"
        Me.txtExemptOth.TabIndex = 191
        Me.txtExemptOth.Location = New System.Drawing.Point(869, 837)
        Me.txtExemptOth.Size = New System.Drawing.Size(205, 23)
        Me.TabPage8.Controls.Add(Me.sprExemptIncome)
        Me.sprExemptIncome.Name = "sprExemptIncome"
        Me.sprExemptIncome.TabIndex = 192
        Me.sprExemptIncome.Location = New System.Drawing.Point(89, 692)
        Me.sprExemptIncome.Size = New System.Drawing.Size(1041, 137)
        Me.sprExemptIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExemptIncome_Sheet1})
        Me.sprExemptIncome_Sheet1.SheetName = "Sheet1"
        Me.sprExemptIncome_Sheet1.ColumnCount = 3
        Me.sprExemptIncome_Sheet1.RowCount = 10
        Me.sprExemptIncome.ContextMenuStrip = Me.mnuOption
        Me.TabPage8.Controls.Add(Me.Label25)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 193
        Me.Label25.Location = New System.Drawing.Point(57, 326)
        Me.Label25.Size = New System.Drawing.Size(469, 47)
        Me.Label25.Text = "1. Whether you or any your family member (excluding parents) is a senior citizen?" & ""
        Me.Label25.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label26)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 194
        Me.Label26.Location = New System.Drawing.Point(36, 299)
        Me.Label26.Size = New System.Drawing.Size(160, 20)
        Me.Label26.Text = "4. Schedule 80D -"
        Me.Label26.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label117)
        Me.Label117.Name = "Label117"
        Me.Label117.TabIndex = 195
        Me.Label117.Location = New System.Drawing.Point(805, 492)
        Me.Label117.Size = New System.Drawing.Size(149, 20)
        Me.Label117.Text = "i. Health Insurance"
        Me.Label117.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label59)
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 196
        Me.Label59.Location = New System.Drawing.Point(51, 16)
        Me.Label59.Size = New System.Drawing.Size(1181, 48)
        Me.Label59.Text = "Label 59"
        Me.Label59.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label62)
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 197
        Me.Label62.Location = New System.Drawing.Point(32, 890)
        Me.Label62.Size = New System.Drawing.Size(1179, 20)
        Me.Label62.Text = "6. Schedule DI - Details of Investment  (Investment/ Deposit/ Payments for the p" & "urpose of claiming deduction under Part B of Chapter VIA)"
        Me.Label62.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label70)
        Me.Label70.Name = "Label70"
        Me.Label70.TabIndex = 198
        Me.Label70.Location = New System.Drawing.Point(693, 326)
        Me.Label70.Size = New System.Drawing.Size(420, 18)
        Me.Label70.Text = "2. Whether any one of your parents is a senior citizen?"
        Me.Label70.AutoSize = True
        Me.TabPage8.Controls.Add(Me.txtParentsSeniorCitizen)
        Me.txtParentsSeniorCitizen.Name = "txtParentsSeniorCitizen"
        Me.txtParentsSeniorCitizen.TabIndex = 199
        Me.txtParentsSeniorCitizen.Location = New System.Drawing.Point(1101, 462)
        Me.txtParentsSeniorCitizen.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtParents)
        Me.txtParents.Name = "txtParents"
        Me.txtParents.TabIndex = 200
        Me.txtParents.Location = New System.Drawing.Point(1101, 368)
        Me.txtParents.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtSelfAndFamilySeniorCitizen)
        Me.txtSelfAndFamilySeniorCitizen.Name = "txtSelfAndFamilySeniorCitizen"
        Me.txtSelfAndFamilySeniorCitizen.TabIndex = 201
        Me.txtSelfAndFamilySeniorCitizen.Location = New System.Drawing.Point(520, 468)
        Me.txtSelfAndFamilySeniorCitizen.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtSelfAndFamily)
        Me.txtSelfAndFamily.Name = "txtSelfAndFamily"
        Me.txtSelfAndFamily.TabIndex = 202
        Me.txtSelfAndFamily.Location = New System.Drawing.Point(520, 367)
        Me.txtSelfAndFamily.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.cboParentsSeniorCitizenFlag)
        Me.cboParentsSeniorCitizenFlag.Name = "cboParentsSeniorCitizenFlag"
        Me.cboParentsSeniorCitizenFlag.TabIndex = 203
        Me.cboParentsSeniorCitizenFlag.Location = New System.Drawing.Point(1179, 325)
        Me.cboParentsSeniorCitizenFlag.Size = New System.Drawing.Size(84, 25)
        Me.cboParentsSeniorCitizenFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParentsSeniorCitizenFlag.Items.AddRange(New Object() {"Yes", "No", "Not claiming for Parents", ""})
        Me.TabPage8.Controls.Add(Me.cboSeniorCitizenFlag)
        Me.cboSeniorCitizenFlag.Name = "cboSeniorCitizenFlag"
        Me.cboSeniorCitizenFlag.TabIndex = 204
        Me.cboSeniorCitizenFlag.Location = New System.Drawing.Point(520, 326)
        Me.cboSeniorCitizenFlag.Size = New System.Drawing.Size(108, 25)
        Me.cboSeniorCitizenFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeniorCitizenFlag.Items.AddRange(New Object() {"Yes", "No", "Not claiming for Self/ Family", ""})
        Me.TabPage8.Controls.Add(Me.txtEligibleAmountOfDedn)
        Me.txtEligibleAmountOfDedn.Name = "txtEligibleAmountOfDedn"
        Me.txtEligibleAmountOfDedn.TabIndex = 205
        Me.txtEligibleAmountOfDedn.Location = New System.Drawing.Point(520, 613)
        Me.txtEligibleAmountOfDedn.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.Label7)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 206
        Me.Label7.Location = New System.Drawing.Point(32, 665)
        Me.Label7.Size = New System.Drawing.Size(846, 20)
        Me.Label7.Text = "5. Exempt Income for Reporting Purpose (If Agricultural income is more than Rs. 5" & "000/-, use ITR-2)"
        Me.Label7.AutoSize = True
        Me.TabPage8.Controls.Add(Me.txtMedicalExpParentsSrCtzn)
        Me.txtMedicalExpParentsSrCtzn.Name = "txtMedicalExpParentsSrCtzn"
        Me.txtMedicalExpParentsSrCtzn.TabIndex = 207
        Me.txtMedicalExpParentsSrCtzn.Location = New System.Drawing.Point(1101, 561)
        Me.txtMedicalExpParentsSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpParentsSrCtzn)
        Me.txtPrevHlthChckUpParentsSrCtzn.Name = "txtPrevHlthChckUpParentsSrCtzn"
        Me.txtPrevHlthChckUpParentsSrCtzn.TabIndex = 208
        Me.txtPrevHlthChckUpParentsSrCtzn.Location = New System.Drawing.Point(1101, 526)
        Me.txtPrevHlthChckUpParentsSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtHlthInsPremParentsSrCtzn)
        Me.txtHlthInsPremParentsSrCtzn.Name = "txtHlthInsPremParentsSrCtzn"
        Me.txtHlthInsPremParentsSrCtzn.TabIndex = 209
        Me.txtHlthInsPremParentsSrCtzn.Location = New System.Drawing.Point(1101, 492)
        Me.txtHlthInsPremParentsSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpParents)
        Me.txtPrevHlthChckUpParents.Name = "txtPrevHlthChckUpParents"
        Me.txtPrevHlthChckUpParents.TabIndex = 210
        Me.txtPrevHlthChckUpParents.Location = New System.Drawing.Point(1101, 427)
        Me.txtPrevHlthChckUpParents.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtHlthInsPremParents)
        Me.txtHlthInsPremParents.Name = "txtHlthInsPremParents"
        Me.txtHlthInsPremParents.TabIndex = 211
        Me.txtHlthInsPremParents.Location = New System.Drawing.Point(1101, 396)
        Me.txtHlthInsPremParents.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtMedicalExpSlfFamSrCtzn)
        Me.txtMedicalExpSlfFamSrCtzn.Name = "txtMedicalExpSlfFamSrCtzn"
        Me.txtMedicalExpSlfFamSrCtzn.TabIndex = 212
        Me.txtMedicalExpSlfFamSrCtzn.Location = New System.Drawing.Point(520, 574)
        Me.txtMedicalExpSlfFamSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpSlfFamSrCtzn)
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Name = "txtPrevHlthChckUpSlfFamSrCtzn"
        Me.txtPrevHlthChckUpSlfFamSrCtzn.TabIndex = 213
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Location = New System.Drawing.Point(520, 535)
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtHlthInsPremSlfFamSrCtzn)
        Me.txtHlthInsPremSlfFamSrCtzn.Name = "txtHlthInsPremSlfFamSrCtzn"
        Me.txtHlthInsPremSlfFamSrCtzn.TabIndex = 214
        Me.txtHlthInsPremSlfFamSrCtzn.Location = New System.Drawing.Point(520, 505)
        Me.txtHlthInsPremSlfFamSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpSlfFam)
        Me.txtPrevHlthChckUpSlfFam.Name = "txtPrevHlthChckUpSlfFam"
        Me.txtPrevHlthChckUpSlfFam.TabIndex = 215
        Me.txtPrevHlthChckUpSlfFam.Location = New System.Drawing.Point(520, 436)
        Me.txtPrevHlthChckUpSlfFam.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.txtHealthInsPremSlfFam)
        Me.txtHealthInsPremSlfFam.Name = "txtHealthInsPremSlfFam"
        Me.txtHealthInsPremSlfFam.TabIndex = 216
        Me.txtHealthInsPremSlfFam.Location = New System.Drawing.Point(520, 400)
        Me.txtHealthInsPremSlfFam.Size = New System.Drawing.Size(149, 23)
        Me.TabPage8.Controls.Add(Me.Label34)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 217
        Me.Label34.Location = New System.Drawing.Point(36, 233)
        Me.Label34.Size = New System.Drawing.Size(297, 18)
        Me.Label34.Text = "2. Allowable Deduction Total of (a to I)"
        Me.Label34.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label119)
        Me.Label119.Name = "Label119"
        Me.Label119.TabIndex = 218
        Me.Label119.Location = New System.Drawing.Point(749, 465)
        Me.Label119.Size = New System.Drawing.Size(204, 20)
        Me.Label119.Text = "b. Parents (Senior citizen)"
        Me.Label119.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label107)
        Me.Label107.Name = "Label107"
        Me.Label107.TabIndex = 219
        Me.Label107.Location = New System.Drawing.Point(89, 466)
        Me.Label107.Size = New System.Drawing.Size(259, 20)
        Me.Label107.Text = "b. Self and Family (senior citizen)"
        Me.Label107.AutoSize = True
        Me.TabPage8.Controls.Add(Me.Label158)
        Me.Label158.Name = "Label158"
        Me.Label158.TabIndex = 220
        Me.Label158.Location = New System.Drawing.Point(89, 373)
        Me.Label158.Size = New System.Drawing.Size(142, 20)
        Me.Label158.Text = "a. Self and Family"
        Me.Label158.AutoSize = True
        'TabPage3
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 221
        Me.Label36.Location = New System.Drawing.Point(37, 46)
        Me.Label36.Size = New System.Drawing.Size(237, 20)
        Me.Label36.Text = "1.Tax Payable on Total Income"
        Me.Label36.AutoSize = True
        Me.TabPage3.Controls.Add(Me.txtBusinessIncome)
        Me.txtBusinessIncome.Name = "txtBusinessIncome"
        Me.txtBusinessIncome.TabIndex = 222
        Me.txtBusinessIncome.Location = New System.Drawing.Point(8, 745)
        Me.txtBusinessIncome.Size = New System.Drawing.Size(150, 24)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 223
        Me.Label41.Location = New System.Drawing.Point(39, 247)
        Me.Label41.Size = New System.Drawing.Size(78, 20)
        Me.Label41.Text = "8.Interest"
        Me.Label41.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 224
        Me.Label40.Location = New System.Drawing.Point(39, 220)
        Me.Label40.Size = New System.Drawing.Size(220, 20)
        Me.Label40.Text = "7.Balance Tax Payable (5-6)"
        Me.Label40.AutoSize = True
        Me.TabPage3.Controls.Add(Me.txtInterest234C)
        Me.txtInterest234C.Name = "txtInterest234C"
        Me.txtInterest234C.TabIndex = 225
        Me.txtInterest234C.Location = New System.Drawing.Point(616, 244)
        Me.txtInterest234C.Size = New System.Drawing.Size(86, 23)
        Me.TabPage3.Controls.Add(Me.txtInterest234B)
        Me.txtInterest234B.Name = "txtInterest234B"
        Me.txtInterest234B.TabIndex = 226
        Me.txtInterest234B.Location = New System.Drawing.Point(419, 244)
        Me.txtInterest234B.Size = New System.Drawing.Size(86, 23)
        Me.TabPage3.Controls.Add(Me.txtInterest234A)
        Me.txtInterest234A.Name = "txtInterest234A"
        Me.txtInterest234A.TabIndex = 227
        Me.txtInterest234A.Location = New System.Drawing.Point(228, 245)
        Me.txtInterest234A.Size = New System.Drawing.Size(86, 23)
        Me.TabPage3.Controls.Add(Me.txtTotIntrstPayable)
        Me.txtTotIntrstPayable.Name = "txtTotIntrstPayable"
        Me.txtTotIntrstPayable.TabIndex = 228
        Me.txtTotIntrstPayable.Location = New System.Drawing.Point(936, 244)
        Me.txtTotIntrstPayable.Size = New System.Drawing.Size(205, 23)
        Me.TabPage3.Controls.Add(Me.txtBalanceTaxPayable)
        Me.txtBalanceTaxPayable.Name = "txtBalanceTaxPayable"
        Me.txtBalanceTaxPayable.TabIndex = 229
        Me.txtBalanceTaxPayable.Location = New System.Drawing.Point(936, 215)
        Me.txtBalanceTaxPayable.Size = New System.Drawing.Size(205, 23)
        Me.TabPage3.Controls.Add(Me.txtRelief89)
        Me.txtRelief89.Name = "txtRelief89"
        Me.txtRelief89.TabIndex = 230
        Me.txtRelief89.Location = New System.Drawing.Point(936, 187)
        Me.txtRelief89.Size = New System.Drawing.Size(205, 23)
        Me.TabPage3.Controls.Add(Me.txtTaxPlusSCEduCess)
        Me.txtTaxPlusSCEduCess.Name = "txtTaxPlusSCEduCess"
        Me.txtTaxPlusSCEduCess.TabIndex = 231
        Me.txtTaxPlusSCEduCess.Location = New System.Drawing.Point(936, 155)
        Me.txtTaxPlusSCEduCess.Size = New System.Drawing.Size(205, 23)
        Me.TabPage3.Controls.Add(Me.txtEducationCess)
        Me.txtEducationCess.Name = "txtEducationCess"
        Me.txtEducationCess.TabIndex = 232
        Me.txtEducationCess.Location = New System.Drawing.Point(936, 127)
        Me.txtEducationCess.Size = New System.Drawing.Size(205, 23)
        Me.TabPage3.Controls.Add(Me.txtTaxPayableIncome)
        Me.txtTaxPayableIncome.Name = "txtTaxPayableIncome"
        Me.txtTaxPayableIncome.TabIndex = 233
        Me.txtTaxPayableIncome.Location = New System.Drawing.Point(936, 41)
        Me.txtTaxPayableIncome.Size = New System.Drawing.Size(205, 23)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 234
        Me.Label44.Location = New System.Drawing.Point(531, 246)
        Me.Label44.Size = New System.Drawing.Size(76, 20)
        Me.Label44.Text = "u/s 234C"
        Me.Label44.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 235
        Me.Label43.Location = New System.Drawing.Point(333, 246)
        Me.Label43.Size = New System.Drawing.Size(76, 20)
        Me.Label43.Text = "u/s 234B"
        Me.Label43.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 236
        Me.Label42.Location = New System.Drawing.Point(140, 249)
        Me.Label42.Size = New System.Drawing.Size(80, 20)
        Me.Label42.Text = " u/s 234A"
        Me.Label42.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 237
        Me.Label39.Location = New System.Drawing.Point(39, 194)
        Me.Label39.Size = New System.Drawing.Size(222, 20)
        Me.Label39.Text = "6.Relief under Section 89 (1)"
        Me.Label39.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 238
        Me.Label38.Location = New System.Drawing.Point(39, 160)
        Me.Label38.Size = New System.Drawing.Size(196, 20)
        Me.Label38.Text = "5.Total Tax && Cess (3+4)"
        Me.Label38.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 239
        Me.Label37.Location = New System.Drawing.Point(39, 132)
        Me.Label37.Size = New System.Drawing.Size(329, 20)
        Me.Label37.Text = "4.Health and education Cess @ 4%  on (3)"
        Me.Label37.AutoSize = True
        Me.TabPage3.Controls.Add(Me.txtTaxPayable)
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txtTaxPayable.TabIndex = 240
        Me.txtTaxPayable.Location = New System.Drawing.Point(936, 489)
        Me.txtTaxPayable.Size = New System.Drawing.Size(202, 23)
        Me.TabPage3.Controls.Add(Me.txtTotalTaxPaid)
        Me.txtTotalTaxPaid.Name = "txtTotalTaxPaid"
        Me.txtTotalTaxPaid.TabIndex = 241
        Me.txtTotalTaxPaid.Location = New System.Drawing.Point(936, 457)
        Me.txtTotalTaxPaid.Size = New System.Drawing.Size(202, 23)
        Me.TabPage3.Controls.Add(Me.txtSATaxPaid)
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.txtSATaxPaid.TabIndex = 242
        Me.txtSATaxPaid.Location = New System.Drawing.Point(936, 362)
        Me.txtSATaxPaid.Size = New System.Drawing.Size(202, 23)
        Me.TabPage3.Controls.Add(Me.txtTDSPaid)
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.txtTDSPaid.TabIndex = 243
        Me.txtTDSPaid.Location = New System.Drawing.Point(936, 393)
        Me.txtTDSPaid.Size = New System.Drawing.Size(202, 23)
        Me.TabPage3.Controls.Add(Me.txtAdvTaxPaid)
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.txtAdvTaxPaid.TabIndex = 244
        Me.txtAdvTaxPaid.Location = New System.Drawing.Point(936, 332)
        Me.txtAdvTaxPaid.Size = New System.Drawing.Size(202, 23)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 245
        Me.Label56.Location = New System.Drawing.Point(36, 492)
        Me.Label56.Size = New System.Drawing.Size(489, 20)
        Me.Label56.Text = "6.Tax Payable (9-5)(Enter if 9 is greater than 5, else leave blank)"
        Me.Label56.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 246
        Me.Label55.Location = New System.Drawing.Point(36, 460)
        Me.Label55.Size = New System.Drawing.Size(235, 20)
        Me.Label55.Text = "5. Total Taxes Paid (1+2+3+4)"
        Me.Label55.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 247
        Me.Label54.Location = New System.Drawing.Point(36, 364)
        Me.Label54.Size = New System.Drawing.Size(186, 20)
        Me.Label54.Text = "2. Self Assessment Tax"
        Me.Label54.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 248
        Me.Label53.Location = New System.Drawing.Point(36, 396)
        Me.Label53.Size = New System.Drawing.Size(98, 20)
        Me.Label53.Text = "3.Total TDS"
        Me.Label53.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 249
        Me.Label52.Location = New System.Drawing.Point(36, 332)
        Me.Label52.Size = New System.Drawing.Size(128, 20)
        Me.Label52.Text = "1. Advance Tax "
        Me.Label52.AutoSize = True
        Me.TabPage3.Controls.Add(Me.txtRefund)
        Me.txtRefund.Name = "txtRefund"
        Me.txtRefund.TabIndex = 250
        Me.txtRefund.Location = New System.Drawing.Point(936, 521)
        Me.txtRefund.Size = New System.Drawing.Size(202, 23)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 251
        Me.Label58.Location = New System.Drawing.Point(36, 524)
        Me.Label58.Size = New System.Drawing.Size(619, 20)
        Me.Label58.Text = "7.Refund (5-9) (enter if, 5 is greater than 9, also give Bank Account details Bel" & "ow)"
        Me.Label58.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label90)
        Me.Label90.Name = "Label90"
        Me.Label90.TabIndex = 252
        Me.Label90.Location = New System.Drawing.Point(709, 245)
        Me.Label90.Size = New System.Drawing.Size(107, 20)
        Me.Label90.Text = "Fee u/s 234F"
        Me.Label90.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label88)
        Me.Label88.Name = "Label88"
        Me.Label88.TabIndex = 253
        Me.Label88.Location = New System.Drawing.Point(39, 74)
        Me.Label88.Size = New System.Drawing.Size(142, 20)
        Me.Label88.Text = "2.Rebate u/s  87A"
        Me.Label88.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.Label94.Name = "Label94"
        Me.Label94.TabIndex = 254
        Me.Label94.Location = New System.Drawing.Point(36, 428)
        Me.Label94.Size = New System.Drawing.Size(107, 20)
        Me.Label94.Text = "4. Total TCS "
        Me.Label94.AutoSize = True
        Me.TabPage3.Controls.Add(Me.txtTaxPayableAfterRebate)
        Me.txtTaxPayableAfterRebate.Name = "txtTaxPayableAfterRebate"
        Me.txtTaxPayableAfterRebate.TabIndex = 255
        Me.txtTaxPayableAfterRebate.Location = New System.Drawing.Point(936, 98)
        Me.txtTaxPayableAfterRebate.Size = New System.Drawing.Size(205, 23)
        Me.TabPage3.Controls.Add(Me.txtTCSPaid)
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.txtTCSPaid.TabIndex = 256
        Me.txtTCSPaid.Location = New System.Drawing.Point(936, 422)
        Me.txtTCSPaid.Size = New System.Drawing.Size(202, 24)
        Me.TabPage3.Controls.Add(Me.Label89)
        Me.Label89.Name = "Label89"
        Me.Label89.TabIndex = 257
        Me.Label89.Location = New System.Drawing.Point(39, 103)
        Me.Label89.Size = New System.Drawing.Size(253, 20)
        Me.Label89.Text = "3.Tax Payable After Rebate (1-2)"
        Me.Label89.AutoSize = True
        Me.TabPage3.Controls.Add(Me.txt87A)
        Me.txt87A.Name = "txt87A"
        Me.txt87A.TabIndex = 258
        Me.txt87A.Location = New System.Drawing.Point(936, 69)
        Me.txt87A.Size = New System.Drawing.Size(205, 23)
        Me.TabPage3.Controls.Add(Me.spr44AE)
        Me.spr44AE.Name = "spr44AE"
        Me.spr44AE.TabIndex = 259
        Me.spr44AE.Location = New System.Drawing.Point(8, 775)
        Me.spr44AE.Size = New System.Drawing.Size(1200, 160)
        Me.spr44AE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr44AE_Sheet1})
        Me.spr44AE_Sheet1.SheetName = "Sheet1"
        Me.spr44AE_Sheet1.ColumnCount = 5
        Me.spr44AE_Sheet1.RowCount = 10
        Me.spr44AE.ContextMenuStrip = Me.mnuOption
        Me.TabPage3.Controls.Add(Me.sprSchBA)
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA.TabIndex = 260
        Me.sprSchBA.Location = New System.Drawing.Point(31, 586)
        Me.sprSchBA.Size = New System.Drawing.Size(1079, 153)
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.SheetName = "Sheet1"
        Me.sprSchBA_Sheet1.ColumnCount = 4
        Me.sprSchBA_Sheet1.RowCount = 10
        Me.sprSchBA.ContextMenuStrip = Me.mnuOption
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 261
        Me.Label57.Location = New System.Drawing.Point(20, 15)
        Me.Label57.Size = New System.Drawing.Size(257, 20)
        Me.Label57.Text = "Part D:-TAX COMPUTATION "
        Me.Label57.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 262
        Me.Label46.Location = New System.Drawing.Point(36, 277)
        Me.Label46.Size = New System.Drawing.Size(279, 20)
        Me.Label46.Text = "9.Total Tax and Intrest Payable(7+8)"
        Me.Label46.AutoSize = True
        Me.TabPage3.Controls.Add(Me.txtInterest234F)
        Me.txtInterest234F.Name = "txtInterest234F"
        Me.txtInterest234F.TabIndex = 263
        Me.txtInterest234F.Location = New System.Drawing.Point(829, 244)
        Me.txtInterest234F.Size = New System.Drawing.Size(86, 23)
        Me.TabPage3.Controls.Add(Me.txtTotTxplsIntrst)
        Me.txtTotTxplsIntrst.Name = "txtTotTxplsIntrst"
        Me.txtTotTxplsIntrst.TabIndex = 264
        Me.txtTotTxplsIntrst.Location = New System.Drawing.Point(936, 272)
        Me.txtTotTxplsIntrst.Size = New System.Drawing.Size(205, 23)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 265
        Me.Label45.Location = New System.Drawing.Point(20, 303)
        Me.Label45.Size = New System.Drawing.Size(1121, 27)
        Me.Label45.Text = "Taxes Paid"
        Me.Label45.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.Label66.Name = "Label66"
        Me.Label66.TabIndex = 266
        Me.Label66.Location = New System.Drawing.Point(27, 560)
        Me.Label66.Size = New System.Drawing.Size(920, 20)
        Me.Label66.Text = "Details of all Bank Accounts held in India at any time during the previous year (e" & "xcluding dormant accounts)"
        Me.Label66.AutoSize = True
        'TabPage4
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 267
        Me.Label18.Location = New System.Drawing.Point(27, 721)
        Me.Label18.Size = New System.Drawing.Size(545, 20)
        Me.Label18.Text = "Schedule-TCS Details of TCS [As per Form 27D issued by Collector(s)]"
        Me.Label18.AutoSize = True
        Me.TabPage4.Controls.Add(Me.Label48)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 268
        Me.Label48.Location = New System.Drawing.Point(27, 161)
        Me.Label48.Size = New System.Drawing.Size(790, 20)
        Me.Label48.Text = "Schedule- TDS1: Details of Tax Deducted at source from salary [As per Form 16 iss"& "ued by Employer(s)]"
        Me.Label48.AutoSize = True
        Me.TabPage4.Controls.Add(Me.txtTotTaxDeductedFrmSal)
        Me.txtTotTaxDeductedFrmSal.Name = "txtTotTaxDeductedFrmSal"
        Me.txtTotTaxDeductedFrmSal.TabIndex = 269
        Me.txtTotTaxDeductedFrmSal.Location = New System.Drawing.Point(928, 188)
        Me.txtTotTaxDeductedFrmSal.Size = New System.Drawing.Size(174, 23)
        Me.TabPage4.Controls.Add(Me.sprTDSOnOthThanSal)
        Me.sprTDSOnOthThanSal.Name = "sprTDSOnOthThanSal"
        Me.sprTDSOnOthThanSal.TabIndex = 270
        Me.sprTDSOnOthThanSal.Location = New System.Drawing.Point(8, 912)
        Me.sprTDSOnOthThanSal.Size = New System.Drawing.Size(1200, 160)
        Me.sprTDSOnOthThanSal.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDSOnOthThanSal_Sheet1})
        Me.sprTDSOnOthThanSal_Sheet1.SheetName = "Sheet1"
        Me.sprTDSOnOthThanSal_Sheet1.ColumnCount = 8
        Me.sprTDSOnOthThanSal_Sheet1.RowCount = 10
        Me.sprTDSOnOthThanSal.ContextMenuStrip = Me.mnuOption
        Me.TabPage4.Controls.Add(Me.sprTCS)
        Me.sprTCS.Name = "sprTCS"
        Me.sprTCS.TabIndex = 271
        Me.sprTCS.Location = New System.Drawing.Point(31, 750)
        Me.sprTCS.Size = New System.Drawing.Size(1058, 128)
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.SheetName = "Sheet1"
        Me.sprTCS_Sheet1.ColumnCount = 6
        Me.sprTCS_Sheet1.RowCount = 10
        Me.sprTCS.ContextMenuStrip = Me.mnuOption
        Me.TabPage4.Controls.Add(Me.txtTotAmtClaimed)
        Me.txtTotAmtClaimed.Name = "txtTotAmtClaimed"
        Me.txtTotAmtClaimed.TabIndex = 272
        Me.txtTotAmtClaimed.Location = New System.Drawing.Point(928, 556)
        Me.txtTotAmtClaimed.Size = New System.Drawing.Size(135, 23)
        Me.TabPage4.Controls.Add(Me.txtTCSTotAmtClaimed)
        Me.txtTCSTotAmtClaimed.Name = "txtTCSTotAmtClaimed"
        Me.txtTCSTotAmtClaimed.TabIndex = 273
        Me.txtTCSTotAmtClaimed.Location = New System.Drawing.Point(8, 1078)
        Me.txtTCSTotAmtClaimed.Size = New System.Drawing.Size(150, 24)
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 274
        Me.Label50.Location = New System.Drawing.Point(27, 12)
        Me.Label50.Size = New System.Drawing.Size(448, 20)
        Me.Label50.Text = "Details of Advance Tax and Self Assessment Tax Payment"
        Me.Label50.AutoSize = True
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 275
        Me.Label49.Location = New System.Drawing.Point(25, 331)
        Me.Label49.Size = New System.Drawing.Size(795, 20)
        Me.Label49.Text = "Schedule-TDS2: Details of TDS from Income Other than Salary [As per Form 16A issu"& "ed by Deductor(s)]"
        Me.Label49.AutoSize = True
        Me.TabPage4.Controls.Add(Me.txtTotAdvTxAmt)
        Me.txtTotAdvTxAmt.Name = "txtTotAdvTxAmt"
        Me.txtTotAdvTxAmt.TabIndex = 276
        Me.txtTotAdvTxAmt.Location = New System.Drawing.Point(928, 36)
        Me.txtTotAdvTxAmt.Size = New System.Drawing.Size(174, 23)
        Me.TabPage4.Controls.Add(Me.sprTaxPayment)
        Me.sprTaxPayment.Name = "sprTaxPayment"
        Me.sprTaxPayment.TabIndex = 277
        Me.sprTaxPayment.Location = New System.Drawing.Point(8, 1108)
        Me.sprTaxPayment.Size = New System.Drawing.Size(1200, 160)
        Me.sprTaxPayment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTaxPayment_Sheet1})
        Me.sprTaxPayment_Sheet1.SheetName = "Sheet1"
        Me.sprTaxPayment_Sheet1.ColumnCount = 5
        Me.sprTaxPayment_Sheet1.RowCount = 10
        Me.sprTaxPayment.ContextMenuStrip = Me.mnuOption
        Me.TabPage4.Controls.Add(Me.txtTDS26QC)
        Me.txtTDS26QC.Name = "txtTDS26QC"
        Me.txtTDS26QC.TabIndex = 278
        Me.txtTDS26QC.Location = New System.Drawing.Point(955, 694)
        Me.txtTDS26QC.Size = New System.Drawing.Size(147, 23)
        Me.TabPage4.Controls.Add(Me.sprTDS26QC)
        Me.sprTDS26QC.Name = "sprTDS26QC"
        Me.sprTDS26QC.TabIndex = 279
        Me.sprTDS26QC.Location = New System.Drawing.Point(29, 588)
        Me.sprTDS26QC.Size = New System.Drawing.Size(1230, 102)
        Me.sprTDS26QC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QC_Sheet1})
        Me.sprTDS26QC_Sheet1.SheetName = "Sheet1"
        Me.sprTDS26QC_Sheet1.ColumnCount = 9
        Me.sprTDS26QC_Sheet1.RowCount = 10
        Me.sprTDS26QC.ContextMenuStrip = Me.mnuOption
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 280
        Me.Label21.Location = New System.Drawing.Point(27, 564)
        Me.Label21.Size = New System.Drawing.Size(610, 20)
        Me.Label21.Text = "Schedule TDS3: Details of TDS as per Form 26QC furnished by the Deductor(s)"
        Me.Label21.AutoSize = True
        Me.TabPage4.Controls.Add(Me.Label172)
        Me.Label172.Name = "Label172"
        Me.Label172.TabIndex = 281
        Me.Label172.Location = New System.Drawing.Point(679, 889)
        Me.Label172.Size = New System.Drawing.Size(129, 17)
        Me.Label172.Text = "Total Tax Collected"
        Me.Label172.AutoSize = True
        Me.TabPage4.Controls.Add(Me.txtReprAadhar)
        Me.txtReprAadhar.Name = "txtReprAadhar"
        Me.txtReprAadhar.TabIndex = 282
        Me.txtReprAadhar.Location = New System.Drawing.Point(8, 1274)
        Me.txtReprAadhar.Size = New System.Drawing.Size(150, 24)
        'TabPage5
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 283
        Me.Label51.Location = New System.Drawing.Point(5, 190)
        Me.Label51.Size = New System.Drawing.Size(1136, 27)
        Me.Label51.Text = " If the return has been prepared by a Tax Preparer(TRP) give further details as be"& "low"
        Me.Label51.AutoSize = True
        Me.TabPage5.Controls.Add(Me.txtTRPAmount)
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.txtTRPAmount.TabIndex = 284
        Me.txtTRPAmount.Location = New System.Drawing.Point(972, 274)
        Me.txtTRPAmount.Size = New System.Drawing.Size(159, 23)
        Me.TabPage5.Controls.Add(Me.txtNameOfTRP)
        Me.txtNameOfTRP.Name = "txtNameOfTRP"
        Me.txtNameOfTRP.TabIndex = 285
        Me.txtNameOfTRP.Location = New System.Drawing.Point(575, 239)
        Me.txtNameOfTRP.Size = New System.Drawing.Size(557, 23)
        Me.TabPage5.Controls.Add(Me.txtTRPIDNo)
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.txtTRPIDNo.TabIndex = 286
        Me.txtTRPIDNo.Location = New System.Drawing.Point(248, 239)
        Me.txtTRPIDNo.Size = New System.Drawing.Size(167, 23)
        Me.TabPage5.Controls.Add(Me.Label78)
        Me.Label78.Name = "Label78"
        Me.Label78.TabIndex = 287
        Me.Label78.Location = New System.Drawing.Point(23, 273)
        Me.Label78.Size = New System.Drawing.Size(813, 18)
        Me.Label78.Text = "If TRP is entitled  for any reimbursdement from the Government, amount thereof(to "& "be filled by TRP)                "
        Me.Label78.AutoSize = True
        Me.TabPage5.Controls.Add(Me.Label77)
        Me.Label77.Name = "Label77"
        Me.Label77.TabIndex = 288
        Me.Label77.Location = New System.Drawing.Point(432, 239)
        Me.Label77.Size = New System.Drawing.Size(110, 20)
        Me.Label77.Text = "Name of TRP"
        Me.Label77.AutoSize = True
        Me.TabPage5.Controls.Add(Me.Label76)
        Me.Label76.Name = "Label76"
        Me.Label76.TabIndex = 289
        Me.Label76.Location = New System.Drawing.Point(23, 239)
        Me.Label76.Size = New System.Drawing.Size(190, 20)
        Me.Label76.Text = "Identification No. of TRP"
        Me.Label76.AutoSize = True
        Me.TabPage5.Controls.Add(Me.mskFormDate)
        Me.mskFormDate.Name = "mskFormDate"
        Me.mskFormDate.TabIndex = 290
        Me.mskFormDate.Location = New System.Drawing.Point(813, 126)
        Me.mskFormDate.Size = New System.Drawing.Size(159, 23)
        Me.mskFormDate.Mask = "##/##/####"
        Me.TabPage5.Controls.Add(Me.txtVerificationPAN)
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.txtVerificationPAN.TabIndex = 291
        Me.txtVerificationPAN.Location = New System.Drawing.Point(813, 55)
        Me.txtVerificationPAN.Size = New System.Drawing.Size(159, 22)
        Me.TabPage5.Controls.Add(Me.txtFormPlace)
        Me.txtFormPlace.Name = "txtFormPlace"
        Me.txtFormPlace.TabIndex = 292
        Me.txtFormPlace.Location = New System.Drawing.Point(248, 121)
        Me.txtFormPlace.Size = New System.Drawing.Size(177, 23)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.Label73.Name = "Label73"
        Me.Label73.TabIndex = 293
        Me.Label73.Location = New System.Drawing.Point(637, 57)
        Me.Label73.Size = New System.Drawing.Size(163, 20)
        Me.Label73.Text = "Verified Person PAN"
        Me.Label73.AutoSize = True
        Me.TabPage5.Controls.Add(Me.Label72)
        Me.Label72.Name = "Label72"
        Me.Label72.TabIndex = 294
        Me.Label72.Location = New System.Drawing.Point(456, 130)
        Me.Label72.Size = New System.Drawing.Size(331, 20)
        Me.Label72.Text = "System Date (Current Date it will not save)"
        Me.Label72.AutoSize = True
        Me.TabPage5.Controls.Add(Me.Label71)
        Me.Label71.Name = "Label71"
        Me.Label71.TabIndex = 295
        Me.Label71.Location = New System.Drawing.Point(23, 124)
        Me.Label71.Size = New System.Drawing.Size(51, 20)
        Me.Label71.Text = "Place"
        Me.Label71.AutoSize = True
        Me.TabPage5.Controls.Add(Me.txtFatherName)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.TabIndex = 296
        Me.txtFatherName.Location = New System.Drawing.Point(248, 89)
        Me.txtFatherName.Size = New System.Drawing.Size(381, 23)
        Me.TabPage5.Controls.Add(Me.txtFullName)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.TabIndex = 297
        Me.txtFullName.Location = New System.Drawing.Point(248, 57)
        Me.txtFullName.Size = New System.Drawing.Size(381, 23)
        Me.TabPage5.Controls.Add(Me.spr44ADBuss)
        Me.spr44ADBuss.Name = "spr44ADBuss"
        Me.spr44ADBuss.TabIndex = 298
        Me.spr44ADBuss.Location = New System.Drawing.Point(8, 303)
        Me.spr44ADBuss.Size = New System.Drawing.Size(1200, 160)
        Me.spr44ADBuss.ContextMenuStrip = Me.mnuOption
        Me.TabPage5.Controls.Add(Me.sprNatureOfBusiness)
        Me.sprNatureOfBusiness.Name = "sprNatureOfBusiness"
        Me.sprNatureOfBusiness.TabIndex = 299
        Me.sprNatureOfBusiness.Location = New System.Drawing.Point(8, 469)
        Me.sprNatureOfBusiness.Size = New System.Drawing.Size(1200, 160)
        Me.sprNatureOfBusiness.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNatureOfBusiness_Sheet1})
        Me.sprNatureOfBusiness_Sheet1.SheetName = "Sheet1"
        Me.sprNatureOfBusiness_Sheet1.ColumnCount = 4
        Me.sprNatureOfBusiness_Sheet1.RowCount = 10
        Me.sprNatureOfBusiness.ContextMenuStrip = Me.mnuOption
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 300
        Me.Label47.Location = New System.Drawing.Point(8, 14)
        Me.Label47.Size = New System.Drawing.Size(925, 27)
        Me.Label47.Text = "VERIFICATION"
        Me.Label47.AutoSize = True
        Me.TabPage5.Controls.Add(Me.Label68)
        Me.Label68.Name = "Label68"
        Me.Label68.TabIndex = 301
        Me.Label68.Location = New System.Drawing.Point(23, 89)
        Me.Label68.Size = New System.Drawing.Size(131, 20)
        Me.Label68.Text = "Son/Daughter of"
        Me.Label68.AutoSize = True
        Me.TabPage5.Controls.Add(Me.Label67)
        Me.Label67.Name = "Label67"
        Me.Label67.TabIndex = 302
        Me.Label67.Location = New System.Drawing.Point(23, 57)
        Me.Label67.Size = New System.Drawing.Size(192, 20)
        Me.Label67.Text = "Name of Verified Person"
        Me.Label67.AutoSize = True
        Me.TabPage5.Controls.Add(Me.Label69)
        Me.Label69.Name = "Label69"
        Me.Label69.TabIndex = 303
        Me.Label69.Location = New System.Drawing.Point(637, 91)
        Me.Label69.Size = New System.Drawing.Size(74, 20)
        Me.Label69.Text = "Capacity"
        Me.Label69.AutoSize = True
        Me.TabPage5.Controls.Add(Me.cboCapacity)
        Me.cboCapacity.Name = "cboCapacity"
        Me.cboCapacity.TabIndex = 304
        Me.cboCapacity.Location = New System.Drawing.Point(812, 86)
        Me.cboCapacity.Size = New System.Drawing.Size(160, 28)
        Me.cboCapacity.Items.AddRange(New Object() {"S-Self", "R-Representative", ""})
        'TabPage6
        Me.TabPage6.Controls.Add(Me.Label60)
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 305
        Me.Label60.Location = New System.Drawing.Point(15, 6)
        Me.Label60.Size = New System.Drawing.Size(1108, 27)
        Me.Label60.Text = "SCHEDULE 80G Details of donations entitled for deduction under section 80G"
        Me.Label60.AutoSize = True
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 306
        Me.GroupBox1.Location = New System.Drawing.Point(4, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(1373, 800)
        Me.GroupBox1.Text = "SCHEDULE 80G Details of donations entitled for deduction under section 80G"
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Label84)
        Me.Label84.Name = "Label84"
        Me.Label84.TabIndex = 307
        Me.Label84.Location = New System.Drawing.Point(564, 713)
        Me.Label84.Size = New System.Drawing.Size(200, 18)
        Me.Label84.Text = "E.Total donations[A+B+C+D]"
        Me.Label84.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.txtTotEligibleDonat80G)
        Me.txtTotEligibleDonat80G.Name = "txtTotEligibleDonat80G"
        Me.txtTotEligibleDonat80G.TabIndex = 308
        Me.txtTotEligibleDonat80G.Location = New System.Drawing.Point(1199, 705)
        Me.txtTotEligibleDonat80G.Size = New System.Drawing.Size(127, 24)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationD)
        Me.txtELgAmtDonationD.Name = "txtELgAmtDonationD"
        Me.txtELgAmtDonationD.TabIndex = 309
        Me.txtELgAmtDonationD.Location = New System.Drawing.Point(1199, 661)
        Me.txtELgAmtDonationD.Size = New System.Drawing.Size(127, 24)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationC)
        Me.txtELgAmtDonationC.Name = "txtELgAmtDonationC"
        Me.txtELgAmtDonationC.TabIndex = 310
        Me.txtELgAmtDonationC.Location = New System.Drawing.Point(1199, 496)
        Me.txtELgAmtDonationC.Size = New System.Drawing.Size(127, 24)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationB)
        Me.txtELgAmtDonationB.Name = "txtELgAmtDonationB"
        Me.txtELgAmtDonationB.TabIndex = 311
        Me.txtELgAmtDonationB.Location = New System.Drawing.Point(1177, 330)
        Me.txtELgAmtDonationB.Size = New System.Drawing.Size(127, 24)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationA)
        Me.txtELgAmtDonationA.Name = "txtELgAmtDonationA"
        Me.txtELgAmtDonationA.TabIndex = 312
        Me.txtELgAmtDonationA.Location = New System.Drawing.Point(1199, 164)
        Me.txtELgAmtDonationA.Size = New System.Drawing.Size(127, 24)
        Me.GroupBox1.Controls.Add(Me.txtTotalDonat80G)
        Me.txtTotalDonat80G.Name = "txtTotalDonat80G"
        Me.txtTotalDonat80G.TabIndex = 313
        Me.txtTotalDonat80G.Location = New System.Drawing.Point(1064, 705)
        Me.txtTotalDonat80G.Size = New System.Drawing.Size(126, 24)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationD)
        Me.txtAmtDonationD.Name = "txtAmtDonationD"
        Me.txtAmtDonationD.TabIndex = 314
        Me.txtAmtDonationD.Location = New System.Drawing.Point(1065, 661)
        Me.txtAmtDonationD.Size = New System.Drawing.Size(126, 24)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationC)
        Me.txtAmtDonationC.Name = "txtAmtDonationC"
        Me.txtAmtDonationC.TabIndex = 315
        Me.txtAmtDonationC.Location = New System.Drawing.Point(1064, 496)
        Me.txtAmtDonationC.Size = New System.Drawing.Size(126, 24)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationB)
        Me.txtAmtDonationB.Name = "txtAmtDonationB"
        Me.txtAmtDonationB.TabIndex = 316
        Me.txtAmtDonationB.Location = New System.Drawing.Point(1043, 330)
        Me.txtAmtDonationB.Size = New System.Drawing.Size(126, 24)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationA)
        Me.txtAmtDonationA.Name = "txtAmtDonationA"
        Me.txtAmtDonationA.TabIndex = 317
        Me.txtAmtDonationA.Location = New System.Drawing.Point(1064, 164)
        Me.txtAmtDonationA.Size = New System.Drawing.Size(126, 24)
        Me.GroupBox1.Controls.Add(Me.spr80GD)
        Me.spr80GD.Name = "spr80GD"
        Me.spr80GD.TabIndex = 318
        Me.spr80GD.Location = New System.Drawing.Point(13, 537)
        Me.spr80GD.Size = New System.Drawing.Size(1330, 120)
        Me.spr80GD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GD_Sheet1})
        Me.spr80GD_Sheet1.SheetName = "Sheet1"
        Me.spr80GD_Sheet1.ColumnCount = 11
        Me.spr80GD_Sheet1.RowCount = 10
        Me.spr80GD.ContextMenuStrip = Me.mnuOption
        Me.GroupBox1.Controls.Add(Me.spr80GC)
        Me.spr80GC.Name = "spr80GC"
        Me.spr80GC.TabIndex = 319
        Me.spr80GC.Location = New System.Drawing.Point(13, 368)
        Me.spr80GC.Size = New System.Drawing.Size(1343, 124)
        Me.spr80GC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GC_Sheet1})
        Me.spr80GC_Sheet1.SheetName = "Sheet1"
        Me.spr80GC_Sheet1.ColumnCount = 11
        Me.spr80GC_Sheet1.RowCount = 10
        Me.spr80GC.ContextMenuStrip = Me.mnuOption
        Me.GroupBox1.Controls.Add(Me.spr80GB)
        Me.spr80GB.Name = "spr80GB"
        Me.spr80GB.TabIndex = 320
        Me.spr80GB.Location = New System.Drawing.Point(5, 197)
        Me.spr80GB.Size = New System.Drawing.Size(1338, 128)
        Me.spr80GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GB_Sheet1})
        Me.spr80GB_Sheet1.SheetName = "Sheet1"
        Me.spr80GB_Sheet1.ColumnCount = 11
        Me.spr80GB_Sheet1.RowCount = 10
        Me.spr80GB.ContextMenuStrip = Me.mnuOption
        Me.GroupBox1.Controls.Add(Me.spr80GA)
        Me.spr80GA.Name = "spr80GA"
        Me.spr80GA.TabIndex = 321
        Me.spr80GA.Location = New System.Drawing.Point(4, 44)
        Me.spr80GA.Size = New System.Drawing.Size(1353, 115)
        Me.spr80GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GA_Sheet1})
        Me.spr80GA_Sheet1.SheetName = "Sheet1"
        Me.spr80GA_Sheet1.ColumnCount = 11
        Me.spr80GA_Sheet1.RowCount = 10
        Me.spr80GA.ContextMenuStrip = Me.mnuOption
        Me.GroupBox1.Controls.Add(Me.Label81)
        Me.Label81.Name = "Label81"
        Me.Label81.TabIndex = 322
        Me.Label81.Location = New System.Drawing.Point(5, 175)
        Me.Label81.Size = New System.Drawing.Size(400, 18)
        Me.Label81.Text = "B.Donation entitled for 50% deduction without qualifying limit"
        Me.Label81.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.txtNoticeNo)
        Me.txtNoticeNo.Name = "txtNoticeNo"
        Me.txtNoticeNo.TabIndex = 323
        Me.txtNoticeNo.Location = New System.Drawing.Point(8, 737)
        Me.txtNoticeNo.Size = New System.Drawing.Size(150, 24)
        Me.GroupBox1.Controls.Add(Me.Label83)
        Me.Label83.Name = "Label83"
        Me.Label83.TabIndex = 324
        Me.Label83.Location = New System.Drawing.Point(5, 517)
        Me.Label83.Size = New System.Drawing.Size(418, 18)
        Me.Label83.Text = "D.Donation entitled for 50% deduction subject to qualifying limit"
        Me.Label83.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.Label80)
        Me.Label80.Name = "Label80"
        Me.Label80.TabIndex = 325
        Me.Label80.Location = New System.Drawing.Point(13, 22)
        Me.Label80.Size = New System.Drawing.Size(415, 18)
        Me.Label80.Text = "A.Donations entitled for 100% deduction without qualifying limit"
        Me.Label80.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.txtOthDonationA)
        Me.txtOthDonationA.Name = "txtOthDonationA"
        Me.txtOthDonationA.TabIndex = 326
        Me.txtOthDonationA.Location = New System.Drawing.Point(929, 164)
        Me.txtOthDonationA.Size = New System.Drawing.Size(126, 24)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationA)
        Me.txtCashDonationA.Name = "txtCashDonationA"
        Me.txtCashDonationA.TabIndex = 327
        Me.txtCashDonationA.Location = New System.Drawing.Point(779, 164)
        Me.txtCashDonationA.Size = New System.Drawing.Size(126, 24)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationB)
        Me.txtCashDonationB.Name = "txtCashDonationB"
        Me.txtCashDonationB.TabIndex = 328
        Me.txtCashDonationB.Location = New System.Drawing.Point(799, 330)
        Me.txtCashDonationB.Size = New System.Drawing.Size(114, 24)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationB)
        Me.txtOthDonationB.Name = "txtOthDonationB"
        Me.txtOthDonationB.TabIndex = 329
        Me.txtOthDonationB.Location = New System.Drawing.Point(920, 330)
        Me.txtOthDonationB.Size = New System.Drawing.Size(114, 24)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationC)
        Me.txtOthDonationC.Name = "txtOthDonationC"
        Me.txtOthDonationC.TabIndex = 330
        Me.txtOthDonationC.Location = New System.Drawing.Point(941, 496)
        Me.txtOthDonationC.Size = New System.Drawing.Size(114, 24)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationC)
        Me.txtCashDonationC.Name = "txtCashDonationC"
        Me.txtCashDonationC.TabIndex = 331
        Me.txtCashDonationC.Location = New System.Drawing.Point(821, 496)
        Me.txtCashDonationC.Size = New System.Drawing.Size(114, 24)
        Me.GroupBox1.Controls.Add(Me.txtTotalOthDonat80G)
        Me.txtTotalOthDonat80G.Name = "txtTotalOthDonat80G"
        Me.txtTotalOthDonat80G.TabIndex = 332
        Me.txtTotalOthDonat80G.Location = New System.Drawing.Point(943, 705)
        Me.txtTotalOthDonat80G.Size = New System.Drawing.Size(114, 24)
        Me.GroupBox1.Controls.Add(Me.txtTotalCashDonat80G)
        Me.txtTotalCashDonat80G.Name = "txtTotalCashDonat80G"
        Me.txtTotalCashDonat80G.TabIndex = 333
        Me.txtTotalCashDonat80G.Location = New System.Drawing.Point(821, 705)
        Me.txtTotalCashDonat80G.Size = New System.Drawing.Size(114, 24)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationD)
        Me.txtOthDonationD.Name = "txtOthDonationD"
        Me.txtOthDonationD.TabIndex = 334
        Me.txtOthDonationD.Location = New System.Drawing.Point(943, 661)
        Me.txtOthDonationD.Size = New System.Drawing.Size(114, 24)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationd)
        Me.txtCashDonationd.Name = "txtCashDonationd"
        Me.txtCashDonationd.TabIndex = 335
        Me.txtCashDonationd.Location = New System.Drawing.Point(821, 661)
        Me.txtCashDonationd.Size = New System.Drawing.Size(114, 24)
        Me.GroupBox1.Controls.Add(Me.mskReprPAN)
        Me.mskReprPAN.Name = "mskReprPAN"
        Me.mskReprPAN.TabIndex = 336
        Me.mskReprPAN.Location = New System.Drawing.Point(164, 737)
        Me.mskReprPAN.Size = New System.Drawing.Size(150, 24)
        Me.GroupBox1.Controls.Add(Me.txtReprAddress)
        Me.txtReprAddress.Name = "txtReprAddress"
        Me.txtReprAddress.TabIndex = 337
        Me.txtReprAddress.Location = New System.Drawing.Point(320, 737)
        Me.txtReprAddress.Size = New System.Drawing.Size(150, 24)
        Me.GroupBox1.Controls.Add(Me.txtReprName)
        Me.txtReprName.Name = "txtReprName"
        Me.txtReprName.TabIndex = 338
        Me.txtReprName.Location = New System.Drawing.Point(476, 737)
        Me.txtReprName.Size = New System.Drawing.Size(150, 24)
        Me.GroupBox1.Controls.Add(Me.Label82)
        Me.Label82.Name = "Label82"
        Me.Label82.TabIndex = 339
        Me.Label82.Location = New System.Drawing.Point(5, 347)
        Me.Label82.Size = New System.Drawing.Size(434, 18)
        Me.Label82.Text = "C.Donations entitled for 100% deduction subject to qualifying limit"
        Me.Label82.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.rdoNotOpt)
        Me.rdoNotOpt.Name = "rdoNotOpt"
        Me.rdoNotOpt.TabIndex = 340
        Me.rdoNotOpt.Location = New System.Drawing.Point(632, 737)
        Me.rdoNotOpt.Size = New System.Drawing.Size(140, 24)
        Me.rdoNotOpt.Text = "Not Opt"
        Me.GroupBox1.Controls.Add(Me.rdoOptNow)
        Me.rdoOptNow.Name = "rdoOptNow"
        Me.rdoOptNow.TabIndex = 341
        Me.rdoOptNow.Location = New System.Drawing.Point(778, 737)
        Me.rdoOptNow.Size = New System.Drawing.Size(140, 24)
        Me.rdoOptNow.Text = "Opt Now"
        Me.GroupBox1.Controls.Add(Me.rdoContOpt)
        Me.rdoContOpt.Name = "rdoContOpt"
        Me.rdoContOpt.TabIndex = 342
        Me.rdoContOpt.Location = New System.Drawing.Point(924, 737)
        Me.rdoContOpt.Size = New System.Drawing.Size(140, 24)
        Me.rdoContOpt.Text = "Cont Opt"
        Me.GroupBox1.Controls.Add(Me.rdoOptOut)
        Me.rdoOptOut.Name = "rdoOptOut"
        Me.rdoOptOut.TabIndex = 343
        Me.rdoOptOut.Location = New System.Drawing.Point(8, 767)
        Me.rdoOptOut.Size = New System.Drawing.Size(140, 24)
        Me.rdoOptOut.Text = "Opt Out"
        Me.GroupBox1.Controls.Add(Me.sprclauseiv7provisio139iType)
        Me.sprclauseiv7provisio139iType.Name = "sprclauseiv7provisio139iType"
        Me.sprclauseiv7provisio139iType.TabIndex = 344
        Me.sprclauseiv7provisio139iType.Location = New System.Drawing.Point(8, 797)
        Me.sprclauseiv7provisio139iType.Size = New System.Drawing.Size(1160, 160)
        Me.sprclauseiv7provisio139iType.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprclauseiv7provisio139iType_Sheet1})
        Me.sprclauseiv7provisio139iType_Sheet1.SheetName = "Sheet1"
        Me.sprclauseiv7provisio139iType_Sheet1.ColumnCount = 2
        Me.sprclauseiv7provisio139iType_Sheet1.RowCount = 10
        Me.sprclauseiv7provisio139iType.ContextMenuStrip = Me.mnuOption
        Me.GroupBox1.Controls.Add(Me.cboclauseiv7provisio139i)
        Me.cboclauseiv7provisio139i.Name = "cboclauseiv7provisio139i"
        Me.cboclauseiv7provisio139i.TabIndex = 345
        Me.cboclauseiv7provisio139i.Location = New System.Drawing.Point(8, 963)
        Me.cboclauseiv7provisio139i.Size = New System.Drawing.Size(150, 24)
        Me.cboclauseiv7provisio139i.Items.AddRange(New Object() {"Yes", "No"})
        Me.GroupBox1.Controls.Add(Me.Label179)
        Me.Label179.Name = "Label179"
        Me.Label179.TabIndex = 346
        Me.Label179.Location = New System.Drawing.Point(164, 963)
        Me.Label179.Size = New System.Drawing.Size(180, 24)
        Me.Label179.Text = "Label 179"
        Me.Label179.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.txtSalOthNotified89A)
        Me.txtSalOthNotified89A.Name = "txtSalOthNotified89A"
        Me.txtSalOthNotified89A.TabIndex = 347
        Me.txtSalOthNotified89A.Location = New System.Drawing.Point(350, 963)
        Me.txtSalOthNotified89A.Size = New System.Drawing.Size(150, 24)
        Me.GroupBox1.Controls.Add(Me.Label180)
        Me.Label180.Name = "Label180"
        Me.Label180.TabIndex = 348
        Me.Label180.Location = New System.Drawing.Point(506, 963)
        Me.Label180.Size = New System.Drawing.Size(180, 24)
        Me.Label180.Text = "Label 180"
        Me.Label180.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.sprSal89A)
        Me.sprSal89A.Name = "sprSal89A"
        Me.sprSal89A.TabIndex = 349
        Me.sprSal89A.Location = New System.Drawing.Point(8, 993)
        Me.sprSal89A.Size = New System.Drawing.Size(1160, 160)
        Me.sprSal89A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSal89A_Sheet1})
        Me.sprSal89A_Sheet1.SheetName = "Sheet1"
        Me.sprSal89A_Sheet1.ColumnCount = 2
        Me.sprSal89A_Sheet1.RowCount = 10
        Me.sprSal89A.ContextMenuStrip = Me.mnuOption
        Me.GroupBox1.Controls.Add(Me.txtSalNotified89A)
        Me.txtSalNotified89A.Name = "txtSalNotified89A"
        Me.txtSalNotified89A.TabIndex = 350
        Me.txtSalNotified89A.Location = New System.Drawing.Point(8, 1159)
        Me.txtSalNotified89A.Size = New System.Drawing.Size(150, 24)
        Me.GroupBox1.Controls.Add(Me.Label181)
        Me.Label181.Name = "Label181"
        Me.Label181.TabIndex = 351
        Me.Label181.Location = New System.Drawing.Point(164, 1159)
        Me.Label181.Size = New System.Drawing.Size(180, 24)
        Me.Label181.Text = "Label 181"
        Me.Label181.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.txtIncreliefus89A)
        Me.txtIncreliefus89A.Name = "txtIncreliefus89A"
        Me.txtIncreliefus89A.TabIndex = 352
        Me.txtIncreliefus89A.Location = New System.Drawing.Point(350, 1159)
        Me.txtIncreliefus89A.Size = New System.Drawing.Size(150, 24)
        Me.GroupBox1.Controls.Add(Me.Label182)
        Me.Label182.Name = "Label182"
        Me.Label182.TabIndex = 353
        Me.Label182.Location = New System.Drawing.Point(506, 1159)
        Me.Label182.Size = New System.Drawing.Size(180, 24)
        Me.Label182.Text = "Label 182"
        Me.Label182.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.txtIncreliefus89AOS)
        Me.txtIncreliefus89AOS.Name = "txtIncreliefus89AOS"
        Me.txtIncreliefus89AOS.TabIndex = 354
        Me.txtIncreliefus89AOS.Location = New System.Drawing.Point(692, 1159)
        Me.txtIncreliefus89AOS.Size = New System.Drawing.Size(150, 24)
        Me.GroupBox1.Controls.Add(Me.Label183)
        Me.Label183.Name = "Label183"
        Me.Label183.TabIndex = 355
        Me.Label183.Location = New System.Drawing.Point(848, 1159)
        Me.Label183.Size = New System.Drawing.Size(180, 24)
        Me.Label183.Text = "Label 183"
        Me.Label183.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.cboNewTaxRegime)
        Me.cboNewTaxRegime.Name = "cboNewTaxRegime"
        Me.cboNewTaxRegime.TabIndex = 356
        Me.cboNewTaxRegime.Location = New System.Drawing.Point(1034, 1159)
        Me.cboNewTaxRegime.Size = New System.Drawing.Size(150, 24)
        Me.cboNewTaxRegime.Items.AddRange(New Object() {"Yes", "No"})
        Me.GroupBox1.Controls.Add(Me.Label184)
        Me.Label184.Name = "Label184"
        Me.Label184.TabIndex = 357
        Me.Label184.Location = New System.Drawing.Point(8, 1189)
        Me.Label184.Size = New System.Drawing.Size(180, 24)
        Me.Label184.Text = "Label 184"
        Me.Label184.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.Label186)
        Me.Label186.Name = "Label186"
        Me.Label186.TabIndex = 358
        Me.Label186.Location = New System.Drawing.Point(194, 1189)
        Me.Label186.Size = New System.Drawing.Size(180, 24)
        Me.Label186.Text = "Label 186"
        Me.Label186.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.cboTaxnew2)
        Me.cboTaxnew2.Name = "cboTaxnew2"
        Me.cboTaxnew2.TabIndex = 359
        Me.cboTaxnew2.Location = New System.Drawing.Point(380, 1189)
        Me.cboTaxnew2.Size = New System.Drawing.Size(150, 24)
        Me.cboTaxnew2.Items.AddRange(New Object() {"Yes", "No"})
        Me.GroupBox1.Controls.Add(Me.Label187)
        Me.Label187.Name = "Label187"
        Me.Label187.TabIndex = 360
        Me.Label187.Location = New System.Drawing.Point(536, 1189)
        Me.Label187.Size = New System.Drawing.Size(180, 24)
        Me.Label187.Text = "Label 187"
        Me.Label187.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.Label185)
        Me.Label185.Name = "Label185"
        Me.Label185.TabIndex = 361
        Me.Label185.Location = New System.Drawing.Point(722, 1189)
        Me.Label185.Size = New System.Drawing.Size(180, 24)
        Me.Label185.Text = "Label 185"
        Me.Label185.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.cboTaxnew1)
        Me.cboTaxnew1.Name = "cboTaxnew1"
        Me.cboTaxnew1.TabIndex = 362
        Me.cboTaxnew1.Location = New System.Drawing.Point(908, 1189)
        Me.cboTaxnew1.Size = New System.Drawing.Size(150, 24)
        Me.cboTaxnew1.Items.AddRange(New Object() {"Yes", "No"})
        'TabPage9
        Me.TabPage9.Controls.Add(Me.Label65)
        Me.Label65.Name = "Label65"
        Me.Label65.TabIndex = 363
        Me.Label65.Location = New System.Drawing.Point(15, 12)
        Me.Label65.Size = New System.Drawing.Size(1108, 27)
        Me.Label65.Text = "SCHEDULE 80GGA -  Details of donations for scientific research or rural developme" & "nt"
        Me.Label65.AutoSize = True
        'TabPage10
        Me.TabPage10.Controls.Add(Me.Label126)
        Me.Label126.Name = "Label126"
        Me.Label126.TabIndex = 364
        Me.Label126.Location = New System.Drawing.Point(112, 14)
        Me.Label126.Size = New System.Drawing.Size(427, 20)
        Me.Label126.Text = "Return Applicable for AY 2020-21 and AY 2021-22"
        Me.Label126.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label127)
        Me.Label127.Name = "Label127"
        Me.Label127.TabIndex = 365
        Me.Label127.Location = New System.Drawing.Point(20, 550)
        Me.Label127.Size = New System.Drawing.Size(405, 18)
        Me.Label127.Text = "11. Are you filing the updated return during the period"
        Me.Label127.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label129)
        Me.Label129.Name = "Label129"
        Me.Label129.TabIndex = 366
        Me.Label129.Location = New System.Drawing.Point(20, 161)
        Me.Label129.Size = New System.Drawing.Size(209, 18)
        Me.Label129.Text = "6. If yes, Whether filed u/s "
        Me.Label129.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label128)
        Me.Label128.Name = "Label128"
        Me.Label128.TabIndex = 367
        Me.Label128.Location = New System.Drawing.Point(20, 122)
        Me.Label128.Size = New System.Drawing.Size(452, 18)
        Me.Label128.Text = "5. whether return previously filed for this assessment year?"
        Me.Label128.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label130)
        Me.Label130.Name = "Label130"
        Me.Label130.TabIndex = 368
        Me.Label130.Location = New System.Drawing.Point(820, 52)
        Me.Label130.Size = New System.Drawing.Size(60, 18)
        Me.Label130.Text = "2. PAN"
        Me.Label130.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label136)
        Me.Label136.Name = "Label136"
        Me.Label136.TabIndex = 369
        Me.Label136.Location = New System.Drawing.Point(20, 310)
        Me.Label136.Size = New System.Drawing.Size(953, 43)
        Me.Label136.Text = "8. Are you eligible for filing an updated return as per the conditions laid out i" & "n first, second and third provisos to section 139(8A)?"
        Me.Label136.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label137)
        Me.Label137.Name = "Label137"
        Me.Label137.TabIndex = 370
        Me.Label137.Location = New System.Drawing.Point(20, 197)
        Me.Label137.Size = New System.Drawing.Size(890, 18)
        Me.Label137.Text = "7. If applicable, enter form filed, Acknowledgement no. or Receipt No. and Date o" & "f filing original return (DD/MM/YYYY)"
        Me.Label137.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label138)
        Me.Label138.Name = "Label138"
        Me.Label138.TabIndex = 371
        Me.Label138.Location = New System.Drawing.Point(519, 86)
        Me.Label138.Size = New System.Drawing.Size(188, 18)
        Me.Label138.Text = "4. Aadhaar Enrolment Id"
        Me.Label138.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label139)
        Me.Label139.Name = "Label139"
        Me.Label139.TabIndex = 372
        Me.Label139.Location = New System.Drawing.Point(20, 86)
        Me.Label139.Size = New System.Drawing.Size(118, 18)
        Me.Label139.Text = "3. Aadhar No *"
        Me.Label139.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label140)
        Me.Label140.Name = "Label140"
        Me.Label140.TabIndex = 373
        Me.Label140.Location = New System.Drawing.Point(643, 272)
        Me.Label140.Size = New System.Drawing.Size(178, 20)
        Me.Label140.Text = "Date of Orignal Return"
        Me.Label140.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label141)
        Me.Label141.Name = "Label141"
        Me.Label141.TabIndex = 374
        Me.Label141.Location = New System.Drawing.Point(115, 272)
        Me.Label141.Size = New System.Drawing.Size(181, 20)
        Me.Label141.Text = "Original Return Ack No"
        Me.Label141.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label131)
        Me.Label131.Name = "Label131"
        Me.Label131.TabIndex = 375
        Me.Label131.Location = New System.Drawing.Point(20, 44)
        Me.Label131.Size = New System.Drawing.Size(71, 18)
        Me.Label131.Text = "1. Name"
        Me.Label131.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label132)
        Me.Label132.Name = "Label132"
        Me.Label132.TabIndex = 376
        Me.Label132.Location = New System.Drawing.Point(20, 634)
        Me.Label132.Size = New System.Drawing.Size(975, 48)
        Me.Label132.Text = "Label 132"
        Me.Label132.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label133)
        Me.Label133.Name = "Label133"
        Me.Label133.TabIndex = 377
        Me.Label133.Location = New System.Drawing.Point(20, 578)
        Me.Label133.Size = New System.Drawing.Size(765, 43)
        Me.Label133.Text = "12. (a) Are you filing the updated return to reduce carried forward loss or unabs" & "orbed depreciation or tax credit?"
        Me.Label133.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label134)
        Me.Label134.Name = "Label134"
        Me.Label134.TabIndex = 378
        Me.Label134.Location = New System.Drawing.Point(20, 362)
        Me.Label134.Size = New System.Drawing.Size(764, 44)
        Me.Label134.Text = "9. Please choose the ITR form for updating your income (ITRs 1-7 to be selected f" & "rom drop-down and filled as per the details made available by e-filing utility – " & "see instruction) "
        Me.Label134.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label135)
        Me.Label135.Name = "Label135"
        Me.Label135.TabIndex = 379
        Me.Label135.Location = New System.Drawing.Point(16, 415)
        Me.Label135.Size = New System.Drawing.Size(300, 18)
        Me.Label135.Text = "10. Reasons for updating your income:"
        Me.Label135.AutoSize = True
        Me.TabPage10.Controls.Add(Me.cboRepCapacity)
        Me.cboRepCapacity.Name = "cboRepCapacity"
        Me.cboRepCapacity.TabIndex = 380
        Me.cboRepCapacity.Location = New System.Drawing.Point(8, 781)
        Me.cboRepCapacity.Size = New System.Drawing.Size(150, 24)
        Me.cboRepCapacity.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.TabPage10.Controls.Add(Me.Label124)
        Me.Label124.Name = "Label124"
        Me.Label124.TabIndex = 381
        Me.Label124.Location = New System.Drawing.Point(117, 238)
        Me.Label124.Size = New System.Drawing.Size(76, 20)
        Me.Label124.Text = "ITR Type"
        Me.Label124.AutoSize = True
        Me.TabPage10.Controls.Add(Me.sprITRUReturn)
        Me.sprITRUReturn.Name = "sprITRUReturn"
        Me.sprITRUReturn.TabIndex = 382
        Me.sprITRUReturn.Location = New System.Drawing.Point(24, 689)
        Me.sprITRUReturn.Size = New System.Drawing.Size(893, 86)
        Me.sprITRUReturn.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUReturn_Sheet1})
        Me.sprITRUReturn_Sheet1.SheetName = "Sheet1"
        Me.sprITRUReturn_Sheet1.ColumnCount = 3
        Me.sprITRUReturn_Sheet1.RowCount = 10
        Me.sprITRUReturn.ContextMenuStrip = Me.mnuOption
        Me.TabPage10.Controls.Add(Me.mskITRUpan)
        Me.mskITRUpan.Name = "mskITRUpan"
        Me.mskITRUpan.TabIndex = 383
        Me.mskITRUpan.Location = New System.Drawing.Point(164, 781)
        Me.mskITRUpan.Size = New System.Drawing.Size(110, 24)
        Me.TabPage10.Controls.Add(Me.cboITRUITRType)
        Me.cboITRUITRType.Name = "cboITRUITRType"
        Me.cboITRUITRType.TabIndex = 384
        Me.cboITRUITRType.Location = New System.Drawing.Point(313, 236)
        Me.cboITRUITRType.Size = New System.Drawing.Size(144, 25)
        Me.cboITRUITRType.Items.AddRange(New Object() {"(Select)", "ITR1", "ITR2", "ITR3", "ITR4", "ITR5", "ITR6", "ITR7"})
        Me.TabPage10.Controls.Add(Me.cboITRUTaxReturn)
        Me.cboITRUTaxReturn.Name = "cboITRUTaxReturn"
        Me.cboITRUTaxReturn.TabIndex = 385
        Me.cboITRUTaxReturn.Location = New System.Drawing.Point(793, 543)
        Me.cboITRUTaxReturn.Size = New System.Drawing.Size(292, 25)
        Me.cboITRUTaxReturn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUTaxReturn.Items.AddRange(New Object() {"1-Up to 12 months from the end of Relevant Assessment Year", "2-Between 12 to 24 Months from the end of Relevant Assessment  Year", ""})
        Me.TabPage10.Controls.Add(Me.sprITRUReasons)
        Me.sprITRUReasons.Name = "sprITRUReasons"
        Me.sprITRUReasons.TabIndex = 386
        Me.sprITRUReasons.Location = New System.Drawing.Point(24, 454)
        Me.sprITRUReasons.Size = New System.Drawing.Size(699, 86)
        Me.sprITRUReasons.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUReasons_Sheet1})
        Me.sprITRUReasons_Sheet1.SheetName = "Sheet1"
        Me.sprITRUReasons_Sheet1.ColumnCount = 1
        Me.sprITRUReasons_Sheet1.RowCount = 10
        Me.sprITRUReasons.ContextMenuStrip = Me.mnuOption
        Me.TabPage10.Controls.Add(Me.Label189)
        Me.Label189.Name = "Label189"
        Me.Label189.TabIndex = 387
        Me.Label189.Location = New System.Drawing.Point(280, 781)
        Me.Label189.Size = New System.Drawing.Size(180, 24)
        Me.Label189.Text = "Label 189"
        Me.Label189.AutoSize = True
        Me.TabPage10.Controls.Add(Me.cboITRUAssyr)
        Me.cboITRUAssyr.Name = "cboITRUAssyr"
        Me.cboITRUAssyr.TabIndex = 388
        Me.cboITRUAssyr.Location = New System.Drawing.Point(541, 121)
        Me.cboITRUAssyr.Size = New System.Drawing.Size(131, 25)
        Me.cboITRUAssyr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUAssyr.Items.AddRange(New Object() {"Yes", "No"})
        Me.TabPage10.Controls.Add(Me.Label190)
        Me.Label190.Name = "Label190"
        Me.Label190.TabIndex = 389
        Me.Label190.Location = New System.Drawing.Point(466, 781)
        Me.Label190.Size = New System.Drawing.Size(180, 24)
        Me.Label190.Text = "Label 190"
        Me.Label190.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label191)
        Me.Label191.Name = "Label191"
        Me.Label191.TabIndex = 390
        Me.Label191.Location = New System.Drawing.Point(652, 781)
        Me.Label191.Size = New System.Drawing.Size(180, 24)
        Me.Label191.Text = "Label 191"
        Me.Label191.AutoSize = True
        Me.TabPage10.Controls.Add(Me.cboITRUField139)
        Me.cboITRUField139.Name = "cboITRUField139"
        Me.cboITRUField139.TabIndex = 391
        Me.cboITRUField139.Location = New System.Drawing.Point(291, 161)
        Me.cboITRUField139.Size = New System.Drawing.Size(381, 25)
        Me.cboITRUField139.Items.AddRange(New Object() {"1-139(1)", "2-Others"})
        Me.TabPage10.Controls.Add(Me.Label192)
        Me.Label192.Name = "Label192"
        Me.Label192.TabIndex = 392
        Me.Label192.Location = New System.Drawing.Point(838, 781)
        Me.Label192.Size = New System.Drawing.Size(180, 24)
        Me.Label192.Text = "Label 192"
        Me.Label192.AutoSize = True
        Me.TabPage10.Controls.Add(Me.txtITRUAssesseeName)
        Me.txtITRUAssesseeName.Name = "txtITRUAssesseeName"
        Me.txtITRUAssesseeName.TabIndex = 393
        Me.txtITRUAssesseeName.Location = New System.Drawing.Point(176, 49)
        Me.txtITRUAssesseeName.Size = New System.Drawing.Size(445, 24)
        Me.TabPage10.Controls.Add(Me.Label193)
        Me.Label193.Name = "Label193"
        Me.Label193.TabIndex = 394
        Me.Label193.Location = New System.Drawing.Point(1024, 781)
        Me.Label193.Size = New System.Drawing.Size(180, 24)
        Me.Label193.Text = "Label 193"
        Me.Label193.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label194)
        Me.Label194.Name = "Label194"
        Me.Label194.TabIndex = 395
        Me.Label194.Location = New System.Drawing.Point(8, 811)
        Me.Label194.Size = New System.Drawing.Size(180, 24)
        Me.Label194.Text = "Label 194"
        Me.Label194.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label195)
        Me.Label195.Name = "Label195"
        Me.Label195.TabIndex = 396
        Me.Label195.Location = New System.Drawing.Point(194, 811)
        Me.Label195.Size = New System.Drawing.Size(180, 24)
        Me.Label195.Text = "Label 195"
        Me.Label195.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label196)
        Me.Label196.Name = "Label196"
        Me.Label196.TabIndex = 397
        Me.Label196.Location = New System.Drawing.Point(380, 811)
        Me.Label196.Size = New System.Drawing.Size(180, 24)
        Me.Label196.Text = "Label 196"
        Me.Label196.AutoSize = True
        Me.TabPage10.Controls.Add(Me.cboITRUpdatingInc)
        Me.cboITRUpdatingInc.Name = "cboITRUpdatingInc"
        Me.cboITRUpdatingInc.TabIndex = 398
        Me.cboITRUpdatingInc.Location = New System.Drawing.Point(932, 362)
        Me.cboITRUpdatingInc.Size = New System.Drawing.Size(201, 25)
        Me.cboITRUpdatingInc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUpdatingInc.Items.AddRange(New Object() {"ITR1", ""})
        Me.TabPage10.Controls.Add(Me.Label197)
        Me.Label197.Name = "Label197"
        Me.Label197.TabIndex = 399
        Me.Label197.Location = New System.Drawing.Point(566, 811)
        Me.Label197.Size = New System.Drawing.Size(180, 24)
        Me.Label197.Text = "Label 197"
        Me.Label197.AutoSize = True
        Me.TabPage10.Controls.Add(Me.cboITRUfill139)
        Me.cboITRUfill139.Name = "cboITRUfill139"
        Me.cboITRUfill139.TabIndex = 400
        Me.cboITRUfill139.Location = New System.Drawing.Point(980, 316)
        Me.cboITRUfill139.Size = New System.Drawing.Size(153, 25)
        Me.cboITRUfill139.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUfill139.Items.AddRange(New Object() {"Yes", "No"})
        Me.TabPage10.Controls.Add(Me.Label198)
        Me.Label198.Name = "Label198"
        Me.Label198.TabIndex = 401
        Me.Label198.Location = New System.Drawing.Point(752, 811)
        Me.Label198.Size = New System.Drawing.Size(180, 24)
        Me.Label198.Text = "Label 198"
        Me.Label198.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label199)
        Me.Label199.Name = "Label199"
        Me.Label199.TabIndex = 402
        Me.Label199.Location = New System.Drawing.Point(938, 811)
        Me.Label199.Size = New System.Drawing.Size(180, 24)
        Me.Label199.Text = "Label 199"
        Me.Label199.AutoSize = True
        Me.TabPage10.Controls.Add(Me.txtITRUAdhaarId)
        Me.txtITRUAdhaarId.Name = "txtITRUAdhaarId"
        Me.txtITRUAdhaarId.TabIndex = 403
        Me.txtITRUAdhaarId.Location = New System.Drawing.Point(735, 86)
        Me.txtITRUAdhaarId.Size = New System.Drawing.Size(351, 23)
        Me.TabPage10.Controls.Add(Me.Label200)
        Me.Label200.Name = "Label200"
        Me.Label200.TabIndex = 404
        Me.Label200.Location = New System.Drawing.Point(8, 841)
        Me.Label200.Size = New System.Drawing.Size(180, 24)
        Me.Label200.Text = "Label 200"
        Me.Label200.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label201)
        Me.Label201.Name = "Label201"
        Me.Label201.TabIndex = 405
        Me.Label201.Location = New System.Drawing.Point(194, 841)
        Me.Label201.Size = New System.Drawing.Size(180, 24)
        Me.Label201.Text = "Label 201"
        Me.Label201.AutoSize = True
        Me.TabPage10.Controls.Add(Me.txtITRUAdhaarNo)
        Me.txtITRUAdhaarNo.Name = "txtITRUAdhaarNo"
        Me.txtITRUAdhaarNo.TabIndex = 406
        Me.txtITRUAdhaarNo.Location = New System.Drawing.Point(176, 86)
        Me.txtITRUAdhaarNo.Size = New System.Drawing.Size(313, 23)
        Me.TabPage10.Controls.Add(Me.mskITRUDate)
        Me.mskITRUDate.Name = "mskITRUDate"
        Me.mskITRUDate.TabIndex = 407
        Me.mskITRUDate.Location = New System.Drawing.Point(845, 267)
        Me.mskITRUDate.Size = New System.Drawing.Size(137, 23)
        Me.mskITRUDate.Mask = "00/00/0000"
        Me.TabPage10.Controls.Add(Me.txtITRUAck)
        Me.txtITRUAck.Name = "txtITRUAck"
        Me.txtITRUAck.TabIndex = 408
        Me.txtITRUAck.Location = New System.Drawing.Point(313, 272)
        Me.txtITRUAck.Size = New System.Drawing.Size(271, 23)
        Me.TabPage10.Controls.Add(Me.Label202)
        Me.Label202.Name = "Label202"
        Me.Label202.TabIndex = 409
        Me.Label202.Location = New System.Drawing.Point(380, 841)
        Me.Label202.Size = New System.Drawing.Size(180, 24)
        Me.Label202.Text = "Label 202"
        Me.Label202.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label203)
        Me.Label203.Name = "Label203"
        Me.Label203.TabIndex = 410
        Me.Label203.Location = New System.Drawing.Point(566, 841)
        Me.Label203.Size = New System.Drawing.Size(180, 24)
        Me.Label203.Text = "Label 203"
        Me.Label203.AutoSize = True
        Me.TabPage10.Controls.Add(Me.Label204)
        Me.Label204.Name = "Label204"
        Me.Label204.TabIndex = 411
        Me.Label204.Location = New System.Drawing.Point(752, 841)
        Me.Label204.Size = New System.Drawing.Size(180, 24)
        Me.Label204.Text = "Label 204"
        Me.Label204.AutoSize = True
        'TabPage11
        Me.TabPage11.Controls.Add(Me.Label142)
        Me.Label142.Name = "Label142"
        Me.Label142.TabIndex = 412
        Me.Label142.Location = New System.Drawing.Point(47, 700)
        Me.Label142.Size = New System.Drawing.Size(769, 40)
        Me.Label142.Text = "  @ 25 % on the due tax and interest if the updated ITR is filed within 12 month" & "s " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  @ 50 % if it is filed after 12 months but before 24 months from the end" & " of relevant Assessment Year."
        Me.Label142.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label148)
        Me.Label148.Name = "Label148"
        Me.Label148.TabIndex = 413
        Me.Label148.Location = New System.Drawing.Point(37, 609)
        Me.Label148.Size = New System.Drawing.Size(410, 20)
        Me.Label148.Text = "(i) in case refund has been issued [3 + 6ii- (5 + 8+4)])"
        Me.Label148.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label146)
        Me.Label146.Name = "Label146"
        Me.Label146.TabIndex = 414
        Me.Label146.Location = New System.Drawing.Point(20, 678)
        Me.Label146.Size = New System.Drawing.Size(564, 20)
        Me.Label146.Text = "10. Additional income-tax liability on updated income [25% or 50% of (9-7)]"
        Me.Label146.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label145)
        Me.Label145.Name = "Label145"
        Me.Label145.TabIndex = 415
        Me.Label145.Location = New System.Drawing.Point(8, 836)
        Me.Label145.Size = New System.Drawing.Size(180, 24)
        Me.Label145.Text = "Label 145"
        Me.Label145.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label144)
        Me.Label144.Name = "Label144"
        Me.Label144.TabIndex = 416
        Me.Label144.Location = New System.Drawing.Point(194, 836)
        Me.Label144.Size = New System.Drawing.Size(180, 24)
        Me.Label144.Text = "Label 144"
        Me.Label144.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label143)
        Me.Label143.Name = "Label143"
        Me.Label143.TabIndex = 417
        Me.Label143.Location = New System.Drawing.Point(380, 836)
        Me.Label143.Size = New System.Drawing.Size(180, 24)
        Me.Label143.Text = "Label 143"
        Me.Label143.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label147)
        Me.Label147.Name = "Label147"
        Me.Label147.TabIndex = 418
        Me.Label147.Location = New System.Drawing.Point(37, 644)
        Me.Label147.Size = New System.Drawing.Size(431, 20)
        Me.Label147.Text = "(ii) in case refund has not been issued [3 + 6i – (5+8+4)] "
        Me.Label147.AutoSize = True
        Me.TabPage11.Controls.Add(Me.txtFinSecured)
        Me.txtFinSecured.Name = "txtFinSecured"
        Me.txtFinSecured.TabIndex = 419
        Me.txtFinSecured.Location = New System.Drawing.Point(566, 836)
        Me.txtFinSecured.Size = New System.Drawing.Size(150, 24)
        Me.TabPage11.Controls.Add(Me.txtFinUnsecured)
        Me.txtFinUnsecured.Name = "txtFinUnsecured"
        Me.txtFinUnsecured.TabIndex = 420
        Me.txtFinUnsecured.Location = New System.Drawing.Point(722, 836)
        Me.txtFinUnsecured.Size = New System.Drawing.Size(150, 24)
        Me.TabPage11.Controls.Add(Me.txtFinAdvance)
        Me.txtFinAdvance.Name = "txtFinAdvance"
        Me.txtFinAdvance.TabIndex = 421
        Me.txtFinAdvance.Location = New System.Drawing.Point(878, 836)
        Me.txtFinAdvance.Size = New System.Drawing.Size(150, 24)
        Me.TabPage11.Controls.Add(Me.txtFinSundryCre)
        Me.txtFinSundryCre.Name = "txtFinSundryCre"
        Me.txtFinSundryCre.TabIndex = 422
        Me.txtFinSundryCre.Location = New System.Drawing.Point(1034, 836)
        Me.txtFinSundryCre.Size = New System.Drawing.Size(150, 24)
        Me.TabPage11.Controls.Add(Me.txtFinLia)
        Me.txtFinLia.Name = "txtFinLia"
        Me.txtFinLia.TabIndex = 423
        Me.txtFinLia.Location = New System.Drawing.Point(8, 866)
        Me.txtFinLia.Size = New System.Drawing.Size(150, 24)
        Me.TabPage11.Controls.Add(Me.txtFinTotCapi)
        Me.txtFinTotCapi.Name = "txtFinTotCapi"
        Me.txtFinTotCapi.TabIndex = 424
        Me.txtFinTotCapi.Location = New System.Drawing.Point(164, 866)
        Me.txtFinTotCapi.Size = New System.Drawing.Size(150, 24)
        Me.TabPage11.Controls.Add(Me.txtFinFixed)
        Me.txtFinFixed.Name = "txtFinFixed"
        Me.txtFinFixed.TabIndex = 425
        Me.txtFinFixed.Location = New System.Drawing.Point(320, 866)
        Me.txtFinFixed.Size = New System.Drawing.Size(150, 24)
        Me.TabPage11.Controls.Add(Me.txtFinPartner)
        Me.txtFinPartner.Name = "txtFinPartner"
        Me.txtFinPartner.TabIndex = 426
        Me.txtFinPartner.Location = New System.Drawing.Point(476, 866)
        Me.txtFinPartner.Size = New System.Drawing.Size(150, 24)
        Me.TabPage11.Controls.Add(Me.Label157)
        Me.Label157.Name = "Label157"
        Me.Label157.TabIndex = 427
        Me.Label157.Location = New System.Drawing.Point(20, 318)
        Me.Label157.Size = New System.Drawing.Size(452, 32)
        Me.Label157.Text = "2. Total income as per Part B-TI (Please see instruction)"
        Me.Label157.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label156)
        Me.Label156.Name = "Label156"
        Me.Label156.TabIndex = 428
        Me.Label156.Location = New System.Drawing.Point(37, 475)
        Me.Label156.Size = New System.Drawing.Size(870, 20)
        Me.Label156.Text = "(ii) Total Refund issued as per last valid return, if any (including interest u/s" & " 244A received) (Please see instruction)"
        Me.Label156.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label155)
        Me.Label155.Name = "Label155"
        Me.Label155.TabIndex = 429
        Me.Label155.Location = New System.Drawing.Point(72, 108)
        Me.Label155.Size = New System.Drawing.Size(172, 20)
        Me.Label155.Text = "a. Income from Salary"
        Me.Label155.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label154)
        Me.Label154.Name = "Label154"
        Me.Label154.TabIndex = 430
        Me.Label154.Location = New System.Drawing.Point(72, 80)
        Me.Label154.Size = New System.Drawing.Size(437, 20)
        Me.Label154.Text = "Head of income (If yes, Please specify additional income)"
        Me.Label154.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label153)
        Me.Label153.Name = "Label153"
        Me.Label153.TabIndex = 431
        Me.Label153.Location = New System.Drawing.Point(72, 225)
        Me.Label153.Size = New System.Drawing.Size(230, 20)
        Me.Label153.Text = "e. Income from other Sources"
        Me.Label153.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label152)
        Me.Label152.Name = "Label152"
        Me.Label152.TabIndex = 432
        Me.Label152.Location = New System.Drawing.Point(19, 347)
        Me.Label152.Size = New System.Drawing.Size(903, 32)
        Me.Label152.Text = "3. Amount payable, if any (To be taken from the ""Amount Payable"" of part B-TTI of" & " the updated ITR)"
        Me.Label152.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label151)
        Me.Label151.Name = "Label151"
        Me.Label151.TabIndex = 433
        Me.Label151.Location = New System.Drawing.Point(13, 21)
        Me.Label151.Size = New System.Drawing.Size(704, 20)
        Me.Label151.Text = "PART B – ATI COMPUTATION OF TOTAL UPDATED INCOME AND TAX PAYABLE"
        Me.Label151.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label150)
        Me.Label150.Name = "Label150"
        Me.Label150.TabIndex = 434
        Me.Label150.Location = New System.Drawing.Point(75, 255)
        Me.Label150.Size = New System.Drawing.Size(297, 20)
        Me.Label150.Text = "f. Total additional income (a+b+c+d+e)"
        Me.Label150.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label149)
        Me.Label149.Name = "Label149"
        Me.Label149.TabIndex = 435
        Me.Label149.Location = New System.Drawing.Point(28, 283)
        Me.Label149.Size = New System.Drawing.Size(877, 34)
        Me.Label149.Text = "B) Total income as per last valid return (only in cases where the Income Tax Retu" & "rn has previously been filed)"
        Me.Label149.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label161)
        Me.Label161.Name = "Label161"
        Me.Label161.TabIndex = 436
        Me.Label161.Location = New System.Drawing.Point(20, 549)
        Me.Label161.Size = New System.Drawing.Size(424, 20)
        Me.Label161.Text = "8. Regular Assessment Tax, if any (in applicable cases)"
        Me.Label161.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label162)
        Me.Label162.Name = "Label162"
        Me.Label162.TabIndex = 437
        Me.Label162.Location = New System.Drawing.Point(72, 166)
        Me.Label162.Size = New System.Drawing.Size(305, 20)
        Me.Label162.Text = "c. Income from Business or Profession "
        Me.Label162.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label163)
        Me.Label163.Name = "Label163"
        Me.Label163.TabIndex = 438
        Me.Label163.Location = New System.Drawing.Point(20, 514)
        Me.Label163.Size = New System.Drawing.Size(433, 20)
        Me.Label163.Text = "7. Fee for default in furnishing return of income u/s 234F "
        Me.Label163.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label164)
        Me.Label164.Name = "Label164"
        Me.Label164.TabIndex = 439
        Me.Label164.Location = New System.Drawing.Point(20, 407)
        Me.Label164.Size = New System.Drawing.Size(576, 20)
        Me.Label164.Text = "5. Amount payable on the basis of last valid return (only in applicable cases)"
        Me.Label164.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label165)
        Me.Label165.Name = "Label165"
        Me.Label165.TabIndex = 440
        Me.Label165.Location = New System.Drawing.Point(20, 49)
        Me.Label165.Size = New System.Drawing.Size(691, 20)
        Me.Label165.Text = "1.A)Head of income under which additional income is being returned as per Updated" & " Return"
        Me.Label165.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label166)
        Me.Label166.Name = "Label166"
        Me.Label166.TabIndex = 441
        Me.Label166.Location = New System.Drawing.Point(20, 438)
        Me.Label166.Size = New System.Drawing.Size(568, 20)
        Me.Label166.Text = "6. (i) Refund claimed as per last valid return, if any (Please see instruction)"
        Me.Label166.AutoSize = True
        Me.TabPage11.Controls.Add(Me.cboAsseseeRepFlg)
        Me.cboAsseseeRepFlg.Name = "cboAsseseeRepFlg"
        Me.cboAsseseeRepFlg.TabIndex = 442
        Me.cboAsseseeRepFlg.Location = New System.Drawing.Point(632, 866)
        Me.cboAsseseeRepFlg.Size = New System.Drawing.Size(150, 24)
        Me.cboAsseseeRepFlg.Items.AddRange(New Object() {"Yes", "No"})
        Me.TabPage11.Controls.Add(Me.Label159)
        Me.Label159.Name = "Label159"
        Me.Label159.TabIndex = 443
        Me.Label159.Location = New System.Drawing.Point(72, 196)
        Me.Label159.Size = New System.Drawing.Size(227, 20)
        Me.Label159.Text = "d. Income from Capital gains "
        Me.Label159.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label160)
        Me.Label160.Name = "Label160"
        Me.Label160.TabIndex = 444
        Me.Label160.Location = New System.Drawing.Point(20, 577)
        Me.Label160.Size = New System.Drawing.Size(321, 20)
        Me.Label160.Text = "9. Aggregate liability on additional income,"
        Me.Label160.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label167)
        Me.Label167.Name = "Label167"
        Me.Label167.TabIndex = 445
        Me.Label167.Location = New System.Drawing.Point(20, 378)
        Me.Label167.Size = New System.Drawing.Size(821, 18)
        Me.Label167.Text = "4. Amount refundable, if any (To be taken from ""Refund"" of Part B-TTI of the upda" & "ted ITR)"
        Me.Label167.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label168)
        Me.Label168.Name = "Label168"
        Me.Label168.TabIndex = 446
        Me.Label168.Location = New System.Drawing.Point(72, 138)
        Me.Label168.Size = New System.Drawing.Size(247, 20)
        Me.Label168.Text = "b. Income from House Property "
        Me.Label168.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label169)
        Me.Label169.Name = "Label169"
        Me.Label169.TabIndex = 447
        Me.Label169.Location = New System.Drawing.Point(21, 810)
        Me.Label169.Size = New System.Drawing.Size(159, 20)
        Me.Label169.Text = "13. Tax due (11-12) "
        Me.Label169.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label170)
        Me.Label170.Name = "Label170"
        Me.Label170.TabIndex = 448
        Me.Label170.Location = New System.Drawing.Point(21, 782)
        Me.Label170.Size = New System.Drawing.Size(171, 20)
        Me.Label170.Text = "12. Tax paid u/s 140B"
        Me.Label170.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label171)
        Me.Label171.Name = "Label171"
        Me.Label171.TabIndex = 449
        Me.Label171.Location = New System.Drawing.Point(21, 750)
        Me.Label171.Size = New System.Drawing.Size(243, 20)
        Me.Label171.Text = "11. Net amount payable (9+10) "
        Me.Label171.AutoSize = True
        Me.TabPage11.Controls.Add(Me.txtITRUTax140B)
        Me.txtITRUTax140B.Name = "txtITRUTax140B"
        Me.txtITRUTax140B.TabIndex = 450
        Me.txtITRUTax140B.Location = New System.Drawing.Point(929, 774)
        Me.txtITRUTax140B.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRURegularSA)
        Me.txtITRURegularSA.Name = "txtITRURegularSA"
        Me.txtITRURegularSA.TabIndex = 451
        Me.txtITRURegularSA.Location = New System.Drawing.Point(927, 549)
        Me.txtITRURegularSA.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRU234F)
        Me.txtITRU234F.Name = "txtITRU234F"
        Me.txtITRU234F.TabIndex = 452
        Me.txtITRU234F.Location = New System.Drawing.Point(927, 517)
        Me.txtITRU234F.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRURefundIssue)
        Me.txtITRURefundIssue.Name = "txtITRURefundIssue"
        Me.txtITRURefundIssue.TabIndex = 453
        Me.txtITRURefundIssue.Location = New System.Drawing.Point(929, 475)
        Me.txtITRURefundIssue.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRURefundClaimed)
        Me.txtITRURefundClaimed.Name = "txtITRURefundClaimed"
        Me.txtITRURefundClaimed.TabIndex = 454
        Me.txtITRURefundClaimed.Location = New System.Drawing.Point(929, 443)
        Me.txtITRURefundClaimed.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRUAmtPayableonLastValidRet)
        Me.txtITRUAmtPayableonLastValidRet.Name = "txtITRUAmtPayableonLastValidRet"
        Me.txtITRUAmtPayableonLastValidRet.TabIndex = 455
        Me.txtITRUAmtPayableonLastValidRet.Location = New System.Drawing.Point(929, 411)
        Me.txtITRUAmtPayableonLastValidRet.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRUAmtPayable)
        Me.txtITRUAmtPayable.Name = "txtITRUAmtPayable"
        Me.txtITRUAmtPayable.TabIndex = 456
        Me.txtITRUAmtPayable.Location = New System.Drawing.Point(929, 347)
        Me.txtITRUAmtPayable.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRUTaxDue)
        Me.txtITRUTaxDue.Name = "txtITRUTaxDue"
        Me.txtITRUTaxDue.TabIndex = 457
        Me.txtITRUTaxDue.Location = New System.Drawing.Point(929, 801)
        Me.txtITRUTaxDue.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRUNetAmtPayable)
        Me.txtITRUNetAmtPayable.Name = "txtITRUNetAmtPayable"
        Me.txtITRUNetAmtPayable.TabIndex = 458
        Me.txtITRUNetAmtPayable.Location = New System.Drawing.Point(929, 746)
        Me.txtITRUNetAmtPayable.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRUAddiTaxLia)
        Me.txtITRUAddiTaxLia.Name = "txtITRUAddiTaxLia"
        Me.txtITRUAddiTaxLia.TabIndex = 459
        Me.txtITRUAddiTaxLia.Location = New System.Drawing.Point(927, 678)
        Me.txtITRUAddiTaxLia.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRUAggTaxLiaRefundNotIssue)
        Me.txtITRUAggTaxLiaRefundNotIssue.Name = "txtITRUAggTaxLiaRefundNotIssue"
        Me.txtITRUAggTaxLiaRefundNotIssue.TabIndex = 460
        Me.txtITRUAggTaxLiaRefundNotIssue.Location = New System.Drawing.Point(927, 638)
        Me.txtITRUAggTaxLiaRefundNotIssue.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRUAggTaxLiaRefundIssue)
        Me.txtITRUAggTaxLiaRefundIssue.Name = "txtITRUAggTaxLiaRefundIssue"
        Me.txtITRUAggTaxLiaRefundIssue.TabIndex = 461
        Me.txtITRUAggTaxLiaRefundIssue.Location = New System.Drawing.Point(927, 604)
        Me.txtITRUAggTaxLiaRefundIssue.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.Label205)
        Me.Label205.Name = "Label205"
        Me.Label205.TabIndex = 462
        Me.Label205.Location = New System.Drawing.Point(788, 866)
        Me.Label205.Size = New System.Drawing.Size(180, 24)
        Me.Label205.Text = "Label 205"
        Me.Label205.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label206)
        Me.Label206.Name = "Label206"
        Me.Label206.TabIndex = 463
        Me.Label206.Location = New System.Drawing.Point(974, 866)
        Me.Label206.Size = New System.Drawing.Size(180, 24)
        Me.Label206.Text = "Label 206"
        Me.Label206.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label207)
        Me.Label207.Name = "Label207"
        Me.Label207.TabIndex = 464
        Me.Label207.Location = New System.Drawing.Point(8, 896)
        Me.Label207.Size = New System.Drawing.Size(180, 24)
        Me.Label207.Text = "Label 207"
        Me.Label207.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label208)
        Me.Label208.Name = "Label208"
        Me.Label208.TabIndex = 465
        Me.Label208.Location = New System.Drawing.Point(194, 896)
        Me.Label208.Size = New System.Drawing.Size(180, 24)
        Me.Label208.Text = "Label 208"
        Me.Label208.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label209)
        Me.Label209.Name = "Label209"
        Me.Label209.TabIndex = 466
        Me.Label209.Location = New System.Drawing.Point(380, 896)
        Me.Label209.Size = New System.Drawing.Size(180, 24)
        Me.Label209.Text = "Label 209"
        Me.Label209.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label210)
        Me.Label210.Name = "Label210"
        Me.Label210.TabIndex = 467
        Me.Label210.Location = New System.Drawing.Point(566, 896)
        Me.Label210.Size = New System.Drawing.Size(180, 24)
        Me.Label210.Text = "Label 210"
        Me.Label210.AutoSize = True
        Me.TabPage11.Controls.Add(Me.txtITRUtotInconLastValidRet)
        Me.txtITRUtotInconLastValidRet.Name = "txtITRUtotInconLastValidRet"
        Me.txtITRUtotInconLastValidRet.TabIndex = 468
        Me.txtITRUtotInconLastValidRet.Location = New System.Drawing.Point(929, 283)
        Me.txtITRUtotInconLastValidRet.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.Label211)
        Me.Label211.Name = "Label211"
        Me.Label211.TabIndex = 469
        Me.Label211.Location = New System.Drawing.Point(752, 896)
        Me.Label211.Size = New System.Drawing.Size(180, 24)
        Me.Label211.Text = "Label 211"
        Me.Label211.AutoSize = True
        Me.TabPage11.Controls.Add(Me.txtITRUTotHead)
        Me.txtITRUTotHead.Name = "txtITRUTotHead"
        Me.txtITRUTotHead.TabIndex = 470
        Me.txtITRUTotHead.Location = New System.Drawing.Point(929, 251)
        Me.txtITRUTotHead.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.Label212)
        Me.Label212.Name = "Label212"
        Me.Label212.TabIndex = 471
        Me.Label212.Location = New System.Drawing.Point(938, 896)
        Me.Label212.Size = New System.Drawing.Size(180, 24)
        Me.Label212.Text = "Label 212"
        Me.Label212.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label213)
        Me.Label213.Name = "Label213"
        Me.Label213.TabIndex = 472
        Me.Label213.Location = New System.Drawing.Point(8, 926)
        Me.Label213.Size = New System.Drawing.Size(180, 24)
        Me.Label213.Text = "Label 213"
        Me.Label213.AutoSize = True
        Me.TabPage11.Controls.Add(Me.txtITRUCG)
        Me.txtITRUCG.Name = "txtITRUCG"
        Me.txtITRUCG.TabIndex = 473
        Me.txtITRUCG.Location = New System.Drawing.Point(929, 193)
        Me.txtITRUCG.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.Label214)
        Me.Label214.Name = "Label214"
        Me.Label214.TabIndex = 474
        Me.Label214.Location = New System.Drawing.Point(194, 926)
        Me.Label214.Size = New System.Drawing.Size(180, 24)
        Me.Label214.Text = "Label 214"
        Me.Label214.AutoSize = True
        Me.TabPage11.Controls.Add(Me.txtITRUHP)
        Me.txtITRUHP.Name = "txtITRUHP"
        Me.txtITRUHP.TabIndex = 475
        Me.txtITRUHP.Location = New System.Drawing.Point(929, 133)
        Me.txtITRUHP.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.Label215)
        Me.Label215.Name = "Label215"
        Me.Label215.TabIndex = 476
        Me.Label215.Location = New System.Drawing.Point(380, 926)
        Me.Label215.Size = New System.Drawing.Size(180, 24)
        Me.Label215.Text = "Label 215"
        Me.Label215.AutoSize = True
        Me.TabPage11.Controls.Add(Me.txtITRUOS)
        Me.txtITRUOS.Name = "txtITRUOS"
        Me.txtITRUOS.TabIndex = 477
        Me.txtITRUOS.Location = New System.Drawing.Point(929, 220)
        Me.txtITRUOS.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.Label216)
        Me.Label216.Name = "Label216"
        Me.Label216.TabIndex = 478
        Me.Label216.Location = New System.Drawing.Point(566, 926)
        Me.Label216.Size = New System.Drawing.Size(180, 24)
        Me.Label216.Text = "Label 216"
        Me.Label216.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label217)
        Me.Label217.Name = "Label217"
        Me.Label217.TabIndex = 479
        Me.Label217.Location = New System.Drawing.Point(752, 926)
        Me.Label217.Size = New System.Drawing.Size(180, 24)
        Me.Label217.Text = "Label 217"
        Me.Label217.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label218)
        Me.Label218.Name = "Label218"
        Me.Label218.TabIndex = 480
        Me.Label218.Location = New System.Drawing.Point(938, 926)
        Me.Label218.Size = New System.Drawing.Size(180, 24)
        Me.Label218.Text = "Label 218"
        Me.Label218.AutoSize = True
        Me.TabPage11.Controls.Add(Me.txtITRUTotIncPartBTI)
        Me.txtITRUTotIncPartBTI.Name = "txtITRUTotIncPartBTI"
        Me.txtITRUTotIncPartBTI.TabIndex = 481
        Me.txtITRUTotIncPartBTI.Location = New System.Drawing.Point(928, 315)
        Me.txtITRUTotIncPartBTI.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRUBP)
        Me.txtITRUBP.Name = "txtITRUBP"
        Me.txtITRUBP.TabIndex = 482
        Me.txtITRUBP.Location = New System.Drawing.Point(929, 161)
        Me.txtITRUBP.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.Label219)
        Me.Label219.Name = "Label219"
        Me.Label219.TabIndex = 483
        Me.Label219.Location = New System.Drawing.Point(8, 956)
        Me.Label219.Size = New System.Drawing.Size(180, 24)
        Me.Label219.Text = "Label 219"
        Me.Label219.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label220)
        Me.Label220.Name = "Label220"
        Me.Label220.TabIndex = 484
        Me.Label220.Location = New System.Drawing.Point(194, 956)
        Me.Label220.Size = New System.Drawing.Size(180, 24)
        Me.Label220.Text = "Label 220"
        Me.Label220.AutoSize = True
        Me.TabPage11.Controls.Add(Me.txtITRUAmtRefundable)
        Me.txtITRUAmtRefundable.Name = "txtITRUAmtRefundable"
        Me.txtITRUAmtRefundable.TabIndex = 485
        Me.txtITRUAmtRefundable.Location = New System.Drawing.Point(929, 379)
        Me.txtITRUAmtRefundable.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.txtITRUSal)
        Me.txtITRUSal.Name = "txtITRUSal"
        Me.txtITRUSal.TabIndex = 486
        Me.txtITRUSal.Location = New System.Drawing.Point(929, 103)
        Me.txtITRUSal.Size = New System.Drawing.Size(205, 23)
        Me.TabPage11.Controls.Add(Me.Label221)
        Me.Label221.Name = "Label221"
        Me.Label221.TabIndex = 487
        Me.Label221.Location = New System.Drawing.Point(380, 956)
        Me.Label221.Size = New System.Drawing.Size(180, 24)
        Me.Label221.Text = "Label 221"
        Me.Label221.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label222)
        Me.Label222.Name = "Label222"
        Me.Label222.TabIndex = 488
        Me.Label222.Location = New System.Drawing.Point(566, 956)
        Me.Label222.Size = New System.Drawing.Size(180, 24)
        Me.Label222.Text = "Label 222"
        Me.Label222.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label223)
        Me.Label223.Name = "Label223"
        Me.Label223.TabIndex = 489
        Me.Label223.Location = New System.Drawing.Point(752, 956)
        Me.Label223.Size = New System.Drawing.Size(180, 24)
        Me.Label223.Text = "Label 223"
        Me.Label223.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label224)
        Me.Label224.Name = "Label224"
        Me.Label224.TabIndex = 490
        Me.Label224.Location = New System.Drawing.Point(938, 956)
        Me.Label224.Size = New System.Drawing.Size(180, 24)
        Me.Label224.Text = "Label 224"
        Me.Label224.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label225)
        Me.Label225.Name = "Label225"
        Me.Label225.TabIndex = 491
        Me.Label225.Location = New System.Drawing.Point(8, 986)
        Me.Label225.Size = New System.Drawing.Size(180, 24)
        Me.Label225.Text = "Label 225"
        Me.Label225.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label226)
        Me.Label226.Name = "Label226"
        Me.Label226.TabIndex = 492
        Me.Label226.Location = New System.Drawing.Point(194, 986)
        Me.Label226.Size = New System.Drawing.Size(180, 24)
        Me.Label226.Text = "Label 226"
        Me.Label226.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label227)
        Me.Label227.Name = "Label227"
        Me.Label227.TabIndex = 493
        Me.Label227.Location = New System.Drawing.Point(380, 986)
        Me.Label227.Size = New System.Drawing.Size(180, 24)
        Me.Label227.Text = "Label 227"
        Me.Label227.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label228)
        Me.Label228.Name = "Label228"
        Me.Label228.TabIndex = 494
        Me.Label228.Location = New System.Drawing.Point(566, 986)
        Me.Label228.Size = New System.Drawing.Size(180, 24)
        Me.Label228.Text = "Label 228"
        Me.Label228.AutoSize = True
        Me.TabPage11.Controls.Add(Me.Label229)
        Me.Label229.Name = "Label229"
        Me.Label229.TabIndex = 495
        Me.Label229.Location = New System.Drawing.Point(752, 986)
        Me.Label229.Size = New System.Drawing.Size(180, 24)
        Me.Label229.Text = "Label 229"
        Me.Label229.AutoSize = True
        'TabPage12
        Me.TabPage12.Controls.Add(Me.Label175)
        Me.Label175.Name = "Label175"
        Me.Label175.TabIndex = 496
        Me.Label175.Location = New System.Drawing.Point(29, 17)
        Me.Label175.Size = New System.Drawing.Size(377, 20)
        Me.Label175.Text = "TAX PAYMENTS (ONLY as per Updated Return) "
        Me.Label175.AutoSize = True
        Me.TabPage12.Controls.Add(Me.txtDeductionUs16)
        Me.txtDeductionUs16.Name = "txtDeductionUs16"
        Me.txtDeductionUs16.TabIndex = 497
        Me.txtDeductionUs16.Location = New System.Drawing.Point(8, 504)
        Me.txtDeductionUs16.Size = New System.Drawing.Size(150, 24)
        Me.TabPage12.Controls.Add(Me.Label176)
        Me.Label176.Name = "Label176"
        Me.Label176.TabIndex = 498
        Me.Label176.Location = New System.Drawing.Point(31, 53)
        Me.Label176.Size = New System.Drawing.Size(412, 20)
        Me.Label176.Text = "Details of payments of tax on updated return u/s 140B"
        Me.Label176.AutoSize = True
        Me.TabPage12.Controls.Add(Me.Label177)
        Me.Label177.Name = "Label177"
        Me.Label177.TabIndex = 499
        Me.Label177.Location = New System.Drawing.Point(35, 245)
        Me.Label177.Size = New System.Drawing.Size(912, 50)
        Me.Label177.Text = "Label 177"
        Me.Label177.AutoSize = True
        Me.TabPage12.Controls.Add(Me.Label178)
        Me.Label178.Name = "Label178"
        Me.Label178.TabIndex = 500
        Me.Label178.Location = New System.Drawing.Point(164, 504)
        Me.Label178.Size = New System.Drawing.Size(180, 24)
        Me.Label178.Text = "Label 178"
        Me.Label178.AutoSize = True
        Me.TabPage12.Controls.Add(Me.txtEmailAddressSec)
        Me.txtEmailAddressSec.Name = "txtEmailAddressSec"
        Me.txtEmailAddressSec.TabIndex = 501
        Me.txtEmailAddressSec.Location = New System.Drawing.Point(350, 504)
        Me.txtEmailAddressSec.Size = New System.Drawing.Size(150, 24)
        Me.TabPage12.Controls.Add(Me.mskForm10IEDate)
        Me.mskForm10IEDate.Name = "mskForm10IEDate"
        Me.mskForm10IEDate.TabIndex = 502
        Me.mskForm10IEDate.Location = New System.Drawing.Point(506, 504)
        Me.mskForm10IEDate.Size = New System.Drawing.Size(110, 24)
        Me.TabPage12.Controls.Add(Me.txtForm10IEAckNo)
        Me.txtForm10IEAckNo.Name = "txtForm10IEAckNo"
        Me.txtForm10IEAckNo.TabIndex = 503
        Me.txtForm10IEAckNo.Location = New System.Drawing.Point(622, 504)
        Me.txtForm10IEAckNo.Size = New System.Drawing.Size(150, 24)
        Me.TabPage12.Controls.Add(Me.Label315)
        Me.Label315.Name = "Label315"
        Me.Label315.TabIndex = 504
        Me.Label315.Location = New System.Drawing.Point(778, 504)
        Me.Label315.Size = New System.Drawing.Size(180, 24)
        Me.Label315.Text = "Label 315"
        Me.Label315.AutoSize = True
        Me.TabPage12.Controls.Add(Me.sprOSAccruDtls)
        Me.sprOSAccruDtls.Name = "sprOSAccruDtls"
        Me.sprOSAccruDtls.TabIndex = 505
        Me.sprOSAccruDtls.Location = New System.Drawing.Point(8, 534)
        Me.sprOSAccruDtls.Size = New System.Drawing.Size(1200, 160)
        Me.sprOSAccruDtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSAccruDtls_Sheet1})
        Me.sprOSAccruDtls_Sheet1.SheetName = "Sheet1"
        Me.sprOSAccruDtls_Sheet1.ColumnCount = 6
        Me.sprOSAccruDtls_Sheet1.RowCount = 10
        Me.sprOSAccruDtls.ContextMenuStrip = Me.mnuOption
        Me.TabPage12.Controls.Add(Me.Label173)
        Me.Label173.Name = "Label173"
        Me.Label173.TabIndex = 506
        Me.Label173.Location = New System.Drawing.Point(35, 458)
        Me.Label173.Size = New System.Drawing.Size(640, 40)
        Me.Label173.Text = "15.Relief u/s 89 which is not claimed in earlier return [relief for the same is not to be " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "allowed under section 140B(2)]"
        Me.Label173.AutoSize = True
        Me.TabPage12.Controls.Add(Me.Label174)
        Me.Label174.Name = "Label174"
        Me.Label174.TabIndex = 507
        Me.Label174.Location = New System.Drawing.Point(35, 423)
        Me.Label174.Size = New System.Drawing.Size(498, 20)
        Me.Label174.Text = "Credit for above is not to be allowed again under section 140B(2) "
        Me.Label174.AutoSize = True
        Me.TabPage12.Controls.Add(Me.txtITRU140B2)
        Me.txtITRU140B2.Name = "txtITRU140B2"
        Me.txtITRU140B2.TabIndex = 508
        Me.txtITRU140B2.Location = New System.Drawing.Point(745, 423)
        Me.txtITRU140B2.Size = New System.Drawing.Size(201, 23)
        Me.TabPage12.Controls.Add(Me.Label230)
        Me.Label230.Name = "Label230"
        Me.Label230.TabIndex = 509
        Me.Label230.Location = New System.Drawing.Point(8, 700)
        Me.Label230.Size = New System.Drawing.Size(180, 24)
        Me.Label230.Text = "Label 230"
        Me.Label230.AutoSize = True
        Me.TabPage12.Controls.Add(Me.sprITRUTxPayment2)
        Me.sprITRUTxPayment2.Name = "sprITRUTxPayment2"
        Me.sprITRUTxPayment2.TabIndex = 510
        Me.sprITRUTxPayment2.Location = New System.Drawing.Point(33, 299)
        Me.sprITRUTxPayment2.Size = New System.Drawing.Size(911, 112)
        Me.sprITRUTxPayment2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUTxPayment2_Sheet1})
        Me.sprITRUTxPayment2_Sheet1.SheetName = "Sheet1"
        Me.sprITRUTxPayment2_Sheet1.ColumnCount = 4
        Me.sprITRUTxPayment2_Sheet1.RowCount = 10
        Me.sprITRUTxPayment2.ContextMenuStrip = Me.mnuOption
        Me.TabPage12.Controls.Add(Me.txtITRURelifamt)
        Me.txtITRURelifamt.Name = "txtITRURelifamt"
        Me.txtITRURelifamt.TabIndex = 511
        Me.txtITRURelifamt.Location = New System.Drawing.Point(745, 458)
        Me.txtITRURelifamt.Size = New System.Drawing.Size(200, 22)
        Me.TabPage12.Controls.Add(Me.Label231)
        Me.Label231.Name = "Label231"
        Me.Label231.TabIndex = 512
        Me.Label231.Location = New System.Drawing.Point(194, 700)
        Me.Label231.Size = New System.Drawing.Size(180, 24)
        Me.Label231.Text = "Label 231"
        Me.Label231.AutoSize = True
        Me.TabPage12.Controls.Add(Me.Label232)
        Me.Label232.Name = "Label232"
        Me.Label232.TabIndex = 513
        Me.Label232.Location = New System.Drawing.Point(380, 700)
        Me.Label232.Size = New System.Drawing.Size(180, 24)
        Me.Label232.Text = "Label 232"
        Me.Label232.AutoSize = True
        Me.TabPage12.Controls.Add(Me.Label233)
        Me.Label233.Name = "Label233"
        Me.Label233.TabIndex = 514
        Me.Label233.Location = New System.Drawing.Point(566, 700)
        Me.Label233.Size = New System.Drawing.Size(180, 24)
        Me.Label233.Text = "Label 233"
        Me.Label233.AutoSize = True
        Me.TabPage12.Controls.Add(Me.sprITRUTxPayment)
        Me.sprITRUTxPayment.Name = "sprITRUTxPayment"
        Me.sprITRUTxPayment.TabIndex = 515
        Me.sprITRUTxPayment.Location = New System.Drawing.Point(35, 90)
        Me.sprITRUTxPayment.Size = New System.Drawing.Size(911, 112)
        Me.sprITRUTxPayment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUTxPayment_Sheet1})
        Me.sprITRUTxPayment_Sheet1.SheetName = "Sheet1"
        Me.sprITRUTxPayment_Sheet1.ColumnCount = 4
        Me.sprITRUTxPayment_Sheet1.RowCount = 10
        Me.sprITRUTxPayment.ContextMenuStrip = Me.mnuOption
        Me.TabPage12.Controls.Add(Me.Label234)
        Me.Label234.Name = "Label234"
        Me.Label234.TabIndex = 516
        Me.Label234.Location = New System.Drawing.Point(752, 700)
        Me.Label234.Size = New System.Drawing.Size(180, 24)
        Me.Label234.Text = "Label 234"
        Me.Label234.AutoSize = True
        Me.TabPage12.Controls.Add(Me.txtITRU140B)
        Me.txtITRU140B.Name = "txtITRU140B"
        Me.txtITRU140B.TabIndex = 517
        Me.txtITRU140B.Location = New System.Drawing.Point(745, 209)
        Me.txtITRU140B.Size = New System.Drawing.Size(201, 23)
        Me.TabPage12.Controls.Add(Me.cboITRU12)
        Me.cboITRU12.Name = "cboITRU12"
        Me.cboITRU12.TabIndex = 518
        Me.cboITRU12.Location = New System.Drawing.Point(938, 700)
        Me.cboITRU12.Size = New System.Drawing.Size(150, 24)
        Me.cboITRU12.Items.AddRange(New Object() {"Yes", "No"})
        Me.TabPage12.Controls.Add(Me.Label517)
        Me.Label517.Name = "Label517"
        Me.Label517.TabIndex = 519
        Me.Label517.Location = New System.Drawing.Point(8, 730)
        Me.Label517.Size = New System.Drawing.Size(180, 24)
        Me.Label517.Text = "Label 517"
        Me.Label517.AutoSize = True
        Me.TabPage12.Controls.Add(Me.mskDate148)
        Me.mskDate148.Name = "mskDate148"
        Me.mskDate148.TabIndex = 520
        Me.mskDate148.Location = New System.Drawing.Point(194, 730)
        Me.mskDate148.Size = New System.Drawing.Size(110, 24)
        Me.TabPage12.Controls.Add(Me.txtDINNo)
        Me.txtDINNo.Name = "txtDINNo"
        Me.txtDINNo.TabIndex = 521
        Me.txtDINNo.Location = New System.Drawing.Point(310, 730)
        Me.txtDINNo.Size = New System.Drawing.Size(150, 24)
        Me.TabPage12.Controls.Add(Me.Label518)
        Me.Label518.Name = "Label518"
        Me.Label518.TabIndex = 522
        Me.Label518.Location = New System.Drawing.Point(466, 730)
        Me.Label518.Size = New System.Drawing.Size(180, 24)
        Me.Label518.Text = "Label 518"
        Me.Label518.AutoSize = True
        Me.TabPage12.Controls.Add(Me.Label519)
        Me.Label519.Name = "Label519"
        Me.Label519.TabIndex = 523
        Me.Label519.Location = New System.Drawing.Point(652, 730)
        Me.Label519.Size = New System.Drawing.Size(180, 24)
        Me.Label519.Text = "Label 519"
        Me.Label519.AutoSize = True
        'TabPage7
        Me.TabPage7.Controls.Add(Me.Label125)
        Me.Label125.Name = "Label125"
        Me.Label125.TabIndex = 524
        Me.Label125.Location = New System.Drawing.Point(9, 10)
        Me.Label125.Size = New System.Drawing.Size(1152, 31)
        Me.Label125.Text = "Validation"
        Me.Label125.AutoSize = True
        Me.TabPage7.Controls.Add(Me.sprValidation)
        Me.sprValidation.Name = "sprValidation"
        Me.sprValidation.TabIndex = 525
        Me.sprValidation.Location = New System.Drawing.Point(8, 49)
        Me.sprValidation.Size = New System.Drawing.Size(1161, 642)
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation_Sheet1.SheetName = "Sheet1"
        Me.sprValidation_Sheet1.ColumnCount = 2
        Me.sprValidation_Sheet1.RowCount = 50
        Me.sprValidation.ContextMenuStrip = Me.mnuOption
        Me.ClientSize = New System.Drawing.Size(1371, 750)
        Me.Name = "frmITR4U_23"
        Me.Text = "ITR-4 Updated Return"
        Me.ResumeLayout(False)
    End Sub

End Class
