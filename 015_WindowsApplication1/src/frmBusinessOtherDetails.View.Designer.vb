Partial Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ' The form's view: the designer parts (InitializeComponentPart2 to Part7, without Part5) stand in
    ' 016's files; InitializeComponent, which makes the controls and calls them, and the layout of the
    ' controls that Part5 held (tabs 1, 7 and 8, the bottom tool strip) are written here in plain form.
    Private components As System.ComponentModel.IContainer
    ' Registration details that the form's code saves and loads (BussOtherInfo) and no designer holds.
    Friend WithEvents txtActRegRequired As System.Windows.Forms.TextBox
    Friend WithEvents mskdateofreg As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtRegNo As System.Windows.Forms.TextBox
    Friend WithEvents lblActRegRequired As System.Windows.Forms.Label
    Friend WithEvents lbldateofreg As System.Windows.Forms.Label
    Friend WithEvents lblRegNo As System.Windows.Forms.Label
    Friend WithEvents lblDDTDetails As System.Windows.Forms.Label
    Friend WithEvents lblDDTPayment As System.Windows.Forms.Label
    Friend WithEvents picFillfromAuditReport As System.Windows.Forms.PictureBox
    Friend WithEvents picPrefil As System.Windows.Forms.PictureBox
    Friend WithEvents sprBBSDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprDDTDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDDTPaymentDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDDTPaymentDetails_Sheet1 As FarPoint.Win.Spread.SheetView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnCopyHolding = New System.Windows.Forms.Button()
        Me.btnCopyHoldingDetails = New System.Windows.Forms.Button()
        Me.btnCopyKeyPerson = New System.Windows.Forms.Button()
        Me.btnCopyNature = New System.Windows.Forms.Button()
        Me.btnCopyQDetails = New System.Windows.Forms.Button()
        Me.btnCopyShare = New System.Windows.Forms.Button()
        Me.cbo90A1 = New System.Windows.Forms.ComboBox()
        Me.cboCompanyNature = New System.Windows.Forms.ComboBox()
        Me.cboCompanyUnlistedFlag = New System.Windows.Forms.ComboBox()
        Me.cboForm2AccordPara5DPIITFlag = New System.Windows.Forms.ComboBox()
        Me.cboIAS = New System.Windows.Forms.ComboBox()
        Me.cboInterMinisterialCertFlag = New System.Windows.Forms.ComboBox()
        Me.cboIsBankingCpy = New System.Windows.Forms.ComboBox()
        Me.cboIsCpyNotLessThan40Per = New System.Windows.Forms.ComboBox()
        Me.cboIsCpyOwnedByRBI = New System.Windows.Forms.ComboBox()
        Me.cboIsIfsc = New System.Windows.Forms.ComboBox()
        Me.cboisNonBankingFinInst = New System.Windows.Forms.ComboBox()
        Me.cboIsPublicSectorCpy = New System.Windows.Forms.ComboBox()
        Me.cboIsPublicSectorCpy3 = New System.Windows.Forms.ComboBox()
        Me.cboIsRandDRegisteredCpy = New System.Windows.Forms.ComboBox()
        Me.cboMSMEFlag = New System.Windows.Forms.ComboBox()
        Me.cboRegistratedLaw = New System.Windows.Forms.ComboBox()
        Me.cboSchAL1 = New System.Windows.Forms.ComboBox()
        Me.cboSchAL2 = New System.Windows.Forms.ComboBox()
        Me.cboSchSH1 = New System.Windows.Forms.ComboBox()
        Me.cboSec581AFlag = New System.Windows.Forms.ComboBox()
        Me.cboStartUpDPIITFlag = New System.Windows.Forms.ComboBox()
        Me.Chk3CA = New System.Windows.Forms.CheckBox()
        Me.chkDDTAuto = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label259 = New System.Windows.Forms.Label()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label364 = New System.Windows.Forms.Label()
        Me.Label367 = New System.Windows.Forms.Label()
        Me.Label370 = New System.Windows.Forms.Label()
        Me.Label371 = New System.Windows.Forms.Label()
        Me.Label383 = New System.Windows.Forms.Label()
        Me.Label384 = New System.Windows.Forms.Label()
        Me.Label443 = New System.Windows.Forms.Label()
        Me.Label444 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblAmalgamatedCpy = New System.Windows.Forms.Label()
        Me.lblAmalgamatingDetails = New System.Windows.Forms.Label()
        Me.lblDDTDetails = New System.Windows.Forms.Label()
        Me.lblDDTPayment = New System.Windows.Forms.Label()
        Me.lblDemergedCpy = New System.Windows.Forms.Label()
        Me.lblFinishedManufacturing = New System.Windows.Forms.Label()
        Me.lblHoldingCpy = New System.Windows.Forms.Label()
        Me.lblKeyPerson = New System.Windows.Forms.Label()
        Me.lblRawManufacturing = New System.Windows.Forms.Label()
        Me.lblResultingCpy = New System.Windows.Forms.Label()
        Me.lblSaveData = New System.Windows.Forms.Label()
        Me.lblSubsisiaryCpy = New System.Windows.Forms.Label()
        Me.lblTrading = New System.Windows.Forms.Label()
        Me.mskDateOfFilingForm2 = New System.Windows.Forms.MaskedTextBox()
        Me.picFillfromAuditReport = New System.Windows.Forms.PictureBox()
        Me.picPrefil = New System.Windows.Forms.PictureBox()
        Me.pnlAuditorDtails = New System.Windows.Forms.Panel()
        Me.pnlBusinessOI = New System.Windows.Forms.Panel()
        Me.pnlBusinessOrganisation = New System.Windows.Forms.Panel()
        Me.pnlDetails = New System.Windows.Forms.Panel()
        Me.pnlKeyPersons = New System.Windows.Forms.Panel()
        Me.pnlQuantitativeDetails = New System.Windows.Forms.Panel()
        Me.pnlShareholderInfo = New System.Windows.Forms.Panel()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.sprAmalgamatedCpy = New FarPoint.Win.Spread.FpSpread()
        Me.sprAmalgamatedCpy_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAmalgamatingDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprAmalgamatingDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAuditorDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditorDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAuditReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAuditSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBBSDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprBBSDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBBSPaymentDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprBBSPaymentDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBusinessOI = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusinessOI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDDTDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprDDTDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDDTPaymentDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprDDTPaymentDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDemergedCpy = New FarPoint.Win.Spread.FpSpread()
        Me.sprDemergedCpy_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprFinishedManufacturing = New FarPoint.Win.Spread.FpSpread()
        Me.sprFinishedManufacturing_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprFrnCompImmediatePrntCompDtls = New FarPoint.Win.Spread.FpSpread()
        Me.sprFrnCompImmediatePrntCompDtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprFrnCompUltimatePrntCompDtls = New FarPoint.Win.Spread.FpSpread()
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprHolding = New FarPoint.Win.Spread.FpSpread()
        Me.sprHolding_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprKeyPersons = New FarPoint.Win.Spread.FpSpread()
        Me.sprKeyPersons_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOwnership = New FarPoint.Win.Spread.FpSpread()
        Me.sprOwnership_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprRawManufacturing = New FarPoint.Win.Spread.FpSpread()
        Me.sprRawManufacturing_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprResultingCpy = New FarPoint.Win.Spread.FpSpread()
        Me.sprResultingCpy_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprShareholderInfo = New FarPoint.Win.Spread.FpSpread()
        Me.sprShareholderInfo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSubsidiary = New FarPoint.Win.Spread.FpSpread()
        Me.sprSubsidiary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTrading = New FarPoint.Win.Spread.FpSpread()
        Me.sprTrading_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TsbBack = New System.Windows.Forms.ToolStripButton()
        Me.TsbClose = New System.Windows.Forms.ToolStripButton()
        Me.TsbNext = New System.Windows.Forms.ToolStripButton()
        Me.TsbSave = New System.Windows.Forms.ToolStripButton()
        Me.TStButom = New System.Windows.Forms.ToolStrip()
        Me.txtCertificationNumber = New System.Windows.Forms.TextBox()
        Me.txtFinishedClosing = New System.Windows.Forms.TextBox()
        Me.txtFinishedOpening = New System.Windows.Forms.TextBox()
        Me.txtFinishedPurchase = New System.Windows.Forms.TextBox()
        Me.txtFinishedQuantity = New System.Windows.Forms.TextBox()
        Me.txtFinishedSales = New System.Windows.Forms.TextBox()
        Me.txtFinishedShortage = New System.Windows.Forms.TextBox()
        Me.txtMSMERegistrationNo = New System.Windows.Forms.TextBox()
        Me.txtRawClosing = New System.Windows.Forms.TextBox()
        Me.txtRawConsumption = New System.Windows.Forms.TextBox()
        Me.txtRawOpening = New System.Windows.Forms.TextBox()
        Me.txtRawPurchase = New System.Windows.Forms.TextBox()
        Me.txtRawSales = New System.Windows.Forms.TextBox()
        Me.txtRawShortage = New System.Windows.Forms.TextBox()
        Me.txtRawYield = New System.Windows.Forms.TextBox()
        Me.txtRecgnNumAllottedByDPIIT = New System.Windows.Forms.TextBox()
        Me.txtTradingClosing = New System.Windows.Forms.TextBox()
        Me.txtTradingOpening = New System.Windows.Forms.TextBox()
        Me.txtTradingPurchase = New System.Windows.Forms.TextBox()
        Me.txtTradingSales = New System.Windows.Forms.TextBox()
        Me.txtTradingShortage = New System.Windows.Forms.TextBox()
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        '
        'TStButom
        '
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbSave, Me.ToolStripSeparator1, Me.TsbBack, Me.ToolStripSeparator4, Me.TsbNext, Me.ToolStripSeparator5, Me.TsbClose})
        Me.TStButom.Name = "TStButom"
        Me.TsbSave.Name = "TsbSave"
        Me.TsbSave.Text = "Save"
        Me.TsbBack.Name = "TsbBack"
        Me.TsbBack.Text = "Back"
        Me.TsbNext.Name = "TsbNext"
        Me.TsbNext.Text = "Next"
        Me.TsbClose.Name = "TsbClose"
        Me.TsbClose.Text = "Close"
        Me.pnlTop.Controls.Add(Me.lblSaveData)
        Me.lblSaveData.AutoSize = True
        Me.lblSaveData.Location = New System.Drawing.Point(600, 8)
        Me.lblSaveData.Name = "lblSaveData"
        Me.lblSaveData.Text = "Saving data..."
        Me.lblSaveData.Visible = False
        '
        'TabControl1
        '
        Me.pnlDetails.Controls.Add(Me.TabControl1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4, Me.TabPage5, Me.TabPage6, Me.TabPage7, Me.TabPage8, Me.TabPage9})
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Other Information"
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Text = "Shareholder Info"
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = "Buy Back of Shares"
        Me.TabPage8.AutoScroll = True
        '
        'pnlBusinessOI
        '
        Me.TabPage1.Controls.Add(Me.pnlBusinessOI)
        Me.pnlBusinessOI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBusinessOI.Name = "pnlBusinessOI"
        Me.pnlBusinessOI.Controls.AddRange(New System.Windows.Forms.Control() {Me.sprBusinessOI, Me.Chk3CA, Me.Label8, Me.cboMSMEFlag, Me.txtMSMERegistrationNo})
        Me.Chk3CA.AutoSize = True
        Me.Chk3CA.Location = New System.Drawing.Point(8, 8)
        Me.Chk3CA.Name = "Chk3CA"
        Me.Chk3CA.Text = "Form 3CA"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(160, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Recognized as MSME / Registration No."
        Me.cboMSMEFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboMSMEFlag.Location = New System.Drawing.Point(420, 6)
        Me.cboMSMEFlag.Name = "cboMSMEFlag"
        Me.cboMSMEFlag.Size = New System.Drawing.Size(80, 24)
        Me.txtMSMERegistrationNo.Location = New System.Drawing.Point(510, 6)
        Me.txtMSMERegistrationNo.Name = "txtMSMERegistrationNo"
        Me.txtMSMERegistrationNo.Size = New System.Drawing.Size(200, 22)
        Me.sprBusinessOI.Location = New System.Drawing.Point(8, 40)
        Me.sprBusinessOI.Name = "sprBusinessOI"
        Me.sprBusinessOI.Size = New System.Drawing.Size(1300, 600)
        Me.sprBusinessOI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusinessOI_Sheet1})
        '
        'pnlShareholderInfo
        '
        Me.TabPage7.Controls.Add(Me.pnlShareholderInfo)
        Me.pnlShareholderInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlShareholderInfo.Name = "pnlShareholderInfo"
        Me.pnlShareholderInfo.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCopyShare, Me.sprShareholderInfo})
        Me.btnCopyShare.Location = New System.Drawing.Point(8, 8)
        Me.btnCopyShare.Name = "btnCopyShare"
        Me.btnCopyShare.Size = New System.Drawing.Size(180, 28)
        Me.btnCopyShare.Text = "Copy from previous year"
        Me.sprShareholderInfo.Location = New System.Drawing.Point(8, 44)
        Me.sprShareholderInfo.Name = "sprShareholderInfo"
        Me.sprShareholderInfo.Size = New System.Drawing.Size(1300, 560)
        Me.sprShareholderInfo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprShareholderInfo_Sheet1})
        '
        'TabPage8
        '
        Me.TabPage8.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkDDTAuto, Me.lblDDTDetails, Me.sprDDTDetails, Me.lblDDTPayment, Me.sprDDTPaymentDetails, Me.Label3, Me.sprBBSDetails, Me.Label2, Me.sprBBSPaymentDetails})
        Me.sprBBSPaymentDetails.Location = New System.Drawing.Point(4, 690)
        Me.sprBBSPaymentDetails.Name = "sprBBSPaymentDetails"
        Me.sprBBSPaymentDetails.Size = New System.Drawing.Size(1317, 200)
        Me.sprBBSPaymentDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBBSPaymentDetails_Sheet1})
        '
        'Key persons and ownership (tab 6)
        '
        Me.sprKeyPersons.Location = New System.Drawing.Point(8, 30)
        Me.sprKeyPersons.Size = New System.Drawing.Size(1300, 200)
        Me.sprOwnership.Location = New System.Drawing.Point(8, 260)
        Me.sprOwnership.Size = New System.Drawing.Size(1300, 150)
        Me.sprKeyPersons.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprKeyPersons_Sheet1})
        Me.sprOwnership.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOwnership_Sheet1})
        '
        'frmBusinessOtherDetails
        '
        '
        'Registration details (tab 9)
        '
        Me.txtActRegRequired = New System.Windows.Forms.TextBox()
        Me.mskdateofreg = New System.Windows.Forms.MaskedTextBox()
        Me.txtRegNo = New System.Windows.Forms.TextBox()
        Me.lblActRegRequired = New System.Windows.Forms.Label()
        Me.lbldateofreg = New System.Windows.Forms.Label()
        Me.lblRegNo = New System.Windows.Forms.Label()
        Me.lblActRegRequired.Location = New System.Drawing.Point(8, 460)
        Me.lblActRegRequired.Size = New System.Drawing.Size(260, 18)
        Me.lblActRegRequired.Text = "Act under which registration is required"
        Me.txtActRegRequired.Location = New System.Drawing.Point(270, 457)
        Me.txtActRegRequired.Name = "txtActRegRequired"
        Me.txtActRegRequired.Size = New System.Drawing.Size(250, 22)
        Me.lbldateofreg.Location = New System.Drawing.Point(8, 490)
        Me.lbldateofreg.Size = New System.Drawing.Size(260, 18)
        Me.lbldateofreg.Text = "Date of registration"
        Me.mskdateofreg.Location = New System.Drawing.Point(270, 487)
        Me.mskdateofreg.Mask = "00/00/0000"
        Me.mskdateofreg.Name = "mskdateofreg"
        Me.mskdateofreg.Size = New System.Drawing.Size(100, 22)
        Me.lblRegNo.Location = New System.Drawing.Point(8, 520)
        Me.lblRegNo.Size = New System.Drawing.Size(260, 18)
        Me.lblRegNo.Text = "Registration number"
        Me.txtRegNo.Location = New System.Drawing.Point(270, 517)
        Me.txtRegNo.Name = "txtRegNo"
        Me.txtRegNo.Size = New System.Drawing.Size(250, 22)
        Me.TabPage9.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblActRegRequired, Me.txtActRegRequired, Me.lbldateofreg, Me.mskdateofreg, Me.lblRegNo, Me.txtRegNo})
        Me.Controls.Add(Me.TStButom)
    End Sub
End Class
