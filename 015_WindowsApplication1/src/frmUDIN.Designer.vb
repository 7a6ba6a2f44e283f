Partial Class frmUDIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUDIN))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMembershipNo = New System.Windows.Forms.TextBox()
        Me.rdoCertificates = New System.Windows.Forms.RadioButton()
        Me.rdoGST = New System.Windows.Forms.RadioButton()
        Me.rdoAuditAssurance = New System.Windows.Forms.RadioButton()
        Me.lblvar1 = New System.Windows.Forms.Label()
        Me.cboCetificateType = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.sprFinParticulars = New FarPoint.Win.Spread.FpSpread()
        Me.sprFinParticulars_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDocumentDescription = New System.Windows.Forms.TextBox()
        Me.lblVar2 = New System.Windows.Forms.Label()
        Me.cboUnderAct = New System.Windows.Forms.ComboBox()
        Me.btnGenerateUDINN = New System.Windows.Forms.Button()
        Me.mskSigningDate = New System.Windows.Forms.MaskedTextBox()
        Me.btnUdinListOnline = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.pnlGenerate = New System.Windows.Forms.Panel()
        Me.chkPwd = New System.Windows.Forms.CheckBox()
        Me.btnGroup = New System.Windows.Forms.Button()
        Me.btnSaveGebUdin = New System.Windows.Forms.Button()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboCAName = New System.Windows.Forms.ComboBox()
        Me.btnSearchUdin = New System.Windows.Forms.Button()
        Me.sprUdin = New FarPoint.Win.Spread.FpSpread()
        Me.mnuRenameGroup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteSelectedRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteAllRows = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprUdin_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.picExport = New System.Windows.Forms.PictureBox()
        Me.picExportExcel = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnValidateUDIN = New System.Windows.Forms.Button()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnAppend = New System.Windows.Forms.Button()
        Me.sprICAIUDIN = New FarPoint.Win.Spread.FpSpread()
        Me.sprICAIUDIN_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnImportData = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.sprFinParticulars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFinParticulars_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGenerate.SuspendLayout()
        CType(Me.sprUdin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuRenameGroup.SuspendLayout()
        CType(Me.sprUdin_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.picExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExportExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.sprICAIUDIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprICAIUDIN_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(435, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Membership Number"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(37, 25)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "C.A. Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(37, 63)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Document Type"
        '
        'txtMembershipNo
        '
        Me.txtMembershipNo.Location = New System.Drawing.Point(619, 21)
        Me.txtMembershipNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMembershipNo.Name = "txtMembershipNo"
        Me.txtMembershipNo.Size = New System.Drawing.Size(133, 26)
        Me.txtMembershipNo.TabIndex = 5
        '
        'rdoCertificates
        '
        Me.rdoCertificates.AutoSize = True
        Me.rdoCertificates.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rdoCertificates.Location = New System.Drawing.Point(421, 63)
        Me.rdoCertificates.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoCertificates.Name = "rdoCertificates"
        Me.rdoCertificates.Size = New System.Drawing.Size(116, 24)
        Me.rdoCertificates.TabIndex = 8
        Me.rdoCertificates.TabStop = True
        Me.rdoCertificates.Text = "Certificates"
        Me.rdoCertificates.UseVisualStyleBackColor = True
        '
        'rdoGST
        '
        Me.rdoGST.AutoSize = True
        Me.rdoGST.Checked = True
        Me.rdoGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rdoGST.Location = New System.Drawing.Point(563, 63)
        Me.rdoGST.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoGST.Name = "rdoGST"
        Me.rdoGST.Size = New System.Drawing.Size(171, 24)
        Me.rdoGST.TabIndex = 9
        Me.rdoGST.TabStop = True
        Me.rdoGST.Text = "GST and Tax Audit"
        Me.rdoGST.UseVisualStyleBackColor = True
        '
        'rdoAuditAssurance
        '
        Me.rdoAuditAssurance.AutoSize = True
        Me.rdoAuditAssurance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rdoAuditAssurance.Location = New System.Drawing.Point(771, 63)
        Me.rdoAuditAssurance.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAuditAssurance.Name = "rdoAuditAssurance"
        Me.rdoAuditAssurance.Size = New System.Drawing.Size(264, 24)
        Me.rdoAuditAssurance.TabIndex = 10
        Me.rdoAuditAssurance.TabStop = True
        Me.rdoAuditAssurance.Text = "Audit  and  Assurance Function"
        Me.rdoAuditAssurance.UseVisualStyleBackColor = True
        '
        'lblvar1
        '
        Me.lblvar1.AutoSize = True
        Me.lblvar1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblvar1.Location = New System.Drawing.Point(37, 111)
        Me.lblvar1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblvar1.Name = "lblvar1"
        Me.lblvar1.Size = New System.Drawing.Size(159, 20)
        Me.lblvar1.TabIndex = 11
        Me.lblvar1.Text = "Particular of section"
        '
        'cboCetificateType
        '
        Me.cboCetificateType.FormattingEnabled = True
        Me.cboCetificateType.Location = New System.Drawing.Point(412, 106)
        Me.cboCetificateType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCetificateType.Name = "cboCetificateType"
        Me.cboCetificateType.Size = New System.Drawing.Size(640, 28)
        Me.cboCetificateType.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(37, 154)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(177, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Date of signing Report"
        '
        'sprFinParticulars
        '
        Me.sprFinParticulars.About = "3.0.2004.2005"
        Me.sprFinParticulars.AccessibleDescription = "sprFinParticulars, Sheet1, Row 0, Column 0, "
        Me.sprFinParticulars.BackColor = System.Drawing.Color.Transparent
        Me.sprFinParticulars.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFinParticulars.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFinParticulars.EditModeReplace = True
        Me.sprFinParticulars.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFinParticulars.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFinParticulars.Location = New System.Drawing.Point(273, 375)
        Me.sprFinParticulars.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFinParticulars.Name = "sprFinParticulars"
        Me.sprFinParticulars.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFinParticulars.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFinParticulars_Sheet1})
        Me.sprFinParticulars.Size = New System.Drawing.Size(779, 240)
        Me.sprFinParticulars.TabIndex = 189
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFinParticulars.TextTipAppearance = TipAppearance1
        Me.sprFinParticulars.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFinParticulars.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprFinParticulars_Sheet1
        '
        Me.sprFinParticulars_Sheet1.Reset()
        Me.sprFinParticulars_Sheet1.SheetName = "Sheet1"
        Me.sprFinParticulars_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFinParticulars_Sheet1.ColumnCount = 3
        Me.sprFinParticulars_Sheet1.RowCount = 6
        Me.sprFinParticulars_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Particulars"
        Me.sprFinParticulars_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprFinParticulars_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFinParticulars_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFinParticulars_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 10000000.0R
        NumberCellType1.MinimumValue = -10000000.0R
        Me.sprFinParticulars_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.sprFinParticulars_Sheet1.Columns.Get(0).Visible = False
        Me.sprFinParticulars_Sheet1.Columns.Get(0).Width = 59.0!
        TextCellType1.WordWrap = True
        Me.sprFinParticulars_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprFinParticulars_Sheet1.Columns.Get(1).Label = "Particulars"
        Me.sprFinParticulars_Sheet1.Columns.Get(1).Width = 375.0!
        Me.sprFinParticulars_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprFinParticulars_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprFinParticulars_Sheet1.Columns.Get(2).Width = 141.0!
        Me.sprFinParticulars_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprFinParticulars_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFinParticulars_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprFinParticulars_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(37, 238)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(177, 20)
        Me.Label8.TabIndex = 190
        Me.Label8.Text = "Document Description"
        '
        'txtDocumentDescription
        '
        Me.txtDocumentDescription.Location = New System.Drawing.Point(412, 234)
        Me.txtDocumentDescription.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDocumentDescription.Multiline = True
        Me.txtDocumentDescription.Name = "txtDocumentDescription"
        Me.txtDocumentDescription.Size = New System.Drawing.Size(640, 52)
        Me.txtDocumentDescription.TabIndex = 191
        '
        'lblVar2
        '
        Me.lblVar2.AutoSize = True
        Me.lblVar2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblVar2.Location = New System.Drawing.Point(37, 196)
        Me.lblVar2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVar2.Name = "lblVar2"
        Me.lblVar2.Size = New System.Drawing.Size(276, 20)
        Me.lblVar2.TabIndex = 192
        Me.lblVar2.Text = "Under Act/ Law/Statuge/ Regulation"
        Me.lblVar2.Visible = False
        '
        'cboUnderAct
        '
        Me.cboUnderAct.FormattingEnabled = True
        Me.cboUnderAct.Location = New System.Drawing.Point(412, 192)
        Me.cboUnderAct.Margin = New System.Windows.Forms.Padding(4)
        Me.cboUnderAct.Name = "cboUnderAct"
        Me.cboUnderAct.Size = New System.Drawing.Size(637, 28)
        Me.cboUnderAct.TabIndex = 193
        Me.cboUnderAct.Visible = False
        '
        'btnGenerateUDINN
        '
        Me.btnGenerateUDINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerateUDINN.ForeColor = System.Drawing.Color.Black
        Me.btnGenerateUDINN.Location = New System.Drawing.Point(528, 677)
        Me.btnGenerateUDINN.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerateUDINN.Name = "btnGenerateUDINN"
        Me.btnGenerateUDINN.Size = New System.Drawing.Size(163, 31)
        Me.btnGenerateUDINN.TabIndex = 194
        Me.btnGenerateUDINN.Text = "Generate UDIN"
        Me.ToolTip1.SetToolTip(Me.btnGenerateUDINN, "Click here to Generate UDIN")
        Me.btnGenerateUDINN.UseVisualStyleBackColor = True
        '
        'mskSigningDate
        '
        Me.mskSigningDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskSigningDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskSigningDate.Location = New System.Drawing.Point(412, 154)
        Me.mskSigningDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskSigningDate.Mask = "00/00/0000"
        Me.mskSigningDate.Name = "mskSigningDate"
        Me.mskSigningDate.Size = New System.Drawing.Size(145, 25)
        Me.mskSigningDate.TabIndex = 195
        Me.mskSigningDate.ValidatingType = GetType(Date)
        '
        'btnUdinListOnline
        '
        Me.btnUdinListOnline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUdinListOnline.ForeColor = System.Drawing.Color.Black
        Me.btnUdinListOnline.Location = New System.Drawing.Point(741, 673)
        Me.btnUdinListOnline.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUdinListOnline.Name = "btnUdinListOnline"
        Me.btnUdinListOnline.Size = New System.Drawing.Size(225, 31)
        Me.btnUdinListOnline.TabIndex = 204
        Me.btnUdinListOnline.Text = "Login to UDIN List Online"
        Me.btnUdinListOnline.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(1052, 684)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(46, 20)
        Me.LinkLabel1.TabIndex = 203
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "FAQ"
        '
        'pnlGenerate
        '
        Me.pnlGenerate.Controls.Add(Me.chkPwd)
        Me.pnlGenerate.Controls.Add(Me.btnGroup)
        Me.pnlGenerate.Controls.Add(Me.btnSaveGebUdin)
        Me.pnlGenerate.Controls.Add(Me.txtRemarks)
        Me.pnlGenerate.Controls.Add(Me.Label1)
        Me.pnlGenerate.Controls.Add(Me.Label4)
        Me.pnlGenerate.Controls.Add(Me.btnUdinListOnline)
        Me.pnlGenerate.Controls.Add(Me.txtPwd)
        Me.pnlGenerate.Controls.Add(Me.LinkLabel1)
        Me.pnlGenerate.Controls.Add(Me.Label6)
        Me.pnlGenerate.Controls.Add(Me.btnGenerateUDINN)
        Me.pnlGenerate.Controls.Add(Me.cboCAName)
        Me.pnlGenerate.Controls.Add(Me.btnSearchUdin)
        Me.pnlGenerate.Controls.Add(Me.mskSigningDate)
        Me.pnlGenerate.Controls.Add(Me.sprFinParticulars)
        Me.pnlGenerate.Controls.Add(Me.txtDocumentDescription)
        Me.pnlGenerate.Controls.Add(Me.Label8)
        Me.pnlGenerate.Controls.Add(Me.lblvar1)
        Me.pnlGenerate.Controls.Add(Me.cboCetificateType)
        Me.pnlGenerate.Controls.Add(Me.Label7)
        Me.pnlGenerate.Controls.Add(Me.rdoAuditAssurance)
        Me.pnlGenerate.Controls.Add(Me.Label5)
        Me.pnlGenerate.Controls.Add(Me.Label2)
        Me.pnlGenerate.Controls.Add(Me.rdoCertificates)
        Me.pnlGenerate.Controls.Add(Me.lblVar2)
        Me.pnlGenerate.Controls.Add(Me.rdoGST)
        Me.pnlGenerate.Controls.Add(Me.Label3)
        Me.pnlGenerate.Controls.Add(Me.cboUnderAct)
        Me.pnlGenerate.Controls.Add(Me.txtMembershipNo)
        Me.pnlGenerate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlGenerate.Location = New System.Drawing.Point(4, 4)
        Me.pnlGenerate.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlGenerate.Name = "pnlGenerate"
        Me.pnlGenerate.Size = New System.Drawing.Size(1252, 769)
        Me.pnlGenerate.TabIndex = 196
        '
        'chkPwd
        '
        Me.chkPwd.AutoSize = True
        Me.chkPwd.Location = New System.Drawing.Point(1060, 25)
        Me.chkPwd.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPwd.Name = "chkPwd"
        Me.chkPwd.Size = New System.Drawing.Size(18, 17)
        Me.chkPwd.TabIndex = 209
        Me.ToolTip1.SetToolTip(Me.chkPwd, "Show Password")
        Me.chkPwd.UseVisualStyleBackColor = True
        '
        'btnGroup
        '
        Me.btnGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGroup.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnGroup.Location = New System.Drawing.Point(147, 21)
        Me.btnGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(39, 28)
        Me.btnGroup.TabIndex = 208
        Me.btnGroup.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnGroup, "Add CA in Master")
        Me.btnGroup.UseVisualStyleBackColor = True
        '
        'btnSaveGebUdin
        '
        Me.btnSaveGebUdin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveGebUdin.ForeColor = System.Drawing.Color.Black
        Me.btnSaveGebUdin.Location = New System.Drawing.Point(528, 619)
        Me.btnSaveGebUdin.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveGebUdin.Name = "btnSaveGebUdin"
        Me.btnSaveGebUdin.Size = New System.Drawing.Size(163, 33)
        Me.btnSaveGebUdin.TabIndex = 207
        Me.btnSaveGebUdin.Text = "Save Data"
        Me.ToolTip1.SetToolTip(Me.btnSaveGebUdin, "Click here to Generate UDIN")
        Me.btnSaveGebUdin.UseVisualStyleBackColor = True
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(412, 294)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(640, 52)
        Me.txtRemarks.TabIndex = 206
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(37, 294)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(379, 47)
        Me.Label1.TabIndex = 205
        Me.Label1.Text = "Remarks:(Internal Reference Notes/Remarks. These will not be shown to Authority.)" &
    ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(37, 370)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 20)
        Me.Label4.TabIndex = 199
        Me.Label4.Text = "Financial Figure / Amount"
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(877, 21)
        Me.txtPwd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(175, 26)
        Me.txtPwd.TabIndex = 198
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(777, 25)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 20)
        Me.Label6.TabIndex = 197
        Me.Label6.Text = "Login Pwd"
        '
        'cboCAName
        '
        Me.cboCAName.FormattingEnabled = True
        Me.cboCAName.Location = New System.Drawing.Point(193, 21)
        Me.cboCAName.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCAName.Name = "cboCAName"
        Me.cboCAName.Size = New System.Drawing.Size(232, 28)
        Me.cboCAName.TabIndex = 196
        '
        'btnSearchUdin
        '
        Me.btnSearchUdin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchUdin.ForeColor = System.Drawing.Color.Black
        Me.btnSearchUdin.Location = New System.Drawing.Point(212, 677)
        Me.btnSearchUdin.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSearchUdin.Name = "btnSearchUdin"
        Me.btnSearchUdin.Size = New System.Drawing.Size(215, 31)
        Me.btnSearchUdin.TabIndex = 202
        Me.btnSearchUdin.Text = "Login to Search UDIN"
        Me.ToolTip1.SetToolTip(Me.btnSearchUdin, "Login to Income Tax Website and search UDIN")
        Me.btnSearchUdin.UseVisualStyleBackColor = True
        '
        'sprUdin
        '
        Me.sprUdin.About = "3.0.2004.2005"
        Me.sprUdin.AccessibleDescription = "sprUdin, Sheet1, Row 0, Column 0, "
        Me.sprUdin.BackColor = System.Drawing.Color.Transparent
        Me.sprUdin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprUdin.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprUdin.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprUdin.EditModeReplace = True
        Me.sprUdin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUdin.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprUdin.Location = New System.Drawing.Point(4, 4)
        Me.sprUdin.Margin = New System.Windows.Forms.Padding(4)
        Me.sprUdin.Name = "sprUdin"
        Me.sprUdin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprUdin.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprUdin_Sheet1})
        Me.sprUdin.Size = New System.Drawing.Size(1249, 669)
        Me.sprUdin.TabIndex = 188
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprUdin.TextTipAppearance = TipAppearance2
        Me.sprUdin.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprUdin.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'mnuRenameGroup
        '
        Me.mnuRenameGroup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuRenameGroup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteSelectedRow, Me.mnuDeleteAllRows, Me.ExportToExcelToolStripMenuItem})
        Me.mnuRenameGroup.Name = "ContextMenuStrip1"
        Me.mnuRenameGroup.Size = New System.Drawing.Size(184, 76)
        '
        'mnuDeleteSelectedRow
        '
        Me.mnuDeleteSelectedRow.Name = "mnuDeleteSelectedRow"
        Me.mnuDeleteSelectedRow.Size = New System.Drawing.Size(183, 24)
        Me.mnuDeleteSelectedRow.Text = "Delete Row"
        '
        'mnuDeleteAllRows
        '
        Me.mnuDeleteAllRows.Name = "mnuDeleteAllRows"
        Me.mnuDeleteAllRows.Size = New System.Drawing.Size(183, 24)
        Me.mnuDeleteAllRows.Text = "Delete All Rows"
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.ExportToExcelToolStripMenuItem.Text = "Export To Excel"
        '
        'sprUdin_Sheet1
        '
        Me.sprUdin_Sheet1.Reset()
        Me.sprUdin_Sheet1.SheetName = "Sheet1"
        Me.sprUdin_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprUdin_Sheet1.ColumnCount = 11
        Me.sprUdin_Sheet1.RowCount = 2
        Me.sprUdin_Sheet1.Cells.Get(0, 6).Value = ""
        Me.sprUdin_Sheet1.Cells.Get(1, 6).Value = ""
        Me.sprUdin_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessee Name"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Assessee PAN"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "CA Name"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "MemberShip"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "UDIN"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Audit Report Form Name"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Filed Date"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Acknowledgement Number"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "CA PAN"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Description"
        Me.sprUdin_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUdin_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUdin_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 10000000.0R
        NumberCellType2.MinimumValue = -10000000.0R
        Me.sprUdin_Sheet1.Columns.Get(0).CellType = NumberCellType2
        Me.sprUdin_Sheet1.Columns.Get(0).Visible = False
        Me.sprUdin_Sheet1.Columns.Get(0).Width = 59.0!
        Me.sprUdin_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(1).AllowAutoSort = True
        TextCellType3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType3.MaxLength = 500
        TextCellType3.WordWrap = True
        Me.sprUdin_Sheet1.Columns.Get(1).CellType = TextCellType3
        Me.sprUdin_Sheet1.Columns.Get(1).Label = "Assessee Name"
        Me.sprUdin_Sheet1.Columns.Get(1).Width = 208.0!
        Me.sprUdin_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(2).AllowAutoSort = True
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprUdin_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprUdin_Sheet1.Columns.Get(2).Label = "Assessee PAN"
        Me.sprUdin_Sheet1.Columns.Get(2).Width = 135.0!
        Me.sprUdin_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(3).AllowAutoSort = True
        Me.sprUdin_Sheet1.Columns.Get(3).Label = "CA Name"
        Me.sprUdin_Sheet1.Columns.Get(3).Width = 137.0!
        Me.sprUdin_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(4).AllowAutoSort = True
        Me.sprUdin_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprUdin_Sheet1.Columns.Get(4).Label = "MemberShip"
        Me.sprUdin_Sheet1.Columns.Get(4).Width = 134.0!
        Me.sprUdin_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(5).AllowAutoSort = True
        Me.sprUdin_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprUdin_Sheet1.Columns.Get(5).Label = "UDIN"
        Me.sprUdin_Sheet1.Columns.Get(5).Width = 134.0!
        Me.sprUdin_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(6).AllowAutoSort = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.Items = New String() {"F3AC", "F3AD", "F3AE", "F3CA-3CD", "F3CB-3CD", "F3CE", "F3CEA", "F3CEB", "F3CEJ", "F3CLA", "F6B", "F10B", "F10BB", "F10CCB", "F10CCBBA", "F10CCBC", "F10CCBD", "F10CCC", "F10CCF", "F10DA", "F15CB", "F26A", "F27BA", "F29B", "F29C", "F56F", "F62", "F64", "F64A", "F64D", "F64E", "F66", "F3CEJA", "F10BBC", "F3CT", "F10BC"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 10
        Me.sprUdin_Sheet1.Columns.Get(6).CellType = ComboBoxCellType1
        Me.sprUdin_Sheet1.Columns.Get(6).Label = "Audit Report Form Name"
        Me.sprUdin_Sheet1.Columns.Get(6).Width = 128.0!
        Me.sprUdin_Sheet1.Columns.Get(7).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(7).AllowAutoSort = True
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprUdin_Sheet1.Columns.Get(7).CellType = MaskCellType2
        Me.sprUdin_Sheet1.Columns.Get(7).Label = "Filed Date"
        Me.sprUdin_Sheet1.Columns.Get(7).Width = 87.0!
        Me.sprUdin_Sheet1.Columns.Get(8).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(8).AllowAutoSort = True
        Me.sprUdin_Sheet1.Columns.Get(8).CellType = TextCellType6
        Me.sprUdin_Sheet1.Columns.Get(8).Label = "Acknowledgement Number"
        Me.sprUdin_Sheet1.Columns.Get(8).Width = 212.0!
        Me.sprUdin_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(9).AllowAutoSort = True
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "UUUUU####U"
        Me.sprUdin_Sheet1.Columns.Get(9).CellType = MaskCellType3
        Me.sprUdin_Sheet1.Columns.Get(9).Label = "CA PAN"
        Me.sprUdin_Sheet1.Columns.Get(9).Width = 116.0!
        Me.sprUdin_Sheet1.Columns.Get(10).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(10).AllowAutoSort = True
        Me.sprUdin_Sheet1.Columns.Get(10).Label = "Description"
        Me.sprUdin_Sheet1.Columns.Get(10).Width = 164.0!
        Me.sprUdin_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprUdin_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprUdin_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprUdin_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1268, 806)
        Me.TabControl1.TabIndex = 206
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlGenerate)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1260, 777)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "New UDIN"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.picExport)
        Me.TabPage2.Controls.Add(Me.picExportExcel)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.btnValidateUDIN)
        Me.TabPage2.Controls.Add(Me.PicPanSearch)
        Me.TabPage2.Controls.Add(Me.btnSave)
        Me.TabPage2.Controls.Add(Me.txtSearch)
        Me.TabPage2.Controls.Add(Me.sprUdin)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1260, 777)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "UDIN List"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(499, 687)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 18)
        Me.Label10.TabIndex = 308
        Me.Label10.Text = "Export to CSV file"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(247, 685)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(175, 18)
        Me.Label9.TabIndex = 307
        Me.Label9.Text = "Import Ack from Excel"
        '
        'picExport
        '
        Me.picExport.BackgroundImage = My.Resources.Resources.Import1
        Me.picExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picExport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picExport.Location = New System.Drawing.Point(210, 681)
        Me.picExport.Margin = New System.Windows.Forms.Padding(4)
        Me.picExport.Name = "picExport"
        Me.picExport.Size = New System.Drawing.Size(34, 24)
        Me.picExport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picExport.TabIndex = 306
        Me.picExport.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExport, "Click here to Import (Ack No, Filed Date, Form Name)  from Excel file which is d" &
        "ownloaded from ITD portal in CA Login.")
        '
        'picExportExcel
        '
        Me.picExportExcel.BackgroundImage = My.Resources.Resources.Export
        Me.picExportExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picExportExcel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picExportExcel.Location = New System.Drawing.Point(462, 685)
        Me.picExportExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.picExportExcel.Name = "picExportExcel"
        Me.picExportExcel.Size = New System.Drawing.Size(34, 24)
        Me.picExportExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picExportExcel.TabIndex = 305
        Me.picExportExcel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExportExcel, "Export Data to CSV file .")
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(9, 717)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 31)
        Me.Button1.TabIndex = 198
        Me.Button1.Text = "&Update CA Name"
        Me.ToolTip1.SetToolTip(Me.Button1, "Click here to Update CA name if not availabe in above sheet as per Audit Report " &
        "Form.")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnValidateUDIN
        '
        Me.btnValidateUDIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateUDIN.ForeColor = System.Drawing.Color.Black
        Me.btnValidateUDIN.Location = New System.Drawing.Point(9, 683)
        Me.btnValidateUDIN.Margin = New System.Windows.Forms.Padding(4)
        Me.btnValidateUDIN.Name = "btnValidateUDIN"
        Me.btnValidateUDIN.Size = New System.Drawing.Size(152, 31)
        Me.btnValidateUDIN.TabIndex = 197
        Me.btnValidateUDIN.Text = "&Validate UDIN"
        Me.btnValidateUDIN.UseVisualStyleBackColor = True
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Location = New System.Drawing.Point(1202, 683)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(48, 26)
        Me.PicPanSearch.TabIndex = 196
        Me.PicPanSearch.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(742, 679)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(117, 31)
        Me.btnSave.TabIndex = 195
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(867, 683)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(326, 22)
        Me.txtSearch.TabIndex = 189
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnExport)
        Me.TabPage3.Controls.Add(Me.btnAppend)
        Me.TabPage3.Controls.Add(Me.sprICAIUDIN)
        Me.TabPage3.Controls.Add(Me.btnImportData)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1260, 777)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Import ICAI UDIN LIST"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.AutoSize = True
        Me.btnExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.ForeColor = System.Drawing.Color.Blue
        Me.btnExport.Location = New System.Drawing.Point(687, 19)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(132, 32)
        Me.btnExport.TabIndex = 195
        Me.btnExport.Text = "Export To Excel"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnAppend
        '
        Me.btnAppend.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAppend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAppend.ForeColor = System.Drawing.Color.Blue
        Me.btnAppend.Location = New System.Drawing.Point(356, 19)
        Me.btnAppend.Name = "btnAppend"
        Me.btnAppend.Size = New System.Drawing.Size(309, 32)
        Me.btnAppend.TabIndex = 194
        Me.btnAppend.Text = "Append UDIN No.In UDIN List"
        Me.btnAppend.UseVisualStyleBackColor = True
        '
        'sprICAIUDIN
        '
        Me.sprICAIUDIN.About = "3.0.2004.2005"
        Me.sprICAIUDIN.AccessibleDescription = "sprICAIUDIN, Sheet1, Row 0, Column 0, "
        Me.sprICAIUDIN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprICAIUDIN.BackColor = System.Drawing.Color.Transparent
        Me.sprICAIUDIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprICAIUDIN.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprICAIUDIN.EditModeReplace = True
        Me.sprICAIUDIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprICAIUDIN.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprICAIUDIN.Location = New System.Drawing.Point(6, 78)
        Me.sprICAIUDIN.Margin = New System.Windows.Forms.Padding(4)
        Me.sprICAIUDIN.Name = "sprICAIUDIN"
        Me.sprICAIUDIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprICAIUDIN.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprICAIUDIN_Sheet1})
        Me.sprICAIUDIN.Size = New System.Drawing.Size(1229, 594)
        Me.sprICAIUDIN.TabIndex = 193
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprICAIUDIN.TextTipAppearance = TipAppearance3
        Me.sprICAIUDIN.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprICAIUDIN.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprICAIUDIN_Sheet1
        '
        Me.sprICAIUDIN_Sheet1.Reset()
        Me.sprICAIUDIN_Sheet1.SheetName = "Sheet1"
        Me.sprICAIUDIN_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprICAIUDIN_Sheet1.Columns.Get(0).Visible = False
        Me.sprICAIUDIN_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprICAIUDIN_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnImportData
        '
        Me.btnImportData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportData.ForeColor = System.Drawing.Color.Blue
        Me.btnImportData.Location = New System.Drawing.Point(28, 19)
        Me.btnImportData.Name = "btnImportData"
        Me.btnImportData.Size = New System.Drawing.Size(309, 32)
        Me.btnImportData.TabIndex = 192
        Me.btnImportData.Text = "Import ICAI UDIN LIST Excel File"
        Me.btnImportData.UseVisualStyleBackColor = True
        '
        'frmUDIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1268, 806)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmUDIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - Unique Document Identification Number (UDIN)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprFinParticulars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFinParticulars_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGenerate.ResumeLayout(False)
        Me.pnlGenerate.PerformLayout()
        CType(Me.sprUdin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuRenameGroup.ResumeLayout(False)
        CType(Me.sprUdin_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.picExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExportExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.sprICAIUDIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprICAIUDIN_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
