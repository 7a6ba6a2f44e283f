Partial Class frm29C
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.txtmembership = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtReasons = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPoint4 = New System.Windows.Forms.TextBox()
        Me.txtPoint3 = New System.Windows.Forms.TextBox()
        Me.cboTitle = New System.Windows.Forms.ComboBox()
        Me.txtPoint2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable115jb = New System.Windows.Forms.TextBox()
        Me.cboEngBusiness2 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.cboEngBusiness1 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPoint1 = New System.Windows.Forms.TextBox()
        Me.cboProfitBookingYear = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnViolet = New System.Windows.Forms.Button()
        Me.btnGreen = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnCheckWithValidator = New System.Windows.Forms.Button()
        Me.btnFillMaster = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnImportJson = New System.Windows.Forms.Button()
        Me.btnGenerateJson = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cboAssAreaLocality = New System.Windows.Forms.ComboBox()
        Me.cboAssRoadStreet = New System.Windows.Forms.ComboBox()
        Me.Datecurrent = New System.Windows.Forms.MaskedTextBox()
        Me.dateOfAudit = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUdin3CB = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.cboCACountry = New System.Windows.Forms.ComboBox()
        Me.txtCAPin = New System.Windows.Forms.TextBox()
        Me.cboCAState = New System.Windows.Forms.ComboBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.txtAssPIN = New System.Windows.Forms.TextBox()
        Me.cboAssCountry = New System.Windows.Forms.ComboBox()
        Me.cboAssState = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.txtCATown = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtCAArea = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtCARoad = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtCAFlat = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtCAPremises = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtAssPremises = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtAssFlat = New System.Windows.Forms.TextBox()
        Me.txtConcernName = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtFirmRegNo = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CboCAName = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlmain = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cboTaxrate = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDeducUs35ad = New System.Windows.Forms.TextBox()
        Me.txtMinAltrnteTax = New System.Windows.Forms.TextBox()
        Me.txtAdjustedTotalInc = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.sprPartAClause12 = New FarPoint.Win.Spread.FpSpread()
        Me.mnuSpread = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprPartAClause12_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotAmountClause = New System.Windows.Forms.TextBox()
        Me.txtDeducUs10aa = New System.Windows.Forms.TextBox()
        Me.txtIncomeTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTotalIncOfAssessee = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.sprValidate = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidate_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtAssTown = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlmain.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.sprPartAClause12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuSpread.SuspendLayout()
        CType(Me.sprPartAClause12_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.sprValidate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprValidate_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPlace
        '
        Me.txtPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlace.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlace.Location = New System.Drawing.Point(740, 619)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(208, 23)
        Me.txtPlace.TabIndex = 47
        '
        'txtmembership
        '
        Me.txtmembership.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmembership.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtmembership.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmembership.Location = New System.Drawing.Point(740, 567)
        Me.txtmembership.MaxLength = 10
        Me.txtmembership.Name = "txtmembership"
        Me.txtmembership.Size = New System.Drawing.Size(208, 23)
        Me.txtmembership.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.txtmembership, "ARCA after that 6 digit No.")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(573, 570)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(154, 17)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "Membership Number *"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(31, 565)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(184, 19)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Name of the Signatory *"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(573, 622)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 17)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Place *"
        '
        'txtReasons
        '
        Me.txtReasons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReasons.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReasons.Location = New System.Drawing.Point(37, 496)
        Me.txtReasons.MaxLength = 1000
        Me.txtReasons.Multiline = True
        Me.txtReasons.Name = "txtReasons"
        Me.txtReasons.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReasons.Size = New System.Drawing.Size(837, 60)
        Me.txtReasons.TabIndex = 36
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(39, 470)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(887, 17)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = " where any of the matter stated in this report is answered in the negative or with" &
    " a qualification, the report shall state the reason therefore"
        '
        'txtPoint4
        '
        Me.txtPoint4.BackColor = System.Drawing.Color.White
        Me.txtPoint4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint4.Location = New System.Drawing.Point(800, 395)
        Me.txtPoint4.Name = "txtPoint4"
        Me.txtPoint4.ReadOnly = True
        Me.txtPoint4.Size = New System.Drawing.Size(67, 23)
        Me.txtPoint4.TabIndex = 31
        '
        'txtPoint3
        '
        Me.txtPoint3.BackColor = System.Drawing.Color.White
        Me.txtPoint3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint3.Location = New System.Drawing.Point(335, 392)
        Me.txtPoint3.Name = "txtPoint3"
        Me.txtPoint3.ReadOnly = True
        Me.txtPoint3.Size = New System.Drawing.Size(66, 23)
        Me.txtPoint3.TabIndex = 30
        '
        'cboTitle
        '
        Me.cboTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTitle.FormattingEnabled = True
        Me.cboTitle.Items.AddRange(New Object() {"Select", "I", "We"})
        Me.cboTitle.Location = New System.Drawing.Point(42, 81)
        Me.cboTitle.Name = "cboTitle"
        Me.cboTitle.Size = New System.Drawing.Size(54, 25)
        Me.cboTitle.TabIndex = 6
        '
        'txtPoint2
        '
        Me.txtPoint2.BackColor = System.Drawing.Color.White
        Me.txtPoint2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint2.Location = New System.Drawing.Point(78, 391)
        Me.txtPoint2.Name = "txtPoint2"
        Me.txtPoint2.ReadOnly = True
        Me.txtPoint2.Size = New System.Drawing.Size(49, 23)
        Me.txtPoint2.TabIndex = 29
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(34, 431)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(388, 17)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "the particulars  given in the Annexure A are true and correct"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(407, 396)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(354, 17)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "* knowledge and according to the explanation given to"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(147, 395)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(164, 17)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "* opinion and the best of"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(102, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(302, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "*   have examined the accounts and record of"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(13, 392)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 17)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "3.    In "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "1. "
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPAN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPAN.Location = New System.Drawing.Point(837, 81)
        Me.txtPAN.MaxLength = 10
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(153, 23)
        Me.txtPAN.TabIndex = 9
        '
        'txtTaxPayable115jb
        '
        Me.txtTaxPayable115jb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayable115jb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayable115jb.Location = New System.Drawing.Point(910, 320)
        Me.txtTaxPayable115jb.MaxLength = 14
        Me.txtTaxPayable115jb.Name = "txtTaxPayable115jb"
        Me.txtTaxPayable115jb.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTaxPayable115jb.Size = New System.Drawing.Size(177, 23)
        Me.txtTaxPayable115jb.TabIndex = 23
        '
        'cboEngBusiness2
        '
        Me.cboEngBusiness2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEngBusiness2.DropDownWidth = 450
        Me.cboEngBusiness2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEngBusiness2.FormattingEnabled = True
        Me.cboEngBusiness2.Location = New System.Drawing.Point(444, 220)
        Me.cboEngBusiness2.Name = "cboEngBusiness2"
        Me.cboEngBusiness2.Size = New System.Drawing.Size(297, 24)
        Me.cboEngBusiness2.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(836, 326)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 17)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "is (Rs)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(35, 222)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 17)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "* engaged in Business of"
        '
        'txtAY
        '
        Me.txtAY.BackColor = System.Drawing.Color.White
        Me.txtAY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAY.Location = New System.Drawing.Point(691, 320)
        Me.txtAY.Name = "txtAY"
        Me.txtAY.Size = New System.Drawing.Size(80, 23)
        Me.txtAY.TabIndex = 21
        '
        'cboEngBusiness1
        '
        Me.cboEngBusiness1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEngBusiness1.DropDownWidth = 300
        Me.cboEngBusiness1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEngBusiness1.FormattingEnabled = True
        Me.cboEngBusiness1.Items.AddRange(New Object() {"Select", "AA-Agriculture, Animal husbandry and Forestry", "FF-Fish Farming", "MQ-Mining and Quarrying", "MF-Manufacturing", "EG-Electrity, Gas and Water", "CO-Construction", "RE-Real Estate and Renting Services", "RM-Renting of Machinery", "WR-Wholesale and Retail Trade", "HR-Hotels, Restaurants and Hospitality Services", "TL-Transport and Logistics Services", "PT-Post and Telecommunication Services", "FS-Financial Intermediation Services", "CR-Computer and Related Services", "RD-Research and Development", "PR-Professions", "ES-Education Services", "HS-Health care Services", "SC-Social and Community work", "CS-Culture and Sport", "OS-Other Services", "ET-Extra Territorial Organisations and Bodies"})
        Me.cboEngBusiness1.Location = New System.Drawing.Point(234, 220)
        Me.cboEngBusiness1.Name = "cboEngBusiness1"
        Me.cboEngBusiness1.Size = New System.Drawing.Size(206, 24)
        Me.cboEngBusiness1.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(23, 326)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(605, 17)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "The tax payable under section 115JC of the Income-tax Act in respect of the Asses" &
    "ment Year"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(39, 254)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(878, 17)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "(Nature of Business) in order to arrive at the adjusted total income and the alte" &
    "rnate minimum tax for the year ended on the 31st March,"
        '
        'txtPoint1
        '
        Me.txtPoint1.BackColor = System.Drawing.Color.White
        Me.txtPoint1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint1.Enabled = False
        Me.txtPoint1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint1.Location = New System.Drawing.Point(42, 285)
        Me.txtPoint1.Name = "txtPoint1"
        Me.txtPoint1.ReadOnly = True
        Me.txtPoint1.Size = New System.Drawing.Size(53, 23)
        Me.txtPoint1.TabIndex = 18
        '
        'cboProfitBookingYear
        '
        Me.cboProfitBookingYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProfitBookingYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProfitBookingYear.FormattingEnabled = True
        Me.cboProfitBookingYear.Location = New System.Drawing.Point(933, 247)
        Me.cboProfitBookingYear.Name = "cboProfitBookingYear"
        Me.cboProfitBookingYear.Size = New System.Drawing.Size(96, 24)
        Me.cboProfitBookingYear.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 287)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 17)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "2(a)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(95, 289)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1005, 17)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "* Certify that the adjusted total income and alternate minimum tax has computed i" &
    "n accordance with the provisions of Chapter XII-BA of the Income-tax Act."
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(377, 12)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(116, 19)
        Me.Label34.TabIndex = 10
        Me.Label34.Text = "ANNEXURE A"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(143, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(878, 18)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Details relating to the computation of Adjusted Total Income and Alternate Minimu" &
    "n Tax for the purposes of section 115JC of"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(190, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(757, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Report under section 115JC of the Income tax Act, 1961 for computing Adjusted Tot" &
    "al Income and Alternate "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnViolet)
        Me.Panel1.Controls.Add(Me.btnGreen)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.btnCheckWithValidator)
        Me.Panel1.Controls.Add(Me.btnFillMaster)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnImportJson)
        Me.Panel1.Controls.Add(Me.btnGenerateJson)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1191, 53)
        Me.Panel1.TabIndex = 50
        '
        'btnViolet
        '
        Me.btnViolet.BackgroundImage = Global.DorraRex.My.Resources.Resources.VioletBackGround
        Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViolet.Location = New System.Drawing.Point(898, 22)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.Size = New System.Drawing.Size(26, 23)
        Me.btnViolet.TabIndex = 286
        Me.btnViolet.Text = "Button2"
        Me.btnViolet.UseVisualStyleBackColor = True
        Me.btnViolet.Visible = False
        '
        'btnGreen
        '
        Me.btnGreen.BackgroundImage = Global.DorraRex.My.Resources.Resources.BackGround12
        Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGreen.Location = New System.Drawing.Point(871, 24)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.Size = New System.Drawing.Size(23, 23)
        Me.btnGreen.TabIndex = 285
        Me.btnGreen.Text = "Button1"
        Me.btnGreen.UseVisualStyleBackColor = True
        Me.btnGreen.Visible = False
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.Color.Gainsboro
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.ForeColor = System.Drawing.Color.Navy
        Me.btnPreview.Location = New System.Drawing.Point(586, 1)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(124, 23)
        Me.btnPreview.TabIndex = 199
        Me.btnPreview.Text = "&Preview"
        Me.ToolTip1.SetToolTip(Me.btnPreview, "Click here to Preview")
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Blue
        Me.lblName.Location = New System.Drawing.Point(3, 25)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(325, 19)
        Me.lblName.TabIndex = 198
        Me.lblName.Text = "Chartered Information System"
        '
        'btnCheckWithValidator
        '
        Me.btnCheckWithValidator.BackColor = System.Drawing.Color.Gainsboro
        Me.btnCheckWithValidator.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCheckWithValidator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckWithValidator.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckWithValidator.ForeColor = System.Drawing.Color.Navy
        Me.btnCheckWithValidator.Location = New System.Drawing.Point(586, 25)
        Me.btnCheckWithValidator.Name = "btnCheckWithValidator"
        Me.btnCheckWithValidator.Size = New System.Drawing.Size(130, 23)
        Me.btnCheckWithValidator.TabIndex = 102
        Me.btnCheckWithValidator.Text = "Check with &Validator"
        Me.ToolTip1.SetToolTip(Me.btnCheckWithValidator, "Click here to Check With Validator")
        Me.btnCheckWithValidator.UseVisualStyleBackColor = False
        '
        'btnFillMaster
        '
        Me.btnFillMaster.BackColor = System.Drawing.Color.Gainsboro
        Me.btnFillMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFillMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFillMaster.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFillMaster.ForeColor = System.Drawing.Color.Navy
        Me.btnFillMaster.Location = New System.Drawing.Point(335, 25)
        Me.btnFillMaster.Name = "btnFillMaster"
        Me.btnFillMaster.Size = New System.Drawing.Size(124, 23)
        Me.btnFillMaster.TabIndex = 101
        Me.btnFillMaster.Text = "Fill &Master Data"
        Me.ToolTip1.SetToolTip(Me.btnFillMaster, "Click here to Fill Master Data")
        Me.btnFillMaster.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(3, 4)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(84, 21)
        Me.Label39.TabIndex = 100
        Me.Label39.Text = "Form No. 29C"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Gainsboro
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Navy
        Me.btnClose.Location = New System.Drawing.Point(717, 25)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(103, 23)
        Me.btnClose.TabIndex = 93
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnImportJson
        '
        Me.btnImportJson.BackColor = System.Drawing.Color.Gainsboro
        Me.btnImportJson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportJson.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportJson.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportJson.ForeColor = System.Drawing.Color.Navy
        Me.btnImportJson.Location = New System.Drawing.Point(461, 25)
        Me.btnImportJson.Name = "btnImportJson"
        Me.btnImportJson.Size = New System.Drawing.Size(124, 23)
        Me.btnImportJson.TabIndex = 92
        Me.btnImportJson.Text = "&Import From Json"
        Me.ToolTip1.SetToolTip(Me.btnImportJson, "Click here to Import XML")
        Me.btnImportJson.UseVisualStyleBackColor = False
        '
        'btnGenerateJson
        '
        Me.btnGenerateJson.BackColor = System.Drawing.Color.Gainsboro
        Me.btnGenerateJson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGenerateJson.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateJson.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerateJson.ForeColor = System.Drawing.Color.Navy
        Me.btnGenerateJson.Location = New System.Drawing.Point(461, 1)
        Me.btnGenerateJson.Name = "btnGenerateJson"
        Me.btnGenerateJson.Size = New System.Drawing.Size(124, 23)
        Me.btnGenerateJson.TabIndex = 90
        Me.btnGenerateJson.Text = "&Generate Json"
        Me.ToolTip1.SetToolTip(Me.btnGenerateJson, "Click here to Generate XML")
        Me.btnGenerateJson.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Navy
        Me.btnSave.Location = New System.Drawing.Point(335, 1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(125, 23)
        Me.btnSave.TabIndex = 91
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(34, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 17)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Flat / door / block no *"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(778, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 17)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "PAN"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.txtAssTown)
        Me.Panel2.Controls.Add(Me.cboAssAreaLocality)
        Me.Panel2.Controls.Add(Me.cboAssRoadStreet)
        Me.Panel2.Controls.Add(Me.Datecurrent)
        Me.Panel2.Controls.Add(Me.dateOfAudit)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtUdin3CB)
        Me.Panel2.Controls.Add(Me.Label101)
        Me.Panel2.Controls.Add(Me.Label106)
        Me.Panel2.Controls.Add(Me.cboCACountry)
        Me.Panel2.Controls.Add(Me.txtCAPin)
        Me.Panel2.Controls.Add(Me.cboCAState)
        Me.Panel2.Controls.Add(Me.Label96)
        Me.Panel2.Controls.Add(Me.txtAssPIN)
        Me.Panel2.Controls.Add(Me.cboAssCountry)
        Me.Panel2.Controls.Add(Me.cboAssState)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label51)
        Me.Panel2.Controls.Add(Me.Label52)
        Me.Panel2.Controls.Add(Me.Label97)
        Me.Panel2.Controls.Add(Me.txtCATown)
        Me.Panel2.Controls.Add(Me.Label53)
        Me.Panel2.Controls.Add(Me.txtCAArea)
        Me.Panel2.Controls.Add(Me.Label54)
        Me.Panel2.Controls.Add(Me.txtCARoad)
        Me.Panel2.Controls.Add(Me.Label55)
        Me.Panel2.Controls.Add(Me.txtCAFlat)
        Me.Panel2.Controls.Add(Me.Label56)
        Me.Panel2.Controls.Add(Me.txtCAPremises)
        Me.Panel2.Controls.Add(Me.Label57)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.Label49)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.txtAssPremises)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Controls.Add(Me.txtAssFlat)
        Me.Panel2.Controls.Add(Me.txtConcernName)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.txtFirmRegNo)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.CboCAName)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.cboTitle)
        Me.Panel2.Controls.Add(Me.txtPlace)
        Me.Panel2.Controls.Add(Me.cboEngBusiness2)
        Me.Panel2.Controls.Add(Me.txtmembership)
        Me.Panel2.Controls.Add(Me.txtPAN)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.cboEngBusiness1)
        Me.Panel2.Controls.Add(Me.cboProfitBookingYear)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txtPoint1)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtAY)
        Me.Panel2.Controls.Add(Me.txtTaxPayable115jb)
        Me.Panel2.Controls.Add(Me.txtPoint4)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtReasons)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.txtPoint2)
        Me.Panel2.Controls.Add(Me.txtPoint3)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1177, 661)
        Me.Panel2.TabIndex = 53
        '
        'cboAssAreaLocality
        '
        Me.cboAssAreaLocality.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAssAreaLocality.FormattingEnabled = True
        Me.cboAssAreaLocality.Location = New System.Drawing.Point(514, 157)
        Me.cboAssAreaLocality.Name = "cboAssAreaLocality"
        Me.cboAssAreaLocality.Size = New System.Drawing.Size(206, 24)
        Me.cboAssAreaLocality.TabIndex = 210
        '
        'cboAssRoadStreet
        '
        Me.cboAssRoadStreet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAssRoadStreet.FormattingEnabled = True
        Me.cboAssRoadStreet.Location = New System.Drawing.Point(224, 157)
        Me.cboAssRoadStreet.Name = "cboAssRoadStreet"
        Me.cboAssRoadStreet.Size = New System.Drawing.Size(152, 24)
        Me.cboAssRoadStreet.TabIndex = 209
        '
        'Datecurrent
        '
        Me.Datecurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Datecurrent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Datecurrent.Location = New System.Drawing.Point(740, 738)
        Me.Datecurrent.Mask = "00/00/0000"
        Me.Datecurrent.Name = "Datecurrent"
        Me.Datecurrent.Size = New System.Drawing.Size(87, 23)
        Me.Datecurrent.TabIndex = 208
        Me.Datecurrent.ValidatingType = GetType(Date)
        '
        'dateOfAudit
        '
        Me.dateOfAudit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dateOfAudit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dateOfAudit.Location = New System.Drawing.Point(315, 742)
        Me.dateOfAudit.Mask = "00/00/0000"
        Me.dateOfAudit.Name = "dateOfAudit"
        Me.dateOfAudit.Size = New System.Drawing.Size(87, 23)
        Me.dateOfAudit.TabIndex = 207
        Me.dateOfAudit.ValidatingType = GetType(Date)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(568, 742)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 19)
        Me.Label20.TabIndex = 206
        Me.Label20.Text = "Date*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 746)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 19)
        Me.Label2.TabIndex = 205
        Me.Label2.Text = "Audit Date*"
        '
        'txtUdin3CB
        '
        Me.txtUdin3CB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUdin3CB.Location = New System.Drawing.Point(740, 645)
        Me.txtUdin3CB.MaxLength = 50
        Me.txtUdin3CB.Name = "txtUdin3CB"
        Me.txtUdin3CB.Size = New System.Drawing.Size(230, 25)
        Me.txtUdin3CB.TabIndex = 202
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(573, 647)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(45, 18)
        Me.Label101.TabIndex = 203
        Me.Label101.Text = "UDIN"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(338, 41)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(357, 18)
        Me.Label106.TabIndex = 200
        Me.Label106.Text = "Minimum Tax of the person other than a company."
        '
        'cboCACountry
        '
        Me.cboCACountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCACountry.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCACountry.FormattingEnabled = True
        Me.cboCACountry.Location = New System.Drawing.Point(740, 682)
        Me.cboCACountry.Name = "cboCACountry"
        Me.cboCACountry.Size = New System.Drawing.Size(210, 24)
        Me.cboCACountry.TabIndex = 199
        '
        'txtCAPin
        '
        Me.txtCAPin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCAPin.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAPin.Location = New System.Drawing.Point(740, 709)
        Me.txtCAPin.MaxLength = 6
        Me.txtCAPin.Name = "txtCAPin"
        Me.txtCAPin.Size = New System.Drawing.Size(126, 23)
        Me.txtCAPin.TabIndex = 198
        '
        'cboCAState
        '
        Me.cboCAState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCAState.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCAState.FormattingEnabled = True
        Me.cboCAState.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chhattisgarh", "Chandigarh", "Dadar and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadeep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Punjab", "Pondicherry", "Rajasthan", "Sikkim", "Tamilnadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal", "Telangana", "Others"})
        Me.cboCAState.Location = New System.Drawing.Point(315, 712)
        Me.cboCAState.Name = "cboCAState"
        Me.cboCAState.Size = New System.Drawing.Size(243, 24)
        Me.cboCAState.TabIndex = 197
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(413, 4)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(119, 18)
        Me.Label96.TabIndex = 131
        Me.Label96.Text = "FORM NO. 29C "
        '
        'txtAssPIN
        '
        Me.txtAssPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssPIN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssPIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAssPIN.Location = New System.Drawing.Point(909, 191)
        Me.txtAssPIN.MaxLength = 125
        Me.txtAssPIN.Name = "txtAssPIN"
        Me.txtAssPIN.Size = New System.Drawing.Size(81, 23)
        Me.txtAssPIN.TabIndex = 196
        '
        'cboAssCountry
        '
        Me.cboAssCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssCountry.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAssCountry.FormattingEnabled = True
        Me.cboAssCountry.Location = New System.Drawing.Point(510, 187)
        Me.cboAssCountry.Name = "cboAssCountry"
        Me.cboAssCountry.Size = New System.Drawing.Size(210, 24)
        Me.cboAssCountry.TabIndex = 195
        '
        'cboAssState
        '
        Me.cboAssState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssState.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAssState.FormattingEnabled = True
        Me.cboAssState.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chhattisgarh", "Chandigarh", "Dadar and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadeep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Punjab", "Pondicherry", "Rajasthan", "Sikkim", "Tamilnadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal", "Telangana", "Ladakh", "Others"})
        Me.cboAssState.Location = New System.Drawing.Point(177, 189)
        Me.cboAssState.Name = "cboAssState"
        Me.cboAssState.Size = New System.Drawing.Size(210, 24)
        Me.cboAssState.TabIndex = 194
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(573, 712)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 19)
        Me.Label29.TabIndex = 193
        Me.Label29.Text = "PIN / ZIP *"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(573, 687)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(79, 19)
        Me.Label51.TabIndex = 192
        Me.Label51.Text = "Country *"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(31, 714)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(58, 19)
        Me.Label52.TabIndex = 191
        Me.Label52.Text = "State *"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(508, 4)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(116, 18)
        Me.Label97.TabIndex = 134
        Me.Label97.Text = "[see rule 40BA]"
        '
        'txtCATown
        '
        Me.txtCATown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCATown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCATown.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCATown.Location = New System.Drawing.Point(315, 687)
        Me.txtCATown.MaxLength = 125
        Me.txtCATown.Name = "txtCATown"
        Me.txtCATown.Size = New System.Drawing.Size(243, 23)
        Me.txtCATown.TabIndex = 190
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(31, 688)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(172, 19)
        Me.Label53.TabIndex = 189
        Me.Label53.Text = "Town  / City / District *"
        '
        'txtCAArea
        '
        Me.txtCAArea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCAArea.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAArea.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCAArea.Location = New System.Drawing.Point(315, 662)
        Me.txtCAArea.MaxLength = 125
        Me.txtCAArea.Name = "txtCAArea"
        Me.txtCAArea.Size = New System.Drawing.Size(243, 23)
        Me.txtCAArea.TabIndex = 188
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(31, 662)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(122, 19)
        Me.Label54.TabIndex = 187
        Me.Label54.Text = "Area / Locality*"
        '
        'txtCARoad
        '
        Me.txtCARoad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCARoad.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCARoad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCARoad.Location = New System.Drawing.Point(315, 637)
        Me.txtCARoad.MaxLength = 125
        Me.txtCARoad.Name = "txtCARoad"
        Me.txtCARoad.Size = New System.Drawing.Size(243, 23)
        Me.txtCARoad.TabIndex = 186
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(31, 633)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(178, 19)
        Me.Label55.TabIndex = 185
        Me.Label55.Text = "Road / Street / Building"
        '
        'txtCAFlat
        '
        Me.txtCAFlat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCAFlat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAFlat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCAFlat.Location = New System.Drawing.Point(315, 591)
        Me.txtCAFlat.MaxLength = 125
        Me.txtCAFlat.Name = "txtCAFlat"
        Me.txtCAFlat.Size = New System.Drawing.Size(243, 23)
        Me.txtCAFlat.TabIndex = 184
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(31, 610)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(277, 19)
        Me.Label56.TabIndex = 183
        Me.Label56.Text = "Name of premises / Building / Village"
        '
        'txtCAPremises
        '
        Me.txtCAPremises.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCAPremises.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAPremises.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCAPremises.Location = New System.Drawing.Point(315, 614)
        Me.txtCAPremises.MaxLength = 125
        Me.txtCAPremises.Name = "txtCAPremises"
        Me.txtCAPremises.Size = New System.Drawing.Size(243, 23)
        Me.txtCAPremises.TabIndex = 182
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(31, 588)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(176, 19)
        Me.Label57.TabIndex = 181
        Me.Label57.Text = "Flat / Door / Block no *"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(770, 189)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(105, 17)
        Me.Label50.TabIndex = 180
        Me.Label50.Text = "Pin / Zip Code*"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(401, 190)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(69, 17)
        Me.Label49.TabIndex = 179
        Me.Label49.Text = "Country *"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(35, 189)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(52, 17)
        Me.Label48.TabIndex = 178
        Me.Label48.Text = "State *"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(743, 158)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(151, 17)
        Me.Label46.TabIndex = 176
        Me.Label46.Text = "Town  / City / District *"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(401, 159)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(109, 17)
        Me.Label45.TabIndex = 174
        Me.Label45.Text = "Area / Locality *"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(34, 158)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(179, 17)
        Me.Label44.TabIndex = 172
        Me.Label44.Text = "Road / Street / Post Office"
        '
        'txtAssPremises
        '
        Me.txtAssPremises.AcceptsReturn = True
        Me.txtAssPremises.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssPremises.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssPremises.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAssPremises.Location = New System.Drawing.Point(664, 114)
        Me.txtAssPremises.MaxLength = 125
        Me.txtAssPremises.Name = "txtAssPremises"
        Me.txtAssPremises.Size = New System.Drawing.Size(260, 23)
        Me.txtAssPremises.TabIndex = 171
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(412, 119)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(245, 17)
        Me.Label43.TabIndex = 170
        Me.Label43.Text = "Name of premises / Building / Village"
        '
        'txtAssFlat
        '
        Me.txtAssFlat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssFlat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssFlat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAssFlat.Location = New System.Drawing.Point(196, 117)
        Me.txtAssFlat.MaxLength = 125
        Me.txtAssFlat.Name = "txtAssFlat"
        Me.txtAssFlat.Size = New System.Drawing.Size(210, 23)
        Me.txtAssFlat.TabIndex = 169
        '
        'txtConcernName
        '
        Me.txtConcernName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConcernName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConcernName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConcernName.Location = New System.Drawing.Point(416, 79)
        Me.txtConcernName.MaxLength = 125
        Me.txtConcernName.Name = "txtConcernName"
        Me.txtConcernName.Size = New System.Drawing.Size(344, 23)
        Me.txtConcernName.TabIndex = 168
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(573, 598)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(142, 17)
        Me.Label47.TabIndex = 167
        Me.Label47.Text = "Firm Registration No"
        '
        'txtFirmRegNo
        '
        Me.txtFirmRegNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirmRegNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFirmRegNo.Location = New System.Drawing.Point(740, 593)
        Me.txtFirmRegNo.MaxLength = 50
        Me.txtFirmRegNo.Name = "txtFirmRegNo"
        Me.txtFirmRegNo.Size = New System.Drawing.Size(208, 23)
        Me.txtFirmRegNo.TabIndex = 166
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(24, 358)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(532, 17)
        Me.Label30.TabIndex = 97
        Me.Label30.Text = "which has been determined on the basis of the details in Annexure A to this Form."
        '
        'CboCAName
        '
        Me.CboCAName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboCAName.FormattingEnabled = True
        Me.CboCAName.Location = New System.Drawing.Point(315, 565)
        Me.CboCAName.Name = "CboCAName"
        Me.CboCAName.Size = New System.Drawing.Size(243, 24)
        Me.CboCAName.TabIndex = 83
        '
        'pnlmain
        '
        Me.pnlmain.Controls.Add(Me.TabControl1)
        Me.pnlmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlmain.Location = New System.Drawing.Point(0, 53)
        Me.pnlmain.Name = "pnlmain"
        Me.pnlmain.Size = New System.Drawing.Size(1191, 696)
        Me.pnlmain.TabIndex = 51
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1191, 696)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1183, 667)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1183, 667)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Annexure-A"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.cboTaxrate)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.txtDeducUs35ad)
        Me.Panel3.Controls.Add(Me.txtMinAltrnteTax)
        Me.Panel3.Controls.Add(Me.txtAdjustedTotalInc)
        Me.Panel3.Controls.Add(Me.Label105)
        Me.Panel3.Controls.Add(Me.Label104)
        Me.Panel3.Controls.Add(Me.Label103)
        Me.Panel3.Controls.Add(Me.Label102)
        Me.Panel3.Controls.Add(Me.Label72)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label98)
        Me.Panel3.Controls.Add(Me.sprPartAClause12)
        Me.Panel3.Controls.Add(Me.txtTotAmountClause)
        Me.Panel3.Controls.Add(Me.txtDeducUs10aa)
        Me.Panel3.Controls.Add(Me.txtIncomeTaxPayable)
        Me.Panel3.Controls.Add(Me.txtTotalIncOfAssessee)
        Me.Panel3.Controls.Add(Me.Label60)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1177, 661)
        Me.Panel3.TabIndex = 181
        '
        'cboTaxrate
        '
        Me.cboTaxrate.FormattingEnabled = True
        Me.cboTaxrate.Items.AddRange(New Object() {"9", "18.5"})
        Me.cboTaxrate.Location = New System.Drawing.Point(256, 462)
        Me.cboTaxrate.Name = "cboTaxrate"
        Me.cboTaxrate.Size = New System.Drawing.Size(73, 28)
        Me.cboTaxrate.TabIndex = 211
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(64, 494)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(163, 20)
        Me.Label25.TabIndex = 210
        Me.Label25.Text = "in column 10 above)."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(335, 465)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(270, 20)
        Me.Label23.TabIndex = 209
        Me.Label23.Text = "of adjusted total income computed "
        '
        'txtDeducUs35ad
        '
        Me.txtDeducUs35ad.Location = New System.Drawing.Point(619, 399)
        Me.txtDeducUs35ad.Name = "txtDeducUs35ad"
        Me.txtDeducUs35ad.Size = New System.Drawing.Size(100, 26)
        Me.txtDeducUs35ad.TabIndex = 207
        Me.txtDeducUs35ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMinAltrnteTax
        '
        Me.txtMinAltrnteTax.Location = New System.Drawing.Point(619, 462)
        Me.txtMinAltrnteTax.Name = "txtMinAltrnteTax"
        Me.txtMinAltrnteTax.ReadOnly = True
        Me.txtMinAltrnteTax.Size = New System.Drawing.Size(100, 26)
        Me.txtMinAltrnteTax.TabIndex = 206
        Me.txtMinAltrnteTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdjustedTotalInc
        '
        Me.txtAdjustedTotalInc.Location = New System.Drawing.Point(619, 429)
        Me.txtAdjustedTotalInc.Name = "txtAdjustedTotalInc"
        Me.txtAdjustedTotalInc.ReadOnly = True
        Me.txtAdjustedTotalInc.Size = New System.Drawing.Size(100, 26)
        Me.txtAdjustedTotalInc.TabIndex = 205
        Me.txtAdjustedTotalInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(39, 465)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(208, 20)
        Me.Label105.TabIndex = 204
        Me.Label105.Text = "11. Alternate minimum tax "
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(39, 437)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(403, 20)
        Me.Label104.TabIndex = 203
        Me.Label104.Text = "10. Adjusted total income of the assessee(5+7+8+9)."
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(39, 397)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(571, 32)
        Me.Label103.TabIndex = 202
        Me.Label103.Text = "9. Deduction claimed u/s 35AD as reduced by the amount of depreciation on assets " &
    "on which such deduction is claimed"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(39, 366)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(425, 20)
        Me.Label102.TabIndex = 201
        Me.Label102.Text = "8. The amount of deduction claimed under section 10AA"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(64, 188)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(311, 20)
        Me.Label72.TabIndex = 199
        Me.Label72.Text = "Deduction in respect of certain incomes."
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(39, 167)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(936, 20)
        Me.Label41.TabIndex = 198
        Me.Label41.Text = "7. The amount of deduction claimed under any section(other than section 80P) incl" &
    "uded in Chapter VI-A under the heading C."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(516, 20)
        Me.Label1.TabIndex = 197
        Me.Label1.Text = "6. Income-tax payable on total income referred to in Column 5 above"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(344, 55)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(314, 17)
        Me.Label98.TabIndex = 136
        Me.Label98.Text = "section 115JC of the Income-tax Act, 1961"
        '
        'sprPartAClause12
        '
        Me.sprPartAClause12.About = "3.0.2004.2005"
        Me.sprPartAClause12.AccessibleDescription = "sprPartAClause12, Sheet1, Row 0, Column 0, "
        Me.sprPartAClause12.BackColor = System.Drawing.Color.Transparent
        Me.sprPartAClause12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartAClause12.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartAClause12.ContextMenuStrip = Me.mnuSpread
        Me.sprPartAClause12.EditModeReplace = True
        Me.sprPartAClause12.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPartAClause12.Location = New System.Drawing.Point(46, 225)
        Me.sprPartAClause12.Name = "sprPartAClause12"
        Me.sprPartAClause12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartAClause12.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartAClause12_Sheet1})
        Me.sprPartAClause12.Size = New System.Drawing.Size(857, 82)
        Me.sprPartAClause12.TabIndex = 131
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartAClause12.TextTipAppearance = TipAppearance1
        Me.sprPartAClause12.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartAClause12.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'mnuSpread
        '
        Me.mnuSpread.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuSpread.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRow})
        Me.mnuSpread.Name = "mnuSpread"
        Me.mnuSpread.Size = New System.Drawing.Size(156, 28)
        '
        'DeleteRow
        '
        Me.DeleteRow.Name = "DeleteRow"
        Me.DeleteRow.Size = New System.Drawing.Size(155, 24)
        Me.DeleteRow.Text = "Delete Row"
        '
        'sprPartAClause12_Sheet1
        '
        Me.sprPartAClause12_Sheet1.Reset()
        Me.sprPartAClause12_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPartAClause12_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartAClause12_Sheet1.ColumnCount = 3
        Me.sprPartAClause12_Sheet1.RowCount = 1
        Me.sprPartAClause12_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "u/s which deduction claimed"
        Me.sprPartAClause12_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Description"
        Me.sprPartAClause12_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount of deduction claimed"
        Me.sprPartAClause12_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        CellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType1.ItemData = New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13"}
        CellType1.Items = New String() {"80IA - Profits from industrial undertakings engaged in Infrastructure developm" &
                "ent, etc", "80IAB- Deduction in respect of profit and gains by an undertaking or enterpr" &
                "ise engaged in development of Special  Economic Zone", "80IAC- Special provision in respect of specified business", "80IB - Profits from industrial undertakings other than Infrastructure development", "80IBA -Deductions in respect of profits and gains from Housing projects", "80IC - Deduction in respect of certain undertakings in Himachal Pradesh, Sikkim" &
                ", Uttarakhand and North-Eastern States", "80ID-  Deduction in respect of profit and gains from business of hotels/conventio" &
                "n centres in NCR area", "80IE-  Special provisions in respect of certain undertakings in North-Eastern Sta" &
                "tes" & vbTab & vbTab & vbTab & vbTab, "80JJA -Deduction in Respect of Profit and Gain from Business of collecting and Proc" &
                "essing of bio-degradable waste", "80JJAA-Deduction for additional wages", "80LA - Incomes of Offshore Banking Units and International Financial Services" &
                " Centre", "80QQB - Royalty income of aurthors of books other than text books", "80RRB - Royalty on patents"}
        CellType1.ListWidth = 0
        CellType1.MaxDrop = 15
        Me.sprPartAClause12_Sheet1.Columns.Get(0).CellType = CellType1
        Me.sprPartAClause12_Sheet1.Columns.Get(0).Label = "u/s which deduction claimed"
        Me.sprPartAClause12_Sheet1.Columns.Get(0).Width = 231.0!
        Me.sprPartAClause12_Sheet1.Columns.Get(1).CellType = CellType2
        Me.sprPartAClause12_Sheet1.Columns.Get(1).Label = "Description"
        Me.sprPartAClause12_Sheet1.Columns.Get(1).Width = 320.0!
        CellType3.DecimalPlaces = 0
        CellType3.MaximumValue = 99999999999999.0R
        CellType3.MinimumValue = -99999999999999.0R
        Me.sprPartAClause12_Sheet1.Columns.Get(2).CellType = CellType3
        Me.sprPartAClause12_Sheet1.Columns.Get(2).Label = "Amount of deduction claimed"
        Me.sprPartAClause12_Sheet1.Columns.Get(2).Width = 124.0!
        Me.sprPartAClause12_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPartAClause12_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTotAmountClause
        '
        Me.txtTotAmountClause.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmountClause.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmountClause.Location = New System.Drawing.Point(619, 339)
        Me.txtTotAmountClause.Name = "txtTotAmountClause"
        Me.txtTotAmountClause.ReadOnly = True
        Me.txtTotAmountClause.Size = New System.Drawing.Size(100, 23)
        Me.txtTotAmountClause.TabIndex = 128
        Me.txtTotAmountClause.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDeducUs10aa
        '
        Me.txtDeducUs10aa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeducUs10aa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeducUs10aa.Location = New System.Drawing.Point(619, 367)
        Me.txtDeducUs10aa.Name = "txtDeducUs10aa"
        Me.txtDeducUs10aa.Size = New System.Drawing.Size(100, 23)
        Me.txtDeducUs10aa.TabIndex = 127
        Me.txtDeducUs10aa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncomeTaxPayable
        '
        Me.txtIncomeTaxPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeTaxPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeTaxPayable.Location = New System.Drawing.Point(619, 130)
        Me.txtIncomeTaxPayable.Name = "txtIncomeTaxPayable"
        Me.txtIncomeTaxPayable.Size = New System.Drawing.Size(100, 23)
        Me.txtIncomeTaxPayable.TabIndex = 124
        Me.txtIncomeTaxPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalIncOfAssessee
        '
        Me.txtTotalIncOfAssessee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncOfAssessee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncOfAssessee.Location = New System.Drawing.Point(619, 81)
        Me.txtTotalIncOfAssessee.Name = "txtTotalIncOfAssessee"
        Me.txtTotalIncOfAssessee.Size = New System.Drawing.Size(100, 23)
        Me.txtTotalIncOfAssessee.TabIndex = 123
        Me.txtTotalIncOfAssessee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(39, 86)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(584, 17)
        Me.Label60.TabIndex = 107
        Me.Label60.Text = "5.Total income of the assessee computed in the manner laid down in the Income-tax" &
    " Act. "
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(474, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(139, 19)
        Me.Label24.TabIndex = 101
        Me.Label24.Text = "[see paragraph 2]"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(58, 103)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(437, 19)
        Me.Label42.TabIndex = 42
        Me.Label42.Text = " before giving effect to Chapter XII_BA of the Income-tax Act, 1961(43 of 1961)."
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.sprValidate)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1183, 667)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Validate Data"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'sprValidate
        '
        Me.sprValidate.About = "3.0.2004.2005"
        Me.sprValidate.AccessibleDescription = "sprValidate, Sheet1, Row 0, Column 0, "
        Me.sprValidate.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprValidate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprValidate.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprValidate.Location = New System.Drawing.Point(3, 3)
        Me.sprValidate.Name = "sprValidate"
        Me.sprValidate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprValidate.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidate_Sheet1})
        Me.sprValidate.Size = New System.Drawing.Size(680, 529)
        Me.sprValidate.TabIndex = 1
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprValidate.TextTipAppearance = TipAppearance3
        Me.sprValidate.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprValidate.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprValidate_Sheet1
        '
        Me.sprValidate_Sheet1.Reset()
        Me.sprValidate_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprValidate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprValidate_Sheet1.ColumnCount = 2
        Me.sprValidate_Sheet1.RowCount = 50
        Me.sprValidate_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description"
        Me.sprValidate_Sheet1.Columns.Get(0).Label = "Description"
        Me.sprValidate_Sheet1.Columns.Get(0).Locked = True
        Me.sprValidate_Sheet1.Columns.Get(0).Width = 564.0!
        Me.sprValidate_Sheet1.Columns.Get(1).Visible = False
        Me.sprValidate_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprValidate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtAssTown
        '
        Me.txtAssTown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssTown.FormattingEnabled = True
        Me.txtAssTown.Location = New System.Drawing.Point(909, 151)
        Me.txtAssTown.Name = "txtAssTown"
        Me.txtAssTown.Size = New System.Drawing.Size(178, 24)
        Me.txtAssTown.TabIndex = 212
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(954, 570)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(244, 17)
        Me.Label27.TabIndex = 213
        Me.Label27.Text = "(Min 10 digit pattern '[ARCA][0-9]{6}')"
        '
        'frm29C
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1191, 749)
        Me.Controls.Add(Me.pnlmain)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "frm29C"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlmain.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.sprPartAClause12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuSpread.ResumeLayout(False)
        CType(Me.sprPartAClause12_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.sprValidate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprValidate_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
