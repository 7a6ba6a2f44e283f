Partial Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picnew = New System.Windows.Forms.PictureBox()
        Me.grpBooksNotMaintained = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.btnPrvCopyData = New System.Windows.Forms.Button()
        Me.txtAnyOthMode = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtacPayee = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.picPreviousData = New System.Windows.Forms.PictureBox()
        Me.txtAssetTot = New System.Windows.Forms.TextBox()
        Me.txtLiaTot = New System.Windows.Forms.TextBox()
        Me.sprBooksNotMaintained = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDeductionRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprBooksNotMaintained_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtGrossProfit = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtGrossReceipts = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtExpences = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtNetProfit = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtSundryCreditors = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtSundryDebtors = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtStockInTrade = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtCashBalance = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.grp44AD = New System.Windows.Forms.GroupBox()
        Me.picGST = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblNote44AD1 = New System.Windows.Forms.Label()
        Me.lblnote44AD = New System.Windows.Forms.Label()
        Me.txt44ADOthMode = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txt44ADCash = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.picTDS44AD = New System.Windows.Forms.PictureBox()
        Me.txt8Per = New System.Windows.Forms.TextBox()
        Me.txt8PerAbove = New System.Windows.Forms.TextBox()
        Me.txt6Per = New System.Windows.Forms.TextBox()
        Me.txt6PerAbove = New System.Windows.Forms.TextBox()
        Me.txtTotalDeemedProfit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtOtherReceipt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt6perGTO = New System.Windows.Forms.TextBox()
        Me.txtacGTO = New System.Windows.Forms.TextBox()
        Me.lbl6perGTO = New System.Windows.Forms.Label()
        Me.lblacGTO = New System.Windows.Forms.Label()
        Me.txtPercentage = New System.Windows.Forms.TextBox()
        Me.lblNerProfit = New System.Windows.Forms.Label()
        Me.txtNetProfit44AD = New System.Windows.Forms.TextBox()
        Me.txtDeemedProfit = New System.Windows.Forms.TextBox()
        Me.txtTotalTurnOver = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grp44ADA = New System.Windows.Forms.GroupBox()
        Me.txtacGTO44ADA = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lbl44ADANote1 = New System.Windows.Forms.Label()
        Me.lblnote44ADA = New System.Windows.Forms.Label()
        Me.txt44ADAOthMode = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txt44ADACash = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.picTDS44ADA = New System.Windows.Forms.PictureBox()
        Me.txtNetProfit44ADA = New System.Windows.Forms.TextBox()
        Me.txtDeemedProfit44ADA = New System.Windows.Forms.TextBox()
        Me.txtGrossReceipt44ADA = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblOI = New System.Windows.Forms.LinkLabel()
        Me.grpICDS = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtSchICDSTotalN = New System.Windows.Forms.TextBox()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.txtSchICDSTotalP = New System.Windows.Forms.TextBox()
        Me.sprSchICDS = New FarPoint.Win.Spread.FpSpread()
        Me.mnuDelete = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprSchICDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbGoodsCarriage = New System.Windows.Forms.GroupBox()
        Me.txtGoodsCarriageTotalAllowable = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtGoodsCarriageTotal = New System.Windows.Forms.TextBox()
        Me.sprGoodsCarriage = New FarPoint.Win.Spread.FpSpread()
        Me.sprGoodsCarriage_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpIncomeFromFirm = New System.Windows.Forms.GroupBox()
        Me.btnFillFromPartner = New System.Windows.Forms.Button()
        Me.txtTotalFirmIncome = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.sprBussIncomeFromFirm = New FarPoint.Win.Spread.FpSpread()
        Me.sprBussIncomeFromFirm_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpLIC = New System.Windows.Forms.GroupBox()
        Me.sprLICAgent = New FarPoint.Win.Spread.FpSpread()
        Me.sprLICAgent_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpGovtAgent = New System.Windows.Forms.GroupBox()
        Me.lblGovtMessage = New System.Windows.Forms.Label()
        Me.txtGovtIncome = New System.Windows.Forms.TextBox()
        Me.txtGovtComission = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grbCivilConstruction = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txt44ADCivilAbove = New System.Windows.Forms.TextBox()
        Me.txt44ADCivil = New System.Windows.Forms.TextBox()
        Me.txt8perCivilAbove = New System.Windows.Forms.TextBox()
        Me.txt6perCivilAbove = New System.Windows.Forms.TextBox()
        Me.txtContractorGTO = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txt6perCivil = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCivilacGTO = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtContractorProfit = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtContractorGrossReceipt = New System.Windows.Forms.TextBox()
        Me.txtContractorMaterialSupplied = New System.Windows.Forms.TextBox()
        Me.txtContractorWorkDone = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grpInterestAndSalary = New System.Windows.Forms.GroupBox()
        Me.txtProfitPer = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtCapitalBalance = New System.Windows.Forms.TextBox()
        Me.cbo92E = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtFiirmPAN = New System.Windows.Forms.TextBox()
        Me.txtFirmName = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTotalAOPIncome = New System.Windows.Forms.TextBox()
        Me.chkProfitShare = New System.Windows.Forms.CheckBox()
        Me.txtProfitShare = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtCommission = New System.Windows.Forms.TextBox()
        Me.txtInterest = New System.Windows.Forms.TextBox()
        Me.txtSalary = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.btnvalidate = New System.Windows.Forms.Button()
        Me.btnBookNotMaintained = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpAddLess = New System.Windows.Forms.GroupBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.btnfillAudit = New System.Windows.Forms.Button()
        Me.btnFillPL = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtTotalAdditionAmt = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.sprAddLess = New FarPoint.Win.Spread.FpSpread()
        Me.sprAddLess_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeductionAmt = New System.Windows.Forms.TextBox()
        Me.FormChangedComponent1 = New WindowsApplication1.FormChangedComponent(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.picnew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBooksNotMaintained.SuspendLayout()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBooksNotMaintained, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprBooksNotMaintained_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp44AD.SuspendLayout()
        CType(Me.picGST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTDS44AD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp44ADA.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTDS44ADA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpICDS.SuspendLayout()
        CType(Me.sprSchICDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuDelete.SuspendLayout()
        CType(Me.sprSchICDS_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbGoodsCarriage.SuspendLayout()
        CType(Me.sprGoodsCarriage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprGoodsCarriage_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIncomeFromFirm.SuspendLayout()
        CType(Me.sprBussIncomeFromFirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBussIncomeFromFirm_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLIC.SuspendLayout()
        CType(Me.sprLICAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprLICAgent_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGovtAgent.SuspendLayout()
        Me.grbCivilConstruction.SuspendLayout()
        Me.grpInterestAndSalary.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.grpAddLess.SuspendLayout()
        CType(Me.sprAddLess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAddLess_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel1, "")
        Me.Panel1.Controls.Add(Me.picnew)
        Me.Panel1.Controls.Add(Me.grpBooksNotMaintained)
        Me.Panel1.Controls.Add(Me.grp44AD)
        Me.Panel1.Controls.Add(Me.grp44ADA)
        Me.Panel1.Controls.Add(Me.lblOI)
        Me.Panel1.Controls.Add(Me.grpICDS)
        Me.Panel1.Controls.Add(Me.grbGoodsCarriage)
        Me.Panel1.Controls.Add(Me.grpIncomeFromFirm)
        Me.Panel1.Controls.Add(Me.grpLIC)
        Me.Panel1.Controls.Add(Me.grpGovtAgent)
        Me.Panel1.Controls.Add(Me.grbCivilConstruction)
        Me.Panel1.Controls.Add(Me.grpInterestAndSalary)
        Me.Panel1.Controls.Add(Me.pnlBottom)
        Me.Panel1.Controls.Add(Me.grpAddLess)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel1, True)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1819, 706)
        Me.Panel1.TabIndex = 0
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel1, "")
        '
        'picnew
        '
        Me.picnew.BackColor = System.Drawing.Color.Transparent
        Me.picnew.BackgroundImage = My.Resources.Resources.new2
        Me.picnew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picnew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picnew, "")
        Me.picnew.Location = New System.Drawing.Point(15, 10)
        Me.picnew.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picnew, True)
        Me.picnew.Name = "picnew"
        Me.picnew.Size = New System.Drawing.Size(36, 23)
        Me.picnew.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picnew.TabIndex = 117
        Me.picnew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picnew, "New features in TaxPro IT.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picnew, "")
        '
        'grpBooksNotMaintained
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grpBooksNotMaintained, "")
        Me.grpBooksNotMaintained.Controls.Add(Me.Label56)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label55)
        Me.grpBooksNotMaintained.Controls.Add(Me.btnPrvCopyData)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtAnyOthMode)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label48)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtacPayee)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label47)
        Me.grpBooksNotMaintained.Controls.Add(Me.picPreviousData)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtAssetTot)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtLiaTot)
        Me.grpBooksNotMaintained.Controls.Add(Me.sprBooksNotMaintained)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label36)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label35)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtGrossProfit)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label30)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtGrossReceipts)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label32)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtExpences)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label33)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtNetProfit)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label34)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtSundryCreditors)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label23)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtSundryDebtors)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label22)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtStockInTrade)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label21)
        Me.grpBooksNotMaintained.Controls.Add(Me.txtCashBalance)
        Me.grpBooksNotMaintained.Controls.Add(Me.Label20)
        Me.grpBooksNotMaintained.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBooksNotMaintained.Location = New System.Drawing.Point(1297, 43)
        Me.grpBooksNotMaintained.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grpBooksNotMaintained, True)
        Me.grpBooksNotMaintained.Name = "grpBooksNotMaintained"
        Me.grpBooksNotMaintained.Padding = New System.Windows.Forms.Padding(4)
        Me.grpBooksNotMaintained.Size = New System.Drawing.Size(462, 258)
        Me.grpBooksNotMaintained.TabIndex = 4
        Me.grpBooksNotMaintained.TabStop = False
        Me.grpBooksNotMaintained.Text = "Details if Books Not Maintained"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grpBooksNotMaintained, "")
        Me.grpBooksNotMaintained.Visible = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label56, "")
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(686, 285)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label56, True)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(103, 20)
        Me.Label56.TabIndex = 300
        Me.Label56.Text = "Total Assets"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label56, "")
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label55, "")
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(364, 287)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label55, True)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(122, 20)
        Me.Label55.TabIndex = 299
        Me.Label55.Text = "Total Liabilities"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label55, "")
        '
        'btnPrvCopyData
        '
        Me.btnPrvCopyData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnPrvCopyData, "")
        Me.btnPrvCopyData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrvCopyData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrvCopyData.Location = New System.Drawing.Point(74, 248)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnPrvCopyData, True)
        Me.btnPrvCopyData.Name = "btnPrvCopyData"
        Me.btnPrvCopyData.Size = New System.Drawing.Size(191, 32)
        Me.btnPrvCopyData.TabIndex = 298
        Me.btnPrvCopyData.Text = "&Copy Prev Yr BS Data"
        Me.btnPrvCopyData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrvCopyData.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnPrvCopyData, "")
        '
        'txtAnyOthMode
        '
        Me.txtAnyOthMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAnyOthMode, "TextChanged")
        Me.txtAnyOthMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnyOthMode.Location = New System.Drawing.Point(143, 110)
        Me.txtAnyOthMode.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAnyOthMode, True)
        Me.txtAnyOthMode.Name = "txtAnyOthMode"
        Me.txtAnyOthMode.ReadOnly = True
        Me.txtAnyOthMode.Size = New System.Drawing.Size(135, 26)
        Me.txtAnyOthMode.TabIndex = 297
        Me.txtAnyOthMode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAnyOthMode, "Text")
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label48, "")
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(7, 112)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label48, True)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(126, 20)
        Me.Label48.TabIndex = 296
        Me.Label48.Text = "Any other mode"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label48, "")
        '
        'txtacPayee
        '
        Me.txtacPayee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtacPayee, "TextChanged")
        Me.txtacPayee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtacPayee.Location = New System.Drawing.Point(143, 78)
        Me.txtacPayee.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtacPayee, True)
        Me.txtacPayee.Name = "txtacPayee"
        Me.txtacPayee.Size = New System.Drawing.Size(135, 26)
        Me.txtacPayee.TabIndex = 295
        Me.txtacPayee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtacPayee, "Text")
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label47, "")
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(7, 80)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label47, True)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(83, 20)
        Me.Label47.TabIndex = 294
        Me.Label47.Text = "A/c payee"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label47, "")
        '
        'picPreviousData
        '
        Me.picPreviousData.BackgroundImage = My.Resources.Resources.PreviousYear
        Me.picPreviousData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPreviousData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picPreviousData, "")
        Me.picPreviousData.Location = New System.Drawing.Point(16, 236)
        Me.picPreviousData.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picPreviousData, True)
        Me.picPreviousData.Name = "picPreviousData"
        Me.picPreviousData.Size = New System.Drawing.Size(34, 24)
        Me.picPreviousData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreviousData.TabIndex = 293
        Me.picPreviousData.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPreviousData, "View Previous Year Data [Alt+Y]")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picPreviousData, "")
        '
        'txtAssetTot
        '
        Me.txtAssetTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAssetTot, "TextChanged")
        Me.txtAssetTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssetTot.Location = New System.Drawing.Point(814, 283)
        Me.txtAssetTot.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAssetTot, True)
        Me.txtAssetTot.Name = "txtAssetTot"
        Me.txtAssetTot.ReadOnly = True
        Me.txtAssetTot.Size = New System.Drawing.Size(150, 24)
        Me.txtAssetTot.TabIndex = 69
        Me.txtAssetTot.Text = " "
        Me.txtAssetTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAssetTot, "Text")
        Me.txtAssetTot.Visible = False
        '
        'txtLiaTot
        '
        Me.txtLiaTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtLiaTot, "TextChanged")
        Me.txtLiaTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiaTot.Location = New System.Drawing.Point(505, 285)
        Me.txtLiaTot.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtLiaTot, True)
        Me.txtLiaTot.Name = "txtLiaTot"
        Me.txtLiaTot.ReadOnly = True
        Me.txtLiaTot.Size = New System.Drawing.Size(150, 24)
        Me.txtLiaTot.TabIndex = 68
        Me.txtLiaTot.Text = " "
        Me.txtLiaTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtLiaTot, "Text")
        Me.txtLiaTot.Visible = False
        '
        'sprBooksNotMaintained
        '
        Me.sprBooksNotMaintained.About = "3.0.2004.2005"
        Me.sprBooksNotMaintained.AccessibleDescription = "sprBooksNotMaintained, Sheet1, Row 0, Column 0, Partners/ Members own Capital"
        Me.sprBooksNotMaintained.BackColor = System.Drawing.SystemColors.Control
        Me.sprBooksNotMaintained.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBooksNotMaintained.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprBooksNotMaintained, "")
        Me.sprBooksNotMaintained.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBooksNotMaintained.EditModeReplace = True
        Me.sprBooksNotMaintained.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBooksNotMaintained.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBooksNotMaintained.Location = New System.Drawing.Point(288, 38)
        Me.sprBooksNotMaintained.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprBooksNotMaintained, True)
        Me.sprBooksNotMaintained.Name = "sprBooksNotMaintained"
        Me.sprBooksNotMaintained.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBooksNotMaintained.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBooksNotMaintained_Sheet1})
        Me.sprBooksNotMaintained.Size = New System.Drawing.Size(875, 242)
        Me.sprBooksNotMaintained.TabIndex = 34
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBooksNotMaintained.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprBooksNotMaintained, "")
        Me.sprBooksNotMaintained.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBooksNotMaintained.Visible = False
        Me.sprBooksNotMaintained.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.ContextMenuStrip1, "")
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.DeleteDeductionRowToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.mnuDeleteRow})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.ContextMenuStrip1, True)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(229, 148)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.ContextMenuStrip1, "")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(228, 24)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(228, 24)
        Me.ToolStripMenuItem2.Text = "Delete Addition Row"
        '
        'DeleteDeductionRowToolStripMenuItem
        '
        Me.DeleteDeductionRowToolStripMenuItem.Name = "DeleteDeductionRowToolStripMenuItem"
        Me.DeleteDeductionRowToolStripMenuItem.Size = New System.Drawing.Size(228, 24)
        Me.DeleteDeductionRowToolStripMenuItem.Text = "Delete Deduction Row"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(228, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(228, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(228, 24)
        Me.mnuDeleteRow.Text = "Delete Row"
        Me.mnuDeleteRow.Visible = False
        '
        'sprBooksNotMaintained_Sheet1
        '
        Me.sprBooksNotMaintained_Sheet1.Reset()
        Me.sprBooksNotMaintained_Sheet1.SheetName = "Sheet1"
        Me.sprBooksNotMaintained_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBooksNotMaintained_Sheet1.ColumnCount = 4
        Me.sprBooksNotMaintained_Sheet1.RowCount = 8
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(0, 0).Value = "Partners/ Members own Capital"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(0, 2).Value = "Fixed Assets"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(1, 0).Value = "Secured Loans"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(1, 2).ForeColor = System.Drawing.Color.Maroon
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(1, 2).Value = "Inventories"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(2, 0).Value = "Unsecured Loans"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(2, 2).ForeColor = System.Drawing.Color.Maroon
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(2, 2).Value = "Sundry Debtors"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(3, 0).Value = "Advances"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(3, 2).ForeColor = System.Drawing.Color.Maroon
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(3, 2).Value = "Balance with Banks"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(4, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(4, 0).Value = "Sundry Creditors"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(4, 2).ForeColor = System.Drawing.Color.Maroon
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(4, 2).Value = "Cash-in-Hand"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(5, 0).Value = "Other Liabilities"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(5, 2).Value = "Loans and Advances"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(6, 2).Value = "Other Assets"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(7, 2).Note = "New added From AY 2026-27"
        Me.sprBooksNotMaintained_Sheet1.Cells.Get(7, 2).Value = "Investments"
        Me.sprBooksNotMaintained_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Liabilities"
        Me.sprBooksNotMaintained_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprBooksNotMaintained_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Assets"
        Me.sprBooksNotMaintained_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(0).BackColor = System.Drawing.SystemColors.Control
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(0).Label = "Liabilities"
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(0).Locked = True
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(0).Width = 181.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(1).Width = 101.0!
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(2).BackColor = System.Drawing.SystemColors.Control
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(2).Label = "Assets"
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(2).Locked = True
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(2).Width = 151.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(3).Label = "Amount"
        Me.sprBooksNotMaintained_Sheet1.Columns.Get(3).Width = 107.0!
        Me.sprBooksNotMaintained_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBooksNotMaintained_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label36, "")
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Maroon
        Me.Label36.Location = New System.Drawing.Point(291, 16)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label36, True)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(879, 18)
        Me.Label36.TabIndex = 33
        Me.Label36.Text = "* Mandatory For Balance Sheet ( * Inventories , Sundry Creditors,Sundry Debtors,C" &
    "ash-in-Hand,Balance with Bank )"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label36, "")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label35, "")
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Maroon
        Me.Label35.Location = New System.Drawing.Point(153, 22)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label35, True)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 18)
        Me.Label35.TabIndex = 32
        Me.Label35.Text = "For P && L A/C"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label35, "")
        '
        'txtGrossProfit
        '
        Me.txtGrossProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtGrossProfit, "TextChanged")
        Me.txtGrossProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossProfit.Location = New System.Drawing.Point(144, 143)
        Me.txtGrossProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtGrossProfit, True)
        Me.txtGrossProfit.Name = "txtGrossProfit"
        Me.txtGrossProfit.Size = New System.Drawing.Size(135, 26)
        Me.txtGrossProfit.TabIndex = 6
        Me.txtGrossProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtGrossProfit, "Text")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label30, "")
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(287, 144)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label30, True)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(114, 20)
        Me.Label30.TabIndex = 30
        Me.Label30.Text = "Cash Balance"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label30, "")
        '
        'txtGrossReceipts
        '
        Me.txtGrossReceipts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtGrossReceipts, "TextChanged")
        Me.txtGrossReceipts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossReceipts.Location = New System.Drawing.Point(144, 47)
        Me.txtGrossReceipts.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtGrossReceipts, True)
        Me.txtGrossReceipts.Name = "txtGrossReceipts"
        Me.txtGrossReceipts.Size = New System.Drawing.Size(135, 26)
        Me.txtGrossReceipts.TabIndex = 5
        Me.txtGrossReceipts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtGrossReceipts, "Text")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label32, "")
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(287, 112)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label32, True)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(119, 20)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = "Stock-In-Trade"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label32, "")
        '
        'txtExpences
        '
        Me.txtExpences.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtExpences, "TextChanged")
        Me.txtExpences.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpences.Location = New System.Drawing.Point(144, 174)
        Me.txtExpences.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtExpences, True)
        Me.txtExpences.Name = "txtExpences"
        Me.txtExpences.Size = New System.Drawing.Size(135, 26)
        Me.txtExpences.TabIndex = 7
        Me.txtExpences.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtExpences, "Text")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label33, "")
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(287, 81)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label33, True)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(135, 20)
        Me.Label33.TabIndex = 26
        Me.Label33.Text = "Sundry Creditors"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label33, "")
        '
        'txtNetProfit
        '
        Me.txtNetProfit.BackColor = System.Drawing.SystemColors.Control
        Me.txtNetProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtNetProfit, "TextChanged")
        Me.txtNetProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetProfit.Location = New System.Drawing.Point(144, 204)
        Me.txtNetProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtNetProfit, True)
        Me.txtNetProfit.Name = "txtNetProfit"
        Me.txtNetProfit.ReadOnly = True
        Me.txtNetProfit.Size = New System.Drawing.Size(135, 26)
        Me.txtNetProfit.TabIndex = 8
        Me.txtNetProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtNetProfit, "Text")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label34, "")
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(287, 50)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label34, True)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(126, 20)
        Me.Label34.TabIndex = 24
        Me.Label34.Text = "Sundry Debtors"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label34, "")
        '
        'txtSundryCreditors
        '
        Me.txtSundryCreditors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSundryCreditors, "TextChanged")
        Me.txtSundryCreditors.Location = New System.Drawing.Point(429, 78)
        Me.txtSundryCreditors.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSundryCreditors, True)
        Me.txtSundryCreditors.Name = "txtSundryCreditors"
        Me.txtSundryCreditors.Size = New System.Drawing.Size(135, 26)
        Me.txtSundryCreditors.TabIndex = 10
        Me.txtSundryCreditors.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSundryCreditors, "Text")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label23, "")
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 208)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label23, True)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 20)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "Net Profit"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label23, "")
        '
        'txtSundryDebtors
        '
        Me.txtSundryDebtors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSundryDebtors, "TextChanged")
        Me.txtSundryDebtors.Location = New System.Drawing.Point(429, 47)
        Me.txtSundryDebtors.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSundryDebtors, True)
        Me.txtSundryDebtors.Name = "txtSundryDebtors"
        Me.txtSundryDebtors.Size = New System.Drawing.Size(135, 26)
        Me.txtSundryDebtors.TabIndex = 9
        Me.txtSundryDebtors.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSundryDebtors, "Text")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label22, "")
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(12, 177)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label22, True)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 20)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Expenses"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label22, "")
        '
        'txtStockInTrade
        '
        Me.txtStockInTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtStockInTrade, "TextChanged")
        Me.txtStockInTrade.Location = New System.Drawing.Point(429, 108)
        Me.txtStockInTrade.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtStockInTrade, True)
        Me.txtStockInTrade.Name = "txtStockInTrade"
        Me.txtStockInTrade.Size = New System.Drawing.Size(135, 26)
        Me.txtStockInTrade.TabIndex = 11
        Me.txtStockInTrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtStockInTrade, "Text")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label21, "")
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(11, 145)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label21, True)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 20)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Gross Profit"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label21, "")
        '
        'txtCashBalance
        '
        Me.txtCashBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtCashBalance, "TextChanged")
        Me.txtCashBalance.Location = New System.Drawing.Point(429, 139)
        Me.txtCashBalance.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtCashBalance, True)
        Me.txtCashBalance.Name = "txtCashBalance"
        Me.txtCashBalance.Size = New System.Drawing.Size(135, 26)
        Me.txtCashBalance.TabIndex = 12
        Me.txtCashBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtCashBalance, "Text")
        '
        'Label20
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label20, "")
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(11, 30)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label20, True)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(135, 41)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Turnover / Gross Receipts"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label20, "")
        '
        'grp44AD
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grp44AD, "")
        Me.grp44AD.Controls.Add(Me.picGST)
        Me.grp44AD.Controls.Add(Me.PictureBox1)
        Me.grp44AD.Controls.Add(Me.lblNote44AD1)
        Me.grp44AD.Controls.Add(Me.lblnote44AD)
        Me.grp44AD.Controls.Add(Me.txt44ADOthMode)
        Me.grp44AD.Controls.Add(Me.Label51)
        Me.grp44AD.Controls.Add(Me.txt44ADCash)
        Me.grp44AD.Controls.Add(Me.Label49)
        Me.grp44AD.Controls.Add(Me.picTDS44AD)
        Me.grp44AD.Controls.Add(Me.txt8Per)
        Me.grp44AD.Controls.Add(Me.txt8PerAbove)
        Me.grp44AD.Controls.Add(Me.txt6Per)
        Me.grp44AD.Controls.Add(Me.txt6PerAbove)
        Me.grp44AD.Controls.Add(Me.txtTotalDeemedProfit)
        Me.grp44AD.Controls.Add(Me.Label3)
        Me.grp44AD.Controls.Add(Me.txtOtherReceipt)
        Me.grp44AD.Controls.Add(Me.Label2)
        Me.grp44AD.Controls.Add(Me.txt6perGTO)
        Me.grp44AD.Controls.Add(Me.txtacGTO)
        Me.grp44AD.Controls.Add(Me.lbl6perGTO)
        Me.grp44AD.Controls.Add(Me.lblacGTO)
        Me.grp44AD.Controls.Add(Me.txtPercentage)
        Me.grp44AD.Controls.Add(Me.lblNerProfit)
        Me.grp44AD.Controls.Add(Me.txtNetProfit44AD)
        Me.grp44AD.Controls.Add(Me.txtDeemedProfit)
        Me.grp44AD.Controls.Add(Me.txtTotalTurnOver)
        Me.grp44AD.Controls.Add(Me.Label9)
        Me.grp44AD.Controls.Add(Me.Label8)
        Me.grp44AD.Controls.Add(Me.Label1)
        Me.grp44AD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp44AD.Location = New System.Drawing.Point(228, 53)
        Me.grp44AD.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grp44AD, True)
        Me.grp44AD.Name = "grp44AD"
        Me.grp44AD.Padding = New System.Windows.Forms.Padding(4)
        Me.grp44AD.Size = New System.Drawing.Size(99, 204)
        Me.grp44AD.TabIndex = 0
        Me.grp44AD.TabStop = False
        Me.grp44AD.Text = "44AD Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grp44AD, "")
        Me.grp44AD.Visible = False
        '
        'picGST
        '
        Me.picGST.BackColor = System.Drawing.Color.Transparent
        Me.picGST.BackgroundImage = My.Resources.Resources.Gstimg2
        Me.picGST.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picGST, "")
        Me.picGST.Location = New System.Drawing.Point(479, 25)
        Me.picGST.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picGST, True)
        Me.picGST.Name = "picGST"
        Me.picGST.Size = New System.Drawing.Size(45, 27)
        Me.picGST.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGST.TabIndex = 317
        Me.picGST.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picGST, "Click here to Fill Annual Turnover as per GST Return from Schedule GST")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picGST, "")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.new2
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PictureBox1, "")
        Me.PictureBox1.Location = New System.Drawing.Point(38, 175)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PictureBox1, True)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 23)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 316
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "New features in TaxPro IT.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PictureBox1, "")
        '
        'lblNote44AD1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblNote44AD1, "")
        Me.lblNote44AD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote44AD1.ForeColor = System.Drawing.Color.Blue
        Me.lblNote44AD1.Location = New System.Drawing.Point(26, 242)
        Me.lblNote44AD1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblNote44AD1, True)
        Me.lblNote44AD1.Name = "lblNote44AD1"
        Me.lblNote44AD1.Size = New System.Drawing.Size(761, 46)
        Me.lblNote44AD1.TabIndex = 315
        Me.lblNote44AD1.Text = "Gross Turnover or Gross Receipts is limited to Rs.2 Crores, however if Receipt in " &
    "cash is less than or equal to 5% of Turnover then the limit under Turnover is ex" &
    "tended to Rs.3 Crores."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblNote44AD1, "")
        '
        'lblnote44AD
        '
        Me.lblnote44AD.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblnote44AD, "")
        Me.lblnote44AD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnote44AD.ForeColor = System.Drawing.Color.Red
        Me.lblnote44AD.Location = New System.Drawing.Point(601, 178)
        Me.lblnote44AD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblnote44AD, True)
        Me.lblnote44AD.Name = "lblnote44AD"
        Me.lblnote44AD.Size = New System.Drawing.Size(44, 20)
        Me.lblnote44AD.TabIndex = 314
        Me.lblnote44AD.Text = "Note"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblnote44AD, "")
        Me.lblnote44AD.Visible = False
        '
        'txt44ADOthMode
        '
        Me.txt44ADOthMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt44ADOthMode, "TextChanged")
        Me.txt44ADOthMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
