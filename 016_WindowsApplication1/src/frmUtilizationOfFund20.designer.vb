Partial Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Appearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Appearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.lblInstruction = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mskAuditDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pnl115TD = New System.Windows.Forms.Panel()
        Me.cboIsReportSubmittedYes = New System.Windows.Forms.ComboBox()
        Me.cboIsAuditedYes = New System.Windows.Forms.ComboBox()
        Me.cboIsRecordExcessYes = New System.Windows.Forms.ComboBox()
        Me.cboIsBooksMaintainedYes = New System.Windows.Forms.ComboBox()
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
        Me.cboFreshRegSec12A = New System.Windows.Forms.ComboBox()
        Me.cboChangeInActivitiesDuringYr = New System.Windows.Forms.ComboBox()
        Me.cboRegUnForeignContribution = New System.Windows.Forms.ComboBox()
        Me.cboApprovalUs80G = New System.Windows.Forms.ComboBox()
        Me.mskDateOfRegistration = New System.Windows.Forms.MaskedTextBox()
        Me.mskDateOfFreshReg = New System.Windows.Forms.MaskedTextBox()
        Me.mskDateOfChange = New System.Windows.Forms.MaskedTextBox()
        Me.mskDateOfApproval = New System.Windows.Forms.MaskedTextBox()
        Me.cboMarginalRateUs164 = New System.Windows.Forms.ComboBox()
        Me.cboFirstReturnFlag = New System.Windows.Forms.ComboBox()
        Me.cboFreshRegGrantedUs12AA = New System.Windows.Forms.ComboBox()
        Me.txtPurposeOfReceivedAmt = New System.Windows.Forms.TextBox()
        Me.txtAmtReceivedFromOutSideIndia = New System.Windows.Forms.TextBox()
        Me.txtRegistrationNo = New System.Windows.Forms.TextBox()
        Me.txt80GApprovalNo = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.lblRegApprUnderOthITADtls = New System.Windows.Forms.Label()
        Me.txtPercntAnyTrade = New System.Windows.Forms.TextBox()
        Me.lblRegApprUnderITADtls = New System.Windows.Forms.Label()
        Me.sprRegApprUnderITADtls = New FarPoint.Win.Spread.FpSpread()
        Me.sprRegApprUnderITADtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnImportXML = New System.Windows.Forms.Button()
        Me.Label623 = New System.Windows.Forms.Label()
        Me.cboReturnFurnished = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.sprProjectDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprProjectDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.sprVC = New FarPoint.Win.Spread.FpSpread()
        Me.sprVC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.pnlInvestment = New System.Windows.Forms.Panel()
        Me.Label512 = New System.Windows.Forms.Label()
        Me.btnCopyPartC = New System.Windows.Forms.Button()
        Me.txtCorpusFund = New System.Windows.Forms.TextBox()
        Me.txtNonCorpusFund = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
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
        Me.Label517 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.sprSchK_PointD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.sprSchK_PointC = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchK_PointB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchK_PointA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchK_PointA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.pnlUtilization = New System.Windows.Forms.Panel()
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
        Me.grbEC19 = New System.Windows.Forms.GroupBox()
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
        Me.grbER = New System.Windows.Forms.GroupBox()
        Me.btnDescOk = New System.Windows.Forms.Button()
        Me.sprERDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprERDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlER = New System.Windows.Forms.Panel()
        Me.sprER20 = New FarPoint.Win.Spread.FpSpread()
        Me.sprER20_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnERClose = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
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
        Me.btnAI = New System.Windows.Forms.Button()
        Me.btnSchI = New System.Windows.Forms.Button()
        Me.btnEC = New System.Windows.Forms.Button()
        Me.btnER = New System.Windows.Forms.Button()
        Me.txtAmtExemption11D2017 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtPreYrAggrIncome = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.txtIncomeClaimed = New System.Windows.Forms.TextBox()
        Me.txtAmtAccumulatedAmtTotal = New System.Windows.Forms.TextBox()
        Me.txtUs10ExemptAmtTotal = New System.Windows.Forms.TextBox()
        Me.txtAmtExemption11C = New System.Windows.Forms.TextBox()
        Me.txtAmtDeemedToBeApplied = New System.Windows.Forms.TextBox()
        Me.txtAmtApplied = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblER = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.btnCopyTrusteeDtls = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.btnSchIE = New System.Windows.Forms.Button()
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
        CType(Me.sprOtherDetails1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOtherDetails1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderOthITADtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderOthITADtls_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderITADtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRegApprUnderITADtls_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprProjectDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprProjectDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprVC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprVC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInvestment.SuspendLayout()
        CType(Me.sprPartD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchK_PointA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlUtilization.SuspendLayout()
        Me.grbAI.SuspendLayout()
        Me.pnlDetails.SuspendLayout()
        CType(Me.sprAccumulated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAccumulated_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbEC19.SuspendLayout()
        Me.grbER.SuspendLayout()
        CType(Me.sprERDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprERDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlER.SuspendLayout()
        CType(Me.sprER20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprER20_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIncUS10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIncUS10_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage6.SuspendLayout()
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
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(39, 1328)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(718, 40)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "4. Wheather the report under sub-section[3] of section 29C of the Representation " & _
    "of the people " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    Act. 1951 for the financial year has been submitted "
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
        Me.Label17.Text = "2. Wheather record of each voluntary contribution in excess of twenty thousend ru" & _
    "pees (including " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     name and address of the person who has made such contributi" & _
    "on) was maintained"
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
        'pnl115TD
        '
        Me.pnl115TD.AutoScroll = True
        Me.pnl115TD.Controls.Add(Me.cboIsReportSubmittedYes)
        Me.pnl115TD.Controls.Add(Me.cboIsAuditedYes)
        Me.pnl115TD.Controls.Add(Me.cboIsRecordExcessYes)
        Me.pnl115TD.Controls.Add(Me.cboIsBooksMaintainedYes)
        Me.pnl115TD.Controls.Add(Me.spr115TDDetails)
        Me.pnl115TD.Controls.Add(Me.spr115TD)
        Me.pnl115TD.Controls.Add(Me.Label75)
        Me.pnl115TD.Controls.Add(Me.Label15)
        Me.pnl115TD.Controls.Add(Me.Label16)
        Me.pnl115TD.Controls.Add(Me.sprET)
        Me.pnl115TD.Controls.Add(Me.Label63)
        Me.pnl115TD.Controls.Add(Me.Label62)
        Me.pnl115TD.Controls.Add(Me.sprSchLA)
        Me.pnl115TD.Controls.Add(Me.mskAuditDate)
        Me.pnl115TD.Controls.Add(Me.Label19)
        Me.pnl115TD.Controls.Add(Me.Label17)
        Me.pnl115TD.Controls.Add(Me.Label18)
        Me.pnl115TD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl115TD.Location = New System.Drawing.Point(0, 0)
        Me.pnl115TD.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl115TD.Name = "pnl115TD"
        Me.pnl115TD.Size = New System.Drawing.Size(1363, 825)
        Me.pnl115TD.TabIndex = 6
        '
        'cboIsReportSubmittedYes
        '
        Me.cboIsReportSubmittedYes.FormattingEnabled = True
        Me.cboIsReportSubmittedYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsReportSubmittedYes.Location = New System.Drawing.Point(797, 1324)
        Me.cboIsReportSubmittedYes.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsReportSubmittedYes.Name = "cboIsReportSubmittedYes"
        Me.cboIsReportSubmittedYes.Size = New System.Drawing.Size(87, 28)
        Me.cboIsReportSubmittedYes.TabIndex = 70
        '
        'cboIsAuditedYes
        '
        Me.cboIsAuditedYes.FormattingEnabled = True
        Me.cboIsAuditedYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsAuditedYes.Location = New System.Drawing.Point(797, 1275)
        Me.cboIsAuditedYes.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsAuditedYes.Name = "cboIsAuditedYes"
        Me.cboIsAuditedYes.Size = New System.Drawing.Size(87, 28)
        Me.cboIsAuditedYes.TabIndex = 69
        '
        'cboIsRecordExcessYes
        '
        Me.cboIsRecordExcessYes.FormattingEnabled = True
        Me.cboIsRecordExcessYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsRecordExcessYes.Location = New System.Drawing.Point(797, 1226)
        Me.cboIsRecordExcessYes.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsRecordExcessYes.Name = "cboIsRecordExcessYes"
        Me.cboIsRecordExcessYes.Size = New System.Drawing.Size(87, 28)
        Me.cboIsRecordExcessYes.TabIndex = 68
        '
        'cboIsBooksMaintainedYes
        '
        Me.cboIsBooksMaintainedYes.FormattingEnabled = True
        Me.cboIsBooksMaintainedYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsBooksMaintainedYes.Location = New System.Drawing.Point(797, 1179)
        Me.cboIsBooksMaintainedYes.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsBooksMaintainedYes.Name = "cboIsBooksMaintainedYes"
        Me.cboIsBooksMaintainedYes.Size = New System.Drawing.Size(87, 28)
        Me.cboIsBooksMaintainedYes.TabIndex = 67
        '
        'spr115TDDetails
        '
        Me.spr115TDDetails.About = "3.0.2004.2005"
        Me.spr115TDDetails.AccessibleDescription = "spr115TDDetails, Sheet1, Row 0, Column 0, "
        Me.spr115TDDetails.BackColor = System.Drawing.Color.Transparent
        Me.spr115TDDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr115TDDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr115TDDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr115TDDetails.Location = New System.Drawing.Point(11, 1061)
        Me.spr115TDDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.spr115TDDetails.Name = "spr115TDDetails"
        Me.spr115TDDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr115TDDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr115TDDetails_Sheet1})
        Me.spr115TDDetails.Size = New System.Drawing.Size(885, 83)
        Me.spr115TDDetails.TabIndex = 32
        Appearance1.BackColor = System.Drawing.SystemColors.Info
        Appearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr115TDDetails.TextTipAppearance = Appearance1
        Me.spr115TDDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr115TDDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr115TDDetails_Sheet1
        '
        Me.spr115TDDetails_Sheet1.Reset()
        Me.spr115TDDetails_Sheet1.SheetName = "Sheet1"
        Me.spr115TDDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr115TDDetails_Sheet1.ColumnCount = 5
        Me.spr115TDDetails_Sheet1.RowCount = 2
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Bank and Branch"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "BSR Code"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Challan"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Date"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount Deposited"
        Me.spr115TDDetails_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr115TDDetails_Sheet1.Columns.Get(0).Label = "Name of Bank and Branch"
        Me.spr115TDDetails_Sheet1.Columns.Get(0).Width = 194.0!
        TextCellType2.MaxLength = 7
        Me.spr115TDDetails_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.spr115TDDetails_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.spr115TDDetails_Sheet1.Columns.Get(1).Width = 84.0!
        TextCellType3.MaxLength = 7
        Me.spr115TDDetails_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.spr115TDDetails_Sheet1.Columns.Get(2).Label = "Challan"
        Me.spr115TDDetails_Sheet1.Columns.Get(2).Width = 73.0!
        MaskCellType1.Mask = "##/##/####"
        Me.spr115TDDetails_Sheet1.Columns.Get(3).CellType = MaskCellType1
        Me.spr115TDDetails_Sheet1.Columns.Get(3).Label = "Date"
        Me.spr115TDDetails_Sheet1.Columns.Get(3).Width = 103.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9999999999999.0R
        NumberCellType1.MinimumValue = -9999999999999.0R
        Me.spr115TDDetails_Sheet1.Columns.Get(4).CellType = NumberCellType1
        Me.spr115TDDetails_Sheet1.Columns.Get(4).Label = "Amount Deposited"
        Me.spr115TDDetails_Sheet1.Columns.Get(4).Width = 136.0!
        Me.spr115TDDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr115TDDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'spr115TD
        '
        Me.spr115TD.About = "3.0.2004.2005"
        Me.spr115TD.AccessibleDescription = "spr115TD, Sheet1, Row 0, Column 0, 1. Aggregate Fair Market Value (FMV) of total" & _
    " assets of trust/institution"
        Me.spr115TD.BackColor = System.Drawing.Color.Transparent
        Me.spr115TD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr115TD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr115TD.Location = New System.Drawing.Point(16, 699)
        Me.spr115TD.Margin = New System.Windows.Forms.Padding(4)
        Me.spr115TD.Name = "spr115TD"
        Me.spr115TD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr115TD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr115TD_Sheet1})
        Me.spr115TD.Size = New System.Drawing.Size(1078, 354)
        Me.spr115TD.TabIndex = 28
        Appearance2.BackColor = System.Drawing.SystemColors.Info
        Appearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr115TD.TextTipAppearance = Appearance2
        Me.spr115TD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'spr115TD_Sheet1
        '
        Me.spr115TD_Sheet1.Reset()
        Me.spr115TD_Sheet1.SheetName = "Sheet1"
        Me.spr115TD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr115TD_Sheet1.ColumnCount = 2
        Me.spr115TD_Sheet1.RowCount = 14
        Me.spr115TD_Sheet1.Cells.Get(0, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(0, 0).Value = "1. Aggregate Fair Market Value (FMV) of total assets of trust/institution"
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 10000000000000.0R
        NumberCellType2.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(0, 1).CellType = NumberCellType2
        Me.spr115TD_Sheet1.Cells.Get(1, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(1, 0).Value = "2. Less: Total liability of trust/institution"
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 10000000000000.0R
        NumberCellType3.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(1, 1).CellType = NumberCellType3
        Me.spr115TD_Sheet1.Cells.Get(2, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(2, 0).Value = "3. Net value of assets (1 – 2)"
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 10000000000000.0R
        NumberCellType4.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(2, 1).CellType = NumberCellType4
        Me.spr115TD_Sheet1.Cells.Get(2, 1).Formula = "R[-2]C-R[-1]C"
        Me.spr115TD_Sheet1.Cells.Get(2, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(2, 1).Value = 0.0R
        Me.spr115TD_Sheet1.Cells.Get(3, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(3, 0).Value = " 4 (i)  FMV of assets directly acquired out of income referred to in section 10(" & _
    "1)"
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 10000000000000.0R
        NumberCellType5.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(3, 1).CellType = NumberCellType5
        Me.spr115TD_Sheet1.Cells.Get(4, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(4, 0).Value = "  (ii)   FMV of assets acquired during the period from the date of creation or es" & _
    "tablishment to the effective date of registration u/s 12AA, if benefit u/s 11 an" & _
    "d 12 not claimed during the said period"
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 10000000000000.0R
        NumberCellType6.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(4, 1).CellType = NumberCellType6
        Me.spr115TD_Sheet1.Cells.Get(5, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(5, 0).Value = "  (iii)  FMV of assets transferred in accordance with third proviso to section 115" & _
    "TD(2)"
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 10000000000000.0R
        NumberCellType7.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(5, 1).CellType = NumberCellType7
        Me.spr115TD_Sheet1.Cells.Get(6, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(6, 0).Value = "  (iv)  Total (4i + 4ii + 4iii)"
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 10000000000000.0R
        NumberCellType8.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(6, 1).CellType = NumberCellType8
        Me.spr115TD_Sheet1.Cells.Get(6, 1).Formula = "SUM(R[-3]C:R[-1]C)"
        Me.spr115TD_Sheet1.Cells.Get(6, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(6, 1).Value = 0.0R
        Me.spr115TD_Sheet1.Cells.Get(7, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(7, 0).Value = "5. Liability in respect of assets at 4 above"
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 10000000000000.0R
        NumberCellType9.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(7, 1).CellType = NumberCellType9
        Me.spr115TD_Sheet1.Cells.Get(8, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(8, 0).Value = "6. Accreted income as per section 115TD [3 – (4 – 5)]"
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 10000000000000.0R
        NumberCellType10.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(8, 1).CellType = NumberCellType10
        Me.spr115TD_Sheet1.Cells.Get(8, 1).Formula = "R[-6]C-R[-2]C-R[-1]C"
        Me.spr115TD_Sheet1.Cells.Get(8, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(8, 1).Value = 0.0R
        Me.spr115TD_Sheet1.Cells.Get(9, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(9, 0).Value = "7. Additional income-tax payable u/s 115TD at maximum marginal rate"
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 10000000000000.0R
        NumberCellType11.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(9, 1).CellType = NumberCellType11
        Me.spr115TD_Sheet1.Cells.Get(10, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(10, 0).Value = "8. Interest payable u/s 115TE"
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 10000000000000.0R
        NumberCellType12.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(10, 1).CellType = NumberCellType12
        Me.spr115TD_Sheet1.Cells.Get(11, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(11, 0).Value = "9. Additional income-tax and interest payable"
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 10000000000000.0R
        NumberCellType13.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(11, 1).CellType = NumberCellType13
        Me.spr115TD_Sheet1.Cells.Get(11, 1).Formula = "R[-2]C+R[-1]C"
        Me.spr115TD_Sheet1.Cells.Get(11, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(11, 1).Value = 0.0R
        Me.spr115TD_Sheet1.Cells.Get(12, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(12, 0).Value = "10. Tax and interest paid"
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 10000000000000.0R
        NumberCellType14.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(12, 1).CellType = NumberCellType14
        Me.spr115TD_Sheet1.Cells.Get(13, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(13, 0).Value = "11. Net payable/refundable (9 – 10)"
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 10000000000000.0R
        NumberCellType15.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(13, 1).CellType = NumberCellType15
        Me.spr115TD_Sheet1.Cells.Get(13, 1).Formula = "R[-2]C-R[-1]C"
        Me.spr115TD_Sheet1.Cells.Get(13, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(13, 1).Value = 0.0R
        Me.spr115TD_Sheet1.ColumnHeader.Visible = False
        Me.spr115TD_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.spr115TD_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TD_Sheet1.Columns.Get(0).Locked = True
        Me.spr115TD_Sheet1.Columns.Get(0).Width = 651.0!
        Me.spr115TD_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TD_Sheet1.Columns.Get(1).Width = 151.0!
        Me.spr115TD_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.spr115TD_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr115TD_Sheet1.RowHeader.Visible = False
        Me.spr115TD_Sheet1.Rows.Get(2).Locked = True
        Me.spr115TD_Sheet1.Rows.Get(7).Locked = False
        Me.spr115TD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(12, 677)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(416, 17)
        Me.Label75.TabIndex = 27
        Me.Label75.Text = "Schedule 115TD- Accreted income under section 115TD"
        '
        'sprET
        '
        Me.sprET.About = "3.0.2004.2005"
        Me.sprET.AccessibleDescription = "sprET, Sheet1, Row 0, Column 0, Whether books of account were maintained?"
        Me.sprET.BackColor = System.Drawing.Color.Transparent
        Me.sprET.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprET.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprET.Location = New System.Drawing.Point(15, 49)
        Me.sprET.Margin = New System.Windows.Forms.Padding(4)
        Me.sprET.Name = "sprET"
        Me.sprET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprET.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprET_Sheet1})
        Me.sprET.Size = New System.Drawing.Size(917, 379)
        Me.sprET.TabIndex = 64
        Appearance3.BackColor = System.Drawing.SystemColors.Info
        Appearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprET.TextTipAppearance = Appearance3
        Me.sprET.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprET_Sheet1
        '
        Me.sprET_Sheet1.Reset()
        Me.sprET_Sheet1.SheetName = "Sheet1"
        Me.sprET_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprET_Sheet1.ColumnCount = 3
        Me.sprET_Sheet1.RowCount = 14
        Me.sprET_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(0, 0).Value = "Whether books of account were maintained?"
        Me.sprET_Sheet1.Cells.Get(0, 1).Locked = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(0, 2).CellType = ComboBoxCellType1
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(1, 0).CellType = TextCellType4
        Me.sprET_Sheet1.Cells.Get(1, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(1, 0).Value = "Whether record of each voluntary contribution (including name, address and PAN of th" & _
    "e person who has made such contribution along with the mode of contribution) were" & _
    " maintained?"
        Me.sprET_Sheet1.Cells.Get(1, 1).Locked = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(1, 2).CellType = ComboBoxCellType2
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(2, 0).CellType = TextCellType5
        Me.sprET_Sheet1.Cells.Get(2, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(2, 0).Value = "Whether record of each person (including name, address and PAN of such person) to who" & _
    "m voluntary contribution has been distributed was maintained?"
        Me.sprET_Sheet1.Cells.Get(2, 1).Locked = True
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(2, 2).CellType = ComboBoxCellType3
        Me.sprET_Sheet1.Cells.Get(3, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(3, 0).Value = "Whether the accounts have been audited?"
        Me.sprET_Sheet1.Cells.Get(3, 1).Locked = True
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(3, 2).CellType = ComboBoxCellType4
        Me.sprET_Sheet1.Cells.Get(4, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(4, 0).Value = "If yes, date of audit (DD/MM/YYYY )"
        Me.sprET_Sheet1.Cells.Get(4, 1).Locked = True
        MaskCellType2.Mask = "##/##/####"
        Me.sprET_Sheet1.Cells.Get(4, 2).CellType = MaskCellType2
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(5, 0).CellType = TextCellType6
        Me.sprET_Sheet1.Cells.Get(5, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(5, 0).Value = "Whether the report as per rule 17CA(14) furnished to the Commissioner of Income-tax " & _
    "or Director of Income-tax?("
        Me.sprET_Sheet1.Cells.Get(5, 1).Locked = True
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(5, 2).CellType = ComboBoxCellType5
        Me.sprET_Sheet1.Cells.Get(6, 0).ColumnSpan = 3
        Me.sprET_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(6, 0).Value = "Details of voluntary contribution"
        Me.sprET_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(7, 0).Value = "i"
        Me.sprET_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(7, 1).Value = "Opening balance as on 1st April"
        Me.sprET_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(8, 0).Value = "ii"
        Me.sprET_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(8, 1).Value = "Voluntary contribution received during the year"
        Me.sprET_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 0).Value = "iii"
        Me.sprET_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 1).Value = "Total (i + ii)"
        Me.sprET_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprET_Sheet1.Cells.Get(9, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprET_Sheet1.Cells.Get(9, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 2).Value = 0.0R
        Me.sprET_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(10, 0).Value = "iv"
        Me.sprET_Sheet1.Cells.Get(10, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(10, 1).Value = "Amount distributed to Political parties"
        Me.sprET_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(11, 0).Value = "v"

        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
