Partial Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain19))
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.pnlmain = New System.Windows.Forms.Panel()
        Me.chk4Decimal = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grbDeemedCapital = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnDeemedCancel = New System.Windows.Forms.Button()
        Me.btnDeemedOK = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.sprDeemedCapitalGain = New FarPoint.Win.Spread.FpSpread()
        Me.cmsAddDel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDeemedCapitalGain_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDeemedLTCG = New System.Windows.Forms.TextBox()
        Me.txtDeemedTotal = New System.Windows.Forms.TextBox()
        Me.txtDeemedSTCG = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grbInvestment = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnInvestmentCancel = New System.Windows.Forms.Button()
        Me.txtTotalCGExempt = New System.Windows.Forms.TextBox()
        Me.chkMultipalExemption = New System.Windows.Forms.CheckBox()
        Me.btnInvestment = New System.Windows.Forms.Button()
        Me.sprInvestment = New FarPoint.Win.Spread.FpSpread()
        Me.sprInvestment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.grbDTAA = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnDTAAOk = New System.Windows.Forms.Button()
        Me.sprDTAA = New FarPoint.Win.Spread.FpSpread()
        Me.sprDTAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblCOA = New System.Windows.Forms.Label()
        Me.chkAutoSalePrice = New System.Windows.Forms.CheckBox()
        Me.grbCGBuyer = New System.Windows.Forms.GroupBox()
        Me.btnBuyer = New System.Windows.Forms.Button()
        Me.sprBuyer = New FarPoint.Win.Spread.FpSpread()
        Me.sprBuyer_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCapitalGain = New FarPoint.Win.Spread.FpSpread()
        Me.sprCapitalGain_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.sprCapitalGainBreakUp = New FarPoint.Win.Spread.FpSpread()
        Me.sprCapitalGainBreakUp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnExpand = New System.Windows.Forms.Button()
        Me.chk112AFill = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.picExportExcel = New System.Windows.Forms.PictureBox()
        Me.picNew = New System.Windows.Forms.PictureBox()
        Me.txt112A = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grbNonResident = New System.Windows.Forms.GroupBox()
        Me.btnNonResidentOK = New System.Windows.Forms.Button()
        Me.sprExchangeRate = New FarPoint.Win.Spread.FpSpread()
        Me.sprExchangeRate_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbImprovement = New System.Windows.Forms.GroupBox()
        Me.btnImprovementCancel = New System.Windows.Forms.Button()
        Me.txtTotalImprovement = New System.Windows.Forms.TextBox()
        Me.btnImprovement = New System.Windows.Forms.Button()
        Me.sprImprovement = New FarPoint.Win.Spread.FpSpread()
        Me.sprImprovement_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lnkCII = New System.Windows.Forms.LinkLabel()
        Me.grbInvestmentDetails = New System.Windows.Forms.GroupBox()
        Me.txtTotalExemption = New System.Windows.Forms.TextBox()
        Me.txtTotalInvestment = New System.Windows.Forms.TextBox()
        Me.btnInvestmentOk = New System.Windows.Forms.Button()
        Me.sprInvestmentDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprInvestmentDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lnkExcel = New System.Windows.Forms.LinkLabel()
        Me.picPreviousData = New System.Windows.Forms.PictureBox()
        Me.sprExcel = New FarPoint.Win.Spread.FpSpread()
        Me.sprExcel_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.picExport = New System.Windows.Forms.PictureBox()
        Me.picPrint = New System.Windows.Forms.PictureBox()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.chkCGDetailsAnnux = New System.Windows.Forms.CheckBox()
        Me.txtLanAcquir = New System.Windows.Forms.TextBox()
        Me.txtBuyBcakShares = New System.Windows.Forms.TextBox()
        Me.txtLTCGExemptCalculated = New System.Windows.Forms.TextBox()
        Me.txt947Not111A = New System.Windows.Forms.TextBox()
        Me.txt947111A = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblBuyback = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAgriLandExempt = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grbOthers = New System.Windows.Forms.GroupBox()
        Me.sprCGSetOff = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOff_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.btnCGOthers = New System.Windows.Forms.Button()
        Me.TStButom = New System.Windows.Forms.ToolStrip()
        Me.TsbTDS = New System.Windows.Forms.ToolStripButton()
        Me.TsbComputation = New System.Windows.Forms.ToolStripButton()
        Me.TsbReturn = New System.Windows.Forms.ToolStripButton()
        Me.TsbBack = New System.Windows.Forms.ToolStripButton()
        Me.TsbNext = New System.Windows.Forms.ToolStripButton()
        Me.TsbHome = New System.Windows.Forms.ToolStripButton()
        Me.btnDeemedCapital = New System.Windows.Forms.Button()
        Me.txtSTCGTotal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLTCGTotal = New System.Windows.Forms.TextBox()
        Me.PicReferesh = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormChangedComponent1 = New WindowsApplication1.FormChangedComponent(Me.components)
        Me.pnlmain.SuspendLayout()
        Me.grbDeemedCapital.SuspendLayout()
        CType(Me.sprDeemedCapitalGain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAddDel.SuspendLayout()
        CType(Me.sprDeemedCapitalGain_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInvestment.SuspendLayout()
        CType(Me.sprInvestment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInvestment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbDTAA.SuspendLayout()
        CType(Me.sprDTAA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDTAA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbCGBuyer.SuspendLayout()
        CType(Me.sprBuyer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBuyer_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCapitalGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCapitalGain_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCapitalGainBreakUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCapitalGainBreakUp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExportExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbNonResident.SuspendLayout()
        CType(Me.sprExchangeRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExchangeRate_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbImprovement.SuspendLayout()
        CType(Me.sprImprovement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprImprovement_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInvestmentDetails.SuspendLayout()
        CType(Me.sprInvestmentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInvestmentDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExcel_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbOthers.SuspendLayout()
        CType(Me.sprCGSetOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCGSetOff_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbCrtl.SuspendLayout()
        Me.TStButom.SuspendLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlmain
        '
        Me.pnlmain.AutoScroll = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.pnlmain, "")
        Me.pnlmain.Controls.Add(Me.chk4Decimal)
        Me.pnlmain.Controls.Add(Me.Label17)
        Me.pnlmain.Controls.Add(Me.grbDeemedCapital)
        Me.pnlmain.Controls.Add(Me.grbInvestment)
        Me.pnlmain.Controls.Add(Me.LinkLabel2)
        Me.pnlmain.Controls.Add(Me.grbDTAA)
        Me.pnlmain.Controls.Add(Me.lblCOA)
        Me.pnlmain.Controls.Add(Me.chkAutoSalePrice)
        Me.pnlmain.Controls.Add(Me.grbCGBuyer)
        Me.pnlmain.Controls.Add(Me.sprCapitalGain)
        Me.pnlmain.Controls.Add(Me.Label11)
        Me.pnlmain.Controls.Add(Me.sprCapitalGainBreakUp)
        Me.pnlmain.Controls.Add(Me.btnExpand)
        Me.pnlmain.Controls.Add(Me.chk112AFill)
        Me.pnlmain.Controls.Add(Me.LinkLabel1)
        Me.pnlmain.Controls.Add(Me.picExportExcel)
        Me.pnlmain.Controls.Add(Me.picNew)
        Me.pnlmain.Controls.Add(Me.txt112A)
        Me.pnlmain.Controls.Add(Me.Label14)
        Me.pnlmain.Controls.Add(Me.grbNonResident)
        Me.pnlmain.Controls.Add(Me.grbImprovement)
        Me.pnlmain.Controls.Add(Me.lnkCII)
        Me.pnlmain.Controls.Add(Me.grbInvestmentDetails)
        Me.pnlmain.Controls.Add(Me.lnkExcel)
        Me.pnlmain.Controls.Add(Me.picPreviousData)
        Me.pnlmain.Controls.Add(Me.sprExcel)
        Me.pnlmain.Controls.Add(Me.picExport)
        Me.pnlmain.Controls.Add(Me.picPrint)
        Me.pnlmain.Controls.Add(Me.PicPreview)
        Me.pnlmain.Controls.Add(Me.chkCGDetailsAnnux)
        Me.pnlmain.Controls.Add(Me.txtLanAcquir)
        Me.pnlmain.Controls.Add(Me.txtBuyBcakShares)
        Me.pnlmain.Controls.Add(Me.txtLTCGExemptCalculated)
        Me.pnlmain.Controls.Add(Me.txt947Not111A)
        Me.pnlmain.Controls.Add(Me.txt947111A)
        Me.pnlmain.Controls.Add(Me.Label12)
        Me.pnlmain.Controls.Add(Me.lblBuyback)
        Me.pnlmain.Controls.Add(Me.Label10)
        Me.pnlmain.Controls.Add(Me.Label9)
        Me.pnlmain.Controls.Add(Me.Label8)
        Me.pnlmain.Controls.Add(Me.txtAgriLandExempt)
        Me.pnlmain.Controls.Add(Me.Label7)
        Me.pnlmain.Controls.Add(Me.grbOthers)
        Me.pnlmain.Controls.Add(Me.Panel2)
        Me.pnlmain.Controls.Add(Me.Label1)
        Me.pnlmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlmain.Location = New System.Drawing.Point(0, 0)
        Me.pnlmain.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.pnlmain, True)
        Me.pnlmain.Name = "pnlmain"
        Me.pnlmain.Size = New System.Drawing.Size(1907, 949)
        Me.pnlmain.TabIndex = 0
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.pnlmain, "")
        '
        'chk4Decimal
        '
        Me.chk4Decimal.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chk4Decimal, "CheckedChanged")
        Me.chk4Decimal.Location = New System.Drawing.Point(1504, 9)
        Me.chk4Decimal.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chk4Decimal, True)
        Me.chk4Decimal.Name = "chk4Decimal"
        Me.chk4Decimal.Size = New System.Drawing.Size(205, 21)
        Me.chk4Decimal.TabIndex = 313
        Me.chk4Decimal.Text = "Tick, for 2 Decimals amount"
        Me.ToolTip1.SetToolTip(Me.chk4Decimal, "Tick, for 2 Decimals amount")
        Me.chk4Decimal.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chk4Decimal, "Checked")
        '
        'Label17
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label17, "")
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(1339, 37)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label17, True)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(628, 138)
        Me.Label17.TabIndex = 312
        Me.Label17.Text = resources.GetString("Label17.Text")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label17, "")
        '
        'grbDeemedCapital
        '
        Me.grbDeemedCapital.AutoScroll = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbDeemedCapital, "")
        Me.grbDeemedCapital.Controls.Add(Me.Label16)
        Me.grbDeemedCapital.Controls.Add(Me.Label4)
        Me.grbDeemedCapital.Controls.Add(Me.btnDeemedCancel)
        Me.grbDeemedCapital.Controls.Add(Me.btnDeemedOK)
        Me.grbDeemedCapital.Controls.Add(Me.Label6)
        Me.grbDeemedCapital.Controls.Add(Me.sprDeemedCapitalGain)
        Me.grbDeemedCapital.Controls.Add(Me.txtDeemedLTCG)
        Me.grbDeemedCapital.Controls.Add(Me.txtDeemedTotal)
        Me.grbDeemedCapital.Controls.Add(Me.txtDeemedSTCG)
        Me.grbDeemedCapital.Controls.Add(Me.Label5)
        Me.grbDeemedCapital.Location = New System.Drawing.Point(1351, 191)
        Me.grbDeemedCapital.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbDeemedCapital, True)
        Me.grbDeemedCapital.Name = "grbDeemedCapital"
        Me.grbDeemedCapital.Size = New System.Drawing.Size(144, 55)
        Me.grbDeemedCapital.TabIndex = 311
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbDeemedCapital, "")
        Me.grbDeemedCapital.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label16, "")
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 6)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label16, True)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(224, 18)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Deemed Capital Gain Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label16, "")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(456, 254)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 18)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "STCG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'btnDeemedCancel
        '
        Me.btnDeemedCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeemedCancel, "")
        Me.btnDeemedCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeemedCancel.Location = New System.Drawing.Point(711, 293)
        Me.btnDeemedCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeemedCancel, True)
        Me.btnDeemedCancel.Name = "btnDeemedCancel"
        Me.btnDeemedCancel.Size = New System.Drawing.Size(100, 31)
        Me.btnDeemedCancel.TabIndex = 45
        Me.btnDeemedCancel.Text = "&Cancel"
        Me.btnDeemedCancel.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeemedCancel, "")
        '
        'btnDeemedOK
        '
        Me.btnDeemedOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeemedOK, "")
        Me.btnDeemedOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeemedOK.Location = New System.Drawing.Point(608, 293)
        Me.btnDeemedOK.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeemedOK, True)
        Me.btnDeemedOK.Name = "btnDeemedOK"
        Me.btnDeemedOK.Size = New System.Drawing.Size(100, 31)
        Me.btnDeemedOK.TabIndex = 44
        Me.btnDeemedOK.Text = "&OK"
        Me.btnDeemedOK.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeemedOK, "")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label6, "")
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(849, 254)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label6, True)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 18)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Total"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label6, "")
        '
        'sprDeemedCapitalGain
        '
        Me.sprDeemedCapitalGain.About = "3.0.2004.2005"
        Me.sprDeemedCapitalGain.AccessibleDescription = "sprDeemedCapitalGain, Sheet1, Row 0, Column 0, "
        Me.sprDeemedCapitalGain.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprDeemedCapitalGain, "")
        Me.sprDeemedCapitalGain.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeemedCapitalGain.ContextMenuStrip = Me.cmsAddDel
        Me.sprDeemedCapitalGain.EditModeReplace = True
        Me.sprDeemedCapitalGain.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeemedCapitalGain.Location = New System.Drawing.Point(4, 28)
        Me.sprDeemedCapitalGain.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprDeemedCapitalGain, True)
        Me.sprDeemedCapitalGain.Name = "sprDeemedCapitalGain"
        Me.sprDeemedCapitalGain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeemedCapitalGain.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeemedCapitalGain_Sheet1})
        Me.sprDeemedCapitalGain.Size = New System.Drawing.Size(1507, 196)
        Me.sprDeemedCapitalGain.TabIndex = 33
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeemedCapitalGain.TextTipAppearance = TipAppearance5
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprDeemedCapitalGain, "")
        Me.sprDeemedCapitalGain.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDeemedCapitalGain.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'cmsAddDel
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cmsAddDel, "")
        Me.cmsAddDel.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsAddDel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDelete, Me.ToolStripMenuItem3, Me.Print})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cmsAddDel, True)
        Me.cmsAddDel.Name = "ContextMenuStrip1"
        Me.cmsAddDel.Size = New System.Drawing.Size(225, 76)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cmsAddDel, "")
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(224, 24)
        Me.mnuDelete.Text = "Delete Rows/Columns"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(224, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'Print
        '
        Me.Print.Name = "Print"
        Me.Print.Size = New System.Drawing.Size(224, 24)
        Me.Print.Text = "Print"
        '
        'sprDeemedCapitalGain_Sheet1
        '
        Me.sprDeemedCapitalGain_Sheet1.Reset()
        Me.sprDeemedCapitalGain_Sheet1.SheetName = "Sheet1"
        Me.sprDeemedCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeemedCapitalGain_Sheet1.ColumnCount = 9
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.RowCount = 2
        Me.sprDeemedCapitalGain_Sheet1.RowCount = 2
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Asset"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Deduction claimed u/s"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Claimed for"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "F.Y. in which asset transferred"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "New Asset Acquired / Constructed   (F.Y.)"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount Invested"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount Utilised"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Deemed CG (Amount not used for new asset or remained unutilized)"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Amount utilised between 01.04.2020 to 30.09.2020 out of Col 7"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Editable = True
        ComboBoxCellType5.Items = New String() {"Agricultural Land", "Agriculture Land Situated Beyond the Muncipal Corporation Limit  u/s 2(14)", "Asset under proviso to section 112(1)(Without Indexation)", "Bonus Issue", "Depriciable Asset", "Foreign Exchange Assets", "Goodwill", "Industrial Undertaking Compulsary Acquired", "Industrial Undertaking Shifted from Urban Areas", "Jewellery", "Listed Securities/Units", "Land", "Other Securities", "Plot", "Right Entitlement", "Residential Property", "Rights or Permits", "Shop", "Slump Sale", "Trade mark or Brand Name", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Other (Specify)"}
        ComboBoxCellType5.ListWidth = 0
        ComboBoxCellType5.MaxDrop = 10
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(0).CellType = ComboBoxCellType5
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(0).Width = 188.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"54", "54B", "54D", "54EC", "54F", "54G", "54GA", "54GB", "115F"}
        ComboBoxCellType6.ListWidth = 0
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(1).CellType = ComboBoxCellType6
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(1).Width = 83.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"LTCG", "STCG"}
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(2).CellType = ComboBoxCellType7
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(2).Width = 66.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "####-##"
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(3).CellType = MaskCellType5
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(3).Width = 87.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "####-##"
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(4).CellType = MaskCellType6
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(4).Width = 134.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        NumberCellType17.ShowSeparator = True
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(5).CellType = NumberCellType17
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(5).Width = 77.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        NumberCellType18.ShowSeparator = True
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(6).CellType = NumberCellType18
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(6).Width = 88.0!
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        NumberCellType19.ShowSeparator = True
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(7).CellType = NumberCellType19
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(7).Width = 178.0!
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = 0.0R
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(8).CellType = NumberCellType20
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(8).Width = 173.0!
        Me.sprDeemedCapitalGain_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDeemedCapitalGain_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeemedCapitalGain_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeemedCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtDeemedLTCG
        '
        Me.txtDeemedLTCG.BackColor = System.Drawing.Color.White
        Me.txtDeemedLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedLTCG, "TextChanged")
        Me.txtDeemedLTCG.Location = New System.Drawing.Point(716, 252)
        Me.txtDeemedLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedLTCG, True)
        Me.txtDeemedLTCG.Name = "txtDeemedLTCG"
        Me.txtDeemedLTCG.ReadOnly = True
        Me.txtDeemedLTCG.Size = New System.Drawing.Size(127, 22)
        Me.txtDeemedLTCG.TabIndex = 40
        Me.txtDeemedLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedLTCG, "Text")
        '
        'txtDeemedTotal
        '
        Me.txtDeemedTotal.BackColor = System.Drawing.Color.White
        Me.txtDeemedTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedTotal, "TextChanged")
        Me.txtDeemedTotal.Location = New System.Drawing.Point(905, 252)
        Me.txtDeemedTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedTotal, True)
        Me.txtDeemedTotal.Name = "txtDeemedTotal"
        Me.txtDeemedTotal.ReadOnly = True
        Me.txtDeemedTotal.Size = New System.Drawing.Size(127, 22)
        Me.txtDeemedTotal.TabIndex = 36
        Me.txtDeemedTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedTotal, "Text")
        '
        'txtDeemedSTCG
        '
        Me.txtDeemedSTCG.BackColor = System.Drawing.Color.White
        Me.txtDeemedSTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedSTCG, "TextChanged")
        Me.txtDeemedSTCG.Location = New System.Drawing.Point(521, 252)
        Me.txtDeemedSTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedSTCG, True)
        Me.txtDeemedSTCG.Name = "txtDeemedSTCG"
        Me.txtDeemedSTCG.ReadOnly = True
        Me.txtDeemedSTCG.Size = New System.Drawing.Size(127, 22)
        Me.txtDeemedSTCG.TabIndex = 37
        Me.txtDeemedSTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedSTCG, "Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label5, "")
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(655, 254)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label5, True)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 18)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "LTCG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label5, "")
        '
        'grbInvestment
        '
        Me.grbInvestment.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbInvestment, "")
        Me.grbInvestment.Controls.Add(Me.Label13)
        Me.grbInvestment.Controls.Add(Me.btnInvestmentCancel)
        Me.grbInvestment.Controls.Add(Me.txtTotalCGExempt)
        Me.grbInvestment.Controls.Add(Me.chkMultipalExemption)
        Me.grbInvestment.Controls.Add(Me.btnInvestment)
        Me.grbInvestment.Controls.Add(Me.sprInvestment)
        Me.grbInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbInvestment.Location = New System.Drawing.Point(1339, 423)
        Me.grbInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbInvestment, True)
        Me.grbInvestment.Name = "grbInvestment"
        Me.grbInvestment.Padding = New System.Windows.Forms.Padding(4)
        Me.grbInvestment.Size = New System.Drawing.Size(133, 50)
        Me.grbInvestment.TabIndex = 31
        Me.grbInvestment.TabStop = False
        Me.grbInvestment.Text = "Investment Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbInvestment, "")
        Me.grbInvestment.Visible = False
        '
        'Label13
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label13, "")
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(12, 266)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label13, True)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(795, 47)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "54F  Exemption = [ Capital Gain Shares  /  (( Sale Price - Expenses ) *  Shares %" &
    ") ]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                              after that mul" &
    "tiply by InvestmentAmount"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label13, "")
        '
        'btnInvestmentCancel
        '
        Me.btnInvestmentCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnInvestmentCancel, "")
        Me.btnInvestmentCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvestmentCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvestmentCancel.Location = New System.Drawing.Point(628, 228)
        Me.btnInvestmentCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnInvestmentCancel, True)
        Me.btnInvestmentCancel.Name = "btnInvestmentCancel"
        Me.btnInvestmentCancel.Size = New System.Drawing.Size(100, 32)
        Me.btnInvestmentCancel.TabIndex = 31
        Me.btnInvestmentCancel.Text = "&Cancel"
        Me.btnInvestmentCancel.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnInvestmentCancel, "")
        '
        'txtTotalCGExempt
        '
        Me.txtTotalCGExempt.BackColor = System.Drawing.Color.White
        Me.txtTotalCGExempt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalCGExempt, "TextChanged")
        Me.txtTotalCGExempt.Location = New System.Drawing.Point(883, 228)
        Me.txtTotalCGExempt.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalCGExempt, True)
        Me.txtTotalCGExempt.Name = "txtTotalCGExempt"
        Me.txtTotalCGExempt.ReadOnly = True
        Me.txtTotalCGExempt.Size = New System.Drawing.Size(143, 26)
        Me.txtTotalCGExempt.TabIndex = 30
        Me.txtTotalCGExempt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalCGExempt, "Text")
        '
        'chkMultipalExemption
        '
        Me.chkMultipalExemption.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkMultipalExemption, "CheckedChanged")
        Me.chkMultipalExemption.Location = New System.Drawing.Point(23, 22)
        Me.chkMultipalExemption.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkMultipalExemption, True)
        Me.chkMultipalExemption.Name = "chkMultipalExemption"
        Me.chkMultipalExemption.Size = New System.Drawing.Size(365, 24)
        Me.chkMultipalExemption.TabIndex = 3
        Me.chkMultipalExemption.Text = "Calculate exemption against multipal Assets."
        Me.chkMultipalExemption.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkMultipalExemption, "Checked")
        '
        'btnInvestment
        '
        Me.btnInvestment.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnInvestment, "")
        Me.btnInvestment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvestment.Location = New System.Drawing.Point(495, 228)
        Me.btnInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnInvestment, True)
        Me.btnInvestment.Name = "btnInvestment"
        Me.btnInvestment.Size = New System.Drawing.Size(100, 32)
        Me.btnInvestment.TabIndex = 1
        Me.btnInvestment.Text = "&OK"
        Me.btnInvestment.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnInvestment, "")
        '
        'sprInvestment
        '
        Me.sprInvestment.About = "3.0.2004.2005"
        Me.sprInvestment.AccessibleDescription = "sprInvestment, Sheet1, Row 0, Column 0, "
        Me.sprInvestment.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprInvestment.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprInvestment, "")
        Me.sprInvestment.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprInvestment.ContextMenuStrip = Me.cmsAddDel
        Me.sprInvestment.EditModeReplace = True
        Me.sprInvestment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprInvestment.Location = New System.Drawing.Point(8, 48)
        Me.sprInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprInvestment, True)
        Me.sprInvestment.Name = "sprInvestment"
        Me.sprInvestment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInvestment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInvestment_Sheet1})
        Me.sprInvestment.Size = New System.Drawing.Size(1045, 176)
        Me.sprInvestment.TabIndex = 0
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInvestment.TextTipAppearance = TipAppearance6
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprInvestment, "")
        Me.sprInvestment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprInvestment.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprInvestment_Sheet1
        '
        Me.sprInvestment_Sheet1.Reset()
        Me.sprInvestment_Sheet1.SheetName = "Sheet1"
        Me.sprInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInvestment_Sheet1.ColumnCount = 7
        Me.sprInvestment_Sheet1.RowCount = 5
        Me.sprInvestment_Sheet1.Cells.Get(0, 1).Value = ""
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Capital Gain Invested in"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Exemption u/s"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of Investment "
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Invested within a period of"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Investment Amount"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Exempt Amount"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Details"
        Me.sprInvestment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInvestment_Sheet1.ColumnHeader.Rows.Get(0).Height = 33.0!
        Me.sprInvestment_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprInvestment_Sheet1.Columns.Get(0).Label = "Capital Gain Invested in"
        Me.sprInvestment_Sheet1.Columns.Get(0).Width = 188.0!
        Me.sprInvestment_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"54", "54B", "54D", "54EC", "54EE", "54F", "54G", "54GA", "54GB"}
        Me.sprInvestment_Sheet1.Columns.Get(1).CellType = ComboBoxCellType8
        Me.sprInvestment_Sheet1.Columns.Get(1).Label = "Exemption u/s"
        Me.sprInvestment_Sheet1.Columns.Get(1).Width = 74.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.sprInvestment_Sheet1.Columns.Get(2).CellType = MaskCellType7
        Me.sprInvestment_Sheet1.Columns.Get(2).Label = "Date of Investment "
        Me.sprInvestment_Sheet1.Columns.Get(2).Width = 81.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Editable = True
        ComboBoxCellType9.ListWidth = 0
        Me.sprInvestment_Sheet1.Columns.Get(3).CellType = ComboBoxCellType9
        Me.sprInvestment_Sheet1.Columns.Get(3).Label = "Invested within a period of"
        Me.sprInvestment_Sheet1.Columns.Get(3).Width = 145.0!
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        NumberCellType21.ShowSeparator = True
        Me.sprInvestment_Sheet1.Columns.Get(4).CellType = NumberCellType21
        Me.sprInvestment_Sheet1.Columns.Get(4).Label = "Investment Amount"
        Me.sprInvestment_Sheet1.Columns.Get(4).Width = 130.0!
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        NumberCellType22.ShowSeparator = True
        Me.sprInvestment_Sheet1.Columns.Get(5).CellType = NumberCellType22
        Me.sprInvestment_Sheet1.Columns.Get(5).Label = "Exempt Amount"
        Me.sprInvestment_Sheet1.Columns.Get(5).Width = 111.0!
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "...."
        Me.sprInvestment_Sheet1.Columns.Get(6).CellType = ButtonCellType3
        Me.sprInvestment_Sheet1.Columns.Get(6).Label = "Details"
        Me.sprInvestment_Sheet1.Columns.Get(6).Visible = False
        Me.sprInvestment_Sheet1.Columns.Get(6).Width = 55.0!
        Me.sprInvestment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprInvestment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprInvestment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkLabel2, "")
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Red
        Me.LinkLabel2.Location = New System.Drawing.Point(716, 10)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkLabel2, True)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(136, 17)
        Me.LinkLabel2.TabIndex = 310
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Default ISIN Code"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Click here to fill default ISIN Code 'INNOTREQUIRD' in below sheet if ISIN in blan" &
        "k and Types of Asset is 'Listed Shares and Securities' .")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkLabel2, "")
        '
        'grbDTAA
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbDTAA, "")
        Me.grbDTAA.Controls.Add(Me.Label15)
        Me.grbDTAA.Controls.Add(Me.btnDTAAOk)
        Me.grbDTAA.Controls.Add(Me.sprDTAA)
        Me.grbDTAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDTAA.Location = New System.Drawing.Point(1373, 642)
        Me.grbDTAA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbDTAA, True)
        Me.grbDTAA.Name = "grbDTAA"
        Me.grbDTAA.Padding = New System.Windows.Forms.Padding(4)
        Me.grbDTAA.Size = New System.Drawing.Size(129, 98)
        Me.grbDTAA.TabIndex = 293
        Me.grbDTAA.TabStop = False
        Me.grbDTAA.Text = "Not Taxable as per DTAA"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbDTAA, "")
        Me.grbDTAA.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label15, "")
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(731, 158)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label15, True)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(603, 18)
        Me.Label15.TabIndex = 303
        Me.Label15.Text = "If Tax Residency Certificate obtained 'Yes' then it deducted from above income."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label15, "")
        '
        'btnDTAAOk
        '
        Me.btnDTAAOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDTAAOk, "")
        Me.btnDTAAOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDTAAOk.Location = New System.Drawing.Point(616, 153)
        Me.btnDTAAOk.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDTAAOk, True)
        Me.btnDTAAOk.Name = "btnDTAAOk"
        Me.btnDTAAOk.Size = New System.Drawing.Size(100, 31)
        Me.btnDTAAOk.TabIndex = 45
        Me.btnDTAAOk.Text = "&OK"
        Me.btnDTAAOk.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDTAAOk, "")
        '
        'sprDTAA
        '
        Me.sprDTAA.About = "3.0.2004.2005"
        Me.sprDTAA.AccessibleDescription = "sprDTAA, Sheet1, Row 0, Column 0, "
        Me.sprDTAA.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprDTAA, "")
        Me.sprDTAA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDTAA.ContextMenuStrip = Me.cmsAddDel
        Me.sprDTAA.EditModeReplace = True
        Me.sprDTAA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDTAA.Location = New System.Drawing.Point(8, 23)
        Me.sprDTAA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprDTAA, True)
        Me.sprDTAA.Name = "sprDTAA"
        Me.sprDTAA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDTAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDTAA_Sheet1})
        Me.sprDTAA.Size = New System.Drawing.Size(1474, 121)
        Me.sprDTAA.TabIndex = 33
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDTAA.TextTipAppearance = TipAppearance7
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprDTAA, "")
        Me.sprDTAA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDTAA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDTAA_Sheet1
        '
        Me.sprDTAA_Sheet1.Reset()
        Me.sprDTAA_Sheet1.SheetName = "Sheet1"
        Me.sprDTAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDTAA_Sheet1.ColumnCount = 9
        Me.sprDTAA_Sheet1.RowCount = 1
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Country Name"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Country Code"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Article of DTAA"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Tax Residency Certificate obtained"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount "
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Rate as per Treaty (A)"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Section of I.T. Act"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Rate as per I.T. Act (B)"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Applicable rate [lower of (A) or (B)] "
        Me.sprDTAA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDTAA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDTAA_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
