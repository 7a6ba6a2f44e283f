Partial Class frm10BB
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskedCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10BB))
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txt3c3 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.auditDt = New System.Windows.Forms.MaskedTextBox()
        Me.txtUdin3CB = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFirmName = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtFirmRegNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt3c1Date = New System.Windows.Forms.MaskedTextBox()
        Me.txt3b2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txt3b1 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txt3a2 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt3a1 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtNoOfBranches = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtHeadOfficeLocation = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblPoint2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt12 = New System.Windows.Forms.MaskedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.CboCAName = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtdate = New System.Windows.Forms.MaskedTextBox()
        Me.txtCAaddr = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbo11 = New System.Windows.Forms.ComboBox()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.txtmembership = New System.Windows.Forms.TextBox()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt21 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt3c1 = New System.Windows.Forms.TextBox()
        Me.txt3c2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cbocountry = New System.Windows.Forms.ComboBox()
        Me.sprPoint6 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPoint6_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPoint5 = New System.Windows.Forms.ComboBox()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtAnnexAAdd6 = New System.Windows.Forms.TextBox()
        Me.txtAnnexAAdd5 = New System.Windows.Forms.TextBox()
        Me.txtAnnexAAdd4 = New System.Windows.Forms.TextBox()
        Me.txtAnnexAAdd3 = New System.Windows.Forms.TextBox()
        Me.txtAnnexAAdd2 = New System.Windows.Forms.TextBox()
        Me.txtAnnexAAdd1 = New System.Windows.Forms.TextBox()
        Me.txtAnnexAName = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cboPoint14a = New System.Windows.Forms.ComboBox()
        Me.cboPoint13a = New System.Windows.Forms.ComboBox()
        Me.cboPoint12a = New System.Windows.Forms.ComboBox()
        Me.txtPoint11 = New System.Windows.Forms.TextBox()
        Me.txtPoint10 = New System.Windows.Forms.TextBox()
        Me.txtPoint9 = New System.Windows.Forms.TextBox()
        Me.txtPoint8 = New System.Windows.Forms.TextBox()
        Me.txtPoint14b = New System.Windows.Forms.TextBox()
        Me.txtPoint13b = New System.Windows.Forms.TextBox()
        Me.txtPoint12b = New System.Windows.Forms.TextBox()
        Me.txtPoint7 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtPartCName = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtPartCMembershipNo = New System.Windows.Forms.TextBox()
        Me.txtPartCPlace = New System.Windows.Forms.TextBox()
        Me.txtPartCAddress = New System.Windows.Forms.TextBox()
        Me.txtPartCDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.sprPoint15b = New FarPoint.Win.Spread.FpSpread()
        Me.sprPoint15b_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPoint19a = New System.Windows.Forms.ComboBox()
        Me.txtPoint18b = New System.Windows.Forms.TextBox()
        Me.cboPoint18a = New System.Windows.Forms.ComboBox()
        Me.txtPoint17b = New System.Windows.Forms.TextBox()
        Me.cboPoint17a = New System.Windows.Forms.ComboBox()
        Me.txtPoint19b = New System.Windows.Forms.TextBox()
        Me.txtPoint16c = New System.Windows.Forms.TextBox()
        Me.cboPoint16b = New System.Windows.Forms.ComboBox()
        Me.cboPoint16a = New System.Windows.Forms.ComboBox()
        Me.cboPoint15a = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.sprError = New FarPoint.Win.Spread.FpSpread()
        Me.sprError_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnViolet = New System.Windows.Forms.Button()
        Me.btnGreen = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.brnPreview = New System.Windows.Forms.Button()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnCheckWithValidator = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.btnImportXML = New System.Windows.Forms.Button()
        Me.btnGenerateJson = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.sprPoint6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPoint6_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.sprPoint15b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPoint15b_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.sprError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprError_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 69)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1344, 818)
        Me.Panel2.TabIndex = 55
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(25, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1344, 818)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label79)
        Me.TabPage1.Controls.Add(Me.txt3c3)
        Me.TabPage1.Controls.Add(Me.Label78)
        Me.TabPage1.Controls.Add(Me.auditDt)
        Me.TabPage1.Controls.Add(Me.txtUdin3CB)
        Me.TabPage1.Controls.Add(Me.Label77)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtFirmName)
        Me.TabPage1.Controls.Add(Me.Label76)
        Me.TabPage1.Controls.Add(Me.txtFirmRegNo)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txt3c1Date)
        Me.TabPage1.Controls.Add(Me.txt3b2)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.txt3b1)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.txt3a2)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.txt3a1)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.txtNoOfBranches)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.txtHeadOfficeLocation)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.lblPoint2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txt12)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.CboCAName)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtName)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtdate)
        Me.TabPage1.Controls.Add(Me.txtCAaddr)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.cbo11)
        Me.TabPage1.Controls.Add(Me.txtPlace)
        Me.TabPage1.Controls.Add(Me.txtmembership)
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txt21)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txtComments)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.txt3c1)
        Me.TabPage1.Controls.Add(Me.txt3c2)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1336, 788)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Form - 10BB"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(844, 356)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(295, 17)
        Me.Label79.TabIndex = 204
        Me.Label79.Text = ", the said accounts read with notes thereon, "
        '
        'txt3c3
        '
        Me.txt3c3.BackColor = System.Drawing.Color.White
        Me.txt3c3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3c3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3c3.Location = New System.Drawing.Point(765, 353)
        Me.txt3c3.Margin = New System.Windows.Forms.Padding(4)
        Me.txt3c3.Name = "txt3c3"
        Me.txt3c3.ReadOnly = True
        Me.txt3c3.Size = New System.Drawing.Size(59, 23)
        Me.txt3c3.TabIndex = 203
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(48, 757)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(100, 17)
        Me.Label78.TabIndex = 202
        Me.Label78.Text = "Date Of Audit*"
        '
        'auditDt
        '
        Me.auditDt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.auditDt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.auditDt.Location = New System.Drawing.Point(212, 756)
        Me.auditDt.Margin = New System.Windows.Forms.Padding(4)
        Me.auditDt.Mask = "00/00/0000"
        Me.auditDt.Name = "auditDt"
        Me.auditDt.Size = New System.Drawing.Size(282, 23)
        Me.auditDt.TabIndex = 201
        Me.auditDt.ValidatingType = GetType(Date)
        '
        'txtUdin3CB
        '
        Me.txtUdin3CB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUdin3CB.Location = New System.Drawing.Point(981, 660)
        Me.txtUdin3CB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUdin3CB.MaxLength = 50
        Me.txtUdin3CB.Name = "txtUdin3CB"
        Me.txtUdin3CB.Size = New System.Drawing.Size(222, 25)
        Me.txtUdin3CB.TabIndex = 199
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(902, 663)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(45, 18)
        Me.Label77.TabIndex = 200
        Me.Label77.Text = "UDIN"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(49, 727)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 179
        Me.Label1.Text = "Firm Name"
        '
        'txtFirmName
        '
        Me.txtFirmName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirmName.Location = New System.Drawing.Point(212, 724)
        Me.txtFirmName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmName.MaxLength = 35
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.Size = New System.Drawing.Size(282, 25)
        Me.txtFirmName.TabIndex = 178
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(49, 694)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(142, 17)
        Me.Label76.TabIndex = 177
        Me.Label76.Text = "Firm Registration No"
        '
        'txtFirmRegNo
        '
        Me.txtFirmRegNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirmRegNo.Location = New System.Drawing.Point(212, 690)
        Me.txtFirmRegNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmRegNo.MaxLength = 35
        Me.txtFirmRegNo.Name = "txtFirmRegNo"
        Me.txtFirmRegNo.Size = New System.Drawing.Size(282, 25)
        Me.txtFirmRegNo.TabIndex = 176
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 5)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(268, 26)
        Me.Label7.TabIndex = 162
        Me.Label7.Text = "Form - 10BB"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt3c1Date
        '
        Me.txt3c1Date.BackColor = System.Drawing.Color.White
        Me.txt3c1Date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3c1Date.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3c1Date.Location = New System.Drawing.Point(388, 446)
        Me.txt3c1Date.Margin = New System.Windows.Forms.Padding(4)
        Me.txt3c1Date.Mask = "00/00/0000"
        Me.txt3c1Date.Name = "txt3c1Date"
        Me.txt3c1Date.ReadOnly = True
        Me.txt3c1Date.Size = New System.Drawing.Size(82, 23)
        Me.txt3c1Date.TabIndex = 14
        Me.txt3c1Date.ValidatingType = GetType(Date)
        '
        'txt3b2
        '
        Me.txt3b2.BackColor = System.Drawing.Color.White
        Me.txt3b2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3b2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3b2.Location = New System.Drawing.Point(807, 318)
        Me.txt3b2.Margin = New System.Windows.Forms.Padding(4)
        Me.txt3b2.Name = "txt3b2"
        Me.txt3b2.ReadOnly = True
        Me.txt3b2.Size = New System.Drawing.Size(53, 23)
        Me.txt3b2.TabIndex = 11
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(159, 288)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(913, 17)
        Me.Label34.TabIndex = 158
        Me.Label34.Text = "opinion, proper books of account have benn kept by the head office and the brancehs" & _
    " of the above-named fund, or trust, or institution, or any "
        '
        'txt3b1
        '
        Me.txt3b1.BackColor = System.Drawing.Color.White
        Me.txt3b1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3b1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3b1.Location = New System.Drawing.Point(105, 284)
        Me.txt3b1.Margin = New System.Windows.Forms.Padding(4)
        Me.txt3b1.Name = "txt3b1"
        Me.txt3b1.ReadOnly = True
        Me.txt3b1.Size = New System.Drawing.Size(53, 23)
        Me.txt3b1.TabIndex = 10
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(48, 287)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(49, 17)
        Me.Label35.TabIndex = 156
        Me.Label35.Text = "(b)   In"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(684, 251)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(432, 17)
        Me.Label32.TabIndex = 155
        Me.Label32.Text = "knowledge and belief were necessory for the purpose of the audit."
        '
        'txt3a2
        '
        Me.txt3a2.BackColor = System.Drawing.Color.White
        Me.txt3a2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3a2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3a2.Location = New System.Drawing.Point(623, 247)
        Me.txt3a2.Margin = New System.Windows.Forms.Padding(4)
        Me.txt3a2.Name = "txt3a2"
        Me.txt3a2.ReadOnly = True
        Me.txt3a2.Size = New System.Drawing.Size(53, 23)
        Me.txt3a2.TabIndex = 9
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(136, 250)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(427, 17)
        Me.Label31.TabIndex = 153
        Me.Label31.Text = "have all the information and the explainations which to the best of"
        '
        'txt3a1
        '
        Me.txt3a1.BackColor = System.Drawing.Color.White
        Me.txt3a1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3a1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3a1.Location = New System.Drawing.Point(83, 247)
        Me.txt3a1.Margin = New System.Windows.Forms.Padding(4)
        Me.txt3a1.Name = "txt3a1"
        Me.txt3a1.ReadOnly = True
        Me.txt3a1.Size = New System.Drawing.Size(53, 23)
        Me.txt3a1.TabIndex = 8
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 214)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(228, 17)
        Me.Label28.TabIndex = 151
        Me.Label28.Text = "(iii)    Subjecs to comments below"
        '
        'txtNoOfBranches
        '
        Me.txtNoOfBranches.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoOfBranches.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoOfBranches.Location = New System.Drawing.Point(742, 175)
        Me.txtNoOfBranches.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoOfBranches.MaxLength = 150
        Me.txtNoOfBranches.Name = "txtNoOfBranches"
        Me.txtNoOfBranches.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtNoOfBranches.Size = New System.Drawing.Size(445, 23)
        Me.txtNoOfBranches.TabIndex = 7
        Me.txtNoOfBranches.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(520, 178)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(778, 17)
        Me.Label23.TabIndex = 149
        Me.Label23.Text = "And (Branch Location)                                                                                                                                             branches"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(52, 177)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(154, 17)
        Me.Label25.TabIndex = 148
        Me.Label25.Text = "Head Office Location *"
        '
        'txtHeadOfficeLocation
        '
        Me.txtHeadOfficeLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHeadOfficeLocation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeadOfficeLocation.Location = New System.Drawing.Point(227, 176)
        Me.txtHeadOfficeLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHeadOfficeLocation.MaxLength = 35
        Me.txtHeadOfficeLocation.Multiline = True
        Me.txtHeadOfficeLocation.Name = "txtHeadOfficeLocation"
        Me.txtHeadOfficeLocation.Size = New System.Drawing.Size(267, 25)
        Me.txtHeadOfficeLocation.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 146)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(28, 17)
        Me.Label27.TabIndex = 144
        Me.Label27.Text = "(ii) "
        '
        'lblPoint2
        '
        Me.lblPoint2.AutoSize = True
        Me.lblPoint2.BackColor = System.Drawing.Color.Transparent
        Me.lblPoint2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoint2.Location = New System.Drawing.Point(107, 148)
        Me.lblPoint2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPoint2.Name = "lblPoint2"
        Me.lblPoint2.Size = New System.Drawing.Size(1075, 17)
        Me.lblPoint2.TabIndex = 143
        Me.lblPoint2.Text = "certify that the Balance Sheet and the Income and Expenditure or Profit and Loss " & _
    "Account are in agreement with the books of account maintained at the head office" & _
    " at"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 103)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(899, 17)
        Me.Label3.TabIndex = 141
        Me.Label3.Text = "(Name and PAN of the fund or trust or institution or any university or other educa" & _
    "tional institution or any hospital or other medical institution)"
        '
        'txt12
        '
        Me.txt12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt12.Location = New System.Drawing.Point(412, 39)
        Me.txt12.Margin = New System.Windows.Forms.Padding(4)
        Me.txt12.Mask = "00/00/0000"
        Me.txt12.Name = "txt12"
        Me.txt12.Size = New System.Drawing.Size(82, 23)
        Me.txt12.TabIndex = 2
        Me.txt12.ValidatingType = GetType(Date)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(48, 70)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(57, 17)
        Me.Label29.TabIndex = 138
        Me.Label29.Text = "Name *"
        '
        'CboCAName
        '
        Me.CboCAName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboCAName.FormattingEnabled = True
        Me.CboCAName.Location = New System.Drawing.Point(727, 625)
        Me.CboCAName.Margin = New System.Windows.Forms.Padding(4)
        Me.CboCAName.Name = "CboCAName"
        Me.CboCAName.Size = New System.Drawing.Size(476, 24)
        Me.CboCAName.TabIndex = 18
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(531, 690)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 17)
        Me.Label24.TabIndex = 136
        Me.Label24.Text = "Address *"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(107, 41)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1083, 17)
        Me.Label6.TabIndex = 99
        Me.Label6.Text = "have examined the Balance Sheet as at *                      and the Income and Expenditure or Profit and Loss Account for the year ended on that date attached herewith of"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1025, 71)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 17)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "PAN *"
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(131, 70)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.MaxLength = 125
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(886, 23)
        Me.txtName.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 250)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 17)
        Me.Label4.TabIndex = 133
        Me.Label4.Text = "(a)"
        '
        'txtdate
        '
        Me.txtdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdate.Location = New System.Drawing.Point(212, 654)
        Me.txtdate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdate.Mask = "00/00/0000"
        Me.txtdate.Name = "txtdate"
        Me.txtdate.Size = New System.Drawing.Size(282, 23)
        Me.txtdate.TabIndex = 17
        Me.txtdate.ValidatingType = GetType(Date)
        '
        'txtCAaddr
        '
        Me.txtCAaddr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCAaddr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAaddr.Location = New System.Drawing.Point(727, 689)
        Me.txtCAaddr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCAaddr.MaxLength = 300
        Me.txtCAaddr.Multiline = True
        Me.txtCAaddr.Name = "txtCAaddr"
        Me.txtCAaddr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCAaddr.Size = New System.Drawing.Size(477, 52)
        Me.txtCAaddr.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 38)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 17)
        Me.Label5.TabIndex = 98
        Me.Label5.Text = "(i)  * "
        '
        'cbo11
        '
        Me.cbo11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo11.FormattingEnabled = True
        Me.cbo11.Items.AddRange(New Object() {"Select", "I", "We"})
        Me.cbo11.Location = New System.Drawing.Point(52, 34)
        Me.cbo11.Margin = New System.Windows.Forms.Padding(4)
        Me.cbo11.Name = "cbo11"
        Me.cbo11.Size = New System.Drawing.Size(53, 25)
        Me.cbo11.TabIndex = 1
        '
        'txtPlace
        '
        Me.txtPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlace.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlace.Location = New System.Drawing.Point(212, 624)
        Me.txtPlace.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPlace.MaxLength = 35
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(282, 23)
        Me.txtPlace.TabIndex = 16
        '
        'txtmembership
        '
        Me.txtmembership.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmembership.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmembership.Location = New System.Drawing.Point(727, 658)
        Me.txtmembership.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmembership.MaxLength = 20
        Me.txtmembership.Name = "txtmembership"
        Me.txtmembership.Size = New System.Drawing.Size(167, 23)
        Me.txtmembership.TabIndex = 19
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPAN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPAN.Location = New System.Drawing.Point(1099, 69)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPAN.MaxLength = 10
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(203, 23)
        Me.txtPAN.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(531, 660)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(154, 17)
        Me.Label22.TabIndex = 128
        Me.Label22.Text = "Membership Number *"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(531, 628)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 17)
        Me.Label19.TabIndex = 127
        Me.Label19.Text = "Name *"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(76, 417)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(988, 17)
        Me.Label9.TabIndex = 107
        Me.Label9.Text = "(1)  In the case of the Balance Sheet, of the state of affairs of the above-named" & _
    " fund, or trust, or institution or any university or other education institution" & _
    " "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(77, 482)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(934, 17)
        Me.Label11.TabIndex = 111
        Me.Label11.Text = "(2)  In the case of Income and Expenditure Account or Profit and Loss Account, su" & _
    "rplus or deficit or profit or loss for the year ended on that date."
        '
        'txt21
        '
        Me.txt21.BackColor = System.Drawing.Color.White
        Me.txt21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt21.Location = New System.Drawing.Point(53, 144)
        Me.txt21.Margin = New System.Windows.Forms.Padding(4)
        Me.txt21.Name = "txt21"
        Me.txt21.ReadOnly = True
        Me.txt21.Size = New System.Drawing.Size(53, 23)
        Me.txt21.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(101, 449)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(375, 17)
        Me.Label10.TabIndex = 109
        Me.Label10.Text = "or any other medical institution as at  *                        and"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(49, 657)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 17)
        Me.Label20.TabIndex = 125
        Me.Label20.Text = "Date *"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(49, 625)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 17)
        Me.Label21.TabIndex = 126
        Me.Label21.Text = "Place *"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(48, 353)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 17)
        Me.Label14.TabIndex = 116
        Me.Label14.Text = "(c).  In "
        '
        'txtComments
        '
        Me.txtComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComments.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(52, 553)
        Me.txtComments.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComments.MaxLength = 1000
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(1115, 57)
        Me.txtComments.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(159, 356)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(154, 17)
        Me.Label15.TabIndex = 117
        Me.Label15.Text = "opinion and the best of"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(407, 354)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(350, 17)
        Me.Label16.TabIndex = 118
        Me.Label16.Text = "information and according to the information given to "
        '
        'txt3c1
        '
        Me.txt3c1.BackColor = System.Drawing.Color.White
        Me.txt3c1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3c1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3c1.Location = New System.Drawing.Point(105, 352)
        Me.txt3c1.Margin = New System.Windows.Forms.Padding(4)
        Me.txt3c1.Name = "txt3c1"
        Me.txt3c1.ReadOnly = True
        Me.txt3c1.Size = New System.Drawing.Size(53, 23)
        Me.txt3c1.TabIndex = 12
        '
        'txt3c2
        '
        Me.txt3c2.BackColor = System.Drawing.Color.White
        Me.txt3c2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3c2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3c2.Location = New System.Drawing.Point(343, 352)
        Me.txt3c2.Margin = New System.Windows.Forms.Padding(4)
        Me.txt3c2.Name = "txt3c2"
        Me.txt3c2.ReadOnly = True
        Me.txt3c2.Size = New System.Drawing.Size(59, 23)
        Me.txt3c2.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(79, 384)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(210, 17)
        Me.Label17.TabIndex = 119
        Me.Label17.Text = "if any, give a true and fair view -"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(48, 524)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(883, 17)
        Me.Label18.TabIndex = 123
        Me.Label18.Text = " where any of the matter stated in this report is answered in the negative or with" & _
    " aqualification, the report shall state the reason therefore"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(77, 320)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(992, 17)
        Me.Label33.TabIndex = 160
        Me.Label33.Text = "university or other education institution or any hospital or other medical institution so far as appears from                 examinations of the books of account."
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.cbocountry)
        Me.TabPage2.Controls.Add(Me.sprPoint6)
        Me.TabPage2.Controls.Add(Me.cboPoint5)
        Me.TabPage2.Controls.Add(Me.cboAY)
        Me.TabPage2.Controls.Add(Me.cboState)
        Me.TabPage2.Controls.Add(Me.txtAnnexAAdd6)
        Me.TabPage2.Controls.Add(Me.txtAnnexAAdd5)
        Me.TabPage2.Controls.Add(Me.txtAnnexAAdd4)
        Me.TabPage2.Controls.Add(Me.txtAnnexAAdd3)
        Me.TabPage2.Controls.Add(Me.txtAnnexAAdd2)
        Me.TabPage2.Controls.Add(Me.txtAnnexAAdd1)
        Me.TabPage2.Controls.Add(Me.txtAnnexAName)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1336, 788)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Annexure A"
        '
        'cbocountry
        '
        Me.cbocountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbocountry.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocountry.FormattingEnabled = True
        Me.cbocountry.Location = New System.Drawing.Point(418, 325)
        Me.cbocountry.Margin = New System.Windows.Forms.Padding(4)
        Me.cbocountry.Name = "cbocountry"
        Me.cbocountry.Size = New System.Drawing.Size(601, 24)
        Me.cbocountry.TabIndex = 245
        '
        'sprPoint6
        '
        Me.sprPoint6.About = "3.0.2004.2005"
        Me.sprPoint6.AccessibleDescription = "sprPoint6, Sheet1, Row 0, Column 0, "
        Me.sprPoint6.BackColor = System.Drawing.SystemColors.Control
        Me.sprPoint6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPoint6.EditModeReplace = True
        Me.sprPoint6.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPoint6.Location = New System.Drawing.Point(85, 523)
        Me.sprPoint6.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPoint6.Name = "sprPoint6"
        Me.sprPoint6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPoint6.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPoint6_Sheet1})
        Me.sprPoint6.Size = New System.Drawing.Size(934, 216)
        Me.sprPoint6.TabIndex = 244
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPoint6.TextTipAppearance = TipAppearance2
        Me.sprPoint6.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPoint6.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprPoint6_Sheet1
        '
        Me.sprPoint6_Sheet1.Reset()
        Me.sprPoint6_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPoint6_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPoint6_Sheet1.ColumnCount = 2
        Me.sprPoint6_Sheet1.ColumnHeader.RowCount = 3
        Me.sprPoint6_Sheet1.RowCount = 1
        Me.sprPoint6_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPoint6_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 3
        Me.sprPoint6_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Number of Notification/Approval *"
        Me.sprPoint6_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPoint6_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 3
        Me.sprPoint6_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Date of Notification/Approval *"
        Me.sprPoint6_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Honeydew
        Me.sprPoint6_Sheet1.ColumnHeader.DefaultStyle.Border = LineBorder2
        Me.sprPoint6_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPoint6_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Navy
        Me.sprPoint6_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPoint6_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprPoint6_Sheet1.ColumnHeader.Rows.Get(1).Height = 6.0!
        Me.sprPoint6_Sheet1.ColumnHeader.Rows.Get(2).Height = 0.0!
        TextCellType1.MaxLength = 50
        TextCellType1.WordWrap = True
        Me.sprPoint6_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprPoint6_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPoint6_Sheet1.Columns.Get(0).Width = 444.0!
        MaskedCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskedCellType1.Mask = "##/##/####"
        Me.sprPoint6_Sheet1.Columns.Get(1).CellType = MaskedCellType1
        Me.sprPoint6_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPoint6_Sheet1.Columns.Get(1).Width = 200.0!
        Me.sprPoint6_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprPoint6_Sheet1.Rows.Get(0).Height = 21.0!
        Me.sprPoint6_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cboPoint5
        '
        Me.cboPoint5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoint5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPoint5.FormattingEnabled = True
        Me.cboPoint5.Items.AddRange(New Object() {"Select", "sc4", "sc5", "sc6", "sc6a"})
        Me.cboPoint5.Location = New System.Drawing.Point(913, 433)
        Me.cboPoint5.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPoint5.Name = "cboPoint5"
        Me.cboPoint5.Size = New System.Drawing.Size(105, 24)
        Me.cboPoint5.TabIndex = 11
        '
        'cboAY
        '
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(913, 388)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(105, 24)
        Me.cboAY.TabIndex = 10
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.FormattingEnabled = True
        Me.cboState.Items.AddRange(New Object() {"Select", "Andmaan And Nicobar Island", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Dadra And Nagar Haveli", "Daman And Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Karnataka", "Kerala", "Lakshwadeep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Odisha", "Pondicherry", "Punjab", "Rajasthan", "Sikkim", "TamilNadu", "Tripura", "Uttar Pradesh", "West Bengal", "Chhatisgarh", "Uttarakhand", "Jharkhand", "Telangana", "State outside India"})
        Me.cboState.Location = New System.Drawing.Point(417, 290)
        Me.cboState.Margin = New System.Windows.Forms.Padding(4)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(601, 24)
        Me.cboState.TabIndex = 7
        '
        'txtAnnexAAdd6
        '
        Me.txtAnnexAAdd6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnnexAAdd6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnexAAdd6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnnexAAdd6.Location = New System.Drawing.Point(416, 360)
        Me.txtAnnexAAdd6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAnnexAAdd6.MaxLength = 6
        Me.txtAnnexAAdd6.Name = "txtAnnexAAdd6"
        Me.txtAnnexAAdd6.Size = New System.Drawing.Size(602, 23)
        Me.txtAnnexAAdd6.TabIndex = 8
        '
        'txtAnnexAAdd5
        '
        Me.txtAnnexAAdd5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnnexAAdd5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnexAAdd5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnnexAAdd5.Location = New System.Drawing.Point(417, 260)
        Me.txtAnnexAAdd5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAnnexAAdd5.MaxLength = 50
        Me.txtAnnexAAdd5.Name = "txtAnnexAAdd5"
        Me.txtAnnexAAdd5.Size = New System.Drawing.Size(602, 23)
        Me.txtAnnexAAdd5.TabIndex = 6
        '
        'txtAnnexAAdd4
        '
        Me.txtAnnexAAdd4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnnexAAdd4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnexAAdd4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnnexAAdd4.Location = New System.Drawing.Point(417, 229)
        Me.txtAnnexAAdd4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAnnexAAdd4.MaxLength = 50
        Me.txtAnnexAAdd4.Name = "txtAnnexAAdd4"
        Me.txtAnnexAAdd4.Size = New System.Drawing.Size(602, 23)
        Me.txtAnnexAAdd4.TabIndex = 5
        '
        'txtAnnexAAdd3
        '
        Me.txtAnnexAAdd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnnexAAdd3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnexAAdd3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnnexAAdd3.Location = New System.Drawing.Point(417, 198)
        Me.txtAnnexAAdd3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAnnexAAdd3.MaxLength = 50
        Me.txtAnnexAAdd3.Name = "txtAnnexAAdd3"
        Me.txtAnnexAAdd3.Size = New System.Drawing.Size(602, 23)
        Me.txtAnnexAAdd3.TabIndex = 4
        '
        'txtAnnexAAdd2
        '
        Me.txtAnnexAAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnnexAAdd2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnexAAdd2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnnexAAdd2.Location = New System.Drawing.Point(417, 167)
        Me.txtAnnexAAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAnnexAAdd2.MaxLength = 50
        Me.txtAnnexAAdd2.Name = "txtAnnexAAdd2"
        Me.txtAnnexAAdd2.Size = New System.Drawing.Size(602, 23)
        Me.txtAnnexAAdd2.TabIndex = 3
        '
        'txtAnnexAAdd1
        '
        Me.txtAnnexAAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnnexAAdd1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnexAAdd1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnnexAAdd1.Location = New System.Drawing.Point(417, 137)
        Me.txtAnnexAAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAnnexAAdd1.MaxLength = 50
        Me.txtAnnexAAdd1.Name = "txtAnnexAAdd1"
        Me.txtAnnexAAdd1.Size = New System.Drawing.Size(602, 23)
        Me.txtAnnexAAdd1.TabIndex = 2
        '
        'txtAnnexAName
        '
        Me.txtAnnexAName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnnexAName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnexAName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnnexAName.Location = New System.Drawing.Point(85, 75)
        Me.txtAnnexAName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAnnexAName.MaxLength = 125
        Me.txtAnnexAName.Name = "txtAnnexAName"
        Me.txtAnnexAName.Size = New System.Drawing.Size(934, 23)
        Me.txtAnnexAName.TabIndex = 1
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(60, 481)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(965, 42)
        Me.Label45.TabIndex = 115
        Me.Label45.Text = "6.  Number and date of notification/approval of the fund or trust or institution or any university or other educational institution or any           hospital or other medical institution. *"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(60, 431)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(828, 44)
        Me.Label44.TabIndex = 114
        Me.Label44.Text = resources.GetString("Label44.Text")
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(60, 394)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(152, 17)
        Me.Label43.TabIndex = 113
        Me.Label43.Text = "4.  Assessment Year *"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(91, 332)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 17)
        Me.Label42.TabIndex = 112
        Me.Label42.Text = "country"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(91, 366)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(78, 17)
        Me.Label41.TabIndex = 111
        Me.Label41.Text = "Pin Code *"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(91, 295)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(52, 17)
        Me.Label40.TabIndex = 110
        Me.Label40.Text = "State *"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(91, 263)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(143, 17)
        Me.Label38.TabIndex = 109
        Me.Label38.Text = "Town/ City/ District  *"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(91, 231)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(105, 17)
        Me.Label37.TabIndex = 108
        Me.Label37.Text = "Area/ Locality *"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(91, 201)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(171, 17)
        Me.Label36.TabIndex = 107
        Me.Label36.Text = "Road/ Street/ Post Office"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(91, 170)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(225, 17)
        Me.Label30.TabIndex = 106
        Me.Label30.Text = "Name of Premise/Building/ village"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(91, 139)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(152, 17)
        Me.Label26.TabIndex = 105
        Me.Label26.Text = "Flat/ Door/ Block No. *"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(60, 110)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 17)
        Me.Label13.TabIndex = 104
        Me.Label13.Text = "2.  Address"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(60, 49)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(853, 17)
        Me.Label12.TabIndex = 103
        Me.Label12.Text = "1.  Name of the fund or trust or institution or any university or other education" & _
    "al institution or any hospital or other medical institution."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(268, 26)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Annexure : Part A General"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.cboPoint14a)
        Me.TabPage3.Controls.Add(Me.cboPoint13a)
        Me.TabPage3.Controls.Add(Me.cboPoint12a)
        Me.TabPage3.Controls.Add(Me.txtPoint11)
        Me.TabPage3.Controls.Add(Me.txtPoint10)
        Me.TabPage3.Controls.Add(Me.txtPoint9)
        Me.TabPage3.Controls.Add(Me.txtPoint8)
        Me.TabPage3.Controls.Add(Me.txtPoint14b)
        Me.TabPage3.Controls.Add(Me.txtPoint13b)
        Me.TabPage3.Controls.Add(Me.txtPoint12b)
        Me.TabPage3.Controls.Add(Me.txtPoint7)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1336, 788)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Annexure B"
        '
        'cboPoint14a
        '
        Me.cboPoint14a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoint14a.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPoint14a.FormattingEnabled = True
        Me.cboPoint14a.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cboPoint14a.Location = New System.Drawing.Point(1200, 613)
        Me.cboPoint14a.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPoint14a.Name = "cboPoint14a"
        Me.cboPoint14a.Size = New System.Drawing.Size(105, 24)
        Me.cboPoint14a.TabIndex = 10
        '
        'cboPoint13a
        '
        Me.cboPoint13a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoint13a.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPoint13a.FormattingEnabled = True
        Me.cboPoint13a.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cboPoint13a.Location = New System.Drawing.Point(1201, 460)
        Me.cboPoint13a.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPoint13a.Name = "cboPoint13a"
        Me.cboPoint13a.Size = New System.Drawing.Size(105, 24)
        Me.cboPoint13a.TabIndex = 8
        '
        'cboPoint12a
        '
        Me.cboPoint12a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoint12a.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPoint12a.FormattingEnabled = True
        Me.cboPoint12a.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cboPoint12a.Location = New System.Drawing.Point(1200, 321)
        Me.cboPoint12a.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPoint12a.Name = "cboPoint12a"
        Me.cboPoint12a.Size = New System.Drawing.Size(105, 24)
        Me.cboPoint12a.TabIndex = 6
        '
        'txtPoint11
        '
        Me.txtPoint11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoint11.Location = New System.Drawing.Point(1063, 279)
        Me.txtPoint11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint11.MaxLength = 14
        Me.txtPoint11.Name = "txtPoint11"
        Me.txtPoint11.Size = New System.Drawing.Size(243, 23)
        Me.txtPoint11.TabIndex = 5
        Me.txtPoint11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPoint10
        '
        Me.txtPoint10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoint10.Location = New System.Drawing.Point(1063, 234)
        Me.txtPoint10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint10.MaxLength = 14
        Me.txtPoint10.Name = "txtPoint10"
        Me.txtPoint10.Size = New System.Drawing.Size(243, 23)
        Me.txtPoint10.TabIndex = 4
        Me.txtPoint10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPoint9
        '
        Me.txtPoint9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoint9.Location = New System.Drawing.Point(1064, 188)
        Me.txtPoint9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint9.MaxLength = 14
        Me.txtPoint9.Name = "txtPoint9"
        Me.txtPoint9.Size = New System.Drawing.Size(243, 23)
        Me.txtPoint9.TabIndex = 3
        Me.txtPoint9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPoint8
        '
        Me.txtPoint8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoint8.Location = New System.Drawing.Point(1063, 142)
        Me.txtPoint8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint8.MaxLength = 14
        Me.txtPoint8.Name = "txtPoint8"
        Me.txtPoint8.Size = New System.Drawing.Size(243, 23)
        Me.txtPoint8.TabIndex = 2
        Me.txtPoint8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPoint14b
        '
        Me.txtPoint14b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint14b.Enabled = False
        Me.txtPoint14b.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint14b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoint14b.Location = New System.Drawing.Point(43, 694)
        Me.txtPoint14b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint14b.MaxLength = 150
        Me.txtPoint14b.Multiline = True
        Me.txtPoint14b.Name = "txtPoint14b"
        Me.txtPoint14b.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPoint14b.Size = New System.Drawing.Size(1263, 49)
        Me.txtPoint14b.TabIndex = 11
        '
        'txtPoint13b
        '
        Me.txtPoint13b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint13b.Enabled = False
        Me.txtPoint13b.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint13b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoint13b.Location = New System.Drawing.Point(43, 544)
        Me.txtPoint13b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint13b.MaxLength = 150
        Me.txtPoint13b.Multiline = True
        Me.txtPoint13b.Name = "txtPoint13b"
        Me.txtPoint13b.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPoint13b.Size = New System.Drawing.Size(1263, 49)
        Me.txtPoint13b.TabIndex = 9
        '
        'txtPoint12b
        '
        Me.txtPoint12b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint12b.Enabled = False
        Me.txtPoint12b.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint12b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoint12b.Location = New System.Drawing.Point(44, 391)
        Me.txtPoint12b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint12b.MaxLength = 150
        Me.txtPoint12b.Multiline = True
        Me.txtPoint12b.Name = "txtPoint12b"
        Me.txtPoint12b.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPoint12b.Size = New System.Drawing.Size(1263, 49)
        Me.txtPoint12b.TabIndex = 7
        '
        'txtPoint7
        '
        Me.txtPoint7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoint7.Location = New System.Drawing.Point(43, 73)
        Me.txtPoint7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint7.MaxLength = 500
        Me.txtPoint7.Multiline = True
        Me.txtPoint7.Name = "txtPoint7"
        Me.txtPoint7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPoint7.Size = New System.Drawing.Size(1263, 59)
        Me.txtPoint7.TabIndex = 1
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(40, 670)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(752, 17)
        Me.Label56.TabIndex = 115
        Me.Label56.Text = "(b)     If the answer to (a) above is 'yes', then give the details thereof, toget" & _
    "her with amount of income not so utilised."
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(4, 604)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(1172, 57)
        Me.Label57.TabIndex = 114
        Me.Label57.Text = resources.GetString("Label57.Text")
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(39, 517)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(745, 17)
        Me.Label54.TabIndex = 113
        Me.Label54.Text = "(b)     If the answer to (a) above is 'yes', then give the details of income so a" & _
    "pplied or ceased to be so accumulated"
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(4, 449)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(1159, 58)
        Me.Label55.TabIndex = 112
        Me.Label55.Text = resources.GetString("Label55.Text")
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(40, 369)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(721, 17)
        Me.Label53.TabIndex = 110
        Me.Label53.Text = "(b)     If the answer to (a) above is 'yes', then give details of income so appli" & _
    "ed or ceased to be so accumulated"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(5, 319)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(1157, 41)
        Me.Label52.TabIndex = 109
        Me.Label52.Text = resources.GetString("Label52.Text")
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(5, 282)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(1061, 18)
        Me.Label51.TabIndex = 108
        Me.Label51.Text = "11.   Amount of inclome, exceeding 15% of income of the year, accumulated in acc" & _
    "ordance with clause (a) of the third proviso to section 10(23C). *"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(15, 188)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(949, 18)
        Me.Label50.TabIndex = 107
        Me.Label50.Text = "9.   Amount of  income of the previous year applied during the year wholly and exclusively to the objects for which it is established *"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(5, 229)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(1053, 39)
        Me.Label49.TabIndex = 106
        Me.Label49.Text = resources.GetString("Label49.Text")
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(15, 135)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(1009, 44)
        Me.Label48.TabIndex = 105
        Me.Label48.Text = "8.   Total income of the previous year of the fund or trust or institution or any university or other educational institution or any hospital or  other medical institution *"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(15, 50)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(905, 17)
        Me.Label47.TabIndex = 104
        Me.Label47.Text = "7.   Nature of charitable/ religious/ educational/ philianthropic activity  [as referred to in sub-clauses (iv), (v), (vi) or (via) of section 10(23C)] *"
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(11, 12)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(1183, 26)
        Me.Label46.TabIndex = 103
        Me.Label46.Text = "Part B - Application of Income for charitable or religious or educational or phil" & _
    "anthropic purposes"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Panel3)
        Me.TabPage4.Controls.Add(Me.sprPoint15b)
        Me.TabPage4.Controls.Add(Me.cboPoint19a)
        Me.TabPage4.Controls.Add(Me.txtPoint18b)
        Me.TabPage4.Controls.Add(Me.cboPoint18a)
        Me.TabPage4.Controls.Add(Me.txtPoint17b)
        Me.TabPage4.Controls.Add(Me.cboPoint17a)
        Me.TabPage4.Controls.Add(Me.txtPoint19b)
        Me.TabPage4.Controls.Add(Me.txtPoint16c)
        Me.TabPage4.Controls.Add(Me.cboPoint16b)
        Me.TabPage4.Controls.Add(Me.cboPoint16a)
        Me.TabPage4.Controls.Add(Me.cboPoint15a)
        Me.TabPage4.Controls.Add(Me.Label69)
        Me.TabPage4.Controls.Add(Me.Label70)
        Me.TabPage4.Controls.Add(Me.Label67)
        Me.TabPage4.Controls.Add(Me.Label68)
        Me.TabPage4.Controls.Add(Me.Label66)
        Me.TabPage4.Controls.Add(Me.Label65)
        Me.TabPage4.Controls.Add(Me.Label64)
        Me.TabPage4.Controls.Add(Me.Label63)
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.TabPage4.Controls.Add(Me.Label58)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1336, 788)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Annexure C"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtPartCName)
        Me.Panel3.Controls.Add(Me.Label75)
        Me.Panel3.Controls.Add(Me.Label74)
        Me.Panel3.Controls.Add(Me.Label73)
        Me.Panel3.Controls.Add(Me.Label72)
        Me.Panel3.Controls.Add(Me.txtPartCMembershipNo)
        Me.Panel3.Controls.Add(Me.txtPartCPlace)
        Me.Panel3.Controls.Add(Me.txtPartCAddress)
        Me.Panel3.Controls.Add(Me.txtPartCDate)
        Me.Panel3.Controls.Add(Me.Label71)
        Me.Panel3.Location = New System.Drawing.Point(4, 734)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(33, 44)
        Me.Panel3.TabIndex = 147
        '
        'txtPartCName
        '
        Me.txtPartCName.BackColor = System.Drawing.Color.White
        Me.txtPartCName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartCName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartCName.Location = New System.Drawing.Point(840, 9)
        Me.txtPartCName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartCName.Name = "txtPartCName"
        Me.txtPartCName.ReadOnly = True
        Me.txtPartCName.Size = New System.Drawing.Size(439, 23)
        Me.txtPartCName.TabIndex = 14
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(40, 20)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(55, 17)
        Me.Label75.TabIndex = 139
        Me.Label75.Text = "Place *"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(40, 52)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(49, 17)
        Me.Label74.TabIndex = 138
        Me.Label74.Text = "Date *"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(621, 9)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(57, 17)
        Me.Label73.TabIndex = 140
        Me.Label73.Text = "Name *"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(621, 41)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(154, 17)
        Me.Label72.TabIndex = 141
        Me.Label72.Text = "Membership Number *"
        '
        'txtPartCMembershipNo
        '
        Me.txtPartCMembershipNo.BackColor = System.Drawing.Color.White
        Me.txtPartCMembershipNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartCMembershipNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartCMembershipNo.Location = New System.Drawing.Point(840, 37)
        Me.txtPartCMembershipNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartCMembershipNo.Name = "txtPartCMembershipNo"
        Me.txtPartCMembershipNo.ReadOnly = True
        Me.txtPartCMembershipNo.Size = New System.Drawing.Size(439, 23)
        Me.txtPartCMembershipNo.TabIndex = 15
        '
        'txtPartCPlace
        '
        Me.txtPartCPlace.BackColor = System.Drawing.Color.White
        Me.txtPartCPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartCPlace.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartCPlace.Location = New System.Drawing.Point(109, 18)
        Me.txtPartCPlace.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartCPlace.Name = "txtPartCPlace"
        Me.txtPartCPlace.ReadOnly = True
        Me.txtPartCPlace.Size = New System.Drawing.Size(218, 23)
        Me.txtPartCPlace.TabIndex = 12
        '
        'txtPartCAddress
        '
        Me.txtPartCAddress.BackColor = System.Drawing.Color.White
        Me.txtPartCAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartCAddress.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartCAddress.Location = New System.Drawing.Point(841, 65)
        Me.txtPartCAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartCAddress.Multiline = True
        Me.txtPartCAddress.Name = "txtPartCAddress"
        Me.txtPartCAddress.ReadOnly = True
        Me.txtPartCAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPartCAddress.Size = New System.Drawing.Size(439, 45)
        Me.txtPartCAddress.TabIndex = 16
        '
        'txtPartCDate
        '
        Me.txtPartCDate.BackColor = System.Drawing.Color.White
        Me.txtPartCDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartCDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartCDate.Location = New System.Drawing.Point(109, 48)
        Me.txtPartCDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartCDate.Mask = "00/00/0000"
        Me.txtPartCDate.Name = "txtPartCDate"
        Me.txtPartCDate.ReadOnly = True
        Me.txtPartCDate.Size = New System.Drawing.Size(218, 23)
        Me.txtPartCDate.TabIndex = 13
        Me.txtPartCDate.ValidatingType = GetType(Date)
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(621, 69)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(72, 17)
        Me.Label71.TabIndex = 146
        Me.Label71.Text = "Address *"
        '
        'sprPoint15b
        '
        Me.sprPoint15b.About = "3.0.2004.2005"
        Me.sprPoint15b.AccessibleDescription = "sprPoint15b, Sheet1, Row 0, Column 0, "
        Me.sprPoint15b.BackColor = System.Drawing.SystemColors.Control
        Me.sprPoint15b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPoint15b.EditModeReplace = True
        Me.sprPoint15b.Enabled = False
        Me.sprPoint15b.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPoint15b.Location = New System.Drawing.Point(59, 103)
        Me.sprPoint15b.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPoint15b.Name = "sprPoint15b"
        Me.sprPoint15b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPoint15b.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPoint15b_Sheet1})
        Me.sprPoint15b.Size = New System.Drawing.Size(906, 140)
        Me.sprPoint15b.TabIndex = 243
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPoint15b.TextTipAppearance = TipAppearance4
        Me.sprPoint15b.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPoint15b.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprPoint15b_Sheet1
        '
        Me.sprPoint15b_Sheet1.Reset()
        Me.sprPoint15b_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPoint15b_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPoint15b_Sheet1.ColumnCount = 3
        Me.sprPoint15b_Sheet1.ColumnHeader.RowCount = 3
        Me.sprPoint15b_Sheet1.RowCount = 1
        Me.sprPoint15b_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 3
        Me.sprPoint15b_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Investment or Deposit *"
        Me.sprPoint15b_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 3
        Me.sprPoint15b_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of Investment or Deposit *"
        Me.sprPoint15b_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 3
        Me.sprPoint15b_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Period of Investment of Deposit *"
        Me.sprPoint15b_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Honeydew
        Me.sprPoint15b_Sheet1.ColumnHeader.DefaultStyle.Border = LineBorder4
        Me.sprPoint15b_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPoint15b_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Navy
        Me.sprPoint15b_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPoint15b_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprPoint15b_Sheet1.ColumnHeader.Rows.Get(1).Height = 6.0!
        Me.sprPoint15b_Sheet1.ColumnHeader.Rows.Get(2).Height = 0.0!
        TextCellType3.MaxLength = 150
        TextCellType3.WordWrap = True
        Me.sprPoint15b_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.sprPoint15b_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPoint15b_Sheet1.Columns.Get(0).Width = 213.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0R
        Me.sprPoint15b_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprPoint15b_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprPoint15b_Sheet1.Columns.Get(1).Width = 203.0!
        TextCellType4.MaxLength = 35
        TextCellType4.WordWrap = True
        Me.sprPoint15b_Sheet1.Columns.Get(2).CellType = TextCellType4
        Me.sprPoint15b_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPoint15b_Sheet1.Columns.Get(2).Width = 208.0!
        Me.sprPoint15b_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprPoint15b_Sheet1.Rows.Get(0).Height = 21.0!
        Me.sprPoint15b_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cboPoint19a
        '
        Me.cboPoint19a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoint19a.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPoint19a.FormattingEnabled = True
        Me.cboPoint19a.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cboPoint19a.Location = New System.Drawing.Point(1199, 695)
        Me.cboPoint19a.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPoint19a.Name = "cboPoint19a"
        Me.cboPoint19a.Size = New System.Drawing.Size(93, 24)
        Me.cboPoint19a.TabIndex = 10
        '
        'txtPoint18b
        '
        Me.txtPoint18b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint18b.Enabled = False
        Me.txtPoint18b.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint18b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoint18b.Location = New System.Drawing.Point(59, 639)
        Me.txtPoint18b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint18b.MaxLength = 150
        Me.txtPoint18b.Multiline = True
        Me.txtPoint18b.Name = "txtPoint18b"
        Me.txtPoint18b.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPoint18b.Size = New System.Drawing.Size(1233, 49)
        Me.txtPoint18b.TabIndex = 9
        '
        'cboPoint18a
        '
        Me.cboPoint18a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoint18a.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPoint18a.FormattingEnabled = True
        Me.cboPoint18a.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cboPoint18a.Location = New System.Drawing.Point(1199, 558)
        Me.cboPoint18a.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPoint18a.Name = "cboPoint18a"
        Me.cboPoint18a.Size = New System.Drawing.Size(93, 24)
        Me.cboPoint18a.TabIndex = 8
        '
        'txtPoint17b
        '
        Me.txtPoint17b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint17b.Enabled = False
        Me.txtPoint17b.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint17b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoint17b.Location = New System.Drawing.Point(59, 485)
        Me.txtPoint17b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint17b.MaxLength = 150
        Me.txtPoint17b.Multiline = True
        Me.txtPoint17b.Name = "txtPoint17b"
        Me.txtPoint17b.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPoint17b.Size = New System.Drawing.Size(1234, 49)
        Me.txtPoint17b.TabIndex = 7
        '
        'cboPoint17a
        '
        Me.cboPoint17a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoint17a.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPoint17a.FormattingEnabled = True
        Me.cboPoint17a.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cboPoint17a.Location = New System.Drawing.Point(1199, 395)
        Me.cboPoint17a.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPoint17a.Name = "cboPoint17a"
        Me.cboPoint17a.Size = New System.Drawing.Size(93, 24)
        Me.cboPoint17a.TabIndex = 6
        '
        'txtPoint19b
        '
        Me.txtPoint19b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint19b.Enabled = False
        Me.txtPoint19b.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint19b.Location = New System.Drawing.Point(1029, 731)
        Me.txtPoint19b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint19b.MaxLength = 14
        Me.txtPoint19b.Name = "txtPoint19b"
        Me.txtPoint19b.Size = New System.Drawing.Size(263, 23)
        Me.txtPoint19b.TabIndex = 11
        Me.txtPoint19b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPoint16c
        '
        Me.txtPoint16c.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoint16c.Enabled = False
        Me.txtPoint16c.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint16c.Location = New System.Drawing.Point(1029, 354)
        Me.txtPoint16c.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoint16c.MaxLength = 14
        Me.txtPoint16c.Name = "txtPoint16c"
        Me.txtPoint16c.Size = New System.Drawing.Size(263, 23)
        Me.txtPoint16c.TabIndex = 5
        Me.txtPoint16c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboPoint16b
        '
        Me.cboPoint16b.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoint16b.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPoint16b.FormattingEnabled = True
        Me.cboPoint16b.Items.AddRange(New Object() {"Select", "Yes", "No", "NA"})
        Me.cboPoint16b.Location = New System.Drawing.Point(1199, 318)
        Me.cboPoint16b.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPoint16b.Name = "cboPoint16b"
        Me.cboPoint16b.Size = New System.Drawing.Size(93, 24)
        Me.cboPoint16b.TabIndex = 4
        '
        'cboPoint16a
        '
        Me.cboPoint16a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoint16a.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPoint16a.FormattingEnabled = True
        Me.cboPoint16a.Items.AddRange(New Object() {"Select", "Yes", "No", "NA"})
        Me.cboPoint16a.Location = New System.Drawing.Point(1199, 279)
        Me.cboPoint16a.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPoint16a.Name = "cboPoint16a"
        Me.cboPoint16a.Size = New System.Drawing.Size(93, 24)
        Me.cboPoint16a.TabIndex = 3
        '
        'cboPoint15a
        '
        Me.cboPoint15a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoint15a.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPoint15a.FormattingEnabled = True
        Me.cboPoint15a.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cboPoint15a.Location = New System.Drawing.Point(1199, 47)
        Me.cboPoint15a.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPoint15a.Name = "cboPoint15a"
        Me.cboPoint15a.Size = New System.Drawing.Size(95, 24)
        Me.cboPoint15a.TabIndex = 1
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(52, 613)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(841, 18)
        Me.Label69.TabIndex = 116
        Me.Label69.Text = "(b)    if the answer to (a) above is 'yes', then give details thereof, including " & _
    "the amount of such voluntary contribution."
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(13, 544)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(1197, 57)
        Me.Label70.TabIndex = 115
        Me.Label70.Text = resources.GetString("Label70.Text")
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(51, 732)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(975, 20)
        Me.Label67.TabIndex = 114
        Me.Label67.Text = "(b)    if the answer to (a) above is 'yes', then state the amount of such anonym" & _
    "ous donation."
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(11, 697)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(880, 18)
        Me.Label68.TabIndex = 113
        Me.Label68.Text = "19.    (a)    Whether any anonymous donation referred to in section 115 BBC was " & _
    "received during the year? *"
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(52, 458)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(891, 26)
        Me.Label66.TabIndex = 112
        Me.Label66.Text = "(b)    if the answer to (a) above is 'yes', then give details thereof, together " & _
    "with the amount of income so paid or credited."
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(13, 391)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(1156, 55)
        Me.Label65.TabIndex = 111
        Me.Label65.Text = resources.GetString("Label65.Text")
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(55, 357)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(652, 22)
        Me.Label64.TabIndex = 110
        Me.Label64.Text = "(c)    If the answer to (a) and/or (b) above is 'no',  then state the amount of such income."
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(55, 276)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(1112, 39)
        Me.Label63.TabIndex = 109
        Me.Label63.Text = "(a)    Whether the business was incidental to the attainment of the objectives of the fund or trust or institution or university or other educational institution           or hospital or other"
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(55, 324)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(708, 21)
        Me.Label62.TabIndex = 108
        Me.Label62.Text = "(b)    Whether separate books of account were maintained in respect of such busin" & _
    "ess? *"
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(15, 246)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(521, 18)
        Me.Label61.TabIndex = 107
        Me.Label61.Text = "16.    In relation to any income being profits and gains of business, -"
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(55, 80)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(481, 22)
        Me.Label60.TabIndex = 106
        Me.Label60.Text = "(b)    If the answer to (a) above is 'Yes', then give details as under:"
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(13, 37)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(1127, 39)
        Me.Label59.TabIndex = 105
        Me.Label59.Text = resources.GetString("Label59.Text")
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label58.Location = New System.Drawing.Point(15, 7)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(1183, 26)
        Me.Label58.TabIndex = 104
        Me.Label58.Text = "Part C - Other information"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.sprError)
        Me.TabPage5.Location = New System.Drawing.Point(4, 26)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Size = New System.Drawing.Size(1336, 788)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Validation Error"
        '
        'sprError
        '
        Me.sprError.About = "3.0.2004.2005"
        Me.sprError.AccessibleDescription = "sprError, Sheet1, Row 0, Column 0, "
        Me.sprError.BackColor = System.Drawing.SystemColors.Control
        Me.sprError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprError.EditModeReplace = True
        Me.sprError.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprError.Location = New System.Drawing.Point(17, 21)
        Me.sprError.Margin = New System.Windows.Forms.Padding(4)
        Me.sprError.Name = "sprError"
        Me.sprError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprError.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprError_Sheet1})
        Me.sprError.Size = New System.Drawing.Size(1286, 673)
        Me.sprError.TabIndex = 244
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprError.TextTipAppearance = TipAppearance3
        Me.sprError.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprError_Sheet1
        '
        Me.sprError_Sheet1.Reset()
        Me.sprError_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprError_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprError_Sheet1.ColumnCount = 2
        Me.sprError_Sheet1.RowCount = 50
        Me.sprError_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprError_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Error Description"
        Me.sprError_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "TabIndex"
        Me.sprError_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Honeydew
        Me.sprError_Sheet1.ColumnHeader.DefaultStyle.Border = LineBorder3
        Me.sprError_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Navy
        Me.sprError_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        TextCellType2.MaxLength = 60000
        TextCellType2.WordWrap = True
        Me.sprError_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprError_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprError_Sheet1.Columns.Get(0).Label = "Error Description"
        Me.sprError_Sheet1.Columns.Get(0).Locked = True
        Me.sprError_Sheet1.Columns.Get(0).Width = 910.0!
        Me.sprError_Sheet1.Columns.Get(1).Label = "TabIndex"
        Me.sprError_Sheet1.Columns.Get(1).Visible = False
        Me.sprError_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprError_Sheet1.Rows.Get(0).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(1).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(2).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(3).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(4).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(5).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(6).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(7).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(8).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(9).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(10).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(11).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(12).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(13).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(14).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(15).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(16).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(17).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(18).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(19).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(20).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(21).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(22).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(23).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(24).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(25).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(26).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(27).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(28).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(29).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(30).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(31).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(32).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(33).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(34).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(35).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(36).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(37).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(38).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(39).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(40).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(41).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(42).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(43).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(44).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(45).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(46).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(47).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(48).Height = 21.0!
        Me.sprError_Sheet1.Rows.Get(49).Height = 21.0!
        Me.sprError_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnViolet)
        Me.Panel1.Controls.Add(Me.btnGreen)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.brnPreview)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.btnCheckWithValidator)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.btnImportXML)
        Me.Panel1.Controls.Add(Me.btnGenerateJson)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1344, 69)
        Me.Panel1.TabIndex = 54
        '
        'btnViolet
        '
        Me.btnViolet.BackgroundImage = Global.DorraRex.My.Resources.Resources.VioletBackGround
        Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViolet.Location = New System.Drawing.Point(952, 4)
        Me.btnViolet.Margin = New System.Windows.Forms.Padding(4)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.Size = New System.Drawing.Size(35, 28)
        Me.btnViolet.TabIndex = 286
        Me.btnViolet.Text = "Button2"
        Me.btnViolet.UseVisualStyleBackColor = True
        Me.btnViolet.Visible = False
        '
        'btnGreen
        '
        Me.btnGreen.BackgroundImage = Global.DorraRex.My.Resources.Resources.BackGround12
        Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGreen.Location = New System.Drawing.Point(952, 28)
        Me.btnGreen.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.Size = New System.Drawing.Size(31, 28)
        Me.btnGreen.TabIndex = 285
        Me.btnGreen.Text = "Button1"
        Me.btnGreen.UseVisualStyleBackColor = True
        Me.btnGreen.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Gainsboro
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Navy
        Me.btnClose.Location = New System.Drawing.Point(755, 36)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(113, 30)
        Me.btnClose.TabIndex = 93
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.Gainsboro
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Navy
        Me.btnPrint.Location = New System.Drawing.Point(653, 36)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 30)
        Me.btnPrint.TabIndex = 202
        Me.btnPrint.Text = "&Print"
        Me.ToolTip1.SetToolTip(Me.btnPrint, "Click here to Print")
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'brnPreview
        '
        Me.brnPreview.BackColor = System.Drawing.Color.Gainsboro
        Me.brnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.brnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.brnPreview.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brnPreview.ForeColor = System.Drawing.Color.Navy
        Me.brnPreview.Location = New System.Drawing.Point(549, 36)
        Me.brnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.brnPreview.Name = "brnPreview"
        Me.brnPreview.Size = New System.Drawing.Size(103, 30)
        Me.brnPreview.TabIndex = 201
        Me.brnPreview.Text = "Pre&view"
        Me.ToolTip1.SetToolTip(Me.brnPreview, "Click here to Preview")
        Me.brnPreview.UseVisualStyleBackColor = False
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Blue
        Me.lblName.Location = New System.Drawing.Point(19, 22)
        Me.lblName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(404, 41)
        Me.lblName.TabIndex = 200
        Me.lblName.Text = "Chartered Information System"
        '
        'btnCheckWithValidator
        '
        Me.btnCheckWithValidator.BackColor = System.Drawing.Color.Gainsboro
        Me.btnCheckWithValidator.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCheckWithValidator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckWithValidator.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckWithValidator.ForeColor = System.Drawing.Color.Navy
        Me.btnCheckWithValidator.Location = New System.Drawing.Point(692, 5)
        Me.btnCheckWithValidator.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCheckWithValidator.Name = "btnCheckWithValidator"
        Me.btnCheckWithValidator.Size = New System.Drawing.Size(176, 30)
        Me.btnCheckWithValidator.TabIndex = 102
        Me.btnCheckWithValidator.Text = "Check With &Validator"
        Me.ToolTip1.SetToolTip(Me.btnCheckWithValidator, "Click here to Check With Validator")
        Me.btnCheckWithValidator.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(19, 0)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(123, 26)
        Me.Label39.TabIndex = 100
        Me.Label39.Text = "Form No. 10BB"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnImportXML
        '
        Me.btnImportXML.BackColor = System.Drawing.Color.Gainsboro
        Me.btnImportXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportXML.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportXML.ForeColor = System.Drawing.Color.Navy
        Me.btnImportXML.Location = New System.Drawing.Point(431, 36)
        Me.btnImportXML.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportXML.Name = "btnImportXML"
        Me.btnImportXML.Size = New System.Drawing.Size(117, 30)
        Me.btnImportXML.TabIndex = 92
        Me.btnImportXML.Text = "&Import Json"
        Me.ToolTip1.SetToolTip(Me.btnImportXML, "Click here to Import XML")
        Me.btnImportXML.UseVisualStyleBackColor = False
        '
        'btnGenerateJson
        '
        Me.btnGenerateJson.BackColor = System.Drawing.Color.Gainsboro
        Me.btnGenerateJson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGenerateJson.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateJson.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerateJson.ForeColor = System.Drawing.Color.Navy
        Me.btnGenerateJson.Location = New System.Drawing.Point(539, 5)
        Me.btnGenerateJson.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerateJson.Name = "btnGenerateJson"
        Me.btnGenerateJson.Size = New System.Drawing.Size(152, 30)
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
        Me.btnSave.Location = New System.Drawing.Point(431, 5)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(107, 30)
        Me.btnSave.TabIndex = 91
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'frm10BB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1344, 887)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm10BB"
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.sprPoint6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPoint6_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.sprPoint15b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPoint15b_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.sprError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprError_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
