' The plainest working view of frmITR3: the code declares its controls but holds no InitializeComponent.
' Written for the build: every declared control is created under its tab page (from the validation grid's
' tab and control tags, else beside its neighbours in the declarations), in a plain grid layout; the
' handlers are joined by the Handles clauses of the other files.
Partial Class frmITR3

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
        Me.sprBfCfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprBfCfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.grpITR2CoOwnProperty = New System.Windows.Forms.GroupBox()
        Me.sprITR2CoOwnerProp = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2CoOwnerProp_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.Label233 = New System.Windows.Forms.Label()
        Me.txtBalanceOtherSources = New System.Windows.Forms.TextBox()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.sprCGDeduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetOffCY = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetOffCY_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblITR = New System.Windows.Forms.Label()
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
        Me.txtReprName = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtTotalCG = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtTotalAdvanceTax = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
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
        Me.pnlLTCG53 = New System.Windows.Forms.Panel()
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
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.FpSpread9 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG53 = New System.Windows.Forms.Button()
        Me.sprDeduct53 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct53_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.FpSpread39 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.FpSpread40 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel42 = New System.Windows.Forms.Panel()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.FpSpread41 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.FpSpread42 = New FarPoint.Win.Spread.FpSpread()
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
        Me.Label128 = New System.Windows.Forms.Label()
        Me.sprSchAL = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAL_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.txtBPIncome = New System.Windows.Forms.TextBox()
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.txTownedPropertyValue = New System.Windows.Forms.TextBox()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.txtCapitalBalance = New System.Windows.Forms.TextBox()
        Me.txtTotalAmtOfShare = New System.Windows.Forms.TextBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.sprSchIFPartenerDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchIFPartenerDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtNumberOfFirms = New System.Windows.Forms.TextBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.txtNetFirmIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalExpenses = New System.Windows.Forms.TextBox()
        Me.txtTotalFirmIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalInterestReceived = New System.Windows.Forms.TextBox()
        Me.txtTotalRemuneration = New System.Windows.Forms.TextBox()
        Me.sprDetailsofInvfrmPartener = New FarPoint.Win.Spread.FpSpread()
        Me.sprDetailsofInvfrmPartener_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.txtNetTotalFromBP = New System.Windows.Forms.TextBox()
        Me.txtDeduction35AC = New System.Windows.Forms.TextBox()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.txtShareProfitFirm = New System.Windows.Forms.TextBox()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.txtSITAXTotal = New System.Windows.Forms.TextBox()
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.sprTDS26QB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSellerTDS = New System.Windows.Forms.TextBox()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.picValidateXML = New System.Windows.Forms.PictureBox()
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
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
        Me.cbo94AYes = New System.Windows.Forms.ComboBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.txtNoticeNo = New System.Windows.Forms.TextBox()
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.txtIFSC = New System.Windows.Forms.TextBox()
        Me.txtBankAcNumber = New System.Windows.Forms.TextBox()
        Me.sprCGSetOffLOsses = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOffLOsses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.txtPassport = New System.Windows.Forms.TextBox()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.cboAadhar = New System.Windows.Forms.ComboBox()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.sprOS2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOS2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label234 = New System.Windows.Forms.Label()
        Me.txtDTAA = New System.Windows.Forms.TextBox()
        Me.txtNetAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtUnabsorbedAgriIncome = New System.Windows.Forms.TextBox()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.txtExpenditureIncome = New System.Windows.Forms.TextBox()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.sprSTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprLTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.pnlSTCG2 = New System.Windows.Forms.Panel()
        Me.sprSTCG2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.FpSpread48 = New FarPoint.Win.Spread.FpSpread()
        Me.btnSTCG2 = New System.Windows.Forms.Button()
        Me.Panel54 = New System.Windows.Forms.Panel()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.FpSpread53 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel55 = New System.Windows.Forms.Panel()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.FpSpread54 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG7 = New System.Windows.Forms.Panel()
        Me.sprDeduct7 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct7_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnLTCG7 = New System.Windows.Forms.Button()
        Me.Panel49 = New System.Windows.Forms.Panel()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.FpSpread43 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.FpSpread49 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.FpSpread50 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel52 = New System.Windows.Forms.Panel()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.FpSpread51 = New FarPoint.Win.Spread.FpSpread()
        Me.pnlLTCG8 = New System.Windows.Forms.Panel()
        Me.sprDeduct8 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct8_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel53 = New System.Windows.Forms.Panel()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.FpSpread52 = New FarPoint.Win.Spread.FpSpread()
        Me.btnLTCG8 = New System.Windows.Forms.Button()
        Me.Panel56 = New System.Windows.Forms.Panel()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.FpSpread55 = New FarPoint.Win.Spread.FpSpread()
        Me.Panel62 = New System.Windows.Forms.Panel()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.FpSpread56 = New FarPoint.Win.Spread.FpSpread()
        Me.btnTenantDetails = New System.Windows.Forms.Button()
        Me.grbTenant = New System.Windows.Forms.GroupBox()
        Me.sprTenantDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTenantDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprHouseProperty = New FarPoint.Win.Spread.FpSpread()
        Me.sprHouseProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAG = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.txtNoofBankAcc = New System.Windows.Forms.TextBox()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.txtTotalDeductionAllowable = New System.Windows.Forms.TextBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkOldStyle = New System.Windows.Forms.CheckBox()
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.lblChrome = New System.Windows.Forms.Label()
        Me.txtTotSurcharge = New System.Windows.Forms.TextBox()
        Me.txtSurcharge25per = New System.Windows.Forms.TextBox()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.sprOtherGross = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherGross_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtIncomePat = New System.Windows.Forms.TextBox()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.txtDividendIncome = New System.Windows.Forms.TextBox()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.txtDeemedIncome = New System.Windows.Forms.TextBox()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.FpSpread61 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.FpSpread62 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView2 = New FarPoint.Win.Spread.SheetView()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label237 = New System.Windows.Forms.Label()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.Label239 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.Label242 = New System.Windows.Forms.Label()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Label244 = New System.Windows.Forms.Label()
        Me.Label245 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label246 = New System.Windows.Forms.Label()
        Me.Label247 = New System.Windows.Forms.Label()
        Me.FpSpread63 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView3 = New FarPoint.Win.Spread.SheetView()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label248 = New System.Windows.Forms.Label()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.FpSpread64 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView4 = New FarPoint.Win.Spread.SheetView()
        Me.FpSpread65 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView5 = New FarPoint.Win.Spread.SheetView()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label259 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.cboPEIndiaYes = New System.Windows.Forms.ComboBox()
        Me.sprBPSetOff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchBP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtPFFromSpecifiedBusiness = New System.Windows.Forms.TextBox()
        Me.txtPFFromSpeculativeBusiness = New System.Windows.Forms.TextBox()
        Me.txtPGFromBusiness = New System.Windows.Forms.TextBox()
        Me.sprSCHAMT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDeduction10A = New System.Windows.Forms.TextBox()
        Me.sprSCHAMT = New FarPoint.Win.Spread.FpSpread()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label265 = New System.Windows.Forms.Label()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label268 = New System.Windows.Forms.Label()
        Me.Label269 = New System.Windows.Forms.Label()
        Me.Label270 = New System.Windows.Forms.Label()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label273 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label274 = New System.Windows.Forms.Label()
        Me.Label275 = New System.Windows.Forms.Label()
        Me.FpSpread66 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView6 = New FarPoint.Win.Spread.SheetView()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label276 = New System.Windows.Forms.Label()
        Me.Label277 = New System.Windows.Forms.Label()
        Me.Label278 = New System.Windows.Forms.Label()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.Label290 = New System.Windows.Forms.Label()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.txtOS115BBF = New System.Windows.Forms.TextBox()
        Me.Label293 = New System.Windows.Forms.Label()
        Me.txtOS115BBE = New System.Windows.Forms.TextBox()
        Me.Label294 = New System.Windows.Forms.Label()
        Me.txtOS115BBDA = New System.Windows.Forms.TextBox()
        Me.Label295 = New System.Windows.Forms.Label()
        Me.txtScheduleAL = New System.Windows.Forms.TextBox()
        Me.Label296 = New System.Windows.Forms.Label()
        Me.sprImmovableAsset = New FarPoint.Win.Spread.FpSpread()
        Me.sprImmovableAsset_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label297 = New System.Windows.Forms.Label()
        Me.sprAOPDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprAOPDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAL17 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAL17_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboImmovableFlag = New System.Windows.Forms.ComboBox()
        Me.Label298 = New System.Windows.Forms.Label()
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label301 = New System.Windows.Forms.Label()
        Me.txtCashDeposited = New System.Windows.Forms.TextBox()
        Me.sprSetOffCY17 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetOffCY17_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboBankFlag = New System.Windows.Forms.ComboBox()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label299 = New System.Windows.Forms.Label()
        Me.sprBankForeign = New FarPoint.Win.Spread.FpSpread()
        Me.sprBankForeign_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.Label302 = New System.Windows.Forms.Label()
        Me.txtAadharId = New System.Windows.Forms.TextBox()
        Me.Label303 = New System.Windows.Forms.Label()
        Me.cboBenefitUs115HFlg = New System.Windows.Forms.ComboBox()
        Me.Label304 = New System.Windows.Forms.Label()
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.txtMobileNo2 = New System.Windows.Forms.TextBox()
        Me.mskDOB = New System.Windows.Forms.MaskedTextBox()
        Me.cboSex = New System.Windows.Forms.ComboBox()
        Me.txtMiddleName = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cboResStatus = New System.Windows.Forms.ComboBox()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.mskRetDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtReceiptNo = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.cboReturnType = New System.Windows.Forms.ComboBox()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAssDesignation = New System.Windows.Forms.TextBox()
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.cboEmployerCategory = New System.Windows.Forms.ComboBox()
        Me.txtEmail1 = New System.Windows.Forms.TextBox()
        Me.txtSTDCode = New System.Windows.Forms.TextBox()
        Me.txtMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtPhoneNo = New System.Windows.Forms.TextBox()
        Me.sprOSOther_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.txtInterestIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendsIncome = New System.Windows.Forms.TextBox()
        Me.txtDeductPAN = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductClaim = New System.Windows.Forms.TextBox()
        Me.txtVerificationPAN = New System.Windows.Forms.TextBox()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.txtTRPName = New System.Windows.Forms.TextBox()
        Me.txtTRPIDNo = New System.Windows.Forms.TextBox()
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtFormPlace = New System.Windows.Forms.TextBox()
        Me.txtTRPAmount = New System.Windows.Forms.TextBox()
        Me.sprSalary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSalaryIncome = New System.Windows.Forms.TextBox()
        Me.txtHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtArrearsOfRent = New System.Windows.Forms.TextBox()
        Me.txtRentEarlierYear = New System.Windows.Forms.TextBox()
        Me.txtInt234C = New System.Windows.Forms.TextBox()
        Me.txtInt234B = New System.Windows.Forms.TextBox()
        Me.txtInt234A = New System.Windows.Forms.TextBox()
        Me.txtRelief91 = New System.Windows.Forms.TextBox()
        Me.txtRelief90 = New System.Windows.Forms.TextBox()
        Me.txtRelief89 = New System.Windows.Forms.TextBox()
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.txtNormalRateTax = New System.Windows.Forms.TextBox()
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCrYear = New System.Windows.Forms.TextBox()
        Me.txtGrossTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtEduCess = New System.Windows.Forms.TextBox()
        Me.txtTotalHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalInterestPayable = New System.Windows.Forms.TextBox()
        Me.txtTotal30Perct = New System.Windows.Forms.TextBox()
        Me.txtTotalBalance = New System.Windows.Forms.TextBox()
        Me.txtTotalHPIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalBPlusC = New System.Windows.Forms.TextBox()
        Me.txtTaxesPaidToLA = New System.Windows.Forms.TextBox()
        Me.txtRentUnrealised = New System.Windows.Forms.TextBox()
        Me.txtTotalAnnualLetableValue = New System.Windows.Forms.TextBox()
        Me.sprSalary = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSOther = New FarPoint.Win.Spread.FpSpread()
        Me.txtAggregateLiability = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxesPaid = New System.Windows.Forms.TextBox()
        Me.txtRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtIncSplRate = New System.Windows.Forms.TextBox()
        Me.txtOtherIncome = New System.Windows.Forms.TextBox()
        Me.txtAggregateIncome = New System.Windows.Forms.TextBox()
        Me.txtAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtSchSITotalIncome = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableOnTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtSplRateTax = New System.Windows.Forms.TextBox()
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.txtNetTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtTotalRelief = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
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
        Me.Label175.Name = "Label175"
        Me.txtOtherGrossIncome.Name = "txtOtherGrossIncome"
        Me.sprCurrYearSetoff.Name = "sprCurrYearSetoff"
        Me.sprSetoffBfLosses.Name = "sprSetoffBfLosses"
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.Label180.Name = "Label180"
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprBfCfLosses.Name = "sprBfCfLosses"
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
        Me.grpITR2CoOwnProperty.Name = "grpITR2CoOwnProperty"
        Me.sprITR2CoOwnerProp.Name = "sprITR2CoOwnerProp"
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
        Me.Label233.Name = "Label233"
        Me.txtBalanceOtherSources.Name = "txtBalanceOtherSources"
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage16.Name = "TabPage16"
        Me.sprCGDeduct.Name = "sprCGDeduct"
        Me.sprSetOffCY.Name = "sprSetOffCY"
        Me.lblITR.Name = "lblITR"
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
        Me.txtReprName.Name = "txtReprName"
        Me.Label32.Name = "Label32"
        Me.Label190.Name = "Label190"
        Me.Label31.Name = "Label31"
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.Label30.Name = "Label30"
        Me.Label143.Name = "Label143"
        Me.Label78.Name = "Label78"
        Me.txtTotalCG.Name = "txtTotalCG"
        Me.Label96.Name = "Label96"
        Me.Label79.Name = "Label79"
        Me.Label108.Name = "Label108"
        Me.txtTotalAdvanceTax.Name = "txtTotalAdvanceTax"
        Me.Label109.Name = "Label109"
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
        Me.pnlLTCG53.Name = "pnlLTCG53"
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
        Me.Panel39.Name = "Panel39"
        Me.Button13.Name = "Button13"
        Me.FpSpread9.Name = "FpSpread9"
        Me.btnLTCG53.Name = "btnLTCG53"
        Me.sprDeduct53.Name = "sprDeduct53"
        Me.Panel40.Name = "Panel40"
        Me.Button38.Name = "Button38"
        Me.FpSpread39.Name = "FpSpread39"
        Me.Panel41.Name = "Panel41"
        Me.Button39.Name = "Button39"
        Me.FpSpread40.Name = "FpSpread40"
        Me.Panel42.Name = "Panel42"
        Me.Button40.Name = "Button40"
        Me.FpSpread41.Name = "FpSpread41"
        Me.Panel43.Name = "Panel43"
        Me.Button41.Name = "Button41"
        Me.FpSpread42.Name = "FpSpread42"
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
        Me.Label128.Name = "Label128"
        Me.sprSchAL.Name = "sprSchAL"
        Me.Label142.Name = "Label142"
        Me.txtBPIncome.Name = "txtBPIncome"
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.Label162.Name = "Label162"
        Me.txTownedPropertyValue.Name = "txTownedPropertyValue"
        Me.TabPage20.Name = "TabPage20"
        Me.Label163.Name = "Label163"
        Me.txtCapitalBalance.Name = "txtCapitalBalance"
        Me.txtTotalAmtOfShare.Name = "txtTotalAmtOfShare"
        Me.Label164.Name = "Label164"
        Me.sprSchIFPartenerDetail.Name = "sprSchIFPartenerDetail"
        Me.txtNumberOfFirms.Name = "txtNumberOfFirms"
        Me.Label165.Name = "Label165"
        Me.txtNetFirmIncome.Name = "txtNetFirmIncome"
        Me.txtTotalExpenses.Name = "txtTotalExpenses"
        Me.txtTotalFirmIncome.Name = "txtTotalFirmIncome"
        Me.txtTotalInterestReceived.Name = "txtTotalInterestReceived"
        Me.txtTotalRemuneration.Name = "txtTotalRemuneration"
        Me.sprDetailsofInvfrmPartener.Name = "sprDetailsofInvfrmPartener"
        Me.Label168.Name = "Label168"
        Me.txtNetTotalFromBP.Name = "txtNetTotalFromBP"
        Me.txtDeduction35AC.Name = "txtDeduction35AC"
        Me.Label170.Name = "Label170"
        Me.Label169.Name = "Label169"
        Me.Label167.Name = "Label167"
        Me.Label171.Name = "Label171"
        Me.sprTCS.Name = "sprTCS"
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.Label172.Name = "Label172"
        Me.Label173.Name = "Label173"
        Me.Label176.Name = "Label176"
        Me.txtShareProfitFirm.Name = "txtShareProfitFirm"
        Me.Label177.Name = "Label177"
        Me.txtSITAXTotal.Name = "txtSITAXTotal"
        Me.sprValidation.Name = "sprValidation"
        Me.Label199.Name = "Label199"
        Me.sprTDS26QB.Name = "sprTDS26QB"
        Me.txtSellerTDS.Name = "txtSellerTDS"
        Me.Label197.Name = "Label197"
        Me.picValidateXML.Name = "picValidateXML"
        Me.PicPrint.Name = "PicPrint"
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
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
        Me.cbo94AYes.Name = "cbo94AYes"
        Me.Label203.Name = "Label203"
        Me.txtNoticeNo.Name = "txtNoticeNo"
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.Label204.Name = "Label204"
        Me.txtIFSC.Name = "txtIFSC"
        Me.txtBankAcNumber.Name = "txtBankAcNumber"
        Me.sprCGSetOffLOsses.Name = "sprCGSetOffLOsses"
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.txtPassport.Name = "txtPassport"
        Me.Label205.Name = "Label205"
        Me.cboAadhar.Name = "cboAadhar"
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.Label206.Name = "Label206"
        Me.Label102.Name = "Label102"
        Me.txtBankName.Name = "txtBankName"
        Me.Label207.Name = "Label207"
        Me.sprSchBA.Name = "sprSchBA"
        Me.Label208.Name = "Label208"
        Me.sprOS2.Name = "sprOS2"
        Me.Label209.Name = "Label209"
        Me.Label234.Name = "Label234"
        Me.txtDTAA.Name = "txtDTAA"
        Me.txtNetAgriIncome.Name = "txtNetAgriIncome"
        Me.txtUnabsorbedAgriIncome.Name = "txtUnabsorbedAgriIncome"
        Me.Label210.Name = "Label210"
        Me.txtExpenditureIncome.Name = "txtExpenditureIncome"
        Me.Label211.Name = "Label211"
        Me.Label212.Name = "Label212"
        Me.Label189.Name = "Label189"
        Me.sprSTCG.Name = "sprSTCG"
        Me.sprLTCG.Name = "sprLTCG"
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
        Me.pnlSTCG2.Name = "pnlSTCG2"
        Me.sprSTCG2.Name = "sprSTCG2"
        Me.Panel2.Name = "Panel2"
        Me.Button52.Name = "Button52"
        Me.FpSpread48.Name = "FpSpread48"
        Me.btnSTCG2.Name = "btnSTCG2"
        Me.Panel54.Name = "Panel54"
        Me.Button57.Name = "Button57"
        Me.FpSpread53.Name = "FpSpread53"
        Me.Panel55.Name = "Panel55"
        Me.Button58.Name = "Button58"
        Me.FpSpread54.Name = "FpSpread54"
        Me.pnlLTCG7.Name = "pnlLTCG7"
        Me.sprDeduct7.Name = "sprDeduct7"
        Me.btnLTCG7.Name = "btnLTCG7"
        Me.Panel49.Name = "Panel49"
        Me.Button42.Name = "Button42"
        Me.FpSpread43.Name = "FpSpread43"
        Me.Panel50.Name = "Panel50"
        Me.Button48.Name = "Button48"
        Me.FpSpread49.Name = "FpSpread49"
        Me.Panel51.Name = "Panel51"
        Me.Button49.Name = "Button49"
        Me.FpSpread50.Name = "FpSpread50"
        Me.Panel52.Name = "Panel52"
        Me.Button50.Name = "Button50"
        Me.FpSpread51.Name = "FpSpread51"
        Me.pnlLTCG8.Name = "pnlLTCG8"
        Me.sprDeduct8.Name = "sprDeduct8"
        Me.Panel53.Name = "Panel53"
        Me.Button51.Name = "Button51"
        Me.FpSpread52.Name = "FpSpread52"
        Me.btnLTCG8.Name = "btnLTCG8"
        Me.Panel56.Name = "Panel56"
        Me.Button59.Name = "Button59"
        Me.FpSpread55.Name = "FpSpread55"
        Me.Panel62.Name = "Panel62"
        Me.Button60.Name = "Button60"
        Me.FpSpread56.Name = "FpSpread56"
        Me.btnTenantDetails.Name = "btnTenantDetails"
        Me.grbTenant.Name = "grbTenant"
        Me.sprTenantDetails.Name = "sprTenantDetails"
        Me.sprHouseProperty.Name = "sprHouseProperty"
        Me.sprITR2SchFAG.Name = "sprITR2SchFAG"
        Me.Label174.Name = "Label174"
        Me.txtNoofBankAcc.Name = "txtNoofBankAcc"
        Me.Label178.Name = "Label178"
        Me.txtTotalDeductionAllowable.Name = "txtTotalDeductionAllowable"
        Me.Label200.Name = "Label200"
        Me.Label198.Name = "Label198"
        Me.mnuOption.Name = "mnuOption"
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPrint.Name = "mnuPrint"
        Me.chkOldStyle.Name = "chkOldStyle"
        Me.PicDSC.Name = "PicDSC"
        Me.lblDSCUseManual.Name = "lblDSCUseManual"
        Me.Label112.Name = "Label112"
        Me.Label141.Name = "Label141"
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.sprPTI.Name = "sprPTI"
        Me.Label179.Name = "Label179"
        Me.Label287.Name = "Label287"
        Me.Label286.Name = "Label286"
        Me.Label85.Name = "Label85"
        Me.Label289.Name = "Label289"
        Me.Label285.Name = "Label285"
        Me.Label282.Name = "Label282"
        Me.Label281.Name = "Label281"
        Me.Label280.Name = "Label280"
        Me.Label279.Name = "Label279"
        Me.Label284.Name = "Label284"
        Me.Label132.Name = "Label132"
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.lblChrome.Name = "lblChrome"
        Me.txtTotSurcharge.Name = "txtTotSurcharge"
        Me.txtSurcharge25per.Name = "txtSurcharge25per"
        Me.Label202.Name = "Label202"
        Me.Label213.Name = "Label213"
        Me.sprOtherGross.Name = "sprOtherGross"
        Me.txtIncomePat.Name = "txtIncomePat"
        Me.Label214.Name = "Label214"
        Me.txtDividendIncome.Name = "txtDividendIncome"
        Me.Label215.Name = "Label215"
        Me.txtDeemedIncome.Name = "txtDeemedIncome"
        Me.Label216.Name = "Label216"
        Me.FpSpread61.Name = "FpSpread61"
        Me.FpSpread62.Name = "FpSpread62"
        Me.TextBox1.Name = "TextBox1"
        Me.Label217.Name = "Label217"
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox4.Name = "TextBox4"
        Me.Label223.Name = "Label223"
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox8.Name = "TextBox8"
        Me.Label224.Name = "Label224"
        Me.TextBox9.Name = "TextBox9"
        Me.Label228.Name = "Label228"
        Me.Label229.Name = "Label229"
        Me.Label230.Name = "Label230"
        Me.TextBox10.Name = "TextBox10"
        Me.Label237.Name = "Label237"
        Me.Label238.Name = "Label238"
        Me.Label239.Name = "Label239"
        Me.TextBox11.Name = "TextBox11"
        Me.Label240.Name = "Label240"
        Me.Label241.Name = "Label241"
        Me.Label242.Name = "Label242"
        Me.Label243.Name = "Label243"
        Me.Label244.Name = "Label244"
        Me.Label245.Name = "Label245"
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox14.Name = "TextBox14"
        Me.Label246.Name = "Label246"
        Me.Label247.Name = "Label247"
        Me.FpSpread63.Name = "FpSpread63"
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox19.Name = "TextBox19"
        Me.Label248.Name = "Label248"
        Me.Label249.Name = "Label249"
        Me.Label250.Name = "Label250"
        Me.Label251.Name = "Label251"
        Me.Label252.Name = "Label252"
        Me.Label253.Name = "Label253"
        Me.Label254.Name = "Label254"
        Me.Label255.Name = "Label255"
        Me.TextBox20.Name = "TextBox20"
        Me.Label256.Name = "Label256"
        Me.TextBox21.Name = "TextBox21"
        Me.Label257.Name = "Label257"
        Me.TextBox22.Name = "TextBox22"
        Me.Label258.Name = "Label258"
        Me.FpSpread64.Name = "FpSpread64"
        Me.FpSpread65.Name = "FpSpread65"
        Me.TextBox23.Name = "TextBox23"
        Me.Label259.Name = "Label259"
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox26.Name = "TextBox26"
        Me.Label260.Name = "Label260"
        Me.TextBox27.Name = "TextBox27"
        Me.cboPEIndiaYes.Name = "cboPEIndiaYes"
        Me.txtPFFromSpecifiedBusiness.Name = "txtPFFromSpecifiedBusiness"
        Me.txtPFFromSpeculativeBusiness.Name = "txtPFFromSpeculativeBusiness"
        Me.txtPGFromBusiness.Name = "txtPGFromBusiness"
        Me.txtDeduction10A.Name = "txtDeduction10A"
        Me.sprSCHAMT.Name = "sprSCHAMT"
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox30.Name = "TextBox30"
        Me.Label261.Name = "Label261"
        Me.TextBox31.Name = "TextBox31"
        Me.Label262.Name = "Label262"
        Me.Label263.Name = "Label263"
        Me.Label264.Name = "Label264"
        Me.TextBox32.Name = "TextBox32"
        Me.Label265.Name = "Label265"
        Me.Label266.Name = "Label266"
        Me.Label267.Name = "Label267"
        Me.TextBox33.Name = "TextBox33"
        Me.Label268.Name = "Label268"
        Me.Label269.Name = "Label269"
        Me.Label270.Name = "Label270"
        Me.Label271.Name = "Label271"
        Me.Label272.Name = "Label272"
        Me.Label273.Name = "Label273"
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox36.Name = "TextBox36"
        Me.Label274.Name = "Label274"
        Me.Label275.Name = "Label275"
        Me.FpSpread66.Name = "FpSpread66"
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox41.Name = "TextBox41"
        Me.Label276.Name = "Label276"
        Me.Label277.Name = "Label277"
        Me.Label278.Name = "Label278"
        Me.Label283.Name = "Label283"
        Me.Label288.Name = "Label288"
        Me.Label290.Name = "Label290"
        Me.Label291.Name = "Label291"
        Me.Label292.Name = "Label292"
        Me.txtOS115BBF.Name = "txtOS115BBF"
        Me.Label293.Name = "Label293"
        Me.txtOS115BBE.Name = "txtOS115BBE"
        Me.Label294.Name = "Label294"
        Me.txtOS115BBDA.Name = "txtOS115BBDA"
        Me.Label295.Name = "Label295"
        Me.txtScheduleAL.Name = "txtScheduleAL"
        Me.Label296.Name = "Label296"
        Me.sprImmovableAsset.Name = "sprImmovableAsset"
        Me.Label297.Name = "Label297"
        Me.sprAOPDetails.Name = "sprAOPDetails"
        Me.sprSchAL17.Name = "sprSchAL17"
        Me.cboImmovableFlag.Name = "cboImmovableFlag"
        Me.Label298.Name = "Label298"
        Me.Label300.Name = "Label300"
        Me.Label301.Name = "Label301"
        Me.txtCashDeposited.Name = "txtCashDeposited"
        Me.sprSetOffCY17.Name = "sprSetOffCY17"
        Me.cboBankFlag.Name = "cboBankFlag"
        Me.Label155.Name = "Label155"
        Me.Label299.Name = "Label299"
        Me.sprBankForeign.Name = "sprBankForeign"
        Me.txtZipCode.Name = "txtZipCode"
        Me.Label302.Name = "Label302"
        Me.txtAadharId.Name = "txtAadharId"
        Me.Label303.Name = "Label303"
        Me.cboBenefitUs115HFlg.Name = "cboBenefitUs115HFlg"
        Me.Label304.Name = "Label304"
        Me.txtRefund.Name = "txtRefund"
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtMobileNo2.Name = "txtMobileNo2"
        Me.mskDOB.Name = "mskDOB"
        Me.cboSex.Name = "cboSex"
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtLastName.Name = "txtLastName"
        Me.cboStatus.Name = "cboStatus"
        Me.cboResStatus.Name = "cboResStatus"
        Me.txtPAN.Name = "txtPAN"
        Me.mskRetDate.Name = "mskRetDate"
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtReceiptNo.Name = "txtReceiptNo"
        Me.txtAddress2.Name = "txtAddress2"
        Me.cboReturnType.Name = "cboReturnType"
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAssDesignation.Name = "txtAssDesignation"
        Me.txtAddress4.Name = "txtAddress4"
        Me.cboState.Name = "cboState"
        Me.txtCity.Name = "txtCity"
        Me.txtPIN.Name = "txtPIN"
        Me.cboEmployerCategory.Name = "cboEmployerCategory"
        Me.txtEmail1.Name = "txtEmail1"
        Me.txtSTDCode.Name = "txtSTDCode"
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtPhoneNo.Name = "txtPhoneNo"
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
        Me.txtInterestIncome.Name = "txtInterestIncome"
        Me.txtDividendsIncome.Name = "txtDividendsIncome"
        Me.txtDeductPAN.Name = "txtDeductPAN"
        Me.txtTotalDeductClaim.Name = "txtTotalDeductClaim"
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFullName.Name = "txtFullName"
        Me.txtTRPName.Name = "txtTRPName"
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.mskFormDate.Name = "mskFormDate"
        Me.txtFormPlace.Name = "txtFormPlace"
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.txtSalaryIncome.Name = "txtSalaryIncome"
        Me.txtHousePropIncome.Name = "txtHousePropIncome"
        Me.txtArrearsOfRent.Name = "txtArrearsOfRent"
        Me.txtRentEarlierYear.Name = "txtRentEarlierYear"
        Me.txtInt234C.Name = "txtInt234C"
        Me.txtInt234B.Name = "txtInt234B"
        Me.txtInt234A.Name = "txtInt234A"
        Me.txtRelief91.Name = "txtRelief91"
        Me.txtRelief90.Name = "txtRelief90"
        Me.txtRelief89.Name = "txtRelief89"
        Me.txtRebate.Name = "txtRebate"
        Me.txtNormalRateTax.Name = "txtNormalRateTax"
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.txtLossesOfCrYear.Name = "txtLossesOfCrYear"
        Me.txtGrossTaxLiability.Name = "txtGrossTaxLiability"
        Me.txtEduCess.Name = "txtEduCess"
        Me.txtTotalHousePropIncome.Name = "txtTotalHousePropIncome"
        Me.txtTotalInterestPayable.Name = "txtTotalInterestPayable"
        Me.txtTotal30Perct.Name = "txtTotal30Perct"
        Me.txtTotalBalance.Name = "txtTotalBalance"
        Me.txtTotalHPIncome.Name = "txtTotalHPIncome"
        Me.txtTotalBPlusC.Name = "txtTotalBPlusC"
        Me.txtTaxesPaidToLA.Name = "txtTaxesPaidToLA"
        Me.txtRentUnrealised.Name = "txtRentUnrealised"
        Me.txtTotalAnnualLetableValue.Name = "txtTotalAnnualLetableValue"
        Me.sprSalary.Name = "sprSalary"
        Me.sprOSOther.Name = "sprOSOther"
        Me.txtAggregateLiability.Name = "txtAggregateLiability"
        Me.txtTotalTaxesPaid.Name = "txtTotalTaxesPaid"
        Me.txtRaceHorseIncome.Name = "txtRaceHorseIncome"
        Me.txtIncSplRate.Name = "txtIncSplRate"
        Me.txtOtherIncome.Name = "txtOtherIncome"
        Me.txtAggregateIncome.Name = "txtAggregateIncome"
        Me.txtAgriIncome.Name = "txtAgriIncome"
        Me.txtSchSITotalIncome.Name = "txtSchSITotalIncome"
        Me.txtTaxPayableOnTotalIncome.Name = "txtTaxPayableOnTotalIncome"
        Me.txtSplRateTax.Name = "txtSplRateTax"
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.txtNetTaxLiability.Name = "txtNetTaxLiability"
        Me.txtTotalRelief.Name = "txtTotalRelief"
        Me.txtTotal.Name = "txtTotal"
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
        Me.TabPage20.Text = "TabPage20"
        Me.TabPage20.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage20)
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
        Me.TabPage15.Controls.Add(Me.txtSalIncome)
        Me.txtBalanceTotalIncome.SetBounds(128, 4, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtBalanceTotalIncome)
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
        Me.Label175.SetBounds(4, 4, 150, 20)
        Me.Label175.Text = "Label175"
        Me.TabPage10.Controls.Add(Me.Label175)
        Me.txtOtherGrossIncome.SetBounds(158, 4, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtOtherGrossIncome)
        Me.sprCurrYearSetoff.SetBounds(4, 4, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprCurrYearSetoff)
        Me.sprSetoffBfLosses.SetBounds(4, 188, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprSetoffBfLosses)
        Me.txtTotalDeduction.SetBounds(4, 372, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTotalDeduction)
        Me.Label180.SetBounds(4, 4, 150, 20)
        Me.Label180.Text = "Label180"
        Me.TabPage13.Controls.Add(Me.Label180)
        Me.sprDeduction.SetBounds(4, 28, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprDeduction)
        Me.sprBfCfLosses.SetBounds(4, 212, 1150, 180)
        Me.TabPage13.Controls.Add(Me.sprBfCfLosses)
        Me.spr80GB.SetBounds(4, 4, 1150, 180)
        Me.TabPage14.Controls.Add(Me.spr80GB)
        Me.spr80GA.SetBounds(4, 188, 1150, 180)
        Me.TabPage14.Controls.Add(Me.spr80GA)
        Me.Label185.SetBounds(4, 372, 150, 20)
        Me.Label185.Text = "Label185"
        Me.TabPage14.Controls.Add(Me.Label185)
        Me.Label184.SetBounds(158, 372, 150, 20)
        Me.Label184.Text = "Label184"
        Me.TabPage14.Controls.Add(Me.Label184)
        Me.Label183.SetBounds(312, 372, 150, 20)
        Me.Label183.Text = "Label183"
        Me.TabPage14.Controls.Add(Me.Label183)
        Me.Label182.SetBounds(466, 372, 150, 20)
        Me.Label182.Text = "Label182"
        Me.TabPage14.Controls.Add(Me.Label182)
        Me.Label181.SetBounds(620, 372, 150, 20)
        Me.Label181.Text = "Label181"
        Me.TabPage14.Controls.Add(Me.Label181)
        Me.spr80GD.SetBounds(4, 396, 1150, 180)
        Me.TabPage14.Controls.Add(Me.spr80GD)
        Me.spr80GC.SetBounds(4, 580, 1150, 180)
        Me.TabPage14.Controls.Add(Me.spr80GC)
        Me.txtTotalDonations.SetBounds(4, 764, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTotalDonations)
        Me.txtTotal80GD.SetBounds(128, 764, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTotal80GD)
        Me.txtTotal80GC.SetBounds(252, 764, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtTotal80GC)
        Me.txtTotal80GB.SetBounds(252, 4, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTotal80GB)
        Me.txtTotal80GA.SetBounds(376, 4, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtTotal80GA)
        Me.sprMinorIncome.SetBounds(4, 28, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprMinorIncome)
        Me.Label194.SetBounds(4, 212, 150, 20)
        Me.Label194.Text = "Label194"
        Me.TabPage15.Controls.Add(Me.Label194)
        Me.Label193.SetBounds(158, 212, 150, 20)
        Me.Label193.Text = "Label193"
        Me.TabPage15.Controls.Add(Me.Label193)
        Me.Label188.SetBounds(312, 212, 150, 20)
        Me.Label188.Text = "Label188"
        Me.TabPage15.Controls.Add(Me.Label188)
        Me.Label187.SetBounds(466, 212, 150, 20)
        Me.Label187.Text = "Label187"
        Me.TabPage15.Controls.Add(Me.Label187)
        Me.Label186.SetBounds(620, 212, 150, 20)
        Me.Label186.Text = "Label186"
        Me.TabPage15.Controls.Add(Me.Label186)
        Me.txtOtherExemptIncome.SetBounds(4, 4, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtOtherExemptIncome)
        Me.txtGrossAgri.SetBounds(128, 4, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtGrossAgri)
        Me.txtLTCGExmptIncome.SetBounds(252, 4, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtLTCGExmptIncome)
        Me.txtDividendExmptIncome.SetBounds(376, 4, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtDividendExmptIncome)
        Me.txtInterestExmptIncome.SetBounds(500, 4, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtInterestExmptIncome)
        Me.sprTDS16.SetBounds(4, 28, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprTDS16)
        Me.sprAdvanceTax.SetBounds(4, 212, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprAdvanceTax)
        Me.txtTotalTDS16.SetBounds(4, 396, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtTotalTDS16)
        Me.Label195.SetBounds(128, 396, 150, 20)
        Me.Label195.Text = "Label195"
        Me.TabPage16.Controls.Add(Me.Label195)
        Me.txtTDS16A.SetBounds(282, 396, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtTDS16A)
        Me.Label196.SetBounds(406, 396, 150, 20)
        Me.Label196.Text = "Label196"
        Me.TabPage16.Controls.Add(Me.Label196)
        Me.sprTDS16A.SetBounds(4, 420, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprTDS16A)
        Me.txtElgAmtTotal80GA.SetBounds(4, 604, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtElgAmtTotal80GA)
        Me.txtElgAmtTotal80GD.SetBounds(128, 604, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtElgAmtTotal80GD)
        Me.txtElgAmtTotal80GC.SetBounds(774, 212, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtElgAmtTotal80GC)
        Me.txtElgAmtTotal80GB.SetBounds(898, 212, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtElgAmtTotal80GB)
        Me.sprIncChargebleIT3.SetBounds(4, 236, 1150, 180)
        Me.TabPage15.Controls.Add(Me.sprIncChargebleIT3)
        Me.txtISchEITotal.SetBounds(4, 420, 120, 20)
        Me.TabPage15.Controls.Add(Me.txtISchEITotal)
        Me.txtSchdSITotal.SetBounds(4, 4, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtSchdSITotal)
        Me.sprITR2SchdFSI.SetBounds(4, 28, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprITR2SchdFSI)
        Me.txtTotIncDTANotAppl.SetBounds(4, 212, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtTotIncDTANotAppl)
        Me.txtTotIncDTAAppl.SetBounds(128, 212, 120, 20)
        Me.TabPage20.Controls.Add(Me.txtTotIncDTAAppl)
        Me.sprSchdT.SetBounds(4, 236, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprSchdT)
        Me.sprITR2SchdTR.SetBounds(4, 420, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprITR2SchdTR)
        Me.sprSchITR2FAA.SetBounds(4, 604, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprSchITR2FAA)
        Me.sprITR2SchFAB.SetBounds(4, 788, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprITR2SchFAB)
        Me.sprITR2SchFAC.SetBounds(4, 972, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprITR2SchFAC)
        Me.sprITR2SchFAD.SetBounds(4, 1156, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprITR2SchFAD)
        Me.sprITR2SchFAE.SetBounds(4, 1340, 1150, 180)
        Me.TabPage20.Controls.Add(Me.sprITR2SchFAE)
        Me.sprITR2SchFAF.SetBounds(4, 4, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprITR2SchFAF)
        Me.cboSch5A.SetBounds(4, 188, 150, 21)
        Me.TabPage3.Controls.Add(Me.cboSch5A)
        Me.Label220.SetBounds(158, 188, 150, 20)
        Me.Label220.Text = "Label220"
        Me.TabPage3.Controls.Add(Me.Label220)
        Me.sprITR2Sch5A.SetBounds(4, 213, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprITR2Sch5A)
        Me.grpITR2CoOwnProperty.SetBounds(4, 397, 200, 40)
        Me.grpITR2CoOwnProperty.Text = "grpITR2CoOwnProperty"
        Me.TabPage3.Controls.Add(Me.grpITR2CoOwnProperty)
        Me.sprITR2CoOwnerProp.SetBounds(4, 441, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprITR2CoOwnerProp)
        Me.cboAccType.SetBounds(4, 625, 150, 21)
        Me.TabPage3.Controls.Add(Me.cboAccType)
        Me.Label201.SetBounds(158, 625, 150, 20)
        Me.Label201.Text = "Label201"
        Me.TabPage3.Controls.Add(Me.Label201)
        Me.txtTotalElgDonation.SetBounds(312, 625, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalElgDonation)
        Me.txtIncChargableSal.SetBounds(436, 625, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtIncChargableSal)
        Me.Label221.SetBounds(560, 625, 150, 20)
        Me.Label221.Text = "Label221"
        Me.TabPage3.Controls.Add(Me.Label221)
        Me.Label219.SetBounds(714, 625, 150, 20)
        Me.Label219.Text = "Label219"
        Me.TabPage3.Controls.Add(Me.Label219)
        Me.Label218.SetBounds(868, 625, 150, 20)
        Me.Label218.Text = "Label218"
        Me.TabPage3.Controls.Add(Me.Label218)
        Me.txtTotalTaxRefund.SetBounds(252, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalTaxRefund)
        Me.txtTaxReliefAY.SetBounds(376, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTaxReliefAY)
        Me.cboYNOutsideIndia.SetBounds(500, 168, 150, 21)
        Me.TabPage2.Controls.Add(Me.cboYNOutsideIndia)
        Me.txtTxReliefUS90A.SetBounds(654, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTxReliefUS90A)
        Me.txtTotTaxOnFSI.SetBounds(778, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotTaxOnFSI)
        Me.txtSTCGAppRate.SetBounds(902, 168, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSTCGAppRate)
        Me.Label222.SetBounds(4, 193, 150, 20)
        Me.Label222.Text = "Label222"
        Me.TabPage2.Controls.Add(Me.Label222)
        Me.txtTaxPybleOnRebate.SetBounds(158, 193, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTaxPybleOnRebate)
        Me.txtRebate87A.SetBounds(282, 193, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtRebate87A)
        Me.Label226.SetBounds(406, 193, 150, 20)
        Me.Label226.Text = "Label226"
        Me.TabPage2.Controls.Add(Me.Label226)
        Me.Label225.SetBounds(560, 193, 150, 20)
        Me.Label225.Text = "Label225"
        Me.TabPage2.Controls.Add(Me.Label225)
        Me.txtSurcharge.SetBounds(714, 193, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSurcharge)
        Me.Label227.SetBounds(838, 193, 150, 20)
        Me.Label227.Text = "Label227"
        Me.TabPage2.Controls.Add(Me.Label227)
        Me.Label232.SetBounds(992, 193, 150, 20)
        Me.Label232.Text = "Label232"
        Me.TabPage2.Controls.Add(Me.Label232)
        Me.txtIncChrgAtSpecialRate.SetBounds(4, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtIncChrgAtSpecialRate)
        Me.txtOthIncomeUndXIIA.SetBounds(128, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtOthIncomeUndXIIA)
        Me.txtWinningFromLotteries.SetBounds(252, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtWinningFromLotteries)
        Me.Label236.SetBounds(376, 4, 150, 20)
        Me.Label236.Text = "Label236"
        Me.TabPage9.Controls.Add(Me.Label236)
        Me.Label235.SetBounds(530, 4, 150, 20)
        Me.Label235.Text = "Label235"
        Me.TabPage9.Controls.Add(Me.Label235)
        Me.Label233.SetBounds(684, 4, 150, 20)
        Me.Label233.Text = "Label233"
        Me.TabPage9.Controls.Add(Me.Label233)
        Me.txtBalanceOtherSources.SetBounds(838, 4, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtBalanceOtherSources)
        Me.sprCGDeduct.SetBounds(4, 28, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprCGDeduct)
        Me.sprSetOffCY.SetBounds(4, 212, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprSetOffCY)
        Me.lblITR.SetBounds(4, 396, 150, 20)
        Me.lblITR.Text = "lblITR"
        Me.TabPage9.Controls.Add(Me.lblITR)
        Me.lblFillFrom.SetBounds(158, 396, 150, 20)
        Me.lblFillFrom.Text = "lblFillFrom"
        Me.TabPage9.Controls.Add(Me.lblFillFrom)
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
        Me.txtReprName.SetBounds(560, 29, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReprName)
        Me.Label32.SetBounds(684, 29, 150, 20)
        Me.Label32.Text = "Label32"
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.Label190.SetBounds(838, 29, 150, 20)
        Me.Label190.Text = "Label190"
        Me.TabPage1.Controls.Add(Me.Label190)
        Me.Label31.SetBounds(992, 29, 150, 20)
        Me.Label31.Text = "Label31"
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.cboReturnCode.SetBounds(4, 53, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboReturnCode)
        Me.Label30.SetBounds(158, 53, 150, 20)
        Me.Label30.Text = "Label30"
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.Label143.SetBounds(4, 4, 150, 20)
        Me.Label143.Text = "Label143"
        Me.TabPage8.Controls.Add(Me.Label143)
        Me.Label78.SetBounds(158, 4, 150, 20)
        Me.Label78.Text = "Label78"
        Me.TabPage8.Controls.Add(Me.Label78)
        Me.txtTotalCG.SetBounds(312, 4, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalCG)
        Me.Label96.SetBounds(436, 4, 150, 20)
        Me.Label96.Text = "Label96"
        Me.TabPage8.Controls.Add(Me.Label96)
        Me.Label79.SetBounds(590, 4, 150, 20)
        Me.Label79.Text = "Label79"
        Me.TabPage8.Controls.Add(Me.Label79)
        Me.Label108.SetBounds(744, 4, 150, 20)
        Me.Label108.Text = "Label108"
        Me.TabPage8.Controls.Add(Me.Label108)
        Me.txtTotalAdvanceTax.SetBounds(898, 4, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalAdvanceTax)
        Me.Label109.SetBounds(4, 28, 150, 20)
        Me.Label109.Text = "Label109"
        Me.TabPage8.Controls.Add(Me.Label109)
        Me.Label113.SetBounds(158, 28, 150, 20)
        Me.Label113.Text = "Label113"
        Me.TabPage8.Controls.Add(Me.Label113)
        Me.Label114.SetBounds(312, 28, 150, 20)
        Me.Label114.Text = "Label114"
        Me.TabPage8.Controls.Add(Me.Label114)
        Me.Label115.SetBounds(466, 28, 150, 20)
        Me.Label115.Text = "Label115"
        Me.TabPage8.Controls.Add(Me.Label115)
        Me.cboTR.SetBounds(620, 28, 150, 21)
        Me.TabPage8.Controls.Add(Me.cboTR)
        Me.Label121.SetBounds(774, 28, 150, 20)
        Me.Label121.Text = "Label121"
        Me.TabPage8.Controls.Add(Me.Label121)
        Me.Label120.SetBounds(928, 28, 150, 20)
        Me.Label120.Text = "Label120"
        Me.TabPage8.Controls.Add(Me.Label120)
        Me.Label119.SetBounds(4, 53, 150, 20)
        Me.Label119.Text = "Label119"
        Me.TabPage8.Controls.Add(Me.Label119)
        Me.Label118.SetBounds(158, 53, 150, 20)
        Me.Label118.Text = "Label118"
        Me.TabPage8.Controls.Add(Me.Label118)
        Me.Label117.SetBounds(312, 53, 150, 20)
        Me.Label117.Text = "Label117"
        Me.TabPage8.Controls.Add(Me.Label117)
        Me.Label116.SetBounds(466, 53, 150, 20)
        Me.Label116.Text = "Label116"
        Me.TabPage8.Controls.Add(Me.Label116)
        Me.Label124.SetBounds(620, 53, 150, 20)
        Me.Label124.Text = "Label124"
        Me.TabPage8.Controls.Add(Me.Label124)
        Me.Label125.SetBounds(774, 53, 150, 20)
        Me.Label125.Text = "Label125"
        Me.TabPage8.Controls.Add(Me.Label125)
        Me.pnlLTCG1.SetBounds(928, 53, 200, 40)
        Me.TabPage8.Controls.Add(Me.pnlLTCG1)
        Me.sprDeduct1.SetBounds(4, 97, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprDeduct1)
        Me.btnLTCG1.SetBounds(4, 281, 110, 24)
        Me.btnLTCG1.Text = "btnLTCG1"
        Me.TabPage8.Controls.Add(Me.btnLTCG1)
        Me.Panel12.SetBounds(118, 281, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel12)
        Me.Button10.SetBounds(322, 281, 110, 24)
        Me.Button10.Text = "Button10"
        Me.TabPage8.Controls.Add(Me.Button10)
        Me.FpSpread16.SetBounds(4, 325, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread16)
        Me.Panel11.SetBounds(4, 509, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel11)
        Me.Button9.SetBounds(208, 509, 110, 24)
        Me.Button9.Text = "Button9"
        Me.TabPage8.Controls.Add(Me.Button9)
        Me.FpSpread15.SetBounds(4, 553, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread15)
        Me.Panel8.SetBounds(4, 737, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel8)
        Me.Button6.SetBounds(208, 737, 110, 24)
        Me.Button6.Text = "Button6"
        Me.TabPage8.Controls.Add(Me.Button6)
        Me.FpSpread12.SetBounds(4, 781, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread12)
        Me.Panel9.SetBounds(4, 965, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel9)
        Me.Button7.SetBounds(208, 965, 110, 24)
        Me.Button7.Text = "Button7"
        Me.TabPage8.Controls.Add(Me.Button7)
        Me.FpSpread13.SetBounds(4, 1009, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread13)
        Me.Panel10.SetBounds(4, 1193, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel10)
        Me.Button8.SetBounds(208, 1193, 110, 24)
        Me.Button8.Text = "Button8"
        Me.TabPage8.Controls.Add(Me.Button8)
        Me.FpSpread14.SetBounds(4, 1237, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread14)
        Me.pnlLTCG2.SetBounds(4, 1421, 200, 40)
        Me.TabPage8.Controls.Add(Me.pnlLTCG2)
        Me.Panel4.SetBounds(208, 1421, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel4)
        Me.Button1.SetBounds(412, 1421, 110, 24)
        Me.Button1.Text = "Button1"
        Me.TabPage8.Controls.Add(Me.Button1)
        Me.FpSpread3.SetBounds(4, 1465, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread3)
        Me.btnLTCG2.SetBounds(4, 1649, 110, 24)
        Me.btnLTCG2.Text = "btnLTCG2"
        Me.TabPage8.Controls.Add(Me.btnLTCG2)
        Me.sprDeduct2.SetBounds(4, 1677, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprDeduct2)
        Me.Panel5.SetBounds(4, 1861, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel5)
        Me.Button3.SetBounds(208, 1861, 110, 24)
        Me.Button3.Text = "Button3"
        Me.TabPage8.Controls.Add(Me.Button3)
        Me.FpSpread5.SetBounds(4, 1905, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread5)
        Me.Panel6.SetBounds(4, 2089, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel6)
        Me.Button4.SetBounds(208, 2089, 110, 24)
        Me.Button4.Text = "Button4"
        Me.TabPage8.Controls.Add(Me.Button4)
        Me.FpSpread6.SetBounds(4, 2133, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread6)
        Me.Panel7.SetBounds(4, 2317, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel7)
        Me.Button5.SetBounds(208, 2317, 110, 24)
        Me.Button5.Text = "Button5"
        Me.TabPage8.Controls.Add(Me.Button5)
        Me.FpSpread7.SetBounds(4, 2361, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread7)
        Me.Panel13.SetBounds(4, 2545, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel13)
        Me.Button11.SetBounds(208, 2545, 110, 24)
        Me.Button11.Text = "Button11"
        Me.TabPage8.Controls.Add(Me.Button11)
        Me.FpSpread8.SetBounds(4, 2589, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread8)
        Me.pnlLTCG32.SetBounds(4, 2773, 200, 40)
        Me.TabPage8.Controls.Add(Me.pnlLTCG32)
        Me.Panel24.SetBounds(208, 2773, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel24)
        Me.Button17.SetBounds(412, 2773, 110, 24)
        Me.Button17.Text = "Button17"
        Me.TabPage8.Controls.Add(Me.Button17)
        Me.FpSpread18.SetBounds(4, 2817, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread18)
        Me.btnLTCG32.SetBounds(4, 3001, 110, 24)
        Me.btnLTCG32.Text = "btnLTCG32"
        Me.TabPage8.Controls.Add(Me.btnLTCG32)
        Me.sprDeduct32.SetBounds(4, 3029, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprDeduct32)
        Me.Panel25.SetBounds(4, 3213, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel25)
        Me.Button23.SetBounds(208, 3213, 110, 24)
        Me.Button23.Text = "Button23"
        Me.TabPage8.Controls.Add(Me.Button23)
        Me.FpSpread24.SetBounds(4, 3257, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread24)
        Me.Panel26.SetBounds(4, 3441, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel26)
        Me.Button24.SetBounds(208, 3441, 110, 24)
        Me.Button24.Text = "Button24"
        Me.TabPage8.Controls.Add(Me.Button24)
        Me.FpSpread25.SetBounds(4, 3485, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread25)
        Me.Panel27.SetBounds(4, 3669, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel27)
        Me.Button25.SetBounds(208, 3669, 110, 24)
        Me.Button25.Text = "Button25"
        Me.TabPage8.Controls.Add(Me.Button25)
        Me.FpSpread26.SetBounds(4, 3713, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread26)
        Me.Panel28.SetBounds(4, 3897, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel28)
        Me.Button26.SetBounds(208, 3897, 110, 24)
        Me.Button26.Text = "Button26"
        Me.TabPage8.Controls.Add(Me.Button26)
        Me.FpSpread27.SetBounds(4, 3941, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread27)
        Me.pnlLTCG31.SetBounds(4, 4125, 200, 40)
        Me.TabPage8.Controls.Add(Me.pnlLTCG31)
        Me.Panel19.SetBounds(208, 4125, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel19)
        Me.Button12.SetBounds(412, 4125, 110, 24)
        Me.Button12.Text = "Button12"
        Me.TabPage8.Controls.Add(Me.Button12)
        Me.FpSpread4.SetBounds(4, 4169, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread4)
        Me.btnLTCG31.SetBounds(4, 4353, 110, 24)
        Me.btnLTCG31.Text = "btnLTCG31"
        Me.TabPage8.Controls.Add(Me.btnLTCG31)
        Me.sprDeduct31.SetBounds(4, 4381, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprDeduct31)
        Me.Panel20.SetBounds(4, 4565, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel20)
        Me.Button18.SetBounds(208, 4565, 110, 24)
        Me.Button18.Text = "Button18"
        Me.TabPage8.Controls.Add(Me.Button18)
        Me.FpSpread19.SetBounds(4, 4609, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread19)
        Me.Panel21.SetBounds(4, 4793, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel21)
        Me.Button19.SetBounds(208, 4793, 110, 24)
        Me.Button19.Text = "Button19"
        Me.TabPage8.Controls.Add(Me.Button19)
        Me.FpSpread20.SetBounds(4, 4837, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread20)
        Me.Panel22.SetBounds(4, 5021, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel22)
        Me.Button20.SetBounds(208, 5021, 110, 24)
        Me.Button20.Text = "Button20"
        Me.TabPage8.Controls.Add(Me.Button20)
        Me.FpSpread21.SetBounds(4, 5065, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread21)
        Me.Panel23.SetBounds(4, 5249, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel23)
        Me.Button21.SetBounds(208, 5249, 110, 24)
        Me.Button21.Text = "Button21"
        Me.TabPage8.Controls.Add(Me.Button21)
        Me.FpSpread22.SetBounds(4, 5293, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread22)
        Me.pnlLTCG53.SetBounds(4, 5477, 200, 40)
        Me.TabPage8.Controls.Add(Me.pnlLTCG53)
        Me.pnlLTCG6.SetBounds(208, 5477, 200, 40)
        Me.TabPage8.Controls.Add(Me.pnlLTCG6)
        Me.Panel44.SetBounds(412, 5477, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel44)
        Me.Button37.SetBounds(616, 5477, 110, 24)
        Me.Button37.Text = "Button37"
        Me.TabPage8.Controls.Add(Me.Button37)
        Me.FpSpread38.SetBounds(4, 5521, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread38)
        Me.btnLTCG6.SetBounds(4, 5705, 110, 24)
        Me.btnLTCG6.Text = "btnLTCG6"
        Me.TabPage8.Controls.Add(Me.btnLTCG6)
        Me.sprDeduct6.SetBounds(4, 5733, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprDeduct6)
        Me.Panel45.SetBounds(4, 5917, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel45)
        Me.Button43.SetBounds(208, 5917, 110, 24)
        Me.Button43.Text = "Button43"
        Me.TabPage8.Controls.Add(Me.Button43)
        Me.FpSpread44.SetBounds(4, 5961, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread44)
        Me.Panel46.SetBounds(4, 6145, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel46)
        Me.Button44.SetBounds(208, 6145, 110, 24)
        Me.Button44.Text = "Button44"
        Me.TabPage8.Controls.Add(Me.Button44)
        Me.FpSpread45.SetBounds(4, 6189, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread45)
        Me.Panel47.SetBounds(4, 6373, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel47)
        Me.Button45.SetBounds(208, 6373, 110, 24)
        Me.Button45.Text = "Button45"
        Me.TabPage8.Controls.Add(Me.Button45)
        Me.FpSpread46.SetBounds(4, 6417, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread46)
        Me.Panel48.SetBounds(4, 6601, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel48)
        Me.Button46.SetBounds(208, 6601, 110, 24)
        Me.Button46.Text = "Button46"
        Me.TabPage8.Controls.Add(Me.Button46)
        Me.FpSpread47.SetBounds(4, 6645, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread47)
        Me.Panel39.SetBounds(4, 6829, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel39)
        Me.Button13.SetBounds(208, 6829, 110, 24)
        Me.Button13.Text = "Button13"
        Me.TabPage8.Controls.Add(Me.Button13)
        Me.FpSpread9.SetBounds(4, 6873, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread9)
        Me.btnLTCG53.SetBounds(4, 7057, 110, 24)
        Me.btnLTCG53.Text = "btnLTCG53"
        Me.TabPage8.Controls.Add(Me.btnLTCG53)
        Me.sprDeduct53.SetBounds(4, 7085, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprDeduct53)
        Me.Panel40.SetBounds(4, 7269, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel40)
        Me.Button38.SetBounds(208, 7269, 110, 24)
        Me.Button38.Text = "Button38"
        Me.TabPage8.Controls.Add(Me.Button38)
        Me.FpSpread39.SetBounds(4, 7313, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread39)
        Me.Panel41.SetBounds(4, 7497, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel41)
        Me.Button39.SetBounds(208, 7497, 110, 24)
        Me.Button39.Text = "Button39"
        Me.TabPage8.Controls.Add(Me.Button39)
        Me.FpSpread40.SetBounds(4, 7541, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread40)
        Me.Panel42.SetBounds(4, 7725, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel42)
        Me.Button40.SetBounds(208, 7725, 110, 24)
        Me.Button40.Text = "Button40"
        Me.TabPage8.Controls.Add(Me.Button40)
        Me.FpSpread41.SetBounds(4, 7769, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread41)
        Me.Panel43.SetBounds(4, 7953, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel43)
        Me.Button41.SetBounds(208, 7953, 110, 24)
        Me.Button41.Text = "Button41"
        Me.TabPage8.Controls.Add(Me.Button41)
        Me.FpSpread42.SetBounds(4, 7997, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread42)
        Me.pnlLTCG52.SetBounds(4, 8181, 200, 40)
        Me.TabPage8.Controls.Add(Me.pnlLTCG52)
        Me.Panel14.SetBounds(208, 8181, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel14)
        Me.Button2.SetBounds(412, 8181, 110, 24)
        Me.Button2.Text = "Button2"
        Me.TabPage8.Controls.Add(Me.Button2)
        Me.FpSpread2.SetBounds(4, 8225, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread2)
        Me.btnLTCG52.SetBounds(4, 8409, 110, 24)
        Me.btnLTCG52.Text = "btnLTCG52"
        Me.TabPage8.Controls.Add(Me.btnLTCG52)
        Me.sprDeduct52.SetBounds(4, 8437, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprDeduct52)
        Me.Panel15.SetBounds(4, 8621, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel15)
        Me.Button14.SetBounds(208, 8621, 110, 24)
        Me.Button14.Text = "Button14"
        Me.TabPage8.Controls.Add(Me.Button14)
        Me.FpSpread10.SetBounds(4, 8665, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread10)
        Me.Panel16.SetBounds(4, 8849, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel16)
        Me.Button15.SetBounds(208, 8849, 110, 24)
        Me.Button15.Text = "Button15"
        Me.TabPage8.Controls.Add(Me.Button15)
        Me.FpSpread11.SetBounds(4, 8893, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread11)
        Me.Panel17.SetBounds(4, 9077, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel17)
        Me.Button16.SetBounds(208, 9077, 110, 24)
        Me.Button16.Text = "Button16"
        Me.TabPage8.Controls.Add(Me.Button16)
        Me.FpSpread17.SetBounds(4, 9121, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread17)
        Me.Panel18.SetBounds(4, 9305, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel18)
        Me.Button32.SetBounds(208, 9305, 110, 24)
        Me.Button32.Text = "Button32"
        Me.TabPage8.Controls.Add(Me.Button32)
        Me.FpSpread33.SetBounds(4, 9349, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread33)
        Me.pnlLTCG51.SetBounds(4, 9533, 200, 40)
        Me.TabPage8.Controls.Add(Me.pnlLTCG51)
        Me.Panel34.SetBounds(208, 9533, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel34)
        Me.Button27.SetBounds(412, 9533, 110, 24)
        Me.Button27.Text = "Button27"
        Me.TabPage8.Controls.Add(Me.Button27)
        Me.FpSpread28.SetBounds(4, 9577, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread28)
        Me.btnLTCG51.SetBounds(4, 9761, 110, 24)
        Me.btnLTCG51.Text = "btnLTCG51"
        Me.TabPage8.Controls.Add(Me.btnLTCG51)
        Me.sprDeduct51.SetBounds(4, 9789, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprDeduct51)
        Me.Panel35.SetBounds(4, 9973, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel35)
        Me.Button33.SetBounds(208, 9973, 110, 24)
        Me.Button33.Text = "Button33"
        Me.TabPage8.Controls.Add(Me.Button33)
        Me.FpSpread34.SetBounds(4, 10017, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread34)
        Me.Panel36.SetBounds(4, 10201, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel36)
        Me.Button34.SetBounds(208, 10201, 110, 24)
        Me.Button34.Text = "Button34"
        Me.TabPage8.Controls.Add(Me.Button34)
        Me.FpSpread35.SetBounds(4, 10245, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread35)
        Me.Panel37.SetBounds(4, 10429, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel37)
        Me.Button35.SetBounds(208, 10429, 110, 24)
        Me.Button35.Text = "Button35"
        Me.TabPage8.Controls.Add(Me.Button35)
        Me.FpSpread36.SetBounds(4, 10473, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread36)
        Me.Panel38.SetBounds(4, 10657, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel38)
        Me.Button36.SetBounds(208, 10657, 110, 24)
        Me.Button36.Text = "Button36"
        Me.TabPage8.Controls.Add(Me.Button36)
        Me.FpSpread37.SetBounds(4, 10701, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread37)
        Me.pnlLTCG4.SetBounds(4, 10885, 200, 40)
        Me.TabPage8.Controls.Add(Me.pnlLTCG4)
        Me.Panel29.SetBounds(208, 10885, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel29)
        Me.Button22.SetBounds(412, 10885, 110, 24)
        Me.Button22.Text = "Button22"
        Me.TabPage8.Controls.Add(Me.Button22)
        Me.FpSpread23.SetBounds(4, 10929, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread23)
        Me.btnLTCG4.SetBounds(4, 11113, 110, 24)
        Me.btnLTCG4.Text = "btnLTCG4"
        Me.TabPage8.Controls.Add(Me.btnLTCG4)
        Me.sprDeduct4.SetBounds(4, 11141, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprDeduct4)
        Me.Panel30.SetBounds(4, 11325, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel30)
        Me.Button28.SetBounds(208, 11325, 110, 24)
        Me.Button28.Text = "Button28"
        Me.TabPage8.Controls.Add(Me.Button28)
        Me.FpSpread29.SetBounds(4, 11369, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread29)
        Me.Panel31.SetBounds(4, 11553, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel31)
        Me.Button29.SetBounds(208, 11553, 110, 24)
        Me.Button29.Text = "Button29"
        Me.TabPage8.Controls.Add(Me.Button29)
        Me.FpSpread30.SetBounds(4, 11597, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread30)
        Me.Panel32.SetBounds(4, 11781, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel32)
        Me.Button30.SetBounds(208, 11781, 110, 24)
        Me.Button30.Text = "Button30"
        Me.TabPage8.Controls.Add(Me.Button30)
        Me.FpSpread31.SetBounds(4, 11825, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread31)
        Me.Panel33.SetBounds(4, 12009, 200, 40)
        Me.TabPage8.Controls.Add(Me.Panel33)
        Me.Button31.SetBounds(208, 12009, 110, 24)
        Me.Button31.Text = "Button31"
        Me.TabPage8.Controls.Add(Me.Button31)
        Me.FpSpread32.SetBounds(4, 12053, 1150, 180)
        Me.TabPage8.Controls.Add(Me.FpSpread32)
        Me.txtTotalLTCG.SetBounds(4, 12237, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtTotalLTCG)
        Me.Label126.SetBounds(128, 12237, 150, 20)
        Me.Label126.Text = "Label126"
        Me.TabPage8.Controls.Add(Me.Label126)
        Me.txtTotalCGSTCG.SetBounds(4, 4, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtTotalCGSTCG)
        Me.Label127.SetBounds(128, 4, 150, 20)
        Me.Label127.Text = "Label127"
        Me.TabPage6.Controls.Add(Me.Label127)
        Me.Label128.SetBounds(282, 4, 150, 20)
        Me.Label128.Text = "Label128"
        Me.TabPage6.Controls.Add(Me.Label128)
        Me.sprSchAL.SetBounds(4, 28, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprSchAL)
        Me.Label142.SetBounds(4, 212, 150, 20)
        Me.Label142.Text = "Label142"
        Me.TabPage6.Controls.Add(Me.Label142)
        Me.txtBPIncome.SetBounds(158, 212, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtBPIncome)
        Me.txtTCSPaid.SetBounds(282, 212, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtTCSPaid)
        Me.Label162.SetBounds(406, 212, 150, 20)
        Me.Label162.Text = "Label162"
        Me.TabPage6.Controls.Add(Me.Label162)
        Me.txTownedPropertyValue.SetBounds(560, 212, 120, 20)
        Me.TabPage6.Controls.Add(Me.txTownedPropertyValue)
        Me.Label163.SetBounds(684, 212, 150, 20)
        Me.Label163.Text = "Label163"
        Me.TabPage6.Controls.Add(Me.Label163)
        Me.txtCapitalBalance.SetBounds(838, 212, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtCapitalBalance)
        Me.txtTotalAmtOfShare.SetBounds(962, 212, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtTotalAmtOfShare)
        Me.Label164.SetBounds(4, 236, 150, 20)
        Me.Label164.Text = "Label164"
        Me.TabPage6.Controls.Add(Me.Label164)
        Me.sprSchIFPartenerDetail.SetBounds(4, 260, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprSchIFPartenerDetail)
        Me.txtNumberOfFirms.SetBounds(4, 444, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtNumberOfFirms)
        Me.Label165.SetBounds(128, 444, 150, 20)
        Me.Label165.Text = "Label165"
        Me.TabPage6.Controls.Add(Me.Label165)
        Me.txtNetFirmIncome.SetBounds(282, 444, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtNetFirmIncome)
        Me.txtTotalExpenses.SetBounds(406, 444, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtTotalExpenses)
        Me.txtTotalFirmIncome.SetBounds(530, 444, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtTotalFirmIncome)
        Me.txtTotalInterestReceived.SetBounds(654, 444, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtTotalInterestReceived)
        Me.txtTotalRemuneration.SetBounds(778, 444, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtTotalRemuneration)
        Me.sprDetailsofInvfrmPartener.SetBounds(4, 468, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprDetailsofInvfrmPartener)
        Me.Label168.SetBounds(4, 652, 150, 20)
        Me.Label168.Text = "Label168"
        Me.TabPage6.Controls.Add(Me.Label168)
        Me.txtNetTotalFromBP.SetBounds(158, 652, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtNetTotalFromBP)
        Me.txtDeduction35AC.SetBounds(282, 652, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtDeduction35AC)
        Me.Label170.SetBounds(406, 652, 150, 20)
        Me.Label170.Text = "Label170"
        Me.TabPage6.Controls.Add(Me.Label170)
        Me.Label169.SetBounds(560, 652, 150, 20)
        Me.Label169.Text = "Label169"
        Me.TabPage6.Controls.Add(Me.Label169)
        Me.Label167.SetBounds(714, 652, 150, 20)
        Me.Label167.Text = "Label167"
        Me.TabPage6.Controls.Add(Me.Label167)
        Me.Label171.SetBounds(868, 652, 150, 20)
        Me.Label171.Text = "Label171"
        Me.TabPage6.Controls.Add(Me.Label171)
        Me.sprTCS.SetBounds(4, 676, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprTCS)
        Me.txtTotalTCS.SetBounds(4, 860, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtTotalTCS)
        Me.Label172.SetBounds(128, 860, 150, 20)
        Me.Label172.Text = "Label172"
        Me.TabPage6.Controls.Add(Me.Label172)
        Me.Label173.SetBounds(282, 860, 150, 20)
        Me.Label173.Text = "Label173"
        Me.TabPage6.Controls.Add(Me.Label173)
        Me.Label176.SetBounds(436, 860, 150, 20)
        Me.Label176.Text = "Label176"
        Me.TabPage6.Controls.Add(Me.Label176)
        Me.txtShareProfitFirm.SetBounds(590, 860, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtShareProfitFirm)
        Me.Label177.SetBounds(714, 860, 150, 20)
        Me.Label177.Text = "Label177"
        Me.TabPage6.Controls.Add(Me.Label177)
        Me.txtSITAXTotal.SetBounds(868, 860, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtSITAXTotal)
        Me.sprValidation.SetBounds(4, 884, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprValidation)
        Me.Label199.SetBounds(4, 1068, 150, 20)
        Me.Label199.Text = "Label199"
        Me.TabPage6.Controls.Add(Me.Label199)
        Me.sprTDS26QB.SetBounds(4, 1092, 1150, 180)
        Me.TabPage6.Controls.Add(Me.sprTDS26QB)
        Me.txtSellerTDS.SetBounds(4, 1276, 120, 20)
        Me.TabPage6.Controls.Add(Me.txtSellerTDS)
        Me.Label197.SetBounds(4, 650, 150, 20)
        Me.Label197.Text = "Label197"
        Me.TabPage3.Controls.Add(Me.Label197)
        Me.txtIntermediaryCity.SetBounds(158, 650, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtIntermediaryCity)
        Me.txtIntemediaryName.SetBounds(282, 650, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtIntemediaryName)
        Me.chkERI.SetBounds(406, 650, 150, 20)
        Me.chkERI.Text = "chkERI"
        Me.TabPage3.Controls.Add(Me.chkERI)
        Me.cboFormType.SetBounds(560, 650, 150, 21)
        Me.TabPage3.Controls.Add(Me.cboFormType)
        Me.cbo94AYes.SetBounds(714, 650, 150, 21)
        Me.TabPage3.Controls.Add(Me.cbo94AYes)
        Me.Label203.SetBounds(868, 650, 150, 20)
        Me.Label203.Text = "Label203"
        Me.TabPage3.Controls.Add(Me.Label203)
        Me.txtNoticeNo.SetBounds(1022, 650, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtNoticeNo)
        Me.mskNoticeDate.SetBounds(4, 675, 120, 20)
        Me.TabPage3.Controls.Add(Me.mskNoticeDate)
        Me.Label204.SetBounds(128, 675, 150, 20)
        Me.Label204.Text = "Label204"
        Me.TabPage3.Controls.Add(Me.Label204)
        Me.txtIFSC.SetBounds(282, 675, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtIFSC)
        Me.txtBankAcNumber.SetBounds(406, 675, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtBankAcNumber)
        Me.sprCGSetOffLOsses.SetBounds(4, 12261, 1150, 180)
        Me.TabPage8.Controls.Add(Me.sprCGSetOffLOsses)
        Me.txtPassport.SetBounds(4, 12445, 120, 20)
        Me.TabPage8.Controls.Add(Me.txtPassport)
        Me.Label205.SetBounds(312, 53, 150, 20)
        Me.Label205.Text = "Label205"
        Me.TabPage1.Controls.Add(Me.Label205)
        Me.cboAadhar.SetBounds(466, 53, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboAadhar)
        Me.txtAadharNo.SetBounds(620, 53, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAadharNo)
        Me.Label206.SetBounds(744, 53, 150, 20)
        Me.Label206.Text = "Label206"
        Me.TabPage1.Controls.Add(Me.Label206)
        Me.Label102.SetBounds(530, 675, 150, 20)
        Me.Label102.Text = "Label102"
        Me.TabPage3.Controls.Add(Me.Label102)
        Me.txtBankName.SetBounds(684, 675, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtBankName)
        Me.Label207.SetBounds(808, 675, 150, 20)
        Me.Label207.Text = "Label207"
        Me.TabPage3.Controls.Add(Me.Label207)
        Me.sprSchBA.SetBounds(4, 699, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprSchBA)
        Me.Label208.SetBounds(4, 883, 150, 20)
        Me.Label208.Text = "Label208"
        Me.TabPage3.Controls.Add(Me.Label208)
        Me.sprOS2.SetBounds(4, 907, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprOS2)
        Me.Label209.SetBounds(4, 1091, 150, 20)
        Me.Label209.Text = "Label209"
        Me.TabPage3.Controls.Add(Me.Label209)
        Me.Label234.SetBounds(158, 1091, 150, 20)
        Me.Label234.Text = "Label234"
        Me.TabPage3.Controls.Add(Me.Label234)
        Me.txtDTAA.SetBounds(312, 1091, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtDTAA)
        Me.txtNetAgriIncome.SetBounds(436, 1091, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtNetAgriIncome)
        Me.txtUnabsorbedAgriIncome.SetBounds(560, 1091, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtUnabsorbedAgriIncome)
        Me.Label210.SetBounds(684, 1091, 150, 20)
        Me.Label210.Text = "Label210"
        Me.TabPage3.Controls.Add(Me.Label210)
        Me.txtExpenditureIncome.SetBounds(838, 1091, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtExpenditureIncome)
        Me.Label211.SetBounds(962, 1091, 150, 20)
        Me.Label211.Text = "Label211"
        Me.TabPage3.Controls.Add(Me.Label211)
        Me.Label212.SetBounds(4, 1115, 150, 20)
        Me.Label212.Text = "Label212"
        Me.TabPage3.Controls.Add(Me.Label212)
        Me.Label189.SetBounds(158, 1115, 150, 20)
        Me.Label189.Text = "Label189"
        Me.TabPage3.Controls.Add(Me.Label189)
        Me.sprSTCG.SetBounds(4, 1139, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprSTCG)
        Me.sprLTCG.SetBounds(4, 1323, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprLTCG)
        Me.pnlSTCG1.SetBounds(4, 1507, 200, 40)
        Me.TabPage3.Controls.Add(Me.pnlSTCG1)
        Me.Panel57.SetBounds(208, 1507, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel57)
        Me.Button47.SetBounds(412, 1507, 110, 24)
        Me.Button47.Text = "Button47"
        Me.TabPage3.Controls.Add(Me.Button47)
        Me.FpSpread1.SetBounds(4, 1551, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread1)
        Me.btnSTCG1.SetBounds(4, 1735, 110, 24)
        Me.btnSTCG1.Text = "btnSTCG1"
        Me.TabPage3.Controls.Add(Me.btnSTCG1)
        Me.sprSTCG1.SetBounds(4, 1763, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprSTCG1)
        Me.Panel58.SetBounds(4, 1947, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel58)
        Me.Button53.SetBounds(208, 1947, 110, 24)
        Me.Button53.Text = "Button53"
        Me.TabPage3.Controls.Add(Me.Button53)
        Me.FpSpread57.SetBounds(4, 1991, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread57)
        Me.Panel59.SetBounds(4, 2175, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel59)
        Me.Button54.SetBounds(208, 2175, 110, 24)
        Me.Button54.Text = "Button54"
        Me.TabPage3.Controls.Add(Me.Button54)
        Me.FpSpread58.SetBounds(4, 2219, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread58)
        Me.Panel60.SetBounds(4, 2403, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel60)
        Me.Button55.SetBounds(208, 2403, 110, 24)
        Me.Button55.Text = "Button55"
        Me.TabPage3.Controls.Add(Me.Button55)
        Me.FpSpread59.SetBounds(4, 2447, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread59)
        Me.Panel61.SetBounds(4, 2631, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel61)
        Me.Button56.SetBounds(208, 2631, 110, 24)
        Me.Button56.Text = "Button56"
        Me.TabPage3.Controls.Add(Me.Button56)
        Me.FpSpread60.SetBounds(4, 2675, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread60)
        Me.pnlSTCG2.SetBounds(4, 2859, 200, 40)
        Me.TabPage3.Controls.Add(Me.pnlSTCG2)
        Me.sprSTCG2.SetBounds(4, 2903, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprSTCG2)
        Me.Panel2.SetBounds(4, 3087, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.Button52.SetBounds(208, 3087, 110, 24)
        Me.Button52.Text = "Button52"
        Me.TabPage3.Controls.Add(Me.Button52)
        Me.FpSpread48.SetBounds(4, 3131, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread48)
        Me.btnSTCG2.SetBounds(4, 3315, 110, 24)
        Me.btnSTCG2.Text = "btnSTCG2"
        Me.TabPage3.Controls.Add(Me.btnSTCG2)
        Me.Panel54.SetBounds(118, 3315, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel54)
        Me.Button57.SetBounds(322, 3315, 110, 24)
        Me.Button57.Text = "Button57"
        Me.TabPage3.Controls.Add(Me.Button57)
        Me.FpSpread53.SetBounds(4, 3359, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread53)
        Me.Panel55.SetBounds(4, 3543, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel55)
        Me.Button58.SetBounds(208, 3543, 110, 24)
        Me.Button58.Text = "Button58"
        Me.TabPage3.Controls.Add(Me.Button58)
        Me.FpSpread54.SetBounds(4, 3587, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread54)
        Me.pnlLTCG7.SetBounds(4, 3771, 200, 40)
        Me.TabPage3.Controls.Add(Me.pnlLTCG7)
        Me.sprDeduct7.SetBounds(4, 3815, 1150, 180)
        Me.TabPage3.Controls.Add(Me.sprDeduct7)
        Me.btnLTCG7.SetBounds(4, 3999, 110, 24)
        Me.btnLTCG7.Text = "btnLTCG7"
        Me.TabPage3.Controls.Add(Me.btnLTCG7)
        Me.Panel49.SetBounds(118, 3999, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel49)
        Me.Button42.SetBounds(322, 3999, 110, 24)
        Me.Button42.Text = "Button42"
        Me.TabPage3.Controls.Add(Me.Button42)
        Me.FpSpread43.SetBounds(4, 4043, 1150, 180)
        Me.TabPage3.Controls.Add(Me.FpSpread43)
        Me.Panel50.SetBounds(4, 4227, 200, 40)
        Me.TabPage3.Controls.Add(Me.Panel50)
        Me.Button48.SetBounds(208, 4227, 110, 24)
        Me.Button48.Text = "Button48"
        Me.TabPage3.Controls.Add(Me.Button48)
        Me.FpSpread49.SetBounds(4, 4, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread49)
        Me.Panel51.SetBounds(4, 188, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel51)
        Me.Button49.SetBounds(208, 188, 110, 24)
        Me.Button49.Text = "Button49"
        Me.TabPage5.Controls.Add(Me.Button49)
        Me.FpSpread50.SetBounds(4, 232, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread50)
        Me.Panel52.SetBounds(4, 416, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel52)
        Me.Button50.SetBounds(208, 416, 110, 24)
        Me.Button50.Text = "Button50"
        Me.TabPage5.Controls.Add(Me.Button50)
        Me.FpSpread51.SetBounds(4, 460, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread51)
        Me.pnlLTCG8.SetBounds(4, 644, 200, 40)
        Me.TabPage5.Controls.Add(Me.pnlLTCG8)
        Me.sprDeduct8.SetBounds(4, 688, 1150, 180)
        Me.TabPage5.Controls.Add(Me.sprDeduct8)
        Me.Panel53.SetBounds(4, 872, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel53)
        Me.Button51.SetBounds(208, 872, 110, 24)
        Me.Button51.Text = "Button51"
        Me.TabPage5.Controls.Add(Me.Button51)
        Me.FpSpread52.SetBounds(4, 916, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread52)
        Me.btnLTCG8.SetBounds(4, 1100, 110, 24)
        Me.btnLTCG8.Text = "btnLTCG8"
        Me.TabPage5.Controls.Add(Me.btnLTCG8)
        Me.Panel56.SetBounds(118, 1100, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel56)
        Me.Button59.SetBounds(322, 1100, 110, 24)
        Me.Button59.Text = "Button59"
        Me.TabPage5.Controls.Add(Me.Button59)
        Me.FpSpread55.SetBounds(4, 1144, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread55)
        Me.Panel62.SetBounds(4, 1328, 200, 40)
        Me.TabPage5.Controls.Add(Me.Panel62)
        Me.Button60.SetBounds(208, 1328, 110, 24)
        Me.Button60.Text = "Button60"
        Me.TabPage5.Controls.Add(Me.Button60)
        Me.FpSpread56.SetBounds(4, 1372, 1150, 180)
        Me.TabPage5.Controls.Add(Me.FpSpread56)
        Me.btnTenantDetails.SetBounds(4, 1556, 110, 24)
        Me.btnTenantDetails.Text = "btnTenantDetails"
        Me.TabPage5.Controls.Add(Me.btnTenantDetails)
        Me.grbTenant.SetBounds(118, 1556, 200, 40)
        Me.grbTenant.Text = "grbTenant"
        Me.TabPage5.Controls.Add(Me.grbTenant)
        Me.sprTenantDetails.SetBounds(4, 1600, 1150, 180)
        Me.TabPage5.Controls.Add(Me.sprTenantDetails)
        Me.sprHouseProperty.SetBounds(4, 1784, 1150, 180)
        Me.TabPage5.Controls.Add(Me.sprHouseProperty)
        Me.sprITR2SchFAG.SetBounds(4, 1968, 1150, 180)
        Me.TabPage5.Controls.Add(Me.sprITR2SchFAG)
        Me.Label174.SetBounds(4, 2152, 150, 20)
        Me.Label174.Text = "Label174"
        Me.TabPage5.Controls.Add(Me.Label174)
        Me.txtNoofBankAcc.SetBounds(158, 2152, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtNoofBankAcc)
        Me.Label178.SetBounds(282, 2152, 150, 20)
        Me.Label178.Text = "Label178"
        Me.TabPage5.Controls.Add(Me.Label178)
        Me.txtTotalDeductionAllowable.SetBounds(436, 2152, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtTotalDeductionAllowable)
        Me.Label200.SetBounds(560, 2152, 150, 20)
        Me.Label200.Text = "Label200"
        Me.TabPage5.Controls.Add(Me.Label200)
        Me.Label198.SetBounds(714, 2152, 150, 20)
        Me.Label198.Text = "Label198"
        Me.TabPage5.Controls.Add(Me.Label198)
        Me.chkOldStyle.SetBounds(252, 604, 150, 20)
        Me.chkOldStyle.Text = "chkOldStyle"
        Me.TabPage16.Controls.Add(Me.chkOldStyle)
        Me.lblDSCUseManual.SetBounds(406, 604, 150, 20)
        Me.lblDSCUseManual.Text = "lblDSCUseManual"
        Me.TabPage16.Controls.Add(Me.lblDSCUseManual)
        Me.Label112.SetBounds(560, 604, 150, 20)
        Me.Label112.Text = "Label112"
        Me.TabPage16.Controls.Add(Me.Label112)
        Me.Label141.SetBounds(714, 604, 150, 20)
        Me.Label141.Text = "Label141"
        Me.TabPage16.Controls.Add(Me.Label141)
        Me.txtSchPTIIncome.SetBounds(868, 604, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtSchPTIIncome)
        Me.txtSchPTITDS.SetBounds(992, 604, 120, 20)
        Me.TabPage16.Controls.Add(Me.txtSchPTITDS)
        Me.sprPTI.SetBounds(4, 628, 1150, 180)
        Me.TabPage16.Controls.Add(Me.sprPTI)
        Me.Label179.SetBounds(4, 812, 150, 20)
        Me.Label179.Text = "Label179"
        Me.TabPage16.Controls.Add(Me.Label179)
        Me.Label287.SetBounds(158, 812, 150, 20)
        Me.Label287.Text = "Label287"
        Me.TabPage16.Controls.Add(Me.Label287)
        Me.Label286.SetBounds(312, 812, 150, 20)
        Me.Label286.Text = "Label286"
        Me.TabPage16.Controls.Add(Me.Label286)
        Me.Label85.SetBounds(466, 812, 150, 20)
        Me.Label85.Text = "Label85"
        Me.TabPage16.Controls.Add(Me.Label85)
        Me.Label289.SetBounds(620, 812, 150, 20)
        Me.Label289.Text = "Label289"
        Me.TabPage16.Controls.Add(Me.Label289)
        Me.Label285.SetBounds(774, 812, 150, 20)
        Me.Label285.Text = "Label285"
        Me.TabPage16.Controls.Add(Me.Label285)
        Me.Label282.SetBounds(928, 812, 150, 20)
        Me.Label282.Text = "Label282"
        Me.TabPage16.Controls.Add(Me.Label282)
        Me.Label281.SetBounds(4, 836, 150, 20)
        Me.Label281.Text = "Label281"
        Me.TabPage16.Controls.Add(Me.Label281)
        Me.Label280.SetBounds(158, 836, 150, 20)
        Me.Label280.Text = "Label280"
        Me.TabPage16.Controls.Add(Me.Label280)
        Me.Label279.SetBounds(312, 836, 150, 20)
        Me.Label279.Text = "Label279"
        Me.TabPage16.Controls.Add(Me.Label279)
        Me.Label284.SetBounds(466, 836, 150, 20)
        Me.Label284.Text = "Label284"
        Me.TabPage16.Controls.Add(Me.Label284)
        Me.Label132.SetBounds(620, 836, 150, 20)
        Me.Label132.Text = "Label132"
        Me.TabPage16.Controls.Add(Me.Label132)
        Me.lblDITLogin.SetBounds(774, 836, 150, 20)
        Me.lblDITLogin.Text = "lblDITLogin"
        Me.TabPage16.Controls.Add(Me.lblDITLogin)
        Me.lblChrome.SetBounds(928, 836, 150, 20)
        Me.lblChrome.Text = "lblChrome"
        Me.TabPage16.Controls.Add(Me.lblChrome)
        Me.txtTotSurcharge.SetBounds(128, 372, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTotSurcharge)
        Me.txtSurcharge25per.SetBounds(252, 372, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtSurcharge25per)
        Me.Label202.SetBounds(376, 372, 150, 20)
        Me.Label202.Text = "Label202"
        Me.TabPage11.Controls.Add(Me.Label202)
        Me.Label213.SetBounds(530, 372, 150, 20)
        Me.Label213.Text = "Label213"
        Me.TabPage11.Controls.Add(Me.Label213)
        Me.sprOtherGross.SetBounds(4, 396, 1150, 180)
        Me.TabPage11.Controls.Add(Me.sprOtherGross)
        Me.txtIncomePat.SetBounds(4, 580, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtIncomePat)
        Me.Label214.SetBounds(128, 580, 150, 20)
        Me.Label214.Text = "Label214"
        Me.TabPage11.Controls.Add(Me.Label214)
        Me.txtDividendIncome.SetBounds(282, 580, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtDividendIncome)
        Me.Label215.SetBounds(406, 580, 150, 20)
        Me.Label215.Text = "Label215"
        Me.TabPage11.Controls.Add(Me.Label215)
        Me.txtDeemedIncome.SetBounds(560, 580, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtDeemedIncome)
        Me.Label216.SetBounds(684, 580, 150, 20)
        Me.Label216.Text = "Label216"
        Me.TabPage11.Controls.Add(Me.Label216)
        Me.FpSpread61.SetBounds(4, 604, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread61)
        Me.FpSpread62.SetBounds(4, 788, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread62)
        Me.TextBox1.SetBounds(4, 972, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox1)
        Me.Label217.SetBounds(128, 972, 150, 20)
        Me.Label217.Text = "Label217"
        Me.TabPage11.Controls.Add(Me.Label217)
        Me.TextBox2.SetBounds(282, 972, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox2)
        Me.TextBox3.SetBounds(406, 972, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox3)
        Me.TextBox4.SetBounds(530, 972, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox4)
        Me.Label223.SetBounds(654, 972, 150, 20)
        Me.Label223.Text = "Label223"
        Me.TabPage11.Controls.Add(Me.Label223)
        Me.TextBox5.SetBounds(808, 972, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox5)
        Me.TextBox6.SetBounds(932, 972, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox6)
        Me.TextBox7.SetBounds(4, 996, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox7)
        Me.TextBox8.SetBounds(128, 996, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox8)
        Me.Label224.SetBounds(252, 996, 150, 20)
        Me.Label224.Text = "Label224"
        Me.TabPage11.Controls.Add(Me.Label224)
        Me.TextBox9.SetBounds(406, 996, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox9)
        Me.Label228.SetBounds(530, 996, 150, 20)
        Me.Label228.Text = "Label228"
        Me.TabPage11.Controls.Add(Me.Label228)
        Me.Label229.SetBounds(684, 996, 150, 20)
        Me.Label229.Text = "Label229"
        Me.TabPage11.Controls.Add(Me.Label229)
        Me.Label230.SetBounds(838, 996, 150, 20)
        Me.Label230.Text = "Label230"
        Me.TabPage11.Controls.Add(Me.Label230)
        Me.TextBox10.SetBounds(992, 996, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox10)
        Me.Label237.SetBounds(4, 1020, 150, 20)
        Me.Label237.Text = "Label237"
        Me.TabPage11.Controls.Add(Me.Label237)
        Me.Label238.SetBounds(158, 1020, 150, 20)
        Me.Label238.Text = "Label238"
        Me.TabPage11.Controls.Add(Me.Label238)
        Me.Label239.SetBounds(312, 1020, 150, 20)
        Me.Label239.Text = "Label239"
        Me.TabPage11.Controls.Add(Me.Label239)
        Me.TextBox11.SetBounds(466, 1020, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox11)
        Me.Label240.SetBounds(590, 1020, 150, 20)
        Me.Label240.Text = "Label240"
        Me.TabPage11.Controls.Add(Me.Label240)
        Me.Label241.SetBounds(744, 1020, 150, 20)
        Me.Label241.Text = "Label241"
        Me.TabPage11.Controls.Add(Me.Label241)
        Me.Label242.SetBounds(898, 1020, 150, 20)
        Me.Label242.Text = "Label242"
        Me.TabPage11.Controls.Add(Me.Label242)
        Me.Label243.SetBounds(4, 1044, 150, 20)
        Me.Label243.Text = "Label243"
        Me.TabPage11.Controls.Add(Me.Label243)
        Me.Label244.SetBounds(158, 1044, 150, 20)
        Me.Label244.Text = "Label244"
        Me.TabPage11.Controls.Add(Me.Label244)
        Me.Label245.SetBounds(312, 1044, 150, 20)
        Me.Label245.Text = "Label245"
        Me.TabPage11.Controls.Add(Me.Label245)
        Me.TextBox12.SetBounds(466, 1044, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox12)
        Me.TextBox13.SetBounds(590, 1044, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox13)
        Me.TextBox14.SetBounds(714, 1044, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox14)
        Me.Label246.SetBounds(838, 1044, 150, 20)
        Me.Label246.Text = "Label246"
        Me.TabPage11.Controls.Add(Me.Label246)
        Me.Label247.SetBounds(992, 1044, 150, 20)
        Me.Label247.Text = "Label247"
        Me.TabPage11.Controls.Add(Me.Label247)
        Me.FpSpread63.SetBounds(4, 1068, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread63)
        Me.TextBox15.SetBounds(4, 1252, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox15)
        Me.TextBox16.SetBounds(128, 1252, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox16)
        Me.TextBox17.SetBounds(252, 1252, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox17)
        Me.TextBox18.SetBounds(376, 1252, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox18)
        Me.TextBox19.SetBounds(500, 1252, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox19)
        Me.Label248.SetBounds(624, 1252, 150, 20)
        Me.Label248.Text = "Label248"
        Me.TabPage11.Controls.Add(Me.Label248)
        Me.Label249.SetBounds(778, 1252, 150, 20)
        Me.Label249.Text = "Label249"
        Me.TabPage11.Controls.Add(Me.Label249)
        Me.Label250.SetBounds(932, 1252, 150, 20)
        Me.Label250.Text = "Label250"
        Me.TabPage11.Controls.Add(Me.Label250)
        Me.Label251.SetBounds(4, 1276, 150, 20)
        Me.Label251.Text = "Label251"
        Me.TabPage11.Controls.Add(Me.Label251)
        Me.Label252.SetBounds(158, 1276, 150, 20)
        Me.Label252.Text = "Label252"
        Me.TabPage11.Controls.Add(Me.Label252)
        Me.Label253.SetBounds(312, 1276, 150, 20)
        Me.Label253.Text = "Label253"
        Me.TabPage11.Controls.Add(Me.Label253)
        Me.Label254.SetBounds(466, 1276, 150, 20)
        Me.Label254.Text = "Label254"
        Me.TabPage11.Controls.Add(Me.Label254)
        Me.Label255.SetBounds(620, 1276, 150, 20)
        Me.Label255.Text = "Label255"
        Me.TabPage11.Controls.Add(Me.Label255)
        Me.TextBox20.SetBounds(774, 1276, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox20)
        Me.Label256.SetBounds(898, 1276, 150, 20)
        Me.Label256.Text = "Label256"
        Me.TabPage11.Controls.Add(Me.Label256)
        Me.TextBox21.SetBounds(4, 1300, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox21)
        Me.Label257.SetBounds(128, 1300, 150, 20)
        Me.Label257.Text = "Label257"
        Me.TabPage11.Controls.Add(Me.Label257)
        Me.TextBox22.SetBounds(282, 1300, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox22)
        Me.Label258.SetBounds(406, 1300, 150, 20)
        Me.Label258.Text = "Label258"
        Me.TabPage11.Controls.Add(Me.Label258)
        Me.FpSpread64.SetBounds(4, 1324, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread64)
        Me.FpSpread65.SetBounds(4, 1508, 1150, 180)
        Me.TabPage11.Controls.Add(Me.FpSpread65)
        Me.TextBox23.SetBounds(4, 1692, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox23)
        Me.Label259.SetBounds(128, 1692, 150, 20)
        Me.Label259.Text = "Label259"
        Me.TabPage11.Controls.Add(Me.Label259)
        Me.TextBox24.SetBounds(282, 1692, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox24)
        Me.TextBox25.SetBounds(406, 1692, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox25)
        Me.TextBox26.SetBounds(530, 1692, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox26)
        Me.Label260.SetBounds(654, 1692, 150, 20)
        Me.Label260.Text = "Label260"
        Me.TabPage11.Controls.Add(Me.Label260)
        Me.TextBox27.SetBounds(808, 1692, 120, 20)
        Me.TabPage11.Controls.Add(Me.TextBox27)
        Me.cboPEIndiaYes.SetBounds(376, 764, 150, 21)
        Me.TabPage14.Controls.Add(Me.cboPEIndiaYes)
        Me.txtPFFromSpecifiedBusiness.SetBounds(530, 764, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtPFFromSpecifiedBusiness)
        Me.txtPFFromSpeculativeBusiness.SetBounds(654, 764, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtPFFromSpeculativeBusiness)
        Me.txtPGFromBusiness.SetBounds(778, 764, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtPGFromBusiness)
        Me.txtDeduction10A.SetBounds(902, 764, 120, 20)
        Me.TabPage14.Controls.Add(Me.txtDeduction10A)
        Me.sprSCHAMT.SetBounds(4, 789, 1150, 180)
        Me.TabPage14.Controls.Add(Me.sprSCHAMT)
        Me.TextBox28.SetBounds(312, 396, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox28)
        Me.TextBox29.SetBounds(436, 396, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox29)
        Me.TextBox30.SetBounds(560, 396, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox30)
        Me.Label261.SetBounds(684, 396, 150, 20)
        Me.Label261.Text = "Label261"
        Me.TabPage9.Controls.Add(Me.Label261)
        Me.TextBox31.SetBounds(838, 396, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox31)
        Me.Label262.SetBounds(962, 396, 150, 20)
        Me.Label262.Text = "Label262"
        Me.TabPage9.Controls.Add(Me.Label262)
        Me.Label263.SetBounds(4, 420, 150, 20)
        Me.Label263.Text = "Label263"
        Me.TabPage9.Controls.Add(Me.Label263)
        Me.Label264.SetBounds(158, 420, 150, 20)
        Me.Label264.Text = "Label264"
        Me.TabPage9.Controls.Add(Me.Label264)
        Me.TextBox32.SetBounds(312, 420, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox32)
        Me.Label265.SetBounds(436, 420, 150, 20)
        Me.Label265.Text = "Label265"
        Me.TabPage9.Controls.Add(Me.Label265)
        Me.Label266.SetBounds(590, 420, 150, 20)
        Me.Label266.Text = "Label266"
        Me.TabPage9.Controls.Add(Me.Label266)
        Me.Label267.SetBounds(744, 420, 150, 20)
        Me.Label267.Text = "Label267"
        Me.TabPage9.Controls.Add(Me.Label267)
        Me.TextBox33.SetBounds(898, 420, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox33)
        Me.Label268.SetBounds(4, 444, 150, 20)
        Me.Label268.Text = "Label268"
        Me.TabPage9.Controls.Add(Me.Label268)
        Me.Label269.SetBounds(158, 444, 150, 20)
        Me.Label269.Text = "Label269"
        Me.TabPage9.Controls.Add(Me.Label269)
        Me.Label270.SetBounds(312, 444, 150, 20)
        Me.Label270.Text = "Label270"
        Me.TabPage9.Controls.Add(Me.Label270)
        Me.Label271.SetBounds(466, 444, 150, 20)
        Me.Label271.Text = "Label271"
        Me.TabPage9.Controls.Add(Me.Label271)
        Me.Label272.SetBounds(620, 444, 150, 20)
        Me.Label272.Text = "Label272"
        Me.TabPage9.Controls.Add(Me.Label272)
        Me.Label273.SetBounds(774, 444, 150, 20)
        Me.Label273.Text = "Label273"
        Me.TabPage9.Controls.Add(Me.Label273)
        Me.TextBox34.SetBounds(928, 444, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox34)
        Me.TextBox35.SetBounds(4, 468, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox35)
        Me.TextBox36.SetBounds(128, 468, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox36)
        Me.Label274.SetBounds(252, 468, 150, 20)
        Me.Label274.Text = "Label274"
        Me.TabPage9.Controls.Add(Me.Label274)
        Me.Label275.SetBounds(406, 468, 150, 20)
        Me.Label275.Text = "Label275"
        Me.TabPage9.Controls.Add(Me.Label275)
        Me.FpSpread66.SetBounds(4, 492, 1150, 180)
        Me.TabPage9.Controls.Add(Me.FpSpread66)
        Me.TextBox37.SetBounds(4, 676, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox37)
        Me.TextBox38.SetBounds(128, 676, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox38)
        Me.TextBox39.SetBounds(252, 676, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox39)
        Me.TextBox40.SetBounds(376, 676, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox40)
        Me.TextBox41.SetBounds(500, 676, 120, 20)
        Me.TabPage9.Controls.Add(Me.TextBox41)
        Me.Label276.SetBounds(624, 676, 150, 20)
        Me.Label276.Text = "Label276"
        Me.TabPage9.Controls.Add(Me.Label276)
        Me.Label277.SetBounds(778, 676, 150, 20)
        Me.Label277.Text = "Label277"
        Me.TabPage9.Controls.Add(Me.Label277)
        Me.Label278.SetBounds(932, 676, 150, 20)
        Me.Label278.Text = "Label278"
        Me.TabPage9.Controls.Add(Me.Label278)
        Me.Label283.SetBounds(4, 700, 150, 20)
        Me.Label283.Text = "Label283"
        Me.TabPage9.Controls.Add(Me.Label283)
        Me.Label288.SetBounds(158, 700, 150, 20)
        Me.Label288.Text = "Label288"
        Me.TabPage9.Controls.Add(Me.Label288)
        Me.Label290.SetBounds(312, 700, 150, 20)
        Me.Label290.Text = "Label290"
        Me.TabPage9.Controls.Add(Me.Label290)
        Me.Label291.SetBounds(466, 700, 150, 20)
        Me.Label291.Text = "Label291"
        Me.TabPage9.Controls.Add(Me.Label291)
        Me.Label292.SetBounds(620, 700, 150, 20)
        Me.Label292.Text = "Label292"
        Me.TabPage9.Controls.Add(Me.Label292)
        Me.txtOS115BBF.SetBounds(774, 700, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtOS115BBF)
        Me.Label293.SetBounds(898, 700, 150, 20)
        Me.Label293.Text = "Label293"
        Me.TabPage9.Controls.Add(Me.Label293)
        Me.txtOS115BBE.SetBounds(4, 724, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtOS115BBE)
        Me.Label294.SetBounds(128, 724, 150, 20)
        Me.Label294.Text = "Label294"
        Me.TabPage9.Controls.Add(Me.Label294)
        Me.txtOS115BBDA.SetBounds(282, 724, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtOS115BBDA)
        Me.Label295.SetBounds(406, 724, 150, 20)
        Me.Label295.Text = "Label295"
        Me.TabPage9.Controls.Add(Me.Label295)
        Me.txtScheduleAL.SetBounds(560, 724, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtScheduleAL)
        Me.Label296.SetBounds(684, 724, 150, 20)
        Me.Label296.Text = "Label296"
        Me.TabPage9.Controls.Add(Me.Label296)
        Me.sprImmovableAsset.SetBounds(4, 748, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprImmovableAsset)
        Me.Label297.SetBounds(4, 932, 150, 20)
        Me.Label297.Text = "Label297"
        Me.TabPage9.Controls.Add(Me.Label297)
        Me.sprAOPDetails.SetBounds(4, 956, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprAOPDetails)
        Me.sprSchAL17.SetBounds(4, 1140, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprSchAL17)
        Me.cboImmovableFlag.SetBounds(4, 1324, 150, 21)
        Me.TabPage9.Controls.Add(Me.cboImmovableFlag)
        Me.Label298.SetBounds(158, 1324, 150, 20)
        Me.Label298.Text = "Label298"
        Me.TabPage9.Controls.Add(Me.Label298)
        Me.Label300.SetBounds(312, 1324, 150, 20)
        Me.Label300.Text = "Label300"
        Me.TabPage9.Controls.Add(Me.Label300)
        Me.Label301.SetBounds(466, 1324, 150, 20)
        Me.Label301.Text = "Label301"
        Me.TabPage9.Controls.Add(Me.Label301)
        Me.txtCashDeposited.SetBounds(620, 1324, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtCashDeposited)
        Me.sprSetOffCY17.SetBounds(4, 1349, 1150, 180)
        Me.TabPage9.Controls.Add(Me.sprSetOffCY17)
        Me.cboBankFlag.SetBounds(4, 1533, 150, 21)
        Me.TabPage9.Controls.Add(Me.cboBankFlag)
        Me.Label155.SetBounds(158, 1533, 150, 20)
        Me.Label155.Text = "Label155"
        Me.TabPage9.Controls.Add(Me.Label155)
        Me.Label299.SetBounds(898, 53, 150, 20)
        Me.Label299.Text = "Label299"
        Me.TabPage1.Controls.Add(Me.Label299)
        Me.sprBankForeign.SetBounds(4, 78, 1150, 180)
        Me.TabPage1.Controls.Add(Me.sprBankForeign)
        Me.txtZipCode.SetBounds(4, 262, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtZipCode)
        Me.Label302.SetBounds(128, 262, 150, 20)
        Me.Label302.Text = "Label302"
        Me.TabPage1.Controls.Add(Me.Label302)
        Me.txtAadharId.SetBounds(282, 262, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAadharId)
        Me.Label303.SetBounds(406, 262, 150, 20)
        Me.Label303.Text = "Label303"
        Me.TabPage1.Controls.Add(Me.Label303)
        Me.cboBenefitUs115HFlg.SetBounds(560, 262, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboBenefitUs115HFlg)
        Me.Label304.SetBounds(714, 262, 150, 20)
        Me.Label304.Text = "Label304"
        Me.TabPage1.Controls.Add(Me.Label304)
        Me.txtRefund.SetBounds(868, 262, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtRefund)
        Me.txtTaxPayable.SetBounds(992, 262, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtTaxPayable)
        Me.txtFirstName.SetBounds(4, 287, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtFirstName)
        Me.txtMobileNo2.SetBounds(128, 287, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMobileNo2)
        Me.mskDOB.SetBounds(252, 287, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskDOB)
        Me.cboSex.SetBounds(376, 287, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboSex)
        Me.txtMiddleName.SetBounds(530, 287, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMiddleName)
        Me.txtLastName.SetBounds(654, 287, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtLastName)
        Me.cboStatus.SetBounds(778, 287, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboStatus)
        Me.cboResStatus.SetBounds(932, 287, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboResStatus)
        Me.txtPAN.SetBounds(4, 312, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.mskRetDate.SetBounds(128, 312, 120, 20)
        Me.TabPage1.Controls.Add(Me.mskRetDate)
        Me.txtAddress1.SetBounds(252, 312, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.txtReceiptNo.SetBounds(376, 312, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtReceiptNo)
        Me.txtAddress2.SetBounds(500, 312, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.cboReturnType.SetBounds(624, 312, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboReturnType)
        Me.txtAddress3.SetBounds(778, 312, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress3)
        Me.txtAssDesignation.SetBounds(902, 312, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAssDesignation)
        Me.txtAddress4.SetBounds(1026, 312, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtAddress4)
        Me.cboState.SetBounds(4, 337, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboState)
        Me.txtCity.SetBounds(158, 337, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.txtPIN.SetBounds(282, 337, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPIN)
        Me.cboEmployerCategory.SetBounds(406, 337, 150, 21)
        Me.TabPage1.Controls.Add(Me.cboEmployerCategory)
        Me.txtEmail1.SetBounds(560, 337, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtEmail1)
        Me.txtSTDCode.SetBounds(684, 337, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtSTDCode)
        Me.txtMobileNo1.SetBounds(808, 337, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtMobileNo1)
        Me.txtPhoneNo.SetBounds(932, 337, 120, 20)
        Me.TabPage1.Controls.Add(Me.txtPhoneNo)
        Me.txtOtherSourceIncome.SetBounds(868, 2152, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtOtherSourceIncome)
        Me.txtBalanceRaceHorseIncome.SetBounds(992, 2152, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtBalanceRaceHorseIncome)
        Me.txtDeductionSec57RaceHorse.SetBounds(4, 2176, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtDeductionSec57RaceHorse)
        Me.txtReceiptRaceHorse.SetBounds(128, 2176, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtReceiptRaceHorse)
        Me.txtOtherIncomeOthSource.SetBounds(252, 2176, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtOtherIncomeOthSource)
        Me.txtIncomeFrmOthSrc.SetBounds(376, 2176, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtIncomeFrmOthSrc)
        Me.txtTotalSec57.SetBounds(500, 2176, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtTotalSec57)
        Me.txtDepreciationSec57.SetBounds(624, 2176, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtDepreciationSec57)
        Me.txtExpensesSec57.SetBounds(748, 2176, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtExpensesSec57)
        Me.txtTotalOtherSourcesIncome.SetBounds(872, 2176, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtTotalOtherSourcesIncome)
        Me.txtRentalIncome.SetBounds(996, 2176, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtRentalIncome)
        Me.txtInterestIncome.SetBounds(4, 2200, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtInterestIncome)
        Me.txtDividendsIncome.SetBounds(128, 2200, 120, 20)
        Me.TabPage5.Controls.Add(Me.txtDividendsIncome)
        Me.txtDeductPAN.SetBounds(312, 1533, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtDeductPAN)
        Me.txtTotalDeductClaim.SetBounds(436, 1533, 120, 20)
        Me.TabPage9.Controls.Add(Me.txtTotalDeductClaim)
        Me.txtVerificationPAN.SetBounds(4, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtVerificationPAN)
        Me.txtFatherName.SetBounds(128, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtFatherName)
        Me.txtFullName.SetBounds(252, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtFullName)
        Me.txtTRPName.SetBounds(376, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTRPName)
        Me.txtTRPIDNo.SetBounds(500, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTRPIDNo)
        Me.mskFormDate.SetBounds(624, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.mskFormDate)
        Me.txtFormPlace.SetBounds(748, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtFormPlace)
        Me.txtTRPAmount.SetBounds(872, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtTRPAmount)
        Me.txtSalaryIncome.SetBounds(996, 4, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtSalaryIncome)
        Me.txtHousePropIncome.SetBounds(4, 28, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtHousePropIncome)
        Me.txtArrearsOfRent.SetBounds(128, 28, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtArrearsOfRent)
        Me.txtRentEarlierYear.SetBounds(252, 28, 120, 20)
        Me.TabPage4.Controls.Add(Me.txtRentEarlierYear)
        Me.txtInt234C.SetBounds(322, 4227, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtInt234C)
        Me.txtInt234B.SetBounds(446, 4227, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtInt234B)
        Me.txtInt234A.SetBounds(570, 4227, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtInt234A)
        Me.txtRelief91.SetBounds(694, 4227, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtRelief91)
        Me.txtRelief90.SetBounds(818, 4227, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtRelief90)
        Me.txtRelief89.SetBounds(942, 4227, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtRelief89)
        Me.txtRebate.SetBounds(4, 4271, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtRebate)
        Me.txtNormalRateTax.SetBounds(128, 4271, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtNormalRateTax)
        Me.txtAdvTaxPaid.SetBounds(252, 4271, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtAdvTaxPaid)
        Me.txtSATaxPaid.SetBounds(376, 4271, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtSATaxPaid)
        Me.txtLossesOfCrYear.SetBounds(4, 217, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtLossesOfCrYear)
        Me.txtGrossTaxLiability.SetBounds(282, 4, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtGrossTaxLiability)
        Me.txtEduCess.SetBounds(406, 4, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtEduCess)
        Me.txtTotalHousePropIncome.SetBounds(530, 4, 120, 20)
        Me.TabPage10.Controls.Add(Me.txtTotalHousePropIncome)
        Me.txtTotalInterestPayable.SetBounds(932, 1692, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTotalInterestPayable)
        Me.txtTotal30Perct.SetBounds(4, 1716, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTotal30Perct)
        Me.txtTotalBalance.SetBounds(128, 1716, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTotalBalance)
        Me.txtTotalHPIncome.SetBounds(252, 1716, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTotalHPIncome)
        Me.txtTotalBPlusC.SetBounds(376, 1716, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTotalBPlusC)
        Me.txtTaxesPaidToLA.SetBounds(500, 1716, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTaxesPaidToLA)
        Me.txtRentUnrealised.SetBounds(624, 1716, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtRentUnrealised)
        Me.txtTotalAnnualLetableValue.SetBounds(748, 1716, 120, 20)
        Me.TabPage11.Controls.Add(Me.txtTotalAnnualLetableValue)
        Me.sprSalary.SetBounds(4, 52, 1150, 180)
        Me.TabPage4.Controls.Add(Me.sprSalary)
        Me.sprOSOther.SetBounds(4, 28, 1150, 180)
        Me.TabPage10.Controls.Add(Me.sprOSOther)
        Me.txtAggregateLiability.SetBounds(128, 217, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAggregateLiability)
        Me.txtTotalTaxesPaid.SetBounds(252, 217, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalTaxesPaid)
        Me.txtRaceHorseIncome.SetBounds(376, 217, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtRaceHorseIncome)
        Me.txtIncSplRate.SetBounds(500, 217, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtIncSplRate)
        Me.txtOtherIncome.SetBounds(624, 217, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtOtherIncome)
        Me.txtAggregateIncome.SetBounds(748, 217, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAggregateIncome)
        Me.txtAgriIncome.SetBounds(872, 217, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtAgriIncome)
        Me.txtSchSITotalIncome.SetBounds(996, 217, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtSchSITotalIncome)
        Me.txtTaxPayableOnTotalIncome.SetBounds(4, 241, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTaxPayableOnTotalIncome)
        Me.txtSplRateTax.SetBounds(500, 4271, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtSplRateTax)
        Me.txtTDSPaid.SetBounds(624, 4271, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTDSPaid)
        Me.txtTotalInterest.SetBounds(748, 4271, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtTotalInterest)
        Me.txtNetTaxLiability.SetBounds(872, 4271, 120, 20)
        Me.TabPage3.Controls.Add(Me.txtNetTaxLiability)
        Me.txtTotalRelief.SetBounds(128, 241, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotalRelief)
        Me.txtTotal.SetBounds(252, 241, 120, 20)
        Me.TabPage2.Controls.Add(Me.txtTotal)
        Me.cboSch5A.Items.AddRange(New Object() {"Yes"})
        Me.cboAccType.Items.AddRange(New Object() {"", "Current", "Savings"})
        Me.cboYNOutsideIndia.Items.AddRange(New Object() {"Yes", "YES", "No"})
        Me.cboCountry.Items.AddRange(New Object() {"", "India"})
        Me.cboCivilCode.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboReturnCode.Items.AddRange(New Object() {"", "17-Revised Return-139(5)", "17", "18", "11-On or Before due date-139(1)", "12-After due date-139(4)", "13-In Response to Notice-u/s 142(1)", "14-In Response to Notice-u/s 148", "16-Response to Notice-u/s 153C r/w153A", "18-Response to Notice-u/s 139(9)", "19-Modified Return-92CD", "20-u/s 119(2)(b)", "15-In Response to Notice-u/s 153A", "119(2)(b)"})
        Me.cboTR.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFormType.Items.AddRange(New Object() {"", "Revised", "Intimation u/s143(1)", "Defective Return u/s139(9)"})
        Me.cbo94AYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboAadhar.Items.AddRange(New Object() {"", "Y", "N"})
        Me.cboPEIndiaYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboImmovableFlag.Items.AddRange(New Object() {"Yes"})
        Me.cboBankFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboBenefitUs115HFlg.Items.AddRange(New Object() {"Yes"})
        Me.cboSex.Items.AddRange(New Object() {"", "Male", "Female", "Transgender", "Not Applicable"})
        Me.cboStatus.Items.AddRange(New Object() {"", "Individual", "HUF"})
        Me.cboResStatus.Items.AddRange(New Object() {"", "Non-Resident", "Resident", "R-NOR"})
        Me.cboReturnType.Items.AddRange(New Object() {"", "Original", "Revised"})
        Me.cboEmployerCategory.Items.AddRange(New Object() {"", "Government", "Others", "NA", "PSU"})
        Me.sprCurrYearSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrYearSetoff_Sheet1})
        Me.sprCurrYearSetoff_Sheet1.RowCount = 13
        Me.sprCurrYearSetoff_Sheet1.ColumnCount = 10
        Me.sprSetoffBfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetoffBfLosses_Sheet1})
        Me.sprSetoffBfLosses_Sheet1.RowCount = 12
        Me.sprSetoffBfLosses_Sheet1.ColumnCount = 10
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction_Sheet1.RowCount = 10
        Me.sprDeduction_Sheet1.ColumnCount = 10
        Me.sprBfCfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBfCfLosses_Sheet1})
        Me.sprBfCfLosses_Sheet1.RowCount = 11
        Me.sprBfCfLosses_Sheet1.ColumnCount = 10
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
        Me.sprITR2CoOwnerProp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2CoOwnerProp_Sheet1})
        Me.sprITR2CoOwnerProp_Sheet1.RowCount = 10
        Me.sprITR2CoOwnerProp_Sheet1.ColumnCount = 10
        Me.sprCGDeduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduct_Sheet1})
        Me.sprCGDeduct_Sheet1.RowCount = 10
        Me.sprCGDeduct_Sheet1.ColumnCount = 10
        Me.sprSetOffCY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetOffCY_Sheet1})
        Me.sprSetOffCY_Sheet1.RowCount = 10
        Me.sprSetOffCY_Sheet1.ColumnCount = 10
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
        Me.FpSpread9.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread9.ActiveSheet.RowCount = 10
        Me.FpSpread9.ActiveSheet.ColumnCount = 10
        Me.sprDeduct53.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct53_Sheet1})
        Me.sprDeduct53_Sheet1.RowCount = 10
        Me.sprDeduct53_Sheet1.ColumnCount = 10
        Me.FpSpread39.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread39.ActiveSheet.RowCount = 10
        Me.FpSpread39.ActiveSheet.ColumnCount = 10
        Me.FpSpread40.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread40.ActiveSheet.RowCount = 10
        Me.FpSpread40.ActiveSheet.ColumnCount = 10
        Me.FpSpread41.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread41.ActiveSheet.RowCount = 10
        Me.FpSpread41.ActiveSheet.ColumnCount = 10
        Me.FpSpread42.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread42.ActiveSheet.RowCount = 10
        Me.FpSpread42.ActiveSheet.ColumnCount = 10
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
        Me.sprSchAL.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAL_Sheet1})
        Me.sprSchAL_Sheet1.RowCount = 16
        Me.sprSchAL_Sheet1.ColumnCount = 10
        Me.sprSchIFPartenerDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchIFPartenerDetail_Sheet1})
        Me.sprSchIFPartenerDetail_Sheet1.RowCount = 10
        Me.sprSchIFPartenerDetail_Sheet1.ColumnCount = 10
        Me.sprDetailsofInvfrmPartener.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetailsofInvfrmPartener_Sheet1})
        Me.sprDetailsofInvfrmPartener_Sheet1.RowCount = 10
        Me.sprDetailsofInvfrmPartener_Sheet1.ColumnCount = 10
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.RowCount = 10
        Me.sprTCS_Sheet1.ColumnCount = 10
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation_Sheet1.RowCount = 10
        Me.sprValidation_Sheet1.ColumnCount = 10
        Me.sprTDS26QB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QB_Sheet1})
        Me.sprTDS26QB_Sheet1.RowCount = 10
        Me.sprTDS26QB_Sheet1.ColumnCount = 10
        Me.sprCGSetOffLOsses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOffLOsses_Sheet1})
        Me.sprCGSetOffLOsses_Sheet1.RowCount = 10
        Me.sprCGSetOffLOsses_Sheet1.ColumnCount = 10
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.RowCount = 10
        Me.sprSchBA_Sheet1.ColumnCount = 10
        Me.sprOS2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS2_Sheet1})
        Me.sprOS2_Sheet1.RowCount = 10
        Me.sprOS2_Sheet1.ColumnCount = 10
        Me.sprSTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG_Sheet1})
        Me.sprSTCG_Sheet1.RowCount = 53
        Me.sprSTCG_Sheet1.ColumnCount = 10
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG_Sheet1.RowCount = 72
        Me.sprLTCG_Sheet1.ColumnCount = 10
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
        Me.sprSTCG2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG2_Sheet1})
        Me.sprSTCG2_Sheet1.RowCount = 10
        Me.sprSTCG2_Sheet1.ColumnCount = 10
        Me.FpSpread48.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread48.ActiveSheet.RowCount = 10
        Me.FpSpread48.ActiveSheet.ColumnCount = 10
        Me.FpSpread53.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread53.ActiveSheet.RowCount = 10
        Me.FpSpread53.ActiveSheet.ColumnCount = 10
        Me.FpSpread54.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread54.ActiveSheet.RowCount = 10
        Me.FpSpread54.ActiveSheet.ColumnCount = 10
        Me.sprDeduct7.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct7_Sheet1})
        Me.sprDeduct7_Sheet1.RowCount = 10
        Me.sprDeduct7_Sheet1.ColumnCount = 10
        Me.FpSpread43.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread43.ActiveSheet.RowCount = 10
        Me.FpSpread43.ActiveSheet.ColumnCount = 10
        Me.FpSpread49.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread49.ActiveSheet.RowCount = 10
        Me.FpSpread49.ActiveSheet.ColumnCount = 10
        Me.FpSpread50.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread50.ActiveSheet.RowCount = 10
        Me.FpSpread50.ActiveSheet.ColumnCount = 10
        Me.FpSpread51.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread51.ActiveSheet.RowCount = 10
        Me.FpSpread51.ActiveSheet.ColumnCount = 10
        Me.sprDeduct8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct8_Sheet1})
        Me.sprDeduct8_Sheet1.RowCount = 10
        Me.sprDeduct8_Sheet1.ColumnCount = 10
        Me.FpSpread52.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread52.ActiveSheet.RowCount = 10
        Me.FpSpread52.ActiveSheet.ColumnCount = 10
        Me.FpSpread55.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread55.ActiveSheet.RowCount = 10
        Me.FpSpread55.ActiveSheet.ColumnCount = 10
        Me.FpSpread56.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread56.ActiveSheet.RowCount = 10
        Me.FpSpread56.ActiveSheet.ColumnCount = 10
        Me.sprTenantDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTenantDetails_Sheet1})
        Me.sprTenantDetails_Sheet1.RowCount = 10
        Me.sprTenantDetails_Sheet1.ColumnCount = 10
        Me.sprHouseProperty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHouseProperty_Sheet1})
        Me.sprHouseProperty_Sheet1.RowCount = 10
        Me.sprHouseProperty_Sheet1.ColumnCount = 10
        Me.sprITR2SchFAG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAG_Sheet1})
        Me.sprITR2SchFAG_Sheet1.RowCount = 10
        Me.sprITR2SchFAG_Sheet1.ColumnCount = 10
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI_Sheet1.RowCount = 10
        Me.sprPTI_Sheet1.ColumnCount = 10
        Me.sprOtherGross.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherGross_Sheet1})
        Me.sprOtherGross_Sheet1.RowCount = 10
        Me.sprOtherGross_Sheet1.ColumnCount = 10
        Me.FpSpread61.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread61.ActiveSheet.RowCount = 10
        Me.FpSpread61.ActiveSheet.ColumnCount = 10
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
        Me.sprSCHAMT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSCHAMT_Sheet1})
        Me.sprSCHAMT_Sheet1.RowCount = 10
        Me.sprSCHAMT_Sheet1.ColumnCount = 10
        Me.FpSpread66.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {New FarPoint.Win.Spread.SheetView()})
        Me.FpSpread66.ActiveSheet.RowCount = 10
        Me.FpSpread66.ActiveSheet.ColumnCount = 10
        Me.sprImmovableAsset.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprImmovableAsset_Sheet1})
        Me.sprImmovableAsset_Sheet1.RowCount = 10
        Me.sprImmovableAsset_Sheet1.ColumnCount = 10
        Me.sprAOPDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAOPDetails_Sheet1})
        Me.sprAOPDetails_Sheet1.RowCount = 10
        Me.sprAOPDetails_Sheet1.ColumnCount = 10
        Me.sprSchAL17.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAL17_Sheet1})
        Me.sprSchAL17_Sheet1.RowCount = 10
        Me.sprSchAL17_Sheet1.ColumnCount = 10
        Me.sprSetOffCY17.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetOffCY17_Sheet1})
        Me.sprSetOffCY17_Sheet1.RowCount = 10
        Me.sprSetOffCY17_Sheet1.ColumnCount = 10
        Me.sprBankForeign.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBankForeign_Sheet1})
        Me.sprBankForeign_Sheet1.RowCount = 10
        Me.sprBankForeign_Sheet1.ColumnCount = 10
        Me.sprSalary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSalary_Sheet1})
        Me.sprSalary_Sheet1.RowCount = 10
        Me.sprSalary_Sheet1.ColumnCount = 16
        Me.sprOSOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSOther_Sheet1})
        Me.sprOSOther_Sheet1.RowCount = 10
        Me.sprOSOther_Sheet1.ColumnCount = 10
        Me.ClientSize = New System.Drawing.Size(1200, 700)
        Me.Name = "frmITR3"
        Me.Text = "frmITR3"
        Me.ResumeLayout(False)
    End Sub
End Class
