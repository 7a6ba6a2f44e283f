Partial Class frmITR_U
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR_U))
        Dim TipAppearance103 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType31 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType32 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType33 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance104 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance105 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance106 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color421", "DataAreaDefault")
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text511", "DataAreaDefault")
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color601")
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text673")
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance107 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkPdf = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnStatementOfIncome = New System.Windows.Forms.Button()
        Me.btnReturnOfIncome = New System.Windows.Forms.Button()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.cboReturn = New System.Windows.Forms.ComboBox()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
        Me.PicSave = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ITRTab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtDIN148 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.MskDate148 = New System.Windows.Forms.MaskedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Chk148 = New System.Windows.Forms.CheckBox()
        Me.chkLossNotReported = New System.Windows.Forms.CheckBox()
        Me.sprITRUReturn = New FarPoint.Win.Spread.FpSpread()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprITRUReturn_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtAssesseeName = New System.Windows.Forms.TextBox()
        Me.txtAadharId = New System.Windows.Forms.TextBox()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.txtITRUAck = New System.Windows.Forms.TextBox()
        Me.cboITRUTaxReturn = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cboITRUITRType = New System.Windows.Forms.ComboBox()
        Me.cboITRUTaxcredit = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboITRUAssyr = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboITRUField139 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.ChkOtherRate = New System.Windows.Forms.CheckBox()
        Me.ChkRateofTax = New System.Windows.Forms.CheckBox()
        Me.ChkRedTaxcredit = New System.Windows.Forms.CheckBox()
        Me.ChkReduDepr = New System.Windows.Forms.CheckBox()
        Me.ChkReducarfwd = New System.Windows.Forms.CheckBox()
        Me.ChkHeadInc = New System.Windows.Forms.CheckBox()
        Me.ChkIncnotRep = New System.Windows.Forms.CheckBox()
        Me.ChkRet = New System.Windows.Forms.CheckBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.cboITRUpdatingInc = New System.Windows.Forms.ComboBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.cboITRUfill139 = New System.Windows.Forms.ComboBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.lblAdhar = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.MaskedTextBox()
        Me.cboEmployerCategory = New System.Windows.Forms.ComboBox()
        Me.mskITRUDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.pic234B = New System.Windows.Forms.PictureBox()
        Me.grb234C = New System.Windows.Forms.GroupBox()
        Me.txtRefundByDIT = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtTDBalTaxPay = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.btnInt234B = New System.Windows.Forms.Button()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtTot234B = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.mskITRUFilingDate = New System.Windows.Forms.MaskedTextBox()
        Me.lblAddTax = New System.Windows.Forms.Label()
        Me.Fillheadofincome = New System.Windows.Forms.Button()
        Me.linkITRUtaxpayment = New System.Windows.Forms.LinkLabel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picSATax2 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtITRUTax140B = New System.Windows.Forms.TextBox()
        Me.txtITRURegularSA = New System.Windows.Forms.TextBox()
        Me.txtITRU234F = New System.Windows.Forms.TextBox()
        Me.txtITRURefundIssue = New System.Windows.Forms.TextBox()
        Me.txtITRURefundClaimed = New System.Windows.Forms.TextBox()
        Me.txtITRUAmtPayableonLastValidRet = New System.Windows.Forms.TextBox()
        Me.txtITRUAmtPayable = New System.Windows.Forms.TextBox()
        Me.txtITRUTaxDue = New System.Windows.Forms.TextBox()
        Me.txtITRUNetAmtPayable = New System.Windows.Forms.TextBox()
        Me.txtITRUAddiTaxLia = New System.Windows.Forms.TextBox()
        Me.txtITRUAggTaxLiaRefundNotIssue = New System.Windows.Forms.TextBox()
        Me.txtITRUAggTaxLiaRefundIssue = New System.Windows.Forms.TextBox()
        Me.txtITRUtotInconLastValidRet = New System.Windows.Forms.TextBox()
        Me.txtITRUTotHead = New System.Windows.Forms.TextBox()
        Me.txtITRUCG = New System.Windows.Forms.TextBox()
        Me.txtITRUHP = New System.Windows.Forms.TextBox()
        Me.txtITRUOS = New System.Windows.Forms.TextBox()
        Me.txtITRUTotIncPartBTI = New System.Windows.Forms.TextBox()
        Me.txtITRUBP = New System.Windows.Forms.TextBox()
        Me.txtITRUAmtRefundable = New System.Windows.Forms.TextBox()
        Me.txtITRUSal = New System.Windows.Forms.TextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.picCloseITRU = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtITRURelifamt = New System.Windows.Forms.TextBox()
        Me.txtITRU140B = New System.Windows.Forms.TextBox()
        Me.txtITRU140B2 = New System.Windows.Forms.TextBox()
        Me.sprITRUTxPayment2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUTxPayment2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITRUTxPayment = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUTxPayment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lblAY = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.chkAllAYReport = New System.Windows.Forms.CheckBox()
        Me.btnexporttoexcel = New System.Windows.Forms.Button()
        Me.sprITRUReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRUReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnITRUReport = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFillFrmComputation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ITRTab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.sprITRUReturn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuOption.SuspendLayout()
        CType(Me.sprITRUReturn_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.pic234B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb234C.SuspendLayout()
        CType(Me.picSATax2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.picCloseITRU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUTxPayment2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUTxPayment2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUTxPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUTxPayment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.sprITRUReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprITRUReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.chkPdf)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.btnStatementOfIncome)
        Me.Panel1.Controls.Add(Me.btnReturnOfIncome)
        Me.Panel1.Controls.Add(Me.Label283)
        Me.Panel1.Controls.Add(Me.cboReturn)
        Me.Panel1.Controls.Add(Me.PicPreview)
        Me.Panel1.Controls.Add(Me.lblFillFrom)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.btnPrev)
        Me.Panel1.Controls.Add(Me.Label280)
        Me.Panel1.Controls.Add(Me.Label279)
        Me.Panel1.Controls.Add(Me.PicFillFrmComputation)
        Me.Panel1.Controls.Add(Me.PicSave)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1678, 70)
        Me.Panel1.TabIndex = 0
        '
        'chkPdf
        '
        Me.chkPdf.AutoSize = True
        Me.chkPdf.BackColor = System.Drawing.Color.Transparent
        Me.chkPdf.Checked = True
        Me.chkPdf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPdf.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPdf.ForeColor = System.Drawing.Color.Maroon
        Me.chkPdf.Location = New System.Drawing.Point(667, 10)
        Me.chkPdf.Name = "chkPdf"
        Me.chkPdf.Size = New System.Drawing.Size(60, 21)
        Me.chkPdf.TabIndex = 290
        Me.chkPdf.Text = "PDF"
        Me.ToolTip1.SetToolTip(Me.chkPdf, "Tick for preview in PDF")
        Me.chkPdf.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(454, 46)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(131, 17)
        Me.Label28.TabIndex = 208
        Me.Label28.Text = "Computation [F4]"
        '
        'btnStatementOfIncome
        '
        Me.btnStatementOfIncome.BackgroundImage = CType(resources.GetObject("btnStatementOfIncome.BackgroundImage"), System.Drawing.Image)
        Me.btnStatementOfIncome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStatementOfIncome.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStatementOfIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatementOfIncome.ForeColor = System.Drawing.Color.Indigo
        Me.btnStatementOfIncome.Location = New System.Drawing.Point(504, 7)
        Me.btnStatementOfIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStatementOfIncome.Name = "btnStatementOfIncome"
        Me.btnStatementOfIncome.Size = New System.Drawing.Size(35, 31)
        Me.btnStatementOfIncome.TabIndex = 207
        Me.ToolTip1.SetToolTip(Me.btnStatementOfIncome, "Click here for Satement of Income")
        Me.btnStatementOfIncome.UseVisualStyleBackColor = True
        '
        'btnReturnOfIncome
        '
        Me.btnReturnOfIncome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReturnOfIncome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReturnOfIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReturnOfIncome.ForeColor = System.Drawing.Color.Indigo
        Me.btnReturnOfIncome.Location = New System.Drawing.Point(879, 10)
        Me.btnReturnOfIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.btnReturnOfIncome.Name = "btnReturnOfIncome"
        Me.btnReturnOfIncome.Size = New System.Drawing.Size(196, 33)
        Me.btnReturnOfIncome.TabIndex = 206
        Me.btnReturnOfIncome.Text = "&Return of Income"
        Me.ToolTip1.SetToolTip(Me.btnReturnOfIncome, "Open Selected ITR Return")
        Me.btnReturnOfIncome.UseVisualStyleBackColor = True
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label283.Location = New System.Drawing.Point(592, 44)
        Me.Label283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(97, 17)
        Me.Label283.TabIndex = 204
        Me.Label283.Text = "Preview [F5]"
        '
        'cboReturn
        '
        Me.cboReturn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReturn.FormattingEnabled = True
        Me.cboReturn.Location = New System.Drawing.Point(766, 12)
        Me.cboReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReturn.Name = "cboReturn"
        Me.cboReturn.Size = New System.Drawing.Size(101, 28)
        Me.cboReturn.TabIndex = 205
        '
        'PicPreview
        '
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPreview.Image = CType(resources.GetObject("PicPreview.Image"), System.Drawing.Image)
        Me.PicPreview.Location = New System.Drawing.Point(613, 5)
        Me.PicPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.Size = New System.Drawing.Size(46, 38)
        Me.PicPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPreview.TabIndex = 203
        Me.PicPreview.TabStop = False
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.Brown
        Me.lblFillFrom.Location = New System.Drawing.Point(20, 30)
        Me.lblFillFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(256, 32)
        Me.lblFillFrom.TabIndex = 202
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(1194, 44)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(112, 20)
        Me.LinkLabel1.TabIndex = 201
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "About ITR-U"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Click here to View about ITR_U")
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrev.Location = New System.Drawing.Point(1131, 7)
        Me.btnPrev.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(174, 34)
        Me.btnPrev.TabIndex = 163
        Me.btnPrev.Text = "Delete Data"
        Me.ToolTip1.SetToolTip(Me.btnPrev, "Click here to Delete Data")
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label280.Location = New System.Drawing.Point(290, 46)
        Me.Label280.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(62, 17)
        Me.Label280.TabIndex = 127
        Me.Label280.Text = "Fill [F2]"
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label279.Location = New System.Drawing.Point(367, 46)
        Me.Label279.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(77, 17)
        Me.Label279.TabIndex = 126
        Me.Label279.Text = "Save [F3]"
        '
        'PicFillFrmComputation
        '
        Me.PicFillFrmComputation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicFillFrmComputation.Image = CType(resources.GetObject("PicFillFrmComputation.Image"), System.Drawing.Image)
        Me.PicFillFrmComputation.Location = New System.Drawing.Point(289, 4)
        Me.PicFillFrmComputation.Margin = New System.Windows.Forms.Padding(4)
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicFillFrmComputation.Size = New System.Drawing.Size(46, 38)
        Me.PicFillFrmComputation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicFillFrmComputation.TabIndex = 123
        Me.PicFillFrmComputation.TabStop = False
        '
        'PicSave
        '
        Me.PicSave.BackgroundImage = CType(resources.GetObject("PicSave.BackgroundImage"), System.Drawing.Image)
        Me.PicSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicSave.Location = New System.Drawing.Point(375, 4)
        Me.PicSave.Margin = New System.Windows.Forms.Padding(4)
        Me.PicSave.Name = "PicSave"
        Me.PicSave.Size = New System.Drawing.Size(46, 38)
        Me.PicSave.TabIndex = 115
        Me.PicSave.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 4)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "ITR-U"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 70)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1678, 671)
        Me.Panel2.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ITRTab)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1678, 671)
        Me.Panel4.TabIndex = 2
        '
        'ITRTab
        '
        Me.ITRTab.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.ITRTab.Controls.Add(Me.TabPage1)
        Me.ITRTab.Controls.Add(Me.TabPage3)
        Me.ITRTab.Controls.Add(Me.TabPage2)
        Me.ITRTab.Controls.Add(Me.TabPage4)
        Me.ITRTab.Controls.Add(Me.TabPage5)
        Me.ITRTab.Controls.Add(Me.TabPage6)
        Me.ITRTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ITRTab.ItemSize = New System.Drawing.Size(400, 30)
        Me.ITRTab.Location = New System.Drawing.Point(0, 0)
        Me.ITRTab.Margin = New System.Windows.Forms.Padding(4)
        Me.ITRTab.Multiline = True
        Me.ITRTab.Name = "ITRTab"
        Me.ITRTab.SelectedIndex = 0
        Me.ITRTab.Size = New System.Drawing.Size(1678, 671)
        Me.ITRTab.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.txtDIN148)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.MskDate148)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Chk148)
        Me.TabPage1.Controls.Add(Me.chkLossNotReported)
        Me.TabPage1.Controls.Add(Me.sprITRUReturn)
        Me.TabPage1.Controls.Add(Me.txtAssesseeName)
        Me.TabPage1.Controls.Add(Me.txtAadharId)
        Me.TabPage1.Controls.Add(Me.txtAadharNo)
        Me.TabPage1.Controls.Add(Me.txtITRUAck)
        Me.TabPage1.Controls.Add(Me.cboITRUTaxReturn)
        Me.TabPage1.Controls.Add(Me.Label59)
        Me.TabPage1.Controls.Add(Me.cboITRUITRType)
        Me.TabPage1.Controls.Add(Me.cboITRUTaxcredit)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.cboITRUAssyr)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.cboITRUField139)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label130)
        Me.TabPage1.Controls.Add(Me.Label129)
        Me.TabPage1.Controls.Add(Me.ChkOtherRate)
        Me.TabPage1.Controls.Add(Me.ChkRateofTax)
        Me.TabPage1.Controls.Add(Me.ChkRedTaxcredit)
        Me.TabPage1.Controls.Add(Me.ChkReduDepr)
        Me.TabPage1.Controls.Add(Me.ChkReducarfwd)
        Me.TabPage1.Controls.Add(Me.ChkHeadInc)
        Me.TabPage1.Controls.Add(Me.ChkIncnotRep)
        Me.TabPage1.Controls.Add(Me.ChkRet)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.cboITRUpdatingInc)
        Me.TabPage1.Controls.Add(Me.Label93)
        Me.TabPage1.Controls.Add(Me.cboITRUfill139)
        Me.TabPage1.Controls.Add(Me.Label103)
        Me.TabPage1.Controls.Add(Me.Label75)
        Me.TabPage1.Controls.Add(Me.lblHeader)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Controls.Add(Me.lblAdhar)
        Me.TabPage1.Controls.Add(Me.txtPAN)
        Me.TabPage1.Controls.Add(Me.cboEmployerCategory)
        Me.TabPage1.Controls.Add(Me.mskITRUDate)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1670, 633)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Part-A Gen"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtDIN148
        '
        Me.txtDIN148.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDIN148.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDIN148.ForeColor = System.Drawing.Color.Black
        Me.txtDIN148.Location = New System.Drawing.Point(1016, 532)
        Me.txtDIN148.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDIN148.MaxLength = 100
        Me.txtDIN148.Name = "txtDIN148"
        Me.txtDIN148.Size = New System.Drawing.Size(271, 23)
        Me.txtDIN148.TabIndex = 259
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(932, 535)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(63, 18)
        Me.Label31.TabIndex = 260
        Me.Label31.Text = "DIN No"
        '
        'MskDate148
        '
        Me.MskDate148.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MskDate148.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDate148.ForeColor = System.Drawing.Color.Black
        Me.MskDate148.Location = New System.Drawing.Point(789, 532)
        Me.MskDate148.Margin = New System.Windows.Forms.Padding(4)
        Me.MskDate148.Mask = "00/00/0000"
        Me.MskDate148.Name = "MskDate148"
        Me.MskDate148.Size = New System.Drawing.Size(114, 23)
        Me.MskDate148.TabIndex = 257
        Me.MskDate148.ValidatingType = GetType(Date)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(606, 534)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(158, 18)
        Me.Label29.TabIndex = 258
        Me.Label29.Text = "Date of such Notice"
        '
        'Chk148
        '
        Me.Chk148.AutoSize = True
        Me.Chk148.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk148.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Chk148.Location = New System.Drawing.Point(101, 532)
        Me.Chk148.Margin = New System.Windows.Forms.Padding(4)
        Me.Chk148.Name = "Chk148"
        Me.Chk148.Size = New System.Drawing.Size(304, 40)
        Me.Chk148.TabIndex = 256
        Me.Chk148.Text = "Return in response to notice u/s 148" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(If filed,Fill Date and DIN No.)"
        Me.Chk148.UseVisualStyleBackColor = True
        '
        'chkLossNotReported
        '
        Me.chkLossNotReported.AutoSize = True
        Me.chkLossNotReported.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLossNotReported.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkLossNotReported.Location = New System.Drawing.Point(797, 500)
        Me.chkLossNotReported.Margin = New System.Windows.Forms.Padding(4)
        Me.chkLossNotReported.Name = "chkLossNotReported"
        Me.chkLossNotReported.Size = New System.Drawing.Size(235, 22)
        Me.chkLossNotReported.TabIndex = 255
        Me.chkLossNotReported.Text = "Loss not reported correctly"
        Me.chkLossNotReported.UseVisualStyleBackColor = True
        '
        'sprITRUReturn
        '
        Me.sprITRUReturn.About = "3.0.2004.2005"
        Me.sprITRUReturn.AccessibleDescription = "sprITRUReturn, Sheet1, Row 0, Column 0, "
        Me.sprITRUReturn.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprITRUReturn.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprITRUReturn.ContextMenuStrip = Me.mnuOption
        Me.sprITRUReturn.EditModeReplace = True
        Me.sprITRUReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprITRUReturn.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUReturn.Location = New System.Drawing.Point(37, 735)
        Me.sprITRUReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.sprITRUReturn.Name = "sprITRUReturn"
        Me.sprITRUReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprITRUReturn.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUReturn_Sheet1})
        Me.sprITRUReturn.Size = New System.Drawing.Size(1285, 128)
        Me.sprITRUReturn.TabIndex = 254
        TipAppearance103.BackColor = System.Drawing.SystemColors.Info
        TipAppearance103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance103.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprITRUReturn.TextTipAppearance = TipAppearance103
        Me.sprITRUReturn.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUReturn.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'mnuOption
        '
        Me.mnuOption.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuOption.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow})
        Me.mnuOption.Name = "ContextMenuStrip1"
        Me.mnuOption.Size = New System.Drawing.Size(156, 28)
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(155, 24)
        Me.mnuDeleteRow.Text = "Delete Row"
        '
        'sprITRUReturn_Sheet1
        '
        Me.sprITRUReturn_Sheet1.Reset()
        Me.sprITRUReturn_Sheet1.SheetName = "Sheet1"
        Me.sprITRUReturn_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprITRUReturn_Sheet1.ColumnCount = 3
        Me.sprITRUReturn_Sheet1.RowCount = 2
        Me.sprITRUReturn_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "A.Y."
        Me.sprITRUReturn_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Whether revised return has been filed for the AY"
        Me.sprITRUReturn_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Whether updated return is filed for the AY"
        Me.sprITRUReturn_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReturn_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprITRUReturn_Sheet1.ColumnHeader.Rows.Get(0).Height = 48.0!
        ComboBoxCellType31.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType31.Editable = True
        Me.sprITRUReturn_Sheet1.Columns.Get(0).CellType = ComboBoxCellType31
        Me.sprITRUReturn_Sheet1.Columns.Get(0).Label = "A.Y."
        Me.sprITRUReturn_Sheet1.Columns.Get(0).Width = 110.0!
        ComboBoxCellType32.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType32.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType32.ItemData = New String() {"Y", "N"}
        ComboBoxCellType32.Items = New String() {"Yes", "No"}
        Me.sprITRUReturn_Sheet1.Columns.Get(1).CellType = ComboBoxCellType32
        Me.sprITRUReturn_Sheet1.Columns.Get(1).Label = "Whether revised return has been filed for the AY"
        Me.sprITRUReturn_Sheet1.Columns.Get(1).Width = 245.0!
        ComboBoxCellType33.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType33.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType33.ItemData = New String() {"Y", "N"}
        ComboBoxCellType33.Items = New String() {"Yes", "No"}
        Me.sprITRUReturn_Sheet1.Columns.Get(2).CellType = ComboBoxCellType33
        Me.sprITRUReturn_Sheet1.Columns.Get(2).Label = "Whether updated return is filed for the AY"
        Me.sprITRUReturn_Sheet1.Columns.Get(2).Width = 217.0!
        Me.sprITRUReturn_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprITRUReturn_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprITRUReturn_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReturn_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprITRUReturn_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReturn_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprITRUReturn_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprITRUReturn_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtAssesseeName
        '
        Me.txtAssesseeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssesseeName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssesseeName.Location = New System.Drawing.Point(227, 17)
        Me.txtAssesseeName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAssesseeName.Name = "txtAssesseeName"
        Me.txtAssesseeName.Size = New System.Drawing.Size(445, 24)
        Me.txtAssesseeName.TabIndex = 0
        '
        'txtAadharId
        '
        Me.txtAadharId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAadharId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAadharId.Location = New System.Drawing.Point(784, 53)
        Me.txtAadharId.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAadharId.MaxLength = 30
        Me.txtAadharId.Name = "txtAadharId"
        Me.txtAadharId.Size = New System.Drawing.Size(351, 23)
        Me.txtAadharId.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtAadharId, resources.GetString("txtAadharId.ToolTip"))
        '
        'txtAadharNo
        '
        Me.txtAadharNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAadharNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAadharNo.Location = New System.Drawing.Point(227, 53)
        Me.txtAadharNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAadharNo.MaxLength = 12
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.txtAadharNo.Size = New System.Drawing.Size(313, 23)
        Me.txtAadharNo.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtAadharNo, "Adhar Number (12 digit)")
        '
        'txtITRUAck
        '
        Me.txtITRUAck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAck.Location = New System.Drawing.Point(364, 226)
        Me.txtITRUAck.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAck.Name = "txtITRUAck"
        Me.txtITRUAck.Size = New System.Drawing.Size(271, 23)
        Me.txtITRUAck.TabIndex = 6
        '
        'cboITRUTaxReturn
        '
        Me.cboITRUTaxReturn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUTaxReturn.DropDownWidth = 500
        Me.cboITRUTaxReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUTaxReturn.FormattingEnabled = True
        Me.cboITRUTaxReturn.Items.AddRange(New Object() {"1-Up to 12 months from the end of Relevant Assessment Year", "2-Between 12 to 24 Months from the end of Relevant Assessment  Year", "3-Between 24 to 36 Months from the end of Relevant Assessment  Year", "4-Between 36 to 48 Months from the end of Relevant Assessment  Year"})
        Me.cboITRUTaxReturn.Location = New System.Drawing.Point(606, 572)
        Me.cboITRUTaxReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUTaxReturn.Name = "cboITRUTaxReturn"
        Me.cboITRUTaxReturn.Size = New System.Drawing.Size(680, 25)
        Me.cboITRUTaxReturn.TabIndex = 253
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(172, 194)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(76, 20)
        Me.Label59.TabIndex = 252
        Me.Label59.Text = "ITR Type"
        '
        'cboITRUITRType
        '
        Me.cboITRUITRType.DropDownWidth = 275
        Me.cboITRUITRType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUITRType.FormattingEnabled = True
        Me.cboITRUITRType.Items.AddRange(New Object() {"(Select)", "ITR1", "ITR2", "ITR3", "ITR4", "ITR5", "ITR6", "ITR7"})
        Me.cboITRUITRType.Location = New System.Drawing.Point(365, 194)
        Me.cboITRUITRType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUITRType.Name = "cboITRUITRType"
        Me.cboITRUITRType.Size = New System.Drawing.Size(144, 25)
        Me.cboITRUITRType.TabIndex = 251
        '
        'cboITRUTaxcredit
        '
        Me.cboITRUTaxcredit.DropDownWidth = 275
        Me.cboITRUTaxcredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUTaxcredit.FormattingEnabled = True
        Me.cboITRUTaxcredit.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboITRUTaxcredit.Location = New System.Drawing.Point(856, 623)
        Me.cboITRUTaxcredit.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUTaxcredit.Name = "cboITRUTaxcredit"
        Me.cboITRUTaxcredit.Size = New System.Drawing.Size(291, 25)
        Me.cboITRUTaxcredit.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(51, 578)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(405, 18)
        Me.Label10.TabIndex = 205
        Me.Label10.Text = "11. Are you filing the updated return during the period"
        '
        'cboITRUAssyr
        '
        Me.cboITRUAssyr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUAssyr.DropDownWidth = 200
        Me.cboITRUAssyr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUAssyr.FormattingEnabled = True
        Me.cboITRUAssyr.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboITRUAssyr.Location = New System.Drawing.Point(592, 89)
        Me.cboITRUAssyr.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUAssyr.Name = "cboITRUAssyr"
        Me.cboITRUAssyr.Size = New System.Drawing.Size(131, 25)
        Me.cboITRUAssyr.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(69, 89)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(456, 18)
        Me.Label9.TabIndex = 203
        Me.Label9.Text = "5. Whether return previously filed for this assessment year?"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(69, 129)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(209, 18)
        Me.Label4.TabIndex = 202
        Me.Label4.Text = "6. If yes, Whether filed u/s "
        '
        'cboITRUField139
        '
        Me.cboITRUField139.DropDownWidth = 275
        Me.cboITRUField139.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUField139.FormattingEnabled = True
        Me.cboITRUField139.Items.AddRange(New Object() {"1-139(1)", "2-Others"})
        Me.cboITRUField139.Location = New System.Drawing.Point(341, 129)
        Me.cboITRUField139.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUField139.Name = "cboITRUField139"
        Me.cboITRUField139.Size = New System.Drawing.Size(381, 25)
        Me.cboITRUField139.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(869, 18)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 18)
        Me.Label7.TabIndex = 200
        Me.Label7.Text = "2. PAN"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(69, 12)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 18)
        Me.Label3.TabIndex = 198
        Me.Label3.Text = "1. Name"
        '
        'Label130
        '
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label130.Location = New System.Drawing.Point(85, 677)
        Me.Label130.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(975, 48)
        Me.Label130.TabIndex = 192
        Me.Label130.Text = resources.GetString("Label130.Text")
        '
        'Label129
        '
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label129.Location = New System.Drawing.Point(51, 623)
        Me.Label129.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(765, 43)
        Me.Label129.TabIndex = 191
        Me.Label129.Text = "12. (a) Are you filing the updated return to reduce carried forward loss or unabso" & _
    "rbed depreciation or tax credit?"
        '
        'ChkOtherRate
        '
        Me.ChkOtherRate.AutoSize = True
        Me.ChkOtherRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkOtherRate.Location = New System.Drawing.Point(416, 500)
        Me.ChkOtherRate.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkOtherRate.Name = "ChkOtherRate"
        Me.ChkOtherRate.Size = New System.Drawing.Size(82, 24)
        Me.ChkOtherRate.TabIndex = 17
        Me.ChkOtherRate.Text = "Others"
        Me.ChkOtherRate.UseVisualStyleBackColor = True
        '
        'ChkRateofTax
        '
        Me.ChkRateofTax.AutoSize = True
        Me.ChkRateofTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRateofTax.Location = New System.Drawing.Point(101, 500)
        Me.ChkRateofTax.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkRateofTax.Name = "ChkRateofTax"
        Me.ChkRateofTax.Size = New System.Drawing.Size(160, 24)
        Me.ChkRateofTax.TabIndex = 16
        Me.ChkRateofTax.Text = "Wrong rate of tax"
        Me.ChkRateofTax.UseVisualStyleBackColor = True
        '
        'ChkRedTaxcredit
        '
        Me.ChkRedTaxcredit.AutoSize = True
        Me.ChkRedTaxcredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRedTaxcredit.Location = New System.Drawing.Point(797, 468)
        Me.ChkRedTaxcredit.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkRedTaxcredit.Name = "ChkRedTaxcredit"
        Me.ChkRedTaxcredit.Size = New System.Drawing.Size(333, 24)
        Me.ChkRedTaxcredit.TabIndex = 15
        Me.ChkRedTaxcredit.Text = "Reduction of tax credit u/s 115JB/115JC"
        Me.ChkRedTaxcredit.UseVisualStyleBackColor = True
        '
        'ChkReduDepr
        '
        Me.ChkReduDepr.AutoSize = True
        Me.ChkReduDepr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReduDepr.Location = New System.Drawing.Point(416, 468)
        Me.ChkReduDepr.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkReduDepr.Name = "ChkReduDepr"
        Me.ChkReduDepr.Size = New System.Drawing.Size(313, 24)
        Me.ChkReduDepr.TabIndex = 14
        Me.ChkReduDepr.Text = "Reduction of unabsorbed depreciation"
        Me.ChkReduDepr.UseVisualStyleBackColor = True
        '
        'ChkReducarfwd
        '
        Me.ChkReducarfwd.AutoSize = True
        Me.ChkReducarfwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReducarfwd.Location = New System.Drawing.Point(101, 468)
        Me.ChkReducarfwd.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkReducarfwd.Name = "ChkReducarfwd"
        Me.ChkReducarfwd.Size = New System.Drawing.Size(279, 24)
        Me.ChkReducarfwd.TabIndex = 13
        Me.ChkReducarfwd.Text = "Reduction of carried forward loss"
        Me.ChkReducarfwd.UseVisualStyleBackColor = True
        '
        'ChkHeadInc
        '
        Me.ChkHeadInc.AutoSize = True
        Me.ChkHeadInc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkHeadInc.Location = New System.Drawing.Point(797, 436)
        Me.ChkHeadInc.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkHeadInc.Name = "ChkHeadInc"
        Me.ChkHeadInc.Size = New System.Drawing.Size(267, 24)
        Me.ChkHeadInc.TabIndex = 12
        Me.ChkHeadInc.Text = "Wrong heads of income chosen"
        Me.ChkHeadInc.UseVisualStyleBackColor = True
        '
        'ChkIncnotRep
        '
        Me.ChkIncnotRep.AutoSize = True
        Me.ChkIncnotRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkIncnotRep.Location = New System.Drawing.Point(416, 436)
        Me.ChkIncnotRep.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkIncnotRep.Name = "ChkIncnotRep"
        Me.ChkIncnotRep.Size = New System.Drawing.Size(255, 24)
        Me.ChkIncnotRep.TabIndex = 11
        Me.ChkIncnotRep.Text = "Income not reported correctly "
        Me.ChkIncnotRep.UseVisualStyleBackColor = True
        '
        'ChkRet
        '
        Me.ChkRet.AutoSize = True
        Me.ChkRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRet.Location = New System.Drawing.Point(101, 436)
        Me.ChkRet.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkRet.Name = "ChkRet"
        Me.ChkRet.Size = New System.Drawing.Size(230, 24)
        Me.ChkRet.TabIndex = 10
        Me.ChkRet.Text = "Return previously not filed "
        Me.ChkRet.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(69, 330)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(717, 44)
        Me.Label62.TabIndex = 180
        Me.Label62.Text = "9. Please choose the ITR form for updating your income " & _
    "(ITRs 1-7 to be selected from drop-down and filled as per the details made avail" & _
    "able by e-filing utility – see instruction) "
        '
        'cboITRUpdatingInc
        '
        Me.cboITRUpdatingInc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUpdatingInc.DropDownWidth = 275
        Me.cboITRUpdatingInc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUpdatingInc.FormattingEnabled = True
        Me.cboITRUpdatingInc.Items.AddRange(New Object() {"ITR1", "ITR2", "ITR3", "ITR4", "ITR5", "ITR6", "ITR7"})
        Me.cboITRUpdatingInc.Location = New System.Drawing.Point(843, 330)
        Me.cboITRUpdatingInc.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUpdatingInc.Name = "cboITRUpdatingInc"
        Me.cboITRUpdatingInc.Size = New System.Drawing.Size(292, 25)
        Me.cboITRUpdatingInc.TabIndex = 9
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label93.Location = New System.Drawing.Point(69, 391)
        Me.Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(300, 18)
        Me.Label93.TabIndex = 177
        Me.Label93.Text = "10. Reasons for updating your income:"
        '
        'cboITRUfill139
        '
        Me.cboITRUfill139.DropDownWidth = 275
        Me.cboITRUfill139.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUfill139.FormattingEnabled = True
        Me.cboITRUfill139.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboITRUfill139.Location = New System.Drawing.Point(1031, 274)
        Me.cboITRUfill139.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUfill139.Name = "cboITRUfill139"
        Me.cboITRUfill139.Size = New System.Drawing.Size(104, 25)
        Me.cboITRUfill139.TabIndex = 8
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label103.Location = New System.Drawing.Point(69, 278)
        Me.Label103.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(953, 43)
        Me.Label103.TabIndex = 166
        Me.Label103.Text = "8. Are you eligible for filing an updated return as per the conditions laid out i" & _
    "n first, second and third provisos to section 139(8A)?"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(69, 164)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(890, 18)
        Me.Label75.TabIndex = 80
        Me.Label75.Text = "7. If applicable, enter form filed, Acknowledgement no. or Receipt No. and Date" & _
    " of filing original return (DD/MM/YYYY)"
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Maroon
        Me.lblHeader.Location = New System.Drawing.Point(8, -100)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(1091, 82)
        Me.lblHeader.TabIndex = 79
        Me.lblHeader.Text = "INDIAN INCOME TAX UPDATED RETURN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For persons" & _
    " to update income within twenty-four months from the end of the relevant  assess" & _
    "ment year] "
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(569, 53)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(188, 18)
        Me.Label98.TabIndex = 76
        Me.Label98.Text = "4. Aadhaar Enrolment Id"
        '
        'lblAdhar
        '
        Me.lblAdhar.AutoSize = True
        Me.lblAdhar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdhar.Location = New System.Drawing.Point(69, 53)
        Me.lblAdhar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdhar.Name = "lblAdhar"
        Me.lblAdhar.Size = New System.Drawing.Size(118, 18)
        Me.lblAdhar.TabIndex = 73
        Me.lblAdhar.Text = "3. Aadhar No *"
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAN.Location = New System.Drawing.Point(971, 18)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPAN.Mask = "LLLLL0000L"
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(165, 23)
        Me.txtPAN.TabIndex = 1
        '
        'cboEmployerCategory
        '
        Me.cboEmployerCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployerCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEmployerCategory.FormattingEnabled = True
        Me.cboEmployerCategory.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboEmployerCategory.Location = New System.Drawing.Point(856, -25)
        Me.cboEmployerCategory.Margin = New System.Windows.Forms.Padding(4)
        Me.cboEmployerCategory.Name = "cboEmployerCategory"
        Me.cboEmployerCategory.Size = New System.Drawing.Size(292, 25)
        Me.cboEmployerCategory.TabIndex = 16
        '
        'mskITRUDate
        '
        Me.mskITRUDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskITRUDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskITRUDate.Location = New System.Drawing.Point(896, 222)
        Me.mskITRUDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskITRUDate.Mask = "00/00/0000"
        Me.mskITRUDate.Name = "mskITRUDate"
        Me.mskITRUDate.Size = New System.Drawing.Size(137, 23)
        Me.mskITRUDate.TabIndex = 7
        Me.mskITRUDate.ValidatingType = GetType(Date)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(693, 226)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(178, 20)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "Date of Orignal Return"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(165, 226)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(181, 20)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Original Return Ack No"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(565, -18)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(441, 20)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Whether return previously filed for this assessment year? "
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.pic234B)
        Me.TabPage3.Controls.Add(Me.grb234C)
        Me.TabPage3.Controls.Add(Me.lblAddTax)
        Me.TabPage3.Controls.Add(Me.Fillheadofincome)
        Me.TabPage3.Controls.Add(Me.linkITRUtaxpayment)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.picSATax2)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.txtITRUTax140B)
        Me.TabPage3.Controls.Add(Me.txtITRURegularSA)
        Me.TabPage3.Controls.Add(Me.txtITRU234F)
        Me.TabPage3.Controls.Add(Me.txtITRURefundIssue)
        Me.TabPage3.Controls.Add(Me.txtITRURefundClaimed)
        Me.TabPage3.Controls.Add(Me.txtITRUAmtPayableonLastValidRet)
        Me.TabPage3.Controls.Add(Me.txtITRUAmtPayable)
        Me.TabPage3.Controls.Add(Me.txtITRUTaxDue)
        Me.TabPage3.Controls.Add(Me.txtITRUNetAmtPayable)
        Me.TabPage3.Controls.Add(Me.txtITRUAddiTaxLia)
        Me.TabPage3.Controls.Add(Me.txtITRUAggTaxLiaRefundNotIssue)
        Me.TabPage3.Controls.Add(Me.txtITRUAggTaxLiaRefundIssue)
        Me.TabPage3.Controls.Add(Me.txtITRUtotInconLastValidRet)
        Me.TabPage3.Controls.Add(Me.txtITRUTotHead)
        Me.TabPage3.Controls.Add(Me.txtITRUCG)
        Me.TabPage3.Controls.Add(Me.txtITRUHP)
        Me.TabPage3.Controls.Add(Me.txtITRUOS)
        Me.TabPage3.Controls.Add(Me.txtITRUTotIncPartBTI)
        Me.TabPage3.Controls.Add(Me.txtITRUBP)
        Me.TabPage3.Controls.Add(Me.txtITRUAmtRefundable)
        Me.TabPage3.Controls.Add(Me.txtITRUSal)
        Me.TabPage3.Controls.Add(Me.Label136)
        Me.TabPage3.Controls.Add(Me.Label135)
        Me.TabPage3.Controls.Add(Me.Label134)
        Me.TabPage3.Controls.Add(Me.Label133)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label132)
        Me.TabPage3.Controls.Add(Me.Label131)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.Label88)
        Me.TabPage3.Controls.Add(Me.Label89)
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(1670, 633)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Part-B ATI"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pic234B
        '
        Me.pic234B.BackgroundImage = My.Resources.Resources.Form_27D
        Me.pic234B.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pic234B.Location = New System.Drawing.Point(1146, 596)
        Me.pic234B.Margin = New System.Windows.Forms.Padding(4)
        Me.pic234B.Name = "pic234B"
        Me.pic234B.Size = New System.Drawing.Size(27, 23)
        Me.pic234B.TabIndex = 210
        Me.pic234B.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pic234B, "Click here to check Interest U/S 234B")
        Me.pic234B.Visible = False
        '
        'grb234C
        '
        Me.grb234C.BackColor = System.Drawing.SystemColors.Control
        Me.grb234C.Controls.Add(Me.txtRefundByDIT)
        Me.grb234C.Controls.Add(Me.Label51)
        Me.grb234C.Controls.Add(Me.txtTDBalTaxPay)
        Me.grb234C.Controls.Add(Me.Label49)
        Me.grb234C.Controls.Add(Me.btnInt234B)
        Me.grb234C.Controls.Add(Me.lblNote)
        Me.grb234C.Controls.Add(Me.txtTot234B)
        Me.grb234C.Controls.Add(Me.Label44)
        Me.grb234C.Controls.Add(Me.Label43)
        Me.grb234C.Controls.Add(Me.mskITRUFilingDate)
        Me.grb234C.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb234C.ForeColor = System.Drawing.Color.Red
        Me.grb234C.Location = New System.Drawing.Point(1180, 365)
        Me.grb234C.Name = "grb234C"
        Me.grb234C.Size = New System.Drawing.Size(583, 254)
        Me.grb234C.TabIndex = 209
        Me.grb234C.TabStop = False
        Me.grb234C.Text = "Interest u/s 234B on 9(i) in case refund has been issued "
        Me.grb234C.Visible = False
        '
        'txtRefundByDIT
        '
        Me.txtRefundByDIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRefundByDIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefundByDIT.Location = New System.Drawing.Point(384, 61)
        Me.txtRefundByDIT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefundByDIT.Name = "txtRefundByDIT"
        Me.txtRefundByDIT.Size = New System.Drawing.Size(167, 23)
        Me.txtRefundByDIT.TabIndex = 213
        Me.txtRefundByDIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtRefundByDIT, "From Tax Details-Balance Tax Payable")
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(12, 67)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(346, 17)
        Me.Label51.TabIndex = 214
        Me.Label51.Text = "9(i) Refund Issued From DIT[3 + 6ii- (5 + 8+4)]"
        '
        'txtTDBalTaxPay
        '
        Me.txtTDBalTaxPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDBalTaxPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTDBalTaxPay.Location = New System.Drawing.Point(384, 33)
        Me.txtTDBalTaxPay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDBalTaxPay.Name = "txtTDBalTaxPay"
        Me.txtTDBalTaxPay.Size = New System.Drawing.Size(167, 23)
        Me.txtTDBalTaxPay.TabIndex = 211
        Me.txtTDBalTaxPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTDBalTaxPay, "From Tax Details-Balance Tax Payable")
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(12, 39)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(298, 17)
        Me.Label49.TabIndex = 212
        Me.Label49.Text = "4.Amount Refundable(From Tax Details)"
        '
        'btnInt234B
        '
        Me.btnInt234B.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnInt234B.ForeColor = System.Drawing.Color.Black
        Me.btnInt234B.Location = New System.Drawing.Point(281, 160)
        Me.btnInt234B.Name = "btnInt234B"
        Me.btnInt234B.Size = New System.Drawing.Size(160, 23)
        Me.btnInt234B.TabIndex = 210
        Me.btnInt234B.Text = "Cal Int.u/s 234B"
        Me.ToolTip1.SetToolTip(Me.btnInt234B, "Calculate Int 234B")
        Me.btnInt234B.UseVisualStyleBackColor = True
        '
        'lblNote
        '
        Me.lblNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Maroon
        Me.lblNote.Location = New System.Drawing.Point(18, 188)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(423, 49)
        Me.lblNote.TabIndex = 209
        Me.lblNote.Text = "Note:"
        '
        'txtTot234B
        '
        Me.txtTot234B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTot234B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTot234B.Location = New System.Drawing.Point(304, 131)
        Me.txtTot234B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTot234B.Name = "txtTot234B"
        Me.txtTot234B.ReadOnly = True
        Me.txtTot234B.Size = New System.Drawing.Size(137, 23)
        Me.txtTot234B.TabIndex = 29
        Me.txtTot234B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(12, 132)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(266, 46)
        Me.Label44.TabIndex = 28
        Me.Label44.Text = "Interest u/s 234B"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(14, 101)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(128, 17)
        Me.Label43.TabIndex = 27
        Me.Label43.Text = "ITR U filing Date"
        '
        'mskITRUFilingDate
        '
        Me.mskITRUFilingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskITRUFilingDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskITRUFilingDate.Location = New System.Drawing.Point(304, 101)
        Me.mskITRUFilingDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskITRUFilingDate.Mask = "00/00/0000"
        Me.mskITRUFilingDate.Name = "mskITRUFilingDate"
        Me.mskITRUFilingDate.Size = New System.Drawing.Size(137, 23)
        Me.mskITRUFilingDate.TabIndex = 8
        Me.mskITRUFilingDate.ValidatingType = GetType(Date)
        '
        'lblAddTax
        '
        Me.lblAddTax.AutoSize = True
        Me.lblAddTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddTax.ForeColor = System.Drawing.Color.Blue
        Me.lblAddTax.Location = New System.Drawing.Point(1146, 673)
        Me.lblAddTax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAddTax.Name = "lblAddTax"
        Me.lblAddTax.Size = New System.Drawing.Size(537, 20)
        Me.lblAddTax.TabIndex = 208
        Me.lblAddTax.Text = "Additional income-tax liability on updated income [25% or 50% of (9-7)]"
        Me.lblAddTax.Visible = False
        '
        'Fillheadofincome
        '
        Me.Fillheadofincome.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Fillheadofincome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Fillheadofincome.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Fillheadofincome.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fillheadofincome.ForeColor = System.Drawing.Color.Black
        Me.Fillheadofincome.Location = New System.Drawing.Point(547, 65)
        Me.Fillheadofincome.Margin = New System.Windows.Forms.Padding(4)
        Me.Fillheadofincome.Name = "Fillheadofincome"
        Me.Fillheadofincome.Size = New System.Drawing.Size(171, 32)
        Me.Fillheadofincome.TabIndex = 207
        Me.Fillheadofincome.Text = "&Fill Head of Income"
        Me.Fillheadofincome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Fillheadofincome, resources.GetString("Fillheadofincome.ToolTip"))
        Me.Fillheadofincome.UseVisualStyleBackColor = False
        '
        'linkITRUtaxpayment
        '
        Me.linkITRUtaxpayment.AutoSize = True
        Me.linkITRUtaxpayment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkITRUtaxpayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkITRUtaxpayment.Location = New System.Drawing.Point(1146, 818)
        Me.linkITRUtaxpayment.Name = "linkITRUtaxpayment"
        Me.linkITRUtaxpayment.Size = New System.Drawing.Size(162, 18)
        Me.linkITRUtaxpayment.TabIndex = 199
        Me.linkITRUtaxpayment.TabStop = True
        Me.linkITRUtaxpayment.Text = "Tax Payment Details"
        Me.ToolTip1.SetToolTip(Me.linkITRUtaxpayment, "Click here to save Tax Payment Details")
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(902, 841)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 20)
        Me.Label27.TabIndex = 198
        Me.Label27.Text = "13"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(902, 814)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 20)
        Me.Label26.TabIndex = 197
        Me.Label26.Text = "12"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(902, 789)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(27, 20)
        Me.Label25.TabIndex = 196
        Me.Label25.Text = "11"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(902, 673)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(27, 20)
        Me.Label22.TabIndex = 195
        Me.Label22.Text = "10"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(903, 632)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(26, 20)
        Me.Label21.TabIndex = 194
        Me.Label21.Text = "9ii"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(907, 599)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(22, 20)
        Me.Label20.TabIndex = 193
        Me.Label20.Text = "9i"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(913, 540)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 20)
        Me.Label19.TabIndex = 192
        Me.Label19.Text = "8"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(913, 508)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(18, 20)
        Me.Label18.TabIndex = 191
        Me.Label18.Text = "7"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(907, 468)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 20)
        Me.Label17.TabIndex = 190
        Me.Label17.Text = "6ii"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(909, 436)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(22, 20)
        Me.Label14.TabIndex = 189
        Me.Label14.Text = "6i"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(913, 405)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 20)
        Me.Label8.TabIndex = 188
        Me.Label8.Text = "5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(913, 372)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 20)
        Me.Label6.TabIndex = 187
        Me.Label6.Text = "4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(913, 340)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 20)
        Me.Label5.TabIndex = 186
        Me.Label5.Text = "3"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(913, 309)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 20)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "2"
        '
        'picSATax2
        '
        Me.picSATax2.BackgroundImage = My.Resources.Resources.Form_27D
        Me.picSATax2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSATax2.Location = New System.Drawing.Point(1147, 786)
        Me.picSATax2.Margin = New System.Windows.Forms.Padding(4)
        Me.picSATax2.Name = "picSATax2"
        Me.picSATax2.Size = New System.Drawing.Size(27, 23)
        Me.picSATax2.TabIndex = 184
        Me.picSATax2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSATax2, "Prepare S.A. Tax Challan as per Tax Payable")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(53, 692)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(769, 80)
        Me.Label16.TabIndex = 183
        Me.Label16.Text = resources.GetString("Label16.Text")
        '
        'txtITRUTax140B
        '
        Me.txtITRUTax140B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUTax140B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUTax140B.Location = New System.Drawing.Point(933, 814)
        Me.txtITRUTax140B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUTax140B.Name = "txtITRUTax140B"
        Me.txtITRUTax140B.ReadOnly = True
        Me.txtITRUTax140B.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUTax140B.TabIndex = 19
        Me.txtITRUTax140B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRURegularSA
        '
        Me.txtITRURegularSA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRURegularSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRURegularSA.Location = New System.Drawing.Point(933, 540)
        Me.txtITRURegularSA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRURegularSA.Name = "txtITRURegularSA"
        Me.txtITRURegularSA.Size = New System.Drawing.Size(205, 23)
        Me.txtITRURegularSA.TabIndex = 14
        Me.txtITRURegularSA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRU234F
        '
        Me.txtITRU234F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRU234F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRU234F.Location = New System.Drawing.Point(933, 508)
        Me.txtITRU234F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRU234F.Name = "txtITRU234F"
        Me.txtITRU234F.Size = New System.Drawing.Size(205, 23)
        Me.txtITRU234F.TabIndex = 13
        Me.txtITRU234F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRURefundIssue
        '
        Me.txtITRURefundIssue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRURefundIssue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRURefundIssue.Location = New System.Drawing.Point(936, 466)
        Me.txtITRURefundIssue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRURefundIssue.Name = "txtITRURefundIssue"
        Me.txtITRURefundIssue.Size = New System.Drawing.Size(205, 23)
        Me.txtITRURefundIssue.TabIndex = 12
        Me.txtITRURefundIssue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRURefundClaimed
        '
        Me.txtITRURefundClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRURefundClaimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRURefundClaimed.Location = New System.Drawing.Point(936, 434)
        Me.txtITRURefundClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRURefundClaimed.Name = "txtITRURefundClaimed"
        Me.txtITRURefundClaimed.Size = New System.Drawing.Size(205, 23)
        Me.txtITRURefundClaimed.TabIndex = 11
        Me.txtITRURefundClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUAmtPayableonLastValidRet
        '
        Me.txtITRUAmtPayableonLastValidRet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAmtPayableonLastValidRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAmtPayableonLastValidRet.Location = New System.Drawing.Point(936, 402)
        Me.txtITRUAmtPayableonLastValidRet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAmtPayableonLastValidRet.Name = "txtITRUAmtPayableonLastValidRet"
        Me.txtITRUAmtPayableonLastValidRet.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAmtPayableonLastValidRet.TabIndex = 10
        Me.txtITRUAmtPayableonLastValidRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUAmtPayable
        '
        Me.txtITRUAmtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAmtPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAmtPayable.Location = New System.Drawing.Point(936, 338)
        Me.txtITRUAmtPayable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAmtPayable.Name = "txtITRUAmtPayable"
        Me.txtITRUAmtPayable.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAmtPayable.TabIndex = 8
        Me.txtITRUAmtPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUTaxDue
        '
        Me.txtITRUTaxDue.BackColor = System.Drawing.SystemColors.Control
        Me.txtITRUTaxDue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUTaxDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUTaxDue.Location = New System.Drawing.Point(933, 841)
        Me.txtITRUTaxDue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUTaxDue.Name = "txtITRUTaxDue"
        Me.txtITRUTaxDue.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUTaxDue.TabIndex = 20
        Me.txtITRUTaxDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUNetAmtPayable
        '
        Me.txtITRUNetAmtPayable.BackColor = System.Drawing.SystemColors.Control
        Me.txtITRUNetAmtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUNetAmtPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUNetAmtPayable.Location = New System.Drawing.Point(933, 786)
        Me.txtITRUNetAmtPayable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUNetAmtPayable.Name = "txtITRUNetAmtPayable"
        Me.txtITRUNetAmtPayable.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUNetAmtPayable.TabIndex = 18
        Me.txtITRUNetAmtPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUAddiTaxLia
        '
        Me.txtITRUAddiTaxLia.BackColor = System.Drawing.SystemColors.Control
        Me.txtITRUAddiTaxLia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAddiTaxLia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAddiTaxLia.Location = New System.Drawing.Point(933, 670)
        Me.txtITRUAddiTaxLia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAddiTaxLia.Name = "txtITRUAddiTaxLia"
        Me.txtITRUAddiTaxLia.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAddiTaxLia.TabIndex = 17
        Me.txtITRUAddiTaxLia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUAggTaxLiaRefundNotIssue
        '
        Me.txtITRUAggTaxLiaRefundNotIssue.BackColor = System.Drawing.SystemColors.Control
        Me.txtITRUAggTaxLiaRefundNotIssue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAggTaxLiaRefundNotIssue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAggTaxLiaRefundNotIssue.Location = New System.Drawing.Point(933, 629)
        Me.txtITRUAggTaxLiaRefundNotIssue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAggTaxLiaRefundNotIssue.Name = "txtITRUAggTaxLiaRefundNotIssue"
        Me.txtITRUAggTaxLiaRefundNotIssue.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAggTaxLiaRefundNotIssue.TabIndex = 16
        Me.txtITRUAggTaxLiaRefundNotIssue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUAggTaxLiaRefundIssue
        '
        Me.txtITRUAggTaxLiaRefundIssue.BackColor = System.Drawing.SystemColors.Control
        Me.txtITRUAggTaxLiaRefundIssue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAggTaxLiaRefundIssue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAggTaxLiaRefundIssue.Location = New System.Drawing.Point(933, 596)
        Me.txtITRUAggTaxLiaRefundIssue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAggTaxLiaRefundIssue.Name = "txtITRUAggTaxLiaRefundIssue"
        Me.txtITRUAggTaxLiaRefundIssue.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAggTaxLiaRefundIssue.TabIndex = 15
        Me.txtITRUAggTaxLiaRefundIssue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUtotInconLastValidRet
        '
        Me.txtITRUtotInconLastValidRet.BackColor = System.Drawing.SystemColors.Window
        Me.txtITRUtotInconLastValidRet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUtotInconLastValidRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUtotInconLastValidRet.Location = New System.Drawing.Point(936, 274)
        Me.txtITRUtotInconLastValidRet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUtotInconLastValidRet.Name = "txtITRUtotInconLastValidRet"
        Me.txtITRUtotInconLastValidRet.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUtotInconLastValidRet.TabIndex = 6
        Me.txtITRUtotInconLastValidRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUTotHead
        '
        Me.txtITRUTotHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUTotHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUTotHead.Location = New System.Drawing.Point(936, 242)
        Me.txtITRUTotHead.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUTotHead.Name = "txtITRUTotHead"
        Me.txtITRUTotHead.ReadOnly = True
        Me.txtITRUTotHead.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUTotHead.TabIndex = 5
        Me.txtITRUTotHead.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUCG
        '
        Me.txtITRUCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUCG.Location = New System.Drawing.Point(936, 185)
        Me.txtITRUCG.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUCG.Name = "txtITRUCG"
        Me.txtITRUCG.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUCG.TabIndex = 3
        Me.txtITRUCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUHP
        '
        Me.txtITRUHP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUHP.Location = New System.Drawing.Point(936, 124)
        Me.txtITRUHP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUHP.Name = "txtITRUHP"
        Me.txtITRUHP.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUHP.TabIndex = 1
        Me.txtITRUHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUOS
        '
        Me.txtITRUOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUOS.Location = New System.Drawing.Point(936, 212)
        Me.txtITRUOS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUOS.Name = "txtITRUOS"
        Me.txtITRUOS.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUOS.TabIndex = 4
        Me.txtITRUOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUTotIncPartBTI
        '
        Me.txtITRUTotIncPartBTI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUTotIncPartBTI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUTotIncPartBTI.Location = New System.Drawing.Point(935, 306)
        Me.txtITRUTotIncPartBTI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUTotIncPartBTI.Name = "txtITRUTotIncPartBTI"
        Me.txtITRUTotIncPartBTI.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUTotIncPartBTI.TabIndex = 7
        Me.txtITRUTotIncPartBTI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUBP
        '
        Me.txtITRUBP.BackColor = System.Drawing.SystemColors.Window
        Me.txtITRUBP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUBP.Location = New System.Drawing.Point(936, 153)
        Me.txtITRUBP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUBP.Name = "txtITRUBP"
        Me.txtITRUBP.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUBP.TabIndex = 2
        Me.txtITRUBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUAmtRefundable
        '
        Me.txtITRUAmtRefundable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAmtRefundable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAmtRefundable.Location = New System.Drawing.Point(936, 370)
        Me.txtITRUAmtRefundable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAmtRefundable.Name = "txtITRUAmtRefundable"
        Me.txtITRUAmtRefundable.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAmtRefundable.TabIndex = 9
        Me.txtITRUAmtRefundable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRUSal
        '
        Me.txtITRUSal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUSal.Location = New System.Drawing.Point(936, 95)
        Me.txtITRUSal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUSal.Name = "txtITRUSal"
        Me.txtITRUSal.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUSal.TabIndex = 0
        Me.txtITRUSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.Location = New System.Drawing.Point(25, 849)
        Me.Label136.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(159, 20)
        Me.Label136.TabIndex = 170
        Me.Label136.Text = "13. Tax due (11-12) "
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.Location = New System.Drawing.Point(25, 820)
        Me.Label135.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(171, 20)
        Me.Label135.TabIndex = 169
        Me.Label135.Text = "12. Tax paid u/s 140B"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(25, 790)
        Me.Label134.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(243, 20)
        Me.Label134.TabIndex = 168
        Me.Label134.Text = "11. Net amount payable (9+10) "
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.Location = New System.Drawing.Point(27, 670)
        Me.Label133.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(680, 20)
        Me.Label133.TabIndex = 167
        Me.Label133.Text = "10. Additional income-tax liability on updated income [25% or 50% or 60% or 70% o" & _
    "f (9-7)]"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(44, 635)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(431, 20)
        Me.Label45.TabIndex = 166
        Me.Label45.Text = "(ii) in case refund has not been issued [3 + 6i – (5+8+4)] "
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(44, 601)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(410, 20)
        Me.Label41.TabIndex = 165
        Me.Label41.Text = "(i) in case refund has been issued [3 + 6ii- (5 + 8+4)])"
        '
        'Label132
        '
        Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(35, 274)
        Me.Label132.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(892, 34)
        Me.Label132.TabIndex = 163
        Me.Label132.Text = "B) Total income as per last valid return (only in cases where the Income Tax Retu" & _
    "rn has previously been filed)"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.Location = New System.Drawing.Point(81, 246)
        Me.Label131.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(297, 20)
        Me.Label131.TabIndex = 161
        Me.Label131.Text = "f. Total additional income (a+b+c+d+e)"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(20, 12)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(704, 20)
        Me.Label57.TabIndex = 65
        Me.Label57.Text = "PART B – ATI COMPUTATION OF TOTAL UPDATED INCOME AND TAX PAYABLE"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(25, 338)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(903, 32)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "3. Amount payable, if any (To be taken from the ""Amount Payable"" of part B-TTI of" & _
    " the updated ITR)"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(79, 217)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(230, 20)
        Me.Label40.TabIndex = 37
        Me.Label40.Text = "e. Income from other Sources"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(79, 71)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(437, 20)
        Me.Label88.TabIndex = 41
        Me.Label88.Text = "Head of income (If yes, Please specify additional income)"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(79, 100)
        Me.Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(172, 20)
        Me.Label89.TabIndex = 42
        Me.Label89.Text = "a. Income from Salary"
        '
        'Label94
        '
        Me.Label94.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label94.Location = New System.Drawing.Point(44, 466)
        Me.Label94.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(855, 40)
        Me.Label94.TabIndex = 160
        Me.Label94.Text = "(ii) Total Refund issued as per last valid return, if any (including interest u/s" & _
    " 244A received) (Please see instruction)"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(27, 309)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(452, 32)
        Me.Label42.TabIndex = 20
        Me.Label42.Text = "2. Total income as per Part B-TI (Please see instruction)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(79, 187)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(227, 20)
        Me.Label39.TabIndex = 17
        Me.Label39.Text = "d. Income from Capital gains "
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(27, 569)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(321, 20)
        Me.Label58.TabIndex = 35
        Me.Label58.Text = "9. Aggregate liability on additional income,"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(27, 540)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(424, 20)
        Me.Label56.TabIndex = 29
        Me.Label56.Text = "8. Regular Assessment Tax, if any (in applicable cases)"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(79, 158)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(305, 20)
        Me.Label38.TabIndex = 16
        Me.Label38.Text = "c. Income from Business or Profession "
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(27, 506)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(433, 20)
        Me.Label55.TabIndex = 28
        Me.Label55.Text = "7. Fee for default in furnishing return of income u/s 234F "
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(27, 399)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(579, 18)
        Me.Label54.TabIndex = 27
        Me.Label54.Text = "5. Amount payable on the basis of last valid return (only in applicable cases)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(27, 41)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(691, 20)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "1.A)Head of income under which additional income is being returned as per Updated" & _
    " Return"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(27, 430)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(558, 17)
        Me.Label53.TabIndex = 26
        Me.Label53.Text = "6. (i) Refund claimed as per last valid return, if any (Please see instruction)"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(27, 374)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(821, 18)
        Me.Label52.TabIndex = 25
        Me.Label52.Text = "4. Amount refundable, if any (To be taken from ""Refund"" of Part B-TTI of the upda" & _
    "ted ITR)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(79, 129)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(247, 20)
        Me.Label37.TabIndex = 15
        Me.Label37.Text = "b. Income from House Property "
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.picCloseITRU)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.txtITRURelifamt)
        Me.TabPage2.Controls.Add(Me.txtITRU140B)
        Me.TabPage2.Controls.Add(Me.txtITRU140B2)
        Me.TabPage2.Controls.Add(Me.sprITRUTxPayment2)
        Me.TabPage2.Controls.Add(Me.sprITRUTxPayment)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1670, 633)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "TaxPayment Details"
        Me.ToolTip1.SetToolTip(Me.TabPage2, "Click here to close Tax Payment details tab and back to Part-B ATI")
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(480, 52)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(703, 20)
        Me.Label35.TabIndex = 342
        Me.Label35.Text = "Note-Date of payments of tax on updated return u/s 140B should be more than 31 Dec" & _
    "ember."
        '
        'picCloseITRU
        '
        Me.picCloseITRU.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picCloseITRU.BackgroundImage = My.Resources.Resources.Delete
        Me.picCloseITRU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picCloseITRU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCloseITRU.Location = New System.Drawing.Point(1239, 20)
        Me.picCloseITRU.Margin = New System.Windows.Forms.Padding(4)
        Me.picCloseITRU.Name = "picCloseITRU"
        Me.picCloseITRU.Size = New System.Drawing.Size(34, 21)
        Me.picCloseITRU.TabIndex = 341
        Me.picCloseITRU.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCloseITRU, "Click here to delete saved acknowledgement file.")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(21, 541)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(640, 40)
        Me.Label13.TabIndex = 138
        Me.Label13.Text = "15.Relief u/s 89 which is not claimed in earlier return [relief for the same is no" & _
    "t to be " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "allowed under section 140B(2)]"
        '
        'txtITRURelifamt
        '
        Me.txtITRURelifamt.Location = New System.Drawing.Point(827, 559)
        Me.txtITRURelifamt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRURelifamt.Name = "txtITRURelifamt"
        Me.txtITRURelifamt.Size = New System.Drawing.Size(200, 22)
        Me.txtITRURelifamt.TabIndex = 139
        Me.txtITRURelifamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRU140B
        '
        Me.txtITRU140B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRU140B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRU140B.Location = New System.Drawing.Point(396, 207)
        Me.txtITRU140B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRU140B.Name = "txtITRU140B"
        Me.txtITRU140B.ReadOnly = True
        Me.txtITRU140B.Size = New System.Drawing.Size(201, 23)
        Me.txtITRU140B.TabIndex = 41
        Me.txtITRU140B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITRU140B2
        '
        Me.txtITRU140B2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRU140B2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRU140B2.Location = New System.Drawing.Point(405, 434)
        Me.txtITRU140B2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRU140B2.Name = "txtITRU140B2"
        Me.txtITRU140B2.ReadOnly = True
        Me.txtITRU140B2.Size = New System.Drawing.Size(201, 23)
        Me.txtITRU140B2.TabIndex = 140
        Me.txtITRU140B2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprITRUTxPayment2
        '
        Me.sprITRUTxPayment2.About = "3.0.2004.2005"
        Me.sprITRUTxPayment2.AccessibleDescription = "sprITRUTxPayment2, Sheet1, Row 0, Column 0, "
        Me.sprITRUTxPayment2.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprITRUTxPayment2.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprITRUTxPayment2.ContextMenuStrip = Me.mnuOption
        Me.sprITRUTxPayment2.EditModeReplace = True
        Me.sprITRUTxPayment2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUTxPayment2.Location = New System.Drawing.Point(12, 298)
        Me.sprITRUTxPayment2.Margin = New System.Windows.Forms.Padding(4)
        Me.sprITRUTxPayment2.Name = "sprITRUTxPayment2"
        Me.sprITRUTxPayment2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprITRUTxPayment2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUTxPayment2_Sheet1})
        Me.sprITRUTxPayment2.Size = New System.Drawing.Size(1306, 128)
        Me.sprITRUTxPayment2.TabIndex = 142
        TipAppearance104.BackColor = System.Drawing.SystemColors.Info
        TipAppearance104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance104.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprITRUTxPayment2.TextTipAppearance = TipAppearance104
        Me.sprITRUTxPayment2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUTxPayment2.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprITRUTxPayment2_Sheet1
        '
        Me.sprITRUTxPayment2_Sheet1.Reset()
        Me.sprITRUTxPayment2_Sheet1.SheetName = "Sheet1"
        Me.sprITRUTxPayment2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprITRUTxPayment2_Sheet1.ColumnCount = 4
        Me.sprITRUTxPayment2_Sheet1.RowCount = 3
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "BSR Code"
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Payment Date"
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Serial No. of Challan"
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        TextCellType18.MaxLength = 7
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(0).CellType = TextCellType18
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(0).Label = "BSR Code"
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(0).Width = 110.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(1).Label = "Payment Date"
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(1).Width = 99.0!
        TextCellType19.MaxLength = 5
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(2).CellType = TextCellType19
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(2).Label = "Serial No. of Challan"
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(2).Width = 118.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = 0R
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(3).Label = "Amount"
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(3).Width = 139.0!
        Me.sprITRUTxPayment2_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment2_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprITRUTxPayment2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment2_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprITRUTxPayment2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment2_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprITRUTxPayment2_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprITRUTxPayment2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprITRUTxPayment
        '
        Me.sprITRUTxPayment.About = "3.0.2004.2005"
        Me.sprITRUTxPayment.AccessibleDescription = "sprITRUTxPayment, Sheet1, Row 0, Column 0, "
        Me.sprITRUTxPayment.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprITRUTxPayment.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprITRUTxPayment.ContextMenuStrip = Me.mnuOption
        Me.sprITRUTxPayment.EditModeReplace = True
        Me.sprITRUTxPayment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUTxPayment.Location = New System.Drawing.Point(12, 76)
        Me.sprITRUTxPayment.Margin = New System.Windows.Forms.Padding(4)
        Me.sprITRUTxPayment.Name = "sprITRUTxPayment"
        Me.sprITRUTxPayment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprITRUTxPayment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUTxPayment_Sheet1})
        Me.sprITRUTxPayment.Size = New System.Drawing.Size(1319, 123)
        Me.sprITRUTxPayment.TabIndex = 141
        TipAppearance105.BackColor = System.Drawing.SystemColors.Info
        TipAppearance105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance105.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprITRUTxPayment.TextTipAppearance = TipAppearance105
        Me.sprITRUTxPayment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUTxPayment.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprITRUTxPayment_Sheet1
        '
        Me.sprITRUTxPayment_Sheet1.Reset()
        Me.sprITRUTxPayment_Sheet1.SheetName = "Sheet1"
        Me.sprITRUTxPayment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprITRUTxPayment_Sheet1.ColumnCount = 4
        Me.sprITRUTxPayment_Sheet1.RowCount = 3
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "BSR Code"
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Payment Date"
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Serial No. of Challan"
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        TextCellType20.MaxLength = 7
        Me.sprITRUTxPayment_Sheet1.Columns.Get(0).CellType = TextCellType20
        Me.sprITRUTxPayment_Sheet1.Columns.Get(0).Label = "BSR Code"
        Me.sprITRUTxPayment_Sheet1.Columns.Get(0).Width = 110.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprITRUTxPayment_Sheet1.Columns.Get(1).CellType = MaskCellType2
        Me.sprITRUTxPayment_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprITRUTxPayment_Sheet1.Columns.Get(1).Label = "Payment Date"
        Me.sprITRUTxPayment_Sheet1.Columns.Get(1).Width = 99.0!
        TextCellType21.MaxLength = 5
        Me.sprITRUTxPayment_Sheet1.Columns.Get(2).CellType = TextCellType21
        Me.sprITRUTxPayment_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprITRUTxPayment_Sheet1.Columns.Get(2).Label = "Serial No. of Challan"
        Me.sprITRUTxPayment_Sheet1.Columns.Get(2).Width = 118.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = 0R
        Me.sprITRUTxPayment_Sheet1.Columns.Get(3).CellType = NumberCellType4
        Me.sprITRUTxPayment_Sheet1.Columns.Get(3).Label = "Amount"
        Me.sprITRUTxPayment_Sheet1.Columns.Get(3).Width = 139.0!
        Me.sprITRUTxPayment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprITRUTxPayment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprITRUTxPayment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprITRUTxPayment_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprITRUTxPayment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(27, 486)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(498, 20)
        Me.Label12.TabIndex = 137
        Me.Label12.Text = "Credit for above is not to be allowed again under section 140B(2) "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(27, 21)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(377, 20)
        Me.Label11.TabIndex = 136
        Me.Label11.Text = "TAX PAYMENTS (ONLY as per Updated Return) "
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(27, 52)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(412, 20)
        Me.Label50.TabIndex = 40
        Me.Label50.Text = "Details of payments of tax on updated return u/s 140B"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(8, 244)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(912, 50)
        Me.Label48.TabIndex = 32
        Me.Label48.Text = resources.GetString("Label48.Text")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lbl3)
        Me.TabPage4.Controls.Add(Me.lbl4)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.lbl1)
        Me.TabPage4.Controls.Add(Me.lbl2)
        Me.TabPage4.Controls.Add(Me.lblAY)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1670, 633)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "Due Dates"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.BackColor = System.Drawing.Color.Transparent
        Me.lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(130, 231)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(19, 40)
        Me.lbl3.TabIndex = 9
        Me.lbl3.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3"
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.BackColor = System.Drawing.Color.Transparent
        Me.lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.Location = New System.Drawing.Point(130, 295)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(19, 20)
        Me.lbl4.TabIndex = 8
        Me.lbl4.Text = "4"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DarkRed
        Me.Label30.Location = New System.Drawing.Point(3, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(1091, 55)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "The time limit to file an updated return u/s 139 (8A) is extended to 4 years from" & _
    " 2 years starting April 2025 (as announced in budget 2025-26)from the end of the" & _
    " relevant assessment year."
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.BackColor = System.Drawing.Color.Transparent
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(130, 163)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(19, 20)
        Me.lbl1.TabIndex = 6
        Me.lbl1.Text = "1"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.BackColor = System.Drawing.Color.Transparent
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(130, 205)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(19, 20)
        Me.lbl2.TabIndex = 5
        Me.lbl2.Text = "2"
        '
        'lblAY
        '
        Me.lblAY.AutoSize = True
        Me.lblAY.BackColor = System.Drawing.SystemColors.Control
        Me.lblAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAY.Location = New System.Drawing.Point(174, 116)
        Me.lblAY.Name = "lblAY"
        Me.lblAY.Size = New System.Drawing.Size(37, 24)
        Me.lblAY.TabIndex = 1
        Me.lblAY.Text = "AY"
        '
        'TabPage5
        '
        Me.TabPage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage5.Controls.Add(Me.chkAllAYReport)
        Me.TabPage5.Controls.Add(Me.btnexporttoexcel)
        Me.TabPage5.Controls.Add(Me.sprITRUReport)
        Me.TabPage5.Controls.Add(Me.btnITRUReport)
        Me.TabPage5.Location = New System.Drawing.Point(4, 34)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1670, 633)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Report"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'chkAllAYReport
        '
        Me.chkAllAYReport.AutoSize = True
        Me.chkAllAYReport.Location = New System.Drawing.Point(20, 22)
        Me.chkAllAYReport.Name = "chkAllAYReport"
        Me.chkAllAYReport.Size = New System.Drawing.Size(77, 21)
        Me.chkAllAYReport.TabIndex = 259
        Me.chkAllAYReport.Text = "All AY's"
        Me.ToolTip1.SetToolTip(Me.chkAllAYReport, "Select for check All AY's ITRU Filed Assessee Report")
        Me.chkAllAYReport.UseVisualStyleBackColor = True
        '
        'btnexporttoexcel
        '
        Me.btnexporttoexcel.AutoSize = True
        Me.btnexporttoexcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnexporttoexcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexporttoexcel.ForeColor = System.Drawing.Color.Black
        Me.btnexporttoexcel.Location = New System.Drawing.Point(499, 14)
        Me.btnexporttoexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnexporttoexcel.Name = "btnexporttoexcel"
        Me.btnexporttoexcel.Size = New System.Drawing.Size(156, 33)
        Me.btnexporttoexcel.TabIndex = 258
        Me.btnexporttoexcel.Text = "Export To Excel"
        Me.btnexporttoexcel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnexporttoexcel.UseVisualStyleBackColor = True
        '
        'sprITRUReport
        '
        Me.sprITRUReport.About = "3.0.2004.2005"
        Me.sprITRUReport.AccessibleDescription = "sprITRUReport, Sheet1, Row 0, Column 0, "
        Me.sprITRUReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprITRUReport.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprITRUReport.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprITRUReport.EditModeReplace = True
        Me.sprITRUReport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUReport.Location = New System.Drawing.Point(14, 55)
        Me.sprITRUReport.Margin = New System.Windows.Forms.Padding(4)
        Me.sprITRUReport.Name = "sprITRUReport"
        Me.sprITRUReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprITRUReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUReport_Sheet1})
        Me.sprITRUReport.Size = New System.Drawing.Size(1333, 574)
        Me.sprITRUReport.TabIndex = 257
        TipAppearance106.BackColor = System.Drawing.SystemColors.Info
        TipAppearance106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance106.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprITRUReport.TextTipAppearance = TipAppearance106
        Me.sprITRUReport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUReport.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprITRUReport_Sheet1
        '
        Me.sprITRUReport_Sheet1.Reset()
        Me.sprITRUReport_Sheet1.SheetName = "Sheet1"
        Me.sprITRUReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprITRUReport_Sheet1.ColumnCount = 14
        Me.sprITRUReport_Sheet1.RowCount = 10
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AY"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "File No"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Group"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Assessee Name"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN No"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "ITR Filed"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Reason for Updating Return"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Period of Updating Return"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total Income"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Net Tax Payable"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Tax Paid"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Tax Due"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "ITRU SaveData/Filing Date"
        Me.sprITRUReport_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Ack No."
        Me.sprITRUReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprITRUReport_Sheet1.ColumnHeader.Rows.Get(0).Height = 38.0!
        Me.sprITRUReport_Sheet1.Columns.Get(0).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(0).AllowAutoSort = True
        Me.sprITRUReport_Sheet1.Columns.Get(0).CellType = TextCellType22
        Me.sprITRUReport_Sheet1.Columns.Get(0).Label = "AY"
        Me.sprITRUReport_Sheet1.Columns.Get(0).Visible = False
        Me.sprITRUReport_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(1).Label = "File No"
        Me.sprITRUReport_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprITRUReport_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(2).Label = "Group"
        Me.sprITRUReport_Sheet1.Columns.Get(2).Width = 150.0!
        Me.sprITRUReport_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(3).AllowAutoSort = True
        TextCellType23.MaxLength = 500
        TextCellType23.Multiline = True
        TextCellType23.WordWrap = True
        Me.sprITRUReport_Sheet1.Columns.Get(3).CellType = TextCellType23
        Me.sprITRUReport_Sheet1.Columns.Get(3).Label = "Assessee Name"
        Me.sprITRUReport_Sheet1.Columns.Get(3).Width = 224.0!
        Me.sprITRUReport_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(4).AllowAutoSort = True
        Me.sprITRUReport_Sheet1.Columns.Get(4).CellType = TextCellType24
        Me.sprITRUReport_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprITRUReport_Sheet1.Columns.Get(4).Label = "PAN No"
        Me.sprITRUReport_Sheet1.Columns.Get(4).Width = 135.0!
        Me.sprITRUReport_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(5).AllowAutoSort = True
        TextCellType25.MaxLength = 5
        Me.sprITRUReport_Sheet1.Columns.Get(5).CellType = TextCellType25
        Me.sprITRUReport_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprITRUReport_Sheet1.Columns.Get(5).Label = "ITR Filed"
        Me.sprITRUReport_Sheet1.Columns.Get(5).Width = 96.0!
        Me.sprITRUReport_Sheet1.Columns.Get(6).AllowAutoFilter = True
        TextCellType26.Multiline = True
        TextCellType26.WordWrap = True
        Me.sprITRUReport_Sheet1.Columns.Get(6).CellType = TextCellType26
        Me.sprITRUReport_Sheet1.Columns.Get(6).Label = "Reason for Updating Return"
        Me.sprITRUReport_Sheet1.Columns.Get(6).Width = 156.0!
        Me.sprITRUReport_Sheet1.Columns.Get(7).AllowAutoFilter = True
        TextCellType27.Multiline = True
        TextCellType27.WordWrap = True
        Me.sprITRUReport_Sheet1.Columns.Get(7).CellType = TextCellType27
        Me.sprITRUReport_Sheet1.Columns.Get(7).Label = "Period of Updating Return"
        Me.sprITRUReport_Sheet1.Columns.Get(7).Width = 140.0!
        Me.sprITRUReport_Sheet1.Columns.Get(8).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(8).AllowAutoSort = True
        Me.sprITRUReport_Sheet1.Columns.Get(8).Label = "Total Income"
        Me.sprITRUReport_Sheet1.Columns.Get(8).Width = 117.0!
        Me.sprITRUReport_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(9).AllowAutoSort = True
        Me.sprITRUReport_Sheet1.Columns.Get(9).Label = "Net Tax Payable"
        Me.sprITRUReport_Sheet1.Columns.Get(9).Width = 118.0!
        Me.sprITRUReport_Sheet1.Columns.Get(10).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(10).AllowAutoSort = True
        Me.sprITRUReport_Sheet1.Columns.Get(10).Label = "Tax Paid"
        Me.sprITRUReport_Sheet1.Columns.Get(10).Width = 111.0!
        Me.sprITRUReport_Sheet1.Columns.Get(11).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(11).AllowAutoSort = True
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = 0R
        Me.sprITRUReport_Sheet1.Columns.Get(11).CellType = NumberCellType5
        Me.sprITRUReport_Sheet1.Columns.Get(11).Label = "Tax Due"
        Me.sprITRUReport_Sheet1.Columns.Get(11).Width = 104.0!
        Me.sprITRUReport_Sheet1.Columns.Get(12).AllowAutoFilter = True
        Me.sprITRUReport_Sheet1.Columns.Get(12).Label = "ITRU SaveData/Filing Date"
        Me.sprITRUReport_Sheet1.Columns.Get(12).Width = 102.0!
        Me.sprITRUReport_Sheet1.Columns.Get(13).AllowAutoFilter = True
        TextCellType28.Multiline = True
        TextCellType28.WordWrap = True
        Me.sprITRUReport_Sheet1.Columns.Get(13).CellType = TextCellType28
        Me.sprITRUReport_Sheet1.Columns.Get(13).Label = "Ack No."
        Me.sprITRUReport_Sheet1.Columns.Get(13).Width = 125.0!
        Me.sprITRUReport_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprITRUReport_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprITRUReport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprITRUReport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprITRUReport_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprITRUReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnITRUReport
        '
        Me.btnITRUReport.AutoSize = True
        Me.btnITRUReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnITRUReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnITRUReport.ForeColor = System.Drawing.Color.Black
        Me.btnITRUReport.Location = New System.Drawing.Point(165, 14)
        Me.btnITRUReport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnITRUReport.Name = "btnITRUReport"
        Me.btnITRUReport.Size = New System.Drawing.Size(237, 33)
        Me.btnITRUReport.TabIndex = 209
        Me.btnITRUReport.Text = "ITR-U Filed Assessee Report"
        Me.btnITRUReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnITRUReport, "Click here to generate report")
        Me.btnITRUReport.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.sprValidation)
        Me.TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage6.ForeColor = System.Drawing.Color.Maroon
        Me.TabPage6.Location = New System.Drawing.Point(4, 34)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1670, 633)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Errors"
        '
        'sprValidation
        '
        Me.sprValidation.About = "3.0.2004.2005"
        Me.sprValidation.AccessibleDescription = "sprValidation, Sheet1, Row 0, Column 0, "
        Me.sprValidation.BackColor = System.Drawing.Color.Transparent
        Me.sprValidation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprValidation.EditModeReplace = True
        Me.sprValidation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprValidation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprValidation.Location = New System.Drawing.Point(12, 16)
        Me.sprValidation.Margin = New System.Windows.Forms.Padding(4)
        Me.sprValidation.Name = "sprValidation"
        NamedStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle7.Parent = "DataAreaDefault"
        TextCellType29.MaxLength = 60
        NamedStyle8.CellType = TextCellType29
        NamedStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle8.Parent = "DataAreaDefault"
        NamedStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType30.MaxLength = 500
        TextCellType30.Multiline = True
        NamedStyle10.CellType = TextCellType30
        NamedStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprValidation.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle7, NamedStyle8, NamedStyle9, NamedStyle10})
        Me.sprValidation.RetainSelectionBlock = False
        Me.sprValidation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation.Size = New System.Drawing.Size(1347, 501)
        Me.sprValidation.TabIndex = 117
        TipAppearance107.BackColor = System.Drawing.SystemColors.Info
        TipAppearance107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance107.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprValidation.TextTipAppearance = TipAppearance107
        Me.sprValidation.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.FloatingFocusOnly
        Me.sprValidation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprValidation.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprValidation_Sheet1
        '
        Me.sprValidation_Sheet1.Reset()
        Me.sprValidation_Sheet1.SheetName = "Sheet1"
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprValidation_Sheet1.ColumnCount = 1
        Me.sprValidation_Sheet1.RowCount = 1
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Error Description"
        TextCellType31.MaxLength = 400
        TextCellType31.Multiline = True
        TextCellType31.WordWrap = True
        Me.sprValidation_Sheet1.Columns.Get(0).CellType = TextCellType31
        Me.sprValidation_Sheet1.Columns.Get(0).Label = "Error Description"
        Me.sprValidation_Sheet1.Columns.Get(0).Width = 1265.0!
        Me.sprValidation_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.LemonChiffon
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.OwnerDraw = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(898, 742)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(611, 18)
        Me.Label32.TabIndex = 211
        Me.Label32.Text = "Note-Additional 10% Extra penalty added for Return in Response u/s 148 Notice."
        '
        'frmITR_U
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1678, 741)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmITR_U"
        Me.Text = "Form-ITRU"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFillFrmComputation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ITRTab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.sprITRUReturn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuOption.ResumeLayout(False)
        CType(Me.sprITRUReturn_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.pic234B, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb234C.ResumeLayout(False)
        Me.grb234C.PerformLayout()
        CType(Me.picSATax2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.picCloseITRU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUTxPayment2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUTxPayment2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUTxPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUTxPayment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.sprITRUReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
