Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType108 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType107 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType106 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType35 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType202 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType105 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType34 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType178 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund22))
        Dim TextCellType203 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType163 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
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
        Me.sprET = New FarPoint.Win.Spread.FpSpread()
        Me.sprET_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.sprSchLA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchLA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboIsReportSubmittedYes = New System.Windows.Forms.ComboBox()
        Me.cboIsAuditedYes = New System.Windows.Forms.ComboBox()
        Me.cboIsRecordExcessYes = New System.Windows.Forms.ComboBox()
        Me.cboIsBooksMaintainedYes = New System.Windows.Forms.ComboBox()
        Me.spr115TDDetails = New FarPoint.Win.Spread.FpSpread()
        Me.spr115TDDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr115TD = New FarPoint.Win.Spread.FpSpread()
        Me.spr115TD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label75 = New System.Windows.Forms.Label()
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
        Me.txtA2TotInvestment_11_5_Other = New System.Windows.Forms.TextBox()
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
        Me.btnCopyPartC = New System.Windows.Forms.Button()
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
        Me.pnlD = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label740 = New System.Windows.Forms.Label()
        Me.txtTotBalanceAmount = New System.Windows.Forms.TextBox()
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
        Me.pnlDetails = New System.Windows.Forms.Panel()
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
        Me.btnSchD = New System.Windows.Forms.Button()
        Me.grbER = New System.Windows.Forms.GroupBox()
        Me.btnDescOk = New System.Windows.Forms.Button()
        Me.sprERDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprERDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.txtCorpusExemption = New System.Windows.Forms.TextBox()
        Me.Label775 = New System.Windows.Forms.Label()
        Me.txtCorpusNotExemption = New System.Windows.Forms.TextBox()
        Me.Label774 = New System.Windows.Forms.Label()
        Me.txtCorpusDonationUS80G = New System.Windows.Forms.TextBox()
        Me.txtCorpusOtherThan80G = New System.Windows.Forms.TextBox()
        Me.Label773 = New System.Windows.Forms.Label()
        Me.Label772 = New System.Windows.Forms.Label()
        Me.pnlER = New System.Windows.Forms.Panel()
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
        Me.txtAmtApplied111A = New System.Windows.Forms.TextBox()
        Me.lblEC = New System.Windows.Forms.Label()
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
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.sprSchLNamePY = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchLNamePY_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label519 = New System.Windows.Forms.Label()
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
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.sprBalanceSheet = New FarPoint.Win.Spread.FpSpread()
        Me.sprBalanceSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblSave = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.pnl115TD.SuspendLayout()
        CType(Me.sprET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprET_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchLA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchLA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TDDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TDDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlD.SuspendLayout()
        CType(Me.sprScheduleD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprScheduleD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbEC19.SuspendLayout()
        Me.pnlDetails.SuspendLayout()
        CType(Me.sprAccumulated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAccumulated_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbER.SuspendLayout()
        CType(Me.sprERDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprERDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbAI.SuspendLayout()
        Me.pnlER.SuspendLayout()
        CType(Me.sprER20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprER20_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIncUS10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIncUS10_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.sprSchLNamePY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchLNamePY_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.sprSchduleIE4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchduleIE4_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchduleIE3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchduleIE3_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.sprBalanceSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBalanceSheet_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.mskAuditDate.Location = New System.Drawing.Point(689, 720)
        Me.mskAuditDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskAuditDate.Mask = "00/00/0000"
        Me.mskAuditDate.Name = "mskAuditDate"
        Me.mskAuditDate.Size = New System.Drawing.Size(118, 26)
        Me.mskAuditDate.TabIndex = 26
        Me.mskAuditDate.ValidatingType = GetType(Date)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(51, 767)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(718, 40)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "4. Wheather the report under sub-section[3] of section 29C of the Representation " &
    "of the people " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    Act. 1951 for the financial year has been submitted "
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(51, 720)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(556, 22)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "3. Wheather the accounts have been audited.if yes date of audit"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(51, 661)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(735, 40)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "2. Wheather record of each voluntary contribution in excess of twenty thousend ru" &
    "pees (including " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     name and address of the person who has made such contr" &
    "ibution) was maintained"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(51, 625)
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
        Me.Label15.Location = New System.Drawing.Point(38, 597)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(200, 17)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "In Case of a Political Party"
        '
        'pnl115TD
        '
        Me.pnl115TD.AutoScroll = True
        Me.pnl115TD.Controls.Add(Me.sprET)
        Me.pnl115TD.Controls.Add(Me.Label63)
        Me.pnl115TD.Controls.Add(Me.Label62)
        Me.pnl115TD.Controls.Add(Me.sprSchLA)
        Me.pnl115TD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl115TD.Location = New System.Drawing.Point(0, 0)
        Me.pnl115TD.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl115TD.Name = "pnl115TD"
        Me.pnl115TD.Size = New System.Drawing.Size(1363, 825)
        Me.pnl115TD.TabIndex = 6
        '
        'sprET
        '
        Me.sprET.About = "3.0.2004.2005"
        Me.sprET.AccessibleDescription = "sprET, Sheet1, Row 0, Column 0, "
        Me.sprET.BackColor = System.Drawing.Color.Transparent
        Me.sprET.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprET.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprET.EditModeReplace = True
        Me.sprET.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprET.Location = New System.Drawing.Point(15, 49)
        Me.sprET.Margin = New System.Windows.Forms.Padding(4)
        Me.sprET.Name = "sprET"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        NamedStyle4.BackColor = System.Drawing.Color.White
        TextCellType20.MaxLength = 60
        NamedStyle4.CellType = TextCellType20
        NamedStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle4.Parent = "DataAreaDefault"
        TextCellType7.MaxLength = 60
        NamedStyle3.CellType = TextCellType7
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.DecimalSeparator = "."
        NumberCellType6.MaximumValue = 999999999999.0R
        NumberCellType6.MinimumValue = 0.0R
        NumberCellType6.Separator = ","
        NamedStyle2.CellType = NumberCellType6
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprET.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle4, NamedStyle3, NamedStyle2})
        Me.sprET.RetainSelectionBlock = False
        Me.sprET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprET.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprET_Sheet1})
        Me.sprET.Size = New System.Drawing.Size(1249, 566)
        Me.sprET.TabIndex = 64
        Me.sprET.TabStripRatio = 0.6
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprET.TextTipAppearance = TipAppearance1
        Me.sprET.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprET.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprET_Sheet1
        '
        Me.sprET_Sheet1.Reset()
        Me.sprET_Sheet1.SheetName = "Sheet1"
        Me.sprET_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprET_Sheet1.ColumnCount = 3
        Me.sprET_Sheet1.RowCount = 15
        Me.sprET_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(0, 0).Value = "Whether books of account were maintained?"
        TextCellType108.Multiline = True
        TextCellType108.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(0, 1).CellType = TextCellType108
        Me.sprET_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(0, 1).Value = "Whether books of account were maintained ?"
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Editable = True
        ComboBoxCellType11.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(0, 2).CellType = ComboBoxCellType11
        TextCellType107.Multiline = True
        TextCellType107.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(1, 0).CellType = TextCellType107
        Me.sprET_Sheet1.Cells.Get(1, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(1, 0).Value = "Whether record of each voluntary contribution (including name, address and PAN of t" &
    "he person who has made such contribution along with the mode of contribution) we" &
    "re maintained?"
        TextCellType106.Multiline = True
        TextCellType106.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(1, 1).CellType = TextCellType106
        Me.sprET_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(1, 1).Value = "Whether record of each voluntary contribution (including name, address and PAN of t" &
    "he person who has made such contribution along with the mode of contribution) we" &
    "re maintained?"
        ComboBoxCellType35.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType35.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(1, 2).CellType = ComboBoxCellType35
        TextCellType202.Multiline = True
        TextCellType202.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(2, 0).CellType = TextCellType202
        Me.sprET_Sheet1.Cells.Get(2, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(2, 0).Value = "Whether record of each person (including name, address and PAN of such person) to whom" &
    " voluntary contribution has been distributed was maintained?"
        TextCellType105.Multiline = True
        TextCellType105.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(2, 1).CellType = TextCellType105
        Me.sprET_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(2, 1).Value = "Whether record of each person (including name, address and PAN of such person) to whom" &
    " voluntary contribution has been distributed was maintained?"
        ComboBoxCellType34.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType34.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(2, 2).CellType = ComboBoxCellType34
        Me.sprET_Sheet1.Cells.Get(3, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(3, 0).Value = "Whether the accounts have been audited?"
        Me.sprET_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(3, 1).Value = "Whether the accounts have been audited?"
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType16.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(3, 2).CellType = ComboBoxCellType16
        Me.sprET_Sheet1.Cells.Get(4, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(4, 0).Value = "If yes, date of audit (DD/MM/YYYY)"
        TextCellType178.Multiline = True
        TextCellType178.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(4, 1).CellType = TextCellType178
        Me.sprET_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(4, 1).Value = "If yes, date of audit (DD/MM/YYYY)"
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 9, 19, 10, 49, 35, 0)
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType1.TimeDefault = New Date(2014, 9, 19, 10, 49, 35, 0)
        DateTimeCellType1.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprET_Sheet1.Cells.Get(4, 2).CellType = DateTimeCellType1
        TextCellType203.MaxLength = 500
        TextCellType203.Multiline = True
        TextCellType203.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(5, 0).CellType = TextCellType203
        Me.sprET_Sheet1.Cells.Get(5, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(5, 0).Value = "Whether the report as per rule 17CA(14) furnished to the Commissioner of Income-tax o" &
    "r Director of Income-tax?"
        TextCellType163.Multiline = True
        TextCellType163.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(5, 1).CellType = TextCellType163
        Me.sprET_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(5, 1).Value = "Whether the report as per rule 17CA(14) furnished to the Commissioner of Income-tax o" &
    "r Director of Income-tax?"
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(5, 2).CellType = ComboBoxCellType4
        Me.sprET_Sheet1.Cells.Get(6, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(6, 0).Value = "Details of voluntary contribution"
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(6, 1).CellType = TextCellType1
        Me.sprET_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(6, 1).Value = "Details of voluntary contribution"
        Me.sprET_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(7, 0).Value = "i"
        Me.sprET_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(7, 1).Value = "Opening balance as on 1st April"
        Me.sprET_Sheet1.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprET_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(8, 0).Value = "ii"
        Me.sprET_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(8, 1).Value = "Voluntary contribution received during the year"
        Me.sprET_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprET_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 0).Value = "iii"
        Me.sprET_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 1).Value = "Total (i + ii)"
        Me.sprET_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Cells.Get(9, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprET_Sheet1.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprET_Sheet1.Cells.Get(9, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 2).Value = 0.0R
        Me.sprET_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(10, 0).Value = "iv"
        Me.sprET_Sheet1.Cells.Get(10, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(10, 1).Value = "Amount distributed to Political parties"
        Me.sprET_Sheet1.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprET_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(11, 0).Value = "v"
        Me.sprET_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(11, 1).Value = "Amount spent on managing the affairs of the Trust"
        Me.sprET_Sheet1.Cells.Get(11, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprET_Sheet1.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 0).Value = "vi"
        Me.sprET_Sheet1.Cells.Get(12, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 1).Value = "Total (iv + v)"
        Me.sprET_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Cells.Get(12, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprET_Sheet1.Cells.Get(12, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprET_Sheet1.Cells.Get(12, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 2).Value = 0.0R
        Me.sprET_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(13, 0).Value = "vii"
        Me.sprET_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprET_Sheet1.Cells.Get(13, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(13, 1).Value = "Total amount elgible for exemption under section 13B"
        Me.sprET_Sheet1.Cells.Get(13, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprET_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(14, 0).Value = "viii"
        Me.sprET_Sheet1.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprET_Sheet1.Cells.Get(14, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(14, 1).Value = "Closing balance as on 31st March (iii – vi)"
        Me.sprET_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Cells.Get(14, 2).Formula = "IF(R[-5]C-R[-2]C>0,R[-5]C-R[-2]C,0)"
        Me.sprET_Sheet1.Cells.Get(14, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprET_Sheet1.Cells.Get(14, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(14, 2).Value = 0.0R
        CType(Me.sprET_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprET_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprET_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        Me.sprET_Sheet1.ColumnHeader.Visible = False
        CType(Me.sprET_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprET_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Columns.Get(0).Locked = True
        Me.sprET_Sheet1.Columns.Get(0).Width = 42.0!
        Me.sprET_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Columns.Get(1).Locked = True
        Me.sprET_Sheet1.Columns.Get(1).Width = 644.0!
        Me.sprET_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprET_Sheet1.Columns.Get(2).Width = 168.0!
        Me.sprET_Sheet1.DefaultStyleName = "Text407"
        Me.sprET_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        CType(Me.sprET_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprET_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprET_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprET_Sheet1.Rows.Get(0).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(1).Height = 46.0!
        Me.sprET_Sheet1.Rows.Get(2).Height = 43.0!
        Me.sprET_Sheet1.Rows.Get(3).Height = 30.0!
        Me.sprET_Sheet1.Rows.Get(4).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(5).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Rows.Get(6).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(6).Locked = True
        Me.sprET_Sheet1.Rows.Get(7).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(8).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(9).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(10).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(11).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(12).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(13).Height = 31.0!
        Me.sprET_Sheet1.Rows.Get(14).Height = 31.0!
        Me.sprET_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprET_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(12, 27)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(223, 17)
        Me.Label63.TabIndex = 65
        Me.Label63.Text = "Schedule ET - Electoral Trust"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
    End Sub
End Class
