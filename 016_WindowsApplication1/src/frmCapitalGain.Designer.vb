Partial Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.pnlmain = New System.Windows.Forms.Panel()
        Me.grbImprovement = New System.Windows.Forms.GroupBox()
        Me.btnImprovementCancel = New System.Windows.Forms.Button()
        Me.txtTotalImprovement = New System.Windows.Forms.TextBox()
        Me.btnImprovement = New System.Windows.Forms.Button()
        Me.sprImprovement = New FarPoint.Win.Spread.FpSpread()
        Me.cmsAddDel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddRows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPTI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenPTI = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideColumnsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowHiddenColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRoundOffAcquisitionCost = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRoundOffSTCG = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRefreshSTT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvestmentRowNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprImprovement_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbInvestment = New System.Windows.Forms.GroupBox()
        Me.lblInvestCost = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnInvestmentCancel = New System.Windows.Forms.Button()
        Me.txtTotalCGExempt = New System.Windows.Forms.TextBox()
        Me.chkMultipalExemption = New System.Windows.Forms.CheckBox()
        Me.btnInvestment = New System.Windows.Forms.Button()
        Me.sprInvestment = New FarPoint.Win.Spread.FpSpread()
        Me.sprInvestment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbInvestmentDetails = New System.Windows.Forms.GroupBox()
        Me.txtTotalExemption = New System.Windows.Forms.TextBox()
        Me.txtTotalInvestment = New System.Windows.Forms.TextBox()
        Me.btnInvestmentOk = New System.Windows.Forms.Button()
        Me.sprInvestmentDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprInvestmentDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbCGBuyer = New System.Windows.Forms.GroupBox()
        Me.btnBuyer = New System.Windows.Forms.Button()
        Me.sprBuyer = New FarPoint.Win.Spread.FpSpread()
        Me.sprBuyer_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.picExcel = New System.Windows.Forms.PictureBox()
        Me.PicImportJson = New System.Windows.Forms.PictureBox()
        Me.btn111ANotapp = New System.Windows.Forms.Button()
        Me.btn111Aapp = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grbDeemedCapital = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnDeemedCancel = New System.Windows.Forms.Button()
        Me.btnDeemedOK = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.sprDeemedCapitalGain = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeemedCapitalGain_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDeemedLTCG = New System.Windows.Forms.TextBox()
        Me.txtDeemedTotal = New System.Windows.Forms.TextBox()
        Me.txtDeemedSTCG = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.grbDTAA = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnDTAAOk = New System.Windows.Forms.Button()
        Me.sprDTAA = New FarPoint.Win.Spread.FpSpread()
        Me.sprDTAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.chkAutoSalePrice = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.sprCapitalGainBreakUp = New FarPoint.Win.Spread.FpSpread()
        Me.sprCapitalGainBreakUp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnExpand = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.picExportExcel = New System.Windows.Forms.PictureBox()
        Me.txt112A = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grbNonResident = New System.Windows.Forms.GroupBox()
        Me.btnNonResidentOK = New System.Windows.Forms.Button()
        Me.sprExchangeRate = New FarPoint.Win.Spread.FpSpread()
        Me.sprExchangeRate_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lnkCII = New System.Windows.Forms.LinkLabel()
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
        Me.TsbBack = New System.Windows.Forms.ToolStripButton()
        Me.TsbReturn = New System.Windows.Forms.ToolStripButton()
        Me.TsbNext = New System.Windows.Forms.ToolStripButton()
        Me.TsbHome = New System.Windows.Forms.ToolStripButton()
        Me.btnDeemedCapital = New System.Windows.Forms.Button()
        Me.txtSTCGTotal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLTCGTotal = New System.Windows.Forms.TextBox()
        Me.PicReferesh = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sprCapitalGain = New FarPoint.Win.Spread.FpSpread()
        Me.sprCapitalGain_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormChangedComponent1 = New FormChangedComponent(Me.components)
        Me.pnlmain.SuspendLayout()
        Me.grbImprovement.SuspendLayout()
        CType(Me.sprImprovement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAddDel.SuspendLayout()
        CType(Me.sprImprovement_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInvestment.SuspendLayout()
        CType(Me.sprInvestment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInvestment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInvestmentDetails.SuspendLayout()
        CType(Me.sprInvestmentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInvestmentDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbCGBuyer.SuspendLayout()
        CType(Me.sprBuyer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBuyer_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImportJson, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbDeemedCapital.SuspendLayout()
        CType(Me.sprDeemedCapitalGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeemedCapitalGain_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbDTAA.SuspendLayout()
        CType(Me.sprDTAA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDTAA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCapitalGainBreakUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCapitalGainBreakUp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExportExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbNonResident.SuspendLayout()
        CType(Me.sprExchangeRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExchangeRate_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.sprCapitalGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCapitalGain_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlmain
        '
        Me.pnlmain.AutoScroll = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.pnlmain, "")
        Me.pnlmain.Controls.Add(Me.grbImprovement)
        Me.pnlmain.Controls.Add(Me.grbInvestment)
        Me.pnlmain.Controls.Add(Me.grbInvestmentDetails)
        Me.pnlmain.Controls.Add(Me.grbCGBuyer)
        Me.pnlmain.Controls.Add(Me.Label18)
        Me.pnlmain.Controls.Add(Me.picExcel)
        Me.pnlmain.Controls.Add(Me.PicImportJson)
        Me.pnlmain.Controls.Add(Me.btn111ANotapp)
        Me.pnlmain.Controls.Add(Me.btn111Aapp)
        Me.pnlmain.Controls.Add(Me.Label17)
        Me.pnlmain.Controls.Add(Me.grbDeemedCapital)
        Me.pnlmain.Controls.Add(Me.LinkLabel2)
        Me.pnlmain.Controls.Add(Me.grbDTAA)
        Me.pnlmain.Controls.Add(Me.chkAutoSalePrice)
        Me.pnlmain.Controls.Add(Me.Label11)
        Me.pnlmain.Controls.Add(Me.sprCapitalGainBreakUp)
        Me.pnlmain.Controls.Add(Me.btnExpand)
        Me.pnlmain.Controls.Add(Me.LinkLabel1)
        Me.pnlmain.Controls.Add(Me.picExportExcel)
        Me.pnlmain.Controls.Add(Me.txt112A)
        Me.pnlmain.Controls.Add(Me.Label14)
        Me.pnlmain.Controls.Add(Me.grbNonResident)
        Me.pnlmain.Controls.Add(Me.lnkCII)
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
        Me.pnlmain.Controls.Add(Me.sprCapitalGain)
        Me.pnlmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlmain.Location = New System.Drawing.Point(0, 0)
        Me.pnlmain.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.pnlmain, False)
        Me.pnlmain.Name = "pnlmain"
        Me.pnlmain.Size = New System.Drawing.Size(1650, 867)
        Me.pnlmain.TabIndex = 0
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.pnlmain, "")
        '
        'grbImprovement
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbImprovement, "")
        Me.grbImprovement.Controls.Add(Me.btnImprovementCancel)
        Me.grbImprovement.Controls.Add(Me.txtTotalImprovement)
        Me.grbImprovement.Controls.Add(Me.btnImprovement)
        Me.grbImprovement.Controls.Add(Me.sprImprovement)
        Me.grbImprovement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbImprovement.Location = New System.Drawing.Point(1460, 437)
        Me.grbImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbImprovement, True)
        Me.grbImprovement.Name = "grbImprovement"
        Me.grbImprovement.Padding = New System.Windows.Forms.Padding(4)
        Me.grbImprovement.Size = New System.Drawing.Size(185, 36)
        Me.grbImprovement.TabIndex = 32
        Me.grbImprovement.TabStop = False
        Me.grbImprovement.Text = "Improvement details for-"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbImprovement, "")
        Me.grbImprovement.Visible = False
        '
        'btnImprovementCancel
        '
        Me.btnImprovementCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnImprovementCancel, "")
        Me.btnImprovementCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprovementCancel.Location = New System.Drawing.Point(285, 223)
        Me.btnImprovementCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnImprovementCancel, True)
        Me.btnImprovementCancel.Name = "btnImprovementCancel"
        Me.btnImprovementCancel.Size = New System.Drawing.Size(100, 32)
        Me.btnImprovementCancel.TabIndex = 34
        Me.btnImprovementCancel.Text = "&Cancel"
        Me.btnImprovementCancel.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnImprovementCancel, "")
        '
        'txtTotalImprovement
        '
        Me.txtTotalImprovement.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalImprovement, "TextChanged")
        Me.txtTotalImprovement.Location = New System.Drawing.Point(403, 223)
        Me.txtTotalImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalImprovement, True)
        Me.txtTotalImprovement.Name = "txtTotalImprovement"
        Me.txtTotalImprovement.ReadOnly = True
        Me.txtTotalImprovement.Size = New System.Drawing.Size(141, 26)
        Me.txtTotalImprovement.TabIndex = 33
        Me.txtTotalImprovement.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalImprovement, "Text")
        '
        'btnImprovement
        '
        Me.btnImprovement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnImprovement, "")
        Me.btnImprovement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprovement.Location = New System.Drawing.Point(165, 223)
        Me.btnImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnImprovement, True)
        Me.btnImprovement.Name = "btnImprovement"
        Me.btnImprovement.Size = New System.Drawing.Size(100, 32)
        Me.btnImprovement.TabIndex = 32
        Me.btnImprovement.Text = "&OK"
        Me.btnImprovement.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnImprovement, "")
        '
        'sprImprovement
        '
        Me.sprImprovement.About = "3.0.2004.2005"
        Me.sprImprovement.AccessibleDescription = "sprImprovement, Sheet1, Row 0, Column 0, "
        Me.sprImprovement.BackColor = System.Drawing.Color.Transparent
        Me.sprImprovement.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprImprovement, "")
        Me.sprImprovement.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprImprovement.ContextMenuStrip = Me.cmsAddDel
        Me.sprImprovement.EditModeReplace = True
        Me.sprImprovement.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprImprovement.Location = New System.Drawing.Point(8, 25)
        Me.sprImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprImprovement, True)
        Me.sprImprovement.Name = "sprImprovement"
        Me.sprImprovement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprImprovement.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprImprovement_Sheet1})
        Me.sprImprovement.Size = New System.Drawing.Size(554, 194)
        Me.sprImprovement.TabIndex = 0
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprImprovement.TextTipAppearance = TipAppearance5
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprImprovement, "")
        Me.sprImprovement.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprImprovement.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'cmsAddDel
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cmsAddDel, "")
        Me.cmsAddDel.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsAddDel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddRows, Me.mnuDelete, Me.mnuPTI, Me.mnuOpenPTI, Me.HideColumnsToolStripMenuItem, Me.mnuShowHiddenColumn, Me.mnuRoundOffAcquisitionCost, Me.mnuRoundOffSTCG, Me.mnuRefreshSTT, Me.mnuCopyData, Me.mnuInvestmentRowNo})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cmsAddDel, True)
        Me.cmsAddDel.Name = "ContextMenuStrip1"
        Me.cmsAddDel.Size = New System.Drawing.Size(384, 268)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cmsAddDel, "")
        '
        'mnuAddRows
        '
        Me.mnuAddRows.Name = "mnuAddRows"
        Me.mnuAddRows.Size = New System.Drawing.Size(383, 24)
        Me.mnuAddRows.Text = "Add Rows in Sheet"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(383, 24)
        Me.mnuDelete.Text = "Delete Rows"
        '
        'mnuPTI
        '
        Me.mnuPTI.Name = "mnuPTI"
        Me.mnuPTI.Size = New System.Drawing.Size(383, 24)
        Me.mnuPTI.Text = "Fill From Schedule PTI"
        '
        'mnuOpenPTI
        '
        Me.mnuOpenPTI.Name = "mnuOpenPTI"
        Me.mnuOpenPTI.Size = New System.Drawing.Size(383, 24)
        Me.mnuOpenPTI.Text = "Open Schedule PTI"
        '
        'HideColumnsToolStripMenuItem
        '
        Me.HideColumnsToolStripMenuItem.Name = "HideColumnsToolStripMenuItem"
        Me.HideColumnsToolStripMenuItem.Size = New System.Drawing.Size(383, 24)
        Me.HideColumnsToolStripMenuItem.Text = "Hide Column(s)"
        '
        'mnuShowHiddenColumn
        '
        Me.mnuShowHiddenColumn.Name = "mnuShowHiddenColumn"
        Me.mnuShowHiddenColumn.Size = New System.Drawing.Size(383, 24)
        Me.mnuShowHiddenColumn.Text = "Show Hidden Column(s)"
        '
        'mnuRoundOffAcquisitionCost
        '
        Me.mnuRoundOffAcquisitionCost.Name = "mnuRoundOffAcquisitionCost"
        Me.mnuRoundOffAcquisitionCost.Size = New System.Drawing.Size(383, 24)
        Me.mnuRoundOffAcquisitionCost.Text = "Round off Acquisition Cost"
        '
        'mnuRoundOffSTCG
        '
        Me.mnuRoundOffSTCG.Name = "mnuRoundOffSTCG"
        Me.mnuRoundOffSTCG.Size = New System.Drawing.Size(383, 24)
        Me.mnuRoundOffSTCG.Text = "Round off  Sale/Transfer Value"
        '
        'mnuRefreshSTT
        '
        Me.mnuRefreshSTT.Name = "mnuRefreshSTT"
        Me.mnuRefreshSTT.Size = New System.Drawing.Size(383, 24)
        Me.mnuRefreshSTT.Text = "Refresh STT Paid"
        '
        'mnuCopyData
        '
        Me.mnuCopyData.Name = "mnuCopyData"
        Me.mnuCopyData.Size = New System.Drawing.Size(383, 24)
        Me.mnuCopyData.Text = "Copy Data from Another Assessee"
        '
        'mnuInvestmentRowNo
        '
        Me.mnuInvestmentRowNo.Name = "mnuInvestmentRowNo"
        Me.mnuInvestmentRowNo.Size = New System.Drawing.Size(383, 24)
        Me.mnuInvestmentRowNo.Text = "Get the Asset Number where Investment given"
        '
        'sprImprovement_Sheet1
        '
        Me.sprImprovement_Sheet1.Reset()
        Me.sprImprovement_Sheet1.SheetName = "Sheet1"
        Me.sprImprovement_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprImprovement_Sheet1.ColumnCount = 4
        Me.sprImprovement_Sheet1.RowCount = 1
        Me.sprImprovement_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "FY of Improvement"
        Me.sprImprovement_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Cost of Improvement"
        Me.sprImprovement_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "(Indexed) Cost of Improvement"
        Me.sprImprovement_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprImprovement_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprImprovement_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprImprovement_Sheet1.Columns.Get(0).CellType = ComboBoxCellType8
        Me.sprImprovement_Sheet1.Columns.Get(0).Label = "FY of Improvement"
        Me.sprImprovement_Sheet1.Columns.Get(0).Width = 113.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.ShowSeparator = True
        Me.sprImprovement_Sheet1.Columns.Get(1).CellType = NumberCellType11
        Me.sprImprovement_Sheet1.Columns.Get(1).Label = "Cost of Improvement"
        Me.sprImprovement_Sheet1.Columns.Get(1).Width = 112.0!
        Me.sprImprovement_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.ShowSeparator = True
        Me.sprImprovement_Sheet1.Columns.Get(2).CellType = NumberCellType12
        Me.sprImprovement_Sheet1.Columns.Get(2).Label = "(Indexed) Cost of Improvement"
        Me.sprImprovement_Sheet1.Columns.Get(2).Locked = False
        Me.sprImprovement_Sheet1.Columns.Get(2).Width = 134.0!
        Me.sprImprovement_Sheet1.Columns.Get(3).Width = 0.0!
        Me.sprImprovement_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprImprovement_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprImprovement_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprImprovement_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprImprovement_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprImprovement_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprImprovement_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbInvestment
        '
        Me.grbInvestment.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbInvestment, "")
        Me.grbInvestment.Controls.Add(Me.lblInvestCost)
        Me.grbInvestment.Controls.Add(Me.Label13)
        Me.grbInvestment.Controls.Add(Me.btnInvestmentCancel)
        Me.grbInvestment.Controls.Add(Me.txtTotalCGExempt)
        Me.grbInvestment.Controls.Add(Me.chkMultipalExemption)
        Me.grbInvestment.Controls.Add(Me.btnInvestment)
        Me.grbInvestment.Controls.Add(Me.sprInvestment)
        Me.grbInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbInvestment.Location = New System.Drawing.Point(1768, 138)
        Me.grbInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbInvestment, True)
        Me.grbInvestment.Name = "grbInvestment"
        Me.grbInvestment.Padding = New System.Windows.Forms.Padding(4)
        Me.grbInvestment.Size = New System.Drawing.Size(96, 51)
        Me.grbInvestment.TabIndex = 31
        Me.grbInvestment.TabStop = False
        Me.grbInvestment.Text = "Investment Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbInvestment, "")
        Me.grbInvestment.Visible = False
        '
        'lblInvestCost
        '
        Me.lblInvestCost.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblInvestCost, "")
        Me.lblInvestCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvestCost.ForeColor = System.Drawing.Color.Maroon
        Me.lblInvestCost.Location = New System.Drawing.Point(20, 318)
        Me.lblInvestCost.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblInvestCost, True)
        Me.lblInvestCost.Name = "lblInvestCost"
        Me.lblInvestCost.Size = New System.Drawing.Size(77, 17)
        Me.lblInvestCost.TabIndex = 39
        Me.lblInvestCost.Text = "TotalCost"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblInvestCost, "")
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
        Me.Label13.Text = "54F  Exemption = [ Capital Gain Shares  /  (( Sale Price - Expenses ) *  Shares %)" &
    " ]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                              after that multiply by InvestmentAmount"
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
        Me.chkMultipalExemption.Size = New System.Drawing.Size(475, 24)
        Me.chkMultipalExemption.TabIndex = 3
        Me.chkMultipalExemption.Text = "Calculate exemption against multipal Assets (Only Shares )"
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
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInvestment.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprInvestment, "")
        Me.sprInvestment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprInvestment.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprInvestment_Sheet1
        '
        Me.sprInvestment_Sheet1.Reset()
        Me.sprInvestment_Sheet1.SheetName = "Sheet1"
        Me.sprInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInvestment_Sheet1.ColumnCount = 8
        Me.sprInvestment_Sheet1.RowCount = 5
        Me.sprInvestment_Sheet1.Cells.Get(0, 1).Value = ""
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Capital Gain Invested in"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Exemption u/s"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of Investment "
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Invested within a period of"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Investment Amount"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Exempt Amount"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Details"
        Me.sprInvestment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInvestment_Sheet1.ColumnHeader.Rows.Get(0).Height = 33.0!
        Me.sprInvestment_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprInvestment_Sheet1.Columns.Get(0).Label = "Capital Gain Invested in"
        Me.sprInvestment_Sheet1.Columns.Get(0).Width = 188.0!
        Me.sprInvestment_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"54", "54B", "54D", "54EC", "54EE", "54F", "54G", "54GA", "54GB"}
        Me.sprInvestment_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.sprInvestment_Sheet1.Columns.Get(1).Label = "Exemption u/s"
        Me.sprInvestment_Sheet1.Columns.Get(1).Width = 74.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.sprInvestment_Sheet1.Columns.Get(2).CellType = MaskCellType7
        Me.sprInvestment_Sheet1.Columns.Get(2).Label = "Date of Investment "
        Me.sprInvestment_Sheet1.Columns.Get(2).Width = 81.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.ListWidth = 0
        Me.sprInvestment_Sheet1.Columns.Get(3).CellType = ComboBoxCellType2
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
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprInvestment_Sheet1.Columns.Get(6).CellType = NumberCellType3
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "...."
        Me.sprInvestment_Sheet1.Columns.Get(7).CellType = ButtonCellType3
        Me.sprInvestment_Sheet1.Columns.Get(7).Label = "Details"
        Me.sprInvestment_Sheet1.Columns.Get(7).Visible = False
        Me.sprInvestment_Sheet1.Columns.Get(7).Width = 55.0!
        Me.sprInvestment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprInvestment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprInvestment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbInvestmentDetails
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbInvestmentDetails, "")
        Me.grbInvestmentDetails.Controls.Add(Me.txtTotalExemption)
        Me.grbInvestmentDetails.Controls.Add(Me.txtTotalInvestment)
        Me.grbInvestmentDetails.Controls.Add(Me.btnInvestmentOk)
        Me.grbInvestmentDetails.Controls.Add(Me.sprInvestmentDetails)
        Me.grbInvestmentDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbInvestmentDetails.Location = New System.Drawing.Point(1611, 81)
        Me.grbInvestmentDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbInvestmentDetails, True)
        Me.grbInvestmentDetails.Name = "grbInvestmentDetails"
        Me.grbInvestmentDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grbInvestmentDetails.Size = New System.Drawing.Size(42, 49)
        Me.grbInvestmentDetails.TabIndex = 4
        Me.grbInvestmentDetails.TabStop = False
        Me.grbInvestmentDetails.Text = "Exemption Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbInvestmentDetails, "")
        Me.grbInvestmentDetails.Visible = False
        '
        'txtTotalExemption
        '
        Me.txtTotalExemption.BackColor = System.Drawing.Color.White
        Me.txtTotalExemption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalExemption, "TextChanged")
        Me.txtTotalExemption.Location = New System.Drawing.Point(463, 208)
        Me.txtTotalExemption.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalExemption, True)
        Me.txtTotalExemption.Name = "txtTotalExemption"
        Me.txtTotalExemption.Size = New System.Drawing.Size(127, 26)
        Me.txtTotalExemption.TabIndex = 31
        Me.txtTotalExemption.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalExemption, "Text")
        '
        'txtTotalInvestment
        '
        Me.txtTotalInvestment.BackColor = System.Drawing.Color.White
        Me.txtTotalInvestment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalInvestment, "TextChanged")
        Me.txtTotalInvestment.Location = New System.Drawing.Point(327, 208)
        Me.txtTotalInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalInvestment, True)
        Me.txtTotalInvestment.Name = "txtTotalInvestment"
        Me.txtTotalInvestment.Size = New System.Drawing.Size(127, 26)
        Me.txtTotalInvestment.TabIndex = 30
        Me.txtTotalInvestment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalInvestment, "Text")
        '
        'btnInvestmentOk
        '
        Me.btnInvestmentOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnInvestmentOk, "")
        Me.btnInvestmentOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvestmentOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvestmentOk.Location = New System.Drawing.Point(219, 206)
        Me.btnInvestmentOk.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnInvestmentOk, True)
        Me.btnInvestmentOk.Name = "btnInvestmentOk"
        Me.btnInvestmentOk.Size = New System.Drawing.Size(100, 31)
        Me.btnInvestmentOk.TabIndex = 3
        Me.btnInvestmentOk.Text = "&Ok"
        Me.btnInvestmentOk.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnInvestmentOk, "")
        '
        'sprInvestmentDetails
        '
        Me.sprInvestmentDetails.About = "3.0.2004.2005"
        Me.sprInvestmentDetails.AccessibleDescription = "sprInvestmentDetails, Sheet1, Row 0, Column 0, "
        Me.sprInvestmentDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprInvestmentDetails, "")
        Me.sprInvestmentDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprInvestmentDetails.ContextMenuStrip = Me.cmsAddDel
        Me.sprInvestmentDetails.EditModeReplace = True
        Me.sprInvestmentDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprInvestmentDetails.Location = New System.Drawing.Point(8, 25)
        Me.sprInvestmentDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprInvestmentDetails, True)
        Me.sprInvestmentDetails.Name = "sprInvestmentDetails"
        Me.sprInvestmentDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInvestmentDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInvestmentDetails_Sheet1})
        Me.sprInvestmentDetails.Size = New System.Drawing.Size(638, 176)
        Me.sprInvestmentDetails.TabIndex = 2
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInvestmentDetails.TextTipAppearance = TipAppearance2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprInvestmentDetails, "")
        Me.sprInvestmentDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprInvestmentDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprInvestmentDetails_Sheet1
        '
        Me.sprInvestmentDetails_Sheet1.Reset()
        Me.sprInvestmentDetails_Sheet1.SheetName = "Sheet1"
        Me.sprInvestmentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInvestmentDetails_Sheet1.ColumnCount = 4
        Me.sprInvestmentDetails_Sheet1.RowCount = 3
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Asset No"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Capital gain"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Investment (Rs.)"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Exemption (Rs.)"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.ListWidth = 0
        Me.sprInvestmentDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType3
        Me.sprInvestmentDetails_Sheet1.Columns.Get(0).Label = "Asset No"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(0).Width = 87.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprInvestmentDetails_Sheet1.Columns.Get(1).CellType = NumberCellType4
        Me.sprInvestmentDetails_Sheet1.Columns.Get(1).Label = "Capital gain"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(1).Width = 98.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprInvestmentDetails_Sheet1.Columns.Get(2).CellType = NumberCellType5
        Me.sprInvestmentDetails_Sheet1.Columns.Get(2).Label = "Investment (Rs.)"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(2).Width = 115.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.sprInvestmentDetails_Sheet1.Columns.Get(3).CellType = NumberCellType6
        Me.sprInvestmentDetails_Sheet1.Columns.Get(3).Label = "Exemption (Rs.)"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(3).Width = 112.0!
        Me.sprInvestmentDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprInvestmentDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprInvestmentDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprInvestmentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbCGBuyer
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbCGBuyer, "")
        Me.grbCGBuyer.Controls.Add(Me.btnBuyer)
        Me.grbCGBuyer.Controls.Add(Me.sprBuyer)
        Me.grbCGBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCGBuyer.Location = New System.Drawing.Point(1452, 81)
        Me.grbCGBuyer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbCGBuyer, True)
        Me.grbCGBuyer.Name = "grbCGBuyer"
        Me.grbCGBuyer.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCGBuyer.Size = New System.Drawing.Size(38, 49)
        Me.grbCGBuyer.TabIndex = 301
        Me.grbCGBuyer.TabStop = False
        Me.grbCGBuyer.Text = "Buyer(s) Detail"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbCGBuyer, "")
        Me.grbCGBuyer.Visible = False
        '
        'btnBuyer
        '
        Me.btnBuyer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnBuyer, "")
        Me.btnBuyer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuyer.Location = New System.Drawing.Point(486, 281)
        Me.btnBuyer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnBuyer, True)
        Me.btnBuyer.Name = "btnBuyer"
        Me.btnBuyer.Size = New System.Drawing.Size(120, 32)
        Me.btnBuyer.TabIndex = 141
        Me.btnBuyer.Text = "&OK"
        Me.btnBuyer.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnBuyer, "")
        '
        'sprBuyer
        '
        Me.sprBuyer.About = "3.0.2004.2005"
        Me.sprBuyer.AccessibleDescription = "sprBuyer, Sheet1, Row 0, Column 0, "
        Me.sprBuyer.BackColor = System.Drawing.Color.Transparent
        Me.sprBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprBuyer, "")
        Me.sprBuyer.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBuyer.EditModeReplace = True
        Me.sprBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBuyer.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBuyer.Location = New System.Drawing.Point(8, 23)
        Me.sprBuyer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprBuyer, True)
        Me.sprBuyer.Name = "sprBuyer"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()

    End Sub
End Class
