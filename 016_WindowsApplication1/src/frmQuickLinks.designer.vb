Partial Class frmQuickLinks
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickLinks))
        Dim TipAppearance23 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance21 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance22 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gpb2 = New System.Windows.Forms.GroupBox()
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
        Me.lblLargeFile = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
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
        Me.lblChromeDriver = New System.Windows.Forms.LinkLabel()
        Me.chkEdge = New System.Windows.Forms.CheckBox()
        Me.chkMozila = New System.Windows.Forms.CheckBox()
        Me.chkIE = New System.Windows.Forms.CheckBox()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lstAssessee = New System.Windows.Forms.ListView()
        Me.Assessee = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cboAssCategory = New System.Windows.Forms.ComboBox()
        Me.chkChrome = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.gpb2.SuspendLayout()
        CType(Me.sprForOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForOther_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForSeniorCitizen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForSeniorCitizen_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForWomen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForWomen_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForFirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForFirm_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpb1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(1357, 750)
        Me.Panel1.TabIndex = 0
        '
        'gpb2
        '
        Me.gpb2.Controls.Add(Me.lblNewTaxRegimeDtls)
        Me.gpb2.Controls.Add(Me.sprForOther)
        Me.gpb2.Controls.Add(Me.sprForSeniorCitizen)
        Me.gpb2.Controls.Add(Me.sprForWomen)
        Me.gpb2.Controls.Add(Me.cboTaxRateFor)
        Me.gpb2.Controls.Add(Me.Label4)
        Me.gpb2.Controls.Add(Me.sprForFirm)
        Me.gpb2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpb2.Location = New System.Drawing.Point(619, 88)
        Me.gpb2.Margin = New System.Windows.Forms.Padding(4)
        Me.gpb2.Name = "gpb2"
        Me.gpb2.Padding = New System.Windows.Forms.Padding(4)
        Me.gpb2.Size = New System.Drawing.Size(116, 42)
        Me.gpb2.TabIndex = 3
        Me.gpb2.TabStop = False
        Me.gpb2.Text = "Incom Tax Slab"
        '
        'lblNewTaxRegimeDtls
        '
        Me.lblNewTaxRegimeDtls.Location = New System.Drawing.Point(604, 82)
        Me.lblNewTaxRegimeDtls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewTaxRegimeDtls.Name = "lblNewTaxRegimeDtls"
        Me.lblNewTaxRegimeDtls.Size = New System.Drawing.Size(143, 62)
        Me.lblNewTaxRegimeDtls.TabIndex = 6
        Me.lblNewTaxRegimeDtls.Text = resources.GetString("lblNewTaxRegimeDtls.Text")
        '
        'sprForOther
        '
        Me.sprForOther.About = "3.0.2004.2005"
        Me.sprForOther.AccessibleDescription = "sprForOther, Sheet1, Row 0, Column 0, For  A.Y ( 2020-21 and 2021-22)"
        Me.sprForOther.BackColor = System.Drawing.Color.Transparent
        Me.sprForOther.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprForOther.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprForOther.Location = New System.Drawing.Point(307, 66)
        Me.sprForOther.Margin = New System.Windows.Forms.Padding(4)
        Me.sprForOther.Name = "sprForOther"
        Me.sprForOther.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprForOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForOther_Sheet1})
        Me.sprForOther.Size = New System.Drawing.Size(198, 118)
        Me.sprForOther.TabIndex = 4
        TipAppearance23.BackColor = System.Drawing.SystemColors.Info
        TipAppearance23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance23.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprForOther.TextTipAppearance = TipAppearance23
        Me.sprForOther.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprForOther_Sheet1
        '
        Me.sprForOther_Sheet1.Reset()
        Me.sprForOther_Sheet1.SheetName = "Sheet1"
        Me.sprForOther_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForOther_Sheet1.ColumnCount = 3
        Me.sprForOther_Sheet1.RowCount = 53
        Me.sprForOther_Sheet1.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(0, 0).Value = "For  A.Y ( 2020-21 and 2021-22)"
        Me.sprForOther_Sheet1.Cells.Get(1, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForOther_Sheet1.Cells.Get(1, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(1, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(2, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(2, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(2, 1).Value = 0.05R
        Me.sprForOther_Sheet1.Cells.Get(2, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(2, 2).Value = 0.04R
        Me.sprForOther_Sheet1.Cells.Get(3, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(3, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(3, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(3, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(3, 2).Value = 0.04R
        Me.sprForOther_Sheet1.Cells.Get(4, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(4, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(4, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(4, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(4, 2).Value = 0.04R
        TextCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        TextCellType1.MaxLength = 1000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprForOther_Sheet1.Cells.Get(5, 0).CellType = TextCellType1
        Me.sprForOther_Sheet1.Cells.Get(5, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(5, 0).Value = resources.GetString("resource.Value")
        Me.sprForOther_Sheet1.Cells.Get(6, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(6, 0).Value = "For  A.Y ( 2019-20 and 2018-19 )"
        Me.sprForOther_Sheet1.Cells.Get(7, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForOther_Sheet1.Cells.Get(7, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(7, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(8, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(8, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(8, 1).Value = 0.05R
        Me.sprForOther_Sheet1.Cells.Get(8, 2).Value = "AY 2018-19 (3 %)  and AY 2019-20 (4 %)"
        Me.sprForOther_Sheet1.Cells.Get(9, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(9, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(9, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(9, 2).Value = "AY 2018-19 (3 %)  and AY 2019-20 (4 %)"
        Me.sprForOther_Sheet1.Cells.Get(10, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(10, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(10, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(10, 2).Value = "AY 2018-19 (3 %)  and AY 2019-20 (4 %)"
        TextCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        TextCellType2.MaxLength = 1000
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprForOther_Sheet1.Cells.Get(11, 0).CellType = TextCellType2
        Me.sprForOther_Sheet1.Cells.Get(11, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(11, 0).Value = resources.GetString("resource.Value1")
        TextCellType3.MaxLength = 5000
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprForOther_Sheet1.Cells.Get(12, 0).CellType = TextCellType3
        Me.sprForOther_Sheet1.Cells.Get(12, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(12, 0).Value = resources.GetString("resource.Value2")
        Me.sprForOther_Sheet1.Cells.Get(13, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(13, 0).Value = "For  A.Y ( 2017-18, 2016-17 and 2015 - 16  )"
        Me.sprForOther_Sheet1.Cells.Get(14, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForOther_Sheet1.Cells.Get(14, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(14, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(15, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(15, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(15, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(15, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(15, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(16, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(16, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(16, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(16, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(16, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(17, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(17, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(17, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(17, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(17, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(18, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(18, 0).Value = "Rebate Rs. 5000 for A.Y. 2017-18"
        Me.sprForOther_Sheet1.Cells.Get(19, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(19, 0).Value = "Surcharge is 15% of Income Tax if net income exceed Rs. 1 crore AY 2017-18"
        Me.sprForOther_Sheet1.Cells.Get(20, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(20, 0).Value = "Surcharge is 12% of Income Tax if net income exceed Rs. 1 crore AY 2016-17"
        Me.sprForOther_Sheet1.Cells.Get(21, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForOther_Sheet1.Cells.Get(21, 0).Value = "For  A.Y ( 2014 - 15 ) and A.Y (2013-14) "
        Me.sprForOther_Sheet1.Cells.Get(22, 0).Value = "Up to Rs. 2,00,000"
        Me.sprForOther_Sheet1.Cells.Get(22, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(22, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(23, 0).Value = "> Rs. 2,00,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(23, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(23, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(23, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(23, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(24, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(24, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(24, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(24, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(24, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(25, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(25, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(25, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(25, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(25, 2).Value = 0.03R
        TextCellType4.MaxLength = 6612222
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprForOther_Sheet1.Cells.Get(26, 0).CellType = TextCellType4
        Me.sprForOther_Sheet1.Cells.Get(26, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(26, 0).Value = "If adjusted total income exceed Rs. 20 Lakh, then Alternate Minimum Tax (AMT) se" & _
    "c 115JC . i.e., 18.5 % +EC+SHEC"
        TextCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        TextCellType5.MaxLength = 1000
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprForOther_Sheet1.Cells.Get(27, 0).CellType = TextCellType5
        Me.sprForOther_Sheet1.Cells.Get(27, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(27, 0).Value = "A resident individual (Whose net income does not exceed Rs. 5 Lakh) can avail reba" & _
    "te u/s 87A up to Rs. 2000.It is deductible  from Income tax  before education c" & _
    "ess. from AY 2014-15"
        Me.sprForOther_Sheet1.Cells.Get(28, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(28, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForOther_Sheet1.Cells.Get(28, 0).Value = "For  A.Y ( 2012 - 13 ) F.Y ( 2011 - 12 )"
        Me.sprForOther_Sheet1.Cells.Get(29, 0).Value = "Up to Rs. 1,80,000"
        Me.sprForOther_Sheet1.Cells.Get(29, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(29, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(30, 0).Value = "> Rs. 1,80,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(30, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(30, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(30, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(30, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(31, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForOther_Sheet1.Cells.Get(31, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(31, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(31, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(31, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(32, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForOther_Sheet1.Cells.Get(32, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(32, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(32, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(32, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(33, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(33, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(33, 0).Value = "For  A.Y ( 2011 - 12 ) F.Y ( 2010 - 11 )"
        Me.sprForOther_Sheet1.Cells.Get(34, 0).Value = "Up to Rs. 1,60,000"
        Me.sprForOther_Sheet1.Cells.Get(34, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(34, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(35, 0).Value = "> Rs. 1,60,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(35, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(35, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(35, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(35, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(36, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForOther_Sheet1.Cells.Get(36, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(36, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(36, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(36, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(37, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForOther_Sheet1.Cells.Get(37, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(37, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(37, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(37, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(38, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(38, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(38, 0).Value = "For  A.Y ( 2010 - 11 ) F.Y ( 2009 - 10 )"
        Me.sprForOther_Sheet1.Cells.Get(39, 0).Value = "Up to Rs. 1,60,000"
        Me.sprForOther_Sheet1.Cells.Get(39, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(39, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(40, 0).Value = "> Rs. 1,60,000 & <= Rs. 3,00,000"
        Me.sprForOther_Sheet1.Cells.Get(40, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(40, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(40, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(40, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(41, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(41, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(41, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(41, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(41, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(42, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(42, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(42, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(42, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(42, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(43, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(43, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(43, 0).Value = "For  A.Y ( 2009 - 10 ) F.Y ( 2008 - 09 )"
        Me.sprForOther_Sheet1.Cells.Get(44, 0).Value = "Up to Rs. 1,50,000"
        Me.sprForOther_Sheet1.Cells.Get(44, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(44, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(45, 0).Value = "> Rs. 1,50,000 & <= Rs. 3,00,000"
        Me.sprForOther_Sheet1.Cells.Get(45, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(45, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(45, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(45, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(46, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(46, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(46, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(46, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(46, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(47, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(47, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(47, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(47, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(47, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(48, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(48, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(48, 0).Value = "For  A.Y ( 2008 - 09 ) F.Y ( 2007 - 08 )"
        Me.sprForOther_Sheet1.Cells.Get(49, 0).Value = "Up to Rs. 1,10,000"
        Me.sprForOther_Sheet1.Cells.Get(49, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(49, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(50, 0).Value = "> Rs. 1,10,000 & <= Rs. 15,00,000"
        Me.sprForOther_Sheet1.Cells.Get(50, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(50, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(50, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(50, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(51, 0).Value = "> Rs.1,50,000 & <=  Rs. 2,50,000"
        Me.sprForOther_Sheet1.Cells.Get(51, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(51, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(51, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(51, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(52, 0).Value = "Above  Rs. 2,50,000"
        Me.sprForOther_Sheet1.Cells.Get(52, 1).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(52, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(52, 2).ParseFormatString = "P"
        Me.sprForOther_Sheet1.Cells.Get(52, 2).Value = 0.03R
        Me.sprForOther_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Range"
        Me.sprForOther_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income Tax Rate"
        Me.sprForOther_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Edu. Cess and S.H. Edu. Cess"
        Me.sprForOther_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForOther_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForOther_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprForOther_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprForOther_Sheet1.Columns.Get(0).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprForOther_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForOther_Sheet1.Columns.Get(0).Label = "Income Range"
        Me.sprForOther_Sheet1.Columns.Get(0).Width = 245.0!
        Me.sprForOther_Sheet1.Columns.Get(1).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprForOther_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForOther_Sheet1.Columns.Get(1).Label = "Income Tax Rate"
        Me.sprForOther_Sheet1.Columns.Get(1).Width = 175.0!
        Me.sprForOther_Sheet1.Columns.Get(2).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprForOther_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForOther_Sheet1.Columns.Get(2).Label = "Edu. Cess and S.H. Edu. Cess"
        Me.sprForOther_Sheet1.Columns.Get(2).Width = 258.0!
        Me.sprForOther_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprForOther_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprForOther_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForOther_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForOther_Sheet1.RowHeader.Visible = False
        Me.sprForOther_Sheet1.Rows.Get(5).Height = 125.0!
        Me.sprForOther_Sheet1.Rows.Get(11).Height = 73.0!
        Me.sprForOther_Sheet1.Rows.Get(12).Height = 95.0!
        Me.sprForOther_Sheet1.Rows.Get(26).Height = 23.0!
        Me.sprForOther_Sheet1.Rows.Get(27).Height = 33.0!
        Me.sprForOther_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForOther_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprForOther_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprForOther_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprForSeniorCitizen
        '
        Me.sprForSeniorCitizen.About = "3.0.2004.2005"
        Me.sprForSeniorCitizen.AccessibleDescription = "sprForSeniorCitizen, Sheet1, Row 0, Column 0, For A.Y. (2020-21, 2021-22, 2022-23" & _
    ", 2023-24)  Age above 80"
        Me.sprForSeniorCitizen.BackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprForSeniorCitizen.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprForSeniorCitizen.Location = New System.Drawing.Point(9, 62)
        Me.sprForSeniorCitizen.Margin = New System.Windows.Forms.Padding(4)
        Me.sprForSeniorCitizen.Name = "sprForSeniorCitizen"
        Me.sprForSeniorCitizen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprForSeniorCitizen.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForSeniorCitizen_Sheet1})
        Me.sprForSeniorCitizen.Size = New System.Drawing.Size(79, 64)
        Me.sprForSeniorCitizen.TabIndex = 3
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprForSeniorCitizen.TextTipAppearance = TipAppearance1
        Me.sprForSeniorCitizen.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprForSeniorCitizen_Sheet1
        '
        Me.sprForSeniorCitizen_Sheet1.Reset()
        Me.sprForSeniorCitizen_Sheet1.SheetName = "Sheet1"
        Me.sprForSeniorCitizen_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForSeniorCitizen_Sheet1.ColumnCount = 3
        Me.sprForSeniorCitizen_Sheet1.RowCount = 66
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(0, 0).Value = "For A.Y. (2020-21, 2021-22, 2022-23, 2023-24)  Age above 80"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(1, 0).Value = "Up to Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(1, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(1, 2).Value = 0.04R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(2, 0).Value = "> Rs. 5,00,000 & <= Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(2, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(2, 2).Value = 0.04R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(3, 0).Value = "Above Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(3, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(3, 2).Value = 0.04R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(4, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(4, 0).Value = "For A.Y. (2020-21, 2021-22, 2022-23, 2023-24)   Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(5, 0).Value = "Up to Rs. 3,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(5, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(5, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(6, 0).Value = "> Rs. 3,00,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(6, 1).Value = 0.05R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(6, 2).Value = 0.04R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(7, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(7, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(7, 2).Value = 0.04R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(8, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(8, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(8, 2).Value = 0.04R
        TextCellType6.MaxLength = 1000
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 0).CellType = TextCellType6
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 0).Value = resources.GetString("resource.Value3")
        TextCellType7.MaxLength = 1000
        TextCellType7.Multiline = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 1).CellType = TextCellType7
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 1).Value = "Surcharge is 10% of Income Tax if net income exceed Rs. 50 Lakh, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15% of Income " & _
    "Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 2,500 from  whose net income does " & _
    "not exceed Rs. 3,50,000)"
        TextCellType8.MaxLength = 1000
        TextCellType8.Multiline = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 2).CellType = TextCellType8
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 2).Value = "Surcharge is 10% of Income Tax if net income exceed Rs. 50 Lakh, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15% of Income " & _
    "Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 2,500 from  whose net income does " & _
    "not exceed Rs. 3,50,000)"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(10, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(10, 0).Value = "For A.Y. (2019-20 / 2018-19)  Age above 80"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(11, 0).Value = "Up to Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(11, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(11, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(12, 0).Value = "> Rs. 5,00,000 & <= Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(12, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(12, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(13, 0).Value = "Above Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(13, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(13, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(14, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(14, 0).Value = "For A.Y. (2019-20 / 2018-19)   Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(15, 0).Value = "Up to Rs. 3,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(15, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(15, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(16, 0).Value = "> Rs. 3,00,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(16, 1).Value = 0.05R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(16, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(17, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(17, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(17, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(18, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(18, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(18, 2).Value = 0.03R
        TextCellType9.MaxLength = 1000
        TextCellType9.Multiline = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 0).CellType = TextCellType9
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 0).Value = resources.GetString("resource.Value4")
        TextCellType10.MaxLength = 1000
        TextCellType10.Multiline = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 1).CellType = TextCellType10
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 1).Value = "Surcharge is 10% of Income Tax if net income exceed Rs. 50 Lakh, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15% of Income " & _
    "Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 2,500 from  whose net income does " & _
    "not exceed Rs. 3,50,000)"
        TextCellType11.MaxLength = 1000
        TextCellType11.Multiline = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 2).CellType = TextCellType11
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 2).Value = "Surcharge is 10% of Income Tax if net income exceed Rs. 50 Lakh, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15% of Income " & _
    "Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 2,500 from  whose net income does " & _
    "not exceed Rs. 3,50,000)"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(20, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(20, 0).Value = "For A.Y. (2017-18, 2016-17, 2015-16  and  2014-15)  Age above 80"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(21, 0).Value = "Up to Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(21, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(21, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(22, 0).Value = "> Rs. 5,00,000 & <= Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(22, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(22, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(23, 0).Value = "Above Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(23, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(23, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(24, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(24, 0).Value = "Surcharge @ 15%  from AY 2017-18 of Income Tax if net income exceed Rs. 1 crore"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(25, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(25, 0).Value = "Surcharge @ 12%  from AY 2016-17 of Income Tax if net income exceed Rs. 1 crore"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(26, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(26, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(26, 0).Value = "For A.Y. (2017-18, 2016-17 and  2015-16)   Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(27, 0).Value = "Up to Rs. 3,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(27, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(27, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(28, 0).Value = "> Rs. 3,00,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(28, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(28, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(29, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(29, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(29, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(30, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(30, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(30, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(31, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(31, 0).Value = "Surcharge @ 10% of Income Tax if net income exceed Rs. 1 crore"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(32, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(32, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(32, 0).Value = "For A.Y (2014-15)  Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(33, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(33, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(33, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(34, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(34, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(34, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(35, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(35, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(35, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(36, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(36, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(36, 2).Value = 0.03R
        TextCellType12.MaxLength = 255000
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(37, 0).CellType = TextCellType12
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(37, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(37, 0).Value = "Exemption limit for citizens above 80 years (very senior citizens) raised to Rs 5" & _
    " lakhs"
        TextCellType13.MaxLength = 255000
        TextCellType13.WordWrap = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(38, 0).CellType = TextCellType13
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(38, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(38, 0).Value = "If adjusted total income exceed Rs. 20 Lakh, then Alternate Minimum Tax (AMT) se" & _
    "c 115JC . i.e., 18.5 % +EC+SHEC"
        TextCellType14.MaxLength = 255000
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(39, 0).CellType = TextCellType14
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(39, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(39, 0).Value = resources.GetString("resource.Value5")
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(40, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(40, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(40, 0).Value = "For A.Y (2013-14) Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(41, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(41, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(41, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(42, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(42, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(42, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(43, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(43, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(43, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(44, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(44, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(44, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(45, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(45, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(45, 0).Value = "For A.Y (2012-13) F.Y (2011-12)  Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(46, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(46, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(46, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(47, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(47, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(47, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(48, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(48, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(48, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(49, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(49, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(49, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(50, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(50, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(50, 0).Value = "For A.Y (2011-12) F.Y (2010-11)  Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(51, 0).Value = "Up to Rs. 2,40,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(51, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(51, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(52, 0).Value = "> Rs. 2,40,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(52, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(52, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(53, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(53, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(53, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(54, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(54, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(54, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(55, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(55, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(55, 0).Value = "For A.Y (2010-11) F.Y (2009-10)  Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(56, 0).Value = "Up to Rs. 2,40,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(56, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(56, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(57, 0).Value = "> Rs. 2,40,000 & <= Rs. 3,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(57, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(57, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(58, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(58, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(58, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(59, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(59, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(59, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(60, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(60, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(60, 0).Value = "For A.Y (2009-10) F.Y (2008-09)  Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(61, 0).Value = "Up to Rs. 2,25,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(61, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(61, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(62, 0).Value = "> Rs. 2,25,000 & <= Rs. 3,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(62, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(62, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(63, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(63, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(63, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(64, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(64, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(64, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Tax Slab"
        Me.sprForSeniorCitizen_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Rate"
        Me.sprForSeniorCitizen_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Edu Cess"
        Me.sprForSeniorCitizen_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(0).Label = "Tax Slab"
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(0).Width = 445.0!
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(1).Label = "Rate"
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(1).Locked = False
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(1).Width = 115.0!
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(2).Label = "Edu Cess"
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(2).Width = 114.0!
        Me.sprForSeniorCitizen_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprForSeniorCitizen_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForSeniorCitizen_Sheet1.RowHeader.Visible = False
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(9).Height = 110.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(19).Height = 66.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(38).Height = 33.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(39).Height = 62.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(50).Height = 22.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(51).Height = 22.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(52).Height = 22.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(53).Height = 22.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(54).Height = 22.0!
        Me.sprForSeniorCitizen_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprForSeniorCitizen_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprForWomen
        '
        Me.sprForWomen.About = "3.0.2004.2005"
        Me.sprForWomen.AccessibleDescription = "sprForWomen, Sheet1, Row 0, Column 0, For  A.Y. ( 2020-21, 2021-22, 2022-23, 202" & _
    "3-24) "
        Me.sprForWomen.BackColor = System.Drawing.Color.Transparent
        Me.sprForWomen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprForWomen.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprForWomen.Location = New System.Drawing.Point(108, 65)
        Me.sprForWomen.Margin = New System.Windows.Forms.Padding(4)
        Me.sprForWomen.Name = "sprForWomen"
        Me.sprForWomen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprForWomen.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForWomen_Sheet1})
        Me.sprForWomen.Size = New System.Drawing.Size(69, 40)
        Me.sprForWomen.TabIndex = 2
        TipAppearance21.BackColor = System.Drawing.SystemColors.Info
        TipAppearance21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance21.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprForWomen.TextTipAppearance = TipAppearance21
        Me.sprForWomen.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprForWomen_Sheet1
        '
        Me.sprForWomen_Sheet1.Reset()
        Me.sprForWomen_Sheet1.SheetName = "Sheet1"
        Me.sprForWomen_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForWomen_Sheet1.ColumnCount = 3
        Me.sprForWomen_Sheet1.RowCount = 46
        Me.sprForWomen_Sheet1.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(0, 0).Value = "For  A.Y. ( 2020-21, 2021-22, 2022-23, 2023-24) "
        Me.sprForWomen_Sheet1.Cells.Get(1, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForWomen_Sheet1.Cells.Get(1, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(1, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(2, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(2, 1).Value = 0.05R
        Me.sprForWomen_Sheet1.Cells.Get(2, 2).Value = 0.04R
        Me.sprForWomen_Sheet1.Cells.Get(3, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(3, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(3, 2).Value = 0.04R
        Me.sprForWomen_Sheet1.Cells.Get(4, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(4, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(4, 2).Value = 0.04R
        TextCellType15.MaxLength = 1000
        TextCellType15.Multiline = True
        TextCellType15.WordWrap = True
        Me.sprForWomen_Sheet1.Cells.Get(5, 0).CellType = TextCellType15
        Me.sprForWomen_Sheet1.Cells.Get(5, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(5, 0).Value = resources.GetString("resource.Value6")
        Me.sprForWomen_Sheet1.Cells.Get(6, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(6, 0).Value = "For  A.Y. ( 2019-20 and 2018-19 ) "
        Me.sprForWomen_Sheet1.Cells.Get(7, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForWomen_Sheet1.Cells.Get(7, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(7, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(8, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(8, 1).Value = 0.05R
        Me.sprForWomen_Sheet1.Cells.Get(8, 2).Value = "AY 2018-19 (3 %)  /  2019-20 (4%)"
        Me.sprForWomen_Sheet1.Cells.Get(9, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(9, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(9, 2).Value = "AY 2018-19 (3 %)  / 2019-20 (4%)"
        Me.sprForWomen_Sheet1.Cells.Get(10, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(10, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(10, 2).Value = "AY 2018-19 (3 %)  / 2019-20 (4%)"
        TextCellType16.MaxLength = 1000
        TextCellType16.Multiline = True
        Me.sprForWomen_Sheet1.Cells.Get(11, 0).CellType = TextCellType16
        Me.sprForWomen_Sheet1.Cells.Get(11, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(11, 0).Value = "Surcharge is 10% of Income Tax if net income exceed Rs. 50 Lakh, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15% of Income " & _
    "Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 2,500 from  whose net income does " & _
    "not exceed Rs. 3,50,000)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprForWomen_Sheet1.Cells.Get(12, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(12, 0).Value = "For  A.Y. ( 2017-18, 2016-17 and 2015-16 ) "
        Me.sprForWomen_Sheet1.Cells.Get(13, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForWomen_Sheet1.Cells.Get(13, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(13, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(14, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(14, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(14, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(15, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(15, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(15, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(16, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(16, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(16, 2).Value = 0.03R
        TextCellType17.Multiline = True
        Me.sprForWomen_Sheet1.Cells.Get(17, 0).CellType = TextCellType17
        Me.sprForWomen_Sheet1.Cells.Get(17, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(17, 0).Value = "Surcharge is 15% of Income Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A" & _
    " Rs. 5000 for A.Y. 2017-18,Rs. 2000 from AY 2014-15)"
        Me.sprForWomen_Sheet1.Cells.Get(18, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(18, 0).Value = "Surcharge is 12% of Income Tax if net income exceed Rs. 1 crore"
        Me.sprForWomen_Sheet1.Cells.Get(19, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForWomen_Sheet1.Cells.Get(19, 0).Value = "For  A.Y ( 2014-15   and  2013-14) "
        Me.sprForWomen_Sheet1.Cells.Get(20, 0).Value = "Up to Rs. 2,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(20, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(20, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(21, 0).Value = "> Rs. 2,00,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(21, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(21, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(22, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(22, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(22, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(23, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(23, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(23, 2).Value = 0.03R
        TextCellType18.MaxLength = 2550000
        TextCellType18.Multiline = True
        TextCellType18.WordWrap = True
        Me.sprForWomen_Sheet1.Cells.Get(24, 0).CellType = TextCellType18
        Me.sprForWomen_Sheet1.Cells.Get(24, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(24, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprForWomen_Sheet1.Cells.Get(24, 0).Value = "If adjusted total income exceed Rs. 20 Lakh, then Alternate Minimum Tax (AMT) sec 11" & _
    "5JC . i.e., 18.5 % +EC+SHEC (Rebate 87A Rs. 2000 applicable)"
        Me.sprForWomen_Sheet1.Cells.Get(25, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(25, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForWomen_Sheet1.Cells.Get(25, 0).Value = "For  A.Y ( 2012 - 13 )"
        Me.sprForWomen_Sheet1.Cells.Get(26, 0).Value = "Up to Rs. 1,90,000"
        Me.sprForWomen_Sheet1.Cells.Get(26, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(26, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(27, 0).Value = "> Rs. 1,90,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(27, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(27, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(28, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(28, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(28, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(29, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(29, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(29, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(30, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(30, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(30, 0).Value = "For  A.Y ( 2011 - 12 )"
        Me.sprForWomen_Sheet1.Cells.Get(31, 0).Value = "Up to Rs. 1,90,000"
        Me.sprForWomen_Sheet1.Cells.Get(31, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(31, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(32, 0).Value = "> Rs. 1,90,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(32, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(32, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(33, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(33, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(33, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(34, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(34, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(34, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(35, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(35, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(35, 0).Value = "For  A.Y ( 2010 - 11 )"
        Me.sprForWomen_Sheet1.Cells.Get(36, 0).Value = "Up to Rs. 1,90,000"
        Me.sprForWomen_Sheet1.Cells.Get(36, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(36, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(37, 0).Value = "> Rs. 1,90,000 & <= Rs. 3,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(37, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(37, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(38, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(38, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(38, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(39, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(39, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(39, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(40, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(40, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(40, 0).Value = "For  A.Y ( 2009 - 10 )"
        Me.sprForWomen_Sheet1.Cells.Get(41, 0).Value = "Up to Rs. 1,80,000"
        Me.sprForWomen_Sheet1.Cells.Get(41, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(41, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(42, 0).Value = "> Rs. 1,80,000 & <= Rs. 3,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(42, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(42, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(43, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(43, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(43, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(44, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(44, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(44, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Range"
        Me.sprForWomen_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income Tax Rates"
        Me.sprForWomen_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Edu. Cess and S.H. Edu. Cess"
        Me.sprForWomen_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForWomen_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForWomen_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.sprForWomen_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprForWomen_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForWomen_Sheet1.Columns.Get(0).Label = "Income Range"
        Me.sprForWomen_Sheet1.Columns.Get(0).Width = 261.0!
        Me.sprForWomen_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForWomen_Sheet1.Columns.Get(1).Label = "Income Tax Rates"
        Me.sprForWomen_Sheet1.Columns.Get(1).Width = 138.0!
        Me.sprForWomen_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForWomen_Sheet1.Columns.Get(2).Label = "Edu. Cess and S.H. Edu. Cess"
        Me.sprForWomen_Sheet1.Columns.Get(2).Width = 256.0!
        Me.sprForWomen_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprForWomen_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprForWomen_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForWomen_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForWomen_Sheet1.RowHeader.Visible = False
        Me.sprForWomen_Sheet1.Rows.Get(5).Height = 108.0!
        Me.sprForWomen_Sheet1.Rows.Get(11).Height = 54.0!
        Me.sprForWomen_Sheet1.Rows.Get(17).Height = 33.0!
        Me.sprForWomen_Sheet1.Rows.Get(24).Height = 37.0!
        Me.sprForWomen_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForWomen_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprForWomen_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprForWomen_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cboTaxRateFor
        '
        Me.cboTaxRateFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxRateFor.FormattingEnabled = True
        Me.cboTaxRateFor.Items.AddRange(New Object() {"Any Other Individual every HUF/AOP/BOI/Artificial Juridical Person", "Residential Women", "Resident Senior Citizen", "Firms / Co-operative society / local authority", "New Tax Regime u/s 115BAC"})
        Me.cboTaxRateFor.Location = New System.Drawing.Point(143, 22)
        Me.cboTaxRateFor.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTaxRateFor.Name = "cboTaxRateFor"
        Me.cboTaxRateFor.Size = New System.Drawing.Size(583, 28)
        Me.cboTaxRateFor.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 26)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Tax Rate For"
        '
        'sprForFirm
        '
        Me.sprForFirm.About = "3.0.2004.2005"
        Me.sprForFirm.AccessibleDescription = "sprForFirm, Sheet1, Row 0, Column 0, A Limited Liability Partnership Firm is Tax" & _
    "able at Rate 30 % , Edu. cess upto AY 2018-19 (3 %)  and From AY 2019-20 (4%)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprForFirm.BackColor = System.Drawing.Color.Transparent
        Me.sprForFirm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprForFirm.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprForFirm.Location = New System.Drawing.Point(199, 66)
        Me.sprForFirm.Margin = New System.Windows.Forms.Padding(4)
        Me.sprForFirm.Name = "sprForFirm"
        Me.sprForFirm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprForFirm.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForFirm_Sheet1})
        Me.sprForFirm.Size = New System.Drawing.Size(74, 35)
        Me.sprForFirm.TabIndex = 5
        TipAppearance22.BackColor = System.Drawing.SystemColors.Info
        TipAppearance22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance22.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprForFirm.TextTipAppearance = TipAppearance22
        Me.sprForFirm.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprForFirm_Sheet1
        '
        Me.sprForFirm_Sheet1.Reset()
        Me.sprForFirm_Sheet1.SheetName = "Sheet1"
        Me.sprForFirm_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForFirm_Sheet1.ColumnCount = 1
        Me.sprForFirm_Sheet1.RowCount = 5
        Me.sprForFirm_Sheet1.Cells.Get(0, 0).Value = "A Limited Liability Partnership Firm is Taxable at Rate 30 % , Edu. cess upto AY 2" & _
    "018-19 (3 %)  and From AY 2019-20 (4%)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprForFirm_Sheet1.Cells.Get(1, 0).Value = " Alternate Minimum Tax (AMT) sec. 115JC  Applicable From A.Y. 2012-13 of  i.e., 18.5 % " & _
    "+EC+SHEC"
        Me.sprForFirm_Sheet1.Cells.Get(2, 0).Value = "Any Other Firm is Taxable at Rate 30 % ,  Edu. cess upto AY 2018-19 (3 %)  and From AY 20" & _
    "19-20 (4%)"
        Me.sprForFirm_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprForFirm_Sheet1.Cells.Get(3, 0).Value = "For Co-operative society, AY 2023-24 Surcharge @7% if Net Income exceeds 1 crore b" & _
    "ut does not exceed Rs. 10 Crore,if Income exceed 10 crore then 12%."
        Me.sprForFirm_Sheet1.Cells.Get(4, 0).Value = "Surcharge is 10% for AY 2015-16 and 12% from A.Y. 2016-17 whose total income exceeds R" & _
    "s. 1 crore"
        Me.sprForFirm_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForFirm_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForFirm_Sheet1.ColumnHeader.Visible = False
        TextCellType19.MaxLength = 255000
        TextCellType19.Multiline = True
        TextCellType19.WordWrap = True
        Me.sprForFirm_Sheet1.Columns.Get(0).CellType = TextCellType19
        Me.sprForFirm_Sheet1.Columns.Get(0).Width = 710.0!
        Me.sprForFirm_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprForFirm_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprForFirm_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForFirm_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForFirm_Sheet1.Rows.Get(0).Height = 36.0!
        Me.sprForFirm_Sheet1.Rows.Get(1).Height = 38.0!
        Me.sprForFirm_Sheet1.Rows.Get(2).Height = 42.0!
        Me.sprForFirm_Sheet1.Rows.Get(3).Height = 54.0!
        Me.sprForFirm_Sheet1.Rows.Get(4).Height = 53.0!
        Me.sprForFirm_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForFirm_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprForFirm_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprForFirm_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gpb1
        '
        Me.gpb1.Controls.Add(Me.lblLargeFile)
        Me.gpb1.Controls.Add(Me.PictureBox1)
        Me.gpb1.Controls.Add(Me.lblForm10IC)
        Me.gpb1.Controls.Add(Me.LinkPANVerify)
        Me.gpb1.Controls.Add(Me.LinkKnowYourAO)
        Me.gpb1.Controls.Add(Me.LinkITRStatus)
        Me.gpb1.Controls.Add(Me.LinkAAdharStatus)
        Me.gpb1.Controls.Add(Me.LinkLabel10)
        Me.gpb1.Controls.Add(Me.lblNewTaxRegime)
        Me.gpb1.Controls.Add(Me.lblNewPANAllotment)
        Me.gpb1.Controls.Add(Me.lnkITR)
        Me.gpb1.Controls.Add(Me.lblEverifywithoughtpass)
        Me.gpb1.Controls.Add(Me.lblUploadedITR)
        Me.gpb1.Controls.Add(Me.lblJson)
        Me.gpb1.Controls.Add(Me.lblprevalidate)
        Me.gpb1.Controls.Add(Me.lblDematAccount)
        Me.gpb1.Controls.Add(Me.lblChangePassword)
        Me.gpb1.Controls.Add(Me.lblMyprofile)
        Me.gpb1.Controls.Add(Me.lblLinkaadharStatus)
        Me.gpb1.Controls.Add(Me.lblNDSL)
        Me.gpb1.Controls.Add(Me.lblAckReturnForm)
        Me.gpb1.Controls.Add(Me.lblAISReport)
        Me.gpb1.Controls.Add(Me.lblRestification)
        Me.gpb1.Controls.Add(Me.lblloginmyaccount)
        Me.gpb1.Controls.Add(Me.lblForgotPassword)
        Me.gpb1.Controls.Add(Me.lblChangeSecreteQuestion)
        Me.gpb1.Controls.Add(Me.lbloOtstandingTaxDemand)
        Me.gpb1.Controls.Add(Me.lblEriLogin)
        Me.gpb1.Controls.Add(Me.lblEVerifyReturn)
        Me.gpb1.Controls.Add(Me.lblUploadOtherForms)
        Me.gpb1.Controls.Add(Me.lblUploadFormBB)
        Me.gpb1.Controls.Add(Me.lblIntiOrd)
        Me.gpb1.Controls.Add(Me.lblGenerateEvc)
        Me.gpb1.Controls.Add(Me.lblForm10IB)
        Me.gpb1.Controls.Add(Me.lbleFilldReturn)
        Me.gpb1.Controls.Add(Me.lbl26ASPdf)
        Me.gpb1.Controls.Add(Me.lbl26ASText)
        Me.gpb1.Controls.Add(Me.lblUploadItr)
        Me.gpb1.Controls.Add(Me.lblLinkAadhar)
        Me.gpb1.Controls.Add(Me.Label1)
        Me.gpb1.Controls.Add(Me.txtAadharNo)
        Me.gpb1.Controls.Add(Me.txtPAN)
        Me.gpb1.Controls.Add(Me.chkPassword)
        Me.gpb1.Controls.Add(Me.txtDOB)
        Me.gpb1.Controls.Add(Me.txtPANAndDOB)
        Me.gpb1.Controls.Add(Me.cboAY)
        Me.gpb1.Controls.Add(Me.txtEFillingPassword)
        Me.gpb1.Controls.Add(Me.Label9)
        Me.gpb1.Controls.Add(Me.Label7)
        Me.gpb1.Controls.Add(Me.Label6)
        Me.gpb1.Controls.Add(Me.Label5)
        Me.gpb1.Controls.Add(Me.Label3)
        Me.gpb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpb1.Location = New System.Drawing.Point(403, 76)
        Me.gpb1.Margin = New System.Windows.Forms.Padding(4)
        Me.gpb1.Name = "gpb1"
        Me.gpb1.Padding = New System.Windows.Forms.Padding(4)
        Me.gpb1.Size = New System.Drawing.Size(817, 539)
        Me.gpb1.TabIndex = 2
        Me.gpb1.TabStop = False
        Me.gpb1.Text = "Main Links"
        '
        'lblLargeFile
        '
        Me.lblLargeFile.AutoSize = True
        Me.lblLargeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLargeFile.LinkColor = System.Drawing.Color.Blue
        Me.lblLargeFile.Location = New System.Drawing.Point(77, 486)
        Me.lblLargeFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLargeFile.Name = "lblLargeFile"
        Me.lblLargeFile.Size = New System.Drawing.Size(201, 18)
        Me.lblLargeFile.TabIndex = 302
        Me.lblLargeFile.TabStop = True
        Me.lblLargeFile.Text = "PAN Reg in Traces Portal"
        Me.ToolTip1.SetToolTip(Me.lblLargeFile, "In case of large 26AS file, click here for PAN Registration in Traces Protal")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.new2
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Location = New System.Drawing.Point(332, 256)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 23)
        Me.PictureBox1.TabIndex = 301
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "New features in TaxPro IT.")
        Me.PictureBox1.Visible = False
        '
        'lblForm10IC
        '
        Me.lblForm10IC.AutoSize = True
        Me.lblForm10IC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm10IC.Location = New System.Drawing.Point(517, 359)
        Me.lblForm10IC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForm10IC.Name = "lblForm10IC"
        Me.lblForm10IC.Size = New System.Drawing.Size(145, 18)
        Me.lblForm10IC.TabIndex = 119
        Me.lblForm10IC.TabStop = True
        Me.lblForm10IC.Text = "Upload Form 10IC"
        '
        'LinkPANVerify
        '
        Me.LinkPANVerify.AutoSize = True
        Me.LinkPANVerify.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkPANVerify.Location = New System.Drawing.Point(517, 295)
        Me.LinkPANVerify.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkPANVerify.Name = "LinkPANVerify"
        Me.LinkPANVerify.Size = New System.Drawing.Size(128, 18)
        Me.LinkPANVerify.TabIndex = 118
        Me.LinkPANVerify.TabStop = True
        Me.LinkPANVerify.Text = "Verify Your PAN"
        '
        'LinkKnowYourAO
        '
        Me.LinkKnowYourAO.AutoSize = True
        Me.LinkKnowYourAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkKnowYourAO.Location = New System.Drawing.Point(517, 263)
        Me.LinkKnowYourAO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkKnowYourAO.Name = "LinkKnowYourAO"
        Me.LinkKnowYourAO.Size = New System.Drawing.Size(118, 18)
        Me.LinkKnowYourAO.TabIndex = 117
        Me.LinkKnowYourAO.TabStop = True
        Me.LinkKnowYourAO.Text = "Know Your AO"
        '
        'LinkITRStatus
        '
        Me.LinkITRStatus.AutoSize = True
        Me.LinkITRStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkITRStatus.Location = New System.Drawing.Point(75, 343)
        Me.LinkITRStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkITRStatus.Name = "LinkITRStatus"
        Me.LinkITRStatus.Size = New System.Drawing.Size(203, 18)
        Me.LinkITRStatus.TabIndex = 116
        Me.LinkITRStatus.TabStop = True
        Me.LinkITRStatus.Text = "Income Tax Return Status"
        '
        'LinkAAdharStatus
        '
        Me.LinkAAdharStatus.AutoSize = True
        Me.LinkAAdharStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkAAdharStatus.Location = New System.Drawing.Point(517, 233)
        Me.LinkAAdharStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkAAdharStatus.Name = "LinkAAdharStatus"
        Me.LinkAAdharStatus.Size = New System.Drawing.Size(207, 18)
        Me.LinkAAdharStatus.TabIndex = 115
        Me.LinkAAdharStatus.TabStop = True
        Me.LinkAAdharStatus.Text = "Check Aadhar Link  Status"
        '
        'LinkLabel10
        '
        Me.LinkLabel10.AutoSize = True
        Me.LinkLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel10.Location = New System.Drawing.Point(53, 723)
        Me.LinkLabel10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Size = New System.Drawing.Size(49, 18)
        Me.LinkLabel10.TabIndex = 113
        Me.LinkLabel10.TabStop = True
        Me.LinkLabel10.Text = "Login"
        Me.LinkLabel10.Visible = False
        '
        'lblNewTaxRegime
        '
        Me.lblNewTaxRegime.AutoSize = True
        Me.lblNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewTaxRegime.Location = New System.Drawing.Point(517, 422)
        Me.lblNewTaxRegime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewTaxRegime.Name = "lblNewTaxRegime"
        Me.lblNewTaxRegime.Size = New System.Drawing.Size(213, 18)
        Me.lblNewTaxRegime.TabIndex = 111
        Me.lblNewTaxRegime.TabStop = True
        Me.lblNewTaxRegime.Text = "Check TDS Cash Withdraw"
        '
        'lblNewPANAllotment
        '
        Me.lblNewPANAllotment.AutoSize = True
        Me.lblNewPANAllotment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewPANAllotment.Location = New System.Drawing.Point(435, 680)
        Me.lblNewPANAllotment.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewPANAllotment.Name = "lblNewPANAllotment"
        Me.lblNewPANAllotment.Size = New System.Drawing.Size(224, 18)
        Me.lblNewPANAllotment.TabIndex = 110
        Me.lblNewPANAllotment.TabStop = True
        Me.lblNewPANAllotment.Text = "Instant PAN through Aadhaar"
        Me.lblNewPANAllotment.Visible = False
        '
        'lnkITR
        '
        Me.lnkITR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkITR.Location = New System.Drawing.Point(435, 723)
        Me.lnkITR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkITR.Name = "lnkITR"
        Me.lnkITR.Size = New System.Drawing.Size(425, 41)
        Me.lnkITR.TabIndex = 105
        Me.lnkITR.TabStop = True
        Me.lnkITR.Text = "Ack and ITRs for all Years of selected Assessee (DIT website)"
        Me.ToolTip1.SetToolTip(Me.lnkITR, "Click here to get Acknowledgement and Income Tax Return for all Years of selecte" & _
        "d Assessee (DIT website)")
        Me.lnkITR.Visible = False
        '
        'lblEverifywithoughtpass
        '
        Me.lblEverifywithoughtpass.AutoSize = True
        Me.lblEverifywithoughtpass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEverifywithoughtpass.Location = New System.Drawing.Point(75, 373)
        Me.lblEverifywithoughtpass.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEverifywithoughtpass.Name = "lblEverifywithoughtpass"
        Me.lblEverifywithoughtpass.Size = New System.Drawing.Size(241, 18)
        Me.lblEverifywithoughtpass.TabIndex = 99
        Me.lblEverifywithoughtpass.TabStop = True
        Me.lblEverifywithoughtpass.Text = "e-Verify Return (Without Login)"
        '
        'lblUploadedITR
        '
        Me.lblUploadedITR.AutoSize = True
        Me.lblUploadedITR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadedITR.Location = New System.Drawing.Point(73, 225)
        Me.lblUploadedITR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUploadedITR.Name = "lblUploadedITR"
        Me.lblUploadedITR.Size = New System.Drawing.Size(190, 18)
        Me.lblUploadedITR.TabIndex = 93
        Me.lblUploadedITR.TabStop = True
        Me.lblUploadedITR.Text = "Download Uploaded ITR"
        '
        'lblJson
        '
        Me.lblJson.AutoSize = True
        Me.lblJson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJson.Location = New System.Drawing.Point(73, 255)
        Me.lblJson.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblJson.Name = "lblJson"
        Me.lblJson.Size = New System.Drawing.Size(236, 18)
        Me.lblJson.TabIndex = 92
        Me.lblJson.TabStop = True
        Me.lblJson.Text = "Download Uploaded JSON file"
        '
        'lblprevalidate
        '
        Me.lblprevalidate.AutoSize = True
        Me.lblprevalidate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblprevalidate.Location = New System.Drawing.Point(435, 609)
        Me.lblprevalidate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblprevalidate.Name = "lblprevalidate"
        Me.lblprevalidate.Size = New System.Drawing.Size(242, 18)
        Me.lblprevalidate.TabIndex = 91
        Me.lblprevalidate.TabStop = True
        Me.lblprevalidate.Text = "PreValidate Your Bank Account"
        Me.lblprevalidate.Visible = False
        '
        'lblDematAccount
        '
        Me.lblDematAccount.AutoSize = True
        Me.lblDematAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDematAccount.Location = New System.Drawing.Point(435, 638)
        Me.lblDematAccount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDematAccount.Name = "lblDematAccount"
        Me.lblDematAccount.Size = New System.Drawing.Size(258, 18)
        Me.lblDematAccount.TabIndex = 90
        Me.lblDematAccount.TabStop = True
        Me.lblDematAccount.Text = "Pre Validate Your Demat Account"
        Me.lblDematAccount.Visible = False
        '
        'lblChangePassword
        '
        Me.lblChangePassword.AutoSize = True
        Me.lblChangePassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangePassword.Location = New System.Drawing.Point(517, 198)
        Me.lblChangePassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChangePassword.Name = "lblChangePassword"
        Me.lblChangePassword.Size = New System.Drawing.Size(145, 18)
        Me.lblChangePassword.TabIndex = 89
        Me.lblChangePassword.TabStop = True
        Me.lblChangePassword.Text = "Change Password"
        '
        'lblMyprofile
        '
        Me.lblMyprofile.AutoSize = True
        Me.lblMyprofile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyprofile.Location = New System.Drawing.Point(520, 137)
        Me.lblMyprofile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMyprofile.Name = "lblMyprofile"
        Me.lblMyprofile.Size = New System.Drawing.Size(93, 18)
        Me.lblMyprofile.TabIndex = 88
        Me.lblMyprofile.TabStop = True
        Me.lblMyprofile.Text = "My Profiles"
        '
        'lblLinkaadharStatus
        '
        Me.lblLinkaadharStatus.AutoSize = True
        Me.lblLinkaadharStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkaadharStatus.Location = New System.Drawing.Point(438, 661)
        Me.lblLinkaadharStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLinkaadharStatus.Name = "lblLinkaadharStatus"
        Me.lblLinkaadharStatus.Size = New System.Drawing.Size(149, 18)
        Me.lblLinkaadharStatus.TabIndex = 87
        Me.lblLinkaadharStatus.TabStop = True
        Me.lblLinkaadharStatus.Text = "Link Aadhar Status"
        Me.lblLinkaadharStatus.Visible = False
        '
        'lblNDSL
        '
        Me.lblNDSL.AutoSize = True
        Me.lblNDSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNDSL.Location = New System.Drawing.Point(517, 452)
        Me.lblNDSL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNDSL.Name = "lblNDSL"
        Me.lblNDSL.Size = New System.Drawing.Size(228, 18)
        Me.lblNDSL.TabIndex = 85
        Me.lblNDSL.TabStop = True
        Me.lblNDSL.Text = "Check Refund Status (NSDL)"
        '
        'lblAckReturnForm
        '
        Me.lblAckReturnForm.AutoSize = True
        Me.lblAckReturnForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAckReturnForm.Location = New System.Drawing.Point(73, 195)
        Me.lblAckReturnForm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAckReturnForm.Name = "lblAckReturnForm"
        Me.lblAckReturnForm.Size = New System.Drawing.Size(215, 18)
        Me.lblAckReturnForm.TabIndex = 84
        Me.lblAckReturnForm.TabStop = True
        Me.lblAckReturnForm.Text = "Download Acknowledgment"
        '
        'lblAISReport
        '
        Me.lblAISReport.AutoSize = True
        Me.lblAISReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAISReport.LinkColor = System.Drawing.Color.Blue
        Me.lblAISReport.Location = New System.Drawing.Point(517, 391)
        Me.lblAISReport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAISReport.Name = "lblAISReport"
        Me.lblAISReport.Size = New System.Drawing.Size(145, 18)
        Me.lblAISReport.TabIndex = 83
        Me.lblAISReport.TabStop = True
        Me.lblAISReport.Text = "AIS Report in PDF"
        '
        'lblRestification
        '
        Me.lblRestification.AutoSize = True
        Me.lblRestification.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestification.Location = New System.Drawing.Point(26, 705)
        Me.lblRestification.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRestification.Name = "lblRestification"
        Me.lblRestification.Size = New System.Drawing.Size(102, 18)
        Me.lblRestification.TabIndex = 82
        Me.lblRestification.TabStop = True
        Me.lblRestification.Text = "Rectification"
        Me.lblRestification.Visible = False
        '
        'lblloginmyaccount
        '
        Me.lblloginmyaccount.AutoSize = True
        Me.lblloginmyaccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblloginmyaccount.Location = New System.Drawing.Point(517, 105)
        Me.lblloginmyaccount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblloginmyaccount.Name = "lblloginmyaccount"
        Me.lblloginmyaccount.Size = New System.Drawing.Size(142, 18)
        Me.lblloginmyaccount.TabIndex = 81
        Me.lblloginmyaccount.TabStop = True
        Me.lblloginmyaccount.Text = "Login My Account"
        '
        'lblForgotPassword
        '
        Me.lblForgotPassword.AutoSize = True
        Me.lblForgotPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForgotPassword.Location = New System.Drawing.Point(519, 165)
        Me.lblForgotPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForgotPassword.Name = "lblForgotPassword"
        Me.lblForgotPassword.Size = New System.Drawing.Size(212, 18)
        Me.lblForgotPassword.TabIndex = 80
        Me.lblForgotPassword.TabStop = True
        Me.lblForgotPassword.Text = "Forgot e - Filling Password"
        '
        'lblChangeSecreteQuestion
        '
        Me.lblChangeSecreteQuestion.AutoSize = True
        Me.lblChangeSecreteQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangeSecreteQuestion.Location = New System.Drawing.Point(75, 433)
        Me.lblChangeSecreteQuestion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChangeSecreteQuestion.Name = "lblChangeSecreteQuestion"
        Me.lblChangeSecreteQuestion.Size = New System.Drawing.Size(111, 18)
        Me.lblChangeSecreteQuestion.TabIndex = 79
        Me.lblChangeSecreteQuestion.TabStop = True
        Me.lblChangeSecreteQuestion.Text = "e_Proceeding"
        '
        'lbloOtstandingTaxDemand
        '
        Me.lbloOtstandingTaxDemand.AutoSize = True
        Me.lbloOtstandingTaxDemand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbloOtstandingTaxDemand.LinkColor = System.Drawing.Color.Blue
        Me.lbloOtstandingTaxDemand.Location = New System.Drawing.Point(75, 463)
        Me.lbloOtstandingTaxDemand.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbloOtstandingTaxDemand.Name = "lbloOtstandingTaxDemand"
        Me.lbloOtstandingTaxDemand.Size = New System.Drawing.Size(250, 18)
        Me.lbloOtstandingTaxDemand.TabIndex = 78
        Me.lbloOtstandingTaxDemand.TabStop = True
        Me.lbloOtstandingTaxDemand.Text = "Outstanding Tax Demand Status"
        '
        'lblEriLogin
        '
        Me.lblEriLogin.AutoSize = True
        Me.lblEriLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEriLogin.Location = New System.Drawing.Point(73, 581)
        Me.lblEriLogin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEriLogin.Name = "lblEriLogin"
        Me.lblEriLogin.Size = New System.Drawing.Size(81, 18)
        Me.lblEriLogin.TabIndex = 77
        Me.lblEriLogin.TabStop = True
        Me.lblEriLogin.Text = "ERI Login"
        Me.lblEriLogin.Visible = False
        '
        'lblEVerifyReturn
        '
        Me.lblEVerifyReturn.AutoSize = True
        Me.lblEVerifyReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEVerifyReturn.Location = New System.Drawing.Point(75, 313)
        Me.lblEVerifyReturn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEVerifyReturn.Name = "lblEVerifyReturn"
        Me.lblEVerifyReturn.Size = New System.Drawing.Size(125, 18)
        Me.lblEVerifyReturn.TabIndex = 76
        Me.lblEVerifyReturn.TabStop = True
        Me.lblEVerifyReturn.Text = "e- Verify Return"
        '
        'lblUploadOtherForms
        '
        Me.lblUploadOtherForms.AutoSize = True
        Me.lblUploadOtherForms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadOtherForms.Location = New System.Drawing.Point(21, 687)
        Me.lblUploadOtherForms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUploadOtherForms.Name = "lblUploadOtherForms"
        Me.lblUploadOtherForms.Size = New System.Drawing.Size(162, 18)
        Me.lblUploadOtherForms.TabIndex = 75
        Me.lblUploadOtherForms.TabStop = True
        Me.lblUploadOtherForms.Text = "Upload Other Forms"
        Me.lblUploadOtherForms.Visible = False
        '
        'lblUploadFormBB
        '
        Me.lblUploadFormBB.AutoSize = True
        Me.lblUploadFormBB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadFormBB.Location = New System.Drawing.Point(75, 403)
        Me.lblUploadFormBB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUploadFormBB.Name = "lblUploadFormBB"
        Me.lblUploadFormBB.Size = New System.Drawing.Size(288, 18)
        Me.lblUploadFormBB.TabIndex = 73
        Me.lblUploadFormBB.TabStop = True
        Me.lblUploadFormBB.Text = "Upload Form 10IE (New Tax Regime)"
        '
        'lblIntiOrd
        '
        Me.lblIntiOrd.AutoSize = True
        Me.lblIntiOrd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntiOrd.LinkColor = System.Drawing.Color.Blue
        Me.lblIntiOrd.Location = New System.Drawing.Point(71, 283)
        Me.lblIntiOrd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIntiOrd.Name = "lblIntiOrd"
        Me.lblIntiOrd.Size = New System.Drawing.Size(237, 18)
        Me.lblIntiOrd.TabIndex = 72
        Me.lblIntiOrd.TabStop = True
        Me.lblIntiOrd.Text = "Download the Intimation Order"
        Me.ToolTip1.SetToolTip(Me.lblIntiOrd, "Click here to login in department website after that click on selected Year's ack" & _
                " no and download intimation order.")
        '
        'lblGenerateEvc
        '
        Me.lblGenerateEvc.AutoSize = True
        Me.lblGenerateEvc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGenerateEvc.Location = New System.Drawing.Point(439, 698)
        Me.lblGenerateEvc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGenerateEvc.Name = "lblGenerateEvc"
        Me.lblGenerateEvc.Size = New System.Drawing.Size(115, 18)
        Me.lblGenerateEvc.TabIndex = 71
        Me.lblGenerateEvc.TabStop = True
        Me.lblGenerateEvc.Text = "Generate EVC"
        Me.lblGenerateEvc.Visible = False
        '
        'lblForm10IB
        '
        Me.lblForm10IB.AutoSize = True
        Me.lblForm10IB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm10IB.Location = New System.Drawing.Point(515, 327)
        Me.lblForm10IB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForm10IB.Name = "lblForm10IB"
        Me.lblForm10IB.Size = New System.Drawing.Size(144, 18)
        Me.lblForm10IB.TabIndex = 69
        Me.lblForm10IB.TabStop = True
        Me.lblForm10IB.Text = "Upload Form 10IB"
        '
        'lbleFilldReturn
        '
        Me.lbleFilldReturn.AutoSize = True
        Me.lbleFilldReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbleFilldReturn.Location = New System.Drawing.Point(21, 654)
        Me.lbleFilldReturn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbleFilldReturn.Name = "lbleFilldReturn"
        Me.lbleFilldReturn.Size = New System.Drawing.Size(257, 18)
        Me.lbleFilldReturn.TabIndex = 68
        Me.lbleFilldReturn.TabStop = True
        Me.lbleFilldReturn.Text = "View e-Filled Return (PDF / XML)"
        Me.lbleFilldReturn.Visible = False
        '
        'lbl26ASPdf
        '
        Me.lbl26ASPdf.AutoSize = True
        Me.lbl26ASPdf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl26ASPdf.Location = New System.Drawing.Point(73, 165)
        Me.lbl26ASPdf.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl26ASPdf.Name = "lbl26ASPdf"
        Me.lbl26ASPdf.Size = New System.Drawing.Size(197, 18)
        Me.lbl26ASPdf.TabIndex = 67
        Me.lbl26ASPdf.TabStop = True
        Me.lbl26ASPdf.Text = "Download 26AS PDF File"
        '
        'lbl26ASText
        '
        Me.lbl26ASText.AutoSize = True
        Me.lbl26ASText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl26ASText.Location = New System.Drawing.Point(73, 135)
        Me.lbl26ASText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl26ASText.Name = "lbl26ASText"
        Me.lbl26ASText.Size = New System.Drawing.Size(196, 18)
        Me.lbl26ASText.TabIndex = 66
        Me.lbl26ASText.TabStop = True
        Me.lbl26ASText.Text = "Download 26AS Text File"
        '
        'lblUploadItr
        '
        Me.lblUploadItr.AutoSize = True
        Me.lblUploadItr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadItr.Location = New System.Drawing.Point(73, 105)
        Me.lblUploadItr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUploadItr.Name = "lblUploadItr"
        Me.lblUploadItr.Size = New System.Drawing.Size(92, 18)
        Me.lblUploadItr.TabIndex = 65
        Me.lblUploadItr.TabStop = True
        Me.lblUploadItr.Text = "Upload ITR"
        '
        'lblLinkAadhar
        '
        Me.lblLinkAadhar.AutoSize = True
        Me.lblLinkAadhar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkAadhar.Location = New System.Drawing.Point(589, 20)
        Me.lblLinkAadhar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLinkAadhar.Name = "lblLinkAadhar"
        Me.lblLinkAadhar.Size = New System.Drawing.Size(39, 18)
        Me.lblLinkAadhar.TabIndex = 59
        Me.lblLinkAadhar.TabStop = True
        Me.lblLinkAadhar.Text = "Link"
        Me.ToolTip1.SetToolTip(Me.lblLinkAadhar, "Click here to link  Aadhar in DIT")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(216, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 20)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Aadhar No"
        '
        'txtAadharNo
        '
        Me.txtAadharNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtAadharNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAadharNo.Location = New System.Drawing.Point(383, 20)
        Me.txtAadharNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.txtAadharNo.Size = New System.Drawing.Size(202, 24)
        Me.txtAadharNo.TabIndex = 57
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.Location = New System.Drawing.Point(75, 53)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(133, 24)
        Me.txtPAN.TabIndex = 35
        '
        'chkPassword
        '
        Me.chkPassword.AutoSize = True
        Me.chkPassword.Location = New System.Drawing.Point(593, 54)
        Me.chkPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPassword.Name = "chkPassword"
        Me.chkPassword.Size = New System.Drawing.Size(18, 17)
        Me.chkPassword.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.chkPassword, "Show Password")
        Me.chkPassword.UseVisualStyleBackColor = True
        '
        'txtDOB
        '
        Me.txtDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDOB.Location = New System.Drawing.Point(744, 20)
        Me.txtDOB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDOB.Mask = "00/00/0000"
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(202, 24)
        Me.txtDOB.TabIndex = 8
        Me.txtDOB.ValidatingType = GetType(Date)
        '
        'txtPANAndDOB
        '
        Me.txtPANAndDOB.BackColor = System.Drawing.SystemColors.Window
        Me.txtPANAndDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPANAndDOB.Location = New System.Drawing.Point(744, 53)
        Me.txtPANAndDOB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPANAndDOB.Name = "txtPANAndDOB"
        Me.txtPANAndDOB.ReadOnly = True
        Me.txtPANAndDOB.Size = New System.Drawing.Size(202, 24)
        Me.txtPANAndDOB.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtPANAndDOB, "Password to open PDF Document")
        '
        'cboAY
        '
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(75, 20)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(132, 25)
        Me.cboAY.TabIndex = 10
        '
        'txtEFillingPassword
        '
        Me.txtEFillingPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEFillingPassword.Location = New System.Drawing.Point(383, 53)
        Me.txtEFillingPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEFillingPassword.Name = "txtEFillingPassword"
        Me.txtEFillingPassword.Size = New System.Drawing.Size(202, 24)
        Me.txtEFillingPassword.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(636, 52)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "PAN && DOB"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(636, 26)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "DOB / DOI"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(216, 57)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 20)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "e-Filling Password "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 23)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = " A.Y."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 57)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "PAN"
        '
        'gpb3
        '
        Me.gpb3.Controls.Add(Me.Label8)
        Me.gpb3.Controls.Add(Me.cboStatus)
        Me.gpb3.Controls.Add(Me.cboResStatus)
        Me.gpb3.Controls.Add(Me.Label2)
        Me.gpb3.Controls.Add(Me.txtDOB1)
        Me.gpb3.Controls.Add(Me.Label35)
        Me.gpb3.Controls.Add(Me.btnSubmit)
        Me.gpb3.Controls.Add(Me.txtAns2)
        Me.gpb3.Controls.Add(Me.txtAns1)
        Me.gpb3.Controls.Add(Me.cboq2)
        Me.gpb3.Controls.Add(Me.cboq1)
        Me.gpb3.Controls.Add(Me.txtPhone)
        Me.gpb3.Controls.Add(Me.txtPassword)
        Me.gpb3.Controls.Add(Me.txtEmail)
        Me.gpb3.Controls.Add(Me.txtSname)
        Me.gpb3.Controls.Add(Me.txtMname)
        Me.gpb3.Controls.Add(Me.txtFname)
        Me.gpb3.Controls.Add(Me.txtUID)
        Me.gpb3.Controls.Add(Me.Label32)
        Me.gpb3.Controls.Add(Me.Label31)
        Me.gpb3.Controls.Add(Me.Label30)
        Me.gpb3.Controls.Add(Me.Label29)
        Me.gpb3.Controls.Add(Me.Label28)
        Me.gpb3.Controls.Add(Me.Label27)
        Me.gpb3.Controls.Add(Me.Label26)
        Me.gpb3.Controls.Add(Me.Label25)
        Me.gpb3.Controls.Add(Me.Label24)
        Me.gpb3.Controls.Add(Me.Label23)
        Me.gpb3.Controls.Add(Me.Label22)
        Me.gpb3.Controls.Add(Me.Label21)
        Me.gpb3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpb3.Location = New System.Drawing.Point(831, 70)
        Me.gpb3.Margin = New System.Windows.Forms.Padding(4)
        Me.gpb3.Name = "gpb3"
        Me.gpb3.Padding = New System.Windows.Forms.Padding(4)
        Me.gpb3.Size = New System.Drawing.Size(138, 60)
        Me.gpb3.TabIndex = 4
        Me.gpb3.TabStop = False
        Me.gpb3.Text = "PAN Registration for e-Filling"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(331, 212)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 20)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Res Status"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Individual", "HUF", "Firm", "Professional Firm", "Unregistered Firm", "Limited Liability Firm", "AOP", "AOP(Trust)", "Trust/Institution Regd u/s 12A", "BOI", "Co-operative Society", "Private Company", "Public Company", "Foreign Company", "Local Authority", "Artificial Juridical Person", "Private Discretionary Trust"})
        Me.cboStatus.Location = New System.Drawing.Point(129, 208)
        Me.cboStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(195, 26)
        Me.cboStatus.TabIndex = 31
        '
        'cboResStatus
        '
        Me.cboResStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cboResStatus.FormattingEnabled = True
        Me.cboResStatus.Items.AddRange(New Object() {"Resident", "Non-Resident", "R-NOR"})
        Me.cboResStatus.Location = New System.Drawing.Point(439, 208)
        Me.cboResStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cboResStatus.Name = "cboResStatus"
        Me.cboResStatus.Size = New System.Drawing.Size(189, 26)
        Me.cboResStatus.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 213)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 20)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "PAN Status"
        '
        'txtDOB1
        '
        Me.txtDOB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDOB1.Location = New System.Drawing.Point(499, 37)
        Me.txtDOB1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDOB1.Mask = "00/00/0000"
        Me.txtDOB1.Name = "txtDOB1"
        Me.txtDOB1.Size = New System.Drawing.Size(131, 26)
        Me.txtDOB1.TabIndex = 29
        Me.txtDOB1.ValidatingType = GetType(Date)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(159, 405)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(445, 20)
        Me.Label35.TabIndex = 28
        Me.Label35.Text = "[Password Present in Master it means already Registered]"
        '
        'btnSubmit
        '
        Me.btnSubmit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSubmit.Location = New System.Drawing.Point(308, 453)
        Me.btnSubmit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(140, 31)
        Me.btnSubmit.TabIndex = 10
        Me.btnSubmit.Text = "&Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        Me.btnSubmit.Visible = False
        '
        'txtAns2
        '
        Me.txtAns2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAns2.Location = New System.Drawing.Point(268, 354)
        Me.txtAns2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAns2.Name = "txtAns2"
        Me.txtAns2.Size = New System.Drawing.Size(362, 26)
        Me.txtAns2.TabIndex = 23
        '
        'txtAns1
        '
        Me.txtAns1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAns1.Location = New System.Drawing.Point(268, 283)
        Me.txtAns1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAns1.Name = "txtAns1"
        Me.txtAns1.Size = New System.Drawing.Size(362, 26)
        Me.txtAns1.TabIndex = 22
        '
        'cboq2
        '
        Me.cboq2.FormattingEnabled = True
        Me.cboq2.Items.AddRange(New Object() {"Select ", "What is your pet name?", "What is your mothers maiden name?", "What is your first school name?", "What is your favorite time pass?", "Last 4 digits of your fathers mobile number", "Last 4 digits of your mothers mobile number", "Which is your favorite sports person", "What is the name of your favorite teacher", "What is the name of your favorite childhood friend?", "What is the first name of your oldest child?", "What is your oldest sibling's (brother or sister) first name?", "What school did you attend for sixth grade/class?", "In what city does your nearest sibling live?", "What is your oldest sibling's birthday month and year? (e.g., January 1900)", "In what city or town was your first job?"})
        Me.cboq2.Location = New System.Drawing.Point(268, 319)
        Me.cboq2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboq2.Name = "cboq2"
        Me.cboq2.Size = New System.Drawing.Size(361, 28)
        Me.cboq2.TabIndex = 21
        '
        'cboq1
        '
        Me.cboq1.FormattingEnabled = True
        Me.cboq1.Items.AddRange(New Object() {"Select ", "In what city or town was your first job?", "What is your pet name?", "What is your mothers maiden name?", "What is your first school name?", "What is your favorite time pass?", "Last 4 digits of your father's mobile number", "Last 4 digits of your mother's mobile number", "Which is your favorite sports person", "What is the name of your favorite teacher", "What is the name of your favorite childhood friend?", "What is the first name of your oldest child?", "What is your oldest sibling's (brother or sister) first name?", "What school did you attend for sixth grade/class?", "In what city does your nearest sibling live?", "What is your oldest sibling's birthday month and year? (e.g., January 1900)"})
        Me.cboq1.Location = New System.Drawing.Point(268, 247)
        Me.cboq1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboq1.Name = "cboq1"
        Me.cboq1.Size = New System.Drawing.Size(361, 28)
        Me.cboq1.TabIndex = 20
        '
        'txtPhone
        '
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhone.Location = New System.Drawing.Point(439, 174)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.MaxLength = 10
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(191, 26)
        Me.txtPhone.TabIndex = 19
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Location = New System.Drawing.Point(131, 174)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword.MaxLength = 30
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(195, 26)
        Me.txtPassword.TabIndex = 18
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Location = New System.Drawing.Point(131, 140)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(499, 26)
        Me.txtEmail.TabIndex = 17
        '
        'txtSname
        '
        Me.txtSname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSname.Location = New System.Drawing.Point(131, 107)
        Me.txtSname.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSname.MaxLength = 200
        Me.txtSname.Name = "txtSname"
        Me.txtSname.Size = New System.Drawing.Size(499, 26)
        Me.txtSname.TabIndex = 16
        '
        'txtMname
        '
        Me.txtMname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMname.Location = New System.Drawing.Point(467, 75)
        Me.txtMname.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMname.MaxLength = 150
        Me.txtMname.Name = "txtMname"
        Me.txtMname.Size = New System.Drawing.Size(163, 26)
        Me.txtMname.TabIndex = 15
        '
        'txtFname
        '
        Me.txtFname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFname.Location = New System.Drawing.Point(131, 75)
        Me.txtFname.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFname.MaxLength = 150
        Me.txtFname.Name = "txtFname"
        Me.txtFname.Size = New System.Drawing.Size(205, 26)
        Me.txtFname.TabIndex = 14
        '
        'txtUID
        '
        Me.txtUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUID.Location = New System.Drawing.Point(131, 37)
        Me.txtUID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUID.Name = "txtUID"
        Me.txtUID.Size = New System.Drawing.Size(169, 26)
        Me.txtUID.TabIndex = 12
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 354)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(199, 20)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "Secondary Your Answer *"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(11, 322)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(221, 20)
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "Secondary Secret question *"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(11, 283)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(178, 20)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "Primary Your Answer *"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(11, 251)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(204, 20)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "Primary Secret Question *"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(327, 176)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 20)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Mobile No *"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(11, 177)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(94, 20)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Password *"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(11, 140)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 20)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "Email *"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(11, 107)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(87, 20)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Surname *"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(344, 80)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 20)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Middle Name"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(11, 78)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(92, 20)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "First Name"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(367, 41)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 20)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = " DOB *"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 41)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 20)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "PAN *"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.btnAudit)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 732)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1336, 52)
        Me.Panel2.TabIndex = 43
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnClose.Location = New System.Drawing.Point(561, 6)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(140, 31)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnAudit
        '
        Me.btnAudit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAudit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAudit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAudit.Location = New System.Drawing.Point(707, 6)
        Me.btnAudit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAudit.Name = "btnAudit"
        Me.btnAudit.Size = New System.Drawing.Size(171, 31)
        Me.btnAudit.TabIndex = 42
        Me.btnAudit.Text = "Delete Temp File"
        Me.btnAudit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnAudit, "Delete temporary files in computer")
        Me.btnAudit.UseVisualStyleBackColor = True
        '
        'gpb4
        '
        Me.gpb4.Controls.Add(Me.txtMICR)
        Me.gpb4.Controls.Add(Me.LinkLabel36)
        Me.gpb4.Controls.Add(Me.LinkLabel35)
        Me.gpb4.Controls.Add(Me.LinkLabel34)
        Me.gpb4.Controls.Add(Me.LinkLabel33)
        Me.gpb4.Controls.Add(Me.Label12)
        Me.gpb4.Controls.Add(Me.LinkLabel26)
        Me.gpb4.Controls.Add(Me.LinkLabel27)
        Me.gpb4.Controls.Add(Me.LinkLabel28)
        Me.gpb4.Controls.Add(Me.LinkLabel29)
        Me.gpb4.Controls.Add(Me.LinkLabel30)
        Me.gpb4.Controls.Add(Me.lnkTaxCalculation)
        Me.gpb4.Controls.Add(Me.lnkDSCUtility)
        Me.gpb4.Controls.Add(Me.LinkLabel1)
        Me.gpb4.Controls.Add(Me.LinkLabel18)
        Me.gpb4.Controls.Add(Me.LinkLabel31)
        Me.gpb4.Controls.Add(Me.LinkLabel32)
        Me.gpb4.Controls.Add(Me.LinkLabel17)
        Me.gpb4.Controls.Add(Me.LinkLabel2)
        Me.gpb4.Controls.Add(Me.LinkLabel25)
        Me.gpb4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpb4.Location = New System.Drawing.Point(1058, 76)
        Me.gpb4.Margin = New System.Windows.Forms.Padding(4)
        Me.gpb4.Name = "gpb4"
        Me.gpb4.Padding = New System.Windows.Forms.Padding(4)
        Me.gpb4.Size = New System.Drawing.Size(133, 59)
        Me.gpb4.TabIndex = 5
        Me.gpb4.TabStop = False
        Me.gpb4.Text = "Other Links"
        '
        'txtMICR
        '
        Me.txtMICR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMICR.Location = New System.Drawing.Point(291, 293)
        Me.txtMICR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMICR.MaxLength = 9
        Me.txtMICR.Name = "txtMICR"
        Me.txtMICR.Size = New System.Drawing.Size(107, 26)
        Me.txtMICR.TabIndex = 21
        '
        'LinkLabel36
        '
        Me.LinkLabel36.AutoSize = True
        Me.LinkLabel36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel36.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel36.Location = New System.Drawing.Point(16, 543)
        Me.LinkLabel36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel36.Name = "LinkLabel36"
        Me.LinkLabel36.Size = New System.Drawing.Size(253, 18)
        Me.LinkLabel36.TabIndex = 20
        Me.LinkLabel36.TabStop = True
        Me.LinkLabel36.Text = "4.  Biometric Attendence System"
        '
        'LinkLabel35
        '
        Me.LinkLabel35.AutoSize = True
        Me.LinkLabel35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel35.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel35.Location = New System.Drawing.Point(16, 508)
        Me.LinkLabel35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel35.Name = "LinkLabel35"
        Me.LinkLabel35.Size = New System.Drawing.Size(210, 18)
        Me.LinkLabel35.TabIndex = 19
        Me.LinkLabel35.TabStop = True
        Me.LinkLabel35.Text = "3.  TaxPro Payroll Solution"
        '
        'LinkLabel34
        '
        Me.LinkLabel34.AutoSize = True
        Me.LinkLabel34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel34.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel34.Location = New System.Drawing.Point(16, 474)
        Me.LinkLabel34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel34.Name = "LinkLabel34"
        Me.LinkLabel34.Size = New System.Drawing.Size(235, 18)
        Me.LinkLabel34.TabIndex = 18
        Me.LinkLabel34.TabStop = True
        Me.LinkLabel34.Text = "2.  TaxPro  Product Download"
        '
        'LinkLabel33
        '
        Me.LinkLabel33.AutoSize = True
        Me.LinkLabel33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel33.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel33.Location = New System.Drawing.Point(16, 439)
        Me.LinkLabel33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel33.Name = "LinkLabel33"
        Me.LinkLabel33.Size = New System.Drawing.Size(222, 18)
        Me.LinkLabel33.TabIndex = 17
        Me.LinkLabel33.TabStop = True
        Me.LinkLabel33.Text = "1.  TaxPro  Product Updates"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(89, 414)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 17)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "TaxPro Related"
        '
        'LinkLabel26
        '
        Me.LinkLabel26.AutoSize = True
        Me.LinkLabel26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel26.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel26.Location = New System.Drawing.Point(16, 354)
        Me.LinkLabel26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel26.Name = "LinkLabel26"
        Me.LinkLabel26.Size = New System.Drawing.Size(157, 18)
        Me.LinkLabel26.TabIndex = 14
        Me.LinkLabel26.TabStop = True
        Me.LinkLabel26.Text = "TRACES / TDSCPC"
        '
        'LinkLabel27
        '
        Me.LinkLabel27.AutoSize = True
        Me.LinkLabel27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel27.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel27.Location = New System.Drawing.Point(16, 324)
        Me.LinkLabel27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel27.Name = "LinkLabel27"
        Me.LinkLabel27.Size = New System.Drawing.Size(161, 18)
        Me.LinkLabel27.TabIndex = 13
        Me.LinkLabel27.TabStop = True
        Me.LinkLabel27.Text = "Search Online MICR"
        '
        'LinkLabel28
        '
        Me.LinkLabel28.AutoSize = True
        Me.LinkLabel28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel28.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel28.Location = New System.Drawing.Point(469, 395)
        Me.LinkLabel28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel28.Name = "LinkLabel28"
        Me.LinkLabel28.Size = New System.Drawing.Size(44, 18)
        Me.LinkLabel28.TabIndex = 12
        Me.LinkLabel28.TabStop = True
        Me.LinkLabel28.Text = "MCA"
        '
        'LinkLabel29
        '
        Me.LinkLabel29.AutoSize = True
        Me.LinkLabel29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel29.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel29.Location = New System.Drawing.Point(469, 369)
        Me.LinkLabel29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel29.Name = "LinkLabel29"
        Me.LinkLabel29.Size = New System.Drawing.Size(52, 18)
        Me.LinkLabel29.TabIndex = 11
        Me.LinkLabel29.TabStop = True
        Me.LinkLabel29.Text = "NSDL"
        '
        'LinkLabel30
        '
        Me.LinkLabel30.AutoSize = True
        Me.LinkLabel30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel30.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel30.Location = New System.Drawing.Point(469, 342)
        Me.LinkLabel30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel30.Name = "LinkLabel30"
        Me.LinkLabel30.Size = New System.Drawing.Size(42, 18)
        Me.LinkLabel30.TabIndex = 10
        Me.LinkLabel30.TabStop = True
        Me.LinkLabel30.Text = "GST"
        '
        'lnkTaxCalculation
        '
        Me.lnkTaxCalculation.AutoSize = True
        Me.lnkTaxCalculation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTaxCalculation.Location = New System.Drawing.Point(17, 36)
        Me.lnkTaxCalculation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkTaxCalculation.Name = "lnkTaxCalculation"
        Me.lnkTaxCalculation.Size = New System.Drawing.Size(257, 18)
        Me.lnkTaxCalculation.TabIndex = 64
        Me.lnkTaxCalculation.TabStop = True
        Me.lnkTaxCalculation.Text = "Tax Calculation from DIT website"
        '
        'lnkDSCUtility
        '
        Me.lnkDSCUtility.AutoSize = True
        Me.lnkDSCUtility.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDSCUtility.Location = New System.Drawing.Point(16, 149)
        Me.lnkDSCUtility.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkDSCUtility.Name = "lnkDSCUtility"
        Me.lnkDSCUtility.Size = New System.Drawing.Size(191, 18)
        Me.lnkDSCUtility.TabIndex = 62
        Me.lnkDSCUtility.TabStop = True
        Me.lnkDSCUtility.Text = "DSC Management Utility"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(17, 64)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(350, 18)
        Me.LinkLabel1.TabIndex = 55
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Tax and Interest Calculation from DIT website"
        '
        'LinkLabel18
        '
        Me.LinkLabel18.AutoSize = True
        Me.LinkLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel18.Location = New System.Drawing.Point(17, 121)
        Me.LinkLabel18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel18.Name = "LinkLabel18"
        Me.LinkLabel18.Size = New System.Drawing.Size(528, 18)
        Me.LinkLabel18.TabIndex = 30
        Me.LinkLabel18.TabStop = True
        Me.LinkLabel18.Text = "How to Register a Legal Heir to do e-Filing on behalf of the deceased"
        '
        'LinkLabel31
        '
        Me.LinkLabel31.AutoSize = True
        Me.LinkLabel31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel31.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel31.Location = New System.Drawing.Point(469, 315)
        Me.LinkLabel31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel31.Name = "LinkLabel31"
        Me.LinkLabel31.Size = New System.Drawing.Size(159, 18)
        Me.LinkLabel31.TabIndex = 9
        Me.LinkLabel31.TabStop = True
        Me.LinkLabel31.Text = "Income Tax e-Filling"
        '
        'LinkLabel32
        '
        Me.LinkLabel32.AutoSize = True
        Me.LinkLabel32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel32.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel32.Location = New System.Drawing.Point(469, 290)
        Me.LinkLabel32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel32.Name = "LinkLabel32"
        Me.LinkLabel32.Size = New System.Drawing.Size(135, 18)
        Me.LinkLabel32.TabIndex = 8
        Me.LinkLabel32.TabStop = True
        Me.LinkLabel32.Text = "Income Tax India"
        '
        'LinkLabel17
        '
        Me.LinkLabel17.AutoSize = True
        Me.LinkLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel17.Location = New System.Drawing.Point(16, 92)
        Me.LinkLabel17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel17.Name = "LinkLabel17"
        Me.LinkLabel17.Size = New System.Drawing.Size(322, 18)
        Me.LinkLabel17.TabIndex = 29
        Me.LinkLabel17.TabStop = True
        Me.LinkLabel17.Text = "Download Blank Income Tax Return Form"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(17, 177)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(400, 18)
        Me.LinkLabel2.TabIndex = 61
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Step by Step Guide for Return Mismatch Verification"
        '
        'LinkLabel25
        '
        Me.LinkLabel25.AutoSize = True
        Me.LinkLabel25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel25.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel25.Location = New System.Drawing.Point(16, 293)
        Me.LinkLabel25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel25.Name = "LinkLabel25"
        Me.LinkLabel25.Size = New System.Drawing.Size(235, 18)
        Me.LinkLabel25.TabIndex = 6
        Me.LinkLabel25.TabStop = True
        Me.LinkLabel25.Text = "Bank Details from MICR Code"
        '
        'grbCALogin
        '
        Me.grbCALogin.Controls.Add(Me.LinkLabel9)
        Me.grbCALogin.Controls.Add(Me.LinkLabel8)
        Me.grbCALogin.Controls.Add(Me.LinkLabel7)
        Me.grbCALogin.Controls.Add(Me.LinkLabel6)
        Me.grbCALogin.Controls.Add(Me.LinkLabel5)
        Me.grbCALogin.Controls.Add(Me.LinkLabel4)
        Me.grbCALogin.Controls.Add(Me.LinkLabel3)
        Me.grbCALogin.Controls.Add(Me.btnCALogin)
        Me.grbCALogin.Controls.Add(Me.txtCADOI)
        Me.grbCALogin.Controls.Add(Me.txtCApwd)
        Me.grbCALogin.Controls.Add(Me.txtCAUserID)
        Me.grbCALogin.Controls.Add(Me.cboAuditorName)
        Me.grbCALogin.Controls.Add(Me.Label10)
        Me.grbCALogin.Controls.Add(Me.Label33)
        Me.grbCALogin.Controls.Add(Me.Label34)
        Me.grbCALogin.Controls.Add(Me.Label37)
        Me.grbCALogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCALogin.Location = New System.Drawing.Point(1203, 76)
        Me.grbCALogin.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCALogin.Name = "grbCALogin"
        Me.grbCALogin.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCALogin.Size = New System.Drawing.Size(113, 24)
        Me.grbCALogin.TabIndex = 13
        Me.grbCALogin.TabStop = False
        Me.grbCALogin.Text = "CA Login"
        '
        'LinkLabel9
        '
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel9.Location = New System.Drawing.Point(73, 527)
        Me.LinkLabel9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(159, 18)
        Me.LinkLabel9.TabIndex = 82
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "Assessee Login (IE)"
        Me.LinkLabel9.Visible = False
        '
        'LinkLabel8
        '
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel8.Location = New System.Drawing.Point(73, 478)
        Me.LinkLabel8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(229, 18)
        Me.LinkLabel8.TabIndex = 81
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Ack Details (Assessee Login)"
        Me.LinkLabel8.Visible = False
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel7.Location = New System.Drawing.Point(73, 281)
        Me.LinkLabel7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(199, 18)
        Me.LinkLabel7.TabIndex = 80
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Add CA (Assessee Login)"
        Me.LinkLabel7.Visible = False
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.Location = New System.Drawing.Point(73, 330)
        Me.LinkLabel6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(191, 18)
        Me.LinkLabel6.TabIndex = 79
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Upload Form (CA Login)"
        Me.LinkLabel6.Visible = False
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.Location = New System.Drawing.Point(73, 379)
        Me.LinkLabel5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(250, 18)
        Me.LinkLabel5.TabIndex = 78
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Approve Form (Assessee Login)"
        Me.LinkLabel5.Visible = False
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(73, 428)
        Me.LinkLabel4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(191, 18)
        Me.LinkLabel4.TabIndex = 77
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Upload Form (CA Login)"
        Me.LinkLabel4.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(73, 242)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(0, 18)
        Me.LinkLabel3.TabIndex = 76
        '
        'btnCALogin
        '
        Me.btnCALogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCALogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCALogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCALogin.Location = New System.Drawing.Point(356, 161)
        Me.btnCALogin.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCALogin.Name = "btnCALogin"
        Me.btnCALogin.Size = New System.Drawing.Size(140, 31)
        Me.btnCALogin.TabIndex = 19
        Me.btnCALogin.Text = "&Login"
        Me.btnCALogin.UseVisualStyleBackColor = True
        '
        'txtCADOI
        '
        Me.txtCADOI.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCADOI.Location = New System.Drawing.Point(285, 129)
        Me.txtCADOI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCADOI.Name = "txtCADOI"
        Me.txtCADOI.Size = New System.Drawing.Size(295, 23)
        Me.txtCADOI.TabIndex = 18
        '
        'txtCApwd
        '
        Me.txtCApwd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCApwd.Location = New System.Drawing.Point(285, 100)
        Me.txtCApwd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCApwd.Name = "txtCApwd"
        Me.txtCApwd.Size = New System.Drawing.Size(295, 23)
        Me.txtCApwd.TabIndex = 17
        '
        'txtCAUserID
        '
        Me.txtCAUserID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAUserID.Location = New System.Drawing.Point(285, 70)
        Me.txtCAUserID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCAUserID.Name = "txtCAUserID"
        Me.txtCAUserID.Size = New System.Drawing.Size(295, 23)
        Me.txtCAUserID.TabIndex = 16
        '
        'cboAuditorName
        '
        Me.cboAuditorName.DropDownWidth = 500
        Me.cboAuditorName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAuditorName.FormattingEnabled = True
        Me.cboAuditorName.Location = New System.Drawing.Point(285, 38)
        Me.cboAuditorName.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAuditorName.Name = "cboAuditorName"
        Me.cboAuditorName.Size = New System.Drawing.Size(295, 24)
        Me.cboAuditorName.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(25, 128)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 19)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Auditor DOB/DOI"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(25, 100)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(139, 19)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "e-Filing Password"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(25, 70)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(124, 19)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "e-Filing User ID"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(25, 41)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(157, 19)
        Me.Label37.TabIndex = 11
        Me.Label37.Text = "Select Auditor Name"
        '
        'gpbOptions
        '
        Me.gpbOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbOptions.Controls.Add(Me.rdoCALogin)
        Me.gpbOptions.Controls.Add(Me.rdb4)
        Me.gpbOptions.Controls.Add(Me.rdb3)
        Me.gpbOptions.Controls.Add(Me.rdb2)
        Me.gpbOptions.Controls.Add(Me.rdb1)
        Me.gpbOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbOptions.Location = New System.Drawing.Point(392, 4)
        Me.gpbOptions.Margin = New System.Windows.Forms.Padding(4)
        Me.gpbOptions.Name = "gpbOptions"
        Me.gpbOptions.Padding = New System.Windows.Forms.Padding(4)
        Me.gpbOptions.Size = New System.Drawing.Size(840, 47)
        Me.gpbOptions.TabIndex = 1
        Me.gpbOptions.TabStop = False
        Me.gpbOptions.Text = "Select Option"
        '
        'rdoCALogin
        '
        Me.rdoCALogin.AutoSize = True
        Me.rdoCALogin.Location = New System.Drawing.Point(831, 15)
        Me.rdoCALogin.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoCALogin.Name = "rdoCALogin"
        Me.rdoCALogin.Size = New System.Drawing.Size(99, 24)
        Me.rdoCALogin.TabIndex = 6
        Me.rdoCALogin.TabStop = True
        Me.rdoCALogin.Text = "CA &Login"
        Me.rdoCALogin.UseVisualStyleBackColor = True
        '
        'rdb4
        '
        Me.rdb4.AutoSize = True
        Me.rdb4.Location = New System.Drawing.Point(679, 15)
        Me.rdb4.Margin = New System.Windows.Forms.Padding(4)
        Me.rdb4.Name = "rdb4"
        Me.rdb4.Size = New System.Drawing.Size(117, 24)
        Me.rdb4.TabIndex = 3
        Me.rdb4.TabStop = True
        Me.rdb4.Text = "&Other Links"
        Me.rdb4.UseVisualStyleBackColor = True
        '
        'rdb3
        '
        Me.rdb3.AutoSize = True
        Me.rdb3.Location = New System.Drawing.Point(477, 15)
        Me.rdb3.Margin = New System.Windows.Forms.Padding(4)
        Me.rdb3.Name = "rdb3"
        Me.rdb3.Size = New System.Drawing.Size(159, 24)
        Me.rdb3.TabIndex = 2
        Me.rdb3.TabStop = True
        Me.rdb3.Text = "PAN &Registration"
        Me.rdb3.UseVisualStyleBackColor = True
        '
        'rdb2
        '
        Me.rdb2.AutoSize = True
        Me.rdb2.Location = New System.Drawing.Point(279, 15)
        Me.rdb2.Margin = New System.Windows.Forms.Padding(4)
        Me.rdb2.Name = "rdb2"
        Me.rdb2.Size = New System.Drawing.Size(154, 24)
        Me.rdb2.TabIndex = 1
        Me.rdb2.TabStop = True
        Me.rdb2.Text = "Income Tax &Slab"
        Me.rdb2.UseVisualStyleBackColor = True
        '
        'rdb1
        '
        Me.rdb1.AutoSize = True
        Me.rdb1.Checked = True
        Me.rdb1.Location = New System.Drawing.Point(129, 15)
        Me.rdb1.Margin = New System.Windows.Forms.Padding(4)
        Me.rdb1.Name = "rdb1"
        Me.rdb1.Size = New System.Drawing.Size(111, 24)
        Me.rdb1.TabIndex = 0
        Me.rdb1.TabStop = True
        Me.rdb1.Text = "&Main Links"
        Me.rdb1.UseVisualStyleBackColor = True
        '
        'gpbAsseIndex
        '
        Me.gpbAsseIndex.Controls.Add(Me.lblChromeDriver)
        Me.gpbAsseIndex.Controls.Add(Me.chkEdge)
        Me.gpbAsseIndex.Controls.Add(Me.chkMozila)
        Me.gpbAsseIndex.Controls.Add(Me.chkIE)
        Me.gpbAsseIndex.Controls.Add(Me.PicPanSearch)
        Me.gpbAsseIndex.Controls.Add(Me.txtSearch)
        Me.gpbAsseIndex.Controls.Add(Me.Label36)
        Me.gpbAsseIndex.Controls.Add(Me.lstAssessee)
        Me.gpbAsseIndex.Controls.Add(Me.cboAssCategory)
        Me.gpbAsseIndex.Controls.Add(Me.chkChrome)
        Me.gpbAsseIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbAsseIndex.Location = New System.Drawing.Point(8, 4)
        Me.gpbAsseIndex.Margin = New System.Windows.Forms.Padding(4)
        Me.gpbAsseIndex.Name = "gpbAsseIndex"
        Me.gpbAsseIndex.Padding = New System.Windows.Forms.Padding(4)
        Me.gpbAsseIndex.Size = New System.Drawing.Size(376, 728)
        Me.gpbAsseIndex.TabIndex = 0
        Me.gpbAsseIndex.TabStop = False
        Me.gpbAsseIndex.Text = "Assessee Index"
        '
        'lblChromeDriver
        '
        Me.lblChromeDriver.AutoSize = True
        Me.lblChromeDriver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChromeDriver.LinkColor = System.Drawing.Color.Blue
        Me.lblChromeDriver.Location = New System.Drawing.Point(150, 614)
        Me.lblChromeDriver.Name = "lblChromeDriver"
        Me.lblChromeDriver.Size = New System.Drawing.Size(176, 18)
        Me.lblChromeDriver.TabIndex = 112
        Me.lblChromeDriver.TabStop = True
        Me.lblChromeDriver.Text = "Update Chrome Driver"
        Me.ToolTip1.SetToolTip(Me.lblChromeDriver, "Click here to Update Chrome Driver.")
        '
        'chkEdge
        '
        Me.chkEdge.AutoSize = True
        Me.chkEdge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEdge.Location = New System.Drawing.Point(12, 696)
        Me.chkEdge.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEdge.Name = "chkEdge"
        Me.chkEdge.Size = New System.Drawing.Size(67, 21)
        Me.chkEdge.TabIndex = 66
        Me.chkEdge.Text = "Edge"
        Me.ToolTip1.SetToolTip(Me.chkEdge, "Tick, Internet Explorer version 11 or above")
        Me.chkEdge.UseVisualStyleBackColor = True
        '
        'chkMozila
        '
        Me.chkMozila.AutoSize = True
        Me.chkMozila.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMozila.Location = New System.Drawing.Point(12, 639)
        Me.chkMozila.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMozila.Name = "chkMozila"
        Me.chkMozila.Size = New System.Drawing.Size(134, 21)
        Me.chkMozila.TabIndex = 65
        Me.chkMozila.Text = "Mozilla Firefox"
        Me.chkMozila.UseVisualStyleBackColor = True
        '
        'chkIE
        '
        Me.chkIE.AutoSize = True
        Me.chkIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIE.Location = New System.Drawing.Point(12, 667)
        Me.chkIE.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIE.Name = "chkIE"
        Me.chkIE.Size = New System.Drawing.Size(151, 21)
        Me.chkIE.TabIndex = 63
        Me.chkIE.Text = "Internet Explorer"
        Me.ToolTip1.SetToolTip(Me.chkIE, "Tick, Internet Explorer version 11 or above")
        Me.chkIE.UseVisualStyleBackColor = True
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Image = My.Resources.Resources.Search
        Me.PicPanSearch.Location = New System.Drawing.Point(5, 575)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(43, 26)
        Me.PicPanSearch.TabIndex = 39
        Me.PicPanSearch.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPanSearch, "Click here to search Assessee")
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(48, 575)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(318, 26)
        Me.txtSearch.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtSearch, "Assessee Name to Search")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 22)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(55, 20)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Group"
        '
        'lstAssessee
        '
        Me.lstAssessee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstAssessee.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Assessee, Me.ColumnHeader1})
        Me.lstAssessee.FullRowSelect = True
        Me.lstAssessee.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstAssessee.HideSelection = False
        Me.lstAssessee.Location = New System.Drawing.Point(0, 55)
        Me.lstAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.lstAssessee.MultiSelect = False
        Me.lstAssessee.Name = "lstAssessee"
        Me.lstAssessee.Size = New System.Drawing.Size(366, 514)
        Me.lstAssessee.TabIndex = 1
        Me.lstAssessee.UseCompatibleStateImageBehavior = False
        Me.lstAssessee.View = System.Windows.Forms.View.Details
        '
        'Assessee
        '
        Me.Assessee.Text = "Assessee"
        Me.Assessee.Width = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Assessee Name"
        Me.ColumnHeader1.Width = 300
        '
        'cboAssCategory
        '
        Me.cboAssCategory.FormattingEnabled = True
        Me.cboAssCategory.Location = New System.Drawing.Point(100, 18)
        Me.cboAssCategory.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAssCategory.Name = "cboAssCategory"
        Me.cboAssCategory.Size = New System.Drawing.Size(267, 28)
        Me.cboAssCategory.TabIndex = 0
        '
        'chkChrome
        '
        Me.chkChrome.AutoSize = True
        Me.chkChrome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChrome.Location = New System.Drawing.Point(12, 611)
        Me.chkChrome.Margin = New System.Windows.Forms.Padding(4)
        Me.chkChrome.Name = "chkChrome"
        Me.chkChrome.Size = New System.Drawing.Size(85, 21)
        Me.chkChrome.TabIndex = 60
        Me.chkChrome.Text = "Chrome"
        Me.chkChrome.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.IsBalloon = True
        '
        'frmQuickLinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1357, 750)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmQuickLinks"
        Me.Text = "TaxPro IT Quick Links"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.gpb2.ResumeLayout(False)
        Me.gpb2.PerformLayout()
        CType(Me.sprForOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForOther_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForSeniorCitizen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForSeniorCitizen_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForWomen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForWomen_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForFirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForFirm_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpb1.ResumeLayout(False)
        Me.gpb1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpb3.ResumeLayout(False)
        Me.gpb3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.gpb4.ResumeLayout(False)
        Me.gpb4.PerformLayout()
        Me.grbCALogin.ResumeLayout(False)
        Me.grbCALogin.PerformLayout()
        Me.gpbOptions.ResumeLayout(False)
        Me.gpbOptions.PerformLayout()
        Me.gpbAsseIndex.ResumeLayout(False)
        Me.gpbAsseIndex.PerformLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
