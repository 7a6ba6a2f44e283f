Partial Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBalanceSheet_PL))
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx540", "DataAreaDefault")
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2068", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2187")
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2300")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2402")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2474")
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2358")
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2583")
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font2819")
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2852")
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2890")
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2939")
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3260")
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3358")
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3429")
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3223")
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3820")
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3868")
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color231")
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3016")
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static543")
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3087")
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color895")
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2951")
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3279")
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3509")
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3558")
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3607")
        Dim NamedStyle29 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3678")
        Dim NamedStyle30 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1135")
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle31 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static657")
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle32 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static707")
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle33 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button844")
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NamedStyle34 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3313")
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle35 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2668")
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.btnTally = New System.Windows.Forms.Button
        Me.btnIAS = New System.Windows.Forms.Button
        Me.btnViolet = New System.Windows.Forms.Button
        Me.btnGreen = New System.Windows.Forms.Button
        Me.btnPLAccount = New System.Windows.Forms.Button
        Me.btnFinalAccount2 = New System.Windows.Forms.Button
        Me.btnFinalAccount1 = New System.Windows.Forms.Button
        Me.btnDepreciation = New System.Windows.Forms.Button
        Me.btnBalanceSheet = New System.Windows.Forms.Button
        Me.cboFY = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlBS = New System.Windows.Forms.Panel
        Me.picUpdateBussNameBS = New System.Windows.Forms.PictureBox
        Me.picAddBussNameBS = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnBSImport = New System.Windows.Forms.Button
        Me.sprBalSheetInd = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsertRowAbove = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHtml = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPDF = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToWordOnlyDataRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MultiplePreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToWordIfAmountGreaterThanZeroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToWordIncludePreviousYearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewPreviousYearBalanceSheetDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.sprBalSheetInd_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.sprBSComp = New FarPoint.Win.Spread.FpSpread
        Me.sprBSComp_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.sprBSFirm = New FarPoint.Win.Spread.FpSpread
        Me.sprBSFirm_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnSaveBS = New System.Windows.Forms.Button
        Me.btnDeleteBS = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboBusinessBS = New System.Windows.Forms.ComboBox
        Me.txtProfitAfterTaxBS = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlDepreciation = New System.Windows.Forms.Panel
        Me.chkeditdep = New System.Windows.Forms.CheckBox
        Me.chkDepAutoPopulate = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.pnlDepreciation1 = New System.Windows.Forms.Panel
        Me.lbldepnote = New System.Windows.Forms.Label
        Me.BtnRefreshCal = New System.Windows.Forms.Button
        Me.lblDepAssetMaster = New System.Windows.Forms.LinkLabel
        Me.txtDepName = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.txtDepDate = New System.Windows.Forms.TextBox
        Me.btnDepreciationSave = New System.Windows.Forms.Button
        Me.sprDepChart = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteSelectedRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Preview2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.sprDepChart_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtComNetBlock = New System.Windows.Forms.TextBox
        Me.txtComDep = New System.Windows.Forms.TextBox
        Me.txtComSalvage = New System.Windows.Forms.TextBox
        Me.txtComSale = New System.Windows.Forms.TextBox
        Me.txtComAddition = New System.Windows.Forms.TextBox
        Me.txtComWDV = New System.Windows.Forms.TextBox
        Me.txtComPurchase = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtClosingBal = New System.Windows.Forms.TextBox
        Me.txtTotalDepriciation = New System.Windows.Forms.TextBox
        Me.txtHalfRate2 = New System.Windows.Forms.TextBox
        Me.txtTotalValue = New System.Windows.Forms.TextBox
        Me.txtSTCG = New System.Windows.Forms.TextBox
        Me.txtFullRate2 = New System.Windows.Forms.TextBox
        Me.txtHalfRate1 = New System.Windows.Forms.TextBox
        Me.txtFullRate1 = New System.Windows.Forms.TextBox
        Me.txtSalesConsideration = New System.Windows.Forms.TextBox
        Me.pnlDepreciation2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnExpand = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboDep2FY = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.sprDepChart2 = New FarPoint.Win.Spread.FpSpread
        Me.sprDepChart2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnlPL = New System.Windows.Forms.Panel
        Me.picUpdateBussName = New System.Windows.Forms.PictureBox
        Me.picAddBussName = New System.Windows.Forms.PictureBox
        Me.sprPLAccountInd = New FarPoint.Win.Spread.FpSpread
        Me.sprPLAccountInd_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnPLImport = New System.Windows.Forms.Button
        Me.sprPLComp = New FarPoint.Win.Spread.FpSpread
        Me.sprPLComp_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.sprPLFirm = New FarPoint.Win.Spread.FpSpread
        Me.sprPLFirm_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboBusinessPL = New System.Windows.Forms.ComboBox
        Me.txtProfitAfterTaxPL = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnSavePL = New System.Windows.Forms.Button
        Me.btnDeletePL = New System.Windows.Forms.Button
        Me.grbBSDetail = New System.Windows.Forms.GroupBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtBSTotal = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.sprBSDetails = New FarPoint.Win.Spread.FpSpread
        Me.sprBSDetails_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.lblHD = New System.Windows.Forms.Label
        Me.pnlHoriBSPL = New System.Windows.Forms.Panel
        Me.grbGrossBlock = New System.Windows.Forms.GroupBox
        Me.txtGorssExit = New System.Windows.Forms.Button
        Me.btnGrossSave = New System.Windows.Forms.Button
        Me.sprGrossBlock = New FarPoint.Win.Spread.FpSpread
        Me.sprGrossBlock_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtLessDepr = New System.Windows.Forms.TextBox
        Me.txtClosingWDV = New System.Windows.Forms.TextBox
        Me.txtOpeningWDV = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblTemp = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkRoundoff = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.pnlBS.SuspendLayout()
        CType(Me.picUpdateBussNameBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddBussNameBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBalSheetInd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprBalSheetInd_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSComp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSFirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSFirm_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDepreciation.SuspendLayout()
        Me.pnlDepreciation1.SuspendLayout()
        CType(Me.sprDepChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.sprDepChart_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDepreciation2.SuspendLayout()
        CType(Me.sprDepChart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDepChart2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pnlPL.SuspendLayout()
        CType(Me.picUpdateBussName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddBussName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPLAccountInd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPLAccountInd_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPLComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPLComp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPLFirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPLFirm_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbBSDetail.SuspendLayout()
        CType(Me.sprBSDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbGrossBlock.SuspendLayout()
        CType(Me.sprGrossBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprGrossBlock_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.LinkLabel2)
        Me.Panel1.Controls.Add(Me.btnTally)
        Me.Panel1.Controls.Add(Me.btnIAS)
        Me.Panel1.Controls.Add(Me.btnViolet)
        Me.Panel1.Controls.Add(Me.btnGreen)
        Me.Panel1.Controls.Add(Me.btnPLAccount)
        Me.Panel1.Controls.Add(Me.btnFinalAccount2)
        Me.Panel1.Controls.Add(Me.btnFinalAccount1)
        Me.Panel1.Controls.Add(Me.btnDepreciation)
        Me.Panel1.Controls.Add(Me.btnBalanceSheet)
        Me.Panel1.Controls.Add(Me.cboFY)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1768, 80)
        Me.Panel1.TabIndex = 0
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(1184, 12)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(183, 20)
        Me.LinkLabel2.TabIndex = 317
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "PL / BS Excel (New)"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Click here to Download PL and Balance Sheet excel template")
        '
        'btnTally
        '
        Me.btnTally.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTally.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTally.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnTally.Location = New System.Drawing.Point(1319, 47)
        Me.btnTally.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnTally.Name = "btnTally"
        Me.btnTally.Size = New System.Drawing.Size(122, 30)
        Me.btnTally.TabIndex = 315
        Me.btnTally.Text = "Tally Data"
        Me.ToolTip1.SetToolTip(Me.btnTally, "Click here to Import data from Tally software.")
        Me.btnTally.UseVisualStyleBackColor = True
        Me.btnTally.Visible = False
        '
        'btnIAS
        '
        Me.btnIAS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIAS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIAS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIAS.ForeColor = System.Drawing.Color.Maroon
        Me.btnIAS.Location = New System.Drawing.Point(1032, 10)
        Me.btnIAS.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnIAS.Name = "btnIAS"
        Me.btnIAS.Size = New System.Drawing.Size(141, 30)
        Me.btnIAS.TabIndex = 314
        Me.btnIAS.Text = "PL && BS ( IAS )"
        Me.ToolTip1.SetToolTip(Me.btnIAS, "Balance Sheet and P&L of Indian Accounting Standards")
        Me.btnIAS.UseVisualStyleBackColor = True
        '
        'btnViolet
        '
        Me.btnViolet.BackgroundImage = CType(resources.GetObject("btnViolet.BackgroundImage"), System.Drawing.Image)
        Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViolet.Location = New System.Drawing.Point(1224, 43)
        Me.btnViolet.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.Size = New System.Drawing.Size(33, 28)
        Me.btnViolet.TabIndex = 282
        Me.btnViolet.Text = "Button2"
        Me.btnViolet.UseVisualStyleBackColor = True
        Me.btnViolet.Visible = False
        '
        'btnGreen
        '
        Me.btnGreen.BackgroundImage = CType(resources.GetObject("btnGreen.BackgroundImage"), System.Drawing.Image)
        Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGreen.Location = New System.Drawing.Point(1186, 43)
        Me.btnGreen.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.Size = New System.Drawing.Size(31, 28)
        Me.btnGreen.TabIndex = 281
        Me.btnGreen.Text = "Button1"
        Me.btnGreen.UseVisualStyleBackColor = True
        Me.btnGreen.Visible = False
        '
        'btnPLAccount
        '
        Me.btnPLAccount.BackColor = System.Drawing.Color.Transparent
        Me.btnPLAccount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPLAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPLAccount.Location = New System.Drawing.Point(328, 10)
        Me.btnPLAccount.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnPLAccount.Name = "btnPLAccount"
        Me.btnPLAccount.Size = New System.Drawing.Size(151, 30)
        Me.btnPLAccount.TabIndex = 1
        Me.btnPLAccount.Text = "P && L Account [F2]"
        Me.ToolTip1.SetToolTip(Me.btnPLAccount, "Profit & Loss Account  [Alt+F2]")
        Me.btnPLAccount.UseVisualStyleBackColor = False
        '
        'btnFinalAccount2
        '
        Me.btnFinalAccount2.BackColor = System.Drawing.Color.Transparent
        Me.btnFinalAccount2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFinalAccount2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinalAccount2.Location = New System.Drawing.Point(650, 10)
        Me.btnFinalAccount2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnFinalAccount2.Name = "btnFinalAccount2"
        Me.btnFinalAccount2.Size = New System.Drawing.Size(221, 30)
        Me.btnFinalAccount2.TabIndex = 4
        Me.btnFinalAccount2.Text = "BS && PL (Horizontal Format)[F5]"
        Me.ToolTip1.SetToolTip(Me.btnFinalAccount2, "Balance Sheet and Profit & Loss A/c in Horizontal Format  [Alt+F5]")
        Me.btnFinalAccount2.UseVisualStyleBackColor = False
        '
        'btnFinalAccount1
        '
        Me.btnFinalAccount1.BackColor = System.Drawing.Color.Transparent
        Me.btnFinalAccount1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFinalAccount1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinalAccount1.Location = New System.Drawing.Point(877, 10)
        Me.btnFinalAccount1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnFinalAccount1.Name = "btnFinalAccount1"
        Me.btnFinalAccount1.Size = New System.Drawing.Size(151, 30)
        Me.btnFinalAccount1.TabIndex = 3
        Me.btnFinalAccount1.Text = "Final Accounts [F6]"
        Me.ToolTip1.SetToolTip(Me.btnFinalAccount1, "Financial Account  [Alt+F6]")
        Me.btnFinalAccount1.UseVisualStyleBackColor = False
        '
        'btnDepreciation
        '
        Me.btnDepreciation.BackColor = System.Drawing.Color.Transparent
        Me.btnDepreciation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDepreciation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDepreciation.Location = New System.Drawing.Point(480, 10)
        Me.btnDepreciation.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnDepreciation.Name = "btnDepreciation"
        Me.btnDepreciation.Size = New System.Drawing.Size(167, 30)
        Me.btnDepreciation.TabIndex = 2
        Me.btnDepreciation.Text = "Depreciation Chart[F3]"
        Me.ToolTip1.SetToolTip(Me.btnDepreciation, "Depreciation Sheet  [Alt+F3]")
        Me.btnDepreciation.UseVisualStyleBackColor = False
        '
        'btnBalanceSheet
        '
        Me.btnBalanceSheet.BackColor = System.Drawing.Color.Transparent
        Me.btnBalanceSheet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBalanceSheet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBalanceSheet.Location = New System.Drawing.Point(176, 10)
        Me.btnBalanceSheet.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnBalanceSheet.Name = "btnBalanceSheet"
        Me.btnBalanceSheet.Size = New System.Drawing.Size(151, 30)
        Me.btnBalanceSheet.TabIndex = 0
        Me.btnBalanceSheet.Text = "Balance Sheet [F1]"
        Me.ToolTip1.SetToolTip(Me.btnBalanceSheet, "Balance Sheet  [Alt+F1]")
        Me.btnBalanceSheet.UseVisualStyleBackColor = False
        '
        'cboFY
        '
        Me.cboFY.AutoCompleteCustomSource.AddRange(New String() {"2006-2007", "2007-2008", "2008-2009", "2009-2010", "2010-2011", "2011-2012", "2012-2013", "2013-2014", "2014-2015"})
        Me.cboFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFY.FormattingEnabled = True
        Me.cboFY.Location = New System.Drawing.Point(55, 10)
        Me.cboFY.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.cboFY.Name = "cboFY"
        Me.cboFY.Size = New System.Drawing.Size(110, 28)
        Me.cboFY.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 14)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "F.Y."
        '
        'pnlBS
        '
        Me.pnlBS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBS.Controls.Add(Me.picUpdateBussNameBS)
        Me.pnlBS.Controls.Add(Me.picAddBussNameBS)
        Me.pnlBS.Controls.Add(Me.Label2)
        Me.pnlBS.Controls.Add(Me.btnBSImport)
        Me.pnlBS.Controls.Add(Me.sprBalSheetInd)
        Me.pnlBS.Controls.Add(Me.sprBSComp)
        Me.pnlBS.Controls.Add(Me.sprBSFirm)
        Me.pnlBS.Controls.Add(Me.btnSaveBS)
        Me.pnlBS.Controls.Add(Me.btnDeleteBS)
        Me.pnlBS.Controls.Add(Me.Label22)
        Me.pnlBS.Controls.Add(Me.cboBusinessBS)
        Me.pnlBS.Controls.Add(Me.txtProfitAfterTaxBS)
        Me.pnlBS.Controls.Add(Me.Label7)
        Me.pnlBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBS.Location = New System.Drawing.Point(-24, 8)
        Me.pnlBS.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.pnlBS.Name = "pnlBS"
        Me.pnlBS.Size = New System.Drawing.Size(655, 785)
        Me.pnlBS.TabIndex = 279
        Me.pnlBS.Visible = False
        '
        'picUpdateBussNameBS
        '
        Me.picUpdateBussNameBS.BackgroundImage = Global.DorraRex.My.Resources.Resources.updatenew
        Me.picUpdateBussNameBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picUpdateBussNameBS.Location = New System.Drawing.Point(50, 4)
        Me.picUpdateBussNameBS.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.picUpdateBussNameBS.Name = "picUpdateBussNameBS"
        Me.picUpdateBussNameBS.Size = New System.Drawing.Size(31, 23)
        Me.picUpdateBussNameBS.TabIndex = 299
        Me.picUpdateBussNameBS.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picUpdateBussNameBS, "Update selected Business Name")
        '
        'picAddBussNameBS
        '
        Me.picAddBussNameBS.BackgroundImage = Global.DorraRex.My.Resources.Resources.Add
        Me.picAddBussNameBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAddBussNameBS.Location = New System.Drawing.Point(16, 4)
        Me.picAddBussNameBS.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.picAddBussNameBS.Name = "picAddBussNameBS"
        Me.picAddBussNameBS.Size = New System.Drawing.Size(31, 23)
        Me.picAddBussNameBS.TabIndex = 298
        Me.picAddBussNameBS.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAddBussNameBS, "Add New Business in List")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(997, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(460, 17)
        Me.Label2.TabIndex = 295
        Me.Label2.Text = "Right click on the sheet for Print / Preview and Export options."
        '
        'btnBSImport
        '
        Me.btnBSImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBSImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBSImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBSImport.Location = New System.Drawing.Point(616, 4)
        Me.btnBSImport.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnBSImport.Name = "btnBSImport"
        Me.btnBSImport.Size = New System.Drawing.Size(74, 30)
        Me.btnBSImport.TabIndex = 287
        Me.btnBSImport.Text = "&Import"
        Me.ToolTip1.SetToolTip(Me.btnBSImport, "Import data from excel file")
        Me.btnBSImport.UseVisualStyleBackColor = True
        '
        'sprBalSheetInd
        '
        Me.sprBalSheetInd.About = "3.0.2004.2005"
        Me.sprBalSheetInd.AccessibleDescription = "sprBalSheetInd, Sheet1, Row 0, Column 0, "
        Me.sprBalSheetInd.BackColor = System.Drawing.Color.Transparent
        Me.sprBalSheetInd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBalSheetInd.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBalSheetInd.EditModeReplace = True
        Me.sprBalSheetInd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalSheetInd.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBalSheetInd.Location = New System.Drawing.Point(168, 66)
        Me.sprBalSheetInd.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.sprBalSheetInd.Name = "sprBalSheetInd"
        NamedStyle1.Border = ComplexBorder1
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        TextCellType1.MaxLength = 60
        NamedStyle2.CellType = TextCellType1
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType2.Static = True
        NamedStyle4.CellType = TextCellType2
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType3.MaxLength = 60
        NamedStyle5.CellType = TextCellType3
        NamedStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.DecimalSeparator = "."
        NumberCellType1.MaximumValue = 999999999999.0R
        NumberCellType1.MinimumValue = -999999999999.0R
        NumberCellType1.Separator = ","
        NamedStyle6.CellType = NumberCellType1
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle7.Locked = True
        NamedStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.DecimalSeparator = "."
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.Separator = ","
        NamedStyle8.CellType = NumberCellType2
        NamedStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle8.Locked = True
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle9.Locked = True
        TextCellType4.Static = True
        NamedStyle10.CellType = TextCellType4
        NamedStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle10.Locked = True
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        NamedStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle11.Locked = True
        NamedStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType5.Static = True
        NamedStyle12.CellType = TextCellType5
        NamedStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle12.Locked = True
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle13.Locked = True
        TextCellType6.Static = True
        NamedStyle14.CellType = TextCellType6
        NamedStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle14.Locked = True
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType7.Static = True
        NamedStyle15.CellType = TextCellType7
        NamedStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle15.Locked = True
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        NamedStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle16.Locked = False
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType1.Text = "Details"
        ButtonCellType1.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle17.CellType = ButtonCellType1
        NamedStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle17.Locked = False
        NamedStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle20.Locked = False
        NamedStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType8.Static = True
        NamedStyle21.CellType = TextCellType8
        NamedStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle21.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle21.Locked = False
        NamedStyle21.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType9.Static = True
        NamedStyle25.CellType = TextCellType9
        NamedStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle25.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle25.Locked = False
        NamedStyle25.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle26.Locked = True
        NamedStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType10.Static = True
        NamedStyle27.CellType = TextCellType10
        NamedStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle27.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle27.Locked = True
        NamedStyle27.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType11.Static = True
        TextCellType11.WordWrap = True
        NamedStyle30.CellType = TextCellType11
        NamedStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle30.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle30.Locked = True
        NamedStyle30.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType12.Static = True
        NamedStyle31.CellType = TextCellType12
        NamedStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle31.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle31.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType13.Static = True
        NamedStyle32.CellType = TextCellType13
        NamedStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle32.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle32.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType2.Text = "Details"
        ButtonCellType2.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle33.CellType = ButtonCellType2
        NamedStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        TextCellType14.Static = True
        NamedStyle34.CellType = TextCellType14
        NamedStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle34.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle34.Locked = True
        NamedStyle34.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle35.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType15.MaxLength = 60
        NamedStyle35.CellType = TextCellType15
        NamedStyle35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle35.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle35.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8, NamedStyle9, NamedStyle10, NamedStyle11, NamedStyle12, NamedStyle13, NamedStyle14, NamedStyle15, NamedStyle16, NamedStyle17, NamedStyle18, NamedStyle19, NamedStyle20, NamedStyle21, NamedStyle22, NamedStyle23, NamedStyle24, NamedStyle25, NamedStyle26, NamedStyle27, NamedStyle28, NamedStyle29, NamedStyle30, NamedStyle31, NamedStyle32, NamedStyle33, NamedStyle34, NamedStyle35})
        Me.sprBalSheetInd.RetainSelectionBlock = False
        Me.sprBalSheetInd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBalSheetInd.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBalSheetInd_Sheet1})
        Me.sprBalSheetInd.Size = New System.Drawing.Size(58, 51)
        Me.sprBalSheetInd.TabIndex = 283
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBalSheetInd.TextTipAppearance = TipAppearance1
        Me.sprBalSheetInd.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBalSheetInd.Visible = False
        Me.sprBalSheetInd.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow, Me.mnuInsertRowAbove, Me.mnuPreview, Me.mnuPrint, Me.mnuExcel, Me.mnuHtml, Me.mnuPDF, Me.ExportToWordOnlyDataRowToolStripMenuItem, Me.MultiplePreviewToolStripMenuItem, Me.ExportToWordIfAmountGreaterThanZeroToolStripMenuItem, Me.ExportToWordIncludePreviousYearToolStripMenuItem, Me.ViewPreviousYearBalanceSheetDataToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(439, 292)
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(438, 24)
        Me.mnuDeleteRow.Text = "Delete Selected Row"
        '
        'mnuInsertRowAbove
        '
        Me.mnuInsertRowAbove.Name = "mnuInsertRowAbove"
        Me.mnuInsertRowAbove.Size = New System.Drawing.Size(438, 24)
        Me.mnuInsertRowAbove.Text = "Insert Row Above"
        Me.mnuInsertRowAbove.Visible = False
        '
        'mnuPreview
        '
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Size = New System.Drawing.Size(438, 24)
        Me.mnuPreview.Text = "Preview "
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(438, 24)
        Me.mnuPrint.Text = "Print"
        '
        'mnuExcel
        '
        Me.mnuExcel.Name = "mnuExcel"
        Me.mnuExcel.Size = New System.Drawing.Size(438, 24)
        Me.mnuExcel.Text = "Export To Excel"
        '
        'mnuHtml
        '
        Me.mnuHtml.Name = "mnuHtml"
        Me.mnuHtml.Size = New System.Drawing.Size(438, 24)
        Me.mnuHtml.Text = "Export To Html"
        '
        'mnuPDF
        '
        Me.mnuPDF.Name = "mnuPDF"
        Me.mnuPDF.Size = New System.Drawing.Size(438, 24)
        Me.mnuPDF.Text = "Export To PDF"
        '
        'ExportToWordOnlyDataRowToolStripMenuItem
        '
        Me.ExportToWordOnlyDataRowToolStripMenuItem.Name = "ExportToWordOnlyDataRowToolStripMenuItem"
        Me.ExportToWordOnlyDataRowToolStripMenuItem.Size = New System.Drawing.Size(438, 24)
        Me.ExportToWordOnlyDataRowToolStripMenuItem.Text = "Export to Word "
        '
        'MultiplePreviewToolStripMenuItem
        '
        Me.MultiplePreviewToolStripMenuItem.Name = "MultiplePreviewToolStripMenuItem"
        Me.MultiplePreviewToolStripMenuItem.Size = New System.Drawing.Size(438, 24)
        Me.MultiplePreviewToolStripMenuItem.Text = "Multiple Preview"
        Me.MultiplePreviewToolStripMenuItem.Visible = False
        '
        'ExportToWordIfAmountGreaterThanZeroToolStripMenuItem
        '
        Me.ExportToWordIfAmountGreaterThanZeroToolStripMenuItem.Name = "ExportToWordIfAmountGreaterThanZeroToolStripMenuItem"
        Me.ExportToWordIfAmountGreaterThanZeroToolStripMenuItem.Size = New System.Drawing.Size(438, 24)
        Me.ExportToWordIfAmountGreaterThanZeroToolStripMenuItem.Text = "Export To word (If Amount Greater Than Zero)"
        '
        'ExportToWordIncludePreviousYearToolStripMenuItem
        '
        Me.ExportToWordIncludePreviousYearToolStripMenuItem.Name = "ExportToWordIncludePreviousYearToolStripMenuItem"
        Me.ExportToWordIncludePreviousYearToolStripMenuItem.Size = New System.Drawing.Size(438, 24)
        Me.ExportToWordIncludePreviousYearToolStripMenuItem.Text = "Export To word (Include Previous Year)"
        '
        'ViewPreviousYearBalanceSheetDataToolStripMenuItem
        '
        Me.ViewPreviousYearBalanceSheetDataToolStripMenuItem.Name = "ViewPreviousYearBalanceSheetDataToolStripMenuItem"
        Me.ViewPreviousYearBalanceSheetDataToolStripMenuItem.Size = New System.Drawing.Size(438, 24)
        Me.ViewPreviousYearBalanceSheetDataToolStripMenuItem.Text = "View Previous Year Balance Sheet Data (For Individual)"
        '
        'sprBalSheetInd_Sheet1
        '
        Me.sprBalSheetInd_Sheet1.Reset()
        Me.sprBalSheetInd_Sheet1.SheetName = "Sheet1"
        Me.sprBalSheetInd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBalSheetInd_Sheet1.ColumnCount = 8
        Me.sprBalSheetInd_Sheet1.RowCount = 92
        TextCellType16.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 0).CellType = TextCellType16
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 0).Value = "1"
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        TextCellType17.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 1).CellType = TextCellType17
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 1).ColumnSpan = 4
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 1).Value = "Proprietor’s fund"
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType18.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 2).CellType = TextCellType18
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType19.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 3).CellType = TextCellType19
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType20.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 4).CellType = TextCellType20
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 5).StyleName = "Font2819"
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 6).Locked = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 6).TabStop = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(0, 7).VisualStyles = FarPoint.Win.VisualStyles.[Default]
        TextCellType21.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(1, 0).CellType = TextCellType21
        Me.sprBalSheetInd_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(1, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(1, 0).RowSpan = 8
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
        Me.InitializeComponentPart10()
        Me.InitializeComponentPart11()
        Me.InitializeComponentPart12()
        Me.InitializeComponentPart13()
        Me.InitializeComponentPart14()
        Me.InitializeComponentPart15()
    End Sub

#End Region
End Class
