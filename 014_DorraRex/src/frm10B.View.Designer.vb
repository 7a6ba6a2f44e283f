Partial Class frm10B

    ' The designer code of this form is not in this code: its plainest working view. Each declared
    ' control is created under the parent the code implies (the buttons on Panel1, the tab pages in
    ' TabControl1 on Panel2, the grids with their sheets), in a plain layout, with the list entries
    ' and column counts that the form's code reads.

    Public Sub New()
        InitializeComponent()
        ' Joined to the main window before it is shown, as frmBalanceSheet_PL is: Mono hangs when a shown
        ' form is made an MDI child (frm10B_Load's own assignment is then no change).
        MdiParent = frmMainForm
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboI = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.cbotrustInst9Flag = New System.Windows.Forms.ComboBox()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.lbl6 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.lblAnnex1 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cboAnn2 = New System.Windows.Forms.ComboBox()
        Me.txtAnn1 = New System.Windows.Forms.TextBox()
        Me.cboAnn3a = New System.Windows.Forms.ComboBox()
        Me.txtAnn2b = New System.Windows.Forms.TextBox()
        Me.txtAnn3 = New System.Windows.Forms.TextBox()
        Me.cboAnn3c = New System.Windows.Forms.ComboBox()
        Me.sprPoint4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPoint4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboAnn4 = New System.Windows.Forms.ComboBox()
        Me.txtAnn6 = New System.Windows.Forms.TextBox()
        Me.cboAnn6 = New System.Windows.Forms.ComboBox()
        Me.txtAnn5 = New System.Windows.Forms.TextBox()
        Me.txtAnn7 = New System.Windows.Forms.TextBox()
        Me.cboAnn7 = New System.Windows.Forms.ComboBox()
        Me.txtAnn8c = New System.Windows.Forms.TextBox()
        Me.txtAnn8b = New System.Windows.Forms.TextBox()
        Me.txtAnn8a = New System.Windows.Forms.TextBox()
        Me.cboAnn8a = New System.Windows.Forms.ComboBox()
        Me.cboAnn8c = New System.Windows.Forms.ComboBox()
        Me.cboAnn8b = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.btnCheckWithValidator = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnImportjson = New System.Windows.Forms.Button()
        Me.btnGenerateJson = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.sprError = New FarPoint.Win.Spread.FpSpread()
        Me.sprError_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.CboCAName = New System.Windows.Forms.ComboBox()
        Me.txtdate = New System.Windows.Forms.MaskedTextBox()
        Me.txtCAaddr = New System.Windows.Forms.TextBox()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.txtmembership = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblPart21 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblPart22 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblPart23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblPart25 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblPart24 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblPart27 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblPart28 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblPart26 = New System.Windows.Forms.Label()
        Me.cboPart28 = New System.Windows.Forms.ComboBox()
        Me.sprPart28 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPart28_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPart21 = New System.Windows.Forms.ComboBox()
        Me.sprPart21 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPart21_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPart23 = New System.Windows.Forms.ComboBox()
        Me.sprPart23 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPart23_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPart22 = New System.Windows.Forms.ComboBox()
        Me.sprPart22 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPart22_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPart26 = New System.Windows.Forms.ComboBox()
        Me.sprPart26 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPart26_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPart25 = New System.Windows.Forms.ComboBox()
        Me.sprPart25 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPart25_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPart24 = New System.Windows.Forms.ComboBox()
        Me.sprPart24 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPart24_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPart27 = New System.Windows.Forms.ComboBox()
        Me.sprPart27 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPart27_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.sprPart3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPart3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtPart1Total4 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtPart2Total1 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtPart2Total2 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtPart2Total4 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtPart2Total3 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtPart2Total5 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtPart2Total8 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtPart2Total7 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtPart2Total6 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblForm = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtFirmRegNo = New System.Windows.Forms.TextBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnViolet = New System.Windows.Forms.Button()
        Me.btnGreen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFirmName = New System.Windows.Forms.TextBox()
        Me.txtUdin3CB = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.deemIncmAmt = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.cboverSalut2 = New System.Windows.Forms.ComboBox()
        Me.cboverSalut3 = New System.Windows.Forms.ComboBox()
        Me.cbotrustInst10Flag = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.cbotrustInst1Flag = New System.Windows.Forms.ComboBox()
        Me.cbotrustInst2Flag = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cbotrustInst3Flag = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.cbotrustInst8Flag = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.cbotrustInst7Flag = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cbotrustInst6Flag = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.cbotrustInst5Flag = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.cbotrustInst4Flag = New System.Windows.Forms.ComboBox()
        Me.nonCharRegAmt = New System.Windows.Forms.TextBox()
        Me.invstDepAmt = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.nonUtlAmt = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.auditDt = New System.Windows.Forms.MaskedTextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cboYearEndedAY = New System.Windows.Forms.ComboBox()
        Me.txttotSweet = New System.Windows.Forms.TextBox()
        Me.txttotPreference = New System.Windows.Forms.TextBox()
        Me.txtTotEquityShare = New System.Windows.Forms.TextBox()
        Me.txtIncomeInv = New System.Windows.Forms.TextBox()
        Me.txtNominalInvest = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt3 = New System.Windows.Forms.MaskedTextBox()
        Me.txt2 = New System.Windows.Forms.MaskedTextBox()
        Me.txt1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.sprPoint4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPoint4_Sheet1})
        Me.sprPoint4_Sheet1.SheetName = "Sheet1"
        Me.sprError.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprError_Sheet1})
        Me.sprError_Sheet1.SheetName = "Sheet1"
        Me.sprPart28.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPart28_Sheet1})
        Me.sprPart28_Sheet1.SheetName = "Sheet1"
        Me.sprPart21.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPart21_Sheet1})
        Me.sprPart21_Sheet1.SheetName = "Sheet1"
        Me.sprPart23.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPart23_Sheet1})
        Me.sprPart23_Sheet1.SheetName = "Sheet1"
        Me.sprPart22.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPart22_Sheet1})
        Me.sprPart22_Sheet1.SheetName = "Sheet1"
        Me.sprPart26.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPart26_Sheet1})
        Me.sprPart26_Sheet1.SheetName = "Sheet1"
        Me.sprPart25.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPart25_Sheet1})
        Me.sprPart25_Sheet1.SheetName = "Sheet1"
        Me.sprPart24.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPart24_Sheet1})
        Me.sprPart24_Sheet1.SheetName = "Sheet1"
        Me.sprPart27.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPart27_Sheet1})
        Me.sprPart27_Sheet1.SheetName = "Sheet1"
        Me.sprPart3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPart3_Sheet1})
        Me.sprPart3_Sheet1.SheetName = "Sheet1"
        'Panel2
        Me.Controls.Add(Me.Panel2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 1
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Size = New System.Drawing.Size(1200, 660)
        'Panel1
        Me.Controls.Add(Me.Panel1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 2
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Size = New System.Drawing.Size(1200, 40)
        'btnSave
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 3
        Me.btnSave.Location = New System.Drawing.Point(8, 8)
        Me.btnSave.Size = New System.Drawing.Size(100, 24)
        Me.btnSave.Text = "&Save"
        'btnGenerateJson
        Me.Panel1.Controls.Add(Me.btnGenerateJson)
        Me.btnGenerateJson.Name = "btnGenerateJson"
        Me.btnGenerateJson.TabIndex = 4
        Me.btnGenerateJson.Location = New System.Drawing.Point(114, 8)
        Me.btnGenerateJson.Size = New System.Drawing.Size(100, 24)
        Me.btnGenerateJson.Text = "&Generate Json"
        'btnImportjson
        Me.Panel1.Controls.Add(Me.btnImportjson)
        Me.btnImportjson.Name = "btnImportjson"
        Me.btnImportjson.TabIndex = 5
        Me.btnImportjson.Location = New System.Drawing.Point(220, 8)
        Me.btnImportjson.Size = New System.Drawing.Size(100, 24)
        Me.btnImportjson.Text = "&Import Json"
        'btnCheckWithValidator
        Me.Panel1.Controls.Add(Me.btnCheckWithValidator)
        Me.btnCheckWithValidator.Name = "btnCheckWithValidator"
        Me.btnCheckWithValidator.TabIndex = 6
        Me.btnCheckWithValidator.Location = New System.Drawing.Point(326, 8)
        Me.btnCheckWithValidator.Size = New System.Drawing.Size(100, 24)
        Me.btnCheckWithValidator.Text = "&Validate"
        'btnPreview
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.TabIndex = 7
        Me.btnPreview.Location = New System.Drawing.Point(432, 8)
        Me.btnPreview.Size = New System.Drawing.Size(100, 24)
        Me.btnPreview.Text = "Pre&view"
        'btnPrint
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.TabIndex = 8
        Me.btnPrint.Location = New System.Drawing.Point(538, 8)
        Me.btnPrint.Size = New System.Drawing.Size(100, 24)
        Me.btnPrint.Text = "&Print"
        'btnClose
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 9
        Me.btnClose.Location = New System.Drawing.Point(644, 8)
        Me.btnClose.Size = New System.Drawing.Size(100, 24)
        Me.btnClose.Text = "&Close"
        'lblName
        Me.Panel1.Controls.Add(Me.lblName)
        Me.lblName.Name = "lblName"
        Me.lblName.TabIndex = 10
        Me.lblName.Location = New System.Drawing.Point(750, 8)
        Me.lblName.Size = New System.Drawing.Size(150, 24)
        Me.lblName.Text = ""
        'lblForm
        Me.Panel1.Controls.Add(Me.lblForm)
        Me.lblForm.Name = "lblForm"
        Me.lblForm.TabIndex = 11
        Me.lblForm.Location = New System.Drawing.Point(906, 8)
        Me.lblForm.Size = New System.Drawing.Size(150, 24)
        Me.lblForm.Text = "Form 10B"
        'btnViolet
        Me.Panel1.Controls.Add(Me.btnViolet)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.TabIndex = 12
        Me.btnViolet.Location = New System.Drawing.Point(1062, 8)
        Me.btnViolet.Size = New System.Drawing.Size(100, 24)
        Me.btnViolet.Text = ""
        Me.btnViolet.Visible = False
        'btnGreen
        Me.Panel1.Controls.Add(Me.btnGreen)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.TabIndex = 13
        Me.btnGreen.Location = New System.Drawing.Point(8, 38)
        Me.btnGreen.Size = New System.Drawing.Size(100, 24)
        Me.btnGreen.Text = ""
        Me.btnGreen.Visible = False
        'TabControl1
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 14
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        'TabPage1
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 15
        Me.TabPage1.Location = New System.Drawing.Point(8, 8)
        Me.TabPage1.Size = New System.Drawing.Size(150, 24)
        Me.TabPage1.Text = "Form 10B"
        Me.TabPage1.AutoScroll = True
        'TabPage2
        Me.TabControl1.TabPages.Add(Me.TabPage2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.TabIndex = 16
        Me.TabPage2.Location = New System.Drawing.Point(164, 8)
        Me.TabPage2.Size = New System.Drawing.Size(150, 24)
        Me.TabPage2.Text = "Annexure"
        Me.TabPage2.AutoScroll = True
        'TabPage3
        Me.TabControl1.TabPages.Add(Me.TabPage3)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.TabIndex = 17
        Me.TabPage3.Location = New System.Drawing.Point(320, 8)
        Me.TabPage3.Size = New System.Drawing.Size(150, 24)
        Me.TabPage3.Text = "Part II"
        Me.TabPage3.AutoScroll = True
        'TabPage4
        Me.TabControl1.TabPages.Add(Me.TabPage4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.TabIndex = 18
        Me.TabPage4.Location = New System.Drawing.Point(476, 8)
        Me.TabPage4.Size = New System.Drawing.Size(150, 24)
        Me.TabPage4.Text = "Part III"
        Me.TabPage4.AutoScroll = True
        'TabPage5
        Me.TabControl1.TabPages.Add(Me.TabPage5)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.TabIndex = 19
        Me.TabPage5.Location = New System.Drawing.Point(632, 8)
        Me.TabPage5.Size = New System.Drawing.Size(150, 24)
        Me.TabPage5.Text = "Validation Errors"
        'Label2
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 20
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Size = New System.Drawing.Size(150, 24)
        Me.Label2.Text = "Label 2"
        'cboI
        Me.TabPage1.Controls.Add(Me.cboI)
        Me.cboI.Name = "cboI"
        Me.cboI.TabIndex = 21
        Me.cboI.Location = New System.Drawing.Point(164, 8)
        Me.cboI.Size = New System.Drawing.Size(150, 24)
        Me.cboI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboI.Items.AddRange(New Object() {"Select", "I", "We"})
        'Label4
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 22
        Me.Label4.Location = New System.Drawing.Point(320, 8)
        Me.Label4.Size = New System.Drawing.Size(150, 24)
        Me.Label4.Text = "Label 4"
        'Label3
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 23
        Me.Label3.Location = New System.Drawing.Point(476, 8)
        Me.Label3.Size = New System.Drawing.Size(150, 24)
        Me.Label3.Text = "Label 3"
        'txtName
        Me.TabPage1.Controls.Add(Me.txtName)
        Me.txtName.Name = "txtName"
        Me.txtName.TabIndex = 24
        Me.txtName.Location = New System.Drawing.Point(632, 8)
        Me.txtName.Size = New System.Drawing.Size(150, 24)
        'Label5
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 25
        Me.Label5.Location = New System.Drawing.Point(788, 8)
        Me.Label5.Size = New System.Drawing.Size(150, 24)
        Me.Label5.Text = "Label 5"
        'lbl2
        Me.TabPage1.Controls.Add(Me.lbl2)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.TabIndex = 26
        Me.lbl2.Location = New System.Drawing.Point(944, 8)
        Me.lbl2.Size = New System.Drawing.Size(150, 24)
        Me.lbl2.Text = "2"
        'cbotrustInst9Flag
        Me.TabPage1.Controls.Add(Me.cbotrustInst9Flag)
        Me.cbotrustInst9Flag.Name = "cbotrustInst9Flag"
        Me.cbotrustInst9Flag.TabIndex = 27
        Me.cbotrustInst9Flag.Location = New System.Drawing.Point(8, 38)
        Me.cbotrustInst9Flag.Size = New System.Drawing.Size(150, 24)
        Me.cbotrustInst9Flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotrustInst9Flag.Items.AddRange(New Object() {"Select", "Trust", "Institution"})
        'txtComments
        Me.TabPage1.Controls.Add(Me.txtComments)
        Me.txtComments.Name = "txtComments"
        Me.txtComments.TabIndex = 28
        Me.txtComments.Location = New System.Drawing.Point(164, 38)
        Me.txtComments.Size = New System.Drawing.Size(300, 24)
        'lbl3
        Me.TabPage1.Controls.Add(Me.lbl3)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.TabIndex = 29
        Me.lbl3.Location = New System.Drawing.Point(470, 38)
        Me.lbl3.Size = New System.Drawing.Size(150, 24)
        Me.lbl3.Text = "3"
        'lbl4
        Me.TabPage1.Controls.Add(Me.lbl4)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.TabIndex = 30
        Me.lbl4.Location = New System.Drawing.Point(626, 38)
        Me.lbl4.Size = New System.Drawing.Size(150, 24)
        Me.lbl4.Text = "4"
        'lbl5
        Me.TabPage1.Controls.Add(Me.lbl5)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.TabIndex = 31
        Me.lbl5.Location = New System.Drawing.Point(782, 38)
        Me.lbl5.Size = New System.Drawing.Size(150, 24)
        Me.lbl5.Text = "5"
        'lbl6
        Me.TabPage1.Controls.Add(Me.lbl6)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.TabIndex = 32
        Me.lbl6.Location = New System.Drawing.Point(938, 38)
        Me.lbl6.Size = New System.Drawing.Size(150, 24)
        Me.lbl6.Text = "6"
        'Label23
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 33
        Me.Label23.Location = New System.Drawing.Point(8, 68)
        Me.Label23.Size = New System.Drawing.Size(150, 24)
        Me.Label23.Text = "Label 23"
        'Label175
        Me.TabPage1.Controls.Add(Me.Label175)
        Me.Label175.Name = "Label175"
        Me.Label175.TabIndex = 34
        Me.Label175.Location = New System.Drawing.Point(164, 68)
        Me.Label175.Size = New System.Drawing.Size(150, 24)
        Me.Label175.Text = "Label 175"
        'Label65
        Me.TabPage1.Controls.Add(Me.Label65)
        Me.Label65.Name = "Label65"
        Me.Label65.TabIndex = 35
        Me.Label65.Location = New System.Drawing.Point(320, 68)
        Me.Label65.Size = New System.Drawing.Size(150, 24)
        Me.Label65.Text = "Label 65"
        'Label63
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 36
        Me.Label63.Location = New System.Drawing.Point(476, 68)
        Me.Label63.Size = New System.Drawing.Size(150, 24)
        Me.Label63.Text = "Label 63"
        'Label59
        Me.TabPage1.Controls.Add(Me.Label59)
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 37
        Me.Label59.Location = New System.Drawing.Point(632, 68)
        Me.Label59.Size = New System.Drawing.Size(150, 24)
        Me.Label59.Text = "Label 59"
        'Label67
        Me.TabPage1.Controls.Add(Me.Label67)
        Me.Label67.Name = "Label67"
        Me.Label67.TabIndex = 38
        Me.Label67.Location = New System.Drawing.Point(788, 68)
        Me.Label67.Size = New System.Drawing.Size(150, 24)
        Me.Label67.Text = "Label 67"
        'lbl1
        Me.TabPage1.Controls.Add(Me.lbl1)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.TabIndex = 39
        Me.lbl1.Location = New System.Drawing.Point(944, 68)
        Me.lbl1.Size = New System.Drawing.Size(150, 24)
        Me.lbl1.Text = "1"
        'txtPAN
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.TabIndex = 40
        Me.txtPAN.Location = New System.Drawing.Point(8, 98)
        Me.txtPAN.Size = New System.Drawing.Size(150, 24)
        'CboCAName
        Me.TabPage1.Controls.Add(Me.CboCAName)
        Me.CboCAName.Name = "CboCAName"
        Me.CboCAName.TabIndex = 41
        Me.CboCAName.Location = New System.Drawing.Point(164, 98)
        Me.CboCAName.Size = New System.Drawing.Size(220, 24)
        'txtdate
        Me.TabPage1.Controls.Add(Me.txtdate)
        Me.txtdate.Name = "txtdate"
        Me.txtdate.TabIndex = 42
        Me.txtdate.Location = New System.Drawing.Point(390, 98)
        Me.txtdate.Size = New System.Drawing.Size(110, 24)
        Me.txtdate.Mask = "00/00/0000"
        'txtCAaddr
        Me.TabPage1.Controls.Add(Me.txtCAaddr)
        Me.txtCAaddr.Name = "txtCAaddr"
        Me.txtCAaddr.TabIndex = 43
        Me.txtCAaddr.Location = New System.Drawing.Point(506, 98)
        Me.txtCAaddr.Size = New System.Drawing.Size(300, 24)
        'txtPlace
        Me.TabPage1.Controls.Add(Me.txtPlace)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.TabIndex = 44
        Me.txtPlace.Location = New System.Drawing.Point(812, 98)
        Me.txtPlace.Size = New System.Drawing.Size(150, 24)
        'txtmembership
        Me.TabPage1.Controls.Add(Me.txtmembership)
        Me.txtmembership.Name = "txtmembership"
        Me.txtmembership.TabIndex = 45
        Me.txtmembership.Location = New System.Drawing.Point(968, 98)
        Me.txtmembership.Size = New System.Drawing.Size(150, 24)
        'Label7
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 46
        Me.Label7.Location = New System.Drawing.Point(8, 128)
        Me.Label7.Size = New System.Drawing.Size(150, 24)
        Me.Label7.Text = "Label 7"
        'Label6
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 47
        Me.Label6.Location = New System.Drawing.Point(164, 128)
        Me.Label6.Size = New System.Drawing.Size(150, 24)
        Me.Label6.Text = "Label 6"
        'Label8
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 48
        Me.Label8.Location = New System.Drawing.Point(320, 128)
        Me.Label8.Size = New System.Drawing.Size(150, 24)
        Me.Label8.Text = "Label 8"
        'Label10
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 49
        Me.Label10.Location = New System.Drawing.Point(476, 128)
        Me.Label10.Size = New System.Drawing.Size(150, 24)
        Me.Label10.Text = "Label 10"
        'Label12
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 50
        Me.Label12.Location = New System.Drawing.Point(632, 128)
        Me.Label12.Size = New System.Drawing.Size(150, 24)
        Me.Label12.Text = "Label 12"
        'Label1
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 51
        Me.Label1.Location = New System.Drawing.Point(788, 128)
        Me.Label1.Size = New System.Drawing.Size(150, 24)
        Me.Label1.Text = "Label 1"
        'Label47
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 52
        Me.Label47.Location = New System.Drawing.Point(944, 128)
        Me.Label47.Size = New System.Drawing.Size(150, 24)
        Me.Label47.Text = "Label 47"
        'txtFirmRegNo
        Me.TabPage1.Controls.Add(Me.txtFirmRegNo)
        Me.txtFirmRegNo.Name = "txtFirmRegNo"
        Me.txtFirmRegNo.TabIndex = 53
        Me.txtFirmRegNo.Location = New System.Drawing.Point(8, 158)
        Me.txtFirmRegNo.Size = New System.Drawing.Size(150, 24)
        'Label9
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 54
        Me.Label9.Location = New System.Drawing.Point(164, 158)
        Me.Label9.Size = New System.Drawing.Size(150, 24)
        Me.Label9.Text = "Label 9"
        'txtFirmName
        Me.TabPage1.Controls.Add(Me.txtFirmName)
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.TabIndex = 55
        Me.txtFirmName.Location = New System.Drawing.Point(320, 158)
        Me.txtFirmName.Size = New System.Drawing.Size(150, 24)
        'txtUdin3CB
        Me.TabPage1.Controls.Add(Me.txtUdin3CB)
        Me.txtUdin3CB.Name = "txtUdin3CB"
        Me.txtUdin3CB.TabIndex = 56
        Me.txtUdin3CB.Location = New System.Drawing.Point(476, 158)
        Me.txtUdin3CB.Size = New System.Drawing.Size(150, 24)
        'Label48
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 57
        Me.Label48.Location = New System.Drawing.Point(632, 158)
        Me.Label48.Size = New System.Drawing.Size(150, 24)
        Me.Label48.Text = "Label 48"
        'Label49
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 58
        Me.Label49.Location = New System.Drawing.Point(788, 158)
        Me.Label49.Size = New System.Drawing.Size(150, 24)
        Me.Label49.Text = "Label 49"
        'cboverSalut2
        Me.TabPage1.Controls.Add(Me.cboverSalut2)
        Me.cboverSalut2.Name = "cboverSalut2"
        Me.cboverSalut2.TabIndex = 59
        Me.cboverSalut2.Location = New System.Drawing.Point(944, 158)
        Me.cboverSalut2.Size = New System.Drawing.Size(150, 24)
        Me.cboverSalut2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboverSalut2.Items.AddRange(New Object() {"my", "our"})
        'cboverSalut3
        Me.TabPage1.Controls.Add(Me.cboverSalut3)
        Me.cboverSalut3.Name = "cboverSalut3"
        Me.cboverSalut3.TabIndex = 60
        Me.cboverSalut3.Location = New System.Drawing.Point(8, 188)
        Me.cboverSalut3.Size = New System.Drawing.Size(150, 24)
        Me.cboverSalut3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboverSalut3.Items.AddRange(New Object() {"me", "us"})
        'cbotrustInst10Flag
        Me.TabPage1.Controls.Add(Me.cbotrustInst10Flag)
        Me.cbotrustInst10Flag.Name = "cbotrustInst10Flag"
        Me.cbotrustInst10Flag.TabIndex = 61
        Me.cbotrustInst10Flag.Location = New System.Drawing.Point(164, 188)
        Me.cbotrustInst10Flag.Size = New System.Drawing.Size(150, 24)
        Me.cbotrustInst10Flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotrustInst10Flag.Items.AddRange(New Object() {"Trust", "Institution"})
        'Label50
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 62
        Me.Label50.Location = New System.Drawing.Point(320, 188)
        Me.Label50.Size = New System.Drawing.Size(150, 24)
        Me.Label50.Text = "Label 50"
        'cbotrustInst1Flag
        Me.TabPage1.Controls.Add(Me.cbotrustInst1Flag)
        Me.cbotrustInst1Flag.Name = "cbotrustInst1Flag"
        Me.cbotrustInst1Flag.TabIndex = 63
        Me.cbotrustInst1Flag.Location = New System.Drawing.Point(476, 188)
        Me.cbotrustInst1Flag.Size = New System.Drawing.Size(150, 24)
        Me.cbotrustInst1Flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotrustInst1Flag.Items.AddRange(New Object() {"Trust", "Institution"})
        'cbotrustInst2Flag
        Me.TabPage1.Controls.Add(Me.cbotrustInst2Flag)
        Me.cbotrustInst2Flag.Name = "cbotrustInst2Flag"
        Me.cbotrustInst2Flag.TabIndex = 64
        Me.cbotrustInst2Flag.Location = New System.Drawing.Point(632, 188)
        Me.cbotrustInst2Flag.Size = New System.Drawing.Size(150, 24)
        Me.cbotrustInst2Flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotrustInst2Flag.Items.AddRange(New Object() {"Trust", "Institution"})
        'Label52
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 65
        Me.Label52.Location = New System.Drawing.Point(788, 188)
        Me.Label52.Size = New System.Drawing.Size(150, 24)
        Me.Label52.Text = "Label 52"
        'Label51
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 66
        Me.Label51.Location = New System.Drawing.Point(944, 188)
        Me.Label51.Size = New System.Drawing.Size(150, 24)
        Me.Label51.Text = "Label 51"
        'Label53
        Me.TabPage1.Controls.Add(Me.Label53)
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 67
        Me.Label53.Location = New System.Drawing.Point(8, 218)
        Me.Label53.Size = New System.Drawing.Size(150, 24)
        Me.Label53.Text = "Label 53"
        'cbotrustInst3Flag
        Me.TabPage1.Controls.Add(Me.cbotrustInst3Flag)
        Me.cbotrustInst3Flag.Name = "cbotrustInst3Flag"
        Me.cbotrustInst3Flag.TabIndex = 68
        Me.cbotrustInst3Flag.Location = New System.Drawing.Point(164, 218)
        Me.cbotrustInst3Flag.Size = New System.Drawing.Size(150, 24)
        Me.cbotrustInst3Flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotrustInst3Flag.Items.AddRange(New Object() {"Trust", "Institution"})
        'Label58
        Me.TabPage1.Controls.Add(Me.Label58)
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 69
        Me.Label58.Location = New System.Drawing.Point(320, 218)
        Me.Label58.Size = New System.Drawing.Size(150, 24)
        Me.Label58.Text = "Label 58"
        'cbotrustInst8Flag
        Me.TabPage1.Controls.Add(Me.cbotrustInst8Flag)
        Me.cbotrustInst8Flag.Name = "cbotrustInst8Flag"
        Me.cbotrustInst8Flag.TabIndex = 70
        Me.cbotrustInst8Flag.Location = New System.Drawing.Point(476, 218)
        Me.cbotrustInst8Flag.Size = New System.Drawing.Size(150, 24)
        Me.cbotrustInst8Flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotrustInst8Flag.Items.AddRange(New Object() {"Trust", "Institution"})
        'Label57
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 71
        Me.Label57.Location = New System.Drawing.Point(632, 218)
        Me.Label57.Size = New System.Drawing.Size(150, 24)
        Me.Label57.Text = "Label 57"
        'cbotrustInst7Flag
        Me.TabPage1.Controls.Add(Me.cbotrustInst7Flag)
        Me.cbotrustInst7Flag.Name = "cbotrustInst7Flag"
        Me.cbotrustInst7Flag.TabIndex = 72
        Me.cbotrustInst7Flag.Location = New System.Drawing.Point(788, 218)
        Me.cbotrustInst7Flag.Size = New System.Drawing.Size(150, 24)
        Me.cbotrustInst7Flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotrustInst7Flag.Items.AddRange(New Object() {"Trust", "Institution"})
        'Label56
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 73
        Me.Label56.Location = New System.Drawing.Point(944, 218)
        Me.Label56.Size = New System.Drawing.Size(150, 24)
        Me.Label56.Text = "Label 56"
        'cbotrustInst6Flag
        Me.TabPage1.Controls.Add(Me.cbotrustInst6Flag)
        Me.cbotrustInst6Flag.Name = "cbotrustInst6Flag"
        Me.cbotrustInst6Flag.TabIndex = 74
        Me.cbotrustInst6Flag.Location = New System.Drawing.Point(8, 248)
        Me.cbotrustInst6Flag.Size = New System.Drawing.Size(150, 24)
        Me.cbotrustInst6Flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotrustInst6Flag.Items.AddRange(New Object() {"Trust", "Institution"})
        'Label55
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 75
        Me.Label55.Location = New System.Drawing.Point(164, 248)
        Me.Label55.Size = New System.Drawing.Size(150, 24)
        Me.Label55.Text = "Label 55"
        'cbotrustInst5Flag
        Me.TabPage1.Controls.Add(Me.cbotrustInst5Flag)
        Me.cbotrustInst5Flag.Name = "cbotrustInst5Flag"
        Me.cbotrustInst5Flag.TabIndex = 76
        Me.cbotrustInst5Flag.Location = New System.Drawing.Point(320, 248)
        Me.cbotrustInst5Flag.Size = New System.Drawing.Size(150, 24)
        Me.cbotrustInst5Flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotrustInst5Flag.Items.AddRange(New Object() {"Trust", "Institution"})
        'Label54
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 77
        Me.Label54.Location = New System.Drawing.Point(476, 248)
        Me.Label54.Size = New System.Drawing.Size(150, 24)
        Me.Label54.Text = "Label 54"
        'cbotrustInst4Flag
        Me.TabPage1.Controls.Add(Me.cbotrustInst4Flag)
        Me.cbotrustInst4Flag.Name = "cbotrustInst4Flag"
        Me.cbotrustInst4Flag.TabIndex = 78
        Me.cbotrustInst4Flag.Location = New System.Drawing.Point(632, 248)
        Me.cbotrustInst4Flag.Size = New System.Drawing.Size(150, 24)
        Me.cbotrustInst4Flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotrustInst4Flag.Items.AddRange(New Object() {"Trust", "Institution"})
        'auditDt
        Me.TabPage1.Controls.Add(Me.auditDt)
        Me.auditDt.Name = "auditDt"
        Me.auditDt.TabIndex = 79
        Me.auditDt.Location = New System.Drawing.Point(788, 248)
        Me.auditDt.Size = New System.Drawing.Size(110, 24)
        Me.auditDt.Mask = "00/00/0000"
        'Label68
        Me.TabPage1.Controls.Add(Me.Label68)
        Me.Label68.Name = "Label68"
        Me.Label68.TabIndex = 80
        Me.Label68.Location = New System.Drawing.Point(904, 248)
        Me.Label68.Size = New System.Drawing.Size(150, 24)
        Me.Label68.Text = "Label 68"
        'cboYearEndedAY
        Me.TabPage1.Controls.Add(Me.cboYearEndedAY)
        Me.cboYearEndedAY.Name = "cboYearEndedAY"
        Me.cboYearEndedAY.TabIndex = 81
        Me.cboYearEndedAY.Location = New System.Drawing.Point(8, 278)
        Me.cboYearEndedAY.Size = New System.Drawing.Size(150, 24)
        'txt3
        Me.TabPage1.Controls.Add(Me.txt3)
        Me.txt3.Name = "txt3"
        Me.txt3.TabIndex = 82
        Me.txt3.Location = New System.Drawing.Point(164, 278)
        Me.txt3.Size = New System.Drawing.Size(110, 24)
        Me.txt3.Mask = "00/00/0000"
        'txt2
        Me.TabPage1.Controls.Add(Me.txt2)
        Me.txt2.Name = "txt2"
        Me.txt2.TabIndex = 83
        Me.txt2.Location = New System.Drawing.Point(280, 278)
        Me.txt2.Size = New System.Drawing.Size(110, 24)
        Me.txt2.Mask = "00/00/0000"
        'txt1
        Me.TabPage1.Controls.Add(Me.txt1)
        Me.txt1.Name = "txt1"
        Me.txt1.TabIndex = 84
        Me.txt1.Location = New System.Drawing.Point(396, 278)
        Me.txt1.Size = New System.Drawing.Size(110, 24)
        Me.txt1.Mask = "00/00/0000"
        'lblAnnex1
        Me.TabPage2.Controls.Add(Me.lblAnnex1)
        Me.lblAnnex1.Name = "lblAnnex1"
        Me.lblAnnex1.TabIndex = 85
        Me.lblAnnex1.Location = New System.Drawing.Point(8, 8)
        Me.lblAnnex1.Size = New System.Drawing.Size(150, 24)
        Me.lblAnnex1.Text = "Annex 1"
        'Label25
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 86
        Me.Label25.Location = New System.Drawing.Point(164, 8)
        Me.Label25.Size = New System.Drawing.Size(150, 24)
        Me.Label25.Text = "Label 25"
        'Label28
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 87
        Me.Label28.Location = New System.Drawing.Point(320, 8)
        Me.Label28.Size = New System.Drawing.Size(150, 24)
        Me.Label28.Text = "Label 28"
        'Label27
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 88
        Me.Label27.Location = New System.Drawing.Point(476, 8)
        Me.Label27.Size = New System.Drawing.Size(150, 24)
        Me.Label27.Text = "Label 27"
        'Label30
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 89
        Me.Label30.Location = New System.Drawing.Point(632, 8)
        Me.Label30.Size = New System.Drawing.Size(150, 24)
        Me.Label30.Text = "Label 30"
        'Label29
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 90
        Me.Label29.Location = New System.Drawing.Point(788, 8)
        Me.Label29.Size = New System.Drawing.Size(150, 24)
        Me.Label29.Text = "Label 29"
        'Label31
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 91
        Me.Label31.Location = New System.Drawing.Point(944, 8)
        Me.Label31.Size = New System.Drawing.Size(150, 24)
        Me.Label31.Text = "Label 31"
        'Label32
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 92
        Me.Label32.Location = New System.Drawing.Point(8, 38)
        Me.Label32.Size = New System.Drawing.Size(150, 24)
        Me.Label32.Text = "Label 32"
        'Label33
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 93
        Me.Label33.Location = New System.Drawing.Point(164, 38)
        Me.Label33.Size = New System.Drawing.Size(150, 24)
        Me.Label33.Text = "Label 33"
        'Label34
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 94
        Me.Label34.Location = New System.Drawing.Point(320, 38)
        Me.Label34.Size = New System.Drawing.Size(150, 24)
        Me.Label34.Text = "Label 34"
        'Label36
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 95
        Me.Label36.Location = New System.Drawing.Point(476, 38)
        Me.Label36.Size = New System.Drawing.Size(150, 24)
        Me.Label36.Text = "Label 36"
        'Label35
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 96
        Me.Label35.Location = New System.Drawing.Point(632, 38)
        Me.Label35.Size = New System.Drawing.Size(150, 24)
        Me.Label35.Text = "Label 35"
        'cboAnn2
        Me.TabPage2.Controls.Add(Me.cboAnn2)
        Me.cboAnn2.Name = "cboAnn2"
        Me.cboAnn2.TabIndex = 97
        Me.cboAnn2.Location = New System.Drawing.Point(788, 38)
        Me.cboAnn2.Size = New System.Drawing.Size(150, 24)
        Me.cboAnn2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnn2.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'txtAnn1
        Me.TabPage2.Controls.Add(Me.txtAnn1)
        Me.txtAnn1.Name = "txtAnn1"
        Me.txtAnn1.TabIndex = 98
        Me.txtAnn1.Location = New System.Drawing.Point(944, 38)
        Me.txtAnn1.Size = New System.Drawing.Size(150, 24)
        'cboAnn3a
        Me.TabPage2.Controls.Add(Me.cboAnn3a)
        Me.cboAnn3a.Name = "cboAnn3a"
        Me.cboAnn3a.TabIndex = 99
        Me.cboAnn3a.Location = New System.Drawing.Point(8, 68)
        Me.cboAnn3a.Size = New System.Drawing.Size(150, 24)
        Me.cboAnn3a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnn3a.Items.AddRange(New Object() {"Select", "1 - Charitable", "2 - Religious", "3 - Charitable and Religious"})
        'txtAnn2b
        Me.TabPage2.Controls.Add(Me.txtAnn2b)
        Me.txtAnn2b.Name = "txtAnn2b"
        Me.txtAnn2b.TabIndex = 100
        Me.txtAnn2b.Location = New System.Drawing.Point(164, 68)
        Me.txtAnn2b.Size = New System.Drawing.Size(150, 24)
        'txtAnn3
        Me.TabPage2.Controls.Add(Me.txtAnn3)
        Me.txtAnn3.Name = "txtAnn3"
        Me.txtAnn3.TabIndex = 101
        Me.txtAnn3.Location = New System.Drawing.Point(320, 68)
        Me.txtAnn3.Size = New System.Drawing.Size(150, 24)
        'cboAnn3c
        Me.TabPage2.Controls.Add(Me.cboAnn3c)
        Me.cboAnn3c.Name = "cboAnn3c"
        Me.cboAnn3c.TabIndex = 102
        Me.cboAnn3c.Location = New System.Drawing.Point(476, 68)
        Me.cboAnn3c.Size = New System.Drawing.Size(150, 24)
        Me.cboAnn3c.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnn3c.Items.AddRange(New Object() {"Select", "1 - Relief of the poor", "2 - Education", "3 - Yoga", "4 - Medical relief", "5 - Preservation of environment", "6 - Preservation of monuments or places or objects of artistic or historic interest", "7 - Advancement of any other object of general public utility"})
        'sprPoint4
        Me.TabPage2.Controls.Add(Me.sprPoint4)
        Me.sprPoint4.Name = "sprPoint4"
        Me.sprPoint4.TabIndex = 103
        Me.sprPoint4.Location = New System.Drawing.Point(8, 98)
        Me.sprPoint4.Size = New System.Drawing.Size(600, 120)
        Me.sprPoint4_Sheet1.ColumnCount = 2
        Me.sprPoint4_Sheet1.RowCount = 3
        'cboAnn4
        Me.TabPage2.Controls.Add(Me.cboAnn4)
        Me.cboAnn4.Name = "cboAnn4"
        Me.cboAnn4.TabIndex = 104
        Me.cboAnn4.Location = New System.Drawing.Point(8, 224)
        Me.cboAnn4.Size = New System.Drawing.Size(150, 24)
        Me.cboAnn4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnn4.Items.AddRange(New Object() {"Select", "Yes", "No", "Not Applicable"})
        'txtAnn6
        Me.TabPage2.Controls.Add(Me.txtAnn6)
        Me.txtAnn6.Name = "txtAnn6"
        Me.txtAnn6.TabIndex = 105
        Me.txtAnn6.Location = New System.Drawing.Point(164, 224)
        Me.txtAnn6.Size = New System.Drawing.Size(150, 24)
        'cboAnn6
        Me.TabPage2.Controls.Add(Me.cboAnn6)
        Me.cboAnn6.Name = "cboAnn6"
        Me.cboAnn6.TabIndex = 106
        Me.cboAnn6.Location = New System.Drawing.Point(320, 224)
        Me.cboAnn6.Size = New System.Drawing.Size(150, 24)
        Me.cboAnn6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnn6.Items.AddRange(New Object() {"Select", "Yes", "No", "Not Applicable"})
        'txtAnn5
        Me.TabPage2.Controls.Add(Me.txtAnn5)
        Me.txtAnn5.Name = "txtAnn5"
        Me.txtAnn5.TabIndex = 107
        Me.txtAnn5.Location = New System.Drawing.Point(476, 224)
        Me.txtAnn5.Size = New System.Drawing.Size(150, 24)
        'txtAnn7
        Me.TabPage2.Controls.Add(Me.txtAnn7)
        Me.txtAnn7.Name = "txtAnn7"
        Me.txtAnn7.TabIndex = 108
        Me.txtAnn7.Location = New System.Drawing.Point(632, 224)
        Me.txtAnn7.Size = New System.Drawing.Size(150, 24)
        'cboAnn7
        Me.TabPage2.Controls.Add(Me.cboAnn7)
        Me.cboAnn7.Name = "cboAnn7"
        Me.cboAnn7.TabIndex = 109
        Me.cboAnn7.Location = New System.Drawing.Point(788, 224)
        Me.cboAnn7.Size = New System.Drawing.Size(150, 24)
        Me.cboAnn7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnn7.Items.AddRange(New Object() {"Select", "Yes", "No", "Not Applicable"})
        'txtAnn8c
        Me.TabPage2.Controls.Add(Me.txtAnn8c)
        Me.txtAnn8c.Name = "txtAnn8c"
        Me.txtAnn8c.TabIndex = 110
        Me.txtAnn8c.Location = New System.Drawing.Point(944, 224)
        Me.txtAnn8c.Size = New System.Drawing.Size(150, 24)
        'txtAnn8b
        Me.TabPage2.Controls.Add(Me.txtAnn8b)
        Me.txtAnn8b.Name = "txtAnn8b"
        Me.txtAnn8b.TabIndex = 111
        Me.txtAnn8b.Location = New System.Drawing.Point(8, 254)
        Me.txtAnn8b.Size = New System.Drawing.Size(150, 24)
        'txtAnn8a
        Me.TabPage2.Controls.Add(Me.txtAnn8a)
        Me.txtAnn8a.Name = "txtAnn8a"
        Me.txtAnn8a.TabIndex = 112
        Me.txtAnn8a.Location = New System.Drawing.Point(164, 254)
        Me.txtAnn8a.Size = New System.Drawing.Size(150, 24)
        'cboAnn8a
        Me.TabPage2.Controls.Add(Me.cboAnn8a)
        Me.cboAnn8a.Name = "cboAnn8a"
        Me.cboAnn8a.TabIndex = 113
        Me.cboAnn8a.Location = New System.Drawing.Point(320, 254)
        Me.cboAnn8a.Size = New System.Drawing.Size(150, 24)
        Me.cboAnn8a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnn8a.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'cboAnn8c
        Me.TabPage2.Controls.Add(Me.cboAnn8c)
        Me.cboAnn8c.Name = "cboAnn8c"
        Me.cboAnn8c.TabIndex = 114
        Me.cboAnn8c.Location = New System.Drawing.Point(476, 254)
        Me.cboAnn8c.Size = New System.Drawing.Size(150, 24)
        Me.cboAnn8c.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnn8c.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'cboAnn8b
        Me.TabPage2.Controls.Add(Me.cboAnn8b)
        Me.cboAnn8b.Name = "cboAnn8b"
        Me.cboAnn8b.TabIndex = 115
        Me.cboAnn8b.Location = New System.Drawing.Point(632, 254)
        Me.cboAnn8b.Size = New System.Drawing.Size(150, 24)
        Me.cboAnn8b.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnn8b.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'deemIncmAmt
        Me.TabPage2.Controls.Add(Me.deemIncmAmt)
        Me.deemIncmAmt.Name = "deemIncmAmt"
        Me.deemIncmAmt.TabIndex = 116
        Me.deemIncmAmt.Location = New System.Drawing.Point(788, 254)
        Me.deemIncmAmt.Size = New System.Drawing.Size(150, 24)
        'nonCharRegAmt
        Me.TabPage2.Controls.Add(Me.nonCharRegAmt)
        Me.nonCharRegAmt.Name = "nonCharRegAmt"
        Me.nonCharRegAmt.TabIndex = 117
        Me.nonCharRegAmt.Location = New System.Drawing.Point(944, 254)
        Me.nonCharRegAmt.Size = New System.Drawing.Size(150, 24)
        'invstDepAmt
        Me.TabPage2.Controls.Add(Me.invstDepAmt)
        Me.invstDepAmt.Name = "invstDepAmt"
        Me.invstDepAmt.TabIndex = 118
        Me.invstDepAmt.Location = New System.Drawing.Point(8, 284)
        Me.invstDepAmt.Size = New System.Drawing.Size(150, 24)
        'Label61
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.Label61.Name = "Label61"
        Me.Label61.TabIndex = 119
        Me.Label61.Location = New System.Drawing.Point(164, 284)
        Me.Label61.Size = New System.Drawing.Size(150, 24)
        Me.Label61.Text = "Label 61"
        'Label64
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 120
        Me.Label64.Location = New System.Drawing.Point(320, 284)
        Me.Label64.Size = New System.Drawing.Size(150, 24)
        Me.Label64.Text = "Label 64"
        'nonUtlAmt
        Me.TabPage2.Controls.Add(Me.nonUtlAmt)
        Me.nonUtlAmt.Name = "nonUtlAmt"
        Me.nonUtlAmt.TabIndex = 121
        Me.nonUtlAmt.Location = New System.Drawing.Point(476, 284)
        Me.nonUtlAmt.Size = New System.Drawing.Size(150, 24)
        'Label66
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.Label66.Name = "Label66"
        Me.Label66.TabIndex = 122
        Me.Label66.Location = New System.Drawing.Point(632, 284)
        Me.Label66.Size = New System.Drawing.Size(150, 24)
        Me.Label66.Text = "Label 66"
        'lblPart21
        Me.TabPage3.Controls.Add(Me.lblPart21)
        Me.lblPart21.Name = "lblPart21"
        Me.lblPart21.TabIndex = 123
        Me.lblPart21.Location = New System.Drawing.Point(8, 8)
        Me.lblPart21.Size = New System.Drawing.Size(150, 24)
        Me.lblPart21.Text = "Part 21"
        'lblPart22
        Me.TabPage3.Controls.Add(Me.lblPart22)
        Me.lblPart22.Name = "lblPart22"
        Me.lblPart22.TabIndex = 124
        Me.lblPart22.Location = New System.Drawing.Point(164, 8)
        Me.lblPart22.Size = New System.Drawing.Size(150, 24)
        Me.lblPart22.Text = "Part 22"
        'lblPart23
        Me.TabPage3.Controls.Add(Me.lblPart23)
        Me.lblPart23.Name = "lblPart23"
        Me.lblPart23.TabIndex = 125
        Me.lblPart23.Location = New System.Drawing.Point(320, 8)
        Me.lblPart23.Size = New System.Drawing.Size(150, 24)
        Me.lblPart23.Text = "Part 23"
        'lblPart25
        Me.TabPage3.Controls.Add(Me.lblPart25)
        Me.lblPart25.Name = "lblPart25"
        Me.lblPart25.TabIndex = 126
        Me.lblPart25.Location = New System.Drawing.Point(476, 8)
        Me.lblPart25.Size = New System.Drawing.Size(150, 24)
        Me.lblPart25.Text = "Part 25"
        'lblPart24
        Me.TabPage3.Controls.Add(Me.lblPart24)
        Me.lblPart24.Name = "lblPart24"
        Me.lblPart24.TabIndex = 127
        Me.lblPart24.Location = New System.Drawing.Point(632, 8)
        Me.lblPart24.Size = New System.Drawing.Size(150, 24)
        Me.lblPart24.Text = "Part 24"
        'lblPart27
        Me.TabPage3.Controls.Add(Me.lblPart27)
        Me.lblPart27.Name = "lblPart27"
        Me.lblPart27.TabIndex = 128
        Me.lblPart27.Location = New System.Drawing.Point(788, 8)
        Me.lblPart27.Size = New System.Drawing.Size(150, 24)
        Me.lblPart27.Text = "Part 27"
        'lblPart28
        Me.TabPage3.Controls.Add(Me.lblPart28)
        Me.lblPart28.Name = "lblPart28"
        Me.lblPart28.TabIndex = 129
        Me.lblPart28.Location = New System.Drawing.Point(944, 8)
        Me.lblPart28.Size = New System.Drawing.Size(150, 24)
        Me.lblPart28.Text = "Part 28"
        'lblPart26
        Me.TabPage3.Controls.Add(Me.lblPart26)
        Me.lblPart26.Name = "lblPart26"
        Me.lblPart26.TabIndex = 130
        Me.lblPart26.Location = New System.Drawing.Point(8, 38)
        Me.lblPart26.Size = New System.Drawing.Size(150, 24)
        Me.lblPart26.Text = "Part 26"
        'cboPart28
        Me.TabPage3.Controls.Add(Me.cboPart28)
        Me.cboPart28.Name = "cboPart28"
        Me.cboPart28.TabIndex = 131
        Me.cboPart28.Location = New System.Drawing.Point(164, 38)
        Me.cboPart28.Size = New System.Drawing.Size(150, 24)
        Me.cboPart28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPart28.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'sprPart28
        Me.TabPage3.Controls.Add(Me.sprPart28)
        Me.sprPart28.Name = "sprPart28"
        Me.sprPart28.TabIndex = 132
        Me.sprPart28.Location = New System.Drawing.Point(8, 68)
        Me.sprPart28.Size = New System.Drawing.Size(560, 110)
        Me.sprPart28_Sheet1.ColumnCount = 3
        Me.sprPart28_Sheet1.RowCount = 3
        'cboPart21
        Me.TabPage3.Controls.Add(Me.cboPart21)
        Me.cboPart21.Name = "cboPart21"
        Me.cboPart21.TabIndex = 133
        Me.cboPart21.Location = New System.Drawing.Point(8, 184)
        Me.cboPart21.Size = New System.Drawing.Size(150, 24)
        Me.cboPart21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPart21.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'sprPart21
        Me.TabPage3.Controls.Add(Me.sprPart21)
        Me.sprPart21.Name = "sprPart21"
        Me.sprPart21.TabIndex = 134
        Me.sprPart21.Location = New System.Drawing.Point(8, 214)
        Me.sprPart21.Size = New System.Drawing.Size(560, 110)
        Me.sprPart21_Sheet1.ColumnCount = 4
        Me.sprPart21_Sheet1.RowCount = 3
        'cboPart23
        Me.TabPage3.Controls.Add(Me.cboPart23)
        Me.cboPart23.Name = "cboPart23"
        Me.cboPart23.TabIndex = 135
        Me.cboPart23.Location = New System.Drawing.Point(8, 330)
        Me.cboPart23.Size = New System.Drawing.Size(150, 24)
        Me.cboPart23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPart23.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'sprPart23
        Me.TabPage3.Controls.Add(Me.sprPart23)
        Me.sprPart23.Name = "sprPart23"
        Me.sprPart23.TabIndex = 136
        Me.sprPart23.Location = New System.Drawing.Point(8, 360)
        Me.sprPart23.Size = New System.Drawing.Size(560, 110)
        Me.sprPart23_Sheet1.ColumnCount = 2
        Me.sprPart23_Sheet1.RowCount = 3
        'cboPart22
        Me.TabPage3.Controls.Add(Me.cboPart22)
        Me.cboPart22.Name = "cboPart22"
        Me.cboPart22.TabIndex = 137
        Me.cboPart22.Location = New System.Drawing.Point(8, 476)
        Me.cboPart22.Size = New System.Drawing.Size(150, 24)
        Me.cboPart22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPart22.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'sprPart22
        Me.TabPage3.Controls.Add(Me.sprPart22)
        Me.sprPart22.Name = "sprPart22"
        Me.sprPart22.TabIndex = 138
        Me.sprPart22.Location = New System.Drawing.Point(8, 506)
        Me.sprPart22.Size = New System.Drawing.Size(560, 110)
        Me.sprPart22_Sheet1.ColumnCount = 2
        Me.sprPart22_Sheet1.RowCount = 3
        'cboPart26
        Me.TabPage3.Controls.Add(Me.cboPart26)
        Me.cboPart26.Name = "cboPart26"
        Me.cboPart26.TabIndex = 139
        Me.cboPart26.Location = New System.Drawing.Point(8, 622)
        Me.cboPart26.Size = New System.Drawing.Size(150, 24)
        Me.cboPart26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPart26.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'sprPart26
        Me.TabPage3.Controls.Add(Me.sprPart26)
        Me.sprPart26.Name = "sprPart26"
        Me.sprPart26.TabIndex = 140
        Me.sprPart26.Location = New System.Drawing.Point(8, 652)
        Me.sprPart26.Size = New System.Drawing.Size(560, 110)
        Me.sprPart26_Sheet1.ColumnCount = 3
        Me.sprPart26_Sheet1.RowCount = 3
        'cboPart25
        Me.TabPage3.Controls.Add(Me.cboPart25)
        Me.cboPart25.Name = "cboPart25"
        Me.cboPart25.TabIndex = 141
        Me.cboPart25.Location = New System.Drawing.Point(8, 768)
        Me.cboPart25.Size = New System.Drawing.Size(150, 24)
        Me.cboPart25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPart25.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'sprPart25
        Me.TabPage3.Controls.Add(Me.sprPart25)
        Me.sprPart25.Name = "sprPart25"
        Me.sprPart25.TabIndex = 142
        Me.sprPart25.Location = New System.Drawing.Point(8, 798)
        Me.sprPart25.Size = New System.Drawing.Size(560, 110)
        Me.sprPart25_Sheet1.ColumnCount = 3
        Me.sprPart25_Sheet1.RowCount = 3
        'cboPart24
        Me.TabPage3.Controls.Add(Me.cboPart24)
        Me.cboPart24.Name = "cboPart24"
        Me.cboPart24.TabIndex = 143
        Me.cboPart24.Location = New System.Drawing.Point(8, 914)
        Me.cboPart24.Size = New System.Drawing.Size(150, 24)
        Me.cboPart24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPart24.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'sprPart24
        Me.TabPage3.Controls.Add(Me.sprPart24)
        Me.sprPart24.Name = "sprPart24"
        Me.sprPart24.TabIndex = 144
        Me.sprPart24.Location = New System.Drawing.Point(8, 944)
        Me.sprPart24.Size = New System.Drawing.Size(560, 110)
        Me.sprPart24_Sheet1.ColumnCount = 3
        Me.sprPart24_Sheet1.RowCount = 3
        'cboPart27
        Me.TabPage3.Controls.Add(Me.cboPart27)
        Me.cboPart27.Name = "cboPart27"
        Me.cboPart27.TabIndex = 145
        Me.cboPart27.Location = New System.Drawing.Point(8, 1060)
        Me.cboPart27.Size = New System.Drawing.Size(150, 24)
        Me.cboPart27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPart27.Items.AddRange(New Object() {"Select", "Yes", "No"})
        'sprPart27
        Me.TabPage3.Controls.Add(Me.sprPart27)
        Me.sprPart27.Name = "sprPart27"
        Me.sprPart27.TabIndex = 146
        Me.sprPart27.Location = New System.Drawing.Point(8, 1090)
        Me.sprPart27.Size = New System.Drawing.Size(560, 110)
        Me.sprPart27_Sheet1.ColumnCount = 3
        Me.sprPart27_Sheet1.RowCount = 3
        'txtPart2Total1
        Me.TabPage3.Controls.Add(Me.txtPart2Total1)
        Me.txtPart2Total1.Name = "txtPart2Total1"
        Me.txtPart2Total1.TabIndex = 147
        Me.txtPart2Total1.Location = New System.Drawing.Point(8, 1206)
        Me.txtPart2Total1.Size = New System.Drawing.Size(150, 24)
        'txtPart2Total2
        Me.TabPage3.Controls.Add(Me.txtPart2Total2)
        Me.txtPart2Total2.Name = "txtPart2Total2"
        Me.txtPart2Total2.TabIndex = 148
        Me.txtPart2Total2.Location = New System.Drawing.Point(164, 1206)
        Me.txtPart2Total2.Size = New System.Drawing.Size(150, 24)
        'txtPart2Total4
        Me.TabPage3.Controls.Add(Me.txtPart2Total4)
        Me.txtPart2Total4.Name = "txtPart2Total4"
        Me.txtPart2Total4.TabIndex = 149
        Me.txtPart2Total4.Location = New System.Drawing.Point(320, 1206)
        Me.txtPart2Total4.Size = New System.Drawing.Size(150, 24)
        'txtPart2Total3
        Me.TabPage3.Controls.Add(Me.txtPart2Total3)
        Me.txtPart2Total3.Name = "txtPart2Total3"
        Me.txtPart2Total3.TabIndex = 150
        Me.txtPart2Total3.Location = New System.Drawing.Point(476, 1206)
        Me.txtPart2Total3.Size = New System.Drawing.Size(150, 24)
        'txtPart2Total5
        Me.TabPage3.Controls.Add(Me.txtPart2Total5)
        Me.txtPart2Total5.Name = "txtPart2Total5"
        Me.txtPart2Total5.TabIndex = 151
        Me.txtPart2Total5.Location = New System.Drawing.Point(632, 1206)
        Me.txtPart2Total5.Size = New System.Drawing.Size(150, 24)
        'txtPart2Total8
        Me.TabPage3.Controls.Add(Me.txtPart2Total8)
        Me.txtPart2Total8.Name = "txtPart2Total8"
        Me.txtPart2Total8.TabIndex = 152
        Me.txtPart2Total8.Location = New System.Drawing.Point(788, 1206)
        Me.txtPart2Total8.Size = New System.Drawing.Size(150, 24)
        'txtPart2Total7
        Me.TabPage3.Controls.Add(Me.txtPart2Total7)
        Me.txtPart2Total7.Name = "txtPart2Total7"
        Me.txtPart2Total7.TabIndex = 153
        Me.txtPart2Total7.Location = New System.Drawing.Point(944, 1206)
        Me.txtPart2Total7.Size = New System.Drawing.Size(150, 24)
        'txtPart2Total6
        Me.TabPage3.Controls.Add(Me.txtPart2Total6)
        Me.txtPart2Total6.Name = "txtPart2Total6"
        Me.txtPart2Total6.TabIndex = 154
        Me.txtPart2Total6.Location = New System.Drawing.Point(8, 1236)
        Me.txtPart2Total6.Size = New System.Drawing.Size(150, 24)
        'Label13
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 155
        Me.Label13.Location = New System.Drawing.Point(164, 1236)
        Me.Label13.Size = New System.Drawing.Size(150, 24)
        Me.Label13.Text = "Label 13"
        'Label15
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 156
        Me.Label15.Location = New System.Drawing.Point(320, 1236)
        Me.Label15.Size = New System.Drawing.Size(150, 24)
        Me.Label15.Text = "Label 15"
        'Label17
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 157
        Me.Label17.Location = New System.Drawing.Point(476, 1236)
        Me.Label17.Size = New System.Drawing.Size(150, 24)
        Me.Label17.Text = "Label 17"
        'Label19
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 158
        Me.Label19.Location = New System.Drawing.Point(632, 1236)
        Me.Label19.Size = New System.Drawing.Size(150, 24)
        Me.Label19.Text = "Label 19"
        'Label21
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 159
        Me.Label21.Location = New System.Drawing.Point(788, 1236)
        Me.Label21.Size = New System.Drawing.Size(150, 24)
        Me.Label21.Text = "Label 21"
        'Label24
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 160
        Me.Label24.Location = New System.Drawing.Point(944, 1236)
        Me.Label24.Size = New System.Drawing.Size(150, 24)
        Me.Label24.Text = "Label 24"
        'Label37
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 161
        Me.Label37.Location = New System.Drawing.Point(8, 1266)
        Me.Label37.Size = New System.Drawing.Size(150, 24)
        Me.Label37.Text = "Label 37"
        'Label38
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 162
        Me.Label38.Location = New System.Drawing.Point(164, 1266)
        Me.Label38.Size = New System.Drawing.Size(150, 24)
        Me.Label38.Text = "Label 38"
        'Label39
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 163
        Me.Label39.Location = New System.Drawing.Point(320, 1266)
        Me.Label39.Size = New System.Drawing.Size(150, 24)
        Me.Label39.Text = "Label 39"
        'Label40
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 164
        Me.Label40.Location = New System.Drawing.Point(476, 1266)
        Me.Label40.Size = New System.Drawing.Size(150, 24)
        Me.Label40.Text = "Label 40"
        'Label41
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 165
        Me.Label41.Location = New System.Drawing.Point(632, 1266)
        Me.Label41.Size = New System.Drawing.Size(150, 24)
        Me.Label41.Text = "Label 41"
        'Label42
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 166
        Me.Label42.Location = New System.Drawing.Point(788, 1266)
        Me.Label42.Size = New System.Drawing.Size(150, 24)
        Me.Label42.Text = "Label 42"
        'Label43
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 167
        Me.Label43.Location = New System.Drawing.Point(944, 1266)
        Me.Label43.Size = New System.Drawing.Size(150, 24)
        Me.Label43.Text = "Label 43"
        'Label44
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 168
        Me.Label44.Location = New System.Drawing.Point(8, 1296)
        Me.Label44.Size = New System.Drawing.Size(150, 24)
        Me.Label44.Text = "Label 44"
        'Label45
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 169
        Me.Label45.Location = New System.Drawing.Point(164, 1296)
        Me.Label45.Size = New System.Drawing.Size(150, 24)
        Me.Label45.Text = "Label 45"
        'Label46
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 170
        Me.Label46.Location = New System.Drawing.Point(320, 1296)
        Me.Label46.Size = New System.Drawing.Size(150, 24)
        Me.Label46.Text = "Label 46"
        'Label11
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 171
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Size = New System.Drawing.Size(150, 24)
        Me.Label11.Text = "Label 11"
        'sprPart3
        Me.TabPage4.Controls.Add(Me.sprPart3)
        Me.sprPart3.Name = "sprPart3"
        Me.sprPart3.TabIndex = 172
        Me.sprPart3.Location = New System.Drawing.Point(8, 38)
        Me.sprPart3.Size = New System.Drawing.Size(1160, 300)
        Me.sprPart3_Sheet1.ColumnCount = 18
        Me.sprPart3_Sheet1.RowCount = 3
        'txtPart1Total4
        Me.TabPage4.Controls.Add(Me.txtPart1Total4)
        Me.txtPart1Total4.Name = "txtPart1Total4"
        Me.txtPart1Total4.TabIndex = 173
        Me.txtPart1Total4.Location = New System.Drawing.Point(8, 344)
        Me.txtPart1Total4.Size = New System.Drawing.Size(150, 24)
        'txttotSweet
        Me.TabPage4.Controls.Add(Me.txttotSweet)
        Me.txttotSweet.Name = "txttotSweet"
        Me.txttotSweet.TabIndex = 174
        Me.txttotSweet.Location = New System.Drawing.Point(164, 344)
        Me.txttotSweet.Size = New System.Drawing.Size(150, 24)
        'txttotPreference
        Me.TabPage4.Controls.Add(Me.txttotPreference)
        Me.txttotPreference.Name = "txttotPreference"
        Me.txttotPreference.TabIndex = 175
        Me.txttotPreference.Location = New System.Drawing.Point(320, 344)
        Me.txttotPreference.Size = New System.Drawing.Size(150, 24)
        'txtTotEquityShare
        Me.TabPage4.Controls.Add(Me.txtTotEquityShare)
        Me.txtTotEquityShare.Name = "txtTotEquityShare"
        Me.txtTotEquityShare.TabIndex = 176
        Me.txtTotEquityShare.Location = New System.Drawing.Point(476, 344)
        Me.txtTotEquityShare.Size = New System.Drawing.Size(150, 24)
        'txtIncomeInv
        Me.TabPage4.Controls.Add(Me.txtIncomeInv)
        Me.txtIncomeInv.Name = "txtIncomeInv"
        Me.txtIncomeInv.TabIndex = 177
        Me.txtIncomeInv.Location = New System.Drawing.Point(632, 344)
        Me.txtIncomeInv.Size = New System.Drawing.Size(150, 24)
        'txtNominalInvest
        Me.TabPage4.Controls.Add(Me.txtNominalInvest)
        Me.txtNominalInvest.Name = "txtNominalInvest"
        Me.txtNominalInvest.TabIndex = 178
        Me.txtNominalInvest.Location = New System.Drawing.Point(788, 344)
        Me.txtNominalInvest.Size = New System.Drawing.Size(150, 24)
        'Label14
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 179
        Me.Label14.Location = New System.Drawing.Point(944, 344)
        Me.Label14.Size = New System.Drawing.Size(150, 24)
        Me.Label14.Text = "Label 14"
        'Label62
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 180
        Me.Label62.Location = New System.Drawing.Point(8, 374)
        Me.Label62.Size = New System.Drawing.Size(150, 24)
        Me.Label62.Text = "Label 62"
        'Label60
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 181
        Me.Label60.Location = New System.Drawing.Point(164, 374)
        Me.Label60.Size = New System.Drawing.Size(150, 24)
        Me.Label60.Text = "Label 60"
        'Label69
        Me.TabPage4.Controls.Add(Me.Label69)
        Me.Label69.Name = "Label69"
        Me.Label69.TabIndex = 182
        Me.Label69.Location = New System.Drawing.Point(320, 374)
        Me.Label69.Size = New System.Drawing.Size(150, 24)
        Me.Label69.Text = "Label 69"
        'sprError
        Me.TabPage5.Controls.Add(Me.sprError)
        Me.sprError.Name = "sprError"
        Me.sprError.TabIndex = 183
        Me.sprError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprError.Size = New System.Drawing.Size(1160, 560)
        Me.sprError_Sheet1.ColumnCount = 1
        Me.sprError_Sheet1.RowCount = 3
        Me.sprError_Sheet1.Columns(0).Width = 900
        Me.ClientSize = New System.Drawing.Size(1200, 700)
        Me.Name = "frm10B"
        Me.Text = "Form 10B"
    End Sub

End Class
