Partial Class frm6B

    ' The first part of this form's designer code is not in this code: the part that creates its
    ' controls, lays out the buttons (Panel1), the tab control (Panel2) and the first page, then runs
    ' the parts that are (InitializeComponentPart2 to Part4). In its plainest working form.

    Public Sub New()
        InitializeComponent()
        ' Joined to the main window before it is shown, as frmBalanceSheet_PL is: Mono hangs when a shown
        ' form is made an MDI child (frm6B_Load's own assignment is then no change).
        MdiParent = frmMainForm
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.spr4raw = New FarPoint.Win.Spread.FpSpread()
        Me.spr4finished = New FarPoint.Win.Spread.FpSpread()
        Me.spr4finished_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.spr4by = New FarPoint.Win.Spread.FpSpread()
        Me.spr4by_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.spr4raw_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.spr7 = New FarPoint.Win.Spread.FpSpread()
        Me.spr7_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cbo7 = New System.Windows.Forms.ComboBox()
        Me.txt6b = New System.Windows.Forms.TextBox()
        Me.txt6aiv = New System.Windows.Forms.TextBox()
        Me.txt6aiii = New System.Windows.Forms.TextBox()
        Me.txt6aii = New System.Windows.Forms.TextBox()
        Me.txt6ai = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txt5ii = New System.Windows.Forms.TextBox()
        Me.cbo5i = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt9f = New System.Windows.Forms.TextBox()
        Me.txt9e = New System.Windows.Forms.TextBox()
        Me.txt9d = New System.Windows.Forms.TextBox()
        Me.txt9c = New System.Windows.Forms.TextBox()
        Me.spr9b = New FarPoint.Win.Spread.FpSpread()
        Me.spr9b_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.spr9a = New FarPoint.Win.Spread.FpSpread()
        Me.spr9a_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.spr8ii = New FarPoint.Win.Spread.FpSpread()
        Me.spr8ii_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cbo8ii = New System.Windows.Forms.ComboBox()
        Me.spr8i = New FarPoint.Win.Spread.FpSpread()
        Me.spr8i_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cbo8i = New System.Windows.Forms.ComboBox()
        Me.cbo8 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.spr12 = New FarPoint.Win.Spread.FpSpread()
        Me.spr12_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cbo12 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.spr11c = New FarPoint.Win.Spread.FpSpread()
        Me.spr11c_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.spr11b = New FarPoint.Win.Spread.FpSpread()
        Me.spr11b_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.spr11a = New FarPoint.Win.Spread.FpSpread()
        Me.spr11a_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.spr10 = New FarPoint.Win.Spread.FpSpread()
        Me.spr10_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cbo10 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.spr14iv = New FarPoint.Win.Spread.FpSpread()
        Me.spr14iv_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr14iii = New FarPoint.Win.Spread.FpSpread()
        Me.spr14iii_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr14ii = New FarPoint.Win.Spread.FpSpread()
        Me.spr14ii_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr14i = New FarPoint.Win.Spread.FpSpread()
        Me.spr14i_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbo14 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.spr13 = New FarPoint.Win.Spread.FpSpread()
        Me.spr13_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cbo13 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.spr15 = New FarPoint.Win.Spread.FpSpread()
        Me.spr15_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbo15b = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.cboi_we1 = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtdate1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.txtoffice = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtmy_our1 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtI_we1 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtMy_our2 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtMe_us1 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtMe_us2 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtMy_our3 = New System.Windows.Forms.TextBox()
        Me.txtcomments = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtMy_our4 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtMe_us3 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtMy_our5 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtdate2 = New System.Windows.Forms.MaskedTextBox()
        Me.txtdate3 = New System.Windows.Forms.MaskedTextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtofficer = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtMy_our6 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtdate4 = New System.Windows.Forms.MaskedTextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtorderNo = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtMe_us4 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtMy_our7 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.txtdate5 = New System.Windows.Forms.MaskedTextBox()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.txtOAddress = New System.Windows.Forms.TextBox()
        Me.txtMembership = New System.Windows.Forms.TextBox()
        Me.txtCAName = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.txt3ia = New System.Windows.Forms.TextBox()
        Me.cbo2ii = New System.Windows.Forms.ComboBox()
        Me.cbo2i = New System.Windows.Forms.ComboBox()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.txt3iii = New System.Windows.Forms.TextBox()
        Me.cbo3ii = New System.Windows.Forms.ComboBox()
        Me.txt3id = New System.Windows.Forms.TextBox()
        Me.txt3ic = New System.Windows.Forms.TextBox()
        Me.txt3ib = New System.Windows.Forms.TextBox()
        Me.txt2ii = New System.Windows.Forms.TextBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.btnGenerateXMl = New System.Windows.Forms.Button()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.btnImportXML = New System.Windows.Forms.Button()
        Me.txt15b = New System.Windows.Forms.TextBox()
        Me.txtFRN = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.mnuSpread = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.sprDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprAddRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprPreviewsheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstview = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnViolet = New System.Windows.Forms.Button()
        Me.btnGreen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtUdin3CB = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        CType(Me.spr4raw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr4finished, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr4finished_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr4by, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr4by_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr4raw_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr7_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr9b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr9b_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr9a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr9a_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr8ii, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr8ii_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr8i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr8i_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr12_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr11c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr11c_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr11b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr11b_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr11a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr11a_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr10_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr14iv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr14iv_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr14iii, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr14iii_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr14ii, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr14ii_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr14i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr14i_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr13_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr15_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1280, 40)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "&Save"
        Me.btnSave.TabIndex = 0
        Me.btnSave.Location = New System.Drawing.Point(8, 8)
        Me.btnSave.Size = New System.Drawing.Size(100, 24)
        Me.Panel1.Controls.Add(Me.btnGenerateXMl)
        Me.btnGenerateXMl.Name = "btnGenerateXMl"
        Me.btnGenerateXMl.Text = "&Generate XML"
        Me.btnGenerateXMl.TabIndex = 1
        Me.btnGenerateXMl.Location = New System.Drawing.Point(114, 8)
        Me.btnGenerateXMl.Size = New System.Drawing.Size(100, 24)
        Me.Panel1.Controls.Add(Me.btnImportXML)
        Me.btnImportXML.Name = "btnImportXML"
        Me.btnImportXML.Text = "&Import XML"
        Me.btnImportXML.TabIndex = 2
        Me.btnImportXML.Location = New System.Drawing.Point(220, 8)
        Me.btnImportXML.Size = New System.Drawing.Size(100, 24)
        Me.Panel1.Controls.Add(Me.btnValidate)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Text = "&Validate"
        Me.btnValidate.TabIndex = 3
        Me.btnValidate.Location = New System.Drawing.Point(326, 8)
        Me.btnValidate.Size = New System.Drawing.Size(100, 24)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Text = "Pre&view"
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Location = New System.Drawing.Point(432, 8)
        Me.btnPreview.Size = New System.Drawing.Size(100, 24)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Location = New System.Drawing.Point(538, 8)
        Me.btnPrint.Size = New System.Drawing.Size(100, 24)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "&Close"
        Me.btnClose.TabIndex = 6
        Me.btnClose.Location = New System.Drawing.Point(644, 8)
        Me.btnClose.Size = New System.Drawing.Size(100, 24)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = ""
        Me.lblName.TabIndex = 7
        Me.lblName.Location = New System.Drawing.Point(750, 8)
        Me.lblName.Size = New System.Drawing.Size(300, 24)
        Me.Panel1.Controls.Add(Me.btnViolet)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.Text = ""
        Me.btnViolet.TabIndex = 8
        Me.btnViolet.Location = New System.Drawing.Point(1056, 8)
        Me.btnViolet.Size = New System.Drawing.Size(100, 24)
        Me.btnViolet.Visible = False
        Me.Panel1.Controls.Add(Me.btnGreen)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.Text = ""
        Me.btnGreen.TabIndex = 9
        Me.btnGreen.Location = New System.Drawing.Point(1162, 8)
        Me.btnGreen.Size = New System.Drawing.Size(100, 24)
        Me.btnGreen.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.cboi_we1)
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.TabPage1.Controls.Add(Me.Label53)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.txtaddress)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.txtname)
        Me.TabPage1.Controls.Add(Me.Label59)
        Me.TabPage1.Controls.Add(Me.txtdate1)
        Me.TabPage1.Controls.Add(Me.Label58)
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Controls.Add(Me.txtBranch)
        Me.TabPage1.Controls.Add(Me.txtoffice)
        Me.TabPage1.Controls.Add(Me.Label60)
        Me.TabPage1.Controls.Add(Me.txtmy_our1)
        Me.TabPage1.Controls.Add(Me.Label64)
        Me.TabPage1.Controls.Add(Me.txtI_we1)
        Me.TabPage1.Controls.Add(Me.Label65)
        Me.TabPage1.Controls.Add(Me.Label68)
        Me.TabPage1.Controls.Add(Me.txtMy_our2)
        Me.TabPage1.Controls.Add(Me.Label67)
        Me.TabPage1.Controls.Add(Me.Label69)
        Me.TabPage1.Controls.Add(Me.txtMe_us1)
        Me.TabPage1.Controls.Add(Me.Label72)
        Me.TabPage1.Controls.Add(Me.txtMe_us2)
        Me.TabPage1.Controls.Add(Me.Label71)
        Me.TabPage1.Controls.Add(Me.Label70)
        Me.TabPage1.Controls.Add(Me.txtMy_our3)
        Me.TabPage1.Controls.Add(Me.txtcomments)
        Me.TabPage1.Controls.Add(Me.Label75)
        Me.TabPage1.Controls.Add(Me.txtMy_our4)
        Me.TabPage1.Controls.Add(Me.Label73)
        Me.TabPage1.Controls.Add(Me.txtMe_us3)
        Me.TabPage1.Controls.Add(Me.Label76)
        Me.TabPage1.Controls.Add(Me.txtMy_our5)
        Me.TabPage1.Controls.Add(Me.Label79)
        Me.TabPage1.Controls.Add(Me.Label78)
        Me.TabPage1.Controls.Add(Me.Label77)
        Me.TabPage1.Controls.Add(Me.Label80)
        Me.TabPage1.Controls.Add(Me.txtdate2)
        Me.TabPage1.Controls.Add(Me.txtdate3)
        Me.TabPage1.Controls.Add(Me.Label81)
        Me.TabPage1.Controls.Add(Me.Label84)
        Me.TabPage1.Controls.Add(Me.txtofficer)
        Me.TabPage1.Controls.Add(Me.Label83)
        Me.TabPage1.Controls.Add(Me.Label88)
        Me.TabPage1.Controls.Add(Me.Label87)
        Me.TabPage1.Controls.Add(Me.txtMy_our6)
        Me.TabPage1.Controls.Add(Me.Label86)
        Me.TabPage1.Controls.Add(Me.txtdate4)
        Me.TabPage1.Controls.Add(Me.Label85)
        Me.TabPage1.Controls.Add(Me.txtorderNo)
        Me.TabPage1.Controls.Add(Me.Label96)
        Me.TabPage1.Controls.Add(Me.Label95)
        Me.TabPage1.Controls.Add(Me.Label94)
        Me.TabPage1.Controls.Add(Me.Label93)
        Me.TabPage1.Controls.Add(Me.Label92)
        Me.TabPage1.Controls.Add(Me.Label91)
        Me.TabPage1.Controls.Add(Me.txtMe_us4)
        Me.TabPage1.Controls.Add(Me.Label90)
        Me.TabPage1.Controls.Add(Me.txtMy_our7)
        Me.TabPage1.Controls.Add(Me.Label97)
        Me.TabPage1.Controls.Add(Me.txtdate5)
        Me.TabPage1.Controls.Add(Me.txtPlace)
        Me.TabPage1.Controls.Add(Me.txtOAddress)
        Me.TabPage1.Controls.Add(Me.txtMembership)
        Me.TabPage1.Controls.Add(Me.txtCAName)
        Me.TabPage1.Controls.Add(Me.txtFRN)
        Me.TabPage1.Controls.Add(Me.Label61)
        Me.TabPage1.Controls.Add(Me.txtUdin3CB)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Form 6B"
        Me.TabPage1.Size = New System.Drawing.Size(1272, 659)
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(26, 200)
        Me.Label52.Size = New System.Drawing.Size(150, 24)
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "Label 52"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(182, 200)
        Me.Label63.Size = New System.Drawing.Size(150, 24)
        Me.Label63.Name = "Label63"
        Me.Label63.Text = "Label 63"
        '
        'txtBranch
        '
        Me.txtBranch.Location = New System.Drawing.Point(338, 200)
        Me.txtBranch.Name = "txtBranch"
        '
        'txtmy_our1
        '
        Me.txtmy_our1.Location = New System.Drawing.Point(644, 200)
        Me.txtmy_our1.Size = New System.Drawing.Size(150, 24)
        Me.txtmy_our1.Name = "txtmy_our1"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(800, 200)
        Me.Label64.Size = New System.Drawing.Size(150, 24)
        Me.Label64.Name = "Label64"
        Me.Label64.Text = "Label 64"
        '
        'txtI_we1
        '
        Me.txtI_we1.Location = New System.Drawing.Point(956, 200)
        Me.txtI_we1.Size = New System.Drawing.Size(150, 24)
        Me.txtI_we1.Name = "txtI_we1"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(26, 230)
        Me.Label65.Size = New System.Drawing.Size(150, 24)
        Me.Label65.Name = "Label65"
        Me.Label65.Text = "Label 65"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(182, 230)
        Me.Label68.Size = New System.Drawing.Size(150, 24)
        Me.Label68.Name = "Label68"
        Me.Label68.Text = "Label 68"
        '
        'txtMy_our2
        '
        Me.txtMy_our2.Location = New System.Drawing.Point(338, 230)
        Me.txtMy_our2.Size = New System.Drawing.Size(150, 24)
        Me.txtMy_our2.Name = "txtMy_our2"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(494, 230)
        Me.Label67.Size = New System.Drawing.Size(150, 24)
        Me.Label67.Name = "Label67"
        Me.Label67.Text = "Label 67"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(650, 230)
        Me.Label69.Size = New System.Drawing.Size(150, 24)
        Me.Label69.Name = "Label69"
        Me.Label69.Text = "Label 69"
        '
        'txtMe_us1
        '
        Me.txtMe_us1.Location = New System.Drawing.Point(806, 230)
        Me.txtMe_us1.Size = New System.Drawing.Size(150, 24)
        Me.txtMe_us1.Name = "txtMe_us1"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(962, 230)
        Me.Label72.Size = New System.Drawing.Size(150, 24)
        Me.Label72.Name = "Label72"
        Me.Label72.Text = "Label 72"
        '
        'txtMe_us2
        '
        Me.txtMe_us2.Location = New System.Drawing.Point(26, 260)
        Me.txtMe_us2.Size = New System.Drawing.Size(150, 24)
        Me.txtMe_us2.Name = "txtMe_us2"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(182, 260)
        Me.Label71.Size = New System.Drawing.Size(150, 24)
        Me.Label71.Name = "Label71"
        Me.Label71.Text = "Label 71"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(338, 260)
        Me.Label70.Size = New System.Drawing.Size(150, 24)
        Me.Label70.Name = "Label70"
        Me.Label70.Text = "Label 70"
        '
        'txtMy_our3
        '
        Me.txtMy_our3.Location = New System.Drawing.Point(494, 260)
        Me.txtMy_our3.Size = New System.Drawing.Size(150, 24)
        Me.txtMy_our3.Name = "txtMy_our3"
        '
        'txtcomments
        '
        Me.txtcomments.Location = New System.Drawing.Point(650, 260)
        Me.txtcomments.Size = New System.Drawing.Size(300, 24)
        Me.txtcomments.Name = "txtcomments"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(956, 260)
        Me.Label75.Size = New System.Drawing.Size(150, 24)
        Me.Label75.Name = "Label75"
        Me.Label75.Text = "Label 75"
        '
        'txtMy_our4
        '
        Me.txtMy_our4.Location = New System.Drawing.Point(26, 290)
        Me.txtMy_our4.Size = New System.Drawing.Size(150, 24)
        Me.txtMy_our4.Name = "txtMy_our4"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(182, 290)
        Me.Label73.Size = New System.Drawing.Size(150, 24)
        Me.Label73.Name = "Label73"
        Me.Label73.Text = "Label 73"
        '
        'txtMe_us3
        '
        Me.txtMe_us3.Location = New System.Drawing.Point(338, 290)
        Me.txtMe_us3.Size = New System.Drawing.Size(150, 24)
        Me.txtMe_us3.Name = "txtMe_us3"
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(494, 290)
        Me.Label76.Size = New System.Drawing.Size(150, 24)
        Me.Label76.Name = "Label76"
        Me.Label76.Text = "Label 76"
        '
        'txtMy_our5
        '
        Me.txtMy_our5.Location = New System.Drawing.Point(650, 290)
        Me.txtMy_our5.Size = New System.Drawing.Size(150, 24)
        Me.txtMy_our5.Name = "txtMy_our5"
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(806, 290)
        Me.Label79.Size = New System.Drawing.Size(150, 24)
        Me.Label79.Name = "Label79"
        Me.Label79.Text = "Label 79"
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(962, 290)
        Me.Label78.Size = New System.Drawing.Size(150, 24)
        Me.Label78.Name = "Label78"
        Me.Label78.Text = "Label 78"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(26, 320)
        Me.Label77.Size = New System.Drawing.Size(150, 24)
        Me.Label77.Name = "Label77"
        Me.Label77.Text = "Label 77"
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(182, 320)
        Me.Label80.Size = New System.Drawing.Size(150, 24)
        Me.Label80.Name = "Label80"
        Me.Label80.Text = "Label 80"
        '
        'txtdate2
        '
        Me.txtdate2.Location = New System.Drawing.Point(338, 320)
        Me.txtdate2.Size = New System.Drawing.Size(150, 24)
        Me.txtdate2.Name = "txtdate2"
        Me.txtdate2.Mask = "00/00/0000"
        '
        'txtdate3
        '
        Me.txtdate3.Location = New System.Drawing.Point(494, 320)
        Me.txtdate3.Size = New System.Drawing.Size(150, 24)
        Me.txtdate3.Name = "txtdate3"
        Me.txtdate3.Mask = "00/00/0000"
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(650, 320)
        Me.Label81.Size = New System.Drawing.Size(150, 24)
        Me.Label81.Name = "Label81"
        Me.Label81.Text = "Label 81"
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(806, 320)
        Me.Label84.Size = New System.Drawing.Size(150, 24)
        Me.Label84.Name = "Label84"
        Me.Label84.Text = "Label 84"
        '
        'txtofficer
        '
        Me.txtofficer.Location = New System.Drawing.Point(962, 320)
        Me.txtofficer.Size = New System.Drawing.Size(150, 24)
        Me.txtofficer.Name = "txtofficer"
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(26, 350)
        Me.Label83.Size = New System.Drawing.Size(150, 24)
        Me.Label83.Name = "Label83"
        Me.Label83.Text = "Label 83"
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(182, 350)
        Me.Label88.Size = New System.Drawing.Size(150, 24)
        Me.Label88.Name = "Label88"
        Me.Label88.Text = "Label 88"
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(338, 350)
        Me.Label87.Size = New System.Drawing.Size(150, 24)
        Me.Label87.Name = "Label87"
        Me.Label87.Text = "Label 87"
        '
        'txtMy_our6
        '
        Me.txtMy_our6.Location = New System.Drawing.Point(494, 350)
        Me.txtMy_our6.Size = New System.Drawing.Size(150, 24)
        Me.txtMy_our6.Name = "txtMy_our6"
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(650, 350)
        Me.Label86.Size = New System.Drawing.Size(150, 24)
        Me.Label86.Name = "Label86"
        Me.Label86.Text = "Label 86"
        '
        'txtdate4
        '
        Me.txtdate4.Location = New System.Drawing.Point(806, 350)
        Me.txtdate4.Size = New System.Drawing.Size(150, 24)
        Me.txtdate4.Name = "txtdate4"
        Me.txtdate4.Mask = "00/00/0000"
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(962, 350)
        Me.Label85.Size = New System.Drawing.Size(150, 24)
        Me.Label85.Name = "Label85"
        Me.Label85.Text = "Label 85"
        '
        'txtorderNo
        '
        Me.txtorderNo.Location = New System.Drawing.Point(26, 380)
        Me.txtorderNo.Size = New System.Drawing.Size(150, 24)
        Me.txtorderNo.Name = "txtorderNo"
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(182, 380)
        Me.Label96.Size = New System.Drawing.Size(150, 24)
        Me.Label96.Name = "Label96"
        Me.Label96.Text = "Label 96"
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(338, 380)
        Me.Label95.Size = New System.Drawing.Size(150, 24)
        Me.Label95.Name = "Label95"
        Me.Label95.Text = "Label 95"
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(494, 380)
        Me.Label94.Size = New System.Drawing.Size(150, 24)
        Me.Label94.Name = "Label94"
        Me.Label94.Text = "Label 94"
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(650, 380)
        Me.Label93.Size = New System.Drawing.Size(150, 24)
        Me.Label93.Name = "Label93"
        Me.Label93.Text = "Label 93"
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(806, 380)
        Me.Label92.Size = New System.Drawing.Size(150, 24)
        Me.Label92.Name = "Label92"
        Me.Label92.Text = "Label 92"
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(962, 380)
        Me.Label91.Size = New System.Drawing.Size(150, 24)
        Me.Label91.Name = "Label91"
        Me.Label91.Text = "Label 91"
        '
        'txtMe_us4
        '
        Me.txtMe_us4.Location = New System.Drawing.Point(26, 410)
        Me.txtMe_us4.Size = New System.Drawing.Size(150, 24)
        Me.txtMe_us4.Name = "txtMe_us4"
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(182, 410)
        Me.Label90.Size = New System.Drawing.Size(150, 24)
        Me.Label90.Name = "Label90"
        Me.Label90.Text = "Label 90"
        '
        'txtMy_our7
        '
        Me.txtMy_our7.Location = New System.Drawing.Point(338, 410)
        Me.txtMy_our7.Size = New System.Drawing.Size(150, 24)
        Me.txtMy_our7.Name = "txtMy_our7"
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(494, 410)
        Me.Label97.Size = New System.Drawing.Size(150, 24)
        Me.Label97.Name = "Label97"
        Me.Label97.Text = "Label 97"
        '
        'txtdate5
        '
        Me.txtdate5.Location = New System.Drawing.Point(650, 410)
        Me.txtdate5.Size = New System.Drawing.Size(150, 24)
        Me.txtdate5.Name = "txtdate5"
        Me.txtdate5.Mask = "00/00/0000"
        '
        'txtPlace
        '
        Me.txtPlace.Location = New System.Drawing.Point(806, 410)
        Me.txtPlace.Size = New System.Drawing.Size(150, 24)
        Me.txtPlace.Name = "txtPlace"
        '
        'txtOAddress
        '
        Me.txtOAddress.Location = New System.Drawing.Point(26, 440)
        Me.txtOAddress.Size = New System.Drawing.Size(300, 24)
        Me.txtOAddress.Name = "txtOAddress"
        '
        'txtMembership
        '
        Me.txtMembership.Location = New System.Drawing.Point(332, 440)
        Me.txtMembership.Size = New System.Drawing.Size(150, 24)
        Me.txtMembership.Name = "txtMembership"
        '
        'txtCAName
        '
        Me.txtCAName.Location = New System.Drawing.Point(488, 440)
        Me.txtCAName.Size = New System.Drawing.Size(150, 24)
        Me.txtCAName.Name = "txtCAName"
        '
        'txtFRN
        '
        Me.txtFRN.Location = New System.Drawing.Point(644, 440)
        Me.txtFRN.Size = New System.Drawing.Size(150, 24)
        Me.txtFRN.Name = "txtFRN"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(800, 440)
        Me.Label61.Size = New System.Drawing.Size(150, 24)
        Me.Label61.Name = "Label61"
        Me.Label61.Text = "Label 61"
        '
        'txtUdin3CB
        '
        Me.txtUdin3CB.Location = New System.Drawing.Point(956, 440)
        Me.txtUdin3CB.Size = New System.Drawing.Size(150, 24)
        Me.txtUdin3CB.Name = "txtUdin3CB"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(26, 470)
        Me.Label62.Size = New System.Drawing.Size(150, 24)
        Me.Label62.Name = "Label62"
        Me.Label62.Text = "Label 62"
        Me.Text = "Form 6B"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
