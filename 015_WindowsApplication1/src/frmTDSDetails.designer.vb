Partial Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTDSDetails))
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.sprTDS = New FarPoint.Win.Spread.FpSpread()
        Me.cmsDelete = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIncomehead = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprTDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbOtherTDS = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtOthPerTDS = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.sprOtherPerson = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherPerson_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtClaimed = New System.Windows.Forms.TextBox()
        Me.txtTotalTDS = New System.Windows.Forms.TextBox()
        Me.txtbftds = New System.Windows.Forms.TextBox()
        Me.txtCarryfd = New System.Windows.Forms.TextBox()
        Me.picExport = New System.Windows.Forms.PictureBox()
        Me.chkSalTDS = New System.Windows.Forms.CheckBox()
        Me.lnkExcel = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnBroughtTds = New System.Windows.Forms.Button()
        Me.lblIncomeHead = New System.Windows.Forms.LinkLabel()
        Me.txtPaidAmt = New System.Windows.Forms.TextBox()
        Me.lbl26ASPDF = New System.Windows.Forms.LinkLabel()
        Me.Picdelete26AS = New System.Windows.Forms.PictureBox()
        Me.lblChromeDriver = New System.Windows.Forms.LinkLabel()
        Me.chk26ASPdf = New System.Windows.Forms.CheckBox()
        Me.ChkUnclaimTDSBF = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl26ASDate = New System.Windows.Forms.Label()
        Me.chkDeductorWise = New System.Windows.Forms.CheckBox()
        Me.sprExcel = New FarPoint.Win.Spread.FpSpread()
        Me.sprExcel_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TStButom = New System.Windows.Forms.ToolStrip()
        Me.TsbMozila = New System.Windows.Forms.ToolStripButton()
        Me.TsbChrome = New System.Windows.Forms.ToolStripButton()
        Me.TsbFillDIT = New System.Windows.Forms.ToolStripButton()
        Me.Tsb26AS = New System.Windows.Forms.ToolStripButton()
        Me.TsbSave = New System.Windows.Forms.ToolStripButton()
        Me.TsbPreview = New System.Windows.Forms.ToolStripButton()
        Me.TsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.TsbClose = New System.Windows.Forms.ToolStripButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fswTDS = New System.IO.FileSystemWatcher()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.fsw26ASpdf = New System.IO.FileSystemWatcher()
        CType(Me.sprTDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsDelete.SuspendLayout()
        CType(Me.sprTDS_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbOtherTDS.SuspendLayout()
        CType(Me.sprOtherPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOtherPerson_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picdelete26AS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExcel_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TStButom.SuspendLayout()
        CType(Me.fswTDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.fsw26ASpdf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprTDS
        '
        Me.sprTDS.About = "3.0.2004.2005"
        Me.sprTDS.AccessibleDescription = "sprTDS, Sheet1, Row 0, Column 0, "
        Me.sprTDS.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTDS.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprTDS.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTDS.ContextMenuStrip = Me.cmsDelete
        Me.sprTDS.EditModeReplace = True
        Me.sprTDS.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTDS.Location = New System.Drawing.Point(4, 4)
        Me.sprTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTDS.Name = "sprTDS"
        Me.sprTDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS_Sheet1})
        Me.sprTDS.Size = New System.Drawing.Size(1338, 724)
        Me.sprTDS.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS.TextTipAppearance = TipAppearance1
        Me.sprTDS.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'cmsDelete
        '
        Me.cmsDelete.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsDelete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow, Me.mnuInsertRow, Me.mnuIncomehead, Me.mnuExcel})
        Me.cmsDelete.Name = "cmsDelete"
        Me.cmsDelete.Size = New System.Drawing.Size(411, 100)
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(410, 24)
        Me.mnuDeleteRow.Text = "Delete Row"
        '
        'mnuInsertRow
        '
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuInsertRow.Size = New System.Drawing.Size(410, 24)
        Me.mnuInsertRow.Text = "Insert Row"
        '
        'mnuIncomehead
        '
        Me.mnuIncomehead.Name = "mnuIncomehead"
        Me.mnuIncomehead.Size = New System.Drawing.Size(410, 24)
        Me.mnuIncomehead.Text = "Set Income Head in all Row same as selected Row"
        '
        'mnuExcel
        '
        Me.mnuExcel.Name = "mnuExcel"
        Me.mnuExcel.Size = New System.Drawing.Size(410, 24)
        Me.mnuExcel.Text = "Export to Excel"
        '
        'sprTDS_Sheet1
        '
        Me.sprTDS_Sheet1.Reset()
        Me.sprTDS_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprTDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTDS_Sheet1.ColumnCount = 17
        Me.sprTDS_Sheet1.RowCount = 100
        Me.sprTDS_Sheet1.Cells.Get(0, 2).Value = ""
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Head *"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "TDS/TCS*"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Name of Deductor*"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "TAN/ PAN*"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Section"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Transaction Date"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "TDS Certificate No"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Deducted F.Y.(YYYY)"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Unclaimed TDS brought forward (b/f)"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount Paid / Credited"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "TDS/TCS (Current F.Y.)"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Amount Claimed For this Year*"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Amount Carry Forward"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 13).BackColor = System.Drawing.Color.Pink
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "TDS Forward to Spouse"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 14).BackColor = System.Drawing.Color.Pink
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "TDS Claimed in the hands of spouse as per section 5A / Any Other Person"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 15).BackColor = System.Drawing.Color.Pink
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Spouse PAN / Any Other Person"
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 16).BackColor = System.Drawing.Color.Pink
        Me.sprTDS_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Spouse Income / Any Other Person"
        Me.sprTDS_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTDS_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.sprTDS_Sheet1.Columns.Get(0).AllowAutoFilter = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"from Salary", "from House Property", "from Business / Profession", "from Capital Gain", "from Other Sources", "Sales of Immovable Property u/s 194IA", "Rent Paid by Ind/HUF u/s 194IB", "TDS Deducted u/s 194N", "from Exempt Income", "Sale of Agricultural land u/s 2(14)", "Schedule AI", "Schedule IE-1", "Schedule IE-2", "Schedule IE-3", "Schedule IE-4", "Schedule VC"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 15
        Me.sprTDS_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprTDS_Sheet1.Columns.Get(0).Label = "Income Head *"
        Me.sprTDS_Sheet1.Columns.Get(0).Width = 157.0!
        Me.sprTDS_Sheet1.Columns.Get(1).AllowAutoFilter = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"TDS", "TCS"}
        Me.sprTDS_Sheet1.Columns.Get(1).CellType = ComboBoxCellType2
        Me.sprTDS_Sheet1.Columns.Get(1).Label = "TDS/TCS*"
        Me.sprTDS_Sheet1.Columns.Get(1).Width = 78.0!
        Me.sprTDS_Sheet1.Columns.Get(2).AllowAutoFilter = True
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 20
        ComboBoxCellType3.MaxLength = 1000
        Me.sprTDS_Sheet1.Columns.Get(2).CellType = ComboBoxCellType3
        Me.sprTDS_Sheet1.Columns.Get(2).Label = "Name of Deductor*"
        Me.sprTDS_Sheet1.Columns.Get(2).Width = 200.0!
        Me.sprTDS_Sheet1.Columns.Get(3).AllowAutoFilter = True
        TextCellType1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType1.MaxLength = 10
        Me.sprTDS_Sheet1.Columns.Get(3).CellType = TextCellType1
        Me.sprTDS_Sheet1.Columns.Get(3).Label = "TAN/ PAN*"
        Me.sprTDS_Sheet1.Columns.Get(3).Width = 81.0!
        Me.sprTDS_Sheet1.Columns.Get(4).AllowAutoFilter = True
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Editable = True
        ComboBoxCellType4.Items = New String() {"192-Salary", "192A-Payment of accumulated balance due to an employee", "193-Interest on Securities", "194-Dividents", "194A-Interest other than Interest on securities", "194B-Winning from lottery or crossword puzzle", "194BA-Winning from Online games", "194BB-Winning from horse race", "194C-Payments to contractors and sub contractors", "194D-Insurance commission", "194DA-Tax Deduction from payment of Life Insurance Policy", "194E-Payments to non-residents sportsmen or sports associations", "194EE-Payments in respect of deposits under National Savings Scheme", "194F-Payments on account of repurchase of units by Mutual Fund or Unit Trust of India", "194G-Commission, price, etc. on sale of lottery tickets", "194H-Commission or brokerage", "194I-Rent", "194I(a)-Rent on hiring of plant and machinery", "194I(b)-Rent on other than plant and machinery", "194IA-TDS on Sale of immovable property", "194IB-TDS on Rent building and furniture", "194IC-Payment under specified agreement", "194J-Fees for professional or technical services", "194JA-Fees for Technical Services, royalty for sale, distribution or exhibition of cinematographic films and call centre", "194JB-Fee for professional service or royalty etc", "194K-Income payable to a resident assessee in respect of units of a specified mutual fund", "194LA-Payment of compensation on acquisition of certain immovable", "194LB-Income by way of Interest from Infrastructure Debt fund", "194LC-Income by way of interest from specified company payable to a non resident", "194LBA-Certain income from units of a business trust", "194LBB-Income in respect of units of investment fund", "194LBC-Income in respect of investment in securitization trust", "194LD-TDS on interest on bonds / government securities", "194M-Payment of certain sums by certain individuals or Hindu Undivided Family", "194N–TDS on cash withdrawal in excess of Rs 1 crore", "194NF-First Proviso Payment of certain amounts in cash to non-filers except in case of co-operative societies", "194T-TDS on Payments by Partnership Firms to Partners", "194NC-Third Proviso Payment of certain amounts in cash to co-operative societies not covered by first proviso", "194FT-First Proviso read with Third Proviso Payment of certain amount in cash to non-filers being co-operative societies", "194O-TDS on E-commerce transations", "194Q-TDS on payment of certain sum for purchase of goods", "194R-TDS on benefit or perquisite in respect of business or profession", "194S- Payments related to virtual digital assets (VDAs),", "195-Other sums payable to a non resident", "196A-Income in respect of units of non residents", "196B-Payments in respect of units to an offshore fund", "196C-Income from foreign currency bonds or shares of Indian", "196D-Income of foreign institutional investors from securities", "206CA-Collection at source from alcoholic liquor for human", "206CB-Collection at source from timber obtained unser forest lease", "206CC-Collection at source from timber obtained by any mode other than a forest lease", "206CD-Collection at source from any other forest produce (not being tendu leaves)", "206CE-Collection at source from any scrap", "206CF-Collection at source from contractors or licensee or lease relating to parking lots", "206CG-Collection at source from contractors or licensee or lease relating to toll plaza", "206CH-Collection at source from contractors or licensee or lease relating to mine or quarry", "206CI-Collection at source from tendu Leaves", "206CJ-Collection at source from on sale of certain Minerals", "206CK-Collection at source on cash case of Bullion and Jewellery", "206CL-Collection at source from on sale of car", "206CM-Collection at source on sale in cash of any goods(other than bullion/jewelry)", "206CN-Collection at source on providing of any services(other than Chapter-XVII-B)", "206CO-Collection at source on remittance under LRS for purchase of overseas tour program package", "206CP-Collection at source on remittance under LRS for educational loan taken from financial institution mentioned in section 80E", "206CQ-Collection at source on remittance under LRS for purpose other than for purchase of overseas tour package or for educational loan taken from financial institution", "206CR-Collection at source on sale of goods"}
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 15
        ComboBoxCellType4.MaxLength = 500
        Me.sprTDS_Sheet1.Columns.Get(4).CellType = ComboBoxCellType4
        Me.sprTDS_Sheet1.Columns.Get(4).Label = "Section"
        Me.sprTDS_Sheet1.Columns.Get(4).Width = 75.0!
        Me.sprTDS_Sheet1.Columns.Get(5).AllowAutoSort = True
        MaskCellType1.CustomMaskCharacters = New String() {Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0)}
        MaskCellType1.Mask = "##/##/####"
        Me.sprTDS_Sheet1.Columns.Get(5).CellType = MaskCellType1
        Me.sprTDS_Sheet1.Columns.Get(5).Label = "Transaction Date"
        Me.sprTDS_Sheet1.Columns.Get(5).Width = 67.0!
        Me.sprTDS_Sheet1.Columns.Get(6).CellType = TextCellType2
        Me.sprTDS_Sheet1.Columns.Get(6).Label = "TDS Certificate No"
        Me.sprTDS_Sheet1.Columns.Get(6).Locked = False
        Me.sprTDS_Sheet1.Columns.Get(6).Width = 75.0!
        Me.sprTDS_Sheet1.Columns.Get(7).AllowAutoFilter = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9999
        NumberCellType1.MinimumValue = -9999
        Me.sprTDS_Sheet1.Columns.Get(7).CellType = NumberCellType1
        Me.sprTDS_Sheet1.Columns.Get(7).Label = "Deducted F.Y.(YYYY)"
        Me.sprTDS_Sheet1.Columns.Get(7).Width = 71.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprTDS_Sheet1.Columns.Get(8).CellType = NumberCellType2
        Me.sprTDS_Sheet1.Columns.Get(8).Label = "Unclaimed TDS brought forward (b/f)"
        Me.sprTDS_Sheet1.Columns.Get(8).Width = 96.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprTDS_Sheet1.Columns.Get(9).CellType = NumberCellType3
        Me.sprTDS_Sheet1.Columns.Get(9).Label = "Amount Paid / Credited"
        Me.sprTDS_Sheet1.Columns.Get(9).Width = 93.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprTDS_Sheet1.Columns.Get(10).CellType = NumberCellType4
        Me.sprTDS_Sheet1.Columns.Get(10).Label = "TDS/TCS (Current F.Y.)"
        Me.sprTDS_Sheet1.Columns.Get(10).Width = 87.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprTDS_Sheet1.Columns.Get(11).CellType = NumberCellType5
        Me.sprTDS_Sheet1.Columns.Get(11).Label = "Amount Claimed For this Year*"
        Me.sprTDS_Sheet1.Columns.Get(11).Width = 102.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = 0.0R
        NumberCellType6.ShowSeparator = True
        Me.sprTDS_Sheet1.Columns.Get(12).CellType = NumberCellType6
        Me.sprTDS_Sheet1.Columns.Get(12).Label = "Amount Carry Forward"
        Me.sprTDS_Sheet1.Columns.Get(12).Width = 75.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"Select", "Yes"}
        Me.sprTDS_Sheet1.Columns.Get(13).CellType = ComboBoxCellType5
        Me.sprTDS_Sheet1.Columns.Get(13).Label = "TDS Forward to Spouse"
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 0.0R
        Me.sprTDS_Sheet1.Columns.Get(14).CellType = NumberCellType7
        Me.sprTDS_Sheet1.Columns.Get(14).Label = "TDS Claimed in the hands of spouse as per section 5A / Any Other Person"
        Me.sprTDS_Sheet1.Columns.Get(14).Width = 115.0!
        MaskCellType2.CustomMaskCharacters = New String() {Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0), Global.Microsoft.VisualBasic.ChrW(0)}
        MaskCellType2.Mask = "UUUUU####U"
        Me.sprTDS_Sheet1.Columns.Get(15).CellType = MaskCellType2
        Me.sprTDS_Sheet1.Columns.Get(15).Label = "Spouse PAN / Any Other Person"
        Me.sprTDS_Sheet1.Columns.Get(15).Width = 74.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = 0.0R
        Me.sprTDS_Sheet1.Columns.Get(16).CellType = NumberCellType8
        Me.sprTDS_Sheet1.Columns.Get(16).Label = "Spouse Income / Any Other Person"
        Me.sprTDS_Sheet1.FrozenColumnCount = 3
        Me.sprTDS_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTDS_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTDS_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTDS_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprTDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprTDS.SetViewportLeftColumn(0, 0, 3)
        Me.sprTDS.SetActiveViewport(0, 0, -1)
        '
        'grbOtherTDS
        '
        Me.grbOtherTDS.Controls.Add(Me.btnSave)
        Me.grbOtherTDS.Controls.Add(Me.btnClose)
        Me.grbOtherTDS.Controls.Add(Me.txtOthPerTDS)
        Me.grbOtherTDS.Controls.Add(Me.Label6)
        Me.grbOtherTDS.Controls.Add(Me.sprOtherPerson)
        Me.grbOtherTDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbOtherTDS.Location = New System.Drawing.Point(861, 540)
        Me.grbOtherTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.grbOtherTDS.Name = "grbOtherTDS"
        Me.grbOtherTDS.Padding = New System.Windows.Forms.Padding(4)
        Me.grbOtherTDS.Size = New System.Drawing.Size(241, 103)
        Me.grbOtherTDS.TabIndex = 1
        Me.grbOtherTDS.TabStop = False
        Me.grbOtherTDS.Text = "TDS in the hands of spouse as per section 5A or any other person as per rule 37BA" &
    "(2)"
        Me.grbOtherTDS.Visible = False
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(471, 535)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 28)
        Me.btnSave.TabIndex = 22
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(588, 535)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 28)
        Me.btnClose.TabIndex = 23
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'txtOthPerTDS
        '
        Me.txtOthPerTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthPerTDS.Location = New System.Drawing.Point(897, 539)
        Me.txtOthPerTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOthPerTDS.Name = "txtOthPerTDS"
        Me.txtOthPerTDS.ReadOnly = True
        Me.txtOthPerTDS.Size = New System.Drawing.Size(125, 23)
        Me.txtOthPerTDS.TabIndex = 5
        Me.txtOthPerTDS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtOthPerTDS, "Total Current FY TDS/TCS")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(785, 542)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 17)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Total TDS"
        '
        'sprOtherPerson
        '
        Me.sprOtherPerson.About = "3.0.2004.2005"
        Me.sprOtherPerson.AccessibleDescription = "sprOtherPerson, Sheet1, Row 0, Column 0, "
        Me.sprOtherPerson.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOtherPerson.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprOtherPerson.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprOtherPerson.ContextMenuStrip = Me.cmsDelete
        Me.sprOtherPerson.EditModeReplace = True
        Me.sprOtherPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherPerson.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOtherPerson.Location = New System.Drawing.Point(8, 25)
        Me.sprOtherPerson.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOtherPerson.Name = "sprOtherPerson"
        Me.sprOtherPerson.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOtherPerson.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherPerson_Sheet1})
        Me.sprOtherPerson.Size = New System.Drawing.Size(1282, 503)
        Me.sprOtherPerson.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOtherPerson.TextTipAppearance = TipAppearance2
        Me.sprOtherPerson.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOtherPerson.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprOtherPerson_Sheet1
        '
        Me.sprOtherPerson_Sheet1.Reset()
        Me.sprOtherPerson_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprOtherPerson_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOtherPerson_Sheet1.ColumnCount = 15
        Me.sprOtherPerson_Sheet1.RowCount = 10
        Me.sprOtherPerson_Sheet1.Cells.Get(0, 2).Value = ""
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Head *"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "TDS/TCS*"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Name of Deductor*"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "TAN/ PAN*"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Section"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Transaction Date"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "TDS Certificate No"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Deducted F.Y.(YYYY)"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Unclaimed TDS brought forward (b/f)"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount Paid / Credited (Current F.Y.)"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "TDS/TCS (Current F.Y.)"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Amount Claimed For this Year*"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Amount Carry Forward"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Income"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "PAN"
        Me.sprOtherPerson_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherPerson_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprOtherPerson_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.sprOtherPerson_Sheet1.Columns.Get(0).AllowAutoFilter = True
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"from Salary", "from Rent", "from Business / Profession", "from Capital Gain", "from Other Sources", "Sales of Immovable Property u/s 194IA", "Rent Paid by Ind/HUF u/s 194IB"}
        ComboBoxCellType6.ListWidth = 0
        Me.sprOtherPerson_Sheet1.Columns.Get(0).CellType = ComboBoxCellType6
        Me.sprOtherPerson_Sheet1.Columns.Get(0).Label = "Income Head *"
        Me.sprOtherPerson_Sheet1.Columns.Get(0).Width = 157.0!
        Me.sprOtherPerson_Sheet1.Columns.Get(1).AllowAutoFilter = True
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"TDS", "TCS"}
        Me.sprOtherPerson_Sheet1.Columns.Get(1).CellType = ComboBoxCellType7
        Me.sprOtherPerson_Sheet1.Columns.Get(1).Label = "TDS/TCS*"
        Me.sprOtherPerson_Sheet1.Columns.Get(1).Width = 78.0!
        Me.sprOtherPerson_Sheet1.Columns.Get(2).AllowAutoFilter = True
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Editable = True
        ComboBoxCellType8.ListWidth = 0
        ComboBoxCellType8.MaxDrop = 20
        ComboBoxCellType8.MaxLength = 1000
        Me.sprOtherPerson_Sheet1.Columns.Get(2).CellType = ComboBoxCellType8
        Me.sprOtherPerson_Sheet1.Columns.Get(2).Label = "Name of Deductor*"
        Me.sprOtherPerson_Sheet1.Columns.Get(2).Width = 200.0!
        Me.sprOtherPerson_Sheet1.Columns.Get(3).AllowAutoFilter = True
        TextCellType3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType3.MaxLength = 10
        Me.sprOtherPerson_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprOtherPerson_Sheet1.Columns.Get(3).Label = "TAN/ PAN*"
        Me.sprOtherPerson_Sheet1.Columns.Get(3).Width = 81.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Editable = True
        ComboBoxCellType9.Items = New String() {"192-Salary", "193-Interest on Securities", "194-Dividents", "194A-Interest other than Interest on securities", "194B-Winning from lottery or crossword puzzle", "194BB-Winning from horse race", "194C-Payments to contractors and sub contractors", "194D-Insurance commission", "194DA-Tax Deduction from payment of Life Insurance Policy", "194E-Payments to non-residents sportsmen or sports associations", "194EE-Payments in respect of deposits under National Savings Scheme", "194F-Payments on account of repurchase of units by Mutual Fund or Unit Trust of India", "194G-Commission, price, etc. on sale of lottery tickets", "194H-Commission or brokerage", "194I-Rent", "194I(a)-Rent on hiring of plant and machinery", "194I(b)-Rent on other than plant and machinery", "194IA-TDS on Sale of immovable property", "194IB-TDS on Rent building and furniture", "194IC-Payment under specified agreement", "194J-Fees for professional or technical services", "194JA-Fees for Technical Services, royalty for sale, distribution or exhibition of cinematographic films and call centre", "194JB-Fee for professional service or royalty etc", "194K-Income payable to a resident assessee in respect of units of a specified mutual fund", "194LA-Payment of compensation on acquisition of certain immovable", "194LB-Income by way of Interest from Infrastructure Debt fund", "194LC-Income by way of interest from specified company payable to a non resident", "194LBA-Certain income from units of a business trust", "194LBB-Income in respect of units of investment fund", "194LBC-Income in respect of investment in securitization trust", "194LD-TDS on interest on bonds / government securities", "194M-Payment of certain sums by certain individuals or Hindu Undivided Family", "194N–TDS on cash withdrawal in excess of Rs 1 crore", "195-Other sums payable to a non resident", "196A-Income in respect of units of non residents", "196B-Payments in respect of units to an offshore fund", "196C-Income from foreign currency bonds or shares of Indian", "196D-Income of foreign institutional investors from securities", "206CA-Collection at source from alcoholic liquor for human", "206CB-Collection at source from timber obtained unser forest lease", "206CC-Collection at source from timber obtained by any mode other than a forest lease", "206CD-Collection at source from any other forest produce (not being tendu leaves)", "206CE-Collection at source from any scrap", "206CF-Collection at source from contractors or licensee or lease relating to parking lots", "206CG-Collection at source from contractors or licensee or lease relating to toll plaza", "206CH-Collection at source from contractors or licensee or lease relating to mine or quarry", "206CI-Collection at source from tendu Leaves", "206CJ-Collection at source from on sale of certain Minerals", "206CK-Collection at source on cash case of Bullion and Jewellery", "206CL-Collection at source from on sale of car", "206CM-Collection at source on sale in cash of any goods(other than bullion/jewelry)", "206CN-Collection at source on providing of any services(other than Chapter-XVII-B)", "206CO-Collection at source on remittance under LRS for purchase of overseas tour program package", "206CP-Collection at source on remittance under LRS for educational loan taken from financial institution mentioned in section 80E", "206CQ-Collection at source on remittance under LRS for purpose other than for purchase of overseas tour package or for educational loan taken from financial institution", "206CR-Collection at source on sale of goods"}
        ComboBoxCellType9.ListWidth = 0
        ComboBoxCellType9.MaxDrop = 15
        ComboBoxCellType9.MaxLength = 500
        Me.sprOtherPerson_Sheet1.Columns.Get(4).CellType = ComboBoxCellType9
        Me.sprOtherPerson_Sheet1.Columns.Get(4).Label = "Section"
        Me.sprOtherPerson_Sheet1.Columns.Get(4).Width = 75.0!
        MaskCellType3.Mask = "##/##/####"
        Me.sprOtherPerson_Sheet1.Columns.Get(5).CellType = MaskCellType3
        Me.sprOtherPerson_Sheet1.Columns.Get(5).Label = "Transaction Date"
        Me.sprOtherPerson_Sheet1.Columns.Get(5).Width = 67.0!
        Me.sprOtherPerson_Sheet1.Columns.Get(6).CellType = TextCellType4
        Me.sprOtherPerson_Sheet1.Columns.Get(6).Label = "TDS Certificate No"
        Me.sprOtherPerson_Sheet1.Columns.Get(6).Locked = False
        Me.sprOtherPerson_Sheet1.Columns.Get(6).Width = 75.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 9999
        NumberCellType9.MinimumValue = -9999
        Me.sprOtherPerson_Sheet1.Columns.Get(7).CellType = NumberCellType9
        Me.sprOtherPerson_Sheet1.Columns.Get(7).Label = "Deducted F.Y.(YYYY)"
        Me.sprOtherPerson_Sheet1.Columns.Get(7).Width = 71.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.ShowSeparator = True
        Me.sprOtherPerson_Sheet1.Columns.Get(8).CellType = NumberCellType10
        Me.sprOtherPerson_Sheet1.Columns.Get(8).Label = "Unclaimed TDS brought forward (b/f)"
        Me.sprOtherPerson_Sheet1.Columns.Get(8).Width = 96.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.ShowSeparator = True
        Me.sprOtherPerson_Sheet1.Columns.Get(9).CellType = NumberCellType11
        Me.sprOtherPerson_Sheet1.Columns.Get(9).Label = "Amount Paid / Credited (Current F.Y.)"
        Me.sprOtherPerson_Sheet1.Columns.Get(9).Width = 93.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.ShowSeparator = True
        Me.sprOtherPerson_Sheet1.Columns.Get(10).CellType = NumberCellType12
        Me.sprOtherPerson_Sheet1.Columns.Get(10).Label = "TDS/TCS (Current F.Y.)"
        Me.sprOtherPerson_Sheet1.Columns.Get(10).Width = 87.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        NumberCellType13.ShowSeparator = True
        Me.sprOtherPerson_Sheet1.Columns.Get(11).CellType = NumberCellType13
        Me.sprOtherPerson_Sheet1.Columns.Get(11).Label = "Amount Claimed For this Year*"
        Me.sprOtherPerson_Sheet1.Columns.Get(11).Width = 102.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = 0.0R
        NumberCellType14.ShowSeparator = True
        Me.sprOtherPerson_Sheet1.Columns.Get(12).CellType = NumberCellType14
        Me.sprOtherPerson_Sheet1.Columns.Get(12).Label = "Amount Carry Forward"
        Me.sprOtherPerson_Sheet1.Columns.Get(12).Width = 75.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        Me.sprOtherPerson_Sheet1.Columns.Get(13).CellType = NumberCellType15
        Me.sprOtherPerson_Sheet1.Columns.Get(13).Label = "Income"
        Me.sprOtherPerson_Sheet1.Columns.Get(13).Width = 78.0!
        MaskCellType4.Mask = "UUUUU####U"
        Me.sprOtherPerson_Sheet1.Columns.Get(14).CellType = MaskCellType4
        Me.sprOtherPerson_Sheet1.Columns.Get(14).Label = "PAN"
        Me.sprOtherPerson_Sheet1.Columns.Get(14).Width = 83.0!
        Me.sprOtherPerson_Sheet1.FrozenColumnCount = 3
        Me.sprOtherPerson_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprOtherPerson_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprOtherPerson_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherPerson_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprOtherPerson_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherPerson_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprOtherPerson_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprOtherPerson.SetViewportLeftColumn(0, 0, 3)
        Me.sprOtherPerson.SetActiveViewport(0, 0, -1)
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'txtClaimed
        '
        Me.txtClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClaimed.Location = New System.Drawing.Point(1224, 32)
        Me.txtClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClaimed.Name = "txtClaimed"
        Me.txtClaimed.ReadOnly = True
        Me.txtClaimed.Size = New System.Drawing.Size(125, 22)
        Me.txtClaimed.TabIndex = 5
        Me.txtClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtClaimed, "Total claimed TDS/TCS")
        '
        'txtTotalTDS
        '
        Me.txtTotalTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTDS.Location = New System.Drawing.Point(1075, 32)
        Me.txtTotalTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTDS.Name = "txtTotalTDS"
        Me.txtTotalTDS.ReadOnly = True
        Me.txtTotalTDS.Size = New System.Drawing.Size(125, 22)
        Me.txtTotalTDS.TabIndex = 3
        Me.txtTotalTDS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTotalTDS, "Total Current FY TDS/TCS")
        '
        'txtbftds
        '
        Me.txtbftds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbftds.Location = New System.Drawing.Point(747, 32)
        Me.txtbftds.Margin = New System.Windows.Forms.Padding(4)
        Me.txtbftds.Name = "txtbftds"
        Me.txtbftds.ReadOnly = True
        Me.txtbftds.Size = New System.Drawing.Size(129, 22)
        Me.txtbftds.TabIndex = 7
        Me.txtbftds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtbftds, "Unclaimed TDS brought forward (b/f)")
        '
        'txtCarryfd
        '
        Me.txtCarryfd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCarryfd.Location = New System.Drawing.Point(1367, 32)
        Me.txtCarryfd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCarryfd.Name = "txtCarryfd"
        Me.txtCarryfd.ReadOnly = True
        Me.txtCarryfd.Size = New System.Drawing.Size(125, 22)
        Me.txtCarryfd.TabIndex = 9
        Me.txtCarryfd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCarryfd, "Total claimed TDS/TCS")
        '
        'picExport
        '
        Me.picExport.BackgroundImage = My.Resources.Resources.Import1
        Me.picExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picExport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picExport.Location = New System.Drawing.Point(443, 17)
        Me.picExport.Margin = New System.Windows.Forms.Padding(4)
        Me.picExport.Name = "picExport"
        Me.picExport.Size = New System.Drawing.Size(39, 30)
        Me.picExport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picExport.TabIndex = 289
        Me.picExport.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExport, "Import Data from Excel file (CSV Format)")
        '
        'chkSalTDS
        '
        Me.chkSalTDS.AutoSize = True
        Me.chkSalTDS.Location = New System.Drawing.Point(410, 66)
        Me.chkSalTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSalTDS.Name = "chkSalTDS"
        Me.chkSalTDS.Size = New System.Drawing.Size(198, 21)
        Me.chkSalTDS.TabIndex = 291
        Me.chkSalTDS.Text = "Import Salary TDS Monthly"
        Me.ToolTip1.SetToolTip(Me.chkSalTDS, "Tick here before Import 26AS file.")
        Me.chkSalTDS.UseVisualStyleBackColor = True
        '
        'lnkExcel
        '
        Me.lnkExcel.AutoSize = True
        Me.lnkExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkExcel.Location = New System.Drawing.Point(617, 94)
        Me.lnkExcel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkExcel.Name = "lnkExcel"
        Me.lnkExcel.Size = New System.Drawing.Size(138, 20)
        Me.lnkExcel.TabIndex = 293
        Me.lnkExcel.TabStop = True
        Me.lnkExcel.Text = "Excel Template"
        Me.ToolTip1.SetToolTip(Me.lnkExcel, "Click here to Download Excel Template")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(617, 65)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(164, 20)
        Me.LinkLabel1.TabIndex = 295
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Other Person TDS"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "click here for TDS in the hands of spouse as per section 5A or any other person as" &
        " per rule 37BA(2) (if applicable).")
        '
        'btnBroughtTds
        '
        Me.btnBroughtTds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBroughtTds.Location = New System.Drawing.Point(221, 69)
        Me.btnBroughtTds.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBroughtTds.Name = "btnBroughtTds"
        Me.btnBroughtTds.Size = New System.Drawing.Size(169, 43)
        Me.btnBroughtTds.TabIndex = 3
        Me.btnBroughtTds.Text = "Unclaimed TDS brought forward"
        Me.ToolTip1.SetToolTip(Me.btnBroughtTds, "Click here to fill Unclaimed TDS from Previous Year.")
        Me.btnBroughtTds.UseVisualStyleBackColor = True
        '
        'lblIncomeHead
        '
        Me.lblIncomeHead.AutoSize = True
        Me.lblIncomeHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeHead.Location = New System.Drawing.Point(795, 67)
        Me.lblIncomeHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIncomeHead.Name = "lblIncomeHead"
        Me.lblIncomeHead.Size = New System.Drawing.Size(238, 20)
        Me.lblIncomeHead.TabIndex = 297
        Me.lblIncomeHead.TabStop = True
        Me.lblIncomeHead.Text = "Fill Income in Income Head"
        Me.ToolTip1.SetToolTip(Me.lblIncomeHead, resources.GetString("lblIncomeHead.ToolTip"))
        '
        'txtPaidAmt
        '
        Me.txtPaidAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPaidAmt.Location = New System.Drawing.Point(903, 32)
        Me.txtPaidAmt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPaidAmt.Name = "txtPaidAmt"
        Me.txtPaidAmt.ReadOnly = True
        Me.txtPaidAmt.Size = New System.Drawing.Size(143, 22)
        Me.txtPaidAmt.TabIndex = 298
        Me.txtPaidAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPaidAmt, "Amount Paid / Credited (Current F.Y.)")
        '
        'lbl26ASPDF
        '
        Me.lbl26ASPDF.AutoSize = True
        Me.lbl26ASPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl26ASPDF.LinkColor = System.Drawing.Color.Black
        Me.lbl26ASPDF.Location = New System.Drawing.Point(561, 21)
        Me.lbl26ASPDF.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl26ASPDF.Name = "lbl26ASPDF"
        Me.lbl26ASPDF.Size = New System.Drawing.Size(71, 15)
        Me.lbl26ASPDF.TabIndex = 300
        Me.lbl26ASPDF.TabStop = True
        Me.lbl26ASPDF.Text = "26AS PDF"
        Me.ToolTip1.SetToolTip(Me.lbl26ASPDF, "Click here to Download 26AS PDF")
        '
        'Picdelete26AS
        '
        Me.Picdelete26AS.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picdelete26AS.BackgroundImage = My.Resources.Resources.Delete
        Me.Picdelete26AS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Picdelete26AS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picdelete26AS.Location = New System.Drawing.Point(699, 27)
        Me.Picdelete26AS.Margin = New System.Windows.Forms.Padding(4)
        Me.Picdelete26AS.Name = "Picdelete26AS"
        Me.Picdelete26AS.Size = New System.Drawing.Size(27, 27)
        Me.Picdelete26AS.TabIndex = 336
        Me.Picdelete26AS.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Picdelete26AS, "Click here to delete 26AS Saved pdf file.")
        '
        'lblChromeDriver
        '
        Me.lblChromeDriver.AutoSize = True
        Me.lblChromeDriver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChromeDriver.Location = New System.Drawing.Point(10, 96)
        Me.lblChromeDriver.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChromeDriver.Name = "lblChromeDriver"
        Me.lblChromeDriver.Size = New System.Drawing.Size(176, 18)
        Me.lblChromeDriver.TabIndex = 337
        Me.lblChromeDriver.TabStop = True
        Me.lblChromeDriver.Text = "Update Chrome Driver"
        Me.ToolTip1.SetToolTip(Me.lblChromeDriver, "click here for TDS in the hands of spouse as per section 5A or any other person as" &
        " per rule 37BA(2) (if applicable).")
        '
        'chk26ASPdf
        '
        Me.chk26ASPdf.AutoSize = True
        Me.chk26ASPdf.Location = New System.Drawing.Point(537, 21)
        Me.chk26ASPdf.Margin = New System.Windows.Forms.Padding(4)
        Me.chk26ASPdf.Name = "chk26ASPdf"
        Me.chk26ASPdf.Size = New System.Drawing.Size(18, 17)
        Me.chk26ASPdf.TabIndex = 338
        Me.ToolTip1.SetToolTip(Me.chk26ASPdf, "Tick here to download form 26AS pdf also while download 26AS file")
        Me.chk26ASPdf.UseVisualStyleBackColor = True
        '
        'ChkUnclaimTDSBF
        '
        Me.ChkUnclaimTDSBF.AutoSize = True
        Me.ChkUnclaimTDSBF.Location = New System.Drawing.Point(201, 82)
        Me.ChkUnclaimTDSBF.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkUnclaimTDSBF.Name = "ChkUnclaimTDSBF"
        Me.ChkUnclaimTDSBF.Size = New System.Drawing.Size(18, 17)
        Me.ChkUnclaimTDSBF.TabIndex = 339
        Me.ToolTip1.SetToolTip(Me.ChkUnclaimTDSBF, "Unclaimed TDS B/F copied From Previous Year.")
        Me.ChkUnclaimTDSBF.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.ChkUnclaimTDSBF)
        Me.Panel3.Controls.Add(Me.chk26ASPdf)
        Me.Panel3.Controls.Add(Me.lblChromeDriver)
        Me.Panel3.Controls.Add(Me.Picdelete26AS)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.lbl26ASPDF)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.txtPaidAmt)
        Me.Panel3.Controls.Add(Me.lblIncomeHead)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.btnBroughtTds)
        Me.Panel3.Controls.Add(Me.LinkLabel1)
        Me.Panel3.Controls.Add(Me.lbl26ASDate)
        Me.Panel3.Controls.Add(Me.lnkExcel)
        Me.Panel3.Controls.Add(Me.chkDeductorWise)
        Me.Panel3.Controls.Add(Me.chkSalTDS)
        Me.Panel3.Controls.Add(Me.sprExcel)
        Me.Panel3.Controls.Add(Me.picExport)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.cboAY)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txtCarryfd)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.txtbftds)
        Me.Panel3.Controls.Add(Me.TStButom)
        Me.Panel3.Controls.Add(Me.txtClaimed)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtTotalTDS)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 778)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1491, 170)
        Me.Panel3.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.blink
        Me.PictureBox2.Location = New System.Drawing.Point(500, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(31, 18)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 306
        Me.PictureBox2.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(919, 13)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 17)
        Me.Label8.TabIndex = 299
        Me.Label8.Text = "Paid Credited"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkRed
        Me.Label7.Location = New System.Drawing.Point(897, 96)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(417, 20)
        Me.Label7.TabIndex = 296
        Me.Label7.Text = "Right click on the sheet to change Income Head."
        '
        'lbl26ASDate
        '
        Me.lbl26ASDate.AutoSize = True
        Me.lbl26ASDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl26ASDate.ForeColor = System.Drawing.Color.DarkRed
        Me.lbl26ASDate.Location = New System.Drawing.Point(1063, 72)
        Me.lbl26ASDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl26ASDate.Name = "lbl26ASDate"
        Me.lbl26ASDate.Size = New System.Drawing.Size(163, 20)
        Me.lbl26ASDate.TabIndex = 294
        Me.lbl26ASDate.Text = "TDS Details Upto:"
        '
        'chkDeductorWise
        '
        Me.chkDeductorWise.AutoSize = True
        Me.chkDeductorWise.Location = New System.Drawing.Point(410, 91)
        Me.chkDeductorWise.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDeductorWise.Name = "chkDeductorWise"
        Me.chkDeductorWise.Size = New System.Drawing.Size(167, 21)
        Me.chkDeductorWise.TabIndex = 292
        Me.chkDeductorWise.Text = "Employer wise Details"
        Me.chkDeductorWise.UseVisualStyleBackColor = True
        '
        'sprExcel
        '
        Me.sprExcel.About = "3.0.2004.2005"
        Me.sprExcel.AccessibleDescription = "sprExcel, Sheet1, Row 0, Column 0, "
        Me.sprExcel.BackColor = System.Drawing.SystemColors.Control
        Me.sprExcel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprExcel.Location = New System.Drawing.Point(1357, 89)
        Me.sprExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.sprExcel.Name = "sprExcel"
        Me.sprExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExcel.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExcel_Sheet1})
        Me.sprExcel.Size = New System.Drawing.Size(39, 24)
        Me.sprExcel.TabIndex = 290
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExcel.TextTipAppearance = TipAppearance3
        Me.sprExcel.Visible = False
        Me.sprExcel.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprExcel_Sheet1
        '
        Me.sprExcel_Sheet1.Reset()
        Me.sprExcel_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprExcel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExcel_Sheet1.ColumnCount = 8
        Me.sprExcel_Sheet1.RowCount = 1
        Me.sprExcel_Sheet1.Columns.Get(0).CellType = TextCellType5
        Me.sprExcel_Sheet1.Columns.Get(1).CellType = TextCellType6
        Me.sprExcel_Sheet1.Columns.Get(2).CellType = TextCellType7
        Me.sprExcel_Sheet1.Columns.Get(3).CellType = TextCellType8
        Me.sprExcel_Sheet1.Columns.Get(4).CellType = TextCellType9
        Me.sprExcel_Sheet1.Columns.Get(5).CellType = TextCellType10
        Me.sprExcel_Sheet1.Columns.Get(6).CellType = TextCellType11
        Me.sprExcel_Sheet1.Columns.Get(7).CellType = TextCellType12
        Me.sprExcel_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprExcel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 64)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 18)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "A.Y."
        '
        'cboAY
        '
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(61, 62)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(107, 25)
        Me.cboAY.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1397, 13)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 17)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "C/f "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(766, 13)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Total b/f "
        '
        'TStButom
        '
        Me.TStButom.AutoSize = False
        Me.TStButom.BackColor = System.Drawing.Color.Transparent
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.None
        Me.TStButom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TStButom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbMozila, Me.TsbChrome, Me.TsbFillDIT, Me.Tsb26AS, Me.TsbSave, Me.TsbPreview, Me.TsbPrint, Me.TsbClose})
        Me.TStButom.Location = New System.Drawing.Point(3, 9)
        Me.TStButom.Name = "TStButom"
        Me.TStButom.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TStButom.Size = New System.Drawing.Size(411, 43)
        Me.TStButom.TabIndex = 6
        Me.TStButom.Text = "ToolStrip1"
        '
        'TsbMozila
        '
        Me.TsbMozila.AutoSize = False
        Me.TsbMozila.BackgroundImage = My.Resources.Resources.Traces
        Me.TsbMozila.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TsbMozila.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbMozila.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbMozila.Name = "TsbMozila"
        Me.TsbMozila.Size = New System.Drawing.Size(40, 32)
        Me.TsbMozila.Text = "TsbMozila"
        '
        'TsbChrome
        '
        Me.TsbChrome.AutoSize = False
        Me.TsbChrome.BackgroundImage = CType(resources.GetObject("TsbChrome.BackgroundImage"), System.Drawing.Image)
        Me.TsbChrome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TsbChrome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbChrome.ImageTransparentColor = System.Drawing.SystemColors.ActiveCaption
        Me.TsbChrome.Name = "TsbChrome"
        Me.TsbChrome.Size = New System.Drawing.Size(37, 32)
        Me.TsbChrome.Text = "Fill From DIT by Chrome"
        Me.TsbChrome.ToolTipText = "Fill From 26AS online (Alt + C)"
        '
        'TsbFillDIT
        '
        Me.TsbFillDIT.AutoSize = False
        Me.TsbFillDIT.BackgroundImage = My.Resources.Resources.FillfromDIT
        Me.TsbFillDIT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbFillDIT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbFillDIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbFillDIT.Name = "TsbFillDIT"
        Me.TsbFillDIT.Size = New System.Drawing.Size(37, 32)
        Me.TsbFillDIT.Text = "Fill From DIT by IE"
        Me.TsbFillDIT.ToolTipText = "Fill From 26AS online (Alt + F)"
        '
        'Tsb26AS
        '
        Me.Tsb26AS.AutoSize = False
        Me.Tsb26AS.BackgroundImage = My.Resources.Resources._26AS
        Me.Tsb26AS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Tsb26AS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Tsb26AS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsb26AS.Name = "Tsb26AS"
        Me.Tsb26AS.Size = New System.Drawing.Size(37, 32)
        Me.Tsb26AS.ToolTipText = "Import 26AS (TDS Details) from Text file Downloaded by IncomeTax website. (Alt + " &
    "I)"
        '
        'TsbSave
        '
        Me.TsbSave.AutoSize = False
        Me.TsbSave.BackgroundImage = My.Resources.Resources.Save
        Me.TsbSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbSave.Name = "TsbSave"
        Me.TsbSave.Size = New System.Drawing.Size(37, 32)
        Me.TsbSave.Text = "&Save"
        Me.TsbSave.ToolTipText = "Save (Alt + S)"
        '
        'TsbPreview
        '
        Me.TsbPreview.AutoSize = False
        Me.TsbPreview.BackgroundImage = My.Resources.Resources.Preview
        Me.TsbPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbPreview.Name = "TsbPreview"
        Me.TsbPreview.Size = New System.Drawing.Size(37, 32)
        Me.TsbPreview.Text = "&Preview"
        Me.TsbPreview.ToolTipText = "Preview (Alt + V)"
        '
        'TsbPrint
        '
        Me.TsbPrint.AutoSize = False
        Me.TsbPrint.BackgroundImage = My.Resources.Resources.Print
        Me.TsbPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbPrint.Name = "TsbPrint"
        Me.TsbPrint.Size = New System.Drawing.Size(37, 32)
        Me.TsbPrint.Text = "&Print"
        Me.TsbPrint.ToolTipText = "Print (Alt + P)"
        '
        'TsbClose
        '
        Me.TsbClose.AutoSize = False
        Me.TsbClose.BackgroundImage = My.Resources.Resources.Close
        Me.TsbClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbClose.Name = "TsbClose"
        Me.TsbClose.Size = New System.Drawing.Size(37, 32)
        Me.TsbClose.Text = "&Close"
        Me.TsbClose.ToolTipText = "Close (Alt + C)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1215, 13)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Claimed TDS/TCS"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1081, 13)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current  F.Y."
        '
        'fswTDS
        '
        Me.fswTDS.EnableRaisingEvents = True
        Me.fswTDS.SynchronizingObject = Me
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grbOtherTDS)
        Me.Panel1.Controls.Add(Me.sprTDS)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1491, 778)
        Me.Panel1.TabIndex = 3
        '
        'fsw26ASpdf
        '
        Me.fsw26ASpdf.EnableRaisingEvents = True
        Me.fsw26ASpdf.SynchronizingObject = Me
        '
        'frmTDSDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1491, 948)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmTDSDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TDS/TCS Details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprTDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsDelete.ResumeLayout(False)
        CType(Me.sprTDS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbOtherTDS.ResumeLayout(False)
        Me.grbOtherTDS.PerformLayout()
        CType(Me.sprOtherPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOtherPerson_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picdelete26AS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExcel_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        CType(Me.fswTDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.fsw26ASpdf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
