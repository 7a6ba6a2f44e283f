Partial Class frmSalary
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType7 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType8 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType9 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType10 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Me.grbForm16 = New System.Windows.Forms.GroupBox
        Me.grbAllow10 = New System.Windows.Forms.GroupBox
        Me.btnAllow10 = New System.Windows.Forms.Button
        Me.sprAllow10 = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.sprAllow10_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.sprSalaryForm16 = New FarPoint.Win.Spread.FpSpread
        Me.sprSalaryForm16_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtTotalForm16 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.grbSalaryDetails = New System.Windows.Forms.GroupBox
        Me.sprSalaryDetails = New FarPoint.Win.Spread.FpSpread
        Me.sprSalaryDetails_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnPerk = New System.Windows.Forms.Button
        Me.btnPerquisite = New System.Windows.Forms.Button
        Me.btnDeferred = New System.Windows.Forms.Button
        Me.btnCompensation = New System.Windows.Forms.Button
        Me.btnBasic = New System.Windows.Forms.Button
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.pnlArrears = New System.Windows.Forms.Panel
        Me.txtexgrecia = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtSuperEmployerContribution = New System.Windows.Forms.TextBox
        Me.txtSuperEmployeeContribution = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.lblDeffered = New System.Windows.Forms.Label
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.chkProfitInLieuOfSalary = New System.Windows.Forms.CheckBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtProfitInLieuOfSalary = New System.Windows.Forms.TextBox
        Me.txtProfitInLieuOfSalaryAmt = New System.Windows.Forms.TextBox
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.txtVRSLastSalary = New System.Windows.Forms.TextBox
        Me.txtVRSAge = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtVRSBalMonOfSrv = New System.Windows.Forms.TextBox
        Me.txtVRSCompletedYrsOfSrv = New System.Windows.Forms.TextBox
        Me.chkVRS = New System.Windows.Forms.CheckBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtVRSAmt = New System.Windows.Forms.TextBox
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.txtPeriodServiceY = New System.Windows.Forms.TextBox
        Me.rdoGratuityOtherEmp = New System.Windows.Forms.RadioButton
        Me.chkGratuity = New System.Windows.Forms.CheckBox
        Me.txtPeriodServiceM = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtGratuityRec = New System.Windows.Forms.TextBox
        Me.rdoGratuityGovt = New System.Windows.Forms.RadioButton
        Me.txtSalDrawnBefore = New System.Windows.Forms.TextBox
        Me.rdoGratuityGA1972 = New System.Windows.Forms.RadioButton
        Me.grbLeave = New System.Windows.Forms.GroupBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.chkLeaveSalEncash = New System.Windows.Forms.CheckBox
        Me.txtLeaveAvailed = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtServiceRend = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtLeaveDaysPerYear = New System.Windows.Forms.TextBox
        Me.lblLeaveDaysPerYear = New System.Windows.Forms.Label
        Me.txtSalFor10MBefRet1 = New System.Windows.Forms.TextBox
        Me.lblNonGovt = New System.Windows.Forms.Label
        Me.rdoLeaveSalGovt = New System.Windows.Forms.RadioButton
        Me.txtRetireLeaveSal = New System.Windows.Forms.TextBox
        Me.rdoLeaveSalNonGovt = New System.Windows.Forms.RadioButton
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.chkAssetPerk = New System.Windows.Forms.CheckBox
        Me.sprAssetPerk = New FarPoint.Win.Spread.FpSpread
        Me.sprAssetPerk_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlCompensation = New System.Windows.Forms.Panel
        Me.chkCompensation = New System.Windows.Forms.CheckBox
        Me.sprCompensation = New FarPoint.Win.Spread.FpSpread
        Me.sprCompensation_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnLoadPYTaxableIncome = New System.Windows.Forms.Button
        Me.picNew = New System.Windows.Forms.PictureBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.picForm16 = New System.Windows.Forms.PictureBox
        Me.pnlAllowance = New System.Windows.Forms.Panel
        Me.grbPension = New System.Windows.Forms.GroupBox
        Me.txtPenCommutedGovt = New System.Windows.Forms.TextBox
        Me.chkGovt = New System.Windows.Forms.CheckBox
        Me.txtPenCommutedNGovtExempt = New System.Windows.Forms.TextBox
        Me.txtPenGratuityExempt = New System.Windows.Forms.TextBox
        Me.txtPenExempt = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtPenCommutedNGovt = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPenTotal = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPenGratuity = New System.Windows.Forms.TextBox
        Me.txtPenUncommuted = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.grbNonTaxableSal = New System.Windows.Forms.GroupBox
        Me.txtNonTaxableSalary = New System.Windows.Forms.TextBox
        Me.txtNonTaxableSalaryDesc = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtMonthlyTotal = New System.Windows.Forms.TextBox
        Me.txtTotalExempt = New System.Windows.Forms.TextBox
        Me.txtBasic = New System.Windows.Forms.TextBox
        Me.txtProfTax = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtTotalSalary = New System.Windows.Forms.TextBox
        Me.lblBasic = New System.Windows.Forms.Label
        Me.grbHRA = New System.Windows.Forms.GroupBox
        Me.sprHRA = New FarPoint.Win.Spread.FpSpread
        Me.sprHRA_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.sprAllowance = New FarPoint.Win.Spread.FpSpread
        Me.sprAllowance_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbEmployer = New System.Windows.Forms.GroupBox
        Me.txtTAN = New System.Windows.Forms.MaskedTextBox
        Me.txtPAN = New System.Windows.Forms.MaskedTextBox
        Me.txtEmployerName = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPIN = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTown = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grbArrears = New System.Windows.Forms.GroupBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.txtAllArrears = New System.Windows.Forms.TextBox
        Me.txtArrearsDiff = New System.Windows.Forms.TextBox
        Me.chkArrears = New System.Windows.Forms.CheckBox
        Me.txtTotalArr80C = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtTotArrears = New System.Windows.Forms.TextBox
        Me.sprArrears = New FarPoint.Win.Spread.FpSpread
        Me.sprArrears_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlOtherPerk = New System.Windows.Forms.Panel
        Me.grbEquityShares = New System.Windows.Forms.GroupBox
        Me.txtTotalPerk = New System.Windows.Forms.TextBox
        Me.btnSaveEquityShares = New System.Windows.Forms.Button
        Me.sprEquityShares = New FarPoint.Win.Spread.FpSpread
        Me.sprEquityShares_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.chkFreeEdu = New System.Windows.Forms.CheckBox
        Me.chkGas = New System.Windows.Forms.CheckBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.txtGiftPerkAmt = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.chkGiftPerk = New System.Windows.Forms.CheckBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.sprAssetUsePerk = New FarPoint.Win.Spread.FpSpread
        Me.sprAssetUsePerk_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.chkAssetUsePerk = New System.Windows.Forms.CheckBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtOtherPerkAmt = New System.Windows.Forms.TextBox
        Me.txtOtherPerkName = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.btnEquityShares = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.chkOtherPerk2 = New System.Windows.Forms.CheckBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.txtApprovedHospital = New System.Windows.Forms.TextBox
        Me.txtOtherHospital = New System.Windows.Forms.TextBox
        Me.txtEmployerHospital = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtMedInsu = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.chkMedicalFacilities = New System.Windows.Forms.CheckBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.txtServantSalEmployee = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtServantSalEmployer = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.chkServants = New System.Windows.Forms.CheckBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.txtEduCostByEmployee = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtEduCost2 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtEduCost1 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txtGasAmtByEmployee = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtGasMfgCost = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtGasAmountPaid = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.pnlPerk = New System.Windows.Forms.Panel
        Me.Label60 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtFurnitureCost = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtFurnitureHire = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.rdoFurnished = New System.Windows.Forms.RadioButton
        Me.rdoUnfurnished = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rdooptAccoEmpRemoteArea = New System.Windows.Forms.RadioButton
        Me.rdoAccoOther = New System.Windows.Forms.RadioButton
        Me.rdoAccoGovtEmp = New System.Windows.Forms.RadioButton
        Me.chkAccomodation = New System.Windows.Forms.CheckBox
        Me.cboPopulation = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtRentChargedbyEyer = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtRentFreeAccoM = New System.Windows.Forms.TextBox
        Me.txtRentGovt = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rdoAccoInHotel = New System.Windows.Forms.RadioButton
        Me.rdoAccoHired = New System.Windows.Forms.RadioButton
        Me.rdoAccoOwned = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkDriverProvided = New System.Windows.Forms.CheckBox
        Me.rdoMotorCycle = New System.Windows.Forms.RadioButton
        Me.rdoMotorCar = New System.Windows.Forms.RadioButton
        Me.txtActualMotorExp = New System.Windows.Forms.TextBox
        Me.txtDepreciationOnCar = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtCarForMonths = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.rdoPrivatePourpose = New System.Windows.Forms.RadioButton
        Me.rdoBothPourpose = New System.Windows.Forms.RadioButton
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.rdoAbove16Lit = New System.Windows.Forms.RadioButton
        Me.rdoBelow16Lit = New System.Windows.Forms.RadioButton
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.rdoMaintEmployee = New System.Windows.Forms.RadioButton
        Me.rdoMaintEmployer = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rdoOwnEmployee = New System.Windows.Forms.RadioButton
        Me.rdoOwnEmployer = New System.Windows.Forms.RadioButton
        Me.chkMotorCar = New System.Windows.Forms.CheckBox
        Me.btnArrears = New System.Windows.Forms.Button
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.picFillfrom24Q = New System.Windows.Forms.PictureBox
        Me.picMaster = New System.Windows.Forms.PictureBox
        Me.picPreviousData = New System.Windows.Forms.PictureBox
        Me.cboNoOfEmployer = New System.Windows.Forms.ComboBox
        Me.lblEmployer = New System.Windows.Forms.Label
        Me.chkSalFromForm16 = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.grbCrtl = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.btnSalary = New System.Windows.Forms.Button
        Me.btnHP = New System.Windows.Forms.Button
        Me.btnBusiness = New System.Windows.Forms.Button
        Me.btnCG = New System.Windows.Forms.Button
        Me.btnTaxDetails = New System.Windows.Forms.Button
        Me.btnDeduction = New System.Windows.Forms.Button
        Me.btnOS = New System.Windows.Forms.Button
        Me.txtNewTaxRegime = New System.Windows.Forms.TextBox
        Me.lblNewTaxRegime = New System.Windows.Forms.Label
        Me.chkStandardDed = New System.Windows.Forms.CheckBox
        Me.picNext = New System.Windows.Forms.PictureBox
        Me.txtStandardDed = New System.Windows.Forms.TextBox
        Me.TStButom = New System.Windows.Forms.ToolStrip
        Me.TsbTDS = New System.Windows.Forms.ToolStripButton
        Me.TsbComputation = New System.Windows.Forms.ToolStripButton
        Me.TsbReturn = New System.Windows.Forms.ToolStripButton
        Me.TsbBack = New System.Windows.Forms.ToolStripButton
        Me.TsbNext = New System.Windows.Forms.ToolStripButton
        Me.TsbHome = New System.Windows.Forms.ToolStripButton
        Me.btnCompute = New System.Windows.Forms.Button
        Me.txtSalIncome = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grbForm16.SuspendLayout()
        Me.grbAllow10.SuspendLayout()
        CType(Me.sprAllow10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprAllow10_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSalaryForm16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSalaryForm16_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSalaryDetails.SuspendLayout()
        CType(Me.sprSalaryDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSalaryDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.pnlArrears.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.grbLeave.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.sprAssetPerk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssetPerk_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCompensation.SuspendLayout()
        CType(Me.sprCompensation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCompensation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picForm16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAllowance.SuspendLayout()
        Me.grbPension.SuspendLayout()
        Me.grbNonTaxableSal.SuspendLayout()
        Me.grbHRA.SuspendLayout()
        CType(Me.sprHRA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHRA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAllowance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAllowance_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbEmployer.SuspendLayout()
        Me.grbArrears.SuspendLayout()
        CType(Me.sprArrears, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprArrears_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOtherPerk.SuspendLayout()
        Me.grbEquityShares.SuspendLayout()
        CType(Me.sprEquityShares, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprEquityShares_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.sprAssetUsePerk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssetUsePerk_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.pnlPerk.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.picFillfrom24Q, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.grbCrtl.SuspendLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TStButom.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbForm16
        '
        Me.grbForm16.Controls.Add(Me.grbAllow10)
        Me.grbForm16.Controls.Add(Me.sprSalaryForm16)
        Me.grbForm16.Controls.Add(Me.txtTotalForm16)
        Me.grbForm16.Controls.Add(Me.Label13)
        Me.grbForm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbForm16.Location = New System.Drawing.Point(913, 6)
        Me.grbForm16.Margin = New System.Windows.Forms.Padding(4)
        Me.grbForm16.Name = "grbForm16"
        Me.grbForm16.Padding = New System.Windows.Forms.Padding(4)
        Me.grbForm16.Size = New System.Drawing.Size(413, 203)
        Me.grbForm16.TabIndex = 2
        Me.grbForm16.TabStop = False
        Me.grbForm16.Text = "Input Details from Form 16"
        Me.grbForm16.Visible = False
        '
        'grbAllow10
        '
        Me.grbAllow10.BackColor = System.Drawing.Color.Transparent
        Me.grbAllow10.Controls.Add(Me.btnAllow10)
        Me.grbAllow10.Controls.Add(Me.sprAllow10)
        Me.grbAllow10.Location = New System.Drawing.Point(108, 164)
        Me.grbAllow10.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAllow10.Name = "grbAllow10"
        Me.grbAllow10.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAllow10.Size = New System.Drawing.Size(919, 226)
        Me.grbAllow10.TabIndex = 14
        Me.grbAllow10.TabStop = False
        Me.grbAllow10.Text = "Allowance to extent exempt u/s10"
        Me.grbAllow10.Visible = False
        '
        'btnAllow10
        '
        Me.btnAllow10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAllow10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllow10.Location = New System.Drawing.Point(292, 182)
        Me.btnAllow10.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAllow10.Name = "btnAllow10"
        Me.btnAllow10.Size = New System.Drawing.Size(100, 31)
        Me.btnAllow10.TabIndex = 14
        Me.btnAllow10.Text = "&OK"
        Me.btnAllow10.UseVisualStyleBackColor = True
        '
        'sprAllow10
        '
        Me.sprAllow10.About = "3.0.2004.2005"
        Me.sprAllow10.AccessibleDescription = "sprAllow10, Sheet1, Row 0, Column 0, "
        Me.sprAllow10.BackColor = System.Drawing.Color.Transparent
        Me.sprAllow10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAllow10.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprAllow10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAllow10.EditModeReplace = True
        Me.sprAllow10.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprAllow10.Location = New System.Drawing.Point(63, 25)
        Me.sprAllow10.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAllow10.Name = "sprAllow10"
        Me.sprAllow10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAllow10.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAllow10_Sheet1})
        Me.sprAllow10.Size = New System.Drawing.Size(690, 155)
        Me.sprAllow10.TabIndex = 13
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAllow10.TextTipAppearance = TipAppearance1
        Me.sprAllow10.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprAllow10.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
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
        'sprAllow10_Sheet1
        '
        Me.sprAllow10_Sheet1.Reset()
        Me.sprAllow10_Sheet1.SheetName = "Sheet1"
        Me.sprAllow10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAllow10_Sheet1.ColumnCount = 2
        Me.sprAllow10_Sheet1.RowCount = 4
        Me.sprAllow10_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprAllow10_Sheet1.Cells.Get(1, 0).Value = ""
        Me.sprAllow10_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature"
        Me.sprAllow10_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprAllow10_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAllow10_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Editable = True
        ComboBoxCellType11.Items = New String() {"Sec 10(5)-Leave Travel allowance", "Sec 10(6)-Remuneration received as an official, by whatever name called, of an em" & _
                    "bassy, high commission etc", "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the G" & _
                    "overnment to a citizen of India for rendering service outside India", "Sec 10(10)-Death-cum-retirement gratuity received ", "Sec 10(10A)-Commuted value of pension received", "Sec 10(10AA)-Earned leave encashme" & _
                    "nt", "Sec 10(10B)-Retirement Compensation received", "Sec 10(10C)-Amount received on voluntary retirement or termination of service", "Sec 10(10D)-Sum received under a life insurance policy including bonus", "Sec 10(11)" & _
                    "-Statuory Provident Fund received", "Sec 10(12)-Recognised Provident Fund received", "Sec 10(13)-Approved superannu" & _
                    "ation fund received", "Sec 10(13A)-House Rent Allowance", "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically grant" & _
                    "ed and incurred in performance of duties of office or employment", "Sec 10(14)-Allowances or benefits not in a nature of perquisite specificall" & _
                    "y granted in performance of duties of office or employment", "Sec 10(15)-Income by way of interest, premium on redemption or other payment o" & _
                    "n such securities, bonds, annuity certificates, savings certificates, other certi" & _
                    "ficates", "Sec 10(16)-Scholarships granted to meet the cost of education", "Sec 10(17)-Allownace MP/MLA/MLC", "Sec 10(17A)-Award instituted by Government", "Sec 10(18)-Pension received by winner of  ""Param Vir Chakra"" or ""Maha Vir Chakr" & _
                    "a"" or ""Vir Chakra"" or such other gallantry award", "Sec 10(19)-Family pension received", "Sec DMDP-Defense Medical Disability Pension", "Income claimed for relief from tax" & _
                    "ation u/s 89A", "Other Allowances"}
        ComboBoxCellType11.ListWidth = 0
        ComboBoxCellType11.MaxDrop = 20
        ComboBoxCellType11.MaxLength = 1000
        Me.sprAllow10_Sheet1.Columns.Get(0).CellType = ComboBoxCellType11
        Me.sprAllow10_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAllow10_Sheet1.Columns.Get(0).Label = "Nature"
        Me.sprAllow10_Sheet1.Columns.Get(0).Width = 330.0!
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 9.9999999999999E+13
        NumberCellType34.MinimumValue = -9.9999999999999E+13
        NumberCellType34.ShowSeparator = True
        Me.sprAllow10_Sheet1.Columns.Get(1).CellType = NumberCellType34
        Me.sprAllow10_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAllow10_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprAllow10_Sheet1.Columns.Get(1).Width = 108.0!
        Me.sprAllow10_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAllow10_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAllow10_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAllow10_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAllow10_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAllow10_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAllow10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSalaryForm16
        '
        Me.sprSalaryForm16.About = "3.0.2004.2005"
        Me.sprSalaryForm16.AccessibleDescription = "sprSalaryForm16, Sheet1, Row 0, Column 0, "
        Me.sprSalaryForm16.BackColor = System.Drawing.Color.Transparent
        Me.sprSalaryForm16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSalaryForm16.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSalaryForm16.EditModeReplace = True
        Me.sprSalaryForm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSalaryForm16.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprSalaryForm16.Location = New System.Drawing.Point(4, 21)
        Me.sprSalaryForm16.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSalaryForm16.Name = "sprSalaryForm16"
        Me.sprSalaryForm16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSalaryForm16.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSalaryForm16_Sheet1})
        Me.sprSalaryForm16.Size = New System.Drawing.Size(1293, 251)
        Me.sprSalaryForm16.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSalaryForm16.TextTipAppearance = TipAppearance2
        Me.sprSalaryForm16.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprSalaryForm16.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprSalaryForm16_Sheet1
        '
        Me.sprSalaryForm16_Sheet1.Reset()
        Me.sprSalaryForm16_Sheet1.SheetName = "Sheet1"
        Me.sprSalaryForm16_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSalaryForm16_Sheet1.ColumnCount = 18
        Me.sprSalaryForm16_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSalaryForm16_Sheet1.RowCount = 2
        Me.sprSalaryForm16_Sheet1.Cells.Get(0, 13).Value = ""
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Employer Name"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Salary as per provision u/s 17(1)(Including Arrears)"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Value of perq u/s 17(2)"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Profit in lieu of Salary u/s 17(3) "
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Total Gross Salary (A+B+C+O+Q+R)"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Allowance Exempt u/s 10"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Exemption u/s 10"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Entertainment Allowance u/s 16(ii)"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Professional Tax u/s 16(iii)"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 12).RowSpan = 2
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Income Chargeable under Salary (D - E - F - G)"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 13).RowSpan = 2
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Nature of Employment"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 13).VerticalAlignment = CType(0, FarPoint.Win.Spread.CellVerticalAlignment)
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Retirement benefit in a notified country u/s 89A "
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Retirement benefit in a other than notified country u/s 89A"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Income Taxable during the previous year on which relief u/s 89A was claimed in a" & _
            "ny earlier previous year"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "A"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "  "
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "B"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "  "
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "C"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "  "
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "D"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "E"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "  "
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "F"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "G"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = " "
        Me.sprSalaryForm16_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSalaryForm16_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Rows.Get(0).Height = 66.0!
        Me.sprSalaryForm16_Sheet1.ColumnHeader.Rows.Get(1).Height = 16.0!
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType12.Items = New String() {"Others (Specify)"}
        Me.sprSalaryForm16_Sheet1.Columns.Get(0).CellType = ComboBoxCellType12
        Me.sprSalaryForm16_Sheet1.Columns.Get(0).Width = 196.0!
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 9.9999999999999E+13
        NumberCellType35.MinimumValue = -9.9999999999999E+13
        NumberCellType35.ShowSeparator = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(1).CellType = NumberCellType35
        Me.sprSalaryForm16_Sheet1.Columns.Get(1).Label = "A"
        Me.sprSalaryForm16_Sheet1.Columns.Get(1).Width = 99.0!
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.Text = "....."
        Me.sprSalaryForm16_Sheet1.Columns.Get(2).CellType = ButtonCellType6
        Me.sprSalaryForm16_Sheet1.Columns.Get(2).Label = "  "
        Me.sprSalaryForm16_Sheet1.Columns.Get(2).Width = 34.0!
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 9.9999999999999E+13
        NumberCellType36.MinimumValue = -9.9999999999999E+13
        NumberCellType36.ShowSeparator = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(3).CellType = NumberCellType36
        Me.sprSalaryForm16_Sheet1.Columns.Get(3).Label = "B"
        Me.sprSalaryForm16_Sheet1.Columns.Get(3).Width = 88.0!
        ButtonCellType7.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType7.Text = "....."
        Me.sprSalaryForm16_Sheet1.Columns.Get(4).CellType = ButtonCellType7
        Me.sprSalaryForm16_Sheet1.Columns.Get(4).Label = "  "
        Me.sprSalaryForm16_Sheet1.Columns.Get(4).Width = 34.0!
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 9.9999999999999E+13
        NumberCellType37.MinimumValue = -9.9999999999999E+13
        NumberCellType37.ShowSeparator = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(5).CellType = NumberCellType37
        Me.sprSalaryForm16_Sheet1.Columns.Get(5).Label = "C"
        Me.sprSalaryForm16_Sheet1.Columns.Get(5).Width = 84.0!
        ButtonCellType8.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType8.Text = "....."
        Me.sprSalaryForm16_Sheet1.Columns.Get(6).CellType = ButtonCellType8
        Me.sprSalaryForm16_Sheet1.Columns.Get(6).Label = "  "
        Me.sprSalaryForm16_Sheet1.Columns.Get(6).Width = 34.0!
        Me.sprSalaryForm16_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Transparent
        NumberCellType38.DecimalPlaces = 0
        NumberCellType38.MaximumValue = 999999999999.0R
        NumberCellType38.ShowSeparator = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(7).CellType = NumberCellType38
        Me.sprSalaryForm16_Sheet1.Columns.Get(7).Label = "D"
        Me.sprSalaryForm16_Sheet1.Columns.Get(7).Width = 77.0!
        Me.sprSalaryForm16_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Transparent
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.MaximumValue = 999999999999.0R
        NumberCellType39.ShowSeparator = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(8).CellType = NumberCellType39
        Me.sprSalaryForm16_Sheet1.Columns.Get(8).Label = "E"
        Me.sprSalaryForm16_Sheet1.Columns.Get(8).Locked = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(8).Width = 69.0!
        ButtonCellType9.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType9.Text = "...."
        Me.sprSalaryForm16_Sheet1.Columns.Get(9).CellType = ButtonCellType9
        Me.sprSalaryForm16_Sheet1.Columns.Get(9).Label = "  "
        Me.sprSalaryForm16_Sheet1.Columns.Get(9).Width = 68.0!
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.MaximumValue = 9.9999999999999E+13
        NumberCellType40.MinimumValue = -9.9999999999999E+13
        NumberCellType40.ShowSeparator = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(10).CellType = NumberCellType40
        Me.sprSalaryForm16_Sheet1.Columns.Get(10).Label = "F"
        Me.sprSalaryForm16_Sheet1.Columns.Get(10).Width = 88.0!
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.MaximumValue = 10000000
        NumberCellType41.MinimumValue = -10000000
        NumberCellType41.ShowSeparator = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(11).CellType = NumberCellType41
        Me.sprSalaryForm16_Sheet1.Columns.Get(11).Label = "G"
        Me.sprSalaryForm16_Sheet1.Columns.Get(11).Width = 81.0!
        Me.sprSalaryForm16_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.Transparent
        NumberCellType42.DecimalPlaces = 0
        NumberCellType42.MaximumValue = 9.9999999999999E+13
        NumberCellType42.MinimumValue = -9.9999999999999E+13
        NumberCellType42.ShowSeparator = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(12).CellType = NumberCellType42
        Me.sprSalaryForm16_Sheet1.Columns.Get(12).Width = 105.0!
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType14.Editable = True
        ComboBoxCellType14.Items = New String() {"Government", "PSU", "Pensioners", "Others"}
        ComboBoxCellType14.ListWidth = 0
        Me.sprSalaryForm16_Sheet1.Columns.Get(13).CellType = ComboBoxCellType14
        Me.sprSalaryForm16_Sheet1.Columns.Get(13).Width = 85.0!
        NumberCellType43.DecimalPlaces = 0
        NumberCellType43.MaximumValue = 9.9999999999999E+13
        NumberCellType43.MinimumValue = 0
        Me.sprSalaryForm16_Sheet1.Columns.Get(14).CellType = NumberCellType43
        Me.sprSalaryForm16_Sheet1.Columns.Get(14).Locked = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(14).Width = 113.0!
        ButtonCellType10.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType10.Text = "....."
        Me.sprSalaryForm16_Sheet1.Columns.Get(15).CellType = ButtonCellType10
        Me.sprSalaryForm16_Sheet1.Columns.Get(15).Label = " "
        Me.sprSalaryForm16_Sheet1.Columns.Get(15).Width = 43.0!
        NumberCellType44.DecimalPlaces = 0
        NumberCellType44.MaximumValue = 9.9999999999999E+13
        NumberCellType44.MinimumValue = 0
        Me.sprSalaryForm16_Sheet1.Columns.Get(16).CellType = NumberCellType44
        Me.sprSalaryForm16_Sheet1.Columns.Get(16).Width = 119.0!
        NumberCellType45.DecimalPlaces = 0
        NumberCellType45.MaximumValue = 9.9999999999999E+13
        NumberCellType45.MinimumValue = 0
        NumberCellType45.ShowSeparator = True
        Me.sprSalaryForm16_Sheet1.Columns.Get(17).CellType = NumberCellType45
        Me.sprSalaryForm16_Sheet1.Columns.Get(17).Width = 143.0!
        Me.sprSalaryForm16_Sheet1.FrozenColumnCount = 1
        Me.sprSalaryForm16_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSalaryForm16_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSalaryForm16_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSalaryForm16_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSalaryForm16_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSalaryForm16_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSalaryForm16_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprSalaryForm16.SetViewportLeftColumn(0, 0, 1)
        Me.sprSalaryForm16.SetActiveViewport(0, 0, -1)
        '
        'txtTotalForm16
        '
        Me.txtTotalForm16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalForm16.Location = New System.Drawing.Point(1123, 279)
        Me.txtTotalForm16.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalForm16.Name = "txtTotalForm16"
        Me.txtTotalForm16.ReadOnly = True
        Me.txtTotalForm16.Size = New System.Drawing.Size(131, 24)
        Me.txtTotalForm16.TabIndex = 12
        Me.txtTotalForm16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1061, 282)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 20)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Total "
        '
        'grbSalaryDetails
        '
        Me.grbSalaryDetails.BackColor = System.Drawing.Color.Transparent
        Me.grbSalaryDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbSalaryDetails.Controls.Add(Me.sprSalaryDetails)
        Me.grbSalaryDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grbSalaryDetails.Location = New System.Drawing.Point(13, 32)
        Me.grbSalaryDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.grbSalaryDetails.Name = "grbSalaryDetails"
        Me.grbSalaryDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grbSalaryDetails.Size = New System.Drawing.Size(1333, 248)
        Me.grbSalaryDetails.TabIndex = 1
        Me.grbSalaryDetails.TabStop = False
        Me.grbSalaryDetails.Text = "Salary and Allowances Details"
        Me.grbSalaryDetails.Visible = False
        '
        'sprSalaryDetails
        '
        Me.sprSalaryDetails.About = "3.0.2004.2005"
        Me.sprSalaryDetails.AccessibleDescription = "sprSalaryDetails, Sheet1, Row 0, Column 0, Employer Name"
        Me.sprSalaryDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprSalaryDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.sprSalaryDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSalaryDetails.HorizontalScrollBarPolicy = CType(2, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprSalaryDetails.Location = New System.Drawing.Point(4, 21)
        Me.sprSalaryDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSalaryDetails.Name = "sprSalaryDetails"
        Me.sprSalaryDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSalaryDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSalaryDetails_Sheet1})
        Me.sprSalaryDetails.Size = New System.Drawing.Size(1325, 223)
        Me.sprSalaryDetails.TabIndex = 0
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSalaryDetails.TextTipAppearance = TipAppearance3
        Me.sprSalaryDetails.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        '
        'sprSalaryDetails_Sheet1
        '
        Me.sprSalaryDetails_Sheet1.Reset()
        Me.sprSalaryDetails_Sheet1.SheetName = "Sheet1"
        Me.sprSalaryDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSalaryDetails_Sheet1.ColumnCount = 6
        Me.sprSalaryDetails_Sheet1.RowCount = 9
        Me.sprSalaryDetails_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprSalaryDetails_Sheet1.Cells.Get(0, 0).CellType = TextCellType5
        Me.sprSalaryDetails_Sheet1.Cells.Get(0, 0).Value = "Employer Name"
        Me.sprSalaryDetails_Sheet1.Cells.Get(1, 0).CellType = TextCellType6
        Me.sprSalaryDetails_Sheet1.Cells.Get(1, 0).Value = "Basic & Allowances"
        Me.sprSalaryDetails_Sheet1.Cells.Get(2, 0).CellType = TextCellType7
        Me.sprSalaryDetails_Sheet1.Cells.Get(2, 0).Value = "Perquisite"
        Me.sprSalaryDetails_Sheet1.Cells.Get(3, 0).CellType = TextCellType8
        Me.sprSalaryDetails_Sheet1.Cells.Get(3, 0).Value = "Allowances Exempt"
        Me.sprSalaryDetails_Sheet1.Cells.Get(4, 0).CellType = TextCellType9
        Me.sprSalaryDetails_Sheet1.Cells.Get(4, 0).Value = "Prof. Tax"
        Me.sprSalaryDetails_Sheet1.Cells.Get(5, 0).CellType = TextCellType10
        Me.sprSalaryDetails_Sheet1.Cells.Get(5, 0).Value = "Ent. Allowances"
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 0).Value = "Total Taxable Salary"
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 1).Formula = "R[-5]C+R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 1).Value = 0.0R
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 2).Formula = "R[-5]C+R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 2).Value = 0.0R
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 3).Formula = "R[-5]C+R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 3).Value = 0.0R
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 4).Formula = "R[-5]C+R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 4).Value = 0.0R
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 5).Formula = "R[-5]C+R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprSalaryDetails_Sheet1.Cells.Get(6, 5).Value = 0.0R
        Me.sprSalaryDetails_Sheet1.Cells.Get(7, 0).CellType = TextCellType11
        Me.sprSalaryDetails_Sheet1.Cells.Get(7, 0).Value = "Rebate / Relief"
        Me.sprSalaryDetails_Sheet1.Cells.Get(8, 0).Value = "Employer Type"
        Me.sprSalaryDetails_Sheet1.ColumnHeader.AutoText = CType(1, FarPoint.Win.Spread.HeaderAutoText)
        Me.sprSalaryDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "  "
        Me.sprSalaryDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSalaryDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSalaryDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.sprSalaryDetails_Sheet1.ColumnHeader.Visible = False
        Me.sprSalaryDetails_Sheet1.Columns.Default.Width = 250.0!
        Me.sprSalaryDetails_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprSalaryDetails_Sheet1.Columns.Get(0).CellType = TextCellType12
        Me.sprSalaryDetails_Sheet1.Columns.Get(0).Label = "  "
        Me.sprSalaryDetails_Sheet1.Columns.Get(0).Width = 142.0!
        Me.sprSalaryDetails_Sheet1.Columns.Get(1).Width = 230.0!
        Me.sprSalaryDetails_Sheet1.Columns.Get(2).Width = 230.0!
        Me.sprSalaryDetails_Sheet1.Columns.Get(3).Width = 230.0!
        Me.sprSalaryDetails_Sheet1.FrozenColumnCount = 1
        Me.sprSalaryDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSalaryDetails_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Transparent)
        Me.sprSalaryDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSalaryDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSalaryDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSalaryDetails_Sheet1.RowHeader.Visible = False
        Me.sprSalaryDetails_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.White
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.Items = New String() {"(Others Specify)"}
        ComboBoxCellType15.ListWidth = 200
        ComboBoxCellType15.MaxDrop = 15
        ComboBoxCellType15.MaxLength = 6000
        Me.sprSalaryDetails_Sheet1.Rows.Get(0).CellType = ComboBoxCellType15
        Me.sprSalaryDetails_Sheet1.Rows.Get(1).BackColor = System.Drawing.Color.Transparent
        NumberCellType46.DecimalPlaces = 0
        NumberCellType46.MaximumValue = 9.9999999999999E+13
        NumberCellType46.MinimumValue = -9.9999999999999E+13
        Me.sprSalaryDetails_Sheet1.Rows.Get(1).CellType = NumberCellType46
        Me.sprSalaryDetails_Sheet1.Rows.Get(1).Locked = True
        Me.sprSalaryDetails_Sheet1.Rows.Get(2).BackColor = System.Drawing.Color.Transparent
        NumberCellType47.DecimalPlaces = 0
        NumberCellType47.MaximumValue = 9.9999999999999E+13
        NumberCellType47.MinimumValue = -9.9999999999999E+13
        Me.sprSalaryDetails_Sheet1.Rows.Get(2).CellType = NumberCellType47
        Me.sprSalaryDetails_Sheet1.Rows.Get(2).Locked = True
        Me.sprSalaryDetails_Sheet1.Rows.Get(3).BackColor = System.Drawing.Color.Transparent
        NumberCellType48.DecimalPlaces = 0
        NumberCellType48.MaximumValue = 9.9999999999999E+13
        NumberCellType48.MinimumValue = -9.9999999999999E+13
        Me.sprSalaryDetails_Sheet1.Rows.Get(3).CellType = NumberCellType48
        Me.sprSalaryDetails_Sheet1.Rows.Get(3).Locked = True
        Me.sprSalaryDetails_Sheet1.Rows.Get(4).BackColor = System.Drawing.Color.Transparent
        NumberCellType49.DecimalPlaces = 0
        NumberCellType49.MaximumValue = 9.9999999999999E+13
        NumberCellType49.MinimumValue = -9.9999999999999E+13
        Me.sprSalaryDetails_Sheet1.Rows.Get(4).CellType = NumberCellType49
        Me.sprSalaryDetails_Sheet1.Rows.Get(4).Locked = True
        Me.sprSalaryDetails_Sheet1.Rows.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType50.DecimalPlaces = 0
        NumberCellType50.MaximumValue = 9.9999999999999E+13
        NumberCellType50.MinimumValue = -9.9999999999999E+13
        Me.sprSalaryDetails_Sheet1.Rows.Get(5).CellType = NumberCellType50
        Me.sprSalaryDetails_Sheet1.Rows.Get(5).Locked = True
        Me.sprSalaryDetails_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Transparent
        Me.sprSalaryDetails_Sheet1.Rows.Get(6).Locked = True
        Me.sprSalaryDetails_Sheet1.Rows.Get(7).BackColor = System.Drawing.Color.Transparent
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
        Call InitializeComponentPart6()
        Call InitializeComponentPart7()
    End Sub

End Class
