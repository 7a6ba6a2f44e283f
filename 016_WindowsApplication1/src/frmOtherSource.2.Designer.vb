Partial Class frmOtherSource
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOtherSource))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grbImmovable = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAmtOthWCon = New System.Windows.Forms.TextBox()
        Me.txtConOthWCon = New System.Windows.Forms.TextBox()
        Me.txtFairOthWCon = New System.Windows.Forms.TextBox()
        Me.txtDesOthWCon = New System.Windows.Forms.TextBox()
        Me.txtAmtOthWoutCon = New System.Windows.Forms.TextBox()
        Me.txtDesOthWoutCon = New System.Windows.Forms.TextBox()
        Me.txtAmtImmWoutCon = New System.Windows.Forms.TextBox()
        Me.txtDesImmWoutCon = New System.Windows.Forms.TextBox()
        Me.txtAmtMoney = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDesMoney = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTotalImovable = New System.Windows.Forms.TextBox()
        Me.sprImovableProperty = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPTI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenPTI = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprImovableProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveImmovable = New System.Windows.Forms.Button()
        Me.lblNewTaxRegime = New System.Windows.Forms.Label()
        Me.txtNewTaxRegime = New System.Windows.Forms.TextBox()
        Me.grbVoluntary = New System.Windows.Forms.GroupBox()
        Me.btnVoluntary = New System.Windows.Forms.Button()
        Me.sprVC = New FarPoint.Win.Spread.FpSpread()
        Me.sprVC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbAINSC = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rdoIXIssue = New System.Windows.Forms.RadioButton()
        Me.rdoViiiIssue = New System.Windows.Forms.RadioButton()
        Me.btnRecalculate = New System.Windows.Forms.Button()
        Me.btnAINSCCancel = New System.Windows.Forms.Button()
        Me.btnAINSCSave = New System.Windows.Forms.Button()
        Me.txtNSCAccruedInt = New System.Windows.Forms.TextBox()
        Me.sprAINSC = New FarPoint.Win.Spread.FpSpread()
        Me.sprAINSC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbKVP = New System.Windows.Forms.GroupBox()
        Me.lnkKVP = New System.Windows.Forms.LinkLabel()
        Me.btnKVPClose = New System.Windows.Forms.Button()
        Me.btnKVPSave = New System.Windows.Forms.Button()
        Me.txtKVP = New System.Windows.Forms.TextBox()
        Me.sprKVP = New FarPoint.Win.Spread.FpSpread()
        Me.sprKVP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbExpenses = New System.Windows.Forms.GroupBox()
        Me.sprOthIncomeCommonExpences = New FarPoint.Win.Spread.FpSpread()
        Me.sprOthIncomeCommonExpences_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.picPreviousData = New System.Windows.Forms.PictureBox()
        Me.txtWinningLot = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtIncOS = New System.Windows.Forms.TextBox()
        Me.lblCloseMinorIncome = New System.Windows.Forms.Label()
        Me.grbNote = New System.Windows.Forms.GroupBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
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
        Me.btnDeduction = New System.Windows.Forms.Button()
        Me.btnOS = New System.Windows.Forms.Button()
        Me.TStButom = New System.Windows.Forms.ToolStrip()
        Me.TsbTDS = New System.Windows.Forms.ToolStripButton()
        Me.TsbComputation = New System.Windows.Forms.ToolStripButton()
        Me.TsbReturn = New System.Windows.Forms.ToolStripButton()
        Me.TsbBack = New System.Windows.Forms.ToolStripButton()
        Me.TsbNext = New System.Windows.Forms.ToolStripButton()
        Me.TsbHome = New System.Windows.Forms.ToolStripButton()
        Me.grbClubbing = New System.Windows.Forms.GroupBox()
        Me.txtOSSON_Wife = New System.Windows.Forms.Button()
        Me.txtOSSpouseAdequate = New System.Windows.Forms.Button()
        Me.txtOSSubStantial = New System.Windows.Forms.Button()
        Me.txtOthPerTaxableIncomeTotal = New System.Windows.Forms.TextBox()
        Me.txtAssetToSunsWife = New System.Windows.Forms.TextBox()
        Me.txtAssetToSpouce = New System.Windows.Forms.TextBox()
        Me.txtSpouceIncome = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.sprMinorIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprMinorIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnCommonExpenses = New System.Windows.Forms.Button()
        Me.txtOthIncomeCommonExpences = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRaceHorsesProfit = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtExpenses = New System.Windows.Forms.TextBox()
        Me.txtOthIncTotalTaxableIncome = New System.Windows.Forms.TextBox()
        Me.btnCustomise = New System.Windows.Forms.Button()
        Me.sprOthIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprOthIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.grbImmovable.SuspendLayout()
        CType(Me.sprImovableProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprImovableProperty_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbVoluntary.SuspendLayout()
        CType(Me.sprVC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprVC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbAINSC.SuspendLayout()
        CType(Me.sprAINSC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAINSC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbKVP.SuspendLayout()
        CType(Me.sprKVP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprKVP_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbExpenses.SuspendLayout()
        CType(Me.sprOthIncomeCommonExpences, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOthIncomeCommonExpences_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbNote.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbCrtl.SuspendLayout()
        Me.TStButom.SuspendLayout()
        Me.grbClubbing.SuspendLayout()
        CType(Me.sprMinorIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprMinorIncome_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOthIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOthIncome_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.grbImmovable)
        Me.Panel1.Controls.Add(Me.lblNewTaxRegime)
        Me.Panel1.Controls.Add(Me.txtNewTaxRegime)
        Me.Panel1.Controls.Add(Me.grbVoluntary)
        Me.Panel1.Controls.Add(Me.grbAINSC)
        Me.Panel1.Controls.Add(Me.grbKVP)
        Me.Panel1.Controls.Add(Me.grbExpenses)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.picPreviousData)
        Me.Panel1.Controls.Add(Me.txtWinningLot)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtIncOS)
        Me.Panel1.Controls.Add(Me.lblCloseMinorIncome)
        Me.Panel1.Controls.Add(Me.grbNote)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.grbClubbing)
        Me.Panel1.Controls.Add(Me.btnCommonExpenses)
        Me.Panel1.Controls.Add(Me.txtOthIncomeCommonExpences)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtRaceHorsesProfit)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtTotalIncome)
        Me.Panel1.Controls.Add(Me.txtExpenses)
        Me.Panel1.Controls.Add(Me.txtOthIncTotalTaxableIncome)
        Me.Panel1.Controls.Add(Me.btnCustomise)
        Me.Panel1.Controls.Add(Me.sprOthIncome)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1555, 846)
        Me.Panel1.TabIndex = 0
        '
        'grbImmovable
        '
        Me.grbImmovable.Controls.Add(Me.Label20)
        Me.grbImmovable.Controls.Add(Me.Label19)
        Me.grbImmovable.Controls.Add(Me.Label18)
        Me.grbImmovable.Controls.Add(Me.txtAmtOthWCon)
        Me.grbImmovable.Controls.Add(Me.txtConOthWCon)
        Me.grbImmovable.Controls.Add(Me.txtFairOthWCon)
        Me.grbImmovable.Controls.Add(Me.txtDesOthWCon)
        Me.grbImmovable.Controls.Add(Me.txtAmtOthWoutCon)
        Me.grbImmovable.Controls.Add(Me.txtDesOthWoutCon)
        Me.grbImmovable.Controls.Add(Me.txtAmtImmWoutCon)
        Me.grbImmovable.Controls.Add(Me.txtDesImmWoutCon)
        Me.grbImmovable.Controls.Add(Me.txtAmtMoney)
        Me.grbImmovable.Controls.Add(Me.Label16)
        Me.grbImmovable.Controls.Add(Me.Label17)
        Me.grbImmovable.Controls.Add(Me.Label15)
        Me.grbImmovable.Controls.Add(Me.Label14)
        Me.grbImmovable.Controls.Add(Me.Label13)
        Me.grbImmovable.Controls.Add(Me.Label11)
        Me.grbImmovable.Controls.Add(Me.txtDesMoney)
        Me.grbImmovable.Controls.Add(Me.Label10)
        Me.grbImmovable.Controls.Add(Me.Label9)
        Me.grbImmovable.Controls.Add(Me.txtTotalImovable)
        Me.grbImmovable.Controls.Add(Me.sprImovableProperty)
        Me.grbImmovable.Controls.Add(Me.btnSaveImmovable)
        Me.grbImmovable.Location = New System.Drawing.Point(1341, 677)
        Me.grbImmovable.Margin = New System.Windows.Forms.Padding(4)
        Me.grbImmovable.Name = "grbImmovable"
        Me.grbImmovable.Padding = New System.Windows.Forms.Padding(4)
        Me.grbImmovable.Size = New System.Drawing.Size(116, 63)
        Me.grbImmovable.TabIndex = 39
        Me.grbImmovable.TabStop = False
        Me.grbImmovable.Text = "Money or Property received for inadequate / without consideration sec. 56(2)(x)"
        Me.grbImmovable.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(604, 382)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 20)
        Me.Label20.TabIndex = 58
        Me.Label20.Text = "Consideration"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(395, 382)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(141, 20)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "Fair Market Value"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(165, 382)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 20)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Description"
        '
        'txtAmtOthWCon
        '
        Me.txtAmtOthWCon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtOthWCon.Location = New System.Drawing.Point(1051, 405)
        Me.txtAmtOthWCon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtOthWCon.Name = "txtAmtOthWCon"
        Me.txtAmtOthWCon.ReadOnly = True
        Me.txtAmtOthWCon.Size = New System.Drawing.Size(146, 26)
        Me.txtAmtOthWCon.TabIndex = 55
        Me.txtAmtOthWCon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConOthWCon
        '
        Me.txtConOthWCon.Location = New System.Drawing.Point(599, 405)
        Me.txtConOthWCon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtConOthWCon.Name = "txtConOthWCon"
        Me.txtConOthWCon.Size = New System.Drawing.Size(131, 26)
        Me.txtConOthWCon.TabIndex = 8
        Me.txtConOthWCon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFairOthWCon
        '
        Me.txtFairOthWCon.Location = New System.Drawing.Point(401, 405)
        Me.txtFairOthWCon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFairOthWCon.Name = "txtFairOthWCon"
        Me.txtFairOthWCon.Size = New System.Drawing.Size(131, 26)
        Me.txtFairOthWCon.TabIndex = 7
        Me.txtFairOthWCon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDesOthWCon
        '
        Me.txtDesOthWCon.Location = New System.Drawing.Point(85, 405)
        Me.txtDesOthWCon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDesOthWCon.Name = "txtDesOthWCon"
        Me.txtDesOthWCon.Size = New System.Drawing.Size(297, 26)
        Me.txtDesOthWCon.TabIndex = 6
        '
        'txtAmtOthWoutCon
        '
        Me.txtAmtOthWoutCon.Location = New System.Drawing.Point(1051, 111)
        Me.txtAmtOthWoutCon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtOthWoutCon.Name = "txtAmtOthWoutCon"
        Me.txtAmtOthWoutCon.Size = New System.Drawing.Size(145, 26)
        Me.txtAmtOthWoutCon.TabIndex = 5
        Me.txtAmtOthWoutCon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDesOthWoutCon
        '
        Me.txtDesOthWoutCon.Location = New System.Drawing.Point(748, 111)
        Me.txtDesOthWoutCon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDesOthWoutCon.Name = "txtDesOthWoutCon"
        Me.txtDesOthWoutCon.Size = New System.Drawing.Size(297, 26)
        Me.txtDesOthWoutCon.TabIndex = 4
        '
        'txtAmtImmWoutCon
        '
        Me.txtAmtImmWoutCon.Location = New System.Drawing.Point(1051, 73)
        Me.txtAmtImmWoutCon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtImmWoutCon.Name = "txtAmtImmWoutCon"
        Me.txtAmtImmWoutCon.Size = New System.Drawing.Size(145, 26)
        Me.txtAmtImmWoutCon.TabIndex = 3
        Me.txtAmtImmWoutCon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDesImmWoutCon
        '
        Me.txtDesImmWoutCon.Location = New System.Drawing.Point(748, 73)
        Me.txtDesImmWoutCon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDesImmWoutCon.Name = "txtDesImmWoutCon"
        Me.txtDesImmWoutCon.Size = New System.Drawing.Size(297, 26)
        Me.txtDesImmWoutCon.TabIndex = 2
        '
        'txtAmtMoney
        '
        Me.txtAmtMoney.Location = New System.Drawing.Point(1051, 34)
        Me.txtAmtMoney.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtMoney.Name = "txtAmtMoney"
        Me.txtAmtMoney.Size = New System.Drawing.Size(145, 26)
        Me.txtAmtMoney.TabIndex = 1
        Me.txtAmtMoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1083, 11)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 20)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Amount"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(808, 11)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 20)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Description"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(31, 360)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(419, 20)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "5. Other property received for inadequate consideration"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label14.Location = New System.Drawing.Point(31, 142)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(457, 20)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "4. Immovable property received for inadequate consideration"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label13.Location = New System.Drawing.Point(31, 111)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(584, 20)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "3. Other property received without consideration, fair market value of property"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label11.Location = New System.Drawing.Point(31, 73)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(624, 20)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "2. Immovable property received without consideration, stamp duty value of propert" & _
            "y"
        '
        'txtDesMoney
        '
        Me.txtDesMoney.Location = New System.Drawing.Point(748, 34)
        Me.txtDesMoney.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDesMoney.Name = "txtDesMoney"
        Me.txtDesMoney.Size = New System.Drawing.Size(297, 26)
        Me.txtDesMoney.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(31, 34)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(316, 20)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "1. Money received without consideration. "
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(47, 282)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1156, 69)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'txtTotalImovable
        '
        Me.txtTotalImovable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalImovable.Location = New System.Drawing.Point(1051, 171)
        Me.txtTotalImovable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalImovable.Name = "txtTotalImovable"
        Me.txtTotalImovable.ReadOnly = True
        Me.txtTotalImovable.Size = New System.Drawing.Size(146, 26)
        Me.txtTotalImovable.TabIndex = 36
        Me.txtTotalImovable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprImovableProperty
        '
        Me.sprImovableProperty.About = "3.0.2004.2005"
        Me.sprImovableProperty.AccessibleDescription = "sprImovableProperty, Sheet1, Row 0, Column 0, "
        Me.sprImovableProperty.BackColor = System.Drawing.Color.Transparent
        Me.sprImovableProperty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprImovableProperty.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprImovableProperty.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprImovableProperty.EditModeReplace = True
        Me.sprImovableProperty.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprImovableProperty.Location = New System.Drawing.Point(52, 165)
        Me.sprImovableProperty.Margin = New System.Windows.Forms.Padding(4)
        Me.sprImovableProperty.Name = "sprImovableProperty"
        Me.sprImovableProperty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprImovableProperty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprImovableProperty_Sheet1})
        Me.sprImovableProperty.Size = New System.Drawing.Size(915, 101)
        Me.sprImovableProperty.TabIndex = 35
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprImovableProperty.TextTipAppearance = TipAppearance2
        Me.sprImovableProperty.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprImovableProperty.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.mnuPTI, Me.mnuOpenPTI})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(224, 148)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(223, 24)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(223, 24)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(223, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(223, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'mnuPTI
        '
        Me.mnuPTI.Name = "mnuPTI"
        Me.mnuPTI.Size = New System.Drawing.Size(223, 24)
        Me.mnuPTI.Text = "Fill From Schedule PTI"
        '
        'mnuOpenPTI
        '
        Me.mnuOpenPTI.Name = "mnuOpenPTI"
        Me.mnuOpenPTI.Size = New System.Drawing.Size(223, 24)
        Me.mnuOpenPTI.Text = "Open Schedule PTI"
        '
        'sprImovableProperty_Sheet1
        '
        Me.sprImovableProperty_Sheet1.Reset()
        Me.sprImovableProperty_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprImovableProperty_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprImovableProperty_Sheet1.ColumnCount = 4
        Me.sprImovableProperty_Sheet1.RowCount = 1
        Me.sprImovableProperty_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprImovableProperty_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description"
        Me.sprImovableProperty_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Valuation of Stamp Duty"
        Me.sprImovableProperty_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Purchase Consideration"
        Me.sprImovableProperty_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Difference"
        Me.sprImovableProperty_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprImovableProperty_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprImovableProperty_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.Items = New String() {"Land", "Building", "Land and Building"}
        ComboBoxCellType1.ListWidth = 0
        Me.sprImovableProperty_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprImovableProperty_Sheet1.Columns.Get(0).Label = "Description"
        Me.sprImovableProperty_Sheet1.Columns.Get(0).Width = 208.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.sprImovableProperty_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprImovableProperty_Sheet1.Columns.Get(1).Label = "Valuation of Stamp Duty"
        Me.sprImovableProperty_Sheet1.Columns.Get(1).Width = 152.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprImovableProperty_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprImovableProperty_Sheet1.Columns.Get(2).Label = "Purchase Consideration"
        Me.sprImovableProperty_Sheet1.Columns.Get(2).Width = 150.0!
        Me.sprImovableProperty_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprImovableProperty_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprImovableProperty_Sheet1.Columns.Get(3).Label = "Difference"
        Me.sprImovableProperty_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprImovableProperty_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprImovableProperty_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprImovableProperty_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprImovableProperty_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprImovableProperty_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprImovableProperty_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprImovableProperty_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnSaveImmovable
        '
        Me.btnSaveImmovable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveImmovable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveImmovable.Location = New System.Drawing.Point(536, 474)
        Me.btnSaveImmovable.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveImmovable.Name = "btnSaveImmovable"
        Me.btnSaveImmovable.Size = New System.Drawing.Size(125, 31)
        Me.btnSaveImmovable.TabIndex = 9
        Me.btnSaveImmovable.Text = "&OK / Close"
        Me.btnSaveImmovable.UseVisualStyleBackColor = True
        '
        'lblNewTaxRegime
        '
        Me.lblNewTaxRegime.AutoSize = True
        Me.lblNewTaxRegime.Location = New System.Drawing.Point(1112, 581)
        Me.lblNewTaxRegime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewTaxRegime.Name = "lblNewTaxRegime"
        Me.lblNewTaxRegime.Size = New System.Drawing.Size(158, 20)
        Me.lblNewTaxRegime.TabIndex = 297
        Me.lblNewTaxRegime.Text = "Income u/s 115BAC"
        Me.lblNewTaxRegime.Visible = False
        '
        'txtNewTaxRegime
        '
        Me.txtNewTaxRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewTaxRegime.Location = New System.Drawing.Point(1284, 577)
        Me.txtNewTaxRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewTaxRegime.Name = "txtNewTaxRegime"
        Me.txtNewTaxRegime.ReadOnly = True
        Me.txtNewTaxRegime.Size = New System.Drawing.Size(109, 24)
        Me.txtNewTaxRegime.TabIndex = 296
        Me.txtNewTaxRegime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtNewTaxRegime, "Income u/s 115BC (New Tax Regime)")
        Me.txtNewTaxRegime.Visible = False
        '
        'grbVoluntary
        '
        Me.grbVoluntary.Controls.Add(Me.btnVoluntary)
        Me.grbVoluntary.Controls.Add(Me.sprVC)
        Me.grbVoluntary.Location = New System.Drawing.Point(831, 764)
        Me.grbVoluntary.Margin = New System.Windows.Forms.Padding(4)
        Me.grbVoluntary.Name = "grbVoluntary"
        Me.grbVoluntary.Padding = New System.Windows.Forms.Padding(4)
        Me.grbVoluntary.Size = New System.Drawing.Size(129, 38)
        Me.grbVoluntary.TabIndex = 293
        Me.grbVoluntary.TabStop = False
        Me.grbVoluntary.Text = "Voluntary Contributions/Donation for the Corpus"
        Me.grbVoluntary.Visible = False
        '
        'btnVoluntary
        '
        Me.btnVoluntary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVoluntary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVoluntary.Location = New System.Drawing.Point(360, 469)
        Me.btnVoluntary.Margin = New System.Windows.Forms.Padding(4)
        Me.btnVoluntary.Name = "btnVoluntary"
        Me.btnVoluntary.Size = New System.Drawing.Size(125, 31)
        Me.btnVoluntary.TabIndex = 70
        Me.btnVoluntary.Text = "&OK"
        Me.btnVoluntary.UseVisualStyleBackColor = True
        '
        'sprVC
        '
        Me.sprVC.About = "3.0.2004.2005"
        Me.sprVC.AccessibleDescription = "sprVC, Sheet1, Row 0, Column 0, A"
        Me.sprVC.BackColor = System.Drawing.Color.Transparent
        Me.sprVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprVC.EditModeReplace = True
        Me.sprVC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprVC.Location = New System.Drawing.Point(20, 23)
        Me.sprVC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprVC.Name = "sprVC"
        Me.sprVC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprVC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprVC_Sheet1})
        Me.sprVC.Size = New System.Drawing.Size(858, 440)
        Me.sprVC.TabIndex = 69
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprVC.TextTipAppearance = TipAppearance1
        Me.sprVC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprVC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprVC_Sheet1
        '
        Me.sprVC_Sheet1.Reset()
        Me.sprVC_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprVC_Sheet1.ColumnCount = 5
        Me.sprVC_Sheet1.RowCount = 17
        Me.sprVC_Sheet1.Cells.Get(0, 0).Value = "A"
        Me.sprVC_Sheet1.Cells.Get(0, 1).ColumnSpan = 4
        Me.sprVC_Sheet1.Cells.Get(0, 1).Value = "Local"
        Me.sprVC_Sheet1.Cells.Get(1, 0).RowSpan = 7
        Me.sprVC_Sheet1.Cells.Get(1, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(1, 2).Value = "Corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(1, 3).Value = "Ai"
        Me.sprVC_Sheet1.Cells.Get(2, 1).Value = "ii"
        Me.sprVC_Sheet1.Cells.Get(2, 2).Value = "Other than corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(2, 3).Value = "Aii"
        Me.sprVC_Sheet1.Cells.Get(2, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(3, 1).Value = "a"
        Me.sprVC_Sheet1.Cells.Get(3, 2).Value = "    Grants Received from Government"
        Me.sprVC_Sheet1.Cells.Get(4, 1).Value = "b"
        Me.sprVC_Sheet1.Cells.Get(4, 2).Value = "    Grants Received from Companies under Corporate Social Responsibility"
        Me.sprVC_Sheet1.Cells.Get(5, 1).Value = "c"
        Me.sprVC_Sheet1.Cells.Get(5, 2).Value = "    Other Donations"
        Me.sprVC_Sheet1.Cells.Get(6, 1).Value = "d"
        Me.sprVC_Sheet1.Cells.Get(6, 2).Value = "    Total (a+b+c)"
        Me.sprVC_Sheet1.Cells.Get(6, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(7, 1).Value = "iii"
        Me.sprVC_Sheet1.Cells.Get(7, 2).Value = "Voluntary contribution local (Ai + Aii)"
        Me.sprVC_Sheet1.Cells.Get(7, 3).Value = "Aiii"
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprVC_Sheet1.Cells.Get(7, 4).CellType = NumberCellType4
        Me.sprVC_Sheet1.Cells.Get(7, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(8, 0).Value = "B"
        Me.sprVC_Sheet1.Cells.Get(8, 1).ColumnSpan = 4
        Me.sprVC_Sheet1.Cells.Get(8, 1).Value = "Foreign contribution"
        Me.sprVC_Sheet1.Cells.Get(9, 0).RowSpan = 3
        Me.sprVC_Sheet1.Cells.Get(9, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(9, 2).Value = "Corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(9, 3).Value = "Bi"
        Me.sprVC_Sheet1.Cells.Get(10, 1).Value = "ii"
        Me.sprVC_Sheet1.Cells.Get(10, 2).Value = "Other than corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(10, 3).Value = "Bii"
        Me.sprVC_Sheet1.Cells.Get(11, 1).Value = "iii"
        Me.sprVC_Sheet1.Cells.Get(11, 2).Value = "Foreign contribution (Bi + Bii)"
        Me.sprVC_Sheet1.Cells.Get(11, 3).Value = "Biii"
        Me.sprVC_Sheet1.Cells.Get(11, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(12, 0).Value = "C"
        Me.sprVC_Sheet1.Cells.Get(12, 1).ColumnSpan = 2
        Me.sprVC_Sheet1.Cells.Get(12, 1).Value = "Total Contributions (Aiii + Biii)"
        Me.sprVC_Sheet1.Cells.Get(12, 3).Value = "C"
        Me.sprVC_Sheet1.Cells.Get(12, 4).Formula = "R[-5]C+R[-1]C"
        Me.sprVC_Sheet1.Cells.Get(12, 4).Value = 0.0R
        Me.sprVC_Sheet1.Cells.Get(13, 0).Value = "D"
        Me.sprVC_Sheet1.Cells.Get(13, 1).ColumnSpan = 4
        Me.sprVC_Sheet1.Cells.Get(13, 1).Value = "Anonymous donations, included in C, chargeable u/s 115BBC"
        Me.sprVC_Sheet1.Cells.Get(14, 0).RowSpan = 3
        Me.sprVC_Sheet1.Cells.Get(14, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(14, 2).Value = "Aggregate of such anonymous donations received"
        Me.sprVC_Sheet1.Cells.Get(14, 3).Value = "Di"
        Me.sprVC_Sheet1.Cells.Get(15, 1).Value = "ii"
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(15, 2).CellType = TextCellType1
        Me.sprVC_Sheet1.Cells.Get(15, 2).Locked = True
        Me.sprVC_Sheet1.Cells.Get(15, 2).Value = "5% of total donations received at C or 1,00,000 whichever is higher"
        Me.sprVC_Sheet1.Cells.Get(15, 3).Value = "Dii"
        Me.sprVC_Sheet1.Cells.Get(16, 1).Value = "iii"
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(16, 2).CellType = TextCellType2
        Me.sprVC_Sheet1.Cells.Get(16, 2).Locked = True
        Me.sprVC_Sheet1.Cells.Get(16, 2).Value = "Anonymous donations chargeable u/s 115BBC @ 30% (i – ii)"
        Me.sprVC_Sheet1.Cells.Get(16, 3).Value = "Diii"
        Me.sprVC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprVC_Sheet1.ColumnHeader.Rows.Get(0).Height = 42.0!
        Me.sprVC_Sheet1.ColumnHeader.Visible = False
        Me.sprVC_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(0).Locked = True
        Me.sprVC_Sheet1.Columns.Get(0).Width = 17.0!
        Me.sprVC_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(1).Locked = True
        Me.sprVC_Sheet1.Columns.Get(1).Width = 24.0!
        Me.sprVC_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(2).Locked = True
        Me.sprVC_Sheet1.Columns.Get(2).Width = 437.0!
        Me.sprVC_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(3).Locked = True
        Me.sprVC_Sheet1.Columns.Get(3).Width = 29.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 9.9999999999999E+13R
        NumberCellType5.MinimumValue = -9.9999999999999E+13R
        Me.sprVC_Sheet1.Columns.Get(4).CellType = NumberCellType5
        Me.sprVC_Sheet1.Columns.Get(4).Width = 125.0!
        Me.sprVC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprVC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprVC_Sheet1.RowHeader.Visible = False
        Me.sprVC_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(12).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(13).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(15).Height = 21.0!
        Me.sprVC_Sheet1.Rows.Get(16).Height = 25.0!
        Me.sprVC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbAINSC
        '
        Me.grbAINSC.Controls.Add(Me.Label8)
        Me.grbAINSC.Controls.Add(Me.rdoIXIssue)
        Me.grbAINSC.Controls.Add(Me.rdoViiiIssue)
        Me.grbAINSC.Controls.Add(Me.btnRecalculate)
        Me.grbAINSC.Controls.Add(Me.btnAINSCCancel)
        Me.grbAINSC.Controls.Add(Me.btnAINSCSave)
        Me.grbAINSC.Controls.Add(Me.txtNSCAccruedInt)
        Me.grbAINSC.Controls.Add(Me.sprAINSC)
        Me.grbAINSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAINSC.Location = New System.Drawing.Point(199, 754)
        Me.grbAINSC.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAINSC.Name = "grbAINSC"
        Me.grbAINSC.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAINSC.Size = New System.Drawing.Size(112, 31)
        Me.grbAINSC.TabIndex = 32
        Me.grbAINSC.TabStop = False
        Me.grbAINSC.Text = "AINSC "
        Me.grbAINSC.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(12, 268)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(455, 23)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Discontinued with effect from 20 December 2015."
        Me.Label8.Visible = False
        '
        'rdoIXIssue
        '
        Me.rdoIXIssue.AutoSize = True
        Me.rdoIXIssue.Location = New System.Drawing.Point(385, 10)
        Me.rdoIXIssue.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoIXIssue.Name = "rdoIXIssue"
        Me.rdoIXIssue.Size = New System.Drawing.Size(90, 24)
        Me.rdoIXIssue.TabIndex = 36
        Me.rdoIXIssue.TabStop = True
        Me.rdoIXIssue.Text = "IX Issue"
        Me.ToolTip1.SetToolTip(Me.rdoIXIssue, "10 Year Period")
        Me.rdoIXIssue.UseVisualStyleBackColor = True
        '
        'rdoViiiIssue
        '
        Me.rdoViiiIssue.AutoSize = True
        Me.rdoViiiIssue.Location = New System.Drawing.Point(244, 10)
        Me.rdoViiiIssue.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoViiiIssue.Name = "rdoViiiIssue"
        Me.rdoViiiIssue.Size = New System.Drawing.Size(98, 24)
        Me.rdoViiiIssue.TabIndex = 35
        Me.rdoViiiIssue.TabStop = True
        Me.rdoViiiIssue.Text = "VIII Issue"
        Me.ToolTip1.SetToolTip(Me.rdoViiiIssue, "5 Year Period")
        Me.rdoViiiIssue.UseVisualStyleBackColor = True
        '
        'btnRecalculate
        '
        Me.btnRecalculate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRecalculate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRecalculate.Location = New System.Drawing.Point(32, 235)
        Me.btnRecalculate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRecalculate.Name = "btnRecalculate"
        Me.btnRecalculate.Size = New System.Drawing.Size(167, 31)
        Me.btnRecalculate.TabIndex = 34
        Me.btnRecalculate.Text = "&Recalculate Year"
        Me.ToolTip1.SetToolTip(Me.btnRecalculate, "Clicl here to Calculate Year if Not calculated. ")
        Me.btnRecalculate.UseVisualStyleBackColor = True
        '
        'btnAINSCCancel
        '
        Me.btnAINSCCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAINSCCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAINSCCancel.Location = New System.Drawing.Point(341, 235)
        Me.btnAINSCCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAINSCCancel.Name = "btnAINSCCancel"
        Me.btnAINSCCancel.Size = New System.Drawing.Size(125, 31)
        Me.btnAINSCCancel.TabIndex = 33
        Me.btnAINSCCancel.Text = "&Cancel"
        Me.btnAINSCCancel.UseVisualStyleBackColor = True
        '
        'btnAINSCSave
        '
        Me.btnAINSCSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAINSCSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAINSCSave.Location = New System.Drawing.Point(204, 235)
        Me.btnAINSCSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAINSCSave.Name = "btnAINSCSave"
        Me.btnAINSCSave.Size = New System.Drawing.Size(125, 31)
        Me.btnAINSCSave.TabIndex = 32
        Me.btnAINSCSave.Text = "&Save"
        Me.btnAINSCSave.UseVisualStyleBackColor = True
        '
        'txtNSCAccruedInt
        '
        Me.txtNSCAccruedInt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNSCAccruedInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNSCAccruedInt.Location = New System.Drawing.Point(479, 239)
        Me.txtNSCAccruedInt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNSCAccruedInt.Name = "txtNSCAccruedInt"
        Me.txtNSCAccruedInt.Size = New System.Drawing.Size(147, 24)
        Me.txtNSCAccruedInt.TabIndex = 16
        Me.txtNSCAccruedInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprAINSC
        '
        Me.sprAINSC.About = "3.0.2004.2005"
        Me.sprAINSC.AccessibleDescription = "sprAINSC, Sheet1, Row 0, Column 0, "
        Me.sprAINSC.BackColor = System.Drawing.Color.Transparent
        Me.sprAINSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAINSC.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprAINSC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAINSC.EditModeReplace = True
        Me.sprAINSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAINSC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAINSC.Location = New System.Drawing.Point(13, 37)
        Me.sprAINSC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAINSC.Name = "sprAINSC"
        Me.sprAINSC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAINSC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAINSC_Sheet1})
        Me.sprAINSC.Size = New System.Drawing.Size(694, 192)
        Me.sprAINSC.TabIndex = 1
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAINSC.TextTipAppearance = TipAppearance3
        Me.sprAINSC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAINSC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAINSC_Sheet1
        '
        Me.sprAINSC_Sheet1.Reset()
        Me.sprAINSC_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAINSC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAINSC_Sheet1.ColumnCount = 5
        Me.sprAINSC_Sheet1.RowCount = 6
        Me.sprAINSC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Purchase Date (dd/MM/yyyy)"
        Me.sprAINSC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Purchase Amount"
        Me.sprAINSC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Year of Accrual"
        Me.sprAINSC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Accrued Interest"
        Me.sprAINSC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Rate %"
        Me.sprAINSC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAINSC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAINSC_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        MaskCellType1.Mask = "##/##/####"
        Me.sprAINSC_Sheet1.Columns.Get(0).CellType = MaskCellType1
        Me.sprAINSC_Sheet1.Columns.Get(0).Label = "Purchase Date (dd/MM/yyyy)"
        Me.sprAINSC_Sheet1.Columns.Get(0).Width = 108.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.sprAINSC_Sheet1.Columns.Get(1).CellType = NumberCellType6
        Me.sprAINSC_Sheet1.Columns.Get(1).Label = "Purchase Amount"
        Me.sprAINSC_Sheet1.Columns.Get(1).Width = 109.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 100.0R
        NumberCellType7.MinimumValue = 0R
        Me.sprAINSC_Sheet1.Columns.Get(2).CellType = NumberCellType7
        Me.sprAINSC_Sheet1.Columns.Get(2).Label = "Year of Accrual"
        Me.sprAINSC_Sheet1.Columns.Get(2).Locked = True
        Me.sprAINSC_Sheet1.Columns.Get(2).Width = 69.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.sprAINSC_Sheet1.Columns.Get(3).CellType = NumberCellType8
        Me.sprAINSC_Sheet1.Columns.Get(3).Label = "Accrued Interest"
        Me.sprAINSC_Sheet1.Columns.Get(3).Locked = True
        Me.sprAINSC_Sheet1.Columns.Get(3).Width = 113.0!
        TextCellType3.MaxLength = 10
        Me.sprAINSC_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.sprAINSC_Sheet1.Columns.Get(4).Label = "Rate %"
        Me.sprAINSC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAINSC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAINSC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAINSC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAINSC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAINSC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAINSC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbKVP
        '
        Me.grbKVP.Controls.Add(Me.lnkKVP)
        Me.grbKVP.Controls.Add(Me.btnKVPClose)
        Me.grbKVP.Controls.Add(Me.btnKVPSave)
        Me.grbKVP.Controls.Add(Me.txtKVP)
        Me.grbKVP.Controls.Add(Me.sprKVP)
        Me.grbKVP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbKVP.Location = New System.Drawing.Point(481, 781)
        Me.grbKVP.Margin = New System.Windows.Forms.Padding(4)
        Me.grbKVP.Name = "grbKVP"
        Me.grbKVP.Padding = New System.Windows.Forms.Padding(4)
        Me.grbKVP.Size = New System.Drawing.Size(74, 22)
        Me.grbKVP.TabIndex = 294
        Me.grbKVP.TabStop = False
        Me.grbKVP.Text = "Kisan Vikas Patras"
        Me.grbKVP.Visible = False
        '
        'lnkKVP
        '
        Me.lnkKVP.AutoSize = True
        Me.lnkKVP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkKVP.Location = New System.Drawing.Point(15, 240)
        Me.lnkKVP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkKVP.Name = "lnkKVP"
        Me.lnkKVP.Size = New System.Drawing.Size(102, 17)
        Me.lnkKVP.TabIndex = 296
        Me.lnkKVP.TabStop = True
        Me.lnkKVP.Text = "Interest Rate"
        '
        'btnKVPClose
        '
        Me.btnKVPClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnKVPClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKVPClose.Location = New System.Drawing.Point(341, 235)
        Me.btnKVPClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnKVPClose.Name = "btnKVPClose"
        Me.btnKVPClose.Size = New System.Drawing.Size(92, 31)
        Me.btnKVPClose.TabIndex = 33
        Me.btnKVPClose.Text = "&Cancel"
        Me.btnKVPClose.UseVisualStyleBackColor = True
        '
        'btnKVPSave
        '
        Me.btnKVPSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnKVPSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKVPSave.Location = New System.Drawing.Point(244, 235)
        Me.btnKVPSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnKVPSave.Name = "btnKVPSave"
        Me.btnKVPSave.Size = New System.Drawing.Size(92, 31)
        Me.btnKVPSave.TabIndex = 32
        Me.btnKVPSave.Text = "&Save"
        Me.btnKVPSave.UseVisualStyleBackColor = True
        '
        'txtKVP
        '
        Me.txtKVP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKVP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKVP.Location = New System.Drawing.Point(556, 239)
        Me.txtKVP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtKVP.Name = "txtKVP"
        Me.txtKVP.ReadOnly = True
        Me.txtKVP.Size = New System.Drawing.Size(133, 24)
        Me.txtKVP.TabIndex = 16
        Me.txtKVP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprKVP
        '
        Me.sprKVP.About = "3.0.2004.2005"
        Me.sprKVP.AccessibleDescription = "sprKVP, Sheet1, Row 0, Column 0, "
        Me.sprKVP.BackColor = System.Drawing.Color.Transparent
        Me.sprKVP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprKVP.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprKVP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprKVP.EditModeReplace = True
        Me.sprKVP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprKVP.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprKVP.Location = New System.Drawing.Point(13, 39)
        Me.sprKVP.Margin = New System.Windows.Forms.Padding(4)
        Me.sprKVP.Name = "sprKVP"
        Me.sprKVP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprKVP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprKVP_Sheet1})
        Me.sprKVP.Size = New System.Drawing.Size(982, 192)
        Me.sprKVP.TabIndex = 1
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprKVP.TextTipAppearance = TipAppearance4
        Me.sprKVP.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprKVP.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprKVP_Sheet1
        '
        Me.sprKVP_Sheet1.Reset()
        Me.sprKVP_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprKVP_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprKVP_Sheet1.ColumnCount = 10
        Me.sprKVP_Sheet1.RowCount = 1
        Me.sprKVP_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "FD from"
        Me.sprKVP_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Purchase Date (dd/MM/yyyy)"
        Me.sprKVP_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Purchase Amount"
        Me.sprKVP_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Years"
        Me.sprKVP_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Months"
        Me.sprKVP_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Days"
        Me.sprKVP_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Rate %"
        Me.sprKVP_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Interest Amount"
        Me.sprKVP_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Maturity Amount"
        Me.sprKVP_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprKVP_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprKVP_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprKVP_Sheet1.Columns.Get(0).Visible = False
        Me.sprKVP_Sheet1.Columns.Get(0).Width = 27.0!
        Me.sprKVP_Sheet1.Columns.Get(1).Label = "FD from"
        Me.sprKVP_Sheet1.Columns.Get(1).Width = 139.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprKVP_Sheet1.Columns.Get(2).CellType = MaskCellType2
        Me.sprKVP_Sheet1.Columns.Get(2).Label = "Purchase Date (dd/MM/yyyy)"
        Me.sprKVP_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKVP_Sheet1.Columns.Get(2).Width = 100.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.ShowSeparator = True
        Me.sprKVP_Sheet1.Columns.Get(3).CellType = NumberCellType9
        Me.sprKVP_Sheet1.Columns.Get(3).Label = "Purchase Amount"
        Me.sprKVP_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKVP_Sheet1.Columns.Get(3).Width = 109.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 100.0R
        NumberCellType10.MinimumValue = 0R
        Me.sprKVP_Sheet1.Columns.Get(4).CellType = NumberCellType10
        Me.sprKVP_Sheet1.Columns.Get(4).Label = "Years"
        Me.sprKVP_Sheet1.Columns.Get(4).Locked = True
        Me.sprKVP_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKVP_Sheet1.Columns.Get(4).Width = 51.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 12.0R
        NumberCellType11.MinimumValue = 0R
        Me.sprKVP_Sheet1.Columns.Get(5).CellType = NumberCellType11
        Me.sprKVP_Sheet1.Columns.Get(5).Label = "Months"
        Me.sprKVP_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKVP_Sheet1.Columns.Get(5).Width = 57.0!
        Me.sprKVP_Sheet1.Columns.Get(6).Label = "Days"
        Me.sprKVP_Sheet1.Columns.Get(6).Width = 41.0!
        NumberCellType12.DecimalPlaces = 2
        NumberCellType12.MaximumValue = 100.0R
        NumberCellType12.MinimumValue = 0R
        NumberCellType12.ShowSeparator = True
        Me.sprKVP_Sheet1.Columns.Get(7).CellType = NumberCellType12
        Me.sprKVP_Sheet1.Columns.Get(7).Label = "Rate %"
        Me.sprKVP_Sheet1.Columns.Get(7).Locked = True
        Me.sprKVP_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKVP_Sheet1.Columns.Get(7).Width = 38.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = 0R
        Me.sprKVP_Sheet1.Columns.Get(8).CellType = NumberCellType13
        Me.sprKVP_Sheet1.Columns.Get(8).Label = "Interest Amount"
        Me.sprKVP_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKVP_Sheet1.Columns.Get(8).Width = 76.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = 0R
        Me.sprKVP_Sheet1.Columns.Get(9).CellType = NumberCellType14
        Me.sprKVP_Sheet1.Columns.Get(9).Label = "Maturity Amount"
        Me.sprKVP_Sheet1.Columns.Get(9).Width = 101.0!
        Me.sprKVP_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprKVP_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprKVP_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprKVP_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprKVP_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprKVP_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprKVP_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbExpenses
        '
        Me.grbExpenses.Controls.Add(Me.sprOthIncomeCommonExpences)
        Me.grbExpenses.Location = New System.Drawing.Point(1013, 754)
        Me.grbExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.grbExpenses.Name = "grbExpenses"
        Me.grbExpenses.Padding = New System.Windows.Forms.Padding(4)
        Me.grbExpenses.Size = New System.Drawing.Size(140, 31)
        Me.grbExpenses.TabIndex = 11
        Me.grbExpenses.TabStop = False
        Me.grbExpenses.Text = "Expenses Details"
        Me.grbExpenses.Visible = False
        '
        'sprOthIncomeCommonExpences
        '
        Me.sprOthIncomeCommonExpences.About = "3.0.2004.2005"
        Me.sprOthIncomeCommonExpences.AccessibleDescription = "sprOthIncomeCommonExpences, Sheet1, Row 0, Column 0, "
        Me.sprOthIncomeCommonExpences.BackColor = System.Drawing.Color.Transparent
        Me.sprOthIncomeCommonExpences.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOthIncomeCommonExpences.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprOthIncomeCommonExpences.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprOthIncomeCommonExpences.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprOthIncomeCommonExpences.EditModeReplace = True
        Me.sprOthIncomeCommonExpences.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOthIncomeCommonExpences.Location = New System.Drawing.Point(4, 23)
        Me.sprOthIncomeCommonExpences.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOthIncomeCommonExpences.Name = "sprOthIncomeCommonExpences"
        Me.sprOthIncomeCommonExpences.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOthIncomeCommonExpences.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOthIncomeCommonExpences_Sheet1})
        Me.sprOthIncomeCommonExpences.Size = New System.Drawing.Size(132, 4)
        Me.sprOthIncomeCommonExpences.TabIndex = 1
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOthIncomeCommonExpences.TextTipAppearance = TipAppearance5
        Me.sprOthIncomeCommonExpences.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOthIncomeCommonExpences.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprOthIncomeCommonExpences_Sheet1
        '
        Me.sprOthIncomeCommonExpences_Sheet1.Reset()
        Me.sprOthIncomeCommonExpences_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprOthIncomeCommonExpences_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOthIncomeCommonExpences_Sheet1.ColumnCount = 2
        Me.sprOthIncomeCommonExpences_Sheet1.RowCount = 5
        Me.sprOthIncomeCommonExpences_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Expenses Discription"
        Me.sprOthIncomeCommonExpences_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprOthIncomeCommonExpences_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOthIncomeCommonExpences_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"Bank charges paid", "Interest paid", "Bank interest paid", "Interest paid to party", "Professional tax paid", "Professional fees paid", "Rent paid", "Telephone expenses paid", "Electricity expenses paid", "Depreciation", "Dividend u/s 57(i)", "Income claimed for relief from taxation u/s 89A"}
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 15
        ComboBoxCellType2.MaxLength = 500
        Me.sprOthIncomeCommonExpences_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprOthIncomeCommonExpences_Sheet1.Columns.Get(0).Label = "Expenses Discription"
        Me.sprOthIncomeCommonExpences_Sheet1.Columns.Get(0).Width = 304.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 0R
        NumberCellType15.ShowSeparator = True
        Me.sprOthIncomeCommonExpences_Sheet1.Columns.Get(1).CellType = NumberCellType15
        Me.sprOthIncomeCommonExpences_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprOthIncomeCommonExpences_Sheet1.Columns.Get(1).Width = 104.0!
        Me.sprOthIncomeCommonExpences_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprOthIncomeCommonExpences_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprOthIncomeCommonExpences_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOthIncomeCommonExpences_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprOthIncomeCommonExpences_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOthIncomeCommonExpences_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprOthIncomeCommonExpences_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(1105, 358)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(331, 190)
        Me.Label21.TabIndex = 295
        Me.Label21.Text = resources.GetString("Label21.Text")
        '
        'picPreviousData
        '
        Me.picPreviousData.BackgroundImage = My.Resources.Resources.PreviousYear
        Me.picPreviousData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPreviousData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreviousData.Location = New System.Drawing.Point(71, 295)
        Me.picPreviousData.Margin = New System.Windows.Forms.Padding(4)
        Me.picPreviousData.Name = "picPreviousData"
        Me.picPreviousData.Size = New System.Drawing.Size(34, 24)
        Me.picPreviousData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreviousData.TabIndex = 292
        Me.picPreviousData.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPreviousData, "View Previous Year Data [Alt+Y]")
        '
        'txtWinningLot
        '
        Me.txtWinningLot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWinningLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtWinningLot.Location = New System.Drawing.Point(800, 325)
        Me.txtWinningLot.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWinningLot.Name = "txtWinningLot"
        Me.txtWinningLot.ReadOnly = True
        Me.txtWinningLot.Size = New System.Drawing.Size(151, 26)
        Me.txtWinningLot.TabIndex = 41
        Me.txtWinningLot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(655, 327)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(125, 18)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Winning Lottery"
        '
        'txtIncOS
        '
        Me.txtIncOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncOS.Location = New System.Drawing.Point(799, 293)
        Me.txtIncOS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncOS.Name = "txtIncOS"
        Me.txtIncOS.ReadOnly = True
        Me.txtIncOS.Size = New System.Drawing.Size(153, 26)
        Me.txtIncOS.TabIndex = 38
        Me.txtIncOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCloseMinorIncome
        '
        Me.lblCloseMinorIncome.AutoSize = True
        Me.lblCloseMinorIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseMinorIncome.ForeColor = System.Drawing.Color.Blue
        Me.lblCloseMinorIncome.Location = New System.Drawing.Point(348, 326)
        Me.lblCloseMinorIncome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCloseMinorIncome.Name = "lblCloseMinorIncome"
        Me.lblCloseMinorIncome.Size = New System.Drawing.Size(274, 20)
        Me.lblCloseMinorIncome.TabIndex = 34
        Me.lblCloseMinorIncome.Text = "Save and Close Minor's Income"
        Me.lblCloseMinorIncome.Visible = False
        '
        'grbNote
        '
        Me.grbNote.Controls.Add(Me.lblNote)
        Me.grbNote.ForeColor = System.Drawing.Color.Maroon
        Me.grbNote.Location = New System.Drawing.Point(21, 654)
        Me.grbNote.Margin = New System.Windows.Forms.Padding(4)
        Me.grbNote.Name = "grbNote"
        Me.grbNote.Padding = New System.Windows.Forms.Padding(4)
        Me.grbNote.Size = New System.Drawing.Size(1284, 86)
        Me.grbNote.TabIndex = 33
        Me.grbNote.TabStop = False
        Me.grbNote.Text = "Note"
        '
        'lblNote
        '
        Me.lblNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Maroon
        Me.lblNote.Location = New System.Drawing.Point(4, 23)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(1276, 59)
        Me.lblNote.TabIndex = 9
        Me.lblNote.Text = "Note"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.picNext)
        Me.Panel2.Controls.Add(Me.grbCrtl)
        Me.Panel2.Controls.Add(Me.TStButom)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 803)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1534, 52)
        Me.Panel2.TabIndex = 29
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
        Me.ToolTip1.SetToolTip(Me.picNext, "Click here for Income head menu")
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
        Me.grbCrtl.Controls.Add(Me.btnDeduction)
        Me.grbCrtl.Controls.Add(Me.btnOS)
        Me.grbCrtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCrtl.Location = New System.Drawing.Point(55, -5)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(13, 57)
        Me.grbCrtl.TabIndex = 49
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
        'btnDeduction
        '
        Me.btnDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeduction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeduction.Location = New System.Drawing.Point(897, 18)
        Me.btnDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeduction.Name = "btnDeduction"
        Me.btnDeduction.Size = New System.Drawing.Size(53, 27)
        Me.btnDeduction.TabIndex = 27
        Me.btnDeduction.Text = "F11"
        Me.btnDeduction.UseVisualStyleBackColor = False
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
        'TStButom
        '
        Me.TStButom.BackColor = System.Drawing.Color.Transparent
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.None
        Me.TStButom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TStButom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbTDS, Me.TsbComputation, Me.TsbReturn, Me.TsbBack, Me.TsbNext, Me.TsbHome})
        Me.TStButom.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.TStButom.Location = New System.Drawing.Point(964, 7)
        Me.TStButom.Name = "TStButom"
        Me.TStButom.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TStButom.Size = New System.Drawing.Size(223, 35)
        Me.TStButom.TabIndex = 48
        Me.TStButom.Text = "ToolStrip1"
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
        'grbClubbing
        '
        Me.grbClubbing.Controls.Add(Me.txtOSSON_Wife)
        Me.grbClubbing.Controls.Add(Me.txtOSSpouseAdequate)
        Me.grbClubbing.Controls.Add(Me.txtOSSubStantial)
        Me.grbClubbing.Controls.Add(Me.txtOthPerTaxableIncomeTotal)
        Me.grbClubbing.Controls.Add(Me.txtAssetToSunsWife)
        Me.grbClubbing.Controls.Add(Me.txtAssetToSpouce)
        Me.grbClubbing.Controls.Add(Me.txtSpouceIncome)
        Me.grbClubbing.Controls.Add(Me.Label7)
        Me.grbClubbing.Controls.Add(Me.Label6)
        Me.grbClubbing.Controls.Add(Me.Label5)
        Me.grbClubbing.Controls.Add(Me.Label4)
        Me.grbClubbing.Controls.Add(Me.sprMinorIncome)
        Me.grbClubbing.Location = New System.Drawing.Point(20, 357)
        Me.grbClubbing.Margin = New System.Windows.Forms.Padding(4)
        Me.grbClubbing.Name = "grbClubbing"
        Me.grbClubbing.Padding = New System.Windows.Forms.Padding(4)
        Me.grbClubbing.Size = New System.Drawing.Size(1073, 294)
        Me.grbClubbing.TabIndex = 12
        Me.grbClubbing.TabStop = False
        Me.grbClubbing.Text = "Clubbing of Income (Income of minor child)"
        '
        'txtOSSON_Wife
        '
        Me.txtOSSON_Wife.BackColor = System.Drawing.Color.Transparent
        Me.txtOSSON_Wife.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.txtOSSON_Wife.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtOSSON_Wife.Location = New System.Drawing.Point(883, 225)
        Me.txtOSSON_Wife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOSSON_Wife.Name = "txtOSSON_Wife"
        Me.txtOSSON_Wife.Size = New System.Drawing.Size(45, 31)
        Me.txtOSSON_Wife.TabIndex = 19
        Me.txtOSSON_Wife.Text = "...."
        Me.ToolTip1.SetToolTip(Me.txtOSSON_Wife, "Click here for details")
        Me.txtOSSON_Wife.UseVisualStyleBackColor = False
        '
        'txtOSSpouseAdequate
        '
        Me.txtOSSpouseAdequate.BackColor = System.Drawing.Color.Transparent
        Me.txtOSSpouseAdequate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.txtOSSpouseAdequate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtOSSpouseAdequate.Location = New System.Drawing.Point(883, 194)
        Me.txtOSSpouseAdequate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOSSpouseAdequate.Name = "txtOSSpouseAdequate"
        Me.txtOSSpouseAdequate.Size = New System.Drawing.Size(45, 28)
        Me.txtOSSpouseAdequate.TabIndex = 18
        Me.txtOSSpouseAdequate.Text = "...."
        Me.ToolTip1.SetToolTip(Me.txtOSSpouseAdequate, "Click here for details")
        Me.txtOSSpouseAdequate.UseVisualStyleBackColor = False
        '
        'txtOSSubStantial
        '
        Me.txtOSSubStantial.BackColor = System.Drawing.Color.Transparent
        Me.txtOSSubStantial.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.txtOSSubStantial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtOSSubStantial.Location = New System.Drawing.Point(883, 162)
        Me.txtOSSubStantial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOSSubStantial.Name = "txtOSSubStantial"
        Me.txtOSSubStantial.Size = New System.Drawing.Size(45, 28)
        Me.txtOSSubStantial.TabIndex = 17
        Me.txtOSSubStantial.Text = "...."
        Me.ToolTip1.SetToolTip(Me.txtOSSubStantial, "Click here for details")
        Me.txtOSSubStantial.UseVisualStyleBackColor = False
        '
        'txtOthPerTaxableIncomeTotal
        '
        Me.txtOthPerTaxableIncomeTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthPerTaxableIncomeTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOthPerTaxableIncomeTotal.Location = New System.Drawing.Point(751, 257)
        Me.txtOthPerTaxableIncomeTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOthPerTaxableIncomeTotal.Name = "txtOthPerTaxableIncomeTotal"
        Me.txtOthPerTaxableIncomeTotal.Size = New System.Drawing.Size(127, 23)
        Me.txtOthPerTaxableIncomeTotal.TabIndex = 16
        Me.txtOthPerTaxableIncomeTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAssetToSunsWife
        '
        Me.txtAssetToSunsWife.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssetToSunsWife.Location = New System.Drawing.Point(751, 226)
        Me.txtAssetToSunsWife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAssetToSunsWife.Name = "txtAssetToSunsWife"
        Me.txtAssetToSunsWife.Size = New System.Drawing.Size(127, 26)
        Me.txtAssetToSunsWife.TabIndex = 15
        Me.txtAssetToSunsWife.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAssetToSpouce
        '
        Me.txtAssetToSpouce.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssetToSpouce.Location = New System.Drawing.Point(751, 194)
        Me.txtAssetToSpouce.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAssetToSpouce.Name = "txtAssetToSpouce"
        Me.txtAssetToSpouce.Size = New System.Drawing.Size(127, 26)
        Me.txtAssetToSpouce.TabIndex = 14
        Me.txtAssetToSpouce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSpouceIncome
        '
        Me.txtSpouceIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSpouceIncome.Location = New System.Drawing.Point(751, 164)
        Me.txtSpouceIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSpouceIncome.Name = "txtSpouceIncome"
        Me.txtSpouceIncome.Size = New System.Drawing.Size(127, 26)
        Me.txtSpouceIncome.TabIndex = 13
        Me.txtSpouceIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(533, 257)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(196, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Income of Other Persons"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 226)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(700, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "3. Asset transferred to son's &wife by the assessee otherwise than for adequate " & _
            "consideration"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 194)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(707, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "2. Asset &transferred to the spouse by the assessee otherwise than for adequate c" & _
            "onsideration"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 166)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(669, 20)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "1. Income to the s&pouse from a concern in which the assessee has a substantial i" & _
            "nterest"
        '
        'sprMinorIncome
        '
        Me.sprMinorIncome.About = "3.0.2004.2005"
        Me.sprMinorIncome.AccessibleDescription = "sprMinorIncome, Sheet1, Row 0, Column 0, "
        Me.sprMinorIncome.BackColor = System.Drawing.Color.Transparent
        Me.sprMinorIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprMinorIncome.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprMinorIncome.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprMinorIncome.EditModeReplace = True
        Me.sprMinorIncome.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprMinorIncome.Location = New System.Drawing.Point(13, 23)
        Me.sprMinorIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.sprMinorIncome.Name = "sprMinorIncome"
        Me.sprMinorIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprMinorIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMinorIncome_Sheet1})
        Me.sprMinorIncome.Size = New System.Drawing.Size(1042, 128)
        Me.sprMinorIncome.TabIndex = 1
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprMinorIncome.TextTipAppearance = TipAppearance6
        Me.sprMinorIncome.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprMinorIncome.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprMinorIncome_Sheet1
        '
        Me.sprMinorIncome_Sheet1.Reset()
        Me.sprMinorIncome_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprMinorIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprMinorIncome_Sheet1.ColumnCount = 8
        Me.sprMinorIncome_Sheet1.RowCount = 10
        Me.sprMinorIncome_Sheet1.Cells.Get(0, 3).Note = "Relation with TaxPayer"
        Me.sprMinorIncome_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprMinorIncome_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprMinorIncome_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Aadhar No"
        Me.sprMinorIncome_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Relation"
        Me.sprMinorIncome_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Nature of Income"
        Me.sprMinorIncome_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Income"
        Me.sprMinorIncome_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Bank Saving Int for 80TTA"
        Me.sprMinorIncome_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "115BBDAIncome"
        Me.sprMinorIncome_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprMinorIncome_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprMinorIncome_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprMinorIncome_Sheet1.Columns.Get(0).Width = 188.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "UUUUU####U"
        Me.sprMinorIncome_Sheet1.Columns.Get(1).CellType = MaskCellType3
        Me.sprMinorIncome_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprMinorIncome_Sheet1.Columns.Get(1).Width = 101.0!
        TextCellType4.MaxLength = 12
        Me.sprMinorIncome_Sheet1.Columns.Get(2).CellType = TextCellType4
        Me.sprMinorIncome_Sheet1.Columns.Get(2).Label = "Aadhar No"
        Me.sprMinorIncome_Sheet1.Columns.Get(2).Width = 101.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.Items = New String() {"Son", "Daughter"}
        Me.sprMinorIncome_Sheet1.Columns.Get(3).CellType = ComboBoxCellType3
        Me.sprMinorIncome_Sheet1.Columns.Get(3).Label = "Relation"
        Me.sprMinorIncome_Sheet1.Columns.Get(3).Width = 99.0!
        TextCellType5.MaxLength = 0
        Me.sprMinorIncome_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprMinorIncome_Sheet1.Columns.Get(4).Label = "Nature of Income"
        Me.sprMinorIncome_Sheet1.Columns.Get(4).Width = 161.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Details"
        Me.sprMinorIncome_Sheet1.Columns.Get(5).CellType = ButtonCellType1
        Me.sprMinorIncome_Sheet1.Columns.Get(5).Label = "Income"
        Me.sprMinorIncome_Sheet1.Columns.Get(5).Width = 77.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 0R
        Me.sprMinorIncome_Sheet1.Columns.Get(6).CellType = NumberCellType16
        Me.sprMinorIncome_Sheet1.Columns.Get(6).Label = "Bank Saving Int for 80TTA"
        Me.sprMinorIncome_Sheet1.Columns.Get(6).Width = 91.0!
        Me.sprMinorIncome_Sheet1.Columns.Get(7).Label = "115BBDAIncome"
        Me.sprMinorIncome_Sheet1.Columns.Get(7).Width = 108.0!
        Me.sprMinorIncome_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprMinorIncome_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprMinorIncome_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprMinorIncome_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprMinorIncome_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprMinorIncome_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprMinorIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnCommonExpenses
        '
        Me.btnCommonExpenses.BackColor = System.Drawing.Color.Transparent
        Me.btnCommonExpenses.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCommonExpenses.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCommonExpenses.Location = New System.Drawing.Point(1260, 293)
        Me.btnCommonExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCommonExpenses.Name = "btnCommonExpenses"
        Me.btnCommonExpenses.Size = New System.Drawing.Size(45, 28)
        Me.btnCommonExpenses.TabIndex = 10
        Me.btnCommonExpenses.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnCommonExpenses, "Expenses Details (Open / Close)")
        Me.btnCommonExpenses.UseVisualStyleBackColor = False
        '
        'txtOthIncomeCommonExpences
        '
        Me.txtOthIncomeCommonExpences.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthIncomeCommonExpences.Location = New System.Drawing.Point(1105, 293)
        Me.txtOthIncomeCommonExpences.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOthIncomeCommonExpences.Name = "txtOthIncomeCommonExpences"
        Me.txtOthIncomeCommonExpences.ReadOnly = True
        Me.txtOthIncomeCommonExpences.Size = New System.Drawing.Size(153, 26)
        Me.txtOthIncomeCommonExpences.TabIndex = 9
        Me.txtOthIncomeCommonExpences.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(955, 297)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Expenses Detail"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1000, 327)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 18)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "OS Income"
        '
        'txtRaceHorsesProfit
        '
        Me.txtRaceHorsesProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRaceHorsesProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtRaceHorsesProfit.Location = New System.Drawing.Point(451, 322)
        Me.txtRaceHorsesProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRaceHorsesProfit.Name = "txtRaceHorsesProfit"
        Me.txtRaceHorsesProfit.ReadOnly = True
        Me.txtRaceHorsesProfit.Size = New System.Drawing.Size(133, 26)
        Me.txtRaceHorsesProfit.TabIndex = 6
        Me.txtRaceHorsesProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(324, 327)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Race Horses"
        '
        'txtTotalIncome
        '
        Me.txtTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtTotalIncome.Location = New System.Drawing.Point(315, 293)
        Me.txtTotalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalIncome.Name = "txtTotalIncome"
        Me.txtTotalIncome.ReadOnly = True
        Me.txtTotalIncome.Size = New System.Drawing.Size(133, 26)
        Me.txtTotalIncome.TabIndex = 0
        Me.txtTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtExpenses
        '
        Me.txtExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExpenses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtExpenses.Location = New System.Drawing.Point(451, 293)
        Me.txtExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExpenses.Name = "txtExpenses"
        Me.txtExpenses.ReadOnly = True
        Me.txtExpenses.Size = New System.Drawing.Size(133, 26)
        Me.txtExpenses.TabIndex = 3
        Me.txtExpenses.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthIncTotalTaxableIncome
        '
        Me.txtOthIncTotalTaxableIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthIncTotalTaxableIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtOthIncTotalTaxableIncome.Location = New System.Drawing.Point(1105, 324)
        Me.txtOthIncTotalTaxableIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOthIncTotalTaxableIncome.Name = "txtOthIncTotalTaxableIncome"
        Me.txtOthIncTotalTaxableIncome.ReadOnly = True
        Me.txtOthIncTotalTaxableIncome.Size = New System.Drawing.Size(153, 24)
        Me.txtOthIncTotalTaxableIncome.TabIndex = 2
        Me.txtOthIncTotalTaxableIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCustomise
        '
        Me.btnCustomise.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCustomise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustomise.Location = New System.Drawing.Point(21, 294)
        Me.btnCustomise.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCustomise.Name = "btnCustomise"
        Me.btnCustomise.Size = New System.Drawing.Size(41, 28)
        Me.btnCustomise.TabIndex = 1
        Me.btnCustomise.Text = "....."
        Me.ToolTip1.SetToolTip(Me.btnCustomise, "Click here to enter Customise item")
        Me.btnCustomise.UseVisualStyleBackColor = True
        '
        'sprOthIncome
        '
        Me.sprOthIncome.About = "3.0.2004.2005"
        Me.sprOthIncome.AccessibleDescription = "sprOthIncome, Sheet1, Row 0, Column 0, "
        Me.sprOthIncome.BackColor = System.Drawing.Color.Transparent
        Me.sprOthIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOthIncome.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprOthIncome.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprOthIncome.EditModeReplace = True
        Me.sprOthIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOthIncome.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOthIncome.Location = New System.Drawing.Point(4, 11)
        Me.sprOthIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOthIncome.Name = "sprOthIncome"
        Me.sprOthIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOthIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOthIncome_Sheet1})
        Me.sprOthIncome.Size = New System.Drawing.Size(1334, 274)
        Me.sprOthIncome.TabIndex = 0
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOthIncome.TextTipAppearance = TipAppearance7
        Me.sprOthIncome.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOthIncome.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprOthIncome_Sheet1
        '
        Me.sprOthIncome_Sheet1.Reset()
        Me.sprOthIncome_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprOthIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOthIncome_Sheet1.ColumnCount = 8
        Me.sprOthIncome_Sheet1.RowCount = 10
        Me.sprOthIncome_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprOthIncome_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Source"
        Me.sprOthIncome_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "  "
        Me.sprOthIncome_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Income"
        Me.sprOthIncome_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Expenses"
        Me.sprOthIncome_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Expenses Description"
        Me.sprOthIncome_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Taxable Income"
        Me.sprOthIncome_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Remark"
        Me.sprOthIncome_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "  "
        Me.sprOthIncome_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOthIncome_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType4.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Editable = True
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 20
        ComboBoxCellType4.MaxLength = 500
        Me.sprOthIncome_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
        Me.sprOthIncome_Sheet1.Columns.Get(0).Label = "Income Source"
        Me.sprOthIncome_Sheet1.Columns.Get(0).Width = 203.0!
        Me.sprOthIncome_Sheet1.Columns.Get(1).Label = "  "
        Me.sprOthIncome_Sheet1.Columns.Get(1).Width = 25.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.FixedPoint = False
        NumberCellType17.MaximumValue = 10000000000.0R
        NumberCellType17.MinimumValue = -10000000.0R
        NumberCellType17.ShowSeparator = True
        Me.sprOthIncome_Sheet1.Columns.Get(2).CellType = NumberCellType17
        Me.sprOthIncome_Sheet1.Columns.Get(2).Label = "Income"
        Me.sprOthIncome_Sheet1.Columns.Get(2).Width = 90.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 100000000000.0R
        NumberCellType18.MinimumValue = -10000000.0R
        NumberCellType18.ShowSeparator = True
        Me.sprOthIncome_Sheet1.Columns.Get(3).CellType = NumberCellType18
        Me.sprOthIncome_Sheet1.Columns.Get(3).Label = "Expenses"
        Me.sprOthIncome_Sheet1.Columns.Get(3).Width = 90.0!
        Me.sprOthIncome_Sheet1.Columns.Get(4).Label = "Expenses Description"
        Me.sprOthIncome_Sheet1.Columns.Get(4).Width = 157.0!
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999.0R
        NumberCellType19.MinimumValue = -10000000.0R
        NumberCellType19.ShowSeparator = True
        Me.sprOthIncome_Sheet1.Columns.Get(5).CellType = NumberCellType19
        Me.sprOthIncome_Sheet1.Columns.Get(5).Label = "Taxable Income"
        Me.sprOthIncome_Sheet1.Columns.Get(5).Locked = True
        Me.sprOthIncome_Sheet1.Columns.Get(5).Width = 120.0!
        Me.sprOthIncome_Sheet1.Columns.Get(6).Label = "Remark"
        Me.sprOthIncome_Sheet1.Columns.Get(6).Width = 224.0!
        Me.sprOthIncome_Sheet1.Columns.Get(7).Label = "  "
        Me.sprOthIncome_Sheet1.Columns.Get(7).Visible = False
        Me.sprOthIncome_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprOthIncome_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprOthIncome_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOthIncome_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprOthIncome_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOthIncome_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprOthIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'frmOtherSource
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1555, 846)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmOtherSource"
        Me.Text = "TaxPro - Income from Other Sources"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grbImmovable.ResumeLayout(False)
        Me.grbImmovable.PerformLayout()
        CType(Me.sprImovableProperty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprImovableProperty_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbVoluntary.ResumeLayout(False)
        CType(Me.sprVC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprVC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbAINSC.ResumeLayout(False)
        Me.grbAINSC.PerformLayout()
        CType(Me.sprAINSC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAINSC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbKVP.ResumeLayout(False)
        Me.grbKVP.PerformLayout()
        CType(Me.sprKVP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKVP_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbExpenses.ResumeLayout(False)
        CType(Me.sprOthIncomeCommonExpences, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOthIncomeCommonExpences_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbNote.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        Me.grbClubbing.ResumeLayout(False)
        Me.grbClubbing.PerformLayout()
        CType(Me.sprMinorIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprMinorIncome_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOthIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOthIncome_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
