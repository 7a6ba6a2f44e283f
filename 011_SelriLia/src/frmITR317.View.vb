' The plainest working view of frmITR317: the code declares its controls but holds no InitializeComponent.
' Written for the build: every declared control is created under its tab page (from the validation grid's
' tab and control tags, else beside its neighbours in the declarations), in a plain grid layout; the
' handlers are joined by the Handles clauses of the other files.
Partial Class frmITR317

    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.PicValidateData = New System.Windows.Forms.PictureBox()
        Me.PicUploadReturn = New System.Windows.Forms.PictureBox()
        Me.PicImportXML = New System.Windows.Forms.PictureBox()
        Me.PicGenerateXML = New System.Windows.Forms.PictureBox()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.PicSave = New System.Windows.Forms.PictureBox()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.rdoNo = New System.Windows.Forms.RadioButton()
        Me.rdoYes = New System.Windows.Forms.RadioButton()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.cboCivilCode = New System.Windows.Forms.ComboBox()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.mskReprPAN = New System.Windows.Forms.TextBox()
        Me.txtReprAddress = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.txtReprName = New System.Windows.Forms.TextBox()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMobileNo2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mskDOB = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboSex = New System.Windows.Forms.ComboBox()
        Me.txtMiddleName = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cboResStatus = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.mskRetDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtReceiptNo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.cboReturnType = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAssDesignation = New System.Windows.Forms.TextBox()
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboEmployerCategory = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtEmail1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtSTDCode = New System.Windows.Forms.TextBox()
        Me.txtMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtPhoneNo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCrYear = New System.Windows.Forms.TextBox()
        Me.txtAggregateIncome = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtSTCGAppRate = New System.Windows.Forms.TextBox()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.txtSalIncome = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtAgriIncome = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtSchSITotalIncome = New System.Windows.Forms.TextBox()
        Me.txtHPIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtSTCG15Per = New System.Windows.Forms.TextBox()
        Me.txtSTCG30Per = New System.Windows.Forms.TextBox()
        Me.txtSplIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalSTCG = New System.Windows.Forms.TextBox()
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtLTCG10Per = New System.Windows.Forms.TextBox()
        Me.txtBfLossesSetOff = New System.Windows.Forms.TextBox()
        Me.txtLTCG20Per = New System.Windows.Forms.TextBox()
        Me.txtBalanceAftSetOff = New System.Windows.Forms.TextBox()
        Me.txtLTCG = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCurrentYear = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherSourceIncome = New System.Windows.Forms.TextBox()
        Me.txtRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtCGIncome = New System.Windows.Forms.TextBox()
        Me.txtIncSplRate = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtOtherIncome = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtSalaryIncome = New System.Windows.Forms.TextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtTRPAmount = New System.Windows.Forms.TextBox()
        Me.sprSalary = New FarPoint.Win.Spread.FpSpread()
        Me.sprSalary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtTRPName = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtTRPIDNo = New System.Windows.Forms.TextBox()
        Me.txtFormPlace = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.txtVerificationPAN = New System.Windows.Forms.TextBox()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txTownedPropertyValue = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cmdDetailsOfCoOwner = New System.Windows.Forms.Button()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.txtArrearsOfRent = New System.Windows.Forms.TextBox()
        Me.txtHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalInterestPayable = New System.Windows.Forms.TextBox()
        Me.txtTotalAnnualLetableValue = New System.Windows.Forms.TextBox()
        Me.txtTotal30Perct = New System.Windows.Forms.TextBox()
        Me.txtRentUnrealised = New System.Windows.Forms.TextBox()
        Me.txtTotalBalance = New System.Windows.Forms.TextBox()
        Me.txtTaxesPaidToLA = New System.Windows.Forms.TextBox()
        Me.txtTotalHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalBPlusC = New System.Windows.Forms.TextBox()
        Me.txtTotalHPIncome = New System.Windows.Forms.TextBox()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.txtCapitalBalance = New System.Windows.Forms.TextBox()
        Me.txtTotalAmtOfShare = New System.Windows.Forms.TextBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.sprSchIFPartenerDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchIFPartenerDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtNumberOfFirms = New System.Windows.Forms.TextBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txtTotalCGSTCG = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.sprSTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.txtTotalLTCG = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.pnlLTCG7 = New System.Windows.Forms.Panel()
        Me.Panel49 = New System.Windows.Forms.Panel()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.FpSpread43 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG7 = New System.Windows.Forms.Button()
        Me.sprDeduct7 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct7_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.FpSpread49 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.FpSpread50 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel52 = New System.Windows.Forms.Panel()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.FpSpread51 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel53 = New System.Windows.Forms.Panel()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.FpSpread52 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG6 = New System.Windows.Forms.Panel()
        Me.Panel44 = New System.Windows.Forms.Panel()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.FpSpread38 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG6 = New System.Windows.Forms.Button()
        Me.sprDeduct6 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct6_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel45 = New System.Windows.Forms.Panel()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.FpSpread44 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel46 = New System.Windows.Forms.Panel()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.FpSpread45 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel47 = New System.Windows.Forms.Panel()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.FpSpread46 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel48 = New System.Windows.Forms.Panel()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.FpSpread47 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG52 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG52 = New System.Windows.Forms.Button()
        Me.sprDeduct52 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct52_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.FpSpread10 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.FpSpread11 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.FpSpread17 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.FpSpread33 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG51 = New System.Windows.Forms.Panel()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.FpSpread28 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG51 = New System.Windows.Forms.Button()
        Me.sprDeduct51 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct51_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.FpSpread34 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.FpSpread35 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.FpSpread36 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.FpSpread37 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG4 = New System.Windows.Forms.Panel()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.FpSpread23 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG4 = New System.Windows.Forms.Button()
        Me.sprDeduct4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.FpSpread29 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.FpSpread30 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.FpSpread31 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.FpSpread32 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG32 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.FpSpread18 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG32 = New System.Windows.Forms.Button()
        Me.sprDeduct32 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct32_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.FpSpread24 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.FpSpread25 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.FpSpread26 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.FpSpread27 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG31 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.FpSpread4 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG31 = New System.Windows.Forms.Button()
        Me.sprDeduct31 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct31_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.FpSpread19 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.FpSpread20 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.FpSpread21 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.FpSpread22 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.FpSpread3 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG2 = New System.Windows.Forms.Button()
        Me.sprDeduct2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.FpSpread5 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.FpSpread6 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.FpSpread7 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.FpSpread8 = New FarPoint.Win.Spread.FpSpread()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.pnlLTCG1 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.FpSpread16 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG1 = New System.Windows.Forms.Button()
        Me.sprDeduct1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.FpSpread15 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.FpSpread12 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.FpSpread13 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.FpSpread14 = New FarPoint.Win.Spread.FpSpread()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.sprSetOffCY = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetOffCY_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtTotalCG = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtDeductPAN = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductClaim = New System.Windows.Forms.TextBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.sprCGDeduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.txtOtherSourceIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceOtherSources = New System.Windows.Forms.TextBox()
        Me.txtBalanceRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtDeductionSec57RaceHorse = New System.Windows.Forms.TextBox()
        Me.txtIncChrgAtSpecialRate = New System.Windows.Forms.TextBox()
        Me.txtReceiptRaceHorse = New System.Windows.Forms.TextBox()
        Me.txtOtherIncomeOthSource = New System.Windows.Forms.TextBox()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.txtOthIncomeUndXIIA = New System.Windows.Forms.TextBox()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.txtWinningFromLotteries = New System.Windows.Forms.TextBox()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label236 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.txtDividendsIncome = New System.Windows.Forms.TextBox()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label235 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label234 = New System.Windows.Forms.Label()
        Me.Label233 = New System.Windows.Forms.Label()
        Me.Label232 = New System.Windows.Forms.Label()
        Me.txtInterestIncome = New System.Windows.Forms.TextBox()
        Me.txtRentalIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherGrossIncome = New System.Windows.Forms.TextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.sprOSOther = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSOther_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtIncomeFrmOthSrc = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherSourcesIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalSec57 = New System.Windows.Forms.TextBox()
        Me.txtDepreciationSec57 = New System.Windows.Forms.TextBox()
        Me.txtExpensesSec57 = New System.Windows.Forms.TextBox()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.sprCurrYearSetoff = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrYearSetoff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.sprBfCfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprBfCfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.txtTotalElgDonation = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtElgAmtTotal80GD = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GA = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GC = New System.Windows.Forms.TextBox()
        Me.txtTotalDonations = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GB = New System.Windows.Forms.TextBox()
        Me.txtTotal80GD = New System.Windows.Forms.TextBox()
        Me.spr80GA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotal80GC = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.spr80GD = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotal80GA = New System.Windows.Forms.TextBox()
        Me.spr80GC = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.spr80GB = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.txtTotal80GB = New System.Windows.Forms.TextBox()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.txtISchEITotal = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtOtherExemptIncome = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtLTCGExmptIncome = New System.Windows.Forms.TextBox()
        Me.sprMinorIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprMinorIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDividendExmptIncome = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtInterestExmptIncome = New System.Windows.Forms.TextBox()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.txtTotalAdvanceTax = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.txtTDS16A = New System.Windows.Forms.TextBox()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtIncChargableSal = New System.Windows.Forms.TextBox()
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalTDS16 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.sprTDS16 = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.cboTR = New System.Windows.Forms.ComboBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.txtTotalTaxRefund = New System.Windows.Forms.TextBox()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.txtTxReliefUS90A = New System.Windows.Forms.TextBox()
        Me.txtTotTaxOnFSI = New System.Windows.Forms.TextBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.txtTotIncDTANotAppl = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTotIncDTAAppl = New System.Windows.Forms.TextBox()
        Me.sprITR2SchdTR = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdTR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.sprITR2SchFAF = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAF_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAE = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAD = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAC = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAB = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchITR2FAA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.cboSch5A = New System.Windows.Forms.ComboBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.sprITR2Sch5A = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2Sch5A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.sprSCHAMT = New FarPoint.Win.Spread.FpSpread()
        Me.sprSCHAMT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.spr80ICIE = New FarPoint.Win.Spread.FpSpread()
        Me.spr80ICIE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.cboSec44AAYesNo = New System.Windows.Forms.ComboBox()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.cboSec44ABabYesNo = New System.Windows.Forms.ComboBox()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.mskFurnishingDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.cboAccountant = New System.Windows.Forms.ComboBox()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.mskDateofAuditReport1 = New System.Windows.Forms.MaskedTextBox()
        Me.mskAuditorPAN = New System.Windows.Forms.TextBox()
        Me.txtAuditorNameProprietorshipFirm = New System.Windows.Forms.TextBox()
        Me.txtAuditorMembershipNo = New System.Windows.Forms.TextBox()
        Me.cbo92E = New System.Windows.Forms.ComboBox()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.sprAuditSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBusinessActivity = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusinessActivity_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.sprBalanceSheet = New FarPoint.Win.Spread.FpSpread()
        Me.sprBalanceSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblBS = New System.Windows.Forms.Label()
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.lblPL = New System.Windows.Forms.Label()
        Me.sprPLAccount_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.Label237 = New System.Windows.Forms.Label()
        Me.sprOI = New FarPoint.Win.Spread.FpSpread()
        Me.sprOI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.Label239 = New System.Windows.Forms.Label()
        Me.sprGoodsTraded = New FarPoint.Win.Spread.FpSpread()
        Me.sprGoodsTraded_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.Label242 = New System.Windows.Forms.Label()
        Me.sprRawmaterial = New FarPoint.Win.Spread.FpSpread()
        Me.sprRawmaterial_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.sprFinishedProduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprFinishedProduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label244 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label245 = New System.Windows.Forms.Label()
        Me.Label247 = New System.Windows.Forms.Label()
        Me.Label246 = New System.Windows.Forms.Label()
        Me.Label248 = New System.Windows.Forms.Label()
        Me.txtBPIncome = New System.Windows.Forms.TextBox()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch80IB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage28 = New System.Windows.Forms.TabPage()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.sprSch80IA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.Label265 = New System.Windows.Forms.Label()
        Me.sprSchUD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchUD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.txtTotalSch10A = New System.Windows.Forms.TextBox()
        Me.Label268 = New System.Windows.Forms.Label()
        Me.sprSch10A = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch10A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch10AA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch10AA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalSch10AA = New System.Windows.Forms.TextBox()
        Me.Label269 = New System.Windows.Forms.Label()
        Me.sprSetoffBfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetoffBfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtUD5 = New System.Windows.Forms.TextBox()
        Me.txtUD6 = New System.Windows.Forms.TextBox()
        Me.txtUD4 = New System.Windows.Forms.TextBox()
        Me.txtUD3 = New System.Windows.Forms.TextBox()
        Me.txtUD2 = New System.Windows.Forms.TextBox()
        Me.txtUD1 = New System.Windows.Forms.TextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.pnlSTCG2 = New System.Windows.Forms.Panel()
        Me.Panel62 = New System.Windows.Forms.Panel()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.FpSpread56 = New FarPoint.Win.Spread.FpSpread()
        Me.btnSTCG2 = New System.Windows.Forms.Button()
        Me.sprSTCG2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel63 = New System.Windows.Forms.Panel()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.FpSpread62 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel64 = New System.Windows.Forms.Panel()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.FpSpread63 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel65 = New System.Windows.Forms.Panel()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.FpSpread64 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel66 = New System.Windows.Forms.Panel()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.FpSpread65 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlSTCG1 = New System.Windows.Forms.Panel()
        Me.Panel57 = New System.Windows.Forms.Panel()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.btnSTCG1 = New System.Windows.Forms.Button()
        Me.sprSTCG1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel58 = New System.Windows.Forms.Panel()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.FpSpread57 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel59 = New System.Windows.Forms.Panel()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.FpSpread58 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel60 = New System.Windows.Forms.Panel()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.FpSpread59 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel61 = New System.Windows.Forms.Panel()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.FpSpread60 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLAccount = New FarPoint.Win.Spread.FpSpread()
        Me.pnlPLDetails3 = New System.Windows.Forms.Panel()
        Me.Panel84 = New System.Windows.Forms.Panel()
        Me.Button78 = New System.Windows.Forms.Button()
        Me.FpSpread80 = New FarPoint.Win.Spread.FpSpread()
        Me.btnPLDetails3 = New System.Windows.Forms.Button()
        Me.sprPLDetails3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel85 = New System.Windows.Forms.Panel()
        Me.Button80 = New System.Windows.Forms.Button()
        Me.FpSpread82 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel86 = New System.Windows.Forms.Panel()
        Me.Button81 = New System.Windows.Forms.Button()
        Me.FpSpread83 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel87 = New System.Windows.Forms.Panel()
        Me.Button82 = New System.Windows.Forms.Button()
        Me.FpSpread84 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel88 = New System.Windows.Forms.Panel()
        Me.Button83 = New System.Windows.Forms.Button()
        Me.FpSpread85 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlPLDetails2 = New System.Windows.Forms.Panel()
        Me.Panel78 = New System.Windows.Forms.Panel()
        Me.Button72 = New System.Windows.Forms.Button()
        Me.FpSpread74 = New FarPoint.Win.Spread.FpSpread()
        Me.btnPLDetails2 = New System.Windows.Forms.Button()
        Me.sprPLDetails2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel79 = New System.Windows.Forms.Panel()
        Me.Button74 = New System.Windows.Forms.Button()
        Me.FpSpread76 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel80 = New System.Windows.Forms.Panel()
        Me.Button75 = New System.Windows.Forms.Button()
        Me.FpSpread77 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel81 = New System.Windows.Forms.Panel()
        Me.Button76 = New System.Windows.Forms.Button()
        Me.FpSpread78 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel82 = New System.Windows.Forms.Panel()
        Me.Button77 = New System.Windows.Forms.Button()
        Me.FpSpread79 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlPLDetails1 = New System.Windows.Forms.Panel()
        Me.Panel72 = New System.Windows.Forms.Panel()
        Me.Button62 = New System.Windows.Forms.Button()
        Me.FpSpread48 = New FarPoint.Win.Spread.FpSpread()
        Me.btnPLDetails1 = New System.Windows.Forms.Button()
        Me.sprPLDetails1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel73 = New System.Windows.Forms.Panel()
        Me.Button68 = New System.Windows.Forms.Button()
        Me.FpSpread66 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel74 = New System.Windows.Forms.Panel()
        Me.Button69 = New System.Windows.Forms.Button()
        Me.FpSpread71 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel75 = New System.Windows.Forms.Panel()
        Me.Button70 = New System.Windows.Forms.Button()
        Me.FpSpread72 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel76 = New System.Windows.Forms.Panel()
        Me.Button71 = New System.Windows.Forms.Button()
        Me.FpSpread73 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlPLDetails4 = New System.Windows.Forms.Panel()
        Me.Panel77 = New System.Windows.Forms.Panel()
        Me.Button67 = New System.Windows.Forms.Button()
        Me.FpSpread53 = New FarPoint.Win.Spread.FpSpread()
        Me.btnPLDetails4 = New System.Windows.Forms.Button()
        Me.sprPLDetails4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel83 = New System.Windows.Forms.Panel()
        Me.Button79 = New System.Windows.Forms.Button()
        Me.FpSpread81 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel89 = New System.Windows.Forms.Panel()
        Me.Button84 = New System.Windows.Forms.Button()
        Me.FpSpread86 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel90 = New System.Windows.Forms.Panel()
        Me.Button85 = New System.Windows.Forms.Button()
        Me.FpSpread87 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel91 = New System.Windows.Forms.Panel()
        Me.Button86 = New System.Windows.Forms.Button()
        Me.FpSpread88 = New FarPoint.Win.Spread.FpSpread()
        Me.txtDeduction10A = New System.Windows.Forms.TextBox()
        Me.txtDeductionChapVIA = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAII = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAI = New System.Windows.Forms.TextBox()
        Me.txtBusinessIncome = New System.Windows.Forms.TextBox()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.txtPFFromSpecifiedBusiness = New System.Windows.Forms.TextBox()
        Me.txtPFFromSpeculativeBusiness = New System.Windows.Forms.TextBox()
        Me.txtPGFromBusiness = New System.Windows.Forms.TextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.sprSchBP = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.pnlBP1 = New System.Windows.Forms.Panel()
        Me.Panel92 = New System.Windows.Forms.Panel()
        Me.Button73 = New System.Windows.Forms.Button()
        Me.FpSpread54 = New FarPoint.Win.Spread.FpSpread()
        Me.btnBP1 = New System.Windows.Forms.Button()
        Me.sprBP1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprBP1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel93 = New System.Windows.Forms.Panel()
        Me.Button88 = New System.Windows.Forms.Button()
        Me.FpSpread75 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel94 = New System.Windows.Forms.Panel()
        Me.Button89 = New System.Windows.Forms.Button()
        Me.FpSpread89 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel95 = New System.Windows.Forms.Panel()
        Me.Button90 = New System.Windows.Forms.Button()
        Me.FpSpread90 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel96 = New System.Windows.Forms.Panel()
        Me.Button91 = New System.Windows.Forms.Button()
        Me.FpSpread91 = New FarPoint.Win.Spread.FpSpread()
        Me.sprBPSetOff = New FarPoint.Win.Spread.FpSpread()
        Me.sprBPSetOff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtNetTotalFromBP = New System.Windows.Forms.TextBox()
        Me.Label270 = New System.Windows.Forms.Label()
        Me.sprDPM = New FarPoint.Win.Spread.FpSpread()
        Me.sprDPM_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.sprDOA = New FarPoint.Win.Spread.FpSpread()
        Me.sprDOA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.sprDEP = New FarPoint.Win.Spread.FpSpread()
        Me.sprDEP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.sprDCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprDCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.sprDeduction35 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction35_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprLTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTaxPayable115JD = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtTaxPaid115JD = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtGrossTaxPayable = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtdeemedTax = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtdeemedEducation = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtDeemedSurcharge = New System.Windows.Forms.TextBox()
        Me.txtdeemedIncome = New System.Windows.Forms.TextBox()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.txtNormalRateTax = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label227 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtTaxPybleOnRebate = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtRebate87A = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtTotalTaxesPaid = New System.Windows.Forms.TextBox()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtAggregateLiability = New System.Windows.Forms.TextBox()
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtRelief89 = New System.Windows.Forms.TextBox()
        Me.txtRelief90 = New System.Windows.Forms.TextBox()
        Me.txtInt234C = New System.Windows.Forms.TextBox()
        Me.txtRelief91 = New System.Windows.Forms.TextBox()
        Me.txtInt234B = New System.Windows.Forms.TextBox()
        Me.txtSplRateTax = New System.Windows.Forms.TextBox()
        Me.txtInt234A = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.txtTaxPayableOnTotalIncome = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.txtEduCess = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.txtGrossTaxLiability = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtTotalRelief = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.txtNetTaxLiability = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label273 = New System.Windows.Forms.Label()
        Me.Label274 = New System.Windows.Forms.Label()
        Me.Label275 = New System.Windows.Forms.Label()
        Me.Label276 = New System.Windows.Forms.Label()
        Me.txtSITAXTotal = New System.Windows.Forms.TextBox()
        Me.txtSchdSITotal = New System.Windows.Forms.TextBox()
        Me.sprIncChargebleIT3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncChargebleIT3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTaxReliefAY = New System.Windows.Forms.TextBox()
        Me.txtSellerTDS = New System.Windows.Forms.TextBox()
        Me.Label277 = New System.Windows.Forms.Label()
        Me.Label278 = New System.Windows.Forms.Label()
        Me.sprTDS26QB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.picValidateXML = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIntermediaryCity = New System.Windows.Forms.TextBox()
        Me.txtIntemediaryName = New System.Windows.Forms.TextBox()
        Me.chkERI = New System.Windows.Forms.CheckBox()
        Me.cboFormType = New System.Windows.Forms.ComboBox()
        Me.cbo94AYes = New System.Windows.Forms.ComboBox()
        Me.cboPEIndiaYes = New System.Windows.Forms.ComboBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.txtNoticeNo = New System.Windows.Forms.TextBox()
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.sprCGSetOffLOsses = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOffLOsses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label259 = New System.Windows.Forms.Label()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.txtBankAcNumber = New System.Windows.Forms.TextBox()
        Me.cboYNOutsideIndia = New System.Windows.Forms.ComboBox()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.txtIFSC = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.pnlSTCG4 = New System.Windows.Forms.Panel()
        Me.sprSTCG4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct9 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct8 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel54 = New System.Windows.Forms.Panel()
        Me.Button92 = New System.Windows.Forms.Button()
        Me.FpSpread97 = New FarPoint.Win.Spread.FpSpread()
        Me.btnSTCG4 = New System.Windows.Forms.Button()
        Me.Panel55 = New System.Windows.Forms.Panel()
        Me.Button98 = New System.Windows.Forms.Button()
        Me.FpSpread98 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel56 = New System.Windows.Forms.Panel()
        Me.Button99 = New System.Windows.Forms.Button()
        Me.FpSpread99 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlSTCG3 = New System.Windows.Forms.Panel()
        Me.Panel103 = New System.Windows.Forms.Panel()
        Me.Button100 = New System.Windows.Forms.Button()
        Me.FpSpread100 = New FarPoint.Win.Spread.FpSpread()
        Me.btnSTCG3 = New System.Windows.Forms.Button()
        Me.sprSTCG3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel104 = New System.Windows.Forms.Panel()
        Me.Button102 = New System.Windows.Forms.Button()
        Me.FpSpread102 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel105 = New System.Windows.Forms.Panel()
        Me.Button103 = New System.Windows.Forms.Button()
        Me.FpSpread103 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel106 = New System.Windows.Forms.Panel()
        Me.Button104 = New System.Windows.Forms.Button()
        Me.FpSpread104 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel107 = New System.Windows.Forms.Panel()
        Me.Button105 = New System.Windows.Forms.Button()
        Me.FpSpread105 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG8 = New System.Windows.Forms.Panel()
        Me.sprDeduct8_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnLTCG8 = New System.Windows.Forms.Button()
        Me.Panel68 = New System.Windows.Forms.Panel()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.FpSpread61 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel69 = New System.Windows.Forms.Panel()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.FpSpread67 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel70 = New System.Windows.Forms.Panel()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.FpSpread68 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel71 = New System.Windows.Forms.Panel()
        Me.Button66 = New System.Windows.Forms.Button()
        Me.FpSpread69 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG9 = New System.Windows.Forms.Panel()
        Me.sprDeduct9_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel98 = New System.Windows.Forms.Panel()
        Me.Button87 = New System.Windows.Forms.Button()
        Me.FpSpread70 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG9 = New System.Windows.Forms.Button()
        Me.Panel99 = New System.Windows.Forms.Panel()
        Me.Button93 = New System.Windows.Forms.Button()
        Me.FpSpread93 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel100 = New System.Windows.Forms.Panel()
        Me.Button94 = New System.Windows.Forms.Button()
        Me.FpSpread94 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOS2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOS2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDTAA = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.txtNetAgriIncome = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.txtUnabsorbedAgriIncome = New System.Windows.Forms.TextBox()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.txtExpenditureIncome = New System.Windows.Forms.TextBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.sprSchAL17_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAL_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtGrossAgri = New System.Windows.Forms.TextBox()
        Me.Label290 = New System.Windows.Forms.Label()
        Me.s = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.txtTotalDeductionAllowable = New System.Windows.Forms.TextBox()
        Me.txtAuditorName = New System.Windows.Forms.ComboBox()
        Me.btnTenantDetails = New System.Windows.Forms.Button()
        Me.grbTenant = New System.Windows.Forms.GroupBox()
        Me.sprTenantDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTenantDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpITR2CoOwnProperty = New System.Windows.Forms.GroupBox()
        Me.sprITR2CoOwnerProp = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2CoOwnerProp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAG = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdFSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdFSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprHouseProperty = New FarPoint.Win.Spread.FpSpread()
        Me.sprHouseProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.sprSchAMTC16 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAMTC16_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.sprSchICDS = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchICDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.txtSchICDSTotal = New System.Windows.Forms.TextBox()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.lblChrome = New System.Windows.Forms.Label()
        Me.txtBP115BBF = New System.Windows.Forms.TextBox()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label295 = New System.Windows.Forms.Label()
        Me.Label294 = New System.Windows.Forms.Label()
        Me.Label293 = New System.Windows.Forms.Label()
        Me.txtTotSurcharge = New System.Windows.Forms.TextBox()
        Me.txtSurcharge25per = New System.Windows.Forms.TextBox()
        Me.txtCashDeposited = New System.Windows.Forms.TextBox()
        Me.sprOtherGross = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherGross_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label296 = New System.Windows.Forms.Label()
        Me.Label297 = New System.Windows.Forms.Label()
        Me.txtOS115BBF = New System.Windows.Forms.TextBox()
        Me.txtOS115BBE = New System.Windows.Forms.TextBox()
        Me.txtOS115BBDA = New System.Windows.Forms.TextBox()
        Me.txtScheduleAL = New System.Windows.Forms.TextBox()
        Me.Label298 = New System.Windows.Forms.Label()
        Me.sprImmovableAsset = New FarPoint.Win.Spread.FpSpread()
        Me.sprImmovableAsset_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label299 = New System.Windows.Forms.Label()
        Me.sprAOPDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprAOPDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAlMobable = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAlMobable_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboImmovableFlag = New System.Windows.Forms.ComboBox()
        Me.Label300 = New System.Windows.Forms.Label()
        Me.txtAuditFirmRegNo = New System.Windows.Forms.TextBox()
        Me.Label301 = New System.Windows.Forms.Label()
        Me.grbBPSec = New System.Windows.Forms.GroupBox()
        Me.sprBPSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprBPSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.cboBankFlag = New System.Windows.Forms.ComboBox()
        Me.sprBankForeign = New FarPoint.Win.Spread.FpSpread()
        Me.sprBankForeign_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.msk92E = New System.Windows.Forms.MaskedTextBox()
        Me.chk92E = New System.Windows.Forms.CheckBox()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.Label302 = New System.Windows.Forms.Label()
        Me.txtAadharId = New System.Windows.Forms.TextBox()
        Me.Label303 = New System.Windows.Forms.Label()
        Me.cboBenefitUs115HFlg = New System.Windows.Forms.ComboBox()
        Me.Label304 = New System.Windows.Forms.Label()
        Me.picFin = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        Me.Panel1.Name = "Panel1"
        Me.Panel2.Name = "Panel2"
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.PicPrint.Name = "PicPrint"
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.PicValidateData.Name = "PicValidateData"
        Me.PicUploadReturn.Name = "PicUploadReturn"
        Me.PicImportXML.Name = "PicImportXML"
        Me.PicGenerateXML.Name = "PicGenerateXML"
        Me.PicPreview.Name = "PicPreview"
        Me.PicSave.Name = "PicSave"
        Me.Label155.Name = "Label155"
        Me.btnNext.Name = "btnNext"
        Me.btnPrev.Name = "btnPrev"
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1.Name = "TabPage1"
        Me.rdoNo.Name = "rdoNo"
        Me.rdoYes.Name = "rdoYes"
        Me.cboCountry.Name = "cboCountry"
        Me.txtEmail2.Name = "txtEmail2"
        Me.cboCivilCode.Name = "cboCivilCode"
        Me.Label231.Name = "Label231"
        Me.Label192.Name = "Label192"
        Me.mskReprPAN.Name = "mskReprPAN"
        Me.txtReprAddress.Name = "txtReprAddress"
        Me.Label191.Name = "Label191"
        Me.txtReprName.Name = "txtReprName"
        Me.Label190.Name = "Label190"
        Me.Label31.Name = "Label31"
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.Label29.Name = "Label29"
        Me.Label166.Name = "Label166"
        Me.Label28.Name = "Label28"
        Me.Label1.Name = "Label1"
        Me.txtFirstName.Name = "txtFirstName"
        Me.Label4.Name = "Label4"
        Me.txtMobileNo2.Name = "txtMobileNo2"
        Me.Label5.Name = "Label5"
        Me.mskDOB.Name = "mskDOB"
        Me.Label6.Name = "Label6"
        Me.cboSex.Name = "cboSex"
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtLastName.Name = "txtLastName"
        Me.Label7.Name = "Label7"
        Me.cboStatus.Name = "cboStatus"
        Me.cboResStatus.Name = "cboResStatus"
        Me.Label8.Name = "Label8"
        Me.Label27.Name = "Label27"
        Me.txtPAN.Name = "txtPAN"
        Me.mskRetDate.Name = "mskRetDate"
        Me.Label9.Name = "Label9"
        Me.Label26.Name = "Label26"
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtReceiptNo.Name = "txtReceiptNo"
        Me.Label10.Name = "Label10"
        Me.Label25.Name = "Label25"
        Me.txtAddress2.Name = "txtAddress2"
        Me.cboReturnType.Name = "cboReturnType"
        Me.Label11.Name = "Label11"
        Me.Label24.Name = "Label24"
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAssDesignation.Name = "txtAssDesignation"
        Me.txtAddress4.Name = "txtAddress4"
        Me.Label23.Name = "Label23"
        Me.Label12.Name = "Label12"
        Me.Label22.Name = "Label22"
        Me.Label13.Name = "Label13"
        Me.cboState.Name = "cboState"
        Me.txtCity.Name = "txtCity"
        Me.Label14.Name = "Label14"
        Me.Label15.Name = "Label15"
        Me.txtPIN.Name = "txtPIN"
        Me.Label16.Name = "Label16"
        Me.cboEmployerCategory.Name = "cboEmployerCategory"
        Me.Label17.Name = "Label17"
        Me.Label18.Name = "Label18"
        Me.txtEmail1.Name = "txtEmail1"
        Me.Label20.Name = "Label20"
        Me.txtSTDCode.Name = "txtSTDCode"
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.Label19.Name = "Label19"
        Me.TabPage2.Name = "TabPage2"
        Me.Label142.Name = "Label142"
        Me.txtTotal.Name = "txtTotal"
        Me.txtLossesOfCrYear.Name = "txtLossesOfCrYear"
        Me.txtAggregateIncome.Name = "txtAggregateIncome"
        Me.Label34.Name = "Label34"
        Me.txtSTCGAppRate.Name = "txtSTCGAppRate"
        Me.Label222.Name = "Label222"
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.Label35.Name = "Label35"
        Me.Label36.Name = "Label36"
        Me.Label44.Name = "Label44"
        Me.Label45.Name = "Label45"
        Me.Label46.Name = "Label46"
        Me.Label47.Name = "Label47"
        Me.Label48.Name = "Label48"
        Me.Label49.Name = "Label49"
        Me.txtAgriIncome.Name = "txtAgriIncome"
        Me.Label50.Name = "Label50"
        Me.txtSchSITotalIncome.Name = "txtSchSITotalIncome"
        Me.txtHPIncome.Name = "txtHPIncome"
        Me.txtBalanceTotalIncome.Name = "txtBalanceTotalIncome"
        Me.txtSTCG15Per.Name = "txtSTCG15Per"
        Me.txtSTCG30Per.Name = "txtSTCG30Per"
        Me.txtSplIncome.Name = "txtSplIncome"
        Me.txtTotalSTCG.Name = "txtTotalSTCG"
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtLTCG10Per.Name = "txtLTCG10Per"
        Me.txtBfLossesSetOff.Name = "txtBfLossesSetOff"
        Me.txtLTCG20Per.Name = "txtLTCG20Per"
        Me.txtBalanceAftSetOff.Name = "txtBalanceAftSetOff"
        Me.txtLTCG.Name = "txtLTCG"
        Me.txtLossesOfCurrentYear.Name = "txtLossesOfCurrentYear"
        Me.txtTotalOtherSourceIncome.Name = "txtTotalOtherSourceIncome"
        Me.txtRaceHorseIncome.Name = "txtRaceHorseIncome"
        Me.txtCGIncome.Name = "txtCGIncome"
        Me.txtIncSplRate.Name = "txtIncSplRate"
        Me.Label37.Name = "Label37"
        Me.txtOtherIncome.Name = "txtOtherIncome"
        Me.Label38.Name = "Label38"
        Me.Label39.Name = "Label39"
        Me.Label40.Name = "Label40"
        Me.Label41.Name = "Label41"
        Me.Label42.Name = "Label42"
        Me.Label43.Name = "Label43"
        Me.Label51.Name = "Label51"
        Me.Label56.Name = "Label56"
        Me.Label52.Name = "Label52"
        Me.Label55.Name = "Label55"
        Me.Label53.Name = "Label53"
        Me.Label54.Name = "Label54"
        Me.TabPage3.Name = "TabPage3"
        Me.Label21.Name = "Label21"
        Me.TabPage4.Name = "TabPage4"
        Me.txtSalaryIncome.Name = "txtSalaryIncome"
        Me.Label136.Name = "Label136"
        Me.Label64.Name = "Label64"
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.sprSalary.Name = "sprSalary"
        Me.Label63.Name = "Label63"
        Me.Label135.Name = "Label135"
        Me.mskFormDate.Name = "mskFormDate"
        Me.txtTRPName.Name = "txtTRPName"
        Me.Label62.Name = "Label62"
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.txtFormPlace.Name = "txtFormPlace"
        Me.Label134.Name = "Label134"
        Me.Label133.Name = "Label133"
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFullName.Name = "txtFullName"
        Me.Label131.Name = "Label131"
        Me.Label122.Name = "Label122"
        Me.Label130.Name = "Label130"
        Me.Label123.Name = "Label123"
        Me.Label129.Name = "Label129"
        Me.TabPage5.Name = "TabPage5"
        Me.txTownedPropertyValue.Name = "txTownedPropertyValue"
        Me.Label65.Name = "Label65"
        Me.cmdDetailsOfCoOwner.Name = "cmdDetailsOfCoOwner"
        Me.Label137.Name = "Label137"
        Me.Label139.Name = "Label139"
        Me.Label140.Name = "Label140"
        Me.txtArrearsOfRent.Name = "txtArrearsOfRent"
        Me.txtHousePropIncome.Name = "txtHousePropIncome"
        Me.txtTotalInterestPayable.Name = "txtTotalInterestPayable"
        Me.txtTotalAnnualLetableValue.Name = "txtTotalAnnualLetableValue"
        Me.txtTotal30Perct.Name = "txtTotal30Perct"
        Me.txtRentUnrealised.Name = "txtRentUnrealised"
        Me.txtTotalBalance.Name = "txtTotalBalance"
        Me.txtTaxesPaidToLA.Name = "txtTaxesPaidToLA"
        Me.txtTotalHousePropIncome.Name = "txtTotalHousePropIncome"
        Me.txtTotalBPlusC.Name = "txtTotalBPlusC"
        Me.txtTotalHPIncome.Name = "txtTotalHPIncome"
        Me.TabPage20.Name = "TabPage20"
        Me.txtCapitalBalance.Name = "txtCapitalBalance"
        Me.txtTotalAmtOfShare.Name = "txtTotalAmtOfShare"
        Me.Label164.Name = "Label164"
        Me.sprSchIFPartenerDetail.Name = "sprSchIFPartenerDetail"
        Me.txtNumberOfFirms.Name = "txtNumberOfFirms"
        Me.Label165.Name = "Label165"
        Me.Label163.Name = "Label163"
        Me.TabPage6.Name = "TabPage6"
        Me.txtTotalCGSTCG.Name = "txtTotalCGSTCG"
        Me.Label127.Name = "Label127"
        Me.sprSTCG.Name = "sprSTCG"
        Me.Label66.Name = "Label66"
        Me.TabPage15.Name = "TabPage15"
        Me.txtTotalLTCG.Name = "txtTotalLTCG"
        Me.Label126.Name = "Label126"
        Me.pnlLTCG7.Name = "pnlLTCG7"
        Me.Panel49.Name = "Panel49"
        Me.Button42.Name = "Button42"
        Me.FpSpread43.Name = "FpSpread43"
        Me.btnLTCG7.Name = "btnLTCG7"
        Me.sprDeduct7.Name = "sprDeduct7"
        Me.Panel50.Name = "Panel50"
        Me.Button48.Name = "Button48"
        Me.FpSpread49.Name = "FpSpread49"
        Me.Panel51.Name = "Panel51"
        Me.Button49.Name = "Button49"
        Me.FpSpread50.Name = "FpSpread50"
        Me.Panel52.Name = "Panel52"
        Me.Button50.Name = "Button50"
        Me.FpSpread51.Name = "FpSpread51"
        Me.Panel53.Name = "Panel53"
        Me.Button51.Name = "Button51"
        Me.FpSpread52.Name = "FpSpread52"
        Me.pnlLTCG6.Name = "pnlLTCG6"
        Me.Panel44.Name = "Panel44"
        Me.Button37.Name = "Button37"
        Me.FpSpread38.Name = "FpSpread38"
        Me.btnLTCG6.Name = "btnLTCG6"
        Me.sprDeduct6.Name = "sprDeduct6"
        Me.Panel45.Name = "Panel45"
        Me.Button43.Name = "Button43"
        Me.FpSpread44.Name = "FpSpread44"
        Me.Panel46.Name = "Panel46"
        Me.Button44.Name = "Button44"
        Me.FpSpread45.Name = "FpSpread45"
        Me.Panel47.Name = "Panel47"
        Me.Button45.Name = "Button45"
        Me.FpSpread46.Name = "FpSpread46"
        Me.Panel48.Name = "Panel48"
        Me.Button46.Name = "Button46"
        Me.FpSpread47.Name = "FpSpread47"
        Me.pnlLTCG52.Name = "pnlLTCG52"
        Me.Panel14.Name = "Panel14"
        Me.Button2.Name = "Button2"
        Me.FpSpread2.Name = "FpSpread2"
        Me.btnLTCG52.Name = "btnLTCG52"
        Me.sprDeduct52.Name = "sprDeduct52"
        Me.Panel15.Name = "Panel15"
        Me.Button14.Name = "Button14"
        Me.FpSpread10.Name = "FpSpread10"
        Me.Panel16.Name = "Panel16"
        Me.Button15.Name = "Button15"
        Me.FpSpread11.Name = "FpSpread11"
        Me.Panel17.Name = "Panel17"
        Me.Button16.Name = "Button16"
        Me.FpSpread17.Name = "FpSpread17"
        Me.Panel18.Name = "Panel18"
        Me.Button32.Name = "Button32"
        Me.FpSpread33.Name = "FpSpread33"
        Me.pnlLTCG51.Name = "pnlLTCG51"
        Me.Panel34.Name = "Panel34"
        Me.Button27.Name = "Button27"
        Me.FpSpread28.Name = "FpSpread28"
        Me.btnLTCG51.Name = "btnLTCG51"
        Me.sprDeduct51.Name = "sprDeduct51"
        Me.Panel35.Name = "Panel35"
        Me.Button33.Name = "Button33"
        Me.FpSpread34.Name = "FpSpread34"
        Me.Panel36.Name = "Panel36"
        Me.Button34.Name = "Button34"
        Me.FpSpread35.Name = "FpSpread35"
        Me.Panel37.Name = "Panel37"
        Me.Button35.Name = "Button35"
        Me.FpSpread36.Name = "FpSpread36"
        Me.Panel38.Name = "Panel38"
        Me.Button36.Name = "Button36"
        Me.FpSpread37.Name = "FpSpread37"
        Me.pnlLTCG4.Name = "pnlLTCG4"
        Me.Panel29.Name = "Panel29"
        Me.Button22.Name = "Button22"
        Me.FpSpread23.Name = "FpSpread23"
        Me.btnLTCG4.Name = "btnLTCG4"
        Me.sprDeduct4.Name = "sprDeduct4"
        Me.Panel30.Name = "Panel30"
        Me.Button28.Name = "Button28"
        Me.FpSpread29.Name = "FpSpread29"
        Me.Panel31.Name = "Panel31"
        Me.Button29.Name = "Button29"
        Me.FpSpread30.Name = "FpSpread30"
        Me.Panel32.Name = "Panel32"
        Me.Button30.Name = "Button30"
        Me.FpSpread31.Name = "FpSpread31"
        Me.Panel33.Name = "Panel33"
        Me.Button31.Name = "Button31"
        Me.FpSpread32.Name = "FpSpread32"
        Me.pnlLTCG32.Name = "pnlLTCG32"
        Me.Panel24.Name = "Panel24"
        Me.Button17.Name = "Button17"
        Me.FpSpread18.Name = "FpSpread18"
        Me.btnLTCG32.Name = "btnLTCG32"
        Me.sprDeduct32.Name = "sprDeduct32"
        Me.Panel25.Name = "Panel25"
        Me.Button23.Name = "Button23"
        Me.FpSpread24.Name = "FpSpread24"
        Me.Panel26.Name = "Panel26"
        Me.Button24.Name = "Button24"
        Me.FpSpread25.Name = "FpSpread25"
        Me.Panel27.Name = "Panel27"
        Me.Button25.Name = "Button25"
        Me.FpSpread26.Name = "FpSpread26"
        Me.Panel28.Name = "Panel28"
        Me.Button26.Name = "Button26"
        Me.FpSpread27.Name = "FpSpread27"
        Me.pnlLTCG31.Name = "pnlLTCG31"
        Me.Panel19.Name = "Panel19"
        Me.Button12.Name = "Button12"
        Me.FpSpread4.Name = "FpSpread4"
        Me.btnLTCG31.Name = "btnLTCG31"
        Me.sprDeduct31.Name = "sprDeduct31"
        Me.Panel20.Name = "Panel20"
        Me.Button18.Name = "Button18"
        Me.FpSpread19.Name = "FpSpread19"
        Me.Panel21.Name = "Panel21"
        Me.Button19.Name = "Button19"
        Me.FpSpread20.Name = "FpSpread20"
        Me.Panel22.Name = "Panel22"
        Me.Button20.Name = "Button20"
        Me.FpSpread21.Name = "FpSpread21"
        Me.Panel23.Name = "Panel23"
        Me.Button21.Name = "Button21"
        Me.FpSpread22.Name = "FpSpread22"
        Me.pnlLTCG2.Name = "pnlLTCG2"
        Me.Panel4.Name = "Panel4"
        Me.Button1.Name = "Button1"
        Me.FpSpread3.Name = "FpSpread3"
        Me.btnLTCG2.Name = "btnLTCG2"
        Me.sprDeduct2.Name = "sprDeduct2"
        Me.Panel5.Name = "Panel5"
        Me.Button3.Name = "Button3"
        Me.FpSpread5.Name = "FpSpread5"
        Me.Panel6.Name = "Panel6"
        Me.Button4.Name = "Button4"
        Me.FpSpread6.Name = "FpSpread6"
        Me.Panel7.Name = "Panel7"
        Me.Button5.Name = "Button5"
        Me.FpSpread7.Name = "FpSpread7"
        Me.Panel13.Name = "Panel13"
        Me.Button11.Name = "Button11"
        Me.FpSpread8.Name = "FpSpread8"
        Me.Label77.Name = "Label77"
        Me.pnlLTCG1.Name = "pnlLTCG1"
        Me.Panel12.Name = "Panel12"
        Me.Button10.Name = "Button10"
        Me.FpSpread16.Name = "FpSpread16"
        Me.btnLTCG1.Name = "btnLTCG1"
        Me.sprDeduct1.Name = "sprDeduct1"
        Me.Panel11.Name = "Panel11"
        Me.Button9.Name = "Button9"
        Me.FpSpread15.Name = "FpSpread15"
        Me.Panel8.Name = "Panel8"
        Me.Button6.Name = "Button6"
        Me.FpSpread12.Name = "FpSpread12"
        Me.Panel9.Name = "Panel9"
        Me.Button7.Name = "Button7"
        Me.FpSpread13.Name = "FpSpread13"
        Me.Panel10.Name = "Panel10"
        Me.Button8.Name = "Button8"
        Me.FpSpread14.Name = "FpSpread14"
        Me.TabPage16.Name = "TabPage16"
        Me.sprSetOffCY.Name = "sprSetOffCY"
        Me.Label108.Name = "Label108"
        Me.txtTotalCG.Name = "txtTotalCG"
        Me.Label96.Name = "Label96"
        Me.Label79.Name = "Label79"
        Me.txtDeductPAN.Name = "txtDeductPAN"
        Me.txtTotalDeductClaim.Name = "txtTotalDeductClaim"
        Me.Label143.Name = "Label143"
        Me.Label78.Name = "Label78"
        Me.sprCGDeduct.Name = "sprCGDeduct"
        Me.TabPage7.Name = "TabPage7"
        Me.txtOtherSourceIncome.Name = "txtOtherSourceIncome"
        Me.txtBalanceOtherSources.Name = "txtBalanceOtherSources"
        Me.txtBalanceRaceHorseIncome.Name = "txtBalanceRaceHorseIncome"
        Me.Label67.Name = "Label67"
        Me.txtDeductionSec57RaceHorse.Name = "txtDeductionSec57RaceHorse"
        Me.txtIncChrgAtSpecialRate.Name = "txtIncChrgAtSpecialRate"
        Me.txtReceiptRaceHorse.Name = "txtReceiptRaceHorse"
        Me.txtOtherIncomeOthSource.Name = "txtOtherIncomeOthSource"
        Me.Label161.Name = "Label161"
        Me.txtOthIncomeUndXIIA.Name = "txtOthIncomeUndXIIA"
        Me.Label160.Name = "Label160"
        Me.Label144.Name = "Label144"
        Me.Label159.Name = "Label159"
        Me.txtWinningFromLotteries.Name = "txtWinningFromLotteries"
        Me.Label158.Name = "Label158"
        Me.Label236.Name = "Label236"
        Me.Label157.Name = "Label157"
        Me.txtDividendsIncome.Name = "txtDividendsIncome"
        Me.Label156.Name = "Label156"
        Me.Label235.Name = "Label235"
        Me.Label145.Name = "Label145"
        Me.Label234.Name = "Label234"
        Me.Label233.Name = "Label233"
        Me.Label232.Name = "Label232"
        Me.txtInterestIncome.Name = "txtInterestIncome"
        Me.txtRentalIncome.Name = "txtRentalIncome"
        Me.txtOtherGrossIncome.Name = "txtOtherGrossIncome"
        Me.Label175.Name = "Label175"
        Me.Label150.Name = "Label150"
        Me.sprOSOther.Name = "sprOSOther"
        Me.txtIncomeFrmOthSrc.Name = "txtIncomeFrmOthSrc"
        Me.txtTotalOtherSourcesIncome.Name = "txtTotalOtherSourcesIncome"
        Me.txtTotalSec57.Name = "txtTotalSec57"
        Me.txtDepreciationSec57.Name = "txtDepreciationSec57"
        Me.txtExpensesSec57.Name = "txtExpensesSec57"
        Me.Label148.Name = "Label148"
        Me.Label149.Name = "Label149"
        Me.Label153.Name = "Label153"
        Me.Label154.Name = "Label154"
        Me.Label152.Name = "Label152"
        Me.Label151.Name = "Label151"
        Me.Label147.Name = "Label147"
        Me.Label146.Name = "Label146"
        Me.sprCurrYearSetoff.Name = "sprCurrYearSetoff"
        Me.Label68.Name = "Label68"
        Me.Label69.Name = "Label69"
        Me.TabPage9.Name = "TabPage9"
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.Label180.Name = "Label180"
        Me.Label176.Name = "Label176"
        Me.sprBfCfLosses.Name = "sprBfCfLosses"
        Me.sprDeduction.Name = "sprDeduction"
        Me.Label173.Name = "Label173"
        Me.TabPage10.Name = "TabPage10"
        Me.txtTotalElgDonation.Name = "txtTotalElgDonation"
        Me.Label70.Name = "Label70"
        Me.txtElgAmtTotal80GD.Name = "txtElgAmtTotal80GD"
        Me.txtElgAmtTotal80GA.Name = "txtElgAmtTotal80GA"
        Me.txtElgAmtTotal80GC.Name = "txtElgAmtTotal80GC"
        Me.txtTotalDonations.Name = "txtTotalDonations"
        Me.txtElgAmtTotal80GB.Name = "txtElgAmtTotal80GB"
        Me.txtTotal80GD.Name = "txtTotal80GD"
        Me.spr80GA.Name = "spr80GA"
        Me.txtTotal80GC.Name = "txtTotal80GC"
        Me.Label181.Name = "Label181"
        Me.spr80GD.Name = "spr80GD"
        Me.txtTotal80GA.Name = "txtTotal80GA"
        Me.spr80GC.Name = "spr80GC"
        Me.Label185.Name = "Label185"
        Me.spr80GB.Name = "spr80GB"
        Me.Label184.Name = "Label184"
        Me.txtTotal80GB.Name = "txtTotal80GB"
        Me.Label183.Name = "Label183"
        Me.Label182.Name = "Label182"
        Me.TabPage11.Name = "TabPage11"
        Me.txtISchEITotal.Name = "txtISchEITotal"
        Me.Label73.Name = "Label73"
        Me.txtOtherExemptIncome.Name = "txtOtherExemptIncome"
        Me.Label72.Name = "Label72"
        Me.txtLTCGExmptIncome.Name = "txtLTCGExmptIncome"
        Me.sprMinorIncome.Name = "sprMinorIncome"
        Me.txtDividendExmptIncome.Name = "txtDividendExmptIncome"
        Me.Label71.Name = "Label71"
        Me.txtInterestExmptIncome.Name = "txtInterestExmptIncome"
        Me.Label194.Name = "Label194"
        Me.Label193.Name = "Label193"
        Me.Label186.Name = "Label186"
        Me.Label187.Name = "Label187"
        Me.Label188.Name = "Label188"
        Me.TabPage12.Name = "TabPage12"
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.Label172.Name = "Label172"
        Me.Label171.Name = "Label171"
        Me.txtTotalAdvanceTax.Name = "txtTotalAdvanceTax"
        Me.Label109.Name = "Label109"
        Me.txtTDS16A.Name = "txtTDS16A"
        Me.Label196.Name = "Label196"
        Me.Label76.Name = "Label76"
        Me.txtIncChargableSal.Name = "txtIncChargableSal"
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.txtTotalTDS16.Name = "txtTotalTDS16"
        Me.Label75.Name = "Label75"
        Me.Label195.Name = "Label195"
        Me.Label74.Name = "Label74"
        Me.sprTDS16.Name = "sprTDS16"
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.TabPage13.Name = "TabPage13"
        Me.cboTR.Name = "cboTR"
        Me.Label115.Name = "Label115"
        Me.Label219.Name = "Label219"
        Me.txtTotalTaxRefund.Name = "txtTotalTaxRefund"
        Me.Label221.Name = "Label221"
        Me.Label218.Name = "Label218"
        Me.txtTxReliefUS90A.Name = "txtTxReliefUS90A"
        Me.txtTotTaxOnFSI.Name = "txtTotTaxOnFSI"
        Me.Label114.Name = "Label114"
        Me.txtTotIncDTANotAppl.Name = "txtTotIncDTANotAppl"
        Me.Label3.Name = "Label3"
        Me.txtTotIncDTAAppl.Name = "txtTotIncDTAAppl"
        Me.sprITR2SchdTR.Name = "sprITR2SchdTR"
        Me.Label200.Name = "Label200"
        Me.Label198.Name = "Label198"
        Me.TabPage18.Name = "TabPage18"
        Me.sprITR2SchFAF.Name = "sprITR2SchFAF"
        Me.sprITR2SchFAE.Name = "sprITR2SchFAE"
        Me.sprITR2SchFAD.Name = "sprITR2SchFAD"
        Me.sprITR2SchFAC.Name = "sprITR2SchFAC"
        Me.sprITR2SchFAB.Name = "sprITR2SchFAB"
        Me.sprSchITR2FAA.Name = "sprSchITR2FAA"
        Me.Label121.Name = "Label121"
        Me.Label120.Name = "Label120"
        Me.Label119.Name = "Label119"
        Me.Label118.Name = "Label118"
        Me.Label117.Name = "Label117"
        Me.Label116.Name = "Label116"
        Me.Label113.Name = "Label113"
        Me.TabPage19.Name = "TabPage19"
        Me.Label132.Name = "Label132"
        Me.Label128.Name = "Label128"
        Me.cboSch5A.Name = "cboSch5A"
        Me.Label124.Name = "Label124"
        Me.Label220.Name = "Label220"
        Me.sprITR2Sch5A.Name = "sprITR2Sch5A"
        Me.TabPage14.Name = "TabPage14"
        Me.Label125.Name = "Label125"
        Me.TabPage21.Name = "TabPage21"
        Me.Label197.Name = "Label197"
        Me.sprSCHAMT.Name = "sprSCHAMT"
        Me.Label199.Name = "Label199"
        Me.TabPage22.Name = "TabPage22"
        Me.spr80ICIE.Name = "spr80ICIE"
        Me.Label202.Name = "Label202"
        Me.Label204.Name = "Label204"
        Me.Label205.Name = "Label205"
        Me.cboSec44AAYesNo.Name = "cboSec44AAYesNo"
        Me.Label206.Name = "Label206"
        Me.Label208.Name = "Label208"
        Me.cboSec44ABabYesNo.Name = "cboSec44ABabYesNo"
        Me.Label207.Name = "Label207"
        Me.mskFurnishingDate.Name = "mskFurnishingDate"
        Me.Label210.Name = "Label210"
        Me.cboAccountant.Name = "cboAccountant"
        Me.Label215.Name = "Label215"
        Me.Label214.Name = "Label214"
        Me.Label213.Name = "Label213"
        Me.Label212.Name = "Label212"
        Me.Label211.Name = "Label211"
        Me.mskDateofAuditReport1.Name = "mskDateofAuditReport1"
        Me.mskAuditorPAN.Name = "mskAuditorPAN"
        Me.txtAuditorNameProprietorshipFirm.Name = "txtAuditorNameProprietorshipFirm"
        Me.txtAuditorMembershipNo.Name = "txtAuditorMembershipNo"
        Me.cbo92E.Name = "cbo92E"
        Me.Label216.Name = "Label216"
        Me.sprAuditSec.Name = "sprAuditSec"
        Me.sprBusinessActivity.Name = "sprBusinessActivity"
        Me.Label223.Name = "Label223"
        Me.Label217.Name = "Label217"
        Me.TabPage24.Name = "TabPage24"
        Me.sprBalanceSheet.Name = "sprBalanceSheet"
        Me.lblBS.Name = "lblBS"
        Me.TabPage25.Name = "TabPage25"
        Me.lblPL.Name = "lblPL"
        Me.TabPage26.Name = "TabPage26"
        Me.Label237.Name = "Label237"
        Me.sprOI.Name = "sprOI"
        Me.TabPage27.Name = "TabPage27"
        Me.Label239.Name = "Label239"
        Me.sprGoodsTraded.Name = "sprGoodsTraded"
        Me.Label241.Name = "Label241"
        Me.Label242.Name = "Label242"
        Me.sprRawmaterial.Name = "sprRawmaterial"
        Me.Label243.Name = "Label243"
        Me.sprFinishedProduct.Name = "sprFinishedProduct"
        Me.Label244.Name = "Label244"
        Me.Label61.Name = "Label61"
        Me.Label59.Name = "Label59"
        Me.Label60.Name = "Label60"
        Me.Label58.Name = "Label58"
        Me.Label57.Name = "Label57"
        Me.Label245.Name = "Label245"
        Me.Label247.Name = "Label247"
        Me.Label246.Name = "Label246"
        Me.Label248.Name = "Label248"
        Me.txtBPIncome.Name = "txtBPIncome"
        Me.Label249.Name = "Label249"
        Me.Label251.Name = "Label251"
        Me.Label250.Name = "Label250"
        Me.sprValidation.Name = "sprValidation"
        Me.sprSch80IB.Name = "sprSch80IB"
        Me.TabPage28.Name = "TabPage28"
        Me.Label252.Name = "Label252"
        Me.Label240.Name = "Label240"
        Me.Label230.Name = "Label230"
        Me.Label228.Name = "Label228"
        Me.Label209.Name = "Label209"
        Me.sprSch80IA.Name = "sprSch80IA"
        Me.Label263.Name = "Label263"
        Me.Label264.Name = "Label264"
        Me.TabPage23.Name = "TabPage23"
        Me.Label265.Name = "Label265"
        Me.sprSchUD.Name = "sprSchUD"
        Me.Label266.Name = "Label266"
        Me.Label267.Name = "Label267"
        Me.txtTotalSch10A.Name = "txtTotalSch10A"
        Me.Label268.Name = "Label268"
        Me.sprSch10A.Name = "sprSch10A"
        Me.sprSch10AA.Name = "sprSch10AA"
        Me.txtTotalSch10AA.Name = "txtTotalSch10AA"
        Me.Label269.Name = "Label269"
        Me.sprSetoffBfLosses.Name = "sprSetoffBfLosses"
        Me.txtUD5.Name = "txtUD5"
        Me.txtUD6.Name = "txtUD6"
        Me.txtUD4.Name = "txtUD4"
        Me.txtUD3.Name = "txtUD3"
        Me.txtUD2.Name = "txtUD2"
        Me.txtUD1.Name = "txtUD1"
        Me.Label174.Name = "Label174"
        Me.pnlSTCG2.Name = "pnlSTCG2"
        Me.Panel62.Name = "Panel62"
        Me.Button52.Name = "Button52"
        Me.FpSpread56.Name = "FpSpread56"
        Me.btnSTCG2.Name = "btnSTCG2"
        Me.sprSTCG2.Name = "sprSTCG2"
        Me.Panel63.Name = "Panel63"
        Me.Button58.Name = "Button58"
        Me.FpSpread62.Name = "FpSpread62"
        Me.Panel64.Name = "Panel64"
        Me.Button59.Name = "Button59"
        Me.FpSpread63.Name = "FpSpread63"
        Me.Panel65.Name = "Panel65"
        Me.Button60.Name = "Button60"
        Me.FpSpread64.Name = "FpSpread64"
        Me.Panel66.Name = "Panel66"
        Me.Button61.Name = "Button61"
        Me.FpSpread65.Name = "FpSpread65"
        Me.pnlSTCG1.Name = "pnlSTCG1"
        Me.Panel57.Name = "Panel57"
        Me.Button47.Name = "Button47"
        Me.FpSpread1.Name = "FpSpread1"
        Me.btnSTCG1.Name = "btnSTCG1"
        Me.sprSTCG1.Name = "sprSTCG1"
        Me.Panel58.Name = "Panel58"
        Me.Button53.Name = "Button53"
        Me.FpSpread57.Name = "FpSpread57"
        Me.Panel59.Name = "Panel59"
        Me.Button54.Name = "Button54"
        Me.FpSpread58.Name = "FpSpread58"
        Me.Panel60.Name = "Panel60"
        Me.Button55.Name = "Button55"
        Me.FpSpread59.Name = "FpSpread59"
        Me.Panel61.Name = "Panel61"
        Me.Button56.Name = "Button56"
        Me.FpSpread60.Name = "FpSpread60"
        Me.sprPLAccount.Name = "sprPLAccount"
        Me.pnlPLDetails3.Name = "pnlPLDetails3"
        Me.Panel84.Name = "Panel84"
        Me.Button78.Name = "Button78"
        Me.FpSpread80.Name = "FpSpread80"
        Me.btnPLDetails3.Name = "btnPLDetails3"
        Me.sprPLDetails3.Name = "sprPLDetails3"
        Me.Panel85.Name = "Panel85"
        Me.Button80.Name = "Button80"
        Me.FpSpread82.Name = "FpSpread82"
        Me.Panel86.Name = "Panel86"
        Me.Button81.Name = "Button81"
        Me.FpSpread83.Name = "FpSpread83"
        Me.Panel87.Name = "Panel87"
        Me.Button82.Name = "Button82"
        Me.FpSpread84.Name = "FpSpread84"
        Me.Panel88.Name = "Panel88"
        Me.Button83.Name = "Button83"
        Me.FpSpread85.Name = "FpSpread85"
        Me.pnlPLDetails2.Name = "pnlPLDetails2"
        Me.Panel78.Name = "Panel78"
        Me.Button72.Name = "Button72"
        Me.FpSpread74.Name = "FpSpread74"
        Me.btnPLDetails2.Name = "btnPLDetails2"
        Me.sprPLDetails2.Name = "sprPLDetails2"
        Me.Panel79.Name = "Panel79"
        Me.Button74.Name = "Button74"
        Me.FpSpread76.Name = "FpSpread76"
        Me.Panel80.Name = "Panel80"
        Me.Button75.Name = "Button75"
        Me.FpSpread77.Name = "FpSpread77"
        Me.Panel81.Name = "Panel81"
        Me.Button76.Name = "Button76"
        Me.FpSpread78.Name = "FpSpread78"
        Me.Panel82.Name = "Panel82"
        Me.Button77.Name = "Button77"
        Me.FpSpread79.Name = "FpSpread79"
        Me.pnlPLDetails1.Name = "pnlPLDetails1"
        Me.Panel72.Name = "Panel72"
        Me.Button62.Name = "Button62"
        Me.FpSpread48.Name = "FpSpread48"
        Me.btnPLDetails1.Name = "btnPLDetails1"
        Me.sprPLDetails1.Name = "sprPLDetails1"
        Me.Panel73.Name = "Panel73"
        Me.Button68.Name = "Button68"
        Me.FpSpread66.Name = "FpSpread66"
        Me.Panel74.Name = "Panel74"
        Me.Button69.Name = "Button69"
        Me.FpSpread71.Name = "FpSpread71"
        Me.Panel75.Name = "Panel75"
        Me.Button70.Name = "Button70"
        Me.FpSpread72.Name = "FpSpread72"
        Me.Panel76.Name = "Panel76"
        Me.Button71.Name = "Button71"
        Me.FpSpread73.Name = "FpSpread73"
        Me.pnlPLDetails4.Name = "pnlPLDetails4"
        Me.Panel77.Name = "Panel77"
        Me.Button67.Name = "Button67"
        Me.FpSpread53.Name = "FpSpread53"
        Me.btnPLDetails4.Name = "btnPLDetails4"
        Me.sprPLDetails4.Name = "sprPLDetails4"
        Me.Panel83.Name = "Panel83"
        Me.Button79.Name = "Button79"
        Me.FpSpread81.Name = "FpSpread81"
        Me.Panel89.Name = "Panel89"
        Me.Button84.Name = "Button84"
        Me.FpSpread86.Name = "FpSpread86"
        Me.Panel90.Name = "Panel90"
        Me.Button85.Name = "Button85"
        Me.FpSpread87.Name = "FpSpread87"
        Me.Panel91.Name = "Panel91"
        Me.Button86.Name = "Button86"
        Me.FpSpread88.Name = "FpSpread88"
        Me.txtDeduction10A.Name = "txtDeduction10A"
        Me.txtDeductionChapVIA.Name = "txtDeductionChapVIA"
        Me.txtDeductVIAII.Name = "txtDeductVIAII"
        Me.txtDeductVIAI.Name = "txtDeductVIAI"
        Me.txtBusinessIncome.Name = "txtBusinessIncome"
        Me.Label178.Name = "Label178"
        Me.txtPFFromSpecifiedBusiness.Name = "txtPFFromSpecifiedBusiness"
        Me.txtPFFromSpeculativeBusiness.Name = "txtPFFromSpeculativeBusiness"
        Me.txtPGFromBusiness.Name = "txtPGFromBusiness"
        Me.TabPage8.Name = "TabPage8"
        Me.sprSchBP.Name = "sprSchBP"
        Me.Label179.Name = "Label179"
        Me.pnlBP1.Name = "pnlBP1"
        Me.Panel92.Name = "Panel92"
        Me.Button73.Name = "Button73"
        Me.FpSpread54.Name = "FpSpread54"
        Me.btnBP1.Name = "btnBP1"
        Me.sprBP1.Name = "sprBP1"
        Me.Panel93.Name = "Panel93"
        Me.Button88.Name = "Button88"
        Me.FpSpread75.Name = "FpSpread75"
        Me.Panel94.Name = "Panel94"
        Me.Button89.Name = "Button89"
        Me.FpSpread89.Name = "FpSpread89"
        Me.Panel95.Name = "Panel95"
        Me.Button90.Name = "Button90"
        Me.FpSpread90.Name = "FpSpread90"
        Me.Panel96.Name = "Panel96"
        Me.Button91.Name = "Button91"
        Me.FpSpread91.Name = "FpSpread91"
        Me.sprBPSetOff.Name = "sprBPSetOff"
        Me.txtNetTotalFromBP.Name = "txtNetTotalFromBP"
        Me.Label270.Name = "Label270"
        Me.sprDPM.Name = "sprDPM"
        Me.Label167.Name = "Label167"
        Me.Label168.Name = "Label168"
        Me.sprDOA.Name = "sprDOA"
        Me.TabPage17.Name = "TabPage17"
        Me.Label169.Name = "Label169"
        Me.sprDEP.Name = "sprDEP"
        Me.Label170.Name = "Label170"
        Me.sprDCG.Name = "sprDCG"
        Me.Label271.Name = "Label271"
        Me.sprDeduction35.Name = "sprDeduction35"
        Me.sprLTCG.Name = "sprLTCG"
        Me.txtTaxPayable115JD.Name = "txtTaxPayable115JD"
        Me.Label80.Name = "Label80"
        Me.txtTaxPaid115JD.Name = "txtTaxPaid115JD"
        Me.Label81.Name = "Label81"
        Me.txtGrossTaxPayable.Name = "txtGrossTaxPayable"
        Me.Label82.Name = "Label82"
        Me.txtdeemedTax.Name = "txtdeemedTax"
        Me.Label83.Name = "Label83"
        Me.txtdeemedEducation.Name = "txtdeemedEducation"
        Me.Label84.Name = "Label84"
        Me.txtDeemedSurcharge.Name = "txtDeemedSurcharge"
        Me.txtdeemedIncome.Name = "txtdeemedIncome"
        Me.Label254.Name = "Label254"
        Me.Label85.Name = "Label85"
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.Label162.Name = "Label162"
        Me.txtNormalRateTax.Name = "txtNormalRateTax"
        Me.Label86.Name = "Label86"
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.Label87.Name = "Label87"
        Me.Label227.Name = "Label227"
        Me.Label88.Name = "Label88"
        Me.txtTaxPybleOnRebate.Name = "txtTaxPybleOnRebate"
        Me.Label89.Name = "Label89"
        Me.txtRebate87A.Name = "txtRebate87A"
        Me.Label90.Name = "Label90"
        Me.txtRefund.Name = "txtRefund"
        Me.Label226.Name = "Label226"
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.Label91.Name = "Label91"
        Me.txtTotalTaxesPaid.Name = "txtTotalTaxesPaid"
        Me.Label225.Name = "Label225"
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.Label92.Name = "Label92"
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.Label93.Name = "Label93"
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.Label94.Name = "Label94"
        Me.txtAggregateLiability.Name = "txtAggregateLiability"
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.Label95.Name = "Label95"
        Me.txtRelief89.Name = "txtRelief89"
        Me.txtRelief90.Name = "txtRelief90"
        Me.txtInt234C.Name = "txtInt234C"
        Me.txtRelief91.Name = "txtRelief91"
        Me.txtInt234B.Name = "txtInt234B"
        Me.txtSplRateTax.Name = "txtSplRateTax"
        Me.txtInt234A.Name = "txtInt234A"
        Me.Label107.Name = "Label107"
        Me.txtRebate.Name = "txtRebate"
        Me.Label106.Name = "Label106"
        Me.txtTaxPayableOnTotalIncome.Name = "txtTaxPayableOnTotalIncome"
        Me.Label105.Name = "Label105"
        Me.txtEduCess.Name = "txtEduCess"
        Me.Label104.Name = "Label104"
        Me.txtGrossTaxLiability.Name = "txtGrossTaxLiability"
        Me.Label103.Name = "Label103"
        Me.txtTotalRelief.Name = "txtTotalRelief"
        Me.Label101.Name = "Label101"
        Me.Label100.Name = "Label100"
        Me.Label99.Name = "Label99"
        Me.txtNetTaxLiability.Name = "txtNetTaxLiability"
        Me.Label98.Name = "Label98"
        Me.Label97.Name = "Label97"
        Me.Label141.Name = "Label141"
        Me.Label272.Name = "Label272"
        Me.Label273.Name = "Label273"
        Me.Label274.Name = "Label274"
        Me.Label275.Name = "Label275"
        Me.Label276.Name = "Label276"
        Me.txtSITAXTotal.Name = "txtSITAXTotal"
        Me.txtSchdSITotal.Name = "txtSchdSITotal"
        Me.sprIncChargebleIT3.Name = "sprIncChargebleIT3"
        Me.sprTCS.Name = "sprTCS"
        Me.txtTaxReliefAY.Name = "txtTaxReliefAY"
        Me.txtSellerTDS.Name = "txtSellerTDS"
        Me.Label277.Name = "Label277"
        Me.Label278.Name = "Label278"
        Me.sprTDS26QB.Name = "sprTDS26QB"
        Me.picValidateXML.Name = "picValidateXML"
        Me.txtAY.Name = "txtAY"
        Me.Label2.Name = "Label2"
        Me.txtIntermediaryCity.Name = "txtIntermediaryCity"
        Me.txtIntemediaryName.Name = "txtIntemediaryName"
        Me.chkERI.Name = "chkERI"
        Me.cboFormType.Name = "cboFormType"
        Me.cbo94AYes.Name = "cbo94AYes"
        Me.cboPEIndiaYes.Name = "cboPEIndiaYes"
        Me.Label203.Name = "Label203"
        Me.txtNoticeNo.Name = "txtNoticeNo"
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.Label33.Name = "Label33"
        Me.sprCGSetOffLOsses.Name = "sprCGSetOffLOsses"
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.Label229.Name = "Label229"
        Me.Label255.Name = "Label255"
        Me.Label257.Name = "Label257"
        Me.Label258.Name = "Label258"
        Me.Label259.Name = "Label259"
        Me.Label260.Name = "Label260"
        Me.txtBankAcNumber.Name = "txtBankAcNumber"
        Me.cboYNOutsideIndia.Name = "cboYNOutsideIndia"
        Me.Label261.Name = "Label261"
        Me.Label262.Name = "Label262"
        Me.txtBankName.Name = "txtBankName"
        Me.txtIFSC.Name = "txtIFSC"
        Me.Label110.Name = "Label110"
        Me.Label288.Name = "Label288"
        Me.pnlSTCG4.Name = "pnlSTCG4"
        Me.sprSTCG4.Name = "sprSTCG4"
        Me.sprDeduct9.Name = "sprDeduct9"
        Me.sprDeduct8.Name = "sprDeduct8"
        Me.Panel54.Name = "Panel54"
        Me.Button92.Name = "Button92"
        Me.FpSpread97.Name = "FpSpread97"
        Me.btnSTCG4.Name = "btnSTCG4"
        Me.Panel55.Name = "Panel55"
        Me.Button98.Name = "Button98"
        Me.FpSpread98.Name = "FpSpread98"
        Me.Panel56.Name = "Panel56"
        Me.Button99.Name = "Button99"
        Me.FpSpread99.Name = "FpSpread99"
        Me.pnlSTCG3.Name = "pnlSTCG3"
        Me.Panel103.Name = "Panel103"
        Me.Button100.Name = "Button100"
        Me.FpSpread100.Name = "FpSpread100"
        Me.btnSTCG3.Name = "btnSTCG3"
        Me.sprSTCG3.Name = "sprSTCG3"
        Me.Panel104.Name = "Panel104"
        Me.Button102.Name = "Button102"
        Me.FpSpread102.Name = "FpSpread102"
        Me.Panel105.Name = "Panel105"
        Me.Button103.Name = "Button103"
        Me.FpSpread103.Name = "FpSpread103"
        Me.Panel106.Name = "Panel106"
        Me.Button104.Name = "Button104"
        Me.FpSpread104.Name = "FpSpread104"
        Me.Panel107.Name = "Panel107"
        Me.Button105.Name = "Button105"
        Me.FpSpread105.Name = "FpSpread105"
        Me.pnlLTCG8.Name = "pnlLTCG8"
        Me.btnLTCG8.Name = "btnLTCG8"
        Me.Panel68.Name = "Panel68"
        Me.Button63.Name = "Button63"
        Me.FpSpread61.Name = "FpSpread61"
        Me.Panel69.Name = "Panel69"
        Me.Button64.Name = "Button64"
        Me.FpSpread67.Name = "FpSpread67"
        Me.Panel70.Name = "Panel70"
        Me.Button65.Name = "Button65"
        Me.FpSpread68.Name = "FpSpread68"
        Me.Panel71.Name = "Panel71"
        Me.Button66.Name = "Button66"
        Me.FpSpread69.Name = "FpSpread69"
        Me.pnlLTCG9.Name = "pnlLTCG9"
        Me.Panel98.Name = "Panel98"
        Me.Button87.Name = "Button87"
        Me.FpSpread70.Name = "FpSpread70"
        Me.btnLTCG9.Name = "btnLTCG9"
        Me.Panel99.Name = "Panel99"
        Me.Button93.Name = "Button93"
        Me.FpSpread93.Name = "FpSpread93"
        Me.Panel100.Name = "Panel100"
        Me.Button94.Name = "Button94"
        Me.FpSpread94.Name = "FpSpread94"
        Me.sprOS2.Name = "sprOS2"
        Me.txtDTAA.Name = "txtDTAA"
        Me.Label102.Name = "Label102"
        Me.txtNetAgriIncome.Name = "txtNetAgriIncome"
        Me.Label111.Name = "Label111"
        Me.txtUnabsorbedAgriIncome.Name = "txtUnabsorbedAgriIncome"
        Me.Label189.Name = "Label189"
        Me.txtExpenditureIncome.Name = "txtExpenditureIncome"
        Me.Label201.Name = "Label201"
        Me.txtGrossAgri.Name = "txtGrossAgri"
        Me.Label290.Name = "Label290"
        Me.s.Name = "s"
        Me.Label291.Name = "Label291"
        Me.txtTotalDeductionAllowable.Name = "txtTotalDeductionAllowable"
        Me.txtAuditorName.Name = "txtAuditorName"
        Me.btnTenantDetails.Name = "btnTenantDetails"
        Me.grbTenant.Name = "grbTenant"
        Me.sprTenantDetails.Name = "sprTenantDetails"
        Me.grpITR2CoOwnProperty.Name = "grpITR2CoOwnProperty"
        Me.sprITR2CoOwnerProp.Name = "sprITR2CoOwnerProp"
        Me.sprITR2SchFAG.Name = "sprITR2SchFAG"
        Me.sprITR2SchdFSI.Name = "sprITR2SchdFSI"
        Me.mnuOption.Name = "mnuOption"
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPrint.Name = "mnuPrint"
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprHouseProperty.Name = "sprHouseProperty"
        Me.PicDSC.Name = "PicDSC"
        Me.lblDSCUseManual.Name = "lblDSCUseManual"
        Me.Label112.Name = "Label112"
        Me.sprSchAMTC16.Name = "sprSchAMTC16"
        Me.Label32.Name = "Label32"
        Me.sprSchICDS.Name = "sprSchICDS"
        Me.Label238.Name = "Label238"
        Me.txtSchICDSTotal.Name = "txtSchICDSTotal"
        Me.Label253.Name = "Label253"
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.sprPTI.Name = "sprPTI"
        Me.Label292.Name = "Label292"
        Me.Label287.Name = "Label287"
        Me.Label286.Name = "Label286"
        Me.Label30.Name = "Label30"
        Me.Label289.Name = "Label289"
        Me.Label285.Name = "Label285"
        Me.Label282.Name = "Label282"
        Me.Label281.Name = "Label281"
        Me.Label280.Name = "Label280"
        Me.Label279.Name = "Label279"
        Me.Label284.Name = "Label284"
        Me.Label283.Name = "Label283"
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.lblChrome.Name = "lblChrome"
        Me.txtBP115BBF.Name = "txtBP115BBF"
        Me.Label177.Name = "Label177"
        Me.Label295.Name = "Label295"
        Me.Label294.Name = "Label294"
        Me.Label293.Name = "Label293"
        Me.txtTotSurcharge.Name = "txtTotSurcharge"
        Me.txtSurcharge25per.Name = "txtSurcharge25per"
        Me.txtCashDeposited.Name = "txtCashDeposited"
        Me.sprOtherGross.Name = "sprOtherGross"
        Me.Label138.Name = "Label138"
        Me.Label296.Name = "Label296"
        Me.Label297.Name = "Label297"
        Me.txtOS115BBF.Name = "txtOS115BBF"
        Me.txtOS115BBE.Name = "txtOS115BBE"
        Me.txtOS115BBDA.Name = "txtOS115BBDA"
        Me.txtScheduleAL.Name = "txtScheduleAL"
        Me.Label298.Name = "Label298"
        Me.sprImmovableAsset.Name = "sprImmovableAsset"
        Me.Label299.Name = "Label299"
        Me.sprAOPDetails.Name = "sprAOPDetails"
        Me.sprSchAlMobable.Name = "sprSchAlMobable"
        Me.cboImmovableFlag.Name = "cboImmovableFlag"
        Me.Label300.Name = "Label300"
        Me.txtAuditFirmRegNo.Name = "txtAuditFirmRegNo"
        Me.Label301.Name = "Label301"
        Me.grbBPSec.Name = "grbBPSec"
        Me.sprBPSec.Name = "sprBPSec"
        Me.Label224.Name = "Label224"
        Me.cboBankFlag.Name = "cboBankFlag"
        Me.sprBankForeign.Name = "sprBankForeign"
        Me.Label256.Name = "Label256"
        Me.msk92E.Name = "msk92E"
        Me.chk92E.Name = "chk92E"
        Me.txtZipCode.Name = "txtZipCode"
        Me.Label302.Name = "Label302"
        Me.txtAadharId.Name = "txtAadharId"
        Me.Label303.Name = "Label303"
        Me.cboBenefitUs115HFlg.Name = "cboBenefitUs115HFlg"
        Me.Label304.Name = "Label304"
        Me.picFin.Name = "picFin"
        Me.mnuInsertRow.Text = "mnuInsertRow"
        Me.mnuOption.Items.Add(Me.mnuInsertRow)
        Me.mnuDeleteRow.Text = "mnuDeleteRow"
        Me.mnuOption.Items.Add(Me.mnuDeleteRow)
        Me.mnuPreview.Text = "mnuPreview"
        Me.mnuOption.Items.Add(Me.mnuPreview)
        Me.mnuPrint.Text = "mnuPrint"
        Me.mnuOption.Items.Add(Me.mnuPrint)
        Me.PicPrint.SetBounds(4, 2, 32, 32)
        Me.PicPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicPrint)
        Me.PicFillFrmComputation.SetBounds(40, 2, 32, 32)
        Me.PicFillFrmComputation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicFillFrmComputation)
        Me.PicNonEReturnAckno.SetBounds(76, 2, 32, 32)
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicNonEReturnAckno)
        Me.PicValidateData.SetBounds(112, 2, 32, 32)
        Me.PicValidateData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicValidateData)
        Me.PicUploadReturn.SetBounds(148, 2, 32, 32)
        Me.PicUploadReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicUploadReturn)
        Me.PicImportXML.SetBounds(184, 2, 32, 32)
        Me.PicImportXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicImportXML)
        Me.PicGenerateXML.SetBounds(220, 2, 32, 32)
        Me.PicGenerateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicGenerateXML)
        Me.PicPreview.SetBounds(256, 2, 32, 32)
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicPreview)
        Me.PicSave.SetBounds(292, 2, 32, 32)
        Me.PicSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicSave)
        Me.picValidateXML.SetBounds(328, 2, 32, 32)
        Me.picValidateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.picValidateXML)
        Me.PicDSC.SetBounds(364, 2, 32, 32)
        Me.PicDSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicDSC)
        Me.picFin.SetBounds(400, 2, 32, 32)
        Me.picFin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.picFin)
        Me.TabControl1.SetBounds(0, 38, 1200, 662)
        Me.TabControl1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage2)
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage3)
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage4)
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage5)
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage6)
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage7)
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage8)
        Me.TabPage9.Text = "TabPage9"
        Me.TabPage9.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage9)
        Me.TabPage10.Text = "TabPage10"
        Me.TabPage10.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage10)
        Me.TabPage11.Text = "TabPage11"
        Me.TabPage11.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage11)
        Me.TabPage12.Text = "TabPage12"
        Me.TabPage12.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage12)
        Me.TabPage13.Text = "TabPage13"
        Me.TabPage13.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage13)
        Me.TabPage14.Text = "TabPage14"
        Me.TabPage14.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage14)
        Me.TabPage15.Text = "TabPage15"
        Me.TabPage15.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage15)
        Me.TabPage16.Text = "TabPage16"
        Me.TabPage16.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage16)
        Me.TabPage17.Text = "TabPage17"
        Me.TabPage17.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage17)
        Me.TabPage18.Text = "TabPage18"
        Me.TabPage18.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage18)
        Me.TabPage19.Text = "TabPage19"
        Me.TabPage19.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage19)
        Me.TabPage20.Text = "TabPage20"
        Me.TabPage20.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage20)
        Me.TabPage21.Text = "TabPage21"
        Me.TabPage21.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage21)
        Me.TabPage22.Text = "TabPage22"
        Me.TabPage22.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage22)
        Me.TabPage23.Text = "TabPage23"
        Me.TabPage23.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage23)
        Me.TabPage24.Text = "TabPage24"
        Me.TabPage24.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage24)
        Me.TabPage25.Text = "TabPage25"
        Me.TabPage25.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage25)
        Me.TabPage26.Text = "TabPage26"
        Me.TabPage26.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage26)
        Me.TabPage27.Text = "TabPage27"
        Me.TabPage27.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage27)
        Me.TabPage28.Text = "TabPage28"
        Me.TabPage28.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage28)
        Me.Controls.Add(Me.TabControl1)
        Me.Panel1.SetBounds(4, 4, 200, 40)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.Panel2.SetBounds(208, 4, 200, 40)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.lblFillFrom.SetBounds(412, 4, 150, 20)
        Me.lblFillFrom.Text = "lblFillFrom"
        Me.TabPage1.Controls.Add(Me.lblFillFrom)
        Me.Label155.SetBounds(566, 4, 150, 20)
        Me.Label155.Text = "Label155"
        Me.TabPage1.Controls.Add(Me.Label155)
        Me.btnNext.SetBounds(720, 4, 110, 24)
        Me.btnNext.Text = "btnNext"
        Me.TabPage1.Controls.Add(Me.btnNext)
        Me.btnPrev.SetBounds(834, 4, 110, 24)
        Me.btnPrev.Text = "btnPrev"
        Me.TabPage1.Controls.Add(Me.btnPrev)
        Me.rdoNo.SetBounds(948, 4, 150, 20)
        Me.rdoNo.Text = "rdoNo"
        Me.TabPage1.Controls.Add(Me.rdoNo)
        Me.rdoYes.SetBounds(4, 48, 150, 20)
        Me.rdoYes.Text = "rdoYes"
        Me.TabPage1.Controls.Add(Me.rdoYes)
        Me.cboCountry.SetBounds(158, 48, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboCountry)
        Me.txtEmail2.SetBounds(312, 48, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtEmail2)
        Me.cboCivilCode.SetBounds(436, 48, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboCivilCode)
        Me.Label231.SetBounds(590, 48, 150, 20)
        Me.Label231.Text = "Label231"
        Me.TabPage1.Controls.Add(Me.Label231)
        Me.Label192.SetBounds(744, 48, 150, 20)
        Me.Label192.Text = "Label192"
        Me.TabPage1.Controls.Add(Me.Label192)
        Me.mskReprPAN.SetBounds(898, 48, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskReprPAN)
        Me.txtReprAddress.SetBounds(1022, 48, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReprAddress)
        Me.Label191.SetBounds(4, 73, 150, 20)
        Me.Label191.Text = "Label191"
        Me.TabPage1.Controls.Add(Me.Label191)
        Me.txtReprName.SetBounds(158, 73, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReprName)
        Me.Label190.SetBounds(282, 73, 150, 20)
        Me.Label190.Text = "Label190"
        Me.TabPage1.Controls.Add(Me.Label190)
        Me.Label31.SetBounds(436, 73, 150, 20)
        Me.Label31.Text = "Label31"
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.cboReturnCode.SetBounds(590, 73, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboReturnCode)
        Me.Label29.SetBounds(744, 73, 150, 20)
        Me.Label29.Text = "Label29"
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.Label166.SetBounds(898, 73, 150, 20)
        Me.Label166.Text = "Label166"
        Me.TabPage1.Controls.Add(Me.Label166)
        Me.Label28.SetBounds(4, 98, 150, 20)
        Me.Label28.Text = "Label28"
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.Label1.SetBounds(158, 98, 150, 20)
        Me.Label1.Text = "Label1"
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.txtFirstName.SetBounds(312, 98, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtFirstName)
        Me.Label4.SetBounds(436, 98, 150, 20)
        Me.Label4.Text = "Label4"
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.txtMobileNo2.SetBounds(590, 98, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMobileNo2)
        Me.Label5.SetBounds(714, 98, 150, 20)
        Me.Label5.Text = "Label5"
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.mskDOB.SetBounds(868, 98, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskDOB)
        Me.Label6.SetBounds(992, 98, 150, 20)
        Me.Label6.Text = "Label6"
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.cboSex.SetBounds(4, 122, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboSex)
        Me.txtMiddleName.SetBounds(158, 122, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMiddleName)
        Me.txtLastName.SetBounds(282, 122, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtLastName)
        Me.Label7.SetBounds(406, 122, 150, 20)
        Me.Label7.Text = "Label7"
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.cboStatus.SetBounds(560, 122, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboStatus)
        Me.cboResStatus.SetBounds(714, 122, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboResStatus)
        Me.Label8.SetBounds(868, 122, 150, 20)
        Me.Label8.Text = "Label8"
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.Label27.SetBounds(4, 147, 150, 20)
        Me.Label27.Text = "Label27"
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.txtPAN.SetBounds(158, 147, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.mskRetDate.SetBounds(282, 147, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskRetDate)
        Me.Label9.SetBounds(406, 147, 150, 20)
        Me.Label9.Text = "Label9"
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.Label26.SetBounds(560, 147, 150, 20)
        Me.Label26.Text = "Label26"
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.txtAddress1.SetBounds(714, 147, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.txtReceiptNo.SetBounds(838, 147, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReceiptNo)
        Me.Label10.SetBounds(962, 147, 150, 20)
        Me.Label10.Text = "Label10"
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.Label25.SetBounds(4, 171, 150, 20)
        Me.Label25.Text = "Label25"
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.txtAddress2.SetBounds(158, 171, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.cboReturnType.SetBounds(282, 171, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboReturnType)
        Me.Label11.SetBounds(436, 171, 150, 20)
        Me.Label11.Text = "Label11"
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.Label24.SetBounds(590, 171, 150, 20)
        Me.Label24.Text = "Label24"
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.txtAddress3.SetBounds(744, 171, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress3)
        Me.txtAssDesignation.SetBounds(868, 171, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAssDesignation)
        Me.txtAddress4.SetBounds(992, 171, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress4)
        Me.Label23.SetBounds(4, 196, 150, 20)
        Me.Label23.Text = "Label23"
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.Label12.SetBounds(158, 196, 150, 20)
        Me.Label12.Text = "Label12"
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.Label22.SetBounds(4, 4, 150, 20)
        Me.Label22.Text = "Label22"
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.Label13.SetBounds(158, 4, 150, 20)
        Me.Label13.Text = "Label13"
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.cboState.SetBounds(312, 4, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboState)
        Me.txtCity.SetBounds(466, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtCity)
        Me.Label14.SetBounds(590, 4, 150, 20)
        Me.Label14.Text = "Label14"
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.Label15.SetBounds(744, 4, 150, 20)
        Me.Label15.Text = "Label15"
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.txtPIN.SetBounds(898, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtPIN)
        Me.Label16.SetBounds(4, 29, 150, 20)
        Me.Label16.Text = "Label16"
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.cboEmployerCategory.SetBounds(158, 29, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboEmployerCategory)
        Me.Label17.SetBounds(312, 29, 150, 20)
        Me.Label17.Text = "Label17"
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.Label18.SetBounds(466, 29, 150, 20)
        Me.Label18.Text = "Label18"
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.txtEmail1.SetBounds(620, 29, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtEmail1)
        Me.Label20.SetBounds(744, 29, 150, 20)
        Me.Label20.Text = "Label20"
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.txtSTDCode.SetBounds(898, 29, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSTDCode)
        Me.txtMobileNo1.SetBounds(1022, 29, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtMobileNo1)
        Me.txtPhoneNo.SetBounds(4, 54, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtPhoneNo)
        Me.Label19.SetBounds(128, 54, 150, 20)
        Me.Label19.Text = "Label19"
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.Label142.SetBounds(282, 54, 150, 20)
        Me.Label142.Text = "Label142"
        Me.TabPage2.Controls.Add(Me.Label142)
        Me.txtTotal.SetBounds(436, 54, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotal)
        Me.txtLossesOfCrYear.SetBounds(560, 54, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLossesOfCrYear)
        Me.txtAggregateIncome.SetBounds(684, 54, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAggregateIncome)
        Me.Label34.SetBounds(808, 54, 150, 20)
        Me.Label34.Text = "Label34"
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.txtSTCGAppRate.SetBounds(962, 54, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSTCGAppRate)
        Me.Label222.SetBounds(4, 78, 150, 20)
        Me.Label222.Text = "Label222"
        Me.TabPage2.Controls.Add(Me.Label222)
        Me.txtSalIncome.SetBounds(158, 78, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSalIncome)
        Me.Label35.SetBounds(282, 78, 150, 20)
        Me.Label35.Text = "Label35"
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.Label36.SetBounds(436, 78, 150, 20)
        Me.Label36.Text = "Label36"
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.Label44.SetBounds(590, 78, 150, 20)
        Me.Label44.Text = "Label44"
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.Label45.SetBounds(744, 78, 150, 20)
        Me.Label45.Text = "Label45"
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.Label46.SetBounds(898, 78, 150, 20)
        Me.Label46.Text = "Label46"
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.Label47.SetBounds(4, 102, 150, 20)
        Me.Label47.Text = "Label47"
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.Label48.SetBounds(158, 102, 150, 20)
        Me.Label48.Text = "Label48"
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.Label49.SetBounds(312, 102, 150, 20)
        Me.Label49.Text = "Label49"
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.txtAgriIncome.SetBounds(466, 102, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAgriIncome)
        Me.Label50.SetBounds(590, 102, 150, 20)
        Me.Label50.Text = "Label50"
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.txtSchSITotalIncome.SetBounds(744, 102, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSchSITotalIncome)
        Me.txtHPIncome.SetBounds(868, 102, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtHPIncome)
        Me.txtBalanceTotalIncome.SetBounds(992, 102, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtBalanceTotalIncome)
        Me.txtSTCG15Per.SetBounds(4, 126, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSTCG15Per)
        Me.txtSTCG30Per.SetBounds(128, 126, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSTCG30Per)
        Me.txtSplIncome.SetBounds(252, 126, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSplIncome)
        Me.txtTotalSTCG.SetBounds(376, 126, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalSTCG)
        Me.txtGrossTotalIncome.SetBounds(500, 126, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtGrossTotalIncome)
        Me.txtLTCG10Per.SetBounds(624, 126, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLTCG10Per)
        Me.txtBfLossesSetOff.SetBounds(748, 126, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtBfLossesSetOff)
        Me.txtLTCG20Per.SetBounds(872, 126, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLTCG20Per)
        Me.txtBalanceAftSetOff.SetBounds(996, 126, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtBalanceAftSetOff)
        Me.txtLTCG.SetBounds(4, 150, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLTCG)
        Me.txtLossesOfCurrentYear.SetBounds(128, 150, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLossesOfCurrentYear)
        Me.txtTotalOtherSourceIncome.SetBounds(252, 150, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalOtherSourceIncome)
        Me.txtRaceHorseIncome.SetBounds(376, 150, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtRaceHorseIncome)
        Me.txtCGIncome.SetBounds(500, 150, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtCGIncome)
        Me.txtIncSplRate.SetBounds(624, 150, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtIncSplRate)
        Me.Label37.SetBounds(748, 150, 150, 20)
        Me.Label37.Text = "Label37"
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.txtOtherIncome.SetBounds(902, 150, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtOtherIncome)
        Me.Label38.SetBounds(4, 174, 150, 20)
        Me.Label38.Text = "Label38"
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.Label39.SetBounds(158, 174, 150, 20)
        Me.Label39.Text = "Label39"
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.Label40.SetBounds(312, 174, 150, 20)
        Me.Label40.Text = "Label40"
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.Label41.SetBounds(466, 174, 150, 20)
        Me.Label41.Text = "Label41"
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.Label42.SetBounds(620, 174, 150, 20)
        Me.Label42.Text = "Label42"
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.Label43.SetBounds(774, 174, 150, 20)
        Me.Label43.Text = "Label43"
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.Label51.SetBounds(928, 174, 150, 20)
        Me.Label51.Text = "Label51"
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.Label56.SetBounds(4, 198, 150, 20)
        Me.Label56.Text = "Label56"
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.Label52.SetBounds(158, 198, 150, 20)
        Me.Label52.Text = "Label52"
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.Label55.SetBounds(4, 4, 150, 20)
        Me.Label55.Text = "Label55"
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.Label53.SetBounds(158, 4, 150, 20)
        Me.Label53.Text = "Label53"
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.Label54.SetBounds(312, 4, 150, 20)
        Me.Label54.Text = "Label54"
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.Label21.SetBounds(466, 4, 150, 20)
        Me.Label21.Text = "Label21"
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.txtSalaryIncome.SetBounds(620, 4, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtSalaryIncome)
        Me.Label136.SetBounds(744, 4, 150, 20)
        Me.Label136.Text = "Label136"
        Me.TabPage3.Controls.Add(Me.Label136)
        Me.Label64.SetBounds(898, 4, 150, 20)
        Me.Label64.Text = "Label64"
        Me.TabPage3.Controls.Add(Me.Label64)
        Me.txtTRPAmount.SetBounds(4, 28, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTRPAmount)
        Me.sprSalary.SetBounds(4, 52, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprSalary)
        Me.Label63.SetBounds(4, 236, 150, 20)
        Me.Label63.Text = "Label63"
        Me.TabPage3.Controls.Add(Me.Label63)
        Me.Label135.SetBounds(158, 236, 150, 20)
        Me.Label135.Text = "Label135"
        Me.TabPage3.Controls.Add(Me.Label135)
        Me.mskFormDate.SetBounds(312, 236, 120, 20)
        Me.TabPage3.Controls.Add(Me.mskFormDate)
        Me.txtTRPName.SetBounds(436, 236, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTRPName)
        Me.Label62.SetBounds(560, 236, 150, 20)
        Me.Label62.Text = "Label62"
        Me.TabPage3.Controls.Add(Me.Label62)
        Me.txtTRPIDNo.SetBounds(714, 236, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTRPIDNo)
        Me.txtFormPlace.SetBounds(838, 236, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtFormPlace)
        Me.Label134.SetBounds(962, 236, 150, 20)
        Me.Label134.Text = "Label134"
        Me.TabPage3.Controls.Add(Me.Label134)
        Me.Label133.SetBounds(4, 260, 150, 20)
        Me.Label133.Text = "Label133"
        Me.TabPage3.Controls.Add(Me.Label133)
        Me.txtVerificationPAN.SetBounds(158, 260, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtVerificationPAN)
        Me.txtFatherName.SetBounds(282, 260, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtFatherName)
        Me.txtFullName.SetBounds(406, 260, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtFullName)
        Me.Label131.SetBounds(530, 260, 150, 20)
        Me.Label131.Text = "Label131"
        Me.TabPage3.Controls.Add(Me.Label131)
        Me.Label122.SetBounds(684, 260, 150, 20)
        Me.Label122.Text = "Label122"
        Me.TabPage3.Controls.Add(Me.Label122)
        Me.Label130.SetBounds(838, 260, 150, 20)
        Me.Label130.Text = "Label130"
        Me.TabPage3.Controls.Add(Me.Label130)
        Me.Label123.SetBounds(992, 260, 150, 20)
        Me.Label123.Text = "Label123"
        Me.TabPage3.Controls.Add(Me.Label123)
        Me.Label129.SetBounds(4, 284, 150, 20)
        Me.Label129.Text = "Label129"
        Me.TabPage3.Controls.Add(Me.Label129)
        Me.txTownedPropertyValue.SetBounds(158, 284, 120, 20)
        Me.TabPage3.Controls.Add(Me.txTownedPropertyValue)
        Me.Label65.SetBounds(282, 284, 150, 20)
        Me.Label65.Text = "Label65"
        Me.TabPage3.Controls.Add(Me.Label65)
        Me.cmdDetailsOfCoOwner.SetBounds(436, 284, 110, 24)
        Me.cmdDetailsOfCoOwner.Text = "cmdDetailsOfCoOwner"
        Me.TabPage3.Controls.Add(Me.cmdDetailsOfCoOwner)
        Me.Label137.SetBounds(550, 284, 150, 20)
        Me.Label137.Text = "Label137"
        Me.TabPage3.Controls.Add(Me.Label137)
        Me.Label139.SetBounds(704, 284, 150, 20)
        Me.Label139.Text = "Label139"
        Me.TabPage3.Controls.Add(Me.Label139)
        Me.Label140.SetBounds(858, 284, 150, 20)
        Me.Label140.Text = "Label140"
        Me.TabPage3.Controls.Add(Me.Label140)
        Me.txtArrearsOfRent.SetBounds(1012, 284, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtArrearsOfRent)
        Me.txtHousePropIncome.SetBounds(4, 312, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtHousePropIncome)
        Me.txtTotalInterestPayable.SetBounds(128, 312, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalInterestPayable)
        Me.txtTotalAnnualLetableValue.SetBounds(252, 312, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalAnnualLetableValue)
        Me.txtTotal30Perct.SetBounds(376, 312, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotal30Perct)
        Me.txtRentUnrealised.SetBounds(500, 312, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtRentUnrealised)
        Me.txtTotalBalance.SetBounds(624, 312, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalBalance)
        Me.txtTaxesPaidToLA.SetBounds(748, 312, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTaxesPaidToLA)
        Me.txtTotalHousePropIncome.SetBounds(872, 312, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalHousePropIncome)
        Me.txtTotalBPlusC.SetBounds(996, 312, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalBPlusC)
        Me.txtTotalHPIncome.SetBounds(4, 336, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalHPIncome)
        Me.txtCapitalBalance.SetBounds(128, 336, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtCapitalBalance)
        Me.txtTotalAmtOfShare.SetBounds(252, 336, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalAmtOfShare)
        Me.Label164.SetBounds(376, 336, 150, 20)
        Me.Label164.Text = "Label164"
        Me.TabPage3.Controls.Add(Me.Label164)
        Me.sprSchIFPartenerDetail.SetBounds(4, 360, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprSchIFPartenerDetail)
        Me.txtNumberOfFirms.SetBounds(4, 544, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtNumberOfFirms)
        Me.Label165.SetBounds(128, 544, 150, 20)
        Me.Label165.Text = "Label165"
        Me.TabPage3.Controls.Add(Me.Label165)
        Me.Label163.SetBounds(282, 544, 150, 20)
        Me.Label163.Text = "Label163"
        Me.TabPage3.Controls.Add(Me.Label163)
        Me.txtTotalCGSTCG.SetBounds(436, 544, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalCGSTCG)
        Me.Label127.SetBounds(560, 544, 150, 20)
        Me.Label127.Text = "Label127"
        Me.TabPage3.Controls.Add(Me.Label127)
        Me.sprSTCG.SetBounds(4, 568, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprSTCG)
        Me.Label66.SetBounds(4, 752, 150, 20)
        Me.Label66.Text = "Label66"
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.txtTotalLTCG.SetBounds(158, 752, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalLTCG)
        Me.Label126.SetBounds(282, 752, 150, 20)
        Me.Label126.Text = "Label126"
        Me.TabPage3.Controls.Add(Me.Label126)
        Me.pnlLTCG7.SetBounds(436, 752, 200, 40)
        Me.TabPage3.Controls.Add(Me.pnlLTCG7)
        Me.Panel49.SetBounds(640, 752, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel49)
        Me.Button42.SetBounds(844, 752, 110, 24)
        Me.Button42.Text = "Button42"
        Me.TabPage3.Controls.Add(Me.Button42)
        Me.FpSpread43.SetBounds(4, 4, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread43)
        Me.btnLTCG7.SetBounds(4, 188, 110, 24)
        Me.btnLTCG7.Text = "btnLTCG7"
        Me.TabPage4.Controls.Add(Me.btnLTCG7)
        Me.sprDeduct7.SetBounds(4, 216, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprDeduct7)
        Me.Panel50.SetBounds(4, 400, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel50)
        Me.Button48.SetBounds(208, 400, 110, 24)
        Me.Button48.Text = "Button48"
        Me.TabPage4.Controls.Add(Me.Button48)
        Me.FpSpread49.SetBounds(4, 444, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread49)
        Me.Panel51.SetBounds(4, 628, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel51)
        Me.Button49.SetBounds(208, 628, 110, 24)
        Me.Button49.Text = "Button49"
        Me.TabPage4.Controls.Add(Me.Button49)
        Me.FpSpread50.SetBounds(4, 672, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread50)
        Me.Panel52.SetBounds(4, 856, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel52)
        Me.Button50.SetBounds(208, 856, 110, 24)
        Me.Button50.Text = "Button50"
        Me.TabPage4.Controls.Add(Me.Button50)
        Me.FpSpread51.SetBounds(4, 900, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread51)
        Me.Panel53.SetBounds(4, 1084, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel53)
        Me.Button51.SetBounds(208, 1084, 110, 24)
        Me.Button51.Text = "Button51"
        Me.TabPage4.Controls.Add(Me.Button51)
        Me.FpSpread52.SetBounds(4, 1128, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread52)
        Me.pnlLTCG6.SetBounds(4, 1312, 200, 40)
        Me.TabPage4.Controls.Add(Me.pnlLTCG6)
        Me.Panel44.SetBounds(208, 1312, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel44)
        Me.Button37.SetBounds(412, 1312, 110, 24)
        Me.Button37.Text = "Button37"
        Me.TabPage4.Controls.Add(Me.Button37)
        Me.FpSpread38.SetBounds(4, 1356, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread38)
        Me.btnLTCG6.SetBounds(4, 1540, 110, 24)
        Me.btnLTCG6.Text = "btnLTCG6"
        Me.TabPage4.Controls.Add(Me.btnLTCG6)
        Me.sprDeduct6.SetBounds(4, 1568, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprDeduct6)
        Me.Panel45.SetBounds(4, 1752, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel45)
        Me.Button43.SetBounds(208, 1752, 110, 24)
        Me.Button43.Text = "Button43"
        Me.TabPage4.Controls.Add(Me.Button43)
        Me.FpSpread44.SetBounds(4, 1796, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread44)
        Me.Panel46.SetBounds(4, 1980, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel46)
        Me.Button44.SetBounds(208, 1980, 110, 24)
        Me.Button44.Text = "Button44"
        Me.TabPage4.Controls.Add(Me.Button44)
        Me.FpSpread45.SetBounds(4, 2024, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread45)
        Me.Panel47.SetBounds(4, 2208, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel47)
        Me.Button45.SetBounds(208, 2208, 110, 24)
        Me.Button45.Text = "Button45"
        Me.TabPage4.Controls.Add(Me.Button45)
        Me.FpSpread46.SetBounds(4, 2252, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread46)
        Me.Panel48.SetBounds(4, 2436, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel48)
        Me.Button46.SetBounds(208, 2436, 110, 24)
        Me.Button46.Text = "Button46"
        Me.TabPage4.Controls.Add(Me.Button46)
        Me.FpSpread47.SetBounds(4, 2480, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread47)
        Me.pnlLTCG52.SetBounds(4, 2664, 200, 40)
        Me.TabPage4.Controls.Add(Me.pnlLTCG52)
        Me.Panel14.SetBounds(208, 2664, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel14)
        Me.Button2.SetBounds(412, 2664, 110, 24)
        Me.Button2.Text = "Button2"
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.FpSpread2.SetBounds(4, 2708, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread2)
        Me.btnLTCG52.SetBounds(4, 2892, 110, 24)
        Me.btnLTCG52.Text = "btnLTCG52"
        Me.TabPage4.Controls.Add(Me.btnLTCG52)
        Me.sprDeduct52.SetBounds(4, 2920, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprDeduct52)
        Me.Panel15.SetBounds(4, 3104, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel15)
        Me.Button14.SetBounds(208, 3104, 110, 24)
        Me.Button14.Text = "Button14"
        Me.TabPage4.Controls.Add(Me.Button14)
        Me.FpSpread10.SetBounds(4, 3148, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread10)
        Me.Panel16.SetBounds(4, 3332, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel16)
        Me.Button15.SetBounds(208, 3332, 110, 24)
        Me.Button15.Text = "Button15"
        Me.TabPage4.Controls.Add(Me.Button15)
        Me.FpSpread11.SetBounds(4, 3376, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread11)
        Me.Panel17.SetBounds(4, 3560, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel17)
        Me.Button16.SetBounds(208, 3560, 110, 24)
        Me.Button16.Text = "Button16"
        Me.TabPage4.Controls.Add(Me.Button16)
        Me.FpSpread17.SetBounds(4, 3604, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread17)
        Me.Panel18.SetBounds(4, 3788, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel18)
        Me.Button32.SetBounds(208, 3788, 110, 24)
        Me.Button32.Text = "Button32"
        Me.TabPage4.Controls.Add(Me.Button32)
        Me.FpSpread33.SetBounds(4, 3832, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread33)
        Me.pnlLTCG51.SetBounds(4, 4016, 200, 40)
        Me.TabPage4.Controls.Add(Me.pnlLTCG51)
        Me.Panel34.SetBounds(208, 4016, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel34)
        Me.Button27.SetBounds(412, 4016, 110, 24)
        Me.Button27.Text = "Button27"
        Me.TabPage4.Controls.Add(Me.Button27)
        Me.FpSpread28.SetBounds(4, 4060, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread28)
        Me.btnLTCG51.SetBounds(4, 4244, 110, 24)
        Me.btnLTCG51.Text = "btnLTCG51"
        Me.TabPage4.Controls.Add(Me.btnLTCG51)
        Me.sprDeduct51.SetBounds(4, 4272, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprDeduct51)
        Me.Panel35.SetBounds(4, 4456, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel35)
        Me.Button33.SetBounds(208, 4456, 110, 24)
        Me.Button33.Text = "Button33"
        Me.TabPage4.Controls.Add(Me.Button33)
        Me.FpSpread34.SetBounds(4, 4500, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread34)
        Me.Panel36.SetBounds(4, 4684, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel36)
        Me.Button34.SetBounds(208, 4684, 110, 24)
        Me.Button34.Text = "Button34"
        Me.TabPage4.Controls.Add(Me.Button34)
        Me.FpSpread35.SetBounds(4, 4728, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread35)
        Me.Panel37.SetBounds(4, 4912, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel37)
        Me.Button35.SetBounds(208, 4912, 110, 24)
        Me.Button35.Text = "Button35"
        Me.TabPage4.Controls.Add(Me.Button35)
        Me.FpSpread36.SetBounds(4, 4956, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread36)
        Me.Panel38.SetBounds(4, 5140, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel38)
        Me.Button36.SetBounds(4, 4, 110, 24)
        Me.Button36.Text = "Button36"
        Me.TabPage5.Controls.Add(Me.Button36)
        Me.FpSpread37.SetBounds(4, 32, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread37)
        Me.pnlLTCG4.SetBounds(4, 216, 200, 40)
        Me.TabPage5.Controls.Add(Me.pnlLTCG4)
        Me.Panel29.SetBounds(208, 216, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel29)
        Me.Button22.SetBounds(412, 216, 110, 24)
        Me.Button22.Text = "Button22"
        Me.TabPage5.Controls.Add(Me.Button22)
        Me.FpSpread23.SetBounds(4, 260, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread23)
        Me.btnLTCG4.SetBounds(4, 444, 110, 24)
        Me.btnLTCG4.Text = "btnLTCG4"
        Me.TabPage5.Controls.Add(Me.btnLTCG4)
        Me.sprDeduct4.SetBounds(4, 472, 1150, 180)
        Me.TabPage5.Controls.Add(Me.sprDeduct4)
        Me.Panel30.SetBounds(4, 656, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel30)
        Me.Button28.SetBounds(208, 656, 110, 24)
        Me.Button28.Text = "Button28"
        Me.TabPage5.Controls.Add(Me.Button28)
        Me.FpSpread29.SetBounds(4, 700, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread29)
        Me.Panel31.SetBounds(4, 884, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel31)
        Me.Button29.SetBounds(208, 884, 110, 24)
        Me.Button29.Text = "Button29"
        Me.TabPage5.Controls.Add(Me.Button29)
        Me.FpSpread30.SetBounds(4, 928, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread30)
        Me.Panel32.SetBounds(4, 1112, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel32)
        Me.Button30.SetBounds(208, 1112, 110, 24)
        Me.Button30.Text = "Button30"
        Me.TabPage5.Controls.Add(Me.Button30)
        Me.FpSpread31.SetBounds(4, 1156, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread31)
        Me.Panel33.SetBounds(4, 1340, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel33)
        Me.Button31.SetBounds(208, 1340, 110, 24)
        Me.Button31.Text = "Button31"
        Me.TabPage5.Controls.Add(Me.Button31)
        Me.FpSpread32.SetBounds(4, 1384, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread32)
        Me.pnlLTCG32.SetBounds(4, 1568, 200, 40)
        Me.TabPage5.Controls.Add(Me.pnlLTCG32)
        Me.Panel24.SetBounds(208, 1568, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel24)
        Me.Button17.SetBounds(412, 1568, 110, 24)
        Me.Button17.Text = "Button17"
        Me.TabPage5.Controls.Add(Me.Button17)
        Me.FpSpread18.SetBounds(4, 1612, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread18)
        Me.btnLTCG32.SetBounds(4, 1796, 110, 24)
        Me.btnLTCG32.Text = "btnLTCG32"
        Me.TabPage5.Controls.Add(Me.btnLTCG32)
        Me.sprDeduct32.SetBounds(4, 1824, 1150, 180)
        Me.TabPage5.Controls.Add(Me.sprDeduct32)
        Me.Panel25.SetBounds(4, 2008, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel25)
        Me.Button23.SetBounds(208, 2008, 110, 24)
        Me.Button23.Text = "Button23"
        Me.TabPage5.Controls.Add(Me.Button23)
        Me.FpSpread24.SetBounds(4, 2052, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread24)
        Me.Panel26.SetBounds(4, 2236, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel26)
        Me.Button24.SetBounds(208, 2236, 110, 24)
        Me.Button24.Text = "Button24"
        Me.TabPage5.Controls.Add(Me.Button24)
        Me.FpSpread25.SetBounds(4, 2280, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread25)
        Me.Panel27.SetBounds(4, 2464, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel27)
        Me.Button25.SetBounds(208, 2464, 110, 24)
        Me.Button25.Text = "Button25"
        Me.TabPage5.Controls.Add(Me.Button25)
        Me.FpSpread26.SetBounds(4, 2508, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread26)
        Me.Panel28.SetBounds(4, 2692, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel28)
        Me.Button26.SetBounds(208, 2692, 110, 24)
        Me.Button26.Text = "Button26"
        Me.TabPage5.Controls.Add(Me.Button26)
        Me.FpSpread27.SetBounds(4, 2736, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread27)
        Me.pnlLTCG31.SetBounds(4, 2920, 200, 40)
        Me.TabPage5.Controls.Add(Me.pnlLTCG31)
        Me.Panel19.SetBounds(208, 2920, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel19)
        Me.Button12.SetBounds(412, 2920, 110, 24)
        Me.Button12.Text = "Button12"
        Me.TabPage5.Controls.Add(Me.Button12)
        Me.FpSpread4.SetBounds(4, 2964, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread4)
        Me.btnLTCG31.SetBounds(4, 3148, 110, 24)
        Me.btnLTCG31.Text = "btnLTCG31"
        Me.TabPage5.Controls.Add(Me.btnLTCG31)
        Me.sprDeduct31.SetBounds(4, 3176, 1150, 180)
        Me.TabPage5.Controls.Add(Me.sprDeduct31)
        Me.Panel20.SetBounds(4, 3360, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel20)
        Me.Button18.SetBounds(208, 3360, 110, 24)
        Me.Button18.Text = "Button18"
        Me.TabPage5.Controls.Add(Me.Button18)
        Me.FpSpread19.SetBounds(4, 3404, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread19)
        Me.Panel21.SetBounds(4, 3588, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel21)
        Me.Button19.SetBounds(208, 3588, 110, 24)
        Me.Button19.Text = "Button19"
        Me.TabPage5.Controls.Add(Me.Button19)
        Me.FpSpread20.SetBounds(4, 3632, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread20)
        Me.Panel22.SetBounds(4, 3816, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel22)
        Me.Button20.SetBounds(208, 3816, 110, 24)
        Me.Button20.Text = "Button20"
        Me.TabPage5.Controls.Add(Me.Button20)
        Me.FpSpread21.SetBounds(4, 3860, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread21)
        Me.Panel23.SetBounds(4, 4044, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel23)
        Me.Button21.SetBounds(208, 4044, 110, 24)
        Me.Button21.Text = "Button21"
        Me.TabPage5.Controls.Add(Me.Button21)
        Me.FpSpread22.SetBounds(4, 4088, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread22)
        Me.pnlLTCG2.SetBounds(4, 4272, 200, 40)
        Me.TabPage5.Controls.Add(Me.pnlLTCG2)
        Me.Panel4.SetBounds(208, 4272, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel4)
        Me.Button1.SetBounds(412, 4272, 110, 24)
        Me.Button1.Text = "Button1"
        Me.TabPage5.Controls.Add(Me.Button1)
        Me.FpSpread3.SetBounds(4, 4316, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread3)
        Me.btnLTCG2.SetBounds(4, 4500, 110, 24)
        Me.btnLTCG2.Text = "btnLTCG2"
        Me.TabPage5.Controls.Add(Me.btnLTCG2)
        Me.sprDeduct2.SetBounds(4, 4528, 1150, 180)
        Me.TabPage5.Controls.Add(Me.sprDeduct2)
        Me.Panel5.SetBounds(4, 4712, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.Button3.SetBounds(208, 4712, 110, 24)
        Me.Button3.Text = "Button3"
        Me.TabPage5.Controls.Add(Me.Button3)
        Me.FpSpread5.SetBounds(4, 4756, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread5)
        Me.Panel6.SetBounds(4, 4940, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel6)
        Me.Button4.SetBounds(208, 4940, 110, 24)
        Me.Button4.Text = "Button4"
        Me.TabPage5.Controls.Add(Me.Button4)
        Me.FpSpread6.SetBounds(4, 4, 1150, 180)
        Me.TabPage6.Controls.Add(Me.FpSpread6)
        Me.Panel7.SetBounds(4, 188, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel7)
        Me.Button5.SetBounds(208, 188, 110, 24)
        Me.Button5.Text = "Button5"
        Me.TabPage6.Controls.Add(Me.Button5)
        Me.FpSpread7.SetBounds(4, 232, 1150, 180)
        Me.TabPage6.Controls.Add(Me.FpSpread7)
        Me.Panel13.SetBounds(4, 416, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel13)
        Me.Button11.SetBounds(208, 416, 110, 24)
        Me.Button11.Text = "Button11"
        Me.TabPage6.Controls.Add(Me.Button11)
        Me.FpSpread8.SetBounds(4, 460, 1150, 180)
        Me.TabPage6.Controls.Add(Me.FpSpread8)
        Me.Label77.SetBounds(4, 644, 150, 20)
        Me.Label77.Text = "Label77"
        Me.TabPage6.Controls.Add(Me.Label77)
        Me.pnlLTCG1.SetBounds(158, 644, 200, 40)
        Me.TabPage6.Controls.Add(Me.pnlLTCG1)
        Me.Panel12.SetBounds(362, 644, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel12)
        Me.Button10.SetBounds(566, 644, 110, 24)
        Me.Button10.Text = "Button10"
        Me.TabPage6.Controls.Add(Me.Button10)
        Me.FpSpread16.SetBounds(4, 688, 1150, 180)
        Me.TabPage6.Controls.Add(Me.FpSpread16)
        Me.btnLTCG1.SetBounds(4, 872, 110, 24)
        Me.btnLTCG1.Text = "btnLTCG1"
        Me.TabPage6.Controls.Add(Me.btnLTCG1)
        Me.sprDeduct1.SetBounds(4, 900, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprDeduct1)
        Me.Panel11.SetBounds(4, 1084, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel11)
        Me.Button9.SetBounds(208, 1084, 110, 24)
        Me.Button9.Text = "Button9"
        Me.TabPage6.Controls.Add(Me.Button9)
        Me.FpSpread15.SetBounds(4, 1128, 1150, 180)
        Me.TabPage6.Controls.Add(Me.FpSpread15)
        Me.Panel8.SetBounds(4, 1312, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel8)
        Me.Button6.SetBounds(208, 1312, 110, 24)
        Me.Button6.Text = "Button6"
        Me.TabPage6.Controls.Add(Me.Button6)
        Me.FpSpread12.SetBounds(4, 1356, 1150, 180)
        Me.TabPage6.Controls.Add(Me.FpSpread12)
        Me.Panel9.SetBounds(4, 1540, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel9)
        Me.Button7.SetBounds(208, 1540, 110, 24)
        Me.Button7.Text = "Button7"
        Me.TabPage6.Controls.Add(Me.Button7)
        Me.FpSpread13.SetBounds(4, 1584, 1150, 180)
        Me.TabPage6.Controls.Add(Me.FpSpread13)
        Me.Panel10.SetBounds(4, 1768, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel10)
        Me.Button8.SetBounds(208, 1768, 110, 24)
        Me.Button8.Text = "Button8"
        Me.TabPage6.Controls.Add(Me.Button8)
        Me.FpSpread14.SetBounds(4, 1812, 1150, 180)
        Me.TabPage6.Controls.Add(Me.FpSpread14)
        Me.sprSetOffCY.SetBounds(4, 1996, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprSetOffCY)
        Me.Label108.SetBounds(4, 2180, 150, 20)
        Me.Label108.Text = "Label108"
        Me.TabPage6.Controls.Add(Me.Label108)
        Me.txtTotalCG.SetBounds(158, 2180, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtTotalCG)
        Me.Label96.SetBounds(282, 2180, 150, 20)
        Me.Label96.Text = "Label96"
        Me.TabPage6.Controls.Add(Me.Label96)
        Me.Label79.SetBounds(436, 2180, 150, 20)
        Me.Label79.Text = "Label79"
        Me.TabPage6.Controls.Add(Me.Label79)
        Me.txtDeductPAN.SetBounds(590, 2180, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtDeductPAN)
        Me.txtTotalDeductClaim.SetBounds(714, 2180, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtTotalDeductClaim)
        Me.Label143.SetBounds(838, 2180, 150, 20)
        Me.Label143.Text = "Label143"
        Me.TabPage6.Controls.Add(Me.Label143)
        Me.Label78.SetBounds(992, 2180, 150, 20)
        Me.Label78.Text = "Label78"
        Me.TabPage6.Controls.Add(Me.Label78)
        Me.sprCGDeduct.SetBounds(4, 2204, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprCGDeduct)
        Me.txtOtherSourceIncome.SetBounds(4, 2388, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtOtherSourceIncome)
        Me.txtBalanceOtherSources.SetBounds(128, 2388, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtBalanceOtherSources)
        Me.txtBalanceRaceHorseIncome.SetBounds(252, 2388, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtBalanceRaceHorseIncome)
        Me.Label67.SetBounds(376, 2388, 150, 20)
        Me.Label67.Text = "Label67"
        Me.TabPage6.Controls.Add(Me.Label67)
        Me.txtDeductionSec57RaceHorse.SetBounds(530, 2388, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtDeductionSec57RaceHorse)
        Me.txtIncChrgAtSpecialRate.SetBounds(654, 2388, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtIncChrgAtSpecialRate)
        Me.txtReceiptRaceHorse.SetBounds(778, 2388, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtReceiptRaceHorse)
        Me.txtOtherIncomeOthSource.SetBounds(902, 2388, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtOtherIncomeOthSource)
        Me.Label161.SetBounds(4, 2412, 150, 20)
        Me.Label161.Text = "Label161"
        Me.TabPage6.Controls.Add(Me.Label161)
        Me.txtOthIncomeUndXIIA.SetBounds(158, 2412, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtOthIncomeUndXIIA)
        Me.Label160.SetBounds(282, 2412, 150, 20)
        Me.Label160.Text = "Label160"
        Me.TabPage6.Controls.Add(Me.Label160)
        Me.Label144.SetBounds(436, 2412, 150, 20)
        Me.Label144.Text = "Label144"
        Me.TabPage6.Controls.Add(Me.Label144)
        Me.Label159.SetBounds(590, 2412, 150, 20)
        Me.Label159.Text = "Label159"
        Me.TabPage6.Controls.Add(Me.Label159)
        Me.txtWinningFromLotteries.SetBounds(744, 2412, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtWinningFromLotteries)
        Me.Label158.SetBounds(868, 2412, 150, 20)
        Me.Label158.Text = "Label158"
        Me.TabPage6.Controls.Add(Me.Label158)
        Me.Label236.SetBounds(4, 2436, 150, 20)
        Me.Label236.Text = "Label236"
        Me.TabPage6.Controls.Add(Me.Label236)
        Me.Label157.SetBounds(158, 2436, 150, 20)
        Me.Label157.Text = "Label157"
        Me.TabPage6.Controls.Add(Me.Label157)
        Me.txtDividendsIncome.SetBounds(312, 2436, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtDividendsIncome)
        Me.Label156.SetBounds(436, 2436, 150, 20)
        Me.Label156.Text = "Label156"
        Me.TabPage6.Controls.Add(Me.Label156)
        Me.Label235.SetBounds(590, 2436, 150, 20)
        Me.Label235.Text = "Label235"
        Me.TabPage6.Controls.Add(Me.Label235)
        Me.Label145.SetBounds(744, 2436, 150, 20)
        Me.Label145.Text = "Label145"
        Me.TabPage6.Controls.Add(Me.Label145)
        Me.Label234.SetBounds(898, 2436, 150, 20)
        Me.Label234.Text = "Label234"
        Me.TabPage6.Controls.Add(Me.Label234)
        Me.Label233.SetBounds(4, 2460, 150, 20)
        Me.Label233.Text = "Label233"
        Me.TabPage6.Controls.Add(Me.Label233)
        Me.Label232.SetBounds(158, 2460, 150, 20)
        Me.Label232.Text = "Label232"
        Me.TabPage6.Controls.Add(Me.Label232)
        Me.txtInterestIncome.SetBounds(312, 2460, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtInterestIncome)
        Me.txtRentalIncome.SetBounds(4, 4, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtRentalIncome)
        Me.txtOtherGrossIncome.SetBounds(128, 4, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtOtherGrossIncome)
        Me.Label175.SetBounds(252, 4, 150, 20)
        Me.Label175.Text = "Label175"
        Me.TabPage7.Controls.Add(Me.Label175)
        Me.Label150.SetBounds(406, 4, 150, 20)
        Me.Label150.Text = "Label150"
        Me.TabPage7.Controls.Add(Me.Label150)
        Me.sprOSOther.SetBounds(4, 28, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprOSOther)
        Me.txtIncomeFrmOthSrc.SetBounds(4, 212, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtIncomeFrmOthSrc)
        Me.txtTotalOtherSourcesIncome.SetBounds(128, 212, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalOtherSourcesIncome)
        Me.txtTotalSec57.SetBounds(252, 212, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalSec57)
        Me.txtDepreciationSec57.SetBounds(376, 212, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDepreciationSec57)
        Me.txtExpensesSec57.SetBounds(500, 212, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtExpensesSec57)
        Me.Label148.SetBounds(624, 212, 150, 20)
        Me.Label148.Text = "Label148"
        Me.TabPage7.Controls.Add(Me.Label148)
        Me.Label149.SetBounds(778, 212, 150, 20)
        Me.Label149.Text = "Label149"
        Me.TabPage7.Controls.Add(Me.Label149)
        Me.Label153.SetBounds(932, 212, 150, 20)
        Me.Label153.Text = "Label153"
        Me.TabPage7.Controls.Add(Me.Label153)
        Me.Label154.SetBounds(4, 236, 150, 20)
        Me.Label154.Text = "Label154"
        Me.TabPage7.Controls.Add(Me.Label154)
        Me.Label152.SetBounds(158, 236, 150, 20)
        Me.Label152.Text = "Label152"
        Me.TabPage7.Controls.Add(Me.Label152)
        Me.Label151.SetBounds(312, 236, 150, 20)
        Me.Label151.Text = "Label151"
        Me.TabPage7.Controls.Add(Me.Label151)
        Me.Label147.SetBounds(466, 236, 150, 20)
        Me.Label147.Text = "Label147"
        Me.TabPage7.Controls.Add(Me.Label147)
        Me.Label146.SetBounds(620, 236, 150, 20)
        Me.Label146.Text = "Label146"
        Me.TabPage7.Controls.Add(Me.Label146)
        Me.sprCurrYearSetoff.SetBounds(4, 260, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprCurrYearSetoff)
        Me.Label68.SetBounds(4, 444, 150, 20)
        Me.Label68.Text = "Label68"
        Me.TabPage7.Controls.Add(Me.Label68)
        Me.Label69.SetBounds(158, 444, 150, 20)
        Me.Label69.Text = "Label69"
        Me.TabPage7.Controls.Add(Me.Label69)
        Me.txtTotalDeduction.SetBounds(312, 444, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalDeduction)
        Me.Label180.SetBounds(436, 444, 150, 20)
        Me.Label180.Text = "Label180"
        Me.TabPage7.Controls.Add(Me.Label180)
        Me.Label176.SetBounds(590, 444, 150, 20)
        Me.Label176.Text = "Label176"
        Me.TabPage7.Controls.Add(Me.Label176)
        Me.sprBfCfLosses.SetBounds(4, 468, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprBfCfLosses)
        Me.sprDeduction.SetBounds(4, 652, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprDeduction)
        Me.Label173.SetBounds(4, 836, 150, 20)
        Me.Label173.Text = "Label173"
        Me.TabPage7.Controls.Add(Me.Label173)
        Me.txtTotalElgDonation.SetBounds(158, 836, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalElgDonation)
        Me.Label70.SetBounds(282, 836, 150, 20)
        Me.Label70.Text = "Label70"
        Me.TabPage7.Controls.Add(Me.Label70)
        Me.txtElgAmtTotal80GD.SetBounds(436, 836, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtElgAmtTotal80GD)
        Me.txtElgAmtTotal80GA.SetBounds(560, 836, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtElgAmtTotal80GA)
        Me.txtElgAmtTotal80GC.SetBounds(684, 836, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtElgAmtTotal80GC)
        Me.txtTotalDonations.SetBounds(808, 836, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalDonations)
        Me.txtElgAmtTotal80GB.SetBounds(932, 836, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtElgAmtTotal80GB)
        Me.txtTotal80GD.SetBounds(4, 860, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotal80GD)
        Me.spr80GA.SetBounds(4, 884, 1150, 180)
        Me.TabPage7.Controls.Add(Me.spr80GA)
        Me.txtTotal80GC.SetBounds(4, 1068, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotal80GC)
        Me.Label181.SetBounds(128, 1068, 150, 20)
        Me.Label181.Text = "Label181"
        Me.TabPage7.Controls.Add(Me.Label181)
        Me.spr80GD.SetBounds(4, 1092, 1150, 180)
        Me.TabPage7.Controls.Add(Me.spr80GD)
        Me.txtTotal80GA.SetBounds(4, 1276, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotal80GA)
        Me.spr80GC.SetBounds(4, 1300, 1150, 180)
        Me.TabPage7.Controls.Add(Me.spr80GC)
        Me.Label185.SetBounds(4, 4, 150, 20)
        Me.Label185.Text = "Label185"
        Me.TabPage8.Controls.Add(Me.Label185)
        Me.spr80GB.SetBounds(4, 28, 1150, 180)
        Me.TabPage8.Controls.Add(Me.spr80GB)
        Me.Label184.SetBounds(4, 212, 150, 20)
        Me.Label184.Text = "Label184"
        Me.TabPage8.Controls.Add(Me.Label184)
        Me.txtTotal80GB.SetBounds(158, 212, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotal80GB)
        Me.Label183.SetBounds(282, 212, 150, 20)
        Me.Label183.Text = "Label183"
        Me.TabPage8.Controls.Add(Me.Label183)
        Me.Label182.SetBounds(436, 212, 150, 20)
        Me.Label182.Text = "Label182"
        Me.TabPage8.Controls.Add(Me.Label182)
        Me.txtISchEITotal.SetBounds(590, 212, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtISchEITotal)
        Me.Label73.SetBounds(714, 212, 150, 20)
        Me.Label73.Text = "Label73"
        Me.TabPage8.Controls.Add(Me.Label73)
        Me.txtOtherExemptIncome.SetBounds(868, 212, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtOtherExemptIncome)
        Me.Label72.SetBounds(992, 212, 150, 20)
        Me.Label72.Text = "Label72"
        Me.TabPage8.Controls.Add(Me.Label72)
        Me.txtLTCGExmptIncome.SetBounds(4, 236, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtLTCGExmptIncome)
        Me.sprMinorIncome.SetBounds(4, 260, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprMinorIncome)
        Me.txtDividendExmptIncome.SetBounds(4, 444, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtDividendExmptIncome)
        Me.Label71.SetBounds(128, 444, 150, 20)
        Me.Label71.Text = "Label71"
        Me.TabPage8.Controls.Add(Me.Label71)
        Me.txtInterestExmptIncome.SetBounds(282, 444, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtInterestExmptIncome)
        Me.Label194.SetBounds(406, 444, 150, 20)
        Me.Label194.Text = "Label194"
        Me.TabPage8.Controls.Add(Me.Label194)
        Me.Label193.SetBounds(560, 444, 150, 20)
        Me.Label193.Text = "Label193"
        Me.TabPage8.Controls.Add(Me.Label193)
        Me.Label186.SetBounds(714, 444, 150, 20)
        Me.Label186.Text = "Label186"
        Me.TabPage8.Controls.Add(Me.Label186)
        Me.Label187.SetBounds(868, 444, 150, 20)
        Me.Label187.Text = "Label187"
        Me.TabPage8.Controls.Add(Me.Label187)
        Me.Label188.SetBounds(4, 468, 150, 20)
        Me.Label188.Text = "Label188"
        Me.TabPage8.Controls.Add(Me.Label188)
        Me.txtTotalTCS.SetBounds(158, 468, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalTCS)
        Me.Label172.SetBounds(282, 468, 150, 20)
        Me.Label172.Text = "Label172"
        Me.TabPage8.Controls.Add(Me.Label172)
        Me.Label171.SetBounds(436, 468, 150, 20)
        Me.Label171.Text = "Label171"
        Me.TabPage8.Controls.Add(Me.Label171)
        Me.txtTotalAdvanceTax.SetBounds(590, 468, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalAdvanceTax)
        Me.Label109.SetBounds(714, 468, 150, 20)
        Me.Label109.Text = "Label109"
        Me.TabPage8.Controls.Add(Me.Label109)
        Me.txtTDS16A.SetBounds(868, 468, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTDS16A)
        Me.Label196.SetBounds(992, 468, 150, 20)
        Me.Label196.Text = "Label196"
        Me.TabPage8.Controls.Add(Me.Label196)
        Me.Label76.SetBounds(4, 492, 150, 20)
        Me.Label76.Text = "Label76"
        Me.TabPage8.Controls.Add(Me.Label76)
        Me.txtIncChargableSal.SetBounds(158, 492, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtIncChargableSal)
        Me.sprTDS16A.SetBounds(4, 516, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprTDS16A)
        Me.txtTotalTDS16.SetBounds(4, 700, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalTDS16)
        Me.Label75.SetBounds(128, 700, 150, 20)
        Me.Label75.Text = "Label75"
        Me.TabPage8.Controls.Add(Me.Label75)
        Me.Label195.SetBounds(282, 700, 150, 20)
        Me.Label195.Text = "Label195"
        Me.TabPage8.Controls.Add(Me.Label195)
        Me.Label74.SetBounds(436, 700, 150, 20)
        Me.Label74.Text = "Label74"
        Me.TabPage8.Controls.Add(Me.Label74)
        Me.sprTDS16.SetBounds(4, 724, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprTDS16)
        Me.sprAdvanceTax.SetBounds(4, 908, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprAdvanceTax)
        Me.cboTR.SetBounds(4, 1092, 150, 21)
        Me.TabPage8.Controls.Add(Me.cboTR)
        Me.Label115.SetBounds(158, 1092, 150, 20)
        Me.Label115.Text = "Label115"
        Me.TabPage8.Controls.Add(Me.Label115)
        Me.Label219.SetBounds(312, 1092, 150, 20)
        Me.Label219.Text = "Label219"
        Me.TabPage8.Controls.Add(Me.Label219)
        Me.txtTotalTaxRefund.SetBounds(466, 1092, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalTaxRefund)
        Me.Label221.SetBounds(590, 1092, 150, 20)
        Me.Label221.Text = "Label221"
        Me.TabPage8.Controls.Add(Me.Label221)
        Me.Label218.SetBounds(744, 1092, 150, 20)
        Me.Label218.Text = "Label218"
        Me.TabPage8.Controls.Add(Me.Label218)
        Me.txtTxReliefUS90A.SetBounds(898, 1092, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTxReliefUS90A)
        Me.txtTotTaxOnFSI.SetBounds(1022, 1092, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotTaxOnFSI)
        Me.Label114.SetBounds(4, 1117, 150, 20)
        Me.Label114.Text = "Label114"
        Me.TabPage8.Controls.Add(Me.Label114)
        Me.txtTotIncDTANotAppl.SetBounds(158, 1117, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotIncDTANotAppl)
        Me.Label3.SetBounds(282, 1117, 150, 20)
        Me.Label3.Text = "Label3"
        Me.TabPage8.Controls.Add(Me.Label3)
        Me.txtTotIncDTAAppl.SetBounds(436, 1117, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotIncDTAAppl)
        Me.sprITR2SchdTR.SetBounds(4, 4, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprITR2SchdTR)
        Me.Label200.SetBounds(4, 188, 150, 20)
        Me.Label200.Text = "Label200"
        Me.TabPage9.Controls.Add(Me.Label200)
        Me.Label198.SetBounds(158, 188, 150, 20)
        Me.Label198.Text = "Label198"
        Me.TabPage9.Controls.Add(Me.Label198)
        Me.sprITR2SchFAF.SetBounds(4, 212, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprITR2SchFAF)
        Me.sprITR2SchFAE.SetBounds(4, 396, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprITR2SchFAE)
        Me.sprITR2SchFAD.SetBounds(4, 580, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprITR2SchFAD)
        Me.sprITR2SchFAC.SetBounds(4, 764, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprITR2SchFAC)
        Me.sprITR2SchFAB.SetBounds(4, 948, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprITR2SchFAB)
        Me.sprSchITR2FAA.SetBounds(4, 1132, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprSchITR2FAA)
        Me.Label121.SetBounds(4, 1316, 150, 20)
        Me.Label121.Text = "Label121"
        Me.TabPage9.Controls.Add(Me.Label121)
        Me.Label120.SetBounds(158, 1316, 150, 20)
        Me.Label120.Text = "Label120"
        Me.TabPage9.Controls.Add(Me.Label120)
        Me.Label119.SetBounds(312, 1316, 150, 20)
        Me.Label119.Text = "Label119"
        Me.TabPage9.Controls.Add(Me.Label119)
        Me.Label118.SetBounds(466, 1316, 150, 20)
        Me.Label118.Text = "Label118"
        Me.TabPage9.Controls.Add(Me.Label118)
        Me.Label117.SetBounds(620, 1316, 150, 20)
        Me.Label117.Text = "Label117"
        Me.TabPage9.Controls.Add(Me.Label117)
        Me.Label116.SetBounds(774, 1316, 150, 20)
        Me.Label116.Text = "Label116"
        Me.TabPage9.Controls.Add(Me.Label116)
        Me.Label113.SetBounds(928, 1316, 150, 20)
        Me.Label113.Text = "Label113"
        Me.TabPage9.Controls.Add(Me.Label113)
        Me.Label132.SetBounds(4, 1340, 150, 20)
        Me.Label132.Text = "Label132"
        Me.TabPage9.Controls.Add(Me.Label132)
        Me.Label128.SetBounds(158, 1340, 150, 20)
        Me.Label128.Text = "Label128"
        Me.TabPage9.Controls.Add(Me.Label128)
        Me.cboSch5A.SetBounds(312, 1340, 150, 21)
        Me.TabPage9.Controls.Add(Me.cboSch5A)
        Me.Label124.SetBounds(466, 1340, 150, 20)
        Me.Label124.Text = "Label124"
        Me.TabPage9.Controls.Add(Me.Label124)
        Me.Label220.SetBounds(620, 1340, 150, 20)
        Me.Label220.Text = "Label220"
        Me.TabPage9.Controls.Add(Me.Label220)
        Me.sprITR2Sch5A.SetBounds(4, 1365, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprITR2Sch5A)
        Me.Label125.SetBounds(4, 1549, 150, 20)
        Me.Label125.Text = "Label125"
        Me.TabPage9.Controls.Add(Me.Label125)
        Me.Label197.SetBounds(158, 1549, 150, 20)
        Me.Label197.Text = "Label197"
        Me.TabPage9.Controls.Add(Me.Label197)
        Me.sprSCHAMT.SetBounds(4, 1573, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprSCHAMT)
        Me.Label199.SetBounds(4, 1757, 150, 20)
        Me.Label199.Text = "Label199"
        Me.TabPage9.Controls.Add(Me.Label199)
        Me.spr80ICIE.SetBounds(4, 1781, 1150, 180)
        Me.TabPage9.Controls.Add(Me.spr80ICIE)
        Me.Label202.SetBounds(4, 1965, 150, 20)
        Me.Label202.Text = "Label202"
        Me.TabPage9.Controls.Add(Me.Label202)
        Me.Label204.SetBounds(158, 1965, 150, 20)
        Me.Label204.Text = "Label204"
        Me.TabPage9.Controls.Add(Me.Label204)
        Me.Label205.SetBounds(312, 1965, 150, 20)
        Me.Label205.Text = "Label205"
        Me.TabPage9.Controls.Add(Me.Label205)
        Me.cboSec44AAYesNo.SetBounds(4, 4, 150, 21)
        Me.TabPage10.Controls.Add(Me.cboSec44AAYesNo)
        Me.Label206.SetBounds(158, 4, 150, 20)
        Me.Label206.Text = "Label206"
        Me.TabPage10.Controls.Add(Me.Label206)
        Me.Label208.SetBounds(312, 4, 150, 20)
        Me.Label208.Text = "Label208"
        Me.TabPage10.Controls.Add(Me.Label208)
        Me.cboSec44ABabYesNo.SetBounds(466, 4, 150, 21)
        Me.TabPage10.Controls.Add(Me.cboSec44ABabYesNo)
        Me.Label207.SetBounds(620, 4, 150, 20)
        Me.Label207.Text = "Label207"
        Me.TabPage10.Controls.Add(Me.Label207)
        Me.mskFurnishingDate.SetBounds(774, 4, 120, 20)
        Me.TabPage10.Controls.Add(Me.mskFurnishingDate)
        Me.Label210.SetBounds(898, 4, 150, 20)
        Me.Label210.Text = "Label210"
        Me.TabPage10.Controls.Add(Me.Label210)
        Me.cboAccountant.SetBounds(4, 29, 150, 21)
        Me.TabPage10.Controls.Add(Me.cboAccountant)
        Me.Label215.SetBounds(158, 29, 150, 20)
        Me.Label215.Text = "Label215"
        Me.TabPage10.Controls.Add(Me.Label215)
        Me.Label214.SetBounds(312, 29, 150, 20)
        Me.Label214.Text = "Label214"
        Me.TabPage10.Controls.Add(Me.Label214)
        Me.Label213.SetBounds(466, 29, 150, 20)
        Me.Label213.Text = "Label213"
        Me.TabPage10.Controls.Add(Me.Label213)
        Me.Label212.SetBounds(620, 29, 150, 20)
        Me.Label212.Text = "Label212"
        Me.TabPage10.Controls.Add(Me.Label212)
        Me.Label211.SetBounds(774, 29, 150, 20)
        Me.Label211.Text = "Label211"
        Me.TabPage10.Controls.Add(Me.Label211)
        Me.mskDateofAuditReport1.SetBounds(928, 29, 120, 20)
        Me.TabPage10.Controls.Add(Me.mskDateofAuditReport1)
        Me.mskAuditorPAN.SetBounds(4, 54, 120, 20)
        Me.TabPage10.Controls.Add(Me.mskAuditorPAN)
        Me.txtAuditorNameProprietorshipFirm.SetBounds(128, 54, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtAuditorNameProprietorshipFirm)
        Me.txtAuditorMembershipNo.SetBounds(252, 54, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtAuditorMembershipNo)
        Me.cbo92E.SetBounds(376, 54, 150, 21)
        Me.TabPage10.Controls.Add(Me.cbo92E)
        Me.Label216.SetBounds(530, 54, 150, 20)
        Me.Label216.Text = "Label216"
        Me.TabPage10.Controls.Add(Me.Label216)
        Me.sprAuditSec.SetBounds(4, 79, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprAuditSec)
        Me.sprBusinessActivity.SetBounds(4, 263, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprBusinessActivity)
        Me.Label223.SetBounds(4, 447, 150, 20)
        Me.Label223.Text = "Label223"
        Me.TabPage10.Controls.Add(Me.Label223)
        Me.Label217.SetBounds(158, 447, 150, 20)
        Me.Label217.Text = "Label217"
        Me.TabPage10.Controls.Add(Me.Label217)
        Me.sprBalanceSheet.SetBounds(4, 471, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprBalanceSheet)
        Me.lblBS.SetBounds(4, 655, 150, 20)
        Me.lblBS.Text = "lblBS"
        Me.TabPage10.Controls.Add(Me.lblBS)
        Me.lblPL.SetBounds(158, 655, 150, 20)
        Me.lblPL.Text = "lblPL"
        Me.TabPage10.Controls.Add(Me.lblPL)
        Me.Label237.SetBounds(312, 655, 150, 20)
        Me.Label237.Text = "Label237"
        Me.TabPage10.Controls.Add(Me.Label237)
        Me.sprOI.SetBounds(4, 679, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprOI)
        Me.Label239.SetBounds(4, 863, 150, 20)
        Me.Label239.Text = "Label239"
        Me.TabPage10.Controls.Add(Me.Label239)
        Me.sprGoodsTraded.SetBounds(4, 887, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprGoodsTraded)
        Me.Label241.SetBounds(4, 1071, 150, 20)
        Me.Label241.Text = "Label241"
        Me.TabPage10.Controls.Add(Me.Label241)
        Me.Label242.SetBounds(158, 1071, 150, 20)
        Me.Label242.Text = "Label242"
        Me.TabPage10.Controls.Add(Me.Label242)
        Me.sprRawmaterial.SetBounds(4, 1095, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprRawmaterial)
        Me.Label243.SetBounds(4, 1279, 150, 20)
        Me.Label243.Text = "Label243"
        Me.TabPage10.Controls.Add(Me.Label243)
        Me.sprFinishedProduct.SetBounds(4, 1303, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprFinishedProduct)
        Me.Label244.SetBounds(4, 1487, 150, 20)
        Me.Label244.Text = "Label244"
        Me.TabPage10.Controls.Add(Me.Label244)
        Me.Label61.SetBounds(158, 1487, 150, 20)
        Me.Label61.Text = "Label61"
        Me.TabPage10.Controls.Add(Me.Label61)
        Me.Label59.SetBounds(312, 1487, 150, 20)
        Me.Label59.Text = "Label59"
        Me.TabPage10.Controls.Add(Me.Label59)
        Me.Label60.SetBounds(466, 1487, 150, 20)
        Me.Label60.Text = "Label60"
        Me.TabPage10.Controls.Add(Me.Label60)
        Me.Label58.SetBounds(620, 1487, 150, 20)
        Me.Label58.Text = "Label58"
        Me.TabPage10.Controls.Add(Me.Label58)
        Me.Label57.SetBounds(774, 1487, 150, 20)
        Me.Label57.Text = "Label57"
        Me.TabPage10.Controls.Add(Me.Label57)
        Me.Label245.SetBounds(928, 1487, 150, 20)
        Me.Label245.Text = "Label245"
        Me.TabPage10.Controls.Add(Me.Label245)
        Me.Label247.SetBounds(4, 1511, 150, 20)
        Me.Label247.Text = "Label247"
        Me.TabPage10.Controls.Add(Me.Label247)
        Me.Label246.SetBounds(158, 1511, 150, 20)
        Me.Label246.Text = "Label246"
        Me.TabPage10.Controls.Add(Me.Label246)
        Me.Label248.SetBounds(312, 1511, 150, 20)
        Me.Label248.Text = "Label248"
        Me.TabPage10.Controls.Add(Me.Label248)
        Me.txtBPIncome.SetBounds(466, 1511, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtBPIncome)
        Me.Label249.SetBounds(590, 1511, 150, 20)
        Me.Label249.Text = "Label249"
        Me.TabPage10.Controls.Add(Me.Label249)
        Me.Label251.SetBounds(744, 1511, 150, 20)
        Me.Label251.Text = "Label251"
        Me.TabPage10.Controls.Add(Me.Label251)
        Me.Label250.SetBounds(898, 1511, 150, 20)
        Me.Label250.Text = "Label250"
        Me.TabPage10.Controls.Add(Me.Label250)
        Me.sprValidation.SetBounds(4, 1535, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprValidation)
        Me.sprSch80IB.SetBounds(4, 1719, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprSch80IB)
        Me.Label252.SetBounds(4, 1903, 150, 20)
        Me.Label252.Text = "Label252"
        Me.TabPage10.Controls.Add(Me.Label252)
        Me.Label240.SetBounds(158, 1903, 150, 20)
        Me.Label240.Text = "Label240"
        Me.TabPage10.Controls.Add(Me.Label240)
        Me.Label230.SetBounds(4, 4, 150, 20)
        Me.Label230.Text = "Label230"
        Me.TabPage11.Controls.Add(Me.Label230)
        Me.Label228.SetBounds(158, 4, 150, 20)
        Me.Label228.Text = "Label228"
        Me.TabPage11.Controls.Add(Me.Label228)
        Me.Label209.SetBounds(312, 4, 150, 20)
        Me.Label209.Text = "Label209"
        Me.TabPage11.Controls.Add(Me.Label209)
        Me.sprSch80IA.SetBounds(4, 28, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprSch80IA)
        Me.Label263.SetBounds(4, 212, 150, 20)
        Me.Label263.Text = "Label263"
        Me.TabPage11.Controls.Add(Me.Label263)
        Me.Label264.SetBounds(158, 212, 150, 20)
        Me.Label264.Text = "Label264"
        Me.TabPage11.Controls.Add(Me.Label264)
        Me.Label265.SetBounds(312, 212, 150, 20)
        Me.Label265.Text = "Label265"
        Me.TabPage11.Controls.Add(Me.Label265)
        Me.sprSchUD.SetBounds(4, 236, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprSchUD)
        Me.Label266.SetBounds(4, 420, 150, 20)
        Me.Label266.Text = "Label266"
        Me.TabPage11.Controls.Add(Me.Label266)
        Me.Label267.SetBounds(158, 420, 150, 20)
        Me.Label267.Text = "Label267"
        Me.TabPage11.Controls.Add(Me.Label267)
        Me.txtTotalSch10A.SetBounds(312, 420, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTotalSch10A)
        Me.Label268.SetBounds(436, 420, 150, 20)
        Me.Label268.Text = "Label268"
        Me.TabPage11.Controls.Add(Me.Label268)
        Me.sprSch10A.SetBounds(4, 444, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprSch10A)
        Me.sprSch10AA.SetBounds(4, 628, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprSch10AA)
        Me.txtTotalSch10AA.SetBounds(4, 812, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTotalSch10AA)
        Me.Label269.SetBounds(128, 812, 150, 20)
        Me.Label269.Text = "Label269"
        Me.TabPage11.Controls.Add(Me.Label269)
        Me.sprSetoffBfLosses.SetBounds(4, 836, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprSetoffBfLosses)
        Me.txtUD5.SetBounds(4, 1020, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtUD5)
        Me.txtUD6.SetBounds(128, 1020, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtUD6)
        Me.txtUD4.SetBounds(252, 1020, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtUD4)
        Me.txtUD3.SetBounds(376, 1020, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtUD3)
        Me.txtUD2.SetBounds(500, 1020, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtUD2)
        Me.txtUD1.SetBounds(624, 1020, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtUD1)
        Me.Label174.SetBounds(748, 1020, 150, 20)
        Me.Label174.Text = "Label174"
        Me.TabPage11.Controls.Add(Me.Label174)
        Me.pnlSTCG2.SetBounds(902, 1020, 200, 40)
        Me.TabPage11.Controls.Add(Me.pnlSTCG2)
        Me.Panel62.SetBounds(4, 1064, 200, 40)
        Me.TabPage11.Controls.Add(Me.Panel62)
        Me.Button52.SetBounds(208, 1064, 110, 24)
        Me.Button52.Text = "Button52"
        Me.TabPage11.Controls.Add(Me.Button52)
        Me.FpSpread56.SetBounds(4, 1108, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread56)
        Me.btnSTCG2.SetBounds(4, 1292, 110, 24)
        Me.btnSTCG2.Text = "btnSTCG2"
        Me.TabPage11.Controls.Add(Me.btnSTCG2)
        Me.sprSTCG2.SetBounds(4, 1320, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprSTCG2)
        Me.Panel63.SetBounds(4, 1504, 200, 40)
        Me.TabPage11.Controls.Add(Me.Panel63)
        Me.Button58.SetBounds(208, 1504, 110, 24)
        Me.Button58.Text = "Button58"
        Me.TabPage11.Controls.Add(Me.Button58)
        Me.FpSpread62.SetBounds(4, 1548, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread62)
        Me.Panel64.SetBounds(4, 1732, 200, 40)
        Me.TabPage11.Controls.Add(Me.Panel64)
        Me.Button59.SetBounds(208, 1732, 110, 24)
        Me.Button59.Text = "Button59"
        Me.TabPage11.Controls.Add(Me.Button59)
        Me.FpSpread63.SetBounds(4, 1776, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread63)
        Me.Panel65.SetBounds(4, 1960, 200, 40)
        Me.TabPage11.Controls.Add(Me.Panel65)
        Me.Button60.SetBounds(208, 1960, 110, 24)
        Me.Button60.Text = "Button60"
        Me.TabPage11.Controls.Add(Me.Button60)
        Me.FpSpread64.SetBounds(4, 2004, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread64)
        Me.Panel66.SetBounds(4, 2188, 200, 40)
        Me.TabPage11.Controls.Add(Me.Panel66)
        Me.Button61.SetBounds(208, 2188, 110, 24)
        Me.Button61.Text = "Button61"
        Me.TabPage11.Controls.Add(Me.Button61)
        Me.FpSpread65.SetBounds(4, 2232, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread65)
        Me.pnlSTCG1.SetBounds(4, 2416, 200, 40)
        Me.TabPage11.Controls.Add(Me.pnlSTCG1)
        Me.Panel57.SetBounds(208, 2416, 200, 40)
        Me.TabPage11.Controls.Add(Me.Panel57)
        Me.Button47.SetBounds(412, 2416, 110, 24)
        Me.Button47.Text = "Button47"
        Me.TabPage11.Controls.Add(Me.Button47)
        Me.FpSpread1.SetBounds(4, 2460, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread1)
        Me.btnSTCG1.SetBounds(4, 2644, 110, 24)
        Me.btnSTCG1.Text = "btnSTCG1"
        Me.TabPage11.Controls.Add(Me.btnSTCG1)
        Me.sprSTCG1.SetBounds(4, 2672, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprSTCG1)
        Me.Panel58.SetBounds(4, 2856, 200, 40)
        Me.TabPage11.Controls.Add(Me.Panel58)
        Me.Button53.SetBounds(208, 2856, 110, 24)
        Me.Button53.Text = "Button53"
        Me.TabPage11.Controls.Add(Me.Button53)
        Me.FpSpread57.SetBounds(4, 2900, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread57)
        Me.Panel59.SetBounds(4, 3084, 200, 40)
        Me.TabPage11.Controls.Add(Me.Panel59)
        Me.Button54.SetBounds(208, 3084, 110, 24)
        Me.Button54.Text = "Button54"
        Me.TabPage11.Controls.Add(Me.Button54)
        Me.FpSpread58.SetBounds(4, 3128, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread58)
        Me.Panel60.SetBounds(4, 3312, 200, 40)
        Me.TabPage11.Controls.Add(Me.Panel60)
        Me.Button55.SetBounds(208, 3312, 110, 24)
        Me.Button55.Text = "Button55"
        Me.TabPage11.Controls.Add(Me.Button55)
        Me.FpSpread59.SetBounds(4, 3356, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread59)
        Me.Panel61.SetBounds(4, 3540, 200, 40)
        Me.TabPage11.Controls.Add(Me.Panel61)
        Me.Button56.SetBounds(4, 4, 110, 24)
        Me.Button56.Text = "Button56"
        Me.TabPage12.Controls.Add(Me.Button56)
        Me.FpSpread60.SetBounds(4, 32, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread60)
        Me.sprPLAccount.SetBounds(4, 216, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprPLAccount)
        Me.pnlPLDetails3.SetBounds(4, 400, 200, 40)
        Me.TabPage12.Controls.Add(Me.pnlPLDetails3)
        Me.Panel84.SetBounds(208, 400, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel84)
        Me.Button78.SetBounds(412, 400, 110, 24)
        Me.Button78.Text = "Button78"
        Me.TabPage12.Controls.Add(Me.Button78)
        Me.FpSpread80.SetBounds(4, 444, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread80)
        Me.btnPLDetails3.SetBounds(4, 628, 110, 24)
        Me.btnPLDetails3.Text = "btnPLDetails3"
        Me.TabPage12.Controls.Add(Me.btnPLDetails3)
        Me.sprPLDetails3.SetBounds(4, 656, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprPLDetails3)
        Me.Panel85.SetBounds(4, 840, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel85)
        Me.Button80.SetBounds(208, 840, 110, 24)
        Me.Button80.Text = "Button80"
        Me.TabPage12.Controls.Add(Me.Button80)
        Me.FpSpread82.SetBounds(4, 884, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread82)
        Me.Panel86.SetBounds(4, 1068, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel86)
        Me.Button81.SetBounds(208, 1068, 110, 24)
        Me.Button81.Text = "Button81"
        Me.TabPage12.Controls.Add(Me.Button81)
        Me.FpSpread83.SetBounds(4, 1112, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread83)
        Me.Panel87.SetBounds(4, 1296, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel87)
        Me.Button82.SetBounds(208, 1296, 110, 24)
        Me.Button82.Text = "Button82"
        Me.TabPage12.Controls.Add(Me.Button82)
        Me.FpSpread84.SetBounds(4, 1340, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread84)
        Me.Panel88.SetBounds(4, 1524, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel88)
        Me.Button83.SetBounds(208, 1524, 110, 24)
        Me.Button83.Text = "Button83"
        Me.TabPage12.Controls.Add(Me.Button83)
        Me.FpSpread85.SetBounds(4, 1568, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread85)
        Me.pnlPLDetails2.SetBounds(4, 1752, 200, 40)
        Me.TabPage12.Controls.Add(Me.pnlPLDetails2)
        Me.Panel78.SetBounds(208, 1752, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel78)
        Me.Button72.SetBounds(412, 1752, 110, 24)
        Me.Button72.Text = "Button72"
        Me.TabPage12.Controls.Add(Me.Button72)
        Me.FpSpread74.SetBounds(4, 1796, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread74)
        Me.btnPLDetails2.SetBounds(4, 1980, 110, 24)
        Me.btnPLDetails2.Text = "btnPLDetails2"
        Me.TabPage12.Controls.Add(Me.btnPLDetails2)
        Me.sprPLDetails2.SetBounds(4, 2008, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprPLDetails2)
        Me.Panel79.SetBounds(4, 2192, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel79)
        Me.Button74.SetBounds(208, 2192, 110, 24)
        Me.Button74.Text = "Button74"
        Me.TabPage12.Controls.Add(Me.Button74)
        Me.FpSpread76.SetBounds(4, 2236, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread76)
        Me.Panel80.SetBounds(4, 2420, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel80)
        Me.Button75.SetBounds(208, 2420, 110, 24)
        Me.Button75.Text = "Button75"
        Me.TabPage12.Controls.Add(Me.Button75)
        Me.FpSpread77.SetBounds(4, 2464, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread77)
        Me.Panel81.SetBounds(4, 2648, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel81)
        Me.Button76.SetBounds(208, 2648, 110, 24)
        Me.Button76.Text = "Button76"
        Me.TabPage12.Controls.Add(Me.Button76)
        Me.FpSpread78.SetBounds(4, 2692, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread78)
        Me.Panel82.SetBounds(4, 2876, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel82)
        Me.Button77.SetBounds(208, 2876, 110, 24)
        Me.Button77.Text = "Button77"
        Me.TabPage12.Controls.Add(Me.Button77)
        Me.FpSpread79.SetBounds(4, 2920, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread79)
        Me.pnlPLDetails1.SetBounds(4, 3104, 200, 40)
        Me.TabPage12.Controls.Add(Me.pnlPLDetails1)
        Me.Panel72.SetBounds(208, 3104, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel72)
        Me.Button62.SetBounds(412, 3104, 110, 24)
        Me.Button62.Text = "Button62"
        Me.TabPage12.Controls.Add(Me.Button62)
        Me.FpSpread48.SetBounds(4, 3148, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread48)
        Me.btnPLDetails1.SetBounds(4, 3332, 110, 24)
        Me.btnPLDetails1.Text = "btnPLDetails1"
        Me.TabPage12.Controls.Add(Me.btnPLDetails1)
        Me.sprPLDetails1.SetBounds(4, 3360, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprPLDetails1)
        Me.Panel73.SetBounds(4, 3544, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel73)
        Me.Button68.SetBounds(208, 3544, 110, 24)
        Me.Button68.Text = "Button68"
        Me.TabPage12.Controls.Add(Me.Button68)
        Me.FpSpread66.SetBounds(4, 3588, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread66)
        Me.Panel74.SetBounds(4, 3772, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel74)
        Me.Button69.SetBounds(208, 3772, 110, 24)
        Me.Button69.Text = "Button69"
        Me.TabPage12.Controls.Add(Me.Button69)
        Me.FpSpread71.SetBounds(4, 3816, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread71)
        Me.Panel75.SetBounds(4, 4000, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel75)
        Me.Button70.SetBounds(208, 4000, 110, 24)
        Me.Button70.Text = "Button70"
        Me.TabPage12.Controls.Add(Me.Button70)
        Me.FpSpread72.SetBounds(4, 4044, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread72)
        Me.Panel76.SetBounds(4, 4228, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel76)
        Me.Button71.SetBounds(208, 4228, 110, 24)
        Me.Button71.Text = "Button71"
        Me.TabPage12.Controls.Add(Me.Button71)
        Me.FpSpread73.SetBounds(4, 4272, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread73)
        Me.pnlPLDetails4.SetBounds(4, 4456, 200, 40)
        Me.TabPage12.Controls.Add(Me.pnlPLDetails4)
        Me.Panel77.SetBounds(208, 4456, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel77)
        Me.Button67.SetBounds(412, 4456, 110, 24)
        Me.Button67.Text = "Button67"
        Me.TabPage12.Controls.Add(Me.Button67)
        Me.FpSpread53.SetBounds(4, 4500, 1150, 180)
        Me.TabPage12.Controls.Add(Me.FpSpread53)
        Me.btnPLDetails4.SetBounds(4, 4684, 110, 24)
        Me.btnPLDetails4.Text = "btnPLDetails4"
        Me.TabPage12.Controls.Add(Me.btnPLDetails4)
        Me.sprPLDetails4.SetBounds(4, 4712, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprPLDetails4)
        Me.Panel83.SetBounds(4, 4896, 200, 40)
        Me.TabPage12.Controls.Add(Me.Panel83)
        Me.Button79.SetBounds(4, 4, 110, 24)
        Me.Button79.Text = "Button79"
        Me.TabPage13.Controls.Add(Me.Button79)
        Me.FpSpread81.SetBounds(4, 32, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread81)
        Me.Panel89.SetBounds(4, 216, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel89)
        Me.Button84.SetBounds(208, 216, 110, 24)
        Me.Button84.Text = "Button84"
        Me.TabPage13.Controls.Add(Me.Button84)
        Me.FpSpread86.SetBounds(4, 260, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread86)
        Me.Panel90.SetBounds(4, 444, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel90)
        Me.Button85.SetBounds(208, 444, 110, 24)
        Me.Button85.Text = "Button85"
        Me.TabPage13.Controls.Add(Me.Button85)
        Me.FpSpread87.SetBounds(4, 488, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread87)
        Me.Panel91.SetBounds(4, 672, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel91)
        Me.Button86.SetBounds(208, 672, 110, 24)
        Me.Button86.Text = "Button86"
        Me.TabPage13.Controls.Add(Me.Button86)
        Me.FpSpread88.SetBounds(4, 716, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread88)
        Me.txtDeduction10A.SetBounds(4, 900, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtDeduction10A)
        Me.txtDeductionChapVIA.SetBounds(128, 900, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtDeductionChapVIA)
        Me.txtDeductVIAII.SetBounds(252, 900, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtDeductVIAII)
        Me.txtDeductVIAI.SetBounds(376, 900, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtDeductVIAI)
        Me.txtBusinessIncome.SetBounds(500, 900, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtBusinessIncome)
        Me.Label178.SetBounds(624, 900, 150, 20)
        Me.Label178.Text = "Label178"
        Me.TabPage13.Controls.Add(Me.Label178)
        Me.txtPFFromSpecifiedBusiness.SetBounds(778, 900, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtPFFromSpecifiedBusiness)
        Me.txtPFFromSpeculativeBusiness.SetBounds(902, 900, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtPFFromSpeculativeBusiness)
        Me.txtPGFromBusiness.SetBounds(1026, 900, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtPGFromBusiness)
        Me.sprSchBP.SetBounds(4, 924, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprSchBP)
        Me.Label179.SetBounds(4, 1108, 150, 20)
        Me.Label179.Text = "Label179"
        Me.TabPage13.Controls.Add(Me.Label179)
        Me.pnlBP1.SetBounds(158, 1108, 200, 40)
        Me.TabPage13.Controls.Add(Me.pnlBP1)
        Me.Panel92.SetBounds(362, 1108, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel92)
        Me.Button73.SetBounds(566, 1108, 110, 24)
        Me.Button73.Text = "Button73"
        Me.TabPage13.Controls.Add(Me.Button73)
        Me.FpSpread54.SetBounds(4, 1152, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread54)
        Me.btnBP1.SetBounds(4, 1336, 110, 24)
        Me.btnBP1.Text = "btnBP1"
        Me.TabPage13.Controls.Add(Me.btnBP1)
        Me.sprBP1.SetBounds(4, 1364, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprBP1)
        Me.Panel93.SetBounds(4, 1548, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel93)
        Me.Button88.SetBounds(208, 1548, 110, 24)
        Me.Button88.Text = "Button88"
        Me.TabPage13.Controls.Add(Me.Button88)
        Me.FpSpread75.SetBounds(4, 1592, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread75)
        Me.Panel94.SetBounds(4, 1776, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel94)
        Me.Button89.SetBounds(208, 1776, 110, 24)
        Me.Button89.Text = "Button89"
        Me.TabPage13.Controls.Add(Me.Button89)
        Me.FpSpread89.SetBounds(4, 1820, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread89)
        Me.Panel95.SetBounds(4, 2004, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel95)
        Me.Button90.SetBounds(208, 2004, 110, 24)
        Me.Button90.Text = "Button90"
        Me.TabPage13.Controls.Add(Me.Button90)
        Me.FpSpread90.SetBounds(4, 2048, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread90)
        Me.Panel96.SetBounds(4, 2232, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel96)
        Me.Button91.SetBounds(208, 2232, 110, 24)
        Me.Button91.Text = "Button91"
        Me.TabPage13.Controls.Add(Me.Button91)
        Me.FpSpread91.SetBounds(4, 2276, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread91)
        Me.sprBPSetOff.SetBounds(4, 2460, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprBPSetOff)
        Me.txtNetTotalFromBP.SetBounds(4, 2644, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtNetTotalFromBP)
        Me.Label270.SetBounds(128, 2644, 150, 20)
        Me.Label270.Text = "Label270"
        Me.TabPage13.Controls.Add(Me.Label270)
        Me.sprDPM.SetBounds(4, 2668, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprDPM)
        Me.Label167.SetBounds(4, 2852, 150, 20)
        Me.Label167.Text = "Label167"
        Me.TabPage13.Controls.Add(Me.Label167)
        Me.Label168.SetBounds(158, 2852, 150, 20)
        Me.Label168.Text = "Label168"
        Me.TabPage13.Controls.Add(Me.Label168)
        Me.sprDOA.SetBounds(4, 2876, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprDOA)
        Me.Label169.SetBounds(4, 3060, 150, 20)
        Me.Label169.Text = "Label169"
        Me.TabPage13.Controls.Add(Me.Label169)
        Me.sprDEP.SetBounds(4, 3084, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprDEP)
        Me.Label170.SetBounds(4, 3268, 150, 20)
        Me.Label170.Text = "Label170"
        Me.TabPage13.Controls.Add(Me.Label170)
        Me.sprDCG.SetBounds(4, 3292, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprDCG)
        Me.Label271.SetBounds(4, 3476, 150, 20)
        Me.Label271.Text = "Label271"
        Me.TabPage13.Controls.Add(Me.Label271)
        Me.sprDeduction35.SetBounds(4, 3500, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprDeduction35)
        Me.sprLTCG.SetBounds(4, 3684, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprLTCG)
        Me.txtTaxPayable115JD.SetBounds(4, 4, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTaxPayable115JD)
        Me.Label80.SetBounds(128, 4, 150, 20)
        Me.Label80.Text = "Label80"
        Me.TabPage14.Controls.Add(Me.Label80)
        Me.txtTaxPaid115JD.SetBounds(282, 4, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTaxPaid115JD)
        Me.Label81.SetBounds(406, 4, 150, 20)
        Me.Label81.Text = "Label81"
        Me.TabPage14.Controls.Add(Me.Label81)
        Me.txtGrossTaxPayable.SetBounds(560, 4, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtGrossTaxPayable)
        Me.Label82.SetBounds(684, 4, 150, 20)
        Me.Label82.Text = "Label82"
        Me.TabPage14.Controls.Add(Me.Label82)
        Me.txtdeemedTax.SetBounds(838, 4, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtdeemedTax)
        Me.Label83.SetBounds(962, 4, 150, 20)
        Me.Label83.Text = "Label83"
        Me.TabPage14.Controls.Add(Me.Label83)
        Me.txtdeemedEducation.SetBounds(4, 28, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtdeemedEducation)
        Me.Label84.SetBounds(128, 28, 150, 20)
        Me.Label84.Text = "Label84"
        Me.TabPage14.Controls.Add(Me.Label84)
        Me.txtDeemedSurcharge.SetBounds(282, 28, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtDeemedSurcharge)
        Me.txtdeemedIncome.SetBounds(406, 28, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtdeemedIncome)
        Me.Label254.SetBounds(530, 28, 150, 20)
        Me.Label254.Text = "Label254"
        Me.TabPage14.Controls.Add(Me.Label254)
        Me.Label85.SetBounds(684, 28, 150, 20)
        Me.Label85.Text = "Label85"
        Me.TabPage14.Controls.Add(Me.Label85)
        Me.txtTCSPaid.SetBounds(838, 28, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTCSPaid)
        Me.Label162.SetBounds(962, 28, 150, 20)
        Me.Label162.Text = "Label162"
        Me.TabPage14.Controls.Add(Me.Label162)
        Me.txtNormalRateTax.SetBounds(4, 52, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtNormalRateTax)
        Me.Label86.SetBounds(128, 52, 150, 20)
        Me.Label86.Text = "Label86"
        Me.TabPage14.Controls.Add(Me.Label86)
        Me.txtSurcharge.SetBounds(282, 52, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtSurcharge)
        Me.Label87.SetBounds(406, 52, 150, 20)
        Me.Label87.Text = "Label87"
        Me.TabPage14.Controls.Add(Me.Label87)
        Me.Label227.SetBounds(560, 52, 150, 20)
        Me.Label227.Text = "Label227"
        Me.TabPage14.Controls.Add(Me.Label227)
        Me.Label88.SetBounds(714, 52, 150, 20)
        Me.Label88.Text = "Label88"
        Me.TabPage14.Controls.Add(Me.Label88)
        Me.txtTaxPybleOnRebate.SetBounds(868, 52, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTaxPybleOnRebate)
        Me.Label89.SetBounds(992, 52, 150, 20)
        Me.Label89.Text = "Label89"
        Me.TabPage14.Controls.Add(Me.Label89)
        Me.txtRebate87A.SetBounds(4, 76, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtRebate87A)
        Me.Label90.SetBounds(128, 76, 150, 20)
        Me.Label90.Text = "Label90"
        Me.TabPage14.Controls.Add(Me.Label90)
        Me.txtRefund.SetBounds(282, 76, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtRefund)
        Me.Label226.SetBounds(406, 76, 150, 20)
        Me.Label226.Text = "Label226"
        Me.TabPage14.Controls.Add(Me.Label226)
        Me.txtTaxPayable.SetBounds(560, 76, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTaxPayable)
        Me.Label91.SetBounds(684, 76, 150, 20)
        Me.Label91.Text = "Label91"
        Me.TabPage14.Controls.Add(Me.Label91)
        Me.txtTotalTaxesPaid.SetBounds(838, 76, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTotalTaxesPaid)
        Me.Label225.SetBounds(962, 76, 150, 20)
        Me.Label225.Text = "Label225"
        Me.TabPage14.Controls.Add(Me.Label225)
        Me.txtSATaxPaid.SetBounds(4, 100, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtSATaxPaid)
        Me.Label92.SetBounds(128, 100, 150, 20)
        Me.Label92.Text = "Label92"
        Me.TabPage14.Controls.Add(Me.Label92)
        Me.txtTDSPaid.SetBounds(282, 100, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTDSPaid)
        Me.Label93.SetBounds(406, 100, 150, 20)
        Me.Label93.Text = "Label93"
        Me.TabPage14.Controls.Add(Me.Label93)
        Me.txtAdvTaxPaid.SetBounds(560, 100, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtAdvTaxPaid)
        Me.Label94.SetBounds(684, 100, 150, 20)
        Me.Label94.Text = "Label94"
        Me.TabPage14.Controls.Add(Me.Label94)
        Me.txtAggregateLiability.SetBounds(838, 100, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtAggregateLiability)
        Me.txtTotalInterest.SetBounds(962, 100, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTotalInterest)
        Me.Label95.SetBounds(4, 124, 150, 20)
        Me.Label95.Text = "Label95"
        Me.TabPage14.Controls.Add(Me.Label95)
        Me.txtRelief89.SetBounds(158, 124, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtRelief89)
        Me.txtRelief90.SetBounds(282, 124, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtRelief90)
        Me.txtInt234C.SetBounds(406, 124, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtInt234C)
        Me.txtRelief91.SetBounds(530, 124, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtRelief91)
        Me.txtInt234B.SetBounds(654, 124, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtInt234B)
        Me.txtSplRateTax.SetBounds(778, 124, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtSplRateTax)
        Me.txtInt234A.SetBounds(902, 124, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtInt234A)
        Me.Label107.SetBounds(4, 148, 150, 20)
        Me.Label107.Text = "Label107"
        Me.TabPage14.Controls.Add(Me.Label107)
        Me.txtRebate.SetBounds(158, 148, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtRebate)
        Me.Label106.SetBounds(282, 148, 150, 20)
        Me.Label106.Text = "Label106"
        Me.TabPage14.Controls.Add(Me.Label106)
        Me.txtTaxPayableOnTotalIncome.SetBounds(436, 148, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTaxPayableOnTotalIncome)
        Me.Label105.SetBounds(560, 148, 150, 20)
        Me.Label105.Text = "Label105"
        Me.TabPage14.Controls.Add(Me.Label105)
        Me.txtEduCess.SetBounds(714, 148, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtEduCess)
        Me.Label104.SetBounds(838, 148, 150, 20)
        Me.Label104.Text = "Label104"
        Me.TabPage14.Controls.Add(Me.Label104)
        Me.txtGrossTaxLiability.SetBounds(992, 148, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtGrossTaxLiability)
        Me.Label103.SetBounds(4, 4, 150, 20)
        Me.Label103.Text = "Label103"
        Me.TabPage15.Controls.Add(Me.Label103)
        Me.txtTotalRelief.SetBounds(158, 4, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTotalRelief)
        Me.Label101.SetBounds(282, 4, 150, 20)
        Me.Label101.Text = "Label101"
        Me.TabPage15.Controls.Add(Me.Label101)
        Me.Label100.SetBounds(436, 4, 150, 20)
        Me.Label100.Text = "Label100"
        Me.TabPage15.Controls.Add(Me.Label100)
        Me.Label99.SetBounds(590, 4, 150, 20)
        Me.Label99.Text = "Label99"
        Me.TabPage15.Controls.Add(Me.Label99)
        Me.txtNetTaxLiability.SetBounds(744, 4, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtNetTaxLiability)
        Me.Label98.SetBounds(868, 4, 150, 20)
        Me.Label98.Text = "Label98"
        Me.TabPage15.Controls.Add(Me.Label98)
        Me.Label97.SetBounds(4, 28, 150, 20)
        Me.Label97.Text = "Label97"
        Me.TabPage15.Controls.Add(Me.Label97)
        Me.Label141.SetBounds(158, 28, 150, 20)
        Me.Label141.Text = "Label141"
        Me.TabPage15.Controls.Add(Me.Label141)
        Me.Label272.SetBounds(312, 28, 150, 20)
        Me.Label272.Text = "Label272"
        Me.TabPage15.Controls.Add(Me.Label272)
        Me.Label273.SetBounds(466, 28, 150, 20)
        Me.Label273.Text = "Label273"
        Me.TabPage15.Controls.Add(Me.Label273)
        Me.Label274.SetBounds(620, 28, 150, 20)
        Me.Label274.Text = "Label274"
        Me.TabPage15.Controls.Add(Me.Label274)
        Me.Label275.SetBounds(774, 28, 150, 20)
        Me.Label275.Text = "Label275"
        Me.TabPage15.Controls.Add(Me.Label275)
        Me.Label276.SetBounds(928, 28, 150, 20)
        Me.Label276.Text = "Label276"
        Me.TabPage15.Controls.Add(Me.Label276)
        Me.txtSITAXTotal.SetBounds(4, 52, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtSITAXTotal)
        Me.txtSchdSITotal.SetBounds(128, 52, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtSchdSITotal)
        Me.sprIncChargebleIT3.SetBounds(4, 76, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprIncChargebleIT3)
        Me.sprTCS.SetBounds(4, 260, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprTCS)
        Me.txtTaxReliefAY.SetBounds(4, 444, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTaxReliefAY)
        Me.txtSellerTDS.SetBounds(128, 444, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtSellerTDS)
        Me.Label277.SetBounds(252, 444, 150, 20)
        Me.Label277.Text = "Label277"
        Me.TabPage15.Controls.Add(Me.Label277)
        Me.Label278.SetBounds(406, 444, 150, 20)
        Me.Label278.Text = "Label278"
        Me.TabPage15.Controls.Add(Me.Label278)
        Me.sprTDS26QB.SetBounds(4, 468, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprTDS26QB)
        Me.txtAY.SetBounds(4, 652, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtAY)
        Me.Label2.SetBounds(128, 652, 150, 20)
        Me.Label2.Text = "Label2"
        Me.TabPage15.Controls.Add(Me.Label2)
        Me.txtIntermediaryCity.SetBounds(282, 652, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtIntermediaryCity)
        Me.txtIntemediaryName.SetBounds(406, 652, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtIntemediaryName)
        Me.chkERI.SetBounds(530, 652, 150, 20)
        Me.chkERI.Text = "chkERI"
        Me.TabPage15.Controls.Add(Me.chkERI)
        Me.cboFormType.SetBounds(684, 652, 150, 21)
        Me.TabPage15.Controls.Add(Me.cboFormType)
        Me.cbo94AYes.SetBounds(838, 652, 150, 21)
        Me.TabPage15.Controls.Add(Me.cbo94AYes)
        Me.cboPEIndiaYes.SetBounds(992, 652, 150, 21)
        Me.TabPage15.Controls.Add(Me.cboPEIndiaYes)
        Me.Label203.SetBounds(4, 677, 150, 20)
        Me.Label203.Text = "Label203"
        Me.TabPage15.Controls.Add(Me.Label203)
        Me.txtNoticeNo.SetBounds(158, 677, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtNoticeNo)
        Me.mskNoticeDate.SetBounds(282, 677, 120, 20)
        Me.TabPage15.Controls.Add(Me.mskNoticeDate)
        Me.Label33.SetBounds(406, 677, 150, 20)
        Me.Label33.Text = "Label33"
        Me.TabPage15.Controls.Add(Me.Label33)
        Me.sprCGSetOffLOsses.SetBounds(4, 701, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprCGSetOffLOsses)
        Me.txtAadharNo.SetBounds(4, 885, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtAadharNo)
        Me.Label229.SetBounds(128, 885, 150, 20)
        Me.Label229.Text = "Label229"
        Me.TabPage15.Controls.Add(Me.Label229)
        Me.Label255.SetBounds(282, 885, 150, 20)
        Me.Label255.Text = "Label255"
        Me.TabPage15.Controls.Add(Me.Label255)
        Me.Label257.SetBounds(436, 885, 150, 20)
        Me.Label257.Text = "Label257"
        Me.TabPage15.Controls.Add(Me.Label257)
        Me.Label258.SetBounds(590, 885, 150, 20)
        Me.Label258.Text = "Label258"
        Me.TabPage15.Controls.Add(Me.Label258)
        Me.Label259.SetBounds(744, 885, 150, 20)
        Me.Label259.Text = "Label259"
        Me.TabPage15.Controls.Add(Me.Label259)
        Me.Label260.SetBounds(898, 885, 150, 20)
        Me.Label260.Text = "Label260"
        Me.TabPage15.Controls.Add(Me.Label260)
        Me.txtBankAcNumber.SetBounds(4, 909, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtBankAcNumber)
        Me.cboYNOutsideIndia.SetBounds(128, 909, 150, 21)
        Me.TabPage15.Controls.Add(Me.cboYNOutsideIndia)
        Me.Label261.SetBounds(282, 909, 150, 20)
        Me.Label261.Text = "Label261"
        Me.TabPage15.Controls.Add(Me.Label261)
        Me.Label262.SetBounds(436, 909, 150, 20)
        Me.Label262.Text = "Label262"
        Me.TabPage15.Controls.Add(Me.Label262)
        Me.txtBankName.SetBounds(590, 909, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtBankName)
        Me.txtIFSC.SetBounds(714, 909, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtIFSC)
        Me.Label110.SetBounds(838, 909, 150, 20)
        Me.Label110.Text = "Label110"
        Me.TabPage15.Controls.Add(Me.Label110)
        Me.Label288.SetBounds(992, 909, 150, 20)
        Me.Label288.Text = "Label288"
        Me.TabPage15.Controls.Add(Me.Label288)
        Me.pnlSTCG4.SetBounds(4, 934, 200, 40)
        Me.TabPage15.Controls.Add(Me.pnlSTCG4)
        Me.sprSTCG4.SetBounds(4, 978, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprSTCG4)
        Me.sprDeduct9.SetBounds(4, 1162, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprDeduct9)
        Me.sprDeduct8.SetBounds(4, 4, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprDeduct8)
        Me.Panel54.SetBounds(4, 188, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel54)
        Me.Button92.SetBounds(208, 188, 110, 24)
        Me.Button92.Text = "Button92"
        Me.TabPage16.Controls.Add(Me.Button92)
        Me.FpSpread97.SetBounds(4, 232, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread97)
        Me.btnSTCG4.SetBounds(4, 416, 110, 24)
        Me.btnSTCG4.Text = "btnSTCG4"
        Me.TabPage16.Controls.Add(Me.btnSTCG4)
        Me.Panel55.SetBounds(118, 416, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel55)
        Me.Button98.SetBounds(322, 416, 110, 24)
        Me.Button98.Text = "Button98"
        Me.TabPage16.Controls.Add(Me.Button98)
        Me.FpSpread98.SetBounds(4, 460, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread98)
        Me.Panel56.SetBounds(4, 644, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel56)
        Me.Button99.SetBounds(208, 644, 110, 24)
        Me.Button99.Text = "Button99"
        Me.TabPage16.Controls.Add(Me.Button99)
        Me.FpSpread99.SetBounds(4, 688, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread99)
        Me.pnlSTCG3.SetBounds(4, 872, 200, 40)
        Me.TabPage16.Controls.Add(Me.pnlSTCG3)
        Me.Panel103.SetBounds(208, 872, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel103)
        Me.Button100.SetBounds(412, 872, 110, 24)
        Me.Button100.Text = "Button100"
        Me.TabPage16.Controls.Add(Me.Button100)
        Me.FpSpread100.SetBounds(4, 916, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread100)
        Me.btnSTCG3.SetBounds(4, 1100, 110, 24)
        Me.btnSTCG3.Text = "btnSTCG3"
        Me.TabPage16.Controls.Add(Me.btnSTCG3)
        Me.sprSTCG3.SetBounds(4, 1128, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprSTCG3)
        Me.Panel104.SetBounds(4, 1312, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel104)
        Me.Button102.SetBounds(208, 1312, 110, 24)
        Me.Button102.Text = "Button102"
        Me.TabPage16.Controls.Add(Me.Button102)
        Me.FpSpread102.SetBounds(4, 1356, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread102)
        Me.Panel105.SetBounds(4, 1540, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel105)
        Me.Button103.SetBounds(208, 1540, 110, 24)
        Me.Button103.Text = "Button103"
        Me.TabPage16.Controls.Add(Me.Button103)
        Me.FpSpread103.SetBounds(4, 1584, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread103)
        Me.Panel106.SetBounds(4, 1768, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel106)
        Me.Button104.SetBounds(208, 1768, 110, 24)
        Me.Button104.Text = "Button104"
        Me.TabPage16.Controls.Add(Me.Button104)
        Me.FpSpread104.SetBounds(4, 1812, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread104)
        Me.Panel107.SetBounds(4, 1996, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel107)
        Me.Button105.SetBounds(208, 1996, 110, 24)
        Me.Button105.Text = "Button105"
        Me.TabPage16.Controls.Add(Me.Button105)
        Me.FpSpread105.SetBounds(4, 2040, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread105)
        Me.pnlLTCG8.SetBounds(4, 2224, 200, 40)
        Me.TabPage16.Controls.Add(Me.pnlLTCG8)
        Me.btnLTCG8.SetBounds(208, 2224, 110, 24)
        Me.btnLTCG8.Text = "btnLTCG8"
        Me.TabPage16.Controls.Add(Me.btnLTCG8)
        Me.Panel68.SetBounds(322, 2224, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel68)
        Me.Button63.SetBounds(526, 2224, 110, 24)
        Me.Button63.Text = "Button63"
        Me.TabPage16.Controls.Add(Me.Button63)
        Me.FpSpread61.SetBounds(4, 2268, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread61)
        Me.Panel69.SetBounds(4, 2452, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel69)
        Me.Button64.SetBounds(208, 2452, 110, 24)
        Me.Button64.Text = "Button64"
        Me.TabPage16.Controls.Add(Me.Button64)
        Me.FpSpread67.SetBounds(4, 2496, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread67)
        Me.Panel70.SetBounds(4, 2680, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel70)
        Me.Button65.SetBounds(208, 2680, 110, 24)
        Me.Button65.Text = "Button65"
        Me.TabPage16.Controls.Add(Me.Button65)
        Me.FpSpread68.SetBounds(4, 2724, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread68)
        Me.Panel71.SetBounds(4, 2908, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel71)
        Me.Button66.SetBounds(208, 2908, 110, 24)
        Me.Button66.Text = "Button66"
        Me.TabPage16.Controls.Add(Me.Button66)
        Me.FpSpread69.SetBounds(4, 2952, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread69)
        Me.pnlLTCG9.SetBounds(4, 3136, 200, 40)
        Me.TabPage16.Controls.Add(Me.pnlLTCG9)
        Me.Panel98.SetBounds(208, 3136, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel98)
        Me.Button87.SetBounds(412, 3136, 110, 24)
        Me.Button87.Text = "Button87"
        Me.TabPage16.Controls.Add(Me.Button87)
        Me.FpSpread70.SetBounds(4, 3180, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread70)
        Me.btnLTCG9.SetBounds(4, 3364, 110, 24)
        Me.btnLTCG9.Text = "btnLTCG9"
        Me.TabPage16.Controls.Add(Me.btnLTCG9)
        Me.Panel99.SetBounds(118, 3364, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel99)
        Me.Button93.SetBounds(322, 3364, 110, 24)
        Me.Button93.Text = "Button93"
        Me.TabPage16.Controls.Add(Me.Button93)
        Me.FpSpread93.SetBounds(4, 3408, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread93)
        Me.Panel100.SetBounds(4, 3592, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel100)
        Me.Button94.SetBounds(208, 3592, 110, 24)
        Me.Button94.Text = "Button94"
        Me.TabPage16.Controls.Add(Me.Button94)
        Me.FpSpread94.SetBounds(4, 3636, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread94)
        Me.sprOS2.SetBounds(4, 3820, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprOS2)
        Me.txtDTAA.SetBounds(4, 4004, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtDTAA)
        Me.Label102.SetBounds(128, 4004, 150, 20)
        Me.Label102.Text = "Label102"
        Me.TabPage16.Controls.Add(Me.Label102)
        Me.txtNetAgriIncome.SetBounds(282, 4004, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtNetAgriIncome)
        Me.Label111.SetBounds(406, 4004, 150, 20)
        Me.Label111.Text = "Label111"
        Me.TabPage16.Controls.Add(Me.Label111)
        Me.txtUnabsorbedAgriIncome.SetBounds(560, 4004, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtUnabsorbedAgriIncome)
        Me.Label189.SetBounds(684, 4004, 150, 20)
        Me.Label189.Text = "Label189"
        Me.TabPage16.Controls.Add(Me.Label189)
        Me.txtExpenditureIncome.SetBounds(838, 4004, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtExpenditureIncome)
        Me.Label201.SetBounds(962, 4004, 150, 20)
        Me.Label201.Text = "Label201"
        Me.TabPage16.Controls.Add(Me.Label201)
        Me.txtGrossAgri.SetBounds(4, 4, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtGrossAgri)
        Me.Label290.SetBounds(128, 4, 150, 20)
        Me.Label290.Text = "Label290"
        Me.TabPage20.Controls.Add(Me.Label290)
        Me.s.SetBounds(4, 28, 1150, 180)
        Me.TabPage20.Controls.Add(Me.s)
        Me.Label291.SetBounds(4, 212, 150, 20)
        Me.Label291.Text = "Label291"
        Me.TabPage20.Controls.Add(Me.Label291)
        Me.txtTotalDeductionAllowable.SetBounds(158, 212, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtTotalDeductionAllowable)
        Me.txtAuditorName.SetBounds(282, 212, 150, 21)
        Me.TabPage20.Controls.Add(Me.txtAuditorName)
        Me.btnTenantDetails.SetBounds(436, 212, 110, 24)
        Me.btnTenantDetails.Text = "btnTenantDetails"
        Me.TabPage20.Controls.Add(Me.btnTenantDetails)
        Me.grbTenant.SetBounds(550, 212, 200, 40)
        Me.grbTenant.Text = "grbTenant"
        Me.TabPage20.Controls.Add(Me.grbTenant)
        Me.sprTenantDetails.SetBounds(4, 256, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprTenantDetails)
        Me.grpITR2CoOwnProperty.SetBounds(4, 440, 200, 40)
        Me.grpITR2CoOwnProperty.Text = "grpITR2CoOwnProperty"
        Me.TabPage20.Controls.Add(Me.grpITR2CoOwnProperty)
        Me.sprITR2CoOwnerProp.SetBounds(4, 484, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprITR2CoOwnerProp)
        Me.sprITR2SchFAG.SetBounds(4, 668, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprITR2SchFAG)
        Me.sprITR2SchdFSI.SetBounds(4, 852, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprITR2SchdFSI)
        Me.sprSchBA.SetBounds(4, 1036, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprSchBA)
        Me.sprHouseProperty.SetBounds(4, 1220, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprHouseProperty)
        Me.lblDSCUseManual.SetBounds(4, 1404, 150, 20)
        Me.lblDSCUseManual.Text = "lblDSCUseManual"
        Me.TabPage20.Controls.Add(Me.lblDSCUseManual)
        Me.Label112.SetBounds(158, 1404, 150, 20)
        Me.Label112.Text = "Label112"
        Me.TabPage20.Controls.Add(Me.Label112)
        Me.sprSchAMTC16.SetBounds(4, 1428, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprSchAMTC16)
        Me.Label32.SetBounds(4, 1612, 150, 20)
        Me.Label32.Text = "Label32"
        Me.TabPage20.Controls.Add(Me.Label32)
        Me.sprSchICDS.SetBounds(4, 1636, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprSchICDS)
        Me.Label238.SetBounds(4, 1820, 150, 20)
        Me.Label238.Text = "Label238"
        Me.TabPage20.Controls.Add(Me.Label238)
        Me.txtSchICDSTotal.SetBounds(158, 1820, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtSchICDSTotal)
        Me.Label253.SetBounds(282, 1820, 150, 20)
        Me.Label253.Text = "Label253"
        Me.TabPage20.Controls.Add(Me.Label253)
        Me.txtSchPTIIncome.SetBounds(436, 1820, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtSchPTIIncome)
        Me.txtSchPTITDS.SetBounds(560, 1820, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtSchPTITDS)
        Me.sprPTI.SetBounds(4, 1844, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprPTI)
        Me.Label292.SetBounds(4, 2028, 150, 20)
        Me.Label292.Text = "Label292"
        Me.TabPage20.Controls.Add(Me.Label292)
        Me.Label287.SetBounds(158, 2028, 150, 20)
        Me.Label287.Text = "Label287"
        Me.TabPage20.Controls.Add(Me.Label287)
        Me.Label286.SetBounds(312, 2028, 150, 20)
        Me.Label286.Text = "Label286"
        Me.TabPage20.Controls.Add(Me.Label286)
        Me.Label30.SetBounds(466, 2028, 150, 20)
        Me.Label30.Text = "Label30"
        Me.TabPage20.Controls.Add(Me.Label30)
        Me.Label289.SetBounds(620, 2028, 150, 20)
        Me.Label289.Text = "Label289"
        Me.TabPage20.Controls.Add(Me.Label289)
        Me.Label285.SetBounds(774, 2028, 150, 20)
        Me.Label285.Text = "Label285"
        Me.TabPage20.Controls.Add(Me.Label285)
        Me.Label282.SetBounds(928, 2028, 150, 20)
        Me.Label282.Text = "Label282"
        Me.TabPage20.Controls.Add(Me.Label282)
        Me.Label281.SetBounds(4, 2052, 150, 20)
        Me.Label281.Text = "Label281"
        Me.TabPage20.Controls.Add(Me.Label281)
        Me.Label280.SetBounds(4, 4, 150, 20)
        Me.Label280.Text = "Label280"
        Me.TabPage21.Controls.Add(Me.Label280)
        Me.Label279.SetBounds(158, 4, 150, 20)
        Me.Label279.Text = "Label279"
        Me.TabPage21.Controls.Add(Me.Label279)
        Me.Label284.SetBounds(312, 4, 150, 20)
        Me.Label284.Text = "Label284"
        Me.TabPage21.Controls.Add(Me.Label284)
        Me.Label283.SetBounds(466, 4, 150, 20)
        Me.Label283.Text = "Label283"
        Me.TabPage21.Controls.Add(Me.Label283)
        Me.lblDITLogin.SetBounds(620, 4, 150, 20)
        Me.lblDITLogin.Text = "lblDITLogin"
        Me.TabPage21.Controls.Add(Me.lblDITLogin)
        Me.lblChrome.SetBounds(774, 4, 150, 20)
        Me.lblChrome.Text = "lblChrome"
        Me.TabPage21.Controls.Add(Me.lblChrome)
        Me.txtBP115BBF.SetBounds(928, 4, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtBP115BBF)
        Me.Label177.SetBounds(4, 28, 150, 20)
        Me.Label177.Text = "Label177"
        Me.TabPage21.Controls.Add(Me.Label177)
        Me.Label295.SetBounds(158, 28, 150, 20)
        Me.Label295.Text = "Label295"
        Me.TabPage21.Controls.Add(Me.Label295)
        Me.Label294.SetBounds(312, 28, 150, 20)
        Me.Label294.Text = "Label294"
        Me.TabPage21.Controls.Add(Me.Label294)
        Me.Label293.SetBounds(466, 28, 150, 20)
        Me.Label293.Text = "Label293"
        Me.TabPage21.Controls.Add(Me.Label293)
        Me.txtTotSurcharge.SetBounds(620, 28, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtTotSurcharge)
        Me.txtSurcharge25per.SetBounds(744, 28, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtSurcharge25per)
        Me.txtCashDeposited.SetBounds(868, 28, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtCashDeposited)
        Me.sprOtherGross.SetBounds(4, 52, 1150, 180)
        Me.TabPage21.Controls.Add(Me.sprOtherGross)
        Me.Label138.SetBounds(4, 236, 150, 20)
        Me.Label138.Text = "Label138"
        Me.TabPage21.Controls.Add(Me.Label138)
        Me.Label296.SetBounds(158, 236, 150, 20)
        Me.Label296.Text = "Label296"
        Me.TabPage21.Controls.Add(Me.Label296)
        Me.Label297.SetBounds(312, 236, 150, 20)
        Me.Label297.Text = "Label297"
        Me.TabPage21.Controls.Add(Me.Label297)
        Me.txtOS115BBF.SetBounds(466, 236, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtOS115BBF)
        Me.txtOS115BBE.SetBounds(590, 236, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtOS115BBE)
        Me.txtOS115BBDA.SetBounds(714, 236, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtOS115BBDA)
        Me.txtScheduleAL.SetBounds(838, 236, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtScheduleAL)
        Me.Label298.SetBounds(962, 236, 150, 20)
        Me.Label298.Text = "Label298"
        Me.TabPage21.Controls.Add(Me.Label298)
        Me.sprImmovableAsset.SetBounds(4, 260, 1150, 180)
        Me.TabPage21.Controls.Add(Me.sprImmovableAsset)
        Me.Label299.SetBounds(4, 444, 150, 20)
        Me.Label299.Text = "Label299"
        Me.TabPage21.Controls.Add(Me.Label299)
        Me.sprAOPDetails.SetBounds(4, 468, 1150, 180)
        Me.TabPage21.Controls.Add(Me.sprAOPDetails)
        Me.sprSchAlMobable.SetBounds(4, 652, 1150, 180)
        Me.TabPage21.Controls.Add(Me.sprSchAlMobable)
        Me.cboImmovableFlag.SetBounds(4, 836, 150, 21)
        Me.TabPage21.Controls.Add(Me.cboImmovableFlag)
        Me.Label300.SetBounds(158, 836, 150, 20)
        Me.Label300.Text = "Label300"
        Me.TabPage21.Controls.Add(Me.Label300)
        Me.txtAuditFirmRegNo.SetBounds(312, 836, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtAuditFirmRegNo)
        Me.Label301.SetBounds(436, 836, 150, 20)
        Me.Label301.Text = "Label301"
        Me.TabPage21.Controls.Add(Me.Label301)
        Me.grbBPSec.SetBounds(590, 836, 200, 40)
        Me.grbBPSec.Text = "grbBPSec"
        Me.TabPage21.Controls.Add(Me.grbBPSec)
        Me.sprBPSec.SetBounds(4, 880, 1150, 180)
        Me.TabPage21.Controls.Add(Me.sprBPSec)
        Me.Label224.SetBounds(4, 1064, 150, 20)
        Me.Label224.Text = "Label224"
        Me.TabPage21.Controls.Add(Me.Label224)
        Me.cboBankFlag.SetBounds(158, 1064, 150, 21)
        Me.TabPage21.Controls.Add(Me.cboBankFlag)
        Me.sprBankForeign.SetBounds(4, 1089, 1150, 180)
        Me.TabPage21.Controls.Add(Me.sprBankForeign)
        Me.Label256.SetBounds(4, 1273, 150, 20)
        Me.Label256.Text = "Label256"
        Me.TabPage21.Controls.Add(Me.Label256)
        Me.msk92E.SetBounds(158, 1273, 120, 20)
        Me.TabPage21.Controls.Add(Me.msk92E)
        Me.chk92E.SetBounds(282, 1273, 150, 20)
        Me.chk92E.Text = "chk92E"
        Me.TabPage21.Controls.Add(Me.chk92E)
        Me.txtZipCode.SetBounds(436, 1273, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtZipCode)
        Me.Label302.SetBounds(560, 1273, 150, 20)
        Me.Label302.Text = "Label302"
        Me.TabPage21.Controls.Add(Me.Label302)
        Me.txtAadharId.SetBounds(714, 1273, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtAadharId)
        Me.Label303.SetBounds(838, 1273, 150, 20)
        Me.Label303.Text = "Label303"
        Me.TabPage21.Controls.Add(Me.Label303)
        Me.cboBenefitUs115HFlg.SetBounds(992, 1273, 150, 21)
        Me.TabPage21.Controls.Add(Me.cboBenefitUs115HFlg)
        Me.Label304.SetBounds(4, 1298, 150, 20)
        Me.Label304.Text = "Label304"
        Me.TabPage21.Controls.Add(Me.Label304)
        Me.cboCountry.Items.AddRange(New Object() {"", "India"})
        Me.cboCivilCode.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboReturnCode.Items.AddRange(New Object() {"", "17-Revised Return-139(5)", "17"})
        Me.cboSex.Items.AddRange(New Object() {"", "Male", "Female", "Transgender", "Not Applicable"})
        Me.cboStatus.Items.AddRange(New Object() {"", "HUF", "Individual"})
        Me.cboResStatus.Items.AddRange(New Object() {"", "Resident", "Non-Resident", "R-NOR"})
        Me.cboReturnType.Items.AddRange(New Object() {"", "Original", "Revised"})
        Me.cboEmployerCategory.Items.AddRange(New Object() {"", "Government", "NA", "Others"})
        Me.cboSch5A.Items.AddRange(New Object() {"Yes"})
        Me.cboSec44AAYesNo.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboSec44ABabYesNo.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboAccountant.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cbo92E.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFormType.Items.AddRange(New Object() {"", "Revised", "Intimation u/s143(1)", "Defective Return u/s139(9)"})
        Me.cbo94AYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPEIndiaYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYNOutsideIndia.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboBankFlag.Items.AddRange(New Object() {"Yes"})
        Me.sprSalary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSalary_Sheet1})
        Me.sprSalary_Sheet1.RowCount = 10
        Me.sprSalary_Sheet1.ColumnCount = 10
        Me.sprSchIFPartenerDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchIFPartenerDetail_Sheet1})
        Me.sprSchIFPartenerDetail_Sheet1.RowCount = 10
        Me.sprSchIFPartenerDetail_Sheet1.ColumnCount = 10
        Me.sprSTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG_Sheet1})
        Me.sprSTCG_Sheet1.RowCount = 59
        Me.sprSTCG_Sheet1.ColumnCount = 10
        Me.FpSpread43.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread43.ActiveSheet.RowCount = 10
        Me.FpSpread43.ActiveSheet.ColumnCount = 10
        Me.sprDeduct7.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct7_Sheet1})
        Me.sprDeduct7_Sheet1.RowCount = 10
        Me.sprDeduct7_Sheet1.ColumnCount = 10
        Me.FpSpread49.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread49.ActiveSheet.RowCount = 10
        Me.FpSpread49.ActiveSheet.ColumnCount = 10
        Me.FpSpread50.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread50.ActiveSheet.RowCount = 10
        Me.FpSpread50.ActiveSheet.ColumnCount = 10
        Me.FpSpread51.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread51.ActiveSheet.RowCount = 10
        Me.FpSpread51.ActiveSheet.ColumnCount = 10
        Me.FpSpread52.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread52.ActiveSheet.RowCount = 10
        Me.FpSpread52.ActiveSheet.ColumnCount = 10
        Me.FpSpread38.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread38.ActiveSheet.RowCount = 10
        Me.FpSpread38.ActiveSheet.ColumnCount = 10
        Me.sprDeduct6.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct6_Sheet1})
        Me.sprDeduct6_Sheet1.RowCount = 10
        Me.sprDeduct6_Sheet1.ColumnCount = 10
        Me.FpSpread44.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread44.ActiveSheet.RowCount = 10
        Me.FpSpread44.ActiveSheet.ColumnCount = 10
        Me.FpSpread45.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread45.ActiveSheet.RowCount = 10
        Me.FpSpread45.ActiveSheet.ColumnCount = 10
        Me.FpSpread46.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread46.ActiveSheet.RowCount = 10
        Me.FpSpread46.ActiveSheet.ColumnCount = 10
        Me.FpSpread47.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread47.ActiveSheet.RowCount = 10
        Me.FpSpread47.ActiveSheet.ColumnCount = 10
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread2.ActiveSheet.RowCount = 10
        Me.FpSpread2.ActiveSheet.ColumnCount = 10
        Me.sprDeduct52.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct52_Sheet1})
        Me.sprDeduct52_Sheet1.RowCount = 10
        Me.sprDeduct52_Sheet1.ColumnCount = 10
        Me.FpSpread10.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread10.ActiveSheet.RowCount = 10
        Me.FpSpread10.ActiveSheet.ColumnCount = 10
        Me.FpSpread11.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread11.ActiveSheet.RowCount = 10
        Me.FpSpread11.ActiveSheet.ColumnCount = 10
        Me.FpSpread17.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread17.ActiveSheet.RowCount = 10
        Me.FpSpread17.ActiveSheet.ColumnCount = 10
        Me.FpSpread33.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread33.ActiveSheet.RowCount = 10
        Me.FpSpread33.ActiveSheet.ColumnCount = 10
        Me.FpSpread28.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread28.ActiveSheet.RowCount = 10
        Me.FpSpread28.ActiveSheet.ColumnCount = 10
        Me.sprDeduct51.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct51_Sheet1})
        Me.sprDeduct51_Sheet1.RowCount = 10
        Me.sprDeduct51_Sheet1.ColumnCount = 10
        Me.FpSpread34.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread34.ActiveSheet.RowCount = 10
        Me.FpSpread34.ActiveSheet.ColumnCount = 10
        Me.FpSpread35.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread35.ActiveSheet.RowCount = 10
        Me.FpSpread35.ActiveSheet.ColumnCount = 10
        Me.FpSpread36.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread36.ActiveSheet.RowCount = 10
        Me.FpSpread36.ActiveSheet.ColumnCount = 10
        Me.FpSpread37.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread37.ActiveSheet.RowCount = 10
        Me.FpSpread37.ActiveSheet.ColumnCount = 10
        Me.FpSpread23.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread23.ActiveSheet.RowCount = 10
        Me.FpSpread23.ActiveSheet.ColumnCount = 10
        Me.sprDeduct4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct4_Sheet1})
        Me.sprDeduct4_Sheet1.RowCount = 10
        Me.sprDeduct4_Sheet1.ColumnCount = 10
        Me.FpSpread29.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread29.ActiveSheet.RowCount = 10
        Me.FpSpread29.ActiveSheet.ColumnCount = 10
        Me.FpSpread30.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread30.ActiveSheet.RowCount = 10
        Me.FpSpread30.ActiveSheet.ColumnCount = 10
        Me.FpSpread31.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread31.ActiveSheet.RowCount = 10
        Me.FpSpread31.ActiveSheet.ColumnCount = 10
        Me.FpSpread32.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread32.ActiveSheet.RowCount = 10
        Me.FpSpread32.ActiveSheet.ColumnCount = 10
        Me.FpSpread18.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread18.ActiveSheet.RowCount = 10
        Me.FpSpread18.ActiveSheet.ColumnCount = 10
        Me.sprDeduct32.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct32_Sheet1})
        Me.sprDeduct32_Sheet1.RowCount = 10
        Me.sprDeduct32_Sheet1.ColumnCount = 10
        Me.FpSpread24.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread24.ActiveSheet.RowCount = 10
        Me.FpSpread24.ActiveSheet.ColumnCount = 10
        Me.FpSpread25.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread25.ActiveSheet.RowCount = 10
        Me.FpSpread25.ActiveSheet.ColumnCount = 10
        Me.FpSpread26.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread26.ActiveSheet.RowCount = 10
        Me.FpSpread26.ActiveSheet.ColumnCount = 10
        Me.FpSpread27.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread27.ActiveSheet.RowCount = 10
        Me.FpSpread27.ActiveSheet.ColumnCount = 10
        Me.FpSpread4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread4.ActiveSheet.RowCount = 10
        Me.FpSpread4.ActiveSheet.ColumnCount = 10
        Me.sprDeduct31.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct31_Sheet1})
        Me.sprDeduct31_Sheet1.RowCount = 10
        Me.sprDeduct31_Sheet1.ColumnCount = 10
        Me.FpSpread19.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread19.ActiveSheet.RowCount = 10
        Me.FpSpread19.ActiveSheet.ColumnCount = 10
        Me.FpSpread20.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread20.ActiveSheet.RowCount = 10
        Me.FpSpread20.ActiveSheet.ColumnCount = 10
        Me.FpSpread21.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread21.ActiveSheet.RowCount = 10
        Me.FpSpread21.ActiveSheet.ColumnCount = 10
        Me.FpSpread22.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread22.ActiveSheet.RowCount = 10
        Me.FpSpread22.ActiveSheet.ColumnCount = 10
        Me.FpSpread3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread3.ActiveSheet.RowCount = 10
        Me.FpSpread3.ActiveSheet.ColumnCount = 10
        Me.sprDeduct2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct2_Sheet1})
        Me.sprDeduct2_Sheet1.RowCount = 10
        Me.sprDeduct2_Sheet1.ColumnCount = 10
        Me.FpSpread5.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread5.ActiveSheet.RowCount = 10
        Me.FpSpread5.ActiveSheet.ColumnCount = 10
        Me.FpSpread6.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread6.ActiveSheet.RowCount = 10
        Me.FpSpread6.ActiveSheet.ColumnCount = 10
        Me.FpSpread7.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread7.ActiveSheet.RowCount = 10
        Me.FpSpread7.ActiveSheet.ColumnCount = 10
        Me.FpSpread8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread8.ActiveSheet.RowCount = 10
        Me.FpSpread8.ActiveSheet.ColumnCount = 10
        Me.FpSpread16.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread16.ActiveSheet.RowCount = 10
        Me.FpSpread16.ActiveSheet.ColumnCount = 10
        Me.sprDeduct1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct1_Sheet1})
        Me.sprDeduct1_Sheet1.RowCount = 10
        Me.sprDeduct1_Sheet1.ColumnCount = 10
        Me.FpSpread15.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread15.ActiveSheet.RowCount = 10
        Me.FpSpread15.ActiveSheet.ColumnCount = 10
        Me.FpSpread12.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread12.ActiveSheet.RowCount = 10
        Me.FpSpread12.ActiveSheet.ColumnCount = 10
        Me.FpSpread13.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread13.ActiveSheet.RowCount = 10
        Me.FpSpread13.ActiveSheet.ColumnCount = 10
        Me.FpSpread14.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread14.ActiveSheet.RowCount = 10
        Me.FpSpread14.ActiveSheet.ColumnCount = 10
        Me.sprSetOffCY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetOffCY_Sheet1})
        Me.sprSetOffCY_Sheet1.RowCount = 10
        Me.sprSetOffCY_Sheet1.ColumnCount = 10
        Me.sprCGDeduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduct_Sheet1})
        Me.sprCGDeduct_Sheet1.RowCount = 10
        Me.sprCGDeduct_Sheet1.ColumnCount = 10
        Me.sprOSOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSOther_Sheet1})
        Me.sprOSOther_Sheet1.RowCount = 10
        Me.sprOSOther_Sheet1.ColumnCount = 10
        Me.sprCurrYearSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrYearSetoff_Sheet1})
        Me.sprCurrYearSetoff_Sheet1.RowCount = 15
        Me.sprCurrYearSetoff_Sheet1.ColumnCount = 10
        Me.sprBfCfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBfCfLosses_Sheet1})
        Me.sprBfCfLosses_Sheet1.RowCount = 11
        Me.sprBfCfLosses_Sheet1.ColumnCount = 10
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction_Sheet1.RowCount = 10
        Me.sprDeduction_Sheet1.ColumnCount = 10
        Me.spr80GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GA_Sheet1})
        Me.spr80GA_Sheet1.RowCount = 10
        Me.spr80GA_Sheet1.ColumnCount = 10
        Me.spr80GD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GD_Sheet1})
        Me.spr80GD_Sheet1.RowCount = 10
        Me.spr80GD_Sheet1.ColumnCount = 10
        Me.spr80GC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GC_Sheet1})
        Me.spr80GC_Sheet1.RowCount = 10
        Me.spr80GC_Sheet1.ColumnCount = 10
        Me.spr80GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GB_Sheet1})
        Me.spr80GB_Sheet1.RowCount = 10
        Me.spr80GB_Sheet1.ColumnCount = 10
        Me.sprMinorIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMinorIncome_Sheet1})
        Me.sprMinorIncome_Sheet1.RowCount = 10
        Me.sprMinorIncome_Sheet1.ColumnCount = 10
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A_Sheet1.RowCount = 10
        Me.sprTDS16A_Sheet1.ColumnCount = 10
        Me.sprTDS16.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16_Sheet1})
        Me.sprTDS16_Sheet1.RowCount = 10
        Me.sprTDS16_Sheet1.ColumnCount = 10
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax_Sheet1.RowCount = 10
        Me.sprAdvanceTax_Sheet1.ColumnCount = 10
        Me.sprITR2SchdTR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdTR_Sheet1})
        Me.sprITR2SchdTR_Sheet1.RowCount = 10
        Me.sprITR2SchdTR_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAF.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAF_Sheet1})
        Me.sprITR2SchFAF_Sheet1.RowCount = 10
        Me.sprITR2SchFAF_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAE_Sheet1})
        Me.sprITR2SchFAE_Sheet1.RowCount = 10
        Me.sprITR2SchFAE_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAD_Sheet1})
        Me.sprITR2SchFAD_Sheet1.RowCount = 10
        Me.sprITR2SchFAD_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAC_Sheet1})
        Me.sprITR2SchFAC_Sheet1.RowCount = 10
        Me.sprITR2SchFAC_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAB_Sheet1})
        Me.sprITR2SchFAB_Sheet1.RowCount = 10
        Me.sprITR2SchFAB_Sheet1.ColumnCount = 10
        Me.sprSchITR2FAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchITR2FAA_Sheet1})
        Me.sprSchITR2FAA_Sheet1.RowCount = 10
        Me.sprSchITR2FAA_Sheet1.ColumnCount = 10
        Me.sprITR2Sch5A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2Sch5A_Sheet1})
        Me.sprITR2Sch5A_Sheet1.RowCount = 10
        Me.sprITR2Sch5A_Sheet1.ColumnCount = 10
        Me.sprSCHAMT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSCHAMT_Sheet1})
        Me.sprSCHAMT_Sheet1.RowCount = 10
        Me.sprSCHAMT_Sheet1.ColumnCount = 10
        Me.spr80ICIE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80ICIE_Sheet1})
        Me.spr80ICIE_Sheet1.RowCount = 13
        Me.spr80ICIE_Sheet1.ColumnCount = 10
        Me.sprAuditSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditSec_Sheet1})
        Me.sprAuditSec_Sheet1.RowCount = 10
        Me.sprAuditSec_Sheet1.ColumnCount = 10
        Me.sprBusinessActivity.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusinessActivity_Sheet1})
        Me.sprBusinessActivity_Sheet1.RowCount = 10
        Me.sprBusinessActivity_Sheet1.ColumnCount = 10
        Me.sprBalanceSheet.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBalanceSheet_Sheet1})
        Me.sprBalanceSheet_Sheet1.RowCount = 87
        Me.sprBalanceSheet_Sheet1.ColumnCount = 10
        Me.sprOI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOI_Sheet1})
        Me.sprOI_Sheet1.RowCount = 88
        Me.sprOI_Sheet1.ColumnCount = 10
        Me.sprGoodsTraded.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGoodsTraded_Sheet1})
        Me.sprGoodsTraded_Sheet1.RowCount = 10
        Me.sprGoodsTraded_Sheet1.ColumnCount = 10
        Me.sprRawmaterial.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRawmaterial_Sheet1})
        Me.sprRawmaterial_Sheet1.RowCount = 10
        Me.sprRawmaterial_Sheet1.ColumnCount = 10
        Me.sprFinishedProduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFinishedProduct_Sheet1})
        Me.sprFinishedProduct_Sheet1.RowCount = 10
        Me.sprFinishedProduct_Sheet1.ColumnCount = 10
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation_Sheet1.RowCount = 10
        Me.sprValidation_Sheet1.ColumnCount = 10
        Me.sprSch80IB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IB_Sheet1})
        Me.sprSch80IB_Sheet1.RowCount = 13
        Me.sprSch80IB_Sheet1.ColumnCount = 10
        Me.sprSch80IA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IA_Sheet1})
        Me.sprSch80IA_Sheet1.RowCount = 10
        Me.sprSch80IA_Sheet1.ColumnCount = 10
        Me.sprSchUD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchUD_Sheet1})
        Me.sprSchUD_Sheet1.RowCount = 10
        Me.sprSchUD_Sheet1.ColumnCount = 10
        Me.sprSch10A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch10A_Sheet1})
        Me.sprSch10A_Sheet1.RowCount = 10
        Me.sprSch10A_Sheet1.ColumnCount = 10
        Me.sprSch10AA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch10AA_Sheet1})
        Me.sprSch10AA_Sheet1.RowCount = 10
        Me.sprSch10AA_Sheet1.ColumnCount = 10
        Me.sprSetoffBfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetoffBfLosses_Sheet1})
        Me.sprSetoffBfLosses_Sheet1.RowCount = 14
        Me.sprSetoffBfLosses_Sheet1.ColumnCount = 10
        Me.FpSpread56.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread56.ActiveSheet.RowCount = 10
        Me.FpSpread56.ActiveSheet.ColumnCount = 10
        Me.sprSTCG2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG2_Sheet1})
        Me.sprSTCG2_Sheet1.RowCount = 10
        Me.sprSTCG2_Sheet1.ColumnCount = 10
        Me.FpSpread62.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread62.ActiveSheet.RowCount = 10
        Me.FpSpread62.ActiveSheet.ColumnCount = 10
        Me.FpSpread63.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread63.ActiveSheet.RowCount = 10
        Me.FpSpread63.ActiveSheet.ColumnCount = 10
        Me.FpSpread64.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread64.ActiveSheet.RowCount = 10
        Me.FpSpread64.ActiveSheet.ColumnCount = 10
        Me.FpSpread65.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread65.ActiveSheet.RowCount = 10
        Me.FpSpread65.ActiveSheet.ColumnCount = 10
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread1.ActiveSheet.RowCount = 10
        Me.FpSpread1.ActiveSheet.ColumnCount = 10
        Me.sprSTCG1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG1_Sheet1})
        Me.sprSTCG1_Sheet1.RowCount = 10
        Me.sprSTCG1_Sheet1.ColumnCount = 10
        Me.FpSpread57.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread57.ActiveSheet.RowCount = 10
        Me.FpSpread57.ActiveSheet.ColumnCount = 10
        Me.FpSpread58.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread58.ActiveSheet.RowCount = 10
        Me.FpSpread58.ActiveSheet.ColumnCount = 10
        Me.FpSpread59.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread59.ActiveSheet.RowCount = 10
        Me.FpSpread59.ActiveSheet.ColumnCount = 10
        Me.FpSpread60.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread60.ActiveSheet.RowCount = 10
        Me.FpSpread60.ActiveSheet.ColumnCount = 10
        Me.sprPLAccount.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLAccount_Sheet1})
        Me.sprPLAccount_Sheet1.RowCount = 144
        Me.sprPLAccount_Sheet1.ColumnCount = 10
        Me.FpSpread80.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread80.ActiveSheet.RowCount = 10
        Me.FpSpread80.ActiveSheet.ColumnCount = 10
        Me.sprPLDetails3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails3_Sheet1})
        Me.sprPLDetails3_Sheet1.RowCount = 10
        Me.sprPLDetails3_Sheet1.ColumnCount = 10
        Me.FpSpread82.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread82.ActiveSheet.RowCount = 10
        Me.FpSpread82.ActiveSheet.ColumnCount = 10
        Me.FpSpread83.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread83.ActiveSheet.RowCount = 10
        Me.FpSpread83.ActiveSheet.ColumnCount = 10
        Me.FpSpread84.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread84.ActiveSheet.RowCount = 10
        Me.FpSpread84.ActiveSheet.ColumnCount = 10
        Me.FpSpread85.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread85.ActiveSheet.RowCount = 10
        Me.FpSpread85.ActiveSheet.ColumnCount = 10
        Me.FpSpread74.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread74.ActiveSheet.RowCount = 10
        Me.FpSpread74.ActiveSheet.ColumnCount = 10
        Me.sprPLDetails2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails2_Sheet1})
        Me.sprPLDetails2_Sheet1.RowCount = 10
        Me.sprPLDetails2_Sheet1.ColumnCount = 10
        Me.FpSpread76.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread76.ActiveSheet.RowCount = 10
        Me.FpSpread76.ActiveSheet.ColumnCount = 10
        Me.FpSpread77.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread77.ActiveSheet.RowCount = 10
        Me.FpSpread77.ActiveSheet.ColumnCount = 10
        Me.FpSpread78.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread78.ActiveSheet.RowCount = 10
        Me.FpSpread78.ActiveSheet.ColumnCount = 10
        Me.FpSpread79.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread79.ActiveSheet.RowCount = 10
        Me.FpSpread79.ActiveSheet.ColumnCount = 10
        Me.FpSpread48.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread48.ActiveSheet.RowCount = 10
        Me.FpSpread48.ActiveSheet.ColumnCount = 10
        Me.sprPLDetails1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails1_Sheet1})
        Me.sprPLDetails1_Sheet1.RowCount = 10
        Me.sprPLDetails1_Sheet1.ColumnCount = 10
        Me.FpSpread66.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread66.ActiveSheet.RowCount = 10
        Me.FpSpread66.ActiveSheet.ColumnCount = 10
        Me.FpSpread71.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread71.ActiveSheet.RowCount = 10
        Me.FpSpread71.ActiveSheet.ColumnCount = 10
        Me.FpSpread72.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread72.ActiveSheet.RowCount = 10
        Me.FpSpread72.ActiveSheet.ColumnCount = 10
        Me.FpSpread73.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread73.ActiveSheet.RowCount = 10
        Me.FpSpread73.ActiveSheet.ColumnCount = 10
        Me.FpSpread53.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread53.ActiveSheet.RowCount = 10
        Me.FpSpread53.ActiveSheet.ColumnCount = 10
        Me.sprPLDetails4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails4_Sheet1})
        Me.sprPLDetails4_Sheet1.RowCount = 10
        Me.sprPLDetails4_Sheet1.ColumnCount = 10
        Me.FpSpread81.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread81.ActiveSheet.RowCount = 10
        Me.FpSpread81.ActiveSheet.ColumnCount = 10
        Me.FpSpread86.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread86.ActiveSheet.RowCount = 10
        Me.FpSpread86.ActiveSheet.ColumnCount = 10
        Me.FpSpread87.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread87.ActiveSheet.RowCount = 10
        Me.FpSpread87.ActiveSheet.ColumnCount = 10
        Me.FpSpread88.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread88.ActiveSheet.RowCount = 10
        Me.FpSpread88.ActiveSheet.ColumnCount = 10
        Me.sprSchBP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBP_Sheet1})
        Me.sprSchBP_Sheet1.RowCount = 80
        Me.sprSchBP_Sheet1.ColumnCount = 10
        Me.FpSpread54.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread54.ActiveSheet.RowCount = 10
        Me.FpSpread54.ActiveSheet.ColumnCount = 10
        Me.sprBP1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBP1_Sheet1})
        Me.sprBP1_Sheet1.RowCount = 10
        Me.sprBP1_Sheet1.ColumnCount = 10
        Me.FpSpread75.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread75.ActiveSheet.RowCount = 10
        Me.FpSpread75.ActiveSheet.ColumnCount = 10
        Me.FpSpread89.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread89.ActiveSheet.RowCount = 10
        Me.FpSpread89.ActiveSheet.ColumnCount = 10
        Me.FpSpread90.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread90.ActiveSheet.RowCount = 10
        Me.FpSpread90.ActiveSheet.ColumnCount = 10
        Me.FpSpread91.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread91.ActiveSheet.RowCount = 10
        Me.FpSpread91.ActiveSheet.ColumnCount = 10
        Me.sprBPSetOff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBPSetOff_Sheet1})
        Me.sprBPSetOff_Sheet1.RowCount = 10
        Me.sprBPSetOff_Sheet1.ColumnCount = 10
        Me.sprDPM.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDPM_Sheet1})
        Me.sprDPM_Sheet1.RowCount = 10
        Me.sprDPM_Sheet1.ColumnCount = 10
        Me.sprDOA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDOA_Sheet1})
        Me.sprDOA_Sheet1.RowCount = 10
        Me.sprDOA_Sheet1.ColumnCount = 10
        Me.sprDEP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDEP_Sheet1})
        Me.sprDEP_Sheet1.RowCount = 18
        Me.sprDEP_Sheet1.ColumnCount = 10
        Me.sprDCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDCG_Sheet1})
        Me.sprDCG_Sheet1.RowCount = 18
        Me.sprDCG_Sheet1.ColumnCount = 10
        Me.sprDeduction35.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction35_Sheet1})
        Me.sprDeduction35_Sheet1.RowCount = 10
        Me.sprDeduction35_Sheet1.ColumnCount = 10
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG_Sheet1.RowCount = 78
        Me.sprLTCG_Sheet1.ColumnCount = 10
        Me.sprIncChargebleIT3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncChargebleIT3_Sheet1})
        Me.sprIncChargebleIT3_Sheet1.RowCount = 10
        Me.sprIncChargebleIT3_Sheet1.ColumnCount = 10
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.RowCount = 10
        Me.sprTCS_Sheet1.ColumnCount = 10
        Me.sprTDS26QB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QB_Sheet1})
        Me.sprTDS26QB_Sheet1.RowCount = 10
        Me.sprTDS26QB_Sheet1.ColumnCount = 10
        Me.sprCGSetOffLOsses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOffLOsses_Sheet1})
        Me.sprCGSetOffLOsses_Sheet1.RowCount = 10
        Me.sprCGSetOffLOsses_Sheet1.ColumnCount = 10
        Me.sprSTCG4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG4_Sheet1})
        Me.sprSTCG4_Sheet1.RowCount = 10
        Me.sprSTCG4_Sheet1.ColumnCount = 10
        Me.sprDeduct9.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct9_Sheet1})
        Me.sprDeduct9_Sheet1.RowCount = 10
        Me.sprDeduct9_Sheet1.ColumnCount = 10
        Me.sprDeduct8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct8_Sheet1})
        Me.sprDeduct8_Sheet1.RowCount = 10
        Me.sprDeduct8_Sheet1.ColumnCount = 10
        Me.FpSpread97.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread97.ActiveSheet.RowCount = 10
        Me.FpSpread97.ActiveSheet.ColumnCount = 10
        Me.FpSpread98.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread98.ActiveSheet.RowCount = 10
        Me.FpSpread98.ActiveSheet.ColumnCount = 10
        Me.FpSpread99.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread99.ActiveSheet.RowCount = 10
        Me.FpSpread99.ActiveSheet.ColumnCount = 10
        Me.FpSpread100.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread100.ActiveSheet.RowCount = 10
        Me.FpSpread100.ActiveSheet.ColumnCount = 10
        Me.sprSTCG3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG3_Sheet1})
        Me.sprSTCG3_Sheet1.RowCount = 10
        Me.sprSTCG3_Sheet1.ColumnCount = 10
        Me.FpSpread102.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread102.ActiveSheet.RowCount = 10
        Me.FpSpread102.ActiveSheet.ColumnCount = 10
        Me.FpSpread103.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread103.ActiveSheet.RowCount = 10
        Me.FpSpread103.ActiveSheet.ColumnCount = 10
        Me.FpSpread104.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread104.ActiveSheet.RowCount = 10
        Me.FpSpread104.ActiveSheet.ColumnCount = 10
        Me.FpSpread105.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread105.ActiveSheet.RowCount = 10
        Me.FpSpread105.ActiveSheet.ColumnCount = 10
        Me.FpSpread61.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread61.ActiveSheet.RowCount = 10
        Me.FpSpread61.ActiveSheet.ColumnCount = 10
        Me.FpSpread67.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread67.ActiveSheet.RowCount = 10
        Me.FpSpread67.ActiveSheet.ColumnCount = 10
        Me.FpSpread68.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread68.ActiveSheet.RowCount = 10
        Me.FpSpread68.ActiveSheet.ColumnCount = 10
        Me.FpSpread69.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread69.ActiveSheet.RowCount = 10
        Me.FpSpread69.ActiveSheet.ColumnCount = 10
        Me.FpSpread70.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread70.ActiveSheet.RowCount = 10
        Me.FpSpread70.ActiveSheet.ColumnCount = 10
        Me.FpSpread93.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread93.ActiveSheet.RowCount = 10
        Me.FpSpread93.ActiveSheet.ColumnCount = 10
        Me.FpSpread94.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread94.ActiveSheet.RowCount = 10
        Me.FpSpread94.ActiveSheet.ColumnCount = 10
        Me.sprOS2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS2_Sheet1})
        Me.sprOS2_Sheet1.RowCount = 10
        Me.sprOS2_Sheet1.ColumnCount = 10
        Me.s.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.s.ActiveSheet.RowCount = 10
        Me.s.ActiveSheet.ColumnCount = 10
        Me.sprTenantDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTenantDetails_Sheet1})
        Me.sprTenantDetails_Sheet1.RowCount = 10
        Me.sprTenantDetails_Sheet1.ColumnCount = 10
        Me.sprITR2CoOwnerProp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2CoOwnerProp_Sheet1})
        Me.sprITR2CoOwnerProp_Sheet1.RowCount = 10
        Me.sprITR2CoOwnerProp_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAG_Sheet1})
        Me.sprITR2SchFAG_Sheet1.RowCount = 10
        Me.sprITR2SchFAG_Sheet1.ColumnCount = 10
        Me.sprITR2SchdFSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdFSI_Sheet1})
        Me.sprITR2SchdFSI_Sheet1.RowCount = 10
        Me.sprITR2SchdFSI_Sheet1.ColumnCount = 10
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.RowCount = 10
        Me.sprSchBA_Sheet1.ColumnCount = 10
        Me.sprHouseProperty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHouseProperty_Sheet1})
        Me.sprHouseProperty_Sheet1.RowCount = 10
        Me.sprHouseProperty_Sheet1.ColumnCount = 10
        Me.sprSchAMTC16.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAMTC16_Sheet1})
        Me.sprSchAMTC16_Sheet1.RowCount = 15
        Me.sprSchAMTC16_Sheet1.ColumnCount = 10
        Me.sprSchICDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchICDS_Sheet1})
        Me.sprSchICDS_Sheet1.RowCount = 10
        Me.sprSchICDS_Sheet1.ColumnCount = 10
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI_Sheet1.RowCount = 10
        Me.sprPTI_Sheet1.ColumnCount = 10
        Me.sprOtherGross.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherGross_Sheet1})
        Me.sprOtherGross_Sheet1.RowCount = 10
        Me.sprOtherGross_Sheet1.ColumnCount = 10
        Me.sprImmovableAsset.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprImmovableAsset_Sheet1})
        Me.sprImmovableAsset_Sheet1.RowCount = 10
        Me.sprImmovableAsset_Sheet1.ColumnCount = 10
        Me.sprAOPDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAOPDetails_Sheet1})
        Me.sprAOPDetails_Sheet1.RowCount = 10
        Me.sprAOPDetails_Sheet1.ColumnCount = 10
        Me.sprSchAlMobable.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAlMobable_Sheet1})
        Me.sprSchAlMobable_Sheet1.RowCount = 10
        Me.sprSchAlMobable_Sheet1.ColumnCount = 10
        Me.sprBPSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBPSec_Sheet1})
        Me.sprBPSec_Sheet1.RowCount = 10
        Me.sprBPSec_Sheet1.ColumnCount = 10
        Me.sprBankForeign.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBankForeign_Sheet1})
        Me.sprBankForeign_Sheet1.RowCount = 10
        Me.sprBankForeign_Sheet1.ColumnCount = 10
        Me.ClientSize = New System.Drawing.Size(1200, 700)
        Me.Name = "frmITR317"
        Me.Text = "frmITR317"
        Me.ResumeLayout(False)
    End Sub
End Class
