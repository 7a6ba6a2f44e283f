Partial Class frmQuickLinks
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim EmptyBorder1 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder2 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder3 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder4 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder5 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder6 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder7 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder8 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder9 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder10 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder11 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder12 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder13 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder14 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder15 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder16 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder17 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder18 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder19 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickLinks))
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EmptyBorder20 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder21 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder22 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder23 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder24 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder25 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder26 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder27 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder28 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder29 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder30 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder31 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder32 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder33 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder34 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder35 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder36 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder37 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder38 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder39 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder40 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder41 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder42 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder43 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder44 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder45 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder46 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder47 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder48 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder49 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder50 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder51 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder52 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder53 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder54 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder55 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder56 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder57 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder58 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder59 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder60 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder61 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder62 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EmptyBorder63 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder64 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder65 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder66 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder67 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder68 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EmptyBorder69 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder70 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder71 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder72 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder73 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder74 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder75 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder76 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder77 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder78 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder79 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder80 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder81 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder82 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder83 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder84 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder85 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder86 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder87 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder88 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder89 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder90 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder91 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim EmptyBorder92 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gpb2 = New System.Windows.Forms.GroupBox()
        Me.sprNewtaxRegime = New FarPoint.Win.Spread.FpSpread()
        Me.sprNewtaxRegime_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblNewTaxRegimeDtls = New System.Windows.Forms.Label()
        Me.sprForOther = New FarPoint.Win.Spread.FpSpread()
        Me.sprForOther_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprForSeniorCitizen = New FarPoint.Win.Spread.FpSpread()
        Me.sprForSeniorCitizen_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprForWomen = New FarPoint.Win.Spread.FpSpread()
        Me.sprForWomen_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboTaxRateFor = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.sprForFirm = New FarPoint.Win.Spread.FpSpread()
        Me.sprForFirm_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.gpb1 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.lblLargeFile = New System.Windows.Forms.LinkLabel()
        Me.lblForm10IC = New System.Windows.Forms.LinkLabel()
        Me.LinkPANVerify = New System.Windows.Forms.LinkLabel()
        Me.LinkKnowYourAO = New System.Windows.Forms.LinkLabel()
        Me.LinkITRStatus = New System.Windows.Forms.LinkLabel()
        Me.LinkAAdharStatus = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.lblNewTaxRegime = New System.Windows.Forms.LinkLabel()
        Me.lblNewPANAllotment = New System.Windows.Forms.LinkLabel()
        Me.lnkITR = New System.Windows.Forms.LinkLabel()
        Me.lblEverifywithoughtpass = New System.Windows.Forms.LinkLabel()
        Me.lblUploadedITR = New System.Windows.Forms.LinkLabel()
        Me.lblJson = New System.Windows.Forms.LinkLabel()
        Me.lblprevalidate = New System.Windows.Forms.LinkLabel()
        Me.lblDematAccount = New System.Windows.Forms.LinkLabel()
        Me.lblChangePassword = New System.Windows.Forms.LinkLabel()
        Me.lblMyprofile = New System.Windows.Forms.LinkLabel()
        Me.lblLinkaadharStatus = New System.Windows.Forms.LinkLabel()
        Me.lblNDSL = New System.Windows.Forms.LinkLabel()
        Me.lblAckReturnForm = New System.Windows.Forms.LinkLabel()
        Me.lblAISReport = New System.Windows.Forms.LinkLabel()
        Me.lblRestification = New System.Windows.Forms.LinkLabel()
        Me.lblloginmyaccount = New System.Windows.Forms.LinkLabel()
        Me.lblForgotPassword = New System.Windows.Forms.LinkLabel()
        Me.lblChangeSecreteQuestion = New System.Windows.Forms.LinkLabel()
        Me.lbloOtstandingTaxDemand = New System.Windows.Forms.LinkLabel()
        Me.lblEriLogin = New System.Windows.Forms.LinkLabel()
        Me.lblEVerifyReturn = New System.Windows.Forms.LinkLabel()
        Me.lblUploadOtherForms = New System.Windows.Forms.LinkLabel()
        Me.lblUploadFormBB = New System.Windows.Forms.LinkLabel()
        Me.lblIntiOrd = New System.Windows.Forms.LinkLabel()
        Me.lblGenerateEvc = New System.Windows.Forms.LinkLabel()
        Me.lblForm10IB = New System.Windows.Forms.LinkLabel()
        Me.lbleFilldReturn = New System.Windows.Forms.LinkLabel()
        Me.lbl26ASPdf = New System.Windows.Forms.LinkLabel()
        Me.lbl26ASText = New System.Windows.Forms.LinkLabel()
        Me.lblUploadItr = New System.Windows.Forms.LinkLabel()
        Me.lblLinkAadhar = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.txtPAN = New System.Windows.Forms.MaskedTextBox()
        Me.chkPassword = New System.Windows.Forms.CheckBox()
        Me.txtDOB = New System.Windows.Forms.MaskedTextBox()
        Me.txtPANAndDOB = New System.Windows.Forms.TextBox()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.txtEFillingPassword = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gpb3 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cboResStatus = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDOB1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.txtAns2 = New System.Windows.Forms.TextBox()
        Me.txtAns1 = New System.Windows.Forms.TextBox()
        Me.cboq2 = New System.Windows.Forms.ComboBox()
        Me.cboq1 = New System.Windows.Forms.ComboBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtSname = New System.Windows.Forms.TextBox()
        Me.txtMname = New System.Windows.Forms.TextBox()
        Me.txtFname = New System.Windows.Forms.TextBox()
        Me.txtUID = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAudit = New System.Windows.Forms.Button()
        Me.gpb4 = New System.Windows.Forms.GroupBox()
        Me.txtMICR = New System.Windows.Forms.TextBox()
        Me.LinkLabel36 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel35 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel34 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel33 = New System.Windows.Forms.LinkLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LinkLabel26 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel27 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel28 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel29 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel30 = New System.Windows.Forms.LinkLabel()
        Me.lnkTaxCalculation = New System.Windows.Forms.LinkLabel()
        Me.lnkDSCUtility = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel31 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel32 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel25 = New System.Windows.Forms.LinkLabel()
        Me.grbCALogin = New System.Windows.Forms.GroupBox()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.btnCALogin = New System.Windows.Forms.Button()
        Me.txtCADOI = New System.Windows.Forms.TextBox()
        Me.txtCApwd = New System.Windows.Forms.TextBox()
        Me.txtCAUserID = New System.Windows.Forms.TextBox()
        Me.cboAuditorName = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.gpbOptions = New System.Windows.Forms.GroupBox()
        Me.rdoCALogin = New System.Windows.Forms.RadioButton()
        Me.rdb4 = New System.Windows.Forms.RadioButton()
        Me.rdb3 = New System.Windows.Forms.RadioButton()
        Me.rdb2 = New System.Windows.Forms.RadioButton()
        Me.rdb1 = New System.Windows.Forms.RadioButton()
        Me.gpbAsseIndex = New System.Windows.Forms.GroupBox()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.lblChromeDriver = New System.Windows.Forms.LinkLabel()
        Me.chkEdge = New System.Windows.Forms.CheckBox()
        Me.chkMozila = New System.Windows.Forms.CheckBox()
        Me.chkIE = New System.Windows.Forms.CheckBox()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lstAssessee = New System.Windows.Forms.ListView()
        Me.Assessee = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.cboAssCategory = New System.Windows.Forms.ComboBox()
        Me.chkChrome = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.gpb2.SuspendLayout()
        CType(Me.sprNewtaxRegime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNewtaxRegime_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForOther_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForSeniorCitizen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForSeniorCitizen_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForWomen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForWomen_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForFirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForFirm_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpb1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpb3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gpb4.SuspendLayout()
        Me.grbCALogin.SuspendLayout()
        Me.gpbOptions.SuspendLayout()
        Me.gpbAsseIndex.SuspendLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.gpb2)
        Me.Panel1.Controls.Add(Me.gpb1)
        Me.Panel1.Controls.Add(Me.gpb3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.gpb4)
        Me.Panel1.Controls.Add(Me.grbCALogin)
        Me.Panel1.Controls.Add(Me.gpbOptions)
        Me.Panel1.Controls.Add(Me.gpbAsseIndex)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1368, 804)
        Me.Panel1.TabIndex = 0
        '
        'gpb2
        '
        Me.gpb2.Controls.Add(Me.sprNewtaxRegime)
        Me.gpb2.Controls.Add(Me.lblNewTaxRegimeDtls)
        Me.gpb2.Controls.Add(Me.sprForOther)
        Me.gpb2.Controls.Add(Me.sprForSeniorCitizen)
        Me.gpb2.Controls.Add(Me.sprForWomen)
        Me.gpb2.Controls.Add(Me.cboTaxRateFor)
        Me.gpb2.Controls.Add(Me.Label4)
        Me.gpb2.Controls.Add(Me.sprForFirm)
        Me.gpb2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpb2.Location = New System.Drawing.Point(1340, 281)
        Me.gpb2.Margin = New System.Windows.Forms.Padding(4)
        Me.gpb2.Name = "gpb2"
        Me.gpb2.Padding = New System.Windows.Forms.Padding(4)
        Me.gpb2.Size = New System.Drawing.Size(141, 106)
        Me.gpb2.TabIndex = 3
        Me.gpb2.TabStop = False
        Me.gpb2.Text = "Incom Tax Slab"
        '
        'sprNewtaxRegime
        '
        Me.sprNewtaxRegime.About = "3.0.2004.2005"
        Me.sprNewtaxRegime.AccessibleDescription = "sprNewtaxRegime, Sheet1, Row 0, Column 0, From AY 2026-27"
        Me.sprNewtaxRegime.BackColor = System.Drawing.Color.Transparent
        Me.sprNewtaxRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprNewtaxRegime.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprNewtaxRegime.Location = New System.Drawing.Point(199, 124)
        Me.sprNewtaxRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.sprNewtaxRegime.Name = "sprNewtaxRegime"
        Me.sprNewtaxRegime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprNewtaxRegime.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNewtaxRegime_Sheet1})
        Me.sprNewtaxRegime.Size = New System.Drawing.Size(69, 40)
        Me.sprNewtaxRegime.TabIndex = 7
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprNewtaxRegime.TextTipAppearance = TipAppearance1
        Me.sprNewtaxRegime.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprNewtaxRegime_Sheet1
        '
        Me.sprNewtaxRegime_Sheet1.Reset()
        Me.sprNewtaxRegime_Sheet1.SheetName = "Sheet1"
        Me.sprNewtaxRegime_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNewtaxRegime_Sheet1.ColumnCount = 3
        Me.sprNewtaxRegime_Sheet1.RowCount = 37
        Me.sprNewtaxRegime_Sheet1.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprNewtaxRegime_Sheet1.Cells.Get(0, 0).Value = "From AY 2026-27"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(1, 0).Border = EmptyBorder1
        Me.sprNewtaxRegime_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(1, 0).Value = "Up to ₹ 4 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(1, 1).Border = EmptyBorder2
        Me.sprNewtaxRegime_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(1, 1).Value = "Nil"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(1, 2).Border = EmptyBorder3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(1, 2).Value = "Nil"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(2, 0).Border = EmptyBorder4
        Me.sprNewtaxRegime_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(2, 0).Value = "₹ 4 lakh - ₹ 8 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(2, 1).Border = EmptyBorder5
        Me.sprNewtaxRegime_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(2, 1).Value = "5"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(2, 2).Border = EmptyBorder6
        Me.sprNewtaxRegime_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(2, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(3, 0).Border = EmptyBorder7
        Me.sprNewtaxRegime_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(3, 0).Value = "₹ 8 lakh - ₹ 12 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(3, 1).Border = EmptyBorder8
        Me.sprNewtaxRegime_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(3, 1).Value = "10"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(3, 2).Border = EmptyBorder9
        Me.sprNewtaxRegime_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(3, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(4, 0).Border = EmptyBorder10
        Me.sprNewtaxRegime_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(4, 0).Value = "₹ 12 lakh - ₹ 16 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(4, 1).Border = EmptyBorder11
        Me.sprNewtaxRegime_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(4, 1).Value = "15"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(4, 2).Border = EmptyBorder12
        Me.sprNewtaxRegime_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(4, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(5, 0).Border = EmptyBorder13
        Me.sprNewtaxRegime_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(5, 0).Value = "₹ 16 lakh - ₹ 20 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(5, 1).Border = EmptyBorder14
        Me.sprNewtaxRegime_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(5, 1).Value = "20"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(5, 2).Border = EmptyBorder15
        Me.sprNewtaxRegime_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(5, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(6, 0).Border = EmptyBorder16
        Me.sprNewtaxRegime_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(6, 0).Value = "₹ 20 lakh - ₹ 24 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(6, 1).Border = EmptyBorder17
        Me.sprNewtaxRegime_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(6, 1).Value = "25"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(6, 2).Border = EmptyBorder18
        Me.sprNewtaxRegime_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(6, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(7, 0).Border = EmptyBorder19
        Me.sprNewtaxRegime_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(7, 0).Value = "More than 24 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(7, 1).Value = "30"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(7, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(7, 2).Value = "0.04"
        TextCellType1.MaxLength = 1000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprNewtaxRegime_Sheet1.Cells.Get(8, 0).CellType = TextCellType1
        Me.sprNewtaxRegime_Sheet1.Cells.Get(8, 0).ColumnSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(8, 0).Value = resources.GetString("resource.Value")
        Me.sprNewtaxRegime_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType2.MaxLength = 1000
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprNewtaxRegime_Sheet1.Cells.Get(9, 0).CellType = TextCellType2
        Me.sprNewtaxRegime_Sheet1.Cells.Get(9, 0).ColumnSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(9, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(9, 0).Value = "such rebate of income-tax is not available on tax on " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "incomes chargeable at special rates (for e.g.: capital gains u/s 111A, 112 etc.). "
        Me.sprNewtaxRegime_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(10, 0).Border = EmptyBorder20
        Me.sprNewtaxRegime_Sheet1.Cells.Get(10, 0).ColumnSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(10, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprNewtaxRegime_Sheet1.Cells.Get(10, 0).Value = "From  A.Y 2025-26"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(10, 1).Border = EmptyBorder21
        Me.sprNewtaxRegime_Sheet1.Cells.Get(10, 2).Border = EmptyBorder22
        Me.sprNewtaxRegime_Sheet1.Cells.Get(11, 0).Border = EmptyBorder23
        Me.sprNewtaxRegime_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(11, 0).Value = "Up to ₹ 3 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(11, 1).Border = EmptyBorder24
        Me.sprNewtaxRegime_Sheet1.Cells.Get(11, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(11, 1).Value = "Nil"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(11, 2).Border = EmptyBorder25
        Me.sprNewtaxRegime_Sheet1.Cells.Get(11, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(11, 2).Value = "Nil"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(12, 0).Border = EmptyBorder26
        Me.sprNewtaxRegime_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(12, 0).Value = "₹ 3 lakh - ₹ 7 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(12, 1).Border = EmptyBorder27
        Me.sprNewtaxRegime_Sheet1.Cells.Get(12, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(12, 1).Value = "5"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(12, 2).Border = EmptyBorder28
        Me.sprNewtaxRegime_Sheet1.Cells.Get(12, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(12, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(13, 0).Border = EmptyBorder29
        Me.sprNewtaxRegime_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(13, 0).Value = "₹ 7 lakh - ₹ 10 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(13, 1).Border = EmptyBorder30
        Me.sprNewtaxRegime_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(13, 1).Value = "10"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(13, 2).Border = EmptyBorder31
        Me.sprNewtaxRegime_Sheet1.Cells.Get(13, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(13, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(14, 0).Border = EmptyBorder32
        Me.sprNewtaxRegime_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(14, 0).Value = "₹ 10 lakh - ₹ 12 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(14, 1).Border = EmptyBorder33
        Me.sprNewtaxRegime_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(14, 1).Value = "15"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(14, 2).Border = EmptyBorder34
        Me.sprNewtaxRegime_Sheet1.Cells.Get(14, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(14, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(15, 0).Border = EmptyBorder35
        Me.sprNewtaxRegime_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(15, 0).Value = "₹ 12 lakh - ₹ 15 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(15, 1).Border = EmptyBorder36
        Me.sprNewtaxRegime_Sheet1.Cells.Get(15, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(15, 1).Value = "20"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(15, 2).Border = EmptyBorder37
        Me.sprNewtaxRegime_Sheet1.Cells.Get(15, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(15, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(16, 0).Border = EmptyBorder38
        Me.sprNewtaxRegime_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(16, 0).Value = "More than 15 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(16, 1).Border = EmptyBorder39
        Me.sprNewtaxRegime_Sheet1.Cells.Get(16, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(16, 1).Value = "30"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(16, 2).Border = EmptyBorder40
        Me.sprNewtaxRegime_Sheet1.Cells.Get(16, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(16, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(17, 0).Border = EmptyBorder41
        Me.sprNewtaxRegime_Sheet1.Cells.Get(17, 0).ColumnSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(17, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprNewtaxRegime_Sheet1.Cells.Get(17, 0).Value = " A.Y 2024-25"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(17, 1).Border = EmptyBorder42
        Me.sprNewtaxRegime_Sheet1.Cells.Get(17, 2).Border = EmptyBorder43
        Me.sprNewtaxRegime_Sheet1.Cells.Get(18, 0).Border = EmptyBorder44
        Me.sprNewtaxRegime_Sheet1.Cells.Get(18, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(18, 0).Value = "Up to ₹ 3 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(18, 1).Border = EmptyBorder45
        Me.sprNewtaxRegime_Sheet1.Cells.Get(18, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(18, 1).Value = "Nil"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(18, 2).Border = EmptyBorder46
        Me.sprNewtaxRegime_Sheet1.Cells.Get(18, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(18, 2).Value = "Nil"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(19, 0).Border = EmptyBorder47
        Me.sprNewtaxRegime_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(19, 0).Value = "₹ 3 lakh - ₹ 6 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(19, 1).Border = EmptyBorder48
        Me.sprNewtaxRegime_Sheet1.Cells.Get(19, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(19, 1).Value = "5"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(19, 2).Border = EmptyBorder49
        Me.sprNewtaxRegime_Sheet1.Cells.Get(19, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(19, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(20, 0).Border = EmptyBorder50
        Me.sprNewtaxRegime_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(20, 0).Value = "₹ 6 lakh - ₹ 9 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(20, 1).Border = EmptyBorder51
        Me.sprNewtaxRegime_Sheet1.Cells.Get(20, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(20, 1).Value = "10"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(20, 2).Border = EmptyBorder52
        Me.sprNewtaxRegime_Sheet1.Cells.Get(20, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(20, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(21, 0).Border = EmptyBorder53
        Me.sprNewtaxRegime_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(21, 0).Value = "₹ 9 lakh - ₹ 12 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(21, 1).Border = EmptyBorder54
        Me.sprNewtaxRegime_Sheet1.Cells.Get(21, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(21, 1).Value = "15"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(21, 2).Border = EmptyBorder55
        Me.sprNewtaxRegime_Sheet1.Cells.Get(21, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(21, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(22, 0).Border = EmptyBorder56
        Me.sprNewtaxRegime_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(22, 0).Value = "₹ 12 lakh - ₹ 15 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(22, 1).Border = EmptyBorder57
        Me.sprNewtaxRegime_Sheet1.Cells.Get(22, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(22, 1).Value = "20"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(22, 2).Border = EmptyBorder58
        Me.sprNewtaxRegime_Sheet1.Cells.Get(22, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(22, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(23, 0).Border = EmptyBorder59
        Me.sprNewtaxRegime_Sheet1.Cells.Get(23, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(23, 0).Value = "More than 15 lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(23, 1).Border = EmptyBorder60
        Me.sprNewtaxRegime_Sheet1.Cells.Get(23, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(23, 1).Value = "30"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(23, 2).Border = EmptyBorder61
        Me.sprNewtaxRegime_Sheet1.Cells.Get(23, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(23, 2).Value = CType(0.04, Double)
        Me.sprNewtaxRegime_Sheet1.Cells.Get(24, 0).Border = EmptyBorder62
        TextCellType3.MaxLength = 1000
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprNewtaxRegime_Sheet1.Cells.Get(24, 0).CellType = TextCellType3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(24, 0).ColumnSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(24, 0).Value = resources.GetString("resource.Value1")
        Me.sprNewtaxRegime_Sheet1.Cells.Get(24, 1).Border = EmptyBorder63
        Me.sprNewtaxRegime_Sheet1.Cells.Get(24, 2).Border = EmptyBorder64
        Me.sprNewtaxRegime_Sheet1.Cells.Get(25, 0).Border = EmptyBorder65
        Me.sprNewtaxRegime_Sheet1.Cells.Get(25, 0).ColumnSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(25, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(25, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprNewtaxRegime_Sheet1.Cells.Get(25, 0).Value = "Surcharge"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(25, 1).Border = EmptyBorder66
        Me.sprNewtaxRegime_Sheet1.Cells.Get(25, 2).Border = EmptyBorder67
        Me.sprNewtaxRegime_Sheet1.Cells.Get(26, 0).Border = EmptyBorder68
        TextCellType4.MaxLength = 1000
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprNewtaxRegime_Sheet1.Cells.Get(26, 0).CellType = TextCellType4
        Me.sprNewtaxRegime_Sheet1.Cells.Get(26, 0).ColumnSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(26, 0).Value = resources.GetString("resource.Value2")
        Me.sprNewtaxRegime_Sheet1.Cells.Get(26, 1).Border = EmptyBorder69
        Me.sprNewtaxRegime_Sheet1.Cells.Get(26, 2).Border = EmptyBorder70
        Me.sprNewtaxRegime_Sheet1.Cells.Get(27, 0).Border = EmptyBorder71
        Me.sprNewtaxRegime_Sheet1.Cells.Get(27, 0).Value = "Total Income"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(27, 1).Border = EmptyBorder72
        Me.sprNewtaxRegime_Sheet1.Cells.Get(27, 1).Value = "Old Tax Regime"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(27, 2).Border = EmptyBorder73
        Me.sprNewtaxRegime_Sheet1.Cells.Get(27, 2).Value = "New Tax Regime"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(28, 0).Border = EmptyBorder74
        Me.sprNewtaxRegime_Sheet1.Cells.Get(28, 0).ColumnSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(28, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(28, 0).Value = "Rate of Surcharge Applicable"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(28, 1).Border = EmptyBorder75
        Me.sprNewtaxRegime_Sheet1.Cells.Get(28, 2).Border = EmptyBorder76
        Me.sprNewtaxRegime_Sheet1.Cells.Get(29, 0).Border = EmptyBorder77
        Me.sprNewtaxRegime_Sheet1.Cells.Get(29, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(29, 0).Value = "Up to Rs. 50 Lakh"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(29, 1).Border = EmptyBorder78
        Me.sprNewtaxRegime_Sheet1.Cells.Get(29, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(29, 1).Value = "Nil"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(29, 2).Border = EmptyBorder79
        Me.sprNewtaxRegime_Sheet1.Cells.Get(29, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(29, 2).Value = "Nil"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(30, 0).Border = EmptyBorder80
        Me.sprNewtaxRegime_Sheet1.Cells.Get(30, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(30, 0).Value = "Above Rs. 50 Lakh and up to Rs. 1 Crore"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(30, 1).Border = EmptyBorder81
        Me.sprNewtaxRegime_Sheet1.Cells.Get(30, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(30, 1).Value = 10
        Me.sprNewtaxRegime_Sheet1.Cells.Get(30, 2).Border = EmptyBorder82
        Me.sprNewtaxRegime_Sheet1.Cells.Get(30, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(30, 2).Value = 10
        Me.sprNewtaxRegime_Sheet1.Cells.Get(31, 0).Border = EmptyBorder83
        Me.sprNewtaxRegime_Sheet1.Cells.Get(31, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(31, 0).Value = "Above Rs. 1 Crore and up to Rs. 2 Crore"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(31, 1).Border = EmptyBorder84
        Me.sprNewtaxRegime_Sheet1.Cells.Get(31, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(31, 1).Value = 15
        Me.sprNewtaxRegime_Sheet1.Cells.Get(31, 2).Border = EmptyBorder85
        Me.sprNewtaxRegime_Sheet1.Cells.Get(31, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(31, 2).Value = 15
        Me.sprNewtaxRegime_Sheet1.Cells.Get(32, 0).Border = EmptyBorder86
        Me.sprNewtaxRegime_Sheet1.Cells.Get(32, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(32, 0).Value = "Above Rs. 2 Crore and up to Rs. 5 Crore"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(32, 1).Border = EmptyBorder87
        Me.sprNewtaxRegime_Sheet1.Cells.Get(32, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(32, 1).Value = 25
        Me.sprNewtaxRegime_Sheet1.Cells.Get(32, 2).Border = EmptyBorder88
        Me.sprNewtaxRegime_Sheet1.Cells.Get(32, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(32, 2).Value = 25
        Me.sprNewtaxRegime_Sheet1.Cells.Get(33, 0).Border = EmptyBorder89
        Me.sprNewtaxRegime_Sheet1.Cells.Get(33, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(33, 0).Value = "Above Rs. 5 Crore"
        Me.sprNewtaxRegime_Sheet1.Cells.Get(33, 1).Border = EmptyBorder90
        Me.sprNewtaxRegime_Sheet1.Cells.Get(33, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(33, 1).Value = 37
        Me.sprNewtaxRegime_Sheet1.Cells.Get(33, 2).Border = EmptyBorder91
        Me.sprNewtaxRegime_Sheet1.Cells.Get(33, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Cells.Get(33, 2).Value = 25
        Me.sprNewtaxRegime_Sheet1.Cells.Get(34, 0).Border = EmptyBorder92
        TextCellType5.MaxLength = 3000
        TextCellType5.WordWrap = True
        Me.sprNewtaxRegime_Sheet1.Cells.Get(34, 0).CellType = TextCellType5
        Me.sprNewtaxRegime_Sheet1.Cells.Get(34, 0).ColumnSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(34, 0).RowSpan = 3
        Me.sprNewtaxRegime_Sheet1.Cells.Get(34, 0).Value = resources.GetString("resource.Value3")
        Me.sprNewtaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Range"
        Me.sprNewtaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income Tax Rate"
        Me.sprNewtaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Edu. Cess and S.H. Edu. Cess"
        Me.sprNewtaxRegime_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
