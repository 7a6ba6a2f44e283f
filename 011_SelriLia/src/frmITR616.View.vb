' The plainest working view of frmITR616: the code declares its controls but holds no InitializeComponent.
' Written for the build: every declared control is created under its tab page (from the validation grid's
' tab and control tags, else beside its neighbours in the declarations), in a plain grid layout; the
' handlers are joined by the Handles clauses of the other files.
Partial Class frmITR616

    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel54 = New System.Windows.Forms.Panel()
        Me.rdoPEIndiaNo = New System.Windows.Forms.RadioButton()
        Me.rdoPEIndiaYes = New System.Windows.Forms.RadioButton()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.rdoNo = New System.Windows.Forms.RadioButton()
        Me.rdoYes = New System.Windows.Forms.RadioButton()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.mskReprPAN = New System.Windows.Forms.TextBox()
        Me.txtReprAddress = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.txtReprName = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAssesseeName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMobileNo2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mskDOB = New System.Windows.Forms.MaskedTextBox()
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
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtEmail1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtSTDCode = New System.Windows.Forms.TextBox()
        Me.txtMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtPhoneNo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.rdo94ANo = New System.Windows.Forms.RadioButton()
        Me.rdo94AYes = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label259 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.sprBusinessActivity = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusinessActivity_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboAccountant = New System.Windows.Forms.ComboBox()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.sprAuditSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.cbo92E = New System.Windows.Forms.ComboBox()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.cboSec44AAYesNo = New System.Windows.Forms.ComboBox()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.txtAuditorMembershipNo = New System.Windows.Forms.TextBox()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.txtAuditorNameProprietorshipFirm = New System.Windows.Forms.TextBox()
        Me.cboSec44ABabYesNo = New System.Windows.Forms.ComboBox()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.mskAuditorPAN = New System.Windows.Forms.TextBox()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.mskDateofAuditReport1 = New System.Windows.Forms.MaskedTextBox()
        Me.mskFurnishingDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.sprBalanceSheet = New FarPoint.Win.Spread.FpSpread()
        Me.sprBalanceSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.pnlPLDetails4 = New System.Windows.Forms.Panel()
        Me.Panel77 = New System.Windows.Forms.Panel()
        Me.btnPLDetails4 = New System.Windows.Forms.Button()
        Me.sprPLDetails4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel83 = New System.Windows.Forms.Panel()
        Me.Panel89 = New System.Windows.Forms.Panel()
        Me.Panel90 = New System.Windows.Forms.Panel()
        Me.Panel91 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails3 = New System.Windows.Forms.Panel()
        Me.Panel84 = New System.Windows.Forms.Panel()
        Me.btnPLDetails3 = New System.Windows.Forms.Button()
        Me.sprPLDetails3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel85 = New System.Windows.Forms.Panel()
        Me.Panel86 = New System.Windows.Forms.Panel()
        Me.Panel87 = New System.Windows.Forms.Panel()
        Me.Panel88 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails2 = New System.Windows.Forms.Panel()
        Me.Panel78 = New System.Windows.Forms.Panel()
        Me.btnPLDetails2 = New System.Windows.Forms.Button()
        Me.sprPLDetails2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel79 = New System.Windows.Forms.Panel()
        Me.Panel80 = New System.Windows.Forms.Panel()
        Me.Panel81 = New System.Windows.Forms.Panel()
        Me.Panel82 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails1 = New System.Windows.Forms.Panel()
        Me.Panel72 = New System.Windows.Forms.Panel()
        Me.btnPLDetails1 = New System.Windows.Forms.Button()
        Me.sprPLDetails1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel73 = New System.Windows.Forms.Panel()
        Me.Panel74 = New System.Windows.Forms.Panel()
        Me.Panel75 = New System.Windows.Forms.Panel()
        Me.Panel76 = New System.Windows.Forms.Panel()
        Me.sprPLAccount = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLAccount_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.sprOI = New FarPoint.Win.Spread.FpSpread()
        Me.sprOI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label237 = New System.Windows.Forms.Label()
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.Label244 = New System.Windows.Forms.Label()
        Me.sprFinishedProduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprFinishedProduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprRawmaterial = New FarPoint.Win.Spread.FpSpread()
        Me.sprRawmaterial_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Label242 = New System.Windows.Forms.Label()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.sprGoodsTraded = New FarPoint.Win.Spread.FpSpread()
        Me.sprGoodsTraded_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label239 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtBusinessIncome = New System.Windows.Forms.TextBox()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.txtPFFromSpecifiedBusiness = New System.Windows.Forms.TextBox()
        Me.txtPFFromSpeculativeBusiness = New System.Windows.Forms.TextBox()
        Me.txtPGFromBusiness = New System.Windows.Forms.TextBox()
        Me.txtDeduction10A = New System.Windows.Forms.TextBox()
        Me.txtDeductionChapVIA = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAII = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAI = New System.Windows.Forms.TextBox()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label248 = New System.Windows.Forms.Label()
        Me.Label247 = New System.Windows.Forms.Label()
        Me.Label246 = New System.Windows.Forms.Label()
        Me.Label245 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtDeemedncome115JB = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCrYear = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtSTGCAppRate = New System.Windows.Forms.TextBox()
        Me.Label222 = New System.Windows.Forms.Label()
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
        Me.txtLTCG15Per = New System.Windows.Forms.TextBox()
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
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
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
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxesPaid = New System.Windows.Forms.TextBox()
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtAggregateLiability = New System.Windows.Forms.TextBox()
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtRelief90 = New System.Windows.Forms.TextBox()
        Me.txtInt234C = New System.Windows.Forms.TextBox()
        Me.txtRelief91 = New System.Windows.Forms.TextBox()
        Me.txtInt234B = New System.Windows.Forms.TextBox()
        Me.txtSplRateTax = New System.Windows.Forms.TextBox()
        Me.txtInt234A = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.txtTaxPayableOnTotalIncome = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.txtEduCess = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.txtGrossTaxLiability = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtTotalRelief = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.txtNetTaxLiability = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label273 = New System.Windows.Forms.Label()
        Me.Label275 = New System.Windows.Forms.Label()
        Me.Label276 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtFormPlace = New System.Windows.Forms.TextBox()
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
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.txtRentEarlierYear = New System.Windows.Forms.TextBox()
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
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.txtNetTotalFromBP = New System.Windows.Forms.TextBox()
        Me.Label270 = New System.Windows.Forms.Label()
        Me.sprBPSetOff = New FarPoint.Win.Spread.FpSpread()
        Me.sprBPSetOff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlBP1 = New System.Windows.Forms.Panel()
        Me.Panel92 = New System.Windows.Forms.Panel()
        Me.btnBP1 = New System.Windows.Forms.Button()
        Me.sprBP1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprBP1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel93 = New System.Windows.Forms.Panel()
        Me.Panel94 = New System.Windows.Forms.Panel()
        Me.Panel95 = New System.Windows.Forms.Panel()
        Me.Panel96 = New System.Windows.Forms.Panel()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.sprSchBP = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.sprDOA = New FarPoint.Win.Spread.FpSpread()
        Me.sprDOA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.sprDPM = New FarPoint.Win.Spread.FpSpread()
        Me.sprDPM_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.sprDeduction35 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction35_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.sprDCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprDCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.sprDEP = New FarPoint.Win.Spread.FpSpread()
        Me.sprDEP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.pnlSTCG2 = New System.Windows.Forms.Panel()
        Me.Panel62 = New System.Windows.Forms.Panel()
        Me.btnSTCG2 = New System.Windows.Forms.Button()
        Me.sprSTCG2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel63 = New System.Windows.Forms.Panel()
        Me.Panel64 = New System.Windows.Forms.Panel()
        Me.Panel65 = New System.Windows.Forms.Panel()
        Me.Panel66 = New System.Windows.Forms.Panel()
        Me.pnlSTCG1 = New System.Windows.Forms.Panel()
        Me.btnSTCG1 = New System.Windows.Forms.Button()
        Me.sprSTCG1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel58 = New System.Windows.Forms.Panel()
        Me.Panel59 = New System.Windows.Forms.Panel()
        Me.Panel60 = New System.Windows.Forms.Panel()
        Me.Panel61 = New System.Windows.Forms.Panel()
        Me.txtTotalCGSTCG = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.sprSTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.sprLTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalLTCG = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.pnlLTCG2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnLTCG2 = New System.Windows.Forms.Button()
        Me.sprDeduct2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.pnlLTCG1 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.btnLTCG1 = New System.Windows.Forms.Button()
        Me.sprDeduct1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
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
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.txtUD5 = New System.Windows.Forms.TextBox()
        Me.txtUD6 = New System.Windows.Forms.TextBox()
        Me.txtUD4 = New System.Windows.Forms.TextBox()
        Me.txtUD3 = New System.Windows.Forms.TextBox()
        Me.txtUD2 = New System.Windows.Forms.TextBox()
        Me.txtUD1 = New System.Windows.Forms.TextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.txtTotalSch10AA = New System.Windows.Forms.TextBox()
        Me.Label269 = New System.Windows.Forms.Label()
        Me.sprSch10AA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch10AA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalSch10A = New System.Windows.Forms.TextBox()
        Me.Label268 = New System.Windows.Forms.Label()
        Me.sprSch10A = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch10A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBfCfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprBfCfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label265 = New System.Windows.Forms.Label()
        Me.sprSchUD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchUD_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.sprSch80IA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.sprSch80IB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80ICIE = New FarPoint.Win.Spread.FpSpread()
        Me.spr80ICIE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.txtISchEITotal = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtOtherExemptIncome = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtGrossAgri = New System.Windows.Forms.TextBox()
        Me.txtLTCGExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestExmptIncome = New System.Windows.Forms.TextBox()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.txtSellerTDS = New System.Windows.Forms.TextBox()
        Me.Label277 = New System.Windows.Forms.Label()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.txtTotalAdvanceTax = New System.Windows.Forms.TextBox()
        Me.txtTDS16A = New System.Windows.Forms.TextBox()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label278 = New System.Windows.Forms.Label()
        Me.sprTDS26QB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QB_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtOldCompanyName = New System.Windows.Forms.TextBox()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.cboCompanyType = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtNoticeNo = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.sprHoldingStatus = New FarPoint.Win.Spread.FpSpread()
        Me.sprHoldingStatus_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboHoldingStatus = New System.Windows.Forms.ComboBox()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.TabPage29 = New System.Windows.Forms.TabPage()
        Me.sprBusiness = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusiness_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.sprKeyPersons = New FarPoint.Win.Spread.FpSpread()
        Me.sprKeyPersons_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.sprShareHolder = New FarPoint.Win.Spread.FpSpread()
        Me.sprShareHolder_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.sprNatureOFCompany = New FarPoint.Win.Spread.FpSpread()
        Me.sprNatureOFCompany_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.pnlBSDetails = New System.Windows.Forms.Panel()
        Me.Panel107 = New System.Windows.Forms.Panel()
        Me.btnBSDetails = New System.Windows.Forms.Button()
        Me.sprBSDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprBSDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel108 = New System.Windows.Forms.Panel()
        Me.Panel109 = New System.Windows.Forms.Panel()
        Me.Panel110 = New System.Windows.Forms.Panel()
        Me.Panel111 = New System.Windows.Forms.Panel()
        Me.Panel97 = New System.Windows.Forms.Panel()
        Me.Button92 = New System.Windows.Forms.Button()
        Me.FpSpread92 = New FarPoint.Win.Spread.FpSpread()
        Me.Button97 = New System.Windows.Forms.Button()
        Me.FpSpread97 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel103 = New System.Windows.Forms.Panel()
        Me.Button98 = New System.Windows.Forms.Button()
        Me.FpSpread98 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel104 = New System.Windows.Forms.Panel()
        Me.Button99 = New System.Windows.Forms.Button()
        Me.FpSpread99 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel105 = New System.Windows.Forms.Panel()
        Me.Button100 = New System.Windows.Forms.Button()
        Me.FpSpread100 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel106 = New System.Windows.Forms.Panel()
        Me.Button101 = New System.Windows.Forms.Button()
        Me.FpSpread101 = New FarPoint.Win.Spread.FpSpread()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtCIN = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDesignation = New System.Windows.Forms.TextBox()
        Me.sprMAT15 = New FarPoint.Win.Spread.FpSpread()
        Me.sprMAT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPLAcntPrepAsperAGM = New System.Windows.Forms.ComboBox()
        Me.cboPLAcctFlg = New System.Windows.Forms.ComboBox()
        Me.cboPLAcntPrepSchedVICompAct = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.sprMATC = New FarPoint.Win.Spread.FpSpread()
        Me.sprMATC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtAmtOfTaxWithCred = New System.Windows.Forms.TextBox()
        Me.txtTaxOthProvCurrAssYr = New System.Windows.Forms.TextBox()
        Me.txtTaxUs115JBCurrAssYr = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.txtAmtMATLiabAllAssYrAvailSubseqYr = New System.Windows.Forms.TextBox()
        Me.txtAmtTaxCredUs115JAA = New System.Windows.Forms.TextBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.sprBBS = New FarPoint.Win.Spread.FpSpread()
        Me.sprBBS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.sprDDT = New FarPoint.Win.Spread.FpSpread()
        Me.sprDDT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.sprDDTDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprDDTDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlDDTDetail = New System.Windows.Forms.Panel()
        Me.pnlBBSDetail = New System.Windows.Forms.Panel()
        Me.btnBBSDetailClose = New System.Windows.Forms.Button()
        Me.btnDDTDetailClose = New System.Windows.Forms.Button()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.txtIncChargeableNormalRate = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.sprBBSDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprBBSDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetoffBfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetoffBfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCurrYearSetoff = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrYearSetoff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.cboFormType = New System.Windows.Forms.ComboBox()
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
        Me.PicValidateData = New System.Windows.Forms.PictureBox()
        Me.PicUploadReturn = New System.Windows.Forms.PictureBox()
        Me.PicImportXML = New System.Windows.Forms.PictureBox()
        Me.PicGenerateXML = New System.Windows.Forms.PictureBox()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.PicSave = New System.Windows.Forms.PictureBox()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.txtSchdSITotal = New System.Windows.Forms.TextBox()
        Me.sprIncChargebleIT3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncChargebleIT3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSITAXTotal = New System.Windows.Forms.TextBox()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView2 = New FarPoint.Win.Spread.SheetView()
        Me.Label274 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.Label293 = New System.Windows.Forms.Label()
        Me.Label294 = New System.Windows.Forms.Label()
        Me.Label295 = New System.Windows.Forms.Label()
        Me.Label296 = New System.Windows.Forms.Label()
        Me.Label297 = New System.Windows.Forms.Label()
        Me.Label298 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView3 = New FarPoint.Win.Spread.SheetView()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label299 = New System.Windows.Forms.Label()
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label301 = New System.Windows.Forms.Label()
        Me.Label302 = New System.Windows.Forms.Label()
        Me.FpSpread3 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView4 = New FarPoint.Win.Spread.SheetView()
        Me.Label303 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label304 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label305 = New System.Windows.Forms.Label()
        Me.Label306 = New System.Windows.Forms.Label()
        Me.Label307 = New System.Windows.Forms.Label()
        Me.Label308 = New System.Windows.Forms.Label()
        Me.Label309 = New System.Windows.Forms.Label()
        Me.Label310 = New System.Windows.Forms.Label()
        Me.Label311 = New System.Windows.Forms.Label()
        Me.Label312 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.FpSpread4 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView5 = New FarPoint.Win.Spread.SheetView()
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.picValidateXML = New System.Windows.Forms.PictureBox()
        Me.Label290 = New System.Windows.Forms.Label()
        Me.txtSEBIRegNo = New System.Windows.Forms.TextBox()
        Me.Label313 = New System.Windows.Forms.Label()
        Me.cboFPI = New System.Windows.Forms.ComboBox()
        Me.Label314 = New System.Windows.Forms.Label()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.txtNoofBankAcc = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.txtIFSC = New System.Windows.Forms.TextBox()
        Me.txtBankAcNumber = New System.Windows.Forms.TextBox()
        Me.Label315 = New System.Windows.Forms.Label()
        Me.Label316 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.cboAccType = New System.Windows.Forms.ComboBox()
        Me.Label317 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label318 = New System.Windows.Forms.Label()
        Me.Label319 = New System.Windows.Forms.Label()
        Me.Label320 = New System.Windows.Forms.Label()
        Me.txtTaxPybleOnRebate = New System.Windows.Forms.TextBox()
        Me.Label321 = New System.Windows.Forms.Label()
        Me.txtRebate87A = New System.Windows.Forms.TextBox()
        Me.Label322 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label323 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label324 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label325 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label326 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label327 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label328 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label329 = New System.Windows.Forms.Label()
        Me.Label330 = New System.Windows.Forms.Label()
        Me.Label331 = New System.Windows.Forms.Label()
        Me.txtRelief89 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label332 = New System.Windows.Forms.Label()
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.Label333 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label334 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label335 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label336 = New System.Windows.Forms.Label()
        Me.Label337 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label338 = New System.Windows.Forms.Label()
        Me.Label339 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label340 = New System.Windows.Forms.Label()
        Me.Label341 = New System.Windows.Forms.Label()
        Me.Label342 = New System.Windows.Forms.Label()
        Me.Label343 = New System.Windows.Forms.Label()
        Me.Label344 = New System.Windows.Forms.Label()
        Me.Label345 = New System.Windows.Forms.Label()
        Me.Label346 = New System.Windows.Forms.Label()
        Me.Label347 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.FpSpread5 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView6 = New FarPoint.Win.Spread.SheetView()
        Me.Label348 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label349 = New System.Windows.Forms.Label()
        Me.Label350 = New System.Windows.Forms.Label()
        Me.Label351 = New System.Windows.Forms.Label()
        Me.Label352 = New System.Windows.Forms.Label()
        Me.Label353 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.cboYNOutsideIndia = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label355 = New System.Windows.Forms.Label()
        Me.Label356 = New System.Windows.Forms.Label()
        Me.Label357 = New System.Windows.Forms.Label()
        Me.Label354 = New System.Windows.Forms.Label()
        Me.sprHouseProperty = New FarPoint.Win.Spread.FpSpread()
        Me.sprHouseProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbTenant = New System.Windows.Forms.GroupBox()
        Me.sprTenantDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTenantDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpITR2CoOwnProperty = New System.Windows.Forms.GroupBox()
        Me.sprITR2CoOwnerProp = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2CoOwnerProp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnTenantDetails = New System.Windows.Forms.Button()
        Me.pnlSTCG4 = New System.Windows.Forms.Panel()
        Me.sprSTCG4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.FpSpread43 = New FarPoint.Win.Spread.FpSpread()
        Me.btnSTCG4 = New System.Windows.Forms.Button()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.FpSpread49 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.FpSpread52 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlSTCG3 = New System.Windows.Forms.Panel()
        Me.Panel57 = New System.Windows.Forms.Panel()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.FpSpread9 = New FarPoint.Win.Spread.FpSpread()
        Me.btnSTCG3 = New System.Windows.Forms.Button()
        Me.sprSTCG3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel56 = New System.Windows.Forms.Panel()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.FpSpread57 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel67 = New System.Windows.Forms.Panel()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.FpSpread58 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel68 = New System.Windows.Forms.Panel()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.FpSpread59 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel69 = New System.Windows.Forms.Panel()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.FpSpread60 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG7 = New System.Windows.Forms.Panel()
        Me.sprDeduct7 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct7_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnLTCG7 = New System.Windows.Forms.Button()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.FpSpread8 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.FpSpread40 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel42 = New System.Windows.Forms.Panel()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.FpSpread42 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.FpSpread48 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG8 = New System.Windows.Forms.Panel()
        Me.sprDeduct8 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct8_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.FpSpread41 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG8 = New System.Windows.Forms.Button()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.FpSpread50 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel52 = New System.Windows.Forms.Panel()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.FpSpread51 = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOffLOsses = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOffLOsses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOS2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOS2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDTAA = New System.Windows.Forms.TextBox()
        Me.Label358 = New System.Windows.Forms.Label()
        Me.txtTotalDedcuctionAllowable = New System.Windows.Forms.TextBox()
        Me.txtNetAgriIncome = New System.Windows.Forms.TextBox()
        Me.Label359 = New System.Windows.Forms.Label()
        Me.txtUnabsorbedAgriIncome = New System.Windows.Forms.TextBox()
        Me.Label360 = New System.Windows.Forms.Label()
        Me.txtExpenditureIncome = New System.Windows.Forms.TextBox()
        Me.Label361 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.sprITR2SchdFSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdFSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAG = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label116 = New System.Windows.Forms.Label()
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
        Me.Label109 = New System.Windows.Forms.Label()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtAuditorName = New System.Windows.Forms.ComboBox()
        Me.chkAutoCalculatrDEM = New System.Windows.Forms.CheckBox()
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.Label363 = New System.Windows.Forms.Label()
        Me.sprMAT = New FarPoint.Win.Spread.FpSpread()
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.Label364 = New System.Windows.Forms.Label()
        Me.sprAuditReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtSchICDSTotal = New System.Windows.Forms.TextBox()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.sprSchICDS = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchICDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label365 = New System.Windows.Forms.Label()
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label366 = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label362 = New System.Windows.Forms.Label()
        Me.txtTaxReliefAY = New System.Windows.Forms.MaskedTextBox()
        Me.lblChrome = New System.Windows.Forms.Label()
        Me.Label369 = New System.Windows.Forms.Label()
        Me.Label368 = New System.Windows.Forms.Label()
        Me.Label367 = New System.Windows.Forms.Label()
        Me.Label370 = New System.Windows.Forms.Label()
        Me.Label371 = New System.Windows.Forms.Label()
        Me.Label372 = New System.Windows.Forms.Label()
        Me.cboUnderLiquidation = New System.Windows.Forms.ComboBox()
        Me.cboIsIfsc = New System.Windows.Forms.ComboBox()
        Me.cboRegistratedLaw = New System.Windows.Forms.ComboBox()
        Me.cbo90A1 = New System.Windows.Forms.ComboBox()
        Me.cboTurnOver = New System.Windows.Forms.ComboBox()
        Me.cbo115BA = New System.Windows.Forms.ComboBox()
        Me.Label373 = New System.Windows.Forms.Label()
        Me.txtAuditFirmRegNo = New System.Windows.Forms.TextBox()
        Me.sprOL = New FarPoint.Win.Spread.FpSpread()
        Me.sprOL_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label374 = New System.Windows.Forms.Label()
        Me.pnlOLRecOth = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.btnOLRecOth = New System.Windows.Forms.Button()
        Me.sprOLRecOth = New FarPoint.Win.Spread.FpSpread()
        Me.sprOLRecOth_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.pnlOlSale = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.btnOLSal = New System.Windows.Forms.Button()
        Me.sprOlSale = New FarPoint.Win.Spread.FpSpread()
        Me.sprOlSale_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.pnlOLPayment = New System.Windows.Forms.Panel()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.btnOLPayment = New System.Windows.Forms.Button()
        Me.sprOLPayment = New FarPoint.Win.Spread.FpSpread()
        Me.sprOLPayment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.txt115BBF = New System.Windows.Forms.TextBox()
        Me.Label375 = New System.Windows.Forms.Label()
        Me.txtSur25 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label376 = New System.Windows.Forms.Label()
        Me.txtTotalSur = New System.Windows.Forms.TextBox()
        Me.txtCashDepo = New System.Windows.Forms.TextBox()
        Me.Label377 = New System.Windows.Forms.Label()
        Me.chk92E = New System.Windows.Forms.CheckBox()
        Me.msk92E = New System.Windows.Forms.MaskedTextBox()
        Me.sprBPSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.sprAOPShare_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAOPShare = New FarPoint.Win.Spread.FpSpread()
        Me.txtShareProfitFirm = New System.Windows.Forms.TextBox()
        Me.txtTotSurcharge = New System.Windows.Forms.TextBox()
        Me.sprExempt_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOtherGross_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtOS115BBF = New System.Windows.Forms.TextBox()
        Me.txtOS115BBE = New System.Windows.Forms.TextBox()
        Me.cboBankFlag = New System.Windows.Forms.ComboBox()
        Me.sprBankForeign_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlBPSec = New System.Windows.Forms.Panel()
        Me.txtArrearsOfRent = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.Panel1.Name = "Panel1"
        Me.Panel2.Name = "Panel2"
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1.Name = "TabPage1"
        Me.Panel54.Name = "Panel54"
        Me.rdoPEIndiaNo.Name = "rdoPEIndiaNo"
        Me.rdoPEIndiaYes.Name = "rdoPEIndiaYes"
        Me.Label204.Name = "Label204"
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.Label203.Name = "Label203"
        Me.rdoNo.Name = "rdoNo"
        Me.rdoYes.Name = "rdoYes"
        Me.cboCountry.Name = "cboCountry"
        Me.txtEmail2.Name = "txtEmail2"
        Me.Label231.Name = "Label231"
        Me.Label192.Name = "Label192"
        Me.mskReprPAN.Name = "mskReprPAN"
        Me.txtReprAddress.Name = "txtReprAddress"
        Me.Label191.Name = "Label191"
        Me.txtReprName.Name = "txtReprName"
        Me.Label32.Name = "Label32"
        Me.Label190.Name = "Label190"
        Me.Label31.Name = "Label31"
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.Label30.Name = "Label30"
        Me.Label166.Name = "Label166"
        Me.Label28.Name = "Label28"
        Me.Label1.Name = "Label1"
        Me.txtAssesseeName.Name = "txtAssesseeName"
        Me.Label4.Name = "Label4"
        Me.txtMobileNo2.Name = "txtMobileNo2"
        Me.Label5.Name = "Label5"
        Me.mskDOB.Name = "mskDOB"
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
        Me.Label17.Name = "Label17"
        Me.Label18.Name = "Label18"
        Me.txtEmail1.Name = "txtEmail1"
        Me.Label20.Name = "Label20"
        Me.txtSTDCode.Name = "txtSTDCode"
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.Label19.Name = "Label19"
        Me.Panel3.Name = "Panel3"
        Me.RadioButton12.Name = "RadioButton12"
        Me.rdo94ANo.Name = "rdo94ANo"
        Me.rdo94AYes.Name = "rdo94AYes"
        Me.RadioButton11.Name = "RadioButton11"
        Me.Label255.Name = "Label255"
        Me.Label262.Name = "Label262"
        Me.Label256.Name = "Label256"
        Me.Label257.Name = "Label257"
        Me.Label258.Name = "Label258"
        Me.Label259.Name = "Label259"
        Me.ComboBox4.Name = "ComboBox4"
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox11.Name = "TextBox11"
        Me.Label261.Name = "Label261"
        Me.TextBox12.Name = "TextBox12"
        Me.Label260.Name = "Label260"
        Me.RadioButton10.Name = "RadioButton10"
        Me.ComboBox3.Name = "ComboBox3"
        Me.RadioButton9.Name = "RadioButton9"
        Me.sprBusinessActivity.Name = "sprBusinessActivity"
        Me.cboAccountant.Name = "cboAccountant"
        Me.Label223.Name = "Label223"
        Me.Label205.Name = "Label205"
        Me.Label206.Name = "Label206"
        Me.sprAuditSec.Name = "sprAuditSec"
        Me.Label208.Name = "Label208"
        Me.cbo92E.Name = "cbo92E"
        Me.Label216.Name = "Label216"
        Me.cboSec44AAYesNo.Name = "cboSec44AAYesNo"
        Me.Label215.Name = "Label215"
        Me.txtAuditorMembershipNo.Name = "txtAuditorMembershipNo"
        Me.Label207.Name = "Label207"
        Me.Label214.Name = "Label214"
        Me.txtAuditorNameProprietorshipFirm.Name = "txtAuditorNameProprietorshipFirm"
        Me.cboSec44ABabYesNo.Name = "cboSec44ABabYesNo"
        Me.Label213.Name = "Label213"
        Me.mskAuditorPAN.Name = "mskAuditorPAN"
        Me.Label210.Name = "Label210"
        Me.Label212.Name = "Label212"
        Me.mskDateofAuditReport1.Name = "mskDateofAuditReport1"
        Me.mskFurnishingDate.Name = "mskFurnishingDate"
        Me.Label211.Name = "Label211"
        Me.TabPage24.Name = "TabPage24"
        Me.Label224.Name = "Label224"
        Me.sprBalanceSheet.Name = "sprBalanceSheet"
        Me.TabPage25.Name = "TabPage25"
        Me.pnlPLDetails4.Name = "pnlPLDetails4"
        Me.Panel77.Name = "Panel77"
        Me.btnPLDetails4.Name = "btnPLDetails4"
        Me.sprPLDetails4.Name = "sprPLDetails4"
        Me.Panel83.Name = "Panel83"
        Me.Panel89.Name = "Panel89"
        Me.Panel90.Name = "Panel90"
        Me.Panel91.Name = "Panel91"
        Me.pnlPLDetails3.Name = "pnlPLDetails3"
        Me.Panel84.Name = "Panel84"
        Me.btnPLDetails3.Name = "btnPLDetails3"
        Me.sprPLDetails3.Name = "sprPLDetails3"
        Me.Panel85.Name = "Panel85"
        Me.Panel86.Name = "Panel86"
        Me.Panel87.Name = "Panel87"
        Me.Panel88.Name = "Panel88"
        Me.pnlPLDetails2.Name = "pnlPLDetails2"
        Me.Panel78.Name = "Panel78"
        Me.btnPLDetails2.Name = "btnPLDetails2"
        Me.sprPLDetails2.Name = "sprPLDetails2"
        Me.Panel79.Name = "Panel79"
        Me.Panel80.Name = "Panel80"
        Me.Panel81.Name = "Panel81"
        Me.Panel82.Name = "Panel82"
        Me.pnlPLDetails1.Name = "pnlPLDetails1"
        Me.Panel72.Name = "Panel72"
        Me.btnPLDetails1.Name = "btnPLDetails1"
        Me.sprPLDetails1.Name = "sprPLDetails1"
        Me.Panel73.Name = "Panel73"
        Me.Panel74.Name = "Panel74"
        Me.Panel75.Name = "Panel75"
        Me.Panel76.Name = "Panel76"
        Me.sprPLAccount.Name = "sprPLAccount"
        Me.Label229.Name = "Label229"
        Me.TabPage26.Name = "TabPage26"
        Me.sprOI.Name = "sprOI"
        Me.Label237.Name = "Label237"
        Me.TabPage27.Name = "TabPage27"
        Me.Label244.Name = "Label244"
        Me.sprFinishedProduct.Name = "sprFinishedProduct"
        Me.sprRawmaterial.Name = "sprRawmaterial"
        Me.Label243.Name = "Label243"
        Me.Label242.Name = "Label242"
        Me.Label241.Name = "Label241"
        Me.sprGoodsTraded.Name = "sprGoodsTraded"
        Me.Label239.Name = "Label239"
        Me.TabPage2.Name = "TabPage2"
        Me.txtBusinessIncome.Name = "txtBusinessIncome"
        Me.Label178.Name = "Label178"
        Me.txtPFFromSpecifiedBusiness.Name = "txtPFFromSpecifiedBusiness"
        Me.txtPFFromSpeculativeBusiness.Name = "txtPFFromSpeculativeBusiness"
        Me.txtPGFromBusiness.Name = "txtPGFromBusiness"
        Me.txtDeduction10A.Name = "txtDeduction10A"
        Me.txtDeductionChapVIA.Name = "txtDeductionChapVIA"
        Me.txtDeductVIAII.Name = "txtDeductVIAII"
        Me.txtDeductVIAI.Name = "txtDeductVIAI"
        Me.Label251.Name = "Label251"
        Me.Label250.Name = "Label250"
        Me.Label249.Name = "Label249"
        Me.Label248.Name = "Label248"
        Me.Label247.Name = "Label247"
        Me.Label246.Name = "Label246"
        Me.Label245.Name = "Label245"
        Me.Label142.Name = "Label142"
        Me.txtTotal.Name = "txtTotal"
        Me.txtDeemedncome115JB.Name = "txtDeemedncome115JB"
        Me.txtLossesOfCrYear.Name = "txtLossesOfCrYear"
        Me.Label61.Name = "Label61"
        Me.Label59.Name = "Label59"
        Me.Label34.Name = "Label34"
        Me.txtSTGCAppRate.Name = "txtSTGCAppRate"
        Me.Label222.Name = "Label222"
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
        Me.txtLTCG15Per.Name = "txtLTCG15Per"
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
        Me.Label60.Name = "Label60"
        Me.Label41.Name = "Label41"
        Me.Label42.Name = "Label42"
        Me.Label58.Name = "Label58"
        Me.Label43.Name = "Label43"
        Me.Label57.Name = "Label57"
        Me.Label51.Name = "Label51"
        Me.Label56.Name = "Label56"
        Me.Label52.Name = "Label52"
        Me.Label55.Name = "Label55"
        Me.Label53.Name = "Label53"
        Me.Label54.Name = "Label54"
        Me.TabPage3.Name = "TabPage3"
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
        Me.Label89.Name = "Label89"
        Me.Label90.Name = "Label90"
        Me.txtRefund.Name = "txtRefund"
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txtTotalTaxesPaid.Name = "txtTotalTaxesPaid"
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.Label92.Name = "Label92"
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.Label93.Name = "Label93"
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.Label94.Name = "Label94"
        Me.txtAggregateLiability.Name = "txtAggregateLiability"
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.Label95.Name = "Label95"
        Me.txtRelief90.Name = "txtRelief90"
        Me.txtInt234C.Name = "txtInt234C"
        Me.txtRelief91.Name = "txtRelief91"
        Me.txtInt234B.Name = "txtInt234B"
        Me.txtSplRateTax.Name = "txtSplRateTax"
        Me.txtInt234A.Name = "txtInt234A"
        Me.Label107.Name = "Label107"
        Me.Label106.Name = "Label106"
        Me.txtTaxPayableOnTotalIncome.Name = "txtTaxPayableOnTotalIncome"
        Me.Label105.Name = "Label105"
        Me.txtEduCess.Name = "txtEduCess"
        Me.Label104.Name = "Label104"
        Me.txtGrossTaxLiability.Name = "txtGrossTaxLiability"
        Me.Label103.Name = "Label103"
        Me.txtTotalRelief.Name = "txtTotalRelief"
        Me.Label101.Name = "Label101"
        Me.Label99.Name = "Label99"
        Me.txtNetTaxLiability.Name = "txtNetTaxLiability"
        Me.Label98.Name = "Label98"
        Me.Label97.Name = "Label97"
        Me.Label141.Name = "Label141"
        Me.Label272.Name = "Label272"
        Me.Label273.Name = "Label273"
        Me.Label275.Name = "Label275"
        Me.Label276.Name = "Label276"
        Me.Label21.Name = "Label21"
        Me.mskFormDate.Name = "mskFormDate"
        Me.Label62.Name = "Label62"
        Me.txtFormPlace.Name = "txtFormPlace"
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
        Me.Label138.Name = "Label138"
        Me.Label140.Name = "Label140"
        Me.txtRentEarlierYear.Name = "txtRentEarlierYear"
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
        Me.TabPage8.Name = "TabPage8"
        Me.txtNetTotalFromBP.Name = "txtNetTotalFromBP"
        Me.Label270.Name = "Label270"
        Me.sprBPSetOff.Name = "sprBPSetOff"
        Me.pnlBP1.Name = "pnlBP1"
        Me.Panel92.Name = "Panel92"
        Me.btnBP1.Name = "btnBP1"
        Me.sprBP1.Name = "sprBP1"
        Me.Panel93.Name = "Panel93"
        Me.Panel94.Name = "Panel94"
        Me.Panel95.Name = "Panel95"
        Me.Panel96.Name = "Panel96"
        Me.Label179.Name = "Label179"
        Me.sprSchBP.Name = "sprSchBP"
        Me.TabPage20.Name = "TabPage20"
        Me.sprDOA.Name = "sprDOA"
        Me.Label168.Name = "Label168"
        Me.Label167.Name = "Label167"
        Me.sprDPM.Name = "sprDPM"
        Me.TabPage17.Name = "TabPage17"
        Me.sprDeduction35.Name = "sprDeduction35"
        Me.Label271.Name = "Label271"
        Me.sprDCG.Name = "sprDCG"
        Me.Label170.Name = "Label170"
        Me.sprDEP.Name = "sprDEP"
        Me.Label169.Name = "Label169"
        Me.TabPage6.Name = "TabPage6"
        Me.pnlSTCG2.Name = "pnlSTCG2"
        Me.Panel62.Name = "Panel62"
        Me.btnSTCG2.Name = "btnSTCG2"
        Me.sprSTCG2.Name = "sprSTCG2"
        Me.Panel63.Name = "Panel63"
        Me.Panel64.Name = "Panel64"
        Me.Panel65.Name = "Panel65"
        Me.Panel66.Name = "Panel66"
        Me.pnlSTCG1.Name = "pnlSTCG1"
        Me.btnSTCG1.Name = "btnSTCG1"
        Me.sprSTCG1.Name = "sprSTCG1"
        Me.Panel58.Name = "Panel58"
        Me.Panel59.Name = "Panel59"
        Me.Panel60.Name = "Panel60"
        Me.Panel61.Name = "Panel61"
        Me.txtTotalCGSTCG.Name = "txtTotalCGSTCG"
        Me.Label127.Name = "Label127"
        Me.sprSTCG.Name = "sprSTCG"
        Me.Label66.Name = "Label66"
        Me.TabPage15.Name = "TabPage15"
        Me.sprLTCG.Name = "sprLTCG"
        Me.txtTotalLTCG.Name = "txtTotalLTCG"
        Me.Label126.Name = "Label126"
        Me.pnlLTCG2.Name = "pnlLTCG2"
        Me.Panel4.Name = "Panel4"
        Me.btnLTCG2.Name = "btnLTCG2"
        Me.sprDeduct2.Name = "sprDeduct2"
        Me.Panel6.Name = "Panel6"
        Me.Panel7.Name = "Panel7"
        Me.Panel13.Name = "Panel13"
        Me.Label77.Name = "Label77"
        Me.pnlLTCG1.Name = "pnlLTCG1"
        Me.Panel12.Name = "Panel12"
        Me.btnLTCG1.Name = "btnLTCG1"
        Me.sprDeduct1.Name = "sprDeduct1"
        Me.Panel11.Name = "Panel11"
        Me.Panel8.Name = "Panel8"
        Me.Panel9.Name = "Panel9"
        Me.Panel10.Name = "Panel10"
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
        Me.TabPage9.Name = "TabPage9"
        Me.Label68.Name = "Label68"
        Me.TabPage23.Name = "TabPage23"
        Me.txtUD5.Name = "txtUD5"
        Me.txtUD6.Name = "txtUD6"
        Me.txtUD4.Name = "txtUD4"
        Me.txtUD3.Name = "txtUD3"
        Me.txtUD2.Name = "txtUD2"
        Me.txtUD1.Name = "txtUD1"
        Me.Label174.Name = "Label174"
        Me.txtTotalSch10AA.Name = "txtTotalSch10AA"
        Me.Label269.Name = "Label269"
        Me.sprSch10AA.Name = "sprSch10AA"
        Me.txtTotalSch10A.Name = "txtTotalSch10A"
        Me.Label268.Name = "Label268"
        Me.sprSch10A.Name = "sprSch10A"
        Me.sprBfCfLosses.Name = "sprBfCfLosses"
        Me.Label267.Name = "Label267"
        Me.Label266.Name = "Label266"
        Me.Label173.Name = "Label173"
        Me.Label265.Name = "Label265"
        Me.sprSchUD.Name = "sprSchUD"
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
        Me.TabPage22.Name = "TabPage22"
        Me.Label264.Name = "Label264"
        Me.sprSch80IA.Name = "sprSch80IA"
        Me.Label263.Name = "Label263"
        Me.sprSch80IB.Name = "sprSch80IB"
        Me.spr80ICIE.Name = "spr80ICIE"
        Me.Label202.Name = "Label202"
        Me.Label176.Name = "Label176"
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage11.Name = "TabPage11"
        Me.txtISchEITotal.Name = "txtISchEITotal"
        Me.Label73.Name = "Label73"
        Me.txtOtherExemptIncome.Name = "txtOtherExemptIncome"
        Me.Label72.Name = "Label72"
        Me.txtGrossAgri.Name = "txtGrossAgri"
        Me.txtLTCGExmptIncome.Name = "txtLTCGExmptIncome"
        Me.txtDividendExmptIncome.Name = "txtDividendExmptIncome"
        Me.txtInterestExmptIncome.Name = "txtInterestExmptIncome"
        Me.Label194.Name = "Label194"
        Me.Label193.Name = "Label193"
        Me.Label186.Name = "Label186"
        Me.Label189.Name = "Label189"
        Me.Label187.Name = "Label187"
        Me.Label188.Name = "Label188"
        Me.TabPage12.Name = "TabPage12"
        Me.txtSellerTDS.Name = "txtSellerTDS"
        Me.Label277.Name = "Label277"
        Me.sprTCS.Name = "sprTCS"
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.Label172.Name = "Label172"
        Me.Label171.Name = "Label171"
        Me.txtTotalAdvanceTax.Name = "txtTotalAdvanceTax"
        Me.txtTDS16A.Name = "txtTDS16A"
        Me.Label196.Name = "Label196"
        Me.Label76.Name = "Label76"
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.Label74.Name = "Label74"
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.Label278.Name = "Label278"
        Me.sprTDS26QB.Name = "sprTDS26QB"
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
        Me.Label113.Name = "Label113"
        Me.TabPage14.Name = "TabPage14"
        Me.sprValidation.Name = "sprValidation"
        Me.Label125.Name = "Label125"
        Me.Label6.Name = "Label6"
        Me.txtOldCompanyName.Name = "txtOldCompanyName"
        Me.Label279.Name = "Label279"
        Me.cboCompanyType.Name = "cboCompanyType"
        Me.Label29.Name = "Label29"
        Me.txtNoticeNo.Name = "txtNoticeNo"
        Me.Label33.Name = "Label33"
        Me.sprHoldingStatus.Name = "sprHoldingStatus"
        Me.cboHoldingStatus.Name = "cboHoldingStatus"
        Me.Label209.Name = "Label209"
        Me.TabPage29.Name = "TabPage29"
        Me.sprBusiness.Name = "sprBusiness"
        Me.Label228.Name = "Label228"
        Me.sprKeyPersons.Name = "sprKeyPersons"
        Me.Label230.Name = "Label230"
        Me.sprShareHolder.Name = "sprShareHolder"
        Me.Label238.Name = "Label238"
        Me.sprNatureOFCompany.Name = "sprNatureOFCompany"
        Me.Label240.Name = "Label240"
        Me.Label253.Name = "Label253"
        Me.pnlBSDetails.Name = "pnlBSDetails"
        Me.Panel107.Name = "Panel107"
        Me.btnBSDetails.Name = "btnBSDetails"
        Me.sprBSDetails.Name = "sprBSDetails"
        Me.Panel108.Name = "Panel108"
        Me.Panel109.Name = "Panel109"
        Me.Panel110.Name = "Panel110"
        Me.Panel111.Name = "Panel111"
        Me.Panel97.Name = "Panel97"
        Me.Button92.Name = "Button92"
        Me.FpSpread92.Name = "FpSpread92"
        Me.Button97.Name = "Button97"
        Me.FpSpread97.Name = "FpSpread97"
        Me.Panel103.Name = "Panel103"
        Me.Button98.Name = "Button98"
        Me.FpSpread98.Name = "FpSpread98"
        Me.Panel104.Name = "Panel104"
        Me.Button99.Name = "Button99"
        Me.FpSpread99.Name = "FpSpread99"
        Me.Panel105.Name = "Panel105"
        Me.Button100.Name = "Button100"
        Me.FpSpread100.Name = "FpSpread100"
        Me.Panel106.Name = "Panel106"
        Me.Button101.Name = "Button101"
        Me.FpSpread101.Name = "FpSpread101"
        Me.Label35.Name = "Label35"
        Me.txtCIN.Name = "txtCIN"
        Me.Label16.Name = "Label16"
        Me.txtDesignation.Name = "txtDesignation"
        Me.sprMAT15.Name = "sprMAT15"
        Me.cboPLAcntPrepAsperAGM.Name = "cboPLAcntPrepAsperAGM"
        Me.cboPLAcctFlg.Name = "cboPLAcctFlg"
        Me.cboPLAcntPrepSchedVICompAct.Name = "cboPLAcntPrepSchedVICompAct"
        Me.Label64.Name = "Label64"
        Me.Label71.Name = "Label71"
        Me.Label133.Name = "Label133"
        Me.Label199.Name = "Label199"
        Me.sprMATC.Name = "sprMATC"
        Me.txtAmtOfTaxWithCred.Name = "txtAmtOfTaxWithCred"
        Me.txtTaxOthProvCurrAssYr.Name = "txtTaxOthProvCurrAssYr"
        Me.txtTaxUs115JBCurrAssYr.Name = "txtTaxUs115JBCurrAssYr"
        Me.Label134.Name = "Label134"
        Me.Label135.Name = "Label135"
        Me.Label136.Name = "Label136"
        Me.Label163.Name = "Label163"
        Me.Label164.Name = "Label164"
        Me.txtAmtMATLiabAllAssYrAvailSubseqYr.Name = "txtAmtMATLiabAllAssYrAvailSubseqYr"
        Me.txtAmtTaxCredUs115JAA.Name = "txtAmtTaxCredUs115JAA"
        Me.Label165.Name = "Label165"
        Me.Label197.Name = "Label197"
        Me.TabPage4.Name = "TabPage4"
        Me.sprBBS.Name = "sprBBS"
        Me.Label124.Name = "Label124"
        Me.sprDDT.Name = "sprDDT"
        Me.Label128.Name = "Label128"
        Me.sprDDTDetails.Name = "sprDDTDetails"
        Me.pnlDDTDetail.Name = "pnlDDTDetail"
        Me.pnlBBSDetail.Name = "pnlBBSDetail"
        Me.btnBBSDetailClose.Name = "btnBBSDetailClose"
        Me.btnDDTDetailClose.Name = "btnDDTDetailClose"
        Me.Label132.Name = "Label132"
        Me.txtIncChargeableNormalRate.Name = "txtIncChargeableNormalRate"
        Me.Label75.Name = "Label75"
        Me.Label180.Name = "Label180"
        Me.sprBBSDetail.Name = "sprBBSDetail"
        Me.sprSetoffBfLosses.Name = "sprSetoffBfLosses"
        Me.sprCurrYearSetoff.Name = "sprCurrYearSetoff"
        Me.Label69.Name = "Label69"
        Me.cboFormType.Name = "cboFormType"
        Me.txtAY.Name = "txtAY"
        Me.Label2.Name = "Label2"
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.PicPrint.Name = "PicPrint"
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicValidateData.Name = "PicValidateData"
        Me.PicUploadReturn.Name = "PicUploadReturn"
        Me.PicImportXML.Name = "PicImportXML"
        Me.PicGenerateXML.Name = "PicGenerateXML"
        Me.PicPreview.Name = "PicPreview"
        Me.PicSave.Name = "PicSave"
        Me.Label195.Name = "Label195"
        Me.btnNext.Name = "btnNext"
        Me.btnPrev.Name = "btnPrev"
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.sprDeduction.Name = "sprDeduction"
        Me.Label217.Name = "Label217"
        Me.txtSchdSITotal.Name = "txtSchdSITotal"
        Me.sprIncChargebleIT3.Name = "sprIncChargebleIT3"
        Me.txtSITAXTotal.Name = "txtSITAXTotal"
        Me.Label220.Name = "Label220"
        Me.Label225.Name = "Label225"
        Me.Label226.Name = "Label226"
        Me.Label252.Name = "Label252"
        Me.FpSpread1.Name = "FpSpread1"
        Me.Label274.Name = "Label274"
        Me.TextBox1.Name = "TextBox1"
        Me.Label288.Name = "Label288"
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox7.Name = "TextBox7"
        Me.Label291.Name = "Label291"
        Me.Label292.Name = "Label292"
        Me.Label293.Name = "Label293"
        Me.Label294.Name = "Label294"
        Me.Label295.Name = "Label295"
        Me.Label296.Name = "Label296"
        Me.Label297.Name = "Label297"
        Me.Label298.Name = "Label298"
        Me.TextBox8.Name = "TextBox8"
        Me.FpSpread2.Name = "FpSpread2"
        Me.TextBox9.Name = "TextBox9"
        Me.Label299.Name = "Label299"
        Me.Label300.Name = "Label300"
        Me.Label301.Name = "Label301"
        Me.Label302.Name = "Label302"
        Me.FpSpread3.Name = "FpSpread3"
        Me.Label303.Name = "Label303"
        Me.TextBox13.Name = "TextBox13"
        Me.Label304.Name = "Label304"
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox19.Name = "TextBox19"
        Me.Label305.Name = "Label305"
        Me.Label306.Name = "Label306"
        Me.Label307.Name = "Label307"
        Me.Label308.Name = "Label308"
        Me.Label309.Name = "Label309"
        Me.Label310.Name = "Label310"
        Me.Label311.Name = "Label311"
        Me.Label312.Name = "Label312"
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox21.Name = "TextBox21"
        Me.FpSpread4.Name = "FpSpread4"
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.picValidateXML.Name = "picValidateXML"
        Me.Label290.Name = "Label290"
        Me.txtSEBIRegNo.Name = "txtSEBIRegNo"
        Me.Label313.Name = "Label313"
        Me.cboFPI.Name = "cboFPI"
        Me.Label314.Name = "Label314"
        Me.sprSchBA.Name = "sprSchBA"
        Me.Label91.Name = "Label91"
        Me.txtBankName.Name = "txtBankName"
        Me.txtNoofBankAcc.Name = "txtNoofBankAcc"
        Me.Label100.Name = "Label100"
        Me.Label102.Name = "Label102"
        Me.Label110.Name = "Label110"
        Me.Label111.Name = "Label111"
        Me.Label201.Name = "Label201"
        Me.txtIFSC.Name = "txtIFSC"
        Me.txtBankAcNumber.Name = "txtBankAcNumber"
        Me.Label315.Name = "Label315"
        Me.Label316.Name = "Label316"
        Me.TextBox22.Name = "TextBox22"
        Me.cboAccType.Name = "cboAccType"
        Me.Label317.Name = "Label317"
        Me.TextBox23.Name = "TextBox23"
        Me.Label318.Name = "Label318"
        Me.Label319.Name = "Label319"
        Me.Label320.Name = "Label320"
        Me.txtTaxPybleOnRebate.Name = "txtTaxPybleOnRebate"
        Me.Label321.Name = "Label321"
        Me.txtRebate87A.Name = "txtRebate87A"
        Me.Label322.Name = "Label322"
        Me.TextBox24.Name = "TextBox24"
        Me.Label323.Name = "Label323"
        Me.TextBox25.Name = "TextBox25"
        Me.Label324.Name = "Label324"
        Me.TextBox26.Name = "TextBox26"
        Me.Label325.Name = "Label325"
        Me.TextBox27.Name = "TextBox27"
        Me.Label326.Name = "Label326"
        Me.TextBox28.Name = "TextBox28"
        Me.Label327.Name = "Label327"
        Me.TextBox29.Name = "TextBox29"
        Me.Label328.Name = "Label328"
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox31.Name = "TextBox31"
        Me.Label329.Name = "Label329"
        Me.Label330.Name = "Label330"
        Me.Label331.Name = "Label331"
        Me.txtRelief89.Name = "txtRelief89"
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox37.Name = "TextBox37"
        Me.Label332.Name = "Label332"
        Me.txtRebate.Name = "txtRebate"
        Me.Label333.Name = "Label333"
        Me.TextBox38.Name = "TextBox38"
        Me.Label334.Name = "Label334"
        Me.TextBox39.Name = "TextBox39"
        Me.Label335.Name = "Label335"
        Me.TextBox40.Name = "TextBox40"
        Me.Label336.Name = "Label336"
        Me.Label337.Name = "Label337"
        Me.TextBox41.Name = "TextBox41"
        Me.Label338.Name = "Label338"
        Me.Label339.Name = "Label339"
        Me.TextBox42.Name = "TextBox42"
        Me.Label340.Name = "Label340"
        Me.Label341.Name = "Label341"
        Me.Label342.Name = "Label342"
        Me.Label343.Name = "Label343"
        Me.Label344.Name = "Label344"
        Me.Label345.Name = "Label345"
        Me.Label346.Name = "Label346"
        Me.Label347.Name = "Label347"
        Me.ComboBox1.Name = "ComboBox1"
        Me.FpSpread5.Name = "FpSpread5"
        Me.Label348.Name = "Label348"
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox44.Name = "TextBox44"
        Me.Label349.Name = "Label349"
        Me.Label350.Name = "Label350"
        Me.Label351.Name = "Label351"
        Me.Label352.Name = "Label352"
        Me.Label353.Name = "Label353"
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox46.Name = "TextBox46"
        Me.cboYNOutsideIndia.Name = "cboYNOutsideIndia"
        Me.ComboBox2.Name = "ComboBox2"
        Me.Label355.Name = "Label355"
        Me.Label356.Name = "Label356"
        Me.Label357.Name = "Label357"
        Me.Label354.Name = "Label354"
        Me.sprHouseProperty.Name = "sprHouseProperty"
        Me.grbTenant.Name = "grbTenant"
        Me.sprTenantDetails.Name = "sprTenantDetails"
        Me.grpITR2CoOwnProperty.Name = "grpITR2CoOwnProperty"
        Me.sprITR2CoOwnerProp.Name = "sprITR2CoOwnerProp"
        Me.btnTenantDetails.Name = "btnTenantDetails"
        Me.pnlSTCG4.Name = "pnlSTCG4"
        Me.sprSTCG4.Name = "sprSTCG4"
        Me.Panel22.Name = "Panel22"
        Me.Button38.Name = "Button38"
        Me.FpSpread43.Name = "FpSpread43"
        Me.btnSTCG4.Name = "btnSTCG4"
        Me.Panel26.Name = "Panel26"
        Me.Button49.Name = "Button49"
        Me.FpSpread49.Name = "FpSpread49"
        Me.Panel35.Name = "Panel35"
        Me.Button52.Name = "Button52"
        Me.FpSpread52.Name = "FpSpread52"
        Me.pnlSTCG3.Name = "pnlSTCG3"
        Me.Panel57.Name = "Panel57"
        Me.Button47.Name = "Button47"
        Me.FpSpread9.Name = "FpSpread9"
        Me.btnSTCG3.Name = "btnSTCG3"
        Me.sprSTCG3.Name = "sprSTCG3"
        Me.Panel56.Name = "Panel56"
        Me.Button53.Name = "Button53"
        Me.FpSpread57.Name = "FpSpread57"
        Me.Panel67.Name = "Panel67"
        Me.Button54.Name = "Button54"
        Me.FpSpread58.Name = "FpSpread58"
        Me.Panel68.Name = "Panel68"
        Me.Button55.Name = "Button55"
        Me.FpSpread59.Name = "FpSpread59"
        Me.Panel69.Name = "Panel69"
        Me.Button56.Name = "Button56"
        Me.FpSpread60.Name = "FpSpread60"
        Me.pnlLTCG7.Name = "pnlLTCG7"
        Me.sprDeduct7.Name = "sprDeduct7"
        Me.btnLTCG7.Name = "btnLTCG7"
        Me.Panel39.Name = "Panel39"
        Me.Button13.Name = "Button13"
        Me.FpSpread8.Name = "FpSpread8"
        Me.Panel40.Name = "Panel40"
        Me.Button40.Name = "Button40"
        Me.FpSpread40.Name = "FpSpread40"
        Me.Panel42.Name = "Panel42"
        Me.Button42.Name = "Button42"
        Me.FpSpread42.Name = "FpSpread42"
        Me.Panel43.Name = "Panel43"
        Me.Button48.Name = "Button48"
        Me.FpSpread48.Name = "FpSpread48"
        Me.pnlLTCG8.Name = "pnlLTCG8"
        Me.sprDeduct8.Name = "sprDeduct8"
        Me.Panel41.Name = "Panel41"
        Me.Button39.Name = "Button39"
        Me.FpSpread41.Name = "FpSpread41"
        Me.btnLTCG8.Name = "btnLTCG8"
        Me.Panel51.Name = "Panel51"
        Me.Button50.Name = "Button50"
        Me.FpSpread50.Name = "FpSpread50"
        Me.Panel52.Name = "Panel52"
        Me.Button51.Name = "Button51"
        Me.FpSpread51.Name = "FpSpread51"
        Me.sprCGSetOffLOsses.Name = "sprCGSetOffLOsses"
        Me.sprOS2.Name = "sprOS2"
        Me.txtDTAA.Name = "txtDTAA"
        Me.Label358.Name = "Label358"
        Me.txtTotalDedcuctionAllowable.Name = "txtTotalDedcuctionAllowable"
        Me.txtNetAgriIncome.Name = "txtNetAgriIncome"
        Me.Label359.Name = "Label359"
        Me.txtUnabsorbedAgriIncome.Name = "txtUnabsorbedAgriIncome"
        Me.Label360.Name = "Label360"
        Me.txtExpenditureIncome.Name = "txtExpenditureIncome"
        Me.Label361.Name = "Label361"
        Me.Label112.Name = "Label112"
        Me.sprITR2SchdFSI.Name = "sprITR2SchdFSI"
        Me.sprITR2SchFAG.Name = "sprITR2SchFAG"
        Me.Label116.Name = "Label116"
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
        Me.Label109.Name = "Label109"
        Me.mnuOption.Name = "mnuOption"
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPrint.Name = "mnuPrint"
        Me.txtAuditorName.Name = "txtAuditorName"
        Me.chkAutoCalculatrDEM.Name = "chkAutoCalculatrDEM"
        Me.PicDSC.Name = "PicDSC"
        Me.lblDSCUseManual.Name = "lblDSCUseManual"
        Me.Label363.Name = "Label363"
        Me.sprMAT.Name = "sprMAT"
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.Label364.Name = "Label364"
        Me.sprAuditReport.Name = "sprAuditReport"
        Me.Label63.Name = "Label63"
        Me.txtSchICDSTotal.Name = "txtSchICDSTotal"
        Me.Label177.Name = "Label177"
        Me.sprSchICDS.Name = "sprSchICDS"
        Me.Label365.Name = "Label365"
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.sprPTI.Name = "sprPTI"
        Me.Label366.Name = "Label366"
        Me.Label287.Name = "Label287"
        Me.Label286.Name = "Label286"
        Me.Label155.Name = "Label155"
        Me.Label289.Name = "Label289"
        Me.Label285.Name = "Label285"
        Me.Label282.Name = "Label282"
        Me.Label281.Name = "Label281"
        Me.Label280.Name = "Label280"
        Me.Label283.Name = "Label283"
        Me.Label284.Name = "Label284"
        Me.Label362.Name = "Label362"
        Me.txtTaxReliefAY.Name = "txtTaxReliefAY"
        Me.lblChrome.Name = "lblChrome"
        Me.Label369.Name = "Label369"
        Me.Label368.Name = "Label368"
        Me.Label367.Name = "Label367"
        Me.Label370.Name = "Label370"
        Me.Label371.Name = "Label371"
        Me.Label372.Name = "Label372"
        Me.cboUnderLiquidation.Name = "cboUnderLiquidation"
        Me.cboIsIfsc.Name = "cboIsIfsc"
        Me.cboRegistratedLaw.Name = "cboRegistratedLaw"
        Me.cbo90A1.Name = "cbo90A1"
        Me.cboTurnOver.Name = "cboTurnOver"
        Me.cbo115BA.Name = "cbo115BA"
        Me.Label373.Name = "Label373"
        Me.txtAuditFirmRegNo.Name = "txtAuditFirmRegNo"
        Me.sprOL.Name = "sprOL"
        Me.Label374.Name = "Label374"
        Me.pnlOLRecOth.Name = "pnlOLRecOth"
        Me.Panel19.Name = "Panel19"
        Me.btnOLRecOth.Name = "btnOLRecOth"
        Me.sprOLRecOth.Name = "sprOLRecOth"
        Me.Panel20.Name = "Panel20"
        Me.Panel21.Name = "Panel21"
        Me.Panel23.Name = "Panel23"
        Me.Panel24.Name = "Panel24"
        Me.pnlOlSale.Name = "pnlOlSale"
        Me.Panel14.Name = "Panel14"
        Me.btnOLSal.Name = "btnOLSal"
        Me.sprOlSale.Name = "sprOlSale"
        Me.Panel15.Name = "Panel15"
        Me.Panel16.Name = "Panel16"
        Me.Panel17.Name = "Panel17"
        Me.Panel18.Name = "Panel18"
        Me.pnlOLPayment.Name = "pnlOLPayment"
        Me.Panel32.Name = "Panel32"
        Me.btnOLPayment.Name = "btnOLPayment"
        Me.sprOLPayment.Name = "sprOLPayment"
        Me.Panel33.Name = "Panel33"
        Me.Panel34.Name = "Panel34"
        Me.Panel36.Name = "Panel36"
        Me.Panel37.Name = "Panel37"
        Me.txt115BBF.Name = "txt115BBF"
        Me.Label375.Name = "Label375"
        Me.txtSur25.Name = "txtSur25"
        Me.TextBox47.Name = "TextBox47"
        Me.Label376.Name = "Label376"
        Me.txtTotalSur.Name = "txtTotalSur"
        Me.txtCashDepo.Name = "txtCashDepo"
        Me.Label377.Name = "Label377"
        Me.chk92E.Name = "chk92E"
        Me.msk92E.Name = "msk92E"
        Me.txtZipCode.Name = "txtZipCode"
        Me.sprAOPShare.Name = "sprAOPShare"
        Me.txtShareProfitFirm.Name = "txtShareProfitFirm"
        Me.txtTotSurcharge.Name = "txtTotSurcharge"
        Me.txtOS115BBF.Name = "txtOS115BBF"
        Me.txtOS115BBE.Name = "txtOS115BBE"
        Me.cboBankFlag.Name = "cboBankFlag"
        Me.pnlBPSec.Name = "pnlBPSec"
        Me.txtArrearsOfRent.Name = "txtArrearsOfRent"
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
        Me.PicValidateData.SetBounds(76, 2, 32, 32)
        Me.PicValidateData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicValidateData)
        Me.PicUploadReturn.SetBounds(112, 2, 32, 32)
        Me.PicUploadReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicUploadReturn)
        Me.PicImportXML.SetBounds(148, 2, 32, 32)
        Me.PicImportXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicImportXML)
        Me.PicGenerateXML.SetBounds(184, 2, 32, 32)
        Me.PicGenerateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicGenerateXML)
        Me.PicPreview.SetBounds(220, 2, 32, 32)
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicPreview)
        Me.PicSave.SetBounds(256, 2, 32, 32)
        Me.PicSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicSave)
        Me.PicNonEReturnAckno.SetBounds(292, 2, 32, 32)
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicNonEReturnAckno)
        Me.picValidateXML.SetBounds(328, 2, 32, 32)
        Me.picValidateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.picValidateXML)
        Me.PicDSC.SetBounds(364, 2, 32, 32)
        Me.PicDSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicDSC)
        Me.TabControl1.SetBounds(0, 38, 1200, 662)
        Me.TabControl1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabPage1.Text = "Part A1"
        Me.TabPage1.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.TabPage2.Text = "Schedule GEN2'FS'REFUND"
        Me.TabPage2.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage2)
        Me.TabPage3.Text = "Balance Sheet'BA"
        Me.TabPage3.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage3)
        Me.TabPage4.Text = "Profit and Loss Account'PL"
        Me.TabPage4.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage4)
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage5)
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage6)
        Me.TabPage7.Text = "Schedule TI"
        Me.TabPage7.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage7)
        Me.TabPage8.Text = "Schedule TTI"
        Me.TabPage8.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage8)
        Me.TabPage9.Text = "House Property-HP"
        Me.TabPage9.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage9)
        Me.TabPage10.Text = "Business Profession-BP"
        Me.TabPage10.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage10)
        Me.TabPage11.Text = "Depreciation Allowance-DPM"
        Me.TabPage11.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage11)
        Me.TabPage12.Text = "TabPage12"
        Me.TabPage12.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage12)
        Me.TabPage13.Text = "SCHEDULE STCG"
        Me.TabPage13.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage13)
        Me.TabPage14.Text = "SCHEDULE LTCG"
        Me.TabPage14.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage14)
        Me.TabPage15.Text = "Deduction Info"
        Me.TabPage15.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage15)
        Me.TabPage16.Text = "OS'OI"
        Me.TabPage16.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage16)
        Me.TabPage17.Text = "Income of other Persons @ Tax Deducted"
        Me.TabPage17.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage17)
        Me.TabPage18.Text = "Schedule CFL"
        Me.TabPage18.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage18)
        Me.TabPage20.Text = "TabPage20"
        Me.TabPage20.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage20)
        Me.TabPage21.Text = "TabPage21"
        Me.TabPage21.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage21)
        Me.TabPage22.Text = "SI'OI"
        Me.TabPage22.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage22)
        Me.TabPage23.Text = "MAT"
        Me.TabPage23.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage23)
        Me.TabPage24.Text = "TabPage24"
        Me.TabPage24.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage24)
        Me.TabPage25.Text = "Payment of Taxes - IT"
        Me.TabPage25.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage25)
        Me.TabPage26.Text = "TabPage26"
        Me.TabPage26.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage26)
        Me.TabPage27.Text = "TabPage27"
        Me.TabPage27.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage27)
        Me.TabPage29.Text = "TabPage29"
        Me.TabPage29.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage29)
        Me.Controls.Add(Me.TabControl1)
        Me.Panel1.SetBounds(4, 4, 200, 40)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.Panel2.SetBounds(208, 4, 200, 40)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.Panel54.SetBounds(412, 4, 200, 40)
        Me.TabPage1.Controls.Add(Me.Panel54)
        Me.rdoPEIndiaNo.SetBounds(616, 4, 150, 20)
        Me.rdoPEIndiaNo.Text = "rdoPEIndiaNo"
        Me.TabPage1.Controls.Add(Me.rdoPEIndiaNo)
        Me.rdoPEIndiaYes.SetBounds(770, 4, 150, 20)
        Me.rdoPEIndiaYes.Text = "rdoPEIndiaYes"
        Me.TabPage1.Controls.Add(Me.rdoPEIndiaYes)
        Me.Label204.SetBounds(924, 4, 150, 20)
        Me.Label204.Text = "Label204"
        Me.TabPage1.Controls.Add(Me.Label204)
        Me.mskNoticeDate.SetBounds(4, 48, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskNoticeDate)
        Me.Label203.SetBounds(128, 48, 150, 20)
        Me.Label203.Text = "Label203"
        Me.TabPage1.Controls.Add(Me.Label203)
        Me.rdoNo.SetBounds(282, 48, 150, 20)
        Me.rdoNo.Text = "rdoNo"
        Me.TabPage1.Controls.Add(Me.rdoNo)
        Me.rdoYes.SetBounds(436, 48, 150, 20)
        Me.rdoYes.Text = "rdoYes"
        Me.TabPage1.Controls.Add(Me.rdoYes)
        Me.cboCountry.SetBounds(590, 48, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboCountry)
        Me.txtEmail2.SetBounds(744, 48, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtEmail2)
        Me.Label231.SetBounds(868, 48, 150, 20)
        Me.Label231.Text = "Label231"
        Me.TabPage1.Controls.Add(Me.Label231)
        Me.Label192.SetBounds(4, 73, 150, 20)
        Me.Label192.Text = "Label192"
        Me.TabPage1.Controls.Add(Me.Label192)
        Me.mskReprPAN.SetBounds(158, 73, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskReprPAN)
        Me.txtReprAddress.SetBounds(282, 73, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReprAddress)
        Me.Label191.SetBounds(406, 73, 150, 20)
        Me.Label191.Text = "Label191"
        Me.TabPage1.Controls.Add(Me.Label191)
        Me.txtReprName.SetBounds(560, 73, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReprName)
        Me.Label32.SetBounds(684, 73, 150, 20)
        Me.Label32.Text = "Label32"
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.Label190.SetBounds(838, 73, 150, 20)
        Me.Label190.Text = "Label190"
        Me.TabPage1.Controls.Add(Me.Label190)
        Me.Label31.SetBounds(992, 73, 150, 20)
        Me.Label31.Text = "Label31"
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.cboReturnCode.SetBounds(4, 97, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboReturnCode)
        Me.Label30.SetBounds(158, 97, 150, 20)
        Me.Label30.Text = "Label30"
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.Label166.SetBounds(312, 97, 150, 20)
        Me.Label166.Text = "Label166"
        Me.TabPage1.Controls.Add(Me.Label166)
        Me.Label28.SetBounds(466, 97, 150, 20)
        Me.Label28.Text = "Label28"
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.Label1.SetBounds(620, 97, 150, 20)
        Me.Label1.Text = "Label1"
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.txtAssesseeName.SetBounds(774, 97, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAssesseeName)
        Me.Label4.SetBounds(898, 97, 150, 20)
        Me.Label4.Text = "Label4"
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.txtMobileNo2.SetBounds(4, 122, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMobileNo2)
        Me.Label5.SetBounds(128, 122, 150, 20)
        Me.Label5.Text = "Label5"
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.mskDOB.SetBounds(282, 122, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskDOB)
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
        Me.Label22.SetBounds(312, 196, 150, 20)
        Me.Label22.Text = "Label22"
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.Label13.SetBounds(466, 196, 150, 20)
        Me.Label13.Text = "Label13"
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.cboState.SetBounds(620, 196, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboState)
        Me.txtCity.SetBounds(774, 196, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.Label14.SetBounds(898, 196, 150, 20)
        Me.Label14.Text = "Label14"
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.Label15.SetBounds(4, 221, 150, 20)
        Me.Label15.Text = "Label15"
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.txtPIN.SetBounds(158, 221, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPIN)
        Me.Label17.SetBounds(282, 221, 150, 20)
        Me.Label17.Text = "Label17"
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.Label18.SetBounds(436, 221, 150, 20)
        Me.Label18.Text = "Label18"
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.txtEmail1.SetBounds(590, 221, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtEmail1)
        Me.Label20.SetBounds(714, 221, 150, 20)
        Me.Label20.Text = "Label20"
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.txtSTDCode.SetBounds(868, 221, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtSTDCode)
        Me.txtMobileNo1.SetBounds(992, 221, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMobileNo1)
        Me.txtPhoneNo.SetBounds(4, 245, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPhoneNo)
        Me.Label19.SetBounds(128, 245, 150, 20)
        Me.Label19.Text = "Label19"
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.Panel3.SetBounds(282, 245, 200, 40)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.RadioButton12.SetBounds(486, 245, 150, 20)
        Me.RadioButton12.Text = "RadioButton12"
        Me.TabPage1.Controls.Add(Me.RadioButton12)
        Me.rdo94ANo.SetBounds(640, 245, 150, 20)
        Me.rdo94ANo.Text = "rdo94ANo"
        Me.TabPage1.Controls.Add(Me.rdo94ANo)
        Me.rdo94AYes.SetBounds(794, 245, 150, 20)
        Me.rdo94AYes.Text = "rdo94AYes"
        Me.TabPage1.Controls.Add(Me.rdo94AYes)
        Me.RadioButton11.SetBounds(948, 245, 150, 20)
        Me.RadioButton11.Text = "RadioButton11"
        Me.TabPage1.Controls.Add(Me.RadioButton11)
        Me.Label255.SetBounds(4, 289, 150, 20)
        Me.Label255.Text = "Label255"
        Me.TabPage1.Controls.Add(Me.Label255)
        Me.Label262.SetBounds(158, 289, 150, 20)
        Me.Label262.Text = "Label262"
        Me.TabPage1.Controls.Add(Me.Label262)
        Me.Label256.SetBounds(312, 289, 150, 20)
        Me.Label256.Text = "Label256"
        Me.TabPage1.Controls.Add(Me.Label256)
        Me.Label257.SetBounds(466, 289, 150, 20)
        Me.Label257.Text = "Label257"
        Me.TabPage1.Controls.Add(Me.Label257)
        Me.Label258.SetBounds(620, 289, 150, 20)
        Me.Label258.Text = "Label258"
        Me.TabPage1.Controls.Add(Me.Label258)
        Me.Label259.SetBounds(4, 4, 150, 20)
        Me.Label259.Text = "Label259"
        Me.TabPage2.Controls.Add(Me.Label259)
        Me.ComboBox4.SetBounds(158, 4, 150, 21)
        Me.TabPage2.Controls.Add(Me.ComboBox4)
        Me.TextBox10.SetBounds(312, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox10)
        Me.TextBox11.SetBounds(436, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox11)
        Me.Label261.SetBounds(560, 4, 150, 20)
        Me.Label261.Text = "Label261"
        Me.TabPage2.Controls.Add(Me.Label261)
        Me.TextBox12.SetBounds(714, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox12)
        Me.Label260.SetBounds(838, 4, 150, 20)
        Me.Label260.Text = "Label260"
        Me.TabPage2.Controls.Add(Me.Label260)
        Me.RadioButton10.SetBounds(992, 4, 150, 20)
        Me.RadioButton10.Text = "RadioButton10"
        Me.TabPage2.Controls.Add(Me.RadioButton10)
        Me.ComboBox3.SetBounds(4, 29, 150, 21)
        Me.TabPage2.Controls.Add(Me.ComboBox3)
        Me.RadioButton9.SetBounds(158, 29, 150, 20)
        Me.RadioButton9.Text = "RadioButton9"
        Me.TabPage2.Controls.Add(Me.RadioButton9)
        Me.sprBusinessActivity.SetBounds(4, 54, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprBusinessActivity)
        Me.cboAccountant.SetBounds(774, 289, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboAccountant)
        Me.Label223.SetBounds(928, 289, 150, 20)
        Me.Label223.Text = "Label223"
        Me.TabPage1.Controls.Add(Me.Label223)
        Me.Label205.SetBounds(4, 314, 150, 20)
        Me.Label205.Text = "Label205"
        Me.TabPage1.Controls.Add(Me.Label205)
        Me.Label206.SetBounds(158, 314, 150, 20)
        Me.Label206.Text = "Label206"
        Me.TabPage1.Controls.Add(Me.Label206)
        Me.sprAuditSec.SetBounds(4, 338, 1150, 180)
        Me.TabPage1.Controls.Add(Me.sprAuditSec)
        Me.Label208.SetBounds(4, 522, 150, 20)
        Me.Label208.Text = "Label208"
        Me.TabPage1.Controls.Add(Me.Label208)
        Me.cbo92E.SetBounds(158, 522, 150, 21)
        Me.TabPage1.Controls.Add(Me.cbo92E)
        Me.Label216.SetBounds(312, 522, 150, 20)
        Me.Label216.Text = "Label216"
        Me.TabPage1.Controls.Add(Me.Label216)
        Me.cboSec44AAYesNo.SetBounds(466, 522, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboSec44AAYesNo)
        Me.Label215.SetBounds(620, 522, 150, 20)
        Me.Label215.Text = "Label215"
        Me.TabPage1.Controls.Add(Me.Label215)
        Me.txtAuditorMembershipNo.SetBounds(774, 522, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAuditorMembershipNo)
        Me.Label207.SetBounds(898, 522, 150, 20)
        Me.Label207.Text = "Label207"
        Me.TabPage1.Controls.Add(Me.Label207)
        Me.Label214.SetBounds(4, 547, 150, 20)
        Me.Label214.Text = "Label214"
        Me.TabPage1.Controls.Add(Me.Label214)
        Me.txtAuditorNameProprietorshipFirm.SetBounds(158, 547, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAuditorNameProprietorshipFirm)
        Me.cboSec44ABabYesNo.SetBounds(282, 547, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboSec44ABabYesNo)
        Me.Label213.SetBounds(436, 547, 150, 20)
        Me.Label213.Text = "Label213"
        Me.TabPage1.Controls.Add(Me.Label213)
        Me.mskAuditorPAN.SetBounds(590, 547, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskAuditorPAN)
        Me.Label210.SetBounds(714, 547, 150, 20)
        Me.Label210.Text = "Label210"
        Me.TabPage1.Controls.Add(Me.Label210)
        Me.Label212.SetBounds(868, 547, 150, 20)
        Me.Label212.Text = "Label212"
        Me.TabPage1.Controls.Add(Me.Label212)
        Me.mskDateofAuditReport1.SetBounds(1022, 547, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskDateofAuditReport1)
        Me.mskFurnishingDate.SetBounds(4, 572, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskFurnishingDate)
        Me.Label211.SetBounds(128, 572, 150, 20)
        Me.Label211.Text = "Label211"
        Me.TabPage1.Controls.Add(Me.Label211)
        Me.Label224.SetBounds(4, 4, 150, 20)
        Me.Label224.Text = "Label224"
        Me.TabPage3.Controls.Add(Me.Label224)
        Me.sprBalanceSheet.SetBounds(4, 28, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprBalanceSheet)
        Me.pnlPLDetails4.SetBounds(4, 212, 200, 40)
        Me.TabPage3.Controls.Add(Me.pnlPLDetails4)
        Me.Panel77.SetBounds(208, 212, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel77)
        Me.btnPLDetails4.SetBounds(412, 212, 110, 24)
        Me.btnPLDetails4.Text = "btnPLDetails4"
        Me.TabPage3.Controls.Add(Me.btnPLDetails4)
        Me.sprPLDetails4.SetBounds(4, 256, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprPLDetails4)
        Me.Panel83.SetBounds(4, 440, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel83)
        Me.Panel89.SetBounds(208, 440, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel89)
        Me.Panel90.SetBounds(4, 4, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel90)
        Me.Panel91.SetBounds(208, 4, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel91)
        Me.pnlPLDetails3.SetBounds(412, 4, 200, 40)
        Me.TabPage4.Controls.Add(Me.pnlPLDetails3)
        Me.Panel84.SetBounds(616, 4, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel84)
        Me.btnPLDetails3.SetBounds(820, 4, 110, 24)
        Me.btnPLDetails3.Text = "btnPLDetails3"
        Me.TabPage4.Controls.Add(Me.btnPLDetails3)
        Me.sprPLDetails3.SetBounds(4, 48, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprPLDetails3)
        Me.Panel85.SetBounds(4, 232, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel85)
        Me.Panel86.SetBounds(208, 232, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel86)
        Me.Panel87.SetBounds(412, 232, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel87)
        Me.Panel88.SetBounds(616, 232, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel88)
        Me.pnlPLDetails2.SetBounds(820, 232, 200, 40)
        Me.TabPage4.Controls.Add(Me.pnlPLDetails2)
        Me.Panel78.SetBounds(4, 276, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel78)
        Me.btnPLDetails2.SetBounds(208, 276, 110, 24)
        Me.btnPLDetails2.Text = "btnPLDetails2"
        Me.TabPage4.Controls.Add(Me.btnPLDetails2)
        Me.sprPLDetails2.SetBounds(4, 320, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprPLDetails2)
        Me.Panel79.SetBounds(4, 504, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel79)
        Me.Panel80.SetBounds(208, 504, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel80)
        Me.Panel81.SetBounds(412, 504, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel81)
        Me.Panel82.SetBounds(616, 504, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel82)
        Me.pnlPLDetails1.SetBounds(820, 504, 200, 40)
        Me.TabPage4.Controls.Add(Me.pnlPLDetails1)
        Me.Panel72.SetBounds(4, 548, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel72)
        Me.btnPLDetails1.SetBounds(208, 548, 110, 24)
        Me.btnPLDetails1.Text = "btnPLDetails1"
        Me.TabPage4.Controls.Add(Me.btnPLDetails1)
        Me.sprPLDetails1.SetBounds(4, 592, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprPLDetails1)
        Me.Panel73.SetBounds(4, 776, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel73)
        Me.Panel74.SetBounds(208, 776, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel74)
        Me.Panel75.SetBounds(412, 776, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel75)
        Me.Panel76.SetBounds(616, 776, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel76)
        Me.sprPLAccount.SetBounds(4, 820, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprPLAccount)
        Me.Label229.SetBounds(4, 1004, 150, 20)
        Me.Label229.Text = "Label229"
        Me.TabPage4.Controls.Add(Me.Label229)
        Me.sprOI.SetBounds(4, 1028, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprOI)
        Me.Label237.SetBounds(4, 4, 150, 20)
        Me.Label237.Text = "Label237"
        Me.TabPage6.Controls.Add(Me.Label237)
        Me.Label244.SetBounds(158, 4, 150, 20)
        Me.Label244.Text = "Label244"
        Me.TabPage6.Controls.Add(Me.Label244)
        Me.sprFinishedProduct.SetBounds(4, 28, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprFinishedProduct)
        Me.sprRawmaterial.SetBounds(4, 212, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprRawmaterial)
        Me.Label243.SetBounds(4, 396, 150, 20)
        Me.Label243.Text = "Label243"
        Me.TabPage6.Controls.Add(Me.Label243)
        Me.Label242.SetBounds(158, 396, 150, 20)
        Me.Label242.Text = "Label242"
        Me.TabPage6.Controls.Add(Me.Label242)
        Me.Label241.SetBounds(312, 396, 150, 20)
        Me.Label241.Text = "Label241"
        Me.TabPage6.Controls.Add(Me.Label241)
        Me.sprGoodsTraded.SetBounds(4, 420, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprGoodsTraded)
        Me.Label239.SetBounds(4, 604, 150, 20)
        Me.Label239.Text = "Label239"
        Me.TabPage6.Controls.Add(Me.Label239)
        Me.txtBusinessIncome.SetBounds(158, 604, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtBusinessIncome)
        Me.Label178.SetBounds(4, 4, 150, 20)
        Me.Label178.Text = "Label178"
        Me.TabPage7.Controls.Add(Me.Label178)
        Me.txtPFFromSpecifiedBusiness.SetBounds(158, 4, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtPFFromSpecifiedBusiness)
        Me.txtPFFromSpeculativeBusiness.SetBounds(282, 4, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtPFFromSpeculativeBusiness)
        Me.txtPGFromBusiness.SetBounds(406, 4, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtPGFromBusiness)
        Me.txtDeduction10A.SetBounds(530, 4, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeduction10A)
        Me.txtDeductionChapVIA.SetBounds(654, 4, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeductionChapVIA)
        Me.txtDeductVIAII.SetBounds(778, 4, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeductVIAII)
        Me.txtDeductVIAI.SetBounds(902, 4, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeductVIAI)
        Me.Label251.SetBounds(4, 28, 150, 20)
        Me.Label251.Text = "Label251"
        Me.TabPage7.Controls.Add(Me.Label251)
        Me.Label250.SetBounds(158, 28, 150, 20)
        Me.Label250.Text = "Label250"
        Me.TabPage7.Controls.Add(Me.Label250)
        Me.Label249.SetBounds(312, 28, 150, 20)
        Me.Label249.Text = "Label249"
        Me.TabPage7.Controls.Add(Me.Label249)
        Me.Label248.SetBounds(466, 28, 150, 20)
        Me.Label248.Text = "Label248"
        Me.TabPage7.Controls.Add(Me.Label248)
        Me.Label247.SetBounds(620, 28, 150, 20)
        Me.Label247.Text = "Label247"
        Me.TabPage7.Controls.Add(Me.Label247)
        Me.Label246.SetBounds(774, 28, 150, 20)
        Me.Label246.Text = "Label246"
        Me.TabPage7.Controls.Add(Me.Label246)
        Me.Label245.SetBounds(928, 28, 150, 20)
        Me.Label245.Text = "Label245"
        Me.TabPage7.Controls.Add(Me.Label245)
        Me.Label142.SetBounds(4, 52, 150, 20)
        Me.Label142.Text = "Label142"
        Me.TabPage7.Controls.Add(Me.Label142)
        Me.txtTotal.SetBounds(158, 52, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotal)
        Me.txtDeemedncome115JB.SetBounds(282, 52, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeemedncome115JB)
        Me.txtLossesOfCrYear.SetBounds(406, 52, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLossesOfCrYear)
        Me.Label61.SetBounds(530, 52, 150, 20)
        Me.Label61.Text = "Label61"
        Me.TabPage7.Controls.Add(Me.Label61)
        Me.Label59.SetBounds(684, 52, 150, 20)
        Me.Label59.Text = "Label59"
        Me.TabPage7.Controls.Add(Me.Label59)
        Me.Label34.SetBounds(838, 52, 150, 20)
        Me.Label34.Text = "Label34"
        Me.TabPage7.Controls.Add(Me.Label34)
        Me.txtSTGCAppRate.SetBounds(992, 52, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSTGCAppRate)
        Me.Label222.SetBounds(4, 76, 150, 20)
        Me.Label222.Text = "Label222"
        Me.TabPage7.Controls.Add(Me.Label222)
        Me.Label36.SetBounds(158, 76, 150, 20)
        Me.Label36.Text = "Label36"
        Me.TabPage7.Controls.Add(Me.Label36)
        Me.Label44.SetBounds(312, 76, 150, 20)
        Me.Label44.Text = "Label44"
        Me.TabPage7.Controls.Add(Me.Label44)
        Me.Label45.SetBounds(466, 76, 150, 20)
        Me.Label45.Text = "Label45"
        Me.TabPage7.Controls.Add(Me.Label45)
        Me.Label46.SetBounds(620, 76, 150, 20)
        Me.Label46.Text = "Label46"
        Me.TabPage7.Controls.Add(Me.Label46)
        Me.Label47.SetBounds(774, 76, 150, 20)
        Me.Label47.Text = "Label47"
        Me.TabPage7.Controls.Add(Me.Label47)
        Me.Label48.SetBounds(928, 76, 150, 20)
        Me.Label48.Text = "Label48"
        Me.TabPage7.Controls.Add(Me.Label48)
        Me.Label49.SetBounds(4, 100, 150, 20)
        Me.Label49.Text = "Label49"
        Me.TabPage7.Controls.Add(Me.Label49)
        Me.txtAgriIncome.SetBounds(158, 100, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtAgriIncome)
        Me.Label50.SetBounds(282, 100, 150, 20)
        Me.Label50.Text = "Label50"
        Me.TabPage7.Controls.Add(Me.Label50)
        Me.txtSchSITotalIncome.SetBounds(436, 100, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSchSITotalIncome)
        Me.txtHPIncome.SetBounds(560, 100, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtHPIncome)
        Me.txtBalanceTotalIncome.SetBounds(684, 100, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtBalanceTotalIncome)
        Me.txtSTCG15Per.SetBounds(808, 100, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSTCG15Per)
        Me.txtSTCG30Per.SetBounds(932, 100, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSTCG30Per)
        Me.txtSplIncome.SetBounds(4, 124, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSplIncome)
        Me.txtTotalSTCG.SetBounds(128, 124, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalSTCG)
        Me.txtGrossTotalIncome.SetBounds(252, 124, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtGrossTotalIncome)
        Me.txtLTCG15Per.SetBounds(376, 124, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLTCG15Per)
        Me.txtBfLossesSetOff.SetBounds(500, 124, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtBfLossesSetOff)
        Me.txtLTCG20Per.SetBounds(624, 124, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLTCG20Per)
        Me.txtBalanceAftSetOff.SetBounds(748, 124, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtBalanceAftSetOff)
        Me.txtLTCG.SetBounds(872, 124, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLTCG)
        Me.txtLossesOfCurrentYear.SetBounds(996, 124, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLossesOfCurrentYear)
        Me.txtTotalOtherSourceIncome.SetBounds(4, 148, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalOtherSourceIncome)
        Me.txtRaceHorseIncome.SetBounds(128, 148, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtRaceHorseIncome)
        Me.txtCGIncome.SetBounds(252, 148, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtCGIncome)
        Me.txtIncSplRate.SetBounds(376, 148, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtIncSplRate)
        Me.Label37.SetBounds(500, 148, 150, 20)
        Me.Label37.Text = "Label37"
        Me.TabPage7.Controls.Add(Me.Label37)
        Me.txtOtherIncome.SetBounds(654, 148, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtOtherIncome)
        Me.Label38.SetBounds(778, 148, 150, 20)
        Me.Label38.Text = "Label38"
        Me.TabPage7.Controls.Add(Me.Label38)
        Me.Label39.SetBounds(932, 148, 150, 20)
        Me.Label39.Text = "Label39"
        Me.TabPage7.Controls.Add(Me.Label39)
        Me.Label40.SetBounds(4, 172, 150, 20)
        Me.Label40.Text = "Label40"
        Me.TabPage7.Controls.Add(Me.Label40)
        Me.Label60.SetBounds(158, 172, 150, 20)
        Me.Label60.Text = "Label60"
        Me.TabPage7.Controls.Add(Me.Label60)
        Me.Label41.SetBounds(312, 172, 150, 20)
        Me.Label41.Text = "Label41"
        Me.TabPage7.Controls.Add(Me.Label41)
        Me.Label42.SetBounds(466, 172, 150, 20)
        Me.Label42.Text = "Label42"
        Me.TabPage7.Controls.Add(Me.Label42)
        Me.Label58.SetBounds(620, 172, 150, 20)
        Me.Label58.Text = "Label58"
        Me.TabPage7.Controls.Add(Me.Label58)
        Me.Label43.SetBounds(774, 172, 150, 20)
        Me.Label43.Text = "Label43"
        Me.TabPage7.Controls.Add(Me.Label43)
        Me.Label57.SetBounds(928, 172, 150, 20)
        Me.Label57.Text = "Label57"
        Me.TabPage7.Controls.Add(Me.Label57)
        Me.Label51.SetBounds(4, 4, 150, 20)
        Me.Label51.Text = "Label51"
        Me.TabPage8.Controls.Add(Me.Label51)
        Me.Label56.SetBounds(158, 4, 150, 20)
        Me.Label56.Text = "Label56"
        Me.TabPage8.Controls.Add(Me.Label56)
        Me.Label52.SetBounds(312, 4, 150, 20)
        Me.Label52.Text = "Label52"
        Me.TabPage8.Controls.Add(Me.Label52)
        Me.Label55.SetBounds(466, 4, 150, 20)
        Me.Label55.Text = "Label55"
        Me.TabPage8.Controls.Add(Me.Label55)
        Me.Label53.SetBounds(620, 4, 150, 20)
        Me.Label53.Text = "Label53"
        Me.TabPage8.Controls.Add(Me.Label53)
        Me.Label54.SetBounds(774, 4, 150, 20)
        Me.Label54.Text = "Label54"
        Me.TabPage8.Controls.Add(Me.Label54)
        Me.txtTaxPayable115JD.SetBounds(928, 4, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTaxPayable115JD)
        Me.Label80.SetBounds(4, 28, 150, 20)
        Me.Label80.Text = "Label80"
        Me.TabPage8.Controls.Add(Me.Label80)
        Me.txtTaxPaid115JD.SetBounds(158, 28, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTaxPaid115JD)
        Me.Label81.SetBounds(282, 28, 150, 20)
        Me.Label81.Text = "Label81"
        Me.TabPage8.Controls.Add(Me.Label81)
        Me.txtGrossTaxPayable.SetBounds(436, 28, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtGrossTaxPayable)
        Me.Label82.SetBounds(560, 28, 150, 20)
        Me.Label82.Text = "Label82"
        Me.TabPage8.Controls.Add(Me.Label82)
        Me.txtdeemedTax.SetBounds(714, 28, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtdeemedTax)
        Me.Label83.SetBounds(838, 28, 150, 20)
        Me.Label83.Text = "Label83"
        Me.TabPage8.Controls.Add(Me.Label83)
        Me.txtdeemedEducation.SetBounds(992, 28, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtdeemedEducation)
        Me.Label84.SetBounds(4, 52, 150, 20)
        Me.Label84.Text = "Label84"
        Me.TabPage8.Controls.Add(Me.Label84)
        Me.txtDeemedSurcharge.SetBounds(158, 52, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtDeemedSurcharge)
        Me.txtdeemedIncome.SetBounds(282, 52, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtdeemedIncome)
        Me.Label254.SetBounds(406, 52, 150, 20)
        Me.Label254.Text = "Label254"
        Me.TabPage8.Controls.Add(Me.Label254)
        Me.Label85.SetBounds(560, 52, 150, 20)
        Me.Label85.Text = "Label85"
        Me.TabPage8.Controls.Add(Me.Label85)
        Me.txtTCSPaid.SetBounds(714, 52, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTCSPaid)
        Me.Label162.SetBounds(838, 52, 150, 20)
        Me.Label162.Text = "Label162"
        Me.TabPage8.Controls.Add(Me.Label162)
        Me.txtNormalRateTax.SetBounds(992, 52, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtNormalRateTax)
        Me.Label86.SetBounds(4, 76, 150, 20)
        Me.Label86.Text = "Label86"
        Me.TabPage8.Controls.Add(Me.Label86)
        Me.txtSurcharge.SetBounds(158, 76, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtSurcharge)
        Me.Label87.SetBounds(282, 76, 150, 20)
        Me.Label87.Text = "Label87"
        Me.TabPage8.Controls.Add(Me.Label87)
        Me.Label227.SetBounds(436, 76, 150, 20)
        Me.Label227.Text = "Label227"
        Me.TabPage8.Controls.Add(Me.Label227)
        Me.Label88.SetBounds(590, 76, 150, 20)
        Me.Label88.Text = "Label88"
        Me.TabPage8.Controls.Add(Me.Label88)
        Me.Label89.SetBounds(744, 76, 150, 20)
        Me.Label89.Text = "Label89"
        Me.TabPage8.Controls.Add(Me.Label89)
        Me.Label90.SetBounds(898, 76, 150, 20)
        Me.Label90.Text = "Label90"
        Me.TabPage8.Controls.Add(Me.Label90)
        Me.txtRefund.SetBounds(4, 100, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtRefund)
        Me.txtTaxPayable.SetBounds(128, 100, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTaxPayable)
        Me.txtTotalTaxesPaid.SetBounds(252, 100, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalTaxesPaid)
        Me.txtSATaxPaid.SetBounds(376, 100, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtSATaxPaid)
        Me.Label92.SetBounds(500, 100, 150, 20)
        Me.Label92.Text = "Label92"
        Me.TabPage8.Controls.Add(Me.Label92)
        Me.txtTDSPaid.SetBounds(654, 100, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTDSPaid)
        Me.Label93.SetBounds(778, 100, 150, 20)
        Me.Label93.Text = "Label93"
        Me.TabPage8.Controls.Add(Me.Label93)
        Me.txtAdvTaxPaid.SetBounds(932, 100, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtAdvTaxPaid)
        Me.Label94.SetBounds(4, 124, 150, 20)
        Me.Label94.Text = "Label94"
        Me.TabPage8.Controls.Add(Me.Label94)
        Me.txtAggregateLiability.SetBounds(158, 124, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtAggregateLiability)
        Me.txtTotalInterest.SetBounds(282, 124, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalInterest)
        Me.Label95.SetBounds(406, 124, 150, 20)
        Me.Label95.Text = "Label95"
        Me.TabPage8.Controls.Add(Me.Label95)
        Me.txtRelief90.SetBounds(560, 124, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtRelief90)
        Me.txtInt234C.SetBounds(684, 124, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtInt234C)
        Me.txtRelief91.SetBounds(808, 124, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtRelief91)
        Me.txtInt234B.SetBounds(932, 124, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtInt234B)
        Me.txtSplRateTax.SetBounds(4, 148, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtSplRateTax)
        Me.txtInt234A.SetBounds(128, 148, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtInt234A)
        Me.Label107.SetBounds(252, 148, 150, 20)
        Me.Label107.Text = "Label107"
        Me.TabPage8.Controls.Add(Me.Label107)
        Me.Label106.SetBounds(406, 148, 150, 20)
        Me.Label106.Text = "Label106"
        Me.TabPage8.Controls.Add(Me.Label106)
        Me.txtTaxPayableOnTotalIncome.SetBounds(560, 148, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTaxPayableOnTotalIncome)
        Me.Label105.SetBounds(684, 148, 150, 20)
        Me.Label105.Text = "Label105"
        Me.TabPage8.Controls.Add(Me.Label105)
        Me.txtEduCess.SetBounds(838, 148, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtEduCess)
        Me.Label104.SetBounds(962, 148, 150, 20)
        Me.Label104.Text = "Label104"
        Me.TabPage8.Controls.Add(Me.Label104)
        Me.txtGrossTaxLiability.SetBounds(4, 172, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtGrossTaxLiability)
        Me.Label103.SetBounds(128, 172, 150, 20)
        Me.Label103.Text = "Label103"
        Me.TabPage8.Controls.Add(Me.Label103)
        Me.txtTotalRelief.SetBounds(282, 172, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalRelief)
        Me.Label101.SetBounds(406, 172, 150, 20)
        Me.Label101.Text = "Label101"
        Me.TabPage8.Controls.Add(Me.Label101)
        Me.Label99.SetBounds(560, 172, 150, 20)
        Me.Label99.Text = "Label99"
        Me.TabPage8.Controls.Add(Me.Label99)
        Me.txtNetTaxLiability.SetBounds(714, 172, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtNetTaxLiability)
        Me.Label98.SetBounds(838, 172, 150, 20)
        Me.Label98.Text = "Label98"
        Me.TabPage8.Controls.Add(Me.Label98)
        Me.Label97.SetBounds(992, 172, 150, 20)
        Me.Label97.Text = "Label97"
        Me.TabPage8.Controls.Add(Me.Label97)
        Me.Label141.SetBounds(4, 196, 150, 20)
        Me.Label141.Text = "Label141"
        Me.TabPage8.Controls.Add(Me.Label141)
        Me.Label272.SetBounds(158, 196, 150, 20)
        Me.Label272.Text = "Label272"
        Me.TabPage8.Controls.Add(Me.Label272)
        Me.Label273.SetBounds(312, 196, 150, 20)
        Me.Label273.Text = "Label273"
        Me.TabPage8.Controls.Add(Me.Label273)
        Me.Label275.SetBounds(466, 196, 150, 20)
        Me.Label275.Text = "Label275"
        Me.TabPage8.Controls.Add(Me.Label275)
        Me.Label276.SetBounds(620, 196, 150, 20)
        Me.Label276.Text = "Label276"
        Me.TabPage8.Controls.Add(Me.Label276)
        Me.Label21.SetBounds(774, 196, 150, 20)
        Me.Label21.Text = "Label21"
        Me.TabPage8.Controls.Add(Me.Label21)
        Me.mskFormDate.SetBounds(928, 196, 120, 20)
        Me.TabPage8.Controls.Add(Me.mskFormDate)
        Me.Label62.SetBounds(4, 220, 150, 20)
        Me.Label62.Text = "Label62"
        Me.TabPage8.Controls.Add(Me.Label62)
        Me.txtFormPlace.SetBounds(158, 220, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtFormPlace)
        Me.txtVerificationPAN.SetBounds(282, 220, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtVerificationPAN)
        Me.txtFatherName.SetBounds(406, 220, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtFatherName)
        Me.txtFullName.SetBounds(530, 220, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtFullName)
        Me.Label131.SetBounds(654, 220, 150, 20)
        Me.Label131.Text = "Label131"
        Me.TabPage8.Controls.Add(Me.Label131)
        Me.Label122.SetBounds(808, 220, 150, 20)
        Me.Label122.Text = "Label122"
        Me.TabPage8.Controls.Add(Me.Label122)
        Me.Label130.SetBounds(962, 220, 150, 20)
        Me.Label130.Text = "Label130"
        Me.TabPage8.Controls.Add(Me.Label130)
        Me.Label123.SetBounds(4, 244, 150, 20)
        Me.Label123.Text = "Label123"
        Me.TabPage8.Controls.Add(Me.Label123)
        Me.Label129.SetBounds(158, 244, 150, 20)
        Me.Label129.Text = "Label129"
        Me.TabPage8.Controls.Add(Me.Label129)
        Me.txTownedPropertyValue.SetBounds(312, 244, 120, 20)
        Me.TabPage8.Controls.Add(Me.txTownedPropertyValue)
        Me.Label65.SetBounds(4, 4, 150, 20)
        Me.Label65.Text = "Label65"
        Me.TabPage9.Controls.Add(Me.Label65)
        Me.cmdDetailsOfCoOwner.SetBounds(158, 4, 110, 24)
        Me.cmdDetailsOfCoOwner.Text = "cmdDetailsOfCoOwner"
        Me.TabPage9.Controls.Add(Me.cmdDetailsOfCoOwner)
        Me.Label137.SetBounds(272, 4, 150, 20)
        Me.Label137.Text = "Label137"
        Me.TabPage9.Controls.Add(Me.Label137)
        Me.Label138.SetBounds(426, 4, 150, 20)
        Me.Label138.Text = "Label138"
        Me.TabPage9.Controls.Add(Me.Label138)
        Me.Label140.SetBounds(580, 4, 150, 20)
        Me.Label140.Text = "Label140"
        Me.TabPage9.Controls.Add(Me.Label140)
        Me.txtRentEarlierYear.SetBounds(734, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtRentEarlierYear)
        Me.txtHousePropIncome.SetBounds(858, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtHousePropIncome)
        Me.txtTotalInterestPayable.SetBounds(982, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtTotalInterestPayable)
        Me.txtTotalAnnualLetableValue.SetBounds(4, 32, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtTotalAnnualLetableValue)
        Me.txtTotal30Perct.SetBounds(128, 32, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtTotal30Perct)
        Me.txtRentUnrealised.SetBounds(252, 32, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtRentUnrealised)
        Me.txtTotalBalance.SetBounds(376, 32, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtTotalBalance)
        Me.txtTaxesPaidToLA.SetBounds(4, 4, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtTaxesPaidToLA)
        Me.txtTotalHousePropIncome.SetBounds(128, 4, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtTotalHousePropIncome)
        Me.txtTotalBPlusC.SetBounds(252, 4, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtTotalBPlusC)
        Me.txtTotalHPIncome.SetBounds(376, 4, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtTotalHPIncome)
        Me.txtNetTotalFromBP.SetBounds(500, 4, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtNetTotalFromBP)
        Me.Label270.SetBounds(624, 4, 150, 20)
        Me.Label270.Text = "Label270"
        Me.TabPage10.Controls.Add(Me.Label270)
        Me.sprBPSetOff.SetBounds(4, 28, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprBPSetOff)
        Me.pnlBP1.SetBounds(4, 212, 200, 40)
        Me.TabPage10.Controls.Add(Me.pnlBP1)
        Me.Panel92.SetBounds(208, 212, 200, 40)
        Me.TabPage10.Controls.Add(Me.Panel92)
        Me.btnBP1.SetBounds(412, 212, 110, 24)
        Me.btnBP1.Text = "btnBP1"
        Me.TabPage10.Controls.Add(Me.btnBP1)
        Me.sprBP1.SetBounds(4, 256, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprBP1)
        Me.Panel93.SetBounds(4, 440, 200, 40)
        Me.TabPage10.Controls.Add(Me.Panel93)
        Me.Panel94.SetBounds(208, 440, 200, 40)
        Me.TabPage10.Controls.Add(Me.Panel94)
        Me.Panel95.SetBounds(412, 440, 200, 40)
        Me.TabPage10.Controls.Add(Me.Panel95)
        Me.Panel96.SetBounds(616, 440, 200, 40)
        Me.TabPage10.Controls.Add(Me.Panel96)
        Me.Label179.SetBounds(820, 440, 150, 20)
        Me.Label179.Text = "Label179"
        Me.TabPage10.Controls.Add(Me.Label179)
        Me.sprSchBP.SetBounds(4, 484, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprSchBP)
        Me.sprDOA.SetBounds(4, 4, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprDOA)
        Me.Label168.SetBounds(4, 188, 150, 20)
        Me.Label168.Text = "Label168"
        Me.TabPage11.Controls.Add(Me.Label168)
        Me.Label167.SetBounds(158, 188, 150, 20)
        Me.Label167.Text = "Label167"
        Me.TabPage11.Controls.Add(Me.Label167)
        Me.sprDPM.SetBounds(4, 212, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprDPM)
        Me.sprDeduction35.SetBounds(4, 396, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprDeduction35)
        Me.Label271.SetBounds(4, 580, 150, 20)
        Me.Label271.Text = "Label271"
        Me.TabPage11.Controls.Add(Me.Label271)
        Me.sprDCG.SetBounds(4, 604, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprDCG)
        Me.Label170.SetBounds(4, 788, 150, 20)
        Me.Label170.Text = "Label170"
        Me.TabPage11.Controls.Add(Me.Label170)
        Me.sprDEP.SetBounds(4, 812, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprDEP)
        Me.Label169.SetBounds(4, 4, 150, 20)
        Me.Label169.Text = "Label169"
        Me.TabPage13.Controls.Add(Me.Label169)
        Me.pnlSTCG2.SetBounds(158, 4, 200, 40)
        Me.TabPage13.Controls.Add(Me.pnlSTCG2)
        Me.Panel62.SetBounds(362, 4, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel62)
        Me.btnSTCG2.SetBounds(566, 4, 110, 24)
        Me.btnSTCG2.Text = "btnSTCG2"
        Me.TabPage13.Controls.Add(Me.btnSTCG2)
        Me.sprSTCG2.SetBounds(4, 48, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprSTCG2)
        Me.Panel63.SetBounds(4, 232, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel63)
        Me.Panel64.SetBounds(208, 232, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel64)
        Me.Panel65.SetBounds(412, 232, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel65)
        Me.Panel66.SetBounds(616, 232, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel66)
        Me.pnlSTCG1.SetBounds(820, 232, 200, 40)
        Me.TabPage13.Controls.Add(Me.pnlSTCG1)
        Me.btnSTCG1.SetBounds(1024, 232, 110, 24)
        Me.btnSTCG1.Text = "btnSTCG1"
        Me.TabPage13.Controls.Add(Me.btnSTCG1)
        Me.sprSTCG1.SetBounds(4, 276, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprSTCG1)
        Me.Panel58.SetBounds(4, 460, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel58)
        Me.Panel59.SetBounds(208, 460, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel59)
        Me.Panel60.SetBounds(412, 460, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel60)
        Me.Panel61.SetBounds(616, 460, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel61)
        Me.txtTotalCGSTCG.SetBounds(820, 460, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtTotalCGSTCG)
        Me.Label127.SetBounds(944, 460, 150, 20)
        Me.Label127.Text = "Label127"
        Me.TabPage13.Controls.Add(Me.Label127)
        Me.sprSTCG.SetBounds(4, 504, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprSTCG)
        Me.Label66.SetBounds(4, 688, 150, 20)
        Me.Label66.Text = "Label66"
        Me.TabPage13.Controls.Add(Me.Label66)
        Me.sprLTCG.SetBounds(4, 4, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprLTCG)
        Me.txtTotalLTCG.SetBounds(4, 188, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTotalLTCG)
        Me.Label126.SetBounds(128, 188, 150, 20)
        Me.Label126.Text = "Label126"
        Me.TabPage14.Controls.Add(Me.Label126)
        Me.pnlLTCG2.SetBounds(282, 188, 200, 40)
        Me.TabPage14.Controls.Add(Me.pnlLTCG2)
        Me.Panel4.SetBounds(486, 188, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel4)
        Me.btnLTCG2.SetBounds(690, 188, 110, 24)
        Me.btnLTCG2.Text = "btnLTCG2"
        Me.TabPage14.Controls.Add(Me.btnLTCG2)
        Me.sprDeduct2.SetBounds(4, 232, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprDeduct2)
        Me.Panel6.SetBounds(4, 416, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel6)
        Me.Panel7.SetBounds(208, 416, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel7)
        Me.Panel13.SetBounds(412, 416, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel13)
        Me.Label77.SetBounds(616, 416, 150, 20)
        Me.Label77.Text = "Label77"
        Me.TabPage14.Controls.Add(Me.Label77)
        Me.pnlLTCG1.SetBounds(770, 416, 200, 40)
        Me.TabPage14.Controls.Add(Me.pnlLTCG1)
        Me.Panel12.SetBounds(4, 460, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel12)
        Me.btnLTCG1.SetBounds(208, 460, 110, 24)
        Me.btnLTCG1.Text = "btnLTCG1"
        Me.TabPage14.Controls.Add(Me.btnLTCG1)
        Me.sprDeduct1.SetBounds(4, 504, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprDeduct1)
        Me.Panel11.SetBounds(4, 688, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel11)
        Me.Panel8.SetBounds(208, 688, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel8)
        Me.Panel9.SetBounds(4, 4, 200, 40)
        Me.TabPage15.Controls.Add(Me.Panel9)
        Me.Panel10.SetBounds(208, 4, 200, 40)
        Me.TabPage15.Controls.Add(Me.Panel10)
        Me.sprSetOffCY.SetBounds(4, 48, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprSetOffCY)
        Me.Label108.SetBounds(4, 232, 150, 20)
        Me.Label108.Text = "Label108"
        Me.TabPage15.Controls.Add(Me.Label108)
        Me.txtTotalCG.SetBounds(158, 232, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTotalCG)
        Me.Label96.SetBounds(282, 232, 150, 20)
        Me.Label96.Text = "Label96"
        Me.TabPage15.Controls.Add(Me.Label96)
        Me.Label79.SetBounds(436, 232, 150, 20)
        Me.Label79.Text = "Label79"
        Me.TabPage15.Controls.Add(Me.Label79)
        Me.txtDeductPAN.SetBounds(590, 232, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtDeductPAN)
        Me.txtTotalDeductClaim.SetBounds(714, 232, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTotalDeductClaim)
        Me.Label143.SetBounds(838, 232, 150, 20)
        Me.Label143.Text = "Label143"
        Me.TabPage15.Controls.Add(Me.Label143)
        Me.Label78.SetBounds(992, 232, 150, 20)
        Me.Label78.Text = "Label78"
        Me.TabPage15.Controls.Add(Me.Label78)
        Me.sprCGDeduct.SetBounds(4, 256, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprCGDeduct)
        Me.txtOtherSourceIncome.SetBounds(4, 440, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtOtherSourceIncome)
        Me.txtBalanceOtherSources.SetBounds(128, 440, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtBalanceOtherSources)
        Me.txtBalanceRaceHorseIncome.SetBounds(252, 440, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtBalanceRaceHorseIncome)
        Me.Label67.SetBounds(376, 440, 150, 20)
        Me.Label67.Text = "Label67"
        Me.TabPage15.Controls.Add(Me.Label67)
        Me.txtDeductionSec57RaceHorse.SetBounds(530, 440, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtDeductionSec57RaceHorse)
        Me.txtIncChrgAtSpecialRate.SetBounds(654, 440, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtIncChrgAtSpecialRate)
        Me.txtReceiptRaceHorse.SetBounds(778, 440, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtReceiptRaceHorse)
        Me.txtOtherIncomeOthSource.SetBounds(902, 440, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtOtherIncomeOthSource)
        Me.Label161.SetBounds(4, 464, 150, 20)
        Me.Label161.Text = "Label161"
        Me.TabPage15.Controls.Add(Me.Label161)
        Me.txtOthIncomeUndXIIA.SetBounds(158, 464, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtOthIncomeUndXIIA)
        Me.Label160.SetBounds(282, 464, 150, 20)
        Me.Label160.Text = "Label160"
        Me.TabPage15.Controls.Add(Me.Label160)
        Me.Label144.SetBounds(436, 464, 150, 20)
        Me.Label144.Text = "Label144"
        Me.TabPage15.Controls.Add(Me.Label144)
        Me.Label159.SetBounds(590, 464, 150, 20)
        Me.Label159.Text = "Label159"
        Me.TabPage15.Controls.Add(Me.Label159)
        Me.txtWinningFromLotteries.SetBounds(744, 464, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtWinningFromLotteries)
        Me.Label158.SetBounds(868, 464, 150, 20)
        Me.Label158.Text = "Label158"
        Me.TabPage15.Controls.Add(Me.Label158)
        Me.Label236.SetBounds(4, 488, 150, 20)
        Me.Label236.Text = "Label236"
        Me.TabPage15.Controls.Add(Me.Label236)
        Me.Label157.SetBounds(158, 488, 150, 20)
        Me.Label157.Text = "Label157"
        Me.TabPage15.Controls.Add(Me.Label157)
        Me.txtDividendsIncome.SetBounds(312, 488, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtDividendsIncome)
        Me.Label156.SetBounds(436, 488, 150, 20)
        Me.Label156.Text = "Label156"
        Me.TabPage15.Controls.Add(Me.Label156)
        Me.Label235.SetBounds(590, 488, 150, 20)
        Me.Label235.Text = "Label235"
        Me.TabPage15.Controls.Add(Me.Label235)
        Me.Label145.SetBounds(744, 488, 150, 20)
        Me.Label145.Text = "Label145"
        Me.TabPage15.Controls.Add(Me.Label145)
        Me.Label234.SetBounds(898, 488, 150, 20)
        Me.Label234.Text = "Label234"
        Me.TabPage15.Controls.Add(Me.Label234)
        Me.Label233.SetBounds(4, 512, 150, 20)
        Me.Label233.Text = "Label233"
        Me.TabPage15.Controls.Add(Me.Label233)
        Me.Label232.SetBounds(158, 512, 150, 20)
        Me.Label232.Text = "Label232"
        Me.TabPage15.Controls.Add(Me.Label232)
        Me.txtInterestIncome.SetBounds(312, 512, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtInterestIncome)
        Me.txtRentalIncome.SetBounds(436, 512, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtRentalIncome)
        Me.txtOtherGrossIncome.SetBounds(4, 4, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtOtherGrossIncome)
        Me.Label175.SetBounds(128, 4, 150, 20)
        Me.Label175.Text = "Label175"
        Me.TabPage16.Controls.Add(Me.Label175)
        Me.Label150.SetBounds(282, 4, 150, 20)
        Me.Label150.Text = "Label150"
        Me.TabPage16.Controls.Add(Me.Label150)
        Me.sprOSOther.SetBounds(4, 28, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprOSOther)
        Me.txtIncomeFrmOthSrc.SetBounds(4, 212, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtIncomeFrmOthSrc)
        Me.txtTotalOtherSourcesIncome.SetBounds(128, 212, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtTotalOtherSourcesIncome)
        Me.txtTotalSec57.SetBounds(252, 212, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtTotalSec57)
        Me.txtDepreciationSec57.SetBounds(376, 212, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtDepreciationSec57)
        Me.txtExpensesSec57.SetBounds(500, 212, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtExpensesSec57)
        Me.Label148.SetBounds(624, 212, 150, 20)
        Me.Label148.Text = "Label148"
        Me.TabPage16.Controls.Add(Me.Label148)
        Me.Label149.SetBounds(778, 212, 150, 20)
        Me.Label149.Text = "Label149"
        Me.TabPage16.Controls.Add(Me.Label149)
        Me.Label153.SetBounds(932, 212, 150, 20)
        Me.Label153.Text = "Label153"
        Me.TabPage16.Controls.Add(Me.Label153)
        Me.Label154.SetBounds(4, 236, 150, 20)
        Me.Label154.Text = "Label154"
        Me.TabPage16.Controls.Add(Me.Label154)
        Me.Label152.SetBounds(158, 236, 150, 20)
        Me.Label152.Text = "Label152"
        Me.TabPage16.Controls.Add(Me.Label152)
        Me.Label151.SetBounds(312, 236, 150, 20)
        Me.Label151.Text = "Label151"
        Me.TabPage16.Controls.Add(Me.Label151)
        Me.Label147.SetBounds(466, 236, 150, 20)
        Me.Label147.Text = "Label147"
        Me.TabPage16.Controls.Add(Me.Label147)
        Me.Label146.SetBounds(620, 236, 150, 20)
        Me.Label146.Text = "Label146"
        Me.TabPage16.Controls.Add(Me.Label146)
        Me.Label68.SetBounds(774, 236, 150, 20)
        Me.Label68.Text = "Label68"
        Me.TabPage16.Controls.Add(Me.Label68)
        Me.txtUD5.SetBounds(4, 4, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtUD5)
        Me.txtUD6.SetBounds(128, 4, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtUD6)
        Me.txtUD4.SetBounds(252, 4, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtUD4)
        Me.txtUD3.SetBounds(376, 4, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtUD3)
        Me.txtUD2.SetBounds(500, 4, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtUD2)
        Me.txtUD1.SetBounds(624, 4, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtUD1)
        Me.Label174.SetBounds(748, 4, 150, 20)
        Me.Label174.Text = "Label174"
        Me.TabPage18.Controls.Add(Me.Label174)
        Me.txtTotalSch10AA.SetBounds(902, 4, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtTotalSch10AA)
        Me.Label269.SetBounds(4, 28, 150, 20)
        Me.Label269.Text = "Label269"
        Me.TabPage18.Controls.Add(Me.Label269)
        Me.sprSch10AA.SetBounds(4, 52, 1150, 180)
        Me.TabPage18.Controls.Add(Me.sprSch10AA)
        Me.txtTotalSch10A.SetBounds(4, 236, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtTotalSch10A)
        Me.Label268.SetBounds(128, 236, 150, 20)
        Me.Label268.Text = "Label268"
        Me.TabPage18.Controls.Add(Me.Label268)
        Me.sprSch10A.SetBounds(4, 260, 1150, 180)
        Me.TabPage18.Controls.Add(Me.sprSch10A)
        Me.sprBfCfLosses.SetBounds(4, 444, 1150, 180)
        Me.TabPage18.Controls.Add(Me.sprBfCfLosses)
        Me.Label267.SetBounds(4, 628, 150, 20)
        Me.Label267.Text = "Label267"
        Me.TabPage18.Controls.Add(Me.Label267)
        Me.Label266.SetBounds(158, 628, 150, 20)
        Me.Label266.Text = "Label266"
        Me.TabPage18.Controls.Add(Me.Label266)
        Me.Label173.SetBounds(312, 628, 150, 20)
        Me.Label173.Text = "Label173"
        Me.TabPage18.Controls.Add(Me.Label173)
        Me.Label265.SetBounds(466, 628, 150, 20)
        Me.Label265.Text = "Label265"
        Me.TabPage18.Controls.Add(Me.Label265)
        Me.sprSchUD.SetBounds(4, 652, 1150, 180)
        Me.TabPage18.Controls.Add(Me.sprSchUD)
        Me.txtTotalElgDonation.SetBounds(4, 836, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtTotalElgDonation)
        Me.Label70.SetBounds(128, 836, 150, 20)
        Me.Label70.Text = "Label70"
        Me.TabPage18.Controls.Add(Me.Label70)
        Me.txtElgAmtTotal80GD.SetBounds(4, 4, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtElgAmtTotal80GD)
        Me.txtElgAmtTotal80GA.SetBounds(128, 4, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtElgAmtTotal80GA)
        Me.txtElgAmtTotal80GC.SetBounds(252, 4, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtElgAmtTotal80GC)
        Me.txtTotalDonations.SetBounds(376, 4, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtTotalDonations)
        Me.txtElgAmtTotal80GB.SetBounds(500, 4, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtElgAmtTotal80GB)
        Me.txtTotal80GD.SetBounds(624, 4, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtTotal80GD)
        Me.spr80GA.SetBounds(4, 28, 1150, 180)
        Me.TabPage20.Controls.Add(Me.spr80GA)
        Me.txtTotal80GC.SetBounds(4, 212, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtTotal80GC)
        Me.Label181.SetBounds(128, 212, 150, 20)
        Me.Label181.Text = "Label181"
        Me.TabPage20.Controls.Add(Me.Label181)
        Me.spr80GD.SetBounds(4, 236, 1150, 180)
        Me.TabPage20.Controls.Add(Me.spr80GD)
        Me.txtTotal80GA.SetBounds(4, 420, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtTotal80GA)
        Me.spr80GC.SetBounds(4, 444, 1150, 180)
        Me.TabPage20.Controls.Add(Me.spr80GC)
        Me.Label185.SetBounds(4, 628, 150, 20)
        Me.Label185.Text = "Label185"
        Me.TabPage20.Controls.Add(Me.Label185)
        Me.spr80GB.SetBounds(4, 652, 1150, 180)
        Me.TabPage20.Controls.Add(Me.spr80GB)
        Me.Label184.SetBounds(4, 836, 150, 20)
        Me.Label184.Text = "Label184"
        Me.TabPage20.Controls.Add(Me.Label184)
        Me.txtTotal80GB.SetBounds(158, 836, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtTotal80GB)
        Me.Label183.SetBounds(282, 836, 150, 20)
        Me.Label183.Text = "Label183"
        Me.TabPage20.Controls.Add(Me.Label183)
        Me.Label182.SetBounds(436, 836, 150, 20)
        Me.Label182.Text = "Label182"
        Me.TabPage20.Controls.Add(Me.Label182)
        Me.Label264.SetBounds(590, 836, 150, 20)
        Me.Label264.Text = "Label264"
        Me.TabPage20.Controls.Add(Me.Label264)
        Me.sprSch80IA.SetBounds(4, 860, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprSch80IA)
        Me.Label263.SetBounds(4, 1044, 150, 20)
        Me.Label263.Text = "Label263"
        Me.TabPage20.Controls.Add(Me.Label263)
        Me.sprSch80IB.SetBounds(4, 1068, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprSch80IB)
        Me.spr80ICIE.SetBounds(4, 1252, 1150, 180)
        Me.TabPage20.Controls.Add(Me.spr80ICIE)
        Me.Label202.SetBounds(4, 1436, 150, 20)
        Me.Label202.Text = "Label202"
        Me.TabPage20.Controls.Add(Me.Label202)
        Me.Label176.SetBounds(158, 1436, 150, 20)
        Me.Label176.Text = "Label176"
        Me.TabPage20.Controls.Add(Me.Label176)
        Me.txtISchEITotal.SetBounds(312, 1436, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtISchEITotal)
        Me.Label73.SetBounds(436, 1436, 150, 20)
        Me.Label73.Text = "Label73"
        Me.TabPage20.Controls.Add(Me.Label73)
        Me.txtOtherExemptIncome.SetBounds(590, 1436, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtOtherExemptIncome)
        Me.Label72.SetBounds(714, 1436, 150, 20)
        Me.Label72.Text = "Label72"
        Me.TabPage20.Controls.Add(Me.Label72)
        Me.txtGrossAgri.SetBounds(868, 1436, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtGrossAgri)
        Me.txtLTCGExmptIncome.SetBounds(992, 1436, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtLTCGExmptIncome)
        Me.txtDividendExmptIncome.SetBounds(4, 1460, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtDividendExmptIncome)
        Me.txtInterestExmptIncome.SetBounds(4, 4, 120, 20)
        Me.TabPage25.Controls.Add(Me.txtInterestExmptIncome)
        Me.Label194.SetBounds(128, 4, 150, 20)
        Me.Label194.Text = "Label194"
        Me.TabPage25.Controls.Add(Me.Label194)
        Me.Label193.SetBounds(282, 4, 150, 20)
        Me.Label193.Text = "Label193"
        Me.TabPage25.Controls.Add(Me.Label193)
        Me.Label186.SetBounds(436, 4, 150, 20)
        Me.Label186.Text = "Label186"
        Me.TabPage25.Controls.Add(Me.Label186)
        Me.Label189.SetBounds(590, 4, 150, 20)
        Me.Label189.Text = "Label189"
        Me.TabPage25.Controls.Add(Me.Label189)
        Me.Label187.SetBounds(744, 4, 150, 20)
        Me.Label187.Text = "Label187"
        Me.TabPage25.Controls.Add(Me.Label187)
        Me.Label188.SetBounds(898, 4, 150, 20)
        Me.Label188.Text = "Label188"
        Me.TabPage25.Controls.Add(Me.Label188)
        Me.txtSellerTDS.SetBounds(4, 28, 120, 20)
        Me.TabPage25.Controls.Add(Me.txtSellerTDS)
        Me.Label277.SetBounds(128, 28, 150, 20)
        Me.Label277.Text = "Label277"
        Me.TabPage25.Controls.Add(Me.Label277)
        Me.sprTCS.SetBounds(4, 52, 1150, 180)
        Me.TabPage25.Controls.Add(Me.sprTCS)
        Me.txtTotalTCS.SetBounds(4, 236, 120, 20)
        Me.TabPage25.Controls.Add(Me.txtTotalTCS)
        Me.Label172.SetBounds(128, 236, 150, 20)
        Me.Label172.Text = "Label172"
        Me.TabPage25.Controls.Add(Me.Label172)
        Me.Label171.SetBounds(282, 236, 150, 20)
        Me.Label171.Text = "Label171"
        Me.TabPage25.Controls.Add(Me.Label171)
        Me.txtTotalAdvanceTax.SetBounds(436, 236, 120, 20)
        Me.TabPage25.Controls.Add(Me.txtTotalAdvanceTax)
        Me.txtTDS16A.SetBounds(560, 236, 120, 20)
        Me.TabPage25.Controls.Add(Me.txtTDS16A)
        Me.Label196.SetBounds(684, 236, 150, 20)
        Me.Label196.Text = "Label196"
        Me.TabPage25.Controls.Add(Me.Label196)
        Me.Label76.SetBounds(838, 236, 150, 20)
        Me.Label76.Text = "Label76"
        Me.TabPage25.Controls.Add(Me.Label76)
        Me.sprTDS16A.SetBounds(4, 260, 1150, 180)
        Me.TabPage25.Controls.Add(Me.sprTDS16A)
        Me.Label74.SetBounds(4, 444, 150, 20)
        Me.Label74.Text = "Label74"
        Me.TabPage25.Controls.Add(Me.Label74)
        Me.sprAdvanceTax.SetBounds(4, 468, 1150, 180)
        Me.TabPage25.Controls.Add(Me.sprAdvanceTax)
        Me.Label278.SetBounds(282, 572, 150, 20)
        Me.Label278.Text = "Label278"
        Me.TabPage1.Controls.Add(Me.Label278)
        Me.sprTDS26QB.SetBounds(4, 596, 1150, 180)
        Me.TabPage1.Controls.Add(Me.sprTDS26QB)
        Me.cboTR.SetBounds(4, 780, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboTR)
        Me.Label115.SetBounds(158, 780, 150, 20)
        Me.Label115.Text = "Label115"
        Me.TabPage1.Controls.Add(Me.Label115)
        Me.Label219.SetBounds(312, 780, 150, 20)
        Me.Label219.Text = "Label219"
        Me.TabPage1.Controls.Add(Me.Label219)
        Me.txtTotalTaxRefund.SetBounds(466, 780, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxRefund)
        Me.Label221.SetBounds(590, 780, 150, 20)
        Me.Label221.Text = "Label221"
        Me.TabPage1.Controls.Add(Me.Label221)
        Me.Label218.SetBounds(744, 780, 150, 20)
        Me.Label218.Text = "Label218"
        Me.TabPage1.Controls.Add(Me.Label218)
        Me.txtTxReliefUS90A.SetBounds(898, 780, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTxReliefUS90A)
        Me.txtTotTaxOnFSI.SetBounds(1022, 780, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotTaxOnFSI)
        Me.Label114.SetBounds(4, 805, 150, 20)
        Me.Label114.Text = "Label114"
        Me.TabPage1.Controls.Add(Me.Label114)
        Me.txtTotIncDTANotAppl.SetBounds(158, 805, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotIncDTANotAppl)
        Me.Label3.SetBounds(282, 805, 150, 20)
        Me.Label3.Text = "Label3"
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.txtTotIncDTAAppl.SetBounds(436, 805, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotIncDTAAppl)
        Me.sprITR2SchdTR.SetBounds(4, 829, 1150, 180)
        Me.TabPage1.Controls.Add(Me.sprITR2SchdTR)
        Me.Label200.SetBounds(4, 1013, 150, 20)
        Me.Label200.Text = "Label200"
        Me.TabPage1.Controls.Add(Me.Label200)
        Me.Label198.SetBounds(158, 1013, 150, 20)
        Me.Label198.Text = "Label198"
        Me.TabPage1.Controls.Add(Me.Label198)
        Me.Label113.SetBounds(312, 1013, 150, 20)
        Me.Label113.Text = "Label113"
        Me.TabPage1.Controls.Add(Me.Label113)
        Me.sprValidation.SetBounds(4, 1037, 1150, 180)
        Me.TabPage1.Controls.Add(Me.sprValidation)
        Me.Label125.SetBounds(4, 1221, 150, 20)
        Me.Label125.Text = "Label125"
        Me.TabPage1.Controls.Add(Me.Label125)
        Me.Label6.SetBounds(158, 1221, 150, 20)
        Me.Label6.Text = "Label6"
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.txtOldCompanyName.SetBounds(312, 1221, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtOldCompanyName)
        Me.Label279.SetBounds(436, 1221, 150, 20)
        Me.Label279.Text = "Label279"
        Me.TabPage1.Controls.Add(Me.Label279)
        Me.cboCompanyType.SetBounds(590, 1221, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboCompanyType)
        Me.Label29.SetBounds(744, 1221, 150, 20)
        Me.Label29.Text = "Label29"
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.txtNoticeNo.SetBounds(898, 1221, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtNoticeNo)
        Me.Label33.SetBounds(4, 238, 150, 20)
        Me.Label33.Text = "Label33"
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.sprHoldingStatus.SetBounds(4, 262, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprHoldingStatus)
        Me.cboHoldingStatus.SetBounds(4, 446, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboHoldingStatus)
        Me.Label209.SetBounds(158, 446, 150, 20)
        Me.Label209.Text = "Label209"
        Me.TabPage2.Controls.Add(Me.Label209)
        Me.sprBusiness.SetBounds(4, 471, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprBusiness)
        Me.Label228.SetBounds(4, 655, 150, 20)
        Me.Label228.Text = "Label228"
        Me.TabPage2.Controls.Add(Me.Label228)
        Me.sprKeyPersons.SetBounds(4, 679, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprKeyPersons)
        Me.Label230.SetBounds(4, 863, 150, 20)
        Me.Label230.Text = "Label230"
        Me.TabPage2.Controls.Add(Me.Label230)
        Me.sprShareHolder.SetBounds(4, 887, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprShareHolder)
        Me.Label238.SetBounds(4, 1071, 150, 20)
        Me.Label238.Text = "Label238"
        Me.TabPage2.Controls.Add(Me.Label238)
        Me.sprNatureOFCompany.SetBounds(4, 1095, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprNatureOFCompany)
        Me.Label240.SetBounds(4, 1279, 150, 20)
        Me.Label240.Text = "Label240"
        Me.TabPage2.Controls.Add(Me.Label240)
        Me.Label253.SetBounds(158, 1279, 150, 20)
        Me.Label253.Text = "Label253"
        Me.TabPage2.Controls.Add(Me.Label253)
        Me.pnlBSDetails.SetBounds(312, 1279, 200, 40)
        Me.TabPage2.Controls.Add(Me.pnlBSDetails)
        Me.Panel107.SetBounds(516, 1279, 200, 40)
        Me.TabPage2.Controls.Add(Me.Panel107)
        Me.btnBSDetails.SetBounds(720, 1279, 110, 24)
        Me.btnBSDetails.Text = "btnBSDetails"
        Me.TabPage2.Controls.Add(Me.btnBSDetails)
        Me.sprBSDetails.SetBounds(4, 1323, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprBSDetails)
        Me.Panel108.SetBounds(436, 244, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel108)
        Me.Panel109.SetBounds(640, 244, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel109)
        Me.Panel110.SetBounds(844, 244, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel110)
        Me.Panel111.SetBounds(4, 288, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel111)
        Me.Panel97.SetBounds(208, 288, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel97)
        Me.Button92.SetBounds(412, 288, 110, 24)
        Me.Button92.Text = "Button92"
        Me.TabPage8.Controls.Add(Me.Button92)
        Me.FpSpread92.SetBounds(4, 332, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread92)
        Me.Button97.SetBounds(4, 516, 110, 24)
        Me.Button97.Text = "Button97"
        Me.TabPage8.Controls.Add(Me.Button97)
        Me.FpSpread97.SetBounds(4, 544, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread97)
        Me.Panel103.SetBounds(4, 728, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel103)
        Me.Button98.SetBounds(208, 728, 110, 24)
        Me.Button98.Text = "Button98"
        Me.TabPage8.Controls.Add(Me.Button98)
        Me.FpSpread98.SetBounds(4, 772, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread98)
        Me.Panel104.SetBounds(4, 956, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel104)
        Me.Button99.SetBounds(208, 956, 110, 24)
        Me.Button99.Text = "Button99"
        Me.TabPage8.Controls.Add(Me.Button99)
        Me.FpSpread99.SetBounds(4, 1000, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread99)
        Me.Panel105.SetBounds(4, 1184, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel105)
        Me.Button100.SetBounds(208, 1184, 110, 24)
        Me.Button100.Text = "Button100"
        Me.TabPage8.Controls.Add(Me.Button100)
        Me.FpSpread100.SetBounds(4, 1228, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread100)
        Me.Panel106.SetBounds(4, 1412, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel106)
        Me.Button101.SetBounds(208, 1412, 110, 24)
        Me.Button101.Text = "Button101"
        Me.TabPage8.Controls.Add(Me.Button101)
        Me.FpSpread101.SetBounds(4, 1456, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread101)
        Me.Label35.SetBounds(4, 1640, 150, 20)
        Me.Label35.Text = "Label35"
        Me.TabPage8.Controls.Add(Me.Label35)
        Me.txtCIN.SetBounds(158, 1640, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtCIN)
        Me.Label16.SetBounds(282, 1640, 150, 20)
        Me.Label16.Text = "Label16"
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.txtDesignation.SetBounds(436, 1640, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtDesignation)
        Me.sprMAT15.SetBounds(4, 1664, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprMAT15)
        Me.cboPLAcntPrepAsperAGM.SetBounds(4, 4, 150, 21)
        Me.TabPage23.Controls.Add(Me.cboPLAcntPrepAsperAGM)
        Me.cboPLAcctFlg.SetBounds(158, 4, 150, 21)
        Me.TabPage23.Controls.Add(Me.cboPLAcctFlg)
        Me.cboPLAcntPrepSchedVICompAct.SetBounds(312, 4, 150, 21)
        Me.TabPage23.Controls.Add(Me.cboPLAcntPrepSchedVICompAct)
        Me.Label64.SetBounds(466, 4, 150, 20)
        Me.Label64.Text = "Label64"
        Me.TabPage23.Controls.Add(Me.Label64)
        Me.Label71.SetBounds(620, 4, 150, 20)
        Me.Label71.Text = "Label71"
        Me.TabPage23.Controls.Add(Me.Label71)
        Me.Label133.SetBounds(774, 4, 150, 20)
        Me.Label133.Text = "Label133"
        Me.TabPage23.Controls.Add(Me.Label133)
        Me.Label199.SetBounds(928, 4, 150, 20)
        Me.Label199.Text = "Label199"
        Me.TabPage23.Controls.Add(Me.Label199)
        Me.sprMATC.SetBounds(4, 29, 1150, 180)
        Me.TabPage23.Controls.Add(Me.sprMATC)
        Me.txtAmtOfTaxWithCred.SetBounds(4, 213, 120, 20)
        Me.TabPage23.Controls.Add(Me.txtAmtOfTaxWithCred)
        Me.txtTaxOthProvCurrAssYr.SetBounds(128, 213, 120, 20)
        Me.TabPage23.Controls.Add(Me.txtTaxOthProvCurrAssYr)
        Me.txtTaxUs115JBCurrAssYr.SetBounds(252, 213, 120, 20)
        Me.TabPage23.Controls.Add(Me.txtTaxUs115JBCurrAssYr)
        Me.Label134.SetBounds(376, 213, 150, 20)
        Me.Label134.Text = "Label134"
        Me.TabPage23.Controls.Add(Me.Label134)
        Me.Label135.SetBounds(530, 213, 150, 20)
        Me.Label135.Text = "Label135"
        Me.TabPage23.Controls.Add(Me.Label135)
        Me.Label136.SetBounds(684, 213, 150, 20)
        Me.Label136.Text = "Label136"
        Me.TabPage23.Controls.Add(Me.Label136)
        Me.Label163.SetBounds(838, 213, 150, 20)
        Me.Label163.Text = "Label163"
        Me.TabPage23.Controls.Add(Me.Label163)
        Me.Label164.SetBounds(992, 213, 150, 20)
        Me.Label164.Text = "Label164"
        Me.TabPage23.Controls.Add(Me.Label164)
        Me.txtAmtMATLiabAllAssYrAvailSubseqYr.SetBounds(4, 237, 120, 20)
        Me.TabPage23.Controls.Add(Me.txtAmtMATLiabAllAssYrAvailSubseqYr)
        Me.txtAmtTaxCredUs115JAA.SetBounds(128, 237, 120, 20)
        Me.TabPage23.Controls.Add(Me.txtAmtTaxCredUs115JAA)
        Me.Label165.SetBounds(252, 237, 150, 20)
        Me.Label165.Text = "Label165"
        Me.TabPage23.Controls.Add(Me.Label165)
        Me.Label197.SetBounds(406, 237, 150, 20)
        Me.Label197.Text = "Label197"
        Me.TabPage23.Controls.Add(Me.Label197)
        Me.sprBBS.SetBounds(4, 261, 1150, 180)
        Me.TabPage23.Controls.Add(Me.sprBBS)
        Me.Label124.SetBounds(4, 445, 150, 20)
        Me.Label124.Text = "Label124"
        Me.TabPage23.Controls.Add(Me.Label124)
        Me.sprDDT.SetBounds(4, 469, 1150, 180)
        Me.TabPage23.Controls.Add(Me.sprDDT)
        Me.Label128.SetBounds(4, 653, 150, 20)
        Me.Label128.Text = "Label128"
        Me.TabPage23.Controls.Add(Me.Label128)
        Me.sprDDTDetails.SetBounds(4, 677, 1150, 180)
        Me.TabPage23.Controls.Add(Me.sprDDTDetails)
        Me.pnlDDTDetail.SetBounds(4, 861, 200, 40)
        Me.TabPage23.Controls.Add(Me.pnlDDTDetail)
        Me.pnlBBSDetail.SetBounds(208, 861, 200, 40)
        Me.TabPage23.Controls.Add(Me.pnlBBSDetail)
        Me.btnBBSDetailClose.SetBounds(412, 861, 110, 24)
        Me.btnBBSDetailClose.Text = "btnBBSDetailClose"
        Me.TabPage23.Controls.Add(Me.btnBBSDetailClose)
        Me.btnDDTDetailClose.SetBounds(526, 861, 110, 24)
        Me.btnDDTDetailClose.Text = "btnDDTDetailClose"
        Me.TabPage23.Controls.Add(Me.btnDDTDetailClose)
        Me.Label132.SetBounds(640, 861, 150, 20)
        Me.Label132.Text = "Label132"
        Me.TabPage23.Controls.Add(Me.Label132)
        Me.txtIncChargeableNormalRate.SetBounds(794, 861, 120, 20)
        Me.TabPage23.Controls.Add(Me.txtIncChargeableNormalRate)
        Me.Label75.SetBounds(918, 861, 150, 20)
        Me.Label75.Text = "Label75"
        Me.TabPage23.Controls.Add(Me.Label75)
        Me.Label180.SetBounds(4, 905, 150, 20)
        Me.Label180.Text = "Label180"
        Me.TabPage23.Controls.Add(Me.Label180)
        Me.sprBBSDetail.SetBounds(4, 929, 1150, 180)
        Me.TabPage23.Controls.Add(Me.sprBBSDetail)
        Me.sprSetoffBfLosses.SetBounds(4, 1507, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprSetoffBfLosses)
        Me.sprCurrYearSetoff.SetBounds(4, 4, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprCurrYearSetoff)
        Me.Label69.SetBounds(4, 188, 150, 20)
        Me.Label69.Text = "Label69"
        Me.TabPage17.Controls.Add(Me.Label69)
        Me.cboFormType.SetBounds(158, 188, 150, 21)
        Me.TabPage17.Controls.Add(Me.cboFormType)
        Me.txtAY.SetBounds(312, 188, 120, 20)
        Me.TabPage17.Controls.Add(Me.txtAY)
        Me.Label2.SetBounds(436, 188, 150, 20)
        Me.Label2.Text = "Label2"
        Me.TabPage17.Controls.Add(Me.Label2)
        Me.lblFillFrom.SetBounds(590, 188, 150, 20)
        Me.lblFillFrom.Text = "lblFillFrom"
        Me.TabPage17.Controls.Add(Me.lblFillFrom)
        Me.Label195.SetBounds(4, 4, 150, 20)
        Me.Label195.Text = "Label195"
        Me.TabPage21.Controls.Add(Me.Label195)
        Me.btnNext.SetBounds(158, 4, 110, 24)
        Me.btnNext.Text = "btnNext"
        Me.TabPage21.Controls.Add(Me.btnNext)
        Me.btnPrev.SetBounds(272, 4, 110, 24)
        Me.btnPrev.Text = "btnPrev"
        Me.TabPage21.Controls.Add(Me.btnPrev)
        Me.txtTotalDeduction.SetBounds(386, 4, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtTotalDeduction)
        Me.sprDeduction.SetBounds(4, 32, 1150, 180)
        Me.TabPage21.Controls.Add(Me.sprDeduction)
        Me.Label217.SetBounds(4, 216, 150, 20)
        Me.Label217.Text = "Label217"
        Me.TabPage21.Controls.Add(Me.Label217)
        Me.txtSchdSITotal.SetBounds(4, 4, 120, 20)
        Me.TabPage22.Controls.Add(Me.txtSchdSITotal)
        Me.sprIncChargebleIT3.SetBounds(4, 28, 1150, 180)
        Me.TabPage22.Controls.Add(Me.sprIncChargebleIT3)
        Me.txtSITAXTotal.SetBounds(4, 212, 120, 20)
        Me.TabPage22.Controls.Add(Me.txtSITAXTotal)
        Me.Label220.SetBounds(128, 212, 150, 20)
        Me.Label220.Text = "Label220"
        Me.TabPage22.Controls.Add(Me.Label220)
        Me.Label225.SetBounds(282, 212, 150, 20)
        Me.Label225.Text = "Label225"
        Me.TabPage22.Controls.Add(Me.Label225)
        Me.Label226.SetBounds(436, 212, 150, 20)
        Me.Label226.Text = "Label226"
        Me.TabPage22.Controls.Add(Me.Label226)
        Me.Label252.SetBounds(590, 212, 150, 20)
        Me.Label252.Text = "Label252"
        Me.TabPage22.Controls.Add(Me.Label252)
        Me.FpSpread1.SetBounds(4, 236, 1150, 180)
        Me.TabPage22.Controls.Add(Me.FpSpread1)
        Me.Label274.SetBounds(4, 420, 150, 20)
        Me.Label274.Text = "Label274"
        Me.TabPage22.Controls.Add(Me.Label274)
        Me.TextBox1.SetBounds(158, 420, 120, 20)
        Me.TabPage22.Controls.Add(Me.TextBox1)
        Me.Label288.SetBounds(282, 420, 150, 20)
        Me.Label288.Text = "Label288"
        Me.TabPage22.Controls.Add(Me.Label288)
        Me.TextBox2.SetBounds(436, 420, 120, 20)
        Me.TabPage22.Controls.Add(Me.TextBox2)
        Me.TextBox3.SetBounds(560, 420, 120, 20)
        Me.TabPage22.Controls.Add(Me.TextBox3)
        Me.TextBox4.SetBounds(684, 420, 120, 20)
        Me.TabPage22.Controls.Add(Me.TextBox4)
        Me.TextBox5.SetBounds(808, 420, 120, 20)
        Me.TabPage22.Controls.Add(Me.TextBox5)
        Me.TextBox6.SetBounds(932, 420, 120, 20)
        Me.TabPage22.Controls.Add(Me.TextBox6)
        Me.TextBox7.SetBounds(4, 444, 120, 20)
        Me.TabPage22.Controls.Add(Me.TextBox7)
        Me.Label291.SetBounds(128, 444, 150, 20)
        Me.Label291.Text = "Label291"
        Me.TabPage22.Controls.Add(Me.Label291)
        Me.Label292.SetBounds(282, 444, 150, 20)
        Me.Label292.Text = "Label292"
        Me.TabPage22.Controls.Add(Me.Label292)
        Me.Label293.SetBounds(436, 444, 150, 20)
        Me.Label293.Text = "Label293"
        Me.TabPage22.Controls.Add(Me.Label293)
        Me.Label294.SetBounds(590, 444, 150, 20)
        Me.Label294.Text = "Label294"
        Me.TabPage22.Controls.Add(Me.Label294)
        Me.Label295.SetBounds(744, 444, 150, 20)
        Me.Label295.Text = "Label295"
        Me.TabPage22.Controls.Add(Me.Label295)
        Me.Label296.SetBounds(898, 444, 150, 20)
        Me.Label296.Text = "Label296"
        Me.TabPage22.Controls.Add(Me.Label296)
        Me.Label297.SetBounds(4, 468, 150, 20)
        Me.Label297.Text = "Label297"
        Me.TabPage22.Controls.Add(Me.Label297)
        Me.Label298.SetBounds(158, 468, 150, 20)
        Me.Label298.Text = "Label298"
        Me.TabPage22.Controls.Add(Me.Label298)
        Me.TextBox8.SetBounds(312, 468, 120, 20)
        Me.TabPage22.Controls.Add(Me.TextBox8)
        Me.FpSpread2.SetBounds(4, 492, 1150, 180)
        Me.TabPage22.Controls.Add(Me.FpSpread2)
        Me.TextBox9.SetBounds(4, 676, 120, 20)
        Me.TabPage22.Controls.Add(Me.TextBox9)
        Me.Label299.SetBounds(128, 676, 150, 20)
        Me.Label299.Text = "Label299"
        Me.TabPage22.Controls.Add(Me.Label299)
        Me.Label300.SetBounds(282, 676, 150, 20)
        Me.Label300.Text = "Label300"
        Me.TabPage22.Controls.Add(Me.Label300)
        Me.Label301.SetBounds(436, 676, 150, 20)
        Me.Label301.Text = "Label301"
        Me.TabPage22.Controls.Add(Me.Label301)
        Me.Label302.SetBounds(590, 676, 150, 20)
        Me.Label302.Text = "Label302"
        Me.TabPage22.Controls.Add(Me.Label302)
        Me.FpSpread3.SetBounds(4, 1848, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread3)
        Me.Label303.SetBounds(4, 2032, 150, 20)
        Me.Label303.Text = "Label303"
        Me.TabPage8.Controls.Add(Me.Label303)
        Me.TextBox13.SetBounds(158, 2032, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox13)
        Me.Label304.SetBounds(282, 2032, 150, 20)
        Me.Label304.Text = "Label304"
        Me.TabPage8.Controls.Add(Me.Label304)
        Me.TextBox14.SetBounds(436, 2032, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox14)
        Me.TextBox15.SetBounds(560, 2032, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox15)
        Me.TextBox16.SetBounds(684, 2032, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox16)
        Me.TextBox17.SetBounds(808, 2032, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox17)
        Me.TextBox18.SetBounds(932, 2032, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox18)
        Me.TextBox19.SetBounds(4, 2056, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox19)
        Me.Label305.SetBounds(128, 2056, 150, 20)
        Me.Label305.Text = "Label305"
        Me.TabPage8.Controls.Add(Me.Label305)
        Me.Label306.SetBounds(282, 2056, 150, 20)
        Me.Label306.Text = "Label306"
        Me.TabPage8.Controls.Add(Me.Label306)
        Me.Label307.SetBounds(436, 2056, 150, 20)
        Me.Label307.Text = "Label307"
        Me.TabPage8.Controls.Add(Me.Label307)
        Me.Label308.SetBounds(590, 2056, 150, 20)
        Me.Label308.Text = "Label308"
        Me.TabPage8.Controls.Add(Me.Label308)
        Me.Label309.SetBounds(744, 2056, 150, 20)
        Me.Label309.Text = "Label309"
        Me.TabPage8.Controls.Add(Me.Label309)
        Me.Label310.SetBounds(898, 2056, 150, 20)
        Me.Label310.Text = "Label310"
        Me.TabPage8.Controls.Add(Me.Label310)
        Me.Label311.SetBounds(4, 2080, 150, 20)
        Me.Label311.Text = "Label311"
        Me.TabPage8.Controls.Add(Me.Label311)
        Me.Label312.SetBounds(158, 2080, 150, 20)
        Me.Label312.Text = "Label312"
        Me.TabPage8.Controls.Add(Me.Label312)
        Me.TextBox20.SetBounds(312, 2080, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox20)
        Me.TextBox21.SetBounds(436, 2080, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox21)
        Me.FpSpread4.SetBounds(4, 2104, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread4)
        Me.Label290.SetBounds(4, 2288, 150, 20)
        Me.Label290.Text = "Label290"
        Me.TabPage8.Controls.Add(Me.Label290)
        Me.txtSEBIRegNo.SetBounds(158, 2288, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtSEBIRegNo)
        Me.Label313.SetBounds(282, 2288, 150, 20)
        Me.Label313.Text = "Label313"
        Me.TabPage8.Controls.Add(Me.Label313)
        Me.cboFPI.SetBounds(436, 2288, 150, 21)
        Me.TabPage8.Controls.Add(Me.cboFPI)
        Me.Label314.SetBounds(590, 2288, 150, 20)
        Me.Label314.Text = "Label314"
        Me.TabPage8.Controls.Add(Me.Label314)
        Me.sprSchBA.SetBounds(4, 2313, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprSchBA)
        Me.Label91.SetBounds(4, 2497, 150, 20)
        Me.Label91.Text = "Label91"
        Me.TabPage8.Controls.Add(Me.Label91)
        Me.txtBankName.SetBounds(158, 2497, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtBankName)
        Me.txtNoofBankAcc.SetBounds(282, 2497, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtNoofBankAcc)
        Me.Label100.SetBounds(406, 2497, 150, 20)
        Me.Label100.Text = "Label100"
        Me.TabPage8.Controls.Add(Me.Label100)
        Me.Label102.SetBounds(560, 2497, 150, 20)
        Me.Label102.Text = "Label102"
        Me.TabPage8.Controls.Add(Me.Label102)
        Me.Label110.SetBounds(714, 2497, 150, 20)
        Me.Label110.Text = "Label110"
        Me.TabPage8.Controls.Add(Me.Label110)
        Me.Label111.SetBounds(868, 2497, 150, 20)
        Me.Label111.Text = "Label111"
        Me.TabPage8.Controls.Add(Me.Label111)
        Me.Label201.SetBounds(4, 2521, 150, 20)
        Me.Label201.Text = "Label201"
        Me.TabPage8.Controls.Add(Me.Label201)
        Me.txtIFSC.SetBounds(158, 2521, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtIFSC)
        Me.txtBankAcNumber.SetBounds(282, 2521, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtBankAcNumber)
        Me.Label315.SetBounds(406, 2521, 150, 20)
        Me.Label315.Text = "Label315"
        Me.TabPage8.Controls.Add(Me.Label315)
        Me.Label316.SetBounds(560, 2521, 150, 20)
        Me.Label316.Text = "Label316"
        Me.TabPage8.Controls.Add(Me.Label316)
        Me.TextBox22.SetBounds(714, 2521, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox22)
        Me.cboAccType.SetBounds(838, 2521, 150, 21)
        Me.TabPage8.Controls.Add(Me.cboAccType)
        Me.Label317.SetBounds(992, 2521, 150, 20)
        Me.Label317.Text = "Label317"
        Me.TabPage8.Controls.Add(Me.Label317)
        Me.TextBox23.SetBounds(4, 2546, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox23)
        Me.Label318.SetBounds(128, 2546, 150, 20)
        Me.Label318.Text = "Label318"
        Me.TabPage8.Controls.Add(Me.Label318)
        Me.Label319.SetBounds(282, 2546, 150, 20)
        Me.Label319.Text = "Label319"
        Me.TabPage8.Controls.Add(Me.Label319)
        Me.Label320.SetBounds(436, 2546, 150, 20)
        Me.Label320.Text = "Label320"
        Me.TabPage8.Controls.Add(Me.Label320)
        Me.txtTaxPybleOnRebate.SetBounds(590, 2546, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTaxPybleOnRebate)
        Me.Label321.SetBounds(714, 2546, 150, 20)
        Me.Label321.Text = "Label321"
        Me.TabPage8.Controls.Add(Me.Label321)
        Me.txtRebate87A.SetBounds(868, 2546, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtRebate87A)
        Me.Label322.SetBounds(992, 2546, 150, 20)
        Me.Label322.Text = "Label322"
        Me.TabPage8.Controls.Add(Me.Label322)
        Me.TextBox24.SetBounds(4, 2570, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox24)
        Me.Label323.SetBounds(128, 2570, 150, 20)
        Me.Label323.Text = "Label323"
        Me.TabPage8.Controls.Add(Me.Label323)
        Me.TextBox25.SetBounds(282, 2570, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox25)
        Me.Label324.SetBounds(406, 2570, 150, 20)
        Me.Label324.Text = "Label324"
        Me.TabPage8.Controls.Add(Me.Label324)
        Me.TextBox26.SetBounds(560, 2570, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox26)
        Me.Label325.SetBounds(684, 2570, 150, 20)
        Me.Label325.Text = "Label325"
        Me.TabPage8.Controls.Add(Me.Label325)
        Me.TextBox27.SetBounds(838, 2570, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox27)
        Me.Label326.SetBounds(962, 2570, 150, 20)
        Me.Label326.Text = "Label326"
        Me.TabPage8.Controls.Add(Me.Label326)
        Me.TextBox28.SetBounds(4, 2594, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox28)
        Me.Label327.SetBounds(128, 2594, 150, 20)
        Me.Label327.Text = "Label327"
        Me.TabPage8.Controls.Add(Me.Label327)
        Me.TextBox29.SetBounds(282, 2594, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox29)
        Me.Label328.SetBounds(406, 2594, 150, 20)
        Me.Label328.Text = "Label328"
        Me.TabPage8.Controls.Add(Me.Label328)
        Me.TextBox30.SetBounds(560, 2594, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox30)
        Me.TextBox31.SetBounds(684, 2594, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox31)
        Me.Label329.SetBounds(808, 2594, 150, 20)
        Me.Label329.Text = "Label329"
        Me.TabPage8.Controls.Add(Me.Label329)
        Me.Label330.SetBounds(962, 2594, 150, 20)
        Me.Label330.Text = "Label330"
        Me.TabPage8.Controls.Add(Me.Label330)
        Me.Label331.SetBounds(4, 2618, 150, 20)
        Me.Label331.Text = "Label331"
        Me.TabPage8.Controls.Add(Me.Label331)
        Me.txtRelief89.SetBounds(158, 2618, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtRelief89)
        Me.TextBox32.SetBounds(282, 2618, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox32)
        Me.TextBox33.SetBounds(406, 2618, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox33)
        Me.TextBox34.SetBounds(530, 2618, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox34)
        Me.TextBox35.SetBounds(654, 2618, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox35)
        Me.TextBox36.SetBounds(778, 2618, 120, 20)
        Me.TabPage8.Controls.Add(Me.TextBox36)
        Me.TextBox37.SetBounds(500, 32, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox37)
        Me.Label332.SetBounds(624, 32, 150, 20)
        Me.Label332.Text = "Label332"
        Me.TabPage9.Controls.Add(Me.Label332)
        Me.txtRebate.SetBounds(778, 32, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtRebate)
        Me.Label333.SetBounds(902, 32, 150, 20)
        Me.Label333.Text = "Label333"
        Me.TabPage9.Controls.Add(Me.Label333)
        Me.TextBox38.SetBounds(4, 56, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox38)
        Me.Label334.SetBounds(128, 56, 150, 20)
        Me.Label334.Text = "Label334"
        Me.TabPage9.Controls.Add(Me.Label334)
        Me.TextBox39.SetBounds(282, 56, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox39)
        Me.Label335.SetBounds(406, 56, 150, 20)
        Me.Label335.Text = "Label335"
        Me.TabPage9.Controls.Add(Me.Label335)
        Me.TextBox40.SetBounds(560, 56, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox40)
        Me.Label336.SetBounds(684, 56, 150, 20)
        Me.Label336.Text = "Label336"
        Me.TabPage9.Controls.Add(Me.Label336)
        Me.Label337.SetBounds(838, 56, 150, 20)
        Me.Label337.Text = "Label337"
        Me.TabPage9.Controls.Add(Me.Label337)
        Me.TextBox41.SetBounds(992, 56, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox41)
        Me.Label338.SetBounds(4, 80, 150, 20)
        Me.Label338.Text = "Label338"
        Me.TabPage9.Controls.Add(Me.Label338)
        Me.Label339.SetBounds(158, 80, 150, 20)
        Me.Label339.Text = "Label339"
        Me.TabPage9.Controls.Add(Me.Label339)
        Me.TextBox42.SetBounds(312, 80, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox42)
        Me.Label340.SetBounds(436, 80, 150, 20)
        Me.Label340.Text = "Label340"
        Me.TabPage9.Controls.Add(Me.Label340)
        Me.Label341.SetBounds(590, 80, 150, 20)
        Me.Label341.Text = "Label341"
        Me.TabPage9.Controls.Add(Me.Label341)
        Me.Label342.SetBounds(744, 80, 150, 20)
        Me.Label342.Text = "Label342"
        Me.TabPage9.Controls.Add(Me.Label342)
        Me.Label343.SetBounds(898, 80, 150, 20)
        Me.Label343.Text = "Label343"
        Me.TabPage9.Controls.Add(Me.Label343)
        Me.Label344.SetBounds(4, 104, 150, 20)
        Me.Label344.Text = "Label344"
        Me.TabPage9.Controls.Add(Me.Label344)
        Me.Label345.SetBounds(158, 104, 150, 20)
        Me.Label345.Text = "Label345"
        Me.TabPage9.Controls.Add(Me.Label345)
        Me.Label346.SetBounds(312, 104, 150, 20)
        Me.Label346.Text = "Label346"
        Me.TabPage9.Controls.Add(Me.Label346)
        Me.Label347.SetBounds(466, 104, 150, 20)
        Me.Label347.Text = "Label347"
        Me.TabPage9.Controls.Add(Me.Label347)
        Me.ComboBox1.SetBounds(620, 104, 150, 21)
        Me.TabPage9.Controls.Add(Me.ComboBox1)
        Me.FpSpread5.SetBounds(4, 129, 1150, 180)
        Me.TabPage9.Controls.Add(Me.FpSpread5)
        Me.Label348.SetBounds(4, 313, 150, 20)
        Me.Label348.Text = "Label348"
        Me.TabPage9.Controls.Add(Me.Label348)
        Me.TextBox43.SetBounds(158, 313, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox43)
        Me.TextBox44.SetBounds(282, 313, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox44)
        Me.Label349.SetBounds(406, 313, 150, 20)
        Me.Label349.Text = "Label349"
        Me.TabPage9.Controls.Add(Me.Label349)
        Me.Label350.SetBounds(560, 313, 150, 20)
        Me.Label350.Text = "Label350"
        Me.TabPage9.Controls.Add(Me.Label350)
        Me.Label351.SetBounds(714, 313, 150, 20)
        Me.Label351.Text = "Label351"
        Me.TabPage9.Controls.Add(Me.Label351)
        Me.Label352.SetBounds(868, 313, 150, 20)
        Me.Label352.Text = "Label352"
        Me.TabPage9.Controls.Add(Me.Label352)
        Me.Label353.SetBounds(4, 337, 150, 20)
        Me.Label353.Text = "Label353"
        Me.TabPage9.Controls.Add(Me.Label353)
        Me.TextBox45.SetBounds(158, 337, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox45)
        Me.TextBox46.SetBounds(282, 337, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox46)
        Me.cboYNOutsideIndia.SetBounds(406, 337, 150, 21)
        Me.TabPage9.Controls.Add(Me.cboYNOutsideIndia)
        Me.ComboBox2.SetBounds(560, 337, 150, 21)
        Me.TabPage9.Controls.Add(Me.ComboBox2)
        Me.Label355.SetBounds(714, 337, 150, 20)
        Me.Label355.Text = "Label355"
        Me.TabPage9.Controls.Add(Me.Label355)
        Me.Label356.SetBounds(868, 337, 150, 20)
        Me.Label356.Text = "Label356"
        Me.TabPage9.Controls.Add(Me.Label356)
        Me.Label357.SetBounds(4, 362, 150, 20)
        Me.Label357.Text = "Label357"
        Me.TabPage9.Controls.Add(Me.Label357)
        Me.Label354.SetBounds(158, 362, 150, 20)
        Me.Label354.Text = "Label354"
        Me.TabPage9.Controls.Add(Me.Label354)
        Me.sprHouseProperty.SetBounds(4, 386, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprHouseProperty)
        Me.grbTenant.SetBounds(4, 570, 200, 40)
        Me.grbTenant.Text = "grbTenant"
        Me.TabPage9.Controls.Add(Me.grbTenant)
        Me.sprTenantDetails.SetBounds(4, 614, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprTenantDetails)
        Me.grpITR2CoOwnProperty.SetBounds(4, 798, 200, 40)
        Me.grpITR2CoOwnProperty.Text = "grpITR2CoOwnProperty"
        Me.TabPage9.Controls.Add(Me.grpITR2CoOwnProperty)
        Me.sprITR2CoOwnerProp.SetBounds(4, 712, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprITR2CoOwnerProp)
        Me.btnTenantDetails.SetBounds(4, 896, 110, 24)
        Me.btnTenantDetails.Text = "btnTenantDetails"
        Me.TabPage13.Controls.Add(Me.btnTenantDetails)
        Me.pnlSTCG4.SetBounds(118, 896, 200, 40)
        Me.TabPage13.Controls.Add(Me.pnlSTCG4)
        Me.sprSTCG4.SetBounds(4, 940, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprSTCG4)
        Me.Panel22.SetBounds(4, 1124, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel22)
        Me.Button38.SetBounds(208, 1124, 110, 24)
        Me.Button38.Text = "Button38"
        Me.TabPage13.Controls.Add(Me.Button38)
        Me.FpSpread43.SetBounds(4, 1168, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread43)
        Me.btnSTCG4.SetBounds(4, 1352, 110, 24)
        Me.btnSTCG4.Text = "btnSTCG4"
        Me.TabPage13.Controls.Add(Me.btnSTCG4)
        Me.Panel26.SetBounds(118, 1352, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel26)
        Me.Button49.SetBounds(322, 1352, 110, 24)
        Me.Button49.Text = "Button49"
        Me.TabPage13.Controls.Add(Me.Button49)
        Me.FpSpread49.SetBounds(4, 1396, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread49)
        Me.Panel35.SetBounds(4, 1580, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel35)
        Me.Button52.SetBounds(208, 1580, 110, 24)
        Me.Button52.Text = "Button52"
        Me.TabPage13.Controls.Add(Me.Button52)
        Me.FpSpread52.SetBounds(4, 1624, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread52)
        Me.pnlSTCG3.SetBounds(4, 1808, 200, 40)
        Me.TabPage13.Controls.Add(Me.pnlSTCG3)
        Me.Panel57.SetBounds(208, 1808, 200, 40)
        Me.TabPage13.Controls.Add(Me.Panel57)
        Me.Button47.SetBounds(412, 1808, 110, 24)
        Me.Button47.Text = "Button47"
        Me.TabPage13.Controls.Add(Me.Button47)
        Me.FpSpread9.SetBounds(4, 1852, 1150, 180)
        Me.TabPage13.Controls.Add(Me.FpSpread9)
        Me.btnSTCG3.SetBounds(4, 2036, 110, 24)
        Me.btnSTCG3.Text = "btnSTCG3"
        Me.TabPage13.Controls.Add(Me.btnSTCG3)
        Me.sprSTCG3.SetBounds(4, 4, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprSTCG3)
        Me.Panel56.SetBounds(4, 188, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel56)
        Me.Button53.SetBounds(208, 188, 110, 24)
        Me.Button53.Text = "Button53"
        Me.TabPage26.Controls.Add(Me.Button53)
        Me.FpSpread57.SetBounds(4, 232, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread57)
        Me.Panel67.SetBounds(4, 416, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel67)
        Me.Button54.SetBounds(208, 416, 110, 24)
        Me.Button54.Text = "Button54"
        Me.TabPage26.Controls.Add(Me.Button54)
        Me.FpSpread58.SetBounds(4, 460, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread58)
        Me.Panel68.SetBounds(4, 644, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel68)
        Me.Button55.SetBounds(208, 644, 110, 24)
        Me.Button55.Text = "Button55"
        Me.TabPage26.Controls.Add(Me.Button55)
        Me.FpSpread59.SetBounds(4, 688, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread59)
        Me.Panel69.SetBounds(4, 872, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel69)
        Me.Button56.SetBounds(208, 872, 110, 24)
        Me.Button56.Text = "Button56"
        Me.TabPage26.Controls.Add(Me.Button56)
        Me.FpSpread60.SetBounds(4, 916, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread60)
        Me.pnlLTCG7.SetBounds(4, 1100, 200, 40)
        Me.TabPage26.Controls.Add(Me.pnlLTCG7)
        Me.sprDeduct7.SetBounds(4, 1144, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprDeduct7)
        Me.btnLTCG7.SetBounds(4, 1328, 110, 24)
        Me.btnLTCG7.Text = "btnLTCG7"
        Me.TabPage26.Controls.Add(Me.btnLTCG7)
        Me.Panel39.SetBounds(118, 1328, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel39)
        Me.Button13.SetBounds(322, 1328, 110, 24)
        Me.Button13.Text = "Button13"
        Me.TabPage26.Controls.Add(Me.Button13)
        Me.FpSpread8.SetBounds(4, 1372, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread8)
        Me.Panel40.SetBounds(4, 1556, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel40)
        Me.Button40.SetBounds(208, 1556, 110, 24)
        Me.Button40.Text = "Button40"
        Me.TabPage26.Controls.Add(Me.Button40)
        Me.FpSpread40.SetBounds(4, 1600, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread40)
        Me.Panel42.SetBounds(4, 1784, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel42)
        Me.Button42.SetBounds(208, 1784, 110, 24)
        Me.Button42.Text = "Button42"
        Me.TabPage26.Controls.Add(Me.Button42)
        Me.FpSpread42.SetBounds(4, 1828, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread42)
        Me.Panel43.SetBounds(4, 2012, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel43)
        Me.Button48.SetBounds(208, 2012, 110, 24)
        Me.Button48.Text = "Button48"
        Me.TabPage26.Controls.Add(Me.Button48)
        Me.FpSpread48.SetBounds(4, 2056, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread48)
        Me.pnlLTCG8.SetBounds(4, 2240, 200, 40)
        Me.TabPage26.Controls.Add(Me.pnlLTCG8)
        Me.sprDeduct8.SetBounds(4, 2284, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprDeduct8)
        Me.Panel41.SetBounds(4, 2468, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel41)
        Me.Button39.SetBounds(208, 2468, 110, 24)
        Me.Button39.Text = "Button39"
        Me.TabPage26.Controls.Add(Me.Button39)
        Me.FpSpread41.SetBounds(4, 2512, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread41)
        Me.btnLTCG8.SetBounds(4, 2696, 110, 24)
        Me.btnLTCG8.Text = "btnLTCG8"
        Me.TabPage26.Controls.Add(Me.btnLTCG8)
        Me.Panel51.SetBounds(118, 2696, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel51)
        Me.Button50.SetBounds(322, 2696, 110, 24)
        Me.Button50.Text = "Button50"
        Me.TabPage26.Controls.Add(Me.Button50)
        Me.FpSpread50.SetBounds(4, 2740, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread50)
        Me.Panel52.SetBounds(4, 2924, 200, 40)
        Me.TabPage26.Controls.Add(Me.Panel52)
        Me.Button51.SetBounds(208, 2924, 110, 24)
        Me.Button51.Text = "Button51"
        Me.TabPage26.Controls.Add(Me.Button51)
        Me.FpSpread51.SetBounds(4, 2968, 1150, 180)
        Me.TabPage26.Controls.Add(Me.FpSpread51)
        Me.sprCGSetOffLOsses.SetBounds(4, 3152, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprCGSetOffLOsses)
        Me.sprOS2.SetBounds(4, 3336, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprOS2)
        Me.txtDTAA.SetBounds(4, 3520, 120, 20)
        Me.TabPage26.Controls.Add(Me.txtDTAA)
        Me.Label358.SetBounds(128, 3520, 150, 20)
        Me.Label358.Text = "Label358"
        Me.TabPage26.Controls.Add(Me.Label358)
        Me.txtTotalDedcuctionAllowable.SetBounds(282, 3520, 120, 20)
        Me.TabPage26.Controls.Add(Me.txtTotalDedcuctionAllowable)
        Me.txtNetAgriIncome.SetBounds(406, 3520, 120, 20)
        Me.TabPage26.Controls.Add(Me.txtNetAgriIncome)
        Me.Label359.SetBounds(530, 3520, 150, 20)
        Me.Label359.Text = "Label359"
        Me.TabPage26.Controls.Add(Me.Label359)
        Me.txtUnabsorbedAgriIncome.SetBounds(684, 3520, 120, 20)
        Me.TabPage26.Controls.Add(Me.txtUnabsorbedAgriIncome)
        Me.Label360.SetBounds(808, 3520, 150, 20)
        Me.Label360.Text = "Label360"
        Me.TabPage26.Controls.Add(Me.Label360)
        Me.txtExpenditureIncome.SetBounds(962, 3520, 120, 20)
        Me.TabPage26.Controls.Add(Me.txtExpenditureIncome)
        Me.Label361.SetBounds(4, 3544, 150, 20)
        Me.Label361.Text = "Label361"
        Me.TabPage26.Controls.Add(Me.Label361)
        Me.Label112.SetBounds(158, 3544, 150, 20)
        Me.Label112.Text = "Label112"
        Me.TabPage26.Controls.Add(Me.Label112)
        Me.sprITR2SchdFSI.SetBounds(4, 3568, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprITR2SchdFSI)
        Me.sprITR2SchFAG.SetBounds(4, 4, 1150, 180)
        Me.TabPage27.Controls.Add(Me.sprITR2SchFAG)
        Me.Label116.SetBounds(4, 188, 150, 20)
        Me.Label116.Text = "Label116"
        Me.TabPage27.Controls.Add(Me.Label116)
        Me.sprITR2SchFAF.SetBounds(4, 212, 1150, 180)
        Me.TabPage27.Controls.Add(Me.sprITR2SchFAF)
        Me.sprITR2SchFAE.SetBounds(4, 396, 1150, 180)
        Me.TabPage27.Controls.Add(Me.sprITR2SchFAE)
        Me.sprITR2SchFAD.SetBounds(4, 580, 1150, 180)
        Me.TabPage27.Controls.Add(Me.sprITR2SchFAD)
        Me.sprITR2SchFAC.SetBounds(4, 764, 1150, 180)
        Me.TabPage27.Controls.Add(Me.sprITR2SchFAC)
        Me.sprITR2SchFAB.SetBounds(4, 948, 1150, 180)
        Me.TabPage27.Controls.Add(Me.sprITR2SchFAB)
        Me.sprSchITR2FAA.SetBounds(4, 1132, 1150, 180)
        Me.TabPage27.Controls.Add(Me.sprSchITR2FAA)
        Me.Label121.SetBounds(4, 1316, 150, 20)
        Me.Label121.Text = "Label121"
        Me.TabPage27.Controls.Add(Me.Label121)
        Me.Label120.SetBounds(158, 1316, 150, 20)
        Me.Label120.Text = "Label120"
        Me.TabPage27.Controls.Add(Me.Label120)
        Me.Label119.SetBounds(312, 1316, 150, 20)
        Me.Label119.Text = "Label119"
        Me.TabPage27.Controls.Add(Me.Label119)
        Me.Label118.SetBounds(466, 1316, 150, 20)
        Me.Label118.Text = "Label118"
        Me.TabPage27.Controls.Add(Me.Label118)
        Me.Label117.SetBounds(620, 1316, 150, 20)
        Me.Label117.Text = "Label117"
        Me.TabPage27.Controls.Add(Me.Label117)
        Me.Label109.SetBounds(774, 1316, 150, 20)
        Me.Label109.Text = "Label109"
        Me.TabPage27.Controls.Add(Me.Label109)
        Me.txtAuditorName.SetBounds(4, 1113, 150, 21)
        Me.TabPage23.Controls.Add(Me.txtAuditorName)
        Me.chkAutoCalculatrDEM.SetBounds(158, 1113, 150, 20)
        Me.chkAutoCalculatrDEM.Text = "chkAutoCalculatrDEM"
        Me.TabPage23.Controls.Add(Me.chkAutoCalculatrDEM)
        Me.lblDSCUseManual.SetBounds(312, 1113, 150, 20)
        Me.lblDSCUseManual.Text = "lblDSCUseManual"
        Me.TabPage23.Controls.Add(Me.lblDSCUseManual)
        Me.Label363.SetBounds(466, 1113, 150, 20)
        Me.Label363.Text = "Label363"
        Me.TabPage23.Controls.Add(Me.Label363)
        Me.sprMAT.SetBounds(4, 1138, 1150, 180)
        Me.TabPage23.Controls.Add(Me.sprMAT)
        Me.lblDITLogin.SetBounds(4, 1322, 150, 20)
        Me.lblDITLogin.Text = "lblDITLogin"
        Me.TabPage23.Controls.Add(Me.lblDITLogin)
        Me.Label364.SetBounds(158, 1322, 150, 20)
        Me.Label364.Text = "Label364"
        Me.TabPage23.Controls.Add(Me.Label364)
        Me.sprAuditReport.SetBounds(4, 1346, 1150, 180)
        Me.TabPage23.Controls.Add(Me.sprAuditReport)
        Me.Label63.SetBounds(4, 1530, 150, 20)
        Me.Label63.Text = "Label63"
        Me.TabPage23.Controls.Add(Me.Label63)
        Me.txtSchICDSTotal.SetBounds(158, 1530, 120, 20)
        Me.TabPage23.Controls.Add(Me.txtSchICDSTotal)
        Me.Label177.SetBounds(282, 1530, 150, 20)
        Me.Label177.Text = "Label177"
        Me.TabPage23.Controls.Add(Me.Label177)
        Me.sprSchICDS.SetBounds(4, 1554, 1150, 180)
        Me.TabPage23.Controls.Add(Me.sprSchICDS)
        Me.Label365.SetBounds(4, 1738, 150, 20)
        Me.Label365.Text = "Label365"
        Me.TabPage23.Controls.Add(Me.Label365)
        Me.txtSchPTIIncome.SetBounds(158, 1738, 120, 20)
        Me.TabPage23.Controls.Add(Me.txtSchPTIIncome)
        Me.txtSchPTITDS.SetBounds(1022, 1221, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtSchPTITDS)
        Me.sprPTI.SetBounds(4, 1246, 1150, 180)
        Me.TabPage1.Controls.Add(Me.sprPTI)
        Me.Label366.SetBounds(4, 1430, 150, 20)
        Me.Label366.Text = "Label366"
        Me.TabPage1.Controls.Add(Me.Label366)
        Me.Label287.SetBounds(158, 1430, 150, 20)
        Me.Label287.Text = "Label287"
        Me.TabPage1.Controls.Add(Me.Label287)
        Me.Label286.SetBounds(312, 1430, 150, 20)
        Me.Label286.Text = "Label286"
        Me.TabPage1.Controls.Add(Me.Label286)
        Me.Label155.SetBounds(466, 1430, 150, 20)
        Me.Label155.Text = "Label155"
        Me.TabPage1.Controls.Add(Me.Label155)
        Me.Label289.SetBounds(620, 1430, 150, 20)
        Me.Label289.Text = "Label289"
        Me.TabPage1.Controls.Add(Me.Label289)
        Me.Label285.SetBounds(774, 1430, 150, 20)
        Me.Label285.Text = "Label285"
        Me.TabPage1.Controls.Add(Me.Label285)
        Me.Label282.SetBounds(928, 1430, 150, 20)
        Me.Label282.Text = "Label282"
        Me.TabPage1.Controls.Add(Me.Label282)
        Me.Label281.SetBounds(4, 1454, 150, 20)
        Me.Label281.Text = "Label281"
        Me.TabPage1.Controls.Add(Me.Label281)
        Me.Label280.SetBounds(158, 1454, 150, 20)
        Me.Label280.Text = "Label280"
        Me.TabPage1.Controls.Add(Me.Label280)
        Me.Label283.SetBounds(312, 1454, 150, 20)
        Me.Label283.Text = "Label283"
        Me.TabPage1.Controls.Add(Me.Label283)
        Me.Label284.SetBounds(466, 1454, 150, 20)
        Me.Label284.Text = "Label284"
        Me.TabPage1.Controls.Add(Me.Label284)
        Me.Label362.SetBounds(620, 1454, 150, 20)
        Me.Label362.Text = "Label362"
        Me.TabPage1.Controls.Add(Me.Label362)
        Me.txtTaxReliefAY.SetBounds(774, 1454, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTaxReliefAY)
        Me.lblChrome.SetBounds(898, 1454, 150, 20)
        Me.lblChrome.Text = "lblChrome"
        Me.TabPage1.Controls.Add(Me.lblChrome)
        Me.Label369.SetBounds(4, 1478, 150, 20)
        Me.Label369.Text = "Label369"
        Me.TabPage1.Controls.Add(Me.Label369)
        Me.Label368.SetBounds(158, 1478, 150, 20)
        Me.Label368.Text = "Label368"
        Me.TabPage1.Controls.Add(Me.Label368)
        Me.Label367.SetBounds(312, 1478, 150, 20)
        Me.Label367.Text = "Label367"
        Me.TabPage1.Controls.Add(Me.Label367)
        Me.Label370.SetBounds(466, 1478, 150, 20)
        Me.Label370.Text = "Label370"
        Me.TabPage1.Controls.Add(Me.Label370)
        Me.Label371.SetBounds(620, 1478, 150, 20)
        Me.Label371.Text = "Label371"
        Me.TabPage1.Controls.Add(Me.Label371)
        Me.Label372.SetBounds(774, 1478, 150, 20)
        Me.Label372.Text = "Label372"
        Me.TabPage1.Controls.Add(Me.Label372)
        Me.cboUnderLiquidation.SetBounds(928, 1478, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboUnderLiquidation)
        Me.cboIsIfsc.SetBounds(4, 1503, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboIsIfsc)
        Me.cboRegistratedLaw.SetBounds(158, 1503, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboRegistratedLaw)
        Me.cbo90A1.SetBounds(312, 1503, 150, 21)
        Me.TabPage1.Controls.Add(Me.cbo90A1)
        Me.cboTurnOver.SetBounds(466, 1503, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboTurnOver)
        Me.cbo115BA.SetBounds(620, 1503, 150, 21)
        Me.TabPage1.Controls.Add(Me.cbo115BA)
        Me.Label373.SetBounds(774, 1503, 150, 20)
        Me.Label373.Text = "Label373"
        Me.TabPage1.Controls.Add(Me.Label373)
        Me.txtAuditFirmRegNo.SetBounds(928, 1503, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAuditFirmRegNo)
        Me.sprOL.SetBounds(4, 1528, 1150, 180)
        Me.TabPage1.Controls.Add(Me.sprOL)
        Me.Label374.SetBounds(4, 1712, 150, 20)
        Me.Label374.Text = "Label374"
        Me.TabPage1.Controls.Add(Me.Label374)
        Me.pnlOLRecOth.SetBounds(158, 1712, 200, 40)
        Me.TabPage1.Controls.Add(Me.pnlOLRecOth)
        Me.Panel19.SetBounds(282, 604, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel19)
        Me.btnOLRecOth.SetBounds(486, 604, 110, 24)
        Me.btnOLRecOth.Text = "btnOLRecOth"
        Me.TabPage6.Controls.Add(Me.btnOLRecOth)
        Me.sprOLRecOth.SetBounds(4, 648, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprOLRecOth)
        Me.Panel20.SetBounds(4, 832, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel20)
        Me.Panel21.SetBounds(208, 832, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel21)
        Me.Panel23.SetBounds(412, 832, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel23)
        Me.Panel24.SetBounds(616, 832, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel24)
        Me.pnlOlSale.SetBounds(820, 832, 200, 40)
        Me.TabPage6.Controls.Add(Me.pnlOlSale)
        Me.Panel14.SetBounds(4, 876, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel14)
        Me.btnOLSal.SetBounds(208, 876, 110, 24)
        Me.btnOLSal.Text = "btnOLSal"
        Me.TabPage6.Controls.Add(Me.btnOLSal)
        Me.sprOlSale.SetBounds(4, 920, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprOlSale)
        Me.Panel15.SetBounds(4, 1104, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel15)
        Me.Panel16.SetBounds(208, 1104, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel16)
        Me.Panel17.SetBounds(412, 1104, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel17)
        Me.Panel18.SetBounds(616, 1104, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel18)
        Me.pnlOLPayment.SetBounds(820, 1104, 200, 40)
        Me.TabPage6.Controls.Add(Me.pnlOLPayment)
        Me.Panel32.SetBounds(4, 1148, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel32)
        Me.btnOLPayment.SetBounds(208, 1148, 110, 24)
        Me.btnOLPayment.Text = "btnOLPayment"
        Me.TabPage6.Controls.Add(Me.btnOLPayment)
        Me.sprOLPayment.SetBounds(4, 1192, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprOLPayment)
        Me.Panel33.SetBounds(4, 1376, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel33)
        Me.Panel34.SetBounds(208, 1376, 200, 40)
        Me.TabPage6.Controls.Add(Me.Panel34)
        Me.Panel36.SetBounds(4, 196, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel36)
        Me.Panel37.SetBounds(208, 196, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel37)
        Me.txt115BBF.SetBounds(412, 196, 120, 20)
        Me.TabPage7.Controls.Add(Me.txt115BBF)
        Me.Label375.SetBounds(536, 196, 150, 20)
        Me.Label375.Text = "Label375"
        Me.TabPage7.Controls.Add(Me.Label375)
        Me.txtSur25.SetBounds(690, 196, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSur25)
        Me.TextBox47.SetBounds(814, 196, 120, 20)
        Me.TabPage7.Controls.Add(Me.TextBox47)
        Me.Label376.SetBounds(938, 196, 150, 20)
        Me.Label376.Text = "Label376"
        Me.TabPage7.Controls.Add(Me.Label376)
        Me.txtTotalSur.SetBounds(4, 240, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalSur)
        Me.txtCashDepo.SetBounds(128, 240, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtCashDepo)
        Me.Label377.SetBounds(252, 240, 150, 20)
        Me.Label377.Text = "Label377"
        Me.TabPage7.Controls.Add(Me.Label377)
        Me.chk92E.SetBounds(158, 216, 150, 20)
        Me.chk92E.Text = "chk92E"
        Me.TabPage21.Controls.Add(Me.chk92E)
        Me.msk92E.SetBounds(312, 216, 120, 20)
        Me.TabPage21.Controls.Add(Me.msk92E)
        Me.txtZipCode.SetBounds(436, 216, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtZipCode)
        Me.sprAOPShare.SetBounds(4, 240, 1150, 180)
        Me.TabPage21.Controls.Add(Me.sprAOPShare)
        Me.txtShareProfitFirm.SetBounds(4, 424, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtShareProfitFirm)
        Me.txtTotSurcharge.SetBounds(128, 424, 120, 20)
        Me.TabPage21.Controls.Add(Me.txtTotSurcharge)
        Me.txtOS115BBF.SetBounds(902, 2618, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtOS115BBF)
        Me.txtOS115BBE.SetBounds(1026, 2618, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtOS115BBE)
        Me.cboBankFlag.SetBounds(744, 676, 150, 21)
        Me.TabPage22.Controls.Add(Me.cboBankFlag)
        Me.pnlBPSec.SetBounds(4, 3752, 200, 40)
        Me.TabPage26.Controls.Add(Me.pnlBPSec)
        Me.txtArrearsOfRent.SetBounds(208, 3752, 120, 20)
        Me.TabPage26.Controls.Add(Me.txtArrearsOfRent)
        Me.cboCountry.Items.AddRange(New Object() {"", "India"})
        Me.cboReturnCode.Items.AddRange(New Object() {"", "17-Revised Return-139(5)", "17", "18"})
        Me.cboResStatus.Items.AddRange(New Object() {"", "Resident", "Non-Resident"})
        Me.cboReturnType.Items.AddRange(New Object() {"", "Original", "Revised"})
        Me.cboAccountant.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cbo92E.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboSec44AAYesNo.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboSec44ABabYesNo.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboHoldingStatus.Items.AddRange(New Object() {"", "If any Other", "Holding Company", "Subsidiary Company", "Both"})
        Me.cboPLAcntPrepAsperAGM.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboPLAcctFlg.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboPLAcntPrepSchedVICompAct.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboFormType.Items.AddRange(New Object() {"Revised", "Intimation u/s143(1)", "Defective Return u/s139(9)"})
        Me.cboFPI.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboAccType.Items.AddRange(New Object() {"", "Current", "Savings"})
        Me.cboYNOutsideIndia.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboBankFlag.Items.AddRange(New Object() {"Yes"})
        Me.sprBusinessActivity.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusinessActivity_Sheet1})
        Me.sprBusinessActivity_Sheet1.RowCount = 10
        Me.sprBusinessActivity_Sheet1.ColumnCount = 10
        Me.sprAuditSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditSec_Sheet1})
        Me.sprAuditSec_Sheet1.RowCount = 10
        Me.sprAuditSec_Sheet1.ColumnCount = 10
        Me.sprBalanceSheet.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBalanceSheet_Sheet1})
        Me.sprBalanceSheet_Sheet1.RowCount = 185
        Me.sprBalanceSheet_Sheet1.ColumnCount = 10
        Me.sprPLDetails4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails4_Sheet1})
        Me.sprPLDetails4_Sheet1.RowCount = 10
        Me.sprPLDetails4_Sheet1.ColumnCount = 10
        Me.sprPLDetails3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails3_Sheet1})
        Me.sprPLDetails3_Sheet1.RowCount = 10
        Me.sprPLDetails3_Sheet1.ColumnCount = 10
        Me.sprPLDetails2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails2_Sheet1})
        Me.sprPLDetails2_Sheet1.RowCount = 10
        Me.sprPLDetails2_Sheet1.ColumnCount = 10
        Me.sprPLDetails1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails1_Sheet1})
        Me.sprPLDetails1_Sheet1.RowCount = 10
        Me.sprPLDetails1_Sheet1.ColumnCount = 10
        Me.sprPLAccount.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLAccount_Sheet1})
        Me.sprPLAccount_Sheet1.RowCount = 142
        Me.sprPLAccount_Sheet1.ColumnCount = 10
        Me.sprOI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOI_Sheet1})
        Me.sprOI_Sheet1.RowCount = 98
        Me.sprOI_Sheet1.ColumnCount = 10
        Me.sprFinishedProduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFinishedProduct_Sheet1})
        Me.sprFinishedProduct_Sheet1.RowCount = 10
        Me.sprFinishedProduct_Sheet1.ColumnCount = 10
        Me.sprRawmaterial.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRawmaterial_Sheet1})
        Me.sprRawmaterial_Sheet1.RowCount = 10
        Me.sprRawmaterial_Sheet1.ColumnCount = 10
        Me.sprGoodsTraded.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGoodsTraded_Sheet1})
        Me.sprGoodsTraded_Sheet1.RowCount = 10
        Me.sprGoodsTraded_Sheet1.ColumnCount = 10
        Me.sprBPSetOff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBPSetOff_Sheet1})
        Me.sprBPSetOff_Sheet1.RowCount = 10
        Me.sprBPSetOff_Sheet1.ColumnCount = 10
        Me.sprBP1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBP1_Sheet1})
        Me.sprBP1_Sheet1.RowCount = 10
        Me.sprBP1_Sheet1.ColumnCount = 10
        Me.sprSchBP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBP_Sheet1})
        Me.sprSchBP_Sheet1.RowCount = 78
        Me.sprSchBP_Sheet1.ColumnCount = 10
        Me.sprDOA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDOA_Sheet1})
        Me.sprDOA_Sheet1.RowCount = 14
        Me.sprDOA_Sheet1.ColumnCount = 10
        Me.sprDPM.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDPM_Sheet1})
        Me.sprDPM_Sheet1.RowCount = 15
        Me.sprDPM_Sheet1.ColumnCount = 10
        Me.sprDeduction35.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction35_Sheet1})
        Me.sprDeduction35_Sheet1.RowCount = 10
        Me.sprDeduction35_Sheet1.ColumnCount = 10
        Me.sprDCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDCG_Sheet1})
        Me.sprDCG_Sheet1.RowCount = 18
        Me.sprDCG_Sheet1.ColumnCount = 10
        Me.sprDEP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDEP_Sheet1})
        Me.sprDEP_Sheet1.RowCount = 18
        Me.sprDEP_Sheet1.ColumnCount = 10
        Me.sprSTCG2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG2_Sheet1})
        Me.sprSTCG2_Sheet1.RowCount = 10
        Me.sprSTCG2_Sheet1.ColumnCount = 10
        Me.sprSTCG1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG1_Sheet1})
        Me.sprSTCG1_Sheet1.RowCount = 10
        Me.sprSTCG1_Sheet1.ColumnCount = 10
        Me.sprSTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG_Sheet1})
        Me.sprSTCG_Sheet1.RowCount = 59
        Me.sprSTCG_Sheet1.ColumnCount = 10
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG_Sheet1.RowCount = 70
        Me.sprLTCG_Sheet1.ColumnCount = 10
        Me.sprDeduct2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct2_Sheet1})
        Me.sprDeduct2_Sheet1.RowCount = 10
        Me.sprDeduct2_Sheet1.ColumnCount = 10
        Me.sprDeduct1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct1_Sheet1})
        Me.sprDeduct1_Sheet1.RowCount = 10
        Me.sprDeduct1_Sheet1.ColumnCount = 10
        Me.sprSetOffCY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetOffCY_Sheet1})
        Me.sprSetOffCY_Sheet1.RowCount = 10
        Me.sprSetOffCY_Sheet1.ColumnCount = 10
        Me.sprCGDeduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduct_Sheet1})
        Me.sprCGDeduct_Sheet1.RowCount = 10
        Me.sprCGDeduct_Sheet1.ColumnCount = 10
        Me.sprOSOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSOther_Sheet1})
        Me.sprOSOther_Sheet1.RowCount = 10
        Me.sprOSOther_Sheet1.ColumnCount = 10
        Me.sprSch10AA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch10AA_Sheet1})
        Me.sprSch10AA_Sheet1.RowCount = 10
        Me.sprSch10AA_Sheet1.ColumnCount = 10
        Me.sprSch10A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch10A_Sheet1})
        Me.sprSch10A_Sheet1.RowCount = 10
        Me.sprSch10A_Sheet1.ColumnCount = 10
        Me.sprBfCfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBfCfLosses_Sheet1})
        Me.sprBfCfLosses_Sheet1.RowCount = 11
        Me.sprBfCfLosses_Sheet1.ColumnCount = 10
        Me.sprSchUD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchUD_Sheet1})
        Me.sprSchUD_Sheet1.RowCount = 10
        Me.sprSchUD_Sheet1.ColumnCount = 10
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
        Me.sprSch80IA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IA_Sheet1})
        Me.sprSch80IA_Sheet1.RowCount = 10
        Me.sprSch80IA_Sheet1.ColumnCount = 10
        Me.sprSch80IB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IB_Sheet1})
        Me.sprSch80IB_Sheet1.RowCount = 14
        Me.sprSch80IB_Sheet1.ColumnCount = 10
        Me.spr80ICIE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80ICIE_Sheet1})
        Me.spr80ICIE_Sheet1.RowCount = 13
        Me.spr80ICIE_Sheet1.ColumnCount = 10
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.RowCount = 10
        Me.sprTCS_Sheet1.ColumnCount = 10
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A_Sheet1.RowCount = 10
        Me.sprTDS16A_Sheet1.ColumnCount = 10
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax_Sheet1.RowCount = 10
        Me.sprAdvanceTax_Sheet1.ColumnCount = 10
        Me.sprTDS26QB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QB_Sheet1})
        Me.sprTDS26QB_Sheet1.RowCount = 10
        Me.sprTDS26QB_Sheet1.ColumnCount = 10
        Me.sprITR2SchdTR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdTR_Sheet1})
        Me.sprITR2SchdTR_Sheet1.RowCount = 10
        Me.sprITR2SchdTR_Sheet1.ColumnCount = 10
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation_Sheet1.RowCount = 10
        Me.sprValidation_Sheet1.ColumnCount = 10
        Me.sprHoldingStatus.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHoldingStatus_Sheet1})
        Me.sprHoldingStatus_Sheet1.RowCount = 10
        Me.sprHoldingStatus_Sheet1.ColumnCount = 10
        Me.sprBusiness.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusiness_Sheet1})
        Me.sprBusiness_Sheet1.RowCount = 10
        Me.sprBusiness_Sheet1.ColumnCount = 10
        Me.sprKeyPersons.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprKeyPersons_Sheet1})
        Me.sprKeyPersons_Sheet1.RowCount = 10
        Me.sprKeyPersons_Sheet1.ColumnCount = 10
        Me.sprShareHolder.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprShareHolder_Sheet1})
        Me.sprShareHolder_Sheet1.RowCount = 10
        Me.sprShareHolder_Sheet1.ColumnCount = 10
        Me.sprNatureOFCompany.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNatureOFCompany_Sheet1})
        Me.sprNatureOFCompany_Sheet1.RowCount = 10
        Me.sprNatureOFCompany_Sheet1.ColumnCount = 10
        Me.sprBSDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSDetails_Sheet1})
        Me.sprBSDetails_Sheet1.RowCount = 10
        Me.sprBSDetails_Sheet1.ColumnCount = 10
        Me.FpSpread92.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread92.ActiveSheet.RowCount = 10
        Me.FpSpread92.ActiveSheet.ColumnCount = 10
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
        Me.FpSpread101.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread101.ActiveSheet.RowCount = 10
        Me.FpSpread101.ActiveSheet.ColumnCount = 10
        Me.sprMAT15.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.sprMAT15.ActiveSheet.RowCount = 10
        Me.sprMAT15.ActiveSheet.ColumnCount = 10
        Me.sprMATC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMATC_Sheet1})
        Me.sprMATC_Sheet1.RowCount = 12
        Me.sprMATC_Sheet1.ColumnCount = 10
        Me.sprBBS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBBS_Sheet1})
        Me.sprBBS_Sheet1.RowCount = 10
        Me.sprBBS_Sheet1.ColumnCount = 10
        Me.sprDDT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDDT_Sheet1})
        Me.sprDDT_Sheet1.RowCount = 10
        Me.sprDDT_Sheet1.ColumnCount = 10
        Me.sprDDTDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDDTDetails_Sheet1})
        Me.sprDDTDetails_Sheet1.RowCount = 10
        Me.sprDDTDetails_Sheet1.ColumnCount = 10
        Me.sprBBSDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBBSDetail_Sheet1})
        Me.sprBBSDetail_Sheet1.RowCount = 10
        Me.sprBBSDetail_Sheet1.ColumnCount = 10
        Me.sprSetoffBfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetoffBfLosses_Sheet1})
        Me.sprSetoffBfLosses_Sheet1.RowCount = 13
        Me.sprSetoffBfLosses_Sheet1.ColumnCount = 10
        Me.sprCurrYearSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrYearSetoff_Sheet1})
        Me.sprCurrYearSetoff_Sheet1.RowCount = 14
        Me.sprCurrYearSetoff_Sheet1.ColumnCount = 10
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction_Sheet1.RowCount = 10
        Me.sprDeduction_Sheet1.ColumnCount = 10
        Me.sprIncChargebleIT3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncChargebleIT3_Sheet1})
        Me.sprIncChargebleIT3_Sheet1.RowCount = 10
        Me.sprIncChargebleIT3_Sheet1.ColumnCount = 10
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread1.ActiveSheet.RowCount = 10
        Me.FpSpread1.ActiveSheet.ColumnCount = 10
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread2.ActiveSheet.RowCount = 10
        Me.FpSpread2.ActiveSheet.ColumnCount = 10
        Me.FpSpread3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread3.ActiveSheet.RowCount = 10
        Me.FpSpread3.ActiveSheet.ColumnCount = 10
        Me.FpSpread4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread4.ActiveSheet.RowCount = 10
        Me.FpSpread4.ActiveSheet.ColumnCount = 10
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.RowCount = 10
        Me.sprSchBA_Sheet1.ColumnCount = 10
        Me.FpSpread5.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread5.ActiveSheet.RowCount = 10
        Me.FpSpread5.ActiveSheet.ColumnCount = 10
        Me.sprHouseProperty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHouseProperty_Sheet1})
        Me.sprHouseProperty_Sheet1.RowCount = 10
        Me.sprHouseProperty_Sheet1.ColumnCount = 10
        Me.sprTenantDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTenantDetails_Sheet1})
        Me.sprTenantDetails_Sheet1.RowCount = 10
        Me.sprTenantDetails_Sheet1.ColumnCount = 10
        Me.sprITR2CoOwnerProp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2CoOwnerProp_Sheet1})
        Me.sprITR2CoOwnerProp_Sheet1.RowCount = 10
        Me.sprITR2CoOwnerProp_Sheet1.ColumnCount = 10
        Me.sprSTCG4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG4_Sheet1})
        Me.sprSTCG4_Sheet1.RowCount = 10
        Me.sprSTCG4_Sheet1.ColumnCount = 10
        Me.FpSpread43.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread43.ActiveSheet.RowCount = 10
        Me.FpSpread43.ActiveSheet.ColumnCount = 10
        Me.FpSpread49.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread49.ActiveSheet.RowCount = 10
        Me.FpSpread49.ActiveSheet.ColumnCount = 10
        Me.FpSpread52.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread52.ActiveSheet.RowCount = 10
        Me.FpSpread52.ActiveSheet.ColumnCount = 10
        Me.FpSpread9.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread9.ActiveSheet.RowCount = 10
        Me.FpSpread9.ActiveSheet.ColumnCount = 10
        Me.sprSTCG3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG3_Sheet1})
        Me.sprSTCG3_Sheet1.RowCount = 10
        Me.sprSTCG3_Sheet1.ColumnCount = 10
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
        Me.sprDeduct7.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct7_Sheet1})
        Me.sprDeduct7_Sheet1.RowCount = 10
        Me.sprDeduct7_Sheet1.ColumnCount = 10
        Me.FpSpread8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread8.ActiveSheet.RowCount = 10
        Me.FpSpread8.ActiveSheet.ColumnCount = 10
        Me.FpSpread40.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread40.ActiveSheet.RowCount = 10
        Me.FpSpread40.ActiveSheet.ColumnCount = 10
        Me.FpSpread42.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread42.ActiveSheet.RowCount = 10
        Me.FpSpread42.ActiveSheet.ColumnCount = 10
        Me.FpSpread48.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread48.ActiveSheet.RowCount = 10
        Me.FpSpread48.ActiveSheet.ColumnCount = 10
        Me.sprDeduct8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct8_Sheet1})
        Me.sprDeduct8_Sheet1.RowCount = 10
        Me.sprDeduct8_Sheet1.ColumnCount = 10
        Me.FpSpread41.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread41.ActiveSheet.RowCount = 10
        Me.FpSpread41.ActiveSheet.ColumnCount = 10
        Me.FpSpread50.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread50.ActiveSheet.RowCount = 10
        Me.FpSpread50.ActiveSheet.ColumnCount = 10
        Me.FpSpread51.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread51.ActiveSheet.RowCount = 10
        Me.FpSpread51.ActiveSheet.ColumnCount = 10
        Me.sprCGSetOffLOsses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOffLOsses_Sheet1})
        Me.sprCGSetOffLOsses_Sheet1.RowCount = 10
        Me.sprCGSetOffLOsses_Sheet1.ColumnCount = 10
        Me.sprOS2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS2_Sheet1})
        Me.sprOS2_Sheet1.RowCount = 10
        Me.sprOS2_Sheet1.ColumnCount = 10
        Me.sprITR2SchdFSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdFSI_Sheet1})
        Me.sprITR2SchdFSI_Sheet1.RowCount = 10
        Me.sprITR2SchdFSI_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAG_Sheet1})
        Me.sprITR2SchFAG_Sheet1.RowCount = 10
        Me.sprITR2SchFAG_Sheet1.ColumnCount = 10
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
        Me.sprMAT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMAT_Sheet1})
        Me.sprMAT_Sheet1.RowCount = 31
        Me.sprMAT_Sheet1.ColumnCount = 10
        Me.sprAuditReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditReport_Sheet1})
        Me.sprAuditReport_Sheet1.RowCount = 10
        Me.sprAuditReport_Sheet1.ColumnCount = 10
        Me.sprSchICDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchICDS_Sheet1})
        Me.sprSchICDS_Sheet1.RowCount = 10
        Me.sprSchICDS_Sheet1.ColumnCount = 10
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI_Sheet1.RowCount = 10
        Me.sprPTI_Sheet1.ColumnCount = 10
        Me.sprOL.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOL_Sheet1})
        Me.sprOL_Sheet1.RowCount = 24
        Me.sprOL_Sheet1.ColumnCount = 10
        Me.sprOLRecOth.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOLRecOth_Sheet1})
        Me.sprOLRecOth_Sheet1.RowCount = 10
        Me.sprOLRecOth_Sheet1.ColumnCount = 10
        Me.sprOlSale.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOlSale_Sheet1})
        Me.sprOlSale_Sheet1.RowCount = 10
        Me.sprOlSale_Sheet1.ColumnCount = 10
        Me.sprOLPayment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOLPayment_Sheet1})
        Me.sprOLPayment_Sheet1.RowCount = 10
        Me.sprOLPayment_Sheet1.ColumnCount = 10
        Me.sprAOPShare.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAOPShare_Sheet1})
        Me.sprAOPShare_Sheet1.RowCount = 10
        Me.sprAOPShare_Sheet1.ColumnCount = 10
        Me.ClientSize = New System.Drawing.Size(1200, 700)
        Me.Name = "frmITR616"
        Me.Text = "frmITR616"
        Me.ResumeLayout(False)
    End Sub
End Class
