Partial Class frm26ASTDSReconcilation
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm26ASTDSReconcilation))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Pnl26ASTaxDetails = New System.Windows.Forms.Panel()
        Me.btnExportReconcile = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.pic26ASReconcil = New System.Windows.Forms.PictureBox()
        Me.btnclosereconcil = New System.Windows.Forms.Button()
        Me.lblcurrentData = New System.Windows.Forms.Label()
        Me.lblTaxDetails = New System.Windows.Forms.Label()
        Me.chkimportTax = New System.Windows.Forms.CheckBox()
        Me.btnload26AS = New System.Windows.Forms.Button()
        Me.chkSalTDS1 = New System.Windows.Forms.CheckBox()
        Me.tstTaxButton = New System.Windows.Forms.ToolStrip()
        Me.tsdchrome1 = New System.Windows.Forms.ToolStripButton()
        Me.Tsb26AS1 = New System.Windows.Forms.ToolStripButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtAmtPaidDiff = New System.Windows.Forms.TextBox()
        Me.txtTDSTCSDiff = New System.Windows.Forms.TextBox()
        Me.txtClaimedDiff = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.chk26ASTaxDetails = New System.Windows.Forms.CheckBox()
        Me.chk26AsCurrentdata = New System.Windows.Forms.CheckBox()
        Me.btn26ASReconcile = New System.Windows.Forms.Button()
        Me.chkSalTDS = New System.Windows.Forms.CheckBox()
        Me.TStButom = New System.Windows.Forms.ToolStrip()
        Me.TsbChrome = New System.Windows.Forms.ToolStripButton()
        Me.Tsb26AS = New System.Windows.Forms.ToolStripButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTDSPaidAmt = New System.Windows.Forms.TextBox()
        Me.txtTDSPaidAmt1 = New System.Windows.Forms.TextBox()
        Me.txtTDSClaimed = New System.Windows.Forms.TextBox()
        Me.txtTDSClaimed1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotalTDSTCS = New System.Windows.Forms.TextBox()
        Me.txtTotalTDSTCS1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.spr26ASTaxDetails = New FarPoint.Win.Spread.FpSpread()
        Me.cmsDelete = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.spr26ASTaxDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr26ASCurrentData = New FarPoint.Win.Spread.FpSpread()
        Me.spr26ASCurrentData_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnExportMatch = New System.Windows.Forms.Button()
        Me.lblMatchData = New System.Windows.Forms.Label()
        Me.chkMatch26AS = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtAmtPaidMatch = New System.Windows.Forms.TextBox()
        Me.txtclaimedTDSTCSMatch = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTDSTCSMatch = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.spr26ASMatchData = New FarPoint.Win.Spread.FpSpread()
        Me.spr26ASMatchData_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.btnExportDeleteData = New System.Windows.Forms.Button()
        Me.lbldeleteData = New System.Windows.Forms.Label()
        Me.chkDeleted26AS = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtamtPaidDelete = New System.Windows.Forms.TextBox()
        Me.txtclaimedDelete = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtTDSTCSDelete = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.sprDeleted26ASData = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeleted26ASData_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.btnAppendData = New System.Windows.Forms.Button()
        Me.btnExportNewData = New System.Windows.Forms.Button()
        Me.lblAddedData = New System.Windows.Forms.Label()
        Me.chk26ASMismatch = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAmtPaidMismatch = New System.Windows.Forms.TextBox()
        Me.txtClaimedTDSMismatch = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTDSTCSMismatch = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.spr26ASMismatchData = New FarPoint.Win.Spread.FpSpread()
        Me.spr26ASMismatchData_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.sprReconcileSummery = New FarPoint.Win.Spread.FpSpread()
        Me.sprReconcileSummery_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.fswTDS = New System.IO.FileSystemWatcher()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Pnl26ASTaxDetails.SuspendLayout()
        CType(Me.pic26ASReconcil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tstTaxButton.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TStButom.SuspendLayout()
        CType(Me.spr26ASTaxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsDelete.SuspendLayout()
        CType(Me.spr26ASTaxDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr26ASCurrentData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr26ASCurrentData_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.spr26ASMatchData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr26ASMatchData_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.sprDeleted26ASData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeleted26ASData_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.spr26ASMismatchData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr26ASMismatchData_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.sprReconcileSummery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprReconcileSummery_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fswTDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(3, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1480, 873)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Pnl26ASTaxDetails)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.Black
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1472, 844)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "26AS Data Reconciliation"
        '
        'Pnl26ASTaxDetails
        '
        Me.Pnl26ASTaxDetails.AutoScroll = True
        Me.Pnl26ASTaxDetails.BackColor = System.Drawing.SystemColors.Control
        Me.Pnl26ASTaxDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl26ASTaxDetails.Controls.Add(Me.btnExportReconcile)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label55)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label56)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label57)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label58)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label53)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label54)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label48)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label43)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.pic26ASReconcil)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.btnclosereconcil)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.lblcurrentData)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.lblTaxDetails)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.chkimportTax)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.btnload26AS)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.chkSalTDS1)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.tstTaxButton)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label30)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.GroupBox1)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.chk26ASTaxDetails)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.chk26AsCurrentdata)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.btn26ASReconcile)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.chkSalTDS)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.TStButom)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label3)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label10)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label5)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label8)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label6)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.txtTDSPaidAmt)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.txtTDSPaidAmt1)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.txtTDSClaimed)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.txtTDSClaimed1)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label2)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label7)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.txtTotalTDSTCS)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.txtTotalTDSTCS1)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label1)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.Label9)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.spr26ASTaxDetails)
        Me.Pnl26ASTaxDetails.Controls.Add(Me.spr26ASCurrentData)
        Me.Pnl26ASTaxDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pnl26ASTaxDetails.Location = New System.Drawing.Point(3, 3)
        Me.Pnl26ASTaxDetails.Name = "Pnl26ASTaxDetails"
        Me.Pnl26ASTaxDetails.Size = New System.Drawing.Size(1466, 838)
        Me.Pnl26ASTaxDetails.TabIndex = 3
        '
        'btnExportReconcile
        '
        Me.btnExportReconcile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportReconcile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportReconcile.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportReconcile.Location = New System.Drawing.Point(1061, 15)
        Me.btnExportReconcile.Name = "btnExportReconcile"
        Me.btnExportReconcile.Size = New System.Drawing.Size(146, 34)
        Me.btnExportReconcile.TabIndex = 342
        Me.btnExportReconcile.Text = "Export To Excel"
        Me.ToolTip1.SetToolTip(Me.btnExportReconcile, "Export All Data in Excel file")
        Me.btnExportReconcile.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(976, 604)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(204, 17)
        Me.Label55.TabIndex = 336
        Me.Label55.Text = "Match with Saved 26AS file"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(955, 602)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(15, 19)
        Me.Label56.TabIndex = 335
        Me.Label56.Text = " "
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(1251, 606)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(234, 17)
        Me.Label57.TabIndex = 334
        Me.Label57.Text = "Not match with Saved 26AS file"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(1228, 604)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(15, 19)
        Me.Label58.TabIndex = 333
        Me.Label58.Text = " "
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(978, 286)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(199, 17)
        Me.Label53.TabIndex = 332
        Me.Label53.Text = "Match with latest 26AS file"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(958, 285)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(15, 19)
        Me.Label54.TabIndex = 331
        Me.Label54.Text = " "
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(1251, 286)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(229, 17)
        Me.Label48.TabIndex = 330
        Me.Label48.Text = "Not match with latest 26AS file"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(1230, 286)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(15, 19)
        Me.Label43.TabIndex = 329
        Me.Label43.Text = " "
        '
        'pic26ASReconcil
        '
        Me.pic26ASReconcil.BackgroundImage = CType(resources.GetObject("pic26ASReconcil.BackgroundImage"), System.Drawing.Image)
        Me.pic26ASReconcil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic26ASReconcil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic26ASReconcil.Location = New System.Drawing.Point(1005, 23)
        Me.pic26ASReconcil.Margin = New System.Windows.Forms.Padding(4)
        Me.pic26ASReconcil.Name = "pic26ASReconcil"
        Me.pic26ASReconcil.Size = New System.Drawing.Size(19, 15)
        Me.pic26ASReconcil.TabIndex = 328
        Me.pic26ASReconcil.TabStop = False
        '
        'btnclosereconcil
        '
        Me.btnclosereconcil.BackColor = System.Drawing.SystemColors.Control
        Me.btnclosereconcil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnclosereconcil.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclosereconcil.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclosereconcil.Location = New System.Drawing.Point(1213, 15)
        Me.btnclosereconcil.Name = "btnclosereconcil"
        Me.btnclosereconcil.Size = New System.Drawing.Size(82, 34)
        Me.btnclosereconcil.TabIndex = 327
        Me.btnclosereconcil.Text = "Close"
        Me.btnclosereconcil.UseVisualStyleBackColor = False
        '
        'lblcurrentData
        '
        Me.lblcurrentData.AutoSize = True
        Me.lblcurrentData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcurrentData.Location = New System.Drawing.Point(22, 605)
        Me.lblcurrentData.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblcurrentData.Name = "lblcurrentData"
        Me.lblcurrentData.Size = New System.Drawing.Size(104, 17)
        Me.lblcurrentData.TabIndex = 326
        Me.lblcurrentData.Text = "No.of Record"
        '
        'lblTaxDetails
        '
        Me.lblTaxDetails.AutoSize = True
        Me.lblTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxDetails.Location = New System.Drawing.Point(29, 276)
        Me.lblTaxDetails.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTaxDetails.Name = "lblTaxDetails"
        Me.lblTaxDetails.Size = New System.Drawing.Size(104, 17)
        Me.lblTaxDetails.TabIndex = 325
        Me.lblTaxDetails.Text = "No.of Record"
        '
        'chkimportTax
        '
        Me.chkimportTax.AutoSize = True
        Me.chkimportTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkimportTax.ForeColor = System.Drawing.Color.Maroon
        Me.chkimportTax.Location = New System.Drawing.Point(33, 65)
        Me.chkimportTax.Margin = New System.Windows.Forms.Padding(4)
        Me.chkimportTax.Name = "chkimportTax"
        Me.chkimportTax.Size = New System.Drawing.Size(283, 21)
        Me.chkimportTax.TabIndex = 324
        Me.chkimportTax.Text = "Select to Import 26AS file Manually"
        Me.chkimportTax.UseVisualStyleBackColor = True
        '
        'btnload26AS
        '
        Me.btnload26AS.BackColor = System.Drawing.SystemColors.Control
        Me.btnload26AS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnload26AS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnload26AS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnload26AS.ForeColor = System.Drawing.Color.Black
        Me.btnload26AS.Location = New System.Drawing.Point(682, 57)
        Me.btnload26AS.Name = "btnload26AS"
        Me.btnload26AS.Size = New System.Drawing.Size(351, 34)
        Me.btnload26AS.TabIndex = 323
        Me.btnload26AS.Text = "Load Saved 26AS details from Tax Details"
        Me.btnload26AS.UseVisualStyleBackColor = False
        '
        'chkSalTDS1
        '
        Me.chkSalTDS1.AutoSize = True
        Me.chkSalTDS1.Location = New System.Drawing.Point(477, 65)
        Me.chkSalTDS1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSalTDS1.Name = "chkSalTDS1"
        Me.chkSalTDS1.Size = New System.Drawing.Size(198, 21)
        Me.chkSalTDS1.TabIndex = 322
        Me.chkSalTDS1.Text = "Import Salary TDS Monthly"
        Me.chkSalTDS1.UseVisualStyleBackColor = True
        '
        'tstTaxButton
        '
        Me.tstTaxButton.AutoSize = False
        Me.tstTaxButton.BackColor = System.Drawing.Color.Transparent
        Me.tstTaxButton.Dock = System.Windows.Forms.DockStyle.None
        Me.tstTaxButton.Enabled = False
        Me.tstTaxButton.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstTaxButton.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tstTaxButton.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsdchrome1, Me.Tsb26AS1})
        Me.tstTaxButton.Location = New System.Drawing.Point(343, 55)
        Me.tstTaxButton.Name = "tstTaxButton"
        Me.tstTaxButton.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tstTaxButton.Size = New System.Drawing.Size(120, 43)
        Me.tstTaxButton.TabIndex = 321
        Me.tstTaxButton.Text = "ToolStrip1"
        '
        'tsdchrome1
        '
        Me.tsdchrome1.AutoSize = False
        Me.tsdchrome1.BackgroundImage = CType(resources.GetObject("tsdchrome1.BackgroundImage"), System.Drawing.Image)
        Me.tsdchrome1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tsdchrome1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsdchrome1.ImageTransparentColor = System.Drawing.SystemColors.ActiveCaption
        Me.tsdchrome1.Name = "tsdchrome1"
        Me.tsdchrome1.Size = New System.Drawing.Size(37, 32)
        Me.tsdchrome1.Text = "Fill From DIT by Chrome"
        Me.tsdchrome1.ToolTipText = "Fill From 26AS online (Alt + C)"
        '
        'Tsb26AS1
        '
        Me.Tsb26AS1.AutoSize = False
        Me.Tsb26AS1.BackgroundImage = My.Resources.Resources._26AS
        Me.Tsb26AS1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Tsb26AS1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Tsb26AS1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsb26AS1.Name = "Tsb26AS1"
        Me.Tsb26AS1.Size = New System.Drawing.Size(37, 32)
        Me.Tsb26AS1.ToolTipText = "Import 26AS (TDS Details) from Text file Downloaded by IncomeTax website."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(176, 18)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(701, 20)
        Me.Label30.TabIndex = 320
        Me.Label30.Text = "Reconciliation of 26AS(TDS/TCS) Saved Data against latest download 26AS Data."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtAmtPaidDiff)
        Me.GroupBox1.Controls.Add(Me.txtTDSTCSDiff)
        Me.GroupBox1.Controls.Add(Me.txtClaimedDiff)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(25, 714)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(931, 84)
        Me.GroupBox1.TabIndex = 319
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "TDS/TCS Difference between Saved TDS/TCS Data and Latest Import 26AS Data"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(7, 50)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 20)
        Me.Label26.TabIndex = 326
        Me.Label26.Text = "Total"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(76, 31)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(138, 17)
        Me.Label27.TabIndex = 325
        Me.Label27.Text = "Amt Paid Credited"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(294, 30)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(172, 17)
        Me.Label29.TabIndex = 320
        Me.Label29.Text = "TDS/TCS Current  F.Y."
        '
        'txtAmtPaidDiff
        '
        Me.txtAmtPaidDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtPaidDiff.ForeColor = System.Drawing.Color.Black
        Me.txtAmtPaidDiff.Location = New System.Drawing.Point(79, 52)
        Me.txtAmtPaidDiff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtPaidDiff.Name = "txtAmtPaidDiff"
        Me.txtAmtPaidDiff.ReadOnly = True
        Me.txtAmtPaidDiff.Size = New System.Drawing.Size(143, 22)
        Me.txtAmtPaidDiff.TabIndex = 324
        Me.txtAmtPaidDiff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTDSTCSDiff
        '
        Me.txtTDSTCSDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSTCSDiff.ForeColor = System.Drawing.Color.Black
        Me.txtTDSTCSDiff.Location = New System.Drawing.Point(297, 51)
        Me.txtTDSTCSDiff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDSTCSDiff.Name = "txtTDSTCSDiff"
        Me.txtTDSTCSDiff.ReadOnly = True
        Me.txtTDSTCSDiff.Size = New System.Drawing.Size(125, 22)
        Me.txtTDSTCSDiff.TabIndex = 321
        Me.txtTDSTCSDiff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtClaimedDiff
        '
        Me.txtClaimedDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClaimedDiff.ForeColor = System.Drawing.Color.Black
        Me.txtClaimedDiff.Location = New System.Drawing.Point(512, 51)
        Me.txtClaimedDiff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClaimedDiff.Name = "txtClaimedDiff"
        Me.txtClaimedDiff.ReadOnly = True
        Me.txtClaimedDiff.Size = New System.Drawing.Size(125, 22)
        Me.txtClaimedDiff.TabIndex = 323
        Me.txtClaimedDiff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(509, 30)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(136, 17)
        Me.Label28.TabIndex = 322
        Me.Label28.Text = "Claimed TDS/TCS"
        '
        'chk26ASTaxDetails
        '
        Me.chk26ASTaxDetails.AutoSize = True
        Me.chk26ASTaxDetails.Location = New System.Drawing.Point(1040, 61)
        Me.chk26ASTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.chk26ASTaxDetails.Name = "chk26ASTaxDetails"
        Me.chk26ASTaxDetails.Size = New System.Drawing.Size(145, 21)
        Me.chk26ASTaxDetails.TabIndex = 318
        Me.chk26ASTaxDetails.Text = "Maximize/Minimize"
        Me.chk26ASTaxDetails.UseVisualStyleBackColor = True
        '
        'chk26AsCurrentdata
        '
        Me.chk26AsCurrentdata.AutoSize = True
        Me.chk26AsCurrentdata.Location = New System.Drawing.Point(1041, 387)
        Me.chk26AsCurrentdata.Margin = New System.Windows.Forms.Padding(4)
        Me.chk26AsCurrentdata.Name = "chk26AsCurrentdata"
        Me.chk26AsCurrentdata.Size = New System.Drawing.Size(145, 21)
        Me.chk26AsCurrentdata.TabIndex = 317
        Me.chk26AsCurrentdata.Text = "Maximize/Minimize"
        Me.chk26AsCurrentdata.UseVisualStyleBackColor = True
        '
        'btn26ASReconcile
        '
        Me.btn26ASReconcile.BackColor = System.Drawing.SystemColors.Control
        Me.btn26ASReconcile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn26ASReconcile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn26ASReconcile.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn26ASReconcile.ForeColor = System.Drawing.Color.Black
        Me.btn26ASReconcile.Location = New System.Drawing.Point(683, 384)
        Me.btn26ASReconcile.Name = "btn26ASReconcile"
        Me.btn26ASReconcile.Size = New System.Drawing.Size(351, 32)
        Me.btn26ASReconcile.TabIndex = 5
        Me.btn26ASReconcile.Text = "Reconciliation of 26AS Data"
        Me.btn26ASReconcile.UseVisualStyleBackColor = False
        '
        'chkSalTDS
        '
        Me.chkSalTDS.AutoSize = True
        Me.chkSalTDS.Location = New System.Drawing.Point(477, 390)
        Me.chkSalTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSalTDS.Name = "chkSalTDS"
        Me.chkSalTDS.Size = New System.Drawing.Size(198, 21)
        Me.chkSalTDS.TabIndex = 316
        Me.chkSalTDS.Text = "Import Salary TDS Monthly"
        Me.chkSalTDS.UseVisualStyleBackColor = True
        '
        'TStButom
        '
        Me.TStButom.AutoSize = False
        Me.TStButom.BackColor = System.Drawing.Color.Transparent
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.None
        Me.TStButom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TStButom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbChrome, Me.Tsb26AS})
        Me.TStButom.Location = New System.Drawing.Point(342, 377)
        Me.TStButom.Name = "TStButom"
        Me.TStButom.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TStButom.Size = New System.Drawing.Size(120, 43)
        Me.TStButom.TabIndex = 315
        Me.TStButom.Text = "ToolStrip1"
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
        'Tsb26AS
        '
        Me.Tsb26AS.AutoSize = False
        Me.Tsb26AS.BackgroundImage = My.Resources.Resources._26AS
        Me.Tsb26AS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Tsb26AS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Tsb26AS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsb26AS.Name = "Tsb26AS"
        Me.Tsb26AS.Size = New System.Drawing.Size(37, 32)
        Me.Tsb26AS.ToolTipText = "Import 26AS (TDS Details) from Text file Downloaded by IncomeTax website."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(27, 342)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 17)
        Me.Label3.TabIndex = 306
        Me.Label3.Text = "Total"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(30, 387)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(300, 17)
        Me.Label10.TabIndex = 314
        Me.Label10.Text = "Import Latest 26AS file for reconciliation"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(30, 664)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 17)
        Me.Label5.TabIndex = 313
        Me.Label5.Text = "Total"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(99, 319)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 17)
        Me.Label8.TabIndex = 305
        Me.Label8.Text = "Amt Paid Credited"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(106, 643)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 17)
        Me.Label6.TabIndex = 312
        Me.Label6.Text = "Amt Paid Credited"
        '
        'txtTDSPaidAmt
        '
        Me.txtTDSPaidAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSPaidAmt.Location = New System.Drawing.Point(102, 341)
        Me.txtTDSPaidAmt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDSPaidAmt.Name = "txtTDSPaidAmt"
        Me.txtTDSPaidAmt.ReadOnly = True
        Me.txtTDSPaidAmt.Size = New System.Drawing.Size(143, 22)
        Me.txtTDSPaidAmt.TabIndex = 304
        Me.txtTDSPaidAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTDSPaidAmt1
        '
        Me.txtTDSPaidAmt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSPaidAmt1.Location = New System.Drawing.Point(102, 664)
        Me.txtTDSPaidAmt1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDSPaidAmt1.Name = "txtTDSPaidAmt1"
        Me.txtTDSPaidAmt1.ReadOnly = True
        Me.txtTDSPaidAmt1.Size = New System.Drawing.Size(143, 22)
        Me.txtTDSPaidAmt1.TabIndex = 311
        Me.txtTDSPaidAmt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTDSClaimed
        '
        Me.txtTDSClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSClaimed.Location = New System.Drawing.Point(535, 341)
        Me.txtTDSClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDSClaimed.Name = "txtTDSClaimed"
        Me.txtTDSClaimed.ReadOnly = True
        Me.txtTDSClaimed.Size = New System.Drawing.Size(125, 22)
        Me.txtTDSClaimed.TabIndex = 303
        Me.txtTDSClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTDSClaimed1
        '
        Me.txtTDSClaimed1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSClaimed1.Location = New System.Drawing.Point(534, 664)
        Me.txtTDSClaimed1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDSClaimed1.Name = "txtTDSClaimed1"
        Me.txtTDSClaimed1.ReadOnly = True
        Me.txtTDSClaimed1.Size = New System.Drawing.Size(125, 22)
        Me.txtTDSClaimed1.TabIndex = 310
        Me.txtTDSClaimed1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(532, 319)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 17)
        Me.Label2.TabIndex = 302
        Me.Label2.Text = "Claimed TDS/TCS"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(531, 643)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 17)
        Me.Label7.TabIndex = 309
        Me.Label7.Text = "Claimed TDS/TCS"
        '
        'txtTotalTDSTCS
        '
        Me.txtTotalTDSTCS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTDSTCS.Location = New System.Drawing.Point(320, 341)
        Me.txtTotalTDSTCS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTDSTCS.Name = "txtTotalTDSTCS"
        Me.txtTotalTDSTCS.ReadOnly = True
        Me.txtTotalTDSTCS.Size = New System.Drawing.Size(125, 22)
        Me.txtTotalTDSTCS.TabIndex = 301
        Me.txtTotalTDSTCS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalTDSTCS1
        '
        Me.txtTotalTDSTCS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTDSTCS1.Location = New System.Drawing.Point(320, 664)
        Me.txtTotalTDSTCS1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTDSTCS1.Name = "txtTotalTDSTCS1"
        Me.txtTotalTDSTCS1.ReadOnly = True
        Me.txtTotalTDSTCS1.Size = New System.Drawing.Size(125, 22)
        Me.txtTotalTDSTCS1.TabIndex = 308
        Me.txtTotalTDSTCS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(317, 319)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 17)
        Me.Label1.TabIndex = 300
        Me.Label1.Text = "TDS/TCS Current  F.Y."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(317, 643)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(172, 17)
        Me.Label9.TabIndex = 307
        Me.Label9.Text = "TDS/TCS Current  F.Y."
        '
        'spr26ASTaxDetails
        '
        Me.spr26ASTaxDetails.About = "3.0.2004.2005"
        Me.spr26ASTaxDetails.AccessibleDescription = "spr26ASTaxDetails, Sheet1, Row 0, Column 0, "
        Me.spr26ASTaxDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spr26ASTaxDetails.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASTaxDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr26ASTaxDetails.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.spr26ASTaxDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr26ASTaxDetails.ContextMenuStrip = Me.cmsDelete
        Me.spr26ASTaxDetails.EditModeReplace = True
        Me.spr26ASTaxDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr26ASTaxDetails.Location = New System.Drawing.Point(28, 101)
        Me.spr26ASTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.spr26ASTaxDetails.Name = "spr26ASTaxDetails"
        Me.spr26ASTaxDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr26ASTaxDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr26ASTaxDetails_Sheet1})
        Me.spr26ASTaxDetails.Size = New System.Drawing.Size(1054, 166)
        Me.spr26ASTaxDetails.TabIndex = 2
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr26ASTaxDetails.TextTipAppearance = TipAppearance1
        Me.spr26ASTaxDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'cmsDelete
        '
        Me.cmsDelete.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsDelete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow, Me.mnuInsertRow})
        Me.cmsDelete.Name = "cmsDelete"
        Me.cmsDelete.Size = New System.Drawing.Size(156, 52)
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(155, 24)
        Me.mnuDeleteRow.Text = "Delete Row"
        '
        'mnuInsertRow
        '
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuInsertRow.Size = New System.Drawing.Size(155, 24)
        Me.mnuInsertRow.Text = "Insert Row"
        '
        'spr26ASTaxDetails_Sheet1
        '
        Me.spr26ASTaxDetails_Sheet1.Reset()
        Me.spr26ASTaxDetails_Sheet1.SheetName = "Sheet1"
        Me.spr26ASTaxDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr26ASTaxDetails_Sheet1.ColumnCount = 10
        Me.spr26ASTaxDetails_Sheet1.RowCount = 10
        Me.spr26ASTaxDetails_Sheet1.Cells.Get(0, 1).Value = ""
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TDS/TCS*"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Deductor*"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "TAN/ PAN*"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Section"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Transaction Date"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Deducted F.Y.(YYYY)"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount Paid / Credited"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "TDS/TCS (Current F.Y.)"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "TDS/TCS (Claimed)"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Falg"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr26ASTaxDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(0).AllowAutoFilter = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"TDS", "TCS"}
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(0).Label = "TDS/TCS*"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(0).Width = 93.0!
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(1).AllowAutoFilter = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 20
        ComboBoxCellType2.MaxLength = 1000
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(1).CellType = ComboBoxCellType2
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(1).Label = "Name of Deductor*"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(1).Width = 200.0!
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(2).AllowAutoFilter = True
        TextCellType1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType1.MaxLength = 10
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(2).Label = "TAN/ PAN*"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(2).Width = 105.0!
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(3).AllowAutoFilter = True
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.Items = New String() {"192-Salary", "193-Interest on Securities", "194-Dividents", "194A-Interest other than Interest on securities", "194B-Winning from lottery or crossword puzzle", "194BB-Winning from horse race", "194C-Payments to contractors and sub contractors", "194D-Insurance commission", "194DA-Tax Deduction from payment of Life Insurance Policy", "194E-Payments to non-residents sportsmen or sports associations", "194EE-Payments in respect of deposits under National Savings Scheme", "194F-Payments on account of repurchase of units by Mutual Fund or Unit Trust of India", "194G-Commission, price, etc. on sale of lottery tickets", "194H-Commission or brokerage", "194I-Rent", "194I(a)-Rent on hiring of plant and machinery", "194I(b)-Rent on other than plant and machinery", "194IA-TDS on Sale of immovable property", "194IB-TDS on Rent building and furniture", "194IC-Payment under specified agreement", "194J-Fees for professional or technical services", "194JA-Fees for Technical Services, royalty for sale, distribution or exhibition of cinematographic films and call centre", "194JB-Fee for professional service or royalty etc", "194K-Income payable to a resident assessee in respect of units of a specified mutual fund", "194LA-Payment of compensation on acquisition of certain immovable", "194LB-Income by way of Interest from Infrastructure Debt fund", "194LC-Income by way of interest from specified company payable to a non resident", "194LBA-Certain income from units of a business trust", "194LBB-Income in respect of units of investment fund", "194LBC-Income in respect of investment in securitization trust", "194LD-TDS on interest on bonds / government securities", "194M-Payment of certain sums by certain individuals or Hindu Undivided Family", "194N–TDS on cash withdrawal in excess of Rs 1 crore", "194O-TDS on E-commerce transations", "194Q-TDS on payment of certain sum for purchase of goods", "194R-TDS on benefit or perquisite in respect of business or profession", "195-Other sums payable to a non resident", "196A-Income in respect of units of non residents", "196B-Payments in respect of units to an offshore fund", "196C-Income from foreign currency bonds or shares of Indian", "196D-Income of foreign institutional investors from securities", "206CA-Collection at source from alcoholic liquor for human", "206CB-Collection at source from timber obtained unser forest lease", "206CC-Collection at source from timber obtained by any mode other than a forest lease", "206CD-Collection at source from any other forest produce (not being tendu leaves)", "206CE-Collection at source from any scrap", "206CF-Collection at source from contractors or licensee or lease relating to parking lots", "206CG-Collection at source from contractors or licensee or lease relating to toll plaza", "206CH-Collection at source from contractors or licensee or lease relating to mine or quarry", "206CI-Collection at source from tendu Leaves", "206CJ-Collection at source from on sale of certain Minerals", "206CK-Collection at source on cash case of Bullion and Jewellery", "206CL-Collection at source from on sale of car", "206CM-Collection at source on sale in cash of any goods(other than bullion/jewelry)", "206CN-Collection at source on providing of any services(other than Chapter-XVII-B)", "206CO-Collection at source on remittance under LRS for purchase of overseas tour program package", "206CP-Collection at source on remittance under LRS for educational loan taken from financial institution mentioned in section 80E", "206CQ-Collection at source on remittance under LRS for purpose other than for purchase of overseas tour package or for educational loan taken from financial institution", "206CR-Collection at source on sale of goods"}
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 15
        ComboBoxCellType3.MaxLength = 500
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(3).CellType = ComboBoxCellType3
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(3).Label = "Section"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(3).Width = 88.0!
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(4).AllowAutoSort = True
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(4).CellType = MaskCellType1
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(4).Label = "Transaction Date"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(4).Width = 111.0!
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(5).AllowAutoFilter = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9999.0R
        NumberCellType1.MinimumValue = -9999.0R
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(5).CellType = NumberCellType1
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(5).Label = "Deducted F.Y.(YYYY)"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(5).Width = 106.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(6).CellType = NumberCellType2
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(6).Label = "Amount Paid / Credited"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(6).Width = 119.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(7).CellType = NumberCellType3
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(7).Label = "TDS/TCS (Current F.Y.)"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(7).Width = 112.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(8).CellType = NumberCellType4
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(8).Label = "TDS/TCS (Claimed)"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(8).Width = 139.0!
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(9).CellType = CheckBoxCellType1
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(9).Label = "Falg"
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(9).Visible = False
        Me.spr26ASTaxDetails_Sheet1.Columns.Get(9).Width = 59.0!
        Me.spr26ASTaxDetails_Sheet1.FrozenColumnCount = 3
        Me.spr26ASTaxDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr26ASTaxDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.spr26ASTaxDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASTaxDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr26ASTaxDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASTaxDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr26ASTaxDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr26ASTaxDetails.SetViewportLeftColumn(0, 0, 3)
        Me.spr26ASTaxDetails.SetActiveViewport(0, 0, -1)
        '
        'spr26ASCurrentData
        '
        Me.spr26ASCurrentData.About = "3.0.2004.2005"
        Me.spr26ASCurrentData.AccessibleDescription = "spr26ASCurrentData, Sheet1, Row 0, Column 0, "
        Me.spr26ASCurrentData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spr26ASCurrentData.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASCurrentData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr26ASCurrentData.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.spr26ASCurrentData.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr26ASCurrentData.ContextMenuStrip = Me.cmsDelete
        Me.spr26ASCurrentData.EditModeReplace = True
        Me.spr26ASCurrentData.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr26ASCurrentData.Location = New System.Drawing.Point(25, 433)
        Me.spr26ASCurrentData.Margin = New System.Windows.Forms.Padding(4)
        Me.spr26ASCurrentData.Name = "spr26ASCurrentData"
        Me.spr26ASCurrentData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr26ASCurrentData.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr26ASCurrentData_Sheet1})
        Me.spr26ASCurrentData.Size = New System.Drawing.Size(1057, 162)
        Me.spr26ASCurrentData.TabIndex = 5
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr26ASCurrentData.TextTipAppearance = TipAppearance2
        Me.spr26ASCurrentData.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'spr26ASCurrentData_Sheet1
        '
        Me.spr26ASCurrentData_Sheet1.Reset()
        Me.spr26ASCurrentData_Sheet1.SheetName = "Sheet1"
        Me.spr26ASCurrentData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr26ASCurrentData_Sheet1.ColumnCount = 10
        Me.spr26ASCurrentData_Sheet1.RowCount = 10
        Me.spr26ASCurrentData_Sheet1.Cells.Get(0, 1).Value = ""
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TDS/TCS*"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Deductor*"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "TAN/ PAN*"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Section"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Transaction Date"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Deducted F.Y.(YYYY)"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount Paid / Credited"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "TDS/TCS (Current F.Y.)"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "TDS/TCS (Claimed)"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Falg"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr26ASCurrentData_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.spr26ASCurrentData_Sheet1.Columns.Get(0).AllowAutoFilter = True
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"TDS", "TCS"}
        Me.spr26ASCurrentData_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
        Me.spr26ASCurrentData_Sheet1.Columns.Get(0).Label = "TDS/TCS*"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(0).Width = 93.0!
        Me.spr26ASCurrentData_Sheet1.Columns.Get(1).AllowAutoFilter = True
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Editable = True
        ComboBoxCellType5.ListWidth = 0
        ComboBoxCellType5.MaxDrop = 20
        ComboBoxCellType5.MaxLength = 1000
        Me.spr26ASCurrentData_Sheet1.Columns.Get(1).CellType = ComboBoxCellType5
        Me.spr26ASCurrentData_Sheet1.Columns.Get(1).Label = "Name of Deductor*"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(1).Width = 200.0!
        Me.spr26ASCurrentData_Sheet1.Columns.Get(2).AllowAutoFilter = True
        TextCellType2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType2.MaxLength = 10
        Me.spr26ASCurrentData_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.spr26ASCurrentData_Sheet1.Columns.Get(2).Label = "TAN/ PAN*"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(2).Width = 105.0!
        Me.spr26ASCurrentData_Sheet1.Columns.Get(3).AllowAutoFilter = True
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Editable = True
        ComboBoxCellType6.Items = New String() {"192-Salary", "193-Interest on Securities", "194-Dividents", "194A-Interest other than Interest on securities", "194B-Winning from lottery or crossword puzzle", "194BB-Winning from horse race", "194C-Payments to contractors and sub contractors", "194D-Insurance commission", "194DA-Tax Deduction from payment of Life Insurance Policy", "194E-Payments to non-residents sportsmen or sports associations", "194EE-Payments in respect of deposits under National Savings Scheme", "194F-Payments on account of repurchase of units by Mutual Fund or Unit Trust of India", "194G-Commission, price, etc. on sale of lottery tickets", "194H-Commission or brokerage", "194I-Rent", "194I(a)-Rent on hiring of plant and machinery", "194I(b)-Rent on other than plant and machinery", "194IA-TDS on Sale of immovable property", "194IB-TDS on Rent building and furniture", "194IC-Payment under specified agreement", "194J-Fees for professional or technical services", "194JA-Fees for Technical Services, royalty for sale, distribution or exhibition of cinematographic films and call centre", "194JB-Fee for professional service or royalty etc", "194K-Income payable to a resident assessee in respect of units of a specified mutual fund", "194LA-Payment of compensation on acquisition of certain immovable", "194LB-Income by way of Interest from Infrastructure Debt fund", "194LC-Income by way of interest from specified company payable to a non resident", "194LBA-Certain income from units of a business trust", "194LBB-Income in respect of units of investment fund", "194LBC-Income in respect of investment in securitization trust", "194LD-TDS on interest on bonds / government securities", "194M-Payment of certain sums by certain individuals or Hindu Undivided Family", "194N–TDS on cash withdrawal in excess of Rs 1 crore", "194O-TDS on E-commerce transations", "194Q-TDS on payment of certain sum for purchase of goods", "194R-TDS on benefit or perquisite in respect of business or profession", "195-Other sums payable to a non resident", "196A-Income in respect of units of non residents", "196B-Payments in respect of units to an offshore fund", "196C-Income from foreign currency bonds or shares of Indian", "196D-Income of foreign institutional investors from securities", "206CA-Collection at source from alcoholic liquor for human", "206CB-Collection at source from timber obtained unser forest lease", "206CC-Collection at source from timber obtained by any mode other than a forest lease", "206CD-Collection at source from any other forest produce (not being tendu leaves)", "206CE-Collection at source from any scrap", "206CF-Collection at source from contractors or licensee or lease relating to parking lots", "206CG-Collection at source from contractors or licensee or lease relating to toll plaza", "206CH-Collection at source from contractors or licensee or lease relating to mine or quarry", "206CI-Collection at source from tendu Leaves", "206CJ-Collection at source from on sale of certain Minerals", "206CK-Collection at source on cash case of Bullion and Jewellery", "206CL-Collection at source from on sale of car", "206CM-Collection at source on sale in cash of any goods(other than bullion/jewelry)", "206CN-Collection at source on providing of any services(other than Chapter-XVII-B)", "206CO-Collection at source on remittance under LRS for purchase of overseas tour program package", "206CP-Collection at source on remittance under LRS for educational loan taken from financial institution mentioned in section 80E", "206CQ-Collection at source on remittance under LRS for purpose other than for purchase of overseas tour package or for educational loan taken from financial institution", "206CR-Collection at source on sale of goods"}
        ComboBoxCellType6.ListWidth = 0
        ComboBoxCellType6.MaxDrop = 15
        ComboBoxCellType6.MaxLength = 500
        Me.spr26ASCurrentData_Sheet1.Columns.Get(3).CellType = ComboBoxCellType6
        Me.spr26ASCurrentData_Sheet1.Columns.Get(3).Label = "Section"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(3).Width = 88.0!
        Me.spr26ASCurrentData_Sheet1.Columns.Get(4).AllowAutoSort = True
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(4).CellType = MaskCellType2
        Me.spr26ASCurrentData_Sheet1.Columns.Get(4).Label = "Transaction Date"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(4).Width = 111.0!
        Me.spr26ASCurrentData_Sheet1.Columns.Get(5).AllowAutoFilter = True
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 9999.0R
        NumberCellType5.MinimumValue = -9999.0R
        Me.spr26ASCurrentData_Sheet1.Columns.Get(5).CellType = NumberCellType5
        Me.spr26ASCurrentData_Sheet1.Columns.Get(5).Label = "Deducted F.Y.(YYYY)"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(5).Width = 106.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.spr26ASCurrentData_Sheet1.Columns.Get(6).CellType = NumberCellType6
        Me.spr26ASCurrentData_Sheet1.Columns.Get(6).Label = "Amount Paid / Credited"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(6).Width = 119.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        Me.spr26ASCurrentData_Sheet1.Columns.Get(7).CellType = NumberCellType7
        Me.spr26ASCurrentData_Sheet1.Columns.Get(7).Label = "TDS/TCS (Current F.Y.)"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(7).Width = 112.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.spr26ASCurrentData_Sheet1.Columns.Get(8).CellType = NumberCellType8
        Me.spr26ASCurrentData_Sheet1.Columns.Get(8).Label = "TDS/TCS (Claimed)"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(8).Width = 139.0!
        Me.spr26ASCurrentData_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.spr26ASCurrentData_Sheet1.Columns.Get(9).CellType = CheckBoxCellType2
        Me.spr26ASCurrentData_Sheet1.Columns.Get(9).Label = "Falg"
        Me.spr26ASCurrentData_Sheet1.Columns.Get(9).Visible = False
        Me.spr26ASCurrentData_Sheet1.Columns.Get(9).Width = 59.0!
        Me.spr26ASCurrentData_Sheet1.FrozenColumnCount = 3
        Me.spr26ASCurrentData_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr26ASCurrentData_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.spr26ASCurrentData_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASCurrentData_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr26ASCurrentData_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASCurrentData_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr26ASCurrentData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr26ASCurrentData.SetViewportLeftColumn(0, 0, 3)
        Me.spr26ASCurrentData.SetActiveViewport(0, 0, -1)
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.btnExportMatch)
        Me.TabPage2.Controls.Add(Me.lblMatchData)
        Me.TabPage2.Controls.Add(Me.chkMatch26AS)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.txtAmtPaidMatch)
        Me.TabPage2.Controls.Add(Me.txtclaimedTDSTCSMatch)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.txtTDSTCSMatch)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.spr26ASMatchData)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1472, 844)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Match TDS/TCS Records"
        '
        'btnExportMatch
        '
        Me.btnExportMatch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportMatch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportMatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportMatch.Location = New System.Drawing.Point(48, 37)
        Me.btnExportMatch.Name = "btnExportMatch"
        Me.btnExportMatch.Size = New System.Drawing.Size(146, 29)
        Me.btnExportMatch.TabIndex = 340
        Me.btnExportMatch.Text = "Export To Excel"
        Me.btnExportMatch.UseVisualStyleBackColor = True
        Me.btnExportMatch.Visible = False
        '
        'lblMatchData
        '
        Me.lblMatchData.AutoSize = True
        Me.lblMatchData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatchData.Location = New System.Drawing.Point(84, 449)
        Me.lblMatchData.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMatchData.Name = "lblMatchData"
        Me.lblMatchData.Size = New System.Drawing.Size(104, 17)
        Me.lblMatchData.TabIndex = 339
        Me.lblMatchData.Text = "No.of Record"
        '
        'chkMatch26AS
        '
        Me.chkMatch26AS.AutoSize = True
        Me.chkMatch26AS.Location = New System.Drawing.Point(991, 34)
        Me.chkMatch26AS.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMatch26AS.Name = "chkMatch26AS"
        Me.chkMatch26AS.Size = New System.Drawing.Size(145, 21)
        Me.chkMatch26AS.TabIndex = 338
        Me.chkMatch26AS.Text = "Maximize/Minimize"
        Me.chkMatch26AS.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(237, 35)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(546, 20)
        Me.Label11.TabIndex = 337
        Me.Label11.Text = "Match 26AS Saved Data with Latest Download/Import 26AS file."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(369, 450)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 17)
        Me.Label12.TabIndex = 336
        Me.Label12.Text = "Total"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(435, 428)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(138, 17)
        Me.Label13.TabIndex = 335
        Me.Label13.Text = "Amt Paid Credited"
        '
        'txtAmtPaidMatch
        '
        Me.txtAmtPaidMatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtPaidMatch.Location = New System.Drawing.Point(438, 449)
        Me.txtAmtPaidMatch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtPaidMatch.Name = "txtAmtPaidMatch"
        Me.txtAmtPaidMatch.ReadOnly = True
        Me.txtAmtPaidMatch.Size = New System.Drawing.Size(143, 22)
        Me.txtAmtPaidMatch.TabIndex = 334
        Me.txtAmtPaidMatch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtclaimedTDSTCSMatch
        '
        Me.txtclaimedTDSTCSMatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtclaimedTDSTCSMatch.Location = New System.Drawing.Point(785, 449)
        Me.txtclaimedTDSTCSMatch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtclaimedTDSTCSMatch.Name = "txtclaimedTDSTCSMatch"
        Me.txtclaimedTDSTCSMatch.ReadOnly = True
        Me.txtclaimedTDSTCSMatch.Size = New System.Drawing.Size(125, 22)
        Me.txtclaimedTDSTCSMatch.TabIndex = 333
        Me.txtclaimedTDSTCSMatch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(782, 428)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 17)
        Me.Label14.TabIndex = 332
        Me.Label14.Text = "Claimed TDS/TCS"
        '
        'txtTDSTCSMatch
        '
        Me.txtTDSTCSMatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSTCSMatch.Location = New System.Drawing.Point(605, 449)
        Me.txtTDSTCSMatch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDSTCSMatch.Name = "txtTDSTCSMatch"
        Me.txtTDSTCSMatch.ReadOnly = True
        Me.txtTDSTCSMatch.Size = New System.Drawing.Size(125, 22)
        Me.txtTDSTCSMatch.TabIndex = 331
        Me.txtTDSTCSMatch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(602, 428)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(172, 17)
        Me.Label15.TabIndex = 330
        Me.Label15.Text = "TDS/TCS Current  F.Y."
        '
        'spr26ASMatchData
        '
        Me.spr26ASMatchData.About = "3.0.2004.2005"
        Me.spr26ASMatchData.AccessibleDescription = "spr26ASMatchData, Sheet1, Row 0, Column 0, "
        Me.spr26ASMatchData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spr26ASMatchData.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASMatchData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr26ASMatchData.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.spr26ASMatchData.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr26ASMatchData.EditModeReplace = True
        Me.spr26ASMatchData.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr26ASMatchData.Location = New System.Drawing.Point(45, 70)
        Me.spr26ASMatchData.Margin = New System.Windows.Forms.Padding(4)
        Me.spr26ASMatchData.Name = "spr26ASMatchData"
        Me.spr26ASMatchData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr26ASMatchData.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr26ASMatchData_Sheet1})
        Me.spr26ASMatchData.Size = New System.Drawing.Size(996, 337)
        Me.spr26ASMatchData.TabIndex = 329
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr26ASMatchData.TextTipAppearance = TipAppearance3
        Me.spr26ASMatchData.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'spr26ASMatchData_Sheet1
        '
        Me.spr26ASMatchData_Sheet1.Reset()
        Me.spr26ASMatchData_Sheet1.SheetName = "Sheet1"
        Me.spr26ASMatchData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr26ASMatchData_Sheet1.ColumnCount = 10
        Me.spr26ASMatchData_Sheet1.RowCount = 10
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TDS/TCS*"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Deductor*"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "TAN/ PAN*"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Section"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Transaction Date"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Deducted F.Y.(YYYY)"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount Paid / Credited"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "TDS/TCS (Current F.Y.)"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "TDS/TCS (Claimed)"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Flag"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASMatchData_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr26ASMatchData_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.spr26ASMatchData_Sheet1.Columns.Get(0).AllowAutoFilter = True
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"TDS", "TCS"}
        Me.spr26ASMatchData_Sheet1.Columns.Get(0).CellType = ComboBoxCellType7
        Me.spr26ASMatchData_Sheet1.Columns.Get(0).Label = "TDS/TCS*"
        Me.spr26ASMatchData_Sheet1.Columns.Get(0).Width = 78.0!
        Me.spr26ASMatchData_Sheet1.Columns.Get(1).AllowAutoFilter = True
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Editable = True
        ComboBoxCellType8.ListWidth = 0
        ComboBoxCellType8.MaxDrop = 20
        ComboBoxCellType8.MaxLength = 1000
        Me.spr26ASMatchData_Sheet1.Columns.Get(1).CellType = ComboBoxCellType8
        Me.spr26ASMatchData_Sheet1.Columns.Get(1).Label = "Name of Deductor*"
        Me.spr26ASMatchData_Sheet1.Columns.Get(1).Width = 200.0!
        Me.spr26ASMatchData_Sheet1.Columns.Get(2).AllowAutoFilter = True
        TextCellType3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType3.MaxLength = 10
        Me.spr26ASMatchData_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.spr26ASMatchData_Sheet1.Columns.Get(2).Label = "TAN/ PAN*"
        Me.spr26ASMatchData_Sheet1.Columns.Get(2).Width = 81.0!
        Me.spr26ASMatchData_Sheet1.Columns.Get(3).AllowAutoFilter = True
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Editable = True
        ComboBoxCellType9.Items = New String() {"192-Salary", "193-Interest on Securities", "194-Dividents", "194A-Interest other than Interest on securities", "194B-Winning from lottery or crossword puzzle", "194BB-Winning from horse race", "194C-Payments to contractors and sub contractors", "194D-Insurance commission", "194DA-Tax Deduction from payment of Life Insurance Policy", "194E-Payments to non-residents sportsmen or sports associations", "194EE-Payments in respect of deposits under National Savings Scheme", "194F-Payments on account of repurchase of units by Mutual Fund or Unit Trust of India", "194G-Commission, price, etc. on sale of lottery tickets", "194H-Commission or brokerage", "194I-Rent", "194I(a)-Rent on hiring of plant and machinery", "194I(b)-Rent on other than plant and machinery", "194IA-TDS on Sale of immovable property", "194IB-TDS on Rent building and furniture", "194IC-Payment under specified agreement", "194J-Fees for professional or technical services", "194JA-Fees for Technical Services, royalty for sale, distribution or exhibition of cinematographic films and call centre", "194JB-Fee for professional service or royalty etc", "194K-Income payable to a resident assessee in respect of units of a specified mutual fund", "194LA-Payment of compensation on acquisition of certain immovable", "194LB-Income by way of Interest from Infrastructure Debt fund", "194LC-Income by way of interest from specified company payable to a non resident", "194LBA-Certain income from units of a business trust", "194LBB-Income in respect of units of investment fund", "194LBC-Income in respect of investment in securitization trust", "194LD-TDS on interest on bonds / government securities", "194M-Payment of certain sums by certain individuals or Hindu Undivided Family", "194N–TDS on cash withdrawal in excess of Rs 1 crore", "194O-TDS on E-commerce transations", "194Q-TDS on payment of certain sum for purchase of goods", "194R-TDS on benefit or perquisite in respect of business or profession", "195-Other sums payable to a non resident", "196A-Income in respect of units of non residents", "196B-Payments in respect of units to an offshore fund", "196C-Income from foreign currency bonds or shares of Indian", "196D-Income of foreign institutional investors from securities", "206CA-Collection at source from alcoholic liquor for human", "206CB-Collection at source from timber obtained unser forest lease", "206CC-Collection at source from timber obtained by any mode other than a forest lease", "206CD-Collection at source from any other forest produce (not being tendu leaves)", "206CE-Collection at source from any scrap", "206CF-Collection at source from contractors or licensee or lease relating to parking lots", "206CG-Collection at source from contractors or licensee or lease relating to toll plaza", "206CH-Collection at source from contractors or licensee or lease relating to mine or quarry", "206CI-Collection at source from tendu Leaves", "206CJ-Collection at source from on sale of certain Minerals", "206CK-Collection at source on cash case of Bullion and Jewellery", "206CL-Collection at source from on sale of car", "206CM-Collection at source on sale in cash of any goods(other than bullion/jewelry)", "206CN-Collection at source on providing of any services(other than Chapter-XVII-B)", "206CO-Collection at source on remittance under LRS for purchase of overseas tour program package", "206CP-Collection at source on remittance under LRS for educational loan taken from financial institution mentioned in section 80E", "206CQ-Collection at source on remittance under LRS for purpose other than for purchase of overseas tour package or for educational loan taken from financial institution", "206CR-Collection at source on sale of goods"}
        ComboBoxCellType9.ListWidth = 0
        ComboBoxCellType9.MaxDrop = 15
        ComboBoxCellType9.MaxLength = 500
        Me.spr26ASMatchData_Sheet1.Columns.Get(3).CellType = ComboBoxCellType9
        Me.spr26ASMatchData_Sheet1.Columns.Get(3).Label = "Section"
        Me.spr26ASMatchData_Sheet1.Columns.Get(3).Width = 75.0!
        Me.spr26ASMatchData_Sheet1.Columns.Get(4).AllowAutoSort = True
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.spr26ASMatchData_Sheet1.Columns.Get(4).CellType = MaskCellType3
        Me.spr26ASMatchData_Sheet1.Columns.Get(4).Label = "Transaction Date"
        Me.spr26ASMatchData_Sheet1.Columns.Get(4).Width = 67.0!
        Me.spr26ASMatchData_Sheet1.Columns.Get(5).AllowAutoFilter = True
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 9999.0R
        NumberCellType9.MinimumValue = -9999.0R
        Me.spr26ASMatchData_Sheet1.Columns.Get(5).CellType = NumberCellType9
        Me.spr26ASMatchData_Sheet1.Columns.Get(5).Label = "Deducted F.Y.(YYYY)"
        Me.spr26ASMatchData_Sheet1.Columns.Get(5).Width = 102.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.ShowSeparator = True
        Me.spr26ASMatchData_Sheet1.Columns.Get(6).CellType = NumberCellType10
        Me.spr26ASMatchData_Sheet1.Columns.Get(6).Label = "Amount Paid / Credited"
        Me.spr26ASMatchData_Sheet1.Columns.Get(6).Width = 93.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        Me.spr26ASMatchData_Sheet1.Columns.Get(7).CellType = NumberCellType11
        Me.spr26ASMatchData_Sheet1.Columns.Get(7).Label = "TDS/TCS (Current F.Y.)"
        Me.spr26ASMatchData_Sheet1.Columns.Get(7).Width = 96.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.ShowSeparator = True
        Me.spr26ASMatchData_Sheet1.Columns.Get(8).CellType = NumberCellType12
        Me.spr26ASMatchData_Sheet1.Columns.Get(8).Label = "TDS/TCS (Claimed)"
        Me.spr26ASMatchData_Sheet1.Columns.Get(8).Width = 87.0!
        Me.spr26ASMatchData_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.spr26ASMatchData_Sheet1.Columns.Get(9).CellType = CheckBoxCellType3
        Me.spr26ASMatchData_Sheet1.Columns.Get(9).Label = "Flag"
        Me.spr26ASMatchData_Sheet1.Columns.Get(9).Visible = False
        Me.spr26ASMatchData_Sheet1.FrozenColumnCount = 3
        Me.spr26ASMatchData_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr26ASMatchData_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.spr26ASMatchData_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASMatchData_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr26ASMatchData_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASMatchData_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr26ASMatchData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr26ASMatchData.SetViewportLeftColumn(0, 0, 3)
        Me.spr26ASMatchData.SetActiveViewport(0, 0, -1)
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.btnExportDeleteData)
        Me.TabPage5.Controls.Add(Me.lbldeleteData)
        Me.TabPage5.Controls.Add(Me.chkDeleted26AS)
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.txtamtPaidDelete)
        Me.TabPage5.Controls.Add(Me.txtclaimedDelete)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.txtTDSTCSDelete)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.sprDeleted26ASData)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1472, 844)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Not in Downloaded 26AS [Removed/Deleted Entries]"
        '
        'btnExportDeleteData
        '
        Me.btnExportDeleteData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportDeleteData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportDeleteData.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportDeleteData.Location = New System.Drawing.Point(42, 38)
        Me.btnExportDeleteData.Name = "btnExportDeleteData"
        Me.btnExportDeleteData.Size = New System.Drawing.Size(146, 29)
        Me.btnExportDeleteData.TabIndex = 360
        Me.btnExportDeleteData.Text = "Export To Excel"
        Me.btnExportDeleteData.UseVisualStyleBackColor = True
        Me.btnExportDeleteData.Visible = False
        '
        'lbldeleteData
        '
        Me.lbldeleteData.AutoSize = True
        Me.lbldeleteData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldeleteData.Location = New System.Drawing.Point(101, 503)
        Me.lbldeleteData.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbldeleteData.Name = "lbldeleteData"
        Me.lbldeleteData.Size = New System.Drawing.Size(104, 17)
        Me.lbldeleteData.TabIndex = 359
        Me.lbldeleteData.Text = "No.of Record"
        '
        'chkDeleted26AS
        '
        Me.chkDeleted26AS.AutoSize = True
        Me.chkDeleted26AS.Location = New System.Drawing.Point(998, 39)
        Me.chkDeleted26AS.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDeleted26AS.Name = "chkDeleted26AS"
        Me.chkDeleted26AS.Size = New System.Drawing.Size(145, 21)
        Me.chkDeleted26AS.TabIndex = 358
        Me.chkDeleted26AS.Text = "Maximize/Minimize"
        Me.chkDeleted26AS.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Maroon
        Me.Label21.Location = New System.Drawing.Point(247, 40)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(587, 20)
        Me.Label21.TabIndex = 357
        Me.Label21.Text = "Data Not In Latest Import 26AS Data/Delete From Saved 26AS Data."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(383, 508)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 17)
        Me.Label22.TabIndex = 356
        Me.Label22.Text = "Total"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(449, 486)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(138, 17)
        Me.Label23.TabIndex = 355
        Me.Label23.Text = "Amt Paid Credited"
        '
        'txtamtPaidDelete
        '
        Me.txtamtPaidDelete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtamtPaidDelete.Location = New System.Drawing.Point(452, 507)
        Me.txtamtPaidDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.txtamtPaidDelete.Name = "txtamtPaidDelete"
        Me.txtamtPaidDelete.ReadOnly = True
        Me.txtamtPaidDelete.Size = New System.Drawing.Size(143, 22)
        Me.txtamtPaidDelete.TabIndex = 354
        Me.txtamtPaidDelete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtclaimedDelete
        '
        Me.txtclaimedDelete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtclaimedDelete.Location = New System.Drawing.Point(799, 507)
        Me.txtclaimedDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.txtclaimedDelete.Name = "txtclaimedDelete"
        Me.txtclaimedDelete.ReadOnly = True
        Me.txtclaimedDelete.Size = New System.Drawing.Size(125, 22)
        Me.txtclaimedDelete.TabIndex = 353
        Me.txtclaimedDelete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(796, 486)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(136, 17)
        Me.Label24.TabIndex = 352
        Me.Label24.Text = "Claimed TDS/TCS"
        '
        'txtTDSTCSDelete
        '
        Me.txtTDSTCSDelete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSTCSDelete.Location = New System.Drawing.Point(619, 507)
        Me.txtTDSTCSDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDSTCSDelete.Name = "txtTDSTCSDelete"
        Me.txtTDSTCSDelete.ReadOnly = True
        Me.txtTDSTCSDelete.Size = New System.Drawing.Size(125, 22)
        Me.txtTDSTCSDelete.TabIndex = 351
        Me.txtTDSTCSDelete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(616, 486)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(172, 17)
        Me.Label25.TabIndex = 350
        Me.Label25.Text = "TDS/TCS Current  F.Y."
        '
        'sprDeleted26ASData
        '
        Me.sprDeleted26ASData.About = "3.0.2004.2005"
        Me.sprDeleted26ASData.AccessibleDescription = "sprDeleted26ASData, Sheet1, Row 0, Column 0, "
        Me.sprDeleted26ASData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprDeleted26ASData.BackColor = System.Drawing.Color.Transparent
        Me.sprDeleted26ASData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeleted26ASData.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprDeleted26ASData.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeleted26ASData.EditModeReplace = True
        Me.sprDeleted26ASData.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDeleted26ASData.Location = New System.Drawing.Point(42, 71)
        Me.sprDeleted26ASData.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeleted26ASData.Name = "sprDeleted26ASData"
        Me.sprDeleted26ASData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeleted26ASData.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeleted26ASData_Sheet1})
        Me.sprDeleted26ASData.Size = New System.Drawing.Size(996, 366)
        Me.sprDeleted26ASData.TabIndex = 349
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeleted26ASData.TextTipAppearance = TipAppearance4
        Me.sprDeleted26ASData.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDeleted26ASData_Sheet1
        '
        Me.sprDeleted26ASData_Sheet1.Reset()
        Me.sprDeleted26ASData_Sheet1.SheetName = "Sheet1"
        Me.sprDeleted26ASData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeleted26ASData_Sheet1.ColumnCount = 10
        Me.sprDeleted26ASData_Sheet1.RowCount = 10
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TDS/TCS*"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Deductor*"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "TAN/ PAN*"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Section"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Transaction Date"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Deducted F.Y.(YYYY)"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount Paid / Credited"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "TDS/TCS (Current F.Y.)"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "TDS/TCS (Claimed)"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Flag"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeleted26ASData_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.sprDeleted26ASData_Sheet1.Columns.Get(0).AllowAutoFilter = True
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Items = New String() {"TDS", "TCS"}
        Me.sprDeleted26ASData_Sheet1.Columns.Get(0).CellType = ComboBoxCellType10
        Me.sprDeleted26ASData_Sheet1.Columns.Get(0).Label = "TDS/TCS*"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(0).Width = 78.0!
        Me.sprDeleted26ASData_Sheet1.Columns.Get(1).AllowAutoFilter = True
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Editable = True
        ComboBoxCellType11.ListWidth = 0
        ComboBoxCellType11.MaxDrop = 20
        ComboBoxCellType11.MaxLength = 1000
        Me.sprDeleted26ASData_Sheet1.Columns.Get(1).CellType = ComboBoxCellType11
        Me.sprDeleted26ASData_Sheet1.Columns.Get(1).Label = "Name of Deductor*"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(1).Width = 200.0!
        Me.sprDeleted26ASData_Sheet1.Columns.Get(2).AllowAutoFilter = True
        TextCellType4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType4.MaxLength = 10
        Me.sprDeleted26ASData_Sheet1.Columns.Get(2).CellType = TextCellType4
        Me.sprDeleted26ASData_Sheet1.Columns.Get(2).Label = "TAN/ PAN*"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(2).Width = 81.0!
        Me.sprDeleted26ASData_Sheet1.Columns.Get(3).AllowAutoFilter = True
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType12.Editable = True
        ComboBoxCellType12.Items = New String() {"192-Salary", "193-Interest on Securities", "194-Dividents", "194A-Interest other than Interest on securities", "194B-Winning from lottery or crossword puzzle", "194BB-Winning from horse race", "194C-Payments to contractors and sub contractors", "194D-Insurance commission", "194DA-Tax Deduction from payment of Life Insurance Policy", "194E-Payments to non-residents sportsmen or sports associations", "194EE-Payments in respect of deposits under National Savings Scheme", "194F-Payments on account of repurchase of units by Mutual Fund or Unit Trust of India", "194G-Commission, price, etc. on sale of lottery tickets", "194H-Commission or brokerage", "194I-Rent", "194I(a)-Rent on hiring of plant and machinery", "194I(b)-Rent on other than plant and machinery", "194IA-TDS on Sale of immovable property", "194IB-TDS on Rent building and furniture", "194IC-Payment under specified agreement", "194J-Fees for professional or technical services", "194JA-Fees for Technical Services, royalty for sale, distribution or exhibition of cinematographic films and call centre", "194JB-Fee for professional service or royalty etc", "194K-Income payable to a resident assessee in respect of units of a specified mutual fund", "194LA-Payment of compensation on acquisition of certain immovable", "194LB-Income by way of Interest from Infrastructure Debt fund", "194LC-Income by way of interest from specified company payable to a non resident", "194LBA-Certain income from units of a business trust", "194LBB-Income in respect of units of investment fund", "194LBC-Income in respect of investment in securitization trust", "194LD-TDS on interest on bonds / government securities", "194M-Payment of certain sums by certain individuals or Hindu Undivided Family", "194N–TDS on cash withdrawal in excess of Rs 1 crore", "194O-TDS on E-commerce transations", "194Q-TDS on payment of certain sum for purchase of goods", "194R-TDS on benefit or perquisite in respect of business or profession", "195-Other sums payable to a non resident", "196A-Income in respect of units of non residents", "196B-Payments in respect of units to an offshore fund", "196C-Income from foreign currency bonds or shares of Indian", "196D-Income of foreign institutional investors from securities", "206CA-Collection at source from alcoholic liquor for human", "206CB-Collection at source from timber obtained unser forest lease", "206CC-Collection at source from timber obtained by any mode other than a forest lease", "206CD-Collection at source from any other forest produce (not being tendu leaves)", "206CE-Collection at source from any scrap", "206CF-Collection at source from contractors or licensee or lease relating to parking lots", "206CG-Collection at source from contractors or licensee or lease relating to toll plaza", "206CH-Collection at source from contractors or licensee or lease relating to mine or quarry", "206CI-Collection at source from tendu Leaves", "206CJ-Collection at source from on sale of certain Minerals", "206CK-Collection at source on cash case of Bullion and Jewellery", "206CL-Collection at source from on sale of car", "206CM-Collection at source on sale in cash of any goods(other than bullion/jewelry)", "206CN-Collection at source on providing of any services(other than Chapter-XVII-B)", "206CO-Collection at source on remittance under LRS for purchase of overseas tour program package", "206CP-Collection at source on remittance under LRS for educational loan taken from financial institution mentioned in section 80E", "206CQ-Collection at source on remittance under LRS for purpose other than for purchase of overseas tour package or for educational loan taken from financial institution", "206CR-Collection at source on sale of goods"}
        ComboBoxCellType12.ListWidth = 0
        ComboBoxCellType12.MaxDrop = 15
        ComboBoxCellType12.MaxLength = 500
        Me.sprDeleted26ASData_Sheet1.Columns.Get(3).CellType = ComboBoxCellType12
        Me.sprDeleted26ASData_Sheet1.Columns.Get(3).Label = "Section"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(3).Width = 75.0!
        Me.sprDeleted26ASData_Sheet1.Columns.Get(4).AllowAutoSort = True
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "##/##/####"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(4).CellType = MaskCellType4
        Me.sprDeleted26ASData_Sheet1.Columns.Get(4).Label = "Transaction Date"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(4).Width = 67.0!
        Me.sprDeleted26ASData_Sheet1.Columns.Get(5).AllowAutoFilter = True
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 9999.0R
        NumberCellType13.MinimumValue = -9999.0R
        Me.sprDeleted26ASData_Sheet1.Columns.Get(5).CellType = NumberCellType13
        Me.sprDeleted26ASData_Sheet1.Columns.Get(5).Label = "Deducted F.Y.(YYYY)"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(5).Width = 102.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.ShowSeparator = True
        Me.sprDeleted26ASData_Sheet1.Columns.Get(6).CellType = NumberCellType14
        Me.sprDeleted26ASData_Sheet1.Columns.Get(6).Label = "Amount Paid / Credited"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(6).Width = 93.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        Me.sprDeleted26ASData_Sheet1.Columns.Get(7).CellType = NumberCellType15
        Me.sprDeleted26ASData_Sheet1.Columns.Get(7).Label = "TDS/TCS (Current F.Y.)"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(7).Width = 96.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.sprDeleted26ASData_Sheet1.Columns.Get(8).CellType = NumberCellType16
        Me.sprDeleted26ASData_Sheet1.Columns.Get(8).Label = "TDS/TCS (Claimed)"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(8).Width = 87.0!
        Me.sprDeleted26ASData_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.sprDeleted26ASData_Sheet1.Columns.Get(9).CellType = CheckBoxCellType4
        Me.sprDeleted26ASData_Sheet1.Columns.Get(9).Label = "Flag"
        Me.sprDeleted26ASData_Sheet1.Columns.Get(9).Visible = False
        Me.sprDeleted26ASData_Sheet1.FrozenColumnCount = 3
        Me.sprDeleted26ASData_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprDeleted26ASData_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDeleted26ASData_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeleted26ASData_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeleted26ASData_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeleted26ASData_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeleted26ASData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDeleted26ASData.SetViewportLeftColumn(0, 0, 3)
        Me.sprDeleted26ASData.SetActiveViewport(0, 0, -1)
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.btnAppendData)
        Me.TabPage4.Controls.Add(Me.btnExportNewData)
        Me.TabPage4.Controls.Add(Me.lblAddedData)
        Me.TabPage4.Controls.Add(Me.chk26ASMismatch)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.txtAmtPaidMismatch)
        Me.TabPage4.Controls.Add(Me.txtClaimedTDSMismatch)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.txtTDSTCSMismatch)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.spr26ASMismatchData)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1472, 844)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Not in Saved 26AS Data [New Entries]"
        '
        'btnAppendData
        '
        Me.btnAppendData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAppendData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAppendData.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAppendData.Location = New System.Drawing.Point(28, 47)
        Me.btnAppendData.Name = "btnAppendData"
        Me.btnAppendData.Size = New System.Drawing.Size(254, 29)
        Me.btnAppendData.TabIndex = 362
        Me.btnAppendData.Text = "Append Data in Software"
        Me.btnAppendData.UseVisualStyleBackColor = True
        '
        'btnExportNewData
        '
        Me.btnExportNewData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportNewData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportNewData.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportNewData.Location = New System.Drawing.Point(288, 46)
        Me.btnExportNewData.Name = "btnExportNewData"
        Me.btnExportNewData.Size = New System.Drawing.Size(146, 29)
        Me.btnExportNewData.TabIndex = 361
        Me.btnExportNewData.Text = "Export To Excel"
        Me.btnExportNewData.UseVisualStyleBackColor = True
        Me.btnExportNewData.Visible = False
        '
        'lblAddedData
        '
        Me.lblAddedData.AutoSize = True
        Me.lblAddedData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddedData.Location = New System.Drawing.Point(69, 411)
        Me.lblAddedData.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAddedData.Name = "lblAddedData"
        Me.lblAddedData.Size = New System.Drawing.Size(104, 17)
        Me.lblAddedData.TabIndex = 360
        Me.lblAddedData.Text = "No.of Record"
        '
        'chk26ASMismatch
        '
        Me.chk26ASMismatch.AutoSize = True
        Me.chk26ASMismatch.Location = New System.Drawing.Point(1048, 33)
        Me.chk26ASMismatch.Margin = New System.Windows.Forms.Padding(4)
        Me.chk26ASMismatch.Name = "chk26ASMismatch"
        Me.chk26ASMismatch.Size = New System.Drawing.Size(145, 21)
        Me.chk26ASMismatch.TabIndex = 348
        Me.chk26ASMismatch.Text = "Maximize/Minimize"
        Me.chk26ASMismatch.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(228, 79)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(650, 20)
        Me.Label16.TabIndex = 347
        Me.Label16.Text = "Data Not in 26AS Saved Data /New Data Added In Latest Import 26AS Data."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(377, 411)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 17)
        Me.Label17.TabIndex = 346
        Me.Label17.Text = "Total"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(443, 389)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(138, 17)
        Me.Label18.TabIndex = 345
        Me.Label18.Text = "Amt Paid Credited"
        '
        'txtAmtPaidMismatch
        '
        Me.txtAmtPaidMismatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtPaidMismatch.Location = New System.Drawing.Point(446, 410)
        Me.txtAmtPaidMismatch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtPaidMismatch.Name = "txtAmtPaidMismatch"
        Me.txtAmtPaidMismatch.ReadOnly = True
        Me.txtAmtPaidMismatch.Size = New System.Drawing.Size(143, 22)
        Me.txtAmtPaidMismatch.TabIndex = 344
        Me.txtAmtPaidMismatch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtClaimedTDSMismatch
        '
        Me.txtClaimedTDSMismatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClaimedTDSMismatch.Location = New System.Drawing.Point(793, 410)
        Me.txtClaimedTDSMismatch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClaimedTDSMismatch.Name = "txtClaimedTDSMismatch"
        Me.txtClaimedTDSMismatch.ReadOnly = True
        Me.txtClaimedTDSMismatch.Size = New System.Drawing.Size(125, 22)
        Me.txtClaimedTDSMismatch.TabIndex = 343
        Me.txtClaimedTDSMismatch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(790, 389)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(136, 17)
        Me.Label19.TabIndex = 342
        Me.Label19.Text = "Claimed TDS/TCS"
        '
        'txtTDSTCSMismatch
        '
        Me.txtTDSTCSMismatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSTCSMismatch.Location = New System.Drawing.Point(613, 410)
        Me.txtTDSTCSMismatch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDSTCSMismatch.Name = "txtTDSTCSMismatch"
        Me.txtTDSTCSMismatch.ReadOnly = True
        Me.txtTDSTCSMismatch.Size = New System.Drawing.Size(125, 22)
        Me.txtTDSTCSMismatch.TabIndex = 341
        Me.txtTDSTCSMismatch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(610, 389)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(172, 17)
        Me.Label20.TabIndex = 340
        Me.Label20.Text = "TDS/TCS Current  F.Y."
        '
        'spr26ASMismatchData
        '
        Me.spr26ASMismatchData.About = "3.0.2004.2005"
        Me.spr26ASMismatchData.AccessibleDescription = "spr26ASMismatchData, Sheet1, Row 0, Column 0, "
        Me.spr26ASMismatchData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spr26ASMismatchData.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASMismatchData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr26ASMismatchData.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.spr26ASMismatchData.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr26ASMismatchData.EditModeReplace = True
        Me.spr26ASMismatchData.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr26ASMismatchData.Location = New System.Drawing.Point(28, 114)
        Me.spr26ASMismatchData.Margin = New System.Windows.Forms.Padding(4)
        Me.spr26ASMismatchData.Name = "spr26ASMismatchData"
        Me.spr26ASMismatchData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr26ASMismatchData.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr26ASMismatchData_Sheet1})
        Me.spr26ASMismatchData.Size = New System.Drawing.Size(1122, 258)
        Me.spr26ASMismatchData.TabIndex = 339
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr26ASMismatchData.TextTipAppearance = TipAppearance5
        Me.spr26ASMismatchData.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'spr26ASMismatchData_Sheet1
        '
        Me.spr26ASMismatchData_Sheet1.Reset()
        Me.spr26ASMismatchData_Sheet1.SheetName = "Sheet1"
        Me.spr26ASMismatchData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr26ASMismatchData_Sheet1.ColumnCount = 10
        Me.spr26ASMismatchData_Sheet1.RowCount = 10
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TDS/TCS*"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Deductor*"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "TAN/ PAN*"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Section"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Transaction Date"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Deducted F.Y.(YYYY)"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount Paid / Credited"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "TDS/TCS (Current F.Y.)"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "TDS/TCS (Claimed)"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Flag"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr26ASMismatchData_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.spr26ASMismatchData_Sheet1.Columns.Get(0).AllowAutoFilter = True
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.Items = New String() {"TDS", "TCS"}
        Me.spr26ASMismatchData_Sheet1.Columns.Get(0).CellType = ComboBoxCellType13
        Me.spr26ASMismatchData_Sheet1.Columns.Get(0).Label = "TDS/TCS*"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(0).Width = 78.0!
        Me.spr26ASMismatchData_Sheet1.Columns.Get(1).AllowAutoFilter = True
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType14.Editable = True
        ComboBoxCellType14.ListWidth = 0
        ComboBoxCellType14.MaxDrop = 20
        ComboBoxCellType14.MaxLength = 1000
        Me.spr26ASMismatchData_Sheet1.Columns.Get(1).CellType = ComboBoxCellType14
        Me.spr26ASMismatchData_Sheet1.Columns.Get(1).Label = "Name of Deductor*"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(1).Width = 200.0!
        Me.spr26ASMismatchData_Sheet1.Columns.Get(2).AllowAutoFilter = True
        TextCellType5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType5.MaxLength = 10
        Me.spr26ASMismatchData_Sheet1.Columns.Get(2).CellType = TextCellType5
        Me.spr26ASMismatchData_Sheet1.Columns.Get(2).Label = "TAN/ PAN*"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(2).Width = 81.0!
        Me.spr26ASMismatchData_Sheet1.Columns.Get(3).AllowAutoFilter = True
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.Editable = True
        ComboBoxCellType15.Items = New String() {"192-Salary", "193-Interest on Securities", "194-Dividents", "194A-Interest other than Interest on securities", "194B-Winning from lottery or crossword puzzle", "194BB-Winning from horse race", "194C-Payments to contractors and sub contractors", "194D-Insurance commission", "194DA-Tax Deduction from payment of Life Insurance Policy", "194E-Payments to non-residents sportsmen or sports associations", "194EE-Payments in respect of deposits under National Savings Scheme", "194F-Payments on account of repurchase of units by Mutual Fund or Unit Trust of India", "194G-Commission, price, etc. on sale of lottery tickets", "194H-Commission or brokerage", "194I-Rent", "194I(a)-Rent on hiring of plant and machinery", "194I(b)-Rent on other than plant and machinery", "194IA-TDS on Sale of immovable property", "194IB-TDS on Rent building and furniture", "194IC-Payment under specified agreement", "194J-Fees for professional or technical services", "194JA-Fees for Technical Services, royalty for sale, distribution or exhibition of cinematographic films and call centre", "194JB-Fee for professional service or royalty etc", "194K-Income payable to a resident assessee in respect of units of a specified mutual fund", "194LA-Payment of compensation on acquisition of certain immovable", "194LB-Income by way of Interest from Infrastructure Debt fund", "194LC-Income by way of interest from specified company payable to a non resident", "194LBA-Certain income from units of a business trust", "194LBB-Income in respect of units of investment fund", "194LBC-Income in respect of investment in securitization trust", "194LD-TDS on interest on bonds / government securities", "194M-Payment of certain sums by certain individuals or Hindu Undivided Family", "194N–TDS on cash withdrawal in excess of Rs 1 crore", "194O-TDS on E-commerce transations", "194Q-TDS on payment of certain sum for purchase of goods", "194R-TDS on benefit or perquisite in respect of business or profession", "195-Other sums payable to a non resident", "196A-Income in respect of units of non residents", "196B-Payments in respect of units to an offshore fund", "196C-Income from foreign currency bonds or shares of Indian", "196D-Income of foreign institutional investors from securities", "206CA-Collection at source from alcoholic liquor for human", "206CB-Collection at source from timber obtained unser forest lease", "206CC-Collection at source from timber obtained by any mode other than a forest lease", "206CD-Collection at source from any other forest produce (not being tendu leaves)", "206CE-Collection at source from any scrap", "206CF-Collection at source from contractors or licensee or lease relating to parking lots", "206CG-Collection at source from contractors or licensee or lease relating to toll plaza", "206CH-Collection at source from contractors or licensee or lease relating to mine or quarry", "206CI-Collection at source from tendu Leaves", "206CJ-Collection at source from on sale of certain Minerals", "206CK-Collection at source on cash case of Bullion and Jewellery", "206CL-Collection at source from on sale of car", "206CM-Collection at source on sale in cash of any goods(other than bullion/jewelry)", "206CN-Collection at source on providing of any services(other than Chapter-XVII-B)", "206CO-Collection at source on remittance under LRS for purchase of overseas tour program package", "206CP-Collection at source on remittance under LRS for educational loan taken from financial institution mentioned in section 80E", "206CQ-Collection at source on remittance under LRS for purpose other than for purchase of overseas tour package or for educational loan taken from financial institution", "206CR-Collection at source on sale of goods"}
        ComboBoxCellType15.ListWidth = 0
        ComboBoxCellType15.MaxDrop = 15
        ComboBoxCellType15.MaxLength = 500
        Me.spr26ASMismatchData_Sheet1.Columns.Get(3).CellType = ComboBoxCellType15
        Me.spr26ASMismatchData_Sheet1.Columns.Get(3).Label = "Section"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(3).Width = 75.0!
        Me.spr26ASMismatchData_Sheet1.Columns.Get(4).AllowAutoSort = True
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "##/##/####"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(4).CellType = MaskCellType5
        Me.spr26ASMismatchData_Sheet1.Columns.Get(4).Label = "Transaction Date"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(4).Width = 67.0!
        Me.spr26ASMismatchData_Sheet1.Columns.Get(5).AllowAutoFilter = True
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 9999.0R
        NumberCellType17.MinimumValue = -9999.0R
        Me.spr26ASMismatchData_Sheet1.Columns.Get(5).CellType = NumberCellType17
        Me.spr26ASMismatchData_Sheet1.Columns.Get(5).Label = "Deducted F.Y.(YYYY)"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(5).Width = 102.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        NumberCellType18.ShowSeparator = True
        Me.spr26ASMismatchData_Sheet1.Columns.Get(6).CellType = NumberCellType18
        Me.spr26ASMismatchData_Sheet1.Columns.Get(6).Label = "Amount Paid / Credited"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(6).Width = 93.0!
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        Me.spr26ASMismatchData_Sheet1.Columns.Get(7).CellType = NumberCellType19
        Me.spr26ASMismatchData_Sheet1.Columns.Get(7).Label = "TDS/TCS (Current F.Y.)"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(7).Width = 96.0!
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        NumberCellType20.ShowSeparator = True
        Me.spr26ASMismatchData_Sheet1.Columns.Get(8).CellType = NumberCellType20
        Me.spr26ASMismatchData_Sheet1.Columns.Get(8).Label = "TDS/TCS (Claimed)"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(8).Width = 87.0!
        Me.spr26ASMismatchData_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.spr26ASMismatchData_Sheet1.Columns.Get(9).CellType = CheckBoxCellType5
        Me.spr26ASMismatchData_Sheet1.Columns.Get(9).Label = "Flag"
        Me.spr26ASMismatchData_Sheet1.Columns.Get(9).Visible = False
        Me.spr26ASMismatchData_Sheet1.FrozenColumnCount = 3
        Me.spr26ASMismatchData_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr26ASMismatchData_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.spr26ASMismatchData_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASMismatchData_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr26ASMismatchData_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr26ASMismatchData_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr26ASMismatchData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr26ASMismatchData.SetViewportLeftColumn(0, 0, 3)
        Me.spr26ASMismatchData.SetActiveViewport(0, 0, -1)
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.sprReconcileSummery)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1472, 844)
        Me.TabPage3.TabIndex = 5
        Me.TabPage3.Text = "Reconciliation Summary"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(189, 49)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(994, 29)
        Me.Label4.TabIndex = 321
        Me.Label4.Text = "Reconciliation Summery of 26AS(TDS/TCS) Saved Data against latest download 26AS Da" & _
            "ta."
        '
        'sprReconcileSummery
        '
        Me.sprReconcileSummery.About = "3.0.2004.2005"
        Me.sprReconcileSummery.AccessibleDescription = "sprReconcileSummery, Sheet1, Row 0, Column 0, Total Data"
        Me.sprReconcileSummery.BackColor = System.Drawing.Color.Transparent
        Me.sprReconcileSummery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprReconcileSummery.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprReconcileSummery.EditModeReplace = True
        Me.sprReconcileSummery.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprReconcileSummery.Location = New System.Drawing.Point(10, 109)
        Me.sprReconcileSummery.Margin = New System.Windows.Forms.Padding(4)
        Me.sprReconcileSummery.Name = "sprReconcileSummery"
        Me.sprReconcileSummery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprReconcileSummery.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReconcileSummery_Sheet1})
        Me.sprReconcileSummery.Size = New System.Drawing.Size(1448, 468)
        Me.sprReconcileSummery.TabIndex = 3
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprReconcileSummery.TextTipAppearance = TipAppearance6
        Me.sprReconcileSummery.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprReconcileSummery.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprReconcileSummery_Sheet1
        '
        Me.sprReconcileSummery_Sheet1.Reset()
        Me.sprReconcileSummery_Sheet1.SheetName = "Sheet1"
        Me.sprReconcileSummery_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprReconcileSummery_Sheet1.ColumnCount = 13
        Me.sprReconcileSummery_Sheet1.RowCount = 6
        Me.sprReconcileSummery_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprReconcileSummery_Sheet1.Cells.Get(0, 0).RowSpan = 2
        Me.sprReconcileSummery_Sheet1.Cells.Get(0, 0).Value = "Total Data"
        Me.sprReconcileSummery_Sheet1.Cells.Get(0, 1).Value = "Saved 26ASData" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprReconcileSummery_Sheet1.Cells.Get(1, 0).Locked = False
        Me.sprReconcileSummery_Sheet1.Cells.Get(1, 1).Value = "Download 26AS Data"
        Me.sprReconcileSummery_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprReconcileSummery_Sheet1.Cells.Get(2, 0).RowSpan = 2
        Me.sprReconcileSummery_Sheet1.Cells.Get(2, 0).Value = "Match Data"
        Me.sprReconcileSummery_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReconcileSummery_Sheet1.Cells.Get(2, 1).Value = "Saved 26ASData"
        Me.sprReconcileSummery_Sheet1.Cells.Get(3, 1).Value = "Download 26AS Data"
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprReconcileSummery_Sheet1.Cells.Get(4, 0).CellType = TextCellType6
        Me.sprReconcileSummery_Sheet1.Cells.Get(4, 0).ColumnSpan = 2
        Me.sprReconcileSummery_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprReconcileSummery_Sheet1.Cells.Get(4, 0).Value = "Not in Downloaded 26AS [Removed/Deleted Entries]"
        Me.sprReconcileSummery_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprReconcileSummery_Sheet1.Cells.Get(5, 0).CellType = TextCellType7
        Me.sprReconcileSummery_Sheet1.Cells.Get(5, 0).ColumnSpan = 2
        Me.sprReconcileSummery_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprReconcileSummery_Sheet1.Cells.Get(5, 0).Value = "Not in Saved 26AS Data [New Entries]"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Data Category"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "No.of TDS Record"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "TDS Amt Paid/Credited"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "TDS Deducted"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "No.of TCS record"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "TCS Amt paid/credited"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "TCS Deducted"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "No.of Records(TDS/TCS)"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Total Amt Paid/Credited (TDS/TCS)"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Total TDS/TCS"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "STCG SettOF against LTCG"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "LTCG Setoff against LTCG"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReconcileSummery_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprReconcileSummery_Sheet1.ColumnHeader.Rows.Get(0).Height = 91.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(0).BackColor = System.Drawing.SystemColors.Control
        Me.sprReconcileSummery_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReconcileSummery_Sheet1.Columns.Get(0).Label = "Description"
        Me.sprReconcileSummery_Sheet1.Columns.Get(0).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReconcileSummery_Sheet1.Columns.Get(0).Width = 271.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(1).BackColor = System.Drawing.SystemColors.Control
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(1).CellType = TextCellType8
        Me.sprReconcileSummery_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReconcileSummery_Sheet1.Columns.Get(1).Label = "Data Category"
        Me.sprReconcileSummery_Sheet1.Columns.Get(1).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(1).Width = 215.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(2).Label = "No.of TDS Record"
        Me.sprReconcileSummery_Sheet1.Columns.Get(2).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(2).Visible = False
        Me.sprReconcileSummery_Sheet1.Columns.Get(2).Width = 108.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(3).Label = "TDS Amt Paid/Credited"
        Me.sprReconcileSummery_Sheet1.Columns.Get(3).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(3).Visible = False
        Me.sprReconcileSummery_Sheet1.Columns.Get(3).Width = 105.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(4).Label = "TDS Deducted"
        Me.sprReconcileSummery_Sheet1.Columns.Get(4).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(4).Visible = False
        Me.sprReconcileSummery_Sheet1.Columns.Get(4).Width = 112.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(5).Label = "No.of TCS record"
        Me.sprReconcileSummery_Sheet1.Columns.Get(5).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(5).Visible = False
        Me.sprReconcileSummery_Sheet1.Columns.Get(5).Width = 117.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(6).Label = "TCS Amt paid/credited"
        Me.sprReconcileSummery_Sheet1.Columns.Get(6).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(6).Visible = False
        Me.sprReconcileSummery_Sheet1.Columns.Get(6).Width = 104.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(7).Label = "TCS Deducted"
        Me.sprReconcileSummery_Sheet1.Columns.Get(7).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(7).Visible = False
        Me.sprReconcileSummery_Sheet1.Columns.Get(7).Width = 140.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Transparent
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        NumberCellType21.ShowSeparator = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(8).CellType = NumberCellType21
        Me.sprReconcileSummery_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReconcileSummery_Sheet1.Columns.Get(8).Label = "No.of Records(TDS/TCS)"
        Me.sprReconcileSummery_Sheet1.Columns.Get(8).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(8).Width = 161.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.Transparent
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        NumberCellType22.ShowSeparator = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(9).CellType = NumberCellType22
        Me.sprReconcileSummery_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReconcileSummery_Sheet1.Columns.Get(9).Label = "Total Amt Paid/Credited (TDS/TCS)"
        Me.sprReconcileSummery_Sheet1.Columns.Get(9).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(9).Width = 174.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.Transparent
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        Me.sprReconcileSummery_Sheet1.Columns.Get(10).CellType = NumberCellType23
        Me.sprReconcileSummery_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReconcileSummery_Sheet1.Columns.Get(10).Label = "Total TDS/TCS"
        Me.sprReconcileSummery_Sheet1.Columns.Get(10).Locked = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(10).Width = 142.0!
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        NumberCellType24.ShowSeparator = True
        Me.sprReconcileSummery_Sheet1.Columns.Get(11).CellType = NumberCellType24
        Me.sprReconcileSummery_Sheet1.Columns.Get(11).Label = "STCG SettOF against LTCG"
        Me.sprReconcileSummery_Sheet1.Columns.Get(11).Visible = False
        Me.sprReconcileSummery_Sheet1.Columns.Get(11).Width = 33.0!
        Me.sprReconcileSummery_Sheet1.Columns.Get(12).Label = "LTCG Setoff against LTCG"
        Me.sprReconcileSummery_Sheet1.Columns.Get(12).Visible = False
        Me.sprReconcileSummery_Sheet1.Columns.Get(12).Width = 32.0!
        Me.sprReconcileSummery_Sheet1.FrozenColumnCount = 1
        Me.sprReconcileSummery_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprReconcileSummery_Sheet1.LockBackColor = System.Drawing.Color.Transparent
        CType(Me.sprReconcileSummery_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprReconcileSummery_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReconcileSummery_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprReconcileSummery_Sheet1.Rows.Get(0).Height = 28.0!
        Me.sprReconcileSummery_Sheet1.Rows.Get(1).Height = 27.0!
        Me.sprReconcileSummery_Sheet1.Rows.Get(2).Height = 26.0!
        Me.sprReconcileSummery_Sheet1.Rows.Get(3).Height = 26.0!
        Me.sprReconcileSummery_Sheet1.Rows.Get(4).Height = 29.0!
        Me.sprReconcileSummery_Sheet1.Rows.Get(5).Height = 28.0!
        Me.sprReconcileSummery_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReconcileSummery_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprReconcileSummery_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprReconcileSummery.SetViewportLeftColumn(0, 0, 1)
        Me.sprReconcileSummery.SetActiveViewport(0, 0, -1)
        '
        'fswTDS
        '
        Me.fswTDS.EnableRaisingEvents = True
        Me.fswTDS.SynchronizingObject = Me
        '
        'ToolTip1
        '
        '
        'frm26ASTDSReconcilation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1485, 877)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm26ASTDSReconcilation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm26ASTDSReconcilation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Pnl26ASTaxDetails.ResumeLayout(False)
        Me.Pnl26ASTaxDetails.PerformLayout()
        CType(Me.pic26ASReconcil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tstTaxButton.ResumeLayout(False)
        Me.tstTaxButton.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        CType(Me.spr26ASTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsDelete.ResumeLayout(False)
        CType(Me.spr26ASTaxDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr26ASCurrentData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr26ASCurrentData_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.spr26ASMatchData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr26ASMatchData_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.sprDeleted26ASData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeleted26ASData_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.spr26ASMismatchData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr26ASMismatchData_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.sprReconcileSummery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprReconcileSummery_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fswTDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
