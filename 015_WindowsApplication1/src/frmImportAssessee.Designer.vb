Partial Class frmImportAssessee
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim Picture1 As FarPoint.Win.Picture = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportAssessee))
        Me.pnlDataBase = New System.Windows.Forms.Panel()
        Me.chkShowAll = New System.Windows.Forms.CheckBox()
        Me.btnImportFromIter = New System.Windows.Forms.Button()
        Me.chkSelectAll = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAuth = New System.Windows.Forms.Button()
        Me.btnAuditor = New System.Windows.Forms.Button()
        Me.btnUpdateBank = New System.Windows.Forms.Button()
        Me.cboGroup = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnUpdateAssessee = New System.Windows.Forms.Button()
        Me.btnImportLicense = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.sprAssesseeImport = New FarPoint.Win.Spread.FpSpread()
        Me.sprAssesseeImport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSelectedAssessee = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.btnCancle = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOldData = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSaveXMLToDB = New System.Windows.Forms.Button()
        Me.rdoXML = New System.Windows.Forms.RadioButton()
        Me.rdoFromDataBase = New System.Windows.Forms.RadioButton()
        Me.pnlXML = New System.Windows.Forms.Panel()
        Me.sprIncomeDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncomeDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnLoadFile = New System.Windows.Forms.Button()
        Me.btnBrowseData = New System.Windows.Forms.Button()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnLoadPerDetail = New System.Windows.Forms.Button()
        Me.pnlDataBase.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.sprAssesseeImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssesseeImport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlXML.SuspendLayout()
        CType(Me.sprIncomeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIncomeDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDataBase
        '
        Me.pnlDataBase.Controls.Add(Me.chkShowAll)
        Me.pnlDataBase.Controls.Add(Me.btnImportFromIter)
        Me.pnlDataBase.Controls.Add(Me.chkSelectAll)
        Me.pnlDataBase.Controls.Add(Me.GroupBox1)
        Me.pnlDataBase.Controls.Add(Me.btnImportLicense)
        Me.pnlDataBase.Controls.Add(Me.btnOK)
        Me.pnlDataBase.Controls.Add(Me.sprAssesseeImport)
        Me.pnlDataBase.Controls.Add(Me.btnSelectedAssessee)
        Me.pnlDataBase.Controls.Add(Me.btnBrowse)
        Me.pnlDataBase.Controls.Add(Me.Label8)
        Me.pnlDataBase.Controls.Add(Me.txtFolder)
        Me.pnlDataBase.Controls.Add(Me.btnCancle)
        Me.pnlDataBase.Controls.Add(Me.Label7)
        Me.pnlDataBase.Controls.Add(Me.Label6)
        Me.pnlDataBase.Controls.Add(Me.Label5)
        Me.pnlDataBase.Controls.Add(Me.Label4)
        Me.pnlDataBase.Controls.Add(Me.Label3)
        Me.pnlDataBase.Controls.Add(Me.Label2)
        Me.pnlDataBase.Controls.Add(Me.Label1)
        Me.pnlDataBase.Controls.Add(Me.btnOldData)
        Me.pnlDataBase.Location = New System.Drawing.Point(289, 57)
        Me.pnlDataBase.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDataBase.Name = "pnlDataBase"
        Me.pnlDataBase.Size = New System.Drawing.Size(189, 64)
        Me.pnlDataBase.TabIndex = 0
        '
        'chkShowAll
        '
        Me.chkShowAll.AutoSize = True
        Me.chkShowAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAll.Location = New System.Drawing.Point(75, 501)
        Me.chkShowAll.Margin = New System.Windows.Forms.Padding(4)
        Me.chkShowAll.Name = "chkShowAll"
        Me.chkShowAll.Size = New System.Drawing.Size(165, 21)
        Me.chkShowAll.TabIndex = 26
        Me.chkShowAll.Text = "Show All Assessee"
        Me.ToolTip1.SetToolTip(Me.chkShowAll, "Show All Assessee from Old Software")
        Me.chkShowAll.UseVisualStyleBackColor = True
        Me.chkShowAll.Visible = False
        '
        'btnImportFromIter
        '
        Me.btnImportFromIter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportFromIter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportFromIter.Location = New System.Drawing.Point(237, 498)
        Me.btnImportFromIter.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportFromIter.Name = "btnImportFromIter"
        Me.btnImportFromIter.Size = New System.Drawing.Size(117, 28)
        Me.btnImportFromIter.TabIndex = 25
        Me.btnImportFromIter.Text = "&Import ITeR"
        Me.ToolTip1.SetToolTip(Me.btnImportFromIter, "Import Assessee From ITeR s/w")
        Me.btnImportFromIter.UseVisualStyleBackColor = True
        Me.btnImportFromIter.Visible = False
        '
        'chkSelectAll
        '
        Me.chkSelectAll.AutoSize = True
        Me.chkSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelectAll.Location = New System.Drawing.Point(605, 498)
        Me.chkSelectAll.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(216, 21)
        Me.chkSelectAll.TabIndex = 24
        Me.chkSelectAll.Text = "Select All from Above List"
        Me.chkSelectAll.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAuth)
        Me.GroupBox1.Controls.Add(Me.btnAuditor)
        Me.GroupBox1.Controls.Add(Me.btnUpdateBank)
        Me.GroupBox1.Controls.Add(Me.cboGroup)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.btnUpdateAssessee)
        Me.GroupBox1.Location = New System.Drawing.Point(59, 538)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(776, 86)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Update Assessee Details as per Old s/w"
        Me.GroupBox1.Visible = False
        '
        'btnAuth
        '
        Me.btnAuth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAuth.Location = New System.Drawing.Point(525, 53)
        Me.btnAuth.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAuth.Name = "btnAuth"
        Me.btnAuth.Size = New System.Drawing.Size(171, 28)
        Me.btnAuth.TabIndex = 26
        Me.btnAuth.Text = "Auth &Person"
        Me.ToolTip1.SetToolTip(Me.btnAuth, "Import Authorised Person From Old S/w")
        Me.btnAuth.UseVisualStyleBackColor = True
        Me.btnAuth.Visible = False
        '
        'btnAuditor
        '
        Me.btnAuditor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAuditor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAuditor.Location = New System.Drawing.Point(281, 53)
        Me.btnAuditor.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAuditor.Name = "btnAuditor"
        Me.btnAuditor.Size = New System.Drawing.Size(240, 28)
        Me.btnAuditor.TabIndex = 26
        Me.btnAuditor.Text = "Update Auditor &Details"
        Me.ToolTip1.SetToolTip(Me.btnAuditor, "If Auditor Details are not imported from old s/w  then click here to update.")
        Me.btnAuditor.UseVisualStyleBackColor = True
        Me.btnAuditor.Visible = False
        '
        'btnUpdateBank
        '
        Me.btnUpdateBank.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUpdateBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateBank.Location = New System.Drawing.Point(525, 23)
        Me.btnUpdateBank.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdateBank.Name = "btnUpdateBank"
        Me.btnUpdateBank.Size = New System.Drawing.Size(171, 28)
        Me.btnUpdateBank.TabIndex = 25
        Me.btnUpdateBank.Text = "Update &Bank Details"
        Me.ToolTip1.SetToolTip(Me.btnUpdateBank, "If Bank Details are not imported from old s/w  then click here to update.")
        Me.btnUpdateBank.UseVisualStyleBackColor = True
        Me.btnUpdateBank.Visible = False
        '
        'cboGroup
        '
        Me.cboGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGroup.DropDownWidth = 200
        Me.cboGroup.FormattingEnabled = True
        Me.cboGroup.IntegralHeight = False
        Me.cboGroup.ItemHeight = 16
        Me.cboGroup.Location = New System.Drawing.Point(128, 26)
        Me.cboGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGroup.MaxDropDownItems = 10
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(147, 24)
        Me.cboGroup.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(60, 27)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 20)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "&Group"
        '
        'btnUpdateAssessee
        '
        Me.btnUpdateAssessee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUpdateAssessee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateAssessee.Location = New System.Drawing.Point(281, 23)
        Me.btnUpdateAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdateAssessee.Name = "btnUpdateAssessee"
        Me.btnUpdateAssessee.Size = New System.Drawing.Size(240, 28)
        Me.btnUpdateAssessee.TabIndex = 22
        Me.btnUpdateAssessee.Text = "&Update All Assessee From Old s/w"
        Me.ToolTip1.SetToolTip(Me.btnUpdateAssessee, "Update Assessee Details(Name, Address, etc.) as per in old TaxPro IT s/w.")
        Me.btnUpdateAssessee.UseVisualStyleBackColor = True
        '
        'btnImportLicense
        '
        Me.btnImportLicense.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportLicense.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportLicense.Location = New System.Drawing.Point(668, 250)
        Me.btnImportLicense.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportLicense.Name = "btnImportLicense"
        Me.btnImportLicense.Size = New System.Drawing.Size(157, 28)
        Me.btnImportLicense.TabIndex = 21
        Me.btnImportLicense.Text = "Import &License"
        Me.ToolTip1.SetToolTip(Me.btnImportLicense, "Import License From Old S/w")
        Me.btnImportLicense.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(356, 498)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(109, 28)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.btnOK, "Import Selected Assessee From Old S/w")
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Visible = False
        '
        'sprAssesseeImport
        '
        Me.sprAssesseeImport.About = "3.0.2004.2005"
        Me.sprAssesseeImport.AccessibleDescription = "sprAssesseeImport, Sheet1, Row 0, Column 0, "
        Me.sprAssesseeImport.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeImport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAssesseeImport.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAssesseeImport.EditModeReplace = True
        Me.sprAssesseeImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeImport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAssesseeImport.Location = New System.Drawing.Point(71, 281)
        Me.sprAssesseeImport.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAssesseeImport.Name = "sprAssesseeImport"
        Me.sprAssesseeImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAssesseeImport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAssesseeImport_Sheet1})
        Me.sprAssesseeImport.Size = New System.Drawing.Size(755, 209)
        Me.sprAssesseeImport.TabIndex = 4
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAssesseeImport.TextTipAppearance = TipAppearance1
        Me.sprAssesseeImport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAssesseeImport.Visible = False
        '
        'sprAssesseeImport_Sheet1
        '
        Me.sprAssesseeImport_Sheet1.Reset()
        Me.sprAssesseeImport_Sheet1.SheetName = "Sheet1"
        Me.sprAssesseeImport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAssesseeImport_Sheet1.ColumnCount = 4
        Me.sprAssesseeImport_Sheet1.RowCount = 8
        Me.sprAssesseeImport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessee Name"
        Me.sprAssesseeImport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprAssesseeImport_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Select"
        Me.sprAssesseeImport_Sheet1.ColumnHeader.Columns.Default.Resizable = True
        Me.sprAssesseeImport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeImport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAssesseeImport_Sheet1.Columns.Default.Resizable = True
        Me.sprAssesseeImport_Sheet1.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0R
        Me.sprAssesseeImport_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.sprAssesseeImport_Sheet1.Columns.Get(0).Width = 1.0!
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).AllowAutoSort = True
        TextCellType2.MaxLength = 500
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).Label = "Assessee Name"
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).Width = 364.0!
        Me.sprAssesseeImport_Sheet1.Columns.Get(2).AllowAutoFilter = True
        TextCellType1.MaxLength = 500
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprAssesseeImport_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprAssesseeImport_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprAssesseeImport_Sheet1.Columns.Get(2).Width = 97.0!
        Picture1.AlignHorz = FarPoint.Win.HorizontalAlignment.Center
        Picture1.AlignVert = FarPoint.Win.VerticalAlignment.Center
        Picture1.TransparencyColor = System.Drawing.Color.Empty
        Picture1.TransparencyTolerance = 0
        CheckBoxCellType1.BackgroundImage = Picture1
        Me.sprAssesseeImport_Sheet1.Columns.Get(3).CellType = CheckBoxCellType1
        Me.sprAssesseeImport_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAssesseeImport_Sheet1.Columns.Get(3).Label = "Select"
        Me.sprAssesseeImport_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAssesseeImport_Sheet1.Columns.Get(3).Width = 55.0!
        Me.sprAssesseeImport_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprAssesseeImport_Sheet1.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprAssesseeImport_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeImport_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAssesseeImport_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprAssesseeImport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeImport_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAssesseeImport_Sheet1.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprAssesseeImport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeImport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAssesseeImport_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprAssesseeImport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnSelectedAssessee
        '
        Me.btnSelectedAssessee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelectedAssessee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectedAssessee.Location = New System.Drawing.Point(348, 250)
        Me.btnSelectedAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSelectedAssessee.Name = "btnSelectedAssessee"
        Me.btnSelectedAssessee.Size = New System.Drawing.Size(305, 28)
        Me.btnSelectedAssessee.TabIndex = 3
        Me.btnSelectedAssessee.Text = "Import &Selected Assessee From Old S/w"
        Me.btnSelectedAssessee.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowse.Location = New System.Drawing.Point(708, 9)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(104, 28)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "&Browse"
        Me.ToolTip1.SetToolTip(Me.btnBrowse, "Browse folder path")
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(55, 10)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(175, 20)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "DataBase Folder Path"
        '
        'txtFolder
        '
        Me.txtFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolder.Location = New System.Drawing.Point(247, 9)
        Me.txtFolder.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(454, 22)
        Me.txtFolder.TabIndex = 0
        '
        'btnCancle
        '
        Me.btnCancle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancle.Location = New System.Drawing.Point(467, 498)
        Me.btnCancle.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(128, 28)
        Me.btnCancle.TabIndex = 6
        Me.btnCancle.Text = "&Close"
        Me.ToolTip1.SetToolTip(Me.btnCancle, "Close this form")
        Me.btnCancle.UseVisualStyleBackColor = True
        Me.btnCancle.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(101, 219)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 24)
        Me.Label7.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(88, 108)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(214, 20)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "2. Authorize Person Details"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 137)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 20)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "3. Bank Details"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 165)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "4. Auditor Details"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(88, 193)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(498, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "5. Customised Item from Business, Other Sources and Deduction"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(88, 80)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "1. Assessee Index"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(55, 46)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(346, 18)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Following will be Imported from Old Software"
        '
        'btnOldData
        '
        Me.btnOldData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOldData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOldData.Location = New System.Drawing.Point(72, 250)
        Me.btnOldData.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOldData.Name = "btnOldData"
        Me.btnOldData.Size = New System.Drawing.Size(261, 28)
        Me.btnOldData.TabIndex = 2
        Me.btnOldData.Text = "Import &All Assessee From Old S/w"
        Me.btnOldData.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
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
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.btnSaveXMLToDB)
        Me.Panel3.Controls.Add(Me.rdoXML)
        Me.Panel3.Controls.Add(Me.rdoFromDataBase)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1161, 49)
        Me.Panel3.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(973, 11)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(151, 34)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Dave"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'btnSaveXMLToDB
        '
        Me.btnSaveXMLToDB.Location = New System.Drawing.Point(812, 10)
        Me.btnSaveXMLToDB.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveXMLToDB.Name = "btnSaveXMLToDB"
        Me.btnSaveXMLToDB.Size = New System.Drawing.Size(151, 34)
        Me.btnSaveXMLToDB.TabIndex = 2
        Me.btnSaveXMLToDB.Text = "Save XML to DB"
        Me.btnSaveXMLToDB.UseVisualStyleBackColor = True
        '
        'rdoXML
        '
        Me.rdoXML.AutoSize = True
        Me.rdoXML.Checked = True
        Me.rdoXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoXML.Location = New System.Drawing.Point(259, 15)
        Me.rdoXML.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoXML.Name = "rdoXML"
        Me.rdoXML.Size = New System.Drawing.Size(172, 21)
        Me.rdoXML.TabIndex = 1
        Me.rdoXML.TabStop = True
        Me.rdoXML.Text = "From ITR JSON File"
        Me.rdoXML.UseVisualStyleBackColor = True
        '
        'rdoFromDataBase
        '
        Me.rdoFromDataBase.AutoSize = True
        Me.rdoFromDataBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoFromDataBase.Location = New System.Drawing.Point(459, 15)
        Me.rdoFromDataBase.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoFromDataBase.Name = "rdoFromDataBase"
        Me.rdoFromDataBase.Size = New System.Drawing.Size(245, 21)
        Me.rdoFromDataBase.TabIndex = 0
        Me.rdoFromDataBase.Text = "From Old TaxPro IT DataBase"
        Me.rdoFromDataBase.UseVisualStyleBackColor = True
        '
        'pnlXML
        '
        Me.pnlXML.Controls.Add(Me.btnLoadPerDetail)
        Me.pnlXML.Controls.Add(Me.sprIncomeDetails)
        Me.pnlXML.Controls.Add(Me.btnLoadFile)
        Me.pnlXML.Controls.Add(Me.btnBrowseData)
        Me.pnlXML.Controls.Add(Me.txtFilePath)
        Me.pnlXML.Controls.Add(Me.Label10)
        Me.pnlXML.Location = New System.Drawing.Point(16, 57)
        Me.pnlXML.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlXML.Name = "pnlXML"
        Me.pnlXML.Size = New System.Drawing.Size(1085, 475)
        Me.pnlXML.TabIndex = 2
        '
        'sprIncomeDetails
        '
        Me.sprIncomeDetails.About = "3.0.2004.2005"
        Me.sprIncomeDetails.AccessibleDescription = "sprIncomeDetails, Sheet1, Row 0, Column 0, "
        Me.sprIncomeDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIncomeDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprIncomeDetails.EditModeReplace = True
        Me.sprIncomeDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIncomeDetails.Location = New System.Drawing.Point(4, 49)
        Me.sprIncomeDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprIncomeDetails.Name = "sprIncomeDetails"
        Me.sprIncomeDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIncomeDetails.ScrollTipPolicy = FarPoint.Win.Spread.ScrollTipPolicy.Both
        Me.sprIncomeDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncomeDetails_Sheet1})
        Me.sprIncomeDetails.Size = New System.Drawing.Size(1121, 574)
        Me.sprIncomeDetails.TabIndex = 45
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIncomeDetails.TextTipAppearance = TipAppearance2
        Me.sprIncomeDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIncomeDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprIncomeDetails_Sheet1
        '
        Me.sprIncomeDetails_Sheet1.Reset()
        Me.sprIncomeDetails_Sheet1.SheetName = "Sheet1"
        Me.sprIncomeDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIncomeDetails_Sheet1.ColumnCount = 7
        Me.sprIncomeDetails_Sheet1.RowCount = 1
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Assessee Name"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Father's Name"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "DOB /  DOI"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "ITR"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "File Name"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "AY"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Label = "Assessee Name"
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Locked = True
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Width = 194.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).Locked = True
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).Width = 117.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(2).Label = "Father's Name"
        Me.sprIncomeDetails_Sheet1.Columns.Get(2).Locked = True
        Me.sprIncomeDetails_Sheet1.Columns.Get(2).Width = 140.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).Label = "DOB /  DOI"
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).Locked = True
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).Width = 101.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(4).Label = "ITR"
        Me.sprIncomeDetails_Sheet1.Columns.Get(4).Locked = True
        Me.sprIncomeDetails_Sheet1.Columns.Get(5).Label = "File Name"
        Me.sprIncomeDetails_Sheet1.Columns.Get(5).Locked = True
        Me.sprIncomeDetails_Sheet1.Columns.Get(5).Width = 146.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(6).CellType = TextCellType4
        Me.sprIncomeDetails_Sheet1.Columns.Get(6).Label = "AY"
        Me.sprIncomeDetails_Sheet1.Columns.Get(6).Width = 98.0!
        Me.sprIncomeDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprIncomeDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprIncomeDetails_Sheet1.RowHeader.Visible = False
        Me.sprIncomeDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnLoadFile
        '
        Me.btnLoadFile.Location = New System.Drawing.Point(873, 9)
        Me.btnLoadFile.Margin = New System.Windows.Forms.Padding(4)
        Me.btnLoadFile.Name = "btnLoadFile"
        Me.btnLoadFile.Size = New System.Drawing.Size(155, 30)
        Me.btnLoadFile.TabIndex = 3
        Me.btnLoadFile.Text = "Load Records"
        Me.btnLoadFile.UseVisualStyleBackColor = True
        '
        'btnBrowseData
        '
        Me.btnBrowseData.Location = New System.Drawing.Point(735, 10)
        Me.btnBrowseData.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBrowseData.Name = "btnBrowseData"
        Me.btnBrowseData.Size = New System.Drawing.Size(76, 28)
        Me.btnBrowseData.TabIndex = 2
        Me.btnBrowseData.Text = "Browse"
        Me.btnBrowseData.UseVisualStyleBackColor = True
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(127, 13)
        Me.txtFilePath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(575, 22)
        Me.txtFilePath.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(39, 17)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "JSONs Path"
        '
        'btnLoadPerDetail
        '
        Me.btnLoadPerDetail.Location = New System.Drawing.Point(941, 70)
        Me.btnLoadPerDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.btnLoadPerDetail.Name = "btnLoadPerDetail"
        Me.btnLoadPerDetail.Size = New System.Drawing.Size(106, 30)
        Me.btnLoadPerDetail.TabIndex = 46
        Me.btnLoadPerDetail.Text = "Load Profile"
        Me.btnLoadPerDetail.UseVisualStyleBackColor = True
        Me.btnLoadPerDetail.Visible = False
        '
        'frmImportAssessee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1161, 699)
        Me.Controls.Add(Me.pnlXML)
        Me.Controls.Add(Me.pnlDataBase)
        Me.Controls.Add(Me.Panel3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmImportAssessee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Assessee"
        Me.pnlDataBase.ResumeLayout(False)
        Me.pnlDataBase.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.sprAssesseeImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssesseeImport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlXML.ResumeLayout(False)
        Me.pnlXML.PerformLayout()
        CType(Me.sprIncomeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIncomeDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
