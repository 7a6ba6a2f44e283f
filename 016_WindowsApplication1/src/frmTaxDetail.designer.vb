Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim PercentCellType1 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType2 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grbAdvance = New System.Windows.Forms.GroupBox
        Me.lblAdvMsg = New System.Windows.Forms.Label
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtAdvTotalInstall = New System.Windows.Forms.TextBox
        Me.txtAdvTotalInte = New System.Windows.Forms.TextBox
        Me.grbSTIncome = New System.Windows.Forms.GroupBox
        Me.picWapro = New System.Windows.Forms.PictureBox
        Me.PicOptions = New System.Windows.Forms.PictureBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnCG3 = New System.Windows.Forms.Button
        Me.btnCG1 = New System.Windows.Forms.Button
        Me.btnCG2 = New System.Windows.Forms.Button
        Me.btnSetoffB1 = New System.Windows.Forms.Button
        Me.btnB = New System.Windows.Forms.Button
        Me.btnM = New System.Windows.Forms.Button
        Me.btnE = New System.Windows.Forms.Button
        Me.btnA = New System.Windows.Forms.Button
        Me.btnComp3 = New System.Windows.Forms.Button
        Me.btnU = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnL = New System.Windows.Forms.Button
        Me.btnV = New System.Windows.Forms.Button
        Me.btnP = New System.Windows.Forms.Button
        Me.btnS = New System.Windows.Forms.Button
        Me.btnComp1 = New System.Windows.Forms.Button
        Me.btnComp2 = New System.Windows.Forms.Button
        Me.btnArrears3 = New System.Windows.Forms.Button
        Me.btnArrears1 = New System.Windows.Forms.Button
        Me.btnArrears2 = New System.Windows.Forms.Button
        Me.btnUn3 = New System.Windows.Forms.Button
        Me.btnUn1 = New System.Windows.Forms.Button
        Me.btnUn2 = New System.Windows.Forms.Button
        Me.btnSetoffB3 = New System.Windows.Forms.Button
        Me.btnSetoffB2 = New System.Windows.Forms.Button
        Me.btnSetoff3 = New System.Windows.Forms.Button
        Me.btnSetoff1 = New System.Windows.Forms.Button
        Me.btnSetoff2 = New System.Windows.Forms.Button
        Me.btnPartner3 = New System.Windows.Forms.Button
        Me.btnPartner1 = New System.Windows.Forms.Button
        Me.btnPartner2 = New System.Windows.Forms.Button
        Me.btnStatementOfIncomeExport = New System.Windows.Forms.Button
        Me.btnStatementOfIncome = New System.Windows.Forms.Button
        Me.btnStatementOfIncomePrint = New System.Windows.Forms.Button
        Me.sprPrintConsole = New FarPoint.Win.Spread.FpSpread
        Me.sprPrintConsole_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.picSI = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnPt7 = New System.Windows.Forms.Button
        Me.btnITRU = New System.Windows.Forms.Button
        Me.btnTaxCredit = New System.Windows.Forms.Button
        Me.txtTaxCredit = New System.Windows.Forms.TextBox
        Me.lblTaxCredit = New System.Windows.Forms.Label
        Me.lblITR = New System.Windows.Forms.Label
        Me.btnPt6 = New System.Windows.Forms.Button
        Me.btnAOPBOI = New System.Windows.Forms.Button
        Me.btnPt5 = New System.Windows.Forms.Button
        Me.btnPt4 = New System.Windows.Forms.Button
        Me.btnPt3 = New System.Windows.Forms.Button
        Me.btnPt2 = New System.Windows.Forms.Button
        Me.btnPt1 = New System.Windows.Forms.Button
        Me.btnForm10E = New System.Windows.Forms.Button
        Me.btnForm16 = New System.Windows.Forms.Button
        Me.btnChallan281 = New System.Windows.Forms.Button
        Me.btnChallan280 = New System.Windows.Forms.Button
        Me.btnReturnOfIncome = New System.Windows.Forms.Button
        Me.cboReturn = New System.Windows.Forms.ComboBox
        Me.picEmail = New System.Windows.Forms.PictureBox
        Me.grbLTCG = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.sprLTCG = New FarPoint.Win.Spread.FpSpread
        Me.sprLTCG_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbSA = New System.Windows.Forms.GroupBox
        Me.btnSAFillFromChallan = New System.Windows.Forms.Button
        Me.sprSATax = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.sprSATax_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbTaxDetails = New System.Windows.Forms.GroupBox
        Me.sprTaxDetails = New FarPoint.Win.Spread.FpSpread
        Me.sprTaxDetails_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbSelfAS = New System.Windows.Forms.GroupBox
        Me.btnBeforeSAFillFromChallan = New System.Windows.Forms.Button
        Me.sprTaxPaidBeforeSA = New FarPoint.Win.Spread.FpSpread
        Me.sprTaxPaidBeforeSA_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbTaxCreditDetails = New System.Windows.Forms.GroupBox
        Me.btnCopy115JAA = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.chk115JAAAutoCalc = New System.Windows.Forms.CheckBox
        Me.sprTaxCredit115JAA = New FarPoint.Win.Spread.FpSpread
        Me.sprTaxCredit115JAA_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grb234A = New System.Windows.Forms.GroupBox
        Me.lblSec139 = New System.Windows.Forms.LinkLabel
        Me.spr234A = New FarPoint.Win.Spread.FpSpread
        Me.spr234A_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Label17 = New System.Windows.Forms.Label
        Me.mskDueDate = New System.Windows.Forms.MaskedTextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.mskReturnDate = New System.Windows.Forms.MaskedTextBox
        Me.grbRelief = New System.Windows.Forms.GroupBox
        Me.sprReliefDetails = New FarPoint.Win.Spread.FpSpread
        Me.sprReliefDetails_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbAgriculture = New System.Windows.Forms.GroupBox
        Me.lnkAgri = New System.Windows.Forms.LinkLabel
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtUnabAgriLoss = New System.Windows.Forms.TextBox
        Me.txtAgriReceipts = New System.Windows.Forms.TextBox
        Me.txtAgriExpenses = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.grbRebate = New System.Windows.Forms.GroupBox
        Me.sprRebate = New FarPoint.Win.Spread.FpSpread
        Me.sprRebate_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbInterest = New System.Windows.Forms.GroupBox
        Me.lnk234F = New System.Windows.Forms.LinkLabel
        Me.chk234F = New System.Windows.Forms.CheckBox
        Me.txt234FUser = New System.Windows.Forms.TextBox
        Me.txt234F = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.chk234C = New System.Windows.Forms.CheckBox
        Me.chk234B = New System.Windows.Forms.CheckBox
        Me.chk234A = New System.Windows.Forms.CheckBox
        Me.btn234A = New System.Windows.Forms.Button
        Me.btn234B = New System.Windows.Forms.Button
        Me.btn234C = New System.Windows.Forms.Button
        Me.txt234CUser = New System.Windows.Forms.TextBox
        Me.txt234BUser = New System.Windows.Forms.TextBox
        Me.txt234AUser = New System.Windows.Forms.TextBox
        Me.txt234C = New System.Windows.Forms.TextBox
        Me.txt234B = New System.Windows.Forms.TextBox
        Me.txt234A = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtSpecifiedBuss = New System.Windows.Forms.TextBox
        Me.txtTotalLossSetOff = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtAllowableDeduction = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtSTCGNormal = New System.Windows.Forms.TextBox
        Me.txtSTCG30 = New System.Windows.Forms.TextBox
        Me.txtDedcution = New System.Windows.Forms.TextBox
        Me.txtClubbingIncome = New System.Windows.Forms.TextBox
        Me.txtRaceHorsesProfit = New System.Windows.Forms.TextBox
        Me.txtCasualIncome = New System.Windows.Forms.TextBox
        Me.txtSpeculationProfit = New System.Windows.Forms.TextBox
        Me.txtOthIncome = New System.Windows.Forms.TextBox
        Me.txtSTCG111A = New System.Windows.Forms.TextBox
        Me.txtBussIncome = New System.Windows.Forms.TextBox
        Me.txtHPIncome = New System.Windows.Forms.TextBox
        Me.txtSalIncome = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblRemark = New System.Windows.Forms.Label
        Me.grb234BDetails = New System.Windows.Forms.GroupBox
        Me.spr234BDetails = New FarPoint.Win.Spread.FpSpread
        Me.spr234BDetails_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbTaxCredit115JAA = New System.Windows.Forms.GroupBox
        Me.txtAOPTrustTotalAdjustment = New System.Windows.Forms.TextBox
        Me.btnUtilisationFund = New System.Windows.Forms.Button
        Me.chkAOPMaxMarginalRate = New System.Windows.Forms.CheckBox
        Me.txtMaxMarginalIncome = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.picNewRegime = New System.Windows.Forms.PictureBox
        Me.btnAgriculture = New System.Windows.Forms.Button
        Me.txtAgriIncome = New System.Windows.Forms.TextBox
        Me.txtLTCG = New System.Windows.Forms.TextBox
        Me.txtIncome = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtSurcharge115BBE = New System.Windows.Forms.TextBox
        Me.txtTaxExcluding44AD = New System.Windows.Forms.TextBox
        Me.txtTaxAfterTDS44AD = New System.Windows.Forms.TextBox
        Me.picSATax2 = New System.Windows.Forms.PictureBox
        Me.picSATax1 = New System.Windows.Forms.PictureBox
        Me.lblSecRate = New System.Windows.Forms.Label
        Me.lblInterestAsOnDate = New System.Windows.Forms.Label
        Me.btnSelfAssessment = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtTaxPaidBeforeSA = New System.Windows.Forms.TextBox
        Me.btnRelief = New System.Windows.Forms.Button
        Me.btnRebate = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.btnMAT = New System.Windows.Forms.Button
        Me.btnLTCG = New System.Windows.Forms.Button
        Me.txtTaxAftReliefAndCredit = New System.Windows.Forms.TextBox
        Me.txtTaxPlusCess = New System.Windows.Forms.TextBox
        Me.btnAdvanceTax = New System.Windows.Forms.Button
        Me.lblTaxorRefund = New System.Windows.Forms.Label
        Me.txtTaxOrRefund = New System.Windows.Forms.TextBox
        Me.btnSAPaid = New System.Windows.Forms.Button
        Me.txtSAPaid = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtSAPayable = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.btnInterest = New System.Windows.Forms.Button
        Me.txtIntOnTax = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtNetTax = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.btnTDSDetails = New System.Windows.Forms.Button
        Me.txtAdvTax = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtRelief = New System.Windows.Forms.TextBox
        Me.txtTaxAftTDS = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtCess = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtTDS = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtTaxPlusSC = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtSC = New System.Windows.Forms.TextBox
        Me.labSC = New System.Windows.Forms.Label
        Me.txtTaxAftRebate = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtRebate88 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.btnTaxDetails = New System.Windows.Forms.Button
        Me.txtTaxOnTotalIncome = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtTaxOnReturnedIncome = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtLTCGTax = New System.Windows.Forms.TextBox
        Me.txtNotes = New System.Windows.Forms.RichTextBox
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuExport = New System.Windows.Forms.ToolStripMenuItem
        Me.TStButom = New System.Windows.Forms.ToolStrip
        Me.TsbBack = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TsbHome = New System.Windows.Forms.ToolStripButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.grbCrtl = New System.Windows.Forms.GroupBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.btnSalary = New System.Windows.Forms.Button
        Me.btnHP = New System.Windows.Forms.Button
        Me.btnBusiness = New System.Windows.Forms.Button
        Me.btnCG = New System.Windows.Forms.Button
        Me.btnF12 = New System.Windows.Forms.Button
        Me.btnDeduction = New System.Windows.Forms.Button
        Me.btnOS = New System.Windows.Forms.Button
        Me.picNext = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Panel1.SuspendLayout()
        Me.grbAdvance.SuspendLayout()
        CType(Me.sprAdvanceTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAdvanceTax_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSTIncome.SuspendLayout()
        CType(Me.picWapro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.sprPrintConsole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPrintConsole_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbLTCG.SuspendLayout()
        CType(Me.sprLTCG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprLTCG_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSA.SuspendLayout()
        CType(Me.sprSATax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprSATax_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbTaxDetails.SuspendLayout()
        CType(Me.sprTaxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTaxDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSelfAS.SuspendLayout()
        CType(Me.sprTaxPaidBeforeSA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTaxPaidBeforeSA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbTaxCreditDetails.SuspendLayout()
        CType(Me.sprTaxCredit115JAA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTaxCredit115JAA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb234A.SuspendLayout()
        CType(Me.spr234A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr234A_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbRelief.SuspendLayout()
        CType(Me.sprReliefDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprReliefDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbAgriculture.SuspendLayout()
        Me.grbRebate.SuspendLayout()
        CType(Me.sprRebate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRebate_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInterest.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grb234BDetails.SuspendLayout()
        CType(Me.spr234BDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr234BDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbTaxCredit115JAA.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picNewRegime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.picSATax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSATax1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.TStButom.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grbCrtl.SuspendLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.grbAdvance)
        Me.Panel1.Controls.Add(Me.grbSTIncome)
        Me.Panel1.Controls.Add(Me.grbLTCG)
        Me.Panel1.Controls.Add(Me.grbSA)
        Me.Panel1.Controls.Add(Me.grbTaxDetails)
        Me.Panel1.Controls.Add(Me.grbSelfAS)
        Me.Panel1.Controls.Add(Me.grbTaxCreditDetails)
        Me.Panel1.Controls.Add(Me.grb234A)
        Me.Panel1.Controls.Add(Me.grbRelief)
        Me.Panel1.Controls.Add(Me.grbAgriculture)
        Me.Panel1.Controls.Add(Me.grbRebate)
        Me.Panel1.Controls.Add(Me.grbInterest)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.lblRemark)
        Me.Panel1.Controls.Add(Me.grb234BDetails)
        Me.Panel1.Controls.Add(Me.grbTaxCredit115JAA)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.txtNotes)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1455, 912)
        Me.Panel1.TabIndex = 8
        '
        'grbAdvance
        '
        Me.grbAdvance.BackColor = System.Drawing.Color.Transparent
        Me.grbAdvance.Controls.Add(Me.lblAdvMsg)
        Me.grbAdvance.Controls.Add(Me.sprAdvanceTax)
        Me.grbAdvance.Controls.Add(Me.txtAdvTotalInstall)
        Me.grbAdvance.Controls.Add(Me.txtAdvTotalInte)
        Me.grbAdvance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAdvance.Location = New System.Drawing.Point(1037, 277)
        Me.grbAdvance.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAdvance.Name = "grbAdvance"
        Me.grbAdvance.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAdvance.Size = New System.Drawing.Size(61, 57)
        Me.grbAdvance.TabIndex = 4
        Me.grbAdvance.TabStop = False
        Me.grbAdvance.Text = "Advance Tax Details / Interest u/s 234C"
        Me.grbAdvance.Visible = False
        '
        'lblAdvMsg
        '
        Me.lblAdvMsg.AutoSize = True
        Me.lblAdvMsg.ForeColor = System.Drawing.Color.Maroon
        Me.lblAdvMsg.Location = New System.Drawing.Point(8, 222)
        Me.lblAdvMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdvMsg.Name = "lblAdvMsg"
        Me.lblAdvMsg.Size = New System.Drawing.Size(711, 120)
        Me.lblAdvMsg.TabIndex = 37
        Me.lblAdvMsg.Text = resources.GetString("lblAdvMsg.Text")
        '
        'sprAdvanceTax
        '
        Me.sprAdvanceTax.About = "3.0.2004.2005"
        Me.sprAdvanceTax.AccessibleDescription = "sprAdvanceTax, Sheet1, Row 0, Column 0, 15 Jun"
        Me.sprAdvanceTax.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAdvanceTax.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAdvanceTax.Location = New System.Drawing.Point(8, 21)
        Me.sprAdvanceTax.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.sprAdvanceTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax.Size = New System.Drawing.Size(742, 168)
        Me.sprAdvanceTax.TabIndex = 36
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAdvanceTax.TextTipAppearance = TipAppearance1
        Me.sprAdvanceTax.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAdvanceTax.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAdvanceTax_Sheet1
        '
        Me.sprAdvanceTax_Sheet1.Reset()
        Me.sprAdvanceTax_Sheet1.SheetName = "Sheet1"
        Me.sprAdvanceTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAdvanceTax_Sheet1.ColumnCount = 7
        Me.sprAdvanceTax_Sheet1.RowCount = 5
        Me.sprAdvanceTax_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(0, 0).Value = "15 Jun"
        Me.sprAdvanceTax_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprAdvanceTax_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(0, 5).Locked = True
        Me.sprAdvanceTax_Sheet1.Cells.Get(0, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 0).Value = "15 Sep"
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 5).Locked = True
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(2, 0).Value = "15 Dec"
        Me.sprAdvanceTax_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprAdvanceTax_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(2, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(2, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(2, 5).Locked = True
        Me.sprAdvanceTax_Sheet1.Cells.Get(2, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(2, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(3, 0).Value = "15 Mar"
        Me.sprAdvanceTax_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprAdvanceTax_Sheet1.Cells.Get(3, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(3, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(3, 5).Locked = True
        Me.sprAdvanceTax_Sheet1.Cells.Get(3, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(3, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 0).Value = "31 Mar"
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 3).Note = "Applicable only in case where Advance Tax liablilty arisese due to Capital Gain or" & _
            " Casual Income after payment of 15th March Advance Tax Installment."
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 5).Note = "Shortfall for this installment will not be auto calculated or recalculated.Please un" & _
            "sert or remove the shortfall manually"
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.Cells.Get(4, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Upto"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Adv Tax Payable"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Adv Tax Paid"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Adv Tax Paid (Rs)"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Adv Tax Paid"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Short Fall"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Interest u/s 234C"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        Me.sprAdvanceTax_Sheet1.Columns.Get(0).Label = "Upto"
        Me.sprAdvanceTax_Sheet1.Columns.Get(0).Locked = True
        Me.sprAdvanceTax_Sheet1.Columns.Get(0).Width = 52.0!
        Me.sprAdvanceTax_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        PercentCellType1.DecimalPlaces = 2
        PercentCellType1.MaximumValue = 999
        PercentCellType1.MinimumValue = 0
        Me.sprAdvanceTax_Sheet1.Columns.Get(1).CellType = PercentCellType1
        Me.sprAdvanceTax_Sheet1.Columns.Get(1).Label = "Adv Tax Payable"
        Me.sprAdvanceTax_Sheet1.Columns.Get(1).Width = 61.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Details"
        Me.sprAdvanceTax_Sheet1.Columns.Get(2).CellType = ButtonCellType1
        Me.sprAdvanceTax_Sheet1.Columns.Get(2).Label = "Adv Tax Paid"
        Me.sprAdvanceTax_Sheet1.Columns.Get(2).Width = 66.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0
        NumberCellType1.MinimumValue = -99999999999999.0
        NumberCellType1.ShowSeparator = True
        Me.sprAdvanceTax_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.sprAdvanceTax_Sheet1.Columns.Get(3).Label = "Adv Tax Paid (Rs)"
        Me.sprAdvanceTax_Sheet1.Columns.Get(3).Locked = True
        Me.sprAdvanceTax_Sheet1.Columns.Get(3).Width = 94.0!
        Me.sprAdvanceTax_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
        PercentCellType2.DecimalPlaces = 2
        PercentCellType2.MaximumValue = 999
        PercentCellType2.MinimumValue = 0
        Me.sprAdvanceTax_Sheet1.Columns.Get(4).CellType = PercentCellType2
        Me.sprAdvanceTax_Sheet1.Columns.Get(4).Label = "Adv Tax Paid"
        Me.sprAdvanceTax_Sheet1.Columns.Get(4).Locked = True
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0
        NumberCellType2.MinimumValue = -99999999999999.0
        NumberCellType2.ShowSeparator = True
        Me.sprAdvanceTax_Sheet1.Columns.Get(5).CellType = NumberCellType2
        Me.sprAdvanceTax_Sheet1.Columns.Get(5).Label = "Short Fall"
        Me.sprAdvanceTax_Sheet1.Columns.Get(5).Locked = False
        Me.sprAdvanceTax_Sheet1.Columns.Get(5).Width = 94.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0
        NumberCellType3.MinimumValue = -99999999999999.0
        NumberCellType3.ShowSeparator = True
        Me.sprAdvanceTax_Sheet1.Columns.Get(6).CellType = NumberCellType3
        Me.sprAdvanceTax_Sheet1.Columns.Get(6).Label = "Interest u/s 234C"
        Me.sprAdvanceTax_Sheet1.Columns.Get(6).Locked = True
        Me.sprAdvanceTax_Sheet1.Columns.Get(6).Width = 92.0!
        Me.sprAdvanceTax_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAdvanceTax_Sheet1.RowHeader.Columns.Get(0).Width = 25.0!
        Me.sprAdvanceTax_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAdvanceTax_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAdvanceTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtAdvTotalInstall
        '
        Me.txtAdvTotalInstall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdvTotalInstall.Location = New System.Drawing.Point(281, 191)
        Me.txtAdvTotalInstall.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdvTotalInstall.Name = "txtAdvTotalInstall"
        Me.txtAdvTotalInstall.ReadOnly = True
        Me.txtAdvTotalInstall.Size = New System.Drawing.Size(133, 26)
        Me.txtAdvTotalInstall.TabIndex = 35
        Me.txtAdvTotalInstall.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdvTotalInte
        '
        Me.txtAdvTotalInte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdvTotalInte.Location = New System.Drawing.Point(620, 191)
        Me.txtAdvTotalInte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdvTotalInte.Name = "txtAdvTotalInte"
        Me.txtAdvTotalInte.ReadOnly = True
        Me.txtAdvTotalInte.Size = New System.Drawing.Size(123, 26)
        Me.txtAdvTotalInte.TabIndex = 34
        Me.txtAdvTotalInte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grbSTIncome
        '
        Me.grbSTIncome.Controls.Add(Me.picWapro)
        Me.grbSTIncome.Controls.Add(Me.PicOptions)
        Me.grbSTIncome.Controls.Add(Me.GroupBox4)
        Me.grbSTIncome.Controls.Add(Me.picSI)
        Me.grbSTIncome.Controls.Add(Me.GroupBox3)
        Me.grbSTIncome.Controls.Add(Me.picEmail)
        Me.grbSTIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbSTIncome.Location = New System.Drawing.Point(1290, 114)
        Me.grbSTIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.grbSTIncome.Name = "grbSTIncome"
        Me.grbSTIncome.Padding = New System.Windows.Forms.Padding(4)
        Me.grbSTIncome.Size = New System.Drawing.Size(73, 107)
        Me.grbSTIncome.TabIndex = 90
        Me.grbSTIncome.TabStop = False
        Me.grbSTIncome.Text = "Statement of Income and Form Printing"
        Me.grbSTIncome.Visible = False
        '
        'picWapro
        '
        Me.picWapro.BackgroundImage = CType(resources.GetObject("picWapro.BackgroundImage"), System.Drawing.Image)
        Me.picWapro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picWapro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWapro.Location = New System.Drawing.Point(682, 486)
        Me.picWapro.Margin = New System.Windows.Forms.Padding(4)
        Me.picWapro.Name = "picWapro"
        Me.picWapro.Size = New System.Drawing.Size(30, 24)
        Me.picWapro.TabIndex = 115
        Me.picWapro.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picWapro, "Send WhatsApp Message")
        '
        'PicOptions
        '
        Me.PicOptions.BackgroundImage = My.Resources.Resources._Option
        Me.PicOptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicOptions.Location = New System.Drawing.Point(575, 486)
        Me.PicOptions.Margin = New System.Windows.Forms.Padding(4)
        Me.PicOptions.Name = "PicOptions"
        Me.PicOptions.Size = New System.Drawing.Size(31, 25)
        Me.PicOptions.TabIndex = 0
        Me.PicOptions.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicOptions, "Setting Options for Statement of Income")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnCG3)
        Me.GroupBox4.Controls.Add(Me.btnCG1)
        Me.GroupBox4.Controls.Add(Me.btnCG2)
        Me.GroupBox4.Controls.Add(Me.btnSetoffB1)
        Me.GroupBox4.Controls.Add(Me.btnB)
        Me.GroupBox4.Controls.Add(Me.btnM)
        Me.GroupBox4.Controls.Add(Me.btnE)
        Me.GroupBox4.Controls.Add(Me.btnA)
        Me.GroupBox4.Controls.Add(Me.btnComp3)
        Me.GroupBox4.Controls.Add(Me.btnU)
        Me.GroupBox4.Controls.Add(Me.btnPrint)
        Me.GroupBox4.Controls.Add(Me.btnL)
        Me.GroupBox4.Controls.Add(Me.btnV)
        Me.GroupBox4.Controls.Add(Me.btnP)
        Me.GroupBox4.Controls.Add(Me.btnS)
        Me.GroupBox4.Controls.Add(Me.btnComp1)
        Me.GroupBox4.Controls.Add(Me.btnComp2)
        Me.GroupBox4.Controls.Add(Me.btnArrears3)
        Me.GroupBox4.Controls.Add(Me.btnArrears1)
        Me.GroupBox4.Controls.Add(Me.btnArrears2)
        Me.GroupBox4.Controls.Add(Me.btnUn3)
        Me.GroupBox4.Controls.Add(Me.btnUn1)
        Me.GroupBox4.Controls.Add(Me.btnUn2)
        Me.GroupBox4.Controls.Add(Me.btnSetoffB3)
        Me.GroupBox4.Controls.Add(Me.btnSetoffB2)
        Me.GroupBox4.Controls.Add(Me.btnSetoff3)
        Me.GroupBox4.Controls.Add(Me.btnSetoff1)
        Me.GroupBox4.Controls.Add(Me.btnSetoff2)
        Me.GroupBox4.Controls.Add(Me.btnPartner3)
        Me.GroupBox4.Controls.Add(Me.btnPartner1)
        Me.GroupBox4.Controls.Add(Me.btnPartner2)
        Me.GroupBox4.Controls.Add(Me.btnStatementOfIncomeExport)
        Me.GroupBox4.Controls.Add(Me.btnStatementOfIncome)
        Me.GroupBox4.Controls.Add(Me.btnStatementOfIncomePrint)
        Me.GroupBox4.Controls.Add(Me.sprPrintConsole)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(228, 23)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(485, 455)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Statement && Worksheets"
        '
        'btnCG3
        '
        Me.btnCG3.BackgroundImage = CType(resources.GetObject("btnCG3.BackgroundImage"), System.Drawing.Image)
        Me.btnCG3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCG3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCG3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG3.ForeColor = System.Drawing.Color.Indigo
        Me.btnCG3.Location = New System.Drawing.Point(445, 310)
        Me.btnCG3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCG3.Name = "btnCG3"
        Me.btnCG3.Size = New System.Drawing.Size(35, 31)
        Me.btnCG3.TabIndex = 49
        Me.btnCG3.UseVisualStyleBackColor = True
        '
        'btnCG1
        '
        Me.btnCG1.BackgroundImage = CType(resources.GetObject("btnCG1.BackgroundImage"), System.Drawing.Image)
        Me.btnCG1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCG1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCG1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG1.ForeColor = System.Drawing.Color.Indigo
        Me.btnCG1.Location = New System.Drawing.Point(348, 310)
        Me.btnCG1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCG1.Name = "btnCG1"
        Me.btnCG1.Size = New System.Drawing.Size(35, 31)
        Me.btnCG1.TabIndex = 47
        Me.btnCG1.UseVisualStyleBackColor = True
        '
        'btnCG2
        '
        Me.btnCG2.BackgroundImage = CType(resources.GetObject("btnCG2.BackgroundImage"), System.Drawing.Image)
        Me.btnCG2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCG2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCG2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG2.ForeColor = System.Drawing.Color.Indigo
        Me.btnCG2.Location = New System.Drawing.Point(396, 310)
        Me.btnCG2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCG2.Name = "btnCG2"
        Me.btnCG2.Size = New System.Drawing.Size(35, 31)
        Me.btnCG2.TabIndex = 48
        Me.btnCG2.UseVisualStyleBackColor = True
        '
        'btnSetoffB1
        '
        Me.btnSetoffB1.BackgroundImage = CType(resources.GetObject("btnSetoffB1.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoffB1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoffB1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoffB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoffB1.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoffB1.Location = New System.Drawing.Point(348, 155)
        Me.btnSetoffB1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoffB1.Name = "btnSetoffB1"
        Me.btnSetoffB1.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoffB1.TabIndex = 46
        Me.btnSetoffB1.UseVisualStyleBackColor = True
        '
        'btnB
        '
        Me.btnB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB.ForeColor = System.Drawing.Color.Indigo
        Me.btnB.Location = New System.Drawing.Point(4, 144)
        Me.btnB.Margin = New System.Windows.Forms.Padding(4)
        Me.btnB.Name = "btnB"
        Me.btnB.Size = New System.Drawing.Size(35, 28)
        Me.btnB.TabIndex = 45
        Me.btnB.Text = "B"
        Me.btnB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnB, "Alt + B")
        Me.btnB.UseVisualStyleBackColor = True
        Me.btnB.Visible = False
        '
        'btnM
        '
        Me.btnM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnM.ForeColor = System.Drawing.Color.Indigo
        Me.btnM.Location = New System.Drawing.Point(4, 242)
        Me.btnM.Margin = New System.Windows.Forms.Padding(4)
        Me.btnM.Name = "btnM"
        Me.btnM.Size = New System.Drawing.Size(35, 28)
        Me.btnM.TabIndex = 40
        Me.btnM.Text = "M"
        Me.btnM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnM, "Alt + M")
        Me.btnM.UseVisualStyleBackColor = True
        Me.btnM.Visible = False
        '
        'btnE
        '
        Me.btnE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnE.ForeColor = System.Drawing.Color.Indigo
        Me.btnE.Location = New System.Drawing.Point(452, 12)
        Me.btnE.Margin = New System.Windows.Forms.Padding(4)
        Me.btnE.Name = "btnE"
        Me.btnE.Size = New System.Drawing.Size(25, 28)
        Me.btnE.TabIndex = 37
        Me.btnE.Text = "E"
        Me.btnE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnE.UseVisualStyleBackColor = True
        Me.btnE.Visible = False
        '
        'btnA
        '
        Me.btnA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnA.ForeColor = System.Drawing.Color.Indigo
        Me.btnA.Location = New System.Drawing.Point(4, 209)
        Me.btnA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnA.Name = "btnA"
        Me.btnA.Size = New System.Drawing.Size(35, 28)
        Me.btnA.TabIndex = 39
        Me.btnA.Text = "A"
        Me.btnA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnA, "Alt + A")
        Me.btnA.UseVisualStyleBackColor = True
        Me.btnA.Visible = False
        '
        'btnComp3
        '
        Me.btnComp3.BackgroundImage = CType(resources.GetObject("btnComp3.BackgroundImage"), System.Drawing.Image)
        Me.btnComp3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComp3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnComp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComp3.ForeColor = System.Drawing.Color.Indigo
        Me.btnComp3.Location = New System.Drawing.Point(445, 271)
        Me.btnComp3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnComp3.Name = "btnComp3"
        Me.btnComp3.Size = New System.Drawing.Size(35, 31)
        Me.btnComp3.TabIndex = 44
        Me.btnComp3.UseVisualStyleBackColor = True
        '
        'btnU
        '
        Me.btnU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnU.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnU.ForeColor = System.Drawing.Color.Indigo
        Me.btnU.Location = New System.Drawing.Point(4, 177)
        Me.btnU.Margin = New System.Windows.Forms.Padding(4)
        Me.btnU.Name = "btnU"
        Me.btnU.Size = New System.Drawing.Size(35, 28)
        Me.btnU.TabIndex = 38
        Me.btnU.Text = "U"
        Me.btnU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnU, "Alt + U")
        Me.btnU.UseVisualStyleBackColor = True
        Me.btnU.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Indigo
        Me.btnPrint.Location = New System.Drawing.Point(404, 12)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(25, 28)
        Me.btnPrint.TabIndex = 36
        Me.btnPrint.Text = "P"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'btnL
        '
        Me.btnL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnL.ForeColor = System.Drawing.Color.Indigo
        Me.btnL.Location = New System.Drawing.Point(4, 111)
        Me.btnL.Margin = New System.Windows.Forms.Padding(4)
        Me.btnL.Name = "btnL"
        Me.btnL.Size = New System.Drawing.Size(35, 28)
        Me.btnL.TabIndex = 37
        Me.btnL.Text = "L"
        Me.btnL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnL, "Alt + L")
        Me.btnL.UseVisualStyleBackColor = True
        Me.btnL.Visible = False
        '
        'btnV
        '
        Me.btnV.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnV.ForeColor = System.Drawing.Color.Indigo
        Me.btnV.Location = New System.Drawing.Point(356, 12)
        Me.btnV.Margin = New System.Windows.Forms.Padding(4)
        Me.btnV.Name = "btnV"
        Me.btnV.Size = New System.Drawing.Size(25, 27)
        Me.btnV.TabIndex = 35
        Me.btnV.Text = "V"
        Me.btnV.UseVisualStyleBackColor = True
        Me.btnV.Visible = False
        '
        'btnP
        '
        Me.btnP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnP.ForeColor = System.Drawing.Color.Indigo
        Me.btnP.Location = New System.Drawing.Point(4, 76)
        Me.btnP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnP.Name = "btnP"
        Me.btnP.Size = New System.Drawing.Size(35, 28)
        Me.btnP.TabIndex = 36
        Me.btnP.Text = "P"
        Me.btnP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnP, "Alt + P")
        Me.btnP.UseVisualStyleBackColor = True
        Me.btnP.Visible = False
        '
        'btnS
        '
        Me.btnS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS.ForeColor = System.Drawing.Color.Indigo
        Me.btnS.Location = New System.Drawing.Point(4, 41)
        Me.btnS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(35, 28)
        Me.btnS.TabIndex = 35
        Me.btnS.Text = "S"
        Me.ToolTip1.SetToolTip(Me.btnS, "Alt + S")
        Me.btnS.UseVisualStyleBackColor = True
        Me.btnS.Visible = False
        '
        'btnComp1
        '
        Me.btnComp1.BackgroundImage = CType(resources.GetObject("btnComp1.BackgroundImage"), System.Drawing.Image)
        Me.btnComp1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComp1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnComp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComp1.ForeColor = System.Drawing.Color.Indigo
        Me.btnComp1.Location = New System.Drawing.Point(348, 271)
        Me.btnComp1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnComp1.Name = "btnComp1"
        Me.btnComp1.Size = New System.Drawing.Size(35, 31)
        Me.btnComp1.TabIndex = 42
        Me.btnComp1.UseVisualStyleBackColor = True
        '
        'btnComp2
        '
        Me.btnComp2.BackgroundImage = CType(resources.GetObject("btnComp2.BackgroundImage"), System.Drawing.Image)
        Me.btnComp2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComp2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnComp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComp2.ForeColor = System.Drawing.Color.Indigo
        Me.btnComp2.Location = New System.Drawing.Point(396, 271)
        Me.btnComp2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnComp2.Name = "btnComp2"
        Me.btnComp2.Size = New System.Drawing.Size(35, 31)
        Me.btnComp2.TabIndex = 43
        Me.btnComp2.UseVisualStyleBackColor = True
        '
        'btnArrears3
        '
        Me.btnArrears3.BackgroundImage = CType(resources.GetObject("btnArrears3.BackgroundImage"), System.Drawing.Image)
        Me.btnArrears3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArrears3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
