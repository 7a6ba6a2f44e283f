Partial Class frm10BBAY2023
    Inherits System.Windows.Forms.Form
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10BBAY2023))
      Me.Panel1 = New System.Windows.Forms.Panel()
      Me.btnFillData = New System.Windows.Forms.Button()
      Me.Label4 = New System.Windows.Forms.Label()
      Me.cboReturnType = New System.Windows.Forms.ComboBox()
      Me.lblAY = New System.Windows.Forms.Label()
      Me.btnViolet = New System.Windows.Forms.Button()
      Me.btnGreen = New System.Windows.Forms.Button()
      Me.btnPrint = New System.Windows.Forms.Button()
      Me.btnPreview = New System.Windows.Forms.Button()
      Me.Label1 = New System.Windows.Forms.Label()
      Me.lblName = New System.Windows.Forms.Label()
      Me.btnCheckWithValidator = New System.Windows.Forms.Button()
      Me.btnClose = New System.Windows.Forms.Button()
      Me.btnImportjson = New System.Windows.Forms.Button()
      Me.btnGenerateJson = New System.Windows.Forms.Button()
      Me.btnSave = New System.Windows.Forms.Button()
      Me.Panel2 = New System.Windows.Forms.Panel()
      Me.TabControl1 = New System.Windows.Forms.TabControl()
      Me.TabPage1 = New System.Windows.Forms.TabPage()
      Me.txtIPAdd = New System.Windows.Forms.TextBox()
      Me.cboname = New System.Windows.Forms.ComboBox()
      Me.Label302 = New System.Windows.Forms.Label()
      Me.cbomeusautofill = New System.Windows.Forms.ComboBox()
      Me.Label301 = New System.Windows.Forms.Label()
      Me.cboautofillmyour31 = New System.Windows.Forms.ComboBox()
      Me.Label300 = New System.Windows.Forms.Label()
      Me.cboautofillmyour3 = New System.Windows.Forms.ComboBox()
      Me.Label299 = New System.Windows.Forms.Label()
      Me.cboautofillmyour1 = New System.Windows.Forms.ComboBox()
      Me.Label298 = New System.Windows.Forms.Label()
      Me.cboautofillmyour = New System.Windows.Forms.ComboBox()
      Me.txtform10bnewtextbook1 = New System.Windows.Forms.TextBox()
      Me.Label3 = New System.Windows.Forms.Label()
      Me.Label20 = New System.Windows.Forms.Label()
      Me.cboform10bnewmeus = New System.Windows.Forms.ComboBox()
      Me.Label18 = New System.Windows.Forms.Label()
      Me.cboform10bnewautofillmyour2 = New System.Windows.Forms.ComboBox()
      Me.Label16 = New System.Windows.Forms.Label()
      Me.cboform10bnewautofillmyour1 = New System.Windows.Forms.ComboBox()
      Me.txtform10bnewincomeDate = New System.Windows.Forms.MaskedTextBox()
      Me.txtform10bnewbalsheeDate = New System.Windows.Forms.MaskedTextBox()
      Me.txtform10bnewverDate = New System.Windows.Forms.MaskedTextBox()
      Me.Label62 = New System.Windows.Forms.Label()
      Me.Label60 = New System.Windows.Forms.Label()
      Me.txtform10bnewDate = New System.Windows.Forms.MaskedTextBox()
      Me.Label68 = New System.Windows.Forms.Label()
      Me.cboform10bnewautofilldropdown = New System.Windows.Forms.ComboBox()
      Me.Label49 = New System.Windows.Forms.Label()
      Me.cboautofilldropdown = New System.Windows.Forms.ComboBox()
      Me.txtUdin3CB = New System.Windows.Forms.TextBox()
      Me.Label48 = New System.Windows.Forms.Label()
      Me.Label9 = New System.Windows.Forms.Label()
      Me.txtFirmName = New System.Windows.Forms.TextBox()
      Me.Label47 = New System.Windows.Forms.Label()
      Me.txtform10bnewFirmnum = New System.Windows.Forms.TextBox()
      Me.lblForm = New System.Windows.Forms.Label()
      Me.Cboform10bnewCaName = New System.Windows.Forms.ComboBox()
      Me.txtdate = New System.Windows.Forms.MaskedTextBox()
      Me.txtCAFirmAddress = New System.Windows.Forms.TextBox()
      Me.txtform10bnewPlace = New System.Windows.Forms.TextBox()
      Me.txtform10bnewMemberShipNum = New System.Windows.Forms.TextBox()
      Me.txtform10bnewverName = New System.Windows.Forms.TextBox()
      Me.Label175 = New System.Windows.Forms.Label()
      Me.Label65 = New System.Windows.Forms.Label()
      Me.Label63 = New System.Windows.Forms.Label()
      Me.Label59 = New System.Windows.Forms.Label()
      Me.Label67 = New System.Windows.Forms.Label()
      Me.Label23 = New System.Windows.Forms.Label()
      Me.lbl6 = New System.Windows.Forms.Label()
      Me.lbl5 = New System.Windows.Forms.Label()
      Me.lbl4 = New System.Windows.Forms.Label()
      Me.txtform10bnewtextbook = New System.Windows.Forms.TextBox()
      Me.lbl3 = New System.Windows.Forms.Label()
      Me.lbl2 = New System.Windows.Forms.Label()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.cboform10bnewIorWe = New System.Windows.Forms.ComboBox()
      Me.Label5 = New System.Windows.Forms.Label()
      Me.TabPage2 = New System.Windows.Forms.TabPage()
      Me.lblClearAddress = New System.Windows.Forms.Label()
      Me.Label51 = New System.Windows.Forms.Label()
      Me.txtstate = New System.Windows.Forms.TextBox()
      Me.cbodistrict = New System.Windows.Forms.ComboBox()
      Me.cboarea = New System.Windows.Forms.ComboBox()
      Me.cbopostoffice = New System.Windows.Forms.ComboBox()
      Me.cbootherAdd = New System.Windows.Forms.ComboBox()
      Me.Label66 = New System.Windows.Forms.Label()
      Me.cboAYBasic = New System.Windows.Forms.ComboBox()
      Me.cboBasicState = New System.Windows.Forms.ComboBox()
      Me.cboBasicCountry = New System.Windows.Forms.ComboBox()
      Me.Label294 = New System.Windows.Forms.Label()
      Me.txtdistrict = New System.Windows.Forms.TextBox()
      Me.Label295 = New System.Windows.Forms.Label()
      Me.txtlocality = New System.Windows.Forms.TextBox()
      Me.Label296 = New System.Windows.Forms.Label()
      Me.txtpostOffice = New System.Windows.Forms.TextBox()
      Me.Label293 = New System.Windows.Forms.Label()
      Me.txtpincode = New System.Windows.Forms.TextBox()
      Me.Label292 = New System.Windows.Forms.Label()
      Me.txtaddrLine2 = New System.Windows.Forms.TextBox()
      Me.Label291 = New System.Windows.Forms.Label()
      Me.txtaddrLine1 = New System.Windows.Forms.TextBox()
      Me.Label290 = New System.Windows.Forms.Label()
      Me.Label289 = New System.Windows.Forms.Label()
      Me.Label287 = New System.Windows.Forms.Label()
      Me.txtform10bnewAuditeeOthers = New System.Windows.Forms.TextBox()
      Me.cboform10bnewAuditeeDropdown = New System.Windows.Forms.ComboBox()
      Me.cboform10bnewLegalRadio = New System.Windows.Forms.ComboBox()
      Me.Label77 = New System.Windows.Forms.Label()
      Me.Label78 = New System.Windows.Forms.Label()
      Me.Label76 = New System.Windows.Forms.Label()
      Me.txttodate = New System.Windows.Forms.MaskedTextBox()
      Me.txtFromdate = New System.Windows.Forms.MaskedTextBox()
      Me.Label75 = New System.Windows.Forms.Label()
      Me.txtform10bnewauditeeAddress = New System.Windows.Forms.TextBox()
      Me.txtform10bnewauditeeName = New System.Windows.Forms.TextBox()
      Me.txtform10bnewPan = New System.Windows.Forms.TextBox()
      Me.Label74 = New System.Windows.Forms.Label()
      Me.Label73 = New System.Windows.Forms.Label()
      Me.Label72 = New System.Windows.Forms.Label()
      Me.Label71 = New System.Windows.Forms.Label()
      Me.Label70 = New System.Windows.Forms.Label()
      Me.Label26 = New System.Windows.Forms.Label()
      Me.Label22 = New System.Windows.Forms.Label()
      Me.TabPage8 = New System.Windows.Forms.TabPage()
      Me.chk10a = New System.Windows.Forms.CheckBox()
      Me.chk9 = New System.Windows.Forms.CheckBox()
      Me.btnFillManagement = New System.Windows.Forms.Button()
      Me.Label90 = New System.Windows.Forms.Label()
      Me.sprManagement2 = New FarPoint.Win.Spread.FpSpread()
      Me.mnuSpread = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.sprDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
      Me.sprAddRow = New System.Windows.Forms.ToolStripMenuItem()
      Me.sprManagement2_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.sprManagement1 = New FarPoint.Win.Spread.FpSpread()
      Me.sprManagement1_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.Label86 = New System.Windows.Forms.Label()
      Me.Label88 = New System.Windows.Forms.Label()
      Me.TabPage9 = New System.Windows.Forms.TabPage()
      Me.cbodatebookc = New System.Windows.Forms.ComboBox()
      Me.Label55 = New System.Windows.Forms.Label()
      Me.Label54 = New System.Windows.Forms.Label()
      Me.txtbookstate = New System.Windows.Forms.TextBox()
      Me.cbobookdistrict = New System.Windows.Forms.ComboBox()
      Me.cbobooklocality = New System.Windows.Forms.ComboBox()
      Me.cbobookPost = New System.Windows.Forms.ComboBox()
      Me.mskdatebookc = New System.Windows.Forms.MaskedTextBox()
      Me.mskdatabookb = New System.Windows.Forms.MaskedTextBox()
      Me.Label303 = New System.Windows.Forms.Label()
      Me.Label100 = New System.Windows.Forms.Label()
      Me.cbobookState = New System.Windows.Forms.ComboBox()
      Me.cbobookcountry = New System.Windows.Forms.ComboBox()
      Me.Label89 = New System.Windows.Forms.Label()
      Me.txtbookDistrict = New System.Windows.Forms.TextBox()
      Me.Label91 = New System.Windows.Forms.Label()
      Me.txtbookArea = New System.Windows.Forms.TextBox()
      Me.Label92 = New System.Windows.Forms.Label()
      Me.txtbookPost = New System.Windows.Forms.TextBox()
      Me.Label93 = New System.Windows.Forms.Label()
      Me.txtbookPin = New System.Windows.Forms.TextBox()
      Me.Label94 = New System.Windows.Forms.Label()
      Me.txtbookroad = New System.Windows.Forms.TextBox()
      Me.Label95 = New System.Windows.Forms.Label()
      Me.txtbookflat = New System.Windows.Forms.TextBox()
      Me.Label98 = New System.Windows.Forms.Label()
      Me.Label99 = New System.Windows.Forms.Label()
      Me.Label87 = New System.Windows.Forms.Label()
      Me.cbobook11ii = New System.Windows.Forms.ComboBox()
      Me.Label28 = New System.Windows.Forms.Label()
      Me.cbobook11i = New System.Windows.Forms.ComboBox()
      Me.Label27 = New System.Windows.Forms.Label()
      Me.mskdate10iv = New System.Windows.Forms.MaskedTextBox()
      Me.Label96 = New System.Windows.Forms.Label()
      Me.cbocom10iii = New System.Windows.Forms.ComboBox()
      Me.Label97 = New System.Windows.Forms.Label()
      Me.mskDate10ii = New System.Windows.Forms.MaskedTextBox()
      Me.Label7 = New System.Windows.Forms.Label()
      Me.cbocom10i = New System.Windows.Forms.ComboBox()
      Me.Label10 = New System.Windows.Forms.Label()
      Me.Label25 = New System.Windows.Forms.Label()
      Me.TabPage4 = New System.Windows.Forms.TabPage()
      Me.txtTotaVC22 = New System.Windows.Forms.TextBox()
      Me.Label19 = New System.Windows.Forms.Label()
      Me.txtVC21 = New System.Windows.Forms.TextBox()
      Me.Label17 = New System.Windows.Forms.Label()
      Me.txtTotalVC20 = New System.Windows.Forms.TextBox()
      Me.Label15 = New System.Windows.Forms.Label()
      Me.txtVC19 = New System.Windows.Forms.TextBox()
      Me.Label14 = New System.Windows.Forms.Label()
      Me.txtVC18 = New System.Windows.Forms.TextBox()
      Me.Label13 = New System.Windows.Forms.Label()
      Me.txtVC17 = New System.Windows.Forms.TextBox()
      Me.Label12 = New System.Windows.Forms.Label()
      Me.txtVC16 = New System.Windows.Forms.TextBox()
      Me.Label6 = New System.Windows.Forms.Label()
      Me.txtVC14 = New System.Windows.Forms.TextBox()
      Me.txtTotalVC15 = New System.Windows.Forms.TextBox()
      Me.Label39 = New System.Windows.Forms.Label()
      Me.Label11 = New System.Windows.Forms.Label()
      Me.txtVC13 = New System.Windows.Forms.TextBox()
      Me.Label83 = New System.Windows.Forms.Label()
      Me.Label36 = New System.Windows.Forms.Label()
      Me.cboVC12 = New System.Windows.Forms.ComboBox()
      Me.Label8 = New System.Windows.Forms.Label()
      Me.TabPage5 = New System.Windows.Forms.TabPage()
      Me.txtAD23viiiB = New System.Windows.Forms.TextBox()
      Me.txtAD23viiiA = New System.Windows.Forms.TextBox()
      Me.cbo23viiiB = New System.Windows.Forms.ComboBox()
      Me.Label33 = New System.Windows.Forms.Label()
      Me.cbo23viiiA = New System.Windows.Forms.ComboBox()
      Me.Label32 = New System.Windows.Forms.Label()
      Me.chk403A = New System.Windows.Forms.CheckBox()
      Me.chk40a3 = New System.Windows.Forms.CheckBox()
      Me.Label281 = New System.Windows.Forms.Label()
      Me.sprSch40A3A = New FarPoint.Win.Spread.FpSpread()
      Me.sprSch40A3A_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.Label280 = New System.Windows.Forms.Label()
      Me.sprSch40A3 = New FarPoint.Win.Spread.FpSpread()
      Me.sprSch40A3_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.chk40b = New System.Windows.Forms.CheckBox()
      Me.chk40a = New System.Windows.Forms.CheckBox()
      Me.sprSchTDSdisallowB = New FarPoint.Win.Spread.FpSpread()
      Me.sprSchTDSdisallowB_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.Label279 = New System.Windows.Forms.Label()
      Me.Label278 = New System.Windows.Forms.Label()
      Me.Label277 = New System.Windows.Forms.Label()
      Me.sprSchTDSdisallowA = New FarPoint.Win.Spread.FpSpread()
      Me.sprSchTDSdisallowA_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.txtAI23vi = New System.Windows.Forms.TextBox()
      Me.Label31 = New System.Windows.Forms.Label()
      Me.txtAI23v = New System.Windows.Forms.TextBox()
      Me.Label30 = New System.Windows.Forms.Label()
      Me.txtTotalAI23iv = New System.Windows.Forms.TextBox()
      Me.Label29 = New System.Windows.Forms.Label()
      Me.txtAI23iii = New System.Windows.Forms.TextBox()
      Me.Label24 = New System.Windows.Forms.Label()
      Me.txtAI23ii = New System.Windows.Forms.TextBox()
      Me.Label21 = New System.Windows.Forms.Label()
      Me.txtAI23i = New System.Windows.Forms.TextBox()
      Me.txtTotalAD23xvi = New System.Windows.Forms.TextBox()
      Me.txtAD23xix = New System.Windows.Forms.TextBox()
      Me.txtAD23xviii = New System.Windows.Forms.TextBox()
      Me.txtAD23xvii = New System.Windows.Forms.TextBox()
      Me.txtAD23xv = New System.Windows.Forms.TextBox()
      Me.txtAD23xiv = New System.Windows.Forms.TextBox()
      Me.txtAD23xiii = New System.Windows.Forms.TextBox()
      Me.txtAD23xii = New System.Windows.Forms.TextBox()
      Me.txtAD23xi = New System.Windows.Forms.TextBox()
      Me.txtAD23x = New System.Windows.Forms.TextBox()
      Me.txtAD23ix = New System.Windows.Forms.TextBox()
      Me.txtAD23viii = New System.Windows.Forms.TextBox()
      Me.txtAD23vii = New System.Windows.Forms.TextBox()
      Me.Label151 = New System.Windows.Forms.Label()
      Me.Label150 = New System.Windows.Forms.Label()
      Me.Label149 = New System.Windows.Forms.Label()
      Me.Label148 = New System.Windows.Forms.Label()
      Me.Label145 = New System.Windows.Forms.Label()
      Me.Label144 = New System.Windows.Forms.Label()
      Me.Label143 = New System.Windows.Forms.Label()
      Me.Label142 = New System.Windows.Forms.Label()
      Me.Label141 = New System.Windows.Forms.Label()
      Me.Label140 = New System.Windows.Forms.Label()
      Me.Label139 = New System.Windows.Forms.Label()
      Me.Label138 = New System.Windows.Forms.Label()
      Me.Label137 = New System.Windows.Forms.Label()
      Me.Label136 = New System.Windows.Forms.Label()
      Me.Label53 = New System.Windows.Forms.Label()
      Me.Label52 = New System.Windows.Forms.Label()
      Me.Label84 = New System.Windows.Forms.Label()
      Me.TabPage6 = New System.Windows.Forms.TabPage()
      Me.txt27FSpecify = New System.Windows.Forms.TextBox()
      Me.txt27F = New System.Windows.Forms.TextBox()
      Me.Label44 = New System.Windows.Forms.Label()
      Me.txt27B = New System.Windows.Forms.TextBox()
      Me.Label43 = New System.Windows.Forms.Label()
      Me.txt27C = New System.Windows.Forms.TextBox()
      Me.Label42 = New System.Windows.Forms.Label()
      Me.txt27D = New System.Windows.Forms.TextBox()
      Me.Label41 = New System.Windows.Forms.Label()
      Me.txt27E = New System.Windows.Forms.TextBox()
      Me.Label40 = New System.Windows.Forms.Label()
      Me.txt27A = New System.Windows.Forms.TextBox()
      Me.Label38 = New System.Windows.Forms.Label()
      Me.Label37 = New System.Windows.Forms.Label()
      Me.txt26 = New System.Windows.Forms.TextBox()
      Me.Label35 = New System.Windows.Forms.Label()
      Me.txt25 = New System.Windows.Forms.TextBox()
      Me.Label34 = New System.Windows.Forms.Label()
      Me.txttotal24 = New System.Windows.Forms.TextBox()
      Me.Label205 = New System.Windows.Forms.Label()
      Me.Label166 = New System.Windows.Forms.Label()
      Me.TabPage16 = New System.Windows.Forms.TabPage()
      Me.txt30e = New System.Windows.Forms.TextBox()
      Me.cbo30e = New System.Windows.Forms.ComboBox()
      Me.Label249 = New System.Windows.Forms.Label()
      Me.Label248 = New System.Windows.Forms.Label()
      Me.txt30f = New System.Windows.Forms.TextBox()
      Me.txt30d = New System.Windows.Forms.TextBox()
      Me.txt30c = New System.Windows.Forms.TextBox()
      Me.txt30b = New System.Windows.Forms.TextBox()
      Me.txt30a = New System.Windows.Forms.TextBox()
      Me.txt30 = New System.Windows.Forms.TextBox()
      Me.cbo30f = New System.Windows.Forms.ComboBox()
      Me.Label244 = New System.Windows.Forms.Label()
      Me.cbo30d = New System.Windows.Forms.ComboBox()
      Me.Label245 = New System.Windows.Forms.Label()
      Me.cbo30c = New System.Windows.Forms.ComboBox()
      Me.Label246 = New System.Windows.Forms.Label()
      Me.cbo30b = New System.Windows.Forms.ComboBox()
      Me.Label247 = New System.Windows.Forms.Label()
      Me.cbo30a = New System.Windows.Forms.ComboBox()
      Me.cbo30 = New System.Windows.Forms.ComboBox()
      Me.Label250 = New System.Windows.Forms.Label()
      Me.txt29h = New System.Windows.Forms.TextBox()
      Me.txt29g = New System.Windows.Forms.TextBox()
      Me.txt29f = New System.Windows.Forms.TextBox()
      Me.txt29e = New System.Windows.Forms.TextBox()
      Me.txt29d = New System.Windows.Forms.TextBox()
      Me.txt29c = New System.Windows.Forms.TextBox()
      Me.txt29b = New System.Windows.Forms.TextBox()
      Me.txt29a = New System.Windows.Forms.TextBox()
      Me.chk41 = New System.Windows.Forms.CheckBox()
      Me.Label243 = New System.Windows.Forms.Label()
      Me.cbo29g = New System.Windows.Forms.ComboBox()
      Me.Label242 = New System.Windows.Forms.Label()
      Me.cbo29h = New System.Windows.Forms.ComboBox()
      Me.Label241 = New System.Windows.Forms.Label()
      Me.cbo29f = New System.Windows.Forms.ComboBox()
      Me.Label240 = New System.Windows.Forms.Label()
      Me.cbo29e = New System.Windows.Forms.ComboBox()
      Me.Label239 = New System.Windows.Forms.Label()
      Me.cbo29d = New System.Windows.Forms.ComboBox()
      Me.Label238 = New System.Windows.Forms.Label()
      Me.cbo29c = New System.Windows.Forms.ComboBox()
      Me.Label237 = New System.Windows.Forms.Label()
      Me.cbo29b = New System.Windows.Forms.ComboBox()
      Me.Label236 = New System.Windows.Forms.Label()
      Me.cbo29a = New System.Windows.Forms.ComboBox()
      Me.Label235 = New System.Windows.Forms.Label()
      Me.SprSpecifyPers41 = New FarPoint.Win.Spread.FpSpread()
      Me.SprSpecifyPers41_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.Label234 = New System.Windows.Forms.Label()
      Me.Label229 = New System.Windows.Forms.Label()
      Me.TabPage17 = New System.Windows.Forms.TabPage()
      Me.cbo32C = New System.Windows.Forms.ComboBox()
      Me.Label50 = New System.Windows.Forms.Label()
      Me.cbo32 = New System.Windows.Forms.ComboBox()
      Me.Label46 = New System.Windows.Forms.Label()
      Me.chkintTDS = New System.Windows.Forms.CheckBox()
      Me.chkStateTDS = New System.Windows.Forms.CheckBox()
      Me.chktds = New System.Windows.Forms.CheckBox()
      Me.Label284 = New System.Windows.Forms.Label()
      Me.sprSchInterestTDSTCS = New FarPoint.Win.Spread.FpSpread()
      Me.sprSchInterestTDSTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.Label283 = New System.Windows.Forms.Label()
      Me.sprStateTDSTCS = New FarPoint.Win.Spread.FpSpread()
      Me.sprStateTDSTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.Label282 = New System.Windows.Forms.Label()
      Me.sprSchTDSTCS = New FarPoint.Win.Spread.FpSpread()
      Me.sprSchTDSTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.Label45 = New System.Windows.Forms.Label()
      Me.txt31 = New System.Windows.Forms.TextBox()
      Me.cbo31 = New System.Windows.Forms.ComboBox()
      Me.Label251 = New System.Windows.Forms.Label()
      Me.TabPage7 = New System.Windows.Forms.TabPage()
      Me.Label82 = New System.Windows.Forms.Label()
      Me.sprError = New FarPoint.Win.Spread.FpSpread()
      Me.sprError_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.sprBusinesscode_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.SprBook14_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.SprMang10a_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.SprReg13iv_Sheet1 = New FarPoint.Win.Spread.SheetView()
      Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
      Me.Panel1.SuspendLayout()
      Me.Panel2.SuspendLayout()
      Me.TabControl1.SuspendLayout()
      Me.TabPage1.SuspendLayout()
      Me.TabPage2.SuspendLayout()
      Me.TabPage8.SuspendLayout()
      CType(Me.sprManagement2, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.mnuSpread.SuspendLayout()
      CType(Me.sprManagement2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprManagement1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprManagement1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPage9.SuspendLayout()
      Me.TabPage4.SuspendLayout()
      Me.TabPage5.SuspendLayout()
      CType(Me.sprSch40A3A, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprSch40A3A_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprSch40A3, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprSch40A3_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprSchTDSdisallowB, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprSchTDSdisallowB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprSchTDSdisallowA, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprSchTDSdisallowA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPage6.SuspendLayout()
      Me.TabPage16.SuspendLayout()
      CType(Me.SprSpecifyPers41, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.SprSpecifyPers41_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPage17.SuspendLayout()
      CType(Me.sprSchInterestTDSTCS, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprSchInterestTDSTCS_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprStateTDSTCS, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprStateTDSTCS_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprSchTDSTCS, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprSchTDSTCS_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPage7.SuspendLayout()
      CType(Me.sprError, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprError_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.sprBusinesscode_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.SprBook14_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.SprMang10a_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.SprReg13iv_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'Panel1
      '
      Me.Panel1.Controls.Add(Me.btnFillData)
      Me.Panel1.Controls.Add(Me.Label4)
      Me.Panel1.Controls.Add(Me.cboReturnType)
      Me.Panel1.Controls.Add(Me.lblAY)
      Me.Panel1.Controls.Add(Me.btnViolet)
      Me.Panel1.Controls.Add(Me.btnGreen)
      Me.Panel1.Controls.Add(Me.btnPrint)
      Me.Panel1.Controls.Add(Me.btnPreview)
      Me.Panel1.Controls.Add(Me.Label1)
      Me.Panel1.Controls.Add(Me.lblName)
      Me.Panel1.Controls.Add(Me.btnCheckWithValidator)
      Me.Panel1.Controls.Add(Me.btnClose)
      Me.Panel1.Controls.Add(Me.btnImportjson)
      Me.Panel1.Controls.Add(Me.btnGenerateJson)
      Me.Panel1.Controls.Add(Me.btnSave)
      Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
      Me.Panel1.Location = New System.Drawing.Point(0, 0)
      Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.Panel1.Name = "Panel1"
      Me.Panel1.Size = New System.Drawing.Size(2049, 71)
      Me.Panel1.TabIndex = 0
      '
      'btnFillData
      '
      Me.btnFillData.BackColor = System.Drawing.Color.Gainsboro
      Me.btnFillData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnFillData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnFillData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnFillData.ForeColor = System.Drawing.Color.Navy
      Me.btnFillData.Location = New System.Drawing.Point(520, 36)
      Me.btnFillData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.btnFillData.Name = "btnFillData"
      Me.btnFillData.Size = New System.Drawing.Size(123, 30)
      Me.btnFillData.TabIndex = 294
      Me.btnFillData.Text = "&Fill Data"
      Me.ToolTip1.SetToolTip(Me.btnFillData, "Click here to Fill Data")
      Me.btnFillData.UseVisualStyleBackColor = False
      '
      'Label4
      '
      Me.Label4.AutoSize = True
      Me.Label4.BackColor = System.Drawing.Color.Transparent
      Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.Label4.Location = New System.Drawing.Point(1224, 40)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(95, 18)
      Me.Label4.TabIndex = 293
      Me.Label4.Text = "Return Type"
      '
      'cboReturnType
      '
      Me.cboReturnType.DropDownWidth = 100
      Me.cboReturnType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboReturnType.FormattingEnabled = True
      Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised"})
      Me.cboReturnType.Location = New System.Drawing.Point(1327, 35)
      Me.cboReturnType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.cboReturnType.MaxDropDownItems = 20
      Me.cboReturnType.Name = "cboReturnType"
      Me.cboReturnType.Size = New System.Drawing.Size(164, 28)
      Me.cboReturnType.TabIndex = 292
      '
      'lblAY
      '
      Me.lblAY.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblAY.Location = New System.Drawing.Point(149, 4)
      Me.lblAY.Name = "lblAY"
      Me.lblAY.Size = New System.Drawing.Size(109, 26)
      Me.lblAY.TabIndex = 289
      Me.lblAY.Text = "AY"
      Me.lblAY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'btnViolet
      '
      Me.btnViolet.BackgroundImage = CType(resources.GetObject("btnViolet.BackgroundImage"), System.Drawing.Image)
      Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnViolet.Location = New System.Drawing.Point(1149, 6)
      Me.btnViolet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.btnViolet.Name = "btnViolet"
      Me.btnViolet.Size = New System.Drawing.Size(34, 28)
      Me.btnViolet.TabIndex = 288
      Me.btnViolet.Text = "Button2"
      Me.btnViolet.UseVisualStyleBackColor = True
      Me.btnViolet.Visible = False
      '
      'btnGreen
      '
      Me.btnGreen.BackgroundImage = CType(resources.GetObject("btnGreen.BackgroundImage"), System.Drawing.Image)
      Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnGreen.Location = New System.Drawing.Point(1216, 8)
      Me.btnGreen.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.btnGreen.Name = "btnGreen"
      Me.btnGreen.Size = New System.Drawing.Size(16, 28)
      Me.btnGreen.TabIndex = 287
      Me.btnGreen.Text = "Button1"
      Me.btnGreen.UseVisualStyleBackColor = True
      Me.btnGreen.Visible = False
      '
      'btnPrint
      '
      Me.btnPrint.BackColor = System.Drawing.Color.Gainsboro
      Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnPrint.ForeColor = System.Drawing.Color.Navy
      Me.btnPrint.Location = New System.Drawing.Point(1078, 39)
      Me.btnPrint.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.btnPrint.Name = "btnPrint"
      Me.btnPrint.Size = New System.Drawing.Size(74, 30)
      Me.btnPrint.TabIndex = 202
      Me.btnPrint.Text = "&Print"
      Me.ToolTip1.SetToolTip(Me.btnPrint, "Click here to Print")
      Me.btnPrint.UseVisualStyleBackColor = False
      Me.btnPrint.Visible = False
      '
      'btnPreview
      '
      Me.btnPreview.BackColor = System.Drawing.Color.Gainsboro
      Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnPreview.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnPreview.ForeColor = System.Drawing.Color.Navy
      Me.btnPreview.Location = New System.Drawing.Point(943, 36)
      Me.btnPreview.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.btnPreview.Name = "btnPreview"
      Me.btnPreview.Size = New System.Drawing.Size(86, 30)
      Me.btnPreview.TabIndex = 201
      Me.btnPreview.Text = "&Preview"
      Me.ToolTip1.SetToolTip(Me.btnPreview, "Click here to Preview")
      Me.btnPreview.UseVisualStyleBackColor = False
      '
      'Label1
      '
      Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.Location = New System.Drawing.Point(16, 2)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(123, 26)
      Me.Label1.TabIndex = 199
      Me.Label1.Text = "Form No. 10BB"
      Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
      '
      'lblName
      '
      Me.lblName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblName.ForeColor = System.Drawing.Color.Blue
      Me.lblName.Location = New System.Drawing.Point(16, 31)
      Me.lblName.Name = "lblName"
      Me.lblName.Size = New System.Drawing.Size(426, 34)
      Me.lblName.TabIndex = 198
      Me.lblName.Text = "Example Tax Office"
      '
      'btnCheckWithValidator
      '
      Me.btnCheckWithValidator.BackColor = System.Drawing.Color.Gainsboro
      Me.btnCheckWithValidator.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnCheckWithValidator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnCheckWithValidator.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnCheckWithValidator.ForeColor = System.Drawing.Color.Navy
      Me.btnCheckWithValidator.Location = New System.Drawing.Point(800, 5)
      Me.btnCheckWithValidator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.btnCheckWithValidator.Name = "btnCheckWithValidator"
      Me.btnCheckWithValidator.Size = New System.Drawing.Size(229, 30)
      Me.btnCheckWithValidator.TabIndex = 107
      Me.btnCheckWithValidator.Text = "Check With &Validator"
      Me.ToolTip1.SetToolTip(Me.btnCheckWithValidator, "Click here to Check With Validator")
      Me.btnCheckWithValidator.UseVisualStyleBackColor = False
      '
      'btnClose
      '
      Me.btnClose.BackColor = System.Drawing.Color.Gainsboro
      Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnClose.ForeColor = System.Drawing.Color.Navy
      Me.btnClose.Location = New System.Drawing.Point(800, 36)
      Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.btnClose.Name = "btnClose"
      Me.btnClose.Size = New System.Drawing.Size(141, 30)
      Me.btnClose.TabIndex = 106
      Me.btnClose.Text = "&Close"
      Me.btnClose.UseVisualStyleBackColor = False
      '
      'btnImportjson
      '
      Me.btnImportjson.BackColor = System.Drawing.Color.Gainsboro
      Me.btnImportjson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnImportjson.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnImportjson.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnImportjson.ForeColor = System.Drawing.Color.Navy
      Me.btnImportjson.Location = New System.Drawing.Point(645, 36)
      Me.btnImportjson.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.btnImportjson.Name = "btnImportjson"
      Me.btnImportjson.Size = New System.Drawing.Size(154, 30)
      Me.btnImportjson.TabIndex = 105
      Me.btnImportjson.Text = "&Import From Json"
      Me.ToolTip1.SetToolTip(Me.btnImportjson, "Click here to import Json")
      Me.btnImportjson.UseVisualStyleBackColor = False
      '
      'btnGenerateJson
      '
      Me.btnGenerateJson.BackColor = System.Drawing.Color.Gainsboro
      Me.btnGenerateJson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnGenerateJson.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnGenerateJson.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnGenerateJson.ForeColor = System.Drawing.Color.Navy
      Me.btnGenerateJson.Location = New System.Drawing.Point(645, 5)
      Me.btnGenerateJson.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.btnGenerateJson.Name = "btnGenerateJson"
      Me.btnGenerateJson.Size = New System.Drawing.Size(154, 30)
      Me.btnGenerateJson.TabIndex = 103
      Me.btnGenerateJson.Text = "&Generate json"
      Me.ToolTip1.SetToolTip(Me.btnGenerateJson, "Click here to Generate Json")
      Me.btnGenerateJson.UseVisualStyleBackColor = False
      '
      'btnSave
      '
      Me.btnSave.BackColor = System.Drawing.Color.Gainsboro
      Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnSave.ForeColor = System.Drawing.Color.Navy
      Me.btnSave.Location = New System.Drawing.Point(520, 5)
      Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.btnSave.Name = "btnSave"
      Me.btnSave.Size = New System.Drawing.Size(123, 30)
      Me.btnSave.TabIndex = 104
      Me.btnSave.Text = "&Save"
      Me.btnSave.UseVisualStyleBackColor = False
      '
      'Panel2
      '
      Me.Panel2.Controls.Add(Me.TabControl1)
      Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
      Me.Panel2.Location = New System.Drawing.Point(0, 71)
      Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.Panel2.Name = "Panel2"
      Me.Panel2.Size = New System.Drawing.Size(2049, 963)
      Me.Panel2.TabIndex = 1
      '
      'TabControl1
      '
      Me.TabControl1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
      Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
      Me.TabControl1.Controls.Add(Me.TabPage1)
      Me.TabControl1.Controls.Add(Me.TabPage2)
      Me.TabControl1.Controls.Add(Me.TabPage8)
      Me.TabControl1.Controls.Add(Me.TabPage9)
      Me.TabControl1.Controls.Add(Me.TabPage4)
      Me.TabControl1.Controls.Add(Me.TabPage5)
      Me.TabControl1.Controls.Add(Me.TabPage6)
      Me.TabControl1.Controls.Add(Me.TabPage16)
      Me.TabControl1.Controls.Add(Me.TabPage17)
      Me.TabControl1.Controls.Add(Me.TabPage7)
      Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
      Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
      Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.TabControl1.ItemSize = New System.Drawing.Size(30, 200)
      Me.TabControl1.Location = New System.Drawing.Point(0, 0)
      Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.TabControl1.Multiline = True
      Me.TabControl1.Name = "TabControl1"
      Me.TabControl1.Padding = New System.Drawing.Point(25, 3)
      Me.TabControl1.SelectedIndex = 0
      Me.TabControl1.Size = New System.Drawing.Size(2049, 963)
      Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
      Me.TabControl1.TabIndex = 1
      '
      'TabPage1
      '
      Me.TabPage1.AutoScroll = True
      Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
      Me.TabPage1.CausesValidation = False
      Me.TabPage1.Controls.Add(Me.txtIPAdd)
      Me.TabPage1.Controls.Add(Me.cboname)
      Me.TabPage1.Controls.Add(Me.Label302)
      Me.TabPage1.Controls.Add(Me.cbomeusautofill)
      Me.TabPage1.Controls.Add(Me.Label301)
      Me.TabPage1.Controls.Add(Me.cboautofillmyour31)
      Me.TabPage1.Controls.Add(Me.Label300)
      Me.TabPage1.Controls.Add(Me.cboautofillmyour3)
      Me.TabPage1.Controls.Add(Me.Label299)
      Me.TabPage1.Controls.Add(Me.cboautofillmyour1)
      Me.TabPage1.Controls.Add(Me.Label298)
      Me.TabPage1.Controls.Add(Me.cboautofillmyour)
      Me.TabPage1.Controls.Add(Me.txtform10bnewtextbook1)
      Me.TabPage1.Controls.Add(Me.Label3)
      Me.TabPage1.Controls.Add(Me.Label20)
      Me.TabPage1.Controls.Add(Me.cboform10bnewmeus)
      Me.TabPage1.Controls.Add(Me.Label18)
      Me.TabPage1.Controls.Add(Me.cboform10bnewautofillmyour2)
      Me.TabPage1.Controls.Add(Me.Label16)
      Me.TabPage1.Controls.Add(Me.cboform10bnewautofillmyour1)
      Me.TabPage1.Controls.Add(Me.txtform10bnewincomeDate)
      Me.TabPage1.Controls.Add(Me.txtform10bnewbalsheeDate)
      Me.TabPage1.Controls.Add(Me.txtform10bnewverDate)
      Me.TabPage1.Controls.Add(Me.Label62)
      Me.TabPage1.Controls.Add(Me.Label60)
      Me.TabPage1.Controls.Add(Me.txtform10bnewDate)
      Me.TabPage1.Controls.Add(Me.Label68)
      Me.TabPage1.Controls.Add(Me.cboform10bnewautofilldropdown)
      Me.TabPage1.Controls.Add(Me.Label49)
      Me.TabPage1.Controls.Add(Me.cboautofilldropdown)
      Me.TabPage1.Controls.Add(Me.txtUdin3CB)
      Me.TabPage1.Controls.Add(Me.Label48)
      Me.TabPage1.Controls.Add(Me.Label9)
      Me.TabPage1.Controls.Add(Me.txtFirmName)
      Me.TabPage1.Controls.Add(Me.Label47)
      Me.TabPage1.Controls.Add(Me.txtform10bnewFirmnum)
      Me.TabPage1.Controls.Add(Me.lblForm)
      Me.TabPage1.Controls.Add(Me.Cboform10bnewCaName)
      Me.TabPage1.Controls.Add(Me.txtdate)
      Me.TabPage1.Controls.Add(Me.txtCAFirmAddress)
      Me.TabPage1.Controls.Add(Me.txtform10bnewPlace)
      Me.TabPage1.Controls.Add(Me.txtform10bnewMemberShipNum)
      Me.TabPage1.Controls.Add(Me.txtform10bnewverName)
      Me.TabPage1.Controls.Add(Me.Label175)
      Me.TabPage1.Controls.Add(Me.Label65)
      Me.TabPage1.Controls.Add(Me.Label63)
      Me.TabPage1.Controls.Add(Me.Label59)
      Me.TabPage1.Controls.Add(Me.Label67)
      Me.TabPage1.Controls.Add(Me.Label23)
      Me.TabPage1.Controls.Add(Me.lbl6)
      Me.TabPage1.Controls.Add(Me.lbl5)
      Me.TabPage1.Controls.Add(Me.lbl4)
      Me.TabPage1.Controls.Add(Me.txtform10bnewtextbook)
      Me.TabPage1.Controls.Add(Me.lbl3)
      Me.TabPage1.Controls.Add(Me.lbl2)
      Me.TabPage1.Controls.Add(Me.Label2)
      Me.TabPage1.Controls.Add(Me.cboform10bnewIorWe)
      Me.TabPage1.Controls.Add(Me.Label5)
      Me.TabPage1.ForeColor = System.Drawing.Color.Black
      Me.TabPage1.Location = New System.Drawing.Point(204, 4)
      Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.TabPage1.Name = "TabPage1"
      Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.TabPage1.Size = New System.Drawing.Size(1841, 955)
      Me.TabPage1.TabIndex = 0
      Me.TabPage1.Text = "Report from an Accountant"
      '
      'txtIPAdd
      '
      Me.txtIPAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.txtIPAdd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtIPAdd.Location = New System.Drawing.Point(194, 881)
      Me.txtIPAdd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.txtIPAdd.MaxLength = 100
      Me.txtIPAdd.Name = "txtIPAdd"
      Me.txtIPAdd.ReadOnly = True
      Me.txtIPAdd.Size = New System.Drawing.Size(282, 23)
      Me.txtIPAdd.TabIndex = 233
      '
      'cboname
      '
      Me.cboname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cboname.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboname.FormattingEnabled = True
      Me.cboname.Items.AddRange(New Object() {"Select", "F-fund", "T-trust", "I-institution", "U-university", "O-other educational institution", "H-hospital", "M-other medical institution"})
      Me.cboname.Location = New System.Drawing.Point(689, 566)
      Me.cboname.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.cboname.Name = "cboname"
      Me.cboname.Size = New System.Drawing.Size(110, 24)
      Me.cboname.TabIndex = 232
      '
      'Label302
      '
      Me.Label302.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label302.Location = New System.Drawing.Point(985, 521)
      Me.Label302.Name = "Label302"
      Me.Label302.Size = New System.Drawing.Size(337, 31)
      Me.Label302.TabIndex = 231
      Me.Label302.Text = "the said accounts give a true and fair view-"
      '
      'cbomeusautofill
      '
      Me.cbomeusautofill.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbomeusautofill.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cbomeusautofill.FormattingEnabled = True
      Me.cbomeusautofill.Items.AddRange(New Object() {"Select", "me", "us"})
      Me.cbomeusautofill.Location = New System.Drawing.Point(874, 521)
      Me.cbomeusautofill.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.cbomeusautofill.Name = "cbomeusautofill"
      Me.cbomeusautofill.Size = New System.Drawing.Size(53, 24)
      Me.cbomeusautofill.TabIndex = 230
      '
      'Label301
      '
      Me.Label301.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label301.Location = New System.Drawing.Point(481, 523)
      Me.Label301.Name = "Label301"
      Me.Label301.Size = New System.Drawing.Size(375, 29)
      Me.Label301.TabIndex = 229
      Me.Label301.Text = "information, and according to information given to "
      '
      'cboautofillmyour31
      '
      Me.cboautofillmyour31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cboautofillmyour31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboautofillmyour31.FormattingEnabled = True
      Me.cboautofillmyour31.Items.AddRange(New Object() {"Select", "my", "our"})
      Me.cboautofillmyour31.Location = New System.Drawing.Point(368, 523)
      Me.cboautofillmyour31.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.cboautofillmyour31.Name = "cboautofillmyour31"
      Me.cboautofillmyour31.Size = New System.Drawing.Size(76, 24)
      Me.cboautofillmyour31.TabIndex = 228
      '
      'Label300
      '
      Me.Label300.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label300.Location = New System.Drawing.Point(147, 521)
      Me.Label300.Name = "Label300"
      Me.Label300.Size = New System.Drawing.Size(191, 29)
      Me.Label300.TabIndex = 227
      Me.Label300.Text = "opinion and to the best of"
      '
      'cboautofillmyour3
      '
      Me.cboautofillmyour3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cboautofillmyour3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboautofillmyour3.FormattingEnabled = True
      Me.cboautofillmyour3.Items.AddRange(New Object() {"Select", "my", "our"})
      Me.cboautofillmyour3.Location = New System.Drawing.Point(56, 521)
      Me.cboautofillmyour3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.cboautofillmyour3.Name = "cboautofillmyour3"
      Me.cboautofillmyour3.Size = New System.Drawing.Size(76, 24)
      Me.cboautofillmyour3.TabIndex = 226
      '
      'Label299
      '
      Me.Label299.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label299.Location = New System.Drawing.Point(120, 287)
      Me.Label299.Name = "Label299"
      Me.Label299.Size = New System.Drawing.Size(1293, 38)
      Me.Label299.TabIndex = 225
      Me.Label299.Text = resources.GetString("Label299.Text")
      '
      'cboautofillmyour1
      '
      Me.cboautofillmyour1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cboautofillmyour1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboautofillmyour1.FormattingEnabled = True
      Me.cboautofillmyour1.Items.AddRange(New Object() {"Select", "my", "our"})
      Me.cboautofillmyour1.Location = New System.Drawing.Point(50, 288)
      Me.cboautofillmyour1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.cboautofillmyour1.Name = "cboautofillmyour1"
      Me.cboautofillmyour1.Size = New System.Drawing.Size(57, 24)
      Me.cboautofillmyour1.TabIndex = 200
      '
      'Label298
      '
      Me.Label298.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label298.Location = New System.Drawing.Point(666, 258)
      Me.Label298.Name = "Label298"
      Me.Label298.Size = New System.Drawing.Size(535, 17)
      Me.Label298.TabIndex = 224
      Me.Label298.Text = "knowledge and belief which are necessary for the purposes of the audit."
      '
      'cboautofillmyour
      '
      Me.cboautofillmyour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cboautofillmyour.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboautofillmyour.FormattingEnabled = True
      Me.cboautofillmyour.Items.AddRange(New Object() {"Select", "my", "our"})
      Me.cboautofillmyour.Location = New System.Drawing.Point(571, 256)
      Me.cboautofillmyour.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.cboautofillmyour.Name = "cboautofillmyour"
      Me.cboautofillmyour.Size = New System.Drawing.Size(67, 24)
      Me.cboautofillmyour.TabIndex = 223
      '
      'txtform10bnewtextbook1
      '
      Me.txtform10bnewtextbook1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.txtform10bnewtextbook1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtform10bnewtextbook1.Location = New System.Drawing.Point(33, 699)
      Me.txtform10bnewtextbook1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.txtform10bnewtextbook1.MaxLength = 2000
      Me.txtform10bnewtextbook1.Multiline = True
      Me.txtform10bnewtextbook1.Name = "txtform10bnewtextbook1"
      Me.txtform10bnewtextbook1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
      Me.txtform10bnewtextbook1.Size = New System.Drawing.Size(1428, 107)
      Me.txtform10bnewtextbook1.TabIndex = 222
      '
      'Label3
      '
      Me.Label3.AutoSize = True
      Me.Label3.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label3.Location = New System.Drawing.Point(26, 829)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(337, 16)
      Me.Label3.TabIndex = 221
      Me.Label3.Text = "The prescribed particulars are annexed hereto"
      '
      'Label20
      '
      Me.Label20.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label20.Location = New System.Drawing.Point(903, 347)
      Me.Label20.Name = "Label20"
      Me.Label20.Size = New System.Drawing.Size(600, 41)
      Me.Label20.TabIndex = 220
      Me.Label20.Text = "the particulars given in the Annexure are true and correct subject to following o" &
    "bservations or qualifications"
      '
      'cboform10bnewmeus
      '
      Me.cboform10bnewmeus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cboform10bnewmeus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboform10bnewmeus.FormattingEnabled = True
      Me.cboform10bnewmeus.Items.AddRange(New Object() {"Select", "me", "us"})
      Me.cboform10bnewmeus.Location = New System.Drawing.Point(816, 347)
      Me.cboform10bnewmeus.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.cboform10bnewmeus.Name = "cboform10bnewmeus"
      Me.cboform10bnewmeus.Size = New System.Drawing.Size(53, 24)
      Me.cboform10bnewmeus.TabIndex = 219
      '
      'Label18
      '
      Me.Label18.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label18.Location = New System.Drawing.Point(405, 349)
      Me.Label18.Name = "Label18"
      Me.Label18.Size = New System.Drawing.Size(371, 31)
      Me.Label18.TabIndex = 218
      Me.Label18.Text = "information and according to explanations given to"
      '
      'cboform10bnewautofillmyour2
      '
      Me.cboform10bnewautofillmyour2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cboform10bnewautofillmyour2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboform10bnewautofillmyour2.FormattingEnabled = True
      Me.cboform10bnewautofillmyour2.Items.AddRange(New Object() {"Select", "my", "our"})
      Me.cboform10bnewautofillmyour2.Location = New System.Drawing.Point(327, 349)
      Me.cboform10bnewautofillmyour2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.cboform10bnewautofillmyour2.Name = "cboform10bnewautofillmyour2"
      Me.cboform10bnewautofillmyour2.Size = New System.Drawing.Size(57, 24)
      Me.cboform10bnewautofillmyour2.TabIndex = 217
      '
      'Label16
      '
      Me.Label16.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label16.Location = New System.Drawing.Point(141, 351)
      Me.Label16.Name = "Label16"
      Me.Label16.Size = New System.Drawing.Size(173, 29)
      Me.Label16.TabIndex = 216
      Me.Label16.Text = "opinion and to the best of"
      '
      'cboform10bnewautofillmyour1
      '
      Me.cboform10bnewautofillmyour1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cboform10bnewautofillmyour1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboform10bnewautofillmyour1.FormattingEnabled = True
      Me.cboform10bnewautofillmyour1.Items.AddRange(New Object() {"Select", "my", "our"})
      Me.cboform10bnewautofillmyour1.Location = New System.Drawing.Point(56, 352)
      Me.cboform10bnewautofillmyour1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
      Me.cboform10bnewautofillmyour1.Name = "cboform10bnewautofillmyour1"
      Me.cboform10bnewautofillmyour1.Size = New System.Drawing.Size(76, 24)
      Me.cboform10bnewautofillmyour1.TabIndex = 215
      '
      'txtform10bnewincomeDate
      '
      Me.txtform10bnewincomeDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.txtform10bnewincomeDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtform10bnewincomeDate.Location = New System.Drawing.Point(1269, 618)
      Me.txtform10bnewincomeDate.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
      Me.txtform10bnewincomeDate.Mask = "00/00/0000"
      Me.txtform10bnewincomeDate.Name = "txtform10bnewincomeDate"
      Me.txtform10bnewincomeDate.Size = New System.Drawing.Size(114, 23)
      Me.txtform10bnewincomeDate.TabIndex = 213
      '
      'txtform10bnewbalsheeDate
      '
      Me.txtform10bnewbalsheeDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.txtform10bnewbalsheeDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtform10bnewbalsheeDate.Location = New System.Drawing.Point(943, 567)
      Me.txtform10bnewbalsheeDate.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
      Me.txtform10bnewbalsheeDate.Mask = "00/00/0000"
      Me.txtform10bnewbalsheeDate.Name = "txtform10bnewbalsheeDate"
      Me.txtform10bnewbalsheeDate.Size = New System.Drawing.Size(114, 23)
      Me.txtform10bnewbalsheeDate.TabIndex = 212
      '
      'txtform10bnewverDate
      '
      Me.txtform10bnewverDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.txtform10bnewverDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtform10bnewverDate.Location = New System.Drawing.Point(1072, 155)
      Me.txtform10bnewverDate.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
      Me.txtform10bnewverDate.Mask = "00/00/0000"
      Me.txtform10bnewverDate.Name = "txtform10bnewverDate"
      Me.txtform10bnewverDate.Size = New System.Drawing.Size(114, 23)
      Me.txtform10bnewverDate.TabIndex = 211
      '
      'Label62
      '
      Me.Label62.AutoSize = True
      Me.Label62.BackColor = System.Drawing.Color.Transparent
      Me.Label62.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label62.Location = New System.Drawing.Point(882, 565)
      Me.Label62.Name = "Label62"
      Me.Label62.Size = New System.Drawing.Size(46, 16)
      Me.Label62.TabIndex = 210
      Me.Label62.Text = "as on"
      '
      'Label60
      '
      Me.Label60.AutoSize = True
      Me.Label60.BackColor = System.Drawing.Color.Transparent
      Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label60.Location = New System.Drawing.Point(1002, 158)
      Me.Label60.Name = "Label60"
      Me.Label60.Size = New System.Drawing.Size(40, 17)
      Me.Label60.TabIndex = 208
      Me.Label60.Text = "as at"
      '
      'txtform10bnewDate
      '
      Me.txtform10bnewDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.InitializeComponentPart2()
      Me.InitializeComponentPart3()
      Me.InitializeComponentPart4()
      Me.InitializeComponentPart5()
      Me.InitializeComponentPart6()
      Me.InitializeComponentPart7()
    End Sub
End Class
