Partial Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain25))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Me.pnlmain = New System.Windows.Forms.Panel
        Me.PicSaveCG = New System.Windows.Forms.PictureBox
        Me.lblfilterShare = New System.Windows.Forms.Label
        Me.Cbofiltershares = New System.Windows.Forms.ComboBox
        Me.lblTotalmsg = New System.Windows.Forms.Label
        Me.checkRoudoff = New System.Windows.Forms.CheckBox
        Me.chkLTCG112AOnly = New System.Windows.Forms.CheckBox
        Me.PicCGNew = New System.Windows.Forms.PictureBox
        Me.lblNewCG = New System.Windows.Forms.Label
        Me.btnCGLinks = New System.Windows.Forms.Button
        Me.grbCGLink = New System.Windows.Forms.GroupBox
        Me.lnkTaxProCGCalc = New System.Windows.Forms.LinkLabel
        Me.picExit = New System.Windows.Forms.PictureBox
        Me.lnkExcel = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.lnkCII = New System.Windows.Forms.LinkLabel
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnImpAISExcel = New System.Windows.Forms.Button
        Me.btnImpAISJson = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.grbImprovement = New System.Windows.Forms.GroupBox
        Me.PicRefreshImprovement = New System.Windows.Forms.PictureBox
        Me.txtTotalImprovementCost = New System.Windows.Forms.TextBox
        Me.btnImprovementCancel = New System.Windows.Forms.Button
        Me.txtTotalImprovement = New System.Windows.Forms.TextBox
        Me.btnImprovement = New System.Windows.Forms.Button
        Me.sprImprovement = New FarPoint.Win.Spread.FpSpread
        Me.cmsAddDel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddRows = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPTI = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpenPTI = New System.Windows.Forms.ToolStripMenuItem
        Me.HideColumnsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShowHiddenColumn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRoundOffAcquisitionCost = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRoundOffSTCG = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshSTT = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopyData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInvestmentRowNo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRoundOffsalesValueShare = New System.Windows.Forms.ToolStripMenuItem
        Me.RoundOffFairMarketValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteAllCapitalGainDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteDuplicateDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GetTheAssetNumberWhereDTAAGivenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.sprImprovement_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbInvestment = New System.Windows.Forms.GroupBox
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.chkLTCG20 = New System.Windows.Forms.CheckBox
        Me.chkLTCG10 = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblexempcalc = New System.Windows.Forms.LinkLabel
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.lblInvestCost = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnInvestmentCancel = New System.Windows.Forms.Button
        Me.txtTotalCGExempt = New System.Windows.Forms.TextBox
        Me.chkMultipalExemption = New System.Windows.Forms.CheckBox
        Me.btnInvestment = New System.Windows.Forms.Button
        Me.sprInvestment = New FarPoint.Win.Spread.FpSpread
        Me.sprInvestment_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbInvestmentDetails = New System.Windows.Forms.GroupBox
        Me.txtTotalExemption = New System.Windows.Forms.TextBox
        Me.txtTotalInvestment = New System.Windows.Forms.TextBox
        Me.btnInvestmentOk = New System.Windows.Forms.Button
        Me.sprInvestmentDetails = New FarPoint.Win.Spread.FpSpread
        Me.sprInvestmentDetails_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbCGBuyer = New System.Windows.Forms.GroupBox
        Me.btnBuyer = New System.Windows.Forms.Button
        Me.sprBuyer = New FarPoint.Win.Spread.FpSpread
        Me.sprBuyer_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.picExcel = New System.Windows.Forms.PictureBox
        Me.PicImportJson = New System.Windows.Forms.PictureBox
        Me.btn111ANotapp = New System.Windows.Forms.Button
        Me.btn111Aapp = New System.Windows.Forms.Button
        Me.grbDeemedCapital = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnDeemedCancel = New System.Windows.Forms.Button
        Me.btnDeemedOK = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.sprDeemedCapitalGain = New FarPoint.Win.Spread.FpSpread
        Me.sprDeemedCapitalGain_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtDeemedLTCG = New System.Windows.Forms.TextBox
        Me.txtDeemedTotal = New System.Windows.Forms.TextBox
        Me.txtDeemedSTCG = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.grbDTAA = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnDTAAOk = New System.Windows.Forms.Button
        Me.sprDTAA = New FarPoint.Win.Spread.FpSpread
        Me.sprDTAA_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.chkAutoSalePrice = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.sprCapitalGainBreakUp = New FarPoint.Win.Spread.FpSpread
        Me.sprCapitalGainBreakUp_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnExpand = New System.Windows.Forms.Button
        Me.picExportExcel = New System.Windows.Forms.PictureBox
        Me.txt112A = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.grbNonResident = New System.Windows.Forms.GroupBox
        Me.btnNonResidentOK = New System.Windows.Forms.Button
        Me.sprExchangeRate = New FarPoint.Win.Spread.FpSpread
        Me.sprExchangeRate_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.picPreviousData = New System.Windows.Forms.PictureBox
        Me.sprExcel = New FarPoint.Win.Spread.FpSpread
        Me.sprExcel_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.picExport = New System.Windows.Forms.PictureBox
        Me.picPrint = New System.Windows.Forms.PictureBox
        Me.PicPreview = New System.Windows.Forms.PictureBox
        Me.chkCGDetailsAnnux = New System.Windows.Forms.CheckBox
        Me.txtLanAcquir = New System.Windows.Forms.TextBox
        Me.txtBuyBcakShares = New System.Windows.Forms.TextBox
        Me.txtLTCGExemptCalculated = New System.Windows.Forms.TextBox
        Me.txt947Not111A = New System.Windows.Forms.TextBox
        Me.txt947111A = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblBuyback = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtAgriLandExempt = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.grbOthers = New System.Windows.Forms.GroupBox
        Me.sprCGSetOff = New FarPoint.Win.Spread.FpSpread
        Me.sprCGSetOff_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.picNext = New System.Windows.Forms.PictureBox
        Me.grbCrtl = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.btnSalary = New System.Windows.Forms.Button
        Me.btnHP = New System.Windows.Forms.Button
        Me.btnBusiness = New System.Windows.Forms.Button
        Me.btnCG = New System.Windows.Forms.Button
        Me.btnTaxDetails = New System.Windows.Forms.Button
        Me.btnDeduction = New System.Windows.Forms.Button
        Me.btnOS = New System.Windows.Forms.Button
        Me.btnCGOthers = New System.Windows.Forms.Button
        Me.TStButom = New System.Windows.Forms.ToolStrip
        Me.TsbTDS = New System.Windows.Forms.ToolStripButton
        Me.TsbComputation = New System.Windows.Forms.ToolStripButton
        Me.TsbBack = New System.Windows.Forms.ToolStripButton
        Me.TsbReturn = New System.Windows.Forms.ToolStripButton
        Me.TsbNext = New System.Windows.Forms.ToolStripButton
        Me.TsbHome = New System.Windows.Forms.ToolStripButton
        Me.btnDeemedCapital = New System.Windows.Forms.Button
        Me.txtSTCGTotal = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLTCGTotal = New System.Windows.Forms.TextBox
        Me.PicReferesh = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.sprCapitalGain = New FarPoint.Win.Spread.FpSpread
        Me.sprCapitalGain_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormChangedComponent1 = New WindowsApplication1.FormChangedComponent(Me.components)
        Me.pnlmain.SuspendLayout()
        CType(Me.PicSaveCG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCGNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbCGLink.SuspendLayout()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbImprovement.SuspendLayout()
        CType(Me.PicRefreshImprovement, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlmain.Controls.Add(Me.PicSaveCG)
        Me.pnlmain.Controls.Add(Me.lblfilterShare)
        Me.pnlmain.Controls.Add(Me.Cbofiltershares)
        Me.pnlmain.Controls.Add(Me.lblTotalmsg)
        Me.pnlmain.Controls.Add(Me.checkRoudoff)
        Me.pnlmain.Controls.Add(Me.chkLTCG112AOnly)
        Me.pnlmain.Controls.Add(Me.PicCGNew)
        Me.pnlmain.Controls.Add(Me.lblNewCG)
        Me.pnlmain.Controls.Add(Me.btnCGLinks)
        Me.pnlmain.Controls.Add(Me.grbCGLink)
        Me.pnlmain.Controls.Add(Me.Label18)
        Me.pnlmain.Controls.Add(Me.btnImpAISExcel)
        Me.pnlmain.Controls.Add(Me.btnImpAISJson)
        Me.pnlmain.Controls.Add(Me.PictureBox1)
        Me.pnlmain.Controls.Add(Me.grbImprovement)
        Me.pnlmain.Controls.Add(Me.grbInvestment)
        Me.pnlmain.Controls.Add(Me.grbInvestmentDetails)
        Me.pnlmain.Controls.Add(Me.grbCGBuyer)
        Me.pnlmain.Controls.Add(Me.picExcel)
        Me.pnlmain.Controls.Add(Me.PicImportJson)
        Me.pnlmain.Controls.Add(Me.btn111ANotapp)
        Me.pnlmain.Controls.Add(Me.btn111Aapp)
        Me.pnlmain.Controls.Add(Me.grbDeemedCapital)
        Me.pnlmain.Controls.Add(Me.grbDTAA)
        Me.pnlmain.Controls.Add(Me.chkAutoSalePrice)
        Me.pnlmain.Controls.Add(Me.Label11)
        Me.pnlmain.Controls.Add(Me.sprCapitalGainBreakUp)
        Me.pnlmain.Controls.Add(Me.btnExpand)
        Me.pnlmain.Controls.Add(Me.picExportExcel)
        Me.pnlmain.Controls.Add(Me.txt112A)
        Me.pnlmain.Controls.Add(Me.Label14)
        Me.pnlmain.Controls.Add(Me.grbNonResident)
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
        Me.pnlmain.Size = New System.Drawing.Size(1924, 867)
        Me.pnlmain.TabIndex = 0
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.pnlmain, "")
        '
        'PicSaveCG
        '
        Me.PicSaveCG.BackgroundImage = My.Resources.Resources.Save
        Me.PicSaveCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicSaveCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicSaveCG, "")
        Me.PicSaveCG.Location = New System.Drawing.Point(1162, 779)
        Me.PicSaveCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PicSaveCG, True)
        Me.PicSaveCG.Name = "PicSaveCG"
        Me.PicSaveCG.Size = New System.Drawing.Size(34, 28)
        Me.PicSaveCG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicSaveCG.TabIndex = 296
        Me.PicSaveCG.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicSaveCG, "Click to Save the Capital Gain")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PicSaveCG, "")
        '
        'lblfilterShare
        '
        Me.lblfilterShare.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblfilterShare, "")
        Me.lblfilterShare.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfilterShare.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblfilterShare.Location = New System.Drawing.Point(716, 510)
        Me.lblfilterShare.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblfilterShare, True)
        Me.lblfilterShare.Name = "lblfilterShare"
        Me.lblfilterShare.Size = New System.Drawing.Size(229, 18)
        Me.lblfilterShare.TabIndex = 334
        Me.lblfilterShare.Text = "Filter-LTCG Shares acquired-"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblfilterShare, "")
        '
        'Cbofiltershares
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Cbofiltershares, "SelectedValueChanged")
        Me.Cbofiltershares.FormattingEnabled = True
        Me.Cbofiltershares.Items.AddRange(New Object() {"--Select--", "On or Before 31/01/2018", "After 31/01/2018"})
        Me.Cbofiltershares.Location = New System.Drawing.Point(1001, 506)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Cbofiltershares, True)
        Me.Cbofiltershares.Name = "Cbofiltershares"
        Me.Cbofiltershares.Size = New System.Drawing.Size(206, 24)
        Me.Cbofiltershares.TabIndex = 333
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Cbofiltershares, "SelectedValue")
        '
        'lblTotalmsg
        '
        Me.lblTotalmsg.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblTotalmsg, "")
        Me.lblTotalmsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalmsg.ForeColor = System.Drawing.Color.Red
        Me.lblTotalmsg.Location = New System.Drawing.Point(319, 510)
        Me.lblTotalmsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblTotalmsg, True)
        Me.lblTotalmsg.Name = "lblTotalmsg"
        Me.lblTotalmsg.Size = New System.Drawing.Size(290, 18)
        Me.lblTotalmsg.TabIndex = 332
        Me.lblTotalmsg.Text = "Total refresh completed successfully."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblTotalmsg, "")
        Me.lblTotalmsg.Visible = False
        '
        'checkRoudoff
        '
        Me.checkRoudoff.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.checkRoudoff, "CheckedChanged")
        Me.checkRoudoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkRoudoff.ForeColor = System.Drawing.Color.Red
        Me.checkRoudoff.Location = New System.Drawing.Point(1072, 7)
        Me.checkRoudoff.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.checkRoudoff, True)
        Me.checkRoudoff.Name = "checkRoudoff"
        Me.checkRoudoff.Size = New System.Drawing.Size(176, 22)
        Me.checkRoudoff.TabIndex = 331
        Me.checkRoudoff.Text = "Round off all Amounts"
        Me.ToolTip1.SetToolTip(Me.checkRoudoff, "click on check to Round off all Amounts")
        Me.checkRoudoff.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.checkRoudoff, "Checked")
        '
        'chkLTCG112AOnly
        '
        Me.chkLTCG112AOnly.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkLTCG112AOnly, "CheckedChanged")
        Me.chkLTCG112AOnly.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLTCG112AOnly.ForeColor = System.Drawing.Color.Maroon
        Me.chkLTCG112AOnly.Location = New System.Drawing.Point(364, 782)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkLTCG112AOnly, True)
        Me.chkLTCG112AOnly.Name = "chkLTCG112AOnly"
        Me.chkLTCG112AOnly.Size = New System.Drawing.Size(781, 21)
        Me.chkLTCG112AOnly.TabIndex = 330
        Me.chkLTCG112AOnly.Text = "Only to be used for ITR-1 and ITR-4 purpose and not other form (LTCG112A Upto 1.25" & _
            " Lakh inc. Only)."
        Me.ToolTip1.SetToolTip(Me.chkLTCG112AOnly, "Income on which no tax is payable: Long Term capital gains u/s 112A not chargeable" & _
                " to Income-tax")
        Me.chkLTCG112AOnly.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkLTCG112AOnly, "Checked")
        '
        'PicCGNew
        '
        Me.PicCGNew.BackgroundImage = My.Resources.Resources.PreviousYear
        Me.PicCGNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicCGNew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicCGNew, "")
        Me.PicCGNew.Image = My.Resources.Resources.blink
        Me.PicCGNew.Location = New System.Drawing.Point(10, 27)
        Me.PicCGNew.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PicCGNew, True)
        Me.PicCGNew.Name = "PicCGNew"
        Me.PicCGNew.Size = New System.Drawing.Size(25, 15)
        Me.PicCGNew.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicCGNew.TabIndex = 329
        Me.PicCGNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicCGNew, "View Previous Year Data [Alt+Y]")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PicCGNew, "")
        '
        'lblNewCG
        '
        Me.lblNewCG.AutoSize = True
        Me.lblNewCG.BackColor = System.Drawing.Color.Red
        Me.lblNewCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblNewCG, "")
        Me.lblNewCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewCG.ForeColor = System.Drawing.Color.Yellow
        Me.lblNewCG.Location = New System.Drawing.Point(10, 73)
        Me.lblNewCG.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblNewCG, True)
        Me.lblNewCG.Name = "lblNewCG"
        Me.lblNewCG.Size = New System.Drawing.Size(44, 17)
        Me.lblNewCG.TabIndex = 328
        Me.lblNewCG.Text = "NEW!"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblNewCG, "")
        Me.lblNewCG.Visible = False
        '
        'btnCGLinks
        '
        Me.btnCGLinks.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCGLinks, "")
        Me.btnCGLinks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCGLinks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCGLinks.Location = New System.Drawing.Point(904, 6)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCGLinks, True)
        Me.btnCGLinks.Name = "btnCGLinks"
        Me.btnCGLinks.Size = New System.Drawing.Size(150, 28)
        Me.btnCGLinks.TabIndex = 326
        Me.btnCGLinks.Text = "Important Links"
        Me.ToolTip1.SetToolTip(Me.btnCGLinks, "Capital Gain Important Links")
        Me.btnCGLinks.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCGLinks, "")
        '
        'grbCGLink
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbCGLink, "")
        Me.grbCGLink.Controls.Add(Me.lnkTaxProCGCalc)
        Me.grbCGLink.Controls.Add(Me.picExit)
        Me.grbCGLink.Controls.Add(Me.lnkExcel)
        Me.grbCGLink.Controls.Add(Me.LinkLabel4)
        Me.grbCGLink.Controls.Add(Me.LinkLabel3)
        Me.grbCGLink.Controls.Add(Me.LinkLabel2)
        Me.grbCGLink.Controls.Add(Me.LinkLabel1)
        Me.grbCGLink.Controls.Add(Me.lnkCII)
        Me.grbCGLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCGLink.ForeColor = System.Drawing.Color.Maroon
        Me.grbCGLink.Location = New System.Drawing.Point(1753, 12)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbCGLink, True)
        Me.grbCGLink.Name = "grbCGLink"
        Me.grbCGLink.Size = New System.Drawing.Size(102, 87)
        Me.grbCGLink.TabIndex = 326
        Me.grbCGLink.TabStop = False
        Me.grbCGLink.Text = "Important Links"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbCGLink, "")
        Me.grbCGLink.Visible = False
        '
        'lnkTaxProCGCalc
        '
        Me.lnkTaxProCGCalc.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lnkTaxProCGCalc, "")
        Me.lnkTaxProCGCalc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkTaxProCGCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTaxProCGCalc.Location = New System.Drawing.Point(18, 73)
        Me.lnkTaxProCGCalc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lnkTaxProCGCalc, True)
        Me.lnkTaxProCGCalc.Name = "lnkTaxProCGCalc"
        Me.lnkTaxProCGCalc.Size = New System.Drawing.Size(164, 17)
        Me.lnkTaxProCGCalc.TabIndex = 327
        Me.lnkTaxProCGCalc.TabStop = True
        Me.lnkTaxProCGCalc.Text = "TaxPro CG Calculator"
        Me.ToolTip1.SetToolTip(Me.lnkTaxProCGCalc, "Click here to TaxPro CG Calculator")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lnkTaxProCGCalc, "")
        '
        'picExit
        '
        Me.picExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picExit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picExit, "")
        Me.picExit.Image = My.Resources.Resources.Close
        Me.picExit.Location = New System.Drawing.Point(184, 17)
        Me.picExit.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picExit, True)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(34, 24)
        Me.picExit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picExit.TabIndex = 326
        Me.picExit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExit, "close")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picExit, "")
        '
        'lnkExcel
        '
        Me.lnkExcel.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lnkExcel, "")
        Me.lnkExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkExcel.Location = New System.Drawing.Point(18, 110)
        Me.lnkExcel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lnkExcel, True)
        Me.lnkExcel.Name = "lnkExcel"
        Me.lnkExcel.Size = New System.Drawing.Size(118, 17)
        Me.lnkExcel.TabIndex = 292
        Me.lnkExcel.TabStop = True
        Me.lnkExcel.Text = "Excel Template"
        Me.ToolTip1.SetToolTip(Me.lnkExcel, "Click here to Download Excel Template")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lnkExcel, "")
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkLabel4, "")
        Me.LinkLabel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel4.Location = New System.Drawing.Point(18, 264)
        Me.LinkLabel4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkLabel4, True)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(118, 17)
        Me.LinkLabel4.TabIndex = 325
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "STCG Changes"
        Me.ToolTip1.SetToolTip(Me.LinkLabel4, "[As amended by Finance (No. 2) Act, 2024]")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkLabel4, "")
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkLabel3, "")
        Me.LinkLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel3.Location = New System.Drawing.Point(18, 305)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkLabel3, True)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(117, 17)
        Me.LinkLabel3.TabIndex = 323
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "LTCG Changes"
        Me.ToolTip1.SetToolTip(Me.LinkLabel3, "[As amended by Finance (No. 2) Act, 2024]")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkLabel3, "")
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkLabel2, "")
        Me.LinkLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel2.Location = New System.Drawing.Point(18, 148)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkLabel2, True)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(136, 17)
        Me.LinkLabel2.TabIndex = 310
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Default ISIN Code"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Click here to fill default ISIN Code 'INNOTREQUIRD' in below sheet if ISIN in blan" & _
                "k and Types of Asset is 'Listed Shares and Securities' .")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkLabel2, "")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkLabel1, "")
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel1.Location = New System.Drawing.Point(18, 186)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkLabel1, True)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(110, 17)
        Me.LinkLabel1.TabIndex = 304
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "ISIN Code List"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Click here to Create  ISIN Code list.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkLabel1, "")
        '
        'lnkCII
        '
        Me.lnkCII.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lnkCII, "")
        Me.lnkCII.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkCII.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCII.Location = New System.Drawing.Point(18, 225)
        Me.lnkCII.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lnkCII, True)
        Me.lnkCII.Name = "lnkCII"
        Me.lnkCII.Size = New System.Drawing.Size(146, 17)
        Me.lnkCII.TabIndex = 295
        Me.lnkCII.TabStop = True
        Me.lnkCII.Text = "Cost Inflation Index"
        Me.ToolTip1.SetToolTip(Me.lnkCII, "Click here for Cost Inflation Index")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lnkCII, "")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label18, "")
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Location = New System.Drawing.Point(16, 49)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label18, True)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(1781, 34)
        Me.Label18.TabIndex = 324
        Me.Label18.Text = resources.GetString("Label18.Text")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label18, "")
        '
        'btnImpAISExcel
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnImpAISExcel, "")
        Me.btnImpAISExcel.Location = New System.Drawing.Point(736, 6)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnImpAISExcel, True)
        Me.btnImpAISExcel.Name = "btnImpAISExcel"
        Me.btnImpAISExcel.Size = New System.Drawing.Size(150, 25)
        Me.btnImpAISExcel.TabIndex = 322
        Me.btnImpAISExcel.Text = "Import AIS Excel"
        Me.btnImpAISExcel.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnImpAISExcel, "")
        '
        'btnImpAISJson
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnImpAISJson, "")
        Me.btnImpAISJson.Location = New System.Drawing.Point(577, 6)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnImpAISJson, True)
        Me.btnImpAISJson.Name = "btnImpAISJson"
        Me.btnImpAISJson.Size = New System.Drawing.Size(150, 25)
        Me.btnImpAISJson.TabIndex = 321
        Me.btnImpAISJson.Text = "Import AIS Json"
        Me.btnImpAISJson.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnImpAISJson, "")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.PreData2
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PictureBox1, "")
        Me.PictureBox1.Location = New System.Drawing.Point(513, 5)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PictureBox1, True)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 320
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "View Previous Year Data [Alt+Y]")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PictureBox1, "")
        '
        'grbImprovement
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbImprovement, "")
        Me.grbImprovement.Controls.Add(Me.PicRefreshImprovement)
        Me.grbImprovement.Controls.Add(Me.txtTotalImprovementCost)
        Me.grbImprovement.Controls.Add(Me.btnImprovementCancel)
        Me.grbImprovement.Controls.Add(Me.txtTotalImprovement)
        Me.grbImprovement.Controls.Add(Me.btnImprovement)
        Me.grbImprovement.Controls.Add(Me.sprImprovement)
        Me.grbImprovement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbImprovement.Location = New System.Drawing.Point(1452, 258)
        Me.grbImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbImprovement, True)
        Me.grbImprovement.Name = "grbImprovement"
        Me.grbImprovement.Padding = New System.Windows.Forms.Padding(4)
        Me.grbImprovement.Size = New System.Drawing.Size(100, 325)
        Me.grbImprovement.TabIndex = 32
        Me.grbImprovement.TabStop = False
        Me.grbImprovement.Text = "Improvement details for-"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbImprovement, "")
        Me.grbImprovement.Visible = False
        '
        'PicRefreshImprovement
        '
        Me.PicRefreshImprovement.BackgroundImage = My.Resources.Resources.refresh
        Me.PicRefreshImprovement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicRefreshImprovement.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicRefreshImprovement, "")
        Me.PicRefreshImprovement.Location = New System.Drawing.Point(4, 232)
        Me.PicRefreshImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PicRefreshImprovement, True)
        Me.PicRefreshImprovement.Name = "PicRefreshImprovement"
        Me.PicRefreshImprovement.Size = New System.Drawing.Size(34, 24)
        Me.PicRefreshImprovement.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicRefreshImprovement.TabIndex = 296
        Me.PicRefreshImprovement.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicRefreshImprovement, "Refresh Improvement cost amount")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PicRefreshImprovement, "")
        '
        'txtTotalImprovementCost
        '
        Me.txtTotalImprovementCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalImprovementCost, "TextChanged")
        Me.txtTotalImprovementCost.Location = New System.Drawing.Point(266, 232)
        Me.txtTotalImprovementCost.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalImprovementCost, True)
        Me.txtTotalImprovementCost.Name = "txtTotalImprovementCost"
        Me.txtTotalImprovementCost.ReadOnly = True
        Me.txtTotalImprovementCost.Size = New System.Drawing.Size(141, 26)
        Me.txtTotalImprovementCost.TabIndex = 35
        Me.txtTotalImprovementCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTotalImprovementCost, "Total cost of Improvement")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalImprovementCost, "Text")
        '
        'btnImprovementCancel
        '
        Me.btnImprovementCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnImprovementCancel, "")
        Me.btnImprovementCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprovementCancel.Location = New System.Drawing.Point(161, 228)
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
        Me.txtTotalImprovement.Location = New System.Drawing.Point(415, 233)
        Me.txtTotalImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalImprovement, True)
        Me.txtTotalImprovement.Name = "txtTotalImprovement"
        Me.txtTotalImprovement.ReadOnly = True
        Me.txtTotalImprovement.Size = New System.Drawing.Size(141, 26)
        Me.txtTotalImprovement.TabIndex = 33
        Me.txtTotalImprovement.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTotalImprovement, "Total Indexed cost of Improvement")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalImprovement, "Text")
        '
        'btnImprovement
        '
        Me.btnImprovement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnImprovement, "")
        Me.btnImprovement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprovement.Location = New System.Drawing.Point(41, 228)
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
        Me.sprImprovement.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprImprovement.Location = New System.Drawing.Point(8, 25)
        Me.sprImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprImprovement, True)
        Me.sprImprovement.Name = "sprImprovement"
        Me.sprImprovement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprImprovement.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprImprovement_Sheet1})
        Me.sprImprovement.Size = New System.Drawing.Size(554, 194)
        Me.sprImprovement.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprImprovement.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprImprovement, "")
        Me.sprImprovement.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprImprovement.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'cmsAddDel
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cmsAddDel, "")
        Me.cmsAddDel.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsAddDel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddRows, Me.mnuDelete, Me.mnuPTI, Me.mnuOpenPTI, Me.HideColumnsToolStripMenuItem, Me.mnuShowHiddenColumn, Me.mnuRoundOffAcquisitionCost, Me.mnuRoundOffSTCG, Me.mnuRefreshSTT, Me.mnuCopyData, Me.mnuInvestmentRowNo, Me.mnuRoundOffsalesValueShare, Me.RoundOffFairMarketValueToolStripMenuItem, Me.DeleteAllCapitalGainDataToolStripMenuItem, Me.DeleteDuplicateDataToolStripMenuItem, Me.GetTheAssetNumberWhereDTAAGivenToolStripMenuItem})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cmsAddDel, True)
        Me.cmsAddDel.Name = "ContextMenuStrip1"
        Me.cmsAddDel.Size = New System.Drawing.Size(523, 388)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cmsAddDel, "")
        '
        'mnuAddRows
        '
        Me.mnuAddRows.Name = "mnuAddRows"
        Me.mnuAddRows.Size = New System.Drawing.Size(522, 24)
        Me.mnuAddRows.Text = "Add Rows in Sheet"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(522, 24)
        Me.mnuDelete.Text = "Delete Rows"
        '
        'mnuPTI
        '
        Me.mnuPTI.Name = "mnuPTI"
        Me.mnuPTI.Size = New System.Drawing.Size(522, 24)
        Me.mnuPTI.Text = "Fill From Schedule PTI"
        '
        'mnuOpenPTI
        '
        Me.mnuOpenPTI.Name = "mnuOpenPTI"
        Me.mnuOpenPTI.Size = New System.Drawing.Size(522, 24)
        Me.mnuOpenPTI.Text = "Open Schedule PTI"
        '
        'HideColumnsToolStripMenuItem
        '
        Me.HideColumnsToolStripMenuItem.Name = "HideColumnsToolStripMenuItem"
        Me.HideColumnsToolStripMenuItem.Size = New System.Drawing.Size(522, 24)
        Me.HideColumnsToolStripMenuItem.Text = "Hide Column(s)"
        '
        'mnuShowHiddenColumn
        '
        Me.mnuShowHiddenColumn.Name = "mnuShowHiddenColumn"
        Me.mnuShowHiddenColumn.Size = New System.Drawing.Size(522, 24)
        Me.mnuShowHiddenColumn.Text = "Show Hidden Column(s)"
        '
        'mnuRoundOffAcquisitionCost
        '
        Me.mnuRoundOffAcquisitionCost.Name = "mnuRoundOffAcquisitionCost"
        Me.mnuRoundOffAcquisitionCost.Size = New System.Drawing.Size(522, 24)
        Me.mnuRoundOffAcquisitionCost.Text = "Round off Acquisition Cost"
        '
        'mnuRoundOffSTCG
        '
        Me.mnuRoundOffSTCG.Name = "mnuRoundOffSTCG"
        Me.mnuRoundOffSTCG.Size = New System.Drawing.Size(522, 24)
        Me.mnuRoundOffSTCG.Text = "Round off  Sale/Transfer Value"
        '
        'mnuRefreshSTT
        '
        Me.mnuRefreshSTT.Name = "mnuRefreshSTT"
        Me.mnuRefreshSTT.Size = New System.Drawing.Size(522, 24)
        Me.mnuRefreshSTT.Text = "Refresh STT Paid"
        '
        'mnuCopyData
        '
        Me.mnuCopyData.Name = "mnuCopyData"
        Me.mnuCopyData.Size = New System.Drawing.Size(522, 24)
        Me.mnuCopyData.Text = "Copy Data from Another Assessee"
        '
        'mnuInvestmentRowNo
        '
        Me.mnuInvestmentRowNo.Name = "mnuInvestmentRowNo"
        Me.mnuInvestmentRowNo.Size = New System.Drawing.Size(522, 24)
        Me.mnuInvestmentRowNo.Text = "Get the Asset Number where Investment given"
        '
        'mnuRoundOffsalesValueShare
        '
        Me.mnuRoundOffsalesValueShare.Name = "mnuRoundOffsalesValueShare"
        Me.mnuRoundOffsalesValueShare.Size = New System.Drawing.Size(522, 24)
        Me.mnuRoundOffsalesValueShare.Text = "Round off sale/Transfer Value of Share Acquired after 31st Jan 2018"
        '
        'RoundOffFairMarketValueToolStripMenuItem
        '
        Me.RoundOffFairMarketValueToolStripMenuItem.Name = "RoundOffFairMarketValueToolStripMenuItem"
        Me.RoundOffFairMarketValueToolStripMenuItem.Size = New System.Drawing.Size(522, 24)
        Me.RoundOffFairMarketValueToolStripMenuItem.Text = "Round off Fair Market Value / Share"
        '
        'DeleteAllCapitalGainDataToolStripMenuItem
        '
        Me.DeleteAllCapitalGainDataToolStripMenuItem.Name = "DeleteAllCapitalGainDataToolStripMenuItem"
        Me.DeleteAllCapitalGainDataToolStripMenuItem.Size = New System.Drawing.Size(522, 24)
        Me.DeleteAllCapitalGainDataToolStripMenuItem.Text = "Delete All Capital Gain Data"
        '
        'DeleteDuplicateDataToolStripMenuItem
        '
        Me.DeleteDuplicateDataToolStripMenuItem.Name = "DeleteDuplicateDataToolStripMenuItem"
        Me.DeleteDuplicateDataToolStripMenuItem.Size = New System.Drawing.Size(522, 24)
        Me.DeleteDuplicateDataToolStripMenuItem.Text = "Delete Duplicate Data"
        '
        'GetTheAssetNumberWhereDTAAGivenToolStripMenuItem
        '
        Me.GetTheAssetNumberWhereDTAAGivenToolStripMenuItem.Name = "GetTheAssetNumberWhereDTAAGivenToolStripMenuItem"
        Me.GetTheAssetNumberWhereDTAAGivenToolStripMenuItem.Size = New System.Drawing.Size(522, 24)
        Me.GetTheAssetNumberWhereDTAAGivenToolStripMenuItem.Text = "Get the Asset Number where DTAA given"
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
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprImprovement_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprImprovement_Sheet1.Columns.Get(0).Label = "FY of Improvement"
        Me.sprImprovement_Sheet1.Columns.Get(0).Width = 113.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.sprImprovement_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprImprovement_Sheet1.Columns.Get(1).Label = "Cost of Improvement"
        Me.sprImprovement_Sheet1.Columns.Get(1).Width = 112.0!
        Me.sprImprovement_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprImprovement_Sheet1.Columns.Get(2).CellType = NumberCellType2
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
        Me.grbInvestment.Controls.Add(Me.LinkLabel5)
        Me.grbInvestment.Controls.Add(Me.chkLTCG20)
        Me.grbInvestment.Controls.Add(Me.chkLTCG10)
        Me.grbInvestment.Controls.Add(Me.Label21)
        Me.grbInvestment.Controls.Add(Me.lblexempcalc)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
