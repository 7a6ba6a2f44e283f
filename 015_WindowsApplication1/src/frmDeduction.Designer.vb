Partial Class frmDeduction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType7 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType8 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType9 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeduction))
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType3 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType4 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType5 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType6 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType7 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType8 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.picPreviousData = New System.Windows.Forms.PictureBox()
        Me.btnSetoff = New System.Windows.Forms.Button()
        Me.btnDeduction = New System.Windows.Forms.Button()
        Me.btnBfLosses = New System.Windows.Forms.Button()
        Me.btnNewTaxRegime = New System.Windows.Forms.Button()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.picNext = New System.Windows.Forms.PictureBox()
        Me.grbCrtl = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnSalary = New System.Windows.Forms.Button()
        Me.btnHP = New System.Windows.Forms.Button()
        Me.btnBusiness = New System.Windows.Forms.Button()
        Me.btnCG = New System.Windows.Forms.Button()
        Me.btnTaxDetails = New System.Windows.Forms.Button()
        Me.btnF11 = New System.Windows.Forms.Button()
        Me.btnOS = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TsbTDS = New System.Windows.Forms.ToolStripButton()
        Me.TsbComputation = New System.Windows.Forms.ToolStripButton()
        Me.TsbReturn = New System.Windows.Forms.ToolStripButton()
        Me.TsbBack = New System.Windows.Forms.ToolStripButton()
        Me.TsbNext = New System.Windows.Forms.ToolStripButton()
        Me.TsbHome = New System.Windows.Forms.ToolStripButton()
        Me.pnlSetoff = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.sprBfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprBfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprPrevLossSetOff = New FarPoint.Win.Spread.FpSpread()
        Me.sprPrevLossSetOff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnCopyLoss = New System.Windows.Forms.Button()
        Me.chkAutoBFSetOff = New System.Windows.Forms.CheckBox()
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherLossCF = New System.Windows.Forms.TextBox()
        Me.txtBussLossCF = New System.Windows.Forms.TextBox()
        Me.txtHPLossCF = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtOtherLoss = New System.Windows.Forms.TextBox()
        Me.txtBussLoss = New System.Windows.Forms.TextBox()
        Me.txtHPLoss = New System.Windows.Forms.TextBox()
        Me.sprCurrLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.chkAutoCurrSetoff = New System.Windows.Forms.CheckBox()
        Me.pnlDeduction = New System.Windows.Forms.Panel()
        Me.btnshow80Udetails = New System.Windows.Forms.Button()
        Me.pnl80UDetails = New System.Windows.Forms.Panel()
        Me.btnclose80UDetails = New System.Windows.Forms.Button()
        Me.btnSave80UDetails = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.spr80UDetails = New FarPoint.Win.Spread.FpSpread()
        Me.spr80UDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnshow80LAdetails = New System.Windows.Forms.Button()
        Me.btnshow80IACdetails = New System.Windows.Forms.Button()
        Me.pnlsch80LA = New System.Windows.Forms.Panel()
        Me.Label521 = New System.Windows.Forms.Label()
        Me.txtsch80LATotal = New System.Windows.Forms.TextBox()
        Me.sprsch80LA = New FarPoint.Win.Spread.FpSpread()
        Me.sprsch80LA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnclose80LA = New System.Windows.Forms.Button()
        Me.Btnsave80LADetails = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.pnlsch80IAC = New System.Windows.Forms.Panel()
        Me.sprSch80IAC = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IAC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnclose80IAC = New System.Windows.Forms.Button()
        Me.btnsave80IAC = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnShow80DDDetails = New System.Windows.Forms.Button()
        Me.pnl80DDDetails = New System.Windows.Forms.Panel()
        Me.btnclose80DDDetails = New System.Windows.Forms.Button()
        Me.btnSave80DDDetails = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.spr80DDDetails = New FarPoint.Win.Spread.FpSpread()
        Me.spr80DDDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnDed10AA = New System.Windows.Forms.Button()
        Me.lblNewTaxRegime = New System.Windows.Forms.Label()
        Me.txtNewTaxRegime = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDed10A = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDeductibleAmtTotal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlBfLosses = New System.Windows.Forms.Panel()
        Me.txtAll115BAA = New System.Windows.Forms.TextBox()
        Me.txtDep115BAA = New System.Windows.Forms.TextBox()
        Me.pnlNewRegime = New System.Windows.Forms.Panel()
        Me.txtGrossTotalIncome1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.sprCurrLossesNewRegime = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrLossesNewRegime_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtOtherLossCF1 = New System.Windows.Forms.TextBox()
        Me.txtOtherLoss1 = New System.Windows.Forms.TextBox()
        Me.txtBussLoss1 = New System.Windows.Forms.TextBox()
        Me.txtHPLoss1 = New System.Windows.Forms.TextBox()
        Me.txtBussLossCF1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtHPLossCF1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCurAllowSetoff = New System.Windows.Forms.TextBox()
        Me.txtCurDepSetoff = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAllBalance = New System.Windows.Forms.TextBox()
        Me.txtAllSetoff = New System.Windows.Forms.TextBox()
        Me.txtAllBf = New System.Windows.Forms.TextBox()
        Me.txtDepBalance = New System.Windows.Forms.TextBox()
        Me.txtDepSetOff = New System.Windows.Forms.TextBox()
        Me.txtDepBF = New System.Windows.Forms.TextBox()
        Me.btnFillFromDep = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.sprDepreciation = New FarPoint.Win.Spread.FpSpread()
        Me.sprDepreciation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalBuss = New System.Windows.Forms.TextBox()
        Me.txtDep = New System.Windows.Forms.TextBox()
        Me.txtCapital = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnlTop.SuspendLayout()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbCrtl.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlSetoff.SuspendLayout()
        CType(Me.sprBfLosses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprBfLosses_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPrevLossSetOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPrevLossSetOff_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCurrLosses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCurrLosses_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDeduction.SuspendLayout()
        Me.pnl80UDetails.SuspendLayout()
        CType(Me.spr80UDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80UDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlsch80LA.SuspendLayout()
        CType(Me.sprsch80LA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprsch80LA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlsch80IAC.SuspendLayout()
        CType(Me.sprSch80IAC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSch80IAC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl80DDDetails.SuspendLayout()
        CType(Me.spr80DDDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80DDDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBfLosses.SuspendLayout()
        Me.pnlNewRegime.SuspendLayout()
        CType(Me.sprCurrLossesNewRegime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCurrLossesNewRegime_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDepreciation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDepreciation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTop.Controls.Add(Me.LinkLabel2)
        Me.pnlTop.Controls.Add(Me.LinkLabel1)
        Me.pnlTop.Controls.Add(Me.Label17)
        Me.pnlTop.Controls.Add(Me.picPreviousData)
        Me.pnlTop.Controls.Add(Me.btnSetoff)
        Me.pnlTop.Controls.Add(Me.btnDeduction)
        Me.pnlTop.Controls.Add(Me.btnBfLosses)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1810, 36)
        Me.pnlTop.TabIndex = 0
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(134, 15)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(64, 13)
        Me.LinkLabel2.TabIndex = 304
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Deduction"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Click here for Info about Deduction section")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(16, 14)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(100, 13)
        Me.LinkLabel1.TabIndex = 303
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Set Off & C/F loss"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Click here for Info about set off and C/F losses")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(1124, 10)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(161, 17)
        Me.Label17.TabIndex = 294
        Me.Label17.Text = "Previous Year's Data"
        '
        'picPreviousData
        '
        Me.picPreviousData.BackgroundImage = My.Resources.Resources.PreviousYear
        Me.picPreviousData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPreviousData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreviousData.Location = New System.Drawing.Point(1088, 6)
        Me.picPreviousData.Margin = New System.Windows.Forms.Padding(4)
        Me.picPreviousData.Name = "picPreviousData"
        Me.picPreviousData.Size = New System.Drawing.Size(34, 24)
        Me.picPreviousData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreviousData.TabIndex = 293
        Me.picPreviousData.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPreviousData, "View Previous Year Data of Deductions [Alt+Y]")
        '
        'btnSetoff
        '
        Me.btnSetoff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoff.Location = New System.Drawing.Point(533, 2)
        Me.btnSetoff.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoff.Name = "btnSetoff"
        Me.btnSetoff.Size = New System.Drawing.Size(289, 31)
        Me.btnSetoff.TabIndex = 2
        Me.btnSetoff.Text = "Set off of &B/F && C/F Losses"
        Me.btnSetoff.UseVisualStyleBackColor = True
        '
        'btnDeduction
        '
        Me.btnDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeduction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeduction.Location = New System.Drawing.Point(824, 2)
        Me.btnDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeduction.Name = "btnDeduction"
        Me.btnDeduction.Size = New System.Drawing.Size(226, 31)
        Me.btnDeduction.TabIndex = 1
        Me.btnDeduction.Text = "&Deductions"
        Me.btnDeduction.UseVisualStyleBackColor = True
        '
        'btnBfLosses
        '
        Me.btnBfLosses.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBfLosses.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBfLosses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBfLosses.Location = New System.Drawing.Point(243, 2)
        Me.btnBfLosses.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBfLosses.Name = "btnBfLosses"
        Me.btnBfLosses.Size = New System.Drawing.Size(289, 31)
        Me.btnBfLosses.TabIndex = 0
        Me.btnBfLosses.Text = "Set off of &Current Year Losses"
        Me.btnBfLosses.UseVisualStyleBackColor = True
        '
        'btnNewTaxRegime
        '
        Me.btnNewTaxRegime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNewTaxRegime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewTaxRegime.Location = New System.Drawing.Point(1281, 7)
        Me.btnNewTaxRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNewTaxRegime.Name = "btnNewTaxRegime"
        Me.btnNewTaxRegime.Size = New System.Drawing.Size(189, 70)
        Me.btnNewTaxRegime.TabIndex = 6
        Me.btnNewTaxRegime.Text = "Set off of Current Year Losses as per New Tax Regime"
        Me.ToolTip1.SetToolTip(Me.btnNewTaxRegime, "Click here to view, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Set off of Current Year Losses as per New" & _
        " Tax Regime")
        Me.btnNewTaxRegime.UseVisualStyleBackColor = True
        Me.btnNewTaxRegime.Visible = False
        '
        'pnlBottom
        '
        Me.pnlBottom.AutoScroll = True
        Me.pnlBottom.Controls.Add(Me.picNext)
        Me.pnlBottom.Controls.Add(Me.grbCrtl)
        Me.pnlBottom.Controls.Add(Me.ToolStrip1)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 1003)
        Me.pnlBottom.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1810, 52)
        Me.pnlBottom.TabIndex = 1
        '
        'picNext
        '
        Me.picNext.BackgroundImage = My.Resources.Resources._Next
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNext.Location = New System.Drawing.Point(4, 4)
        Me.picNext.Margin = New System.Windows.Forms.Padding(4)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(44, 37)
        Me.picNext.TabIndex = 66
        Me.picNext.TabStop = False
        '
        'grbCrtl
        '
        Me.grbCrtl.BackColor = System.Drawing.Color.Transparent
        Me.grbCrtl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbCrtl.Controls.Add(Me.Label35)
        Me.grbCrtl.Controls.Add(Me.Label34)
        Me.grbCrtl.Controls.Add(Me.Label33)
        Me.grbCrtl.Controls.Add(Me.Label32)
        Me.grbCrtl.Controls.Add(Me.Label31)
        Me.grbCrtl.Controls.Add(Me.Label30)
        Me.grbCrtl.Controls.Add(Me.Label28)
        Me.grbCrtl.Controls.Add(Me.btnSalary)
        Me.grbCrtl.Controls.Add(Me.btnHP)
        Me.grbCrtl.Controls.Add(Me.btnBusiness)
        Me.grbCrtl.Controls.Add(Me.btnCG)
        Me.grbCrtl.Controls.Add(Me.btnTaxDetails)
        Me.grbCrtl.Controls.Add(Me.btnF11)
        Me.grbCrtl.Controls.Add(Me.btnOS)
        Me.grbCrtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCrtl.Location = New System.Drawing.Point(52, -5)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(17, 57)
        Me.grbCrtl.TabIndex = 52
        Me.grbCrtl.TabStop = False
        Me.grbCrtl.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(596, 23)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 18)
        Me.Label35.TabIndex = 315
        Me.Label35.Text = "Capital Gain"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(955, 25)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 18)
        Me.Label34.TabIndex = 314
        Me.Label34.Text = "Deduction"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(772, 23)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(109, 18)
        Me.Label33.TabIndex = 313
        Me.Label33.Text = "Other Source"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(1116, 25)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 18)
        Me.Label32.TabIndex = 312
        Me.Label32.Text = "Tax Detail"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(389, 23)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(137, 18)
        Me.Label31.TabIndex = 311
        Me.Label31.Text = "Business Income"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(193, 23)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(126, 18)
        Me.Label30.TabIndex = 310
        Me.Label30.Text = "House Property"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(75, 23)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 18)
        Me.Label28.TabIndex = 309
        Me.Label28.Text = "Salary"
        '
        'btnSalary
        '
        Me.btnSalary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalary.Location = New System.Drawing.Point(24, 18)
        Me.btnSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSalary.Name = "btnSalary"
        Me.btnSalary.Size = New System.Drawing.Size(47, 27)
        Me.btnSalary.TabIndex = 32
        Me.btnSalary.Text = "F6"
        Me.btnSalary.UseVisualStyleBackColor = False
        '
        'btnHP
        '
        Me.btnHP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHP.Location = New System.Drawing.Point(144, 18)
        Me.btnHP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHP.Name = "btnHP"
        Me.btnHP.Size = New System.Drawing.Size(47, 27)
        Me.btnHP.TabIndex = 31
        Me.btnHP.Text = "F7"
        Me.btnHP.UseVisualStyleBackColor = False
        '
        'btnBusiness
        '
        Me.btnBusiness.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBusiness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBusiness.Location = New System.Drawing.Point(337, 18)
        Me.btnBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusiness.Name = "btnBusiness"
        Me.btnBusiness.Size = New System.Drawing.Size(47, 27)
        Me.btnBusiness.TabIndex = 30
        Me.btnBusiness.Text = "F8"
        Me.btnBusiness.UseVisualStyleBackColor = False
        '
        'btnCG
        '
        Me.btnCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG.Location = New System.Drawing.Point(548, 18)
        Me.btnCG.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCG.Name = "btnCG"
        Me.btnCG.Size = New System.Drawing.Size(47, 27)
        Me.btnCG.TabIndex = 29
        Me.btnCG.Text = "F9"
        Me.btnCG.UseVisualStyleBackColor = False
        '
        'btnTaxDetails
        '
        Me.btnTaxDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTaxDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxDetails.Location = New System.Drawing.Point(1056, 18)
        Me.btnTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTaxDetails.Name = "btnTaxDetails"
        Me.btnTaxDetails.Size = New System.Drawing.Size(55, 30)
        Me.btnTaxDetails.TabIndex = 28
        Me.btnTaxDetails.Text = "F12"
        Me.btnTaxDetails.UseVisualStyleBackColor = False
        '
        'btnF11
        '
        Me.btnF11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnF11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnF11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF11.Location = New System.Drawing.Point(897, 18)
        Me.btnF11.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF11.Name = "btnF11"
        Me.btnF11.Size = New System.Drawing.Size(53, 27)
        Me.btnF11.TabIndex = 27
        Me.btnF11.Text = "F11"
        Me.btnF11.UseVisualStyleBackColor = False
        '
        'btnOS
        '
        Me.btnOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOS.Location = New System.Drawing.Point(716, 18)
        Me.btnOS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOS.Name = "btnOS"
        Me.btnOS.Size = New System.Drawing.Size(47, 27)
        Me.btnOS.TabIndex = 26
        Me.btnOS.Text = "F10"
        Me.btnOS.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbTDS, Me.TsbComputation, Me.TsbReturn, Me.TsbBack, Me.TsbNext, Me.TsbHome})
        Me.ToolStrip1.Location = New System.Drawing.Point(967, 5)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(321, 43)
        Me.ToolStrip1.TabIndex = 51
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TsbTDS
        '
        Me.TsbTDS.AutoSize = False
        Me.TsbTDS.BackgroundImage = My.Resources.Resources.TDS
        Me.TsbTDS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbTDS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbTDS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbTDS.Name = "TsbTDS"
        Me.TsbTDS.Size = New System.Drawing.Size(37, 32)
        Me.TsbTDS.Text = "&Print"
        Me.TsbTDS.ToolTipText = "TDS/TCS Details"
        '
        'TsbComputation
        '
        Me.TsbComputation.AutoSize = False
        Me.TsbComputation.BackgroundImage = My.Resources.Resources.Computation
        Me.TsbComputation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbComputation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbComputation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbComputation.Name = "TsbComputation"
        Me.TsbComputation.Size = New System.Drawing.Size(37, 32)
        Me.TsbComputation.Text = "&Computation"
        Me.TsbComputation.ToolTipText = "Statement of Income"
        '
        'TsbReturn
        '
        Me.TsbReturn.AutoSize = False
        Me.TsbReturn.BackgroundImage = My.Resources.Resources._Return
        Me.TsbReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbReturn.Name = "TsbReturn"
        Me.TsbReturn.Size = New System.Drawing.Size(37, 32)
        Me.TsbReturn.Text = "&Return"
        Me.TsbReturn.ToolTipText = "ITR- Return"
        '
        'TsbBack
        '
        Me.TsbBack.AutoSize = False
        Me.TsbBack.BackgroundImage = My.Resources.Resources.Back
        Me.TsbBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbBack.Name = "TsbBack"
        Me.TsbBack.Size = New System.Drawing.Size(37, 32)
        Me.TsbBack.Text = "&Back"
        Me.TsbBack.ToolTipText = "Back (Alt + <--)"
        '
        'TsbNext
        '
        Me.TsbNext.AutoSize = False
        Me.TsbNext.BackgroundImage = My.Resources.Resources._Next
        Me.TsbNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbNext.Name = "TsbNext"
        Me.TsbNext.Size = New System.Drawing.Size(37, 32)
        Me.TsbNext.Text = "&Next"
        Me.TsbNext.ToolTipText = "Next (Alt + -->)"
        '
        'TsbHome
        '
        Me.TsbHome.AutoSize = False
        Me.TsbHome.BackgroundImage = My.Resources.Resources.Home
        Me.TsbHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbHome.Name = "TsbHome"
        Me.TsbHome.Size = New System.Drawing.Size(37, 32)
        Me.TsbHome.Text = "&Close"
        Me.TsbHome.ToolTipText = "Home (F5)"
        '
        'pnlSetoff
        '
        Me.pnlSetoff.AutoScroll = True
        Me.pnlSetoff.Controls.Add(Me.Label16)
        Me.pnlSetoff.Controls.Add(Me.sprBfLosses)
        Me.pnlSetoff.Controls.Add(Me.sprPrevLossSetOff)
        Me.pnlSetoff.Controls.Add(Me.btnCopyLoss)
        Me.pnlSetoff.Controls.Add(Me.chkAutoBFSetOff)
        Me.pnlSetoff.Location = New System.Drawing.Point(514, 81)
        Me.pnlSetoff.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlSetoff.Name = "pnlSetoff"
        Me.pnlSetoff.Size = New System.Drawing.Size(1121, 881)
        Me.pnlSetoff.TabIndex = 2
        Me.pnlSetoff.Visible = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(54, 418)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(197, 23)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "B/F && C/F of Losses"
        '
        'sprBfLosses
        '
        Me.sprBfLosses.About = "3.0.2004.2005"
        Me.sprBfLosses.AccessibleDescription = "sprBfLosses, Sheet1, Row 0, Column 0, Assessment Year"
        Me.sprBfLosses.BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBfLosses.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBfLosses.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBfLosses.EditModeReplace = True
        Me.sprBfLosses.Location = New System.Drawing.Point(3, 407)
        Me.sprBfLosses.Margin = New System.Windows.Forms.Padding(4)
        Me.sprBfLosses.Name = "sprBfLosses"
        Me.sprBfLosses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBfLosses_Sheet1})
        Me.sprBfLosses.Size = New System.Drawing.Size(1357, 441)
        Me.sprBfLosses.TabIndex = 3
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBfLosses.TextTipAppearance = TipAppearance1
        Me.sprBfLosses.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBfLosses.VisualStyles = FarPoint.Win.VisualStyles.Off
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
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Reset()
        Me.sprBfLosses_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprBfLosses_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBfLosses_Sheet1.ColumnCount = 13
        Me.sprBfLosses_Sheet1.RowCount = 20
        Me.sprBfLosses_Sheet1.Cells.Get(0, 0).Value = "Assessment Year"
        Me.sprBfLosses_Sheet1.Cells.Get(1, 0).Value = "Return Filed within Due Date"
        CheckBoxCellType1.Caption = "Yes"
        Me.sprBfLosses_Sheet1.Cells.Get(1, 1).CellType = CheckBoxCellType1
        Me.sprBfLosses_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CheckBoxCellType2.Caption = "Yes"
        Me.sprBfLosses_Sheet1.Cells.Get(1, 2).CellType = CheckBoxCellType2
        Me.sprBfLosses_Sheet1.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CheckBoxCellType3.Caption = "Yes"
        Me.sprBfLosses_Sheet1.Cells.Get(1, 3).CellType = CheckBoxCellType3
        Me.sprBfLosses_Sheet1.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CheckBoxCellType4.Caption = "Yes"
        Me.sprBfLosses_Sheet1.Cells.Get(1, 4).CellType = CheckBoxCellType4
        Me.sprBfLosses_Sheet1.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CheckBoxCellType5.Caption = "Yes"
        Me.sprBfLosses_Sheet1.Cells.Get(1, 5).CellType = CheckBoxCellType5
        Me.sprBfLosses_Sheet1.Cells.Get(1, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CheckBoxCellType6.Caption = "Yes"
        Me.sprBfLosses_Sheet1.Cells.Get(1, 6).CellType = CheckBoxCellType6
        Me.sprBfLosses_Sheet1.Cells.Get(1, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CheckBoxCellType7.Caption = "Yes"
        Me.sprBfLosses_Sheet1.Cells.Get(1, 7).CellType = CheckBoxCellType7
        Me.sprBfLosses_Sheet1.Cells.Get(1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CheckBoxCellType8.Caption = "Yes"
        Me.sprBfLosses_Sheet1.Cells.Get(1, 8).CellType = CheckBoxCellType8
        Me.sprBfLosses_Sheet1.Cells.Get(1, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CheckBoxCellType9.Caption = "Yes"
        Me.sprBfLosses_Sheet1.Cells.Get(1, 12).CellType = CheckBoxCellType9
        Me.sprBfLosses_Sheet1.Cells.Get(1, 12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBfLosses_Sheet1.Cells.Get(1, 12).Value = True
        Me.sprBfLosses_Sheet1.Cells.Get(2, 0).Value = "Date on which Return Filed"
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType1.TimeDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType1.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprBfLosses_Sheet1.Cells.Get(2, 1).CellType = DateTimeCellType1
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType2.TimeDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType2.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprBfLosses_Sheet1.Cells.Get(2, 2).CellType = DateTimeCellType2
        DateTimeCellType3.Calendar = CType(resources.GetObject("DateTimeCellType3.Calendar"), System.Globalization.Calendar)
        DateTimeCellType3.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType3.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType3.DateDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType3.TimeDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType3.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprBfLosses_Sheet1.Cells.Get(2, 3).CellType = DateTimeCellType3
        DateTimeCellType4.Calendar = CType(resources.GetObject("DateTimeCellType4.Calendar"), System.Globalization.Calendar)
        DateTimeCellType4.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType4.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType4.DateDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType4.TimeDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType4.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprBfLosses_Sheet1.Cells.Get(2, 4).CellType = DateTimeCellType4
        DateTimeCellType5.Calendar = CType(resources.GetObject("DateTimeCellType5.Calendar"), System.Globalization.Calendar)
        DateTimeCellType5.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType5.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType5.DateDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType5.TimeDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType5.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprBfLosses_Sheet1.Cells.Get(2, 5).CellType = DateTimeCellType5
        DateTimeCellType6.Calendar = CType(resources.GetObject("DateTimeCellType6.Calendar"), System.Globalization.Calendar)
        DateTimeCellType6.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType6.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType6.DateDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType6.TimeDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType6.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprBfLosses_Sheet1.Cells.Get(2, 6).CellType = DateTimeCellType6
        DateTimeCellType7.Calendar = CType(resources.GetObject("DateTimeCellType7.Calendar"), System.Globalization.Calendar)
        DateTimeCellType7.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType7.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType7.DateDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType7.TimeDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType7.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprBfLosses_Sheet1.Cells.Get(2, 7).CellType = DateTimeCellType7
        DateTimeCellType8.Calendar = CType(resources.GetObject("DateTimeCellType8.Calendar"), System.Globalization.Calendar)
        DateTimeCellType8.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType8.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType8.DateDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType8.TimeDefault = New Date(2014, 4, 22, 14, 12, 49, 0)
        DateTimeCellType8.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprBfLosses_Sheet1.Cells.Get(2, 8).CellType = DateTimeCellType8
        Me.sprBfLosses_Sheet1.Cells.Get(3, 0).Value = "House Property Loss"
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        NumberCellType1.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 1).CellType = NumberCellType1
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        NumberCellType2.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 2).CellType = NumberCellType2
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        NumberCellType3.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 3).CellType = NumberCellType3
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        NumberCellType4.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 4).CellType = NumberCellType4
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        NumberCellType5.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 5).CellType = NumberCellType5
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        NumberCellType6.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 6).CellType = NumberCellType6
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.ShowSeparator = True
        NumberCellType7.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 7).CellType = NumberCellType7
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        NumberCellType8.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 8).CellType = NumberCellType8
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.ShowSeparator = True
        NumberCellType9.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 9).CellType = NumberCellType9
        Me.sprBfLosses_Sheet1.Cells.Get(3, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(3, 9).Value = 0.0R
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.ShowSeparator = True
        NumberCellType10.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 10).CellType = NumberCellType10
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.ShowSeparator = True
        NumberCellType11.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 11).CellType = NumberCellType11
        Me.sprBfLosses_Sheet1.Cells.Get(3, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(3, 11).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(3, 12).BackColor = System.Drawing.Color.Transparent
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.ShowSeparator = True
        NumberCellType12.WordWrap = True
        Me.sprBfLosses_Sheet1.Cells.Get(3, 12).CellType = NumberCellType12
        Me.sprBfLosses_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 0).Value = "Speculation Business Loss"
        Me.sprBfLosses_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.Transparent
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        NumberCellType13.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 1).CellType = NumberCellType13
        Me.sprBfLosses_Sheet1.Cells.Get(4, 1).Locked = False
        Me.sprBfLosses_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.Transparent
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 2).CellType = NumberCellType14
        Me.sprBfLosses_Sheet1.Cells.Get(4, 2).Locked = False
        Me.sprBfLosses_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.Color.Transparent
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        NumberCellType15.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 3).CellType = NumberCellType15
        Me.sprBfLosses_Sheet1.Cells.Get(4, 3).Locked = False
        Me.sprBfLosses_Sheet1.Cells.Get(4, 4).BackColor = System.Drawing.Color.Transparent
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 4).CellType = NumberCellType16
        Me.sprBfLosses_Sheet1.Cells.Get(4, 4).Locked = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
