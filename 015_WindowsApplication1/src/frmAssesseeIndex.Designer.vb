Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlAssesseeList = New System.Windows.Forms.Panel()
        Me.PicAssesseeSerach = New System.Windows.Forms.PictureBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LabelLastSeen = New System.Windows.Forms.Label()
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
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblscrolltext = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.PnlLinks = New System.Windows.Forms.Panel()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkUpdateChrome = New System.Windows.Forms.LinkLabel()
        Me.lblwhatsnew = New System.Windows.Forms.LinkLabel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.linkDueDateReminder = New System.Windows.Forms.LinkLabel()
        Me.lblReconciliation = New System.Windows.Forms.LinkLabel()
        Me.lblAISReport = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lblForn10IEA_10IFA = New System.Windows.Forms.LinkLabel()
        Me.lblTaxTutorial = New System.Windows.Forms.LinkLabel()
        Me.LinkTaxProUserGuide = New System.Windows.Forms.LinkLabel()
        Me.LinkPaymentDetails = New System.Windows.Forms.LinkLabel()
        Me.lblForm10BD = New System.Windows.Forms.LinkLabel()
        Me.linkForm10IE10IF = New System.Windows.Forms.LinkLabel()
        Me.lblEProceeding = New System.Windows.Forms.LinkLabel()
        Me.lnkDTVSV = New System.Windows.Forms.LinkLabel()
        Me.lblForm16 = New System.Windows.Forms.LinkLabel()
        Me.lblUDInDtls = New System.Windows.Forms.LinkLabel()
        Me.lnkOutStandingTM = New System.Windows.Forms.LinkLabel()
        Me.lblAckFileAssessee = New System.Windows.Forms.LinkLabel()
        Me.lnkFileManager = New System.Windows.Forms.LinkLabel()
        Me.lblAckFile = New System.Windows.Forms.LinkLabel()
        Me.lnkSOI = New System.Windows.Forms.LinkLabel()
        Me.lblchallan281 = New System.Windows.Forms.LinkLabel()
        Me.lblchallan280 = New System.Windows.Forms.LinkLabel()
        Me.pnlded = New System.Windows.Forms.Panel()
        Me.PicDeduction = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.picDITLogin = New System.Windows.Forms.PictureBox()
        Me.picWapro = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.picTDS = New System.Windows.Forms.PictureBox()
        Me.picBulkSMS = New System.Windows.Forms.PictureBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.picPayRoll = New System.Windows.Forms.PictureBox()
        Me.picNotifier = New System.Windows.Forms.PictureBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.picXBRL = New System.Windows.Forms.PictureBox()
        Me.picGST = New System.Windows.Forms.PictureBox()
        Me.picSigner = New System.Windows.Forms.PictureBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.pnlHighlight = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.picNewIT = New System.Windows.Forms.PictureBox()
        Me.picSOI = New System.Windows.Forms.PictureBox()
        Me.grpSearch = New System.Windows.Forms.GroupBox()
        Me.lblPlus = New System.Windows.Forms.Label()
        Me.chkWealthTax = New System.Windows.Forms.CheckBox()
        Me.chkAuditReport = New System.Windows.Forms.CheckBox()
        Me.chkFinancial = New System.Windows.Forms.CheckBox()
        Me.chkAgriculture = New System.Windows.Forms.CheckBox()
        Me.chkSalary = New System.Windows.Forms.CheckBox()
        Me.chkHP = New System.Windows.Forms.CheckBox()
        Me.chkBP = New System.Windows.Forms.CheckBox()
        Me.chkCG = New System.Windows.Forms.CheckBox()
        Me.chkOS = New System.Windows.Forms.CheckBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.picEmail = New System.Windows.Forms.PictureBox()
        Me.pnlITR = New System.Windows.Forms.Panel()
        Me.picITR = New System.Windows.Forms.PictureBox()
        Me.lblUpdateMsg = New System.Windows.Forms.Label()
        Me.pnlPartII = New System.Windows.Forms.Panel()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.grbReturnDetails = New System.Windows.Forms.GroupBox()
        Me.PicWealthTax = New System.Windows.Forms.PictureBox()
        Me.lblReturnInfo = New System.Windows.Forms.Label()
        Me.lblIDS = New System.Windows.Forms.LinkLabel()
        Me.lblIncomeTaxRules = New System.Windows.Forms.LinkLabel()
        Me.lblIncomeTaxAct = New System.Windows.Forms.LinkLabel()
        Me.PicAuditor = New System.Windows.Forms.PictureBox()
        Me.picReturnFileDetails = New System.Windows.Forms.PictureBox()
        Me.sprReturnDetails = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WhatsAppSelectedRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReturnStatusSelectedAssessee = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAuditReportStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprReturnDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbTax = New System.Windows.Forms.GroupBox()
        Me.sprTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbBank = New System.Windows.Forms.GroupBox()
        Me.lblPreValBank = New System.Windows.Forms.Label()
        Me.lblBankName = New System.Windows.Forms.Label()
        Me.lblBSR = New System.Windows.Forms.Label()
        Me.btnBankSave = New System.Windows.Forms.Button()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.lblIFSC = New System.Windows.Forms.Label()
        Me.sprBank = New FarPoint.Win.Spread.FpSpread()
        Me.sprBank_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbAuditReport = New System.Windows.Forms.GroupBox()
        Me.sprAuditReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtStickyNote = New System.Windows.Forms.TextBox()
        Me.btn26AS = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.chkMMR = New System.Windows.Forms.CheckBox()
        Me.chk30 = New System.Windows.Forms.CheckBox()
        Me.chkSlabRate = New System.Windows.Forms.CheckBox()
        Me.pnlDetails = New System.Windows.Forms.Panel()
        Me.rdoBank = New System.Windows.Forms.RadioButton()
        Me.rdoIncome = New System.Windows.Forms.RadioButton()
        Me.rdbTax = New System.Windows.Forms.RadioButton()
        Me.rdoReturn = New System.Windows.Forms.RadioButton()
        Me.rdoAuditReport = New System.Windows.Forms.RadioButton()
        Me.btnCustom = New System.Windows.Forms.Button()
        Me.grbIncome = New System.Windows.Forms.GroupBox()
        Me.sprIncomeDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncomeDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnView = New System.Windows.Forms.Button()
        Me.grbMaster = New System.Windows.Forms.GroupBox()
        Me.picPANDOB2 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.grbOther = New System.Windows.Forms.GroupBox()
        Me.lnkAadrStatus = New System.Windows.Forms.LinkLabel()
        Me.txtMobAadharLink = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.chkAAdharlink = New System.Windows.Forms.CheckBox()
        Me.lblLinkAadhar = New System.Windows.Forms.LinkLabel()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtDSCValid = New System.Windows.Forms.MaskedTextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDistrict = New System.Windows.Forms.TextBox()
        Me.btnRes = New System.Windows.Forms.Button()
        Me.picPANDOB = New System.Windows.Forms.PictureBox()
        Me.btnOther = New System.Windows.Forms.Button()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lblDOB = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblFatherName = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtEfiligpwd = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtOfficeName = New System.Windows.Forms.TextBox()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtAssesseeGroup = New System.Windows.Forms.TextBox()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtPANDOB = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.lblSenior = New System.Windows.Forms.Label()
        Me.txtResStatus = New System.Windows.Forms.TextBox()
        Me.txtGender = New System.Windows.Forms.TextBox()
        Me.txtPin = New System.Windows.Forms.TextBox()
        Me.txtPANStatus = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtFileNo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDOB = New System.Windows.Forms.MaskedTextBox()
        Me.txtMiddleName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnViolet = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnGreen = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnAddAssessee = New System.Windows.Forms.Button()
        Me.picNext = New System.Windows.Forms.PictureBox()
        Me.pnlAssesseeMaster = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.pnlGreen = New System.Windows.Forms.Panel()
        Me.pnlViolet = New System.Windows.Forms.Panel()
        Me.pnl9 = New System.Windows.Forms.Panel()
        Me.PicAuditReport = New System.Windows.Forms.PictureBox()
        Me.pnl7 = New System.Windows.Forms.Panel()
        Me.PicFinancial = New System.Windows.Forms.PictureBox()
        Me.pnl6 = New System.Windows.Forms.Panel()
        Me.PicAgriculture = New System.Windows.Forms.PictureBox()
        Me.pnl5 = New System.Windows.Forms.Panel()
        Me.PicOS = New System.Windows.Forms.PictureBox()
        Me.pnl4 = New System.Windows.Forms.Panel()
        Me.PicCG = New System.Windows.Forms.PictureBox()
        Me.pnl3 = New System.Windows.Forms.Panel()
        Me.PicBP = New System.Windows.Forms.PictureBox()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.picSalary = New System.Windows.Forms.PictureBox()
        Me.PnlPartI = New System.Windows.Forms.Panel()
        Me.ChkITRU = New System.Windows.Forms.CheckBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.picRenewal = New System.Windows.Forms.PictureBox()
        Me.chkNewTaxRegime = New System.Windows.Forms.CheckBox()
        Me.cboSubGroup = New System.Windows.Forms.ComboBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.cboAuditReportFileStatus = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblReturn = New System.Windows.Forms.Label()
        Me.btnCopyData = New System.Windows.Forms.Button()
        Me.lblAuditReport = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnComputation = New System.Windows.Forms.Button()
        Me.btnReturn = New System.Windows.Forms.Button()
        Me.cboGroup = New System.Windows.Forms.ComboBox()
        Me.btnAuditStatus = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cboReturnFileStatus = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lstAssessee = New System.Windows.Forms.ListView()
        Me.AssesseeName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AssesseeNo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SMS = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PnlAssesseeUtility = New System.Windows.Forms.Panel()
        Me.pnlT11 = New System.Windows.Forms.Panel()
        Me.picMaster = New System.Windows.Forms.PictureBox()
        Me.pnlT10 = New System.Windows.Forms.Panel()
        Me.picImportAssessee = New System.Windows.Forms.PictureBox()
        Me.pnlT9 = New System.Windows.Forms.Panel()
        Me.picMark = New System.Windows.Forms.PictureBox()
        Me.pnlT8 = New System.Windows.Forms.Panel()
        Me.picAllicationSetting = New System.Windows.Forms.PictureBox()
        Me.pnlT7 = New System.Windows.Forms.Panel()
        Me.picAutoBackup = New System.Windows.Forms.PictureBox()
        Me.pnlT6 = New System.Windows.Forms.Panel()
        Me.PicPai = New System.Windows.Forms.PictureBox()
        Me.pnlT5 = New System.Windows.Forms.Panel()
        Me.PicCalC = New System.Windows.Forms.PictureBox()
        Me.pnlT4 = New System.Windows.Forms.Panel()
        Me.PicStofIncome = New System.Windows.Forms.PictureBox()
        Me.pnlT3 = New System.Windows.Forms.Panel()
        Me.PicLock = New System.Windows.Forms.PictureBox()
        Me.pnlT2 = New System.Windows.Forms.Panel()
        Me.picDelete = New System.Windows.Forms.PictureBox()
        Me.pnlT1 = New System.Windows.Forms.Panel()
        Me.PicOptions = New System.Windows.Forms.PictureBox()
        Me.grbAssessee = New System.Windows.Forms.GroupBox()
        Me.lblNoofAssessee = New System.Windows.Forms.Label()
        Me.btnShoNoofAssessee = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.PicSearch = New System.Windows.Forms.PictureBox()
        Me.cboSearch = New System.Windows.Forms.ComboBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.grbNormal = New System.Windows.Forms.GroupBox()
        Me.Picdel154 = New System.Windows.Forms.PictureBox()
        Me.Picdel143 = New System.Windows.Forms.PictureBox()
        Me.picdeleteAckR = New System.Windows.Forms.PictureBox()
        Me.btnSaveITRUAck = New System.Windows.Forms.Button()
        Me.picdelITRUack = New System.Windows.Forms.PictureBox()
        Me.picSaveITRUack = New System.Windows.Forms.PictureBox()
        Me.btnSaveAuditAck = New System.Windows.Forms.Button()
        Me.picdeleteAudit = New System.Windows.Forms.PictureBox()
        Me.picsaveauditack = New System.Windows.Forms.PictureBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.picSave143Multiple = New System.Windows.Forms.PictureBox()
        Me.picDeleteAck = New System.Windows.Forms.PictureBox()
        Me.picSave154Multiple = New System.Windows.Forms.PictureBox()
        Me.btnSave154 = New System.Windows.Forms.Button()
        Me.picSaveAckR = New System.Windows.Forms.PictureBox()
        Me.picSaveAckO = New System.Windows.Forms.PictureBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.btnOtherDetails = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnAOPTrust = New System.Windows.Forms.Button()
        Me.btnRegisterPAN = New System.Windows.Forms.Button()
        Me.btnReport = New System.Windows.Forms.Button()
        Me.btnAdvanceTax = New System.Windows.Forms.Button()
        Me.btnTDSTCS = New System.Windows.Forms.Button()
        Me.btnSaveIntimation = New System.Windows.Forms.Button()
        Me.btnSaveAckR = New System.Windows.Forms.Button()
        Me.btnSaveAckO = New System.Windows.Forms.Button()
        Me.btnIntimation = New System.Windows.Forms.Button()
        Me.btnQuickLink = New System.Windows.Forms.Button()
        Me.btnWhatsNew = New System.Windows.Forms.Button()
        Me.pnl2 = New System.Windows.Forms.Panel()
        Me.picHP = New System.Windows.Forms.PictureBox()
        Me.mnuReturn = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReturnCheck = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnFinalised = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnChanges = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnRevised = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnIssue = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnVerificationPending = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnFiledProceed = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessedWithRefundDue = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnFiled = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessedWithDemandDue = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnNotFiled = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnShifted = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnAssesseeDied = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnNotInterested = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnYettoStarted = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAuditReport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AuditChecked = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditFinalised = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditChages = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditRevised = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditFiled = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditNotFiled = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditIssue = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditReportPrinted = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSearchByName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearchByPAN = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearchByFileNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearchByMobileNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearchByMICR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearchByIFSC = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblTPCRN = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.tslDate = New System.Windows.Forms.ToolStripLabel()
        Me.timAnimation = New System.Windows.Forms.Timer(Me.components)
        Me.open = New System.Windows.Forms.Timer(Me.components)
        Me.cmsHide = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuHideAssessee = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnhideAssessee = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearLockAssesseeLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowAssesseeLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddAssesseeeTDS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddAllinTDS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSmstoSelectedAssessee = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendSMSToAllInList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMarkCalling = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMarkSMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnmarkAllAssessee = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReturnInfoFill = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAllAssesseeReturnDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilteredAssesseeList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdateReturnStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAssesseeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu80DList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSOI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAadhaarLinkedStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChallanSoftware = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuForm16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveDuplicateReturn = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteReturnFileDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOnlineStatusUpdatedDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaymentDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadAISPdfFilesForAllAssesseeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAssesseeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateAuditFileDetailsAllAssesseeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDuplicateBankDetailsForAllAssesseeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.bgWorkShowUpdateMsg = New System.ComponentModel.BackgroundWorker()
        Me.TimerHighlight = New System.Windows.Forms.Timer(Me.components)
        Me.fswtds = New System.IO.FileSystemWatcher()
        Me.fswAck = New System.IO.FileSystemWatcher()
        Me.bgWorkReturnFileDtls = New System.ComponentModel.BackgroundWorker()
        Me.Timer4WhatsNew = New System.Windows.Forms.Timer(Me.components)
        Me.fswAuditAck = New System.IO.FileSystemWatcher()
        Me.fswITRUAck = New System.IO.FileSystemWatcher()
        Me.bgWorkerAISFiles = New System.ComponentModel.BackgroundWorker()
        Me.fswAISPDF = New System.IO.FileSystemWatcher()
        Me.bgWorkAutoUpdateChrome = New System.ComponentModel.BackgroundWorker()
        Me.Timerscroll = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLastseen = New System.Windows.Forms.Timer(Me.components)
        Me.bgWorkAuditReportFileDtls = New System.ComponentModel.BackgroundWorker()
        Me.pnlAssesseeList.SuspendLayout()
        CType(Me.PicAssesseeSerach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbCrtl.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PnlLinks.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlded.SuspendLayout()
        CType(Me.PicDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.picDITLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWapro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picTDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBulkSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPayRoll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNotifier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picXBRL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSigner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHighlight.SuspendLayout()
        CType(Me.picNewIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSOI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSearch.SuspendLayout()
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlITR.SuspendLayout()
        CType(Me.picITR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPartII.SuspendLayout()
        Me.grbReturnDetails.SuspendLayout()
        CType(Me.PicWealthTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicAuditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picReturnFileDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprReturnDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprReturnDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbTax.SuspendLayout()
        CType(Me.sprTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTax_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbBank.SuspendLayout()
        CType(Me.sprSchBA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSchBA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBank_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbAuditReport.SuspendLayout()
        CType(Me.sprAuditReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAuditReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetails.SuspendLayout()
        Me.grbIncome.SuspendLayout()
        CType(Me.sprIncomeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIncomeDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbMaster.SuspendLayout()
        CType(Me.picPANDOB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbOther.SuspendLayout()
        CType(Me.picPANDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.pnl9.SuspendLayout()
        CType(Me.PicAuditReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl7.SuspendLayout()
        CType(Me.PicFinancial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl6.SuspendLayout()
        CType(Me.PicAgriculture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl5.SuspendLayout()
        CType(Me.PicOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl4.SuspendLayout()
        CType(Me.PicCG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl3.SuspendLayout()
        CType(Me.PicBP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl1.SuspendLayout()
        CType(Me.picSalary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPartI.SuspendLayout()
        CType(Me.picRenewal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PnlAssesseeUtility.SuspendLayout()
        Me.pnlT11.SuspendLayout()
        CType(Me.picMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT10.SuspendLayout()
        CType(Me.picImportAssessee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT9.SuspendLayout()
        CType(Me.picMark, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT8.SuspendLayout()
        CType(Me.picAllicationSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT7.SuspendLayout()
        CType(Me.picAutoBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT6.SuspendLayout()
        CType(Me.PicPai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT5.SuspendLayout()
        CType(Me.PicCalC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT4.SuspendLayout()
        CType(Me.PicStofIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT3.SuspendLayout()
        CType(Me.PicLock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT2.SuspendLayout()
        CType(Me.picDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT1.SuspendLayout()
        CType(Me.PicOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbAssessee.SuspendLayout()
        CType(Me.PicSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbNormal.SuspendLayout()
        CType(Me.Picdel154, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picdel143, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picdeleteAckR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picdelITRUack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSaveITRUack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picdeleteAudit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picsaveauditack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave143Multiple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeleteAck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave154Multiple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSaveAckR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSaveAckO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl2.SuspendLayout()
        CType(Me.picHP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuReturn.SuspendLayout()
        Me.mnuAuditReport.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.cmsHide.SuspendLayout()
        CType(Me.fswtds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fswAck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fswAuditAck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fswITRUAck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fswAISPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlAssesseeList
        '
        Me.pnlAssesseeList.AutoScroll = True
        Me.pnlAssesseeList.AutoSize = True
        Me.pnlAssesseeList.BackColor = System.Drawing.Color.Transparent
        Me.pnlAssesseeList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlAssesseeList.Controls.Add(Me.PicAssesseeSerach)
        Me.pnlAssesseeList.Controls.Add(Me.LinkLabel2)
        Me.pnlAssesseeList.Controls.Add(Me.LabelLastSeen)
        Me.pnlAssesseeList.Controls.Add(Me.grbCrtl)
        Me.pnlAssesseeList.Controls.Add(Me.Panel5)
        Me.pnlAssesseeList.Controls.Add(Me.Label67)
        Me.pnlAssesseeList.Controls.Add(Me.PnlLinks)
        Me.pnlAssesseeList.Controls.Add(Me.pnlded)
        Me.pnlAssesseeList.Controls.Add(Me.Panel4)
        Me.pnlAssesseeList.Controls.Add(Me.picWapro)
        Me.pnlAssesseeList.Controls.Add(Me.Panel3)
        Me.pnlAssesseeList.Controls.Add(Me.pnlHighlight)
        Me.pnlAssesseeList.Controls.Add(Me.picSOI)
        Me.pnlAssesseeList.Controls.Add(Me.grpSearch)
        Me.pnlAssesseeList.Controls.Add(Me.picEmail)
        Me.pnlAssesseeList.Controls.Add(Me.pnlITR)
        Me.pnlAssesseeList.Controls.Add(Me.lblUpdateMsg)
        Me.pnlAssesseeList.Controls.Add(Me.pnlPartII)
        Me.pnlAssesseeList.Controls.Add(Me.picNext)
        Me.pnlAssesseeList.Controls.Add(Me.pnlAssesseeMaster)
        Me.pnlAssesseeList.Controls.Add(Me.ToolStrip1)
        Me.pnlAssesseeList.Controls.Add(Me.pnlGreen)
        Me.pnlAssesseeList.Controls.Add(Me.pnlViolet)
        Me.pnlAssesseeList.Controls.Add(Me.pnl9)
        Me.pnlAssesseeList.Controls.Add(Me.pnl7)
        Me.pnlAssesseeList.Controls.Add(Me.pnl6)
        Me.pnlAssesseeList.Controls.Add(Me.pnl5)
        Me.pnlAssesseeList.Controls.Add(Me.pnl4)
        Me.pnlAssesseeList.Controls.Add(Me.pnl3)
        Me.pnlAssesseeList.Controls.Add(Me.pnl1)
        Me.pnlAssesseeList.Controls.Add(Me.PnlPartI)
        Me.pnlAssesseeList.Controls.Add(Me.grbNormal)
        Me.pnlAssesseeList.Controls.Add(Me.pnl2)
        Me.pnlAssesseeList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAssesseeList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlAssesseeList.Location = New System.Drawing.Point(0, 0)
        Me.pnlAssesseeList.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAssesseeList.Name = "pnlAssesseeList"
        Me.pnlAssesseeList.Size = New System.Drawing.Size(1924, 1055)
        Me.pnlAssesseeList.TabIndex = 3
        '
        'PicAssesseeSerach
        '
        Me.PicAssesseeSerach.BackgroundImage = My.Resources.Resources.Search
        Me.PicAssesseeSerach.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicAssesseeSerach.Location = New System.Drawing.Point(536, 88)
        Me.PicAssesseeSerach.Margin = New System.Windows.Forms.Padding(4)
        Me.PicAssesseeSerach.Name = "PicAssesseeSerach"
        Me.PicAssesseeSerach.Size = New System.Drawing.Size(48, 32)
        Me.PicAssesseeSerach.TabIndex = 34
        Me.PicAssesseeSerach.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicAssesseeSerach, "Click here to search Assessee by Income head for selected A.Y.")
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.Blue
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Blue
        Me.LinkLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Yellow
        Me.LinkLabel2.Location = New System.Drawing.Point(1775, 29)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(111, 22)
        Me.LinkLabel2.TabIndex = 350
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Update S/W"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Click to Update the Software")
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.Red
        '
        'LabelLastSeen
        '
        Me.LabelLastSeen.AutoSize = True
        Me.LabelLastSeen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelLastSeen.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLastSeen.Location = New System.Drawing.Point(1541, 9)
        Me.LabelLastSeen.Name = "LabelLastSeen"
        Me.LabelLastSeen.Size = New System.Drawing.Size(0, 17)
        Me.LabelLastSeen.TabIndex = 325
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
        Me.grbCrtl.Location = New System.Drawing.Point(1384, 799)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(13, 109)
        Me.grbCrtl.TabIndex = 26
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
        Me.ToolTip1.SetToolTip(Me.btnSalary, "Press F6")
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
        Me.ToolTip1.SetToolTip(Me.btnHP, "Press F7")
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
        Me.ToolTip1.SetToolTip(Me.btnBusiness, "Press F8")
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
        Me.ToolTip1.SetToolTip(Me.btnCG, "Press F9")
        Me.btnCG.UseVisualStyleBackColor = False
        '
        'btnTaxDetails
        '
        Me.btnTaxDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTaxDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxDetails.Location = New System.Drawing.Point(1056, 21)
        Me.btnTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTaxDetails.Name = "btnTaxDetails"
        Me.btnTaxDetails.Size = New System.Drawing.Size(55, 30)
        Me.btnTaxDetails.TabIndex = 28
        Me.btnTaxDetails.Text = "F12"
        Me.ToolTip1.SetToolTip(Me.btnTaxDetails, "Press F12")
        Me.btnTaxDetails.UseVisualStyleBackColor = False
        '
        'btnDeduction
        '
        Me.btnDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeduction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeduction.Location = New System.Drawing.Point(897, 21)
        Me.btnDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeduction.Name = "btnDeduction"
        Me.btnDeduction.Size = New System.Drawing.Size(53, 27)
        Me.btnDeduction.TabIndex = 27
        Me.btnDeduction.Text = "F11"
        Me.ToolTip1.SetToolTip(Me.btnDeduction, "Press F11")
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
        Me.ToolTip1.SetToolTip(Me.btnOS, "Press F10")
        Me.btnOS.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Panel5.Controls.Add(Me.lblscrolltext)
        Me.Panel5.ForeColor = System.Drawing.Color.White
        Me.Panel5.Location = New System.Drawing.Point(16, 25)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1752, 30)
        Me.Panel5.TabIndex = 324
        '
        'lblscrolltext
        '
        Me.lblscrolltext.AutoSize = True
        Me.lblscrolltext.Font = New System.Drawing.Font("Times New Roman", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblscrolltext.ForeColor = System.Drawing.Color.Red
        Me.lblscrolltext.Location = New System.Drawing.Point(301, 4)
        Me.lblscrolltext.Name = "lblscrolltext"
        Me.lblscrolltext.Size = New System.Drawing.Size(0, 22)
        Me.lblscrolltext.TabIndex = 0
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(1072, 5)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(0, 18)
        Me.Label67.TabIndex = 323
        '
        'PnlLinks
        '
        Me.PnlLinks.AutoScroll = True
        Me.PnlLinks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlLinks.Controls.Add(Me.Label62)
        Me.PnlLinks.Controls.Add(Me.LinkLabel3)
        Me.PnlLinks.Controls.Add(Me.Label65)
        Me.PnlLinks.Controls.Add(Me.LinkLabel5)
        Me.PnlLinks.Controls.Add(Me.LinkUpdateChrome)
        Me.PnlLinks.Controls.Add(Me.lblwhatsnew)
        Me.PnlLinks.Controls.Add(Me.Label60)
        Me.PnlLinks.Controls.Add(Me.linkDueDateReminder)
        Me.PnlLinks.Controls.Add(Me.lblReconciliation)
        Me.PnlLinks.Controls.Add(Me.lblAISReport)
        Me.PnlLinks.Controls.Add(Me.PictureBox1)
        Me.PnlLinks.Controls.Add(Me.Label61)
        Me.PnlLinks.Controls.Add(Me.Label59)
        Me.PnlLinks.Controls.Add(Me.lblForn10IEA_10IFA)
        Me.PnlLinks.Controls.Add(Me.lblTaxTutorial)
        Me.PnlLinks.Controls.Add(Me.LinkTaxProUserGuide)
        Me.PnlLinks.Controls.Add(Me.LinkPaymentDetails)
        Me.PnlLinks.Controls.Add(Me.lblForm10BD)
        Me.PnlLinks.Controls.Add(Me.linkForm10IE10IF)
        Me.PnlLinks.Controls.Add(Me.lblEProceeding)
        Me.PnlLinks.Controls.Add(Me.lnkDTVSV)
        Me.PnlLinks.Controls.Add(Me.lblForm16)
        Me.PnlLinks.Controls.Add(Me.lblUDInDtls)
        Me.PnlLinks.Controls.Add(Me.lnkOutStandingTM)
        Me.PnlLinks.Controls.Add(Me.lblAckFileAssessee)
        Me.PnlLinks.Controls.Add(Me.lnkFileManager)
        Me.PnlLinks.Controls.Add(Me.lblAckFile)
        Me.PnlLinks.Controls.Add(Me.lnkSOI)
        Me.PnlLinks.Controls.Add(Me.lblchallan281)
        Me.PnlLinks.Controls.Add(Me.lblchallan280)
        Me.PnlLinks.Location = New System.Drawing.Point(1410, 62)
        Me.PnlLinks.Name = "PnlLinks"
        Me.PnlLinks.Size = New System.Drawing.Size(499, 617)
        Me.PnlLinks.TabIndex = 317
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Blue
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(449, 475)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(38, 15)
        Me.Label62.TabIndex = 352
        Me.Label62.Text = "NEW"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel3.Location = New System.Drawing.Point(14, 475)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(273, 20)
        Me.LinkLabel3.TabIndex = 351
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Update Return Status All Assessee"
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Blue
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.Location = New System.Drawing.Point(284, 58)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(38, 15)
        Me.Label65.TabIndex = 349
        Me.Label65.Text = "NEW"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.Red
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinkLabel5.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel5.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel5.Location = New System.Drawing.Point(13, 1096)
        Me.LinkLabel5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(48, 20)
        Me.LinkLabel5.TabIndex = 347
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "blank"
        Me.ToolTip1.SetToolTip(Me.LinkLabel5, "Tax Assistance")
        Me.LinkLabel5.Visible = False
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'LinkUpdateChrome
        '
        Me.LinkUpdateChrome.AutoSize = True
        Me.LinkUpdateChrome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkUpdateChrome.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkUpdateChrome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinkUpdateChrome.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkUpdateChrome.LinkColor = System.Drawing.Color.Black
        Me.LinkUpdateChrome.Location = New System.Drawing.Point(10, 54)
        Me.LinkUpdateChrome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkUpdateChrome.Name = "LinkUpdateChrome"
        Me.LinkUpdateChrome.Size = New System.Drawing.Size(194, 20)
        Me.LinkUpdateChrome.TabIndex = 345
        Me.LinkUpdateChrome.TabStop = True
        Me.LinkUpdateChrome.Text = "Update Chrome Browser"
        Me.ToolTip1.SetToolTip(Me.LinkUpdateChrome, "Click here to update Chrome Browser")
        Me.LinkUpdateChrome.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblwhatsnew
        '
        Me.lblwhatsnew.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lblwhatsnew.AutoSize = True
        Me.lblwhatsnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwhatsnew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwhatsnew.LinkColor = System.Drawing.Color.Blue
        Me.lblwhatsnew.Location = New System.Drawing.Point(14, 13)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub
End Class
