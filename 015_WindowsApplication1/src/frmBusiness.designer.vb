Partial Class frmBusiness
    Inherits System.Windows.Forms.Form

    'REQUIRED BY THE WINDOWS FORM DESIGNER
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grbBusinessMain As System.Windows.Forms.GroupBox
    Friend WithEvents sprBusiness As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBusiness_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnCustomize As System.Windows.Forms.Button
    Friend WithEvents btnMAT As System.Windows.Forms.Button
    Friend WithEvents btnCommonAddLess As System.Windows.Forms.Button
    Friend WithEvents txtIncomeTrust As System.Windows.Forms.TextBox
    Friend WithEvents lblTrust As System.Windows.Forms.Label
    Friend WithEvents grbDDT As System.Windows.Forms.GroupBox
    Friend WithEvents sprDividendTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDividendTax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprDividendDistributionTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDividendDistributionTax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprBusinessSummry As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBusinessSummry_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grbBusinessSummry As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grbDecl As System.Windows.Forms.GroupBox
    Friend WithEvents Label382 As System.Windows.Forms.Label
    Friend WithEvents Label381 As System.Windows.Forms.Label
    Friend WithEvents Label380 As System.Windows.Forms.Label
    Friend WithEvents Label300 As System.Windows.Forms.Label
    Friend WithEvents grb115BA As System.Windows.Forms.GroupBox
    Friend WithEvents lblTurnOverPreYr As System.Windows.Forms.Label
    Friend WithEvents chk115BAB As System.Windows.Forms.CheckBox
    Friend WithEvents chk115BA As System.Windows.Forms.CheckBox
    Friend WithEvents chkTotalTurnOver As System.Windows.Forms.CheckBox
    Friend WithEvents chk115BAA As System.Windows.Forms.CheckBox
    Friend WithEvents lbl115dtls As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTurnOver As System.Windows.Forms.Label
    Friend WithEvents lbl115BA As System.Windows.Forms.Label
    Friend WithEvents grbPartnerDetails As System.Windows.Forms.GroupBox
    Friend WithEvents picVeriPAN As System.Windows.Forms.PictureBox
    Friend WithEvents chkRetiredPartner As System.Windows.Forms.CheckBox
    Friend WithEvents txtSalaryPaid As System.Windows.Forms.TextBox
    Friend WithEvents btnDeletePartner As System.Windows.Forms.Button
    Friend WithEvents cboCreateTable As System.Windows.Forms.ComboBox
    Friend WithEvents btnCreateTable As System.Windows.Forms.Button
    Friend WithEvents btnClosePartner As System.Windows.Forms.Button
    Friend WithEvents btnSavePartner As System.Windows.Forms.Button
    Friend WithEvents sprPartnersDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPartnersDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtCapitalBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtSalaryAllowable As System.Windows.Forms.TextBox
    Friend WithEvents txtSalaryRatio As System.Windows.Forms.TextBox
    Friend WithEvents txtProfit As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProfitRatio As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoCalcPartnerDetail As System.Windows.Forms.CheckBox
    Friend WithEvents btnFullScreen As System.Windows.Forms.Button
    Friend WithEvents grbFirmSalInt As System.Windows.Forms.GroupBox
    Friend WithEvents lblPartnerMsg As System.Windows.Forms.Label
    Friend WithEvents sprFirmSalInt As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprFirmSalInt_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSetoff As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetoff_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grbShareHolders As System.Windows.Forms.GroupBox
    Friend WithEvents sprBeneficialOwnersDetail As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBeneficialOwnersDetail_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grbCrtl As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnSalary As System.Windows.Forms.Button
    Friend WithEvents btnHP As System.Windows.Forms.Button
    Friend WithEvents btnBusiness As System.Windows.Forms.Button
    Friend WithEvents btnCG As System.Windows.Forms.Button
    Friend WithEvents btnTaxDetails As System.Windows.Forms.Button
    Friend WithEvents btnDeduction As System.Windows.Forms.Button
    Friend WithEvents btnOS As System.Windows.Forms.Button
    Friend WithEvents lblNewTaxRegime As System.Windows.Forms.Label
    Friend WithEvents txtNewTaxRegime As System.Windows.Forms.TextBox
    Friend WithEvents btnSettOff As System.Windows.Forms.Button
    Friend WithEvents picNext As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSpecifiedProfit As System.Windows.Forms.TextBox
    Friend WithEvents TStButom As System.Windows.Forms.ToolStrip
    Friend WithEvents TsbTDS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbComputation As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbHome As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSpeculationProfit As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtBussIncome As System.Windows.Forms.TextBox
    Friend WithEvents grbKeyPerson As System.Windows.Forms.GroupBox
    Friend WithEvents sprCompanyManagementDetail As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCompanyManagementDetail_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnAOPBOI As System.Windows.Forms.Button
    Friend WithEvents chkLoadSec As CheckBox
    Friend WithEvents chkIsIncludeInPL As CheckBox
    Friend WithEvents cboSection115BAnoAY As ComboBox
    Friend WithEvents cbo115BA As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label461 As Label
    Friend WithEvents mskSection115CurrAYDate As MaskedTextBox
    Friend WithEvents txtSection115CurrAYRecNo As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents btnGST As Button
    Friend WithEvents ChkEditBookProfit As CheckBox
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents btnSh As Button
    Friend WithEvents cboAgregateExp As ComboBox
    Friend WithEvents cboAgregateReceive As ComboBox
    Friend WithEvents cboExceed1Crore As ComboBox
    Friend WithEvents cboDeemedSecApp As ComboBox
    Friend WithEvents FormChangedComponent1 As FormChangedComponent
    Friend WithEvents LinkRecalBF As LinkLabel
    Friend WithEvents chkFirmMultiBuss As CheckBox
    Friend WithEvents picFin As PictureBox
    Friend WithEvents picPreviousData As PictureBox
    Friend WithEvents btnFinancialDesktop As Button
    Friend WithEvents btnOtherInfo As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents btnBussMaster As Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBusiness))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim Picture1 As FarPoint.Win.Picture = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, CType(2, FarPoint.Win.HorizontalAlignment), CType(0, FarPoint.Win.VerticalAlignment))
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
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
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim PercentCellType1 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim PercentCellType2 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Me.grbBusinessMain = New System.Windows.Forms.GroupBox()
        Me.chkLoadSec = New System.Windows.Forms.CheckBox()
        Me.chkIsIncludeInPL = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.btnGST = New System.Windows.Forms.Button()
        Me.btnSh = New System.Windows.Forms.Button()
        Me.picFin = New System.Windows.Forms.PictureBox()
        Me.btnBussMaster = New System.Windows.Forms.Button()
        Me.chkFirmMultiBuss = New System.Windows.Forms.CheckBox()
        Me.picPreviousData = New System.Windows.Forms.PictureBox()
        Me.btnFinancialDesktop = New System.Windows.Forms.Button()
        Me.btnOtherInfo = New System.Windows.Forms.Button()
        Me.sprBusiness = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprBusiness_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnCustomize = New System.Windows.Forms.Button()
        Me.btnMAT = New System.Windows.Forms.Button()
        Me.btnCommonAddLess = New System.Windows.Forms.Button()
        Me.txtIncomeTrust = New System.Windows.Forms.TextBox()
        Me.lblTrust = New System.Windows.Forms.Label()
        Me.grbDDT = New System.Windows.Forms.GroupBox()
        Me.sprDividendTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprDividendTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDividendDistributionTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprDividendDistributionTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBusinessSummry = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusinessSummry_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbBusinessSummry = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAOPBOI = New System.Windows.Forms.Button()
        Me.grbDecl = New System.Windows.Forms.GroupBox()
        Me.cboAgregateExp = New System.Windows.Forms.ComboBox()
        Me.cboAgregateReceive = New System.Windows.Forms.ComboBox()
        Me.cboExceed1Crore = New System.Windows.Forms.ComboBox()
        Me.cboDeemedSecApp = New System.Windows.Forms.ComboBox()
        Me.Label382 = New System.Windows.Forms.Label()
        Me.Label381 = New System.Windows.Forms.Label()
        Me.Label380 = New System.Windows.Forms.Label()
        Me.Label300 = New System.Windows.Forms.Label()
        Me.grb115BA = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboSection115BAnoAY = New System.Windows.Forms.ComboBox()
        Me.cbo115BA = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label461 = New System.Windows.Forms.Label()
        Me.mskSection115CurrAYDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtSection115CurrAYRecNo = New System.Windows.Forms.TextBox()
        Me.lblTurnOverPreYr = New System.Windows.Forms.Label()
        Me.chk115BAB = New System.Windows.Forms.CheckBox()
        Me.chk115BA = New System.Windows.Forms.CheckBox()
        Me.chkTotalTurnOver = New System.Windows.Forms.CheckBox()
        Me.chk115BAA = New System.Windows.Forms.CheckBox()
        Me.lbl115dtls = New System.Windows.Forms.LinkLabel()
        Me.lblTurnOver = New System.Windows.Forms.Label()
        Me.lbl115BA = New System.Windows.Forms.Label()
        Me.grbPartnerDetails = New System.Windows.Forms.GroupBox()
        Me.picVeriPAN = New System.Windows.Forms.PictureBox()
        Me.chkRetiredPartner = New System.Windows.Forms.CheckBox()
        Me.txtSalaryPaid = New System.Windows.Forms.TextBox()
        Me.btnDeletePartner = New System.Windows.Forms.Button()
        Me.cboCreateTable = New System.Windows.Forms.ComboBox()
        Me.btnCreateTable = New System.Windows.Forms.Button()
        Me.btnClosePartner = New System.Windows.Forms.Button()
        Me.btnSavePartner = New System.Windows.Forms.Button()
        Me.sprPartnersDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprPartnersDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtCapitalBalance = New System.Windows.Forms.TextBox()
        Me.txtInterest = New System.Windows.Forms.TextBox()
        Me.txtSalaryAllowable = New System.Windows.Forms.TextBox()
        Me.txtSalaryRatio = New System.Windows.Forms.TextBox()
        Me.txtProfit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtProfitRatio = New System.Windows.Forms.TextBox()
        Me.chkAutoCalcPartnerDetail = New System.Windows.Forms.CheckBox()
        Me.btnFullScreen = New System.Windows.Forms.Button()
        Me.grbFirmSalInt = New System.Windows.Forms.GroupBox()
        Me.LinkRecalBF = New System.Windows.Forms.LinkLabel()
        Me.ChkEditBookProfit = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblPartnerMsg = New System.Windows.Forms.Label()
        Me.sprFirmSalInt = New FarPoint.Win.Spread.FpSpread()
        Me.sprFirmSalInt_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetoff = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetoff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbShareHolders = New System.Windows.Forms.GroupBox()
        Me.sprBeneficialOwnersDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprBeneficialOwnersDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.grbCrtl = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnSalary = New System.Windows.Forms.Button()
        Me.btnHP = New System.Windows.Forms.Button()
        Me.btnBusiness = New System.Windows.Forms.Button()
        Me.btnCG = New System.Windows.Forms.Button()
        Me.btnTaxDetails = New System.Windows.Forms.Button()
        Me.btnDeduction = New System.Windows.Forms.Button()
        Me.btnOS = New System.Windows.Forms.Button()
        Me.lblNewTaxRegime = New System.Windows.Forms.Label()
        Me.txtNewTaxRegime = New System.Windows.Forms.TextBox()
        Me.btnSettOff = New System.Windows.Forms.Button()
        Me.picNext = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSpecifiedProfit = New System.Windows.Forms.TextBox()
        Me.TStButom = New System.Windows.Forms.ToolStrip()
        Me.TsbTDS = New System.Windows.Forms.ToolStripButton()
        Me.TsbComputation = New System.Windows.Forms.ToolStripButton()
        Me.TsbReturn = New System.Windows.Forms.ToolStripButton()
        Me.TsbBack = New System.Windows.Forms.ToolStripButton()
        Me.TsbNext = New System.Windows.Forms.ToolStripButton()
        Me.TsbHome = New System.Windows.Forms.ToolStripButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSpeculationProfit = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBussIncome = New System.Windows.Forms.TextBox()
        Me.grbKeyPerson = New System.Windows.Forms.GroupBox()
        Me.sprCompanyManagementDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprCompanyManagementDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormChangedComponent1 = New FormChangedComponent(Me.components)
        Me.grbBusinessMain.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBusiness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprBusiness_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbDDT.SuspendLayout()
        CType(Me.sprDividendTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDividendTax_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDividendDistributionTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDividendDistributionTax_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBusinessSummry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBusinessSummry_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbBusinessSummry.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grbDecl.SuspendLayout()
        Me.grb115BA.SuspendLayout()
        Me.grbPartnerDetails.SuspendLayout()
        CType(Me.picVeriPAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartnersDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPartnersDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbFirmSalInt.SuspendLayout()
        CType(Me.sprFirmSalInt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFirmSalInt_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSetoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSetoff_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbShareHolders.SuspendLayout()
        CType(Me.sprBeneficialOwnersDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBeneficialOwnersDetail_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.grbCrtl.SuspendLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TStButom.SuspendLayout()
        Me.grbKeyPerson.SuspendLayout()
        CType(Me.sprCompanyManagementDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCompanyManagementDetail_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grbBusinessMain
        '
        Me.grbBusinessMain.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbBusinessMain, "")
        Me.grbBusinessMain.Controls.Add(Me.chkLoadSec)
        Me.grbBusinessMain.Controls.Add(Me.chkIsIncludeInPL)
        Me.grbBusinessMain.Controls.Add(Me.PictureBox1)
        Me.grbBusinessMain.Controls.Add(Me.LinkLabel2)
        Me.grbBusinessMain.Controls.Add(Me.btnGST)
        Me.grbBusinessMain.Controls.Add(Me.btnSh)
        Me.grbBusinessMain.Controls.Add(Me.picFin)
        Me.grbBusinessMain.Controls.Add(Me.btnBussMaster)
        Me.grbBusinessMain.Controls.Add(Me.chkFirmMultiBuss)
        Me.grbBusinessMain.Controls.Add(Me.picPreviousData)
        Me.grbBusinessMain.Controls.Add(Me.btnFinancialDesktop)
        Me.grbBusinessMain.Controls.Add(Me.btnOtherInfo)
        Me.grbBusinessMain.Controls.Add(Me.sprBusiness)
        Me.grbBusinessMain.Controls.Add(Me.btnCustomize)
        Me.grbBusinessMain.Controls.Add(Me.btnMAT)
        Me.grbBusinessMain.Controls.Add(Me.btnCommonAddLess)
        Me.grbBusinessMain.Controls.Add(Me.txtIncomeTrust)
        Me.grbBusinessMain.Controls.Add(Me.lblTrust)
        Me.grbBusinessMain.Controls.Add(Me.grbDDT)
        Me.grbBusinessMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbBusinessMain.Location = New System.Drawing.Point(5, 5)
        Me.grbBusinessMain.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbBusinessMain, True)
        Me.grbBusinessMain.Name = "grbBusinessMain"
        Me.grbBusinessMain.Padding = New System.Windows.Forms.Padding(4)
        Me.grbBusinessMain.Size = New System.Drawing.Size(1493, 285)
        Me.grbBusinessMain.TabIndex = 0
        Me.grbBusinessMain.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbBusinessMain, "")
        '
        'chkLoadSec
        '
        Me.chkLoadSec.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkLoadSec, "CheckedChanged")
        Me.chkLoadSec.ForeColor = System.Drawing.Color.Maroon
        Me.chkLoadSec.Location = New System.Drawing.Point(729, 15)
        Me.chkLoadSec.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkLoadSec, True)
        Me.chkLoadSec.Name = "chkLoadSec"
        Me.chkLoadSec.Size = New System.Drawing.Size(18, 17)
        Me.chkLoadSec.TabIndex = 492
        Me.ToolTip1.SetToolTip(Me.chkLoadSec, "Load Deemed Sections")
        Me.chkLoadSec.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkLoadSec, "Checked")
        '
        'chkIsIncludeInPL
        '
        Me.chkIsIncludeInPL.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkIsIncludeInPL, "CheckedChanged")
        Me.chkIsIncludeInPL.ForeColor = System.Drawing.Color.Maroon
        Me.chkIsIncludeInPL.Location = New System.Drawing.Point(1074, 13)
        Me.chkIsIncludeInPL.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkIsIncludeInPL, True)
        Me.chkIsIncludeInPL.Name = "chkIsIncludeInPL"
        Me.chkIsIncludeInPL.Size = New System.Drawing.Size(439, 22)
        Me.chkIsIncludeInPL.TabIndex = 491
        Me.chkIsIncludeInPL.Text = "Speculative/Specified Business Income Included in P/L"
        Me.chkIsIncludeInPL.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkIsIncludeInPL, "Checked")
        Me.chkIsIncludeInPL.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.PreData2
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PictureBox1, "")
        Me.PictureBox1.Location = New System.Drawing.Point(114, 207)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PictureBox1, True)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 299
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "View Previous Year Business Details")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PictureBox1, "")
        '
        'LinkLabel2
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkLabel2, "")
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(657, 13)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkLabel2, True)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(75, 18)
        Me.LinkLabel2.TabIndex = 490
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Section" & vbCrLf
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Information About section 44AD/44ADA/44AE")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkLabel2, "")
        '
        'btnGST
        '
        Me.btnGST.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnGST, "")
        Me.btnGST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGST.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGST.Location = New System.Drawing.Point(176, 203)
        Me.btnGST.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnGST, True)
        Me.btnGST.Name = "btnGST"
        Me.btnGST.Size = New System.Drawing.Size(144, 31)
        Me.btnGST.TabIndex = 302
        Me.btnGST.Text = "Schedule GST"
        Me.ToolTip1.SetToolTip(Me.btnGST, "Click here to fill GST details")
        Me.btnGST.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnGST, "")
        '
        'btnSh
        '
        Me.btnSh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSh, "")
        Me.btnSh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSh.Location = New System.Drawing.Point(324, 203)
        Me.btnSh.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSh, True)
        Me.btnSh.Name = "btnSh"
        Me.btnSh.Size = New System.Drawing.Size(173, 31)
        Me.btnSh.TabIndex = 297
        Me.btnSh.Text = "Schedule SH && AL"
        Me.ToolTip1.SetToolTip(Me.btnSh, "Click here to fill Schedule SH and AL from AY 2019-20 onwards")
        Me.btnSh.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSh, "")
        '
        'picFin
        '
        Me.picFin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picFin, "")
        Me.picFin.Image = CType(resources.GetObject("picFin.Image"), System.Drawing.Image)
        Me.picFin.Location = New System.Drawing.Point(776, 12)
        Me.picFin.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picFin, True)
        Me.picFin.Name = "picFin"
        Me.picFin.Size = New System.Drawing.Size(29, 19)
        Me.picFin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFin.TabIndex = 296
        Me.picFin.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picFin, "Click to Fill Net Profit / Loss amount from Financial Desktop, P&L a/c  (Profit before Tax).")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picFin, "")
        '
        'btnBussMaster
        '
        Me.btnBussMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnBussMaster, "")
        Me.btnBussMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBussMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBussMaster.Location = New System.Drawing.Point(1173, 203)
        Me.btnBussMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnBussMaster, True)
        Me.btnBussMaster.Name = "btnBussMaster"
        Me.btnBussMaster.Size = New System.Drawing.Size(149, 31)
        Me.btnBussMaster.TabIndex = 145
        Me.btnBussMaster.Text = "Business Code"
        Me.ToolTip1.SetToolTip(Me.btnBussMaster, "Nature of Business code")
        Me.btnBussMaster.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnBussMaster, "")
        Me.btnBussMaster.Visible = False
        '
        'chkFirmMultiBuss
        '
        Me.chkFirmMultiBuss.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkFirmMultiBuss, "CheckedChanged")
        Me.chkFirmMultiBuss.ForeColor = System.Drawing.Color.Maroon
        Me.chkFirmMultiBuss.Location = New System.Drawing.Point(12, 10)
        Me.chkFirmMultiBuss.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkFirmMultiBuss, True)
        Me.chkFirmMultiBuss.Name = "chkFirmMultiBuss"
        Me.chkFirmMultiBuss.Size = New System.Drawing.Size(385, 22)
        Me.chkFirmMultiBuss.TabIndex = 293
        Me.chkFirmMultiBuss.Text = "Enable Support for &Multiple Businesses of Firm"
        Me.chkFirmMultiBuss.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkFirmMultiBuss, "Checked")
        Me.chkFirmMultiBuss.Visible = False
        '
        'picPreviousData
        '
        Me.picPreviousData.BackgroundImage = My.Resources.PreviousYear
        Me.picPreviousData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPreviousData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picPreviousData, "")
        Me.picPreviousData.Location = New System.Drawing.Point(9, 207)
        Me.picPreviousData.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picPreviousData, True)
        Me.picPreviousData.Name = "picPreviousData"
        Me.picPreviousData.Size = New System.Drawing.Size(34, 24)
        Me.picPreviousData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreviousData.TabIndex = 292
        Me.picPreviousData.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPreviousData, "View Previous Year Data [Alt+Y]")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picPreviousData, "")
        '
        'btnFinancialDesktop
        '
        Me.btnFinancialDesktop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnFinancialDesktop, "")
        Me.btnFinancialDesktop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinancialDesktop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnFinancialDesktop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFinancialDesktop.Location = New System.Drawing.Point(661, 203)
        Me.btnFinancialDesktop.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnFinancialDesktop, True)
        Me.btnFinancialDesktop.Name = "btnFinancialDesktop"
        Me.btnFinancialDesktop.Size = New System.Drawing.Size(149, 31)
        Me.btnFinancialDesktop.TabIndex = 28
        Me.btnFinancialDesktop.Text = "&P&&L /  BS / DP"
        Me.ToolTip1.SetToolTip(Me.btnFinancialDesktop, "Profit & Loss A/c , Balance Sheet, Depreciation")
        Me.btnFinancialDesktop.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnFinancialDesktop, "")
        '
        'btnOtherInfo
        '
        Me.btnOtherInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnOtherInfo, "")
        Me.btnOtherInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOtherInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOtherInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOtherInfo.Location = New System.Drawing.Point(500, 203)
        Me.btnOtherInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnOtherInfo, True)
        Me.btnOtherInfo.Name = "btnOtherInfo"
        Me.btnOtherInfo.Size = New System.Drawing.Size(156, 31)
        Me.btnOtherInfo.TabIndex = 27
        Me.btnOtherInfo.Text = "Business &Other Details"
        Me.ToolTip1.SetToolTip(Me.btnOtherInfo, "Business Other Details and Auditor Details")
        Me.btnOtherInfo.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnOtherInfo, "")
        '
        'sprBusiness
        '
        Me.sprBusiness.About = "3.0.2004.2005"
        Me.sprBusiness.AccessibleDescription = "sprBusiness, Sheet1, Row 0, Column 0, "
        Me.sprBusiness.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.sprBusiness.BackColor = System.Drawing.Color.Transparent
        Me.sprBusiness.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprBusiness, "")
        Me.sprBusiness.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBusiness.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBusiness.EditModeReplace = True
        Me.sprBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBusiness.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBusiness.Location = New System.Drawing.Point(5, 40)
        Me.sprBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprBusiness, True)
        Me.sprBusiness.Name = "sprBusiness"
        Me.sprBusiness.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBusiness.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusiness_Sheet1})
        Me.sprBusiness.Size = New System.Drawing.Size(1480, 156)
        Me.sprBusiness.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBusiness.TextTipAppearance = TipAppearance1
        Me.sprBusiness.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprBusiness, "")
        Me.sprBusiness.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenuStrip1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.ContextMenuStrip1, "")
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.ContextMenuStrip1, True)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 100)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.ContextMenuStrip1, "")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'sprBusiness_Sheet1
        '
        Me.sprBusiness_Sheet1.Reset()
        Me.sprBusiness_Sheet1.SheetName = "Sheet1"
        Me.sprBusiness_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBusiness_Sheet1.ColumnCount = 10
        Me.sprBusiness_Sheet1.RowCount = 30
        Me.sprBusiness_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Business Name"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Nature *"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Books of Account *"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.Maroon
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Section"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Net Profit / Loss"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Details"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Other Information"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Buss Code"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Sub Sector"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "SectionCode"
        Me.sprBusiness_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBusiness_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBusiness_Sheet1.ColumnHeader.Rows.Get(0).Height = 50.0!
        Me.sprBusiness_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprBusiness_Sheet1.Columns.Get(0).Label = "Business Name"
        Me.sprBusiness_Sheet1.Columns.Get(0).Width = 174.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Retail Trading", "Wholesale Trading", "Retail & Wholesale Trading", "Manufacturing", "Manufacturing cum Trading", "Broker", "Civil Construction (Contractor)", "Plying & Hiring of Goods Carriage", "LIC Agent", "Income from Firm", "Income from LLP", "Income from AOP/BOI", "Speculation Business", "Specified Business", "Educational Institute", "IT Services", "Money Lending", "Agents of Govt. Bonds & Securities", "Chartered Accountant", "Accountant", "Actor", "Architect", "Artist", "Athlete", "Author", "Builders", "Chain Stores", "Commission Agent", "Company Secretory", "Doctor", "Engineer", "Excise Contractors", "Estate Agent", "Entertainment Industry", "Fashion Designers", "Financial Services", "Forest Contractors", "Lawyer", "Musician", "Mining Contractors", "Nursing Homes", "Pathologists", "Playwright", "Property Developers", "Sportman", "Singer", "Sculptor", "Speciality Hospital", "Share Broker", "Tax Practitioner", "Investment in new Plant or Machinery u/s 32AD", "Legal Consultancy", "Medical Consultancy", "Technical Consultancy", "Other Business (Specify)", "Other Profession (Specify)"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 20
        Me.sprBusiness_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.sprBusiness_Sheet1.Columns.Get(1).Label = "Nature *"
        Me.sprBusiness_Sheet1.Columns.Get(1).Width = 143.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Audited", "Maintained (Not-Audited)", "Not-Maintained"}
        ComboBoxCellType2.ListWidth = 0
        Me.sprBusiness_Sheet1.Columns.Get(2).CellType = ComboBoxCellType2
        Me.sprBusiness_Sheet1.Columns.Get(2).Label = "Books of Account *"
        Me.sprBusiness_Sheet1.Columns.Get(2).Width = 124.0!
        Me.sprBusiness_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprBusiness_Sheet1.Columns.Get(3).Label = "Section"
        Me.sprBusiness_Sheet1.Columns.Get(3).Width = 58.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType1.ShowSeparator = True
        Me.sprBusiness_Sheet1.Columns.Get(4).CellType = NumberCellType1
        Me.sprBusiness_Sheet1.Columns.Get(4).Label = "Net Profit / Loss"
        Me.sprBusiness_Sheet1.Columns.Get(4).Width = 127.0!
        Me.sprBusiness_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        ButtonCellType1.ButtonColor = System.Drawing.Color.Transparent
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Details"
        Me.sprBusiness_Sheet1.Columns.Get(5).CellType = ButtonCellType1
        Me.sprBusiness_Sheet1.Columns.Get(5).Label = "Details"
        Me.sprBusiness_Sheet1.Columns.Get(5).Width = 86.0!
        Picture1.AlignHorz = CType(2, FarPoint.Win.HorizontalAlignment)
        Picture1.TransparencyColor = System.Drawing.Color.Empty
        Picture1.TransparencyTolerance = 0
        ComboBoxCellType3.BackgroundImage = Picture1
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.ListAlignment = CType(1, FarPoint.Win.ListAlignment)
        ComboBoxCellType3.ListWidth = 0
        Me.sprBusiness_Sheet1.Columns.Get(6).CellType = ComboBoxCellType3
        Me.sprBusiness_Sheet1.Columns.Get(6).Label = "Other Information"
        Me.sprBusiness_Sheet1.Columns.Get(6).Width = 158.0!
        Me.sprBusiness_Sheet1.Columns.Get(7).CellType = TextCellType3
        Me.sprBusiness_Sheet1.Columns.Get(7).Label = "Buss Code"
        Me.sprBusiness_Sheet1.Columns.Get(7).Tag = "Business Code"
        Me.sprBusiness_Sheet1.Columns.Get(7).Width = 87.0!
        Me.sprBusiness_Sheet1.Columns.Get(8).CellType = TextCellType4
        Me.sprBusiness_Sheet1.Columns.Get(8).Label = "Sub Sector"
        Me.sprBusiness_Sheet1.Columns.Get(8).Width = 110.0!
        Me.sprBusiness_Sheet1.Columns.Get(9).Label = "SectionCode"
        Me.sprBusiness_Sheet1.Columns.Get(9).Width = 74.0!
        Me.sprBusiness_Sheet1.FrozenColumnCount = 1
        Me.sprBusiness_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBusiness_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprBusiness_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBusiness_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBusiness_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBusiness_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprBusiness_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBusiness_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprBusiness.SetViewportLeftColumn(0, 0, 1)
        Me.sprBusiness.SetActiveViewport(0, 0, -1)
        '
        'btnCustomize
        '
        Me.btnCustomize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCustomize, "")
        Me.btnCustomize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustomize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCustomize.Location = New System.Drawing.Point(56, 202)
        Me.btnCustomize.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCustomize, True)
        Me.btnCustomize.Name = "btnCustomize"
        Me.btnCustomize.Size = New System.Drawing.Size(48, 31)
        Me.btnCustomize.TabIndex = 26
        Me.btnCustomize.Text = "...."
        Me.btnCustomize.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnCustomize, "Click here to build customise nature of business")
        Me.btnCustomize.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCustomize, "")
        '
        'btnMAT
        '
        Me.btnMAT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnMAT, "")
        Me.btnMAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnMAT.Location = New System.Drawing.Point(1020, 203)
        Me.btnMAT.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnMAT, True)
        Me.btnMAT.Name = "btnMAT"
        Me.btnMAT.Size = New System.Drawing.Size(149, 31)
        Me.btnMAT.TabIndex = 30
        Me.btnMAT.Text = "&Calculate MAT"
        Me.ToolTip1.SetToolTip(Me.btnMAT, "Calculate MAT / AMTC")
        Me.btnMAT.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnMAT, "")
        Me.btnMAT.Visible = False
        '
        'btnCommonAddLess
        '
        Me.btnCommonAddLess.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCommonAddLess, "")
        Me.btnCommonAddLess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCommonAddLess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCommonAddLess.Location = New System.Drawing.Point(816, 203)
        Me.btnCommonAddLess.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCommonAddLess, True)
        Me.btnCommonAddLess.Name = "btnCommonAddLess"
        Me.btnCommonAddLess.Size = New System.Drawing.Size(200, 31)
        Me.btnCommonAddLess.TabIndex = 29
        Me.btnCommonAddLess.Text = "Common &Add / Less"
        Me.ToolTip1.SetToolTip(Me.btnCommonAddLess, "Expences which can not be segrigated Business wise can be given here commonly." & vbCrLf & "Common adjustments for all businesses (exculding Speculation Business)")
        Me.btnCommonAddLess.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCommonAddLess, "")
        Me.btnCommonAddLess.Visible = False
        '
        'txtIncomeTrust
        '
        Me.txtIncomeTrust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtIncomeTrust, "TextChanged")
        Me.txtIncomeTrust.Location = New System.Drawing.Point(587, 244)
        Me.txtIncomeTrust.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtIncomeTrust, True)
        Me.txtIncomeTrust.Name = "txtIncomeTrust"
        Me.txtIncomeTrust.Size = New System.Drawing.Size(121, 24)
        Me.txtIncomeTrust.TabIndex = 24
        Me.txtIncomeTrust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtIncomeTrust, "Text")
        Me.txtIncomeTrust.Visible = False
        '
        'lblTrust
        '
        Me.lblTrust.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblTrust, "")
        Me.lblTrust.Location = New System.Drawing.Point(8, 246)
        Me.lblTrust.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblTrust, True)
        Me.lblTrust.Name = "lblTrust"
        Me.lblTrust.Size = New System.Drawing.Size(508, 18)
        Me.lblTrust.TabIndex = 23
        Me.lblTrust.Text = "Income as shown in the accounts of business undertaking of Trust"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblTrust, "")
        Me.lblTrust.Visible = False
        '
        'grbDDT
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbDDT, "")
        Me.grbDDT.Controls.Add(Me.sprDividendTax)
        Me.grbDDT.Controls.Add(Me.sprDividendDistributionTax)
        Me.grbDDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDDT.Location = New System.Drawing.Point(1333, 199)
        Me.grbDDT.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbDDT, True)
        Me.grbDDT.Name = "grbDDT"
        Me.grbDDT.Padding = New System.Windows.Forms.Padding(4)
        Me.grbDDT.Size = New System.Drawing.Size(276, 358)
        Me.grbDDT.TabIndex = 19
        Me.grbDDT.TabStop = False
        Me.grbDDT.Text = "Details of Dividend Distribution Tax"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbDDT, "")
        Me.grbDDT.Visible = False
        '
        'sprDividendTax
        '
        Me.sprDividendTax.About = "3.0.2004.2005"
        Me.sprDividendTax.AccessibleDescription = "sprDividendTax, Sheet1, Row 0, Column 0, "
        Me.sprDividendTax.BackColor = System.Drawing.Color.Transparent
        Me.sprDividendTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprDividendTax, "")
        Me.sprDividendTax.Location = New System.Drawing.Point(5, 204)
        Me.sprDividendTax.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprDividendTax, True)
        Me.sprDividendTax.Name = "sprDividendTax"
        Me.sprDividendTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDividendTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDividendTax_Sheet1})
        Me.sprDividendTax.Size = New System.Drawing.Size(1147, 184)
        Me.sprDividendTax.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDividendTax.TextTipAppearance = TipAppearance2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprDividendTax, "")
        Me.sprDividendTax.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprDividendTax_Sheet1
        '
        Me.sprDividendTax_Sheet1.Reset()
        Me.sprDividendTax_Sheet1.SheetName = "Sheet1"
        Me.sprDividendTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDividendTax_Sheet1.ColumnCount = 6
        Me.sprDividendTax_Sheet1.RowCount = 5
        Me.sprDividendTax_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Bank"
        Me.sprDividendTax_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Bank Branch"
        Me.sprDividendTax_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "BSR Code"
        Me.sprDividendTax_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Date of Deposite"
        Me.sprDividendTax_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Challan No"
        Me.sprDividendTax_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount"
        Me.sprDividendTax_Sheet1.ColumnHeader.Rows.Get(0).Height = 38.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprDividendTax_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
        Me.sprDividendTax_Sheet1.Columns.Get(0).Label = "Name of Bank"
        Me.sprDividendTax_Sheet1.Columns.Get(0).Width = 226.0!
        Me.sprDividendTax_Sheet1.Columns.Get(1).Label = "Bank Branch"
        Me.sprDividendTax_Sheet1.Columns.Get(1).Width = 168.0!
        Me.sprDividendTax_Sheet1.Columns.Get(2).Label = "BSR Code"
        Me.sprDividendTax_Sheet1.Columns.Get(2).Width = 77.0!
        Me.sprDividendTax_Sheet1.Columns.Get(3).Label = "Date of Deposite"
        Me.sprDividendTax_Sheet1.Columns.Get(3).Width = 113.0!
        Me.sprDividendTax_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprDividendTax_Sheet1.Columns.Get(4).Label = "Challan No"
        Me.sprDividendTax_Sheet1.Columns.Get(4).Width = 128.0!
        Me.sprDividendTax_Sheet1.Columns.Get(5).Label = "Amount"
        Me.sprDividendTax_Sheet1.Columns.Get(5).Width = 94.0!
        Me.sprDividendTax_Sheet1.FrozenColumnCount = 2
        Me.sprDividendTax_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDividendTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDividendTax.SetViewportLeftColumn(0, 0, 2)
        Me.sprDividendTax.SetActiveViewport(0, 0, -1)
        '
        'sprDividendDistributionTax
        '
        Me.sprDividendDistributionTax.About = "3.0.2004.2005"
        Me.sprDividendDistributionTax.AccessibleDescription = "sprDividendDistributionTax, Sheet1, Row 0, Column 0, "
        Me.sprDividendDistributionTax.BackColor = System.Drawing.Color.Transparent
        Me.sprDividendDistributionTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprDividendDistributionTax, "")
        Me.sprDividendDistributionTax.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDividendDistributionTax.Location = New System.Drawing.Point(5, 26)
        Me.sprDividendDistributionTax.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprDividendDistributionTax, True)
        Me.sprDividendDistributionTax.Name = "sprDividendDistributionTax"
        Me.sprDividendDistributionTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDividendDistributionTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDividendDistributionTax_Sheet1})
        Me.sprDividendDistributionTax.Size = New System.Drawing.Size(1310, 171)
        Me.sprDividendDistributionTax.TabIndex = 0
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDividendDistributionTax.TextTipAppearance = TipAppearance3
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprDividendDistributionTax, "")
        Me.sprDividendDistributionTax.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprDividendDistributionTax_Sheet1
        '
        Me.sprDividendDistributionTax_Sheet1.Reset()
        Me.sprDividendDistributionTax_Sheet1.SheetName = "Sheet1"
        Me.sprDividendDistributionTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDividendDistributionTax_Sheet1.ColumnCount = 11
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.RowCount = 3
        Me.sprDividendDistributionTax_Sheet1.RowCount = 5
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date of  declaration of distribution or payment of any dividend profits of domestic companies"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Rate Type"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 2
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Rate of dividend, distributed or paid during the P.Y."
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount of any dividend declared, distributed or paid"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 4
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Tax payable on dividend declared, distributive or paid"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Interest payable u/s 115P"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Additional income-tax + interest payable (4d + 5)"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Interim Rate"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Final Rate"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Additional Income-tax payable u/s 115-O"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Surcharge on 4a"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Education Cess on (4a + 4b)"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Total tax payable (4a + 4b + 4c)"
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        Me.sprDividendDistributionTax_Sheet1.ColumnHeader.Rows.Get(1).Height = 43.0!
        Me.sprDividendDistributionTax_Sheet1.Columns.Get(0).Width = 242.0!
        Me.sprDividendDistributionTax_Sheet1.Columns.Get(1).Width = 101.0!
        Me.sprDividendDistributionTax_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprDividendDistributionTax_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprDividendDistributionTax_Sheet1.Columns.Get(3).Width = 92.0!
        Me.sprDividendDistributionTax_Sheet1.Columns.Get(4).Width = 95.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprDividendDistributionTax_Sheet1.Columns.Get(5).CellType = ComboBoxCellType5
        Me.sprDividendDistributionTax_Sheet1.Columns.Get(5).Width = 130.0!
        Me.sprDividendDistributionTax_Sheet1.Columns.Get(9).Width = 83.0!
        Me.sprDividendDistributionTax_Sheet1.FrozenColumnCount = 2
        Me.sprDividendDistributionTax_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDividendDistributionTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDividendDistributionTax.SetViewportLeftColumn(0, 0, 2)
        Me.sprDividendDistributionTax.SetActiveViewport(0, 0, -1)
        '
        'sprBusinessSummry
        '
        Me.sprBusinessSummry.About = "3.0.2004.2005"
        Me.sprBusinessSummry.AccessibleDescription = "sprBusinessSummry, Sheet1, Row 0, Column 0, Particulars"
        Me.sprBusinessSummry.BackColor = System.Drawing.Color.Transparent
        Me.sprBusinessSummry.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprBusinessSummry, "")
        Me.sprBusinessSummry.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBusinessSummry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBusinessSummry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBusinessSummry.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBusinessSummry.Location = New System.Drawing.Point(4, 23)
        Me.sprBusinessSummry.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprBusinessSummry, True)
        Me.sprBusinessSummry.Name = "sprBusinessSummry"
        Me.sprBusinessSummry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBusinessSummry.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusinessSummry_Sheet1})
        Me.sprBusinessSummry.Size = New System.Drawing.Size(217, 11)
        Me.sprBusinessSummry.TabIndex = 1
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBusinessSummry.TextTipAppearance = TipAppearance4
        Me.sprBusinessSummry.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprBusinessSummry, "")
        Me.sprBusinessSummry.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprBusinessSummry.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprBusinessSummry_Sheet1
        '
        Me.sprBusinessSummry_Sheet1.Reset()
        Me.sprBusinessSummry_Sheet1.SheetName = "Sheet1"
        Me.sprBusinessSummry_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBusinessSummry_Sheet1.ColumnCount = 3
        Me.sprBusinessSummry_Sheet1.RowCount = 12
        Me.sprBusinessSummry_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprBusinessSummry_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBusinessSummry_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(0, 0).Value = "Particulars"
        Me.sprBusinessSummry_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprBusinessSummry_Sheet1.Cells.Get(0, 1).Value = "Current Year"
        Me.sprBusinessSummry_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBusinessSummry_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprBusinessSummry_Sheet1.Cells.Get(0, 2).Value = "Previous Year"
        Me.sprBusinessSummry_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBusinessSummry_Sheet1.Cells.Get(1, 0).Value = "Business Name"
        Me.sprBusinessSummry_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBusinessSummry_Sheet1.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBusinessSummry_Sheet1.Cells.Get(2, 0).Value = "Books of A/c"
        Me.sprBusinessSummry_Sheet1.Cells.Get(3, 0).Value = "Net Profit"
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(3, 1).CellType = NumberCellType3
        Me.sprBusinessSummry_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.Separator = ","
        NumberCellType4.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(3, 2).CellType = NumberCellType4
        Me.sprBusinessSummry_Sheet1.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBusinessSummry_Sheet1.Cells.Get(4, 0).Value = "Add: Depreciation debited to PL"
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.Separator = ","
        NumberCellType5.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(4, 1).CellType = NumberCellType5
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.Separator = ","
        NumberCellType6.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(4, 2).CellType = NumberCellType6
        Me.sprBusinessSummry_Sheet1.Cells.Get(5, 0).Value = "Add: Others"
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.FixedPoint = False
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.Separator = ","
        NumberCellType7.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(5, 1).CellType = NumberCellType7
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.FixedPoint = False
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.Separator = ","
        NumberCellType8.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(5, 2).CellType = NumberCellType8
        Me.sprBusinessSummry_Sheet1.Cells.Get(6, 0).Value = "Less: Depreciation Allowable"
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.FixedPoint = False
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.Separator = ","
        NumberCellType9.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(6, 1).CellType = NumberCellType9
        Me.sprBusinessSummry_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.FixedPoint = False
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.Separator = ","
        NumberCellType10.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(6, 2).CellType = NumberCellType10
        Me.sprBusinessSummry_Sheet1.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBusinessSummry_Sheet1.Cells.Get(7, 0).Value = "Less: Other"
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.FixedPoint = False
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.Separator = ","
        NumberCellType11.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(7, 1).CellType = NumberCellType11
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.FixedPoint = False
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.Separator = ","
        NumberCellType12.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(7, 2).CellType = NumberCellType12
        Me.sprBusinessSummry_Sheet1.Cells.Get(8, 0).Value = "Taxable Income"
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.FixedPoint = False
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        NumberCellType13.Separator = ","
        NumberCellType13.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(8, 1).CellType = NumberCellType13
        Me.sprBusinessSummry_Sheet1.Cells.Get(8, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.FixedPoint = False
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.Separator = ","
        NumberCellType14.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(8, 2).CellType = NumberCellType14
        Me.sprBusinessSummry_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBusinessSummry_Sheet1.Cells.Get(9, 0).Value = "Interest  to Partner"
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.FixedPoint = False
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        NumberCellType15.Separator = ","
        NumberCellType15.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(9, 1).CellType = NumberCellType15
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.FixedPoint = False
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.Separator = ","
        NumberCellType16.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(9, 2).CellType = NumberCellType16
        Me.sprBusinessSummry_Sheet1.Cells.Get(10, 0).Value = "Interest Disallowable"
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.FixedPoint = False
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        NumberCellType17.Separator = ","
        NumberCellType17.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(10, 1).CellType = NumberCellType17
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.FixedPoint = False
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        NumberCellType18.Separator = ","
        NumberCellType18.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(10, 2).CellType = NumberCellType18
        Me.sprBusinessSummry_Sheet1.Cells.Get(11, 0).Value = "Salary to Partner"
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.FixedPoint = False
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        NumberCellType19.Separator = ","
        NumberCellType19.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(11, 1).CellType = NumberCellType19
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.FixedPoint = False
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        NumberCellType20.Separator = ","
        NumberCellType20.ShowSeparator = True
        Me.sprBusinessSummry_Sheet1.Cells.Get(11, 2).CellType = NumberCellType20
        Me.sprBusinessSummry_Sheet1.ColumnHeader.Visible = False
        Me.sprBusinessSummry_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprBusinessSummry_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBusinessSummry_Sheet1.Columns.Get(0).Locked = True
        Me.sprBusinessSummry_Sheet1.Columns.Get(0).Width = 204.0!
        Me.sprBusinessSummry_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBusinessSummry_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBusinessSummry_Sheet1.Columns.Get(1).Width = 163.0!
        Me.sprBusinessSummry_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBusinessSummry_Sheet1.Columns.Get(2).Width = 209.0!
        Me.sprBusinessSummry_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBusinessSummry_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent)
        Me.sprBusinessSummry_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBusinessSummry_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBusinessSummry_Sheet1.RowHeader.Visible = False
        Me.sprBusinessSummry_Sheet1.Rows.Default.Height = 25.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprBusinessSummry_Sheet1.Rows.Get(0).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(0).Locked = True
        Me.sprBusinessSummry_Sheet1.Rows.Get(1).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBusinessSummry_Sheet1.Rows.Get(1).Locked = True
        Me.sprBusinessSummry_Sheet1.Rows.Get(2).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(2).Locked = True
        Me.sprBusinessSummry_Sheet1.Rows.Get(3).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(3).Locked = True
        Me.sprBusinessSummry_Sheet1.Rows.Get(4).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(4).Locked = True
        Me.sprBusinessSummry_Sheet1.Rows.Get(5).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(5).Locked = True
        Me.sprBusinessSummry_Sheet1.Rows.Get(6).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(6).Locked = True
        Me.sprBusinessSummry_Sheet1.Rows.Get(7).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(7).Locked = True
        Me.sprBusinessSummry_Sheet1.Rows.Get(8).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(8).Locked = True
        Me.sprBusinessSummry_Sheet1.Rows.Get(9).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(9).Visible = False
        Me.sprBusinessSummry_Sheet1.Rows.Get(10).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(10).Visible = False
        Me.sprBusinessSummry_Sheet1.Rows.Get(11).Height = 22.0!
        Me.sprBusinessSummry_Sheet1.Rows.Get(11).Visible = False
        Me.sprBusinessSummry_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Transparent)
        Me.sprBusinessSummry_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBusinessSummry_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbBusinessSummry
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbBusinessSummry, "")
        Me.grbBusinessSummry.Controls.Add(Me.sprBusinessSummry)
        Me.grbBusinessSummry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbBusinessSummry.Location = New System.Drawing.Point(53, 326)
        Me.grbBusinessSummry.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbBusinessSummry, True)
        Me.grbBusinessSummry.Name = "grbBusinessSummry"
        Me.grbBusinessSummry.Padding = New System.Windows.Forms.Padding(4)
        Me.grbBusinessSummry.Size = New System.Drawing.Size(225, 38)
        Me.grbBusinessSummry.TabIndex = 3
        Me.grbBusinessSummry.TabStop = False
        Me.grbBusinessSummry.Text = "Business Details For :"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbBusinessSummry, "")
        Me.grbBusinessSummry.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel1, "")
        Me.Panel1.Controls.Add(Me.btnAOPBOI)
        Me.Panel1.Controls.Add(Me.grbDecl)
        Me.Panel1.Controls.Add(Me.grb115BA)
        Me.Panel1.Controls.Add(Me.lbl115BA)
        Me.Panel1.Controls.Add(Me.grbPartnerDetails)
        Me.Panel1.Controls.Add(Me.grbFirmSalInt)
        Me.Panel1.Controls.Add(Me.grbBusinessSummry)
        Me.Panel1.Controls.Add(Me.sprSetoff)
        Me.Panel1.Controls.Add(Me.grbShareHolders)
        Me.Panel1.Controls.Add(Me.grbBusinessMain)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.grbKeyPerson)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel1, True)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1498, 878)
        Me.Panel1.TabIndex = 12
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel1, "")
        '
        'btnAOPBOI
        '
        Me.btnAOPBOI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnAOPBOI, "")
        Me.btnAOPBOI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAOPBOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAOPBOI.ForeColor = System.Drawing.Color.Red
        Me.btnAOPBOI.Location = New System.Drawing.Point(832, 298)
        Me.btnAOPBOI.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnAOPBOI, True)
        Me.btnAOPBOI.Name = "btnAOPBOI"
        Me.btnAOPBOI.Size = New System.Drawing.Size(280, 30)
        Me.btnAOPBOI.TabIndex = 493
        Me.btnAOPBOI.Text = "Member info (AOP / BOI )"
        Me.ToolTip1.SetToolTip(Me.btnAOPBOI, "AOP / BOI Cofiguration")
        Me.btnAOPBOI.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnAOPBOI, "")
        Me.btnAOPBOI.Visible = False
        '
        'grbDecl
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbDecl, "")
        Me.grbDecl.Controls.Add(Me.cboAgregateExp)
        Me.grbDecl.Controls.Add(Me.cboAgregateReceive)
        Me.grbDecl.Controls.Add(Me.cboExceed1Crore)
        Me.grbDecl.Controls.Add(Me.cboDeemedSecApp)
        Me.grbDecl.Controls.Add(Me.Label382)
        Me.grbDecl.Controls.Add(Me.Label381)
        Me.grbDecl.Controls.Add(Me.Label380)
        Me.grbDecl.Controls.Add(Me.Label300)
        Me.grbDecl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDecl.Location = New System.Drawing.Point(16, 466)
        Me.grbDecl.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbDecl, True)
        Me.grbDecl.Name = "grbDecl"
        Me.grbDecl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbDecl.Size = New System.Drawing.Size(1330, 88)
        Me.grbDecl.TabIndex = 301
        Me.grbDecl.TabStop = False
        Me.grbDecl.Text = "Select Applicable option-"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbDecl, "")
        Me.grbDecl.Visible = False
        '
        'cboAgregateExp
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboAgregateExp, "SelectedValueChanged")
        Me.cboAgregateExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAgregateExp.FormattingEnabled = True
        Me.cboAgregateExp.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboAgregateExp.Location = New System.Drawing.Point(1185, 128)
        Me.cboAgregateExp.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboAgregateExp, True)
        Me.cboAgregateExp.Name = "cboAgregateExp"
        Me.cboAgregateExp.Size = New System.Drawing.Size(178, 25)
        Me.cboAgregateExp.TabIndex = 435
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboAgregateExp, "SelectedValue")
        '
        'cboAgregateReceive
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboAgregateReceive, "SelectedValueChanged")
        Me.cboAgregateReceive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAgregateReceive.FormattingEnabled = True
        Me.cboAgregateReceive.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboAgregateReceive.Location = New System.Drawing.Point(1184, 85)
        Me.cboAgregateReceive.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboAgregateReceive, True)
        Me.cboAgregateReceive.Name = "cboAgregateReceive"
        Me.cboAgregateReceive.Size = New System.Drawing.Size(178, 25)
        Me.cboAgregateReceive.TabIndex = 434
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboAgregateReceive, "SelectedValue")
        '
        'cboExceed1Crore
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboExceed1Crore, "SelectedValueChanged")
        Me.cboExceed1Crore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExceed1Crore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExceed1Crore.FormattingEnabled = True
        Me.cboExceed1Crore.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboExceed1Crore.Location = New System.Drawing.Point(1183, 45)
        Me.cboExceed1Crore.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboExceed1Crore, True)
        Me.cboExceed1Crore.Name = "cboExceed1Crore"
        Me.cboExceed1Crore.Size = New System.Drawing.Size(179, 25)
        Me.cboExceed1Crore.TabIndex = 433
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboExceed1Crore, "SelectedValue")
        '
        'cboDeemedSecApp
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboDeemedSecApp, "SelectedValueChanged")
        Me.cboDeemedSecApp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeemedSecApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDeemedSecApp.FormattingEnabled = True
        Me.cboDeemedSecApp.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboDeemedSecApp.Location = New System.Drawing.Point(951, 18)
        Me.cboDeemedSecApp.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboDeemedSecApp, True)
        Me.cboDeemedSecApp.Name = "cboDeemedSecApp"
        Me.cboDeemedSecApp.Size = New System.Drawing.Size(85, 25)
        Me.cboDeemedSecApp.TabIndex = 432
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboDeemedSecApp, "SelectedValue")
        '
        'Label382
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label382, "")
        Me.Label382.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label382.ForeColor = System.Drawing.Color.DarkRed
        Me.Label382.Location = New System.Drawing.Point(8, 127)
        Me.Label382.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label382, True)
        Me.Label382.Name = "Label382"
        Me.Label382.Size = New System.Drawing.Size(1096, 48)
        Me.Label382.TabIndex = 431
        Me.Label382.Text = resources.GetString("Label382.Text")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label382, "")
        '
        'Label381
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label381, "")
        Me.Label381.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label381.ForeColor = System.Drawing.Color.DarkRed
        Me.Label381.Location = New System.Drawing.Point(8, 79)
        Me.Label381.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label381, True)
        Me.Label381.Name = "Label381"
        Me.Label381.Size = New System.Drawing.Size(1096, 48)
        Me.Label381.TabIndex = 430
        Me.Label381.Text = resources.GetString("Label381.Text")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label381, "")
        '
        'Label380
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label380, "")
        Me.Label380.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label380.ForeColor = System.Drawing.Color.DarkRed
        Me.Label380.Location = New System.Drawing.Point(8, 49)
        Me.Label380.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label380, True)
        Me.Label380.Name = "Label380"
        Me.Label380.Size = New System.Drawing.Size(1236, 30)
        Me.Label380.TabIndex = 429
        Me.Label380.Text = "(b) If (a) is No, Whether during the year Total sales/turnover/gross receipts of business exceeds Rs. 1 crores but does not exceed Rs. 5 crores?"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label380, "")
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label300, "")
        Me.Label300.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label300.ForeColor = System.Drawing.Color.DarkRed
        Me.Label300.Location = New System.Drawing.Point(8, 22)
        Me.Label300.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label300, True)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(815, 20)
        Me.Label300.TabIndex = 428
        Me.Label300.Text = "(a) Whether assessee is declaring income only under section 44AE/44B/44BB/44AD/44ADA/44BBA/44BBB"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label300, "")
        '
        'grb115BA
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grb115BA, "")
        Me.grb115BA.Controls.Add(Me.Label5)
        Me.grb115BA.Controls.Add(Me.cboSection115BAnoAY)
        Me.grb115BA.Controls.Add(Me.cbo115BA)
        Me.grb115BA.Controls.Add(Me.Label4)
        Me.grb115BA.Controls.Add(Me.Label1)
        Me.grb115BA.Controls.Add(Me.Label461)
        Me.grb115BA.Controls.Add(Me.mskSection115CurrAYDate)
        Me.grb115BA.Controls.Add(Me.txtSection115CurrAYRecNo)
        Me.grb115BA.Controls.Add(Me.lblTurnOverPreYr)
        Me.grb115BA.Controls.Add(Me.chk115BAB)
        Me.grb115BA.Controls.Add(Me.chk115BA)
        Me.grb115BA.Controls.Add(Me.chkTotalTurnOver)
        Me.grb115BA.Controls.Add(Me.chk115BAA)
        Me.grb115BA.Controls.Add(Me.lbl115dtls)
        Me.grb115BA.Controls.Add(Me.lblTurnOver)
        Me.grb115BA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb115BA.Location = New System.Drawing.Point(5, 571)
        Me.grb115BA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grb115BA, True)
        Me.grb115BA.Name = "grb115BA"
        Me.grb115BA.Padding = New System.Windows.Forms.Padding(4)
        Me.grb115BA.Size = New System.Drawing.Size(1304, 173)
        Me.grb115BA.TabIndex = 300
        Me.grb115BA.TabStop = False
        Me.grb115BA.Text = "Special rates applicable to Domestic Comapany only"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grb115BA, "")
        Me.grb115BA.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label5, "")
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkRed
        Me.Label5.Location = New System.Drawing.Point(1161, 81)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label5, True)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 20)
        Me.Label5.TabIndex = 489
        Me.Label5.Text = "AY"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label5, "")
        '
        'cboSection115BAnoAY
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboSection115BAnoAY, "SelectedValueChanged")
        Me.cboSection115BAnoAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSection115BAnoAY.FormattingEnabled = True
        Me.cboSection115BAnoAY.Items.AddRange(New Object() {"2017-18", "2018-19", "2019-20", "2020-21", "2021-22", "2022-23", "2023-24", "2024-25", "2025-26", "2026-27"})
        Me.cboSection115BAnoAY.Location = New System.Drawing.Point(1199, 79)
        Me.cboSection115BAnoAY.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboSection115BAnoAY, True)
        Me.cboSection115BAnoAY.Name = "cboSection115BAnoAY"
        Me.cboSection115BAnoAY.Size = New System.Drawing.Size(97, 25)
        Me.cboSection115BAnoAY.TabIndex = 488
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboSection115BAnoAY, "SelectedValue")
        '
        'cbo115BA
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cbo115BA, "SelectedValueChanged")
        Me.cbo115BA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo115BA.FormattingEnabled = True
        Me.cbo115BA.Items.AddRange(New Object() {"115BA", "115BAA", "115BAB", "NA"})
        Me.cbo115BA.Location = New System.Drawing.Point(1199, 51)
        Me.cbo115BA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cbo115BA, True)
        Me.cbo115BA.Name = "cbo115BA"
        Me.cbo115BA.Size = New System.Drawing.Size(97, 25)
        Me.cbo115BA.TabIndex = 487
        Me.ToolTip1.SetToolTip(Me.cbo115BA, "If Yes then Select AY below")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cbo115BA, "SelectedValue")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkRed
        Me.Label4.Location = New System.Drawing.Point(518, 57)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(578, 20)
        Me.Label4.TabIndex = 486
        Me.Label4.Text = "Have you opted section 115BA/115BAA/115BAB any previous year?"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(537, 79)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(453, 20)
        Me.Label1.TabIndex = 485
        Me.Label1.Text = "If Yes then Ack No/Date of PreYear otherwise Current Year."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        '
        'Label461
        '
        Me.Label461.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label461, "")
        Me.Label461.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label461.ForeColor = System.Drawing.Color.DarkRed
        Me.Label461.Location = New System.Drawing.Point(958, 109)
        Me.Label461.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label461, True)
        Me.Label461.Name = "Label461"
        Me.Label461.Size = New System.Drawing.Size(113, 20)
        Me.Label461.TabIndex = 484
        Me.Label461.Text = "Date of filling "
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label461, "")
        '
        'mskSection115CurrAYDate
        '
        Me.mskSection115CurrAYDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.mskSection115CurrAYDate, "")
        Me.mskSection115CurrAYDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskSection115CurrAYDate.Location = New System.Drawing.Point(1084, 105)
        Me.mskSection115CurrAYDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskSection115CurrAYDate.Mask = "00/00/0000"
        Me.FormChangedComponent1.SetMonitorForChanges(Me.mskSection115CurrAYDate, True)
        Me.mskSection115CurrAYDate.Name = "mskSection115CurrAYDate"
        Me.mskSection115CurrAYDate.Size = New System.Drawing.Size(124, 23)
        Me.mskSection115CurrAYDate.TabIndex = 483
        Me.mskSection115CurrAYDate.ValidatingType = GetType(Date)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.mskSection115CurrAYDate, "")
        '
        'txtSection115CurrAYRecNo
        '
        Me.txtSection115CurrAYRecNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSection115CurrAYRecNo, "TextChanged")
        Me.txtSection115CurrAYRecNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSection115CurrAYRecNo.Location = New System.Drawing.Point(637, 106)
        Me.txtSection115CurrAYRecNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSection115CurrAYRecNo.MaxLength = 15
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSection115CurrAYRecNo, True)
        Me.txtSection115CurrAYRecNo.Name = "txtSection115CurrAYRecNo"
        Me.txtSection115CurrAYRecNo.Size = New System.Drawing.Size(306, 23)
        Me.txtSection115CurrAYRecNo.TabIndex = 482
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSection115CurrAYRecNo, "Text")
        '
        'lblTurnOverPreYr
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblTurnOverPreYr, "")
        Me.lblTurnOverPreYr.Location = New System.Drawing.Point(581, 157)
        Me.lblTurnOverPreYr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblTurnOverPreYr, True)
        Me.lblTurnOverPreYr.Name = "lblTurnOverPreYr"
        Me.lblTurnOverPreYr.Size = New System.Drawing.Size(215, 26)
        Me.lblTurnOverPreYr.TabIndex = 305
        Me.lblTurnOverPreYr.Text = "."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblTurnOverPreYr, "")
        '
        'chk115BAB
        '
        Me.chk115BAB.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chk115BAB, "CheckedChanged")
        Me.chk115BAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chk115BAB.ForeColor = System.Drawing.Color.DarkRed
        Me.chk115BAB.Location = New System.Drawing.Point(15, 77)
        Me.chk115BAB.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chk115BAB, True)
        Me.chk115BAB.Name = "chk115BAB"
        Me.chk115BAB.Size = New System.Drawing.Size(388, 22)
        Me.chk115BAB.TabIndex = 304
        Me.chk115BAB.Text = "Opted for Section 115BAB ? Tax will be @ 15%."
        Me.chk115BAB.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chk115BAB, "Checked")
        Me.chk115BAB.Visible = False
        '
        'chk115BA
        '
        Me.chk115BA.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chk115BA, "CheckedChanged")
        Me.chk115BA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chk115BA.ForeColor = System.Drawing.Color.DarkRed
        Me.chk115BA.Location = New System.Drawing.Point(15, 103)
        Me.chk115BA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chk115BA, True)
        Me.chk115BA.Name = "chk115BA"
        Me.chk115BA.Size = New System.Drawing.Size(382, 22)
        Me.chk115BA.TabIndex = 303
        Me.chk115BA.Text = "Opted for Section 115BA ? Tax will be @  25%."
        Me.chk115BA.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chk115BA, "Checked")
        Me.chk115BA.Visible = False
        '
        'chkTotalTurnOver
        '
        Me.chkTotalTurnOver.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkTotalTurnOver, "CheckedChanged")
        Me.chkTotalTurnOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkTotalTurnOver.ForeColor = System.Drawing.Color.DarkRed
        Me.chkTotalTurnOver.Location = New System.Drawing.Point(15, 130)
        Me.chkTotalTurnOver.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkTotalTurnOver, True)
        Me.chkTotalTurnOver.Name = "chkTotalTurnOver"
        Me.chkTotalTurnOver.Size = New System.Drawing.Size(853, 22)
        Me.chkTotalTurnOver.TabIndex = 302
        Me.chkTotalTurnOver.Text = "Whether Total Turnover / Gross Receipts in the Previous Year 2014-15 is below ₹ 5 crore? Tax will be @ 29%"
        Me.chkTotalTurnOver.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkTotalTurnOver, "Checked")
        Me.chkTotalTurnOver.Visible = False
        '
        'chk115BAA
        '
        Me.chk115BAA.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chk115BAA, "CheckedChanged")
        Me.chk115BAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chk115BAA.ForeColor = System.Drawing.Color.DarkRed
        Me.chk115BAA.Location = New System.Drawing.Point(15, 50)
        Me.chk115BAA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chk115BAA, True)
        Me.chk115BAA.Name = "chk115BAA"
        Me.chk115BAA.Size = New System.Drawing.Size(387, 22)
        Me.chk115BAA.TabIndex = 300
        Me.chk115BAA.Text = "Opted for Section 115BAA ? Tax will be @ 22%."
        Me.chk115BAA.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chk115BAA, "Checked")
        Me.chk115BAA.Visible = False
        '
        'lbl115dtls
        '
        Me.lbl115dtls.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lbl115dtls, "")
        Me.lbl115dtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl115dtls.Location = New System.Drawing.Point(476, 1)
        Me.lbl115dtls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lbl115dtls, True)
        Me.lbl115dtls.Name = "lbl115dtls"
        Me.lbl115dtls.Size = New System.Drawing.Size(446, 18)
        Me.lbl115dtls.TabIndex = 295
        Me.lbl115dtls.TabStop = True
        Me.lbl115dtls.Text = "Click here for details of Section 115BA / 115BAA / 115BAB"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lbl115dtls, "")
        Me.lbl115dtls.Visible = False
        '
        'lblTurnOver
        '
        Me.lblTurnOver.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblTurnOver, "")
        Me.lblTurnOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurnOver.Location = New System.Drawing.Point(44, 157)
        Me.lblTurnOver.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblTurnOver, True)
        Me.lblTurnOver.Name = "lblTurnOver"
        Me.lblTurnOver.Size = New System.Drawing.Size(446, 20)
        Me.lblTurnOver.TabIndex = 46
        Me.lblTurnOver.Text = "Total Turnover or Gross Receipts in the Financial Year Rs."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblTurnOver, "")
        Me.lblTurnOver.Visible = False
        '
        'lbl115BA
        '
        Me.lbl115BA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lbl115BA, "")
        Me.lbl115BA.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl115BA.Location = New System.Drawing.Point(148, 764)
        Me.lbl115BA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lbl115BA, True)
        Me.lbl115BA.Name = "lbl115BA"
        Me.lbl115BA.Size = New System.Drawing.Size(73, 33)
        Me.lbl115BA.TabIndex = 45
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lbl115BA, "")
        Me.lbl115BA.Visible = False
        '
        'grbPartnerDetails
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbPartnerDetails, "")
        Me.grbPartnerDetails.Controls.Add(Me.picVeriPAN)
        Me.grbPartnerDetails.Controls.Add(Me.chkRetiredPartner)
        Me.grbPartnerDetails.Controls.Add(Me.txtSalaryPaid)
        Me.grbPartnerDetails.Controls.Add(Me.btnDeletePartner)
        Me.grbPartnerDetails.Controls.Add(Me.cboCreateTable)
        Me.grbPartnerDetails.Controls.Add(Me.btnCreateTable)
        Me.grbPartnerDetails.Controls.Add(Me.btnClosePartner)
        Me.grbPartnerDetails.Controls.Add(Me.btnSavePartner)
        Me.grbPartnerDetails.Controls.Add(Me.sprPartnersDetails)
        Me.grbPartnerDetails.Controls.Add(Me.txtCapitalBalance)
        Me.grbPartnerDetails.Controls.Add(Me.txtInterest)
        Me.grbPartnerDetails.Controls.Add(Me.txtSalaryAllowable)
        Me.grbPartnerDetails.Controls.Add(Me.txtSalaryRatio)
        Me.grbPartnerDetails.Controls.Add(Me.txtProfit)
        Me.grbPartnerDetails.Controls.Add(Me.Label3)
        Me.grbPartnerDetails.Controls.Add(Me.txtProfitRatio)
        Me.grbPartnerDetails.Controls.Add(Me.chkAutoCalcPartnerDetail)
        Me.grbPartnerDetails.Controls.Add(Me.btnFullScreen)
        Me.grbPartnerDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grbPartnerDetails.Location = New System.Drawing.Point(477, 337)
        Me.grbPartnerDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbPartnerDetails, True)
        Me.grbPartnerDetails.Name = "grbPartnerDetails"
        Me.grbPartnerDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grbPartnerDetails.Size = New System.Drawing.Size(362, 225)
        Me.grbPartnerDetails.TabIndex = 15
        Me.grbPartnerDetails.TabStop = False
        Me.grbPartnerDetails.Text = "Partners Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbPartnerDetails, "")
        Me.grbPartnerDetails.Visible = False
        '
        'picVeriPAN
        '
        Me.picVeriPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picVeriPAN, "")
        Me.picVeriPAN.Image = CType(resources.GetObject("picVeriPAN.Image"), System.Drawing.Image)
        Me.picVeriPAN.Location = New System.Drawing.Point(6, 23)
        Me.picVeriPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picVeriPAN, True)
        Me.picVeriPAN.Name = "picVeriPAN"
        Me.picVeriPAN.Size = New System.Drawing.Size(29, 19)
        Me.picVeriPAN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picVeriPAN.TabIndex = 297
        Me.picVeriPAN.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picVeriPAN, "Click to Fill Authorized Person Details From Verification")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picVeriPAN, "")
        '
        'chkRetiredPartner
        '
        Me.chkRetiredPartner.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkRetiredPartner, "CheckedChanged")
        Me.chkRetiredPartner.Location = New System.Drawing.Point(247, 23)
        Me.chkRetiredPartner.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkRetiredPartner, True)
        Me.chkRetiredPartner.Name = "chkRetiredPartner"
        Me.chkRetiredPartner.Size = New System.Drawing.Size(236, 22)
        Me.chkRetiredPartner.TabIndex = 50
        Me.chkRetiredPartner.Text = "Do Not Add Retired Partner"
        Me.ToolTip1.SetToolTip(Me.chkRetiredPartner, "Select this option if you do not want to add retired partner details in the total calculation.")
        Me.chkRetiredPartner.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkRetiredPartner, "Checked")
        '
        'txtSalaryPaid
        '
        Me.txtSalaryPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSalaryPaid, "TextChanged")
        Me.txtSalaryPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalaryPaid.Location = New System.Drawing.Point(695, 305)
        Me.txtSalaryPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSalaryPaid, True)
        Me.txtSalaryPaid.Name = "txtSalaryPaid"
        Me.txtSalaryPaid.ReadOnly = True
        Me.txtSalaryPaid.Size = New System.Drawing.Size(105, 26)
        Me.txtSalaryPaid.TabIndex = 49
        Me.txtSalaryPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSalaryPaid, "Salary Paid")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSalaryPaid, "Text")
        '
        'btnDeletePartner
        '
        Me.btnDeletePartner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeletePartner, "")
        Me.btnDeletePartner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeletePartner.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeletePartner.Location = New System.Drawing.Point(24, 305)
        Me.btnDeletePartner.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeletePartner, True)
        Me.btnDeletePartner.Name = "btnDeletePartner"
        Me.btnDeletePartner.Size = New System.Drawing.Size(101, 31)
        Me.btnDeletePartner.TabIndex = 48
        Me.btnDeletePartner.Text = "Delete"
        Me.btnDeletePartner.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.btnDeletePartner, "Delete Partner Details.")
        Me.btnDeletePartner.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeletePartner, "")
        '
        'cboCreateTable
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboCreateTable, "SelectedValueChanged")
        Me.cboCreateTable.FormattingEnabled = True
        Me.cboCreateTable.Location = New System.Drawing.Point(1193, 15)
        Me.cboCreateTable.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboCreateTable, True)
        Me.cboCreateTable.Name = "cboCreateTable"
        Me.cboCreateTable.Size = New System.Drawing.Size(160, 26)
        Me.cboCreateTable.TabIndex = 47
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboCreateTable, "SelectedValue")
        Me.cboCreateTable.Visible = False
        '
        'btnCreateTable
        '
        Me.btnCreateTable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCreateTable, "")
        Me.btnCreateTable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateTable.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreateTable.Location = New System.Drawing.Point(839, 13)
        Me.btnCreateTable.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCreateTable, True)
        Me.btnCreateTable.Name = "btnCreateTable"
        Me.btnCreateTable.Size = New System.Drawing.Size(347, 32)
        Me.btnCreateTable.TabIndex = 46
        Me.btnCreateTable.Text = "Create &Table if Change in Constitution"
        Me.ToolTip1.SetToolTip(Me.btnCreateTable, "If changes in Contitution within the year.")
        Me.btnCreateTable.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCreateTable, "")
        '
        'btnClosePartner
        '
        Me.btnClosePartner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnClosePartner, "")
        Me.btnClosePartner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClosePartner.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClosePartner.Location = New System.Drawing.Point(1123, 305)
        Me.btnClosePartner.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnClosePartner, True)
        Me.btnClosePartner.Name = "btnClosePartner"
        Me.btnClosePartner.Size = New System.Drawing.Size(117, 31)
        Me.btnClosePartner.TabIndex = 44
        Me.btnClosePartner.Text = "&Close"
        Me.btnClosePartner.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnClosePartner, "")
        Me.btnClosePartner.Visible = False
        '
        'btnSavePartner
        '
        Me.btnSavePartner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSavePartner, "")
        Me.btnSavePartner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavePartner.Location = New System.Drawing.Point(128, 305)
        Me.btnSavePartner.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSavePartner, True)
        Me.btnSavePartner.Name = "btnSavePartner"
        Me.btnSavePartner.Size = New System.Drawing.Size(117, 31)
        Me.btnSavePartner.TabIndex = 45
        Me.btnSavePartner.Text = "&Save"
        Me.btnSavePartner.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnSavePartner, "Save Partners Details")
        Me.btnSavePartner.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSavePartner, "")
        '
        'sprPartnersDetails
        '
        Me.sprPartnersDetails.About = "3.0.2004.2005"
        Me.sprPartnersDetails.AccessibleDescription = "sprPartnersDetails, Sheet1, Row 0, Column 0, "
        Me.sprPartnersDetails.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.sprPartnersDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprPartnersDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprPartnersDetails, "")
        Me.sprPartnersDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartnersDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprPartnersDetails.EditModeReplace = True
        Me.sprPartnersDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartnersDetails.HorizontalScrollBarHeight = 13
        Me.sprPartnersDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartnersDetails.Location = New System.Drawing.Point(4, 47)
        Me.sprPartnersDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprPartnersDetails, True)
        Me.sprPartnersDetails.Name = "sprPartnersDetails"
        Me.sprPartnersDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartnersDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartnersDetails_Sheet1})
        Me.sprPartnersDetails.Size = New System.Drawing.Size(1616, 252)
        Me.sprPartnersDetails.TabIndex = 1
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartnersDetails.TextTipAppearance = TipAppearance5
        Me.sprPartnersDetails.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprPartnersDetails, "")
        Me.sprPartnersDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartnersDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartnersDetails_Sheet1
        '
        Me.sprPartnersDetails_Sheet1.Reset()
        Me.sprPartnersDetails_Sheet1.SheetName = "Sheet1"
        Me.sprPartnersDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartnersDetails_Sheet1.ColumnCount = 21
        Me.sprPartnersDetails_Sheet1.RowCount = 5
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Partners"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Profit Ratio "
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Profit"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Salary Ratio"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Salary Paid"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Salary Allowable"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Interest"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Capital Balance as on 31 March"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Rate of Interest on Capital"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Address"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "City"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "State"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "PIN"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "PAN Status"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Partner Identification No. in Case of LLP"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Admitted/Retired"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Date of Admission/Retired"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Aadhaar Number"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Country Name"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "Zip Code (if not India)"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartnersDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartnersDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 37.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprPartnersDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType6
        Me.sprPartnersDetails_Sheet1.Columns.Get(0).Label = "Name of the Partners"
        Me.sprPartnersDetails_Sheet1.Columns.Get(0).Width = 191.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprPartnersDetails_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.sprPartnersDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartnersDetails_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprPartnersDetails_Sheet1.Columns.Get(1).Width = 103.0!
        PercentCellType1.MaximumValue = 1.0R
        PercentCellType1.MinimumValue = 0R
        Me.sprPartnersDetails_Sheet1.Columns.Get(2).CellType = PercentCellType1
        Me.sprPartnersDetails_Sheet1.Columns.Get(2).Label = "Profit Ratio "
        Me.sprPartnersDetails_Sheet1.Columns.Get(2).Width = 49.0!
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        NumberCellType21.ShowSeparator = True
        Me.sprPartnersDetails_Sheet1.Columns.Get(3).CellType = NumberCellType21
        Me.sprPartnersDetails_Sheet1.Columns.Get(3).Label = "Profit"
        Me.sprPartnersDetails_Sheet1.Columns.Get(3).Width = 81.0!
        PercentCellType2.MaximumValue = 1.0R
        PercentCellType2.MinimumValue = 0R
        Me.sprPartnersDetails_Sheet1.Columns.Get(4).CellType = PercentCellType2
        Me.sprPartnersDetails_Sheet1.Columns.Get(4).Label = "Salary Ratio"
        Me.sprPartnersDetails_Sheet1.Columns.Get(4).Width = 55.0!
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        NumberCellType22.ShowSeparator = True
        Me.sprPartnersDetails_Sheet1.Columns.Get(5).CellType = NumberCellType22
        Me.sprPartnersDetails_Sheet1.Columns.Get(5).Label = "Salary Paid"
        Me.sprPartnersDetails_Sheet1.Columns.Get(5).Width = 78.0!
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        NumberCellType23.ShowSeparator = True
        Me.sprPartnersDetails_Sheet1.Columns.Get(6).CellType = NumberCellType23
        Me.sprPartnersDetails_Sheet1.Columns.Get(6).Label = "Salary Allowable"
        Me.sprPartnersDetails_Sheet1.Columns.Get(6).Width = 78.0!
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        NumberCellType24.ShowSeparator = True
        Me.sprPartnersDetails_Sheet1.Columns.Get(7).CellType = NumberCellType24
        Me.sprPartnersDetails_Sheet1.Columns.Get(7).Label = "Interest"
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999999.0R
        NumberCellType25.ShowSeparator = True
        Me.sprPartnersDetails_Sheet1.Columns.Get(8).CellType = NumberCellType25
        Me.sprPartnersDetails_Sheet1.Columns.Get(8).Label = "Capital Balance as on 31 March"
        Me.sprPartnersDetails_Sheet1.Columns.Get(8).Width = 108.0!
        NumberCellType26.DecimalPlaces = 2
        NumberCellType26.MaximumValue = 100.0R
        NumberCellType26.MinimumValue = 0R
        Me.sprPartnersDetails_Sheet1.Columns.Get(9).CellType = NumberCellType26
        Me.sprPartnersDetails_Sheet1.Columns.Get(9).Label = "Rate of Interest on Capital"
        Me.sprPartnersDetails_Sheet1.Columns.Get(9).Width = 106.0!
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprPartnersDetails_Sheet1.Columns.Get(10).CellType = TextCellType5
        Me.sprPartnersDetails_Sheet1.Columns.Get(10).Label = "Address"
        Me.sprPartnersDetails_Sheet1.Columns.Get(10).Width = 135.0!
        TextCellType6.WordWrap = True
        Me.sprPartnersDetails_Sheet1.Columns.Get(11).CellType = TextCellType6
        Me.sprPartnersDetails_Sheet1.Columns.Get(11).Label = "City"
        Me.sprPartnersDetails_Sheet1.Columns.Get(11).Width = 98.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprPartnersDetails_Sheet1.Columns.Get(12).CellType = ComboBoxCellType7
        Me.sprPartnersDetails_Sheet1.Columns.Get(12).Label = "State"
        Me.sprPartnersDetails_Sheet1.Columns.Get(12).Width = 121.0!
        Me.sprPartnersDetails_Sheet1.Columns.Get(13).Label = "PIN"
        Me.sprPartnersDetails_Sheet1.Columns.Get(13).Width = 53.0!
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"Individual", "Individual Working Partner(as per expl.4 to sec.40(b))", "Individual_Retired", "HUF", "Firm", "Limited Liability Firm", "AOP_BOI", "Trust", "Artificial Juridical Person", "Co-operative Society", "Domestic_Company", "Foreign_Company", "Local_Authority", "Settler", "Trustee", "Beneficiary", "Principal_Officer", "Executor"}
        ComboBoxCellType8.ListWidth = 0
        ComboBoxCellType8.MaxDrop = 15
        Me.sprPartnersDetails_Sheet1.Columns.Get(14).CellType = ComboBoxCellType8
        Me.sprPartnersDetails_Sheet1.Columns.Get(14).Label = "PAN Status"
        Me.sprPartnersDetails_Sheet1.Columns.Get(14).Width = 94.0!
        TextCellType7.MaxLength = 8
        Me.sprPartnersDetails_Sheet1.Columns.Get(15).CellType = TextCellType7
        Me.sprPartnersDetails_Sheet1.Columns.Get(15).Label = "Partner Identification No. in Case of LLP"
        Me.sprPartnersDetails_Sheet1.Columns.Get(15).Width = 164.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"Admitted", "Retired"}
        Me.sprPartnersDetails_Sheet1.Columns.Get(16).CellType = ComboBoxCellType9
        Me.sprPartnersDetails_Sheet1.Columns.Get(16).Label = "Admitted/Retired"
        Me.sprPartnersDetails_Sheet1.Columns.Get(16).Width = 96.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprPartnersDetails_Sheet1.Columns.Get(17).CellType = MaskCellType2
        Me.sprPartnersDetails_Sheet1.Columns.Get(17).Label = "Date of Admission/Retired"
        Me.sprPartnersDetails_Sheet1.Columns.Get(17).Width = 125.0!
        TextCellType8.MaxLength = 50
        Me.sprPartnersDetails_Sheet1.Columns.Get(18).CellType = TextCellType8
        Me.sprPartnersDetails_Sheet1.Columns.Get(18).Label = "Aadhaar Number"
        Me.sprPartnersDetails_Sheet1.Columns.Get(18).Width = 140.0!
        Me.sprPartnersDetails_Sheet1.Columns.Get(19).Label = "Country Name"
        Me.sprPartnersDetails_Sheet1.Columns.Get(19).Width = 88.0!
        TextCellType9.MaxLength = 8
        Me.sprPartnersDetails_Sheet1.Columns.Get(20).CellType = TextCellType9
        Me.sprPartnersDetails_Sheet1.Columns.Get(20).Label = "Zip Code (if not India)"
        Me.sprPartnersDetails_Sheet1.Columns.Get(20).Width = 84.0!
        Me.sprPartnersDetails_Sheet1.FrozenColumnCount = 2
        Me.sprPartnersDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPartnersDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPartnersDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartnersDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartnersDetails_Sheet1.Rows.Default.Height = 22.0!
        Me.sprPartnersDetails_Sheet1.Rows.Get(0).Height = 21.0!
        Me.sprPartnersDetails_Sheet1.Rows.Get(1).Height = 21.0!
        Me.sprPartnersDetails_Sheet1.Rows.Get(2).Height = 21.0!
        Me.sprPartnersDetails_Sheet1.Rows.Get(3).Height = 21.0!
        Me.sprPartnersDetails_Sheet1.Rows.Get(4).Height = 21.0!
        Me.sprPartnersDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartnersDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartnersDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprPartnersDetails.SetViewportLeftColumn(0, 0, 2)
        Me.sprPartnersDetails.SetActiveViewport(0, 0, -1)
        '
        'txtCapitalBalance
        '
        Me.txtCapitalBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtCapitalBalance, "TextChanged")
        Me.txtCapitalBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapitalBalance.Location = New System.Drawing.Point(1015, 305)
        Me.txtCapitalBalance.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtCapitalBalance, True)
        Me.txtCapitalBalance.Name = "txtCapitalBalance"
        Me.txtCapitalBalance.ReadOnly = True
        Me.txtCapitalBalance.Size = New System.Drawing.Size(105, 26)
        Me.txtCapitalBalance.TabIndex = 43
        Me.txtCapitalBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCapitalBalance, "Capital Balance")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtCapitalBalance, "Text")
        '
        'txtInterest
        '
        Me.txtInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtInterest, "TextChanged")
        Me.txtInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest.Location = New System.Drawing.Point(908, 305)
        Me.txtInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtInterest, True)
        Me.txtInterest.Name = "txtInterest"
        Me.txtInterest.ReadOnly = True
        Me.txtInterest.Size = New System.Drawing.Size(105, 26)
        Me.txtInterest.TabIndex = 42
        Me.txtInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtInterest, "Interest")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtInterest, "Text")
        '
        'txtSalaryAllowable
        '
        Me.txtSalaryAllowable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSalaryAllowable, "TextChanged")
        Me.txtSalaryAllowable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalaryAllowable.Location = New System.Drawing.Point(801, 305)
        Me.txtSalaryAllowable.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSalaryAllowable, True)
        Me.txtSalaryAllowable.Name = "txtSalaryAllowable"
        Me.txtSalaryAllowable.ReadOnly = True
        Me.txtSalaryAllowable.Size = New System.Drawing.Size(105, 26)
        Me.txtSalaryAllowable.TabIndex = 41
        Me.txtSalaryAllowable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSalaryAllowable, "Salary Allowable")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSalaryAllowable, "Text")
        '
        'txtSalaryRatio
        '
        Me.txtSalaryRatio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSalaryRatio, "TextChanged")
        Me.txtSalaryRatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalaryRatio.Location = New System.Drawing.Point(619, 305)
        Me.txtSalaryRatio.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSalaryRatio, True)
        Me.txtSalaryRatio.Name = "txtSalaryRatio"
        Me.txtSalaryRatio.ReadOnly = True
        Me.txtSalaryRatio.Size = New System.Drawing.Size(74, 26)
        Me.txtSalaryRatio.TabIndex = 40
        Me.txtSalaryRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSalaryRatio, "Salary Ratio")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSalaryRatio, "Text")
        '
        'txtProfit
        '
        Me.txtProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtProfit, "TextChanged")
        Me.txtProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfit.Location = New System.Drawing.Point(512, 305)
        Me.txtProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtProfit, True)
        Me.txtProfit.Name = "txtProfit"
        Me.txtProfit.ReadOnly = True
        Me.txtProfit.Size = New System.Drawing.Size(105, 26)
        Me.txtProfit.TabIndex = 39
        Me.txtProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtProfit, "Profit")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtProfit, "Text")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label3, "")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(384, 309)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label3, True)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 20)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Total"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label3, "")
        '
        'txtProfitRatio
        '
        Me.txtProfitRatio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtProfitRatio, "TextChanged")
        Me.txtProfitRatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfitRatio.Location = New System.Drawing.Point(441, 305)
        Me.txtProfitRatio.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtProfitRatio, True)
        Me.txtProfitRatio.Name = "txtProfitRatio"
        Me.txtProfitRatio.ReadOnly = True
        Me.txtProfitRatio.Size = New System.Drawing.Size(69, 26)
        Me.txtProfitRatio.TabIndex = 37
        Me.txtProfitRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtProfitRatio, "Profit Ratio")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtProfitRatio, "Text")
        '
        'chkAutoCalcPartnerDetail
        '
        Me.chkAutoCalcPartnerDetail.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkAutoCalcPartnerDetail, "CheckedChanged")
        Me.chkAutoCalcPartnerDetail.Checked = True
        Me.chkAutoCalcPartnerDetail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoCalcPartnerDetail.Location = New System.Drawing.Point(43, 23)
        Me.chkAutoCalcPartnerDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkAutoCalcPartnerDetail, True)
        Me.chkAutoCalcPartnerDetail.Name = "chkAutoCalcPartnerDetail"
        Me.chkAutoCalcPartnerDetail.Size = New System.Drawing.Size(153, 22)
        Me.chkAutoCalcPartnerDetail.TabIndex = 6
        Me.chkAutoCalcPartnerDetail.Text = "Auto Calculation"
        Me.chkAutoCalcPartnerDetail.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkAutoCalcPartnerDetail, "Checked")
        '
        'btnFullScreen
        '
        Me.btnFullScreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnFullScreen, "")
        Me.btnFullScreen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFullScreen.Location = New System.Drawing.Point(247, 305)
        Me.btnFullScreen.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnFullScreen, True)
        Me.btnFullScreen.Name = "btnFullScreen"
        Me.btnFullScreen.Size = New System.Drawing.Size(113, 31)
        Me.btnFullScreen.TabIndex = 5
        Me.btnFullScreen.Text = "Co&py Data"
        Me.ToolTip1.SetToolTip(Me.btnFullScreen, "Copy Partners Details from Previous Year")
        Me.btnFullScreen.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnFullScreen, "")
        '
        'grbFirmSalInt
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbFirmSalInt, "")
        Me.grbFirmSalInt.Controls.Add(Me.LinkRecalBF)
        Me.grbFirmSalInt.Controls.Add(Me.ChkEditBookProfit)
        Me.grbFirmSalInt.Controls.Add(Me.LinkLabel1)
        Me.grbFirmSalInt.Controls.Add(Me.lblPartnerMsg)
        Me.grbFirmSalInt.Controls.Add(Me.sprFirmSalInt)
        Me.grbFirmSalInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grbFirmSalInt.Location = New System.Drawing.Point(17, 380)
        Me.grbFirmSalInt.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbFirmSalInt, True)
        Me.grbFirmSalInt.Name = "grbFirmSalInt"
        Me.grbFirmSalInt.Padding = New System.Windows.Forms.Padding(4)
        Me.grbFirmSalInt.Size = New System.Drawing.Size(1271, 70)
        Me.grbFirmSalInt.TabIndex = 14
        Me.grbFirmSalInt.TabStop = False
        Me.grbFirmSalInt.Text = "Non-Professional Firm - Partner's Interest and Remuneration Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbFirmSalInt, "")
        Me.grbFirmSalInt.Visible = False
        '
        'LinkRecalBF
        '
        Me.LinkRecalBF.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkRecalBF, "")
        Me.LinkRecalBF.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkRecalBF.Location = New System.Drawing.Point(1201, 38)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkRecalBF, True)
        Me.LinkRecalBF.Name = "LinkRecalBF"
        Me.LinkRecalBF.Size = New System.Drawing.Size(128, 17)
        Me.LinkRecalBF.TabIndex = 493
        Me.LinkRecalBF.TabStop = True
        Me.LinkRecalBF.Text = "Re-Cal. Book Profit"
        Me.ToolTip1.SetToolTip(Me.LinkRecalBF, resources.GetString("LinkRecalBF.ToolTip"))
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkRecalBF, "")
        Me.LinkRecalBF.Visible = False
        '
        'ChkEditBookProfit
        '
        Me.ChkEditBookProfit.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.ChkEditBookProfit, "CheckedChanged")
        Me.ChkEditBookProfit.Location = New System.Drawing.Point(1104, 29)
        Me.ChkEditBookProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.ChkEditBookProfit, True)
        Me.ChkEditBookProfit.Name = "ChkEditBookProfit"
        Me.ChkEditBookProfit.Size = New System.Drawing.Size(59, 22)
        Me.ChkEditBookProfit.TabIndex = 19
        Me.ChkEditBookProfit.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.ChkEditBookProfit, "Select to edit book profit and salary allowable")
        Me.ChkEditBookProfit.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.ChkEditBookProfit, "Checked")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkLabel1, "")
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(1201, 14)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkLabel1, True)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(97, 17)
        Me.LinkLabel1.TabIndex = 18
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "DIT Calculator"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, resources.GetString("LinkLabel1.ToolTip"))
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkLabel1, "")
        '
        'lblPartnerMsg
        '
        Me.lblPartnerMsg.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblPartnerMsg, "")
        Me.lblPartnerMsg.ForeColor = System.Drawing.Color.Maroon
        Me.lblPartnerMsg.Location = New System.Drawing.Point(8, 106)
        Me.lblPartnerMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblPartnerMsg, True)
        Me.lblPartnerMsg.Name = "lblPartnerMsg"
        Me.lblPartnerMsg.Size = New System.Drawing.Size(847, 18)
        Me.lblPartnerMsg.TabIndex = 17
        Me.lblPartnerMsg.Text = "From AY 2017-18, Deduction of Interest and Remuneration will not be available to a Firm if sec 44AD applicable."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblPartnerMsg, "")
        '
        'sprFirmSalInt
        '
        Me.sprFirmSalInt.About = "3.0.2004.2005"
        Me.sprFirmSalInt.AccessibleDescription = "sprFirmSalInt, Sheet1, Row 0, Column 0, "
        Me.sprFirmSalInt.BackColor = System.Drawing.Color.Transparent
        Me.sprFirmSalInt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprFirmSalInt, "")
        Me.sprFirmSalInt.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFirmSalInt.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprFirmSalInt.EditModeReplace = True
        Me.sprFirmSalInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFirmSalInt.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFirmSalInt.Location = New System.Drawing.Point(5, 25)
        Me.sprFirmSalInt.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprFirmSalInt, True)
        Me.sprFirmSalInt.Name = "sprFirmSalInt"
        Me.sprFirmSalInt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFirmSalInt.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFirmSalInt_Sheet1})
        Me.sprFirmSalInt.Size = New System.Drawing.Size(1091, 77)
        Me.sprFirmSalInt.TabIndex = 16
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFirmSalInt.TextTipAppearance = TipAppearance6
        Me.sprFirmSalInt.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprFirmSalInt, "")
        Me.sprFirmSalInt.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprFirmSalInt_Sheet1
        '
        Me.sprFirmSalInt_Sheet1.Reset()
        Me.sprFirmSalInt_Sheet1.SheetName = "Sheet1"
        Me.sprFirmSalInt_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFirmSalInt_Sheet1.ColumnCount = 6
        Me.sprFirmSalInt_Sheet1.RowCount = 1
        Me.sprFirmSalInt_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprFirmSalInt_Sheet1.Cells.Get(0, 5).Locked = True
        Me.sprFirmSalInt_Sheet1.Cells.Get(0, 5).Note = resources.GetString("resource.Note")
        Me.sprFirmSalInt_Sheet1.Cells.Get(0, 5).NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprFirmSalInt_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Business Name"
        Me.sprFirmSalInt_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Interest To Partners"
        Me.sprFirmSalInt_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Interest Disallowable"
        Me.sprFirmSalInt_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Salary To Partners"
        Me.sprFirmSalInt_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Book Profit for sec. 40(b)(v)"
        Me.sprFirmSalInt_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Salary Allowable u/s 40(b)(v)"
        Me.sprFirmSalInt_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFirmSalInt_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFirmSalInt_Sheet1.ColumnHeader.Rows.Get(0).Height = 37.0!
        Me.sprFirmSalInt_Sheet1.Columns.Get(0).CellType = TextCellType10
        Me.sprFirmSalInt_Sheet1.Columns.Get(0).Label = "Business Name"
        Me.sprFirmSalInt_Sheet1.Columns.Get(0).Width = 205.0!
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.FixedPoint = False
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -99999999999999.0R
        NumberCellType27.ShowSeparator = True
        Me.sprFirmSalInt_Sheet1.Columns.Get(1).CellType = NumberCellType27
        Me.sprFirmSalInt_Sheet1.Columns.Get(1).Label = "Interest To Partners"
        Me.sprFirmSalInt_Sheet1.Columns.Get(1).Width = 122.0!
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.FixedPoint = False
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        NumberCellType28.ShowSeparator = True
        Me.sprFirmSalInt_Sheet1.Columns.Get(2).CellType = NumberCellType28
        Me.sprFirmSalInt_Sheet1.Columns.Get(2).Label = "Interest Disallowable"
        Me.sprFirmSalInt_Sheet1.Columns.Get(2).Width = 122.0!
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.FixedPoint = False
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        NumberCellType29.ShowSeparator = True
        Me.sprFirmSalInt_Sheet1.Columns.Get(3).CellType = NumberCellType29
        Me.sprFirmSalInt_Sheet1.Columns.Get(3).Label = "Salary To Partners"
        Me.sprFirmSalInt_Sheet1.Columns.Get(3).Width = 122.0!
        Me.sprFirmSalInt_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.FixedPoint = False
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999999.0R
        NumberCellType30.ShowSeparator = True
        Me.sprFirmSalInt_Sheet1.Columns.Get(4).CellType = NumberCellType30
        Me.sprFirmSalInt_Sheet1.Columns.Get(4).Label = "Book Profit for sec. 40(b)(v)"
        Me.sprFirmSalInt_Sheet1.Columns.Get(4).Locked = True
        Me.sprFirmSalInt_Sheet1.Columns.Get(4).Width = 122.0!
        Me.sprFirmSalInt_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.FixedPoint = False
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999999.0R
        NumberCellType31.ShowSeparator = True
        Me.sprFirmSalInt_Sheet1.Columns.Get(5).CellType = NumberCellType31
        Me.sprFirmSalInt_Sheet1.Columns.Get(5).Label = "Salary Allowable u/s 40(b)(v)"
        Me.sprFirmSalInt_Sheet1.Columns.Get(5).Locked = True
        Me.sprFirmSalInt_Sheet1.Columns.Get(5).Width = 122.0!
        Me.sprFirmSalInt_Sheet1.FrozenColumnCount = 1
        Me.sprFirmSalInt_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFirmSalInt_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFirmSalInt_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFirmSalInt_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFirmSalInt_Sheet1.RowHeader.Visible = False
        Me.sprFirmSalInt_Sheet1.Rows.Get(0).Height = 23.0!
        Me.sprFirmSalInt_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFirmSalInt_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFirmSalInt_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprFirmSalInt_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprFirmSalInt.SetViewportLeftColumn(0, 0, 1)
        Me.sprFirmSalInt.SetActiveViewport(0, 0, -1)
        '
        'sprSetoff
        '
        Me.sprSetoff.About = "3.0.2004.2005"
        Me.sprSetoff.AccessibleDescription = "sprSetoff, Sheet1, Row 0, Column 0, Loss to be set off(Fill this row only if fig. is negative)"
        Me.sprSetoff.BackColor = System.Drawing.Color.Transparent
        Me.sprSetoff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprSetoff, "")
        Me.sprSetoff.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSetoff.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSetoff.EditModeReplace = True
        Me.sprSetoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSetoff.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSetoff.Location = New System.Drawing.Point(352, 332)
        Me.sprSetoff.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprSetoff, True)
        Me.sprSetoff.Name = "sprSetoff"
        Me.sprSetoff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetoff_Sheet1})
        Me.sprSetoff.Size = New System.Drawing.Size(95, 38)
        Me.sprSetoff.TabIndex = 17
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSetoff.TextTipAppearance = TipAppearance7
        Me.sprSetoff.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprSetoff, "")
        Me.sprSetoff.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSetoff.Visible = False
        '
        'sprSetoff_Sheet1
        '
        Me.sprSetoff_Sheet1.Reset()
        Me.sprSetoff_Sheet1.SheetName = "Sheet1"
        Me.sprSetoff_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSetoff_Sheet1.ColumnCount = 4
        Me.sprSetoff_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSetoff_Sheet1.RowCount = 5
        Me.sprSetoff_Sheet1.Cells.Get(0, 0).Value = "Loss to be set off(Fill this row only if fig. is negative)"
        Me.sprSetoff_Sheet1.Cells.Get(0, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSetoff_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprSetoff_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprSetoff_Sheet1.Cells.Get(1, 0).Value = "Income from speculative business "
        Me.sprSetoff_Sheet1.Cells.Get(1, 3).Formula = "RC[-2]-RC[-1]"
        Me.sprSetoff_Sheet1.Cells.Get(1, 3).Locked = True
        Me.sprSetoff_Sheet1.Cells.Get(1, 3).Value = 0R
        Me.sprSetoff_Sheet1.Cells.Get(2, 0).Value = "Income from specified business"
        Me.sprSetoff_Sheet1.Cells.Get(2, 3).Formula = "RC[-2]-RC[-1]"
        Me.sprSetoff_Sheet1.Cells.Get(2, 3).Locked = True
        Me.sprSetoff_Sheet1.Cells.Get(2, 3).Value = 0R
        Me.sprSetoff_Sheet1.Cells.Get(3, 0).ColumnSpan = 2
        Me.sprSetoff_Sheet1.Cells.Get(3, 0).Value = "Total loss set off(ii+iii)"
        Me.sprSetoff_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprSetoff_Sheet1.Cells.Get(3, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprSetoff_Sheet1.Cells.Get(3, 2).Locked = True
        Me.sprSetoff_Sheet1.Cells.Get(3, 2).Value = 0R
        Me.sprSetoff_Sheet1.Cells.Get(3, 3).Locked = True
        Me.sprSetoff_Sheet1.Cells.Get(3, 3).RowSpan = 2
        Me.sprSetoff_Sheet1.Cells.Get(4, 0).ColumnSpan = 2
        Me.sprSetoff_Sheet1.Cells.Get(4, 0).Value = "Loss remaining after set off(i-iv)"
        Me.sprSetoff_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprSetoff_Sheet1.Cells.Get(4, 2).Formula = "R[-4]C-R[-1]C"
        Me.sprSetoff_Sheet1.Cells.Get(4, 2).Locked = True
        Me.sprSetoff_Sheet1.Cells.Get(4, 2).Value = 0R
        Me.sprSetoff_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 4
        Me.sprSetoff_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSetoff_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Intra Head setoff of Business Loss of Current Year"
        Me.sprSetoff_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Interest To Partners"
        Me.sprSetoff_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Interest Disallowable"
        Me.sprSetoff_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Salary To Partners"
        Me.sprSetoff_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Type of Business Income"
        Me.sprSetoff_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Income of current year"
        Me.sprSetoff_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Business loss set off"
        Me.sprSetoff_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Business income remaining after set off"
        Me.sprSetoff_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSetoff_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSetoff_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprSetoff_Sheet1.ColumnHeader.Rows.Get(1).Height = 39.0!
        Me.sprSetoff_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprSetoff_Sheet1.Columns.Get(0).CellType = TextCellType11
        Me.sprSetoff_Sheet1.Columns.Get(0).Label = "Type of Business Income"
        Me.sprSetoff_Sheet1.Columns.Get(0).Width = 310.0!
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.FixedPoint = False
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -99999999999999.0R
        NumberCellType32.ShowSeparator = True
        Me.sprSetoff_Sheet1.Columns.Get(1).CellType = NumberCellType32
        Me.sprSetoff_Sheet1.Columns.Get(1).Label = "Income of current year"
        Me.sprSetoff_Sheet1.Columns.Get(1).Width = 144.0!
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.FixedPoint = False
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999999.0R
        NumberCellType33.ShowSeparator = True
        Me.sprSetoff_Sheet1.Columns.Get(2).CellType = NumberCellType33
        Me.sprSetoff_Sheet1.Columns.Get(2).Label = "Business loss set off"
        Me.sprSetoff_Sheet1.Columns.Get(2).Width = 139.0!
        Me.sprSetoff_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.FixedPoint = False
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = -99999999999999.0R
        NumberCellType34.ShowSeparator = True
        Me.sprSetoff_Sheet1.Columns.Get(3).CellType = NumberCellType34
        Me.sprSetoff_Sheet1.Columns.Get(3).Label = "Business income remaining after set off"
        Me.sprSetoff_Sheet1.Columns.Get(3).Locked = True
        Me.sprSetoff_Sheet1.Columns.Get(3).Width = 151.0!
        Me.sprSetoff_Sheet1.FrozenColumnCount = 1
        Me.sprSetoff_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSetoff_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSetoff_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSetoff_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSetoff_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSetoff_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSetoff_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSetoff_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprSetoff.SetViewportLeftColumn(0, 0, 1)
        Me.sprSetoff.SetActiveViewport(0, 0, -1)
        '
        'grbShareHolders
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbShareHolders, "")
        Me.grbShareHolders.Controls.Add(Me.sprBeneficialOwnersDetail)
        Me.grbShareHolders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbShareHolders.Location = New System.Drawing.Point(832, 325)
        Me.grbShareHolders.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbShareHolders, True)
        Me.grbShareHolders.Name = "grbShareHolders"
        Me.grbShareHolders.Padding = New System.Windows.Forms.Padding(4)
        Me.grbShareHolders.Size = New System.Drawing.Size(165, 44)
        Me.grbShareHolders.TabIndex = 18
        Me.grbShareHolders.TabStop = False
        Me.grbShareHolders.Text = "Shareholders Information"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbShareHolders, "")
        Me.grbShareHolders.Visible = False
        '
        'sprBeneficialOwnersDetail
        '
        Me.sprBeneficialOwnersDetail.About = "3.0.2004.2005"
        Me.sprBeneficialOwnersDetail.AccessibleDescription = "sprBeneficialOwnersDetail, Sheet1, Row 0, Column 0, "
        Me.sprBeneficialOwnersDetail.BackColor = System.Drawing.Color.Transparent
        Me.sprBeneficialOwnersDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprBeneficialOwnersDetail, "")
        Me.sprBeneficialOwnersDetail.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBeneficialOwnersDetail.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBeneficialOwnersDetail.EditModeReplace = True
        Me.sprBeneficialOwnersDetail.Location = New System.Drawing.Point(5, 26)
        Me.sprBeneficialOwnersDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprBeneficialOwnersDetail, True)
        Me.sprBeneficialOwnersDetail.Name = "sprBeneficialOwnersDetail"
        Me.sprBeneficialOwnersDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBeneficialOwnersDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBeneficialOwnersDetail_Sheet1})
        Me.sprBeneficialOwnersDetail.Size = New System.Drawing.Size(1310, 171)
        Me.sprBeneficialOwnersDetail.TabIndex = 0
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBeneficialOwnersDetail.TextTipAppearance = TipAppearance8
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprBeneficialOwnersDetail, "")
        Me.sprBeneficialOwnersDetail.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBeneficialOwnersDetail.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprBeneficialOwnersDetail_Sheet1
        '
        Me.sprBeneficialOwnersDetail_Sheet1.Reset()
        Me.sprBeneficialOwnersDetail_Sheet1.SheetName = "Sheet1"
        Me.sprBeneficialOwnersDetail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBeneficialOwnersDetail_Sheet1.ColumnCount = 7
        Me.sprBeneficialOwnersDetail_Sheet1.RowCount = 5
        Me.sprBeneficialOwnersDetail_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprBeneficialOwnersDetail_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprBeneficialOwnersDetail_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Percentage of beneficial ownership of equity shares"
        Me.sprBeneficialOwnersDetail_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address"
        Me.sprBeneficialOwnersDetail_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "City/Town/District"
        Me.sprBeneficialOwnersDetail_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "State"
        Me.sprBeneficialOwnersDetail_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "PIN"
        Me.sprBeneficialOwnersDetail_Sheet1.ColumnHeader.Rows.Get(0).Height = 38.0!
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(0).Width = 226.0!
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(1).Width = 101.0!
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(2).CellType = NumberCellType35
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(2).Label = "Percentage of beneficial ownership of equity shares"
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(2).Width = 180.0!
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(3).Label = "Address"
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(3).Width = 170.0!
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(4).Label = "City/Town/District"
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(4).Width = 128.0!
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(5).CellType = ComboBoxCellType10
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(5).Label = "State"
        Me.sprBeneficialOwnersDetail_Sheet1.Columns.Get(5).Width = 158.0!
        Me.sprBeneficialOwnersDetail_Sheet1.FrozenColumnCount = 2
        Me.sprBeneficialOwnersDetail_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBeneficialOwnersDetail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprBeneficialOwnersDetail.SetViewportLeftColumn(0, 0, 2)
        Me.sprBeneficialOwnersDetail.SetActiveViewport(0, 0, -1)
        '
        'Panel3
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel3, "")
        Me.Panel3.Controls.Add(Me.grbCrtl)
        Me.Panel3.Controls.Add(Me.lblNewTaxRegime)
        Me.Panel3.Controls.Add(Me.txtNewTaxRegime)
        Me.Panel3.Controls.Add(Me.btnSettOff)
        Me.Panel3.Controls.Add(Me.picNext)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtSpecifiedProfit)
        Me.Panel3.Controls.Add(Me.TStButom)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.txtSpeculationProfit)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txtBussIncome)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 802)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel3, True)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1498, 76)
        Me.Panel3.TabIndex = 39
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel3, "")
        '
        'grbCrtl
        '
        Me.grbCrtl.BackColor = System.Drawing.Color.Transparent
        Me.grbCrtl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbCrtl, "")
        Me.grbCrtl.Controls.Add(Me.Label35)
        Me.grbCrtl.Controls.Add(Me.Label34)
        Me.grbCrtl.Controls.Add(Me.Label33)
        Me.grbCrtl.Controls.Add(Me.Label32)
        Me.grbCrtl.Controls.Add(Me.Label31)
        Me.grbCrtl.Controls.Add(Me.Label30)
        Me.grbCrtl.Controls.Add(Me.Label28)
        Me.grbCrtl.Controls.Add(Me.btnSalary)
        Me.grbCrtl.Controls.Add(Me.btnHP)
        Me.grbCrtl.Controls.Add(Me.btnBusiness)
        Me.grbCrtl.Controls.Add(Me.btnCG)
        Me.grbCrtl.Controls.Add(Me.btnTaxDetails)
        Me.grbCrtl.Controls.Add(Me.btnDeduction)
        Me.grbCrtl.Controls.Add(Me.btnOS)
        Me.grbCrtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCrtl.Location = New System.Drawing.Point(53, -4)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbCrtl, True)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(21, 57)
        Me.grbCrtl.TabIndex = 68
        Me.grbCrtl.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbCrtl, "")
        Me.grbCrtl.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label35, "")
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(596, 23)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label35, True)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 18)
        Me.Label35.TabIndex = 315
        Me.Label35.Text = "Capital Gain"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label35, "")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label34, "")
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(955, 25)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label34, True)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 18)
        Me.Label34.TabIndex = 314
        Me.Label34.Text = "Deduction"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label34, "")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label33, "")
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(772, 23)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label33, True)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(109, 18)
        Me.Label33.TabIndex = 313
        Me.Label33.Text = "Other Source"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label33, "")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label32, "")
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(1116, 25)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label32, True)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 18)
        Me.Label32.TabIndex = 312
        Me.Label32.Text = "Tax Detail"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label32, "")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label31, "")
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(389, 23)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label31, True)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(137, 18)
        Me.Label31.TabIndex = 311
        Me.Label31.Text = "Business Income"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label31, "")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label30, "")
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(193, 23)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label30, True)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(126, 18)
        Me.Label30.TabIndex = 310
        Me.Label30.Text = "House Property"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label30, "")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label28, "")
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(75, 23)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label28, True)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 18)
        Me.Label28.TabIndex = 309
        Me.Label28.Text = "Salary"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label28, "")
        '
        'btnSalary
        '
        Me.btnSalary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSalary, "")
        Me.btnSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalary.Location = New System.Drawing.Point(24, 18)
        Me.btnSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSalary, True)
        Me.btnSalary.Name = "btnSalary"
        Me.btnSalary.Size = New System.Drawing.Size(47, 27)
        Me.btnSalary.TabIndex = 32
        Me.btnSalary.Text = "F6"
        Me.btnSalary.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSalary, "")
        '
        'btnHP
        '
        Me.btnHP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnHP, "")
        Me.btnHP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHP.Location = New System.Drawing.Point(144, 18)
        Me.btnHP.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnHP, True)
        Me.btnHP.Name = "btnHP"
        Me.btnHP.Size = New System.Drawing.Size(47, 27)
        Me.btnHP.TabIndex = 31
        Me.btnHP.Text = "F7"
        Me.btnHP.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnHP, "")
        '
        'btnBusiness
        '
        Me.btnBusiness.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnBusiness, "")
        Me.btnBusiness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBusiness.Location = New System.Drawing.Point(337, 18)
        Me.btnBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnBusiness, True)
        Me.btnBusiness.Name = "btnBusiness"
        Me.btnBusiness.Size = New System.Drawing.Size(47, 27)
        Me.btnBusiness.TabIndex = 30
        Me.btnBusiness.Text = "F8"
        Me.btnBusiness.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnBusiness, "")
        '
        'btnCG
        '
        Me.btnCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCG, "")
        Me.btnCG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG.Location = New System.Drawing.Point(548, 18)
        Me.btnCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCG, True)
        Me.btnCG.Name = "btnCG"
        Me.btnCG.Size = New System.Drawing.Size(47, 27)
        Me.btnCG.TabIndex = 29
        Me.btnCG.Text = "F9"
        Me.btnCG.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCG, "")
        '
        'btnTaxDetails
        '
        Me.btnTaxDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnTaxDetails, "")
        Me.btnTaxDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxDetails.Location = New System.Drawing.Point(1056, 18)
        Me.btnTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnTaxDetails, True)
        Me.btnTaxDetails.Name = "btnTaxDetails"
        Me.btnTaxDetails.Size = New System.Drawing.Size(55, 30)
        Me.btnTaxDetails.TabIndex = 28
        Me.btnTaxDetails.Text = "F12"
        Me.btnTaxDetails.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnTaxDetails, "")
        '
        'btnDeduction
        '
        Me.btnDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeduction, "")
        Me.btnDeduction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeduction.Location = New System.Drawing.Point(897, 18)
        Me.btnDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeduction, True)
        Me.btnDeduction.Name = "btnDeduction"
        Me.btnDeduction.Size = New System.Drawing.Size(53, 27)
        Me.btnDeduction.TabIndex = 27
        Me.btnDeduction.Text = "F11"
        Me.btnDeduction.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeduction, "")
        '
        'btnOS
        '
        Me.btnOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnOS, "")
        Me.btnOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOS.Location = New System.Drawing.Point(716, 18)
        Me.btnOS.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnOS, True)
        Me.btnOS.Name = "btnOS"
        Me.btnOS.Size = New System.Drawing.Size(47, 27)
        Me.btnOS.TabIndex = 26
        Me.btnOS.Text = "F10"
        Me.btnOS.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnOS, "")
        '
        'lblNewTaxRegime
        '
        Me.lblNewTaxRegime.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblNewTaxRegime, "")
        Me.lblNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblNewTaxRegime.Location = New System.Drawing.Point(653, 12)
        Me.lblNewTaxRegime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblNewTaxRegime, True)
        Me.lblNewTaxRegime.Name = "lblNewTaxRegime"
        Me.lblNewTaxRegime.Size = New System.Drawing.Size(156, 18)
        Me.lblNewTaxRegime.TabIndex = 72
        Me.lblNewTaxRegime.Text = "Income u/s 115BAC"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblNewTaxRegime, "")
        Me.lblNewTaxRegime.Visible = False
        '
        'txtNewTaxRegime
        '
        Me.txtNewTaxRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtNewTaxRegime, "TextChanged")
        Me.txtNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewTaxRegime.Location = New System.Drawing.Point(679, 31)
        Me.txtNewTaxRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtNewTaxRegime, True)
        Me.txtNewTaxRegime.Name = "txtNewTaxRegime"
        Me.txtNewTaxRegime.ReadOnly = True
        Me.txtNewTaxRegime.Size = New System.Drawing.Size(109, 24)
        Me.txtNewTaxRegime.TabIndex = 71
        Me.txtNewTaxRegime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtNewTaxRegime, "Income u/s 115BC (New Tax Regime)")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtNewTaxRegime, "Text")
        Me.txtNewTaxRegime.Visible = False
        '
        'btnSettOff
        '
        Me.btnSettOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSettOff, "")
        Me.btnSettOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSettOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSettOff.Location = New System.Drawing.Point(841, 26)
        Me.btnSettOff.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSettOff, True)
        Me.btnSettOff.Name = "btnSettOff"
        Me.btnSettOff.Size = New System.Drawing.Size(48, 28)
        Me.btnSettOff.TabIndex = 27
        Me.btnSettOff.Text = "...."
        Me.btnSettOff.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnSettOff, "Show Intra head Setoff")
        Me.btnSettOff.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSettOff, "")
        '
        'picNext
        '
        Me.picNext.BackgroundImage = My.Resources._Next
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picNext, "")
        Me.picNext.Location = New System.Drawing.Point(5, 5)
        Me.picNext.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picNext, True)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(44, 37)
        Me.picNext.TabIndex = 69
        Me.picNext.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNext, "Click here for Income head menu")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picNext, "")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label2, "")
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(529, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label2, True)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 18)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Specified"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label2, "")
        '
        'txtSpecifiedProfit
        '
        Me.txtSpecifiedProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSpecifiedProfit, "TextChanged")
        Me.txtSpecifiedProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifiedProfit.Location = New System.Drawing.Point(520, 33)
        Me.txtSpecifiedProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSpecifiedProfit, True)
        Me.txtSpecifiedProfit.Name = "txtSpecifiedProfit"
        Me.txtSpecifiedProfit.ReadOnly = True
        Me.txtSpecifiedProfit.Size = New System.Drawing.Size(127, 23)
        Me.txtSpecifiedProfit.TabIndex = 41
        Me.txtSpecifiedProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSpecifiedProfit, "Text")
        '
        'TStButom
        '
        Me.TStButom.AutoSize = False
        Me.TStButom.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.TStButom, "")
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.None
        Me.TStButom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TStButom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbTDS, Me.TsbComputation, Me.TsbReturn, Me.TsbBack, Me.TsbNext, Me.TsbHome})
        Me.TStButom.Location = New System.Drawing.Point(967, 5)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.TStButom, True)
        Me.TStButom.Name = "TStButom"
        Me.TStButom.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TStButom.Size = New System.Drawing.Size(321, 43)
        Me.TStButom.TabIndex = 39
        Me.TStButom.Text = "ToolStrip1"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.TStButom, "")
        '
        'TsbTDS
        '
        Me.TsbTDS.AutoSize = False
        Me.TsbTDS.BackgroundImage = My.Resources.TDS
        Me.TsbTDS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbTDS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbTDS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbTDS.Name = "TsbTDS"
        Me.TsbTDS.Size = New System.Drawing.Size(37, 32)
        Me.TsbTDS.Text = "&Print"
        Me.TsbTDS.ToolTipText = "TDS/TCS Details"
        '
        'TsbComputation
        '
        Me.TsbComputation.AutoSize = False
        Me.TsbComputation.BackgroundImage = My.Resources.Computation
        Me.TsbComputation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbComputation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbComputation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbComputation.Name = "TsbComputation"
        Me.TsbComputation.Size = New System.Drawing.Size(37, 32)
        Me.TsbComputation.Text = "&Computation"
        Me.TsbComputation.ToolTipText = "Statement of Income"
        '
        'TsbReturn
        '
        Me.TsbReturn.AutoSize = False
        Me.TsbReturn.BackgroundImage = My.Resources._Return
        Me.TsbReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbReturn.Name = "TsbReturn"
        Me.TsbReturn.Size = New System.Drawing.Size(37, 32)
        Me.TsbReturn.Text = "&Return"
        Me.TsbReturn.ToolTipText = "ITR- Return"
        '
        'TsbBack
        '
        Me.TsbBack.AutoSize = False
        Me.TsbBack.BackgroundImage = My.Resources.Back
        Me.TsbBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbBack.Name = "TsbBack"
        Me.TsbBack.Size = New System.Drawing.Size(37, 32)
        Me.TsbBack.Text = "&Back"
        Me.TsbBack.ToolTipText = "Back - Income Head Selected  (Alt + <--)"
        '
        'TsbNext
        '
        Me.TsbNext.AutoSize = False
        Me.TsbNext.BackgroundImage = My.Resources._Next
        Me.TsbNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbNext.Name = "TsbNext"
        Me.TsbNext.Size = New System.Drawing.Size(37, 32)
        Me.TsbNext.Text = "&Next"
        Me.TsbNext.ToolTipText = "Next- Income Head Selected Or Deductions Details  (Alt + -->)"
        '
        'TsbHome
        '
        Me.TsbHome.AutoSize = False
        Me.TsbHome.BackgroundImage = My.Resources.Home
        Me.TsbHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbHome.Name = "TsbHome"
        Me.TsbHome.Size = New System.Drawing.Size(37, 32)
        Me.TsbHome.Text = "&Close"
        Me.TsbHome.ToolTipText = "Home (F5)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label8, "")
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(349, 12)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label8, True)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 18)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Speculation"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label8, "")
        '
        'txtSpeculationProfit
        '
        Me.txtSpeculationProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSpeculationProfit, "TextChanged")
        Me.txtSpeculationProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpeculationProfit.Location = New System.Drawing.Point(341, 33)
        Me.txtSpeculationProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSpeculationProfit, True)
        Me.txtSpeculationProfit.Name = "txtSpeculationProfit"
        Me.txtSpeculationProfit.ReadOnly = True
        Me.txtSpeculationProfit.Size = New System.Drawing.Size(127, 23)
        Me.txtSpeculationProfit.TabIndex = 38
        Me.txtSpeculationProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSpeculationProfit, "Text")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label9, "")
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(136, 12)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label9, True)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 18)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Other Business"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label9, "")
        '
        'txtBussIncome
        '
        Me.txtBussIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtBussIncome, "TextChanged")
        Me.txtBussIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBussIncome.Location = New System.Drawing.Point(148, 33)
        Me.txtBussIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtBussIncome, True)
        Me.txtBussIncome.Name = "txtBussIncome"
        Me.txtBussIncome.ReadOnly = True
        Me.txtBussIncome.Size = New System.Drawing.Size(127, 23)
        Me.txtBussIncome.TabIndex = 35
        Me.txtBussIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtBussIncome, "Text")
        '
        'grbKeyPerson
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbKeyPerson, "")
        Me.grbKeyPerson.Controls.Add(Me.sprCompanyManagementDetail)
        Me.grbKeyPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbKeyPerson.Location = New System.Drawing.Point(1015, 327)
        Me.grbKeyPerson.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbKeyPerson, True)
        Me.grbKeyPerson.Name = "grbKeyPerson"
        Me.grbKeyPerson.Padding = New System.Windows.Forms.Padding(4)
        Me.grbKeyPerson.Size = New System.Drawing.Size(89, 62)
        Me.grbKeyPerson.TabIndex = 17
        Me.grbKeyPerson.TabStop = False
        Me.grbKeyPerson.Text = "Particulars of Managing Director, Directors, Secretary and Principal officer(s)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbKeyPerson, "")
        Me.grbKeyPerson.Visible = False
        '
        'sprCompanyManagementDetail
        '
        Me.sprCompanyManagementDetail.About = "3.0.2004.2005"
        Me.sprCompanyManagementDetail.AccessibleDescription = "sprCompanyManagementDetail, Sheet1, Row 0, Column 0, "
        Me.sprCompanyManagementDetail.BackColor = System.Drawing.Color.Transparent
        Me.sprCompanyManagementDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprCompanyManagementDetail, "")
        Me.sprCompanyManagementDetail.Location = New System.Drawing.Point(5, 26)
        Me.sprCompanyManagementDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprCompanyManagementDetail, True)
        Me.sprCompanyManagementDetail.Name = "sprCompanyManagementDetail"
        Me.sprCompanyManagementDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCompanyManagementDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCompanyManagementDetail_Sheet1})
        Me.sprCompanyManagementDetail.Size = New System.Drawing.Size(1310, 171)
        Me.sprCompanyManagementDetail.TabIndex = 0
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCompanyManagementDetail.TextTipAppearance = TipAppearance9
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprCompanyManagementDetail, "")
        Me.sprCompanyManagementDetail.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCompanyManagementDetail.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprCompanyManagementDetail_Sheet1
        '
        Me.sprCompanyManagementDetail_Sheet1.Reset()
        Me.sprCompanyManagementDetail_Sheet1.SheetName = "Sheet1"
        Me.sprCompanyManagementDetail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCompanyManagementDetail_Sheet1.ColumnCount = 7
        Me.sprCompanyManagementDetail_Sheet1.RowCount = 5
        Me.sprCompanyManagementDetail_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprCompanyManagementDetail_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprCompanyManagementDetail_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Designation"
        Me.sprCompanyManagementDetail_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address"
        Me.sprCompanyManagementDetail_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "City/Town/District"
        Me.sprCompanyManagementDetail_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "State"
        Me.sprCompanyManagementDetail_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "PIN"
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(0).Width = 226.0!
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(1).Width = 101.0!
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(2).CellType = ComboBoxCellType11
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(2).Label = "Designation"
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(2).Width = 146.0!
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(3).Label = "Address"
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(3).Width = 170.0!
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(4).Label = "City/Town/District"
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(4).Width = 128.0!
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(5).CellType = ComboBoxCellType12
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(5).Label = "State"
        Me.sprCompanyManagementDetail_Sheet1.Columns.Get(5).Width = 158.0!
        Me.sprCompanyManagementDetail_Sheet1.FrozenColumnCount = 2
        Me.sprCompanyManagementDetail_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCompanyManagementDetail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCompanyManagementDetail.SetViewportLeftColumn(0, 0, 2)
        Me.sprCompanyManagementDetail.SetActiveViewport(0, 0, -1)
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 5000
        Me.ToolTip1.AutoPopDelay = 500000000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'frmBusiness
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1498, 878)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmBusiness"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Business Details"
        Me.grbBusinessMain.ResumeLayout(False)
        Me.grbBusinessMain.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBusiness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprBusiness_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDDT.ResumeLayout(False)
        CType(Me.sprDividendTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDividendTax_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDividendDistributionTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDividendDistributionTax_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBusinessSummry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBusinessSummry_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbBusinessSummry.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.grbDecl.ResumeLayout(False)
        Me.grbDecl.PerformLayout()
        Me.grb115BA.ResumeLayout(False)
        Me.grb115BA.PerformLayout()
        Me.grbPartnerDetails.ResumeLayout(False)
        Me.grbPartnerDetails.PerformLayout()
        CType(Me.picVeriPAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartnersDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartnersDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbFirmSalInt.ResumeLayout(False)
        Me.grbFirmSalInt.PerformLayout()
        CType(Me.sprFirmSalInt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFirmSalInt_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSetoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSetoff_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbShareHolders.ResumeLayout(False)
        CType(Me.sprBeneficialOwnersDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBeneficialOwnersDetail_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        Me.grbKeyPerson.ResumeLayout(False)
        CType(Me.sprCompanyManagementDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCompanyManagementDetail_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
