Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.lblInstruction = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSchIE = New System.Windows.Forms.Button()
        Me.btnCopyPartC = New System.Windows.Forms.Button()
        Me.btnSchD = New System.Windows.Forms.Button()
        Me.btnCopyTrusteeDtls = New System.Windows.Forms.Button()
        Me.cboReturnFurnished = New System.Windows.Forms.ComboBox()
        Me.txtCorpusDonationUS80G = New System.Windows.Forms.TextBox()
        Me.txtCorpusOtherThan80G = New System.Windows.Forms.TextBox()
        Me.picAuditdetails = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lbltaxrate = New System.Windows.Forms.Label()
        Me.txtSchAIAgri = New System.Windows.Forms.TextBox()
        Me.btnSchIB2 = New System.Windows.Forms.Button()
        Me.SchET = New System.Windows.Forms.Button()
        Me.SchVC1 = New System.Windows.Forms.Button()
        Me.SchVC = New System.Windows.Forms.Button()
        Me.btn115BBI1 = New System.Windows.Forms.Button()
        Me.btnAI = New System.Windows.Forms.Button()
        Me.btnSchI = New System.Windows.Forms.Button()
        Me.btnER = New System.Windows.Forms.Button()
        Me.SchVC2 = New System.Windows.Forms.Button()
        Me.btn115BBI = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTrustslab = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.lblSave = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PartB3 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.pnlOtherDetails = New System.Windows.Forms.Panel()
        Me.Label709 = New System.Windows.Forms.Label()
        Me.cboFreshRegSec12A = New System.Windows.Forms.ComboBox()
        Me.cboChangeInActivitiesDuringYr = New System.Windows.Forms.ComboBox()
        Me.mskDateOfFreshReg = New System.Windows.Forms.MaskedTextBox()
        Me.mskDateOfChange = New System.Windows.Forms.MaskedTextBox()
        Me.cboMarginalRateUs164 = New System.Windows.Forms.ComboBox()
        Me.cboFirstReturnFlag = New System.Windows.Forms.ComboBox()
        Me.cboFreshRegGrantedUs12AA = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.sprOtherDetails1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherDetails1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.cboCharitable = New System.Windows.Forms.ComboBox()
        Me.cboSecExemptionClaimed = New System.Windows.Forms.ComboBox()
        Me.cboCommercialUs215 = New System.Windows.Forms.ComboBox()
        Me.Label710 = New System.Windows.Forms.Label()
        Me.cboAggregate = New System.Windows.Forms.ComboBox()
        Me.txtPercntNatOfTrade = New System.Windows.Forms.TextBox()
        Me.sprRegApprUnderOthITADtls = New FarPoint.Win.Spread.FpSpread()
        Me.sprRegApprUnderOthITADtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.txtPercntAnyTrade = New System.Windows.Forms.TextBox()
        Me.lblRegApprUnderITADtls = New System.Windows.Forms.Label()
        Me.sprRegApprUnderITADtls = New FarPoint.Win.Spread.FpSpread()
        Me.sprRegApprUnderITADtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnImportXML = New System.Windows.Forms.Button()
        Me.Label623 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.sprProjectDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprProjectDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.sprSchLNamePY = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchLNamePY_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchK_PointD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchK_PointC = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchK_PointA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchK_PointB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label519 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label517 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.pnlUtilization = New System.Windows.Forms.Panel()
        Me.txtt2VoluntaryContributions = New System.Windows.Forms.TextBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.txtIncomeChargeable113 = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.pnlDetails = New System.Windows.Forms.Panel()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtAccumulate15 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtAccumulate14 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAccumulate13 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate12 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate11 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate4 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate10 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate9 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate8 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate7 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate6 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate5 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate2 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnIclose = New System.Windows.Forms.Button()
        Me.sprAccumulated = New FarPoint.Win.Spread.FpSpread()
        Me.sprAccumulated_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbER = New System.Windows.Forms.GroupBox()
        Me.btnDescOk = New System.Windows.Forms.Button()
        Me.sprERDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprERDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlD = New System.Windows.Forms.Panel()
        Me.txtamttaxanyay = New System.Windows.Forms.TextBox()
        Me.txtamtreqrdapp = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtTotBalanceAmount = New System.Windows.Forms.TextBox()
        Me.Label740 = New System.Windows.Forms.Label()
        Me.txtTotAmountNotAppliedCurrAY = New System.Windows.Forms.TextBox()
        Me.txtTotAmountAppliedCurrAY = New System.Windows.Forms.TextBox()
        Me.txtTotAmountToBeApplied = New System.Windows.Forms.TextBox()
        Me.txtTotAmountAppliedPY = New System.Windows.Forms.TextBox()
        Me.sprScheduleD = New FarPoint.Win.Spread.FpSpread()
        Me.sprScheduleD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.chkAuto6 = New System.Windows.Forms.CheckBox()
        Me.grbEC19 = New System.Windows.Forms.GroupBox()
        Me.Label748 = New System.Windows.Forms.Label()
        Me.Label747 = New System.Windows.Forms.Label()
        Me.Label746 = New System.Windows.Forms.Label()
        Me.txtTotAmountAllowedApplication = New System.Windows.Forms.TextBox()
        Me.txtAmountPaidPY = New System.Windows.Forms.TextBox()
        Me.txtAmountNotPaidPY = New System.Windows.Forms.TextBox()
        Me.txtECIncAccumulatedEarlierYr = New System.Windows.Forms.TextBox()
        Me.Label380 = New System.Windows.Forms.Label()
        Me.txtECCorpusFund = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtTotAmtAppDrngYrCapAcc = New System.Windows.Forms.TextBox()
        Me.Label381 = New System.Windows.Forms.Label()
        Me.btnEC_OthInc = New System.Windows.Forms.Button()
        Me.btnEC_CapitalExp = New System.Windows.Forms.Button()
        Me.txtECTotOthInc = New System.Windows.Forms.TextBox()
        Me.txtECBorrowedFund = New System.Windows.Forms.TextBox()
        Me.txtECEarlierYrIncUpto15Per = New System.Windows.Forms.TextBox()
        Me.txtECIncDeemdPrcdngYr = New System.Windows.Forms.TextBox()
        Me.txtECIncDerFrmPrprty = New System.Windows.Forms.TextBox()
        Me.txtECTotofOthCapExp = New System.Windows.Forms.TextBox()
        Me.txtECOtherCapitalExp = New System.Windows.Forms.TextBox()
        Me.txtECExetnus111A = New System.Windows.Forms.TextBox()
        Me.txtECAcqtFixAsst = New System.Windows.Forms.TextBox()
        Me.Label711 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label669 = New System.Windows.Forms.Label()
        Me.Label670 = New System.Windows.Forms.Label()
        Me.Label673 = New System.Windows.Forms.Label()
        Me.Label674 = New System.Windows.Forms.Label()
        Me.Label675 = New System.Windows.Forms.Label()
        Me.Label543 = New System.Windows.Forms.Label()
        Me.txtSchECCapitalWork19 = New System.Windows.Forms.TextBox()
        Me.btnEC19Close = New System.Windows.Forms.Button()
        Me.grbAI = New System.Windows.Forms.GroupBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.txtSchAIPassThroughIncome = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.lblAICapAsset = New System.Windows.Forms.Label()
        Me.txtSchAINetConsdrnTrnsfrCapAsst = New System.Windows.Forms.TextBox()
        Me.btnAIClose = New System.Windows.Forms.Button()
        Me.txtSchAITot = New System.Windows.Forms.TextBox()
        Me.btnSchAI = New System.Windows.Forms.Button()
        Me.txtSchAIOtherInc = New System.Windows.Forms.TextBox()
        Me.txtSchAIInterest = New System.Windows.Forms.TextBox()
        Me.txtSchAIDivident = New System.Windows.Forms.TextBox()
        Me.txtSchAIComm = New System.Windows.Forms.TextBox()
        Me.txtSchAIRent = New System.Windows.Forms.TextBox()
        Me.txtSchAIIncidental = New System.Windows.Forms.TextBox()
        Me.txtSchAIRec = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtIncomeClaimed = New System.Windows.Forms.TextBox()
        Me.Label786 = New System.Windows.Forms.Label()
        Me.Label370 = New System.Windows.Forms.Label()
        Me.Label373 = New System.Windows.Forms.Label()
        Me.txtIncChrgbleUS13A = New System.Windows.Forms.TextBox()
        Me.txtIncExp1BUS80G = New System.Windows.Forms.TextBox()
        Me.Label374 = New System.Windows.Forms.Label()
        Me.txtIncExp3BUS80G = New System.Windows.Forms.TextBox()
        Me.Label778 = New System.Windows.Forms.Label()
        Me.Label777 = New System.Windows.Forms.Label()
        Me.Label353 = New System.Windows.Forms.Label()
        Me.txtAmtAppliedSpecifiedMode = New System.Windows.Forms.TextBox()
        Me.Label776 = New System.Windows.Forms.Label()
        Me.txtRepaymentOfLoan = New System.Windows.Forms.TextBox()
        Me.Label354 = New System.Windows.Forms.Label()
        Me.txtCorpusNotExemption = New System.Windows.Forms.TextBox()
        Me.Label774 = New System.Windows.Forms.Label()
        Me.Label773 = New System.Windows.Forms.Label()
        Me.Label772 = New System.Windows.Forms.Label()
        Me.pnlER = New System.Windows.Forms.Panel()
        Me.btnSchAclose = New System.Windows.Forms.Button()
        Me.sprER20 = New FarPoint.Win.Spread.FpSpread()
        Me.sprER20_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnERClose = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txt7Total = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.btnScheduleIE = New System.Windows.Forms.Button()
        Me.mskDate9A = New System.Windows.Forms.MaskedTextBox()
        Me.Label640 = New System.Windows.Forms.Label()
        Me.txtVolContribution = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtAmtDsllwblUs111RWS40AIA = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtVoluntryCorpus = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAmtExemption11D2017 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtPreYrAggrIncome = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtTotalAddition = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.mskApprovalDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtIncomeChargeableUs12 = New System.Windows.Forms.TextBox()
        Me.txtApprovalNo = New System.Windows.Forms.TextBox()
        Me.txtIncomeExemptionUs11 = New System.Windows.Forms.TextBox()
        Me.txtAmtAccumulated112 = New System.Windows.Forms.TextBox()
        Me.txtIncomeChargeable11B = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cboYesno = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.sprIncUS10 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncUS10_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtBusinessTrustIncome = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtIncomeHeldUnderTrust = New System.Windows.Forms.TextBox()
        Me.txtAmtAccumulatedAmtTotal = New System.Windows.Forms.TextBox()
        Me.txtUs10ExemptAmtTotal = New System.Windows.Forms.TextBox()
        Me.txtAmtExemption11C = New System.Windows.Forms.TextBox()
        Me.txtAmtDeemedToBeApplied = New System.Windows.Forms.TextBox()
        Me.txtAmtApplied = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblER = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.pnlPartB3 = New System.Windows.Forms.Panel()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtPartB34v = New System.Windows.Forms.TextBox()
        Me.txtPartB34iv = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.txttotalPartB34vi = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.txtSumPartB36 = New System.Windows.Forms.TextBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtPartB35 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.cboPartB3Id = New System.Windows.Forms.ComboBox()
        Me.cboPartB3Ic = New System.Windows.Forms.ComboBox()
        Me.txtPartB34iii = New System.Windows.Forms.TextBox()
        Me.cboPartB3Ib = New System.Windows.Forms.ComboBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.txtPartB34ii = New System.Windows.Forms.TextBox()
        Me.cboPartB3Ia = New System.Windows.Forms.ComboBox()
        Me.txtPartB34i = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txttotalPartB33x = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.txtPartB33ix = New System.Windows.Forms.TextBox()
        Me.txtPartB31 = New System.Windows.Forms.TextBox()
        Me.txtPartB33viii = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.txtPartB33ii = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.txtPartB33vi = New System.Windows.Forms.TextBox()
        Me.txtPartB32 = New System.Windows.Forms.TextBox()
        Me.txtPartB33vii = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.txtPartB33v = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.txtPartB33iii = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtPartB33iv = New System.Windows.Forms.TextBox()
        Me.txtPartB33i = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.cbo22provisionFlag = New System.Windows.Forms.ComboBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.pnlInvestment = New System.Windows.Forms.Panel()
        Me.txtAmtTaxed = New System.Windows.Forms.TextBox()
        Me.txtTotAmtDepositedBack2 = New System.Windows.Forms.TextBox()
        Me.txtTotSchJb = New System.Windows.Forms.TextBox()
        Me.txtTotInvestment_11_5_Other = New System.Windows.Forms.TextBox()
        Me.txtTotAmtDepositedBack = New System.Windows.Forms.TextBox()
        Me.txtTotAppliedPY = New System.Windows.Forms.TextBox()
        Me.txtTotReceivedCorpus = New System.Windows.Forms.TextBox()
        Me.txtTotOpeningBlc = New System.Windows.Forms.TextBox()
        Me.txtTotInvestment_11_5 = New System.Windows.Forms.TextBox()
        Me.txtTotClosingBlc = New System.Windows.Forms.TextBox()
        Me.sprSchKPartB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchKPartB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtA2TotInvestment_11_5 = New System.Windows.Forms.TextBox()
        Me.txtA2TotClosingBlc = New System.Windows.Forms.TextBox()
        Me.txtA2TotRepayment = New System.Windows.Forms.TextBox()
        Me.txtA2TotAppliedPY = New System.Windows.Forms.TextBox()
        Me.txtA2TotLoanBorrow = New System.Windows.Forms.TextBox()
        Me.txtA2TotOpeningBlc = New System.Windows.Forms.TextBox()
        Me.Label739 = New System.Windows.Forms.Label()
        Me.sprSchjA2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchjA2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label756 = New System.Windows.Forms.Label()
        Me.Label513 = New System.Windows.Forms.Label()
        Me.Label512 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.sprPartD = New FarPoint.Win.Spread.FpSpread()
        Me.sprPartD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.sprPartC = New FarPoint.Win.Spread.FpSpread()
        Me.sprPartC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprPartB = New FarPoint.Win.Spread.FpSpread()
        Me.sprPartB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.sprSchJB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchJB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.btnVC1 = New System.Windows.Forms.Button()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.sprVC = New FarPoint.Win.Spread.FpSpread()
        Me.sprVC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cboBP = New System.Windows.Forms.ComboBox()
        Me.cboCG = New System.Windows.Forms.ComboBox()
        Me.cboOS = New System.Windows.Forms.ComboBox()
        Me.cboHP = New System.Windows.Forms.ComboBox()
        Me.Label394 = New System.Windows.Forms.Label()
        Me.sprSchduleIE4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchduleIE4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchduleIE3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchduleIE3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtIE2IncomeFromOS = New System.Windows.Forms.TextBox()
        Me.txtIE2TotRcptVoluntaryContr = New System.Windows.Forms.TextBox()
        Me.txtIE2AppIncTwrdsObjInstn = New System.Windows.Forms.TextBox()
        Me.txtIE2AccmltnOfInc = New System.Windows.Forms.TextBox()
        Me.txtIE2IncomeFromHP = New System.Windows.Forms.TextBox()
        Me.txtIE2IncomeFromBP = New System.Windows.Forms.TextBox()
        Me.txtIE2IncomeFromCG = New System.Windows.Forms.TextBox()
        Me.txtTotRcptVoluntaryContr = New System.Windows.Forms.TextBox()
        Me.txtAppIncTwrdsObjInstn = New System.Windows.Forms.TextBox()
        Me.txtAccmltnOfInc = New System.Windows.Forms.TextBox()
        Me.Label716 = New System.Windows.Forms.Label()
        Me.cboIE2AnyIncomeTaxable = New System.Windows.Forms.ComboBox()
        Me.Label395 = New System.Windows.Forms.Label()
        Me.Label722 = New System.Windows.Forms.Label()
        Me.Label721 = New System.Windows.Forms.Label()
        Me.Label720 = New System.Windows.Forms.Label()
        Me.Label719 = New System.Windows.Forms.Label()
        Me.Label718 = New System.Windows.Forms.Label()
        Me.Label714 = New System.Windows.Forms.Label()
        Me.Label713 = New System.Windows.Forms.Label()
        Me.Label712 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label672 = New System.Windows.Forms.Label()
        Me.Label671 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.pnl115TD = New System.Windows.Forms.Panel()
        Me.btnET1 = New System.Windows.Forms.Button()
        Me.sprET = New FarPoint.Win.Spread.FpSpread()
        Me.sprET_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.sprSchLA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchLA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.cboIsReportSubmittedYes = New System.Windows.Forms.ComboBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.cboIsAuditedYes = New System.Windows.Forms.ComboBox()
        Me.spr115TD = New FarPoint.Win.Spread.FpSpread()
        Me.spr115TD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr115TDDetails = New FarPoint.Win.Spread.FpSpread()
        Me.spr115TDDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboIsRecordExcessYes = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboIsBooksMaintainedYes = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.mskAuditDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.btn115B1 = New System.Windows.Forms.Button()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.spr115BBI = New FarPoint.Win.Spread.FpSpread()
        Me.spr115BBI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.sprBalanceSheet = New FarPoint.Win.Spread.FpSpread()
        Me.sprBalanceSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.SprScheduleR = New FarPoint.Win.Spread.FpSpread()
        Me.SprScheduleR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.picAuditdetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PartB3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.pnlOtherDetails.SuspendLayout()
        CType(Me.sprOtherDetails1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOtherDetails1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderOthITADtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderOthITADtls_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderITADtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderITADtls_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprProjectDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprProjectDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.sprSchLNamePY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchLNamePY_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.pnlUtilization.SuspendLayout()
        Me.pnlDetails.SuspendLayout()
        CType(Me.sprAccumulated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAccumulated_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbER.SuspendLayout()
        CType(Me.sprERDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprERDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlD.SuspendLayout()
        CType(Me.sprScheduleD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprScheduleD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbEC19.SuspendLayout()
        Me.grbAI.SuspendLayout()
        Me.pnlER.SuspendLayout()
        CType(Me.sprER20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprER20_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIncUS10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIncUS10_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        Me.pnlPartB3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pnlInvestment.SuspendLayout()
        CType(Me.sprSchKPartB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchKPartB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchjA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchjA2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchJB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchJB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.sprVC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprVC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.sprSchduleIE4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchduleIE4_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchduleIE3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchduleIE3_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.pnl115TD.SuspendLayout()
        CType(Me.sprET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprET_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchLA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchLA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.spr115TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TDDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TDDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        CType(Me.spr115BBI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115BBI_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.sprBalanceSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBalanceSheet_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        CType(Me.SprScheduleR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprScheduleR_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'lblDSCUseManual
        Me.lblDSCUseManual.AutoSize = True
        Me.lblDSCUseManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDSCUseManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSCUseManual.ForeColor = System.Drawing.Color.Maroon
        Me.lblDSCUseManual.Location = New System.Drawing.Point(883, 13)
        Me.lblDSCUseManual.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDSCUseManual.Name = "lblDSCUseManual"
        Me.lblDSCUseManual.Size = New System.Drawing.Size(398, 20)
        Me.lblDSCUseManual.TabIndex = 389
        Me.lblDSCUseManual.Text = "Click for Check list to Avoid Mistakes in ITR-7"
        'lblInstruction
        Me.lblInstruction.AutoSize = True
        Me.lblInstruction.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruction.ForeColor = System.Drawing.Color.Maroon
        Me.lblInstruction.Location = New System.Drawing.Point(1312, 12)
        Me.lblInstruction.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInstruction.Name = "lblInstruction"
        Me.lblInstruction.Size = New System.Drawing.Size(259, 20)
        Me.lblInstruction.TabIndex = 390
        Me.lblInstruction.Text = "Click for Instructions of ITR-7"
        'btnCancel
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(539, 4)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 28)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        'btnSave
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(433, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        'ContextMenuStrip1
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 100)
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem1.Text = "Add Row"
        Me.ToolStripMenuItem1.Visible = False
        'ToolStripMenuItem2
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem2.Text = "Delete Row"
        'ToolStripMenuItem3
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        'ToolStripMenuItem4
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        'ToolTip1
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 20
        'btnSchIE
        Me.btnSchIE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchIE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSchIE.Location = New System.Drawing.Point(1001, 470)
        Me.btnSchIE.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchIE.Name = "btnSchIE"
        Me.btnSchIE.Size = New System.Drawing.Size(237, 31)
        Me.btnSchIE.TabIndex = 11
        Me.btnSchIE.Text = "Copy Previous Year Data"
        Me.ToolTip1.SetToolTip(Me.btnSchIE, "Schedule J and Trustee Details")
        Me.btnSchIE.UseVisualStyleBackColor = True
        'btnCopyPartC
        Me.btnCopyPartC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyPartC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyPartC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCopyPartC.Location = New System.Drawing.Point(1038, 4)
        Me.btnCopyPartC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyPartC.Name = "btnCopyPartC"
        Me.btnCopyPartC.Size = New System.Drawing.Size(237, 31)
        Me.btnCopyPartC.TabIndex = 237
        Me.btnCopyPartC.Text = "Copy Previous Year Data"
        Me.ToolTip1.SetToolTip(Me.btnCopyPartC, "Schedule J")
        Me.btnCopyPartC.UseVisualStyleBackColor = True
        'btnSchD
        Me.btnSchD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchD.ForeColor = System.Drawing.Color.Maroon
        Me.btnSchD.Location = New System.Drawing.Point(1240, 573)
        Me.btnSchD.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchD.Name = "btnSchD"
        Me.btnSchD.Size = New System.Drawing.Size(96, 28)
        Me.btnSchD.TabIndex = 410
        Me.btnSchD.Text = "Sch. D"
        Me.ToolTip1.SetToolTip(Me.btnSchD, "Click here for Schedule D Details.")
        Me.btnSchD.UseVisualStyleBackColor = True
        'btnCopyTrusteeDtls
        Me.btnCopyTrusteeDtls.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyTrusteeDtls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyTrusteeDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCopyTrusteeDtls.Location = New System.Drawing.Point(1107, 7)
        Me.btnCopyTrusteeDtls.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyTrusteeDtls.Name = "btnCopyTrusteeDtls"
        Me.btnCopyTrusteeDtls.Size = New System.Drawing.Size(237, 31)
        Me.btnCopyTrusteeDtls.TabIndex = 342
        Me.btnCopyTrusteeDtls.Text = "Copy Previous Year Data"
        Me.ToolTip1.SetToolTip(Me.btnCopyTrusteeDtls, "Schedule J and Trustee Details")
        Me.btnCopyTrusteeDtls.UseVisualStyleBackColor = True
        'cboReturnFurnished
        Me.cboReturnFurnished.DropDownWidth = 100
        Me.cboReturnFurnished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReturnFurnished.FormattingEnabled = True
        Me.cboReturnFurnished.Items.AddRange(New Object() {"139-4A", "139-4B", "139-4C", "139-4D"})
        Me.cboReturnFurnished.Location = New System.Drawing.Point(343, 10)
        Me.cboReturnFurnished.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReturnFurnished.Name = "cboReturnFurnished"
        Me.cboReturnFurnished.Size = New System.Drawing.Size(261, 25)
        Me.cboReturnFurnished.TabIndex = 235
        Me.ToolTip1.SetToolTip(Me.cboReturnFurnished, resources.GetString("cboReturnFurnished.ToolTip"))
        'txtCorpusDonationUS80G
        Me.txtCorpusDonationUS80G.BackColor = System.Drawing.Color.SeaShell
        Me.txtCorpusDonationUS80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorpusDonationUS80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpusDonationUS80G.Location = New System.Drawing.Point(959, 134)
        Me.txtCorpusDonationUS80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCorpusDonationUS80G.Name = "txtCorpusDonationUS80G"
        Me.txtCorpusDonationUS80G.Size = New System.Drawing.Size(148, 24)
        Me.txtCorpusDonationUS80G.TabIndex = 332
        Me.txtCorpusDonationUS80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCorpusDonationUS80G, " Note: If conditions specified in Section 11 and 12 are violated, this field will " &
        "be considered for adjustment under section 143(1)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        'txtCorpusOtherThan80G
        Me.txtCorpusOtherThan80G.BackColor = System.Drawing.Color.SeaShell
        Me.txtCorpusOtherThan80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorpusOtherThan80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpusOtherThan80G.Location = New System.Drawing.Point(959, 174)
        Me.txtCorpusOtherThan80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCorpusOtherThan80G.Name = "txtCorpusOtherThan80G"
        Me.txtCorpusOtherThan80G.Size = New System.Drawing.Size(148, 24)
        Me.txtCorpusOtherThan80G.TabIndex = 331
        Me.txtCorpusOtherThan80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCorpusOtherThan80G, " Note: If conditions specified in Section 11 and 12 are violated, this field will " &
        "be considered for adjustment under section 143(1)")
        'picAuditdetails
        Me.picAuditdetails.BackColor = System.Drawing.Color.PeachPuff
        Me.picAuditdetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picAuditdetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAuditdetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picAuditdetails.Image = My.Resources.Resources.CA
        Me.picAuditdetails.Location = New System.Drawing.Point(101, 10)
        Me.picAuditdetails.Margin = New System.Windows.Forms.Padding(4)
        Me.picAuditdetails.Name = "picAuditdetails"
        Me.picAuditdetails.Size = New System.Drawing.Size(36, 23)
        Me.picAuditdetails.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAuditdetails.TabIndex = 394
        Me.picAuditdetails.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAuditdetails, "Click here to fill Auditor details")
        'PictureBox1
        Me.PictureBox1.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.Home
        Me.PictureBox1.Location = New System.Drawing.Point(9, 9)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 23)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 395
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Click here to go Software Home")
        'PictureBox2
        Me.PictureBox2.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources._Return
        Me.PictureBox2.Location = New System.Drawing.Point(56, 9)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(36, 23)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 396
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Click here to go Tax details for ITR")
        'lbltaxrate
        Me.lbltaxrate.AutoSize = True
        Me.lbltaxrate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbltaxrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltaxrate.ForeColor = System.Drawing.Color.Fuchsia
        Me.lbltaxrate.Location = New System.Drawing.Point(159, 13)
        Me.lbltaxrate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbltaxrate.Name = "lbltaxrate"
        Me.lbltaxrate.Size = New System.Drawing.Size(77, 17)
        Me.lbltaxrate.TabIndex = 398
        Me.lbltaxrate.Text = "TAX Rate"
        Me.ToolTip1.SetToolTip(Me.lbltaxrate, "Dear User,Tax Rate shown based on which option you have selected on Software home" &
        " page.")
        'txtSchAIAgri
        Me.txtSchAIAgri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIAgri.Location = New System.Drawing.Point(456, 240)
        Me.txtSchAIAgri.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIAgri.Name = "txtSchAIAgri"
        Me.txtSchAIAgri.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIAgri.TabIndex = 47
        Me.txtSchAIAgri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSchAIAgri, "This income is not added in Total")
        'btnSchIB2
        Me.btnSchIB2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchIB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchIB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchIB2.ForeColor = System.Drawing.Color.Maroon
        Me.btnSchIB2.Location = New System.Drawing.Point(1243, 1552)
        Me.btnSchIB2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchIB2.Name = "btnSchIB2"
        Me.btnSchIB2.Size = New System.Drawing.Size(96, 28)
        Me.btnSchIB2.TabIndex = 456
        Me.btnSchIB2.Text = "Sch. I"
        Me.ToolTip1.SetToolTip(Me.btnSchIB2, "Click here for Schedule I Details.")
        Me.btnSchIB2.UseVisualStyleBackColor = True
        'SchET
        Me.SchET.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SchET.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SchET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchET.ForeColor = System.Drawing.Color.Maroon
        Me.SchET.Location = New System.Drawing.Point(1242, 1646)
        Me.SchET.Margin = New System.Windows.Forms.Padding(4)
        Me.SchET.Name = "SchET"
        Me.SchET.Size = New System.Drawing.Size(97, 28)
        Me.SchET.TabIndex = 451
        Me.SchET.Text = "Sch. ET"
        Me.ToolTip1.SetToolTip(Me.SchET, "Click here for Schedule ET Details.")
        Me.SchET.UseVisualStyleBackColor = True
        'SchVC1
        Me.SchVC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SchVC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SchVC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchVC1.ForeColor = System.Drawing.Color.Maroon
        Me.SchVC1.Location = New System.Drawing.Point(1242, 933)
        Me.SchVC1.Margin = New System.Windows.Forms.Padding(4)
        Me.SchVC1.Name = "SchVC1"
        Me.SchVC1.Size = New System.Drawing.Size(97, 28)
        Me.SchVC1.TabIndex = 450
        Me.SchVC1.Text = "Sch.VC"
        Me.ToolTip1.SetToolTip(Me.SchVC1, "Click here for Schedule VC Details.")
        Me.SchVC1.UseVisualStyleBackColor = True
        'SchVC
        Me.SchVC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SchVC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SchVC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchVC.ForeColor = System.Drawing.Color.Maroon
        Me.SchVC.Location = New System.Drawing.Point(1240, 44)
        Me.SchVC.Margin = New System.Windows.Forms.Padding(4)
        Me.SchVC.Name = "SchVC"
        Me.SchVC.Size = New System.Drawing.Size(96, 28)
        Me.SchVC.TabIndex = 449
        Me.SchVC.Text = "Sch.VC"
        Me.ToolTip1.SetToolTip(Me.SchVC, "Click here to fill Voluntary Contributions")
        Me.SchVC.UseVisualStyleBackColor = True
        'btn115BBI1
        Me.btn115BBI1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn115BBI1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn115BBI1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn115BBI1.ForeColor = System.Drawing.Color.Maroon
        Me.btn115BBI1.Location = New System.Drawing.Point(1242, 897)
        Me.btn115BBI1.Margin = New System.Windows.Forms.Padding(4)
        Me.btn115BBI1.Name = "btn115BBI1"
        Me.btn115BBI1.Size = New System.Drawing.Size(116, 28)
        Me.btn115BBI1.TabIndex = 448
        Me.btn115BBI1.Text = "Sch.115BBI"
        Me.ToolTip1.SetToolTip(Me.btn115BBI1, "Click here for Schedule 115BBI Details.")
        Me.btn115BBI1.UseVisualStyleBackColor = True
        'btnAI
        Me.btnAI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAI.ForeColor = System.Drawing.Color.Maroon
        Me.btnAI.Location = New System.Drawing.Point(1240, 212)
        Me.btnAI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAI.Name = "btnAI"
        Me.btnAI.Size = New System.Drawing.Size(96, 28)
        Me.btnAI.TabIndex = 83
        Me.btnAI.Text = "Sch.AI"
        Me.ToolTip1.SetToolTip(Me.btnAI, "Click here to fill Aggregate of Income")
        Me.btnAI.UseVisualStyleBackColor = True
        'btnSchI
        Me.btnSchI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchI.ForeColor = System.Drawing.Color.Maroon
        Me.btnSchI.Location = New System.Drawing.Point(1240, 788)
        Me.btnSchI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchI.Name = "btnSchI"
        Me.btnSchI.Size = New System.Drawing.Size(96, 28)
        Me.btnSchI.TabIndex = 82
        Me.btnSchI.Text = "Sch. I"
        Me.ToolTip1.SetToolTip(Me.btnSchI, "Click here for Schedule-I Details.")
        Me.btnSchI.UseVisualStyleBackColor = True
        'btnER
        Me.btnER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnER.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnER.ForeColor = System.Drawing.Color.Maroon
        Me.btnER.Location = New System.Drawing.Point(1240, 403)
        Me.btnER.Margin = New System.Windows.Forms.Padding(4)
        Me.btnER.Name = "btnER"
        Me.btnER.Size = New System.Drawing.Size(96, 28)
        Me.btnER.TabIndex = 80
        Me.btnER.Text = "Sch.A"
        Me.ToolTip1.SetToolTip(Me.btnER, "Click here to fill Schedule A")
        Me.btnER.UseVisualStyleBackColor = True
        'SchVC2
        Me.SchVC2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SchVC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SchVC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchVC2.ForeColor = System.Drawing.Color.Maroon
        Me.SchVC2.Location = New System.Drawing.Point(1190, 922)
        Me.SchVC2.Margin = New System.Windows.Forms.Padding(4)
        Me.SchVC2.Name = "SchVC2"
        Me.SchVC2.Size = New System.Drawing.Size(97, 28)
        Me.SchVC2.TabIndex = 448
        Me.SchVC2.Text = "Sch. VC"
        Me.ToolTip1.SetToolTip(Me.SchVC2, "Click here for Schedule VC Details.")
        Me.SchVC2.UseVisualStyleBackColor = True
        'btn115BBI
        Me.btn115BBI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn115BBI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn115BBI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn115BBI.ForeColor = System.Drawing.Color.Maroon
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
    End Sub

End Class
