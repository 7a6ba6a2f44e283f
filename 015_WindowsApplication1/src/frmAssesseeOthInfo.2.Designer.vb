Partial Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeOthInfo))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.TabOthSrc = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkPdf = New System.Windows.Forms.CheckBox()
        Me.picFSITRPreview = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnFillfrom = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.sprTR = New FarPoint.Win.Spread.FpSpread()
        Me.sprTR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotTaxPaid = New System.Windows.Forms.TextBox()
        Me.sprFSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprFSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTaxReliefDTAANotapplicable = New System.Windows.Forms.TextBox()
        Me.txtTaxReliefDTAAapplicable = New System.Windows.Forms.TextBox()
        Me.btnFSISave = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.sprFAA4 = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprFAA4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label393 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sprFAA3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprFAA3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label316 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboFAYesNo = New System.Windows.Forms.ComboBox()
        Me.sprFAA2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprFAA2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblFA = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.sprFA = New FarPoint.Win.Spread.FpSpread()
        Me.sprFA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprFG = New FarPoint.Win.Spread.FpSpread()
        Me.sprFG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprFB = New FarPoint.Win.Spread.FpSpread()
        Me.sprFB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.sprFF = New FarPoint.Win.Spread.FpSpread()
        Me.sprFF_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.sprFC = New FarPoint.Win.Spread.FpSpread()
        Me.sprFC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprFE = New FarPoint.Win.Spread.FpSpread()
        Me.sprFE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.sprFD = New FarPoint.Win.Spread.FpSpread()
        Me.sprFD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnCopyPrevious = New System.Windows.Forms.Button()
        Me.btnFA = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkPdfAL = New System.Windows.Forms.CheckBox()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.btnCopyAL = New System.Windows.Forms.Button()
        Me.cboImmovableFlag = New System.Windows.Forms.ComboBox()
        Me.Label298 = New System.Windows.Forms.Label()
        Me.txtLiability17 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.sprAOPDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprAOPDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprImmovableAsset = New FarPoint.Win.Spread.FpSpread()
        Me.sprImmovableAsset_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAL17 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAL17_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAL = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAL_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnScheduleAL = New System.Windows.Forms.Button()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSchICDSTotalN = New System.Windows.Forms.TextBox()
        Me.btnSavePTI = New System.Windows.Forms.Button()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.sprPortuguese = New FarPoint.Win.Spread.FpSpread()
        Me.sprPortuguese_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtSchICDSTotalP = New System.Windows.Forms.TextBox()
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchICDS = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchICDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.cboAnotherAssessee = New System.Windows.Forms.ComboBox()
        Me.btnDirAntAssessee = New System.Windows.Forms.Button()
        Me.btnDirPreYear = New System.Windows.Forms.Button()
        Me.btnSaveUnlisted = New System.Windows.Forms.Button()
        Me.sprUnlisted = New FarPoint.Win.Spread.FpSpread()
        Me.sprUnlisted_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label359 = New System.Windows.Forms.Label()
        Me.sprDirector = New FarPoint.Win.Spread.FpSpread()
        Me.sprDirector_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cboTPSA = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.btnSaveTSPA = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.sprTPSAPaymentDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTPSAPaymentDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblDDTPayment = New System.Windows.Forms.Label()
        Me.txtNetTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTaxesPaid = New System.Windows.Forms.TextBox()
        Me.txtTotalAdditionalTax = New System.Windows.Forms.TextBox()
        Me.txtHealthEducationCess = New System.Windows.Forms.TextBox()
        Me.txtSurcharge12Perc = New System.Windows.Forms.TextBox()
        Me.txtAdditionalIncTax18PercAbove = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtAmtPrimaryAdjUs92CE_2A = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtMSMERegistrationNo = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cboMSMEFlag = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.btnITR5Info = New System.Windows.Forms.Button()
        Me.txtCertificationNumber = New System.Windows.Forms.TextBox()
        Me.Label421 = New System.Windows.Forms.Label()
        Me.cboInterMinisterialCertFlag = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtRecgnNumAllottedByDPIIT = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cboStartUpDPIITFlag = New System.Windows.Forms.ComboBox()
        Me.Label420 = New System.Windows.Forms.Label()
        Me.cboSec115UB = New System.Windows.Forms.ComboBox()
        Me.Label419 = New System.Windows.Forms.Label()
        Me.cboNRIPE = New System.Windows.Forms.ComboBox()
        Me.cboForeignExchangeFlag = New System.Windows.Forms.ComboBox()
        Me.cboBusinessTrustFlag = New System.Windows.Forms.ComboBox()
        Me.Label418 = New System.Windows.Forms.Label()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.cboPvtDiscTrustBusProfFlg = New System.Windows.Forms.ComboBox()
        Me.cboPvtDiscTrustRelativesFlg = New System.Windows.Forms.ComboBox()
        Me.cboPvtDiscTrustReceivableFlg = New System.Windows.Forms.ComboBox()
        Me.cboPvtDiscTrustBasicFlg = New System.Windows.Forms.ComboBox()
        Me.cboPvtDiscTrustWillFlg = New System.Windows.Forms.ComboBox()
        Me.cboPvtDiscTrustBusIncFlg = New System.Windows.Forms.ComboBox()
        Me.cboPvtDiscTrustShareFlg = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label355 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.btnSave115TD = New System.Windows.Forms.Button()
        Me.txt115TD_12 = New System.Windows.Forms.TextBox()
        Me.txt115TD_11 = New System.Windows.Forms.TextBox()
        Me.txt115TD_10 = New System.Windows.Forms.TextBox()
        Me.txt115TD_9 = New System.Windows.Forms.TextBox()
        Me.Label535 = New System.Windows.Forms.Label()
        Me.Label536 = New System.Windows.Forms.Label()
        Me.Label537 = New System.Windows.Forms.Label()
        Me.Label538 = New System.Windows.Forms.Label()
        Me.txt115TD_8 = New System.Windows.Forms.TextBox()
        Me.txt115TD_7 = New System.Windows.Forms.TextBox()
        Me.txt115TD_6 = New System.Windows.Forms.TextBox()
        Me.txt115TD_5 = New System.Windows.Forms.TextBox()
        Me.Label531 = New System.Windows.Forms.Label()
        Me.Label532 = New System.Windows.Forms.Label()
        Me.Label533 = New System.Windows.Forms.Label()
        Me.Label534 = New System.Windows.Forms.Label()
        Me.Label522 = New System.Windows.Forms.Label()
        Me.spr115TDPaymentDetails = New FarPoint.Win.Spread.FpSpread()
        Me.spr115TDPaymentDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label523 = New System.Windows.Forms.Label()
        Me.txt115TD_4iv = New System.Windows.Forms.TextBox()
        Me.txt115TD_4iii = New System.Windows.Forms.TextBox()
        Me.txt115TD_4ii = New System.Windows.Forms.TextBox()
        Me.txt115TD_4i = New System.Windows.Forms.TextBox()
        Me.txt115TD_3 = New System.Windows.Forms.TextBox()
        Me.txt115TD_2 = New System.Windows.Forms.TextBox()
        Me.Label524 = New System.Windows.Forms.Label()
        Me.Label525 = New System.Windows.Forms.Label()
        Me.Label526 = New System.Windows.Forms.Label()
        Me.Label527 = New System.Windows.Forms.Label()
        Me.Label528 = New System.Windows.Forms.Label()
        Me.Label529 = New System.Windows.Forms.Label()
        Me.txt115TD_1 = New System.Windows.Forms.TextBox()
        Me.Label530 = New System.Windows.Forms.Label()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabOthSrc.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picFSITRPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTR_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFSI_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.sprFAA4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprFAA4_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFAA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFAA3_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFAA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFAA2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFG_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFF_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFE_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAOPDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAOPDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprImmovableAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprImmovableAsset_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchAL17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchAL17_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchAL_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.sprPortuguese, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPortuguese_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPTI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPTI_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchICDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchICDS_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.sprUnlisted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprUnlisted_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDirector, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDirector_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.sprTPSAPaymentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTPSAPaymentDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TDPaymentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr115TDPaymentDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabOthSrc
        '
        Me.TabOthSrc.Controls.Add(Me.TabPage1)
        Me.TabOthSrc.Controls.Add(Me.TabPage2)
        Me.TabOthSrc.Controls.Add(Me.TabPage4)
        Me.TabOthSrc.Controls.Add(Me.TabPage5)
        Me.TabOthSrc.Controls.Add(Me.TabPage6)
        Me.TabOthSrc.Controls.Add(Me.TabPage3)
        Me.TabOthSrc.Controls.Add(Me.TabPage7)
        Me.TabOthSrc.Controls.Add(Me.TabPage8)
        Me.TabOthSrc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOthSrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabOthSrc.Location = New System.Drawing.Point(0, 0)
        Me.TabOthSrc.Margin = New System.Windows.Forms.Padding(4)
        Me.TabOthSrc.Name = "TabOthSrc"
        Me.TabOthSrc.SelectedIndex = 0
        Me.TabOthSrc.Size = New System.Drawing.Size(1329, 858)
        Me.TabOthSrc.TabIndex = 15
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1321, 827)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Schedule FSI, TR"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.chkPdf)
        Me.Panel2.Controls.Add(Me.picFSITRPreview)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.btnFillfrom)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.sprTR)
        Me.Panel2.Controls.Add(Me.txtTotTaxPaid)
        Me.Panel2.Controls.Add(Me.sprFSI)
        Me.Panel2.Controls.Add(Me.txtTaxReliefDTAANotapplicable)
        Me.Panel2.Controls.Add(Me.txtTaxReliefDTAAapplicable)
        Me.Panel2.Controls.Add(Me.btnFSISave)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(4, 4)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1313, 819)
        Me.Panel2.TabIndex = 11
        '
        'chkPdf
        '
        Me.chkPdf.AutoSize = True
        Me.chkPdf.Location = New System.Drawing.Point(1000, 11)
        Me.chkPdf.Name = "chkPdf"
        Me.chkPdf.Size = New System.Drawing.Size(60, 22)
        Me.chkPdf.TabIndex = 289
        Me.chkPdf.Text = "PDF"
        Me.chkPdf.UseVisualStyleBackColor = True
        '
        'picFSITRPreview
        '
        Me.picFSITRPreview.BackgroundImage = CType(resources.GetObject("picFSITRPreview.BackgroundImage"), System.Drawing.Image)
        Me.picFSITRPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFSITRPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFSITRPreview.Location = New System.Drawing.Point(959, 11)
        Me.picFSITRPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.picFSITRPreview.Name = "picFSITRPreview"
        Me.picFSITRPreview.Size = New System.Drawing.Size(34, 24)
        Me.picFSITRPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFSITRPreview.TabIndex = 288
        Me.picFSITRPreview.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picFSITRPreview, "Preview Sheet FSI/TR")
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkRed
        Me.Label27.Location = New System.Drawing.Point(39, 724)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(584, 18)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "Note - If Claimed Relief u/s 90/91 don't forget to furnishing of Form 67 online"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(47, 318)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(470, 18)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "Schedule TR (Tax Relief) - Details of Taxes paid outside India"
        '
        'btnFillfrom
        '
        Me.btnFillfrom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFillfrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFillfrom.Location = New System.Drawing.Point(619, 306)
        Me.btnFillfrom.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFillfrom.Name = "btnFillfrom"
        Me.btnFillfrom.Size = New System.Drawing.Size(204, 30)
        Me.btnFillfrom.TabIndex = 19
        Me.btnFillfrom.Text = "&Fill From above sheet"
        Me.btnFillfrom.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(47, 11)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(703, 18)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Schedule FSI (Foreign Source Income) - Details of Income from Outside India and T" & _
            "ax Relief"
        '
        'sprTR
        '
        Me.sprTR.About = "3.0.2004.2005"
        Me.sprTR.AccessibleDescription = "sprTR, Sheet1, Row 0, Column 0, "
        Me.sprTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprTR.BackColor = System.Drawing.Color.Transparent
        Me.sprTR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTR.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.AllHeaders
        Me.sprTR.EditModeReplace = True
        Me.sprTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTR.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTR.Location = New System.Drawing.Point(43, 340)
        Me.sprTR.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTR.Name = "sprTR"
        Me.sprTR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTR_Sheet1})
        Me.sprTR.Size = New System.Drawing.Size(1263, 232)
        Me.sprTR.TabIndex = 3
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTR.TextTipAppearance = TipAppearance1
        Me.sprTR.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprTR.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTR_Sheet1
        '
        Me.sprTR_Sheet1.Reset()
        Me.sprTR_Sheet1.SheetName = "Sheet1"
        Me.sprTR_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTR_Sheet1.ColumnCount = 7
        Me.sprTR_Sheet1.ColumnHeader.RowCount = 2
        Me.sprTR_Sheet1.RowCount = 3
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Country Name"
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Country Code"
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Tax Identification Number"
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Total Taxes Paid Outside India (Total of Column (c) of Schedule FSI in Respect of " & _
            "each country)"
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Total Tax Relief Available (Total of (e) of Schedule FSI in Respect of each countr" & _
            "y) (D)"
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Tax Relief claimed u/s 91"
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Section under which relief claimed(specify 90, 90A or 91)"
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "  "
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "B"
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "C"
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "D"
        Me.sprTR_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "E"
        Me.sprTR_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTR_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTR_Sheet1.ColumnHeader.Rows.Get(0).Height = 59.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprTR_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprTR_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTR_Sheet1.Columns.Get(0).Width = 179.0!
        TextCellType1.MaxLength = 600
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprTR_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprTR_Sheet1.Columns.Get(1).Label = "  "
        Me.sprTR_Sheet1.Columns.Get(1).Width = 73.0!
        TextCellType2.MaxLength = 600
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprTR_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprTR_Sheet1.Columns.Get(2).Label = "B"
        Me.sprTR_Sheet1.Columns.Get(2).Width = 165.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9999999999999.0R
        NumberCellType1.MinimumValue = 0.0R
        NumberCellType1.ShowSeparator = True
        Me.sprTR_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.sprTR_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTR_Sheet1.Columns.Get(3).Label = "C"
        Me.sprTR_Sheet1.Columns.Get(3).Width = 222.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 0.0R
        NumberCellType2.ShowSeparator = True
        Me.sprTR_Sheet1.Columns.Get(4).CellType = NumberCellType2
        Me.sprTR_Sheet1.Columns.Get(4).Label = "D"
        Me.sprTR_Sheet1.Columns.Get(4).Width = 145.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 999999999.0R
        NumberCellType3.MinimumValue = 0.0R
        Me.sprTR_Sheet1.Columns.Get(5).CellType = NumberCellType3
        Me.sprTR_Sheet1.Columns.Get(5).Visible = False
        Me.sprTR_Sheet1.Columns.Get(5).Width = 94.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"90", "90A", "91"}
        Me.sprTR_Sheet1.Columns.Get(6).CellType = ComboBoxCellType3
        Me.sprTR_Sheet1.Columns.Get(6).Label = "E"
        Me.sprTR_Sheet1.Columns.Get(6).Width = 160.0!
        Me.sprTR_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTR_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTR_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTR_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTR_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprTR_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTR_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTR_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTotTaxPaid
        '
        Me.txtTotTaxPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTaxPaid.Location = New System.Drawing.Point(949, 577)
        Me.txtTotTaxPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotTaxPaid.Name = "txtTotTaxPaid"
        Me.txtTotTaxPaid.Size = New System.Drawing.Size(189, 24)
        Me.txtTotTaxPaid.TabIndex = 18
        Me.txtTotTaxPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprFSI
        '
        Me.sprFSI.About = "3.0.2004.2005"
        Me.sprFSI.AccessibleDescription = "sprFSI, Sheet1, Row 0, Column 0, "
        Me.sprFSI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprFSI.BackColor = System.Drawing.Color.Transparent
        Me.sprFSI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFSI.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.AllHeaders
        Me.sprFSI.EditModeReplace = True
        Me.sprFSI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFSI.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFSI.Location = New System.Drawing.Point(43, 37)
        Me.sprFSI.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFSI.Name = "sprFSI"
        Me.sprFSI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFSI_Sheet1})
        Me.sprFSI.Size = New System.Drawing.Size(1241, 262)
        Me.sprFSI.TabIndex = 2
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFSI.TextTipAppearance = TipAppearance2
        Me.sprFSI.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprFSI.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprFSI_Sheet1
        '
        Me.sprFSI_Sheet1.Reset()
        Me.sprFSI_Sheet1.SheetName = "Sheet1"
        Me.sprFSI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFSI_Sheet1.ColumnCount = 11
        Me.sprFSI_Sheet1.ColumnHeader.RowCount = 2
        Me.sprFSI_Sheet1.RowCount = 5
        Me.sprFSI_Sheet1.Cells.Get(0, 8).Value = ""
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Country Name"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Country Code"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Tax Identification No of Tax payer in respective country"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Head of Income"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Income from outside India (included in Part B-TI)"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Tax Paid Outside India"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Tax Payable on such income under normal provision in India"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Tax Relief available in India (e)=(c) or (d) whichever is lower"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.Red
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Relevant artcle of DTAA if relief claimed u/s 90/90A"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Section under which relief claimed(specify 90, 90A or 91)"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = " "
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = " "
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = " "
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "A"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "B"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "C"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "D"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "E"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "F"
        Me.sprFSI_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "G"
        Me.sprFSI_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFSI_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFSI_Sheet1.ColumnHeader.Rows.Get(0).Height = 75.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprFSI_Sheet1.Columns.Get(0).CellType = ComboBoxCellType5
        Me.sprFSI_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFSI_Sheet1.Columns.Get(0).Label = " "
        Me.sprFSI_Sheet1.Columns.Get(0).Width = 101.0!
        Me.sprFSI_Sheet1.Columns.Get(1).CellType = TextCellType4
        Me.sprFSI_Sheet1.Columns.Get(1).Label = " "
        Me.sprFSI_Sheet1.Columns.Get(1).Width = 101.0!
        Me.sprFSI_Sheet1.Columns.Get(2).CellType = TextCellType5
        Me.sprFSI_Sheet1.Columns.Get(2).Label = " "
        Me.sprFSI_Sheet1.Columns.Get(2).Width = 101.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"Salary", "House Property", "Business or Profession", "Capital Gain", "Other Sources"}
        Me.sprFSI_Sheet1.Columns.Get(3).CellType = ComboBoxCellType7
        Me.sprFSI_Sheet1.Columns.Get(3).Label = "A"
        Me.sprFSI_Sheet1.Columns.Get(3).Width = 101.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprFSI_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprFSI_Sheet1.Columns.Get(4).Label = "B"
        Me.sprFSI_Sheet1.Columns.Get(4).Width = 101.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprFSI_Sheet1.Columns.Get(5).CellType = NumberCellType5
        Me.sprFSI_Sheet1.Columns.Get(5).Label = "C"
        Me.sprFSI_Sheet1.Columns.Get(5).Width = 101.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.sprFSI_Sheet1.Columns.Get(6).CellType = NumberCellType6
        Me.sprFSI_Sheet1.Columns.Get(6).Label = "D"
        Me.sprFSI_Sheet1.Columns.Get(6).Width = 101.0!
        Me.sprFSI_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Transparent
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.ShowSeparator = True
        Me.sprFSI_Sheet1.Columns.Get(7).CellType = NumberCellType7
        Me.sprFSI_Sheet1.Columns.Get(7).Label = "E"
        Me.sprFSI_Sheet1.Columns.Get(7).Width = 101.0!
        Me.sprFSI_Sheet1.Columns.Get(8).CellType = TextCellType6
        Me.sprFSI_Sheet1.Columns.Get(8).Label = "F"
        Me.sprFSI_Sheet1.Columns.Get(8).Width = 113.0!
        Me.sprFSI_Sheet1.Columns.Get(9).Visible = False
        Me.sprFSI_Sheet1.Columns.Get(9).Width = 101.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Editable = True
        ComboBoxCellType9.Items = New String() {"90", "90A", "91"}
        Me.sprFSI_Sheet1.Columns.Get(10).CellType = ComboBoxCellType9
        Me.sprFSI_Sheet1.Columns.Get(10).Label = "G"
        Me.sprFSI_Sheet1.Columns.Get(10).Width = 112.0!
        Me.sprFSI_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFSI_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFSI_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFSI_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFSI_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprFSI_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFSI_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFSI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTaxReliefDTAANotapplicable
        '
        Me.txtTaxReliefDTAANotapplicable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxReliefDTAANotapplicable.Location = New System.Drawing.Point(773, 634)
        Me.txtTaxReliefDTAANotapplicable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxReliefDTAANotapplicable.Name = "txtTaxReliefDTAANotapplicable"
        Me.txtTaxReliefDTAANotapplicable.Size = New System.Drawing.Size(157, 24)
        Me.txtTaxReliefDTAANotapplicable.TabIndex = 17
        Me.txtTaxReliefDTAANotapplicable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxReliefDTAAapplicable
        '
        Me.txtTaxReliefDTAAapplicable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxReliefDTAAapplicable.Location = New System.Drawing.Point(773, 606)
        Me.txtTaxReliefDTAAapplicable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxReliefDTAAapplicable.Name = "txtTaxReliefDTAAapplicable"
        Me.txtTaxReliefDTAAapplicable.Size = New System.Drawing.Size(157, 24)
        Me.txtTaxReliefDTAAapplicable.TabIndex = 16
        Me.txtTaxReliefDTAAapplicable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnFSISave
        '
        Me.btnFSISave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFSISave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFSISave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFSISave.Location = New System.Drawing.Point(621, 673)
        Me.btnFSISave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFSISave.Name = "btnFSISave"
        Me.btnFSISave.Size = New System.Drawing.Size(104, 33)
        Me.btnFSISave.TabIndex = 9
        Me.btnFSISave.Text = "&Save"
        Me.btnFSISave.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(41, 634)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(575, 18)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Total Tax relief available in respect of country where DTAA is not applicable(sec" & _
            "tion 91)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(41, 607)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(585, 18)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Total Tax Relief available in respect of country where DTAA is applicable(section" & _
            " 90/90A)"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel7)
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1321, 827)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "      Schedule FA       "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.AutoScroll = True
        Me.Panel7.Controls.Add(Me.sprFAA4)
        Me.Panel7.Controls.Add(Me.GroupBox4)
        Me.Panel7.Controls.Add(Me.Label393)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.sprFAA3)
        Me.Panel7.Controls.Add(Me.Label316)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.cboFAYesNo)
        Me.Panel7.Controls.Add(Me.sprFAA2)
        Me.Panel7.Controls.Add(Me.Label111)
        Me.Panel7.Controls.Add(Me.Label11)
        Me.Panel7.Controls.Add(Me.lblFA)
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Controls.Add(Me.Label18)
        Me.Panel7.Controls.Add(Me.sprFA)
        Me.Panel7.Controls.Add(Me.sprFG)
        Me.Panel7.Controls.Add(Me.sprFB)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.sprFF)
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.sprFC)
        Me.Panel7.Controls.Add(Me.sprFE)
        Me.Panel7.Controls.Add(Me.Label16)
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.sprFD)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(4, 47)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1313, 776)
        Me.Panel7.TabIndex = 30
        '
        'sprFAA4
        '
        Me.sprFAA4.About = "3.0.2004.2005"
        Me.sprFAA4.AccessibleDescription = "sprFAA4, Sheet1, Row 0, Column 0, "
        Me.sprFAA4.BackColor = System.Drawing.Color.Transparent
        Me.sprFAA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFAA4.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.AllHeaders
        Me.sprFAA4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprFAA4.EditModeReplace = True
        Me.sprFAA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFAA4.Location = New System.Drawing.Point(8, 1682)
        Me.sprFAA4.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFAA4.Name = "sprFAA4"
        Me.sprFAA4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFAA4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFAA4_Sheet1})
        Me.sprFAA4.Size = New System.Drawing.Size(1374, 171)
        Me.sprFAA4.TabIndex = 134
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFAA4.TextTipAppearance = TipAppearance3
        Me.sprFAA4.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.mnuExport})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(178, 124)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(177, 24)
        Me.ToolStripMenuItem1.Text = "Add Row"
        Me.ToolStripMenuItem1.Visible = False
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
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(177, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'mnuExport
        '
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(177, 24)
        Me.mnuExport.Text = "Export to Excel"
        '
        'sprFAA4_Sheet1
        '
        Me.sprFAA4_Sheet1.Reset()
        Me.sprFAA4_Sheet1.SheetName = "Sheet1"
        Me.sprFAA4_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFAA4_Sheet1.ColumnCount = 8
        Me.sprFAA4_Sheet1.RowCount = 2
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Country Name"
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Country Code"
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Name of financial institution in which insurance contract held "
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address of financial institutio"
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Zip Code"
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date of contract"
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "The cash value or surrender value of the contrac"
        Me.sprFAA4_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Total gross amount paid/credited with respect to the contract during the period "
        Me.sprFAA4_Sheet1.ColumnHeader.Rows.Get(0).Height = 54.0!
        Me.sprFAA4_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFAA4_Sheet1.Columns.Get(0).Label = "Country Name"
        Me.sprFAA4_Sheet1.Columns.Get(0).Width = 115.0!
        TextCellType7.MaxLength = 600
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprFAA4_Sheet1.Columns.Get(1).CellType = TextCellType7
        Me.sprFAA4_Sheet1.Columns.Get(1).Label = "Country Code"
        Me.sprFAA4_Sheet1.Columns.Get(1).Width = 54.0!
        TextCellType8.MaxLength = 600
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprFAA4_Sheet1.Columns.Get(2).CellType = TextCellType8
        Me.sprFAA4_Sheet1.Columns.Get(2).Label = "Name of financial institution in which insurance contract held "
        Me.sprFAA4_Sheet1.Columns.Get(2).Width = 167.0!
        Me.sprFAA4_Sheet1.Columns.Get(3).CellType = TextCellType13
        Me.sprFAA4_Sheet1.Columns.Get(3).Label = "Address of financial institutio"
        Me.sprFAA4_Sheet1.Columns.Get(3).Width = 173.0!
        TextCellType14.MaxLength = 50
        TextCellType14.WordWrap = True
        Me.sprFAA4_Sheet1.Columns.Get(4).CellType = TextCellType14
        Me.sprFAA4_Sheet1.Columns.Get(4).Label = "Zip Code"
        Me.sprFAA4_Sheet1.Columns.Get(4).Width = 73.0!
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
