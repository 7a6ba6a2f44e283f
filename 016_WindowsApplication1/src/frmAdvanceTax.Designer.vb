Partial Class frmAdvanceTax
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
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, False, True)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvanceTax))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdoAdvanceTax = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.grbCapitalGainBreakup = New System.Windows.Forms.GroupBox()
        Me.sprCapitalGainBreakUp = New FarPoint.Win.Spread.FpSpread()
        Me.sprCapitalGainBreakUp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.rdoTaxdetail = New System.Windows.Forms.RadioButton()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.grbArrears = New System.Windows.Forms.GroupBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtAllArrears = New System.Windows.Forms.TextBox()
        Me.txtArrearsDiff = New System.Windows.Forms.TextBox()
        Me.txtTotalArr80C = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtTotArrears = New System.Windows.Forms.TextBox()
        Me.sprArrears = New FarPoint.Win.Spread.FpSpread()
        Me.sprArrears_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpPaidAdvanceTaxDetails = New System.Windows.Forms.GroupBox()
        Me.btnCloseReport = New System.Windows.Forms.Button()
        Me.sprPaidDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprPaidDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtSpeculationBusiness = New System.Windows.Forms.TextBox()
        Me.txtBusinessIncome = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.sprTaxDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTaxDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnReport = New System.Windows.Forms.Button()
        Me.TStButom = New System.Windows.Forms.ToolStrip()
        Me.TsbPreview = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbClose = New System.Windows.Forms.ToolStripButton()
        Me.lblName = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtClubingIncome = New System.Windows.Forms.TextBox()
        Me.txtRaceHorse = New System.Windows.Forms.TextBox()
        Me.txtCasualIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherSource = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtRelief = New System.Windows.Forms.TextBox()
        Me.btnArrears = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtTaxAfterTDS = New System.Windows.Forms.TextBox()
        Me.btnTax = New System.Windows.Forms.Button()
        Me.txtTaxSC = New System.Windows.Forms.TextBox()
        Me.txtCess = New System.Windows.Forms.TextBox()
        Me.txtSC = New System.Windows.Forms.TextBox()
        Me.txtTaxAfterRebate = New System.Windows.Forms.TextBox()
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btn15Mar = New System.Windows.Forms.Button()
        Me.btn15Dec = New System.Windows.Forms.Button()
        Me.btn15Sep = New System.Windows.Forms.Button()
        Me.btn15Jun = New System.Windows.Forms.Button()
        Me.txtAdvTax15Mar = New System.Windows.Forms.TextBox()
        Me.txtAdvTax15Dec = New System.Windows.Forms.TextBox()
        Me.txtAdvTax15Sep = New System.Windows.Forms.TextBox()
        Me.txtAdvTax15Jun = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStdDed = New System.Windows.Forms.TextBox()
        Me.lnkMsg = New System.Windows.Forms.LinkLabel()
        Me.rdoNewRegime = New System.Windows.Forms.RadioButton()
        Me.rdoOldRegime = New System.Windows.Forms.RadioButton()
        Me.chkTax25Per = New System.Windows.Forms.CheckBox()
        Me.btnCalc = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtTDS = New System.Windows.Forms.TextBox()
        Me.txtTaxableIncome = New System.Windows.Forms.TextBox()
        Me.btnOS = New System.Windows.Forms.Button()
        Me.btnCG = New System.Windows.Forms.Button()
        Me.btnBP = New System.Windows.Forms.Button()
        Me.txtAgri = New System.Windows.Forms.TextBox()
        Me.txtDedcution = New System.Windows.Forms.TextBox()
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtOthIncome = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCGIncome = New System.Windows.Forms.TextBox()
        Me.txtBussIncome = New System.Windows.Forms.TextBox()
        Me.txtHPIncome = New System.Windows.Forms.TextBox()
        Me.txtSalIncome = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox4.SuspendLayout()
        CType(Me.sprAdvanceTax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprAdvanceTax_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grbCapitalGainBreakup.SuspendLayout()
        CType(Me.sprCapitalGainBreakUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCapitalGainBreakUp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbArrears.SuspendLayout()
        CType(Me.sprArrears, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprArrears_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPaidAdvanceTaxDetails.SuspendLayout()
        CType(Me.sprPaidDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPaidDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.sprTaxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTaxDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TStButom.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.sprAdvanceTax)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.Location = New System.Drawing.Point(31, 551)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(1105, 190)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Details of Advance Tax Challan Paid"
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(1007, 31)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(38, 29)
        Me.Button2.TabIndex = 44
        Me.Button2.Text = "&D"
        Me.ToolTip1.SetToolTip(Me.Button2, "Delete details of adv tax challan paid from below sheet")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'sprAdvanceTax
        '
        Me.sprAdvanceTax.About = "3.0.2004.2005"
        Me.sprAdvanceTax.AccessibleDescription = "sprAdvanceTax, Sheet1, Row 0, Column 0, "
        Me.sprAdvanceTax.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAdvanceTax.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAdvanceTax.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAdvanceTax.EditModeReplace = True
        Me.sprAdvanceTax.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprAdvanceTax.Location = New System.Drawing.Point(7, 28)
        Me.sprAdvanceTax.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.sprAdvanceTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax.Size = New System.Drawing.Size(994, 152)
        Me.sprAdvanceTax.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAdvanceTax.TextTipAppearance = TipAppearance1
        Me.sprAdvanceTax.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(178, 76)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(177, 24)
        Me.ToolStripMenuItem1.Text = "Add Row"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(177, 24)
        Me.ToolStripMenuItem2.Text = "Delete Row"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(177, 24)
        Me.ToolStripMenuItem3.Text = "Export to Excel"
        '
        'sprAdvanceTax_Sheet1
        '
        Me.sprAdvanceTax_Sheet1.Reset()
        Me.sprAdvanceTax_Sheet1.SheetName = "Sheet1"
        Me.sprAdvanceTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAdvanceTax_Sheet1.ColumnCount = 6
        Me.sprAdvanceTax_Sheet1.RowCount = 5
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Installment No"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Bank/Branch"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "BSR Code"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Date of Deposit"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Challan No."
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 10000000.0R
        NumberCellType1.MinimumValue = -10000000.0R
        Me.sprAdvanceTax_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.sprAdvanceTax_Sheet1.Columns.Get(0).Label = "Installment No"
        Me.sprAdvanceTax_Sheet1.Columns.Get(0).Width = 86.0!
        Me.sprAdvanceTax_Sheet1.Columns.Get(1).Label = "Name of Bank/Branch"
        Me.sprAdvanceTax_Sheet1.Columns.Get(1).Width = 222.0!
        TextCellType1.MaxLength = 7
        Me.sprAdvanceTax_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprAdvanceTax_Sheet1.Columns.Get(2).Label = "BSR Code"
        Me.sprAdvanceTax_Sheet1.Columns.Get(2).Width = 81.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprAdvanceTax_Sheet1.Columns.Get(3).CellType = MaskCellType1
        Me.sprAdvanceTax_Sheet1.Columns.Get(3).Label = "Date of Deposit"
        Me.sprAdvanceTax_Sheet1.Columns.Get(3).Width = 101.0!
        Me.sprAdvanceTax_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprAdvanceTax_Sheet1.Columns.Get(4).Label = "Challan No."
        Me.sprAdvanceTax_Sheet1.Columns.Get(4).Width = 89.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        Me.sprAdvanceTax_Sheet1.Columns.Get(5).CellType = NumberCellType9
        Me.sprAdvanceTax_Sheet1.Columns.Get(5).Label = "Amount"
        Me.sprAdvanceTax_Sheet1.Columns.Get(5).Width = 110.0!
        Me.sprAdvanceTax_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAdvanceTax_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAdvanceTax_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAdvanceTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rdoAdvanceTax)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnCopy)
        Me.Panel1.Controls.Add(Me.grbCapitalGainBreakup)
        Me.Panel1.Controls.Add(Me.rdoTaxdetail)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.lblMsg)
        Me.Panel1.Controls.Add(Me.grbArrears)
        Me.Panel1.Controls.Add(Me.grpPaidAdvanceTaxDetails)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.btnReport)
        Me.Panel1.Controls.Add(Me.TStButom)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1292, 747)
        Me.Panel1.TabIndex = 5
        '
        'rdoAdvanceTax
        '
        Me.rdoAdvanceTax.AutoSize = True
        Me.rdoAdvanceTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAdvanceTax.ForeColor = System.Drawing.Color.Red
        Me.rdoAdvanceTax.Location = New System.Drawing.Point(686, 33)
        Me.rdoAdvanceTax.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAdvanceTax.Name = "rdoAdvanceTax"
        Me.rdoAdvanceTax.Size = New System.Drawing.Size(122, 21)
        Me.rdoAdvanceTax.TabIndex = 46
        Me.rdoAdvanceTax.TabStop = True
        Me.rdoAdvanceTax.Text = "Advance Tax"
        Me.rdoAdvanceTax.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(449, 31)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 26)
        Me.Button1.TabIndex = 43
        Me.Button1.Text = "&X"
        Me.ToolTip1.SetToolTip(Me.Button1, "Clear All Text")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.ForeColor = System.Drawing.Color.Red
        Me.btnCopy.Location = New System.Drawing.Point(508, 31)
        Me.btnCopy.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(40, 26)
        Me.btnCopy.TabIndex = 26
        Me.btnCopy.Text = "&C"
        Me.ToolTip1.SetToolTip(Me.btnCopy, "Copy Data from Previous Years. Tax details or Advance tax")
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'grbCapitalGainBreakup
        '
        Me.grbCapitalGainBreakup.BackColor = System.Drawing.Color.Transparent
        Me.grbCapitalGainBreakup.Controls.Add(Me.sprCapitalGainBreakUp)
        Me.grbCapitalGainBreakup.Location = New System.Drawing.Point(1153, 126)
        Me.grbCapitalGainBreakup.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCapitalGainBreakup.Name = "grbCapitalGainBreakup"
        Me.grbCapitalGainBreakup.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCapitalGainBreakup.Size = New System.Drawing.Size(96, 52)
        Me.grbCapitalGainBreakup.TabIndex = 37
        Me.grbCapitalGainBreakup.TabStop = False
        Me.grbCapitalGainBreakup.Text = "Capital Gain Breakup"
        Me.grbCapitalGainBreakup.Visible = False
        '
        'sprCapitalGainBreakUp
        '
        Me.sprCapitalGainBreakUp.About = "3.0.2004.2005"
        Me.sprCapitalGainBreakUp.AccessibleDescription = "sprCapitalGainBreakUp, Sheet1, Row 0, Column 0, "
        Me.sprCapitalGainBreakUp.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprCapitalGainBreakUp.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCapitalGainBreakUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCapitalGainBreakUp.EditModeReplace = True
        Me.sprCapitalGainBreakUp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCapitalGainBreakUp.Location = New System.Drawing.Point(4, 19)
        Me.sprCapitalGainBreakUp.Margin = New System.Windows.Forms.Padding(4)
        Me.sprCapitalGainBreakUp.Name = "sprCapitalGainBreakUp"
        Me.sprCapitalGainBreakUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCapitalGainBreakUp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCapitalGainBreakUp_Sheet1})
        Me.sprCapitalGainBreakUp.Size = New System.Drawing.Size(88, 29)
        Me.sprCapitalGainBreakUp.TabIndex = 36
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCapitalGainBreakUp.TextTipAppearance = TipAppearance3
        Me.sprCapitalGainBreakUp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCapitalGainBreakUp.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprCapitalGainBreakUp_Sheet1
        '
        Me.sprCapitalGainBreakUp_Sheet1.Reset()
        Me.sprCapitalGainBreakUp_Sheet1.SheetName = "Sheet1"
        Me.sprCapitalGainBreakUp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCapitalGainBreakUp_Sheet1.ColumnCount = 8
        Me.sprCapitalGainBreakUp_Sheet1.RowCount = 8
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 0).Value = "Loss to be set off  (enter here loss if any)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 0).Value = "Short Term Capital Gain @ 15 %"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Formula = "RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 0).Value = "Short Term Capital Gain @ 30 %"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Formula = "RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 0).Value = "Short Term Capital Gain @ App."
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 4).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Formula = "RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 0).Value = "Long Term Capital Gain @ 10%"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 7).Formula = "RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 7).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 0).Value = "Long Term Capital Gain @20@"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 7).Formula = "RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 7).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 0).ColumnSpan = 2
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 0).Value = "Total Loss set off "
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 1).Locked = False
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 0).Value = "Loss remaining after set off "
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 2).Formula = "R[-7]C-R[-1]C"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 2).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 3).Formula = "R[-7]C-R[-1]C"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 3).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 4).Formula = "R[-7]C-R[-1]C"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 4).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 5).Formula = "R[-7]C-R[-1]C"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 5).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 6).Formula = "R[-7]C-R[-1]C"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(7, 6).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Type of Capital Gain"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Capital Gain"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "STCG Loss @ 15%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "STCG Loss @30%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "STCG App."
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "LTCG Loss@10%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "LTCG Loss@20%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Capital gains after set off"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Label = "Type of Capital Gain"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Locked = False
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Width = 196.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).Label = "Capital Gain"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).Width = 90.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).CellType = NumberCellType3
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).Label = "STCG Loss @ 15%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).Width = 78.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.White
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).CellType = NumberCellType4
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).Label = "STCG Loss @30%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).Width = 63.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.White
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).CellType = NumberCellType5
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).Label = "STCG App."
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).Width = 74.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.White
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).CellType = NumberCellType6
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).Label = "LTCG Loss@10%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).Width = 81.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.White
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Label = "LTCG Loss@20%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Width = 79.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Transparent
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).CellType = NumberCellType7
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).Label = "Capital gains after set off"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).Width = 98.0!
        Me.sprCapitalGainBreakUp_Sheet1.FrozenColumnCount = 1
        Me.sprCapitalGainBreakUp_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCapitalGainBreakUp_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCapitalGainBreakUp_Sheet1.RowHeader.Visible = False
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(0).Border = LineBorder1
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(2).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(3).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(4).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(5).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(6).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(7).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(7).Height = 27.0!
        Me.sprCapitalGainBreakUp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCapitalGainBreakUp.SetViewportLeftColumn(0, 0, 1)
        Me.sprCapitalGainBreakUp.SetActiveViewport(0, 0, -1)
        '
        'rdoTaxdetail
        '
        Me.rdoTaxdetail.AutoSize = True
        Me.rdoTaxdetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoTaxdetail.ForeColor = System.Drawing.Color.Red
        Me.rdoTaxdetail.Location = New System.Drawing.Point(562, 33)
        Me.rdoTaxdetail.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoTaxdetail.Name = "rdoTaxdetail"
        Me.rdoTaxdetail.Size = New System.Drawing.Size(108, 21)
        Me.rdoTaxdetail.TabIndex = 45
        Me.rdoTaxdetail.TabStop = True
        Me.rdoTaxdetail.Text = "Tax details"
        Me.rdoTaxdetail.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.SystemColors.HotTrack
        Me.LinkLabel1.Location = New System.Drawing.Point(728, 11)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(239, 17)
        Me.LinkLabel1.TabIndex = 42
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click here for Advance Tax Calc"
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.Location = New System.Drawing.Point(1165, 586)
        Me.lblMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(53, 89)
        Me.lblMsg.TabIndex = 41
        Me.lblMsg.Text = resources.GetString("lblMsg.Text")
        Me.lblMsg.Visible = False
        '
        'grbArrears
        '
        Me.grbArrears.BackColor = System.Drawing.Color.Transparent
        Me.grbArrears.Controls.Add(Me.Label70)
        Me.grbArrears.Controls.Add(Me.txtAllArrears)
        Me.grbArrears.Controls.Add(Me.txtArrearsDiff)
        Me.grbArrears.Controls.Add(Me.txtTotalArr80C)
        Me.grbArrears.Controls.Add(Me.Label57)
        Me.grbArrears.Controls.Add(Me.Label64)
        Me.grbArrears.Controls.Add(Me.txtTotArrears)
        Me.grbArrears.Controls.Add(Me.sprArrears)
        Me.grbArrears.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbArrears.Location = New System.Drawing.Point(1169, 462)
        Me.grbArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.grbArrears.Name = "grbArrears"
        Me.grbArrears.Padding = New System.Windows.Forms.Padding(4)
        Me.grbArrears.Size = New System.Drawing.Size(68, 63)
        Me.grbArrears.TabIndex = 40
        Me.grbArrears.TabStop = False
        Me.grbArrears.Visible = False
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Brown
        Me.Label70.Location = New System.Drawing.Point(17, 361)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(675, 18)
        Me.Label70.TabIndex = 14
        Me.Label70.Text = "If Assessee Claimed 89 Relief then Please Ensure to submit Form 10E from DIT web" & _
    "site."
        '
        'txtAllArrears
        '
        Me.txtAllArrears.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAllArrears.Location = New System.Drawing.Point(21, 332)
        Me.txtAllArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAllArrears.Name = "txtAllArrears"
        Me.txtAllArrears.ReadOnly = True
        Me.txtAllArrears.Size = New System.Drawing.Size(129, 24)
        Me.txtAllArrears.TabIndex = 13
        Me.txtAllArrears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtArrearsDiff
        '
        Me.txtArrearsDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArrearsDiff.Location = New System.Drawing.Point(952, 332)
        Me.txtArrearsDiff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtArrearsDiff.Name = "txtArrearsDiff"
        Me.txtArrearsDiff.ReadOnly = True
        Me.txtArrearsDiff.Size = New System.Drawing.Size(130, 24)
        Me.txtArrearsDiff.TabIndex = 12
        Me.txtArrearsDiff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalArr80C
        '
        Me.txtTotalArr80C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalArr80C.Location = New System.Drawing.Point(549, 332)
        Me.txtTotalArr80C.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalArr80C.Name = "txtTotalArr80C"
        Me.txtTotalArr80C.ReadOnly = True
        Me.txtTotalArr80C.Size = New System.Drawing.Size(130, 24)
        Me.txtTotalArr80C.TabIndex = 11
        Me.txtTotalArr80C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(283, 335)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(106, 18)
        Me.Label57.TabIndex = 10
        Me.Label57.Text = "Total Arrears"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(847, 337)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(85, 18)
        Me.Label64.TabIndex = 9
        Me.Label64.Text = "Difference"
        '
        'txtTotArrears
        '
        Me.txtTotArrears.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotArrears.Location = New System.Drawing.Point(408, 332)
        Me.txtTotArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotArrears.Name = "txtTotArrears"
        Me.txtTotArrears.ReadOnly = True
        Me.txtTotArrears.Size = New System.Drawing.Size(129, 24)
        Me.txtTotArrears.TabIndex = 6
        Me.txtTotArrears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprArrears
        '
        Me.sprArrears.About = "3.0.2004.2005"
        Me.sprArrears.AccessibleDescription = "sprArrears, Sheet1, Row 0, Column 0, "
        Me.sprArrears.BackColor = System.Drawing.Color.Transparent
        Me.sprArrears.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprArrears.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprArrears.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprArrears.EditModeReplace = True
        Me.sprArrears.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprArrears.Location = New System.Drawing.Point(5, 22)
        Me.sprArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.sprArrears.Name = "sprArrears"
        Me.sprArrears.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprArrears.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprArrears_Sheet1})
        Me.sprArrears.Size = New System.Drawing.Size(1247, 305)
        Me.sprArrears.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprArrears.TextTipAppearance = TipAppearance2
        Me.sprArrears.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        Me.sprArrears.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprArrears.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprArrears_Sheet1
        '
        Me.sprArrears_Sheet1.Reset()
        Me.sprArrears_Sheet1.SheetName = "Sheet1"
        Me.sprArrears_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprArrears_Sheet1.ColumnCount = 11
        Me.sprArrears_Sheet1.ColumnHeader.RowCount = 2
        Me.sprArrears_Sheet1.RowCount = 5
        Me.sprArrears_Sheet1.Cells.Get(0, 0).Note = "Type first 4 digits of the previous year from which Arrears are received. i.e. if a" & _
    "rrears are received from P.Y. 1995-96 then type 1995 in this cell and hit enter " & _
    "Key"
        Me.sprArrears_Sheet1.Cells.Get(0, 3).Note = "Total Arrears received for the respective A.Y."
        Me.sprArrears_Sheet1.Cells.Get(0, 4).Note = resources.GetString("resource.Note")
        Me.sprArrears_Sheet1.Cells.Get(0, 5).Formula = "RC[-3]+RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Cells.Get(0, 5).Value = 0.0R
        Me.sprArrears_Sheet1.Cells.Get(0, 6).Note = "It is Applicable up to AY 2005-06"
        Me.sprArrears_Sheet1.Cells.Get(0, 10).Formula = "RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Cells.Get(0, 10).Value = 0.0R
        Me.sprArrears_Sheet1.Cells.Get(1, 5).Formula = "RC[-3]+RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Cells.Get(1, 5).Value = 0.0R
        Me.sprArrears_Sheet1.Cells.Get(1, 10).Formula = "RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Cells.Get(1, 10).Value = 0.0R
        Me.sprArrears_Sheet1.Cells.Get(2, 5).Formula = "RC[-3]+RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Cells.Get(2, 5).Value = 0.0R
        Me.sprArrears_Sheet1.Cells.Get(2, 10).Formula = "RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Cells.Get(2, 10).Value = 0.0R
        Me.sprArrears_Sheet1.Cells.Get(3, 5).Formula = "RC[-3]+RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Cells.Get(3, 5).Value = 0.0R
        Me.sprArrears_Sheet1.Cells.Get(3, 10).Formula = "RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Cells.Get(3, 10).Value = 0.0R
        Me.sprArrears_Sheet1.Cells.Get(4, 5).Formula = "RC[-3]+RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Cells.Get(4, 5).Value = 0.0R
        Me.sprArrears_Sheet1.Cells.Get(4, 10).Formula = "RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Cells.Get(4, 10).Value = 0.0R
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Previous Year"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessment Year"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Taxable Income"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Arrears"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount of Arrears Contributed/ Deductible u/s 80C"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Total Income  (c + d - e )"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Rebate"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Relief"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Tax on column f (after Rebate)"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Tax on column c (after Rebate)"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Difference in Tax  (i - j)"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "a"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "b"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "c"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "d"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "e"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "f"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "g"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "h"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "i"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "j"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "k"
        Me.sprArrears_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprArrears_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprArrears_Sheet1.ColumnHeader.Rows.Get(0).Height = 48.0!
        Me.sprArrears_Sheet1.Columns.Get(0).Label = "a"
        Me.sprArrears_Sheet1.Columns.Get(0).Tag = "Type first 4 digits of the previous year from which Arrears are received. i.e. if ar" & _
    "rears are received from P.Y. 1995-96 then type 1995 in this cell and hit enter"
        Me.sprArrears_Sheet1.Columns.Get(0).Width = 93.0!
        Me.sprArrears_Sheet1.Columns.Get(1).Label = "b"
        Me.sprArrears_Sheet1.Columns.Get(1).Width = 93.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(2).CellType = NumberCellType10
        Me.sprArrears_Sheet1.Columns.Get(2).Label = "c"
        Me.sprArrears_Sheet1.Columns.Get(2).Width = 93.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(3).CellType = NumberCellType11
        Me.sprArrears_Sheet1.Columns.Get(3).Label = "d"
        Me.sprArrears_Sheet1.Columns.Get(3).Width = 89.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(4).CellType = NumberCellType12
        Me.sprArrears_Sheet1.Columns.Get(4).Label = "e"
        Me.sprArrears_Sheet1.Columns.Get(4).Width = 116.0!
        Me.sprArrears_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        NumberCellType13.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(5).CellType = NumberCellType13
        Me.sprArrears_Sheet1.Columns.Get(5).Formula = "RC[-3]+RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Columns.Get(5).Label = "f"
        Me.sprArrears_Sheet1.Columns.Get(5).Width = 93.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(6).CellType = NumberCellType14
        Me.sprArrears_Sheet1.Columns.Get(6).Label = "g"
        Me.sprArrears_Sheet1.Columns.Get(6).Width = 75.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        NumberCellType15.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(7).CellType = NumberCellType15
        Me.sprArrears_Sheet1.Columns.Get(7).Label = "h"
        Me.sprArrears_Sheet1.Columns.Get(7).Locked = False
        Me.sprArrears_Sheet1.Columns.Get(7).Width = 85.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(8).CellType = NumberCellType16
        Me.sprArrears_Sheet1.Columns.Get(8).Label = "i"
        Me.sprArrears_Sheet1.Columns.Get(8).Width = 93.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        NumberCellType17.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(9).CellType = NumberCellType17
        Me.sprArrears_Sheet1.Columns.Get(9).Label = "j"
        Me.sprArrears_Sheet1.Columns.Get(9).Width = 93.0!
        Me.sprArrears_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.Transparent
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        NumberCellType18.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(10).CellType = NumberCellType18
        Me.sprArrears_Sheet1.Columns.Get(10).Formula = "RC[-2]-RC[-1]"
        Me.sprArrears_Sheet1.Columns.Get(10).Label = "k"
        Me.sprArrears_Sheet1.Columns.Get(10).Width = 93.0!
        Me.sprArrears_Sheet1.FrozenColumnCount = 2
        Me.sprArrears_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprArrears_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprArrears_Sheet1.RowHeader.Columns.Get(0).Width = 27.0!
        Me.sprArrears_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprArrears_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprArrears_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprArrears_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprArrears_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprArrears.SetViewportLeftColumn(0, 0, 2)
        Me.sprArrears.SetActiveViewport(0, 0, -1)
        '
        'grpPaidAdvanceTaxDetails
        '
        Me.grpPaidAdvanceTaxDetails.Controls.Add(Me.btnCloseReport)
        Me.grpPaidAdvanceTaxDetails.Controls.Add(Me.sprPaidDetails)
        Me.grpPaidAdvanceTaxDetails.Location = New System.Drawing.Point(1189, 316)
        Me.grpPaidAdvanceTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.grpPaidAdvanceTaxDetails.Name = "grpPaidAdvanceTaxDetails"
        Me.grpPaidAdvanceTaxDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grpPaidAdvanceTaxDetails.Size = New System.Drawing.Size(60, 93)
        Me.grpPaidAdvanceTaxDetails.TabIndex = 38
        Me.grpPaidAdvanceTaxDetails.TabStop = False
        Me.grpPaidAdvanceTaxDetails.Text = "Advance Tax Paid Details"
        Me.grpPaidAdvanceTaxDetails.Visible = False
        '
        'btnCloseReport
        '
        Me.btnCloseReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCloseReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseReport.Location = New System.Drawing.Point(479, 599)
        Me.btnCloseReport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCloseReport.Name = "btnCloseReport"
        Me.btnCloseReport.Size = New System.Drawing.Size(149, 32)
        Me.btnCloseReport.TabIndex = 40
        Me.btnCloseReport.Text = "&Close"
        Me.btnCloseReport.UseVisualStyleBackColor = True
        '
        'sprPaidDetails
        '
        Me.sprPaidDetails.About = "3.0.2004.2005"
        Me.sprPaidDetails.AccessibleDescription = "sprPaidDetails, Sheet1, Row 0, Column 0, "
        Me.sprPaidDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprPaidDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPaidDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPaidDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprPaidDetails.EditModeReplace = True
        Me.sprPaidDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPaidDetails.Location = New System.Drawing.Point(8, 23)
        Me.sprPaidDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPaidDetails.Name = "sprPaidDetails"
        Me.sprPaidDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPaidDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPaidDetails_Sheet1})
        Me.sprPaidDetails.Size = New System.Drawing.Size(1119, 568)
        Me.sprPaidDetails.TabIndex = 1
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPaidDetails.TextTipAppearance = TipAppearance4
        Me.sprPaidDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPaidDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprPaidDetails_Sheet1
        '
        Me.sprPaidDetails_Sheet1.Reset()
        Me.sprPaidDetails_Sheet1.SheetName = "Sheet1"
        Me.sprPaidDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPaidDetails_Sheet1.ColumnCount = 10
        Me.sprPaidDetails_Sheet1.RowCount = 1
        Me.sprPaidDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPaidDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPaidDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.sprPaidDetails_Sheet1.FrozenColumnCount = 1
        Me.sprPaidDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPaidDetails_Sheet1.PrintInfo.BestFitCols = True
        Me.sprPaidDetails_Sheet1.PrintInfo.BestFitRows = True
        Me.sprPaidDetails_Sheet1.PrintInfo.Footer = ""
        Me.sprPaidDetails_Sheet1.PrintInfo.Header = ""
        Me.sprPaidDetails_Sheet1.PrintInfo.JobName = ""
        Me.sprPaidDetails_Sheet1.PrintInfo.Printer = ""
        Me.sprPaidDetails_Sheet1.PrintInfo.UseSmartPrint = True
        Me.sprPaidDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPaidDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPaidDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPaidDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPaidDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPaidDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprPaidDetails.SetViewportLeftColumn(0, 0, 1)
        Me.sprPaidDetails.SetActiveViewport(0, 0, -1)
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.txtSpeculationBusiness)
        Me.GroupBox5.Controls.Add(Me.txtBusinessIncome)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox5.Location = New System.Drawing.Point(1153, 74)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(100, 41)
        Me.GroupBox5.TabIndex = 28
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Business Income"
        Me.GroupBox5.Visible = False
        '
        'txtSpeculationBusiness
        '
        Me.txtSpeculationBusiness.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSpeculationBusiness.Location = New System.Drawing.Point(217, 64)
        Me.txtSpeculationBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSpeculationBusiness.Name = "txtSpeculationBusiness"
        Me.txtSpeculationBusiness.Size = New System.Drawing.Size(133, 24)
        Me.txtSpeculationBusiness.TabIndex = 3
        Me.txtSpeculationBusiness.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBusinessIncome
        '
        Me.txtBusinessIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBusinessIncome.Location = New System.Drawing.Point(217, 30)
        Me.txtBusinessIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusinessIncome.Name = "txtBusinessIncome"
        Me.txtBusinessIncome.Size = New System.Drawing.Size(133, 24)
        Me.txtBusinessIncome.TabIndex = 2
        Me.txtBusinessIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 64)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(170, 18)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Speculation Business"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 30)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(164, 18)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Business/Profession"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.sprTaxDetails)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox7.Location = New System.Drawing.Point(1157, 186)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(96, 52)
        Me.GroupBox7.TabIndex = 26
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Details of Tax"
        Me.GroupBox7.Visible = False
        '
        'sprTaxDetails
        '
        Me.sprTaxDetails.About = "3.0.2004.2005"
        Me.sprTaxDetails.AccessibleDescription = "sprTaxDetails, Sheet1, Row 0, Column 0, "
        Me.sprTaxDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTaxDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTaxDetails.EditModeReplace = True
        Me.sprTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTaxDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprTaxDetails.Location = New System.Drawing.Point(8, 27)
        Me.sprTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTaxDetails.Name = "sprTaxDetails"
        Me.sprTaxDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTaxDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTaxDetails_Sheet1})
        Me.sprTaxDetails.Size = New System.Drawing.Size(554, 204)
        Me.sprTaxDetails.TabIndex = 2
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTaxDetails.TextTipAppearance = TipAppearance5
        Me.sprTaxDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'sprTaxDetails_Sheet1
        '
        Me.sprTaxDetails_Sheet1.Reset()
        Me.sprTaxDetails_Sheet1.SheetName = "Sheet1"
        Me.sprTaxDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTaxDetails_Sheet1.ColumnCount = 4
        Me.sprTaxDetails_Sheet1.RowCount = 8
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 1).Value = "Income"
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 2).Value = "Tax"
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 3).Value = "Rate"
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 0).Value = "Winning Receipts"
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 1).CellType = NumberCellType19
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 2).CellType = NumberCellType20
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 3).Value = 0.3R
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 0).Value = "STCG on Securities"
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 1).CellType = NumberCellType21
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 2).CellType = NumberCellType22
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 3).Value = 0.15R
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 0).Value = "Regular Income"
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 1).CellType = NumberCellType23
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 2).CellType = NumberCellType24
        Me.sprTaxDetails_Sheet1.Cells.Get(4, 0).Value = "NRI Income"
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(4, 1).CellType = NumberCellType25
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(4, 2).CellType = NumberCellType26
        Me.sprTaxDetails_Sheet1.Cells.Get(4, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(4, 3).Value = 0.2R
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 0).Value = "    On sale of"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 1).Value = "Taxable LTCG"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 2).Value = "Tax"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 3).Value = "Rate"
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 0).Value = "    Listed Securities"
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 1).CellType = NumberCellType27
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 2).CellType = NumberCellType28
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 3).Value = 0.1R
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 0).Value = "    Other Assets"
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 1).CellType = NumberCellType29
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 2).CellType = NumberCellType30
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 3).Value = 0.2R
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = " "
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = " "
        Me.sprTaxDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTaxDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.sprTaxDetails_Sheet1.ColumnHeader.Visible = False
        Me.sprTaxDetails_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.Columns.Get(0).Label = " "
        Me.sprTaxDetails_Sheet1.Columns.Get(0).Locked = True
        Me.sprTaxDetails_Sheet1.Columns.Get(0).Width = 175.0!
        Me.sprTaxDetails_Sheet1.Columns.Get(1).Label = " "
        Me.sprTaxDetails_Sheet1.Columns.Get(1).Width = 101.0!
        Me.sprTaxDetails_Sheet1.Columns.Get(2).Label = " "
        Me.sprTaxDetails_Sheet1.Columns.Get(2).Width = 89.0!
        Me.sprTaxDetails_Sheet1.Columns.Get(3).Label = " "
        Me.sprTaxDetails_Sheet1.Columns.Get(3).Width = 46.0!
        Me.sprTaxDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTaxDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTaxDetails_Sheet1.RowHeader.Visible = False
        Me.sprTaxDetails_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.Rows.Get(5).BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTaxDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnReport
        '
        Me.btnReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.Location = New System.Drawing.Point(1047, 12)
        Me.btnReport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(81, 31)
        Me.btnReport.TabIndex = 39
        Me.btnReport.Text = "&Report"
        Me.ToolTip1.SetToolTip(Me.btnReport, "Advance Tax Paid Report (Open / Close )")
        Me.btnReport.UseVisualStyleBackColor = True
        '
        'TStButom
        '
        Me.TStButom.AutoSize = False
        Me.TStButom.BackColor = System.Drawing.Color.Transparent
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.None
        Me.TStButom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TStButom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbPreview, Me.ToolStripSeparator2, Me.TsbClose})
        Me.TStButom.Location = New System.Drawing.Point(1136, 6)
        Me.TStButom.Name = "TStButom"
        Me.TStButom.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TStButom.Size = New System.Drawing.Size(131, 43)
        Me.TStButom.TabIndex = 25
        Me.TStButom.Text = "ToolStrip1"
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
        Me.TsbPreview.ToolTipText = "Advance Tax Statement (Alt+V)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 43)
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
        Me.TsbClose.ToolTipText = "Close (Alt+C)"
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(33, 12)
        Me.lblName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(408, 42)
        Me.lblName.TabIndex = 24
        Me.lblName.Text = "Tax"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtClubingIncome)
        Me.GroupBox6.Controls.Add(Me.txtRaceHorse)
        Me.GroupBox6.Controls.Add(Me.txtCasualIncome)
        Me.GroupBox6.Controls.Add(Me.txtOtherSource)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox6.Location = New System.Drawing.Point(1157, 249)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(96, 33)
        Me.GroupBox6.TabIndex = 19
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Income from Other Source"
        Me.GroupBox6.Visible = False
        '
        'txtClubingIncome
        '
        Me.txtClubingIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClubingIncome.Location = New System.Drawing.Point(207, 121)
        Me.txtClubingIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClubingIncome.Name = "txtClubingIncome"
        Me.txtClubingIncome.Size = New System.Drawing.Size(171, 24)
        Me.txtClubingIncome.TabIndex = 7
        Me.txtClubingIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRaceHorse
        '
        Me.txtRaceHorse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRaceHorse.Location = New System.Drawing.Point(207, 91)
        Me.txtRaceHorse.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRaceHorse.Name = "txtRaceHorse"
        Me.txtRaceHorse.Size = New System.Drawing.Size(171, 24)
        Me.txtRaceHorse.TabIndex = 6
        Me.txtRaceHorse.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCasualIncome
        '
        Me.txtCasualIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCasualIncome.Location = New System.Drawing.Point(207, 60)
        Me.txtCasualIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCasualIncome.Name = "txtCasualIncome"
        Me.txtCasualIncome.Size = New System.Drawing.Size(171, 24)
        Me.txtCasualIncome.TabIndex = 5
        Me.txtCasualIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOtherSource
        '
        Me.txtOtherSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherSource.Location = New System.Drawing.Point(207, 31)
        Me.txtOtherSource.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherSource.Name = "txtOtherSource"
        Me.txtOtherSource.Size = New System.Drawing.Size(171, 24)
        Me.txtOtherSource.TabIndex = 4
        Me.txtOtherSource.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 119)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(124, 18)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Clubing Income"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 91)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(168, 18)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Owning Race Horces"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 60)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 18)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Casual Income"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 34)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(118, 18)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Other Sources"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtRelief)
        Me.GroupBox2.Controls.Add(Me.btnArrears)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.txtTaxAfterTDS)
        Me.GroupBox2.Controls.Add(Me.btnTax)
        Me.GroupBox2.Controls.Add(Me.txtTaxSC)
        Me.GroupBox2.Controls.Add(Me.txtCess)
        Me.GroupBox2.Controls.Add(Me.txtSC)
        Me.GroupBox2.Controls.Add(Me.txtTaxAfterRebate)
        Me.GroupBox2.Controls.Add(Me.txtRebate)
        Me.GroupBox2.Controls.Add(Me.txtTax)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(549, 59)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(583, 299)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tax Details"
        '
        'txtRelief
        '
        Me.txtRelief.BackColor = System.Drawing.SystemColors.Window
        Me.txtRelief.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRelief.Location = New System.Drawing.Point(296, 209)
        Me.txtRelief.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRelief.MaxLength = 14
        Me.txtRelief.Name = "txtRelief"
        Me.txtRelief.Size = New System.Drawing.Size(191, 24)
        Me.txtRelief.TabIndex = 25
        Me.txtRelief.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnArrears
        '
        Me.btnArrears.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArrears.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnArrears.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArrears.Location = New System.Drawing.Point(148, 207)
        Me.btnArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.btnArrears.Name = "btnArrears"
        Me.btnArrears.Size = New System.Drawing.Size(47, 28)
        Me.btnArrears.TabIndex = 21
        Me.btnArrears.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnArrears, "Enter Arrears Detail")
        Me.btnArrears.UseVisualStyleBackColor = True
        Me.btnArrears.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(23, 212)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(102, 18)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "Relief u/s 89"
        '
        'txtTaxAfterTDS
        '
        Me.txtTaxAfterTDS.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaxAfterTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAfterTDS.Location = New System.Drawing.Point(296, 238)
        Me.txtTaxAfterTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAfterTDS.Name = "txtTaxAfterTDS"
        Me.txtTaxAfterTDS.Size = New System.Drawing.Size(191, 24)
        Me.txtTaxAfterTDS.TabIndex = 18
        Me.txtTaxAfterTDS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnTax
        '
        Me.btnTax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTax.Location = New System.Drawing.Point(489, 20)
        Me.btnTax.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTax.Name = "btnTax"
        Me.btnTax.Size = New System.Drawing.Size(41, 28)
        Me.btnTax.TabIndex = 17
        Me.btnTax.Text = ">>"
        Me.btnTax.UseVisualStyleBackColor = True
        '
        'txtTaxSC
        '
        Me.txtTaxSC.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaxSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxSC.Location = New System.Drawing.Point(296, 181)
        Me.txtTaxSC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxSC.MaxLength = 14
        Me.txtTaxSC.Name = "txtTaxSC"
        Me.txtTaxSC.Size = New System.Drawing.Size(191, 24)
        Me.txtTaxSC.TabIndex = 13
        Me.txtTaxSC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCess
        '
        Me.txtCess.BackColor = System.Drawing.SystemColors.Window
        Me.txtCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCess.Location = New System.Drawing.Point(296, 149)
        Me.txtCess.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCess.Name = "txtCess"
        Me.txtCess.Size = New System.Drawing.Size(191, 24)
        Me.txtCess.TabIndex = 12
        Me.txtCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSC
        '
        Me.txtSC.BackColor = System.Drawing.SystemColors.Window
        Me.txtSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSC.Location = New System.Drawing.Point(296, 117)
        Me.txtSC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSC.Name = "txtSC"
        Me.txtSC.Size = New System.Drawing.Size(191, 24)
        Me.txtSC.TabIndex = 11
        Me.txtSC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxAfterRebate
        '
        Me.txtTaxAfterRebate.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaxAfterRebate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAfterRebate.Location = New System.Drawing.Point(296, 85)
        Me.txtTaxAfterRebate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAfterRebate.Name = "txtTaxAfterRebate"
        Me.txtTaxAfterRebate.Size = New System.Drawing.Size(191, 24)
        Me.txtTaxAfterRebate.TabIndex = 10
        Me.txtTaxAfterRebate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRebate
        '
        Me.txtRebate.BackColor = System.Drawing.SystemColors.Window
        Me.txtRebate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRebate.Location = New System.Drawing.Point(296, 53)
        Me.txtRebate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRebate.MaxLength = 14
        Me.txtRebate.Name = "txtRebate"
        Me.txtRebate.Size = New System.Drawing.Size(191, 24)
        Me.txtRebate.TabIndex = 9
        Me.txtRebate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTax
        '
        Me.txtTax.BackColor = System.Drawing.SystemColors.Window
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTax.Location = New System.Drawing.Point(296, 21)
        Me.txtTax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(191, 24)
        Me.txtTax.TabIndex = 8
        Me.txtTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(23, 242)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(219, 18)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Tax After TDS / TCS / Relief"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(23, 183)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 18)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Total Tax"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(23, 151)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 18)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Edu. Cess."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(23, 121)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 18)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Surcharge"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(23, 90)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(132, 18)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Tax after Rebate"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(23, 59)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 18)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Rebate 87A"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(23, 28)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 18)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Tax"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.btn15Mar)
        Me.GroupBox3.Controls.Add(Me.btn15Dec)
        Me.GroupBox3.Controls.Add(Me.btn15Sep)
        Me.GroupBox3.Controls.Add(Me.btn15Jun)
        Me.GroupBox3.Controls.Add(Me.txtAdvTax15Mar)
        Me.GroupBox3.Controls.Add(Me.txtAdvTax15Dec)
        Me.GroupBox3.Controls.Add(Me.txtAdvTax15Sep)
        Me.GroupBox3.Controls.Add(Me.txtAdvTax15Jun)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(549, 373)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(583, 170)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Advance Tax Liability"
        '
        'btn15Mar
        '
        Me.btn15Mar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn15Mar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn15Mar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn15Mar.Location = New System.Drawing.Point(496, 111)
        Me.btn15Mar.Margin = New System.Windows.Forms.Padding(4)
        Me.btn15Mar.Name = "btn15Mar"
        Me.btn15Mar.Size = New System.Drawing.Size(40, 26)
        Me.btn15Mar.TabIndex = 21
        Me.btn15Mar.Text = "..."
        Me.btn15Mar.UseVisualStyleBackColor = True
        '
        'btn15Dec
        '
        Me.btn15Dec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn15Dec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn15Dec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn15Dec.Location = New System.Drawing.Point(496, 81)
        Me.btn15Dec.Margin = New System.Windows.Forms.Padding(4)
        Me.btn15Dec.Name = "btn15Dec"
        Me.btn15Dec.Size = New System.Drawing.Size(40, 26)
        Me.btn15Dec.TabIndex = 20
        Me.btn15Dec.Text = "..."
        Me.btn15Dec.UseVisualStyleBackColor = True
        '
        'btn15Sep
        '
        Me.btn15Sep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn15Sep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn15Sep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn15Sep.Location = New System.Drawing.Point(496, 52)
        Me.btn15Sep.Margin = New System.Windows.Forms.Padding(4)
        Me.btn15Sep.Name = "btn15Sep"
        Me.btn15Sep.Size = New System.Drawing.Size(40, 26)
        Me.btn15Sep.TabIndex = 19
        Me.btn15Sep.Text = "..."
        Me.btn15Sep.UseVisualStyleBackColor = True
        '
        'btn15Jun
        '
        Me.btn15Jun.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn15Jun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn15Jun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn15Jun.Location = New System.Drawing.Point(496, 22)
        Me.btn15Jun.Margin = New System.Windows.Forms.Padding(4)
        Me.btn15Jun.Name = "btn15Jun"
        Me.btn15Jun.Size = New System.Drawing.Size(40, 26)
        Me.btn15Jun.TabIndex = 18
        Me.btn15Jun.Text = "..."
        Me.btn15Jun.UseVisualStyleBackColor = True
        '
        'txtAdvTax15Mar
        '
        Me.txtAdvTax15Mar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdvTax15Mar.Location = New System.Drawing.Point(296, 111)
        Me.txtAdvTax15Mar.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdvTax15Mar.MaxLength = 14
        Me.txtAdvTax15Mar.Name = "txtAdvTax15Mar"
        Me.txtAdvTax15Mar.Size = New System.Drawing.Size(191, 24)
        Me.txtAdvTax15Mar.TabIndex = 7
        Me.txtAdvTax15Mar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdvTax15Dec
        '
        Me.txtAdvTax15Dec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdvTax15Dec.Location = New System.Drawing.Point(296, 81)
        Me.txtAdvTax15Dec.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdvTax15Dec.MaxLength = 14
        Me.txtAdvTax15Dec.Name = "txtAdvTax15Dec"
        Me.txtAdvTax15Dec.Size = New System.Drawing.Size(191, 24)
        Me.txtAdvTax15Dec.TabIndex = 6
        Me.txtAdvTax15Dec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdvTax15Sep
        '
        Me.txtAdvTax15Sep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdvTax15Sep.Location = New System.Drawing.Point(296, 52)
        Me.txtAdvTax15Sep.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdvTax15Sep.MaxLength = 14
        Me.txtAdvTax15Sep.Name = "txtAdvTax15Sep"
        Me.txtAdvTax15Sep.Size = New System.Drawing.Size(191, 24)
        Me.txtAdvTax15Sep.TabIndex = 5
        Me.txtAdvTax15Sep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdvTax15Jun
        '
        Me.txtAdvTax15Jun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdvTax15Jun.Location = New System.Drawing.Point(296, 22)
        Me.txtAdvTax15Jun.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdvTax15Jun.MaxLength = 14
        Me.txtAdvTax15Jun.Name = "txtAdvTax15Jun"
        Me.txtAdvTax15Jun.Size = New System.Drawing.Size(191, 24)
        Me.txtAdvTax15Jun.TabIndex = 4
        Me.txtAdvTax15Jun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(20, 111)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(214, 18)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Payable/Paid upto 15th Mar"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(20, 82)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(215, 18)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Payable/Paid upto 15th Dec"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(20, 54)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(214, 18)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Payable/Paid upto 15th Sep"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 26)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(212, 18)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Payable/Paid upto 15th Jun"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtStdDed)
        Me.GroupBox1.Controls.Add(Me.lnkMsg)
        Me.GroupBox1.Controls.Add(Me.rdoNewRegime)
        Me.GroupBox1.Controls.Add(Me.rdoOldRegime)
        Me.GroupBox1.Controls.Add(Me.chkTax25Per)
        Me.GroupBox1.Controls.Add(Me.btnCalc)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtTDS)
        Me.GroupBox1.Controls.Add(Me.txtTaxableIncome)
        Me.GroupBox1.Controls.Add(Me.btnOS)
        Me.GroupBox1.Controls.Add(Me.btnCG)
        Me.GroupBox1.Controls.Add(Me.btnBP)
        Me.GroupBox1.Controls.Add(Me.txtAgri)
        Me.GroupBox1.Controls.Add(Me.txtDedcution)
        Me.GroupBox1.Controls.Add(Me.txtGrossTotalIncome)
        Me.GroupBox1.Controls.Add(Me.txtOthIncome)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtCGIncome)
        Me.GroupBox1.Controls.Add(Me.txtBussIncome)
        Me.GroupBox1.Controls.Add(Me.txtHPIncome)
        Me.GroupBox1.Controls.Add(Me.txtSalIncome)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(33, 61)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(508, 486)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Income Details"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 61)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 18)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Less Standard Deduction"
        '
        'txtStdDed
        '
        Me.txtStdDed.BackColor = System.Drawing.SystemColors.Window
        Me.txtStdDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStdDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStdDed.Location = New System.Drawing.Point(231, 59)
        Me.txtStdDed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStdDed.MaxLength = 14
        Me.txtStdDed.Name = "txtStdDed"
        Me.txtStdDed.Size = New System.Drawing.Size(145, 24)
        Me.txtStdDed.TabIndex = 27
        Me.txtStdDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnkMsg
        '
        Me.lnkMsg.AutoSize = True
        Me.lnkMsg.LinkColor = System.Drawing.Color.Red
        Me.lnkMsg.Location = New System.Drawing.Point(19, 455)
        Me.lnkMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkMsg.Name = "lnkMsg"
        Me.lnkMsg.Size = New System.Drawing.Size(372, 18)
        Me.lnkMsg.TabIndex = 25
        Me.lnkMsg.TabStop = True
        Me.lnkMsg.Text = "View Deductions will forgo under new tax regime"
        Me.lnkMsg.Visible = False
        '
        'rdoNewRegime
        '
        Me.rdoNewRegime.AutoSize = True
        Me.rdoNewRegime.Location = New System.Drawing.Point(263, 429)
        Me.rdoNewRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoNewRegime.Name = "rdoNewRegime"
        Me.rdoNewRegime.Size = New System.Drawing.Size(156, 22)
        Me.rdoNewRegime.TabIndex = 24
        Me.rdoNewRegime.TabStop = True
        Me.rdoNewRegime.Text = "New Tax Regime"
        Me.rdoNewRegime.UseVisualStyleBackColor = True
        Me.rdoNewRegime.Visible = False
        '
        'rdoOldRegime
        '
        Me.rdoOldRegime.AutoSize = True
        Me.rdoOldRegime.Location = New System.Drawing.Point(17, 429)
        Me.rdoOldRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoOldRegime.Name = "rdoOldRegime"
        Me.rdoOldRegime.Size = New System.Drawing.Size(149, 22)
        Me.rdoOldRegime.TabIndex = 23
        Me.rdoOldRegime.TabStop = True
        Me.rdoOldRegime.Text = "Old Tax Regime"
        Me.rdoOldRegime.UseVisualStyleBackColor = True
        Me.rdoOldRegime.Visible = False
        '
        'chkTax25Per
        '
        Me.chkTax25Per.AutoSize = True
        Me.chkTax25Per.Location = New System.Drawing.Point(17, 390)
        Me.chkTax25Per.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTax25Per.Name = "chkTax25Per"
        Me.chkTax25Per.Size = New System.Drawing.Size(115, 22)
        Me.chkTax25Per.TabIndex = 22
        Me.chkTax25Per.Text = "Tax @ 25%"
        Me.ToolTip1.SetToolTip(Me.chkTax25Per, "If Total Turnover of the company in the previous year 2015-16 is below Rs.50 cror" & _
        "e . Or Company opted for Section 115BA.")
        Me.chkTax25Per.UseVisualStyleBackColor = True
        Me.chkTax25Per.Visible = False
        '
        'btnCalc
        '
        Me.btnCalc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalc.Location = New System.Drawing.Point(212, 386)
        Me.btnCalc.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(168, 32)
        Me.btnCalc.TabIndex = 20
        Me.btnCalc.Text = "Calculate &Tax"
        Me.ToolTip1.SetToolTip(Me.btnCalc, "Click here to Calculate Tax")
        Me.btnCalc.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 279)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(126, 18)
        Me.Label28.TabIndex = 19
        Me.Label28.Text = "Taxable Income"
        '
        'txtTDS
        '
        Me.txtTDS.BackColor = System.Drawing.SystemColors.Window
        Me.txtTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDS.Location = New System.Drawing.Point(231, 345)
        Me.txtTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDS.Name = "txtTDS"
        Me.txtTDS.Size = New System.Drawing.Size(145, 24)
        Me.txtTDS.TabIndex = 14
        Me.txtTDS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxableIncome
        '
        Me.txtTaxableIncome.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaxableIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxableIncome.Location = New System.Drawing.Point(231, 279)
        Me.txtTaxableIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxableIncome.MaxLength = 14
        Me.txtTaxableIncome.Name = "txtTaxableIncome"
        Me.txtTaxableIncome.Size = New System.Drawing.Size(145, 24)
        Me.txtTaxableIncome.TabIndex = 18
        Me.txtTaxableIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnOS
        '
        Me.btnOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOS.Location = New System.Drawing.Point(378, 184)
        Me.btnOS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOS.Name = "btnOS"
        Me.btnOS.Size = New System.Drawing.Size(41, 28)
        Me.btnOS.TabIndex = 17
        Me.btnOS.Text = ">>"
        Me.btnOS.UseVisualStyleBackColor = True
        '
        'btnCG
        '
        Me.btnCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG.Location = New System.Drawing.Point(378, 152)
        Me.btnCG.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCG.Name = "btnCG"
        Me.btnCG.Size = New System.Drawing.Size(41, 28)
        Me.btnCG.TabIndex = 17
        Me.btnCG.Text = ">>"
        Me.btnCG.UseVisualStyleBackColor = True
        '
        'btnBP
        '
        Me.btnBP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBP.Location = New System.Drawing.Point(378, 120)
        Me.btnBP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBP.Name = "btnBP"
        Me.btnBP.Size = New System.Drawing.Size(41, 28)
        Me.btnBP.TabIndex = 16
        Me.btnBP.Text = ">>"
        Me.btnBP.UseVisualStyleBackColor = True
        '
        'txtAgri
        '
        Me.txtAgri.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgri.Location = New System.Drawing.Point(231, 311)
        Me.txtAgri.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgri.MaxLength = 14
        Me.txtAgri.Name = "txtAgri"
        Me.txtAgri.Size = New System.Drawing.Size(145, 24)
        Me.txtAgri.TabIndex = 15
        Me.txtAgri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDedcution
        '
        Me.txtDedcution.BackColor = System.Drawing.SystemColors.Window
        Me.txtDedcution.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDedcution.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDedcution.Location = New System.Drawing.Point(231, 247)
        Me.txtDedcution.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDedcution.MaxLength = 14
        Me.txtDedcution.Name = "txtDedcution"
        Me.txtDedcution.Size = New System.Drawing.Size(145, 24)
        Me.txtDedcution.TabIndex = 14
        Me.txtDedcution.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGrossTotalIncome
        '
        Me.txtGrossTotalIncome.BackColor = System.Drawing.Color.Moccasin
        Me.txtGrossTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossTotalIncome.Location = New System.Drawing.Point(231, 217)
        Me.txtGrossTotalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGrossTotalIncome.MaxLength = 14
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtGrossTotalIncome.ReadOnly = True
        Me.txtGrossTotalIncome.Size = New System.Drawing.Size(145, 24)
        Me.txtGrossTotalIncome.TabIndex = 13
        Me.txtGrossTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthIncome
        '
        Me.txtOthIncome.BackColor = System.Drawing.SystemColors.Window
        Me.txtOthIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOthIncome.Location = New System.Drawing.Point(231, 184)
        Me.txtOthIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOthIncome.Name = "txtOthIncome"
        Me.txtOthIncome.ReadOnly = True
        Me.txtOthIncome.Size = New System.Drawing.Size(145, 24)
        Me.txtOthIncome.TabIndex = 12
        Me.txtOthIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 351)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 18)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "TDS / TCS"
        '
        'txtCGIncome
        '
        Me.txtCGIncome.BackColor = System.Drawing.SystemColors.Window
        Me.txtCGIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCGIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCGIncome.Location = New System.Drawing.Point(231, 152)
        Me.txtCGIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCGIncome.Name = "txtCGIncome"
        Me.txtCGIncome.ReadOnly = True
        Me.txtCGIncome.Size = New System.Drawing.Size(145, 24)
        Me.txtCGIncome.TabIndex = 11
        Me.txtCGIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBussIncome
        '
        Me.txtBussIncome.BackColor = System.Drawing.SystemColors.Window
        Me.txtBussIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBussIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBussIncome.Location = New System.Drawing.Point(231, 120)
        Me.txtBussIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBussIncome.Name = "txtBussIncome"
        Me.txtBussIncome.ReadOnly = True
        Me.txtBussIncome.Size = New System.Drawing.Size(145, 24)
        Me.txtBussIncome.TabIndex = 10
        Me.txtBussIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPIncome
        '
        Me.txtHPIncome.BackColor = System.Drawing.SystemColors.Window
        Me.txtHPIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPIncome.Location = New System.Drawing.Point(231, 88)
        Me.txtHPIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPIncome.MaxLength = 14
        Me.txtHPIncome.Name = "txtHPIncome"
        Me.txtHPIncome.Size = New System.Drawing.Size(145, 24)
        Me.txtHPIncome.TabIndex = 9
        Me.txtHPIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalIncome
        '
        Me.txtSalIncome.BackColor = System.Drawing.SystemColors.Window
        Me.txtSalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalIncome.Location = New System.Drawing.Point(231, 28)
        Me.txtSalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalIncome.MaxLength = 14
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.txtSalIncome.Size = New System.Drawing.Size(145, 24)
        Me.txtSalIncome.TabIndex = 8
        Me.txtSalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSalIncome, "Salary (Including Arrears, if any)")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 311)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(148, 18)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Agriculture Income"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 247)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(172, 18)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Deductions Chap VI-A"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 217)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(158, 18)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Gross Total Income"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 184)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 18)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Other Sources"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 152)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 18)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Capital Gain"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 120)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 18)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Business/Profession"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 88)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 18)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "House Property"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 28)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 18)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Salary"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmAdvanceTax
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1292, 747)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmAdvanceTax"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.sprAdvanceTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprAdvanceTax_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grbCapitalGainBreakup.ResumeLayout(False)
        CType(Me.sprCapitalGainBreakUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGainBreakUp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbArrears.ResumeLayout(False)
        Me.grbArrears.PerformLayout()
        CType(Me.sprArrears, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprArrears_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPaidAdvanceTaxDetails.ResumeLayout(False)
        CType(Me.sprPaidDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPaidDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.sprTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTaxDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
