Partial Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance18 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance16 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance48 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance60 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance52 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance36 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance59 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeductionOth))
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnl80D = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnl80D20 = New System.Windows.Forms.Panel()
        Me.txtEligibleAmountOfDedn = New System.Windows.Forms.TextBox()
        Me.txtParentsSeniorCitizen = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.cboSeniorCitizenFlag = New System.Windows.Forms.ComboBox()
        Me.txtMedicalExpParentsSrCtzn = New System.Windows.Forms.TextBox()
        Me.txtParents = New System.Windows.Forms.TextBox()
        Me.txtPrevHlthChckUpParentsSrCtzn = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtMedicalExpSlfFamSrCtzn = New System.Windows.Forms.TextBox()
        Me.txtSelfAndFamilySeniorCitizen = New System.Windows.Forms.TextBox()
        Me.txtPrevHlthChckUpSlfFamSrCtzn = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.txtSelfAndFamily = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.cboParentsSeniorCitizenFlag = New System.Windows.Forms.ComboBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtHlthInsPremParentsSrCtzn = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.txtPrevHlthChckUpParents = New System.Windows.Forms.TextBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.txtHlthInsPremParents = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.txtHlthInsPremSlfFamSrCtzn = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.txtPrevHlthChckUpSlfFam = New System.Windows.Forms.TextBox()
        Me.txtHealthInsPremSlfFam = New System.Windows.Forms.TextBox()
        Me.lbl80DNote = New System.Windows.Forms.Label()
        Me.lbl80DOnline = New System.Windows.Forms.LinkLabel()
        Me.btn80DSave = New System.Windows.Forms.Button()
        Me.btn80DClose = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbo80DHealth = New System.Windows.Forms.ComboBox()
        Me.txtAllow80DDeduction = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.cbo80DMedical = New System.Windows.Forms.ComboBox()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.cbo80DPreventive = New System.Windows.Forms.ComboBox()
        Me.txtTotal80DDeduction = New System.Windows.Forms.TextBox()
        Me.txt80DHealth = New System.Windows.Forms.TextBox()
        Me.txt80DMedical = New System.Windows.Forms.TextBox()
        Me.txt80DPreventive = New System.Windows.Forms.TextBox()
        Me.pnl80M = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSave80M = New System.Windows.Forms.Button()
        Me.spr80M = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.spr80M_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grb80CCE = New System.Windows.Forms.GroupBox()
        Me.lbl80CNote = New System.Windows.Forms.Label()
        Me.btn80CSave = New System.Windows.Forms.Button()
        Me.btn80Close = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtInvestment80CAmtTotal = New System.Windows.Forms.TextBox()
        Me.btnCustomise = New System.Windows.Forms.Button()
        Me.sprInvestment = New FarPoint.Win.Spread.FpSpread()
        Me.sprInvestment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbCapitalGain = New System.Windows.Forms.GroupBox()
        Me.btnCGOk = New System.Windows.Forms.Button()
        Me.sprCapitalGains111A = New FarPoint.Win.Spread.FpSpread()
        Me.sprCapitalGains111A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlOSSpouse = New System.Windows.Forms.Panel()
        Me.txtSpouceName = New System.Windows.Forms.TextBox()
        Me.btnSpouseSave = New System.Windows.Forms.Button()
        Me.sprSpouse = New FarPoint.Win.Spread.FpSpread()
        Me.sprSpouse_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbSec80IA = New System.Windows.Forms.GroupBox()
        Me.btnSave80IA = New System.Windows.Forms.Button()
        Me.btnClose80IA = New System.Windows.Forms.Button()
        Me.sprDeductionSec80IA = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeductionSec80IA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grb10AA = New System.Windows.Forms.GroupBox()
        Me.btnSave10AA = New System.Windows.Forms.Button()
        Me.txtDed10A = New System.Windows.Forms.TextBox()
        Me.spr10A = New FarPoint.Win.Spread.FpSpread()
        Me.spr10A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbSec80IC = New System.Windows.Forms.GroupBox()
        Me.btnSave80IC = New System.Windows.Forms.Button()
        Me.btnClose80IC = New System.Windows.Forms.Button()
        Me.sprDeductionSec80IC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeductionSec80IC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbSec80IB = New System.Windows.Forms.GroupBox()
        Me.btnSave80IB = New System.Windows.Forms.Button()
        Me.btnClose80IB = New System.Windows.Forms.Button()
        Me.sprDeductionSec80IB = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeductionSec80IB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlMain.SuspendLayout()
        Me.pnl80D.SuspendLayout()
        Me.pnl80D20.SuspendLayout()
        Me.pnl80M.SuspendLayout()
        CType(Me.spr80M, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.spr80M_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb80CCE.SuspendLayout()
        CType(Me.sprInvestment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInvestment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbCapitalGain.SuspendLayout()
        CType(Me.sprCapitalGains111A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCapitalGains111A_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOSSpouse.SuspendLayout()
        CType(Me.sprSpouse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSpouse_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSec80IA.SuspendLayout()
        CType(Me.sprDeductionSec80IA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeductionSec80IA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb10AA.SuspendLayout()
        CType(Me.spr10A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr10A_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSec80IC.SuspendLayout()
        CType(Me.sprDeductionSec80IC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeductionSec80IC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSec80IB.SuspendLayout()
        CType(Me.sprDeductionSec80IB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeductionSec80IB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.pnl80D)
        Me.pnlMain.Controls.Add(Me.pnl80M)
        Me.pnlMain.Controls.Add(Me.grb80CCE)
        Me.pnlMain.Controls.Add(Me.grbCapitalGain)
        Me.pnlMain.Controls.Add(Me.pnlOSSpouse)
        Me.pnlMain.Controls.Add(Me.grbSec80IA)
        Me.pnlMain.Controls.Add(Me.grb10AA)
        Me.pnlMain.Controls.Add(Me.grbSec80IC)
        Me.pnlMain.Controls.Add(Me.grbSec80IB)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1353, 752)
        Me.pnlMain.TabIndex = 0
        '
        'pnl80D
        '
        Me.pnl80D.AutoScroll = True
        Me.pnl80D.Controls.Add(Me.Label2)
        Me.pnl80D.Controls.Add(Me.pnl80D20)
        Me.pnl80D.Controls.Add(Me.lbl80DNote)
        Me.pnl80D.Controls.Add(Me.lbl80DOnline)
        Me.pnl80D.Controls.Add(Me.btn80DSave)
        Me.pnl80D.Controls.Add(Me.btn80DClose)
        Me.pnl80D.Controls.Add(Me.Label14)
        Me.pnl80D.Controls.Add(Me.cbo80DHealth)
        Me.pnl80D.Controls.Add(Me.txtAllow80DDeduction)
        Me.pnl80D.Controls.Add(Me.Label110)
        Me.pnl80D.Controls.Add(Me.Label158)
        Me.pnl80D.Controls.Add(Me.Label159)
        Me.pnl80D.Controls.Add(Me.cbo80DMedical)
        Me.pnl80D.Controls.Add(Me.Label160)
        Me.pnl80D.Controls.Add(Me.cbo80DPreventive)
        Me.pnl80D.Controls.Add(Me.txtTotal80DDeduction)
        Me.pnl80D.Controls.Add(Me.txt80DHealth)
        Me.pnl80D.Controls.Add(Me.txt80DMedical)
        Me.pnl80D.Controls.Add(Me.txt80DPreventive)
        Me.pnl80D.Location = New System.Drawing.Point(33, 44)
        Me.pnl80D.Name = "pnl80D"
        Me.pnl80D.Size = New System.Drawing.Size(103, 94)
        Me.pnl80D.TabIndex = 318
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(49, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 18)
        Me.Label2.TabIndex = 167
        Me.Label2.Text = "80D - Mediclaim Insurance Premium"
        '
        'pnl80D20
        '
        Me.pnl80D20.AutoScroll = True
        Me.pnl80D20.Controls.Add(Me.txtEligibleAmountOfDedn)
        Me.pnl80D20.Controls.Add(Me.txtParentsSeniorCitizen)
        Me.pnl80D20.Controls.Add(Me.Label123)
        Me.pnl80D20.Controls.Add(Me.cboSeniorCitizenFlag)
        Me.pnl80D20.Controls.Add(Me.txtMedicalExpParentsSrCtzn)
        Me.pnl80D20.Controls.Add(Me.txtParents)
        Me.pnl80D20.Controls.Add(Me.txtPrevHlthChckUpParentsSrCtzn)
        Me.pnl80D20.Controls.Add(Me.Label25)
        Me.pnl80D20.Controls.Add(Me.txtMedicalExpSlfFamSrCtzn)
        Me.pnl80D20.Controls.Add(Me.txtSelfAndFamilySeniorCitizen)
        Me.pnl80D20.Controls.Add(Me.txtPrevHlthChckUpSlfFamSrCtzn)
        Me.pnl80D20.Controls.Add(Me.Label116)
        Me.pnl80D20.Controls.Add(Me.Label70)
        Me.pnl80D20.Controls.Add(Me.Label118)
        Me.pnl80D20.Controls.Add(Me.txtSelfAndFamily)
        Me.pnl80D20.Controls.Add(Me.Label115)
        Me.pnl80D20.Controls.Add(Me.cboParentsSeniorCitizenFlag)
        Me.pnl80D20.Controls.Add(Me.Label114)
        Me.pnl80D20.Controls.Add(Me.Label122)
        Me.pnl80D20.Controls.Add(Me.Label18)
        Me.pnl80D20.Controls.Add(Me.Label74)
        Me.pnl80D20.Controls.Add(Me.Label79)
        Me.pnl80D20.Controls.Add(Me.txtHlthInsPremParentsSrCtzn)
        Me.pnl80D20.Controls.Add(Me.Label107)
        Me.pnl80D20.Controls.Add(Me.txtPrevHlthChckUpParents)
        Me.pnl80D20.Controls.Add(Me.Label113)
        Me.pnl80D20.Controls.Add(Me.txtHlthInsPremParents)
        Me.pnl80D20.Controls.Add(Me.Label121)
        Me.pnl80D20.Controls.Add(Me.Label120)
        Me.pnl80D20.Controls.Add(Me.Label119)
        Me.pnl80D20.Controls.Add(Me.txtHlthInsPremSlfFamSrCtzn)
        Me.pnl80D20.Controls.Add(Me.Label117)
        Me.pnl80D20.Controls.Add(Me.txtPrevHlthChckUpSlfFam)
        Me.pnl80D20.Controls.Add(Me.txtHealthInsPremSlfFam)
        Me.pnl80D20.Location = New System.Drawing.Point(6, 28)
        Me.pnl80D20.Name = "pnl80D20"
        Me.pnl80D20.Size = New System.Drawing.Size(1291, 374)
        Me.pnl80D20.TabIndex = 166
        '
        'txtEligibleAmountOfDedn
        '
        Me.txtEligibleAmountOfDedn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEligibleAmountOfDedn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEligibleAmountOfDedn.Location = New System.Drawing.Point(473, 330)
        Me.txtEligibleAmountOfDedn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEligibleAmountOfDedn.Name = "txtEligibleAmountOfDedn"
        Me.txtEligibleAmountOfDedn.ReadOnly = True
        Me.txtEligibleAmountOfDedn.Size = New System.Drawing.Size(149, 23)
        Me.txtEligibleAmountOfDedn.TabIndex = 232
        Me.txtEligibleAmountOfDedn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtParentsSeniorCitizen
        '
        Me.txtParentsSeniorCitizen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParentsSeniorCitizen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParentsSeniorCitizen.Location = New System.Drawing.Point(1042, 165)
        Me.txtParentsSeniorCitizen.Margin = New System.Windows.Forms.Padding(4)
        Me.txtParentsSeniorCitizen.Name = "txtParentsSeniorCitizen"
        Me.txtParentsSeniorCitizen.ReadOnly = True
        Me.txtParentsSeniorCitizen.Size = New System.Drawing.Size(149, 23)
        Me.txtParentsSeniorCitizen.TabIndex = 238
        Me.txtParentsSeniorCitizen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(10, 335)
        Me.Label123.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(244, 18)
        Me.Label123.TabIndex = 231
        Me.Label123.Text = "3. Eligible Amount of Deduction"
        '
        'cboSeniorCitizenFlag
        '
        Me.cboSeniorCitizenFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeniorCitizenFlag.DropDownWidth = 275
        Me.cboSeniorCitizenFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSeniorCitizenFlag.FormattingEnabled = True
        Me.cboSeniorCitizenFlag.Items.AddRange(New Object() {"Yes", "No", "Not claiming for Self/ Family"})
        Me.cboSeniorCitizenFlag.Location = New System.Drawing.Point(477, 17)
        Me.cboSeniorCitizenFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSeniorCitizenFlag.Name = "cboSeniorCitizenFlag"
        Me.cboSeniorCitizenFlag.Size = New System.Drawing.Size(101, 25)
        Me.cboSeniorCitizenFlag.TabIndex = 233
        '
        'txtMedicalExpParentsSrCtzn
        '
        Me.txtMedicalExpParentsSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedicalExpParentsSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedicalExpParentsSrCtzn.Location = New System.Drawing.Point(1042, 289)
        Me.txtMedicalExpParentsSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMedicalExpParentsSrCtzn.Name = "txtMedicalExpParentsSrCtzn"
        Me.txtMedicalExpParentsSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtMedicalExpParentsSrCtzn.TabIndex = 230
        Me.txtMedicalExpParentsSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtParents
        '
        Me.txtParents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParents.Location = New System.Drawing.Point(1042, 68)
        Me.txtParents.Margin = New System.Windows.Forms.Padding(4)
        Me.txtParents.Name = "txtParents"
        Me.txtParents.ReadOnly = True
        Me.txtParents.Size = New System.Drawing.Size(149, 23)
        Me.txtParents.TabIndex = 237
        Me.txtParents.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevHlthChckUpParentsSrCtzn
        '
        Me.txtPrevHlthChckUpParentsSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpParentsSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpParentsSrCtzn.Location = New System.Drawing.Point(1042, 257)
        Me.txtPrevHlthChckUpParentsSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrevHlthChckUpParentsSrCtzn.Name = "txtPrevHlthChckUpParentsSrCtzn"
        Me.txtPrevHlthChckUpParentsSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtPrevHlthChckUpParentsSrCtzn.TabIndex = 229
        Me.txtPrevHlthChckUpParentsSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(14, 17)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(469, 47)
        Me.Label25.TabIndex = 205
        Me.Label25.Text = "1. Whether you or any your family member (excluding parents) is a senior citizen?"
        '
        'txtMedicalExpSlfFamSrCtzn
        '
        Me.txtMedicalExpSlfFamSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedicalExpSlfFamSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedicalExpSlfFamSrCtzn.Location = New System.Drawing.Point(473, 289)
        Me.txtMedicalExpSlfFamSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMedicalExpSlfFamSrCtzn.Name = "txtMedicalExpSlfFamSrCtzn"
        Me.txtMedicalExpSlfFamSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtMedicalExpSlfFamSrCtzn.TabIndex = 225
        Me.txtMedicalExpSlfFamSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSelfAndFamilySeniorCitizen
        '
        Me.txtSelfAndFamilySeniorCitizen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelfAndFamilySeniorCitizen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelfAndFamilySeniorCitizen.Location = New System.Drawing.Point(473, 165)
        Me.txtSelfAndFamilySeniorCitizen.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSelfAndFamilySeniorCitizen.Name = "txtSelfAndFamilySeniorCitizen"
        Me.txtSelfAndFamilySeniorCitizen.ReadOnly = True
        Me.txtSelfAndFamilySeniorCitizen.Size = New System.Drawing.Size(149, 23)
        Me.txtSelfAndFamilySeniorCitizen.TabIndex = 236
        Me.txtSelfAndFamilySeniorCitizen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevHlthChckUpSlfFamSrCtzn
        '
        Me.txtPrevHlthChckUpSlfFamSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Location = New System.Drawing.Point(473, 257)
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Name = "txtPrevHlthChckUpSlfFamSrCtzn"
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtPrevHlthChckUpSlfFamSrCtzn.TabIndex = 224
        Me.txtPrevHlthChckUpSlfFamSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(746, 289)
        Me.Label116.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(181, 20)
        Me.Label116.TabIndex = 220
        Me.Label116.Text = "iii. Medical Expenditure"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(638, 17)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(420, 18)
        Me.Label70.TabIndex = 207
        Me.Label70.Text = "2. Whether any one of your parents is a senior citizen?"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(746, 257)
        Me.Label118.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(231, 20)
        Me.Label118.TabIndex = 218
        Me.Label118.Text = "ii. Preventive Health CheckUp"
        '
        'txtSelfAndFamily
        '
        Me.txtSelfAndFamily.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelfAndFamily.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelfAndFamily.Location = New System.Drawing.Point(473, 68)
        Me.txtSelfAndFamily.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSelfAndFamily.Name = "txtSelfAndFamily"
        Me.txtSelfAndFamily.ReadOnly = True
        Me.txtSelfAndFamily.Size = New System.Drawing.Size(149, 23)
        Me.txtSelfAndFamily.TabIndex = 235
        Me.txtSelfAndFamily.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(70, 289)
        Me.Label115.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(409, 48)
        Me.Label115.TabIndex = 213
        Me.Label115.Text = "iii. Medical Expenditure (This deduction to be claimed on which health insurance " &
    "is not claimed)"
        '
        'cboParentsSeniorCitizenFlag
        '
        Me.cboParentsSeniorCitizenFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParentsSeniorCitizenFlag.DropDownWidth = 275
        Me.cboParentsSeniorCitizenFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParentsSeniorCitizenFlag.FormattingEnabled = True
        Me.cboParentsSeniorCitizenFlag.Items.AddRange(New Object() {"Yes", "No", "Not claiming for Parents"})
        Me.cboParentsSeniorCitizenFlag.Location = New System.Drawing.Point(1121, 17)
        Me.cboParentsSeniorCitizenFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboParentsSeniorCitizenFlag.Name = "cboParentsSeniorCitizenFlag"
        Me.cboParentsSeniorCitizenFlag.Size = New System.Drawing.Size(84, 25)
        Me.cboParentsSeniorCitizenFlag.TabIndex = 234
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(70, 257)
        Me.Label114.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(231, 20)
        Me.Label114.TabIndex = 211
        Me.Label114.Text = "ii. Preventive Health CheckUp"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(709, 73)
        Me.Label122.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(85, 20)
        Me.Label122.TabIndex = 214
        Me.Label122.Text = "a. Parents"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(42, 74)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(142, 20)
        Me.Label18.TabIndex = 206
        Me.Label18.Text = "a. Self and Family"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(70, 132)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(231, 20)
        Me.Label74.TabIndex = 208
        Me.Label74.Text = "ii. Preventive Health CheckUp"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(70, 103)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(149, 20)
        Me.Label79.TabIndex = 209
        Me.Label79.Text = "i. Health Insurance"
        '
        'txtHlthInsPremParentsSrCtzn
        '
        Me.txtHlthInsPremParentsSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHlthInsPremParentsSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlthInsPremParentsSrCtzn.Location = New System.Drawing.Point(1042, 197)
        Me.txtHlthInsPremParentsSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHlthInsPremParentsSrCtzn.Name = "txtHlthInsPremParentsSrCtzn"
        Me.txtHlthInsPremParentsSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtHlthInsPremParentsSrCtzn.TabIndex = 228
        Me.txtHlthInsPremParentsSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(42, 165)
        Me.Label107.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(259, 20)
        Me.Label107.TabIndex = 210
        Me.Label107.Text = "b. Self and Family (senior citizen)"
        '
        'txtPrevHlthChckUpParents
        '
        Me.txtPrevHlthChckUpParents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpParents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpParents.Location = New System.Drawing.Point(1042, 132)
        Me.txtPrevHlthChckUpParents.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrevHlthChckUpParents.Name = "txtPrevHlthChckUpParents"
        Me.txtPrevHlthChckUpParents.Size = New System.Drawing.Size(149, 23)
        Me.txtPrevHlthChckUpParents.TabIndex = 227
        Me.txtPrevHlthChckUpParents.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(70, 197)
        Me.Label113.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(149, 20)
        Me.Label113.TabIndex = 212
        Me.Label113.Text = "i. Health Insurance"
        '
        'txtHlthInsPremParents
        '
        Me.txtHlthInsPremParents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHlthInsPremParents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlthInsPremParents.Location = New System.Drawing.Point(1042, 101)
        Me.txtHlthInsPremParents.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHlthInsPremParents.Name = "txtHlthInsPremParents"
        Me.txtHlthInsPremParents.Size = New System.Drawing.Size(149, 23)
        Me.txtHlthInsPremParents.TabIndex = 226
        Me.txtHlthInsPremParents.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(746, 132)
        Me.Label121.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(231, 20)
        Me.Label121.TabIndex = 215
        Me.Label121.Text = "ii. Preventive Health CheckUp"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(746, 98)
        Me.Label120.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(149, 20)
        Me.Label120.TabIndex = 216
        Me.Label120.Text = "i. Health Insurance"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(690, 165)
        Me.Label119.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(204, 20)
        Me.Label119.TabIndex = 217
        Me.Label119.Text = "b. Parents (Senior citizen)"
        '
        'txtHlthInsPremSlfFamSrCtzn
        '
        Me.txtHlthInsPremSlfFamSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHlthInsPremSlfFamSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlthInsPremSlfFamSrCtzn.Location = New System.Drawing.Point(473, 197)
        Me.txtHlthInsPremSlfFamSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHlthInsPremSlfFamSrCtzn.Name = "txtHlthInsPremSlfFamSrCtzn"
        Me.txtHlthInsPremSlfFamSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtHlthInsPremSlfFamSrCtzn.TabIndex = 223
        Me.txtHlthInsPremSlfFamSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(746, 197)
        Me.Label117.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(149, 20)
        Me.Label117.TabIndex = 219
        Me.Label117.Text = "i. Health Insurance"
        '
        'txtPrevHlthChckUpSlfFam
        '
        Me.txtPrevHlthChckUpSlfFam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpSlfFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpSlfFam.Location = New System.Drawing.Point(473, 132)
        Me.txtPrevHlthChckUpSlfFam.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrevHlthChckUpSlfFam.Name = "txtPrevHlthChckUpSlfFam"
        Me.txtPrevHlthChckUpSlfFam.Size = New System.Drawing.Size(149, 23)
        Me.txtPrevHlthChckUpSlfFam.TabIndex = 222
        Me.txtPrevHlthChckUpSlfFam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHealthInsPremSlfFam
        '
        Me.txtHealthInsPremSlfFam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHealthInsPremSlfFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHealthInsPremSlfFam.Location = New System.Drawing.Point(473, 101)
        Me.txtHealthInsPremSlfFam.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHealthInsPremSlfFam.Name = "txtHealthInsPremSlfFam"
        Me.txtHealthInsPremSlfFam.Size = New System.Drawing.Size(149, 23)
        Me.txtHealthInsPremSlfFam.TabIndex = 221
        Me.txtHealthInsPremSlfFam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl80DNote
        '
        Me.lbl80DNote.AutoSize = True
        Me.lbl80DNote.Location = New System.Drawing.Point(20, 417)
        Me.lbl80DNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl80DNote.Name = "lbl80DNote"
        Me.lbl80DNote.Size = New System.Drawing.Size(59, 17)
        Me.lbl80DNote.TabIndex = 161
        Me.lbl80DNote.Text = "Label13"
        '
        'lbl80DOnline
        '
        Me.lbl80DOnline.AutoSize = True
        Me.lbl80DOnline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl80DOnline.Location = New System.Drawing.Point(829, 431)
        Me.lbl80DOnline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl80DOnline.Name = "lbl80DOnline"
        Me.lbl80DOnline.Size = New System.Drawing.Size(441, 18)
        Me.lbl80DOnline.TabIndex = 164
        Me.lbl80DOnline.TabStop = True
        Me.lbl80DOnline.Text = "Check 80D allowable amount from IncomeTax Calculator."
        '
        'btn80DSave
        '
        Me.btn80DSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn80DSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn80DSave.Location = New System.Drawing.Point(557, 427)
        Me.btn80DSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btn80DSave.Name = "btn80DSave"
        Me.btn80DSave.Size = New System.Drawing.Size(127, 28)
        Me.btn80DSave.TabIndex = 160
        Me.btn80DSave.Text = "&Save"
        Me.btn80DSave.UseVisualStyleBackColor = True
        '
        'btn80DClose
        '
        Me.btn80DClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn80DClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn80DClose.Location = New System.Drawing.Point(692, 427)
        Me.btn80DClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btn80DClose.Name = "btn80DClose"
        Me.btn80DClose.Size = New System.Drawing.Size(127, 28)
        Me.btn80DClose.TabIndex = 159
        Me.btn80DClose.Text = "&Close"
        Me.btn80DClose.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(747, 195)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(193, 20)
        Me.Label14.TabIndex = 163
        Me.Label14.Text = "Allowable 80D deduction"
        '
        'cbo80DHealth
        '
        Me.cbo80DHealth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo80DHealth.DropDownWidth = 500
        Me.cbo80DHealth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo80DHealth.FormattingEnabled = True
        Me.cbo80DHealth.Items.AddRange(New Object() {"Self and Family", "Self(Senior citizen) and Family", "Parents", "Parents(Senior citizen)", "Self and Family including Parents", "Self and Family including Senior Citizen Parents", "Self (Senior Citizen) and Family including Senior Citizen Parents"})
        Me.cbo80DHealth.Location = New System.Drawing.Point(349, 120)
        Me.cbo80DHealth.Margin = New System.Windows.Forms.Padding(4)
        Me.cbo80DHealth.Name = "cbo80DHealth"
        Me.cbo80DHealth.Size = New System.Drawing.Size(179, 26)
        Me.cbo80DHealth.TabIndex = 151
        '
        'txtAllow80DDeduction
        '
        Me.txtAllow80DDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAllow80DDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAllow80DDeduction.Location = New System.Drawing.Point(748, 221)
        Me.txtAllow80DDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAllow80DDeduction.Name = "txtAllow80DDeduction"
        Me.txtAllow80DDeduction.ReadOnly = True
        Me.txtAllow80DDeduction.Size = New System.Drawing.Size(191, 24)
        Me.txtAllow80DDeduction.TabIndex = 162
        Me.txtAllow80DDeduction.TabStop = False
        Me.txtAllow80DDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(93, 124)
        Me.Label110.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(236, 20)
        Me.Label110.TabIndex = 148
        Me.Label110.Text = "(A) Health Insurance Premium"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(93, 154)
        Me.Label158.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(189, 20)
        Me.Label158.TabIndex = 149
        Me.Label158.Text = "(B) Medical Expenditure"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.Location = New System.Drawing.Point(93, 185)
        Me.Label159.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(240, 20)
        Me.Label159.TabIndex = 150
        Me.Label159.Text = "(C) Preventive Health Checkup"
        '
        'cbo80DMedical
        '
        Me.cbo80DMedical.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo80DMedical.DropDownWidth = 500
        Me.cbo80DMedical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo80DMedical.FormattingEnabled = True
        Me.cbo80DMedical.Items.AddRange(New Object() {"Self and Family (including senior and very senior citizen)", "Parents (including senior and very senior citizen)", "Self and Family including parents (including senior and very senior citizen)"})
        Me.cbo80DMedical.Location = New System.Drawing.Point(349, 151)
        Me.cbo80DMedical.Margin = New System.Windows.Forms.Padding(4)
        Me.cbo80DMedical.Name = "cbo80DMedical"
        Me.cbo80DMedical.Size = New System.Drawing.Size(179, 26)
        Me.cbo80DMedical.TabIndex = 152
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.Location = New System.Drawing.Point(353, 223)
        Me.Label160.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(159, 20)
        Me.Label160.TabIndex = 158
        Me.Label160.Text = "Total 80D deduction"
        '
        'cbo80DPreventive
        '
        Me.cbo80DPreventive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo80DPreventive.DropDownWidth = 500
        Me.cbo80DPreventive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo80DPreventive.FormattingEnabled = True
        Me.cbo80DPreventive.Items.AddRange(New Object() {"Self and family", "Parent", "Self and family and Parents"})
        Me.cbo80DPreventive.Location = New System.Drawing.Point(349, 181)
        Me.cbo80DPreventive.Margin = New System.Windows.Forms.Padding(4)
        Me.cbo80DPreventive.Name = "cbo80DPreventive"
        Me.cbo80DPreventive.Size = New System.Drawing.Size(179, 26)
        Me.cbo80DPreventive.TabIndex = 153
        '
        'txtTotal80DDeduction
        '
        Me.txtTotal80DDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal80DDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal80DDeduction.Location = New System.Drawing.Point(539, 221)
        Me.txtTotal80DDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal80DDeduction.Name = "txtTotal80DDeduction"
        Me.txtTotal80DDeduction.ReadOnly = True
        Me.txtTotal80DDeduction.Size = New System.Drawing.Size(191, 24)
        Me.txtTotal80DDeduction.TabIndex = 157
        Me.txtTotal80DDeduction.TabStop = False
        Me.txtTotal80DDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80DHealth
        '
        Me.txt80DHealth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80DHealth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80DHealth.Location = New System.Drawing.Point(537, 124)
        Me.txt80DHealth.Margin = New System.Windows.Forms.Padding(4)
        Me.txt80DHealth.Name = "txt80DHealth"
        Me.txt80DHealth.Size = New System.Drawing.Size(194, 23)
        Me.txt80DHealth.TabIndex = 154
        Me.txt80DHealth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80DMedical
        '
        Me.txt80DMedical.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80DMedical.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80DMedical.Location = New System.Drawing.Point(537, 154)
        Me.txt80DMedical.Margin = New System.Windows.Forms.Padding(4)
        Me.txt80DMedical.Name = "txt80DMedical"
        Me.txt80DMedical.Size = New System.Drawing.Size(194, 23)
        Me.txt80DMedical.TabIndex = 155
        Me.txt80DMedical.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80DPreventive
        '
        Me.txt80DPreventive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80DPreventive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80DPreventive.Location = New System.Drawing.Point(537, 185)
        Me.txt80DPreventive.Margin = New System.Windows.Forms.Padding(4)
        Me.txt80DPreventive.Name = "txt80DPreventive"
        Me.txt80DPreventive.Size = New System.Drawing.Size(194, 23)
        Me.txt80DPreventive.TabIndex = 156
        Me.txt80DPreventive.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnl80M
        '
        Me.pnl80M.Controls.Add(Me.Label1)
        Me.pnl80M.Controls.Add(Me.btnSave80M)
        Me.pnl80M.Controls.Add(Me.spr80M)
        Me.pnl80M.Location = New System.Drawing.Point(1155, 420)
        Me.pnl80M.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnl80M.Name = "pnl80M"
        Me.pnl80M.Size = New System.Drawing.Size(176, 98)
        Me.pnl80M.TabIndex = 317
        Me.pnl80M.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(215, 7)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(479, 18)
        Me.Label1.TabIndex = 206
        Me.Label1.Text = "80M - Deduction in respect of certain inter-corporate dividends"
        '
        'btnSave80M
        '
        Me.btnSave80M.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave80M.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave80M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave80M.Location = New System.Drawing.Point(440, 218)
        Me.btnSave80M.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave80M.Name = "btnSave80M"
        Me.btnSave80M.Size = New System.Drawing.Size(124, 38)
        Me.btnSave80M.TabIndex = 35
        Me.btnSave80M.Text = "&Save / Close"
        Me.btnSave80M.UseVisualStyleBackColor = False
        '
        'spr80M
        '
        Me.spr80M.About = "3.0.2004.2005"
        Me.spr80M.AccessibleDescription = "spr80M, Sheet1, Row 0, Column 0, "
        Me.spr80M.BackColor = System.Drawing.Color.Transparent
        Me.spr80M.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80M.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80M.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr80M.EditModeReplace = True
        Me.spr80M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80M.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80M.Location = New System.Drawing.Point(118, 29)
        Me.spr80M.Margin = New System.Windows.Forms.Padding(4)
        Me.spr80M.Name = "spr80M"
        Me.spr80M.RetainSelectionBlock = False
        Me.spr80M.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80M.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80M_Sheet1})
        Me.spr80M.Size = New System.Drawing.Size(701, 151)
        Me.spr80M.TabIndex = 3
        TipAppearance18.BackColor = System.Drawing.SystemColors.Info
        TipAppearance18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance18.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80M.TextTipAppearance = TipAppearance18
        Me.spr80M.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80M.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 100)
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
        'spr80M_Sheet1
        '
        Me.spr80M_Sheet1.Reset()
        Me.spr80M_Sheet1.SheetName = "Sheet1"
        Me.spr80M_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr80M_Sheet1.ColumnCount = 3
        Me.spr80M_Sheet1.RowCount = 2
        Me.spr80M_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Type"
        Me.spr80M_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Date"
        Me.spr80M_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.spr80M_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.spr80M_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80M_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80M_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.spr80M_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Schedule BP", "Schedule OS"}
        Me.spr80M_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.spr80M_Sheet1.Columns.Get(0).Label = "Type"
        Me.spr80M_Sheet1.Columns.Get(0).Width = 238.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.spr80M_Sheet1.Columns.Get(1).CellType = MaskCellType2
        Me.spr80M_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr80M_Sheet1.Columns.Get(1).Label = "Date"
        Me.spr80M_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr80M_Sheet1.Columns.Get(1).Width = 103.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = 0R
        Me.spr80M_Sheet1.Columns.Get(2).CellType = NumberCellType13
        Me.spr80M_Sheet1.Columns.Get(2).Label = "Amount"
        Me.spr80M_Sheet1.Columns.Get(2).Width = 116.0!
        Me.spr80M_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr80M_Sheet1.PrintInfo.ColEnd = 0
        Me.spr80M_Sheet1.PrintInfo.ColStart = 0
        Me.spr80M_Sheet1.PrintInfo.PageEnd = 1
        Me.spr80M_Sheet1.PrintInfo.PageStart = 1
        Me.spr80M_Sheet1.PrintInfo.RowEnd = 0
        Me.spr80M_Sheet1.PrintInfo.RowStart = 0
        Me.spr80M_Sheet1.PrintInfo.ShowShadows = False
        Me.spr80M_Sheet1.RowHeader.Cells.Get(0, 0).Value = "1"
        Me.spr80M_Sheet1.RowHeader.Cells.Get(1, 0).Value = "2"
        Me.spr80M_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr80M_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80M_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80M_Sheet1.Rows.Default.Height = 17.0!
        Me.spr80M_Sheet1.Rows.Get(0).Height = 24.0!
        Me.spr80M_Sheet1.Rows.Get(1).Height = 24.0!
        Me.spr80M_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'grb80CCE
        '
        Me.grb80CCE.BackColor = System.Drawing.Color.Transparent
        Me.grb80CCE.Controls.Add(Me.lbl80CNote)
        Me.grb80CCE.Controls.Add(Me.btn80CSave)
        Me.grb80CCE.Controls.Add(Me.btn80Close)
        Me.grb80CCE.Controls.Add(Me.Label3)
        Me.grb80CCE.Controls.Add(Me.txtInvestment80CAmtTotal)
        Me.grb80CCE.Controls.Add(Me.btnCustomise)
        Me.grb80CCE.Controls.Add(Me.sprInvestment)
        Me.grb80CCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb80CCE.Location = New System.Drawing.Point(434, 25)
        Me.grb80CCE.Margin = New System.Windows.Forms.Padding(4)
        Me.grb80CCE.Name = "grb80CCE"
        Me.grb80CCE.Padding = New System.Windows.Forms.Padding(4)
        Me.grb80CCE.Size = New System.Drawing.Size(109, 58)
        Me.grb80CCE.TabIndex = 10
        Me.grb80CCE.TabStop = False
        Me.grb80CCE.Text = "TaxPro IT- 80CCE Investment Details -"
        Me.grb80CCE.Visible = False
        '
        'lbl80CNote
        '
        Me.lbl80CNote.AutoSize = True
        Me.lbl80CNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl80CNote.ForeColor = System.Drawing.Color.Maroon
        Me.lbl80CNote.Location = New System.Drawing.Point(32, 377)
        Me.lbl80CNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl80CNote.Name = "lbl80CNote"
        Me.lbl80CNote.Size = New System.Drawing.Size(21, 20)
        Me.lbl80CNote.TabIndex = 11
        Me.lbl80CNote.Text = "  "
        '
        'btn80CSave
        '
        Me.btn80CSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn80CSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn80CSave.Location = New System.Drawing.Point(421, 354)
        Me.btn80CSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btn80CSave.Name = "btn80CSave"
        Me.btn80CSave.Size = New System.Drawing.Size(127, 28)
        Me.btn80CSave.TabIndex = 10
        Me.btn80CSave.Text = "&Save"
        Me.btn80CSave.UseVisualStyleBackColor = True
        '
        'btn80Close
        '
        Me.btn80Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn80Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn80Close.Location = New System.Drawing.Point(559, 354)
        Me.btn80Close.Margin = New System.Windows.Forms.Padding(4)
        Me.btn80Close.Name = "btn80Close"
        Me.btn80Close.Size = New System.Drawing.Size(127, 28)
        Me.btn80Close.TabIndex = 9
        Me.btn80Close.Text = "&Close"
        Me.btn80Close.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(457, 326)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Total"
        '
        'txtInvestment80CAmtTotal
        '
        Me.txtInvestment80CAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvestment80CAmtTotal.Location = New System.Drawing.Point(512, 321)
        Me.txtInvestment80CAmtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInvestment80CAmtTotal.Name = "txtInvestment80CAmtTotal"
        Me.txtInvestment80CAmtTotal.ReadOnly = True
        Me.txtInvestment80CAmtTotal.Size = New System.Drawing.Size(133, 23)
        Me.txtInvestment80CAmtTotal.TabIndex = 6
        Me.txtInvestment80CAmtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCustomise
        '
        Me.btnCustomise.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCustomise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustomise.Location = New System.Drawing.Point(37, 321)
        Me.btnCustomise.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCustomise.Name = "btnCustomise"
        Me.btnCustomise.Size = New System.Drawing.Size(57, 28)
        Me.btnCustomise.TabIndex = 5
        Me.btnCustomise.Text = "....."
        Me.btnCustomise.UseVisualStyleBackColor = True
        '
        'sprInvestment
        '
        Me.sprInvestment.About = "3.0.2004.2005"
        Me.sprInvestment.AccessibleDescription = "sprInvestment, Sheet1, Row 0, Column 0, "
        Me.sprInvestment.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprInvestment.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprInvestment.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprInvestment.EditModeReplace = True
        Me.sprInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprInvestment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprInvestment.Location = New System.Drawing.Point(8, 38)
        Me.sprInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.sprInvestment.Name = "sprInvestment"
        Me.sprInvestment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInvestment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInvestment_Sheet1})
        Me.sprInvestment.Size = New System.Drawing.Size(949, 278)
        Me.sprInvestment.TabIndex = 2
        TipAppearance16.BackColor = System.Drawing.SystemColors.Info
        TipAppearance16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance16.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInvestment.TextTipAppearance = TipAppearance16
        Me.sprInvestment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprInvestment.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprInvestment_Sheet1
        '
        Me.sprInvestment_Sheet1.Reset()
        Me.sprInvestment_Sheet1.SheetName = "Sheet1"
        Me.sprInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprInvestment_Sheet1.ColumnCount = 3
        Me.sprInvestment_Sheet1.RowCount = 10
        Me.sprInvestment_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprInvestment_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Investment Details"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Other Info"
        Me.sprInvestment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInvestment_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.Items = New String() {"Fixed Deposit for 5 years or more (with a scheduled bank)", "Life Insurance Premia", "Public Provident Fund", "Statutary Provident Fund", "Recognised Provident Fund", "National Saving Certificate", "Accrued Interest on NSC", "House Loan Repayment (HBA)", "Unit Linked Insurance Plan", "Group Insurance Scheme", "Employees Contribution to New Pension Scheme u/s 80CCD(1)", "Employer Contribution to New Pension Scheme u/s 80CCD(2)", "Contribution to NPS by individual u/s 80CCD(1B)", "Contribution to NPS (Tier-II) by Central Govt Employee", "IDBI Bonds", "ICICI Bonds", "Deferred Annuity Scheme", "Approved Superannuation Fund", "Tuition Fees", "Post Office Saving Bank (CTD)", "Eligible Equity Shares or Debentures", "Units of Approved Mutual Fund", "Central Government Security", "Deposit Scheme by Central Government", "Infrastructure Bonds", "Contribution to Pension Funds u/s 80CCC", "Investment in Sukanya Samridhi Account", "Atal Pension Yojana", "Stamp Duty and Registration Charges for a home", "Other (Specify)"}
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 20
        ComboBoxCellType3.MaxLength = 500
        Me.sprInvestment_Sheet1.Columns.Get(0).CellType = ComboBoxCellType3
        Me.sprInvestment_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprInvestment_Sheet1.Columns.Get(0).Label = "Investment Details"
        Me.sprInvestment_Sheet1.Columns.Get(0).Width = 289.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.ShowSeparator = True
        Me.sprInvestment_Sheet1.Columns.Get(1).CellType = NumberCellType14
        Me.sprInvestment_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprInvestment_Sheet1.Columns.Get(1).Width = 113.0!
        TextCellType18.MaxLength = 0
        TextCellType18.WordWrap = True
        Me.sprInvestment_Sheet1.Columns.Get(2).CellType = TextCellType18
        Me.sprInvestment_Sheet1.Columns.Get(2).Label = "Other Info"
        Me.sprInvestment_Sheet1.Columns.Get(2).Width = 243.0!
        Me.sprInvestment_Sheet1.FrozenColumnCount = 1
        Me.sprInvestment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprInvestment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprInvestment_Sheet1.Rows.Get(0).Height = 19.0!
        Me.sprInvestment_Sheet1.Rows.Get(1).Height = 19.0!
        Me.sprInvestment_Sheet1.Rows.Get(2).Height = 19.0!
        Me.sprInvestment_Sheet1.Rows.Get(3).Height = 19.0!
        Me.sprInvestment_Sheet1.Rows.Get(4).Height = 19.0!
        Me.sprInvestment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInvestment.SetViewportLeftColumn(0, 0, 1)
        Me.sprInvestment.SetActiveViewport(0, 0, -1)
        '
        'grbCapitalGain
        '
        Me.grbCapitalGain.Controls.Add(Me.btnCGOk)
        Me.grbCapitalGain.Controls.Add(Me.sprCapitalGains111A)
        Me.grbCapitalGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCapitalGain.Location = New System.Drawing.Point(193, 29)
        Me.grbCapitalGain.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCapitalGain.Name = "grbCapitalGain"
        Me.grbCapitalGain.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCapitalGain.Size = New System.Drawing.Size(84, 89)
        Me.grbCapitalGain.TabIndex = 316
        Me.grbCapitalGain.TabStop = False
        Me.grbCapitalGain.Text = " Loss if any to be ignored u/s 94(7) or 94(8)"
        Me.grbCapitalGain.Visible = False
        '
        'btnCGOk
        '
        Me.btnCGOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCGOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCGOk.Location = New System.Drawing.Point(486, 152)
        Me.btnCGOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCGOk.Name = "btnCGOk"
        Me.btnCGOk.Size = New System.Drawing.Size(100, 31)
        Me.btnCGOk.TabIndex = 45
        Me.btnCGOk.Text = "&OK"
        Me.btnCGOk.UseVisualStyleBackColor = True
        '
        'sprCapitalGains111A
        '
        Me.sprCapitalGains111A.About = "3.0.2004.2005"
        Me.sprCapitalGains111A.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, Loss if any to be ignored u/s 94(7) or 94(8)" &
    " in case 111A applicable"
        Me.sprCapitalGains111A.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGains111A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprCapitalGains111A.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCapitalGains111A.EditModeReplace = True
        Me.sprCapitalGains111A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGains111A.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCapitalGains111A.Location = New System.Drawing.Point(8, 23)
        Me.sprCapitalGains111A.Margin = New System.Windows.Forms.Padding(4)
        Me.sprCapitalGains111A.Name = "sprCapitalGains111A"
        Me.sprCapitalGains111A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCapitalGains111A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCapitalGains111A_Sheet1})
        Me.sprCapitalGains111A.Size = New System.Drawing.Size(1005, 121)
        Me.sprCapitalGains111A.TabIndex = 33
        TipAppearance48.BackColor = System.Drawing.SystemColors.Info
        TipAppearance48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance48.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCapitalGains111A.TextTipAppearance = TipAppearance48
        Me.sprCapitalGains111A.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCapitalGains111A.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprCapitalGains111A_Sheet1
        '
        Me.sprCapitalGains111A_Sheet1.Reset()
        Me.sprCapitalGains111A_Sheet1.SheetName = "Sheet1"
        Me.sprCapitalGains111A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCapitalGains111A_Sheet1.ColumnCount = 6
        Me.sprCapitalGains111A_Sheet1.RowCount = 2
        Me.sprCapitalGains111A_Sheet1.Cells.Get(0, 0).Value = "Loss if any to be ignored u/s 94(7) or 94(8) in case 111A applicable"
        Me.sprCapitalGains111A_Sheet1.Cells.Get(1, 0).Value = "Loss if any to be ignored u/s 94(7) or 94(8) in case 111A not applicable"
        Me.sprCapitalGains111A_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date"
        Me.sprCapitalGains111A_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Upto 15/6"
        Me.sprCapitalGains111A_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Upto 15/9"
        Me.sprCapitalGains111A_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "16/9 to 15/12"
        Me.sprCapitalGains111A_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "16/12 to 15/3"
        Me.sprCapitalGains111A_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "16/3 to 31/3"
        Me.sprCapitalGains111A_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprCapitalGains111A_Sheet1.Columns.Get(0).CellType = TextCellType13
        Me.sprCapitalGains111A_Sheet1.Columns.Get(0).Label = "Date"
        Me.sprCapitalGains111A_Sheet1.Columns.Get(0).Locked = True
        Me.sprCapitalGains111A_Sheet1.Columns.Get(0).Width = 483.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 0R
        Me.sprCapitalGains111A_Sheet1.Columns.Get(1).CellType = NumberCellType7
        Me.sprCapitalGains111A_Sheet1.Columns.Get(1).Label = "Upto 15/6"
        Me.sprCapitalGains111A_Sheet1.Columns.Get(1).Width = 95.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = 0R
        Me.sprCapitalGains111A_Sheet1.Columns.Get(2).CellType = NumberCellType12
        Me.sprCapitalGains111A_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCapitalGains111A_Sheet1.Columns.Get(2).Label = "Upto 15/9"
        Me.sprCapitalGains111A_Sheet1.Columns.Get(2).Width = 95.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = 0R
        Me.sprCapitalGains111A_Sheet1.Columns.Get(3).CellType = NumberCellType11
        Me.sprCapitalGains111A_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCapitalGains111A_Sheet1.Columns.Get(3).Label = "16/9 to 15/12"
        Me.sprCapitalGains111A_Sheet1.Columns.Get(3).Width = 95.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = 0R
        Me.sprCapitalGains111A_Sheet1.Columns.Get(4).CellType = NumberCellType10
        Me.sprCapitalGains111A_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCapitalGains111A_Sheet1.Columns.Get(4).Label = "16/12 to 15/3"
        Me.sprCapitalGains111A_Sheet1.Columns.Get(4).Width = 95.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = 0R
        Me.sprCapitalGains111A_Sheet1.Columns.Get(5).CellType = NumberCellType9
        Me.sprCapitalGains111A_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCapitalGains111A_Sheet1.Columns.Get(5).Label = "16/3 to 31/3"
        Me.sprCapitalGains111A_Sheet1.Columns.Get(5).Width = 95.0!
        Me.sprCapitalGains111A_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCapitalGains111A_Sheet1.Rows.Get(0).Height = 33.0!
        Me.sprCapitalGains111A_Sheet1.Rows.Get(1).Height = 33.0!
        Me.sprCapitalGains111A_Sheet1.SheetCornerStyle.BackColor = System.Drawing.SystemColors.Control
        Me.sprCapitalGains111A_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprCapitalGains111A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'pnlOSSpouse
        '
        Me.pnlOSSpouse.Controls.Add(Me.txtSpouceName)
        Me.pnlOSSpouse.Controls.Add(Me.btnSpouseSave)
        Me.pnlOSSpouse.Controls.Add(Me.sprSpouse)
        Me.pnlOSSpouse.Location = New System.Drawing.Point(951, 210)
        Me.pnlOSSpouse.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlOSSpouse.Name = "pnlOSSpouse"
        Me.pnlOSSpouse.Size = New System.Drawing.Size(133, 75)
        Me.pnlOSSpouse.TabIndex = 39
        Me.pnlOSSpouse.Visible = False
        '
        'txtSpouceName
        '
        Me.txtSpouceName.Location = New System.Drawing.Point(1024, 217)
        Me.txtSpouceName.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtSpouceName.Name = "txtSpouceName"
        Me.txtSpouceName.ReadOnly = True
        Me.txtSpouceName.Size = New System.Drawing.Size(148, 22)
        Me.txtSpouceName.TabIndex = 36
        Me.txtSpouceName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSpouseSave
        '
        Me.btnSpouseSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSpouseSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpouseSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpouseSave.Location = New System.Drawing.Point(440, 218)
        Me.btnSpouseSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSpouseSave.Name = "btnSpouseSave"
        Me.btnSpouseSave.Size = New System.Drawing.Size(124, 38)
        Me.btnSpouseSave.TabIndex = 35
        Me.btnSpouseSave.Text = "&Save / Close"
        Me.btnSpouseSave.UseVisualStyleBackColor = False
        '
        'sprSpouse
        '
        Me.sprSpouse.About = "3.0.2004.2005"
        Me.sprSpouse.AccessibleDescription = "sprSpouse, Sheet1, Row 0, Column 0, "
        Me.sprSpouse.BackColor = System.Drawing.Color.Transparent
        Me.sprSpouse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSpouse.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSpouse.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSpouse.EditModeReplace = True
        Me.sprSpouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSpouse.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSpouse.Location = New System.Drawing.Point(21, 11)
        Me.sprSpouse.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSpouse.Name = "sprSpouse"
        Me.sprSpouse.RetainSelectionBlock = False
        Me.sprSpouse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSpouse.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSpouse_Sheet1})
        Me.sprSpouse.Size = New System.Drawing.Size(1282, 199)
        Me.sprSpouse.TabIndex = 3
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSpouse.TextTipAppearance = TipAppearance2
        Me.sprSpouse.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSpouse.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSpouse_Sheet1
        '
        Me.sprSpouse_Sheet1.Reset()
        Me.sprSpouse_Sheet1.SheetName = "Sheet1"
        Me.sprSpouse_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprSpouse_Sheet1.ColumnCount = 6
        Me.sprSpouse_Sheet1.RowCount = 2
        Me.sprSpouse_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of person"
        Me.sprSpouse_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN of person"
        Me.sprSpouse_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Aadhar of Person"
        Me.sprSpouse_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Relationship"
        Me.sprSpouse_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Nature of Income"
        Me.sprSpouse_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount (Rs)"
        Me.sprSpouse_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSpouse_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSpouse_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSpouse_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprSpouse_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSpouse_Sheet1.Columns.Get(0).Label = "Name of person"
        Me.sprSpouse_Sheet1.Columns.Get(0).StyleName = "Text708"
        Me.sprSpouse_Sheet1.Columns.Get(0).Width = 238.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprSpouse_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.sprSpouse_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSpouse_Sheet1.Columns.Get(1).Label = "PAN of person"
        Me.sprSpouse_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSpouse_Sheet1.Columns.Get(1).Width = 103.0!
        TextCellType14.MaxLength = 12
        Me.sprSpouse_Sheet1.Columns.Get(2).CellType = TextCellType14
        Me.sprSpouse_Sheet1.Columns.Get(2).Label = "Aadhar of Person"
        Me.sprSpouse_Sheet1.Columns.Get(2).Width = 116.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"Wife", "Husband"}
        Me.sprSpouse_Sheet1.Columns.Get(3).CellType = ComboBoxCellType6
        Me.sprSpouse_Sheet1.Columns.Get(3).Label = "Relationship"
        Me.sprSpouse_Sheet1.Columns.Get(3).Width = 122.0!
        Me.sprSpouse_Sheet1.Columns.Get(4).CellType = TextCellType21
        Me.sprSpouse_Sheet1.Columns.Get(4).Label = "Nature of Income"
        Me.sprSpouse_Sheet1.Columns.Get(4).Width = 143.0!
        Me.sprSpouse_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSpouse_Sheet1.Columns.Get(5).Label = "Amount (Rs)"
        Me.sprSpouse_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSpouse_Sheet1.Columns.Get(5).Width = 125.0!
        Me.sprSpouse_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprSpouse_Sheet1.PrintInfo.ColEnd = 0
        Me.sprSpouse_Sheet1.PrintInfo.ColStart = 0
        Me.sprSpouse_Sheet1.PrintInfo.PageEnd = 1
        Me.sprSpouse_Sheet1.PrintInfo.PageStart = 1
        Me.sprSpouse_Sheet1.PrintInfo.RowEnd = 0
        Me.sprSpouse_Sheet1.PrintInfo.RowStart = 0
        Me.sprSpouse_Sheet1.PrintInfo.ShowShadows = False
        Me.sprSpouse_Sheet1.RowHeader.Cells.Get(0, 0).Value = "1"
        Me.sprSpouse_Sheet1.RowHeader.Cells.Get(1, 0).Value = "2"
        Me.sprSpouse_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSpouse_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSpouse_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSpouse_Sheet1.Rows.Default.Height = 17.0!
        Me.sprSpouse_Sheet1.Rows.Get(0).Height = 24.0!
        Me.sprSpouse_Sheet1.Rows.Get(1).Height = 24.0!
        Me.sprSpouse_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'grbSec80IA
        '
        Me.grbSec80IA.BackColor = System.Drawing.Color.Transparent
        Me.grbSec80IA.Controls.Add(Me.btnSave80IA)
        Me.grbSec80IA.Controls.Add(Me.btnClose80IA)
        Me.grbSec80IA.Controls.Add(Me.sprDeductionSec80IA)
        Me.grbSec80IA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbSec80IA.Location = New System.Drawing.Point(632, 44)
        Me.grbSec80IA.Margin = New System.Windows.Forms.Padding(4)
        Me.grbSec80IA.Name = "grbSec80IA"
        Me.grbSec80IA.Padding = New System.Windows.Forms.Padding(4)
        Me.grbSec80IA.Size = New System.Drawing.Size(228, 130)
        Me.grbSec80IA.TabIndex = 11
        Me.grbSec80IA.TabStop = False
        Me.grbSec80IA.Text = "Deduction u/s 80IA"
        Me.grbSec80IA.Visible = False
        '
        'btnSave80IA
        '
        Me.btnSave80IA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave80IA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave80IA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave80IA.Location = New System.Drawing.Point(452, 327)
        Me.btnSave80IA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave80IA.Name = "btnSave80IA"
        Me.btnSave80IA.Size = New System.Drawing.Size(92, 27)
        Me.btnSave80IA.TabIndex = 34
        Me.btnSave80IA.Text = "&Save"
        Me.btnSave80IA.UseVisualStyleBackColor = False
        '
        'btnClose80IA
        '
        Me.btnClose80IA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose80IA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose80IA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose80IA.Location = New System.Drawing.Point(555, 327)
        Me.btnClose80IA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose80IA.Name = "btnClose80IA"
        Me.btnClose80IA.Size = New System.Drawing.Size(92, 27)
        Me.btnClose80IA.TabIndex = 33
        Me.btnClose80IA.Text = "&Close"
        Me.btnClose80IA.UseVisualStyleBackColor = False
        '
        'sprDeductionSec80IA
        '
        Me.sprDeductionSec80IA.About = "3.0.2004.2005"
        Me.sprDeductionSec80IA.AccessibleDescription = "sprDeductionSec80IA, Sheet1, Row 0, Column 0, "
        Me.sprDeductionSec80IA.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeductionSec80IA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeductionSec80IA.EditModeReplace = True
        Me.sprDeductionSec80IA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeductionSec80IA.Location = New System.Drawing.Point(8, 23)
        Me.sprDeductionSec80IA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeductionSec80IA.Name = "sprDeductionSec80IA"
        Me.sprDeductionSec80IA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeductionSec80IA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeductionSec80IA_Sheet1})
        Me.sprDeductionSec80IA.Size = New System.Drawing.Size(989, 281)
        Me.sprDeductionSec80IA.TabIndex = 2
        TipAppearance60.BackColor = System.Drawing.SystemColors.Info
        TipAppearance60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance60.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeductionSec80IA.TextTipAppearance = TipAppearance60
        Me.sprDeductionSec80IA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeductionSec80IA.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDeductionSec80IA_Sheet1
        '
        Me.sprDeductionSec80IA_Sheet1.Reset()
        Me.sprDeductionSec80IA_Sheet1.SheetName = "Sheet1"
        Me.sprDeductionSec80IA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDeductionSec80IA_Sheet1.ColumnCount = 2
        Me.sprDeductionSec80IA_Sheet1.RowCount = 6
        Me.sprDeductionSec80IA_Sheet1.Cells.Get(0, 0).Value = "Deduction in respect of profits of an enterprise referred to in section 80-IA (4" &
    ") (i) infrastructure facility]"
        Me.sprDeductionSec80IA_Sheet1.Cells.Get(1, 0).Value = "Deduction in respect of profits of an undertaking referred to in section 80-IA (4) " &
    "(ii) [Telecommunication services]"
        Me.sprDeductionSec80IA_Sheet1.Cells.Get(2, 0).Value = "Deduction in respect of profits of an undertaking referred to in section 80-IA (4) " &
    "(iii) [Industrial park and SEZs]"
        Me.sprDeductionSec80IA_Sheet1.Cells.Get(3, 0).Value = "Deduction in respect of profits of an undertaking referred to in section 80-IA (4) " &
    "(iv) [Power]"
        Me.sprDeductionSec80IA_Sheet1.Cells.Get(4, 0).Value = "Deduction in respect of profits of an undertaking referred to in section 80-IA (4) " &
    "(v) [Revival of power generating plant]"
        Me.sprDeductionSec80IA_Sheet1.Cells.Get(5, 0).Value = "Total deductions under section 80-IA"
        Me.sprDeductionSec80IA_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IA_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeductionSec80IA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deduction u/s 80-IA"
        Me.sprDeductionSec80IA_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeductionSec80IA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprDeductionSec80IA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeductionSec80IA_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.sprDeductionSec80IA_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        TextCellType15.MaxLength = 255888
        TextCellType15.Multiline = True
        TextCellType15.WordWrap = True
        Me.sprDeductionSec80IA_Sheet1.Columns.Get(0).CellType = TextCellType15
        Me.sprDeductionSec80IA_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeductionSec80IA_Sheet1.Columns.Get(0).Label = "Deduction u/s 80-IA"
        Me.sprDeductionSec80IA_Sheet1.Columns.Get(0).Locked = True
        Me.sprDeductionSec80IA_Sheet1.Columns.Get(0).Width = 810.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        NumberCellType15.ShowSeparator = True
        Me.sprDeductionSec80IA_Sheet1.Columns.Get(1).CellType = NumberCellType15
        Me.sprDeductionSec80IA_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeductionSec80IA_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprDeductionSec80IA_Sheet1.Columns.Get(1).Width = 107.0!
        Me.sprDeductionSec80IA_Sheet1.FrozenColumnCount = 1
        Me.sprDeductionSec80IA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IA_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprDeductionSec80IA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDeductionSec80IA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeductionSec80IA_Sheet1.Rows.Get(0).Height = 30.0!
        Me.sprDeductionSec80IA_Sheet1.Rows.Get(1).Height = 45.0!
        Me.sprDeductionSec80IA_Sheet1.Rows.Get(2).Height = 44.0!
        Me.sprDeductionSec80IA_Sheet1.Rows.Get(3).Height = 28.0!
        Me.sprDeductionSec80IA_Sheet1.Rows.Get(4).Height = 46.0!
        Me.sprDeductionSec80IA_Sheet1.Rows.Get(5).Height = 28.0!
        Me.sprDeductionSec80IA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeductionSec80IA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeductionSec80IA.SetViewportLeftColumn(0, 0, 1)
        Me.sprDeductionSec80IA.SetActiveViewport(0, 0, -1)
        '
        'grb10AA
        '
        Me.grb10AA.Controls.Add(Me.btnSave10AA)
        Me.grb10AA.Controls.Add(Me.txtDed10A)
        Me.grb10AA.Controls.Add(Me.spr10A)
        Me.grb10AA.Location = New System.Drawing.Point(1009, 33)
        Me.grb10AA.Margin = New System.Windows.Forms.Padding(4)
        Me.grb10AA.Name = "grb10AA"
        Me.grb10AA.Padding = New System.Windows.Forms.Padding(4)
        Me.grb10AA.Size = New System.Drawing.Size(151, 57)
        Me.grb10AA.TabIndex = 38
        Me.grb10AA.TabStop = False
        Me.grb10AA.Text = "Deduction in respect of units located in Special Economic Zone (u/s 10A or 10AA)"
        Me.grb10AA.Visible = False
        '
        'btnSave10AA
        '
        Me.btnSave10AA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave10AA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave10AA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave10AA.Location = New System.Drawing.Point(584, 263)
        Me.btnSave10AA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave10AA.Name = "btnSave10AA"
        Me.btnSave10AA.Size = New System.Drawing.Size(92, 27)
        Me.btnSave10AA.TabIndex = 37
        Me.btnSave10AA.Text = "&Save"
        Me.btnSave10AA.UseVisualStyleBackColor = False
        '
        'txtDed10A
        '
        Me.txtDed10A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDed10A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDed10A.Location = New System.Drawing.Point(411, 263)
        Me.txtDed10A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDed10A.Name = "txtDed10A"
        Me.txtDed10A.ReadOnly = True
        Me.txtDed10A.Size = New System.Drawing.Size(133, 26)
        Me.txtDed10A.TabIndex = 12
        Me.txtDed10A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'spr10A
        '
        Me.spr10A.About = "3.0.2004.2005"
        Me.spr10A.AccessibleDescription = "spr10A, Sheet1, Row 0, Column 0, "
        Me.spr10A.BackColor = System.Drawing.SystemColors.Control
        Me.spr10A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr10A.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr10A.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr10A.EditModeReplace = True
        Me.spr10A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr10A.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr10A.Location = New System.Drawing.Point(8, 28)
        Me.spr10A.Margin = New System.Windows.Forms.Padding(4)
        Me.spr10A.Name = "spr10A"
        Me.spr10A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr10A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr10A_Sheet1})
        Me.spr10A.Size = New System.Drawing.Size(946, 227)
        Me.spr10A.TabIndex = 10
        TipAppearance52.BackColor = System.Drawing.SystemColors.Info
        TipAppearance52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance52.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr10A.TextTipAppearance = TipAppearance52
        Me.spr10A.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr10A.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'spr10A_Sheet1
        '
        Me.spr10A_Sheet1.Reset()
        Me.spr10A_Sheet1.SheetName = "Sheet1"
        Me.spr10A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr10A_Sheet1.ColumnCount = 5
        Me.spr10A_Sheet1.RowCount = 1
        Me.spr10A_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Id"
        Me.spr10A_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Section"
        Me.spr10A_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "A.Y. in which unit begins to manufacture/produce/provide services"
        Me.spr10A_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.spr10A_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of letter of approval issued in accordance with the provisions of the SEZ Act, " &
    "2005"
        Me.spr10A_Sheet1.ColumnHeader.Rows.Get(0).Height = 68.0!
        Me.spr10A_Sheet1.Columns.Get(0).Label = "Id"
        Me.spr10A_Sheet1.Columns.Get(0).Visible = False
        Me.spr10A_Sheet1.Columns.Get(0).Width = 31.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"10AA", "10A"}
        Me.spr10A_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.spr10A_Sheet1.Columns.Get(1).Label = "Section"
        Me.spr10A_Sheet1.Columns.Get(1).Width = 80.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "####-##"
        Me.spr10A_Sheet1.Columns.Get(2).CellType = MaskCellType5
        Me.spr10A_Sheet1.Columns.Get(2).Label = "A.Y. in which unit begins to manufacture/produce/provide services"
        Me.spr10A_Sheet1.Columns.Get(2).Width = 167.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 0R
        NumberCellType2.ShowSeparator = True
        Me.spr10A_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.spr10A_Sheet1.Columns.Get(3).Label = "Amount"
        Me.spr10A_Sheet1.Columns.Get(3).Width = 112.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.spr10A_Sheet1.Columns.Get(4).CellType = MaskCellType7
        Me.spr10A_Sheet1.Columns.Get(4).Label = "Date of letter of approval issued in accordance with the provisions of the SEZ Act, " &
    "2005"
        Me.spr10A_Sheet1.Columns.Get(4).Width = 170.0!
        Me.spr10A_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr10A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'grbSec80IC
        '
        Me.grbSec80IC.BackColor = System.Drawing.Color.Transparent
        Me.grbSec80IC.Controls.Add(Me.btnSave80IC)
        Me.grbSec80IC.Controls.Add(Me.btnClose80IC)
        Me.grbSec80IC.Controls.Add(Me.sprDeductionSec80IC)
        Me.grbSec80IC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbSec80IC.Location = New System.Drawing.Point(401, 108)
        Me.grbSec80IC.Margin = New System.Windows.Forms.Padding(4)
        Me.grbSec80IC.Name = "grbSec80IC"
        Me.grbSec80IC.Padding = New System.Windows.Forms.Padding(4)
        Me.grbSec80IC.Size = New System.Drawing.Size(159, 75)
        Me.grbSec80IC.TabIndex = 35
        Me.grbSec80IC.TabStop = False
        Me.grbSec80IC.Text = "Deduction u/s 80IC"
        Me.grbSec80IC.Visible = False
        '
        'btnSave80IC
        '
        Me.btnSave80IC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave80IC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave80IC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave80IC.Location = New System.Drawing.Point(389, 407)
        Me.btnSave80IC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave80IC.Name = "btnSave80IC"
        Me.btnSave80IC.Size = New System.Drawing.Size(92, 27)
        Me.btnSave80IC.TabIndex = 36
        Me.btnSave80IC.Text = "&Save"
        Me.btnSave80IC.UseVisualStyleBackColor = False
        '
        'btnClose80IC
        '
        Me.btnClose80IC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose80IC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose80IC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose80IC.Location = New System.Drawing.Point(487, 407)
        Me.btnClose80IC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose80IC.Name = "btnClose80IC"
        Me.btnClose80IC.Size = New System.Drawing.Size(92, 27)
        Me.btnClose80IC.TabIndex = 35
        Me.btnClose80IC.Text = "&Close"
        Me.btnClose80IC.UseVisualStyleBackColor = False
        '
        'sprDeductionSec80IC
        '
        Me.sprDeductionSec80IC.About = "3.0.2004.2005"
        Me.sprDeductionSec80IC.AccessibleDescription = "sprDeductionSec80IC, Sheet1, Row 0, Column 0, Deduction in respect of industrial" &
    " undertaking located in Sikkim"
        Me.sprDeductionSec80IC.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeductionSec80IC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeductionSec80IC.EditModeReplace = True
        Me.sprDeductionSec80IC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeductionSec80IC.Location = New System.Drawing.Point(8, 23)
        Me.sprDeductionSec80IC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeductionSec80IC.Name = "sprDeductionSec80IC"
        Me.sprDeductionSec80IC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeductionSec80IC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeductionSec80IC_Sheet1})
        Me.sprDeductionSec80IC.Size = New System.Drawing.Size(866, 363)
        Me.sprDeductionSec80IC.TabIndex = 2
        TipAppearance36.BackColor = System.Drawing.SystemColors.Info
        TipAppearance36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance36.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeductionSec80IC.TextTipAppearance = TipAppearance36
        Me.sprDeductionSec80IC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeductionSec80IC.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDeductionSec80IC_Sheet1
        '
        Me.sprDeductionSec80IC_Sheet1.Reset()
        Me.sprDeductionSec80IC_Sheet1.SheetName = "Sheet1"
        Me.sprDeductionSec80IC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDeductionSec80IC_Sheet1.ColumnCount = 2
        Me.sprDeductionSec80IC_Sheet1.RowCount = 13
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(0, 0).Value = "Deduction in respect of industrial undertaking located in Sikkim"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(1, 0).Value = "Deduction in respect of industrial undertaking located in Himachal Pradesh"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(2, 0).Value = "Deduction in respect of industrial undertaking located in Uttaranchal"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(3, 0).Value = "Deduction in respect of industrial undertaking located in Nort-East"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(4, 0).Value = "a)             Assam"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(5, 0).Value = "b)             Arunachal Pradesh"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(6, 0).Value = "c)             Manipur"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(7, 0).Value = "d)             Mizoram"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(8, 0).Value = "e)             Meghalaya"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(9, 0).Value = "f)               Nagaland"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(10, 0).Value = "g)             Tripura"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(11, 0).Value = "h)             Total of deduction for undertakings located in Nort-East (Total of 4a to 4g]"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(11, 1).Formula = "SUM(R[-7]C:R[-1]C)"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(11, 1).Value = 0.0R
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(12, 0).Value = "Total deduction under section 80-IC or 80-IE (1 + 2 + 3 + 4h)"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(12, 1).Formula = "SUM(R[-12]C:R[-2]C)"
        Me.sprDeductionSec80IC_Sheet1.Cells.Get(12, 1).Value = 0.0R
        Me.sprDeductionSec80IC_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeductionSec80IC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deduction u/s 80-IC"
        Me.sprDeductionSec80IC_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeductionSec80IC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprDeductionSec80IC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeductionSec80IC_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.sprDeductionSec80IC_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        TextCellType1.MaxLength = 255888
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprDeductionSec80IC_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprDeductionSec80IC_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeductionSec80IC_Sheet1.Columns.Get(0).Label = "Deduction u/s 80-IC"
        Me.sprDeductionSec80IC_Sheet1.Columns.Get(0).Locked = True
        Me.sprDeductionSec80IC_Sheet1.Columns.Get(0).Width = 490.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.sprDeductionSec80IC_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprDeductionSec80IC_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprDeductionSec80IC_Sheet1.Columns.Get(1).Width = 113.0!
        Me.sprDeductionSec80IC_Sheet1.FrozenColumnCount = 1
        Me.sprDeductionSec80IC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IC_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDeductionSec80IC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeductionSec80IC_Sheet1.Rows.Get(1).Height = 22.0!
        Me.sprDeductionSec80IC_Sheet1.Rows.Get(2).Height = 22.0!
        Me.sprDeductionSec80IC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeductionSec80IC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeductionSec80IC.SetViewportLeftColumn(0, 0, 1)
        Me.sprDeductionSec80IC.SetActiveViewport(0, 0, -1)
        '
        'grbSec80IB
        '
        Me.grbSec80IB.BackColor = System.Drawing.Color.Transparent
        Me.grbSec80IB.Controls.Add(Me.btnSave80IB)
        Me.grbSec80IB.Controls.Add(Me.btnClose80IB)
        Me.grbSec80IB.Controls.Add(Me.sprDeductionSec80IB)
        Me.grbSec80IB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbSec80IB.Location = New System.Drawing.Point(309, 22)
        Me.grbSec80IB.Margin = New System.Windows.Forms.Padding(4)
        Me.grbSec80IB.Name = "grbSec80IB"
        Me.grbSec80IB.Padding = New System.Windows.Forms.Padding(4)
        Me.grbSec80IB.Size = New System.Drawing.Size(63, 139)
        Me.grbSec80IB.TabIndex = 36
        Me.grbSec80IB.TabStop = False
        Me.grbSec80IB.Text = "Deduction u/s 80IB"
        Me.grbSec80IB.Visible = False
        '
        'btnSave80IB
        '
        Me.btnSave80IB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave80IB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave80IB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave80IB.Location = New System.Drawing.Point(473, 564)
        Me.btnSave80IB.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave80IB.Name = "btnSave80IB"
        Me.btnSave80IB.Size = New System.Drawing.Size(92, 33)
        Me.btnSave80IB.TabIndex = 36
        Me.btnSave80IB.Text = "&Save"
        Me.btnSave80IB.UseVisualStyleBackColor = False
        '
        'btnClose80IB
        '
        Me.btnClose80IB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose80IB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose80IB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose80IB.Location = New System.Drawing.Point(576, 564)
        Me.btnClose80IB.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose80IB.Name = "btnClose80IB"
        Me.btnClose80IB.Size = New System.Drawing.Size(92, 33)
        Me.btnClose80IB.TabIndex = 35
        Me.btnClose80IB.Text = "&Close"
        Me.btnClose80IB.UseVisualStyleBackColor = False
        '
        'sprDeductionSec80IB
        '
        Me.sprDeductionSec80IB.About = "3.0.2004.2005"
        Me.sprDeductionSec80IB.AccessibleDescription = "sprDeductionSec80IB, Sheet1, Row 0, Column 0, Deduction in respect of industrial" &
    " undertaking referred to in section 80-IB (3) [Small-scale industry]"
        Me.sprDeductionSec80IB.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeductionSec80IB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeductionSec80IB.EditModeReplace = True
        Me.sprDeductionSec80IB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeductionSec80IB.Location = New System.Drawing.Point(16, 23)
        Me.sprDeductionSec80IB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeductionSec80IB.Name = "sprDeductionSec80IB"
        Me.sprDeductionSec80IB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeductionSec80IB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeductionSec80IB_Sheet1})
        Me.sprDeductionSec80IB.Size = New System.Drawing.Size(1150, 523)
        Me.sprDeductionSec80IB.TabIndex = 5
        TipAppearance59.BackColor = System.Drawing.SystemColors.Info
        TipAppearance59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance59.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeductionSec80IB.TextTipAppearance = TipAppearance59
        Me.sprDeductionSec80IB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeductionSec80IB.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDeductionSec80IB_Sheet1
        '
        Me.sprDeductionSec80IB_Sheet1.Reset()
        Me.sprDeductionSec80IB_Sheet1.SheetName = "Sheet1"
        Me.sprDeductionSec80IB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDeductionSec80IB_Sheet1.ColumnCount = 2
        Me.sprDeductionSec80IB_Sheet1.RowCount = 15
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(0, 0).Value = "Deduction in respect of industrial undertaking referred to in section 80-IB (3) " &
    "[Small-scale industry]"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(1, 0).Value = "Deduction in respect of industrial undertaking located in Jammu & Kashmir  [Section " &
    "80-IB(4)"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(2, 0).Value = "Deduction in respect of industrial undertaking located in industrially backward stat" &
    "es specified in Eighth Schedule [Section 80-IB(4)"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(3, 0).Value = "Deduction in respect of industrial undertaking located in industrially backward dist" &
    "ricts [Section 80-IB(5)"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(4, 0).Value = "Deduction in the case of multiplex theatre [Section 80-IB (7A)]"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(5, 0).Value = "Deduction in the case of convention centre [Section 80-IB (7B)]"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(6, 0).Value = "Deduction in the case of company carrying on scientific research [Section 80-IB (8A" &
    ")]"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(7, 0).Value = "Deduction in the case of undertaking which begins commercial production or refining " &
    "of mineral oil [Section 80-IB (9)]"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(8, 0).Value = "Deduction in the case of an undertaking developing and building housing projects  [S" &
    "ection 80-IB (10)]"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(9, 0).Value = "Deduction in the case of an undertaking operating a cold chain facility [Section 80-" &
    "IB (11)]"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(10, 0).Value = "Deduction in the case of an undertaking engaged in processing, preservation and pac" &
    "kaging of fruits and vegetables [Section 80-IB (11A)]"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(11, 0).Value = "Deduction in the case of an undertaking engaged in integrated business of handling" &
    ", storage and transportation of foodgrains [Section 80-IB (11A)]"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(12, 0).Value = "Deduction in the case of an undertaking engaged in operating and maintaining a rur" &
    "al hospital [Section 80-IB (11B)]"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(13, 0).Value = "Deduction in the case of an undertaking engaged in operating and maintaining a hosp" &
    "ital in any area, other than excluded area [Section 80-IB(11C) "
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(14, 0).Value = "Total deduction under section 80-IB"
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IB_Sheet1.Cells.Get(14, 1).Value = 0
        Me.sprDeductionSec80IB_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprDeductionSec80IB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deduction u/s 80-IB"
        Me.sprDeductionSec80IB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprDeductionSec80IB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeductionSec80IB_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprDeductionSec80IB_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.sprDeductionSec80IB_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeductionSec80IB_Sheet1.Columns.Get(0).Label = "Deduction u/s 80-IB"
        Me.sprDeductionSec80IB_Sheet1.Columns.Get(0).Locked = True
        Me.sprDeductionSec80IB_Sheet1.Columns.Get(0).Width = 698.0!
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        NumberCellType29.ShowSeparator = True
        Me.sprDeductionSec80IB_Sheet1.Columns.Get(1).CellType = NumberCellType29
        Me.sprDeductionSec80IB_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeductionSec80IB_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprDeductionSec80IB_Sheet1.Columns.Get(1).Width = 119.0!
        Me.sprDeductionSec80IB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IB_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprDeductionSec80IB_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDeductionSec80IB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(0).Height = 48.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(1).Height = 48.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(2).Height = 48.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(3).Height = 48.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(7).Height = 48.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(8).Height = 48.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(9).Height = 30.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(10).Height = 48.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(11).Height = 48.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(12).Height = 48.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(13).Height = 48.0!
        Me.sprDeductionSec80IB_Sheet1.Rows.Get(14).Height = 31.0!
        Me.sprDeductionSec80IB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeductionSec80IB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeductionSec80IB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'frmDeductionOth
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1353, 752)
        Me.Controls.Add(Me.pnlMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDeductionOth"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TaxPro IT - Chap VIA Deduction"
        Me.pnlMain.ResumeLayout(False)
        Me.pnl80D.ResumeLayout(False)
        Me.pnl80D.PerformLayout()
        Me.pnl80D20.ResumeLayout(False)
        Me.pnl80D20.PerformLayout()
        Me.pnl80M.ResumeLayout(False)
        Me.pnl80M.PerformLayout()
        CType(Me.spr80M, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.spr80M_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb80CCE.ResumeLayout(False)
        Me.grb80CCE.PerformLayout()
        CType(Me.sprInvestment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInvestment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCapitalGain.ResumeLayout(False)
        CType(Me.sprCapitalGains111A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGains111A_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOSSpouse.ResumeLayout(False)
        Me.pnlOSSpouse.PerformLayout()
        CType(Me.sprSpouse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSpouse_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSec80IA.ResumeLayout(False)
        CType(Me.sprDeductionSec80IA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeductionSec80IA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb10AA.ResumeLayout(False)
        Me.grb10AA.PerformLayout()
        CType(Me.spr10A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr10A_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSec80IC.ResumeLayout(False)
        CType(Me.sprDeductionSec80IC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeductionSec80IC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSec80IB.ResumeLayout(False)
        CType(Me.sprDeductionSec80IB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeductionSec80IB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
