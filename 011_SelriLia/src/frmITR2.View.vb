' The plainest working view of frmITR2: the code declares its controls but holds no InitializeComponent.
' Written for the build: every declared control is created under its tab page (from the validation grid's
' tab and control tags, else beside its neighbours in the declarations), in a plain grid layout; the
' handlers are joined by the Handles clauses of the other files.
Partial Class frmITR2

    Private Sub InitializeComponent()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtCGIncome = New System.Windows.Forms.TextBox()
        Me.txtLTCG = New System.Windows.Forms.TextBox()
        Me.txtLTCG20Per = New System.Windows.Forms.TextBox()
        Me.txtLTCG10Per = New System.Windows.Forms.TextBox()
        Me.txtTotalSTCG = New System.Windows.Forms.TextBox()
        Me.txtSTCG30Per = New System.Windows.Forms.TextBox()
        Me.txtSTCG15Per = New System.Windows.Forms.TextBox()
        Me.txtHPIncome = New System.Windows.Forms.TextBox()
        Me.txtSalIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtDeductionChapVIA = New System.Windows.Forms.TextBox()
        Me.txtSplIncome = New System.Windows.Forms.TextBox()
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtBfLossesSetOff = New System.Windows.Forms.TextBox()
        Me.txtBalanceAftSetOff = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCurrentYear = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherSourceIncome = New System.Windows.Forms.TextBox()
        Me.txtRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtIncSplRate = New System.Windows.Forms.TextBox()
        Me.txtOtherIncome = New System.Windows.Forms.TextBox()
        Me.txtAggregateIncome = New System.Windows.Forms.TextBox()
        Me.txtAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtSchSITotalIncome = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.txtInt234C = New System.Windows.Forms.TextBox()
        Me.txtInt234B = New System.Windows.Forms.TextBox()
        Me.txtInt234A = New System.Windows.Forms.TextBox()
        Me.txtRelief91 = New System.Windows.Forms.TextBox()
        Me.txtRelief90 = New System.Windows.Forms.TextBox()
        Me.txtRelief89 = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.txtGrossTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtEduCess = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableOnTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.txtSplRateTax = New System.Windows.Forms.TextBox()
        Me.txtNormalRateTax = New System.Windows.Forms.TextBox()
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.txtAggregateLiability = New System.Windows.Forms.TextBox()
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.txtNetTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtTotalRelief = New System.Windows.Forms.TextBox()
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxesPaid = New System.Windows.Forms.TextBox()
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.txtVerificationPAN = New System.Windows.Forms.TextBox()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.txtInterestIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendsIncome = New System.Windows.Forms.TextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.txtOtherGrossIncome = New System.Windows.Forms.TextBox()
        Me.sprCurrYearSetoff = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrYearSetoff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetoffBfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetoffBfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GB = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.spr80GD = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GC = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDonations = New System.Windows.Forms.TextBox()
        Me.txtTotal80GD = New System.Windows.Forms.TextBox()
        Me.txtTotal80GC = New System.Windows.Forms.TextBox()
        Me.txtTotal80GB = New System.Windows.Forms.TextBox()
        Me.txtTotal80GA = New System.Windows.Forms.TextBox()
        Me.sprMinorIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprMinorIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.txtOtherExemptIncome = New System.Windows.Forms.TextBox()
        Me.txtGrossAgri = New System.Windows.Forms.TextBox()
        Me.txtLTCGExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestExmptIncome = New System.Windows.Forms.TextBox()
        Me.sprTDS16 = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalTDS16 = New System.Windows.Forms.TextBox()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.txtTDS16A = New System.Windows.Forms.TextBox()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.txtElgAmtTotal80GA = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GD = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GC = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GB = New System.Windows.Forms.TextBox()
        Me.sprIncChargebleIT3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncChargebleIT3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtISchEITotal = New System.Windows.Forms.TextBox()
        Me.txtSchdSITotal = New System.Windows.Forms.TextBox()
        Me.sprITR2SchdFSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdFSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotIncDTANotAppl = New System.Windows.Forms.TextBox()
        Me.txtTotIncDTAAppl = New System.Windows.Forms.TextBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.sprSchdT = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdTR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchdTR = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FAA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAB = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAC = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAD = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAE = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAF = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAF_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboSch5A = New System.Windows.Forms.ComboBox()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.sprITR2Sch5A = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2Sch5A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboAccType = New System.Windows.Forms.ComboBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.txtTotalElgDonation = New System.Windows.Forms.TextBox()
        Me.txtIncChargableSal = New System.Windows.Forms.TextBox()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.txtTotalTaxRefund = New System.Windows.Forms.TextBox()
        Me.txtTaxReliefAY = New System.Windows.Forms.TextBox()
        Me.cboYNOutsideIndia = New System.Windows.Forms.ComboBox()
        Me.txtTxReliefUS90A = New System.Windows.Forms.TextBox()
        Me.txtTotTaxOnFSI = New System.Windows.Forms.TextBox()
        Me.txtSTCGAppRate = New System.Windows.Forms.TextBox()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.txtTaxPybleOnRebate = New System.Windows.Forms.TextBox()
        Me.txtRebate87A = New System.Windows.Forms.TextBox()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.Label227 = New System.Windows.Forms.Label()
        Me.Label232 = New System.Windows.Forms.Label()
        Me.txtIncChrgAtSpecialRate = New System.Windows.Forms.TextBox()
        Me.txtOthIncomeUndXIIA = New System.Windows.Forms.TextBox()
        Me.txtWinningFromLotteries = New System.Windows.Forms.TextBox()
        Me.Label236 = New System.Windows.Forms.Label()
        Me.Label235 = New System.Windows.Forms.Label()
        Me.Label234 = New System.Windows.Forms.Label()
        Me.Label233 = New System.Windows.Forms.Label()
        Me.txtBalanceOtherSources = New System.Windows.Forms.TextBox()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.sprCGDeduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCGSetOffLOsses = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOffLOsses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetOffCY = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetOffCY_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.rdoNo = New System.Windows.Forms.RadioButton()
        Me.rdoYes = New System.Windows.Forms.RadioButton()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.cboCivilCode = New System.Windows.Forms.ComboBox()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.mskReprPAN = New System.Windows.Forms.TextBox()
        Me.txtReprAddress = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.sprSTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.sprLTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDeductPAN = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductClaim = New System.Windows.Forms.TextBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtTotalCG = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtTotalSATax = New System.Windows.Forms.TextBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.cboTR = New System.Windows.Forms.ComboBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.pnlLTCG1 = New System.Windows.Forms.Panel()
        Me.sprDeduct1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnLTCG1 = New System.Windows.Forms.Button()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.FpSpread16 = New FarPoint.Win.Spread.FpSpread()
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
        Me.txtTotalLTCG = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.txtTotalCGSTCG = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.txtSITAXTotal = New System.Windows.Forms.TextBox()
        Me.sprHouseProperty = New FarPoint.Win.Spread.FpSpread()
        Me.sprHouseProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txTownedPropertyValue = New System.Windows.Forms.TextBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.sprTDS26QB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSellerTDS = New System.Windows.Forms.TextBox()
        Me.Label142 = New System.Windows.Forms.Label()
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
        Me.txtIntermediaryCity = New System.Windows.Forms.TextBox()
        Me.txtIntemediaryName = New System.Windows.Forms.TextBox()
        Me.chkERI = New System.Windows.Forms.CheckBox()
        Me.cboFormType = New System.Windows.Forms.ComboBox()
        Me.txtIFSC = New System.Windows.Forms.TextBox()
        Me.txtBankAcNumber = New System.Windows.Forms.TextBox()
        Me.txtNoticeNo = New System.Windows.Forms.TextBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.pnlLTCG6 = New System.Windows.Forms.Panel()
        Me.grpITR2CoOwnProperty = New System.Windows.Forms.GroupBox()
        Me.sprITR2CoOwnerProp = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2CoOwnerProp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.txtDTAA = New System.Windows.Forms.TextBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.pnlSTCG1 = New System.Windows.Forms.Panel()
        Me.Panel57 = New System.Windows.Forms.Panel()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.FpSpread9 = New FarPoint.Win.Spread.FpSpread()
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
        Me.pnlSTCG2 = New System.Windows.Forms.Panel()
        Me.sprSTCG2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel49 = New System.Windows.Forms.Panel()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.FpSpread43 = New FarPoint.Win.Spread.FpSpread()
        Me.btnSTCG2 = New System.Windows.Forms.Button()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.FpSpread49 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel53 = New System.Windows.Forms.Panel()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.FpSpread52 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG7 = New System.Windows.Forms.Panel()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.FpSpread40 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel42 = New System.Windows.Forms.Panel()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.FpSpread42 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.FpSpread48 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG7 = New System.Windows.Forms.Button()
        Me.pnlLTCG8 = New System.Windows.Forms.Panel()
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
        Me.txtExpenditureIncome = New System.Windows.Forms.TextBox()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.txtNetAgriIncome = New System.Windows.Forms.TextBox()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.txtUnabsorbedAgriIncome = New System.Windows.Forms.TextBox()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.sprITR2SchFAG = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.txtPassport = New System.Windows.Forms.TextBox()
        Me.cboAadhar = New System.Windows.Forms.ComboBox()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.txtNoofBankAcc = New System.Windows.Forms.TextBox()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.btnTenantDetails = New System.Windows.Forms.Button()
        Me.sprTenantDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTenantDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbTenant = New System.Windows.Forms.GroupBox()
        Me.sprBfCfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprBfCfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDeduct7 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct7_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDeduct8 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct8_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDTAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOS2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOS2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeductionAllowable = New System.Windows.Forms.TextBox()
        Me.chkOldStyle = New System.Windows.Forms.CheckBox()
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAL_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cbo94AYes = New System.Windows.Forms.ComboBox()
        Me.cboBenefitUs115HFlg = New System.Windows.Forms.ComboBox()
        Me.sprOtherGross_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetOffCY17_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtAadharId = New System.Windows.Forms.TextBox()
        Me.txtOS115BBDA = New System.Windows.Forms.TextBox()
        Me.txtOS115BBF = New System.Windows.Forms.TextBox()
        Me.txtTotalAdvanceTax = New System.Windows.Forms.TextBox()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.txtTRPName = New System.Windows.Forms.TextBox()
        Me.txtTRPIDNo = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtFormPlace = New System.Windows.Forms.TextBox()
        Me.txtTRPAmount = New System.Windows.Forms.TextBox()
        Me.sprSalary = New FarPoint.Win.Spread.FpSpread()
        Me.sprSalary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSalaryIncome = New System.Windows.Forms.TextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.txtHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtArrearsOfRent = New System.Windows.Forms.TextBox()
        Me.txtRentEarlierYear = New System.Windows.Forms.TextBox()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.txtTotalInterestPayable = New System.Windows.Forms.TextBox()
        Me.txtTotal30Perct = New System.Windows.Forms.TextBox()
        Me.txtTotalBalance = New System.Windows.Forms.TextBox()
        Me.txtTotalHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalHPIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalBPlusC = New System.Windows.Forms.TextBox()
        Me.txtTaxesPaidToLA = New System.Windows.Forms.TextBox()
        Me.txtRentUnrealised = New System.Windows.Forms.TextBox()
        Me.txtTotalAnnualLetableValue = New System.Windows.Forms.TextBox()
        Me.cmdDetailsOfCoOwner = New System.Windows.Forms.Button()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.sprOSOther = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSOther_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.txtOtherSourceIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtDeductionSec57RaceHorse = New System.Windows.Forms.TextBox()
        Me.txtReceiptRaceHorse = New System.Windows.Forms.TextBox()
        Me.txtOtherIncomeOthSource = New System.Windows.Forms.TextBox()
        Me.txtIncomeFrmOthSrc = New System.Windows.Forms.TextBox()
        Me.txtTotalSec57 = New System.Windows.Forms.TextBox()
        Me.txtDepreciationSec57 = New System.Windows.Forms.TextBox()
        Me.txtExpensesSec57 = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherSourcesIncome = New System.Windows.Forms.TextBox()
        Me.txtRentalIncome = New System.Windows.Forms.TextBox()
        Me.txtReprName = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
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
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCrYear = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.sprSchAL = New FarPoint.Win.Spread.FpSpread()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.lblChrome = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Panel3.Name = "Panel3"
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage2.Name = "TabPage2"
        Me.Label2.Name = "Label2"
        Me.txtAY.Name = "txtAY"
        Me.btnPrev.Name = "btnPrev"
        Me.btnNext.Name = "btnNext"
        Me.Panel1.Name = "Panel1"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage14.Name = "TabPage14"
        Me.Label50.Name = "Label50"
        Me.Label49.Name = "Label49"
        Me.Label48.Name = "Label48"
        Me.Label47.Name = "Label47"
        Me.Label46.Name = "Label46"
        Me.Label45.Name = "Label45"
        Me.Label44.Name = "Label44"
        Me.Label43.Name = "Label43"
        Me.Label42.Name = "Label42"
        Me.Label41.Name = "Label41"
        Me.Label40.Name = "Label40"
        Me.Label39.Name = "Label39"
        Me.Label38.Name = "Label38"
        Me.Label37.Name = "Label37"
        Me.Label36.Name = "Label36"
        Me.Label35.Name = "Label35"
        Me.Label60.Name = "Label60"
        Me.Label59.Name = "Label59"
        Me.Label58.Name = "Label58"
        Me.Label57.Name = "Label57"
        Me.Label56.Name = "Label56"
        Me.Label55.Name = "Label55"
        Me.Label54.Name = "Label54"
        Me.Label52.Name = "Label52"
        Me.Label51.Name = "Label51"
        Me.Label61.Name = "Label61"
        Me.txtCGIncome.Name = "txtCGIncome"
        Me.txtLTCG.Name = "txtLTCG"
        Me.txtLTCG20Per.Name = "txtLTCG20Per"
        Me.txtLTCG10Per.Name = "txtLTCG10Per"
        Me.txtTotalSTCG.Name = "txtTotalSTCG"
        Me.txtSTCG30Per.Name = "txtSTCG30Per"
        Me.txtSTCG15Per.Name = "txtSTCG15Per"
        Me.txtHPIncome.Name = "txtHPIncome"
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.txtBalanceTotalIncome.Name = "txtBalanceTotalIncome"
        Me.txtDeductionChapVIA.Name = "txtDeductionChapVIA"
        Me.txtSplIncome.Name = "txtSplIncome"
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtBfLossesSetOff.Name = "txtBfLossesSetOff"
        Me.txtBalanceAftSetOff.Name = "txtBalanceAftSetOff"
        Me.txtLossesOfCurrentYear.Name = "txtLossesOfCurrentYear"
        Me.txtTotalOtherSourceIncome.Name = "txtTotalOtherSourceIncome"
        Me.txtRaceHorseIncome.Name = "txtRaceHorseIncome"
        Me.txtIncSplRate.Name = "txtIncSplRate"
        Me.txtOtherIncome.Name = "txtOtherIncome"
        Me.txtAggregateIncome.Name = "txtAggregateIncome"
        Me.txtAgriIncome.Name = "txtAgriIncome"
        Me.txtSchSITotalIncome.Name = "txtSchSITotalIncome"
        Me.Label95.Name = "Label95"
        Me.Label94.Name = "Label94"
        Me.Label93.Name = "Label93"
        Me.Label92.Name = "Label92"
        Me.Label91.Name = "Label91"
        Me.Label90.Name = "Label90"
        Me.Label89.Name = "Label89"
        Me.Label88.Name = "Label88"
        Me.Label87.Name = "Label87"
        Me.Label86.Name = "Label86"
        Me.Label85.Name = "Label85"
        Me.Label84.Name = "Label84"
        Me.Label83.Name = "Label83"
        Me.Label82.Name = "Label82"
        Me.Label81.Name = "Label81"
        Me.Label80.Name = "Label80"
        Me.Label107.Name = "Label107"
        Me.Label106.Name = "Label106"
        Me.Label105.Name = "Label105"
        Me.Label104.Name = "Label104"
        Me.Label103.Name = "Label103"
        Me.Label102.Name = "Label102"
        Me.Label101.Name = "Label101"
        Me.Label99.Name = "Label99"
        Me.Label98.Name = "Label98"
        Me.Label97.Name = "Label97"
        Me.txtInt234C.Name = "txtInt234C"
        Me.txtInt234B.Name = "txtInt234B"
        Me.txtInt234A.Name = "txtInt234A"
        Me.txtRelief91.Name = "txtRelief91"
        Me.txtRelief90.Name = "txtRelief90"
        Me.txtRelief89.Name = "txtRelief89"
        Me.Label111.Name = "Label111"
        Me.Label110.Name = "Label110"
        Me.txtGrossTaxLiability.Name = "txtGrossTaxLiability"
        Me.txtEduCess.Name = "txtEduCess"
        Me.txtTaxPayableOnTotalIncome.Name = "txtTaxPayableOnTotalIncome"
        Me.txtRebate.Name = "txtRebate"
        Me.txtSplRateTax.Name = "txtSplRateTax"
        Me.txtNormalRateTax.Name = "txtNormalRateTax"
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.txtAggregateLiability.Name = "txtAggregateLiability"
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.txtNetTaxLiability.Name = "txtNetTaxLiability"
        Me.txtTotalRelief.Name = "txtTotalRelief"
        Me.txtRefund.Name = "txtRefund"
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txtTotalTaxesPaid.Name = "txtTotalTaxesPaid"
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFullName.Name = "txtFullName"
        Me.Label131.Name = "Label131"
        Me.Label130.Name = "Label130"
        Me.txtInterestIncome.Name = "txtInterestIncome"
        Me.txtDividendsIncome.Name = "txtDividendsIncome"
        Me.Label175.Name = "Label175"
        Me.txtOtherGrossIncome.Name = "txtOtherGrossIncome"
        Me.sprCurrYearSetoff.Name = "sprCurrYearSetoff"
        Me.sprSetoffBfLosses.Name = "sprSetoffBfLosses"
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.Label180.Name = "Label180"
        Me.sprDeduction.Name = "sprDeduction"
        Me.spr80GB.Name = "spr80GB"
        Me.spr80GA.Name = "spr80GA"
        Me.Label185.Name = "Label185"
        Me.Label184.Name = "Label184"
        Me.Label183.Name = "Label183"
        Me.Label182.Name = "Label182"
        Me.Label181.Name = "Label181"
        Me.spr80GD.Name = "spr80GD"
        Me.spr80GC.Name = "spr80GC"
        Me.txtTotalDonations.Name = "txtTotalDonations"
        Me.txtTotal80GD.Name = "txtTotal80GD"
        Me.txtTotal80GC.Name = "txtTotal80GC"
        Me.txtTotal80GB.Name = "txtTotal80GB"
        Me.txtTotal80GA.Name = "txtTotal80GA"
        Me.sprMinorIncome.Name = "sprMinorIncome"
        Me.Label194.Name = "Label194"
        Me.Label193.Name = "Label193"
        Me.Label189.Name = "Label189"
        Me.Label188.Name = "Label188"
        Me.Label187.Name = "Label187"
        Me.Label186.Name = "Label186"
        Me.txtOtherExemptIncome.Name = "txtOtherExemptIncome"
        Me.txtGrossAgri.Name = "txtGrossAgri"
        Me.txtLTCGExmptIncome.Name = "txtLTCGExmptIncome"
        Me.txtDividendExmptIncome.Name = "txtDividendExmptIncome"
        Me.txtInterestExmptIncome.Name = "txtInterestExmptIncome"
        Me.sprTDS16.Name = "sprTDS16"
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.txtTotalTDS16.Name = "txtTotalTDS16"
        Me.Label195.Name = "Label195"
        Me.txtTDS16A.Name = "txtTDS16A"
        Me.Label196.Name = "Label196"
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.sprValidation.Name = "sprValidation"
        Me.txtElgAmtTotal80GA.Name = "txtElgAmtTotal80GA"
        Me.txtElgAmtTotal80GD.Name = "txtElgAmtTotal80GD"
        Me.txtElgAmtTotal80GC.Name = "txtElgAmtTotal80GC"
        Me.txtElgAmtTotal80GB.Name = "txtElgAmtTotal80GB"
        Me.sprIncChargebleIT3.Name = "sprIncChargebleIT3"
        Me.txtISchEITotal.Name = "txtISchEITotal"
        Me.txtSchdSITotal.Name = "txtSchdSITotal"
        Me.sprITR2SchdFSI.Name = "sprITR2SchdFSI"
        Me.txtTotIncDTANotAppl.Name = "txtTotIncDTANotAppl"
        Me.txtTotIncDTAAppl.Name = "txtTotIncDTAAppl"
        Me.Label200.Name = "Label200"
        Me.Label198.Name = "Label198"
        Me.sprSchdT.Name = "sprSchdT"
        Me.sprITR2SchdTR.Name = "sprITR2SchdTR"
        Me.sprSchITR2FAA.Name = "sprSchITR2FAA"
        Me.sprITR2SchFAB.Name = "sprITR2SchFAB"
        Me.sprITR2SchFAC.Name = "sprITR2SchFAC"
        Me.sprITR2SchFAD.Name = "sprITR2SchFAD"
        Me.sprITR2SchFAE.Name = "sprITR2SchFAE"
        Me.sprITR2SchFAF.Name = "sprITR2SchFAF"
        Me.cboSch5A.Name = "cboSch5A"
        Me.Label220.Name = "Label220"
        Me.sprITR2Sch5A.Name = "sprITR2Sch5A"
        Me.cboAccType.Name = "cboAccType"
        Me.Label201.Name = "Label201"
        Me.txtTotalElgDonation.Name = "txtTotalElgDonation"
        Me.txtIncChargableSal.Name = "txtIncChargableSal"
        Me.Label221.Name = "Label221"
        Me.Label219.Name = "Label219"
        Me.Label218.Name = "Label218"
        Me.txtTotalTaxRefund.Name = "txtTotalTaxRefund"
        Me.txtTaxReliefAY.Name = "txtTaxReliefAY"
        Me.cboYNOutsideIndia.Name = "cboYNOutsideIndia"
        Me.txtTxReliefUS90A.Name = "txtTxReliefUS90A"
        Me.txtTotTaxOnFSI.Name = "txtTotTaxOnFSI"
        Me.txtSTCGAppRate.Name = "txtSTCGAppRate"
        Me.Label222.Name = "Label222"
        Me.txtTaxPybleOnRebate.Name = "txtTaxPybleOnRebate"
        Me.txtRebate87A.Name = "txtRebate87A"
        Me.Label226.Name = "Label226"
        Me.Label225.Name = "Label225"
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.Label227.Name = "Label227"
        Me.Label232.Name = "Label232"
        Me.txtIncChrgAtSpecialRate.Name = "txtIncChrgAtSpecialRate"
        Me.txtOthIncomeUndXIIA.Name = "txtOthIncomeUndXIIA"
        Me.txtWinningFromLotteries.Name = "txtWinningFromLotteries"
        Me.Label236.Name = "Label236"
        Me.Label235.Name = "Label235"
        Me.Label234.Name = "Label234"
        Me.Label233.Name = "Label233"
        Me.txtBalanceOtherSources.Name = "txtBalanceOtherSources"
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage16.Name = "TabPage16"
        Me.sprCGDeduct.Name = "sprCGDeduct"
        Me.sprCGSetOffLOsses.Name = "sprCGSetOffLOsses"
        Me.sprSetOffCY.Name = "sprSetOffCY"
        Me.Label155.Name = "Label155"
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.TabPage1.Name = "TabPage1"
        Me.rdoNo.Name = "rdoNo"
        Me.rdoYes.Name = "rdoYes"
        Me.cboCountry.Name = "cboCountry"
        Me.txtEmail2.Name = "txtEmail2"
        Me.cboCivilCode.Name = "cboCivilCode"
        Me.Label231.Name = "Label231"
        Me.Label33.Name = "Label33"
        Me.Label192.Name = "Label192"
        Me.mskReprPAN.Name = "mskReprPAN"
        Me.txtReprAddress.Name = "txtReprAddress"
        Me.Label191.Name = "Label191"
        Me.Label76.Name = "Label76"
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage19.Name = "TabPage19"
        Me.sprSTCG.Name = "sprSTCG"
        Me.Label3.Name = "Label3"
        Me.Label77.Name = "Label77"
        Me.sprLTCG.Name = "sprLTCG"
        Me.txtDeductPAN.Name = "txtDeductPAN"
        Me.txtTotalDeductClaim.Name = "txtTotalDeductClaim"
        Me.Label143.Name = "Label143"
        Me.Label78.Name = "Label78"
        Me.txtTotalCG.Name = "txtTotalCG"
        Me.Label96.Name = "Label96"
        Me.Label79.Name = "Label79"
        Me.Label108.Name = "Label108"
        Me.txtTotalSATax.Name = "txtTotalSATax"
        Me.Label113.Name = "Label113"
        Me.Label114.Name = "Label114"
        Me.Label115.Name = "Label115"
        Me.cboTR.Name = "cboTR"
        Me.Label121.Name = "Label121"
        Me.Label120.Name = "Label120"
        Me.Label119.Name = "Label119"
        Me.Label118.Name = "Label118"
        Me.Label117.Name = "Label117"
        Me.Label116.Name = "Label116"
        Me.Label124.Name = "Label124"
        Me.Label125.Name = "Label125"
        Me.pnlLTCG1.Name = "pnlLTCG1"
        Me.sprDeduct1.Name = "sprDeduct1"
        Me.btnLTCG1.Name = "btnLTCG1"
        Me.Panel12.Name = "Panel12"
        Me.Button10.Name = "Button10"
        Me.FpSpread16.Name = "FpSpread16"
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
        Me.txtTotalLTCG.Name = "txtTotalLTCG"
        Me.Label126.Name = "Label126"
        Me.txtTotalCGSTCG.Name = "txtTotalCGSTCG"
        Me.Label127.Name = "Label127"
        Me.txtSITAXTotal.Name = "txtSITAXTotal"
        Me.sprHouseProperty.Name = "sprHouseProperty"
        Me.txTownedPropertyValue.Name = "txTownedPropertyValue"
        Me.Label132.Name = "Label132"
        Me.Label128.Name = "Label128"
        Me.Label141.Name = "Label141"
        Me.sprTDS26QB.Name = "sprTDS26QB"
        Me.txtSellerTDS.Name = "txtSellerTDS"
        Me.Label142.Name = "Label142"
        Me.picValidateXML.Name = "picValidateXML"
        Me.PicPrint.Name = "PicPrint"
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.PicValidateData.Name = "PicValidateData"
        Me.PicUploadReturn.Name = "PicUploadReturn"
        Me.PicImportXML.Name = "PicImportXML"
        Me.PicGenerateXML.Name = "PicGenerateXML"
        Me.PicPreview.Name = "PicPreview"
        Me.PicSave.Name = "PicSave"
        Me.txtIntermediaryCity.Name = "txtIntermediaryCity"
        Me.txtIntemediaryName.Name = "txtIntemediaryName"
        Me.chkERI.Name = "chkERI"
        Me.cboFormType.Name = "cboFormType"
        Me.txtIFSC.Name = "txtIFSC"
        Me.txtBankAcNumber.Name = "txtBankAcNumber"
        Me.txtNoticeNo.Name = "txtNoticeNo"
        Me.Label163.Name = "Label163"
        Me.pnlLTCG6.Name = "pnlLTCG6"
        Me.grpITR2CoOwnProperty.Name = "grpITR2CoOwnProperty"
        Me.sprITR2CoOwnerProp.Name = "sprITR2CoOwnerProp"
        Me.Label164.Name = "Label164"
        Me.txtDTAA.Name = "txtDTAA"
        Me.Label165.Name = "Label165"
        Me.Label167.Name = "Label167"
        Me.Label100.Name = "Label100"
        Me.pnlSTCG1.Name = "pnlSTCG1"
        Me.Panel57.Name = "Panel57"
        Me.Button47.Name = "Button47"
        Me.FpSpread9.Name = "FpSpread9"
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
        Me.pnlSTCG2.Name = "pnlSTCG2"
        Me.sprSTCG2.Name = "sprSTCG2"
        Me.Panel49.Name = "Panel49"
        Me.Button38.Name = "Button38"
        Me.FpSpread43.Name = "FpSpread43"
        Me.btnSTCG2.Name = "btnSTCG2"
        Me.Panel50.Name = "Panel50"
        Me.Button49.Name = "Button49"
        Me.FpSpread49.Name = "FpSpread49"
        Me.Panel53.Name = "Panel53"
        Me.Button52.Name = "Button52"
        Me.FpSpread52.Name = "FpSpread52"
        Me.pnlLTCG7.Name = "pnlLTCG7"
        Me.Panel39.Name = "Panel39"
        Me.Button13.Name = "Button13"
        Me.FpSpread1.Name = "FpSpread1"
        Me.Panel40.Name = "Panel40"
        Me.Button40.Name = "Button40"
        Me.FpSpread40.Name = "FpSpread40"
        Me.Panel42.Name = "Panel42"
        Me.Button42.Name = "Button42"
        Me.FpSpread42.Name = "FpSpread42"
        Me.Panel43.Name = "Panel43"
        Me.Button48.Name = "Button48"
        Me.FpSpread48.Name = "FpSpread48"
        Me.btnLTCG7.Name = "btnLTCG7"
        Me.pnlLTCG8.Name = "pnlLTCG8"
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
        Me.txtExpenditureIncome.Name = "txtExpenditureIncome"
        Me.Label176.Name = "Label176"
        Me.txtNetAgriIncome.Name = "txtNetAgriIncome"
        Me.Label197.Name = "Label197"
        Me.txtUnabsorbedAgriIncome.Name = "txtUnabsorbedAgriIncome"
        Me.Label177.Name = "Label177"
        Me.sprITR2SchFAG.Name = "sprITR2SchFAG"
        Me.Label199.Name = "Label199"
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.Label109.Name = "Label109"
        Me.txtPassport.Name = "txtPassport"
        Me.cboAadhar.Name = "cboAadhar"
        Me.txtBankName.Name = "txtBankName"
        Me.txtNoofBankAcc.Name = "txtNoofBankAcc"
        Me.Label168.Name = "Label168"
        Me.Label202.Name = "Label202"
        Me.sprSchBA.Name = "sprSchBA"
        Me.Label203.Name = "Label203"
        Me.btnTenantDetails.Name = "btnTenantDetails"
        Me.sprTenantDetails.Name = "sprTenantDetails"
        Me.grbTenant.Name = "grbTenant"
        Me.sprBfCfLosses.Name = "sprBfCfLosses"
        Me.mnuOption.Name = "mnuOption"
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPrint.Name = "mnuPrint"
        Me.sprDeduct7.Name = "sprDeduct7"
        Me.sprDeduct8.Name = "sprDeduct8"
        Me.sprOS2.Name = "sprOS2"
        Me.txtTotalDeductionAllowable.Name = "txtTotalDeductionAllowable"
        Me.chkOldStyle.Name = "chkOldStyle"
        Me.lblDSCUseManual.Name = "lblDSCUseManual"
        Me.cbo94AYes.Name = "cbo94AYes"
        Me.cboBenefitUs115HFlg.Name = "cboBenefitUs115HFlg"
        Me.txtAadharId.Name = "txtAadharId"
        Me.txtOS115BBDA.Name = "txtOS115BBDA"
        Me.txtOS115BBF.Name = "txtOS115BBF"
        Me.txtTotalAdvanceTax.Name = "txtTotalAdvanceTax"
        Me.txtZipCode.Name = "txtZipCode"
        Me.Label129.Name = "Label129"
        Me.Label123.Name = "Label123"
        Me.Label122.Name = "Label122"
        Me.Label135.Name = "Label135"
        Me.txtTRPName.Name = "txtTRPName"
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.Label134.Name = "Label134"
        Me.Label133.Name = "Label133"
        Me.mskFormDate.Name = "mskFormDate"
        Me.txtFormPlace.Name = "txtFormPlace"
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.sprSalary.Name = "sprSalary"
        Me.txtSalaryIncome.Name = "txtSalaryIncome"
        Me.Label136.Name = "Label136"
        Me.txtHousePropIncome.Name = "txtHousePropIncome"
        Me.txtArrearsOfRent.Name = "txtArrearsOfRent"
        Me.txtRentEarlierYear.Name = "txtRentEarlierYear"
        Me.Label140.Name = "Label140"
        Me.Label139.Name = "Label139"
        Me.Label138.Name = "Label138"
        Me.Label137.Name = "Label137"
        Me.txtTotalInterestPayable.Name = "txtTotalInterestPayable"
        Me.txtTotal30Perct.Name = "txtTotal30Perct"
        Me.txtTotalBalance.Name = "txtTotalBalance"
        Me.txtTotalHousePropIncome.Name = "txtTotalHousePropIncome"
        Me.txtTotalHPIncome.Name = "txtTotalHPIncome"
        Me.txtTotalBPlusC.Name = "txtTotalBPlusC"
        Me.txtTaxesPaidToLA.Name = "txtTaxesPaidToLA"
        Me.txtRentUnrealised.Name = "txtRentUnrealised"
        Me.txtTotalAnnualLetableValue.Name = "txtTotalAnnualLetableValue"
        Me.cmdDetailsOfCoOwner.Name = "cmdDetailsOfCoOwner"
        Me.Label144.Name = "Label144"
        Me.Label152.Name = "Label152"
        Me.Label151.Name = "Label151"
        Me.Label150.Name = "Label150"
        Me.Label149.Name = "Label149"
        Me.Label148.Name = "Label148"
        Me.Label147.Name = "Label147"
        Me.Label146.Name = "Label146"
        Me.Label145.Name = "Label145"
        Me.Label154.Name = "Label154"
        Me.Label153.Name = "Label153"
        Me.sprOSOther.Name = "sprOSOther"
        Me.Label161.Name = "Label161"
        Me.Label160.Name = "Label160"
        Me.Label159.Name = "Label159"
        Me.Label158.Name = "Label158"
        Me.Label157.Name = "Label157"
        Me.Label156.Name = "Label156"
        Me.txtOtherSourceIncome.Name = "txtOtherSourceIncome"
        Me.txtBalanceRaceHorseIncome.Name = "txtBalanceRaceHorseIncome"
        Me.txtDeductionSec57RaceHorse.Name = "txtDeductionSec57RaceHorse"
        Me.txtReceiptRaceHorse.Name = "txtReceiptRaceHorse"
        Me.txtOtherIncomeOthSource.Name = "txtOtherIncomeOthSource"
        Me.txtIncomeFrmOthSrc.Name = "txtIncomeFrmOthSrc"
        Me.txtTotalSec57.Name = "txtTotalSec57"
        Me.txtDepreciationSec57.Name = "txtDepreciationSec57"
        Me.txtExpensesSec57.Name = "txtExpensesSec57"
        Me.txtTotalOtherSourcesIncome.Name = "txtTotalOtherSourcesIncome"
        Me.txtRentalIncome.Name = "txtRentalIncome"
        Me.txtReprName.Name = "txtReprName"
        Me.Label32.Name = "Label32"
        Me.Label190.Name = "Label190"
        Me.Label31.Name = "Label31"
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.Label30.Name = "Label30"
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
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.Label34.Name = "Label34"
        Me.txtTotal.Name = "txtTotal"
        Me.txtLossesOfCrYear.Name = "txtLossesOfCrYear"
        Me.Label53.Name = "Label53"
        Me.Label21.Name = "Label21"
        Me.Label62.Name = "Label62"
        Me.Label64.Name = "Label64"
        Me.Label63.Name = "Label63"
        Me.Label65.Name = "Label65"
        Me.Label66.Name = "Label66"
        Me.Label67.Name = "Label67"
        Me.Label68.Name = "Label68"
        Me.Label69.Name = "Label69"
        Me.TabPage17.Name = "TabPage17"
        Me.Label70.Name = "Label70"
        Me.Label71.Name = "Label71"
        Me.Label72.Name = "Label72"
        Me.Label73.Name = "Label73"
        Me.Label75.Name = "Label75"
        Me.Label74.Name = "Label74"
        Me.Label112.Name = "Label112"
        Me.PicDSC.Name = "PicDSC"
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.Label169.Name = "Label169"
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.Label172.Name = "Label172"
        Me.sprTCS.Name = "sprTCS"
        Me.Label171.Name = "Label171"
        Me.Label170.Name = "Label170"
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.sprPTI.Name = "sprPTI"
        Me.Label173.Name = "Label173"
        Me.sprSchAL.Name = "sprSchAL"
        Me.Label174.Name = "Label174"
        Me.Label287.Name = "Label287"
        Me.Label286.Name = "Label286"
        Me.Label162.Name = "Label162"
        Me.Label289.Name = "Label289"
        Me.Label285.Name = "Label285"
        Me.Label284.Name = "Label284"
        Me.Label282.Name = "Label282"
        Me.Label281.Name = "Label281"
        Me.Label280.Name = "Label280"
        Me.Label279.Name = "Label279"
        Me.Label178.Name = "Label178"
        Me.Label179.Name = "Label179"
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.lblChrome.Name = "lblChrome"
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
        Me.PicNonEReturnAckno.SetBounds(112, 2, 32, 32)
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicNonEReturnAckno)
        Me.PicValidateData.SetBounds(148, 2, 32, 32)
        Me.PicValidateData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicValidateData)
        Me.PicUploadReturn.SetBounds(184, 2, 32, 32)
        Me.PicUploadReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicUploadReturn)
        Me.PicImportXML.SetBounds(220, 2, 32, 32)
        Me.PicImportXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicImportXML)
        Me.PicGenerateXML.SetBounds(256, 2, 32, 32)
        Me.PicGenerateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicGenerateXML)
        Me.PicPreview.SetBounds(292, 2, 32, 32)
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicPreview)
        Me.PicSave.SetBounds(328, 2, 32, 32)
        Me.PicSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicSave)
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
        Me.Controls.Add(Me.TabControl1)
        Me.Panel3.SetBounds(4, 4, 200, 40)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.Label2.SetBounds(208, 4, 150, 20)
        Me.Label2.Text = "Label2"
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.txtAY.SetBounds(362, 4, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAY)
        Me.btnPrev.SetBounds(486, 4, 110, 24)
        Me.btnPrev.Text = "btnPrev"
        Me.TabPage2.Controls.Add(Me.btnPrev)
        Me.btnNext.SetBounds(600, 4, 110, 24)
        Me.btnNext.Text = "btnNext"
        Me.TabPage2.Controls.Add(Me.btnNext)
        Me.Panel1.SetBounds(714, 4, 200, 40)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.Label50.SetBounds(918, 4, 150, 20)
        Me.Label50.Text = "Label50"
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.Label49.SetBounds(4, 48, 150, 20)
        Me.Label49.Text = "Label49"
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.Label48.SetBounds(158, 48, 150, 20)
        Me.Label48.Text = "Label48"
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.Label47.SetBounds(312, 48, 150, 20)
        Me.Label47.Text = "Label47"
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.Label46.SetBounds(466, 48, 150, 20)
        Me.Label46.Text = "Label46"
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.Label45.SetBounds(620, 48, 150, 20)
        Me.Label45.Text = "Label45"
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.Label44.SetBounds(774, 48, 150, 20)
        Me.Label44.Text = "Label44"
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.Label43.SetBounds(928, 48, 150, 20)
        Me.Label43.Text = "Label43"
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.Label42.SetBounds(4, 72, 150, 20)
        Me.Label42.Text = "Label42"
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.Label41.SetBounds(158, 72, 150, 20)
        Me.Label41.Text = "Label41"
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.Label40.SetBounds(312, 72, 150, 20)
        Me.Label40.Text = "Label40"
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.Label39.SetBounds(466, 72, 150, 20)
        Me.Label39.Text = "Label39"
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.Label38.SetBounds(620, 72, 150, 20)
        Me.Label38.Text = "Label38"
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.Label37.SetBounds(774, 72, 150, 20)
        Me.Label37.Text = "Label37"
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.Label36.SetBounds(928, 72, 150, 20)
        Me.Label36.Text = "Label36"
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.Label35.SetBounds(4, 96, 150, 20)
        Me.Label35.Text = "Label35"
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.Label60.SetBounds(158, 96, 150, 20)
        Me.Label60.Text = "Label60"
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.Label59.SetBounds(312, 96, 150, 20)
        Me.Label59.Text = "Label59"
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.Label58.SetBounds(466, 96, 150, 20)
        Me.Label58.Text = "Label58"
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.Label57.SetBounds(620, 96, 150, 20)
        Me.Label57.Text = "Label57"
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.Label56.SetBounds(774, 96, 150, 20)
        Me.Label56.Text = "Label56"
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.Label55.SetBounds(928, 96, 150, 20)
        Me.Label55.Text = "Label55"
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.Label54.SetBounds(4, 120, 150, 20)
        Me.Label54.Text = "Label54"
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.Label52.SetBounds(158, 120, 150, 20)
        Me.Label52.Text = "Label52"
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.Label51.SetBounds(312, 120, 150, 20)
        Me.Label51.Text = "Label51"
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.Label61.SetBounds(466, 120, 150, 20)
        Me.Label61.Text = "Label61"
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.txtCGIncome.SetBounds(620, 120, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtCGIncome)
        Me.txtLTCG.SetBounds(744, 120, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLTCG)
        Me.txtLTCG20Per.SetBounds(868, 120, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLTCG20Per)
        Me.txtLTCG10Per.SetBounds(992, 120, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLTCG10Per)
        Me.txtTotalSTCG.SetBounds(4, 144, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalSTCG)
        Me.txtSTCG30Per.SetBounds(128, 144, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSTCG30Per)
        Me.txtSTCG15Per.SetBounds(252, 144, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSTCG15Per)
        Me.txtHPIncome.SetBounds(376, 144, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtHPIncome)
        Me.txtSalIncome.SetBounds(4, 4, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtSalIncome)
        Me.txtBalanceTotalIncome.SetBounds(128, 4, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtBalanceTotalIncome)
        Me.txtDeductionChapVIA.SetBounds(500, 144, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtDeductionChapVIA)
        Me.txtSplIncome.SetBounds(624, 144, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSplIncome)
        Me.txtGrossTotalIncome.SetBounds(748, 144, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtGrossTotalIncome)
        Me.txtBfLossesSetOff.SetBounds(872, 144, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtBfLossesSetOff)
        Me.txtBalanceAftSetOff.SetBounds(996, 144, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtBalanceAftSetOff)
        Me.txtLossesOfCurrentYear.SetBounds(4, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLossesOfCurrentYear)
        Me.txtTotalOtherSourceIncome.SetBounds(128, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalOtherSourceIncome)
        Me.txtRaceHorseIncome.SetBounds(252, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtRaceHorseIncome)
        Me.txtIncSplRate.SetBounds(376, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtIncSplRate)
        Me.txtOtherIncome.SetBounds(500, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtOtherIncome)
        Me.txtAggregateIncome.SetBounds(624, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAggregateIncome)
        Me.txtAgriIncome.SetBounds(748, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAgriIncome)
        Me.txtSchSITotalIncome.SetBounds(872, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSchSITotalIncome)
        Me.Label95.SetBounds(996, 168, 150, 20)
        Me.Label95.Text = "Label95"
        Me.TabPage2.Controls.Add(Me.Label95)
        Me.Label94.SetBounds(4, 192, 150, 20)
        Me.Label94.Text = "Label94"
        Me.TabPage2.Controls.Add(Me.Label94)
        Me.Label93.SetBounds(158, 192, 150, 20)
        Me.Label93.Text = "Label93"
        Me.TabPage2.Controls.Add(Me.Label93)
        Me.Label92.SetBounds(312, 192, 150, 20)
        Me.Label92.Text = "Label92"
        Me.TabPage2.Controls.Add(Me.Label92)
        Me.Label91.SetBounds(466, 192, 150, 20)
        Me.Label91.Text = "Label91"
        Me.TabPage2.Controls.Add(Me.Label91)
        Me.Label90.SetBounds(620, 192, 150, 20)
        Me.Label90.Text = "Label90"
        Me.TabPage2.Controls.Add(Me.Label90)
        Me.Label89.SetBounds(774, 192, 150, 20)
        Me.Label89.Text = "Label89"
        Me.TabPage2.Controls.Add(Me.Label89)
        Me.Label88.SetBounds(928, 192, 150, 20)
        Me.Label88.Text = "Label88"
        Me.TabPage2.Controls.Add(Me.Label88)
        Me.Label87.SetBounds(4, 216, 150, 20)
        Me.Label87.Text = "Label87"
        Me.TabPage2.Controls.Add(Me.Label87)
        Me.Label86.SetBounds(158, 216, 150, 20)
        Me.Label86.Text = "Label86"
        Me.TabPage2.Controls.Add(Me.Label86)
        Me.Label85.SetBounds(312, 216, 150, 20)
        Me.Label85.Text = "Label85"
        Me.TabPage2.Controls.Add(Me.Label85)
        Me.Label84.SetBounds(466, 216, 150, 20)
        Me.Label84.Text = "Label84"
        Me.TabPage2.Controls.Add(Me.Label84)
        Me.Label83.SetBounds(620, 216, 150, 20)
        Me.Label83.Text = "Label83"
        Me.TabPage2.Controls.Add(Me.Label83)
        Me.Label82.SetBounds(774, 216, 150, 20)
        Me.Label82.Text = "Label82"
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.Label81.SetBounds(928, 216, 150, 20)
        Me.Label81.Text = "Label81"
        Me.TabPage2.Controls.Add(Me.Label81)
        Me.Label80.SetBounds(4, 4, 150, 20)
        Me.Label80.Text = "Label80"
        Me.TabPage3.Controls.Add(Me.Label80)
        Me.Label107.SetBounds(158, 4, 150, 20)
        Me.Label107.Text = "Label107"
        Me.TabPage3.Controls.Add(Me.Label107)
        Me.Label106.SetBounds(312, 4, 150, 20)
        Me.Label106.Text = "Label106"
        Me.TabPage3.Controls.Add(Me.Label106)
        Me.Label105.SetBounds(466, 4, 150, 20)
        Me.Label105.Text = "Label105"
        Me.TabPage3.Controls.Add(Me.Label105)
        Me.Label104.SetBounds(620, 4, 150, 20)
        Me.Label104.Text = "Label104"
        Me.TabPage3.Controls.Add(Me.Label104)
        Me.Label103.SetBounds(774, 4, 150, 20)
        Me.Label103.Text = "Label103"
        Me.TabPage3.Controls.Add(Me.Label103)
        Me.Label102.SetBounds(928, 4, 150, 20)
        Me.Label102.Text = "Label102"
        Me.TabPage3.Controls.Add(Me.Label102)
        Me.Label101.SetBounds(4, 28, 150, 20)
        Me.Label101.Text = "Label101"
        Me.TabPage3.Controls.Add(Me.Label101)
        Me.Label99.SetBounds(158, 28, 150, 20)
        Me.Label99.Text = "Label99"
        Me.TabPage3.Controls.Add(Me.Label99)
        Me.Label98.SetBounds(312, 28, 150, 20)
        Me.Label98.Text = "Label98"
        Me.TabPage3.Controls.Add(Me.Label98)
        Me.Label97.SetBounds(466, 28, 150, 20)
        Me.Label97.Text = "Label97"
        Me.TabPage3.Controls.Add(Me.Label97)
        Me.txtInt234C.SetBounds(620, 28, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtInt234C)
        Me.txtInt234B.SetBounds(744, 28, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtInt234B)
        Me.txtInt234A.SetBounds(868, 28, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtInt234A)
        Me.txtRelief91.SetBounds(992, 28, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtRelief91)
        Me.txtRelief90.SetBounds(4, 52, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtRelief90)
        Me.txtRelief89.SetBounds(128, 52, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtRelief89)
        Me.Label111.SetBounds(252, 52, 150, 20)
        Me.Label111.Text = "Label111"
        Me.TabPage3.Controls.Add(Me.Label111)
        Me.Label110.SetBounds(406, 52, 150, 20)
        Me.Label110.Text = "Label110"
        Me.TabPage3.Controls.Add(Me.Label110)
        Me.txtGrossTaxLiability.SetBounds(560, 52, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtGrossTaxLiability)
        Me.txtEduCess.SetBounds(684, 52, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtEduCess)
        Me.txtTaxPayableOnTotalIncome.SetBounds(808, 52, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTaxPayableOnTotalIncome)
        Me.txtRebate.SetBounds(932, 52, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtRebate)
        Me.txtSplRateTax.SetBounds(4, 76, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtSplRateTax)
        Me.txtNormalRateTax.SetBounds(128, 76, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtNormalRateTax)
        Me.txtTDSPaid.SetBounds(252, 76, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTDSPaid)
        Me.txtAdvTaxPaid.SetBounds(376, 76, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtAdvTaxPaid)
        Me.txtAggregateLiability.SetBounds(500, 76, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtAggregateLiability)
        Me.txtTotalInterest.SetBounds(624, 76, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalInterest)
        Me.txtNetTaxLiability.SetBounds(748, 76, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtNetTaxLiability)
        Me.txtTotalRelief.SetBounds(872, 76, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalRelief)
        Me.txtRefund.SetBounds(4, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtRefund)
        Me.txtTaxPayable.SetBounds(128, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTaxPayable)
        Me.txtTotalTaxesPaid.SetBounds(252, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTotalTaxesPaid)
        Me.txtSATaxPaid.SetBounds(376, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtSATaxPaid)
        Me.txtVerificationPAN.SetBounds(500, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtVerificationPAN)
        Me.txtFatherName.SetBounds(624, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtFatherName)
        Me.txtFullName.SetBounds(748, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtFullName)
        Me.Label131.SetBounds(872, 4, 150, 20)
        Me.Label131.Text = "Label131"
        Me.TabPage4.Controls.Add(Me.Label131)
        Me.Label130.SetBounds(4, 28, 150, 20)
        Me.Label130.Text = "Label130"
        Me.TabPage4.Controls.Add(Me.Label130)
        Me.txtInterestIncome.SetBounds(4, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtInterestIncome)
        Me.txtDividendsIncome.SetBounds(128, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtDividendsIncome)
        Me.Label175.SetBounds(252, 4, 150, 20)
        Me.Label175.Text = "Label175"
        Me.TabPage9.Controls.Add(Me.Label175)
        Me.txtOtherGrossIncome.SetBounds(406, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtOtherGrossIncome)
        Me.sprCurrYearSetoff.SetBounds(4, 4, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprCurrYearSetoff)
        Me.sprSetoffBfLosses.SetBounds(4, 188, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprSetoffBfLosses)
        Me.txtTotalDeduction.SetBounds(4, 372, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtTotalDeduction)
        Me.Label180.SetBounds(4, 4, 150, 20)
        Me.Label180.Text = "Label180"
        Me.TabPage12.Controls.Add(Me.Label180)
        Me.sprDeduction.SetBounds(4, 28, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprDeduction)
        Me.spr80GB.SetBounds(4, 4, 1150, 180)
        Me.TabPage13.Controls.Add(Me.spr80GB)
        Me.spr80GA.SetBounds(4, 188, 1150, 180)
        Me.TabPage13.Controls.Add(Me.spr80GA)
        Me.Label185.SetBounds(4, 372, 150, 20)
        Me.Label185.Text = "Label185"
        Me.TabPage13.Controls.Add(Me.Label185)
        Me.Label184.SetBounds(158, 372, 150, 20)
        Me.Label184.Text = "Label184"
        Me.TabPage13.Controls.Add(Me.Label184)
        Me.Label183.SetBounds(312, 372, 150, 20)
        Me.Label183.Text = "Label183"
        Me.TabPage13.Controls.Add(Me.Label183)
        Me.Label182.SetBounds(466, 372, 150, 20)
        Me.Label182.Text = "Label182"
        Me.TabPage13.Controls.Add(Me.Label182)
        Me.Label181.SetBounds(620, 372, 150, 20)
        Me.Label181.Text = "Label181"
        Me.TabPage13.Controls.Add(Me.Label181)
        Me.spr80GD.SetBounds(4, 396, 1150, 180)
        Me.TabPage13.Controls.Add(Me.spr80GD)
        Me.spr80GC.SetBounds(4, 580, 1150, 180)
        Me.TabPage13.Controls.Add(Me.spr80GC)
        Me.txtTotalDonations.SetBounds(4, 764, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtTotalDonations)
        Me.txtTotal80GD.SetBounds(128, 764, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtTotal80GD)
        Me.txtTotal80GC.SetBounds(252, 764, 120, 20)
        Me.TabPage13.Controls.Add(Me.txtTotal80GC)
        Me.txtTotal80GB.SetBounds(252, 4, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTotal80GB)
        Me.txtTotal80GA.SetBounds(376, 4, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTotal80GA)
        Me.sprMinorIncome.SetBounds(4, 28, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprMinorIncome)
        Me.Label194.SetBounds(4, 212, 150, 20)
        Me.Label194.Text = "Label194"
        Me.TabPage14.Controls.Add(Me.Label194)
        Me.Label193.SetBounds(158, 212, 150, 20)
        Me.Label193.Text = "Label193"
        Me.TabPage14.Controls.Add(Me.Label193)
        Me.Label189.SetBounds(312, 212, 150, 20)
        Me.Label189.Text = "Label189"
        Me.TabPage14.Controls.Add(Me.Label189)
        Me.Label188.SetBounds(466, 212, 150, 20)
        Me.Label188.Text = "Label188"
        Me.TabPage14.Controls.Add(Me.Label188)
        Me.Label187.SetBounds(620, 212, 150, 20)
        Me.Label187.Text = "Label187"
        Me.TabPage14.Controls.Add(Me.Label187)
        Me.Label186.SetBounds(774, 212, 150, 20)
        Me.Label186.Text = "Label186"
        Me.TabPage14.Controls.Add(Me.Label186)
        Me.txtOtherExemptIncome.SetBounds(4, 4, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtOtherExemptIncome)
        Me.txtGrossAgri.SetBounds(128, 4, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtGrossAgri)
        Me.txtLTCGExmptIncome.SetBounds(252, 4, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtLTCGExmptIncome)
        Me.txtDividendExmptIncome.SetBounds(376, 4, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtDividendExmptIncome)
        Me.txtInterestExmptIncome.SetBounds(500, 4, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtInterestExmptIncome)
        Me.sprTDS16.SetBounds(4, 28, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprTDS16)
        Me.sprAdvanceTax.SetBounds(4, 212, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprAdvanceTax)
        Me.txtTotalTDS16.SetBounds(4, 396, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTotalTDS16)
        Me.Label195.SetBounds(128, 396, 150, 20)
        Me.Label195.Text = "Label195"
        Me.TabPage15.Controls.Add(Me.Label195)
        Me.txtTDS16A.SetBounds(282, 396, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTDS16A)
        Me.Label196.SetBounds(406, 396, 150, 20)
        Me.Label196.Text = "Label196"
        Me.TabPage15.Controls.Add(Me.Label196)
        Me.sprTDS16A.SetBounds(4, 420, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprTDS16A)
        Me.sprValidation.SetBounds(4, 604, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprValidation)
        Me.txtElgAmtTotal80GA.SetBounds(4, 788, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtElgAmtTotal80GA)
        Me.txtElgAmtTotal80GD.SetBounds(128, 788, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtElgAmtTotal80GD)
        Me.txtElgAmtTotal80GC.SetBounds(928, 212, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtElgAmtTotal80GC)
        Me.txtElgAmtTotal80GB.SetBounds(4, 236, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtElgAmtTotal80GB)
        Me.sprIncChargebleIT3.SetBounds(4, 260, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprIncChargebleIT3)
        Me.txtISchEITotal.SetBounds(4, 444, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtISchEITotal)
        Me.txtSchdSITotal.SetBounds(4, 4, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtSchdSITotal)
        Me.sprITR2SchdFSI.SetBounds(4, 28, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprITR2SchdFSI)
        Me.txtTotIncDTANotAppl.SetBounds(4, 212, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtTotIncDTANotAppl)
        Me.txtTotIncDTAAppl.SetBounds(128, 212, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtTotIncDTAAppl)
        Me.Label200.SetBounds(252, 212, 150, 20)
        Me.Label200.Text = "Label200"
        Me.TabPage16.Controls.Add(Me.Label200)
        Me.Label198.SetBounds(4, 4, 150, 20)
        Me.Label198.Text = "Label198"
        Me.TabPage17.Controls.Add(Me.Label198)
        Me.sprSchdT.SetBounds(4, 28, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprSchdT)
        Me.sprITR2SchdTR.SetBounds(4, 212, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprITR2SchdTR)
        Me.sprSchITR2FAA.SetBounds(4, 396, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprSchITR2FAA)
        Me.sprITR2SchFAB.SetBounds(4, 580, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprITR2SchFAB)
        Me.sprITR2SchFAC.SetBounds(4, 764, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprITR2SchFAC)
        Me.sprITR2SchFAD.SetBounds(4, 948, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprITR2SchFAD)
        Me.sprITR2SchFAE.SetBounds(4, 1132, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprITR2SchFAE)
        Me.sprITR2SchFAF.SetBounds(4, 1316, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprITR2SchFAF)
        Me.cboSch5A.SetBounds(4, 1500, 150, 21)
        Me.TabPage17.Controls.Add(Me.cboSch5A)
        Me.Label220.SetBounds(158, 1500, 150, 20)
        Me.Label220.Text = "Label220"
        Me.TabPage17.Controls.Add(Me.Label220)
        Me.sprITR2Sch5A.SetBounds(4, 100, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprITR2Sch5A)
        Me.cboAccType.SetBounds(4, 284, 150, 21)
        Me.TabPage3.Controls.Add(Me.cboAccType)
        Me.Label201.SetBounds(158, 284, 150, 20)
        Me.Label201.Text = "Label201"
        Me.TabPage3.Controls.Add(Me.Label201)
        Me.txtTotalElgDonation.SetBounds(312, 284, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalElgDonation)
        Me.txtIncChargableSal.SetBounds(436, 284, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtIncChargableSal)
        Me.Label221.SetBounds(560, 284, 150, 20)
        Me.Label221.Text = "Label221"
        Me.TabPage3.Controls.Add(Me.Label221)
        Me.Label219.SetBounds(714, 284, 150, 20)
        Me.Label219.Text = "Label219"
        Me.TabPage3.Controls.Add(Me.Label219)
        Me.Label218.SetBounds(868, 284, 150, 20)
        Me.Label218.Text = "Label218"
        Me.TabPage3.Controls.Add(Me.Label218)
        Me.txtTotalTaxRefund.SetBounds(4, 240, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalTaxRefund)
        Me.txtTaxReliefAY.SetBounds(128, 240, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTaxReliefAY)
        Me.cboYNOutsideIndia.SetBounds(252, 240, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboYNOutsideIndia)
        Me.txtTxReliefUS90A.SetBounds(406, 240, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTxReliefUS90A)
        Me.txtTotTaxOnFSI.SetBounds(530, 240, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotTaxOnFSI)
        Me.txtSTCGAppRate.SetBounds(654, 240, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSTCGAppRate)
        Me.Label222.SetBounds(778, 240, 150, 20)
        Me.Label222.Text = "Label222"
        Me.TabPage2.Controls.Add(Me.Label222)
        Me.txtTaxPybleOnRebate.SetBounds(932, 240, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTaxPybleOnRebate)
        Me.txtRebate87A.SetBounds(4, 265, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtRebate87A)
        Me.Label226.SetBounds(128, 265, 150, 20)
        Me.Label226.Text = "Label226"
        Me.TabPage2.Controls.Add(Me.Label226)
        Me.Label225.SetBounds(282, 265, 150, 20)
        Me.Label225.Text = "Label225"
        Me.TabPage2.Controls.Add(Me.Label225)
        Me.txtSurcharge.SetBounds(436, 265, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSurcharge)
        Me.Label227.SetBounds(560, 265, 150, 20)
        Me.Label227.Text = "Label227"
        Me.TabPage2.Controls.Add(Me.Label227)
        Me.Label232.SetBounds(714, 265, 150, 20)
        Me.Label232.Text = "Label232"
        Me.TabPage2.Controls.Add(Me.Label232)
        Me.txtIncChrgAtSpecialRate.SetBounds(4, 4, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtIncChrgAtSpecialRate)
        Me.txtOthIncomeUndXIIA.SetBounds(128, 4, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtOthIncomeUndXIIA)
        Me.txtWinningFromLotteries.SetBounds(252, 4, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtWinningFromLotteries)
        Me.Label236.SetBounds(376, 4, 150, 20)
        Me.Label236.Text = "Label236"
        Me.TabPage8.Controls.Add(Me.Label236)
        Me.Label235.SetBounds(530, 4, 150, 20)
        Me.Label235.Text = "Label235"
        Me.TabPage8.Controls.Add(Me.Label235)
        Me.Label234.SetBounds(684, 4, 150, 20)
        Me.Label234.Text = "Label234"
        Me.TabPage8.Controls.Add(Me.Label234)
        Me.Label233.SetBounds(838, 4, 150, 20)
        Me.Label233.Text = "Label233"
        Me.TabPage8.Controls.Add(Me.Label233)
        Me.txtBalanceOtherSources.SetBounds(992, 4, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtBalanceOtherSources)
        Me.sprCGDeduct.SetBounds(4, 28, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprCGDeduct)
        Me.sprCGSetOffLOsses.SetBounds(4, 212, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprCGSetOffLOsses)
        Me.sprSetOffCY.SetBounds(4, 396, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprSetOffCY)
        Me.Label155.SetBounds(4, 580, 150, 20)
        Me.Label155.Text = "Label155"
        Me.TabPage8.Controls.Add(Me.Label155)
        Me.lblFillFrom.SetBounds(158, 580, 150, 20)
        Me.lblFillFrom.Text = "lblFillFrom"
        Me.TabPage8.Controls.Add(Me.lblFillFrom)
        Me.rdoNo.SetBounds(4, 4, 150, 20)
        Me.rdoNo.Text = "rdoNo"
        Me.TabPage1.Controls.Add(Me.rdoNo)
        Me.rdoYes.SetBounds(158, 4, 150, 20)
        Me.rdoYes.Text = "rdoYes"
        Me.TabPage1.Controls.Add(Me.rdoYes)
        Me.cboCountry.SetBounds(312, 4, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboCountry)
        Me.txtEmail2.SetBounds(466, 4, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtEmail2)
        Me.cboCivilCode.SetBounds(590, 4, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboCivilCode)
        Me.Label231.SetBounds(744, 4, 150, 20)
        Me.Label231.Text = "Label231"
        Me.TabPage1.Controls.Add(Me.Label231)
        Me.Label33.SetBounds(898, 4, 150, 20)
        Me.Label33.Text = "Label33"
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.Label192.SetBounds(4, 29, 150, 20)
        Me.Label192.Text = "Label192"
        Me.TabPage1.Controls.Add(Me.Label192)
        Me.mskReprPAN.SetBounds(158, 29, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskReprPAN)
        Me.txtReprAddress.SetBounds(282, 29, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReprAddress)
        Me.Label191.SetBounds(406, 29, 150, 20)
        Me.Label191.Text = "Label191"
        Me.TabPage1.Controls.Add(Me.Label191)
        Me.Label76.SetBounds(4, 4, 150, 20)
        Me.Label76.Text = "Label76"
        Me.TabPage7.Controls.Add(Me.Label76)
        Me.sprSTCG.SetBounds(4, 28, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprSTCG)
        Me.Label3.SetBounds(4, 212, 150, 20)
        Me.Label3.Text = "Label3"
        Me.TabPage7.Controls.Add(Me.Label3)
        Me.Label77.SetBounds(158, 212, 150, 20)
        Me.Label77.Text = "Label77"
        Me.TabPage7.Controls.Add(Me.Label77)
        Me.sprLTCG.SetBounds(4, 236, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprLTCG)
        Me.txtDeductPAN.SetBounds(4, 420, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtDeductPAN)
        Me.txtTotalDeductClaim.SetBounds(128, 420, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalDeductClaim)
        Me.Label143.SetBounds(252, 420, 150, 20)
        Me.Label143.Text = "Label143"
        Me.TabPage7.Controls.Add(Me.Label143)
        Me.Label78.SetBounds(406, 420, 150, 20)
        Me.Label78.Text = "Label78"
        Me.TabPage7.Controls.Add(Me.Label78)
        Me.txtTotalCG.SetBounds(560, 420, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalCG)
        Me.Label96.SetBounds(684, 420, 150, 20)
        Me.Label96.Text = "Label96"
        Me.TabPage7.Controls.Add(Me.Label96)
        Me.Label79.SetBounds(838, 420, 150, 20)
        Me.Label79.Text = "Label79"
        Me.TabPage7.Controls.Add(Me.Label79)
        Me.Label108.SetBounds(992, 420, 150, 20)
        Me.Label108.Text = "Label108"
        Me.TabPage7.Controls.Add(Me.Label108)
        Me.txtTotalSATax.SetBounds(4, 444, 120, 20)
        Me.TabPage7.Controls.Add(Me.txtTotalSATax)
        Me.Label113.SetBounds(128, 444, 150, 20)
        Me.Label113.Text = "Label113"
        Me.TabPage7.Controls.Add(Me.Label113)
        Me.Label114.SetBounds(282, 444, 150, 20)
        Me.Label114.Text = "Label114"
        Me.TabPage7.Controls.Add(Me.Label114)
        Me.Label115.SetBounds(436, 444, 150, 20)
        Me.Label115.Text = "Label115"
        Me.TabPage7.Controls.Add(Me.Label115)
        Me.cboTR.SetBounds(590, 444, 150, 21)
        Me.TabPage7.Controls.Add(Me.cboTR)
        Me.Label121.SetBounds(744, 444, 150, 20)
        Me.Label121.Text = "Label121"
        Me.TabPage7.Controls.Add(Me.Label121)
        Me.Label120.SetBounds(898, 444, 150, 20)
        Me.Label120.Text = "Label120"
        Me.TabPage7.Controls.Add(Me.Label120)
        Me.Label119.SetBounds(4, 469, 150, 20)
        Me.Label119.Text = "Label119"
        Me.TabPage7.Controls.Add(Me.Label119)
        Me.Label118.SetBounds(158, 469, 150, 20)
        Me.Label118.Text = "Label118"
        Me.TabPage7.Controls.Add(Me.Label118)
        Me.Label117.SetBounds(312, 469, 150, 20)
        Me.Label117.Text = "Label117"
        Me.TabPage7.Controls.Add(Me.Label117)
        Me.Label116.SetBounds(466, 469, 150, 20)
        Me.Label116.Text = "Label116"
        Me.TabPage7.Controls.Add(Me.Label116)
        Me.Label124.SetBounds(620, 469, 150, 20)
        Me.Label124.Text = "Label124"
        Me.TabPage7.Controls.Add(Me.Label124)
        Me.Label125.SetBounds(774, 469, 150, 20)
        Me.Label125.Text = "Label125"
        Me.TabPage7.Controls.Add(Me.Label125)
        Me.pnlLTCG1.SetBounds(928, 469, 200, 40)
        Me.TabPage7.Controls.Add(Me.pnlLTCG1)
        Me.sprDeduct1.SetBounds(4, 513, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprDeduct1)
        Me.btnLTCG1.SetBounds(4, 697, 110, 24)
        Me.btnLTCG1.Text = "btnLTCG1"
        Me.TabPage7.Controls.Add(Me.btnLTCG1)
        Me.Panel12.SetBounds(118, 697, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel12)
        Me.Button10.SetBounds(322, 697, 110, 24)
        Me.Button10.Text = "Button10"
        Me.TabPage7.Controls.Add(Me.Button10)
        Me.FpSpread16.SetBounds(4, 741, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread16)
        Me.Panel11.SetBounds(4, 925, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel11)
        Me.Button9.SetBounds(208, 925, 110, 24)
        Me.Button9.Text = "Button9"
        Me.TabPage7.Controls.Add(Me.Button9)
        Me.FpSpread15.SetBounds(4, 969, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread15)
        Me.Panel8.SetBounds(4, 1153, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel8)
        Me.Button6.SetBounds(208, 1153, 110, 24)
        Me.Button6.Text = "Button6"
        Me.TabPage7.Controls.Add(Me.Button6)
        Me.FpSpread12.SetBounds(4, 1197, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread12)
        Me.Panel9.SetBounds(4, 1381, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel9)
        Me.Button7.SetBounds(208, 1381, 110, 24)
        Me.Button7.Text = "Button7"
        Me.TabPage7.Controls.Add(Me.Button7)
        Me.FpSpread13.SetBounds(4, 1425, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread13)
        Me.Panel10.SetBounds(4, 1609, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel10)
        Me.Button8.SetBounds(208, 1609, 110, 24)
        Me.Button8.Text = "Button8"
        Me.TabPage7.Controls.Add(Me.Button8)
        Me.FpSpread14.SetBounds(4, 1653, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread14)
        Me.pnlLTCG2.SetBounds(4, 1837, 200, 40)
        Me.TabPage7.Controls.Add(Me.pnlLTCG2)
        Me.Panel4.SetBounds(208, 1837, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel4)
        Me.Button1.SetBounds(412, 1837, 110, 24)
        Me.Button1.Text = "Button1"
        Me.TabPage7.Controls.Add(Me.Button1)
        Me.FpSpread3.SetBounds(4, 1881, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread3)
        Me.btnLTCG2.SetBounds(4, 2065, 110, 24)
        Me.btnLTCG2.Text = "btnLTCG2"
        Me.TabPage7.Controls.Add(Me.btnLTCG2)
        Me.sprDeduct2.SetBounds(4, 2093, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprDeduct2)
        Me.Panel5.SetBounds(4, 2277, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel5)
        Me.Button3.SetBounds(208, 2277, 110, 24)
        Me.Button3.Text = "Button3"
        Me.TabPage7.Controls.Add(Me.Button3)
        Me.FpSpread5.SetBounds(4, 2321, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread5)
        Me.Panel6.SetBounds(4, 2505, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel6)
        Me.Button4.SetBounds(208, 2505, 110, 24)
        Me.Button4.Text = "Button4"
        Me.TabPage7.Controls.Add(Me.Button4)
        Me.FpSpread6.SetBounds(4, 2549, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread6)
        Me.Panel7.SetBounds(4, 2733, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel7)
        Me.Button5.SetBounds(208, 2733, 110, 24)
        Me.Button5.Text = "Button5"
        Me.TabPage7.Controls.Add(Me.Button5)
        Me.FpSpread7.SetBounds(4, 2777, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread7)
        Me.Panel13.SetBounds(4, 2961, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel13)
        Me.Button11.SetBounds(208, 2961, 110, 24)
        Me.Button11.Text = "Button11"
        Me.TabPage7.Controls.Add(Me.Button11)
        Me.FpSpread8.SetBounds(4, 3005, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread8)
        Me.pnlLTCG32.SetBounds(4, 3189, 200, 40)
        Me.TabPage7.Controls.Add(Me.pnlLTCG32)
        Me.Panel24.SetBounds(208, 3189, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel24)
        Me.Button17.SetBounds(412, 3189, 110, 24)
        Me.Button17.Text = "Button17"
        Me.TabPage7.Controls.Add(Me.Button17)
        Me.FpSpread18.SetBounds(4, 3233, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread18)
        Me.btnLTCG32.SetBounds(4, 3417, 110, 24)
        Me.btnLTCG32.Text = "btnLTCG32"
        Me.TabPage7.Controls.Add(Me.btnLTCG32)
        Me.sprDeduct32.SetBounds(4, 3445, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprDeduct32)
        Me.Panel25.SetBounds(4, 3629, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel25)
        Me.Button23.SetBounds(208, 3629, 110, 24)
        Me.Button23.Text = "Button23"
        Me.TabPage7.Controls.Add(Me.Button23)
        Me.FpSpread24.SetBounds(4, 3673, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread24)
        Me.Panel26.SetBounds(4, 3857, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel26)
        Me.Button24.SetBounds(208, 3857, 110, 24)
        Me.Button24.Text = "Button24"
        Me.TabPage7.Controls.Add(Me.Button24)
        Me.FpSpread25.SetBounds(4, 3901, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread25)
        Me.Panel27.SetBounds(4, 4085, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel27)
        Me.Button25.SetBounds(208, 4085, 110, 24)
        Me.Button25.Text = "Button25"
        Me.TabPage7.Controls.Add(Me.Button25)
        Me.FpSpread26.SetBounds(4, 4129, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread26)
        Me.Panel28.SetBounds(4, 4313, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel28)
        Me.Button26.SetBounds(208, 4313, 110, 24)
        Me.Button26.Text = "Button26"
        Me.TabPage7.Controls.Add(Me.Button26)
        Me.FpSpread27.SetBounds(4, 4357, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread27)
        Me.pnlLTCG31.SetBounds(4, 4541, 200, 40)
        Me.TabPage7.Controls.Add(Me.pnlLTCG31)
        Me.Panel19.SetBounds(208, 4541, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel19)
        Me.Button12.SetBounds(412, 4541, 110, 24)
        Me.Button12.Text = "Button12"
        Me.TabPage7.Controls.Add(Me.Button12)
        Me.FpSpread4.SetBounds(4, 4585, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread4)
        Me.btnLTCG31.SetBounds(4, 4769, 110, 24)
        Me.btnLTCG31.Text = "btnLTCG31"
        Me.TabPage7.Controls.Add(Me.btnLTCG31)
        Me.sprDeduct31.SetBounds(4, 4797, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprDeduct31)
        Me.Panel20.SetBounds(4, 4981, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel20)
        Me.Button18.SetBounds(208, 4981, 110, 24)
        Me.Button18.Text = "Button18"
        Me.TabPage7.Controls.Add(Me.Button18)
        Me.FpSpread19.SetBounds(4, 5025, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread19)
        Me.Panel21.SetBounds(4, 5209, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel21)
        Me.Button19.SetBounds(208, 5209, 110, 24)
        Me.Button19.Text = "Button19"
        Me.TabPage7.Controls.Add(Me.Button19)
        Me.FpSpread20.SetBounds(4, 5253, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread20)
        Me.Panel22.SetBounds(4, 5437, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel22)
        Me.Button20.SetBounds(208, 5437, 110, 24)
        Me.Button20.Text = "Button20"
        Me.TabPage7.Controls.Add(Me.Button20)
        Me.FpSpread21.SetBounds(4, 5481, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread21)
        Me.Panel23.SetBounds(4, 5665, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel23)
        Me.Button21.SetBounds(208, 5665, 110, 24)
        Me.Button21.Text = "Button21"
        Me.TabPage7.Controls.Add(Me.Button21)
        Me.FpSpread22.SetBounds(4, 5709, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread22)
        Me.Panel44.SetBounds(4, 5893, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel44)
        Me.Button37.SetBounds(208, 5893, 110, 24)
        Me.Button37.Text = "Button37"
        Me.TabPage7.Controls.Add(Me.Button37)
        Me.FpSpread38.SetBounds(4, 5937, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread38)
        Me.btnLTCG6.SetBounds(4, 6121, 110, 24)
        Me.btnLTCG6.Text = "btnLTCG6"
        Me.TabPage7.Controls.Add(Me.btnLTCG6)
        Me.sprDeduct6.SetBounds(4, 6149, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprDeduct6)
        Me.Panel45.SetBounds(4, 6333, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel45)
        Me.Button43.SetBounds(208, 6333, 110, 24)
        Me.Button43.Text = "Button43"
        Me.TabPage7.Controls.Add(Me.Button43)
        Me.FpSpread44.SetBounds(4, 6377, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread44)
        Me.Panel46.SetBounds(4, 6561, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel46)
        Me.Button44.SetBounds(208, 6561, 110, 24)
        Me.Button44.Text = "Button44"
        Me.TabPage7.Controls.Add(Me.Button44)
        Me.FpSpread45.SetBounds(4, 6605, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread45)
        Me.Panel47.SetBounds(4, 6789, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel47)
        Me.Button45.SetBounds(208, 6789, 110, 24)
        Me.Button45.Text = "Button45"
        Me.TabPage7.Controls.Add(Me.Button45)
        Me.FpSpread46.SetBounds(4, 6833, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread46)
        Me.Panel48.SetBounds(4, 7017, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel48)
        Me.Button46.SetBounds(208, 7017, 110, 24)
        Me.Button46.Text = "Button46"
        Me.TabPage7.Controls.Add(Me.Button46)
        Me.FpSpread47.SetBounds(4, 7061, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread47)
        Me.pnlLTCG52.SetBounds(4, 7245, 200, 40)
        Me.TabPage7.Controls.Add(Me.pnlLTCG52)
        Me.Panel14.SetBounds(208, 7245, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel14)
        Me.Button2.SetBounds(412, 7245, 110, 24)
        Me.Button2.Text = "Button2"
        Me.TabPage7.Controls.Add(Me.Button2)
        Me.FpSpread2.SetBounds(4, 7289, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread2)
        Me.btnLTCG52.SetBounds(4, 7473, 110, 24)
        Me.btnLTCG52.Text = "btnLTCG52"
        Me.TabPage7.Controls.Add(Me.btnLTCG52)
        Me.sprDeduct52.SetBounds(4, 7501, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprDeduct52)
        Me.Panel15.SetBounds(4, 7685, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel15)
        Me.Button14.SetBounds(208, 7685, 110, 24)
        Me.Button14.Text = "Button14"
        Me.TabPage7.Controls.Add(Me.Button14)
        Me.FpSpread10.SetBounds(4, 7729, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread10)
        Me.Panel16.SetBounds(4, 7913, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel16)
        Me.Button15.SetBounds(208, 7913, 110, 24)
        Me.Button15.Text = "Button15"
        Me.TabPage7.Controls.Add(Me.Button15)
        Me.FpSpread11.SetBounds(4, 7957, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread11)
        Me.Panel17.SetBounds(4, 8141, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel17)
        Me.Button16.SetBounds(208, 8141, 110, 24)
        Me.Button16.Text = "Button16"
        Me.TabPage7.Controls.Add(Me.Button16)
        Me.FpSpread17.SetBounds(4, 8185, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread17)
        Me.Panel18.SetBounds(4, 8369, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel18)
        Me.Button32.SetBounds(208, 8369, 110, 24)
        Me.Button32.Text = "Button32"
        Me.TabPage7.Controls.Add(Me.Button32)
        Me.FpSpread33.SetBounds(4, 8413, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread33)
        Me.pnlLTCG51.SetBounds(4, 8597, 200, 40)
        Me.TabPage7.Controls.Add(Me.pnlLTCG51)
        Me.Panel34.SetBounds(208, 8597, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel34)
        Me.Button27.SetBounds(412, 8597, 110, 24)
        Me.Button27.Text = "Button27"
        Me.TabPage7.Controls.Add(Me.Button27)
        Me.FpSpread28.SetBounds(4, 8641, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread28)
        Me.btnLTCG51.SetBounds(4, 8825, 110, 24)
        Me.btnLTCG51.Text = "btnLTCG51"
        Me.TabPage7.Controls.Add(Me.btnLTCG51)
        Me.sprDeduct51.SetBounds(4, 8853, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprDeduct51)
        Me.Panel35.SetBounds(4, 9037, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel35)
        Me.Button33.SetBounds(208, 9037, 110, 24)
        Me.Button33.Text = "Button33"
        Me.TabPage7.Controls.Add(Me.Button33)
        Me.FpSpread34.SetBounds(4, 9081, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread34)
        Me.Panel36.SetBounds(4, 9265, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel36)
        Me.Button34.SetBounds(208, 9265, 110, 24)
        Me.Button34.Text = "Button34"
        Me.TabPage7.Controls.Add(Me.Button34)
        Me.FpSpread35.SetBounds(4, 9309, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread35)
        Me.Panel37.SetBounds(4, 9493, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel37)
        Me.Button35.SetBounds(208, 9493, 110, 24)
        Me.Button35.Text = "Button35"
        Me.TabPage7.Controls.Add(Me.Button35)
        Me.FpSpread36.SetBounds(4, 9537, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread36)
        Me.Panel38.SetBounds(4, 9721, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel38)
        Me.Button36.SetBounds(208, 9721, 110, 24)
        Me.Button36.Text = "Button36"
        Me.TabPage7.Controls.Add(Me.Button36)
        Me.FpSpread37.SetBounds(4, 9765, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread37)
        Me.pnlLTCG4.SetBounds(4, 9949, 200, 40)
        Me.TabPage7.Controls.Add(Me.pnlLTCG4)
        Me.Panel29.SetBounds(208, 9949, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel29)
        Me.Button22.SetBounds(412, 9949, 110, 24)
        Me.Button22.Text = "Button22"
        Me.TabPage7.Controls.Add(Me.Button22)
        Me.FpSpread23.SetBounds(4, 9993, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread23)
        Me.btnLTCG4.SetBounds(4, 10177, 110, 24)
        Me.btnLTCG4.Text = "btnLTCG4"
        Me.TabPage7.Controls.Add(Me.btnLTCG4)
        Me.sprDeduct4.SetBounds(4, 10205, 1150, 180)
        Me.TabPage7.Controls.Add(Me.sprDeduct4)
        Me.Panel30.SetBounds(4, 10389, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel30)
        Me.Button28.SetBounds(208, 10389, 110, 24)
        Me.Button28.Text = "Button28"
        Me.TabPage7.Controls.Add(Me.Button28)
        Me.FpSpread29.SetBounds(4, 10433, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread29)
        Me.Panel31.SetBounds(4, 10617, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel31)
        Me.Button29.SetBounds(208, 10617, 110, 24)
        Me.Button29.Text = "Button29"
        Me.TabPage7.Controls.Add(Me.Button29)
        Me.FpSpread30.SetBounds(4, 10661, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread30)
        Me.Panel32.SetBounds(4, 10845, 200, 40)
        Me.TabPage7.Controls.Add(Me.Panel32)
        Me.Button30.SetBounds(208, 10845, 110, 24)
        Me.Button30.Text = "Button30"
        Me.TabPage7.Controls.Add(Me.Button30)
        Me.FpSpread31.SetBounds(4, 10889, 1150, 180)
        Me.TabPage7.Controls.Add(Me.FpSpread31)
        Me.Panel33.SetBounds(4, 4, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel33)
        Me.Button31.SetBounds(208, 4, 110, 24)
        Me.Button31.Text = "Button31"
        Me.TabPage5.Controls.Add(Me.Button31)
        Me.FpSpread32.SetBounds(4, 48, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread32)
        Me.txtTotalLTCG.SetBounds(4, 232, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtTotalLTCG)
        Me.Label126.SetBounds(128, 232, 150, 20)
        Me.Label126.Text = "Label126"
        Me.TabPage5.Controls.Add(Me.Label126)
        Me.txtTotalCGSTCG.SetBounds(282, 232, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtTotalCGSTCG)
        Me.Label127.SetBounds(406, 232, 150, 20)
        Me.Label127.Text = "Label127"
        Me.TabPage5.Controls.Add(Me.Label127)
        Me.txtSITAXTotal.SetBounds(560, 232, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtSITAXTotal)
        Me.sprHouseProperty.SetBounds(4, 256, 1150, 180)
        Me.TabPage5.Controls.Add(Me.sprHouseProperty)
        Me.txTownedPropertyValue.SetBounds(4, 440, 120, 20)
        Me.TabPage5.Controls.Add(Me.txTownedPropertyValue)
        Me.Label132.SetBounds(128, 440, 150, 20)
        Me.Label132.Text = "Label132"
        Me.TabPage5.Controls.Add(Me.Label132)
        Me.Label128.SetBounds(282, 440, 150, 20)
        Me.Label128.Text = "Label128"
        Me.TabPage5.Controls.Add(Me.Label128)
        Me.Label141.SetBounds(436, 440, 150, 20)
        Me.Label141.Text = "Label141"
        Me.TabPage5.Controls.Add(Me.Label141)
        Me.sprTDS26QB.SetBounds(4, 464, 1150, 180)
        Me.TabPage5.Controls.Add(Me.sprTDS26QB)
        Me.txtSellerTDS.SetBounds(4, 648, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtSellerTDS)
        Me.Label142.SetBounds(128, 648, 150, 20)
        Me.Label142.Text = "Label142"
        Me.TabPage5.Controls.Add(Me.Label142)
        Me.txtIntermediaryCity.SetBounds(1022, 284, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtIntermediaryCity)
        Me.txtIntemediaryName.SetBounds(4, 309, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtIntemediaryName)
        Me.chkERI.SetBounds(128, 309, 150, 20)
        Me.chkERI.Text = "chkERI"
        Me.TabPage3.Controls.Add(Me.chkERI)
        Me.cboFormType.SetBounds(282, 309, 150, 21)
        Me.TabPage3.Controls.Add(Me.cboFormType)
        Me.txtIFSC.SetBounds(436, 309, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtIFSC)
        Me.txtBankAcNumber.SetBounds(560, 309, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtBankAcNumber)
        Me.txtNoticeNo.SetBounds(684, 309, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtNoticeNo)
        Me.Label163.SetBounds(808, 309, 150, 20)
        Me.Label163.Text = "Label163"
        Me.TabPage3.Controls.Add(Me.Label163)
        Me.pnlLTCG6.SetBounds(4, 334, 200, 40)
        Me.TabPage3.Controls.Add(Me.pnlLTCG6)
        Me.grpITR2CoOwnProperty.SetBounds(208, 334, 200, 40)
        Me.grpITR2CoOwnProperty.Text = "grpITR2CoOwnProperty"
        Me.TabPage3.Controls.Add(Me.grpITR2CoOwnProperty)
        Me.sprITR2CoOwnerProp.SetBounds(4, 378, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprITR2CoOwnerProp)
        Me.Label164.SetBounds(4, 562, 150, 20)
        Me.Label164.Text = "Label164"
        Me.TabPage3.Controls.Add(Me.Label164)
        Me.txtDTAA.SetBounds(158, 562, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtDTAA)
        Me.Label165.SetBounds(282, 562, 150, 20)
        Me.Label165.Text = "Label165"
        Me.TabPage3.Controls.Add(Me.Label165)
        Me.Label167.SetBounds(436, 562, 150, 20)
        Me.Label167.Text = "Label167"
        Me.TabPage3.Controls.Add(Me.Label167)
        Me.Label100.SetBounds(590, 562, 150, 20)
        Me.Label100.Text = "Label100"
        Me.TabPage3.Controls.Add(Me.Label100)
        Me.pnlSTCG1.SetBounds(744, 562, 200, 40)
        Me.TabPage3.Controls.Add(Me.pnlSTCG1)
        Me.Panel57.SetBounds(948, 562, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel57)
        Me.Button47.SetBounds(4, 606, 110, 24)
        Me.Button47.Text = "Button47"
        Me.TabPage3.Controls.Add(Me.Button47)
        Me.FpSpread9.SetBounds(4, 634, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread9)
        Me.btnSTCG1.SetBounds(4, 818, 110, 24)
        Me.btnSTCG1.Text = "btnSTCG1"
        Me.TabPage3.Controls.Add(Me.btnSTCG1)
        Me.sprSTCG1.SetBounds(4, 846, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprSTCG1)
        Me.Panel58.SetBounds(4, 1030, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel58)
        Me.Button53.SetBounds(208, 1030, 110, 24)
        Me.Button53.Text = "Button53"
        Me.TabPage3.Controls.Add(Me.Button53)
        Me.FpSpread57.SetBounds(4, 1074, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread57)
        Me.Panel59.SetBounds(4, 1258, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel59)
        Me.Button54.SetBounds(208, 1258, 110, 24)
        Me.Button54.Text = "Button54"
        Me.TabPage3.Controls.Add(Me.Button54)
        Me.FpSpread58.SetBounds(4, 1302, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread58)
        Me.Panel60.SetBounds(4, 1486, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel60)
        Me.Button55.SetBounds(208, 1486, 110, 24)
        Me.Button55.Text = "Button55"
        Me.TabPage3.Controls.Add(Me.Button55)
        Me.FpSpread59.SetBounds(4, 1530, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread59)
        Me.Panel61.SetBounds(4, 1714, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel61)
        Me.Button56.SetBounds(208, 1714, 110, 24)
        Me.Button56.Text = "Button56"
        Me.TabPage3.Controls.Add(Me.Button56)
        Me.FpSpread60.SetBounds(4, 1758, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread60)
        Me.pnlSTCG2.SetBounds(4, 1942, 200, 40)
        Me.TabPage3.Controls.Add(Me.pnlSTCG2)
        Me.sprSTCG2.SetBounds(4, 1986, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprSTCG2)
        Me.Panel49.SetBounds(4, 2170, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel49)
        Me.Button38.SetBounds(208, 2170, 110, 24)
        Me.Button38.Text = "Button38"
        Me.TabPage3.Controls.Add(Me.Button38)
        Me.FpSpread43.SetBounds(4, 2214, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread43)
        Me.btnSTCG2.SetBounds(4, 2398, 110, 24)
        Me.btnSTCG2.Text = "btnSTCG2"
        Me.TabPage3.Controls.Add(Me.btnSTCG2)
        Me.Panel50.SetBounds(118, 2398, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel50)
        Me.Button49.SetBounds(322, 2398, 110, 24)
        Me.Button49.Text = "Button49"
        Me.TabPage3.Controls.Add(Me.Button49)
        Me.FpSpread49.SetBounds(4, 2442, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread49)
        Me.Panel53.SetBounds(4, 2626, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel53)
        Me.Button52.SetBounds(208, 2626, 110, 24)
        Me.Button52.Text = "Button52"
        Me.TabPage3.Controls.Add(Me.Button52)
        Me.FpSpread52.SetBounds(4, 2670, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread52)
        Me.pnlLTCG7.SetBounds(4, 2854, 200, 40)
        Me.TabPage3.Controls.Add(Me.pnlLTCG7)
        Me.Panel39.SetBounds(208, 2854, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel39)
        Me.Button13.SetBounds(412, 2854, 110, 24)
        Me.Button13.Text = "Button13"
        Me.TabPage3.Controls.Add(Me.Button13)
        Me.FpSpread1.SetBounds(4, 2898, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread1)
        Me.Panel40.SetBounds(4, 3082, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel40)
        Me.Button40.SetBounds(208, 3082, 110, 24)
        Me.Button40.Text = "Button40"
        Me.TabPage3.Controls.Add(Me.Button40)
        Me.FpSpread40.SetBounds(4, 3126, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread40)
        Me.Panel42.SetBounds(4, 3310, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel42)
        Me.Button42.SetBounds(208, 3310, 110, 24)
        Me.Button42.Text = "Button42"
        Me.TabPage3.Controls.Add(Me.Button42)
        Me.FpSpread42.SetBounds(4, 3354, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread42)
        Me.Panel43.SetBounds(4, 3538, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel43)
        Me.Button48.SetBounds(208, 3538, 110, 24)
        Me.Button48.Text = "Button48"
        Me.TabPage3.Controls.Add(Me.Button48)
        Me.FpSpread48.SetBounds(4, 3582, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread48)
        Me.btnLTCG7.SetBounds(312, 1500, 110, 24)
        Me.btnLTCG7.Text = "btnLTCG7"
        Me.TabPage17.Controls.Add(Me.btnLTCG7)
        Me.pnlLTCG8.SetBounds(426, 1500, 200, 40)
        Me.TabPage17.Controls.Add(Me.pnlLTCG8)
        Me.Panel41.SetBounds(630, 1500, 200, 40)
        Me.TabPage17.Controls.Add(Me.Panel41)
        Me.Button39.SetBounds(834, 1500, 110, 24)
        Me.Button39.Text = "Button39"
        Me.TabPage17.Controls.Add(Me.Button39)
        Me.FpSpread41.SetBounds(4, 1544, 1150, 180)
        Me.TabPage17.Controls.Add(Me.FpSpread41)
        Me.btnLTCG8.SetBounds(4, 1728, 110, 24)
        Me.btnLTCG8.Text = "btnLTCG8"
        Me.TabPage17.Controls.Add(Me.btnLTCG8)
        Me.Panel51.SetBounds(118, 1728, 200, 40)
        Me.TabPage17.Controls.Add(Me.Panel51)
        Me.Button50.SetBounds(322, 1728, 110, 24)
        Me.Button50.Text = "Button50"
        Me.TabPage17.Controls.Add(Me.Button50)
        Me.FpSpread50.SetBounds(4, 1772, 1150, 180)
        Me.TabPage17.Controls.Add(Me.FpSpread50)
        Me.Panel52.SetBounds(4, 1956, 200, 40)
        Me.TabPage17.Controls.Add(Me.Panel52)
        Me.Button51.SetBounds(208, 1956, 110, 24)
        Me.Button51.Text = "Button51"
        Me.TabPage17.Controls.Add(Me.Button51)
        Me.FpSpread51.SetBounds(4, 2000, 1150, 180)
        Me.TabPage17.Controls.Add(Me.FpSpread51)
        Me.txtExpenditureIncome.SetBounds(4, 2184, 120, 20)
        Me.TabPage17.Controls.Add(Me.txtExpenditureIncome)
        Me.Label176.SetBounds(128, 2184, 150, 20)
        Me.Label176.Text = "Label176"
        Me.TabPage17.Controls.Add(Me.Label176)
        Me.txtNetAgriIncome.SetBounds(282, 2184, 120, 20)
        Me.TabPage17.Controls.Add(Me.txtNetAgriIncome)
        Me.Label197.SetBounds(406, 2184, 150, 20)
        Me.Label197.Text = "Label197"
        Me.TabPage17.Controls.Add(Me.Label197)
        Me.txtUnabsorbedAgriIncome.SetBounds(560, 2184, 120, 20)
        Me.TabPage17.Controls.Add(Me.txtUnabsorbedAgriIncome)
        Me.Label177.SetBounds(684, 2184, 150, 20)
        Me.Label177.Text = "Label177"
        Me.TabPage17.Controls.Add(Me.Label177)
        Me.sprITR2SchFAG.SetBounds(4, 2208, 1150, 180)
        Me.TabPage17.Controls.Add(Me.sprITR2SchFAG)
        Me.Label199.SetBounds(4, 2392, 150, 20)
        Me.Label199.Text = "Label199"
        Me.TabPage17.Controls.Add(Me.Label199)
        Me.txtAadharNo.SetBounds(158, 2392, 120, 20)
        Me.TabPage17.Controls.Add(Me.txtAadharNo)
        Me.Label109.SetBounds(282, 2392, 150, 20)
        Me.Label109.Text = "Label109"
        Me.TabPage17.Controls.Add(Me.Label109)
        Me.txtPassport.SetBounds(436, 2392, 120, 20)
        Me.TabPage17.Controls.Add(Me.txtPassport)
        Me.cboAadhar.SetBounds(560, 2392, 150, 21)
        Me.TabPage17.Controls.Add(Me.cboAadhar)
        Me.txtBankName.SetBounds(4, 3766, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtBankName)
        Me.txtNoofBankAcc.SetBounds(128, 3766, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtNoofBankAcc)
        Me.Label168.SetBounds(252, 3766, 150, 20)
        Me.Label168.Text = "Label168"
        Me.TabPage3.Controls.Add(Me.Label168)
        Me.Label202.SetBounds(406, 3766, 150, 20)
        Me.Label202.Text = "Label202"
        Me.TabPage3.Controls.Add(Me.Label202)
        Me.sprSchBA.SetBounds(4, 3790, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprSchBA)
        Me.Label203.SetBounds(4, 3974, 150, 20)
        Me.Label203.Text = "Label203"
        Me.TabPage3.Controls.Add(Me.Label203)
        Me.btnTenantDetails.SetBounds(158, 3974, 110, 24)
        Me.btnTenantDetails.Text = "btnTenantDetails"
        Me.TabPage3.Controls.Add(Me.btnTenantDetails)
        Me.sprTenantDetails.SetBounds(4, 212, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprTenantDetails)
        Me.grbTenant.SetBounds(4, 396, 200, 40)
        Me.grbTenant.Text = "grbTenant"
        Me.TabPage12.Controls.Add(Me.grbTenant)
        Me.sprBfCfLosses.SetBounds(4, 440, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprBfCfLosses)
        Me.sprDeduct7.SetBounds(4, 624, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprDeduct7)
        Me.sprDeduct8.SetBounds(4, 808, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprDeduct8)
        Me.sprOS2.SetBounds(4, 992, 1150, 180)
        Me.TabPage12.Controls.Add(Me.sprOS2)
        Me.txtTotalDeductionAllowable.SetBounds(4, 1176, 120, 20)
        Me.TabPage12.Controls.Add(Me.txtTotalDeductionAllowable)
        Me.chkOldStyle.SetBounds(128, 1176, 150, 20)
        Me.chkOldStyle.Text = "chkOldStyle"
        Me.TabPage12.Controls.Add(Me.chkOldStyle)
        Me.lblDSCUseManual.SetBounds(282, 1176, 150, 20)
        Me.lblDSCUseManual.Text = "lblDSCUseManual"
        Me.TabPage12.Controls.Add(Me.lblDSCUseManual)
        Me.cbo94AYes.SetBounds(252, 788, 150, 21)
        Me.TabPage15.Controls.Add(Me.cbo94AYes)
        Me.cboBenefitUs115HFlg.SetBounds(406, 788, 150, 21)
        Me.TabPage15.Controls.Add(Me.cboBenefitUs115HFlg)
        Me.txtAadharId.SetBounds(560, 788, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtAadharId)
        Me.txtOS115BBDA.SetBounds(684, 788, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtOS115BBDA)
        Me.txtOS115BBF.SetBounds(808, 788, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtOS115BBF)
        Me.txtTotalAdvanceTax.SetBounds(932, 788, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTotalAdvanceTax)
        Me.txtZipCode.SetBounds(4, 813, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtZipCode)
        Me.Label129.SetBounds(158, 28, 150, 20)
        Me.Label129.Text = "Label129"
        Me.TabPage4.Controls.Add(Me.Label129)
        Me.Label123.SetBounds(312, 28, 150, 20)
        Me.Label123.Text = "Label123"
        Me.TabPage4.Controls.Add(Me.Label123)
        Me.Label122.SetBounds(466, 28, 150, 20)
        Me.Label122.Text = "Label122"
        Me.TabPage4.Controls.Add(Me.Label122)
        Me.Label135.SetBounds(620, 28, 150, 20)
        Me.Label135.Text = "Label135"
        Me.TabPage4.Controls.Add(Me.Label135)
        Me.txtTRPName.SetBounds(774, 28, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTRPName)
        Me.txtTRPIDNo.SetBounds(898, 28, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTRPIDNo)
        Me.Label134.SetBounds(4, 52, 150, 20)
        Me.Label134.Text = "Label134"
        Me.TabPage4.Controls.Add(Me.Label134)
        Me.Label133.SetBounds(158, 52, 150, 20)
        Me.Label133.Text = "Label133"
        Me.TabPage4.Controls.Add(Me.Label133)
        Me.mskFormDate.SetBounds(312, 52, 120, 20)
        Me.TabPage4.Controls.Add(Me.mskFormDate)
        Me.txtFormPlace.SetBounds(436, 52, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtFormPlace)
        Me.txtTRPAmount.SetBounds(560, 52, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTRPAmount)
        Me.sprSalary.SetBounds(4, 76, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprSalary)
        Me.txtSalaryIncome.SetBounds(4, 260, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtSalaryIncome)
        Me.Label136.SetBounds(128, 260, 150, 20)
        Me.Label136.Text = "Label136"
        Me.TabPage4.Controls.Add(Me.Label136)
        Me.txtHousePropIncome.SetBounds(282, 260, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtHousePropIncome)
        Me.txtArrearsOfRent.SetBounds(406, 260, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtArrearsOfRent)
        Me.txtRentEarlierYear.SetBounds(530, 260, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtRentEarlierYear)
        Me.Label140.SetBounds(654, 260, 150, 20)
        Me.Label140.Text = "Label140"
        Me.TabPage4.Controls.Add(Me.Label140)
        Me.Label139.SetBounds(808, 260, 150, 20)
        Me.Label139.Text = "Label139"
        Me.TabPage4.Controls.Add(Me.Label139)
        Me.Label138.SetBounds(962, 260, 150, 20)
        Me.Label138.Text = "Label138"
        Me.TabPage4.Controls.Add(Me.Label138)
        Me.Label137.SetBounds(4, 284, 150, 20)
        Me.Label137.Text = "Label137"
        Me.TabPage4.Controls.Add(Me.Label137)
        Me.txtTotalInterestPayable.SetBounds(158, 284, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTotalInterestPayable)
        Me.txtTotal30Perct.SetBounds(282, 284, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTotal30Perct)
        Me.txtTotalBalance.SetBounds(406, 284, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTotalBalance)
        Me.txtTotalHousePropIncome.SetBounds(530, 284, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTotalHousePropIncome)
        Me.txtTotalHPIncome.SetBounds(654, 284, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTotalHPIncome)
        Me.txtTotalBPlusC.SetBounds(778, 284, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTotalBPlusC)
        Me.txtTaxesPaidToLA.SetBounds(530, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtTaxesPaidToLA)
        Me.txtRentUnrealised.SetBounds(654, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtRentUnrealised)
        Me.txtTotalAnnualLetableValue.SetBounds(778, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtTotalAnnualLetableValue)
        Me.cmdDetailsOfCoOwner.SetBounds(902, 4, 110, 24)
        Me.cmdDetailsOfCoOwner.Text = "cmdDetailsOfCoOwner"
        Me.TabPage9.Controls.Add(Me.cmdDetailsOfCoOwner)
        Me.Label144.SetBounds(4, 32, 150, 20)
        Me.Label144.Text = "Label144"
        Me.TabPage9.Controls.Add(Me.Label144)
        Me.Label152.SetBounds(158, 32, 150, 20)
        Me.Label152.Text = "Label152"
        Me.TabPage9.Controls.Add(Me.Label152)
        Me.Label151.SetBounds(312, 32, 150, 20)
        Me.Label151.Text = "Label151"
        Me.TabPage9.Controls.Add(Me.Label151)
        Me.Label150.SetBounds(466, 32, 150, 20)
        Me.Label150.Text = "Label150"
        Me.TabPage9.Controls.Add(Me.Label150)
        Me.Label149.SetBounds(620, 32, 150, 20)
        Me.Label149.Text = "Label149"
        Me.TabPage9.Controls.Add(Me.Label149)
        Me.Label148.SetBounds(774, 32, 150, 20)
        Me.Label148.Text = "Label148"
        Me.TabPage9.Controls.Add(Me.Label148)
        Me.Label147.SetBounds(928, 32, 150, 20)
        Me.Label147.Text = "Label147"
        Me.TabPage9.Controls.Add(Me.Label147)
        Me.Label146.SetBounds(4, 56, 150, 20)
        Me.Label146.Text = "Label146"
        Me.TabPage9.Controls.Add(Me.Label146)
        Me.Label145.SetBounds(158, 56, 150, 20)
        Me.Label145.Text = "Label145"
        Me.TabPage9.Controls.Add(Me.Label145)
        Me.Label154.SetBounds(312, 56, 150, 20)
        Me.Label154.Text = "Label154"
        Me.TabPage9.Controls.Add(Me.Label154)
        Me.Label153.SetBounds(466, 56, 150, 20)
        Me.Label153.Text = "Label153"
        Me.TabPage9.Controls.Add(Me.Label153)
        Me.sprOSOther.SetBounds(4, 80, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprOSOther)
        Me.Label161.SetBounds(4, 264, 150, 20)
        Me.Label161.Text = "Label161"
        Me.TabPage9.Controls.Add(Me.Label161)
        Me.Label160.SetBounds(158, 264, 150, 20)
        Me.Label160.Text = "Label160"
        Me.TabPage9.Controls.Add(Me.Label160)
        Me.Label159.SetBounds(312, 264, 150, 20)
        Me.Label159.Text = "Label159"
        Me.TabPage9.Controls.Add(Me.Label159)
        Me.Label158.SetBounds(466, 264, 150, 20)
        Me.Label158.Text = "Label158"
        Me.TabPage9.Controls.Add(Me.Label158)
        Me.Label157.SetBounds(620, 264, 150, 20)
        Me.Label157.Text = "Label157"
        Me.TabPage9.Controls.Add(Me.Label157)
        Me.Label156.SetBounds(774, 264, 150, 20)
        Me.Label156.Text = "Label156"
        Me.TabPage9.Controls.Add(Me.Label156)
        Me.txtOtherSourceIncome.SetBounds(928, 264, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtOtherSourceIncome)
        Me.txtBalanceRaceHorseIncome.SetBounds(4, 288, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtBalanceRaceHorseIncome)
        Me.txtDeductionSec57RaceHorse.SetBounds(128, 288, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtDeductionSec57RaceHorse)
        Me.txtReceiptRaceHorse.SetBounds(560, 29, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReceiptRaceHorse)
        Me.txtOtherIncomeOthSource.SetBounds(684, 29, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtOtherIncomeOthSource)
        Me.txtIncomeFrmOthSrc.SetBounds(808, 29, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtIncomeFrmOthSrc)
        Me.txtTotalSec57.SetBounds(932, 29, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalSec57)
        Me.txtDepreciationSec57.SetBounds(4, 53, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtDepreciationSec57)
        Me.txtExpensesSec57.SetBounds(128, 53, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtExpensesSec57)
        Me.txtTotalOtherSourcesIncome.SetBounds(252, 53, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTotalOtherSourcesIncome)
        Me.txtRentalIncome.SetBounds(376, 53, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtRentalIncome)
        Me.txtReprName.SetBounds(500, 53, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReprName)
        Me.Label32.SetBounds(624, 53, 150, 20)
        Me.Label32.Text = "Label32"
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.Label190.SetBounds(778, 53, 150, 20)
        Me.Label190.Text = "Label190"
        Me.TabPage1.Controls.Add(Me.Label190)
        Me.Label31.SetBounds(932, 53, 150, 20)
        Me.Label31.Text = "Label31"
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.cboReturnCode.SetBounds(4, 77, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboReturnCode)
        Me.Label30.SetBounds(158, 77, 150, 20)
        Me.Label30.Text = "Label30"
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.Label29.SetBounds(312, 77, 150, 20)
        Me.Label29.Text = "Label29"
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.Label166.SetBounds(466, 77, 150, 20)
        Me.Label166.Text = "Label166"
        Me.TabPage1.Controls.Add(Me.Label166)
        Me.Label28.SetBounds(620, 77, 150, 20)
        Me.Label28.Text = "Label28"
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.Label1.SetBounds(774, 77, 150, 20)
        Me.Label1.Text = "Label1"
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.txtFirstName.SetBounds(928, 77, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtFirstName)
        Me.Label4.SetBounds(4, 102, 150, 20)
        Me.Label4.Text = "Label4"
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.txtMobileNo2.SetBounds(158, 102, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMobileNo2)
        Me.Label5.SetBounds(282, 102, 150, 20)
        Me.Label5.Text = "Label5"
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.mskDOB.SetBounds(436, 102, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskDOB)
        Me.Label6.SetBounds(560, 102, 150, 20)
        Me.Label6.Text = "Label6"
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.cboSex.SetBounds(714, 102, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboSex)
        Me.txtMiddleName.SetBounds(868, 102, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMiddleName)
        Me.txtLastName.SetBounds(992, 102, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtLastName)
        Me.Label7.SetBounds(4, 127, 150, 20)
        Me.Label7.Text = "Label7"
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.cboStatus.SetBounds(158, 127, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboStatus)
        Me.cboResStatus.SetBounds(312, 127, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboResStatus)
        Me.Label8.SetBounds(466, 127, 150, 20)
        Me.Label8.Text = "Label8"
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.Label27.SetBounds(620, 127, 150, 20)
        Me.Label27.Text = "Label27"
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.txtPAN.SetBounds(774, 127, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.mskRetDate.SetBounds(898, 127, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskRetDate)
        Me.Label9.SetBounds(4, 152, 150, 20)
        Me.Label9.Text = "Label9"
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.Label26.SetBounds(158, 152, 150, 20)
        Me.Label26.Text = "Label26"
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.txtAddress1.SetBounds(312, 152, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.txtReceiptNo.SetBounds(436, 152, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReceiptNo)
        Me.Label10.SetBounds(560, 152, 150, 20)
        Me.Label10.Text = "Label10"
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.Label25.SetBounds(714, 152, 150, 20)
        Me.Label25.Text = "Label25"
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.txtAddress2.SetBounds(868, 152, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.cboReturnType.SetBounds(992, 152, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboReturnType)
        Me.Label11.SetBounds(4, 177, 150, 20)
        Me.Label11.Text = "Label11"
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.Label24.SetBounds(158, 177, 150, 20)
        Me.Label24.Text = "Label24"
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.txtAddress3.SetBounds(312, 177, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress3)
        Me.txtAssDesignation.SetBounds(436, 177, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAssDesignation)
        Me.txtAddress4.SetBounds(560, 177, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress4)
        Me.Label23.SetBounds(684, 177, 150, 20)
        Me.Label23.Text = "Label23"
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.Label12.SetBounds(838, 177, 150, 20)
        Me.Label12.Text = "Label12"
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.Label22.SetBounds(992, 177, 150, 20)
        Me.Label22.Text = "Label22"
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.Label13.SetBounds(4, 201, 150, 20)
        Me.Label13.Text = "Label13"
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.cboState.SetBounds(158, 201, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboState)
        Me.txtCity.SetBounds(312, 201, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.Label14.SetBounds(436, 201, 150, 20)
        Me.Label14.Text = "Label14"
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.Label15.SetBounds(590, 201, 150, 20)
        Me.Label15.Text = "Label15"
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.txtPIN.SetBounds(744, 201, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPIN)
        Me.Label16.SetBounds(868, 201, 150, 20)
        Me.Label16.Text = "Label16"
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.cboEmployerCategory.SetBounds(4, 226, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboEmployerCategory)
        Me.Label17.SetBounds(158, 226, 150, 20)
        Me.Label17.Text = "Label17"
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.Label18.SetBounds(312, 226, 150, 20)
        Me.Label18.Text = "Label18"
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.txtEmail1.SetBounds(466, 226, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtEmail1)
        Me.Label20.SetBounds(590, 226, 150, 20)
        Me.Label20.Text = "Label20"
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.txtSTDCode.SetBounds(744, 226, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtSTDCode)
        Me.txtMobileNo1.SetBounds(868, 226, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMobileNo1)
        Me.txtPhoneNo.SetBounds(992, 226, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPhoneNo)
        Me.Label19.SetBounds(4, 251, 150, 20)
        Me.Label19.Text = "Label19"
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.mskNoticeDate.SetBounds(868, 265, 120, 20)
        Me.TabPage2.Controls.Add(Me.mskNoticeDate)
        Me.Label34.SetBounds(992, 265, 150, 20)
        Me.Label34.Text = "Label34"
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.txtTotal.SetBounds(4, 289, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotal)
        Me.txtLossesOfCrYear.SetBounds(128, 289, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLossesOfCrYear)
        Me.Label53.SetBounds(252, 289, 150, 20)
        Me.Label53.Text = "Label53"
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.Label21.SetBounds(406, 289, 150, 20)
        Me.Label21.Text = "Label21"
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.Label62.SetBounds(560, 289, 150, 20)
        Me.Label62.Text = "Label62"
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.Label64.SetBounds(714, 289, 150, 20)
        Me.Label64.Text = "Label64"
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.Label63.SetBounds(868, 289, 150, 20)
        Me.Label63.Text = "Label63"
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.Label65.SetBounds(4, 313, 150, 20)
        Me.Label65.Text = "Label65"
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.Label66.SetBounds(158, 313, 150, 20)
        Me.Label66.Text = "Label66"
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.Label67.SetBounds(312, 313, 150, 20)
        Me.Label67.Text = "Label67"
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.Label68.SetBounds(466, 313, 150, 20)
        Me.Label68.Text = "Label68"
        Me.TabPage2.Controls.Add(Me.Label68)
        Me.Label69.SetBounds(620, 313, 150, 20)
        Me.Label69.Text = "Label69"
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.Label70.SetBounds(774, 313, 150, 20)
        Me.Label70.Text = "Label70"
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.Label71.SetBounds(128, 813, 150, 20)
        Me.Label71.Text = "Label71"
        Me.TabPage15.Controls.Add(Me.Label71)
        Me.Label72.SetBounds(282, 813, 150, 20)
        Me.Label72.Text = "Label72"
        Me.TabPage15.Controls.Add(Me.Label72)
        Me.Label73.SetBounds(436, 813, 150, 20)
        Me.Label73.Text = "Label73"
        Me.TabPage15.Controls.Add(Me.Label73)
        Me.Label75.SetBounds(590, 813, 150, 20)
        Me.Label75.Text = "Label75"
        Me.TabPage15.Controls.Add(Me.Label75)
        Me.Label74.SetBounds(744, 813, 150, 20)
        Me.Label74.Text = "Label74"
        Me.TabPage15.Controls.Add(Me.Label74)
        Me.Label112.SetBounds(898, 813, 150, 20)
        Me.Label112.Text = "Label112"
        Me.TabPage15.Controls.Add(Me.Label112)
        Me.txtTCSPaid.SetBounds(4, 837, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTCSPaid)
        Me.Label169.SetBounds(128, 837, 150, 20)
        Me.Label169.Text = "Label169"
        Me.TabPage15.Controls.Add(Me.Label169)
        Me.txtTotalTCS.SetBounds(282, 837, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTotalTCS)
        Me.Label172.SetBounds(406, 837, 150, 20)
        Me.Label172.Text = "Label172"
        Me.TabPage15.Controls.Add(Me.Label172)
        Me.sprTCS.SetBounds(4, 861, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprTCS)
        Me.Label171.SetBounds(4, 1045, 150, 20)
        Me.Label171.Text = "Label171"
        Me.TabPage15.Controls.Add(Me.Label171)
        Me.Label170.SetBounds(158, 1045, 150, 20)
        Me.Label170.Text = "Label170"
        Me.TabPage15.Controls.Add(Me.Label170)
        Me.txtSchPTIIncome.SetBounds(4, 4, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtSchPTIIncome)
        Me.txtSchPTITDS.SetBounds(128, 4, 120, 20)
        Me.TabPage18.Controls.Add(Me.txtSchPTITDS)
        Me.sprPTI.SetBounds(4, 28, 1150, 180)
        Me.TabPage18.Controls.Add(Me.sprPTI)
        Me.Label173.SetBounds(4, 212, 150, 20)
        Me.Label173.Text = "Label173"
        Me.TabPage18.Controls.Add(Me.Label173)
        Me.sprSchAL.SetBounds(4, 236, 1150, 180)
        Me.TabPage18.Controls.Add(Me.sprSchAL)
        Me.Label174.SetBounds(4, 420, 150, 20)
        Me.Label174.Text = "Label174"
        Me.TabPage18.Controls.Add(Me.Label174)
        Me.Label287.SetBounds(158, 420, 150, 20)
        Me.Label287.Text = "Label287"
        Me.TabPage18.Controls.Add(Me.Label287)
        Me.Label286.SetBounds(312, 420, 150, 20)
        Me.Label286.Text = "Label286"
        Me.TabPage18.Controls.Add(Me.Label286)
        Me.Label162.SetBounds(466, 420, 150, 20)
        Me.Label162.Text = "Label162"
        Me.TabPage18.Controls.Add(Me.Label162)
        Me.Label289.SetBounds(620, 420, 150, 20)
        Me.Label289.Text = "Label289"
        Me.TabPage18.Controls.Add(Me.Label289)
        Me.Label285.SetBounds(774, 420, 150, 20)
        Me.Label285.Text = "Label285"
        Me.TabPage18.Controls.Add(Me.Label285)
        Me.Label284.SetBounds(928, 420, 150, 20)
        Me.Label284.Text = "Label284"
        Me.TabPage18.Controls.Add(Me.Label284)
        Me.Label282.SetBounds(4, 444, 150, 20)
        Me.Label282.Text = "Label282"
        Me.TabPage18.Controls.Add(Me.Label282)
        Me.Label281.SetBounds(158, 444, 150, 20)
        Me.Label281.Text = "Label281"
        Me.TabPage18.Controls.Add(Me.Label281)
        Me.Label280.SetBounds(312, 444, 150, 20)
        Me.Label280.Text = "Label280"
        Me.TabPage18.Controls.Add(Me.Label280)
        Me.Label279.SetBounds(466, 444, 150, 20)
        Me.Label279.Text = "Label279"
        Me.TabPage18.Controls.Add(Me.Label279)
        Me.Label178.SetBounds(620, 444, 150, 20)
        Me.Label178.Text = "Label178"
        Me.TabPage18.Controls.Add(Me.Label178)
        Me.Label179.SetBounds(774, 444, 150, 20)
        Me.Label179.Text = "Label179"
        Me.TabPage18.Controls.Add(Me.Label179)
        Me.lblDITLogin.SetBounds(928, 444, 150, 20)
        Me.lblDITLogin.Text = "lblDITLogin"
        Me.TabPage18.Controls.Add(Me.lblDITLogin)
        Me.lblChrome.SetBounds(4, 468, 150, 20)
        Me.lblChrome.Text = "lblChrome"
        Me.TabPage18.Controls.Add(Me.lblChrome)
        Me.cboSch5A.Items.AddRange(New Object() {"Yes"})
        Me.cboAccType.Items.AddRange(New Object() {"", "Current", "Savings"})
        Me.cboYNOutsideIndia.Items.AddRange(New Object() {"Yes", "YES", "No"})
        Me.cboCountry.Items.AddRange(New Object() {"", "India"})
        Me.cboCivilCode.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboTR.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFormType.Items.AddRange(New Object() {"", "Revised", "Intimation u/s143(1)", "Defective Return u/s139(9)"})
        Me.cbo94AYes.Items.AddRange(New Object() {"Yes"})
        Me.cboBenefitUs115HFlg.Items.AddRange(New Object() {"Yes"})
        Me.cboReturnCode.Items.AddRange(New Object() {"", "17", "18", "17-Revised Return-139(5)", "11-On or Before due date-139(1)", "12-After due date-139(4)", "13-In Response to Notice-u/s 142(1)", "14-In Response to Notice-u/s 148", "16-Response to Notice-u/s 153C r/w153A", "18-Response to Notice-u/s 139(9)", "19-Modified Return-92CD", "20-u/s 119(2)(b)", "15-In Response to Notice-u/s 153A"})
        Me.cboSex.Items.AddRange(New Object() {"Female", "Male", "Transgender", "Not Applicable"})
        Me.cboStatus.Items.AddRange(New Object() {"", "HUF"})
        Me.cboResStatus.Items.AddRange(New Object() {"", "Non-Resident", "R-NOR", "Resident"})
        Me.cboReturnType.Items.AddRange(New Object() {"", "Revised", "Original"})
        Me.cboEmployerCategory.Items.AddRange(New Object() {"", "Government", "NA", "PSU", "Others"})
        Me.sprCurrYearSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrYearSetoff_Sheet1})
        Me.sprCurrYearSetoff_Sheet1.RowCount = 13
        Me.sprCurrYearSetoff_Sheet1.ColumnCount = 10
        Me.sprSetoffBfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetoffBfLosses_Sheet1})
        Me.sprSetoffBfLosses_Sheet1.RowCount = 12
        Me.sprSetoffBfLosses_Sheet1.ColumnCount = 10
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction_Sheet1.RowCount = 10
        Me.sprDeduction_Sheet1.ColumnCount = 10
        Me.spr80GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GB_Sheet1})
        Me.spr80GB_Sheet1.RowCount = 10
        Me.spr80GB_Sheet1.ColumnCount = 10
        Me.spr80GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GA_Sheet1})
        Me.spr80GA_Sheet1.RowCount = 10
        Me.spr80GA_Sheet1.ColumnCount = 10
        Me.spr80GD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GD_Sheet1})
        Me.spr80GD_Sheet1.RowCount = 10
        Me.spr80GD_Sheet1.ColumnCount = 10
        Me.spr80GC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GC_Sheet1})
        Me.spr80GC_Sheet1.RowCount = 10
        Me.spr80GC_Sheet1.ColumnCount = 10
        Me.sprMinorIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMinorIncome_Sheet1})
        Me.sprMinorIncome_Sheet1.RowCount = 10
        Me.sprMinorIncome_Sheet1.ColumnCount = 10
        Me.sprTDS16.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16_Sheet1})
        Me.sprTDS16_Sheet1.RowCount = 10
        Me.sprTDS16_Sheet1.ColumnCount = 10
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax_Sheet1.RowCount = 10
        Me.sprAdvanceTax_Sheet1.ColumnCount = 10
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A_Sheet1.RowCount = 10
        Me.sprTDS16A_Sheet1.ColumnCount = 10
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation_Sheet1.RowCount = 10
        Me.sprValidation_Sheet1.ColumnCount = 10
        Me.sprIncChargebleIT3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncChargebleIT3_Sheet1})
        Me.sprIncChargebleIT3_Sheet1.RowCount = 10
        Me.sprIncChargebleIT3_Sheet1.ColumnCount = 10
        Me.sprITR2SchdFSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdFSI_Sheet1})
        Me.sprITR2SchdFSI_Sheet1.RowCount = 10
        Me.sprITR2SchdFSI_Sheet1.ColumnCount = 10
        Me.sprSchdT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.sprSchdT.ActiveSheet.RowCount = 10
        Me.sprSchdT.ActiveSheet.ColumnCount = 10
        Me.sprITR2SchdTR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdTR_Sheet1})
        Me.sprITR2SchdTR_Sheet1.RowCount = 10
        Me.sprITR2SchdTR_Sheet1.ColumnCount = 10
        Me.sprSchITR2FAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchITR2FAA_Sheet1})
        Me.sprSchITR2FAA_Sheet1.RowCount = 10
        Me.sprSchITR2FAA_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAB_Sheet1})
        Me.sprITR2SchFAB_Sheet1.RowCount = 10
        Me.sprITR2SchFAB_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAC_Sheet1})
        Me.sprITR2SchFAC_Sheet1.RowCount = 10
        Me.sprITR2SchFAC_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAD_Sheet1})
        Me.sprITR2SchFAD_Sheet1.RowCount = 10
        Me.sprITR2SchFAD_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAE_Sheet1})
        Me.sprITR2SchFAE_Sheet1.RowCount = 10
        Me.sprITR2SchFAE_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAF.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAF_Sheet1})
        Me.sprITR2SchFAF_Sheet1.RowCount = 10
        Me.sprITR2SchFAF_Sheet1.ColumnCount = 10
        Me.sprITR2Sch5A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2Sch5A_Sheet1})
        Me.sprITR2Sch5A_Sheet1.RowCount = 10
        Me.sprITR2Sch5A_Sheet1.ColumnCount = 10
        Me.sprCGDeduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduct_Sheet1})
        Me.sprCGDeduct_Sheet1.RowCount = 10
        Me.sprCGDeduct_Sheet1.ColumnCount = 10
        Me.sprCGSetOffLOsses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOffLOsses_Sheet1})
        Me.sprCGSetOffLOsses_Sheet1.RowCount = 10
        Me.sprCGSetOffLOsses_Sheet1.ColumnCount = 10
        Me.sprSetOffCY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetOffCY_Sheet1})
        Me.sprSetOffCY_Sheet1.RowCount = 10
        Me.sprSetOffCY_Sheet1.ColumnCount = 10
        Me.sprSTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG_Sheet1})
        Me.sprSTCG_Sheet1.RowCount = 53
        Me.sprSTCG_Sheet1.ColumnCount = 10
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG_Sheet1.RowCount = 72
        Me.sprLTCG_Sheet1.ColumnCount = 10
        Me.sprDeduct1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct1_Sheet1})
        Me.sprDeduct1_Sheet1.RowCount = 10
        Me.sprDeduct1_Sheet1.ColumnCount = 10
        Me.FpSpread16.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread16.ActiveSheet.RowCount = 10
        Me.FpSpread16.ActiveSheet.ColumnCount = 10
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
        Me.sprHouseProperty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHouseProperty_Sheet1})
        Me.sprHouseProperty_Sheet1.RowCount = 10
        Me.sprHouseProperty_Sheet1.ColumnCount = 10
        Me.sprTDS26QB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QB_Sheet1})
        Me.sprTDS26QB_Sheet1.RowCount = 10
        Me.sprTDS26QB_Sheet1.ColumnCount = 10
        Me.sprITR2CoOwnerProp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2CoOwnerProp_Sheet1})
        Me.sprITR2CoOwnerProp_Sheet1.RowCount = 10
        Me.sprITR2CoOwnerProp_Sheet1.ColumnCount = 10
        Me.FpSpread9.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread9.ActiveSheet.RowCount = 10
        Me.FpSpread9.ActiveSheet.ColumnCount = 10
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
        Me.sprSTCG2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG2_Sheet1})
        Me.sprSTCG2_Sheet1.RowCount = 10
        Me.sprSTCG2_Sheet1.ColumnCount = 10
        Me.FpSpread43.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread43.ActiveSheet.RowCount = 10
        Me.FpSpread43.ActiveSheet.ColumnCount = 10
        Me.FpSpread49.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread49.ActiveSheet.RowCount = 10
        Me.FpSpread49.ActiveSheet.ColumnCount = 10
        Me.FpSpread52.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread52.ActiveSheet.RowCount = 10
        Me.FpSpread52.ActiveSheet.ColumnCount = 10
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread1.ActiveSheet.RowCount = 10
        Me.FpSpread1.ActiveSheet.ColumnCount = 10
        Me.FpSpread40.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread40.ActiveSheet.RowCount = 10
        Me.FpSpread40.ActiveSheet.ColumnCount = 10
        Me.FpSpread42.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread42.ActiveSheet.RowCount = 10
        Me.FpSpread42.ActiveSheet.ColumnCount = 10
        Me.FpSpread48.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread48.ActiveSheet.RowCount = 10
        Me.FpSpread48.ActiveSheet.ColumnCount = 10
        Me.FpSpread41.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread41.ActiveSheet.RowCount = 10
        Me.FpSpread41.ActiveSheet.ColumnCount = 10
        Me.FpSpread50.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread50.ActiveSheet.RowCount = 10
        Me.FpSpread50.ActiveSheet.ColumnCount = 10
        Me.FpSpread51.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread51.ActiveSheet.RowCount = 10
        Me.FpSpread51.ActiveSheet.ColumnCount = 10
        Me.sprITR2SchFAG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAG_Sheet1})
        Me.sprITR2SchFAG_Sheet1.RowCount = 10
        Me.sprITR2SchFAG_Sheet1.ColumnCount = 10
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.RowCount = 10
        Me.sprSchBA_Sheet1.ColumnCount = 10
        Me.sprTenantDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTenantDetails_Sheet1})
        Me.sprTenantDetails_Sheet1.RowCount = 10
        Me.sprTenantDetails_Sheet1.ColumnCount = 10
        Me.sprBfCfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBfCfLosses_Sheet1})
        Me.sprBfCfLosses_Sheet1.RowCount = 11
        Me.sprBfCfLosses_Sheet1.ColumnCount = 10
        Me.sprDeduct7.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct7_Sheet1})
        Me.sprDeduct7_Sheet1.RowCount = 10
        Me.sprDeduct7_Sheet1.ColumnCount = 10
        Me.sprDeduct8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct8_Sheet1})
        Me.sprDeduct8_Sheet1.RowCount = 10
        Me.sprDeduct8_Sheet1.ColumnCount = 10
        Me.sprOS2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS2_Sheet1})
        Me.sprOS2_Sheet1.RowCount = 10
        Me.sprOS2_Sheet1.ColumnCount = 10
        Me.sprSalary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSalary_Sheet1})
        Me.sprSalary_Sheet1.RowCount = 10
        Me.sprSalary_Sheet1.ColumnCount = 10
        Me.sprOSOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSOther_Sheet1})
        Me.sprOSOther_Sheet1.RowCount = 10
        Me.sprOSOther_Sheet1.ColumnCount = 10
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.RowCount = 10
        Me.sprTCS_Sheet1.ColumnCount = 10
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI_Sheet1.RowCount = 10
        Me.sprPTI_Sheet1.ColumnCount = 10
        Me.sprSchAL.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAL_Sheet1})
        Me.sprSchAL_Sheet1.RowCount = 10
        Me.sprSchAL_Sheet1.ColumnCount = 10
        Me.ClientSize = New System.Drawing.Size(1200, 700)
        Me.Name = "frmITR2"
        Me.Text = "frmITR2"
        Me.ResumeLayout(False)
    End Sub
End Class
