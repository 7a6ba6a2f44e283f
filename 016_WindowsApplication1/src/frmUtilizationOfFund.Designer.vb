Partial Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.lblInstruction = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlDetails = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnIclose = New System.Windows.Forms.Button()
        Me.txtAmtDeemedSec113 = New System.Windows.Forms.TextBox()
        Me.txtAmtforApplication = New System.Windows.Forms.TextBox()
        Me.txtAmtChrDuringPrevYr = New System.Windows.Forms.TextBox()
        Me.txtAmtChrUptoBegOfPrevYr = New System.Windows.Forms.TextBox()
        Me.txtAmtDepositedSec115 = New System.Windows.Forms.TextBox()
        Me.txtAmtAccumulated = New System.Windows.Forms.TextBox()
        Me.sprAccumulated = New FarPoint.Win.Spread.FpSpread()
        Me.sprAccumulated_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mskAuditDate = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.rdbIsReportSubmittedYes = New System.Windows.Forms.RadioButton()
        Me.rdbIsReportSubmittedNo = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rdbIsAuditedYes = New System.Windows.Forms.RadioButton()
        Me.rdbIsAuditedNo = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rdbIsRecordExcessYes = New System.Windows.Forms.RadioButton()
        Me.rdbIsRecordExcessNo = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rdbIsBooksMaintainedYes = New System.Windows.Forms.RadioButton()
        Me.rdbIsBooksMaintainedNo = New System.Windows.Forms.RadioButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pnlUtilization = New System.Windows.Forms.Panel()
        Me.pnlER = New System.Windows.Forms.Panel()
        Me.sprER19 = New FarPoint.Win.Spread.FpSpread()
        Me.sprER19_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnERClose = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.sprER = New FarPoint.Win.Spread.FpSpread()
        Me.sprER_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnScheduleIE = New System.Windows.Forms.Button()
        Me.grbER = New System.Windows.Forms.GroupBox()
        Me.btnDescOk = New System.Windows.Forms.Button()
        Me.sprERDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprERDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbEC19 = New System.Windows.Forms.GroupBox()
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
        Me.lblAICapAsset = New System.Windows.Forms.Label()
        Me.txtSchAINetConsdrnTrnsfrCapAsst = New System.Windows.Forms.TextBox()
        Me.btnAIClose = New System.Windows.Forms.Button()
        Me.txtSchAITot = New System.Windows.Forms.TextBox()
        Me.btnSchAI = New System.Windows.Forms.Button()
        Me.txtSchAIOtherInc = New System.Windows.Forms.TextBox()
        Me.txtSchAIAgri = New System.Windows.Forms.TextBox()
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
        Me.mskDate9A = New System.Windows.Forms.MaskedTextBox()
        Me.Label640 = New System.Windows.Forms.Label()
        Me.grbEC = New System.Windows.Forms.GroupBox()
        Me.btnECClose = New System.Windows.Forms.Button()
        Me.txtSchECTotal2 = New System.Windows.Forms.TextBox()
        Me.txtSchECConsi2 = New System.Windows.Forms.TextBox()
        Me.txtSchECExempt2 = New System.Windows.Forms.TextBox()
        Me.txtNetTrasferCapAsst2 = New System.Windows.Forms.TextBox()
        Me.txtCapTotal2 = New System.Windows.Forms.TextBox()
        Me.txtSchECCapAsset2 = New System.Windows.Forms.TextBox()
        Me.txtSchECCapitalWork2 = New System.Windows.Forms.TextBox()
        Me.Label699 = New System.Windows.Forms.Label()
        Me.Label698 = New System.Windows.Forms.Label()
        Me.btnECExpenses = New System.Windows.Forms.Button()
        Me.txtSchECTotal = New System.Windows.Forms.TextBox()
        Me.txtSchECDesc = New System.Windows.Forms.TextBox()
        Me.txtSchECConsi = New System.Windows.Forms.TextBox()
        Me.txtSchECExempt = New System.Windows.Forms.TextBox()
        Me.txtNetTrasferCapAsst = New System.Windows.Forms.TextBox()
        Me.txtCapTotal = New System.Windows.Forms.TextBox()
        Me.txtSchECCapAsset = New System.Windows.Forms.TextBox()
        Me.txtSchECCapitalWork = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtVolContribution = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtIncChargeableUs11_1 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtAmtDsllwblUs111RWS40AIA = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtVoluntryCorpus = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAI = New System.Windows.Forms.Button()
        Me.btnSchI = New System.Windows.Forms.Button()
        Me.btnEC = New System.Windows.Forms.Button()
        Me.btnER = New System.Windows.Forms.Button()
        Me.txtAmtExemption11D2017 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtPreYrAggrIncome = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtExempt13B = New System.Windows.Forms.TextBox()
        Me.txtExempt13A = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtTotalAddition = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtOtherIncomeExemptionUs11 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.mskApprovalDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtIncomeChargeableUs12 = New System.Windows.Forms.TextBox()
        Me.txtApprovalNo = New System.Windows.Forms.TextBox()
        Me.txtIncomeExemptionUs11 = New System.Windows.Forms.TextBox()
        Me.txtIncomeChargeable113 = New System.Windows.Forms.TextBox()
        Me.txtAmtAccumulated112 = New System.Windows.Forms.TextBox()
        Me.txtIncomeChargeable11B = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cboYesno = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtAmtAppliedRepayment = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtAmtApplied111A = New System.Windows.Forms.TextBox()
        Me.lblEC = New System.Windows.Forms.Label()
        Me.sprIncUS10 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncUS10_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtBusinessTrustIncome = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtIncomeHeldUnderTrust = New System.Windows.Forms.TextBox()
        Me.chkAutoPupulateIncomeHeldUnderTrust = New System.Windows.Forms.CheckBox()
        Me.txtIncomeClaimed = New System.Windows.Forms.TextBox()
        Me.txtAmtAccumulatedAmtTotal = New System.Windows.Forms.TextBox()
        Me.txtUs10ExemptAmtTotal = New System.Windows.Forms.TextBox()
        Me.txtAmtExemption11C = New System.Windows.Forms.TextBox()
        Me.txtAmtExemption11D = New System.Windows.Forms.TextBox()
        Me.txtAmtDeemedToBeApplied = New System.Windows.Forms.TextBox()
        Me.txtAmtApplied = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblER = New System.Windows.Forms.Label()
        Me.txtUtilisedDeemedAmt = New System.Windows.Forms.TextBox()
        Me.lblEREC = New System.Windows.Forms.Label()
        Me.pnl115TD = New System.Windows.Forms.Panel()
        Me.spr115TDDetails = New FarPoint.Win.Spread.FpSpread()
        Me.spr115TDDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr115TD = New FarPoint.Win.Spread.FpSpread()
        Me.spr115TD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.sprET = New FarPoint.Win.Spread.FpSpread()
        Me.sprET_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.sprSchLA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchLA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlOtherDetails = New System.Windows.Forms.Panel()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.cboSecExemptionClaimed = New System.Windows.Forms.ComboBox()
        Me.Label710 = New System.Windows.Forms.Label()
        Me.sprDtl = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtl_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprRegApprUnderOthITADtls = New FarPoint.Win.Spread.FpSpread()
        Me.sprRegApprUnderOthITADtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblRegApprUnderOthITADtls = New System.Windows.Forms.Label()
        Me.lblRegApprUnderITADtls = New System.Windows.Forms.Label()
        Me.sprRegApprUnderITADtls = New FarPoint.Win.Spread.FpSpread()
        Me.sprRegApprUnderITADtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label623 = New System.Windows.Forms.Label()
        Me.txtPercntAnyTrade = New System.Windows.Forms.TextBox()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.txtPercntNatOfTrade = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.sprOtherDetails1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherDetails1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnImportXML = New System.Windows.Forms.Button()
        Me.cboReturnFurnished = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.sprProjectDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprProjectDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.sprOtherDetails2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherDetails2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboClaimUs10 = New System.Windows.Forms.ComboBox()
        Me.cboAggregate = New System.Windows.Forms.ComboBox()
        Me.cboCommercialUs215 = New System.Windows.Forms.ComboBox()
        Me.cboCharitable = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.sprVC = New FarPoint.Win.Spread.FpSpread()
        Me.sprVC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.pnlInvestment = New System.Windows.Forms.Panel()
        Me.Label512 = New System.Windows.Forms.Label()
        Me.Label517 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.sprSchK_PointD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.sprSchK_PointC = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnCopyPartC = New System.Windows.Forms.Button()
        Me.txtCorpusFund = New System.Windows.Forms.TextBox()
        Me.sprSchK_PointB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtNonCorpusFund = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.sprSchK_PointA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointA_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.Label20 = New System.Windows.Forms.Label()
        Me.sprPartA = New FarPoint.Win.Spread.FpSpread()
        Me.sprPartA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label394 = New System.Windows.Forms.Label()
        Me.sprSchduleIE4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchduleIE4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchduleIE3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchduleIE3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label716 = New System.Windows.Forms.Label()
        Me.cboIE2AnyIncomeTaxable = New System.Windows.Forms.ComboBox()
        Me.txtIE2IncomeFromOS = New System.Windows.Forms.TextBox()
        Me.Label395 = New System.Windows.Forms.Label()
        Me.txtIE2TotRcptVoluntaryContr = New System.Windows.Forms.TextBox()
        Me.txtIE2AppIncTwrdsObjInstn = New System.Windows.Forms.TextBox()
        Me.txtIE2AccmltnOfInc = New System.Windows.Forms.TextBox()
        Me.txtIE2IncomeFromHP = New System.Windows.Forms.TextBox()
        Me.txtIE2IncomeFromBP = New System.Windows.Forms.TextBox()
        Me.txtIE2IncomeFromCG = New System.Windows.Forms.TextBox()
        Me.txtTotRcptVoluntaryContr = New System.Windows.Forms.TextBox()
        Me.txtAppIncTwrdsObjInstn = New System.Windows.Forms.TextBox()
        Me.txtAccmltnOfInc = New System.Windows.Forms.TextBox()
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblSave = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.pnlDetails.SuspendLayout()
        CType(Me.sprAccumulated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAccumulated_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.pnlUtilization.SuspendLayout()
        Me.pnlER.SuspendLayout()
        CType(Me.sprER19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprER19_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprER_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbER.SuspendLayout()
        CType(Me.sprERDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprERDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbEC19.SuspendLayout()
        Me.grbAI.SuspendLayout()
        Me.grbEC.SuspendLayout()
        CType(Me.sprIncUS10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIncUS10_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl115TD.SuspendLayout()
        CType(Me.spr115TDDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TDDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprET_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchLA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchLA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOtherDetails.SuspendLayout()
        CType(Me.sprDtl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtl_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderOthITADtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderOthITADtls_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderITADtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderITADtls_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOtherDetails1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOtherDetails1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprProjectDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprProjectDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOtherDetails2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOtherDetails2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprVC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprVC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInvestment.SuspendLayout()
        CType(Me.sprSchK_PointD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.sprSchduleIE4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchduleIE4_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchduleIE3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchduleIE3_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDSCUseManual
        '
        Me.lblDSCUseManual.AutoSize = True
        Me.lblDSCUseManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSCUseManual.ForeColor = System.Drawing.Color.Red
        Me.lblDSCUseManual.Location = New System.Drawing.Point(647, 9)
        Me.lblDSCUseManual.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDSCUseManual.Name = "lblDSCUseManual"
        Me.lblDSCUseManual.Size = New System.Drawing.Size(398, 20)
        Me.lblDSCUseManual.TabIndex = 389
        Me.lblDSCUseManual.Text = "Click for Check list to Avoid Mistakes in ITR-7"
        '
        'lblInstruction
        '
        Me.lblInstruction.AutoSize = True
        Me.lblInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruction.ForeColor = System.Drawing.Color.Red
        Me.lblInstruction.Location = New System.Drawing.Point(1081, 9)
        Me.lblInstruction.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInstruction.Name = "lblInstruction"
        Me.lblInstruction.Size = New System.Drawing.Size(259, 20)
        Me.lblInstruction.TabIndex = 390
        Me.lblInstruction.Text = "Click for Instructions of ITR-7"
        '
        'btnCancel
        '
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
        '
        'btnSave
        '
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
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 100)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem1.Text = "Add Row"
        Me.ToolStripMenuItem1.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem2.Text = "Delete Row"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'pnlDetails
        '
        Me.pnlDetails.AutoScroll = True
        Me.pnlDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDetails.Controls.Add(Me.Label23)
        Me.pnlDetails.Controls.Add(Me.btnIclose)
        Me.pnlDetails.Controls.Add(Me.txtAmtDeemedSec113)
        Me.pnlDetails.Controls.Add(Me.txtAmtforApplication)
        Me.pnlDetails.Controls.Add(Me.txtAmtChrDuringPrevYr)
        Me.pnlDetails.Controls.Add(Me.txtAmtChrUptoBegOfPrevYr)
        Me.pnlDetails.Controls.Add(Me.txtAmtDepositedSec115)
        Me.pnlDetails.Controls.Add(Me.txtAmtAccumulated)
        Me.pnlDetails.Controls.Add(Me.sprAccumulated)
        Me.pnlDetails.Location = New System.Drawing.Point(1185, 466)
        Me.pnlDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Size = New System.Drawing.Size(71, 76)
        Me.pnlDetails.TabIndex = 4
        Me.pnlDetails.Visible = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(11, 1)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(1288, 37)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = resources.GetString("Label23.Text")
        '
        'btnIclose
        '
        Me.btnIclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIclose.Location = New System.Drawing.Point(592, 417)
        Me.btnIclose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIclose.Name = "btnIclose"
        Me.btnIclose.Size = New System.Drawing.Size(155, 31)
        Me.btnIclose.TabIndex = 35
        Me.btnIclose.Text = "&Close"
        Me.btnIclose.UseVisualStyleBackColor = True
        '
        'txtAmtDeemedSec113
        '
        Me.txtAmtDeemedSec113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDeemedSec113.Location = New System.Drawing.Point(1156, 372)
        Me.txtAmtDeemedSec113.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDeemedSec113.Name = "txtAmtDeemedSec113"
        Me.txtAmtDeemedSec113.ReadOnly = True
        Me.txtAmtDeemedSec113.Size = New System.Drawing.Size(138, 26)
        Me.txtAmtDeemedSec113.TabIndex = 32
        Me.txtAmtDeemedSec113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtforApplication
        '
        Me.txtAmtforApplication.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtforApplication.Location = New System.Drawing.Point(964, 372)
        Me.txtAmtforApplication.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtforApplication.Name = "txtAmtforApplication"
        Me.txtAmtforApplication.ReadOnly = True
        Me.txtAmtforApplication.Size = New System.Drawing.Size(142, 26)
        Me.txtAmtforApplication.TabIndex = 31
        Me.txtAmtforApplication.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtChrDuringPrevYr
        '
        Me.txtAmtChrDuringPrevYr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtChrDuringPrevYr.Location = New System.Drawing.Point(799, 372)
        Me.txtAmtChrDuringPrevYr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtChrDuringPrevYr.Name = "txtAmtChrDuringPrevYr"
        Me.txtAmtChrDuringPrevYr.ReadOnly = True
        Me.txtAmtChrDuringPrevYr.Size = New System.Drawing.Size(141, 26)
        Me.txtAmtChrDuringPrevYr.TabIndex = 30
        Me.txtAmtChrDuringPrevYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtChrUptoBegOfPrevYr
        '
        Me.txtAmtChrUptoBegOfPrevYr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtChrUptoBegOfPrevYr.Location = New System.Drawing.Point(500, 372)
        Me.txtAmtChrUptoBegOfPrevYr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtChrUptoBegOfPrevYr.Name = "txtAmtChrUptoBegOfPrevYr"
        Me.txtAmtChrUptoBegOfPrevYr.ReadOnly = True
        Me.txtAmtChrUptoBegOfPrevYr.Size = New System.Drawing.Size(134, 26)
        Me.txtAmtChrUptoBegOfPrevYr.TabIndex = 29
        Me.txtAmtChrUptoBegOfPrevYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDepositedSec115
        '
        Me.txtAmtDepositedSec115.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDepositedSec115.Location = New System.Drawing.Point(651, 372)
        Me.txtAmtDepositedSec115.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDepositedSec115.Name = "txtAmtDepositedSec115"
        Me.txtAmtDepositedSec115.ReadOnly = True
        Me.txtAmtDepositedSec115.Size = New System.Drawing.Size(137, 26)
        Me.txtAmtDepositedSec115.TabIndex = 28
        Me.txtAmtDepositedSec115.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtAccumulated
        '
        Me.txtAmtAccumulated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAccumulated.Location = New System.Drawing.Point(161, 370)
        Me.txtAmtAccumulated.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAccumulated.Name = "txtAmtAccumulated"
        Me.txtAmtAccumulated.ReadOnly = True
        Me.txtAmtAccumulated.Size = New System.Drawing.Size(134, 26)
        Me.txtAmtAccumulated.TabIndex = 27
        Me.txtAmtAccumulated.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprAccumulated
        '
        Me.sprAccumulated.About = "3.0.2004.2005"
        Me.sprAccumulated.AccessibleDescription = "sprAccumulated, Sheet1, Row 0, Column 0, "
        Me.sprAccumulated.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAccumulated.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAccumulated.EditModeReplace = True
        Me.sprAccumulated.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAccumulated.Location = New System.Drawing.Point(11, 42)
        Me.sprAccumulated.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAccumulated.Name = "sprAccumulated"
        Me.sprAccumulated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAccumulated.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAccumulated_Sheet1})
        Me.sprAccumulated.Size = New System.Drawing.Size(1305, 322)
        Me.sprAccumulated.TabIndex = 1
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAccumulated.TextTipAppearance = TipAppearance1
        Me.sprAccumulated.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAccumulated_Sheet1
        '
        Me.sprAccumulated_Sheet1.Reset()
        Me.sprAccumulated_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAccumulated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAccumulated_Sheet1.ColumnCount = 8
        Me.sprAccumulated_Sheet1.RowCount = 7
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "F.Y. of Accumulation (1)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount Accumulated in year of accumulation (2)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Purpose of Accumulation (3)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amounts applied for charitable/religious purpose upto begining of previous year (" &
    "4)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount invested or deposited in modes specified in section 11(5) (5)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount applied for charitable or religious purpose during previous year (6)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Balance amount available for application (7)=(2-4-6)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount deemed to the income within meaning of sub-section[3] of section 11 (8)"
        Me.sprAccumulated_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAccumulated_Sheet1.ColumnHeader.Rows.Get(0).Height = 105.0!
        CellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType1.Mask = "####-##"
        Me.sprAccumulated_Sheet1.Columns.Get(0).CellType = CellType1
        Me.sprAccumulated_Sheet1.Columns.Get(0).Label = "F.Y. of Accumulation (1)"
        Me.sprAccumulated_Sheet1.Columns.Get(0).Width = 75.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.sprAccumulated_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprAccumulated_Sheet1.Columns.Get(1).Label = "Amount Accumulated in year of accumulation (2)"
        Me.sprAccumulated_Sheet1.Columns.Get(1).Width = 105.0!
        Me.sprAccumulated_Sheet1.Columns.Get(2).Label = "Purpose of Accumulation (3)"
        Me.sprAccumulated_Sheet1.Columns.Get(2).Width = 130.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprAccumulated_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprAccumulated_Sheet1.Columns.Get(3).Label = "Amounts applied for charitable/religious purpose upto begining of previous year (4)"
        Me.sprAccumulated_Sheet1.Columns.Get(3).Width = 122.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprAccumulated_Sheet1.Columns.Get(4).CellType = NumberCellType3
        Me.sprAccumulated_Sheet1.Columns.Get(4).Label = "Amount invested or deposited in modes specified in section 11(5) (5)"
        Me.sprAccumulated_Sheet1.Columns.Get(4).Width = 114.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprAccumulated_Sheet1.Columns.Get(5).CellType = NumberCellType4
        Me.sprAccumulated_Sheet1.Columns.Get(5).Label = "Amount applied for charitable or religious purpose during previous year (6)"
        Me.sprAccumulated_Sheet1.Columns.Get(5).Width = 114.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprAccumulated_Sheet1.Columns.Get(6).CellType = NumberCellType5
        Me.sprAccumulated_Sheet1.Columns.Get(6).Label = "Balance amount available for application (7)=(2-4-6)"
        Me.sprAccumulated_Sheet1.Columns.Get(6).Width = 125.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(7).CellType = NumberCellType6
        Me.sprAccumulated_Sheet1.Columns.Get(7).Label = "Amount deemed to the income within meaning of sub-section[3] of section 11 (8)"
        Me.sprAccumulated_Sheet1.Columns.Get(7).Width = 140.0!
        Me.sprAccumulated_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAccumulated_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAccumulated_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAccumulated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'mskAuditDate
        '
        Me.mskAuditDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskAuditDate.Location = New System.Drawing.Point(565, 1274)
        Me.mskAuditDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskAuditDate.Mask = "00/00/0000"
        Me.mskAuditDate.Name = "mskAuditDate"
        Me.mskAuditDate.Size = New System.Drawing.Size(133, 26)
        Me.mskAuditDate.TabIndex = 26
        Me.mskAuditDate.ValidatingType = GetType(Date)
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rdbIsReportSubmittedYes)
        Me.GroupBox8.Controls.Add(Me.rdbIsReportSubmittedNo)
        Me.GroupBox8.Location = New System.Drawing.Point(933, 1322)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(161, 42)
        Me.GroupBox8.TabIndex = 23
        Me.GroupBox8.TabStop = False
        '
        'rdbIsReportSubmittedYes
        '
        Me.rdbIsReportSubmittedYes.AutoSize = True
        Me.rdbIsReportSubmittedYes.Location = New System.Drawing.Point(8, 11)
        Me.rdbIsReportSubmittedYes.Margin = New System.Windows.Forms.Padding(4)
        Me.rdbIsReportSubmittedYes.Name = "rdbIsReportSubmittedYes"
        Me.rdbIsReportSubmittedYes.Size = New System.Drawing.Size(58, 24)
        Me.rdbIsReportSubmittedYes.TabIndex = 6
        Me.rdbIsReportSubmittedYes.TabStop = True
        Me.rdbIsReportSubmittedYes.Text = "Yes"
        Me.rdbIsReportSubmittedYes.UseVisualStyleBackColor = True
        '
        'rdbIsReportSubmittedNo
        '
        Me.rdbIsReportSubmittedNo.AutoSize = True
        Me.rdbIsReportSubmittedNo.Location = New System.Drawing.Point(95, 11)
        Me.rdbIsReportSubmittedNo.Margin = New System.Windows.Forms.Padding(4)
        Me.rdbIsReportSubmittedNo.Name = "rdbIsReportSubmittedNo"
        Me.rdbIsReportSubmittedNo.Size = New System.Drawing.Size(51, 24)
        Me.rdbIsReportSubmittedNo.TabIndex = 7
        Me.rdbIsReportSubmittedNo.TabStop = True
        Me.rdbIsReportSubmittedNo.Text = "No"
        Me.rdbIsReportSubmittedNo.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rdbIsAuditedYes)
        Me.GroupBox7.Controls.Add(Me.rdbIsAuditedNo)
        Me.GroupBox7.Location = New System.Drawing.Point(933, 1269)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(161, 39)
        Me.GroupBox7.TabIndex = 25
        Me.GroupBox7.TabStop = False
        '
        'rdbIsAuditedYes
        '
        Me.rdbIsAuditedYes.AutoSize = True
        Me.rdbIsAuditedYes.Location = New System.Drawing.Point(8, 11)
        Me.rdbIsAuditedYes.Margin = New System.Windows.Forms.Padding(4)
        Me.rdbIsAuditedYes.Name = "rdbIsAuditedYes"
        Me.rdbIsAuditedYes.Size = New System.Drawing.Size(58, 24)
        Me.rdbIsAuditedYes.TabIndex = 0
        Me.rdbIsAuditedYes.TabStop = True
        Me.rdbIsAuditedYes.Text = "Yes"
        Me.rdbIsAuditedYes.UseVisualStyleBackColor = True
        '
        'rdbIsAuditedNo
        '
        Me.rdbIsAuditedNo.AutoSize = True
        Me.rdbIsAuditedNo.Location = New System.Drawing.Point(95, 11)
        Me.rdbIsAuditedNo.Margin = New System.Windows.Forms.Padding(4)
        Me.rdbIsAuditedNo.Name = "rdbIsAuditedNo"
        Me.rdbIsAuditedNo.Size = New System.Drawing.Size(51, 24)
        Me.rdbIsAuditedNo.TabIndex = 7
        Me.rdbIsAuditedNo.TabStop = True
        Me.rdbIsAuditedNo.Text = "No"
        Me.rdbIsAuditedNo.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rdbIsRecordExcessYes)
        Me.GroupBox6.Controls.Add(Me.rdbIsRecordExcessNo)
        Me.GroupBox6.Location = New System.Drawing.Point(928, 1220)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(161, 41)
        Me.GroupBox6.TabIndex = 24
        Me.GroupBox6.TabStop = False
        '
        'rdbIsRecordExcessYes
        '
        Me.rdbIsRecordExcessYes.AutoSize = True
        Me.rdbIsRecordExcessYes.Location = New System.Drawing.Point(8, 11)
        Me.rdbIsRecordExcessYes.Margin = New System.Windows.Forms.Padding(4)
        Me.rdbIsRecordExcessYes.Name = "rdbIsRecordExcessYes"
        Me.rdbIsRecordExcessYes.Size = New System.Drawing.Size(58, 24)
        Me.rdbIsRecordExcessYes.TabIndex = 6
        Me.rdbIsRecordExcessYes.TabStop = True
        Me.rdbIsRecordExcessYes.Text = "Yes"
        Me.rdbIsRecordExcessYes.UseVisualStyleBackColor = True
        '
        'rdbIsRecordExcessNo
        '
        Me.rdbIsRecordExcessNo.AutoSize = True
        Me.rdbIsRecordExcessNo.Location = New System.Drawing.Point(95, 11)
        Me.rdbIsRecordExcessNo.Margin = New System.Windows.Forms.Padding(4)
        Me.rdbIsRecordExcessNo.Name = "rdbIsRecordExcessNo"
        Me.rdbIsRecordExcessNo.Size = New System.Drawing.Size(51, 24)
        Me.rdbIsRecordExcessNo.TabIndex = 7
        Me.rdbIsRecordExcessNo.TabStop = True
        Me.rdbIsRecordExcessNo.Text = "No"
        Me.rdbIsRecordExcessNo.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rdbIsBooksMaintainedYes)
        Me.GroupBox5.Controls.Add(Me.rdbIsBooksMaintainedNo)
        Me.GroupBox5.Location = New System.Drawing.Point(928, 1172)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(161, 39)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        '
        'rdbIsBooksMaintainedYes
        '
        Me.rdbIsBooksMaintainedYes.AutoSize = True
        Me.rdbIsBooksMaintainedYes.Location = New System.Drawing.Point(8, 11)
        Me.rdbIsBooksMaintainedYes.Margin = New System.Windows.Forms.Padding(4)
        Me.rdbIsBooksMaintainedYes.Name = "rdbIsBooksMaintainedYes"
        Me.rdbIsBooksMaintainedYes.Size = New System.Drawing.Size(58, 24)
        Me.rdbIsBooksMaintainedYes.TabIndex = 0
        Me.rdbIsBooksMaintainedYes.TabStop = True
        Me.rdbIsBooksMaintainedYes.Text = "Yes"
        Me.rdbIsBooksMaintainedYes.UseVisualStyleBackColor = True
        '
        'rdbIsBooksMaintainedNo
        '
        Me.rdbIsBooksMaintainedNo.AutoSize = True
        Me.rdbIsBooksMaintainedNo.Location = New System.Drawing.Point(95, 11)
        Me.rdbIsBooksMaintainedNo.Margin = New System.Windows.Forms.Padding(4)
        Me.rdbIsBooksMaintainedNo.Name = "rdbIsBooksMaintainedNo"
        Me.rdbIsBooksMaintainedNo.Size = New System.Drawing.Size(51, 24)
        Me.rdbIsBooksMaintainedNo.TabIndex = 7
        Me.rdbIsBooksMaintainedNo.TabStop = True
        Me.rdbIsBooksMaintainedNo.Text = "No"
        Me.rdbIsBooksMaintainedNo.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(39, 1328)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(718, 40)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "4. Wheather the report under sub-section[3] of section 29C of the Representation o" &
    "f the people " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    Act. 1951 for the financial year has been submitted "
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(39, 1276)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(556, 22)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "3. Wheather the accounts have been audited.if yes date of audit"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(33, 1218)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(735, 40)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "2. Wheather record of each voluntary contribution in excess of twenty thousend rup" &
    "ees (including " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     name and address of the person who has made such contribution) was maintain" &
    "ed"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(33, 1179)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(358, 20)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "1. Wheather book of account were maintained?"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(15, 1154)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(200, 17)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "In Case of a Political Party"
        '
        'pnlUtilization
        '
        Me.pnlUtilization.AutoScroll = True
        Me.pnlUtilization.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUtilization.Controls.Add(Me.pnlER)
        Me.pnlUtilization.Controls.Add(Me.btnScheduleIE)
        Me.pnlUtilization.Controls.Add(Me.pnlDetails)
        Me.pnlUtilization.Controls.Add(Me.grbER)
        Me.pnlUtilization.Controls.Add(Me.grbEC19)
        Me.pnlUtilization.Controls.Add(Me.grbAI)
        Me.pnlUtilization.Controls.Add(Me.mskDate9A)
        Me.pnlUtilization.Controls.Add(Me.Label640)
        Me.pnlUtilization.Controls.Add(Me.grbEC)
        Me.pnlUtilization.Controls.Add(Me.txtVolContribution)
        Me.pnlUtilization.Controls.Add(Me.Label31)
        Me.pnlUtilization.Controls.Add(Me.txtIncChargeableUs11_1)
        Me.pnlUtilization.Controls.Add(Me.Label89)
        Me.pnlUtilization.Controls.Add(Me.txtAmtDsllwblUs111RWS40AIA)
        Me.pnlUtilization.Controls.Add(Me.Label72)
        Me.pnlUtilization.Controls.Add(Me.txtVoluntryCorpus)
        Me.pnlUtilization.Controls.Add(Me.Label1)
        Me.pnlUtilization.Controls.Add(Me.btnAI)
        Me.pnlUtilization.Controls.Add(Me.btnSchI)
        Me.pnlUtilization.Controls.Add(Me.btnEC)
        Me.pnlUtilization.Controls.Add(Me.btnER)
        Me.pnlUtilization.Controls.Add(Me.txtAmtExemption11D2017)
        Me.pnlUtilization.Controls.Add(Me.Label79)
        Me.pnlUtilization.Controls.Add(Me.txtPreYrAggrIncome)
        Me.pnlUtilization.Controls.Add(Me.Label78)
        Me.pnlUtilization.Controls.Add(Me.Label77)
        Me.pnlUtilization.Controls.Add(Me.Label76)
        Me.pnlUtilization.Controls.Add(Me.txtExempt13B)
        Me.pnlUtilization.Controls.Add(Me.txtExempt13A)
        Me.pnlUtilization.Controls.Add(Me.Label3)
        Me.pnlUtilization.Controls.Add(Me.Label65)
        Me.pnlUtilization.Controls.Add(Me.Label55)
        Me.pnlUtilization.Controls.Add(Me.Label52)
        Me.pnlUtilization.Controls.Add(Me.Label51)
        Me.pnlUtilization.Controls.Add(Me.Label50)
        Me.pnlUtilization.Controls.Add(Me.Label48)
        Me.pnlUtilization.Controls.Add(Me.Label47)
        Me.pnlUtilization.Controls.Add(Me.Label46)
        Me.pnlUtilization.Controls.Add(Me.Label45)
        Me.pnlUtilization.Controls.Add(Me.Label44)
        Me.pnlUtilization.Controls.Add(Me.Label43)
        Me.pnlUtilization.Controls.Add(Me.Label40)
        Me.pnlUtilization.Controls.Add(Me.txtTotalAddition)
        Me.pnlUtilization.Controls.Add(Me.Label39)
        Me.pnlUtilization.Controls.Add(Me.txtTotal)
        Me.pnlUtilization.Controls.Add(Me.Label38)
        Me.pnlUtilization.Controls.Add(Me.Label37)
        Me.pnlUtilization.Controls.Add(Me.Label13)
        Me.pnlUtilization.Controls.Add(Me.txtOtherIncomeExemptionUs11)
        Me.pnlUtilization.Controls.Add(Me.Label12)
        Me.pnlUtilization.Controls.Add(Me.Label11)
        Me.pnlUtilization.Controls.Add(Me.mskApprovalDate)
        Me.pnlUtilization.Controls.Add(Me.Label10)
        Me.pnlUtilization.Controls.Add(Me.Label36)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeChargeableUs12)
        Me.pnlUtilization.Controls.Add(Me.txtApprovalNo)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()

    End Sub

End Class
