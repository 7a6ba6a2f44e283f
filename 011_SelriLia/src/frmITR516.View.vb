' The plainest working view of frmITR516: the code declares its controls but holds no InitializeComponent.
' Written for the build: every declared control is created under its tab page (from the validation grid's
' tab and control tags, else beside its neighbours in the declarations), in a plain grid layout; the
' handlers are joined by the Handles clauses of the other files.
Partial Class frmITR516

    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picValidateXML = New System.Windows.Forms.PictureBox()
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
        Me.PicValidateData = New System.Windows.Forms.PictureBox()
        Me.PicUploadReturn = New System.Windows.Forms.PictureBox()
        Me.PicImportXML = New System.Windows.Forms.PictureBox()
        Me.PicGenerateXML = New System.Windows.Forms.PictureBox()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.PicSave = New System.Windows.Forms.PictureBox()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.Label237 = New System.Windows.Forms.Label()
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.Label244 = New System.Windows.Forms.Label()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Label242 = New System.Windows.Forms.Label()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.Label239 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txTownedPropertyValue = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cmdDetailsOfCoOwner = New System.Windows.Forms.Button()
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
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txtTotalCGSTCG = New System.Windows.Forms.TextBox()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtTotalCG = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtDeductPAN = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductClaim = New System.Windows.Forms.TextBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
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
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.txtUD5 = New System.Windows.Forms.TextBox()
        Me.txtUD6 = New System.Windows.Forms.TextBox()
        Me.txtUD4 = New System.Windows.Forms.TextBox()
        Me.txtUD3 = New System.Windows.Forms.TextBox()
        Me.txtUD2 = New System.Windows.Forms.TextBox()
        Me.txtUD1 = New System.Windows.Forms.TextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.txtTotal10AA = New System.Windows.Forms.TextBox()
        Me.Label269 = New System.Windows.Forms.Label()
        Me.txtTotal10A = New System.Windows.Forms.TextBox()
        Me.Label268 = New System.Windows.Forms.Label()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label265 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.txtTotalElgDonation = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtElgAmtTotal80GD = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GA = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GC = New System.Windows.Forms.TextBox()
        Me.txtTotalDonations = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GB = New System.Windows.Forms.TextBox()
        Me.txtTotal80GD = New System.Windows.Forms.TextBox()
        Me.txtTotal80GC = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.txtTotal80GA = New System.Windows.Forms.TextBox()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.txtTotal80GB = New System.Windows.Forms.TextBox()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Label277 = New System.Windows.Forms.Label()
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.txtTotalAdvanceTax = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.cboTR = New System.Windows.Forms.ComboBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.txtTotalTaxRefund = New System.Windows.Forms.TextBox()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.txtTaxReliefAY = New System.Windows.Forms.TextBox()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.txtTxReliefUS90A = New System.Windows.Forms.TextBox()
        Me.txtTotTaxOnFSI = New System.Windows.Forms.TextBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.txtTotIncDTANotAppl = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTotIncDTAAppl = New System.Windows.Forms.TextBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLLPIN = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.cboResStatus = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.mskRetDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtReceiptNo = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboReturnType = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtAssDesignation = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMobileNo2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mskDOB = New System.Windows.Forms.MaskedTextBox()
        Me.txtOldName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtEmail1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtSTDCode = New System.Windows.Forms.TextBox()
        Me.txtMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtPhoneNo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel54 = New System.Windows.Forms.Panel()
        Me.rdoPEIndiaNo = New System.Windows.Forms.RadioButton()
        Me.rdoPEIndiaYes = New System.Windows.Forms.RadioButton()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.cboReturnStatus = New System.Windows.Forms.ComboBox()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.rdoNo = New System.Windows.Forms.RadioButton()
        Me.rdoYes = New System.Windows.Forms.RadioButton()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.mskReprPAN = New System.Windows.Forms.TextBox()
        Me.txtReprAddress = New System.Windows.Forms.TextBox()
        Me.txtReprName = New System.Windows.Forms.TextBox()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.lblBS = New System.Windows.Forms.Label()
        Me.lblpl = New System.Windows.Forms.Label()
        Me.Panel56 = New System.Windows.Forms.Panel()
        Me.rdo94AYes = New System.Windows.Forms.RadioButton()
        Me.rdo94ANo = New System.Windows.Forms.RadioButton()
        Me.sprBalanceSheet = New FarPoint.Win.Spread.FpSpread()
        Me.sprBalanceSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtBusinessIncome = New System.Windows.Forms.TextBox()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.txtPFFromSpecifiedBusiness = New System.Windows.Forms.TextBox()
        Me.txtPFFromSpeculativeBusiness = New System.Windows.Forms.TextBox()
        Me.txtPGFromBusiness = New System.Windows.Forms.TextBox()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtSTGCAppRate = New System.Windows.Forms.TextBox()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtHPIncome = New System.Windows.Forms.TextBox()
        Me.txtSTCG15Per = New System.Windows.Forms.TextBox()
        Me.txtSTCG30Per = New System.Windows.Forms.TextBox()
        Me.txtTotalSTCG = New System.Windows.Forms.TextBox()
        Me.txtLTCG15Per = New System.Windows.Forms.TextBox()
        Me.txtLTCG20Per = New System.Windows.Forms.TextBox()
        Me.txtLTCG = New System.Windows.Forms.TextBox()
        Me.txtCGIncome = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtDeemedTot115JC = New System.Windows.Forms.TextBox()
        Me.txtDeduction10A = New System.Windows.Forms.TextBox()
        Me.txtDeductionChapVIA = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAII = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAI = New System.Windows.Forms.TextBox()
        Me.Label248 = New System.Windows.Forms.Label()
        Me.Label247 = New System.Windows.Forms.Label()
        Me.Label246 = New System.Windows.Forms.Label()
        Me.Label245 = New System.Windows.Forms.Label()
        Me.txtLossesOfCrYear = New System.Windows.Forms.TextBox()
        Me.txtAggregateIncome = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtSchSITotalIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtSplIncome = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtBfLossesSetOff = New System.Windows.Forms.TextBox()
        Me.txtBalanceAftSetOff = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCurrentYear = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherSourceIncome = New System.Windows.Forms.TextBox()
        Me.txtRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtIncSplRate = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtOtherIncome = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtTaxPayable115JD = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtTaxPaid115JD = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtGrossTaxPayable = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtdeemedTax = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.txtdeemedEducation = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtDeemedSurcharge = New System.Windows.Forms.TextBox()
        Me.txtdeemedIncome = New System.Windows.Forms.TextBox()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtNormalRateTax = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.Label227 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.txtSplRateTax = New System.Windows.Forms.TextBox()
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableOnTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtEduCess = New System.Windows.Forms.TextBox()
        Me.txtGrossTaxLiability = New System.Windows.Forms.TextBox()
        Me.Label274 = New System.Windows.Forms.Label()
        Me.Label275 = New System.Windows.Forms.Label()
        Me.Label276 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxesPaid = New System.Windows.Forms.TextBox()
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.txtAggregateLiability = New System.Windows.Forms.TextBox()
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.txtRelief90 = New System.Windows.Forms.TextBox()
        Me.txtInt234C = New System.Windows.Forms.TextBox()
        Me.txtRelief91 = New System.Windows.Forms.TextBox()
        Me.txtInt234B = New System.Windows.Forms.TextBox()
        Me.txtInt234A = New System.Windows.Forms.TextBox()
        Me.txtTotalRelief = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtNetTaxLiability = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label273 = New System.Windows.Forms.Label()
        Me.txtCapacity = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtTRPAmount = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.txtTRPName = New System.Windows.Forms.TextBox()
        Me.txtTRPIDNo = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtFormPlace = New System.Windows.Forms.TextBox()
        Me.txtVerificationPAN = New System.Windows.Forms.TextBox()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.txtRentEalier25A = New System.Windows.Forms.TextBox()
        Me.txtArrearRent25B = New System.Windows.Forms.TextBox()
        Me.txtHPTotal = New System.Windows.Forms.TextBox()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.txtTotalLTCG = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtISchEITotal = New System.Windows.Forms.TextBox()
        Me.txtOtherExemptIncome = New System.Windows.Forms.TextBox()
        Me.txtGrossAgri = New System.Windows.Forms.TextBox()
        Me.txtLTCGExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestExmptIncome = New System.Windows.Forms.TextBox()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtTotalTDS2 = New System.Windows.Forms.TextBox()
        Me.txtTotalTDS3 = New System.Windows.Forms.TextBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.pnlPLDetails4 = New System.Windows.Forms.Panel()
        Me.Panel148 = New System.Windows.Forms.Panel()
        Me.Button144 = New System.Windows.Forms.Button()
        Me.FpSpread148 = New FarPoint.Win.Spread.FpSpread()
        Me.btnPLDetails4 = New System.Windows.Forms.Button()
        Me.sprPLDetails4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel149 = New System.Windows.Forms.Panel()
        Me.Button146 = New System.Windows.Forms.Button()
        Me.FpSpread150 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel150 = New System.Windows.Forms.Panel()
        Me.Button147 = New System.Windows.Forms.Button()
        Me.FpSpread151 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel151 = New System.Windows.Forms.Panel()
        Me.Button148 = New System.Windows.Forms.Button()
        Me.FpSpread152 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel152 = New System.Windows.Forms.Panel()
        Me.Button149 = New System.Windows.Forms.Button()
        Me.FpSpread153 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlPLDetails3 = New System.Windows.Forms.Panel()
        Me.Panel154 = New System.Windows.Forms.Panel()
        Me.Button150 = New System.Windows.Forms.Button()
        Me.FpSpread154 = New FarPoint.Win.Spread.FpSpread()
        Me.btnPLDetails3 = New System.Windows.Forms.Button()
        Me.sprPLDetails3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel155 = New System.Windows.Forms.Panel()
        Me.Button152 = New System.Windows.Forms.Button()
        Me.FpSpread156 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel156 = New System.Windows.Forms.Panel()
        Me.Button153 = New System.Windows.Forms.Button()
        Me.FpSpread157 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel157 = New System.Windows.Forms.Panel()
        Me.Button154 = New System.Windows.Forms.Button()
        Me.FpSpread158 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel158 = New System.Windows.Forms.Panel()
        Me.Button155 = New System.Windows.Forms.Button()
        Me.FpSpread159 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlPLDetails2 = New System.Windows.Forms.Panel()
        Me.Panel160 = New System.Windows.Forms.Panel()
        Me.Button156 = New System.Windows.Forms.Button()
        Me.FpSpread160 = New FarPoint.Win.Spread.FpSpread()
        Me.btnPLDetails2 = New System.Windows.Forms.Button()
        Me.sprPLDetails2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel161 = New System.Windows.Forms.Panel()
        Me.Button158 = New System.Windows.Forms.Button()
        Me.FpSpread162 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel162 = New System.Windows.Forms.Panel()
        Me.Button159 = New System.Windows.Forms.Button()
        Me.FpSpread163 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel163 = New System.Windows.Forms.Panel()
        Me.Button160 = New System.Windows.Forms.Button()
        Me.FpSpread164 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel164 = New System.Windows.Forms.Panel()
        Me.Button161 = New System.Windows.Forms.Button()
        Me.FpSpread165 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlPLDetails1 = New System.Windows.Forms.Panel()
        Me.Panel166 = New System.Windows.Forms.Panel()
        Me.Button162 = New System.Windows.Forms.Button()
        Me.FpSpread166 = New FarPoint.Win.Spread.FpSpread()
        Me.btnPLDetails1 = New System.Windows.Forms.Button()
        Me.sprPLDetails1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel167 = New System.Windows.Forms.Panel()
        Me.Button164 = New System.Windows.Forms.Button()
        Me.FpSpread168 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel168 = New System.Windows.Forms.Panel()
        Me.Button165 = New System.Windows.Forms.Button()
        Me.FpSpread169 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel169 = New System.Windows.Forms.Panel()
        Me.Button166 = New System.Windows.Forms.Button()
        Me.FpSpread170 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel170 = New System.Windows.Forms.Panel()
        Me.Button167 = New System.Windows.Forms.Button()
        Me.FpSpread171 = New FarPoint.Win.Spread.FpSpread()
        Me.txtOSLoss = New System.Windows.Forms.TextBox()
        Me.txtBPLoss = New System.Windows.Forms.TextBox()
        Me.txtHPLoss = New System.Windows.Forms.TextBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.sprPLAccount = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLAccount_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOI = New FarPoint.Win.Spread.FpSpread()
        Me.sprOI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprFinishedProduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprFinishedProduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprRawmaterial = New FarPoint.Win.Spread.FpSpread()
        Me.sprRawmaterial_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.pnlLTCG8 = New System.Windows.Forms.Panel()
        Me.sprDeduct8 = New FarPoint.Win.Spread.FpSpread()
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
        Me.sprDeduct9 = New FarPoint.Win.Spread.FpSpread()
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
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtNetAgriIncome = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtUnabsorbedAgriIncome = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.txtExpenditureIncome = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label290 = New System.Windows.Forms.Label()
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
        Me.Label123 = New System.Windows.Forms.Label()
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
        Me.sprLTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetOffCY = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetOffCY_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCGDeduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOSOther = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSOther_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetoffBfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetoffBfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch10AA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch10AA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch10A = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch10A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchUD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchUD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBfCfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprBfCfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GD = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GC = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GB = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80ICIE = New FarPoint.Win.Spread.FpSpread()
        Me.spr80ICIE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch80IB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch80IA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAMTC = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAMTC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSCHAMT = New FarPoint.Win.Spread.FpSpread()
        Me.sprSCHAMT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchdFSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdFSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchdTR = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdTR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCurrYearSetoff = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrYearSetoff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.cboFormType = New System.Windows.Forms.ComboBox()
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.txtSITAXTotal = New System.Windows.Forms.TextBox()
        Me.txtSchdSITotal = New System.Windows.Forms.TextBox()
        Me.sprIncChargebleIT3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncChargebleIT3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.cboFPI = New System.Windows.Forms.ComboBox()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.txtSEBIRegNo = New System.Windows.Forms.TextBox()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtNoofBankAcc = New System.Windows.Forms.TextBox()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.txtIFSC = New System.Windows.Forms.TextBox()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.cboAccType = New System.Windows.Forms.ComboBox()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.txtBankAcNumber = New System.Windows.Forms.TextBox()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label259 = New System.Windows.Forms.Label()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.cboYNOutsideIndia = New System.Windows.Forms.ComboBox()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.sprHouseProperty = New FarPoint.Win.Spread.FpSpread()
        Me.sprHouseProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnTenantDetails = New System.Windows.Forms.Button()
        Me.grbTenant = New System.Windows.Forms.GroupBox()
        Me.sprTenantDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTenantDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlSTCG4 = New System.Windows.Forms.Panel()
        Me.sprSTCG4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button92 = New System.Windows.Forms.Button()
        Me.FpSpread97 = New FarPoint.Win.Spread.FpSpread()
        Me.btnSTCG4 = New System.Windows.Forms.Button()
        Me.Panel55 = New System.Windows.Forms.Panel()
        Me.Button98 = New System.Windows.Forms.Button()
        Me.FpSpread98 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel3 = New System.Windows.Forms.Panel()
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
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label278 = New System.Windows.Forms.Label()
        Me.sprTDS26QB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeductionAllowable = New System.Windows.Forms.TextBox()
        Me.txtNoticeNo = New System.Windows.Forms.TextBox()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.sprErrorReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprErrorReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprCGSetOffLOsses = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOffLOsses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.FpSpread4 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView2 = New FarPoint.Win.Spread.SheetView()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.FpSpread9 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView3 = New FarPoint.Win.Spread.SheetView()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.FpSpread10 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView4 = New FarPoint.Win.Spread.SheetView()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox3 = New System.Windows.Forms.MaskedTextBox()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label307 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Label308 = New System.Windows.Forms.Label()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Label309 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label310 = New System.Windows.Forms.Label()
        Me.Label311 = New System.Windows.Forms.Label()
        Me.Label312 = New System.Windows.Forms.Label()
        Me.Label313 = New System.Windows.Forms.Label()
        Me.Label314 = New System.Windows.Forms.Label()
        Me.Label315 = New System.Windows.Forms.Label()
        Me.Label316 = New System.Windows.Forms.Label()
        Me.Label317 = New System.Windows.Forms.Label()
        Me.Label318 = New System.Windows.Forms.Label()
        Me.Label319 = New System.Windows.Forms.Label()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label320 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label321 = New System.Windows.Forms.Label()
        Me.MaskedTextBox4 = New System.Windows.Forms.MaskedTextBox()
        Me.Label322 = New System.Windows.Forms.Label()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.Label323 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.Label324 = New System.Windows.Forms.Label()
        Me.MaskedTextBox5 = New System.Windows.Forms.MaskedTextBox()
        Me.Label325 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label326 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label327 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label328 = New System.Windows.Forms.Label()
        Me.Label329 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label330 = New System.Windows.Forms.Label()
        Me.Label331 = New System.Windows.Forms.Label()
        Me.Label332 = New System.Windows.Forms.Label()
        Me.Label333 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label334 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label335 = New System.Windows.Forms.Label()
        Me.MaskedTextBox6 = New System.Windows.Forms.MaskedTextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label336 = New System.Windows.Forms.Label()
        Me.Label337 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label338 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label339 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label340 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label341 = New System.Windows.Forms.Label()
        Me.Label342 = New System.Windows.Forms.Label()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label343 = New System.Windows.Forms.Label()
        Me.Label344 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label345 = New System.Windows.Forms.Label()
        Me.Label346 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label347 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label348 = New System.Windows.Forms.Label()
        Me.txtAuditorName = New System.Windows.Forms.ComboBox()
        Me.cboAccountant = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.sprAuditSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.cbo92E = New System.Windows.Forms.ComboBox()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.cboSec44AAYesNo = New System.Windows.Forms.ComboBox()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.txtAuditorMembershipNo = New System.Windows.Forms.TextBox()
        Me.Label293 = New System.Windows.Forms.Label()
        Me.Label294 = New System.Windows.Forms.Label()
        Me.txtAuditorNameProprietorshipFirm = New System.Windows.Forms.TextBox()
        Me.cboSec44ABabYesNo = New System.Windows.Forms.ComboBox()
        Me.Label295 = New System.Windows.Forms.Label()
        Me.mskAuditorPAN = New System.Windows.Forms.TextBox()
        Me.Label296 = New System.Windows.Forms.Label()
        Me.Label297 = New System.Windows.Forms.Label()
        Me.mskDateofAuditReport1 = New System.Windows.Forms.MaskedTextBox()
        Me.mskFurnishingDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label298 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtTotalRenumeration = New System.Windows.Forms.TextBox()
        Me.sprManagingCompany = New FarPoint.Win.Spread.FpSpread()
        Me.sprManagingCompany_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboIncFrmMemberOfAop = New System.Windows.Forms.ComboBox()
        Me.mskShareAOP = New System.Windows.Forms.MaskedTextBox()
        Me.cboForeignCompany = New System.Windows.Forms.ComboBox()
        Me.cboMemberChange = New System.Windows.Forms.ComboBox()
        Me.sprMemberInfo = New FarPoint.Win.Spread.FpSpread()
        Me.sprMemberInfo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label299 = New System.Windows.Forms.Label()
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label301 = New System.Windows.Forms.Label()
        Me.Label302 = New System.Windows.Forms.Label()
        Me.Label303 = New System.Windows.Forms.Label()
        Me.Label304 = New System.Windows.Forms.Label()
        Me.sprBusinessActivity = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusinessActivity_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label305 = New System.Windows.Forms.Label()
        Me.Label306 = New System.Windows.Forms.Label()
        Me.Label349 = New System.Windows.Forms.Label()
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.Label351 = New System.Windows.Forms.Label()
        Me.Label352 = New System.Windows.Forms.Label()
        Me.txtSchICDSTotal = New System.Windows.Forms.TextBox()
        Me.Label353 = New System.Windows.Forms.Label()
        Me.sprSchICDS = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchICDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label350 = New System.Windows.Forms.Label()
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.lblChrome = New System.Windows.Forms.Label()
        Me.Label354 = New System.Windows.Forms.Label()
        Me.cboSubStatus = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        Me.Panel1.Name = "Panel1"
        Me.txtAY.Name = "txtAY"
        Me.Label2.Name = "Label2"
        Me.picValidateXML.Name = "picValidateXML"
        Me.PicPrint.Name = "PicPrint"
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicValidateData.Name = "PicValidateData"
        Me.PicUploadReturn.Name = "PicUploadReturn"
        Me.PicImportXML.Name = "PicImportXML"
        Me.PicGenerateXML.Name = "PicGenerateXML"
        Me.PicPreview.Name = "PicPreview"
        Me.PicSave.Name = "PicSave"
        Me.Label155.Name = "Label155"
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage26.Name = "TabPage26"
        Me.Label237.Name = "Label237"
        Me.TabPage27.Name = "TabPage27"
        Me.Label244.Name = "Label244"
        Me.Label243.Name = "Label243"
        Me.Label242.Name = "Label242"
        Me.Label241.Name = "Label241"
        Me.Label239.Name = "Label239"
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage5.Name = "TabPage5"
        Me.txTownedPropertyValue.Name = "txTownedPropertyValue"
        Me.Label65.Name = "Label65"
        Me.cmdDetailsOfCoOwner.Name = "cmdDetailsOfCoOwner"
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
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage17.Name = "TabPage17"
        Me.Label271.Name = "Label271"
        Me.Label170.Name = "Label170"
        Me.Label169.Name = "Label169"
        Me.TabPage6.Name = "TabPage6"
        Me.txtTotalCGSTCG.Name = "txtTotalCGSTCG"
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage16.Name = "TabPage16"
        Me.Label108.Name = "Label108"
        Me.txtTotalCG.Name = "txtTotalCG"
        Me.Label96.Name = "Label96"
        Me.Label79.Name = "Label79"
        Me.txtDeductPAN.Name = "txtDeductPAN"
        Me.txtTotalDeductClaim.Name = "txtTotalDeductClaim"
        Me.Label143.Name = "Label143"
        Me.Label78.Name = "Label78"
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
        Me.Label69.Name = "Label69"
        Me.TabPage23.Name = "TabPage23"
        Me.txtUD5.Name = "txtUD5"
        Me.txtUD6.Name = "txtUD6"
        Me.txtUD4.Name = "txtUD4"
        Me.txtUD3.Name = "txtUD3"
        Me.txtUD2.Name = "txtUD2"
        Me.txtUD1.Name = "txtUD1"
        Me.Label174.Name = "Label174"
        Me.txtTotal10AA.Name = "txtTotal10AA"
        Me.Label269.Name = "Label269"
        Me.txtTotal10A.Name = "txtTotal10A"
        Me.Label268.Name = "Label268"
        Me.Label267.Name = "Label267"
        Me.Label266.Name = "Label266"
        Me.Label173.Name = "Label173"
        Me.Label265.Name = "Label265"
        Me.TabPage10.Name = "TabPage10"
        Me.txtTotalElgDonation.Name = "txtTotalElgDonation"
        Me.Label70.Name = "Label70"
        Me.txtElgAmtTotal80GD.Name = "txtElgAmtTotal80GD"
        Me.txtElgAmtTotal80GA.Name = "txtElgAmtTotal80GA"
        Me.txtElgAmtTotal80GC.Name = "txtElgAmtTotal80GC"
        Me.txtTotalDonations.Name = "txtTotalDonations"
        Me.txtElgAmtTotal80GB.Name = "txtElgAmtTotal80GB"
        Me.txtTotal80GD.Name = "txtTotal80GD"
        Me.txtTotal80GC.Name = "txtTotal80GC"
        Me.Label181.Name = "Label181"
        Me.txtTotal80GA.Name = "txtTotal80GA"
        Me.Label185.Name = "Label185"
        Me.Label184.Name = "Label184"
        Me.txtTotal80GB.Name = "txtTotal80GB"
        Me.Label183.Name = "Label183"
        Me.Label182.Name = "Label182"
        Me.TabPage22.Name = "TabPage22"
        Me.Label264.Name = "Label264"
        Me.Label263.Name = "Label263"
        Me.Label202.Name = "Label202"
        Me.Label176.Name = "Label176"
        Me.TabPage21.Name = "TabPage21"
        Me.Label199.Name = "Label199"
        Me.Label197.Name = "Label197"
        Me.TabPage11.Name = "TabPage11"
        Me.Label73.Name = "Label73"
        Me.TabPage12.Name = "TabPage12"
        Me.Label277.Name = "Label277"
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.Label172.Name = "Label172"
        Me.txtTotalAdvanceTax.Name = "txtTotalAdvanceTax"
        Me.Label109.Name = "Label109"
        Me.Label196.Name = "Label196"
        Me.Label74.Name = "Label74"
        Me.TabPage13.Name = "TabPage13"
        Me.cboTR.Name = "cboTR"
        Me.Label115.Name = "Label115"
        Me.Label219.Name = "Label219"
        Me.txtTotalTaxRefund.Name = "txtTotalTaxRefund"
        Me.Label221.Name = "Label221"
        Me.txtTaxReliefAY.Name = "txtTaxReliefAY"
        Me.Label218.Name = "Label218"
        Me.txtTxReliefUS90A.Name = "txtTxReliefUS90A"
        Me.txtTotTaxOnFSI.Name = "txtTotTaxOnFSI"
        Me.Label114.Name = "Label114"
        Me.txtTotIncDTANotAppl.Name = "txtTotIncDTANotAppl"
        Me.Label3.Name = "Label3"
        Me.txtTotIncDTAAppl.Name = "txtTotIncDTAAppl"
        Me.Label200.Name = "Label200"
        Me.Label198.Name = "Label198"
        Me.TabPage18.Name = "TabPage18"
        Me.Label113.Name = "Label113"
        Me.TabPage14.Name = "TabPage14"
        Me.Label125.Name = "Label125"
        Me.cboStatus.Name = "cboStatus"
        Me.Label6.Name = "Label6"
        Me.txtLLPIN.Name = "txtLLPIN"
        Me.Label1.Name = "Label1"
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.Label203.Name = "Label203"
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.Label166.Name = "Label166"
        Me.cboResStatus.Name = "cboResStatus"
        Me.Label27.Name = "Label27"
        Me.mskRetDate.Name = "mskRetDate"
        Me.Label26.Name = "Label26"
        Me.txtReceiptNo.Name = "txtReceiptNo"
        Me.Label25.Name = "Label25"
        Me.cboReturnType.Name = "cboReturnType"
        Me.Label24.Name = "Label24"
        Me.txtAssDesignation.Name = "txtAssDesignation"
        Me.Label23.Name = "Label23"
        Me.Label22.Name = "Label22"
        Me.cboCountry.Name = "cboCountry"
        Me.txtEmail2.Name = "txtEmail2"
        Me.Label192.Name = "Label192"
        Me.Label191.Name = "Label191"
        Me.Label190.Name = "Label190"
        Me.Label4.Name = "Label4"
        Me.txtOrgName.Name = "txtOrgName"
        Me.Label5.Name = "Label5"
        Me.txtMobileNo2.Name = "txtMobileNo2"
        Me.Label7.Name = "Label7"
        Me.mskDOB.Name = "mskDOB"
        Me.txtOldName.Name = "txtOldName"
        Me.Label8.Name = "Label8"
        Me.Label9.Name = "Label9"
        Me.txtPAN.Name = "txtPAN"
        Me.Label10.Name = "Label10"
        Me.txtAddress1.Name = "txtAddress1"
        Me.Label11.Name = "Label11"
        Me.txtAddress2.Name = "txtAddress2"
        Me.Label12.Name = "Label12"
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress4.Name = "txtAddress4"
        Me.Label13.Name = "Label13"
        Me.Label14.Name = "Label14"
        Me.cboState.Name = "cboState"
        Me.txtCity.Name = "txtCity"
        Me.Label15.Name = "Label15"
        Me.Label16.Name = "Label16"
        Me.txtPIN.Name = "txtPIN"
        Me.Label17.Name = "Label17"
        Me.Label18.Name = "Label18"
        Me.txtEmail1.Name = "txtEmail1"
        Me.Label20.Name = "Label20"
        Me.txtSTDCode.Name = "txtSTDCode"
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.Label19.Name = "Label19"
        Me.Panel54.Name = "Panel54"
        Me.rdoPEIndiaNo.Name = "rdoPEIndiaNo"
        Me.rdoPEIndiaYes.Name = "rdoPEIndiaYes"
        Me.Label204.Name = "Label204"
        Me.cboReturnStatus.Name = "cboReturnStatus"
        Me.Label253.Name = "Label253"
        Me.rdoNo.Name = "rdoNo"
        Me.rdoYes.Name = "rdoYes"
        Me.Label231.Name = "Label231"
        Me.mskReprPAN.Name = "mskReprPAN"
        Me.txtReprAddress.Name = "txtReprAddress"
        Me.txtReprName.Name = "txtReprName"
        Me.Label240.Name = "Label240"
        Me.Label32.Name = "Label32"
        Me.Label238.Name = "Label238"
        Me.Label31.Name = "Label31"
        Me.Label230.Name = "Label230"
        Me.Label30.Name = "Label30"
        Me.Label228.Name = "Label228"
        Me.Label29.Name = "Label29"
        Me.Label209.Name = "Label209"
        Me.Label28.Name = "Label28"
        Me.lblBS.Name = "lblBS"
        Me.lblpl.Name = "lblpl"
        Me.Panel56.Name = "Panel56"
        Me.rdo94AYes.Name = "rdo94AYes"
        Me.rdo94ANo.Name = "rdo94ANo"
        Me.sprBalanceSheet.Name = "sprBalanceSheet"
        Me.txtBusinessIncome.Name = "txtBusinessIncome"
        Me.Label178.Name = "Label178"
        Me.txtPFFromSpecifiedBusiness.Name = "txtPFFromSpecifiedBusiness"
        Me.txtPFFromSpeculativeBusiness.Name = "txtPFFromSpeculativeBusiness"
        Me.txtPGFromBusiness.Name = "txtPGFromBusiness"
        Me.Label251.Name = "Label251"
        Me.Label250.Name = "Label250"
        Me.Label249.Name = "Label249"
        Me.Label142.Name = "Label142"
        Me.Label36.Name = "Label36"
        Me.txtSTGCAppRate.Name = "txtSTGCAppRate"
        Me.Label222.Name = "Label222"
        Me.Label37.Name = "Label37"
        Me.Label44.Name = "Label44"
        Me.Label45.Name = "Label45"
        Me.Label46.Name = "Label46"
        Me.Label47.Name = "Label47"
        Me.Label48.Name = "Label48"
        Me.Label49.Name = "Label49"
        Me.Label50.Name = "Label50"
        Me.txtHPIncome.Name = "txtHPIncome"
        Me.txtSTCG15Per.Name = "txtSTCG15Per"
        Me.txtSTCG30Per.Name = "txtSTCG30Per"
        Me.txtTotalSTCG.Name = "txtTotalSTCG"
        Me.txtLTCG15Per.Name = "txtLTCG15Per"
        Me.txtLTCG20Per.Name = "txtLTCG20Per"
        Me.txtLTCG.Name = "txtLTCG"
        Me.txtCGIncome.Name = "txtCGIncome"
        Me.Label52.Name = "Label52"
        Me.txtDeemedTot115JC.Name = "txtDeemedTot115JC"
        Me.txtDeduction10A.Name = "txtDeduction10A"
        Me.txtDeductionChapVIA.Name = "txtDeductionChapVIA"
        Me.txtDeductVIAII.Name = "txtDeductVIAII"
        Me.txtDeductVIAI.Name = "txtDeductVIAI"
        Me.Label248.Name = "Label248"
        Me.Label247.Name = "Label247"
        Me.Label246.Name = "Label246"
        Me.Label245.Name = "Label245"
        Me.txtLossesOfCrYear.Name = "txtLossesOfCrYear"
        Me.txtAggregateIncome.Name = "txtAggregateIncome"
        Me.Label34.Name = "Label34"
        Me.Label59.Name = "Label59"
        Me.txtAgriIncome.Name = "txtAgriIncome"
        Me.txtSchSITotalIncome.Name = "txtSchSITotalIncome"
        Me.txtBalanceTotalIncome.Name = "txtBalanceTotalIncome"
        Me.txtSplIncome.Name = "txtSplIncome"
        Me.Label51.Name = "Label51"
        Me.Label35.Name = "Label35"
        Me.Label38.Name = "Label38"
        Me.Label39.Name = "Label39"
        Me.Label40.Name = "Label40"
        Me.txtTotal.Name = "txtTotal"
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtBfLossesSetOff.Name = "txtBfLossesSetOff"
        Me.txtBalanceAftSetOff.Name = "txtBalanceAftSetOff"
        Me.txtLossesOfCurrentYear.Name = "txtLossesOfCurrentYear"
        Me.txtTotalOtherSourceIncome.Name = "txtTotalOtherSourceIncome"
        Me.txtRaceHorseIncome.Name = "txtRaceHorseIncome"
        Me.txtIncSplRate.Name = "txtIncSplRate"
        Me.Label41.Name = "Label41"
        Me.txtOtherIncome.Name = "txtOtherIncome"
        Me.Label42.Name = "Label42"
        Me.Label43.Name = "Label43"
        Me.Label53.Name = "Label53"
        Me.Label54.Name = "Label54"
        Me.Label55.Name = "Label55"
        Me.Label56.Name = "Label56"
        Me.Label57.Name = "Label57"
        Me.Label58.Name = "Label58"
        Me.Label60.Name = "Label60"
        Me.Label61.Name = "Label61"
        Me.TabPage3.Name = "TabPage3"
        Me.txtTaxPayable115JD.Name = "txtTaxPayable115JD"
        Me.Label21.Name = "Label21"
        Me.txtTaxPaid115JD.Name = "txtTaxPaid115JD"
        Me.Label90.Name = "Label90"
        Me.txtGrossTaxPayable.Name = "txtGrossTaxPayable"
        Me.Label91.Name = "Label91"
        Me.txtdeemedTax.Name = "txtdeemedTax"
        Me.Label92.Name = "Label92"
        Me.txtdeemedEducation.Name = "txtdeemedEducation"
        Me.Label93.Name = "Label93"
        Me.txtDeemedSurcharge.Name = "txtDeemedSurcharge"
        Me.txtdeemedIncome.Name = "txtdeemedIncome"
        Me.Label254.Name = "Label254"
        Me.Label94.Name = "Label94"
        Me.txtNormalRateTax.Name = "txtNormalRateTax"
        Me.Label95.Name = "Label95"
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.Label227.Name = "Label227"
        Me.Label107.Name = "Label107"
        Me.Label80.Name = "Label80"
        Me.Label110.Name = "Label110"
        Me.txtSplRateTax.Name = "txtSplRateTax"
        Me.txtRebate.Name = "txtRebate"
        Me.txtTaxPayableOnTotalIncome.Name = "txtTaxPayableOnTotalIncome"
        Me.txtEduCess.Name = "txtEduCess"
        Me.txtGrossTaxLiability.Name = "txtGrossTaxLiability"
        Me.Label274.Name = "Label274"
        Me.Label275.Name = "Label275"
        Me.Label276.Name = "Label276"
        Me.Label81.Name = "Label81"
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.Label162.Name = "Label162"
        Me.txtRefund.Name = "txtRefund"
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txtTotalTaxesPaid.Name = "txtTotalTaxesPaid"
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.Label82.Name = "Label82"
        Me.Label83.Name = "Label83"
        Me.Label84.Name = "Label84"
        Me.Label85.Name = "Label85"
        Me.Label86.Name = "Label86"
        Me.Label87.Name = "Label87"
        Me.Label97.Name = "Label97"
        Me.Label99.Name = "Label99"
        Me.Label104.Name = "Label104"
        Me.Label106.Name = "Label106"
        Me.txtAggregateLiability.Name = "txtAggregateLiability"
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.txtRelief90.Name = "txtRelief90"
        Me.txtInt234C.Name = "txtInt234C"
        Me.txtRelief91.Name = "txtRelief91"
        Me.txtInt234B.Name = "txtInt234B"
        Me.txtInt234A.Name = "txtInt234A"
        Me.txtTotalRelief.Name = "txtTotalRelief"
        Me.Label111.Name = "Label111"
        Me.Label89.Name = "Label89"
        Me.txtNetTaxLiability.Name = "txtNetTaxLiability"
        Me.Label100.Name = "Label100"
        Me.Label141.Name = "Label141"
        Me.Label272.Name = "Label272"
        Me.Label273.Name = "Label273"
        Me.txtCapacity.Name = "txtCapacity"
        Me.Label62.Name = "Label62"
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.Label63.Name = "Label63"
        Me.Label135.Name = "Label135"
        Me.txtTRPName.Name = "txtTRPName"
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.Label134.Name = "Label134"
        Me.Label133.Name = "Label133"
        Me.Label64.Name = "Label64"
        Me.Label102.Name = "Label102"
        Me.mskFormDate.Name = "mskFormDate"
        Me.txtFormPlace.Name = "txtFormPlace"
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFullName.Name = "txtFullName"
        Me.Label129.Name = "Label129"
        Me.Label131.Name = "Label131"
        Me.Label136.Name = "Label136"
        Me.Label205.Name = "Label205"
        Me.Label137.Name = "Label137"
        Me.Label138.Name = "Label138"
        Me.Label139.Name = "Label139"
        Me.Label206.Name = "Label206"
        Me.txtRentEalier25A.Name = "txtRentEalier25A"
        Me.txtArrearRent25B.Name = "txtArrearRent25B"
        Me.txtHPTotal.Name = "txtHPTotal"
        Me.Label179.Name = "Label179"
        Me.Label167.Name = "Label167"
        Me.Label168.Name = "Label168"
        Me.Label207.Name = "Label207"
        Me.txtTotalLTCG.Name = "txtTotalLTCG"
        Me.Label77.Name = "Label77"
        Me.Label66.Name = "Label66"
        Me.txtISchEITotal.Name = "txtISchEITotal"
        Me.txtOtherExemptIncome.Name = "txtOtherExemptIncome"
        Me.txtGrossAgri.Name = "txtGrossAgri"
        Me.txtLTCGExmptIncome.Name = "txtLTCGExmptIncome"
        Me.txtDividendExmptIncome.Name = "txtDividendExmptIncome"
        Me.txtInterestExmptIncome.Name = "txtInterestExmptIncome"
        Me.Label188.Name = "Label188"
        Me.Label75.Name = "Label75"
        Me.txtTotalTDS2.Name = "txtTotalTDS2"
        Me.txtTotalTDS3.Name = "txtTotalTDS3"
        Me.Label163.Name = "Label163"
        Me.pnlPLDetails4.Name = "pnlPLDetails4"
        Me.Panel148.Name = "Panel148"
        Me.Button144.Name = "Button144"
        Me.FpSpread148.Name = "FpSpread148"
        Me.btnPLDetails4.Name = "btnPLDetails4"
        Me.sprPLDetails4.Name = "sprPLDetails4"
        Me.Panel149.Name = "Panel149"
        Me.Button146.Name = "Button146"
        Me.FpSpread150.Name = "FpSpread150"
        Me.Panel150.Name = "Panel150"
        Me.Button147.Name = "Button147"
        Me.FpSpread151.Name = "FpSpread151"
        Me.Panel151.Name = "Panel151"
        Me.Button148.Name = "Button148"
        Me.FpSpread152.Name = "FpSpread152"
        Me.Panel152.Name = "Panel152"
        Me.Button149.Name = "Button149"
        Me.FpSpread153.Name = "FpSpread153"
        Me.pnlPLDetails3.Name = "pnlPLDetails3"
        Me.Panel154.Name = "Panel154"
        Me.Button150.Name = "Button150"
        Me.FpSpread154.Name = "FpSpread154"
        Me.btnPLDetails3.Name = "btnPLDetails3"
        Me.sprPLDetails3.Name = "sprPLDetails3"
        Me.Panel155.Name = "Panel155"
        Me.Button152.Name = "Button152"
        Me.FpSpread156.Name = "FpSpread156"
        Me.Panel156.Name = "Panel156"
        Me.Button153.Name = "Button153"
        Me.FpSpread157.Name = "FpSpread157"
        Me.Panel157.Name = "Panel157"
        Me.Button154.Name = "Button154"
        Me.FpSpread158.Name = "FpSpread158"
        Me.Panel158.Name = "Panel158"
        Me.Button155.Name = "Button155"
        Me.FpSpread159.Name = "FpSpread159"
        Me.pnlPLDetails2.Name = "pnlPLDetails2"
        Me.Panel160.Name = "Panel160"
        Me.Button156.Name = "Button156"
        Me.FpSpread160.Name = "FpSpread160"
        Me.btnPLDetails2.Name = "btnPLDetails2"
        Me.sprPLDetails2.Name = "sprPLDetails2"
        Me.Panel161.Name = "Panel161"
        Me.Button158.Name = "Button158"
        Me.FpSpread162.Name = "FpSpread162"
        Me.Panel162.Name = "Panel162"
        Me.Button159.Name = "Button159"
        Me.FpSpread163.Name = "FpSpread163"
        Me.Panel163.Name = "Panel163"
        Me.Button160.Name = "Button160"
        Me.FpSpread164.Name = "FpSpread164"
        Me.Panel164.Name = "Panel164"
        Me.Button161.Name = "Button161"
        Me.FpSpread165.Name = "FpSpread165"
        Me.pnlPLDetails1.Name = "pnlPLDetails1"
        Me.Panel166.Name = "Panel166"
        Me.Button162.Name = "Button162"
        Me.FpSpread166.Name = "FpSpread166"
        Me.btnPLDetails1.Name = "btnPLDetails1"
        Me.sprPLDetails1.Name = "sprPLDetails1"
        Me.Panel167.Name = "Panel167"
        Me.Button164.Name = "Button164"
        Me.FpSpread168.Name = "FpSpread168"
        Me.Panel168.Name = "Panel168"
        Me.Button165.Name = "Button165"
        Me.FpSpread169.Name = "FpSpread169"
        Me.Panel169.Name = "Panel169"
        Me.Button166.Name = "Button166"
        Me.FpSpread170.Name = "FpSpread170"
        Me.Panel170.Name = "Panel170"
        Me.Button167.Name = "Button167"
        Me.FpSpread171.Name = "FpSpread171"
        Me.txtOSLoss.Name = "txtOSLoss"
        Me.txtBPLoss.Name = "txtBPLoss"
        Me.txtHPLoss.Name = "txtHPLoss"
        Me.Label171.Name = "Label171"
        Me.sprPLAccount.Name = "sprPLAccount"
        Me.sprOI.Name = "sprOI"
        Me.sprFinishedProduct.Name = "sprFinishedProduct"
        Me.sprRawmaterial.Name = "sprRawmaterial"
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
        Me.pnlLTCG8.Name = "pnlLTCG8"
        Me.sprDeduct8.Name = "sprDeduct8"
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
        Me.sprDeduct9.Name = "sprDeduct9"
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
        Me.Label101.Name = "Label101"
        Me.txtNetAgriIncome.Name = "txtNetAgriIncome"
        Me.Label103.Name = "Label103"
        Me.txtUnabsorbedAgriIncome.Name = "txtUnabsorbedAgriIncome"
        Me.Label105.Name = "Label105"
        Me.txtExpenditureIncome.Name = "txtExpenditureIncome"
        Me.Label122.Name = "Label122"
        Me.Label290.Name = "Label290"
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
        Me.Label123.Name = "Label123"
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
        Me.sprLTCG.Name = "sprLTCG"
        Me.sprSetOffCY.Name = "sprSetOffCY"
        Me.sprCGDeduct.Name = "sprCGDeduct"
        Me.sprOSOther.Name = "sprOSOther"
        Me.sprSetoffBfLosses.Name = "sprSetoffBfLosses"
        Me.sprSch10AA.Name = "sprSch10AA"
        Me.sprSch10A.Name = "sprSch10A"
        Me.sprSchUD.Name = "sprSchUD"
        Me.sprBfCfLosses.Name = "sprBfCfLosses"
        Me.spr80GA.Name = "spr80GA"
        Me.spr80GD.Name = "spr80GD"
        Me.spr80GC.Name = "spr80GC"
        Me.spr80GB.Name = "spr80GB"
        Me.spr80ICIE.Name = "spr80ICIE"
        Me.sprSch80IB.Name = "sprSch80IB"
        Me.sprSch80IA.Name = "sprSch80IA"
        Me.sprSchAMTC.Name = "sprSchAMTC"
        Me.sprSCHAMT.Name = "sprSCHAMT"
        Me.sprTCS.Name = "sprTCS"
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.sprITR2SchdFSI.Name = "sprITR2SchdFSI"
        Me.sprITR2SchdTR.Name = "sprITR2SchdTR"
        Me.sprCurrYearSetoff.Name = "sprCurrYearSetoff"
        Me.Label140.Name = "Label140"
        Me.Label132.Name = "Label132"
        Me.Label128.Name = "Label128"
        Me.Label195.Name = "Label195"
        Me.Label208.Name = "Label208"
        Me.Label210.Name = "Label210"
        Me.cboFormType.Name = "cboFormType"
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.sprDeduction.Name = "sprDeduction"
        Me.Label211.Name = "Label211"
        Me.txtSITAXTotal.Name = "txtSITAXTotal"
        Me.txtSchdSITotal.Name = "txtSchdSITotal"
        Me.sprIncChargebleIT3.Name = "sprIncChargebleIT3"
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.cboFPI.Name = "cboFPI"
        Me.Label212.Name = "Label212"
        Me.txtSEBIRegNo.Name = "txtSEBIRegNo"
        Me.Label213.Name = "Label213"
        Me.Label214.Name = "Label214"
        Me.Label215.Name = "Label215"
        Me.sprSchBA.Name = "sprSchBA"
        Me.txtNoofBankAcc.Name = "txtNoofBankAcc"
        Me.txtBankName.Name = "txtBankName"
        Me.txtIFSC.Name = "txtIFSC"
        Me.Label216.Name = "Label216"
        Me.cboAccType.Name = "cboAccType"
        Me.Label217.Name = "Label217"
        Me.Label255.Name = "Label255"
        Me.Label256.Name = "Label256"
        Me.Label257.Name = "Label257"
        Me.txtBankAcNumber.Name = "txtBankAcNumber"
        Me.Label262.Name = "Label262"
        Me.Label258.Name = "Label258"
        Me.Label259.Name = "Label259"
        Me.Label260.Name = "Label260"
        Me.cboYNOutsideIndia.Name = "cboYNOutsideIndia"
        Me.Label261.Name = "Label261"
        Me.sprHouseProperty.Name = "sprHouseProperty"
        Me.btnTenantDetails.Name = "btnTenantDetails"
        Me.grbTenant.Name = "grbTenant"
        Me.sprTenantDetails.Name = "sprTenantDetails"
        Me.pnlSTCG4.Name = "pnlSTCG4"
        Me.sprSTCG4.Name = "sprSTCG4"
        Me.Panel2.Name = "Panel2"
        Me.Button92.Name = "Button92"
        Me.FpSpread97.Name = "FpSpread97"
        Me.btnSTCG4.Name = "btnSTCG4"
        Me.Panel55.Name = "Panel55"
        Me.Button98.Name = "Button98"
        Me.FpSpread98.Name = "FpSpread98"
        Me.Panel3.Name = "Panel3"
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
        Me.Label124.Name = "Label124"
        Me.Label278.Name = "Label278"
        Me.sprTDS26QB.Name = "sprTDS26QB"
        Me.txtTotalDeductionAllowable.Name = "txtTotalDeductionAllowable"
        Me.txtNoticeNo.Name = "txtNoticeNo"
        Me.btnNext.Name = "btnNext"
        Me.btnPrev.Name = "btnPrev"
        Me.sprErrorReport.Name = "sprErrorReport"
        Me.mnuOption.Name = "mnuOption"
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPrint.Name = "mnuPrint"
        Me.sprCGSetOffLOsses.Name = "sprCGSetOffLOsses"
        Me.TabPage19.Name = "TabPage19"
        Me.Label76.Name = "Label76"
        Me.ComboBox1.Name = "ComboBox1"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox2.Name = "TextBox2"
        Me.FpSpread2.Name = "FpSpread2"
        Me.TextBox3.Name = "TextBox3"
        Me.Label88.Name = "Label88"
        Me.ComboBox2.Name = "ComboBox2"
        Me.Label98.Name = "Label98"
        Me.ComboBox3.Name = "ComboBox3"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.Panel14.Name = "Panel14"
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton2.Name = "RadioButton2"
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox5.Name = "ComboBox5"
        Me.FpSpread4.Name = "FpSpread4"
        Me.Label112.Name = "Label112"
        Me.Label126.Name = "Label126"
        Me.Label127.Name = "Label127"
        Me.Label130.Name = "Label130"
        Me.Label164.Name = "Label164"
        Me.Label165.Name = "Label165"
        Me.FpSpread9.Name = "FpSpread9"
        Me.Label180.Name = "Label180"
        Me.Label186.Name = "Label186"
        Me.ComboBox6.Name = "ComboBox6"
        Me.Label187.Name = "Label187"
        Me.Label189.Name = "Label189"
        Me.FpSpread10.Name = "FpSpread10"
        Me.Label193.Name = "Label193"
        Me.ComboBox7.Name = "ComboBox7"
        Me.Label194.Name = "Label194"
        Me.ComboBox8.Name = "ComboBox8"
        Me.Label201.Name = "Label201"
        Me.TextBox4.Name = "TextBox4"
        Me.Label220.Name = "Label220"
        Me.Label223.Name = "Label223"
        Me.TextBox5.Name = "TextBox5"
        Me.ComboBox9.Name = "ComboBox9"
        Me.Label224.Name = "Label224"
        Me.TextBox6.Name = "TextBox6"
        Me.Label225.Name = "Label225"
        Me.Label226.Name = "Label226"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox3.Name = "MaskedTextBox3"
        Me.Label229.Name = "Label229"
        Me.Panel15.Name = "Panel15"
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton4.Name = "RadioButton4"
        Me.Label307.Name = "Label307"
        Me.ComboBox10.Name = "ComboBox10"
        Me.Label308.Name = "Label308"
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton6.Name = "RadioButton6"
        Me.Label309.Name = "Label309"
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox9.Name = "TextBox9"
        Me.Label310.Name = "Label310"
        Me.Label311.Name = "Label311"
        Me.Label312.Name = "Label312"
        Me.Label313.Name = "Label313"
        Me.Label314.Name = "Label314"
        Me.Label315.Name = "Label315"
        Me.Label316.Name = "Label316"
        Me.Label317.Name = "Label317"
        Me.Label318.Name = "Label318"
        Me.Label319.Name = "Label319"
        Me.ComboBox11.Name = "ComboBox11"
        Me.Label320.Name = "Label320"
        Me.TextBox10.Name = "TextBox10"
        Me.Label321.Name = "Label321"
        Me.MaskedTextBox4.Name = "MaskedTextBox4"
        Me.Label322.Name = "Label322"
        Me.ComboBox12.Name = "ComboBox12"
        Me.Label323.Name = "Label323"
        Me.ComboBox13.Name = "ComboBox13"
        Me.Label324.Name = "Label324"
        Me.MaskedTextBox5.Name = "MaskedTextBox5"
        Me.Label325.Name = "Label325"
        Me.TextBox11.Name = "TextBox11"
        Me.Label326.Name = "Label326"
        Me.ComboBox14.Name = "ComboBox14"
        Me.Label327.Name = "Label327"
        Me.TextBox12.Name = "TextBox12"
        Me.Label328.Name = "Label328"
        Me.Label329.Name = "Label329"
        Me.ComboBox15.Name = "ComboBox15"
        Me.TextBox13.Name = "TextBox13"
        Me.Label330.Name = "Label330"
        Me.Label331.Name = "Label331"
        Me.Label332.Name = "Label332"
        Me.Label333.Name = "Label333"
        Me.TextBox14.Name = "TextBox14"
        Me.Label334.Name = "Label334"
        Me.TextBox15.Name = "TextBox15"
        Me.Label335.Name = "Label335"
        Me.MaskedTextBox6.Name = "MaskedTextBox6"
        Me.TextBox16.Name = "TextBox16"
        Me.Label336.Name = "Label336"
        Me.Label337.Name = "Label337"
        Me.TextBox17.Name = "TextBox17"
        Me.Label338.Name = "Label338"
        Me.TextBox18.Name = "TextBox18"
        Me.Label339.Name = "Label339"
        Me.TextBox19.Name = "TextBox19"
        Me.Label340.Name = "Label340"
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox21.Name = "TextBox21"
        Me.Label341.Name = "Label341"
        Me.Label342.Name = "Label342"
        Me.ComboBox16.Name = "ComboBox16"
        Me.TextBox22.Name = "TextBox22"
        Me.Label343.Name = "Label343"
        Me.Label344.Name = "Label344"
        Me.TextBox23.Name = "TextBox23"
        Me.Label345.Name = "Label345"
        Me.Label346.Name = "Label346"
        Me.TextBox24.Name = "TextBox24"
        Me.Label347.Name = "Label347"
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox27.Name = "TextBox27"
        Me.Label348.Name = "Label348"
        Me.txtAuditorName.Name = "txtAuditorName"
        Me.cboAccountant.Name = "cboAccountant"
        Me.Label33.Name = "Label33"
        Me.Label252.Name = "Label252"
        Me.sprAuditSec.Name = "sprAuditSec"
        Me.Label288.Name = "Label288"
        Me.cbo92E.Name = "cbo92E"
        Me.Label291.Name = "Label291"
        Me.cboSec44AAYesNo.Name = "cboSec44AAYesNo"
        Me.Label292.Name = "Label292"
        Me.txtAuditorMembershipNo.Name = "txtAuditorMembershipNo"
        Me.Label293.Name = "Label293"
        Me.Label294.Name = "Label294"
        Me.txtAuditorNameProprietorshipFirm.Name = "txtAuditorNameProprietorshipFirm"
        Me.cboSec44ABabYesNo.Name = "cboSec44ABabYesNo"
        Me.Label295.Name = "Label295"
        Me.mskAuditorPAN.Name = "mskAuditorPAN"
        Me.Label296.Name = "Label296"
        Me.Label297.Name = "Label297"
        Me.mskDateofAuditReport1.Name = "mskDateofAuditReport1"
        Me.mskFurnishingDate.Name = "mskFurnishingDate"
        Me.Label298.Name = "Label298"
        Me.Label72.Name = "Label72"
        Me.txtTotalRenumeration.Name = "txtTotalRenumeration"
        Me.sprManagingCompany.Name = "sprManagingCompany"
        Me.cboIncFrmMemberOfAop.Name = "cboIncFrmMemberOfAop"
        Me.mskShareAOP.Name = "mskShareAOP"
        Me.cboForeignCompany.Name = "cboForeignCompany"
        Me.cboMemberChange.Name = "cboMemberChange"
        Me.sprMemberInfo.Name = "sprMemberInfo"
        Me.Label299.Name = "Label299"
        Me.Label300.Name = "Label300"
        Me.Label301.Name = "Label301"
        Me.Label302.Name = "Label302"
        Me.Label303.Name = "Label303"
        Me.Label304.Name = "Label304"
        Me.sprBusinessActivity.Name = "sprBusinessActivity"
        Me.Label305.Name = "Label305"
        Me.Label306.Name = "Label306"
        Me.Label349.Name = "Label349"
        Me.PicDSC.Name = "PicDSC"
        Me.lblDSCUseManual.Name = "lblDSCUseManual"
        Me.Label351.Name = "Label351"
        Me.Label352.Name = "Label352"
        Me.txtSchICDSTotal.Name = "txtSchICDSTotal"
        Me.Label353.Name = "Label353"
        Me.sprSchICDS.Name = "sprSchICDS"
        Me.Label71.Name = "Label71"
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.sprPTI.Name = "sprPTI"
        Me.Label177.Name = "Label177"
        Me.Label287.Name = "Label287"
        Me.Label286.Name = "Label286"
        Me.Label279.Name = "Label279"
        Me.Label289.Name = "Label289"
        Me.Label285.Name = "Label285"
        Me.Label282.Name = "Label282"
        Me.Label281.Name = "Label281"
        Me.Label280.Name = "Label280"
        Me.Label283.Name = "Label283"
        Me.Label284.Name = "Label284"
        Me.Label350.Name = "Label350"
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.lblChrome.Name = "lblChrome"
        Me.Label354.Name = "Label354"
        Me.cboSubStatus.Name = "cboSubStatus"
        Me.mnuInsertRow.Text = "mnuInsertRow"
        Me.mnuOption.Items.Add(Me.mnuInsertRow)
        Me.mnuDeleteRow.Text = "mnuDeleteRow"
        Me.mnuOption.Items.Add(Me.mnuDeleteRow)
        Me.mnuPreview.Text = "mnuPreview"
        Me.mnuOption.Items.Add(Me.mnuPreview)
        Me.mnuPrint.Text = "mnuPrint"
        Me.mnuOption.Items.Add(Me.mnuPrint)
        Me.picValidateXML.SetBounds(4, 2, 32, 32)
        Me.picValidateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.picValidateXML)
        Me.PicPrint.SetBounds(40, 2, 32, 32)
        Me.PicPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicPrint)
        Me.PicFillFrmComputation.SetBounds(76, 2, 32, 32)
        Me.PicFillFrmComputation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicFillFrmComputation)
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
        Me.PicNonEReturnAckno.SetBounds(328, 2, 32, 32)
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicNonEReturnAckno)
        Me.PicDSC.SetBounds(364, 2, 32, 32)
        Me.PicDSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicDSC)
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
        Me.Controls.Add(Me.TabControl1)
        Me.Panel1.SetBounds(4, 4, 200, 40)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.txtAY.SetBounds(208, 4, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAY)
        Me.Label2.SetBounds(332, 4, 150, 20)
        Me.Label2.Text = "Label2"
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.Label155.SetBounds(486, 4, 150, 20)
        Me.Label155.Text = "Label155"
        Me.TabPage1.Controls.Add(Me.Label155)
        Me.lblFillFrom.SetBounds(640, 4, 150, 20)
        Me.lblFillFrom.Text = "lblFillFrom"
        Me.TabPage1.Controls.Add(Me.lblFillFrom)
        Me.Label237.SetBounds(794, 4, 150, 20)
        Me.Label237.Text = "Label237"
        Me.TabPage1.Controls.Add(Me.Label237)
        Me.Label244.SetBounds(948, 4, 150, 20)
        Me.Label244.Text = "Label244"
        Me.TabPage1.Controls.Add(Me.Label244)
        Me.Label243.SetBounds(4, 48, 150, 20)
        Me.Label243.Text = "Label243"
        Me.TabPage1.Controls.Add(Me.Label243)
        Me.Label242.SetBounds(158, 48, 150, 20)
        Me.Label242.Text = "Label242"
        Me.TabPage1.Controls.Add(Me.Label242)
        Me.Label241.SetBounds(312, 48, 150, 20)
        Me.Label241.Text = "Label241"
        Me.TabPage1.Controls.Add(Me.Label241)
        Me.Label239.SetBounds(466, 48, 150, 20)
        Me.Label239.Text = "Label239"
        Me.TabPage1.Controls.Add(Me.Label239)
        Me.txTownedPropertyValue.SetBounds(620, 48, 120, 20)
        Me.TabPage1.Controls.Add(Me.txTownedPropertyValue)
        Me.Label65.SetBounds(744, 48, 150, 20)
        Me.Label65.Text = "Label65"
        Me.TabPage1.Controls.Add(Me.Label65)
        Me.cmdDetailsOfCoOwner.SetBounds(898, 48, 110, 24)
        Me.cmdDetailsOfCoOwner.Text = "cmdDetailsOfCoOwner"
        Me.TabPage1.Controls.Add(Me.cmdDetailsOfCoOwner)
        Me.txtTotalInterestPayable.SetBounds(1012, 48, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalInterestPayable)
        Me.txtTotalAnnualLetableValue.SetBounds(4, 76, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalAnnualLetableValue)
        Me.txtTotal30Perct.SetBounds(128, 76, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotal30Perct)
        Me.txtRentUnrealised.SetBounds(252, 76, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtRentUnrealised)
        Me.txtTotalBalance.SetBounds(376, 76, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalBalance)
        Me.txtTaxesPaidToLA.SetBounds(500, 76, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTaxesPaidToLA)
        Me.txtTotalHousePropIncome.SetBounds(624, 76, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalHousePropIncome)
        Me.txtTotalBPlusC.SetBounds(748, 76, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalBPlusC)
        Me.txtTotalHPIncome.SetBounds(872, 76, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalHPIncome)
        Me.txtNetTotalFromBP.SetBounds(996, 76, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtNetTotalFromBP)
        Me.Label270.SetBounds(4, 100, 150, 20)
        Me.Label270.Text = "Label270"
        Me.TabPage1.Controls.Add(Me.Label270)
        Me.Label271.SetBounds(158, 100, 150, 20)
        Me.Label271.Text = "Label271"
        Me.TabPage1.Controls.Add(Me.Label271)
        Me.Label170.SetBounds(312, 100, 150, 20)
        Me.Label170.Text = "Label170"
        Me.TabPage1.Controls.Add(Me.Label170)
        Me.Label169.SetBounds(466, 100, 150, 20)
        Me.Label169.Text = "Label169"
        Me.TabPage1.Controls.Add(Me.Label169)
        Me.txtTotalCGSTCG.SetBounds(620, 100, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalCGSTCG)
        Me.Label108.SetBounds(744, 100, 150, 20)
        Me.Label108.Text = "Label108"
        Me.TabPage1.Controls.Add(Me.Label108)
        Me.txtTotalCG.SetBounds(898, 100, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalCG)
        Me.Label96.SetBounds(4, 124, 150, 20)
        Me.Label96.Text = "Label96"
        Me.TabPage1.Controls.Add(Me.Label96)
        Me.Label79.SetBounds(158, 124, 150, 20)
        Me.Label79.Text = "Label79"
        Me.TabPage1.Controls.Add(Me.Label79)
        Me.txtDeductPAN.SetBounds(312, 124, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtDeductPAN)
        Me.txtTotalDeductClaim.SetBounds(436, 124, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalDeductClaim)
        Me.Label143.SetBounds(560, 124, 150, 20)
        Me.Label143.Text = "Label143"
        Me.TabPage1.Controls.Add(Me.Label143)
        Me.Label78.SetBounds(714, 124, 150, 20)
        Me.Label78.Text = "Label78"
        Me.TabPage1.Controls.Add(Me.Label78)
        Me.txtOtherSourceIncome.SetBounds(868, 124, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtOtherSourceIncome)
        Me.txtBalanceOtherSources.SetBounds(992, 124, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtBalanceOtherSources)
        Me.txtBalanceRaceHorseIncome.SetBounds(4, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtBalanceRaceHorseIncome)
        Me.Label67.SetBounds(128, 4, 150, 20)
        Me.Label67.Text = "Label67"
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.txtDeductionSec57RaceHorse.SetBounds(282, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtDeductionSec57RaceHorse)
        Me.txtIncChrgAtSpecialRate.SetBounds(406, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtIncChrgAtSpecialRate)
        Me.txtReceiptRaceHorse.SetBounds(530, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtReceiptRaceHorse)
        Me.txtOtherIncomeOthSource.SetBounds(654, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtOtherIncomeOthSource)
        Me.Label161.SetBounds(778, 4, 150, 20)
        Me.Label161.Text = "Label161"
        Me.TabPage2.Controls.Add(Me.Label161)
        Me.txtOthIncomeUndXIIA.SetBounds(932, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtOthIncomeUndXIIA)
        Me.Label160.SetBounds(4, 28, 150, 20)
        Me.Label160.Text = "Label160"
        Me.TabPage2.Controls.Add(Me.Label160)
        Me.Label144.SetBounds(158, 28, 150, 20)
        Me.Label144.Text = "Label144"
        Me.TabPage2.Controls.Add(Me.Label144)
        Me.Label159.SetBounds(312, 28, 150, 20)
        Me.Label159.Text = "Label159"
        Me.TabPage2.Controls.Add(Me.Label159)
        Me.txtWinningFromLotteries.SetBounds(466, 28, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtWinningFromLotteries)
        Me.Label158.SetBounds(590, 28, 150, 20)
        Me.Label158.Text = "Label158"
        Me.TabPage2.Controls.Add(Me.Label158)
        Me.Label236.SetBounds(744, 28, 150, 20)
        Me.Label236.Text = "Label236"
        Me.TabPage2.Controls.Add(Me.Label236)
        Me.Label157.SetBounds(898, 28, 150, 20)
        Me.Label157.Text = "Label157"
        Me.TabPage2.Controls.Add(Me.Label157)
        Me.txtDividendsIncome.SetBounds(4, 52, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtDividendsIncome)
        Me.Label156.SetBounds(128, 52, 150, 20)
        Me.Label156.Text = "Label156"
        Me.TabPage2.Controls.Add(Me.Label156)
        Me.Label235.SetBounds(282, 52, 150, 20)
        Me.Label235.Text = "Label235"
        Me.TabPage2.Controls.Add(Me.Label235)
        Me.Label145.SetBounds(436, 52, 150, 20)
        Me.Label145.Text = "Label145"
        Me.TabPage2.Controls.Add(Me.Label145)
        Me.Label234.SetBounds(590, 52, 150, 20)
        Me.Label234.Text = "Label234"
        Me.TabPage2.Controls.Add(Me.Label234)
        Me.Label233.SetBounds(744, 52, 150, 20)
        Me.Label233.Text = "Label233"
        Me.TabPage2.Controls.Add(Me.Label233)
        Me.Label232.SetBounds(898, 52, 150, 20)
        Me.Label232.Text = "Label232"
        Me.TabPage2.Controls.Add(Me.Label232)
        Me.txtInterestIncome.SetBounds(4, 76, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtInterestIncome)
        Me.txtRentalIncome.SetBounds(128, 76, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtRentalIncome)
        Me.txtOtherGrossIncome.SetBounds(252, 76, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtOtherGrossIncome)
        Me.Label175.SetBounds(376, 76, 150, 20)
        Me.Label175.Text = "Label175"
        Me.TabPage2.Controls.Add(Me.Label175)
        Me.Label150.SetBounds(530, 76, 150, 20)
        Me.Label150.Text = "Label150"
        Me.TabPage2.Controls.Add(Me.Label150)
        Me.txtIncomeFrmOthSrc.SetBounds(684, 76, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtIncomeFrmOthSrc)
        Me.txtTotalOtherSourcesIncome.SetBounds(808, 76, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalOtherSourcesIncome)
        Me.txtTotalSec57.SetBounds(932, 76, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalSec57)
        Me.txtDepreciationSec57.SetBounds(4, 100, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtDepreciationSec57)
        Me.txtExpensesSec57.SetBounds(128, 100, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtExpensesSec57)
        Me.Label148.SetBounds(252, 100, 150, 20)
        Me.Label148.Text = "Label148"
        Me.TabPage2.Controls.Add(Me.Label148)
        Me.Label149.SetBounds(406, 100, 150, 20)
        Me.Label149.Text = "Label149"
        Me.TabPage2.Controls.Add(Me.Label149)
        Me.Label153.SetBounds(560, 100, 150, 20)
        Me.Label153.Text = "Label153"
        Me.TabPage2.Controls.Add(Me.Label153)
        Me.Label154.SetBounds(714, 100, 150, 20)
        Me.Label154.Text = "Label154"
        Me.TabPage2.Controls.Add(Me.Label154)
        Me.Label152.SetBounds(868, 100, 150, 20)
        Me.Label152.Text = "Label152"
        Me.TabPage2.Controls.Add(Me.Label152)
        Me.Label151.SetBounds(4, 124, 150, 20)
        Me.Label151.Text = "Label151"
        Me.TabPage2.Controls.Add(Me.Label151)
        Me.Label147.SetBounds(158, 124, 150, 20)
        Me.Label147.Text = "Label147"
        Me.TabPage2.Controls.Add(Me.Label147)
        Me.Label146.SetBounds(312, 124, 150, 20)
        Me.Label146.Text = "Label146"
        Me.TabPage2.Controls.Add(Me.Label146)
        Me.Label68.SetBounds(466, 124, 150, 20)
        Me.Label68.Text = "Label68"
        Me.TabPage2.Controls.Add(Me.Label68)
        Me.Label69.SetBounds(620, 124, 150, 20)
        Me.Label69.Text = "Label69"
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.txtUD5.SetBounds(774, 124, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtUD5)
        Me.txtUD6.SetBounds(898, 124, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtUD6)
        Me.txtUD4.SetBounds(1022, 124, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtUD4)
        Me.txtUD3.SetBounds(4, 148, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtUD3)
        Me.txtUD2.SetBounds(128, 148, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtUD2)
        Me.txtUD1.SetBounds(252, 148, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtUD1)
        Me.Label174.SetBounds(376, 148, 150, 20)
        Me.Label174.Text = "Label174"
        Me.TabPage2.Controls.Add(Me.Label174)
        Me.txtTotal10AA.SetBounds(530, 148, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotal10AA)
        Me.Label269.SetBounds(654, 148, 150, 20)
        Me.Label269.Text = "Label269"
        Me.TabPage2.Controls.Add(Me.Label269)
        Me.txtTotal10A.SetBounds(808, 148, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotal10A)
        Me.Label268.SetBounds(932, 148, 150, 20)
        Me.Label268.Text = "Label268"
        Me.TabPage2.Controls.Add(Me.Label268)
        Me.Label267.SetBounds(4, 172, 150, 20)
        Me.Label267.Text = "Label267"
        Me.TabPage2.Controls.Add(Me.Label267)
        Me.Label266.SetBounds(158, 172, 150, 20)
        Me.Label266.Text = "Label266"
        Me.TabPage2.Controls.Add(Me.Label266)
        Me.Label173.SetBounds(312, 172, 150, 20)
        Me.Label173.Text = "Label173"
        Me.TabPage2.Controls.Add(Me.Label173)
        Me.Label265.SetBounds(466, 172, 150, 20)
        Me.Label265.Text = "Label265"
        Me.TabPage2.Controls.Add(Me.Label265)
        Me.txtTotalElgDonation.SetBounds(620, 172, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalElgDonation)
        Me.Label70.SetBounds(744, 172, 150, 20)
        Me.Label70.Text = "Label70"
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.txtElgAmtTotal80GD.SetBounds(898, 172, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtElgAmtTotal80GD)
        Me.txtElgAmtTotal80GA.SetBounds(1022, 172, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtElgAmtTotal80GA)
        Me.txtElgAmtTotal80GC.SetBounds(4, 196, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtElgAmtTotal80GC)
        Me.txtTotalDonations.SetBounds(4, 148, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalDonations)
        Me.txtElgAmtTotal80GB.SetBounds(128, 148, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtElgAmtTotal80GB)
        Me.txtTotal80GD.SetBounds(252, 148, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotal80GD)
        Me.txtTotal80GC.SetBounds(376, 148, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotal80GC)
        Me.Label181.SetBounds(500, 148, 150, 20)
        Me.Label181.Text = "Label181"
        Me.TabPage1.Controls.Add(Me.Label181)
        Me.txtTotal80GA.SetBounds(654, 148, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotal80GA)
        Me.Label185.SetBounds(778, 148, 150, 20)
        Me.Label185.Text = "Label185"
        Me.TabPage1.Controls.Add(Me.Label185)
        Me.Label184.SetBounds(932, 148, 150, 20)
        Me.Label184.Text = "Label184"
        Me.TabPage1.Controls.Add(Me.Label184)
        Me.txtTotal80GB.SetBounds(4, 172, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotal80GB)
        Me.Label183.SetBounds(128, 172, 150, 20)
        Me.Label183.Text = "Label183"
        Me.TabPage1.Controls.Add(Me.Label183)
        Me.Label182.SetBounds(282, 172, 150, 20)
        Me.Label182.Text = "Label182"
        Me.TabPage1.Controls.Add(Me.Label182)
        Me.Label264.SetBounds(436, 172, 150, 20)
        Me.Label264.Text = "Label264"
        Me.TabPage1.Controls.Add(Me.Label264)
        Me.Label263.SetBounds(590, 172, 150, 20)
        Me.Label263.Text = "Label263"
        Me.TabPage1.Controls.Add(Me.Label263)
        Me.Label202.SetBounds(744, 172, 150, 20)
        Me.Label202.Text = "Label202"
        Me.TabPage1.Controls.Add(Me.Label202)
        Me.Label176.SetBounds(898, 172, 150, 20)
        Me.Label176.Text = "Label176"
        Me.TabPage1.Controls.Add(Me.Label176)
        Me.Label199.SetBounds(4, 196, 150, 20)
        Me.Label199.Text = "Label199"
        Me.TabPage1.Controls.Add(Me.Label199)
        Me.Label197.SetBounds(158, 196, 150, 20)
        Me.Label197.Text = "Label197"
        Me.TabPage1.Controls.Add(Me.Label197)
        Me.Label73.SetBounds(312, 196, 150, 20)
        Me.Label73.Text = "Label73"
        Me.TabPage1.Controls.Add(Me.Label73)
        Me.Label277.SetBounds(466, 196, 150, 20)
        Me.Label277.Text = "Label277"
        Me.TabPage1.Controls.Add(Me.Label277)
        Me.txtTotalTCS.SetBounds(620, 196, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalTCS)
        Me.Label172.SetBounds(744, 196, 150, 20)
        Me.Label172.Text = "Label172"
        Me.TabPage1.Controls.Add(Me.Label172)
        Me.txtTotalAdvanceTax.SetBounds(898, 196, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalAdvanceTax)
        Me.Label109.SetBounds(4, 220, 150, 20)
        Me.Label109.Text = "Label109"
        Me.TabPage1.Controls.Add(Me.Label109)
        Me.Label196.SetBounds(158, 220, 150, 20)
        Me.Label196.Text = "Label196"
        Me.TabPage1.Controls.Add(Me.Label196)
        Me.Label74.SetBounds(312, 220, 150, 20)
        Me.Label74.Text = "Label74"
        Me.TabPage1.Controls.Add(Me.Label74)
        Me.cboTR.SetBounds(466, 220, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboTR)
        Me.Label115.SetBounds(620, 220, 150, 20)
        Me.Label115.Text = "Label115"
        Me.TabPage1.Controls.Add(Me.Label115)
        Me.Label219.SetBounds(774, 220, 150, 20)
        Me.Label219.Text = "Label219"
        Me.TabPage1.Controls.Add(Me.Label219)
        Me.txtTotalTaxRefund.SetBounds(928, 220, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxRefund)
        Me.Label221.SetBounds(4, 245, 150, 20)
        Me.Label221.Text = "Label221"
        Me.TabPage1.Controls.Add(Me.Label221)
        Me.txtTaxReliefAY.SetBounds(158, 245, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTaxReliefAY)
        Me.Label218.SetBounds(282, 245, 150, 20)
        Me.Label218.Text = "Label218"
        Me.TabPage1.Controls.Add(Me.Label218)
        Me.txtTxReliefUS90A.SetBounds(436, 245, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTxReliefUS90A)
        Me.txtTotTaxOnFSI.SetBounds(560, 245, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotTaxOnFSI)
        Me.Label114.SetBounds(684, 245, 150, 20)
        Me.Label114.Text = "Label114"
        Me.TabPage1.Controls.Add(Me.Label114)
        Me.txtTotIncDTANotAppl.SetBounds(838, 245, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotIncDTANotAppl)
        Me.Label3.SetBounds(962, 245, 150, 20)
        Me.Label3.Text = "Label3"
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.txtTotIncDTAAppl.SetBounds(4, 269, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotIncDTAAppl)
        Me.Label200.SetBounds(128, 269, 150, 20)
        Me.Label200.Text = "Label200"
        Me.TabPage1.Controls.Add(Me.Label200)
        Me.Label198.SetBounds(282, 269, 150, 20)
        Me.Label198.Text = "Label198"
        Me.TabPage1.Controls.Add(Me.Label198)
        Me.Label113.SetBounds(436, 269, 150, 20)
        Me.Label113.Text = "Label113"
        Me.TabPage1.Controls.Add(Me.Label113)
        Me.Label125.SetBounds(590, 269, 150, 20)
        Me.Label125.Text = "Label125"
        Me.TabPage1.Controls.Add(Me.Label125)
        Me.cboStatus.SetBounds(744, 269, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboStatus)
        Me.Label6.SetBounds(898, 269, 150, 20)
        Me.Label6.Text = "Label6"
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.txtLLPIN.SetBounds(4, 294, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtLLPIN)
        Me.Label1.SetBounds(128, 294, 150, 20)
        Me.Label1.Text = "Label1"
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.mskNoticeDate.SetBounds(282, 294, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskNoticeDate)
        Me.Label203.SetBounds(406, 294, 150, 20)
        Me.Label203.Text = "Label203"
        Me.TabPage1.Controls.Add(Me.Label203)
        Me.cboReturnCode.SetBounds(560, 294, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboReturnCode)
        Me.Label166.SetBounds(714, 294, 150, 20)
        Me.Label166.Text = "Label166"
        Me.TabPage1.Controls.Add(Me.Label166)
        Me.cboResStatus.SetBounds(868, 294, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboResStatus)
        Me.Label27.SetBounds(4, 319, 150, 20)
        Me.Label27.Text = "Label27"
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.mskRetDate.SetBounds(158, 319, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskRetDate)
        Me.Label26.SetBounds(282, 319, 150, 20)
        Me.Label26.Text = "Label26"
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.txtReceiptNo.SetBounds(436, 319, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReceiptNo)
        Me.Label25.SetBounds(560, 319, 150, 20)
        Me.Label25.Text = "Label25"
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.cboReturnType.SetBounds(714, 319, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboReturnType)
        Me.Label24.SetBounds(868, 319, 150, 20)
        Me.Label24.Text = "Label24"
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.txtAssDesignation.SetBounds(1022, 319, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAssDesignation)
        Me.Label23.SetBounds(4, 344, 150, 20)
        Me.Label23.Text = "Label23"
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.Label22.SetBounds(158, 344, 150, 20)
        Me.Label22.Text = "Label22"
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.cboCountry.SetBounds(312, 344, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboCountry)
        Me.txtEmail2.SetBounds(466, 344, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtEmail2)
        Me.Label192.SetBounds(590, 344, 150, 20)
        Me.Label192.Text = "Label192"
        Me.TabPage1.Controls.Add(Me.Label192)
        Me.Label191.SetBounds(744, 344, 150, 20)
        Me.Label191.Text = "Label191"
        Me.TabPage1.Controls.Add(Me.Label191)
        Me.Label190.SetBounds(898, 344, 150, 20)
        Me.Label190.Text = "Label190"
        Me.TabPage1.Controls.Add(Me.Label190)
        Me.Label4.SetBounds(4, 369, 150, 20)
        Me.Label4.Text = "Label4"
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.txtOrgName.SetBounds(158, 369, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtOrgName)
        Me.Label5.SetBounds(282, 369, 150, 20)
        Me.Label5.Text = "Label5"
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.txtMobileNo2.SetBounds(436, 369, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMobileNo2)
        Me.Label7.SetBounds(560, 369, 150, 20)
        Me.Label7.Text = "Label7"
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.mskDOB.SetBounds(714, 369, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskDOB)
        Me.txtOldName.SetBounds(838, 369, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtOldName)
        Me.Label8.SetBounds(962, 369, 150, 20)
        Me.Label8.Text = "Label8"
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.Label9.SetBounds(4, 393, 150, 20)
        Me.Label9.Text = "Label9"
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.txtPAN.SetBounds(158, 393, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.Label10.SetBounds(282, 393, 150, 20)
        Me.Label10.Text = "Label10"
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.txtAddress1.SetBounds(128, 196, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAddress1)
        Me.Label11.SetBounds(252, 196, 150, 20)
        Me.Label11.Text = "Label11"
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.txtAddress2.SetBounds(406, 196, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAddress2)
        Me.Label12.SetBounds(436, 393, 150, 20)
        Me.Label12.Text = "Label12"
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.txtAddress3.SetBounds(590, 393, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress3)
        Me.txtAddress4.SetBounds(714, 393, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress4)
        Me.Label13.SetBounds(838, 393, 150, 20)
        Me.Label13.Text = "Label13"
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.Label14.SetBounds(992, 393, 150, 20)
        Me.Label14.Text = "Label14"
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.cboState.SetBounds(4, 417, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboState)
        Me.txtCity.SetBounds(158, 417, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.Label15.SetBounds(282, 417, 150, 20)
        Me.Label15.Text = "Label15"
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.Label16.SetBounds(436, 417, 150, 20)
        Me.Label16.Text = "Label16"
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.txtPIN.SetBounds(590, 417, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPIN)
        Me.Label17.SetBounds(714, 417, 150, 20)
        Me.Label17.Text = "Label17"
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.Label18.SetBounds(868, 417, 150, 20)
        Me.Label18.Text = "Label18"
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.txtEmail1.SetBounds(1022, 417, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtEmail1)
        Me.Label20.SetBounds(4, 442, 150, 20)
        Me.Label20.Text = "Label20"
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.txtSTDCode.SetBounds(158, 442, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtSTDCode)
        Me.txtMobileNo1.SetBounds(282, 442, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMobileNo1)
        Me.txtPhoneNo.SetBounds(406, 442, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPhoneNo)
        Me.Label19.SetBounds(530, 442, 150, 20)
        Me.Label19.Text = "Label19"
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.Panel54.SetBounds(684, 442, 200, 40)
        Me.TabPage1.Controls.Add(Me.Panel54)
        Me.rdoPEIndiaNo.SetBounds(888, 442, 150, 20)
        Me.rdoPEIndiaNo.Text = "rdoPEIndiaNo"
        Me.TabPage1.Controls.Add(Me.rdoPEIndiaNo)
        Me.rdoPEIndiaYes.SetBounds(4, 486, 150, 20)
        Me.rdoPEIndiaYes.Text = "rdoPEIndiaYes"
        Me.TabPage1.Controls.Add(Me.rdoPEIndiaYes)
        Me.Label204.SetBounds(158, 486, 150, 20)
        Me.Label204.Text = "Label204"
        Me.TabPage1.Controls.Add(Me.Label204)
        Me.cboReturnStatus.SetBounds(312, 486, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboReturnStatus)
        Me.Label253.SetBounds(466, 486, 150, 20)
        Me.Label253.Text = "Label253"
        Me.TabPage1.Controls.Add(Me.Label253)
        Me.rdoNo.SetBounds(620, 486, 150, 20)
        Me.rdoNo.Text = "rdoNo"
        Me.TabPage1.Controls.Add(Me.rdoNo)
        Me.rdoYes.SetBounds(774, 486, 150, 20)
        Me.rdoYes.Text = "rdoYes"
        Me.TabPage1.Controls.Add(Me.rdoYes)
        Me.Label231.SetBounds(928, 486, 150, 20)
        Me.Label231.Text = "Label231"
        Me.TabPage1.Controls.Add(Me.Label231)
        Me.mskReprPAN.SetBounds(4, 511, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskReprPAN)
        Me.txtReprAddress.SetBounds(128, 511, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReprAddress)
        Me.txtReprName.SetBounds(252, 511, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReprName)
        Me.Label240.SetBounds(376, 511, 150, 20)
        Me.Label240.Text = "Label240"
        Me.TabPage1.Controls.Add(Me.Label240)
        Me.Label32.SetBounds(530, 511, 150, 20)
        Me.Label32.Text = "Label32"
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.Label238.SetBounds(684, 511, 150, 20)
        Me.Label238.Text = "Label238"
        Me.TabPage1.Controls.Add(Me.Label238)
        Me.Label31.SetBounds(838, 511, 150, 20)
        Me.Label31.Text = "Label31"
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.Label230.SetBounds(992, 511, 150, 20)
        Me.Label230.Text = "Label230"
        Me.TabPage1.Controls.Add(Me.Label230)
        Me.Label30.SetBounds(4, 535, 150, 20)
        Me.Label30.Text = "Label30"
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.Label228.SetBounds(158, 535, 150, 20)
        Me.Label228.Text = "Label228"
        Me.TabPage1.Controls.Add(Me.Label228)
        Me.Label29.SetBounds(312, 535, 150, 20)
        Me.Label29.Text = "Label29"
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.Label209.SetBounds(466, 535, 150, 20)
        Me.Label209.Text = "Label209"
        Me.TabPage1.Controls.Add(Me.Label209)
        Me.Label28.SetBounds(4, 4, 150, 20)
        Me.Label28.Text = "Label28"
        Me.TabPage7.Controls.Add(Me.Label28)
        Me.lblBS.SetBounds(158, 4, 150, 20)
        Me.lblBS.Text = "lblBS"
        Me.TabPage7.Controls.Add(Me.lblBS)
        Me.lblpl.SetBounds(312, 4, 150, 20)
        Me.lblpl.Text = "lblpl"
        Me.TabPage7.Controls.Add(Me.lblpl)
        Me.Panel56.SetBounds(466, 4, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel56)
        Me.rdo94AYes.SetBounds(670, 4, 150, 20)
        Me.rdo94AYes.Text = "rdo94AYes"
        Me.TabPage7.Controls.Add(Me.rdo94AYes)
        Me.rdo94ANo.SetBounds(824, 4, 150, 20)
        Me.rdo94ANo.Text = "rdo94ANo"
        Me.TabPage7.Controls.Add(Me.rdo94ANo)
        Me.sprBalanceSheet.SetBounds(4, 48, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprBalanceSheet)
        Me.txtBusinessIncome.SetBounds(4, 232, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtBusinessIncome)
        Me.Label178.SetBounds(128, 232, 150, 20)
        Me.Label178.Text = "Label178"
        Me.TabPage7.Controls.Add(Me.Label178)
        Me.txtPFFromSpecifiedBusiness.SetBounds(282, 232, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtPFFromSpecifiedBusiness)
        Me.txtPFFromSpeculativeBusiness.SetBounds(406, 232, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtPFFromSpeculativeBusiness)
        Me.txtPGFromBusiness.SetBounds(530, 232, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtPGFromBusiness)
        Me.Label251.SetBounds(654, 232, 150, 20)
        Me.Label251.Text = "Label251"
        Me.TabPage7.Controls.Add(Me.Label251)
        Me.Label250.SetBounds(808, 232, 150, 20)
        Me.Label250.Text = "Label250"
        Me.TabPage7.Controls.Add(Me.Label250)
        Me.Label249.SetBounds(962, 232, 150, 20)
        Me.Label249.Text = "Label249"
        Me.TabPage7.Controls.Add(Me.Label249)
        Me.Label142.SetBounds(4, 256, 150, 20)
        Me.Label142.Text = "Label142"
        Me.TabPage7.Controls.Add(Me.Label142)
        Me.Label36.SetBounds(158, 256, 150, 20)
        Me.Label36.Text = "Label36"
        Me.TabPage7.Controls.Add(Me.Label36)
        Me.txtSTGCAppRate.SetBounds(312, 256, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSTGCAppRate)
        Me.Label222.SetBounds(436, 256, 150, 20)
        Me.Label222.Text = "Label222"
        Me.TabPage7.Controls.Add(Me.Label222)
        Me.Label37.SetBounds(590, 256, 150, 20)
        Me.Label37.Text = "Label37"
        Me.TabPage7.Controls.Add(Me.Label37)
        Me.Label44.SetBounds(744, 256, 150, 20)
        Me.Label44.Text = "Label44"
        Me.TabPage7.Controls.Add(Me.Label44)
        Me.Label45.SetBounds(898, 256, 150, 20)
        Me.Label45.Text = "Label45"
        Me.TabPage7.Controls.Add(Me.Label45)
        Me.Label46.SetBounds(4, 280, 150, 20)
        Me.Label46.Text = "Label46"
        Me.TabPage7.Controls.Add(Me.Label46)
        Me.Label47.SetBounds(158, 280, 150, 20)
        Me.Label47.Text = "Label47"
        Me.TabPage7.Controls.Add(Me.Label47)
        Me.Label48.SetBounds(312, 280, 150, 20)
        Me.Label48.Text = "Label48"
        Me.TabPage7.Controls.Add(Me.Label48)
        Me.Label49.SetBounds(466, 280, 150, 20)
        Me.Label49.Text = "Label49"
        Me.TabPage7.Controls.Add(Me.Label49)
        Me.Label50.SetBounds(620, 280, 150, 20)
        Me.Label50.Text = "Label50"
        Me.TabPage7.Controls.Add(Me.Label50)
        Me.txtHPIncome.SetBounds(774, 280, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtHPIncome)
        Me.txtSTCG15Per.SetBounds(898, 280, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSTCG15Per)
        Me.txtSTCG30Per.SetBounds(1022, 280, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSTCG30Per)
        Me.txtTotalSTCG.SetBounds(4, 304, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalSTCG)
        Me.txtLTCG15Per.SetBounds(128, 304, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLTCG15Per)
        Me.txtLTCG20Per.SetBounds(252, 304, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLTCG20Per)
        Me.txtLTCG.SetBounds(376, 304, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLTCG)
        Me.txtCGIncome.SetBounds(500, 304, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtCGIncome)
        Me.Label52.SetBounds(624, 304, 150, 20)
        Me.Label52.Text = "Label52"
        Me.TabPage7.Controls.Add(Me.Label52)
        Me.txtDeemedTot115JC.SetBounds(778, 304, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeemedTot115JC)
        Me.txtDeduction10A.SetBounds(902, 304, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeduction10A)
        Me.txtDeductionChapVIA.SetBounds(1026, 304, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeductionChapVIA)
        Me.txtDeductVIAII.SetBounds(4, 328, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeductVIAII)
        Me.txtDeductVIAI.SetBounds(128, 328, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeductVIAI)
        Me.Label248.SetBounds(252, 328, 150, 20)
        Me.Label248.Text = "Label248"
        Me.TabPage7.Controls.Add(Me.Label248)
        Me.Label247.SetBounds(406, 328, 150, 20)
        Me.Label247.Text = "Label247"
        Me.TabPage7.Controls.Add(Me.Label247)
        Me.Label246.SetBounds(560, 328, 150, 20)
        Me.Label246.Text = "Label246"
        Me.TabPage7.Controls.Add(Me.Label246)
        Me.Label245.SetBounds(714, 328, 150, 20)
        Me.Label245.Text = "Label245"
        Me.TabPage7.Controls.Add(Me.Label245)
        Me.txtLossesOfCrYear.SetBounds(868, 328, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLossesOfCrYear)
        Me.txtAggregateIncome.SetBounds(992, 328, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtAggregateIncome)
        Me.Label34.SetBounds(4, 352, 150, 20)
        Me.Label34.Text = "Label34"
        Me.TabPage7.Controls.Add(Me.Label34)
        Me.Label59.SetBounds(158, 352, 150, 20)
        Me.Label59.Text = "Label59"
        Me.TabPage7.Controls.Add(Me.Label59)
        Me.txtAgriIncome.SetBounds(312, 352, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtAgriIncome)
        Me.txtSchSITotalIncome.SetBounds(436, 352, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSchSITotalIncome)
        Me.txtBalanceTotalIncome.SetBounds(560, 352, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtBalanceTotalIncome)
        Me.txtSplIncome.SetBounds(684, 352, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtSplIncome)
        Me.Label51.SetBounds(808, 352, 150, 20)
        Me.Label51.Text = "Label51"
        Me.TabPage7.Controls.Add(Me.Label51)
        Me.Label35.SetBounds(962, 352, 150, 20)
        Me.Label35.Text = "Label35"
        Me.TabPage7.Controls.Add(Me.Label35)
        Me.Label38.SetBounds(4, 376, 150, 20)
        Me.Label38.Text = "Label38"
        Me.TabPage7.Controls.Add(Me.Label38)
        Me.Label39.SetBounds(158, 376, 150, 20)
        Me.Label39.Text = "Label39"
        Me.TabPage7.Controls.Add(Me.Label39)
        Me.Label40.SetBounds(312, 376, 150, 20)
        Me.Label40.Text = "Label40"
        Me.TabPage7.Controls.Add(Me.Label40)
        Me.txtTotal.SetBounds(466, 376, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotal)
        Me.txtGrossTotalIncome.SetBounds(590, 376, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtGrossTotalIncome)
        Me.txtBfLossesSetOff.SetBounds(714, 376, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtBfLossesSetOff)
        Me.txtBalanceAftSetOff.SetBounds(838, 376, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtBalanceAftSetOff)
        Me.txtLossesOfCurrentYear.SetBounds(962, 376, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLossesOfCurrentYear)
        Me.txtTotalOtherSourceIncome.SetBounds(4, 400, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalOtherSourceIncome)
        Me.txtRaceHorseIncome.SetBounds(128, 400, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtRaceHorseIncome)
        Me.txtIncSplRate.SetBounds(252, 400, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtIncSplRate)
        Me.Label41.SetBounds(376, 400, 150, 20)
        Me.Label41.Text = "Label41"
        Me.TabPage7.Controls.Add(Me.Label41)
        Me.txtOtherIncome.SetBounds(530, 400, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtOtherIncome)
        Me.Label42.SetBounds(654, 400, 150, 20)
        Me.Label42.Text = "Label42"
        Me.TabPage7.Controls.Add(Me.Label42)
        Me.Label43.SetBounds(808, 400, 150, 20)
        Me.Label43.Text = "Label43"
        Me.TabPage7.Controls.Add(Me.Label43)
        Me.Label53.SetBounds(962, 400, 150, 20)
        Me.Label53.Text = "Label53"
        Me.TabPage7.Controls.Add(Me.Label53)
        Me.Label54.SetBounds(4, 424, 150, 20)
        Me.Label54.Text = "Label54"
        Me.TabPage7.Controls.Add(Me.Label54)
        Me.Label55.SetBounds(158, 424, 150, 20)
        Me.Label55.Text = "Label55"
        Me.TabPage7.Controls.Add(Me.Label55)
        Me.Label56.SetBounds(312, 424, 150, 20)
        Me.Label56.Text = "Label56"
        Me.TabPage7.Controls.Add(Me.Label56)
        Me.Label57.SetBounds(4, 4, 150, 20)
        Me.Label57.Text = "Label57"
        Me.TabPage8.Controls.Add(Me.Label57)
        Me.Label58.SetBounds(158, 4, 150, 20)
        Me.Label58.Text = "Label58"
        Me.TabPage8.Controls.Add(Me.Label58)
        Me.Label60.SetBounds(312, 4, 150, 20)
        Me.Label60.Text = "Label60"
        Me.TabPage8.Controls.Add(Me.Label60)
        Me.Label61.SetBounds(466, 4, 150, 20)
        Me.Label61.Text = "Label61"
        Me.TabPage8.Controls.Add(Me.Label61)
        Me.txtTaxPayable115JD.SetBounds(620, 4, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTaxPayable115JD)
        Me.Label21.SetBounds(744, 4, 150, 20)
        Me.Label21.Text = "Label21"
        Me.TabPage8.Controls.Add(Me.Label21)
        Me.txtTaxPaid115JD.SetBounds(898, 4, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTaxPaid115JD)
        Me.Label90.SetBounds(4, 28, 150, 20)
        Me.Label90.Text = "Label90"
        Me.TabPage8.Controls.Add(Me.Label90)
        Me.txtGrossTaxPayable.SetBounds(158, 28, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtGrossTaxPayable)
        Me.Label91.SetBounds(282, 28, 150, 20)
        Me.Label91.Text = "Label91"
        Me.TabPage8.Controls.Add(Me.Label91)
        Me.txtdeemedTax.SetBounds(436, 28, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtdeemedTax)
        Me.Label92.SetBounds(560, 28, 150, 20)
        Me.Label92.Text = "Label92"
        Me.TabPage8.Controls.Add(Me.Label92)
        Me.txtdeemedEducation.SetBounds(714, 28, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtdeemedEducation)
        Me.Label93.SetBounds(838, 28, 150, 20)
        Me.Label93.Text = "Label93"
        Me.TabPage8.Controls.Add(Me.Label93)
        Me.txtDeemedSurcharge.SetBounds(992, 28, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtDeemedSurcharge)
        Me.txtdeemedIncome.SetBounds(4, 52, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtdeemedIncome)
        Me.Label254.SetBounds(128, 52, 150, 20)
        Me.Label254.Text = "Label254"
        Me.TabPage8.Controls.Add(Me.Label254)
        Me.Label94.SetBounds(282, 52, 150, 20)
        Me.Label94.Text = "Label94"
        Me.TabPage8.Controls.Add(Me.Label94)
        Me.txtNormalRateTax.SetBounds(436, 52, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtNormalRateTax)
        Me.Label95.SetBounds(560, 52, 150, 20)
        Me.Label95.Text = "Label95"
        Me.TabPage8.Controls.Add(Me.Label95)
        Me.txtSurcharge.SetBounds(714, 52, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtSurcharge)
        Me.Label227.SetBounds(838, 52, 150, 20)
        Me.Label227.Text = "Label227"
        Me.TabPage8.Controls.Add(Me.Label227)
        Me.Label107.SetBounds(992, 52, 150, 20)
        Me.Label107.Text = "Label107"
        Me.TabPage8.Controls.Add(Me.Label107)
        Me.Label80.SetBounds(4, 76, 150, 20)
        Me.Label80.Text = "Label80"
        Me.TabPage8.Controls.Add(Me.Label80)
        Me.Label110.SetBounds(158, 76, 150, 20)
        Me.Label110.Text = "Label110"
        Me.TabPage8.Controls.Add(Me.Label110)
        Me.txtSplRateTax.SetBounds(312, 76, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtSplRateTax)
        Me.txtRebate.SetBounds(436, 76, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtRebate)
        Me.txtTaxPayableOnTotalIncome.SetBounds(560, 76, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTaxPayableOnTotalIncome)
        Me.txtEduCess.SetBounds(684, 76, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtEduCess)
        Me.txtGrossTaxLiability.SetBounds(808, 76, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtGrossTaxLiability)
        Me.Label274.SetBounds(932, 76, 150, 20)
        Me.Label274.Text = "Label274"
        Me.TabPage8.Controls.Add(Me.Label274)
        Me.Label275.SetBounds(4, 100, 150, 20)
        Me.Label275.Text = "Label275"
        Me.TabPage8.Controls.Add(Me.Label275)
        Me.Label276.SetBounds(158, 100, 150, 20)
        Me.Label276.Text = "Label276"
        Me.TabPage8.Controls.Add(Me.Label276)
        Me.Label81.SetBounds(312, 100, 150, 20)
        Me.Label81.Text = "Label81"
        Me.TabPage8.Controls.Add(Me.Label81)
        Me.txtTCSPaid.SetBounds(466, 100, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTCSPaid)
        Me.Label162.SetBounds(590, 100, 150, 20)
        Me.Label162.Text = "Label162"
        Me.TabPage8.Controls.Add(Me.Label162)
        Me.txtRefund.SetBounds(744, 100, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtRefund)
        Me.txtTaxPayable.SetBounds(868, 100, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTaxPayable)
        Me.txtTotalTaxesPaid.SetBounds(992, 100, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalTaxesPaid)
        Me.txtSATaxPaid.SetBounds(4, 124, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtSATaxPaid)
        Me.txtTDSPaid.SetBounds(128, 124, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTDSPaid)
        Me.txtAdvTaxPaid.SetBounds(252, 124, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtAdvTaxPaid)
        Me.Label82.SetBounds(376, 124, 150, 20)
        Me.Label82.Text = "Label82"
        Me.TabPage8.Controls.Add(Me.Label82)
        Me.Label83.SetBounds(530, 124, 150, 20)
        Me.Label83.Text = "Label83"
        Me.TabPage8.Controls.Add(Me.Label83)
        Me.Label84.SetBounds(684, 124, 150, 20)
        Me.Label84.Text = "Label84"
        Me.TabPage8.Controls.Add(Me.Label84)
        Me.Label85.SetBounds(838, 124, 150, 20)
        Me.Label85.Text = "Label85"
        Me.TabPage8.Controls.Add(Me.Label85)
        Me.Label86.SetBounds(992, 124, 150, 20)
        Me.Label86.Text = "Label86"
        Me.TabPage8.Controls.Add(Me.Label86)
        Me.Label87.SetBounds(4, 148, 150, 20)
        Me.Label87.Text = "Label87"
        Me.TabPage8.Controls.Add(Me.Label87)
        Me.Label97.SetBounds(466, 424, 150, 20)
        Me.Label97.Text = "Label97"
        Me.TabPage7.Controls.Add(Me.Label97)
        Me.Label99.SetBounds(620, 424, 150, 20)
        Me.Label99.Text = "Label99"
        Me.TabPage7.Controls.Add(Me.Label99)
        Me.Label104.SetBounds(774, 424, 150, 20)
        Me.Label104.Text = "Label104"
        Me.TabPage7.Controls.Add(Me.Label104)
        Me.Label106.SetBounds(928, 424, 150, 20)
        Me.Label106.Text = "Label106"
        Me.TabPage7.Controls.Add(Me.Label106)
        Me.txtAggregateLiability.SetBounds(4, 448, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtAggregateLiability)
        Me.txtTotalInterest.SetBounds(128, 448, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalInterest)
        Me.txtRelief90.SetBounds(252, 448, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtRelief90)
        Me.txtInt234C.SetBounds(376, 448, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtInt234C)
        Me.txtRelief91.SetBounds(158, 148, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtRelief91)
        Me.txtInt234B.SetBounds(282, 148, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtInt234B)
        Me.txtInt234A.SetBounds(406, 148, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtInt234A)
        Me.txtTotalRelief.SetBounds(530, 148, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalRelief)
        Me.Label111.SetBounds(654, 148, 150, 20)
        Me.Label111.Text = "Label111"
        Me.TabPage8.Controls.Add(Me.Label111)
        Me.Label89.SetBounds(808, 148, 150, 20)
        Me.Label89.Text = "Label89"
        Me.TabPage8.Controls.Add(Me.Label89)
        Me.txtNetTaxLiability.SetBounds(4, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtNetTaxLiability)
        Me.Label100.SetBounds(128, 4, 150, 20)
        Me.Label100.Text = "Label100"
        Me.TabPage9.Controls.Add(Me.Label100)
        Me.Label141.SetBounds(282, 4, 150, 20)
        Me.Label141.Text = "Label141"
        Me.TabPage9.Controls.Add(Me.Label141)
        Me.Label272.SetBounds(436, 4, 150, 20)
        Me.Label272.Text = "Label272"
        Me.TabPage9.Controls.Add(Me.Label272)
        Me.Label273.SetBounds(590, 4, 150, 20)
        Me.Label273.Text = "Label273"
        Me.TabPage9.Controls.Add(Me.Label273)
        Me.txtCapacity.SetBounds(744, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtCapacity)
        Me.Label62.SetBounds(868, 4, 150, 20)
        Me.Label62.Text = "Label62"
        Me.TabPage9.Controls.Add(Me.Label62)
        Me.txtTRPAmount.SetBounds(1022, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtTRPAmount)
        Me.Label63.SetBounds(4, 28, 150, 20)
        Me.Label63.Text = "Label63"
        Me.TabPage9.Controls.Add(Me.Label63)
        Me.Label135.SetBounds(158, 28, 150, 20)
        Me.Label135.Text = "Label135"
        Me.TabPage9.Controls.Add(Me.Label135)
        Me.txtTRPName.SetBounds(312, 28, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtTRPName)
        Me.txtTRPIDNo.SetBounds(436, 28, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtTRPIDNo)
        Me.Label134.SetBounds(560, 28, 150, 20)
        Me.Label134.Text = "Label134"
        Me.TabPage9.Controls.Add(Me.Label134)
        Me.Label133.SetBounds(714, 28, 150, 20)
        Me.Label133.Text = "Label133"
        Me.TabPage9.Controls.Add(Me.Label133)
        Me.Label64.SetBounds(868, 28, 150, 20)
        Me.Label64.Text = "Label64"
        Me.TabPage9.Controls.Add(Me.Label64)
        Me.Label102.SetBounds(4, 52, 150, 20)
        Me.Label102.Text = "Label102"
        Me.TabPage9.Controls.Add(Me.Label102)
        Me.mskFormDate.SetBounds(158, 52, 120, 20)
        Me.TabPage9.Controls.Add(Me.mskFormDate)
        Me.txtFormPlace.SetBounds(282, 52, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtFormPlace)
        Me.txtVerificationPAN.SetBounds(406, 52, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtVerificationPAN)
        Me.txtFatherName.SetBounds(530, 52, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtFatherName)
        Me.txtFullName.SetBounds(654, 52, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtFullName)
        Me.Label129.SetBounds(778, 52, 150, 20)
        Me.Label129.Text = "Label129"
        Me.TabPage9.Controls.Add(Me.Label129)
        Me.Label131.SetBounds(932, 52, 150, 20)
        Me.Label131.Text = "Label131"
        Me.TabPage9.Controls.Add(Me.Label131)
        Me.Label136.SetBounds(4, 76, 150, 20)
        Me.Label136.Text = "Label136"
        Me.TabPage9.Controls.Add(Me.Label136)
        Me.Label205.SetBounds(158, 76, 150, 20)
        Me.Label205.Text = "Label205"
        Me.TabPage9.Controls.Add(Me.Label205)
        Me.Label137.SetBounds(312, 76, 150, 20)
        Me.Label137.Text = "Label137"
        Me.TabPage9.Controls.Add(Me.Label137)
        Me.Label138.SetBounds(500, 448, 150, 20)
        Me.Label138.Text = "Label138"
        Me.TabPage7.Controls.Add(Me.Label138)
        Me.Label139.SetBounds(654, 448, 150, 20)
        Me.Label139.Text = "Label139"
        Me.TabPage7.Controls.Add(Me.Label139)
        Me.Label206.SetBounds(808, 448, 150, 20)
        Me.Label206.Text = "Label206"
        Me.TabPage7.Controls.Add(Me.Label206)
        Me.txtRentEalier25A.SetBounds(962, 448, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtRentEalier25A)
        Me.txtArrearRent25B.SetBounds(4, 472, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtArrearRent25B)
        Me.txtHPTotal.SetBounds(128, 472, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtHPTotal)
        Me.Label179.SetBounds(252, 472, 150, 20)
        Me.Label179.Text = "Label179"
        Me.TabPage7.Controls.Add(Me.Label179)
        Me.Label167.SetBounds(406, 472, 150, 20)
        Me.Label167.Text = "Label167"
        Me.TabPage7.Controls.Add(Me.Label167)
        Me.Label168.SetBounds(560, 472, 150, 20)
        Me.Label168.Text = "Label168"
        Me.TabPage7.Controls.Add(Me.Label168)
        Me.Label207.SetBounds(714, 472, 150, 20)
        Me.Label207.Text = "Label207"
        Me.TabPage7.Controls.Add(Me.Label207)
        Me.txtTotalLTCG.SetBounds(868, 472, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalLTCG)
        Me.Label77.SetBounds(992, 472, 150, 20)
        Me.Label77.Text = "Label77"
        Me.TabPage7.Controls.Add(Me.Label77)
        Me.Label66.SetBounds(4, 496, 150, 20)
        Me.Label66.Text = "Label66"
        Me.TabPage7.Controls.Add(Me.Label66)
        Me.txtISchEITotal.SetBounds(158, 496, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtISchEITotal)
        Me.txtOtherExemptIncome.SetBounds(282, 496, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtOtherExemptIncome)
        Me.txtGrossAgri.SetBounds(406, 496, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtGrossAgri)
        Me.txtLTCGExmptIncome.SetBounds(530, 496, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtLTCGExmptIncome)
        Me.txtDividendExmptIncome.SetBounds(654, 496, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDividendExmptIncome)
        Me.txtInterestExmptIncome.SetBounds(778, 496, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtInterestExmptIncome)
        Me.Label188.SetBounds(902, 496, 150, 20)
        Me.Label188.Text = "Label188"
        Me.TabPage7.Controls.Add(Me.Label188)
        Me.Label75.SetBounds(4, 520, 150, 20)
        Me.Label75.Text = "Label75"
        Me.TabPage7.Controls.Add(Me.Label75)
        Me.txtTotalTDS2.SetBounds(158, 520, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalTDS2)
        Me.txtTotalTDS3.SetBounds(282, 520, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalTDS3)
        Me.Label163.SetBounds(406, 520, 150, 20)
        Me.Label163.Text = "Label163"
        Me.TabPage7.Controls.Add(Me.Label163)
        Me.pnlPLDetails4.SetBounds(560, 520, 200, 40)
        Me.TabPage7.Controls.Add(Me.pnlPLDetails4)
        Me.Panel148.SetBounds(764, 520, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel148)
        Me.Button144.SetBounds(968, 520, 110, 24)
        Me.Button144.Text = "Button144"
        Me.TabPage7.Controls.Add(Me.Button144)
        Me.FpSpread148.SetBounds(4, 564, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread148)
        Me.btnPLDetails4.SetBounds(4, 748, 110, 24)
        Me.btnPLDetails4.Text = "btnPLDetails4"
        Me.TabPage7.Controls.Add(Me.btnPLDetails4)
        Me.sprPLDetails4.SetBounds(4, 776, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprPLDetails4)
        Me.Panel149.SetBounds(4, 960, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel149)
        Me.Button146.SetBounds(208, 960, 110, 24)
        Me.Button146.Text = "Button146"
        Me.TabPage7.Controls.Add(Me.Button146)
        Me.FpSpread150.SetBounds(4, 1004, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread150)
        Me.Panel150.SetBounds(4, 1188, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel150)
        Me.Button147.SetBounds(208, 1188, 110, 24)
        Me.Button147.Text = "Button147"
        Me.TabPage7.Controls.Add(Me.Button147)
        Me.FpSpread151.SetBounds(4, 1232, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread151)
        Me.Panel151.SetBounds(4, 1416, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel151)
        Me.Button148.SetBounds(208, 1416, 110, 24)
        Me.Button148.Text = "Button148"
        Me.TabPage7.Controls.Add(Me.Button148)
        Me.FpSpread152.SetBounds(4, 1460, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread152)
        Me.Panel152.SetBounds(4, 1644, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel152)
        Me.Button149.SetBounds(208, 1644, 110, 24)
        Me.Button149.Text = "Button149"
        Me.TabPage7.Controls.Add(Me.Button149)
        Me.FpSpread153.SetBounds(4, 1688, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread153)
        Me.pnlPLDetails3.SetBounds(4, 1872, 200, 40)
        Me.TabPage7.Controls.Add(Me.pnlPLDetails3)
        Me.Panel154.SetBounds(208, 1872, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel154)
        Me.Button150.SetBounds(412, 1872, 110, 24)
        Me.Button150.Text = "Button150"
        Me.TabPage7.Controls.Add(Me.Button150)
        Me.FpSpread154.SetBounds(4, 1916, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread154)
        Me.btnPLDetails3.SetBounds(4, 2100, 110, 24)
        Me.btnPLDetails3.Text = "btnPLDetails3"
        Me.TabPage7.Controls.Add(Me.btnPLDetails3)
        Me.sprPLDetails3.SetBounds(4, 4, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprPLDetails3)
        Me.Panel155.SetBounds(4, 188, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel155)
        Me.Button152.SetBounds(208, 188, 110, 24)
        Me.Button152.Text = "Button152"
        Me.TabPage4.Controls.Add(Me.Button152)
        Me.FpSpread156.SetBounds(4, 232, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread156)
        Me.Panel156.SetBounds(4, 416, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel156)
        Me.Button153.SetBounds(208, 416, 110, 24)
        Me.Button153.Text = "Button153"
        Me.TabPage4.Controls.Add(Me.Button153)
        Me.FpSpread157.SetBounds(4, 460, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread157)
        Me.Panel157.SetBounds(4, 644, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel157)
        Me.Button154.SetBounds(208, 644, 110, 24)
        Me.Button154.Text = "Button154"
        Me.TabPage4.Controls.Add(Me.Button154)
        Me.FpSpread158.SetBounds(4, 688, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread158)
        Me.Panel158.SetBounds(4, 872, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel158)
        Me.Button155.SetBounds(208, 872, 110, 24)
        Me.Button155.Text = "Button155"
        Me.TabPage4.Controls.Add(Me.Button155)
        Me.FpSpread159.SetBounds(4, 916, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread159)
        Me.pnlPLDetails2.SetBounds(4, 1100, 200, 40)
        Me.TabPage4.Controls.Add(Me.pnlPLDetails2)
        Me.Panel160.SetBounds(208, 1100, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel160)
        Me.Button156.SetBounds(412, 1100, 110, 24)
        Me.Button156.Text = "Button156"
        Me.TabPage4.Controls.Add(Me.Button156)
        Me.FpSpread160.SetBounds(4, 1144, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread160)
        Me.btnPLDetails2.SetBounds(4, 1328, 110, 24)
        Me.btnPLDetails2.Text = "btnPLDetails2"
        Me.TabPage4.Controls.Add(Me.btnPLDetails2)
        Me.sprPLDetails2.SetBounds(4, 1356, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprPLDetails2)
        Me.Panel161.SetBounds(4, 1540, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel161)
        Me.Button158.SetBounds(208, 1540, 110, 24)
        Me.Button158.Text = "Button158"
        Me.TabPage4.Controls.Add(Me.Button158)
        Me.FpSpread162.SetBounds(4, 1584, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread162)
        Me.Panel162.SetBounds(4, 1768, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel162)
        Me.Button159.SetBounds(208, 1768, 110, 24)
        Me.Button159.Text = "Button159"
        Me.TabPage4.Controls.Add(Me.Button159)
        Me.FpSpread163.SetBounds(4, 1812, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread163)
        Me.Panel163.SetBounds(4, 1996, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel163)
        Me.Button160.SetBounds(208, 1996, 110, 24)
        Me.Button160.Text = "Button160"
        Me.TabPage4.Controls.Add(Me.Button160)
        Me.FpSpread164.SetBounds(4, 2040, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread164)
        Me.Panel164.SetBounds(4, 2224, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel164)
        Me.Button161.SetBounds(208, 2224, 110, 24)
        Me.Button161.Text = "Button161"
        Me.TabPage4.Controls.Add(Me.Button161)
        Me.FpSpread165.SetBounds(4, 2268, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread165)
        Me.pnlPLDetails1.SetBounds(4, 2452, 200, 40)
        Me.TabPage4.Controls.Add(Me.pnlPLDetails1)
        Me.Panel166.SetBounds(208, 2452, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel166)
        Me.Button162.SetBounds(412, 2452, 110, 24)
        Me.Button162.Text = "Button162"
        Me.TabPage4.Controls.Add(Me.Button162)
        Me.FpSpread166.SetBounds(4, 2496, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread166)
        Me.btnPLDetails1.SetBounds(4, 2680, 110, 24)
        Me.btnPLDetails1.Text = "btnPLDetails1"
        Me.TabPage4.Controls.Add(Me.btnPLDetails1)
        Me.sprPLDetails1.SetBounds(4, 2708, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprPLDetails1)
        Me.Panel167.SetBounds(4, 2892, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel167)
        Me.Button164.SetBounds(208, 2892, 110, 24)
        Me.Button164.Text = "Button164"
        Me.TabPage4.Controls.Add(Me.Button164)
        Me.FpSpread168.SetBounds(4, 2936, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread168)
        Me.Panel168.SetBounds(4, 3120, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel168)
        Me.Button165.SetBounds(208, 3120, 110, 24)
        Me.Button165.Text = "Button165"
        Me.TabPage4.Controls.Add(Me.Button165)
        Me.FpSpread169.SetBounds(4, 3164, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread169)
        Me.Panel169.SetBounds(4, 3348, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel169)
        Me.Button166.SetBounds(208, 3348, 110, 24)
        Me.Button166.Text = "Button166"
        Me.TabPage4.Controls.Add(Me.Button166)
        Me.FpSpread170.SetBounds(4, 3392, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread170)
        Me.Panel170.SetBounds(4, 3576, 200, 40)
        Me.TabPage4.Controls.Add(Me.Panel170)
        Me.Button167.SetBounds(208, 3576, 110, 24)
        Me.Button167.Text = "Button167"
        Me.TabPage4.Controls.Add(Me.Button167)
        Me.FpSpread171.SetBounds(4, 3620, 1150, 180)
        Me.TabPage4.Controls.Add(Me.FpSpread171)
        Me.txtOSLoss.SetBounds(4, 3804, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtOSLoss)
        Me.txtBPLoss.SetBounds(128, 3804, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtBPLoss)
        Me.txtHPLoss.SetBounds(252, 3804, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtHPLoss)
        Me.Label171.SetBounds(376, 3804, 150, 20)
        Me.Label171.Text = "Label171"
        Me.TabPage4.Controls.Add(Me.Label171)
        Me.sprPLAccount.SetBounds(4, 3828, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprPLAccount)
        Me.sprOI.SetBounds(4, 4, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprOI)
        Me.sprFinishedProduct.SetBounds(4, 4, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprFinishedProduct)
        Me.sprRawmaterial.SetBounds(4, 188, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprRawmaterial)
        Me.btnSTCG1.SetBounds(4, 4, 110, 24)
        Me.btnSTCG1.Text = "btnSTCG1"
        Me.TabPage14.Controls.Add(Me.btnSTCG1)
        Me.sprSTCG1.SetBounds(4, 32, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprSTCG1)
        Me.Panel58.SetBounds(4, 216, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel58)
        Me.Button53.SetBounds(208, 216, 110, 24)
        Me.Button53.Text = "Button53"
        Me.TabPage14.Controls.Add(Me.Button53)
        Me.FpSpread57.SetBounds(4, 260, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread57)
        Me.Panel59.SetBounds(4, 444, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel59)
        Me.Button54.SetBounds(208, 444, 110, 24)
        Me.Button54.Text = "Button54"
        Me.TabPage14.Controls.Add(Me.Button54)
        Me.FpSpread58.SetBounds(4, 488, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread58)
        Me.Panel60.SetBounds(4, 672, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel60)
        Me.Button55.SetBounds(208, 672, 110, 24)
        Me.Button55.Text = "Button55"
        Me.TabPage14.Controls.Add(Me.Button55)
        Me.FpSpread59.SetBounds(4, 716, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread59)
        Me.Panel61.SetBounds(4, 900, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel61)
        Me.Button56.SetBounds(208, 900, 110, 24)
        Me.Button56.Text = "Button56"
        Me.TabPage14.Controls.Add(Me.Button56)
        Me.FpSpread60.SetBounds(4, 944, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread60)
        Me.pnlLTCG8.SetBounds(4, 1128, 200, 40)
        Me.TabPage14.Controls.Add(Me.pnlLTCG8)
        Me.sprDeduct8.SetBounds(4, 1172, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprDeduct8)
        Me.btnLTCG8.SetBounds(4, 1356, 110, 24)
        Me.btnLTCG8.Text = "btnLTCG8"
        Me.TabPage14.Controls.Add(Me.btnLTCG8)
        Me.Panel68.SetBounds(118, 1356, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel68)
        Me.Button63.SetBounds(322, 1356, 110, 24)
        Me.Button63.Text = "Button63"
        Me.TabPage14.Controls.Add(Me.Button63)
        Me.FpSpread61.SetBounds(4, 1400, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread61)
        Me.Panel69.SetBounds(4, 1584, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel69)
        Me.Button64.SetBounds(208, 1584, 110, 24)
        Me.Button64.Text = "Button64"
        Me.TabPage14.Controls.Add(Me.Button64)
        Me.FpSpread67.SetBounds(4, 1628, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread67)
        Me.Panel70.SetBounds(4, 1812, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel70)
        Me.Button65.SetBounds(208, 1812, 110, 24)
        Me.Button65.Text = "Button65"
        Me.TabPage14.Controls.Add(Me.Button65)
        Me.FpSpread68.SetBounds(4, 1856, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread68)
        Me.Panel71.SetBounds(4, 2040, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel71)
        Me.Button66.SetBounds(208, 2040, 110, 24)
        Me.Button66.Text = "Button66"
        Me.TabPage14.Controls.Add(Me.Button66)
        Me.FpSpread69.SetBounds(4, 2084, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread69)
        Me.pnlLTCG9.SetBounds(4, 2268, 200, 40)
        Me.TabPage14.Controls.Add(Me.pnlLTCG9)
        Me.sprDeduct9.SetBounds(4, 2312, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprDeduct9)
        Me.Panel98.SetBounds(4, 2496, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel98)
        Me.Button87.SetBounds(208, 2496, 110, 24)
        Me.Button87.Text = "Button87"
        Me.TabPage14.Controls.Add(Me.Button87)
        Me.FpSpread70.SetBounds(4, 2540, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread70)
        Me.btnLTCG9.SetBounds(4, 2724, 110, 24)
        Me.btnLTCG9.Text = "btnLTCG9"
        Me.TabPage14.Controls.Add(Me.btnLTCG9)
        Me.Panel99.SetBounds(118, 2724, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel99)
        Me.Button93.SetBounds(4, 4, 110, 24)
        Me.Button93.Text = "Button93"
        Me.TabPage17.Controls.Add(Me.Button93)
        Me.FpSpread93.SetBounds(4, 32, 1150, 180)
        Me.TabPage17.Controls.Add(Me.FpSpread93)
        Me.Panel100.SetBounds(4, 216, 200, 40)
        Me.TabPage17.Controls.Add(Me.Panel100)
        Me.Button94.SetBounds(208, 216, 110, 24)
        Me.Button94.Text = "Button94"
        Me.TabPage17.Controls.Add(Me.Button94)
        Me.FpSpread94.SetBounds(4, 260, 1150, 180)
        Me.TabPage17.Controls.Add(Me.FpSpread94)
        Me.sprOS2.SetBounds(4, 444, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprOS2)
        Me.txtDTAA.SetBounds(4, 628, 120, 20)
        Me.TabPage17.Controls.Add(Me.txtDTAA)
        Me.Label101.SetBounds(128, 628, 150, 20)
        Me.Label101.Text = "Label101"
        Me.TabPage17.Controls.Add(Me.Label101)
        Me.txtNetAgriIncome.SetBounds(282, 628, 120, 20)
        Me.TabPage17.Controls.Add(Me.txtNetAgriIncome)
        Me.Label103.SetBounds(406, 628, 150, 20)
        Me.Label103.Text = "Label103"
        Me.TabPage17.Controls.Add(Me.Label103)
        Me.txtUnabsorbedAgriIncome.SetBounds(560, 628, 120, 20)
        Me.TabPage17.Controls.Add(Me.txtUnabsorbedAgriIncome)
        Me.Label105.SetBounds(4, 4, 150, 20)
        Me.Label105.Text = "Label105"
        Me.TabPage26.Controls.Add(Me.Label105)
        Me.txtExpenditureIncome.SetBounds(158, 4, 120, 20)
        Me.TabPage26.Controls.Add(Me.txtExpenditureIncome)
        Me.Label122.SetBounds(282, 4, 150, 20)
        Me.Label122.Text = "Label122"
        Me.TabPage26.Controls.Add(Me.Label122)
        Me.Label290.SetBounds(436, 4, 150, 20)
        Me.Label290.Text = "Label290"
        Me.TabPage26.Controls.Add(Me.Label290)
        Me.sprITR2SchFAG.SetBounds(4, 28, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprITR2SchFAG)
        Me.Label116.SetBounds(4, 212, 150, 20)
        Me.Label116.Text = "Label116"
        Me.TabPage26.Controls.Add(Me.Label116)
        Me.sprITR2SchFAF.SetBounds(4, 236, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprITR2SchFAF)
        Me.sprITR2SchFAE.SetBounds(4, 420, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprITR2SchFAE)
        Me.sprITR2SchFAD.SetBounds(4, 604, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprITR2SchFAD)
        Me.sprITR2SchFAC.SetBounds(4, 788, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprITR2SchFAC)
        Me.sprITR2SchFAB.SetBounds(4, 972, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprITR2SchFAB)
        Me.sprSchITR2FAA.SetBounds(4, 1156, 1150, 180)
        Me.TabPage26.Controls.Add(Me.sprSchITR2FAA)
        Me.Label121.SetBounds(4, 1340, 150, 20)
        Me.Label121.Text = "Label121"
        Me.TabPage26.Controls.Add(Me.Label121)
        Me.Label120.SetBounds(158, 1340, 150, 20)
        Me.Label120.Text = "Label120"
        Me.TabPage26.Controls.Add(Me.Label120)
        Me.Label119.SetBounds(312, 1340, 150, 20)
        Me.Label119.Text = "Label119"
        Me.TabPage26.Controls.Add(Me.Label119)
        Me.Label118.SetBounds(466, 1340, 150, 20)
        Me.Label118.Text = "Label118"
        Me.TabPage26.Controls.Add(Me.Label118)
        Me.Label117.SetBounds(620, 1340, 150, 20)
        Me.Label117.Text = "Label117"
        Me.TabPage26.Controls.Add(Me.Label117)
        Me.Label123.SetBounds(774, 1340, 150, 20)
        Me.Label123.Text = "Label123"
        Me.TabPage26.Controls.Add(Me.Label123)
        Me.pnlLTCG2.SetBounds(4, 4, 200, 40)
        Me.TabPage15.Controls.Add(Me.pnlLTCG2)
        Me.Panel4.SetBounds(208, 4, 200, 40)
        Me.TabPage15.Controls.Add(Me.Panel4)
        Me.Button1.SetBounds(412, 4, 110, 24)
        Me.Button1.Text = "Button1"
        Me.TabPage15.Controls.Add(Me.Button1)
        Me.FpSpread3.SetBounds(4, 48, 1150, 180)
        Me.TabPage15.Controls.Add(Me.FpSpread3)
        Me.btnLTCG2.SetBounds(4, 232, 110, 24)
        Me.btnLTCG2.Text = "btnLTCG2"
        Me.TabPage15.Controls.Add(Me.btnLTCG2)
        Me.sprDeduct2.SetBounds(4, 260, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprDeduct2)
        Me.Panel5.SetBounds(4, 444, 200, 40)
        Me.TabPage15.Controls.Add(Me.Panel5)
        Me.Button3.SetBounds(208, 444, 110, 24)
        Me.Button3.Text = "Button3"
        Me.TabPage15.Controls.Add(Me.Button3)
        Me.FpSpread5.SetBounds(4, 488, 1150, 180)
        Me.TabPage15.Controls.Add(Me.FpSpread5)
        Me.Panel6.SetBounds(4, 672, 200, 40)
        Me.TabPage15.Controls.Add(Me.Panel6)
        Me.Button4.SetBounds(208, 672, 110, 24)
        Me.Button4.Text = "Button4"
        Me.TabPage15.Controls.Add(Me.Button4)
        Me.FpSpread6.SetBounds(4, 716, 1150, 180)
        Me.TabPage15.Controls.Add(Me.FpSpread6)
        Me.Panel7.SetBounds(4, 900, 200, 40)
        Me.TabPage15.Controls.Add(Me.Panel7)
        Me.Button5.SetBounds(208, 900, 110, 24)
        Me.Button5.Text = "Button5"
        Me.TabPage15.Controls.Add(Me.Button5)
        Me.FpSpread7.SetBounds(4, 944, 1150, 180)
        Me.TabPage15.Controls.Add(Me.FpSpread7)
        Me.Panel13.SetBounds(4, 1128, 200, 40)
        Me.TabPage15.Controls.Add(Me.Panel13)
        Me.Button11.SetBounds(208, 1128, 110, 24)
        Me.Button11.Text = "Button11"
        Me.TabPage15.Controls.Add(Me.Button11)
        Me.FpSpread8.SetBounds(4, 1172, 1150, 180)
        Me.TabPage15.Controls.Add(Me.FpSpread8)
        Me.pnlLTCG1.SetBounds(4, 1356, 200, 40)
        Me.TabPage15.Controls.Add(Me.pnlLTCG1)
        Me.Panel12.SetBounds(208, 1356, 200, 40)
        Me.TabPage15.Controls.Add(Me.Panel12)
        Me.Button10.SetBounds(412, 1356, 110, 24)
        Me.Button10.Text = "Button10"
        Me.TabPage15.Controls.Add(Me.Button10)
        Me.FpSpread16.SetBounds(4, 1400, 1150, 180)
        Me.TabPage15.Controls.Add(Me.FpSpread16)
        Me.btnLTCG1.SetBounds(4, 1584, 110, 24)
        Me.btnLTCG1.Text = "btnLTCG1"
        Me.TabPage15.Controls.Add(Me.btnLTCG1)
        Me.sprDeduct1.SetBounds(4, 1612, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprDeduct1)
        Me.Panel11.SetBounds(4, 1796, 200, 40)
        Me.TabPage15.Controls.Add(Me.Panel11)
        Me.Button9.SetBounds(208, 1796, 110, 24)
        Me.Button9.Text = "Button9"
        Me.TabPage15.Controls.Add(Me.Button9)
        Me.FpSpread15.SetBounds(4, 1840, 1150, 180)
        Me.TabPage15.Controls.Add(Me.FpSpread15)
        Me.Panel8.SetBounds(4, 4, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel8)
        Me.Button6.SetBounds(208, 4, 110, 24)
        Me.Button6.Text = "Button6"
        Me.TabPage16.Controls.Add(Me.Button6)
        Me.FpSpread12.SetBounds(4, 48, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread12)
        Me.Panel9.SetBounds(4, 232, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel9)
        Me.Button7.SetBounds(208, 232, 110, 24)
        Me.Button7.Text = "Button7"
        Me.TabPage16.Controls.Add(Me.Button7)
        Me.FpSpread13.SetBounds(4, 276, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread13)
        Me.Panel10.SetBounds(4, 460, 200, 40)
        Me.TabPage16.Controls.Add(Me.Panel10)
        Me.Button8.SetBounds(208, 460, 110, 24)
        Me.Button8.Text = "Button8"
        Me.TabPage16.Controls.Add(Me.Button8)
        Me.FpSpread14.SetBounds(4, 504, 1150, 180)
        Me.TabPage16.Controls.Add(Me.FpSpread14)
        Me.sprLTCG.SetBounds(4, 688, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprLTCG)
        Me.sprSetOffCY.SetBounds(4, 872, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprSetOffCY)
        Me.sprCGDeduct.SetBounds(4, 1056, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprCGDeduct)
        Me.sprOSOther.SetBounds(4, 1240, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprOSOther)
        Me.sprSetoffBfLosses.SetBounds(4, 4, 1150, 180)
        Me.TabPage19.Controls.Add(Me.sprSetoffBfLosses)
        Me.sprSch10AA.SetBounds(4, 188, 1150, 180)
        Me.TabPage19.Controls.Add(Me.sprSch10AA)
        Me.sprSch10A.SetBounds(4, 372, 1150, 180)
        Me.TabPage19.Controls.Add(Me.sprSch10A)
        Me.sprSchUD.SetBounds(4, 556, 1150, 180)
        Me.TabPage19.Controls.Add(Me.sprSchUD)
        Me.sprBfCfLosses.SetBounds(4, 740, 1150, 180)
        Me.TabPage19.Controls.Add(Me.sprBfCfLosses)
        Me.spr80GA.SetBounds(4, 4, 1150, 180)
        Me.TabPage20.Controls.Add(Me.spr80GA)
        Me.spr80GD.SetBounds(4, 188, 1150, 180)
        Me.TabPage20.Controls.Add(Me.spr80GD)
        Me.spr80GC.SetBounds(4, 372, 1150, 180)
        Me.TabPage20.Controls.Add(Me.spr80GC)
        Me.spr80GB.SetBounds(4, 556, 1150, 180)
        Me.TabPage20.Controls.Add(Me.spr80GB)
        Me.spr80ICIE.SetBounds(4, 740, 1150, 180)
        Me.TabPage20.Controls.Add(Me.spr80ICIE)
        Me.sprSch80IB.SetBounds(4, 924, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprSch80IB)
        Me.sprSch80IA.SetBounds(4, 1108, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprSch80IA)
        Me.sprSchAMTC.SetBounds(4, 4, 1150, 180)
        Me.TabPage24.Controls.Add(Me.sprSchAMTC)
        Me.sprSCHAMT.SetBounds(4, 188, 1150, 180)
        Me.TabPage24.Controls.Add(Me.sprSCHAMT)
        Me.sprTCS.SetBounds(4, 372, 1150, 180)
        Me.TabPage24.Controls.Add(Me.sprTCS)
        Me.sprTDS16A.SetBounds(4, 556, 1150, 180)
        Me.TabPage24.Controls.Add(Me.sprTDS16A)
        Me.sprAdvanceTax.SetBounds(4, 740, 1150, 180)
        Me.TabPage24.Controls.Add(Me.sprAdvanceTax)
        Me.sprITR2SchdFSI.SetBounds(4, 4, 1150, 180)
        Me.TabPage25.Controls.Add(Me.sprITR2SchdFSI)
        Me.sprITR2SchdTR.SetBounds(4, 188, 1150, 180)
        Me.TabPage25.Controls.Add(Me.sprITR2SchdTR)
        Me.sprCurrYearSetoff.SetBounds(4, 372, 1150, 180)
        Me.TabPage25.Controls.Add(Me.sprCurrYearSetoff)
        Me.Label140.SetBounds(4, 556, 150, 20)
        Me.Label140.Text = "Label140"
        Me.TabPage25.Controls.Add(Me.Label140)
        Me.Label132.SetBounds(158, 556, 150, 20)
        Me.Label132.Text = "Label132"
        Me.TabPage25.Controls.Add(Me.Label132)
        Me.Label128.SetBounds(312, 556, 150, 20)
        Me.Label128.Text = "Label128"
        Me.TabPage25.Controls.Add(Me.Label128)
        Me.Label195.SetBounds(530, 196, 150, 20)
        Me.Label195.Text = "Label195"
        Me.TabPage2.Controls.Add(Me.Label195)
        Me.Label208.SetBounds(684, 196, 150, 20)
        Me.Label208.Text = "Label208"
        Me.TabPage2.Controls.Add(Me.Label208)
        Me.Label210.SetBounds(838, 196, 150, 20)
        Me.Label210.Text = "Label210"
        Me.TabPage2.Controls.Add(Me.Label210)
        Me.cboFormType.SetBounds(992, 196, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboFormType)
        Me.txtTotalDeduction.SetBounds(4, 221, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalDeduction)
        Me.sprDeduction.SetBounds(4, 245, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprDeduction)
        Me.Label211.SetBounds(4, 429, 150, 20)
        Me.Label211.Text = "Label211"
        Me.TabPage2.Controls.Add(Me.Label211)
        Me.txtSITAXTotal.SetBounds(158, 429, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSITAXTotal)
        Me.txtSchdSITotal.SetBounds(282, 429, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSchdSITotal)
        Me.sprIncChargebleIT3.SetBounds(4, 453, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprIncChargebleIT3)
        Me.cboFPI.SetBounds(4, 637, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboFPI)
        Me.Label212.SetBounds(466, 76, 150, 20)
        Me.Label212.Text = "Label212"
        Me.TabPage9.Controls.Add(Me.Label212)
        Me.txtSEBIRegNo.SetBounds(620, 76, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtSEBIRegNo)
        Me.Label213.SetBounds(744, 76, 150, 20)
        Me.Label213.Text = "Label213"
        Me.TabPage9.Controls.Add(Me.Label213)
        Me.Label214.SetBounds(898, 76, 150, 20)
        Me.Label214.Text = "Label214"
        Me.TabPage9.Controls.Add(Me.Label214)
        Me.Label215.SetBounds(4, 100, 150, 20)
        Me.Label215.Text = "Label215"
        Me.TabPage9.Controls.Add(Me.Label215)
        Me.sprSchBA.SetBounds(4, 124, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprSchBA)
        Me.txtNoofBankAcc.SetBounds(4, 308, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtNoofBankAcc)
        Me.txtBankName.SetBounds(128, 308, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtBankName)
        Me.txtIFSC.SetBounds(252, 308, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtIFSC)
        Me.Label216.SetBounds(376, 308, 150, 20)
        Me.Label216.Text = "Label216"
        Me.TabPage9.Controls.Add(Me.Label216)
        Me.cboAccType.SetBounds(530, 308, 150, 21)
        Me.TabPage9.Controls.Add(Me.cboAccType)
        Me.Label217.SetBounds(684, 308, 150, 20)
        Me.Label217.Text = "Label217"
        Me.TabPage9.Controls.Add(Me.Label217)
        Me.Label255.SetBounds(838, 308, 150, 20)
        Me.Label255.Text = "Label255"
        Me.TabPage9.Controls.Add(Me.Label255)
        Me.Label256.SetBounds(992, 308, 150, 20)
        Me.Label256.Text = "Label256"
        Me.TabPage9.Controls.Add(Me.Label256)
        Me.Label257.SetBounds(4, 333, 150, 20)
        Me.Label257.Text = "Label257"
        Me.TabPage9.Controls.Add(Me.Label257)
        Me.txtBankAcNumber.SetBounds(158, 333, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtBankAcNumber)
        Me.Label262.SetBounds(282, 333, 150, 20)
        Me.Label262.Text = "Label262"
        Me.TabPage9.Controls.Add(Me.Label262)
        Me.Label258.SetBounds(436, 333, 150, 20)
        Me.Label258.Text = "Label258"
        Me.TabPage9.Controls.Add(Me.Label258)
        Me.Label259.SetBounds(590, 333, 150, 20)
        Me.Label259.Text = "Label259"
        Me.TabPage9.Controls.Add(Me.Label259)
        Me.Label260.SetBounds(4, 4, 150, 20)
        Me.Label260.Text = "Label260"
        Me.TabPage10.Controls.Add(Me.Label260)
        Me.cboYNOutsideIndia.SetBounds(158, 4, 150, 21)
        Me.TabPage10.Controls.Add(Me.cboYNOutsideIndia)
        Me.Label261.SetBounds(312, 4, 150, 20)
        Me.Label261.Text = "Label261"
        Me.TabPage10.Controls.Add(Me.Label261)
        Me.sprHouseProperty.SetBounds(4, 29, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprHouseProperty)
        Me.btnTenantDetails.SetBounds(322, 2724, 110, 24)
        Me.btnTenantDetails.Text = "btnTenantDetails"
        Me.TabPage14.Controls.Add(Me.btnTenantDetails)
        Me.grbTenant.SetBounds(436, 2724, 200, 40)
        Me.grbTenant.Text = "grbTenant"
        Me.TabPage14.Controls.Add(Me.grbTenant)
        Me.sprTenantDetails.SetBounds(4, 2768, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprTenantDetails)
        Me.pnlSTCG4.SetBounds(4, 2952, 200, 40)
        Me.TabPage14.Controls.Add(Me.pnlSTCG4)
        Me.sprSTCG4.SetBounds(4, 2996, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprSTCG4)
        Me.Panel2.SetBounds(4, 3180, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel2)
        Me.Button92.SetBounds(208, 3180, 110, 24)
        Me.Button92.Text = "Button92"
        Me.TabPage14.Controls.Add(Me.Button92)
        Me.FpSpread97.SetBounds(4, 3224, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread97)
        Me.btnSTCG4.SetBounds(4, 3408, 110, 24)
        Me.btnSTCG4.Text = "btnSTCG4"
        Me.TabPage14.Controls.Add(Me.btnSTCG4)
        Me.Panel55.SetBounds(118, 3408, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel55)
        Me.Button98.SetBounds(322, 3408, 110, 24)
        Me.Button98.Text = "Button98"
        Me.TabPage14.Controls.Add(Me.Button98)
        Me.FpSpread98.SetBounds(4, 3452, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread98)
        Me.Panel3.SetBounds(4, 3636, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel3)
        Me.Button99.SetBounds(208, 3636, 110, 24)
        Me.Button99.Text = "Button99"
        Me.TabPage14.Controls.Add(Me.Button99)
        Me.FpSpread99.SetBounds(4, 3680, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread99)
        Me.pnlSTCG3.SetBounds(4, 3864, 200, 40)
        Me.TabPage14.Controls.Add(Me.pnlSTCG3)
        Me.Panel103.SetBounds(208, 3864, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel103)
        Me.Button100.SetBounds(412, 3864, 110, 24)
        Me.Button100.Text = "Button100"
        Me.TabPage14.Controls.Add(Me.Button100)
        Me.FpSpread100.SetBounds(4, 3908, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread100)
        Me.btnSTCG3.SetBounds(4, 4092, 110, 24)
        Me.btnSTCG3.Text = "btnSTCG3"
        Me.TabPage14.Controls.Add(Me.btnSTCG3)
        Me.sprSTCG3.SetBounds(4, 924, 1150, 180)
        Me.TabPage24.Controls.Add(Me.sprSTCG3)
        Me.Panel104.SetBounds(4, 1108, 200, 40)
        Me.TabPage24.Controls.Add(Me.Panel104)
        Me.Button102.SetBounds(208, 1108, 110, 24)
        Me.Button102.Text = "Button102"
        Me.TabPage24.Controls.Add(Me.Button102)
        Me.FpSpread102.SetBounds(4, 1152, 1150, 180)
        Me.TabPage24.Controls.Add(Me.FpSpread102)
        Me.Panel105.SetBounds(4, 1336, 200, 40)
        Me.TabPage24.Controls.Add(Me.Panel105)
        Me.Button103.SetBounds(208, 1336, 110, 24)
        Me.Button103.Text = "Button103"
        Me.TabPage24.Controls.Add(Me.Button103)
        Me.FpSpread103.SetBounds(4, 1380, 1150, 180)
        Me.TabPage24.Controls.Add(Me.FpSpread103)
        Me.Panel106.SetBounds(4, 1564, 200, 40)
        Me.TabPage24.Controls.Add(Me.Panel106)
        Me.Button104.SetBounds(208, 1564, 110, 24)
        Me.Button104.Text = "Button104"
        Me.TabPage24.Controls.Add(Me.Button104)
        Me.FpSpread104.SetBounds(4, 1608, 1150, 180)
        Me.TabPage24.Controls.Add(Me.FpSpread104)
        Me.Panel107.SetBounds(4, 1792, 200, 40)
        Me.TabPage24.Controls.Add(Me.Panel107)
        Me.Button105.SetBounds(208, 1792, 110, 24)
        Me.Button105.Text = "Button105"
        Me.TabPage24.Controls.Add(Me.Button105)
        Me.FpSpread105.SetBounds(4, 1836, 1150, 180)
        Me.TabPage24.Controls.Add(Me.FpSpread105)
        Me.Label124.SetBounds(4, 2020, 150, 20)
        Me.Label124.Text = "Label124"
        Me.TabPage24.Controls.Add(Me.Label124)
        Me.Label278.SetBounds(158, 2020, 150, 20)
        Me.Label278.Text = "Label278"
        Me.TabPage24.Controls.Add(Me.Label278)
        Me.sprTDS26QB.SetBounds(4, 2044, 1150, 180)
        Me.TabPage24.Controls.Add(Me.sprTDS26QB)
        Me.txtTotalDeductionAllowable.SetBounds(4, 2228, 120, 20)
        Me.TabPage24.Controls.Add(Me.txtTotalDeductionAllowable)
        Me.txtNoticeNo.SetBounds(128, 2228, 120, 20)
        Me.TabPage24.Controls.Add(Me.txtNoticeNo)
        Me.btnNext.SetBounds(252, 2228, 110, 24)
        Me.btnNext.Text = "btnNext"
        Me.TabPage24.Controls.Add(Me.btnNext)
        Me.btnPrev.SetBounds(366, 2228, 110, 24)
        Me.btnPrev.Text = "btnPrev"
        Me.TabPage24.Controls.Add(Me.btnPrev)
        Me.sprErrorReport.SetBounds(4, 2256, 1150, 180)
        Me.TabPage24.Controls.Add(Me.sprErrorReport)
        Me.sprCGSetOffLOsses.SetBounds(4, 2440, 1150, 180)
        Me.TabPage24.Controls.Add(Me.sprCGSetOffLOsses)
        Me.Label76.SetBounds(4, 2624, 150, 20)
        Me.Label76.Text = "Label76"
        Me.TabPage24.Controls.Add(Me.Label76)
        Me.ComboBox1.SetBounds(158, 2624, 150, 21)
        Me.TabPage24.Controls.Add(Me.ComboBox1)
        Me.TextBox1.SetBounds(312, 2624, 120, 20)
        Me.TabPage24.Controls.Add(Me.TextBox1)
        Me.TextBox2.SetBounds(436, 2624, 120, 20)
        Me.TabPage24.Controls.Add(Me.TextBox2)
        Me.FpSpread2.SetBounds(4, 2649, 1150, 180)
        Me.TabPage24.Controls.Add(Me.FpSpread2)
        Me.TextBox3.SetBounds(4, 2833, 120, 20)
        Me.TabPage24.Controls.Add(Me.TextBox3)
        Me.Label88.SetBounds(128, 2833, 150, 20)
        Me.Label88.Text = "Label88"
        Me.TabPage24.Controls.Add(Me.Label88)
        Me.ComboBox2.SetBounds(118, 4092, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox2)
        Me.Label98.SetBounds(272, 4092, 150, 20)
        Me.Label98.Text = "Label98"
        Me.TabPage14.Controls.Add(Me.Label98)
        Me.ComboBox3.SetBounds(426, 4092, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox3)
        Me.MaskedTextBox1.SetBounds(580, 4092, 120, 20)
        Me.TabPage14.Controls.Add(Me.MaskedTextBox1)
        Me.Panel14.SetBounds(704, 4092, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel14)
        Me.RadioButton1.SetBounds(908, 4092, 150, 20)
        Me.RadioButton1.Text = "RadioButton1"
        Me.TabPage14.Controls.Add(Me.RadioButton1)
        Me.RadioButton2.SetBounds(4, 4136, 150, 20)
        Me.RadioButton2.Text = "RadioButton2"
        Me.TabPage14.Controls.Add(Me.RadioButton2)
        Me.ComboBox4.SetBounds(158, 4136, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox4)
        Me.ComboBox5.SetBounds(312, 4136, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox5)
        Me.FpSpread4.SetBounds(4, 4161, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread4)
        Me.Label112.SetBounds(4, 4345, 150, 20)
        Me.Label112.Text = "Label112"
        Me.TabPage14.Controls.Add(Me.Label112)
        Me.Label126.SetBounds(158, 4345, 150, 20)
        Me.Label126.Text = "Label126"
        Me.TabPage14.Controls.Add(Me.Label126)
        Me.Label127.SetBounds(312, 4345, 150, 20)
        Me.Label127.Text = "Label127"
        Me.TabPage14.Controls.Add(Me.Label127)
        Me.Label130.SetBounds(466, 4345, 150, 20)
        Me.Label130.Text = "Label130"
        Me.TabPage14.Controls.Add(Me.Label130)
        Me.Label164.SetBounds(620, 4345, 150, 20)
        Me.Label164.Text = "Label164"
        Me.TabPage14.Controls.Add(Me.Label164)
        Me.Label165.SetBounds(774, 4345, 150, 20)
        Me.Label165.Text = "Label165"
        Me.TabPage14.Controls.Add(Me.Label165)
        Me.FpSpread9.SetBounds(4, 4369, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread9)
        Me.Label180.SetBounds(4, 4553, 150, 20)
        Me.Label180.Text = "Label180"
        Me.TabPage14.Controls.Add(Me.Label180)
        Me.Label186.SetBounds(158, 4553, 150, 20)
        Me.Label186.Text = "Label186"
        Me.TabPage14.Controls.Add(Me.Label186)
        Me.ComboBox6.SetBounds(312, 4553, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox6)
        Me.Label187.SetBounds(466, 4553, 150, 20)
        Me.Label187.Text = "Label187"
        Me.TabPage14.Controls.Add(Me.Label187)
        Me.Label189.SetBounds(620, 4553, 150, 20)
        Me.Label189.Text = "Label189"
        Me.TabPage14.Controls.Add(Me.Label189)
        Me.FpSpread10.SetBounds(4, 4578, 1150, 180)
        Me.TabPage14.Controls.Add(Me.FpSpread10)
        Me.Label193.SetBounds(4, 4762, 150, 20)
        Me.Label193.Text = "Label193"
        Me.TabPage14.Controls.Add(Me.Label193)
        Me.ComboBox7.SetBounds(158, 4762, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox7)
        Me.Label194.SetBounds(312, 4762, 150, 20)
        Me.Label194.Text = "Label194"
        Me.TabPage14.Controls.Add(Me.Label194)
        Me.ComboBox8.SetBounds(466, 4762, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox8)
        Me.Label201.SetBounds(620, 4762, 150, 20)
        Me.Label201.Text = "Label201"
        Me.TabPage14.Controls.Add(Me.Label201)
        Me.TextBox4.SetBounds(774, 4762, 120, 20)
        Me.TabPage14.Controls.Add(Me.TextBox4)
        Me.Label220.SetBounds(898, 4762, 150, 20)
        Me.Label220.Text = "Label220"
        Me.TabPage14.Controls.Add(Me.Label220)
        Me.Label223.SetBounds(4, 4787, 150, 20)
        Me.Label223.Text = "Label223"
        Me.TabPage14.Controls.Add(Me.Label223)
        Me.TextBox5.SetBounds(158, 4787, 120, 20)
        Me.TabPage14.Controls.Add(Me.TextBox5)
        Me.ComboBox9.SetBounds(282, 4787, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox9)
        Me.Label224.SetBounds(436, 4787, 150, 20)
        Me.Label224.Text = "Label224"
        Me.TabPage14.Controls.Add(Me.Label224)
        Me.TextBox6.SetBounds(590, 4787, 120, 20)
        Me.TabPage14.Controls.Add(Me.TextBox6)
        Me.Label225.SetBounds(714, 4787, 150, 20)
        Me.Label225.Text = "Label225"
        Me.TabPage14.Controls.Add(Me.Label225)
        Me.Label226.SetBounds(868, 4787, 150, 20)
        Me.Label226.Text = "Label226"
        Me.TabPage14.Controls.Add(Me.Label226)
        Me.MaskedTextBox2.SetBounds(1022, 4787, 120, 20)
        Me.TabPage14.Controls.Add(Me.MaskedTextBox2)
        Me.MaskedTextBox3.SetBounds(4, 4812, 120, 20)
        Me.TabPage14.Controls.Add(Me.MaskedTextBox3)
        Me.Label229.SetBounds(128, 4812, 150, 20)
        Me.Label229.Text = "Label229"
        Me.TabPage14.Controls.Add(Me.Label229)
        Me.Panel15.SetBounds(282, 4812, 200, 40)
        Me.TabPage14.Controls.Add(Me.Panel15)
        Me.RadioButton3.SetBounds(486, 4812, 150, 20)
        Me.RadioButton3.Text = "RadioButton3"
        Me.TabPage14.Controls.Add(Me.RadioButton3)
        Me.RadioButton4.SetBounds(640, 4812, 150, 20)
        Me.RadioButton4.Text = "RadioButton4"
        Me.TabPage14.Controls.Add(Me.RadioButton4)
        Me.Label307.SetBounds(794, 4812, 150, 20)
        Me.Label307.Text = "Label307"
        Me.TabPage14.Controls.Add(Me.Label307)
        Me.ComboBox10.SetBounds(948, 4812, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox10)
        Me.Label308.SetBounds(4, 4856, 150, 20)
        Me.Label308.Text = "Label308"
        Me.TabPage14.Controls.Add(Me.Label308)
        Me.RadioButton5.SetBounds(158, 4856, 150, 20)
        Me.RadioButton5.Text = "RadioButton5"
        Me.TabPage14.Controls.Add(Me.RadioButton5)
        Me.RadioButton6.SetBounds(312, 4856, 150, 20)
        Me.RadioButton6.Text = "RadioButton6"
        Me.TabPage14.Controls.Add(Me.RadioButton6)
        Me.Label309.SetBounds(466, 4856, 150, 20)
        Me.Label309.Text = "Label309"
        Me.TabPage14.Controls.Add(Me.Label309)
        Me.TextBox7.SetBounds(620, 4856, 120, 20)
        Me.TabPage14.Controls.Add(Me.TextBox7)
        Me.TextBox8.SetBounds(744, 4856, 120, 20)
        Me.TabPage14.Controls.Add(Me.TextBox8)
        Me.TextBox9.SetBounds(868, 4856, 120, 20)
        Me.TabPage14.Controls.Add(Me.TextBox9)
        Me.Label310.SetBounds(992, 4856, 150, 20)
        Me.Label310.Text = "Label310"
        Me.TabPage14.Controls.Add(Me.Label310)
        Me.Label311.SetBounds(4, 4880, 150, 20)
        Me.Label311.Text = "Label311"
        Me.TabPage14.Controls.Add(Me.Label311)
        Me.Label312.SetBounds(158, 4880, 150, 20)
        Me.Label312.Text = "Label312"
        Me.TabPage14.Controls.Add(Me.Label312)
        Me.Label313.SetBounds(312, 4880, 150, 20)
        Me.Label313.Text = "Label313"
        Me.TabPage14.Controls.Add(Me.Label313)
        Me.Label314.SetBounds(466, 4880, 150, 20)
        Me.Label314.Text = "Label314"
        Me.TabPage14.Controls.Add(Me.Label314)
        Me.Label315.SetBounds(620, 4880, 150, 20)
        Me.Label315.Text = "Label315"
        Me.TabPage14.Controls.Add(Me.Label315)
        Me.Label316.SetBounds(774, 4880, 150, 20)
        Me.Label316.Text = "Label316"
        Me.TabPage14.Controls.Add(Me.Label316)
        Me.Label317.SetBounds(928, 4880, 150, 20)
        Me.Label317.Text = "Label317"
        Me.TabPage14.Controls.Add(Me.Label317)
        Me.Label318.SetBounds(4, 4904, 150, 20)
        Me.Label318.Text = "Label318"
        Me.TabPage14.Controls.Add(Me.Label318)
        Me.Label319.SetBounds(158, 4904, 150, 20)
        Me.Label319.Text = "Label319"
        Me.TabPage14.Controls.Add(Me.Label319)
        Me.ComboBox11.SetBounds(312, 4904, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox11)
        Me.Label320.SetBounds(466, 4904, 150, 20)
        Me.Label320.Text = "Label320"
        Me.TabPage14.Controls.Add(Me.Label320)
        Me.TextBox10.SetBounds(620, 4904, 120, 20)
        Me.TabPage14.Controls.Add(Me.TextBox10)
        Me.Label321.SetBounds(744, 4904, 150, 20)
        Me.Label321.Text = "Label321"
        Me.TabPage14.Controls.Add(Me.Label321)
        Me.MaskedTextBox4.SetBounds(898, 4904, 120, 20)
        Me.TabPage14.Controls.Add(Me.MaskedTextBox4)
        Me.Label322.SetBounds(4, 4929, 150, 20)
        Me.Label322.Text = "Label322"
        Me.TabPage14.Controls.Add(Me.Label322)
        Me.ComboBox12.SetBounds(158, 4929, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox12)
        Me.Label323.SetBounds(312, 4929, 150, 20)
        Me.Label323.Text = "Label323"
        Me.TabPage14.Controls.Add(Me.Label323)
        Me.ComboBox13.SetBounds(466, 4929, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox13)
        Me.Label324.SetBounds(620, 4929, 150, 20)
        Me.Label324.Text = "Label324"
        Me.TabPage14.Controls.Add(Me.Label324)
        Me.MaskedTextBox5.SetBounds(774, 4929, 120, 20)
        Me.TabPage14.Controls.Add(Me.MaskedTextBox5)
        Me.Label325.SetBounds(898, 4929, 150, 20)
        Me.Label325.Text = "Label325"
        Me.TabPage14.Controls.Add(Me.Label325)
        Me.TextBox11.SetBounds(4, 4954, 120, 20)
        Me.TabPage14.Controls.Add(Me.TextBox11)
        Me.Label326.SetBounds(128, 4954, 150, 20)
        Me.Label326.Text = "Label326"
        Me.TabPage14.Controls.Add(Me.Label326)
        Me.ComboBox14.SetBounds(282, 4954, 150, 21)
        Me.TabPage14.Controls.Add(Me.ComboBox14)
        Me.Label327.SetBounds(436, 4954, 150, 20)
        Me.Label327.Text = "Label327"
        Me.TabPage14.Controls.Add(Me.Label327)
        Me.TextBox12.SetBounds(158, 637, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox12)
        Me.Label328.SetBounds(282, 637, 150, 20)
        Me.Label328.Text = "Label328"
        Me.TabPage2.Controls.Add(Me.Label328)
        Me.Label329.SetBounds(436, 637, 150, 20)
        Me.Label329.Text = "Label329"
        Me.TabPage2.Controls.Add(Me.Label329)
        Me.ComboBox15.SetBounds(590, 637, 150, 21)
        Me.TabPage2.Controls.Add(Me.ComboBox15)
        Me.TextBox13.SetBounds(744, 637, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox13)
        Me.Label330.SetBounds(868, 637, 150, 20)
        Me.Label330.Text = "Label330"
        Me.TabPage2.Controls.Add(Me.Label330)
        Me.Label331.SetBounds(4, 662, 150, 20)
        Me.Label331.Text = "Label331"
        Me.TabPage2.Controls.Add(Me.Label331)
        Me.Label332.SetBounds(158, 662, 150, 20)
        Me.Label332.Text = "Label332"
        Me.TabPage2.Controls.Add(Me.Label332)
        Me.Label333.SetBounds(312, 662, 150, 20)
        Me.Label333.Text = "Label333"
        Me.TabPage2.Controls.Add(Me.Label333)
        Me.TextBox14.SetBounds(466, 662, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox14)
        Me.Label334.SetBounds(590, 662, 150, 20)
        Me.Label334.Text = "Label334"
        Me.TabPage2.Controls.Add(Me.Label334)
        Me.TextBox15.SetBounds(744, 662, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox15)
        Me.Label335.SetBounds(868, 662, 150, 20)
        Me.Label335.Text = "Label335"
        Me.TabPage2.Controls.Add(Me.Label335)
        Me.MaskedTextBox6.SetBounds(1022, 662, 120, 20)
        Me.TabPage2.Controls.Add(Me.MaskedTextBox6)
        Me.TextBox16.SetBounds(4, 686, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox16)
        Me.Label336.SetBounds(128, 686, 150, 20)
        Me.Label336.Text = "Label336"
        Me.TabPage2.Controls.Add(Me.Label336)
        Me.Label337.SetBounds(282, 686, 150, 20)
        Me.Label337.Text = "Label337"
        Me.TabPage2.Controls.Add(Me.Label337)
        Me.TextBox17.SetBounds(436, 686, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox17)
        Me.Label338.SetBounds(560, 686, 150, 20)
        Me.Label338.Text = "Label338"
        Me.TabPage2.Controls.Add(Me.Label338)
        Me.TextBox18.SetBounds(714, 686, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox18)
        Me.Label339.SetBounds(838, 686, 150, 20)
        Me.Label339.Text = "Label339"
        Me.TabPage2.Controls.Add(Me.Label339)
        Me.TextBox19.SetBounds(992, 686, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox19)
        Me.Label340.SetBounds(4, 710, 150, 20)
        Me.Label340.Text = "Label340"
        Me.TabPage2.Controls.Add(Me.Label340)
        Me.TextBox20.SetBounds(158, 710, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox20)
        Me.TextBox21.SetBounds(282, 710, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox21)
        Me.Label341.SetBounds(406, 710, 150, 20)
        Me.Label341.Text = "Label341"
        Me.TabPage2.Controls.Add(Me.Label341)
        Me.Label342.SetBounds(560, 710, 150, 20)
        Me.Label342.Text = "Label342"
        Me.TabPage2.Controls.Add(Me.Label342)
        Me.ComboBox16.SetBounds(714, 710, 150, 21)
        Me.TabPage2.Controls.Add(Me.ComboBox16)
        Me.TextBox22.SetBounds(868, 710, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox22)
        Me.Label343.SetBounds(992, 710, 150, 20)
        Me.Label343.Text = "Label343"
        Me.TabPage2.Controls.Add(Me.Label343)
        Me.Label344.SetBounds(4, 735, 150, 20)
        Me.Label344.Text = "Label344"
        Me.TabPage2.Controls.Add(Me.Label344)
        Me.TextBox23.SetBounds(158, 735, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox23)
        Me.Label345.SetBounds(282, 735, 150, 20)
        Me.Label345.Text = "Label345"
        Me.TabPage2.Controls.Add(Me.Label345)
        Me.Label346.SetBounds(436, 735, 150, 20)
        Me.Label346.Text = "Label346"
        Me.TabPage2.Controls.Add(Me.Label346)
        Me.TextBox24.SetBounds(590, 735, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox24)
        Me.Label347.SetBounds(714, 735, 150, 20)
        Me.Label347.Text = "Label347"
        Me.TabPage2.Controls.Add(Me.Label347)
        Me.TextBox25.SetBounds(868, 735, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox25)
        Me.TextBox26.SetBounds(992, 735, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox26)
        Me.TextBox27.SetBounds(4, 759, 120, 20)
        Me.TabPage2.Controls.Add(Me.TextBox27)
        Me.Label348.SetBounds(128, 759, 150, 20)
        Me.Label348.Text = "Label348"
        Me.TabPage2.Controls.Add(Me.Label348)
        Me.txtAuditorName.SetBounds(282, 759, 150, 21)
        Me.TabPage2.Controls.Add(Me.txtAuditorName)
        Me.cboAccountant.SetBounds(436, 759, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboAccountant)
        Me.Label33.SetBounds(590, 759, 150, 20)
        Me.Label33.Text = "Label33"
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.Label252.SetBounds(744, 759, 150, 20)
        Me.Label252.Text = "Label252"
        Me.TabPage2.Controls.Add(Me.Label252)
        Me.sprAuditSec.SetBounds(4, 784, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprAuditSec)
        Me.Label288.SetBounds(4, 968, 150, 20)
        Me.Label288.Text = "Label288"
        Me.TabPage2.Controls.Add(Me.Label288)
        Me.cbo92E.SetBounds(158, 968, 150, 21)
        Me.TabPage2.Controls.Add(Me.cbo92E)
        Me.Label291.SetBounds(312, 968, 150, 20)
        Me.Label291.Text = "Label291"
        Me.TabPage2.Controls.Add(Me.Label291)
        Me.cboSec44AAYesNo.SetBounds(466, 968, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboSec44AAYesNo)
        Me.Label292.SetBounds(620, 968, 150, 20)
        Me.Label292.Text = "Label292"
        Me.TabPage2.Controls.Add(Me.Label292)
        Me.txtAuditorMembershipNo.SetBounds(774, 968, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAuditorMembershipNo)
        Me.Label293.SetBounds(898, 968, 150, 20)
        Me.Label293.Text = "Label293"
        Me.TabPage2.Controls.Add(Me.Label293)
        Me.Label294.SetBounds(4, 993, 150, 20)
        Me.Label294.Text = "Label294"
        Me.TabPage2.Controls.Add(Me.Label294)
        Me.txtAuditorNameProprietorshipFirm.SetBounds(158, 993, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAuditorNameProprietorshipFirm)
        Me.cboSec44ABabYesNo.SetBounds(282, 993, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboSec44ABabYesNo)
        Me.Label295.SetBounds(436, 993, 150, 20)
        Me.Label295.Text = "Label295"
        Me.TabPage2.Controls.Add(Me.Label295)
        Me.mskAuditorPAN.SetBounds(590, 993, 120, 20)
        Me.TabPage2.Controls.Add(Me.mskAuditorPAN)
        Me.Label296.SetBounds(714, 993, 150, 20)
        Me.Label296.Text = "Label296"
        Me.TabPage2.Controls.Add(Me.Label296)
        Me.Label297.SetBounds(868, 993, 150, 20)
        Me.Label297.Text = "Label297"
        Me.TabPage2.Controls.Add(Me.Label297)
        Me.mskDateofAuditReport1.SetBounds(1022, 993, 120, 20)
        Me.TabPage2.Controls.Add(Me.mskDateofAuditReport1)
        Me.mskFurnishingDate.SetBounds(4, 1018, 120, 20)
        Me.TabPage2.Controls.Add(Me.mskFurnishingDate)
        Me.Label298.SetBounds(128, 1018, 150, 20)
        Me.Label298.Text = "Label298"
        Me.TabPage2.Controls.Add(Me.Label298)
        Me.Label72.SetBounds(620, 535, 150, 20)
        Me.Label72.Text = "Label72"
        Me.TabPage1.Controls.Add(Me.Label72)
        Me.txtTotalRenumeration.SetBounds(774, 535, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalRenumeration)
        Me.sprManagingCompany.SetBounds(4, 1042, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprManagingCompany)
        Me.cboIncFrmMemberOfAop.SetBounds(4, 1226, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboIncFrmMemberOfAop)
        Me.mskShareAOP.SetBounds(158, 1226, 120, 20)
        Me.TabPage2.Controls.Add(Me.mskShareAOP)
        Me.cboForeignCompany.SetBounds(282, 1226, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboForeignCompany)
        Me.cboMemberChange.SetBounds(436, 1226, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboMemberChange)
        Me.sprMemberInfo.SetBounds(4, 1251, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprMemberInfo)
        Me.Label299.SetBounds(4, 1435, 150, 20)
        Me.Label299.Text = "Label299"
        Me.TabPage2.Controls.Add(Me.Label299)
        Me.Label300.SetBounds(158, 1435, 150, 20)
        Me.Label300.Text = "Label300"
        Me.TabPage2.Controls.Add(Me.Label300)
        Me.Label301.SetBounds(312, 1435, 150, 20)
        Me.Label301.Text = "Label301"
        Me.TabPage2.Controls.Add(Me.Label301)
        Me.Label302.SetBounds(466, 1435, 150, 20)
        Me.Label302.Text = "Label302"
        Me.TabPage2.Controls.Add(Me.Label302)
        Me.Label303.SetBounds(620, 1435, 150, 20)
        Me.Label303.Text = "Label303"
        Me.TabPage2.Controls.Add(Me.Label303)
        Me.Label304.SetBounds(774, 1435, 150, 20)
        Me.Label304.Text = "Label304"
        Me.TabPage2.Controls.Add(Me.Label304)
        Me.sprBusinessActivity.SetBounds(4, 1459, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprBusinessActivity)
        Me.Label305.SetBounds(4, 1643, 150, 20)
        Me.Label305.Text = "Label305"
        Me.TabPage2.Controls.Add(Me.Label305)
        Me.Label306.SetBounds(158, 1643, 150, 20)
        Me.Label306.Text = "Label306"
        Me.TabPage2.Controls.Add(Me.Label306)
        Me.Label349.SetBounds(312, 1643, 150, 20)
        Me.Label349.Text = "Label349"
        Me.TabPage2.Controls.Add(Me.Label349)
        Me.lblDSCUseManual.SetBounds(466, 1643, 150, 20)
        Me.lblDSCUseManual.Text = "lblDSCUseManual"
        Me.TabPage2.Controls.Add(Me.lblDSCUseManual)
        Me.Label351.SetBounds(620, 1643, 150, 20)
        Me.Label351.Text = "Label351"
        Me.TabPage2.Controls.Add(Me.Label351)
        Me.Label352.SetBounds(774, 1643, 150, 20)
        Me.Label352.Text = "Label352"
        Me.TabPage2.Controls.Add(Me.Label352)
        Me.txtSchICDSTotal.SetBounds(928, 1643, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSchICDSTotal)
        Me.Label353.SetBounds(4, 1667, 150, 20)
        Me.Label353.Text = "Label353"
        Me.TabPage2.Controls.Add(Me.Label353)
        Me.sprSchICDS.SetBounds(4, 1691, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprSchICDS)
        Me.Label71.SetBounds(4, 1875, 150, 20)
        Me.Label71.Text = "Label71"
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.txtSchPTIIncome.SetBounds(158, 1875, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSchPTIIncome)
        Me.txtSchPTITDS.SetBounds(282, 1875, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSchPTITDS)
        Me.sprPTI.SetBounds(4, 1899, 1150, 180)
        Me.TabPage2.Controls.Add(Me.sprPTI)
        Me.Label177.SetBounds(4, 2083, 150, 20)
        Me.Label177.Text = "Label177"
        Me.TabPage2.Controls.Add(Me.Label177)
        Me.Label287.SetBounds(158, 2083, 150, 20)
        Me.Label287.Text = "Label287"
        Me.TabPage2.Controls.Add(Me.Label287)
        Me.Label286.SetBounds(312, 2083, 150, 20)
        Me.Label286.Text = "Label286"
        Me.TabPage2.Controls.Add(Me.Label286)
        Me.Label279.SetBounds(466, 2083, 150, 20)
        Me.Label279.Text = "Label279"
        Me.TabPage2.Controls.Add(Me.Label279)
        Me.Label289.SetBounds(620, 2083, 150, 20)
        Me.Label289.Text = "Label289"
        Me.TabPage2.Controls.Add(Me.Label289)
        Me.Label285.SetBounds(774, 2083, 150, 20)
        Me.Label285.Text = "Label285"
        Me.TabPage2.Controls.Add(Me.Label285)
        Me.Label282.SetBounds(928, 2083, 150, 20)
        Me.Label282.Text = "Label282"
        Me.TabPage2.Controls.Add(Me.Label282)
        Me.Label281.SetBounds(4, 2107, 150, 20)
        Me.Label281.Text = "Label281"
        Me.TabPage2.Controls.Add(Me.Label281)
        Me.Label280.SetBounds(158, 2107, 150, 20)
        Me.Label280.Text = "Label280"
        Me.TabPage2.Controls.Add(Me.Label280)
        Me.Label283.SetBounds(312, 2107, 150, 20)
        Me.Label283.Text = "Label283"
        Me.TabPage2.Controls.Add(Me.Label283)
        Me.Label284.SetBounds(466, 2107, 150, 20)
        Me.Label284.Text = "Label284"
        Me.TabPage2.Controls.Add(Me.Label284)
        Me.Label350.SetBounds(620, 2107, 150, 20)
        Me.Label350.Text = "Label350"
        Me.TabPage2.Controls.Add(Me.Label350)
        Me.lblDITLogin.SetBounds(774, 2107, 150, 20)
        Me.lblDITLogin.Text = "lblDITLogin"
        Me.TabPage2.Controls.Add(Me.lblDITLogin)
        Me.lblChrome.SetBounds(928, 2107, 150, 20)
        Me.lblChrome.Text = "lblChrome"
        Me.TabPage2.Controls.Add(Me.lblChrome)
        Me.Label354.SetBounds(4, 2131, 150, 20)
        Me.Label354.Text = "Label354"
        Me.TabPage2.Controls.Add(Me.Label354)
        Me.cboSubStatus.SetBounds(158, 2131, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboSubStatus)
        Me.cboStatus.Items.AddRange(New Object() {"", "Firm", "AOP/BOI", "Artificial juridical person", "Local authority"})
        Me.cboReturnCode.Items.AddRange(New Object() {"17-Revised Return-139(5)", "17", "18"})
        Me.cboResStatus.Items.AddRange(New Object() {"", "Non-Resident"})
        Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised"})
        Me.cboCountry.Items.AddRange(New Object() {"", "India"})
        Me.cboFormType.Items.AddRange(New Object() {"Revised", "Intimation u/s143(1)", "Defective Return u/s139(9)"})
        Me.cboAccType.Items.AddRange(New Object() {"", "Current", "Savings"})
        Me.cboYNOutsideIndia.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboAccountant.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo92E.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSec44AAYesNo.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSec44ABabYesNo.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIncFrmMemberOfAop.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboForeignCompany.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboMemberChange.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSubStatus.Items.AddRange(New Object() {"", "Partnership Firm", "Limited Liability Partnership", "Cooperative Society", "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act", "Cooperative Bank", "Any Other AOP/BOI", "Any other Trust/Institution", "Private Discretionary Trust", "Limited Liability Partner"})
        Me.sprBalanceSheet.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBalanceSheet_Sheet1})
        Me.sprBalanceSheet_Sheet1.RowCount = 128
        Me.sprBalanceSheet_Sheet1.ColumnCount = 10
        Me.FpSpread148.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread148.ActiveSheet.RowCount = 10
        Me.FpSpread148.ActiveSheet.ColumnCount = 10
        Me.sprPLDetails4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails4_Sheet1})
        Me.sprPLDetails4_Sheet1.RowCount = 10
        Me.sprPLDetails4_Sheet1.ColumnCount = 10
        Me.FpSpread150.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread150.ActiveSheet.RowCount = 10
        Me.FpSpread150.ActiveSheet.ColumnCount = 10
        Me.FpSpread151.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread151.ActiveSheet.RowCount = 10
        Me.FpSpread151.ActiveSheet.ColumnCount = 10
        Me.FpSpread152.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread152.ActiveSheet.RowCount = 10
        Me.FpSpread152.ActiveSheet.ColumnCount = 10
        Me.FpSpread153.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread153.ActiveSheet.RowCount = 10
        Me.FpSpread153.ActiveSheet.ColumnCount = 10
        Me.FpSpread154.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread154.ActiveSheet.RowCount = 10
        Me.FpSpread154.ActiveSheet.ColumnCount = 10
        Me.sprPLDetails3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails3_Sheet1})
        Me.sprPLDetails3_Sheet1.RowCount = 10
        Me.sprPLDetails3_Sheet1.ColumnCount = 10
        Me.FpSpread156.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread156.ActiveSheet.RowCount = 10
        Me.FpSpread156.ActiveSheet.ColumnCount = 10
        Me.FpSpread157.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread157.ActiveSheet.RowCount = 10
        Me.FpSpread157.ActiveSheet.ColumnCount = 10
        Me.FpSpread158.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread158.ActiveSheet.RowCount = 10
        Me.FpSpread158.ActiveSheet.ColumnCount = 10
        Me.FpSpread159.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread159.ActiveSheet.RowCount = 10
        Me.FpSpread159.ActiveSheet.ColumnCount = 10
        Me.FpSpread160.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread160.ActiveSheet.RowCount = 10
        Me.FpSpread160.ActiveSheet.ColumnCount = 10
        Me.sprPLDetails2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails2_Sheet1})
        Me.sprPLDetails2_Sheet1.RowCount = 10
        Me.sprPLDetails2_Sheet1.ColumnCount = 10
        Me.FpSpread162.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread162.ActiveSheet.RowCount = 10
        Me.FpSpread162.ActiveSheet.ColumnCount = 10
        Me.FpSpread163.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread163.ActiveSheet.RowCount = 10
        Me.FpSpread163.ActiveSheet.ColumnCount = 10
        Me.FpSpread164.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread164.ActiveSheet.RowCount = 10
        Me.FpSpread164.ActiveSheet.ColumnCount = 10
        Me.FpSpread165.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread165.ActiveSheet.RowCount = 10
        Me.FpSpread165.ActiveSheet.ColumnCount = 10
        Me.FpSpread166.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread166.ActiveSheet.RowCount = 10
        Me.FpSpread166.ActiveSheet.ColumnCount = 10
        Me.sprPLDetails1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails1_Sheet1})
        Me.sprPLDetails1_Sheet1.RowCount = 10
        Me.sprPLDetails1_Sheet1.ColumnCount = 10
        Me.FpSpread168.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread168.ActiveSheet.RowCount = 10
        Me.FpSpread168.ActiveSheet.ColumnCount = 10
        Me.FpSpread169.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread169.ActiveSheet.RowCount = 10
        Me.FpSpread169.ActiveSheet.ColumnCount = 10
        Me.FpSpread170.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread170.ActiveSheet.RowCount = 10
        Me.FpSpread170.ActiveSheet.ColumnCount = 10
        Me.FpSpread171.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread171.ActiveSheet.RowCount = 10
        Me.FpSpread171.ActiveSheet.ColumnCount = 10
        Me.sprPLAccount.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLAccount_Sheet1})
        Me.sprPLAccount_Sheet1.RowCount = 144
        Me.sprPLAccount_Sheet1.ColumnCount = 10
        Me.sprOI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOI_Sheet1})
        Me.sprOI_Sheet1.RowCount = 93
        Me.sprOI_Sheet1.ColumnCount = 10
        Me.sprFinishedProduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFinishedProduct_Sheet1})
        Me.sprFinishedProduct_Sheet1.RowCount = 10
        Me.sprFinishedProduct_Sheet1.ColumnCount = 10
        Me.sprRawmaterial.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRawmaterial_Sheet1})
        Me.sprRawmaterial_Sheet1.RowCount = 10
        Me.sprRawmaterial_Sheet1.ColumnCount = 10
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
        Me.sprDeduct8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct8_Sheet1})
        Me.sprDeduct8_Sheet1.RowCount = 10
        Me.sprDeduct8_Sheet1.ColumnCount = 10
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
        Me.sprDeduct9.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct9_Sheet1})
        Me.sprDeduct9_Sheet1.RowCount = 10
        Me.sprDeduct9_Sheet1.ColumnCount = 10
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
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG_Sheet1.RowCount = 71
        Me.sprLTCG_Sheet1.ColumnCount = 10
        Me.sprSetOffCY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetOffCY_Sheet1})
        Me.sprSetOffCY_Sheet1.RowCount = 10
        Me.sprSetOffCY_Sheet1.ColumnCount = 10
        Me.sprCGDeduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduct_Sheet1})
        Me.sprCGDeduct_Sheet1.RowCount = 10
        Me.sprCGDeduct_Sheet1.ColumnCount = 10
        Me.sprOSOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSOther_Sheet1})
        Me.sprOSOther_Sheet1.RowCount = 10
        Me.sprOSOther_Sheet1.ColumnCount = 10
        Me.sprSetoffBfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetoffBfLosses_Sheet1})
        Me.sprSetoffBfLosses_Sheet1.RowCount = 13
        Me.sprSetoffBfLosses_Sheet1.ColumnCount = 10
        Me.sprSch10AA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch10AA_Sheet1})
        Me.sprSch10AA_Sheet1.RowCount = 10
        Me.sprSch10AA_Sheet1.ColumnCount = 10
        Me.sprSch10A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch10A_Sheet1})
        Me.sprSch10A_Sheet1.RowCount = 10
        Me.sprSch10A_Sheet1.ColumnCount = 10
        Me.sprSchUD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchUD_Sheet1})
        Me.sprSchUD_Sheet1.RowCount = 10
        Me.sprSchUD_Sheet1.ColumnCount = 10
        Me.sprBfCfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBfCfLosses_Sheet1})
        Me.sprBfCfLosses_Sheet1.RowCount = 11
        Me.sprBfCfLosses_Sheet1.ColumnCount = 10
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
        Me.spr80ICIE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80ICIE_Sheet1})
        Me.spr80ICIE_Sheet1.RowCount = 13
        Me.spr80ICIE_Sheet1.ColumnCount = 10
        Me.sprSch80IB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IB_Sheet1})
        Me.sprSch80IB_Sheet1.RowCount = 12
        Me.sprSch80IB_Sheet1.ColumnCount = 10
        Me.sprSch80IA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IA_Sheet1})
        Me.sprSch80IA_Sheet1.RowCount = 10
        Me.sprSch80IA_Sheet1.ColumnCount = 10
        Me.sprSchAMTC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAMTC_Sheet1})
        Me.sprSchAMTC_Sheet1.RowCount = 15
        Me.sprSchAMTC_Sheet1.ColumnCount = 10
        Me.sprSCHAMT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSCHAMT_Sheet1})
        Me.sprSCHAMT_Sheet1.RowCount = 10
        Me.sprSCHAMT_Sheet1.ColumnCount = 10
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.RowCount = 10
        Me.sprTCS_Sheet1.ColumnCount = 10
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A_Sheet1.RowCount = 10
        Me.sprTDS16A_Sheet1.ColumnCount = 10
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax_Sheet1.RowCount = 10
        Me.sprAdvanceTax_Sheet1.ColumnCount = 10
        Me.sprITR2SchdFSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdFSI_Sheet1})
        Me.sprITR2SchdFSI_Sheet1.RowCount = 10
        Me.sprITR2SchdFSI_Sheet1.ColumnCount = 10
        Me.sprITR2SchdTR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdTR_Sheet1})
        Me.sprITR2SchdTR_Sheet1.RowCount = 10
        Me.sprITR2SchdTR_Sheet1.ColumnCount = 10
        Me.sprCurrYearSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrYearSetoff_Sheet1})
        Me.sprCurrYearSetoff_Sheet1.RowCount = 13
        Me.sprCurrYearSetoff_Sheet1.ColumnCount = 10
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction_Sheet1.RowCount = 10
        Me.sprDeduction_Sheet1.ColumnCount = 10
        Me.sprIncChargebleIT3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncChargebleIT3_Sheet1})
        Me.sprIncChargebleIT3_Sheet1.RowCount = 10
        Me.sprIncChargebleIT3_Sheet1.ColumnCount = 10
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.RowCount = 10
        Me.sprSchBA_Sheet1.ColumnCount = 10
        Me.sprHouseProperty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHouseProperty_Sheet1})
        Me.sprHouseProperty_Sheet1.RowCount = 10
        Me.sprHouseProperty_Sheet1.ColumnCount = 10
        Me.sprTenantDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTenantDetails_Sheet1})
        Me.sprTenantDetails_Sheet1.RowCount = 10
        Me.sprTenantDetails_Sheet1.ColumnCount = 10
        Me.sprSTCG4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG4_Sheet1})
        Me.sprSTCG4_Sheet1.RowCount = 10
        Me.sprSTCG4_Sheet1.ColumnCount = 10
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
        Me.sprTDS26QB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QB_Sheet1})
        Me.sprTDS26QB_Sheet1.RowCount = 10
        Me.sprTDS26QB_Sheet1.ColumnCount = 10
        Me.sprErrorReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprErrorReport_Sheet1})
        Me.sprErrorReport_Sheet1.RowCount = 10
        Me.sprErrorReport_Sheet1.ColumnCount = 10
        Me.sprCGSetOffLOsses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOffLOsses_Sheet1})
        Me.sprCGSetOffLOsses_Sheet1.RowCount = 10
        Me.sprCGSetOffLOsses_Sheet1.ColumnCount = 10
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread2.ActiveSheet.RowCount = 10
        Me.FpSpread2.ActiveSheet.ColumnCount = 10
        Me.FpSpread4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread4.ActiveSheet.RowCount = 10
        Me.FpSpread4.ActiveSheet.ColumnCount = 10
        Me.FpSpread9.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread9.ActiveSheet.RowCount = 10
        Me.FpSpread9.ActiveSheet.ColumnCount = 10
        Me.FpSpread10.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread10.ActiveSheet.RowCount = 10
        Me.FpSpread10.ActiveSheet.ColumnCount = 10
        Me.sprAuditSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditSec_Sheet1})
        Me.sprAuditSec_Sheet1.RowCount = 10
        Me.sprAuditSec_Sheet1.ColumnCount = 10
        Me.sprManagingCompany.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprManagingCompany_Sheet1})
        Me.sprManagingCompany_Sheet1.RowCount = 10
        Me.sprManagingCompany_Sheet1.ColumnCount = 10
        Me.sprMemberInfo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMemberInfo_Sheet1})
        Me.sprMemberInfo_Sheet1.RowCount = 10
        Me.sprMemberInfo_Sheet1.ColumnCount = 10
        Me.sprBusinessActivity.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusinessActivity_Sheet1})
        Me.sprBusinessActivity_Sheet1.RowCount = 10
        Me.sprBusinessActivity_Sheet1.ColumnCount = 10
        Me.sprSchICDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchICDS_Sheet1})
        Me.sprSchICDS_Sheet1.RowCount = 10
        Me.sprSchICDS_Sheet1.ColumnCount = 10
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI_Sheet1.RowCount = 10
        Me.sprPTI_Sheet1.ColumnCount = 10
        Me.ClientSize = New System.Drawing.Size(1200, 700)
        Me.Name = "frmITR516"
        Me.Text = "frmITR516"
        Me.ResumeLayout(False)
    End Sub
End Class
