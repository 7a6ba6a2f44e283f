' The plainest working view of this form: its designer code is not in the code base, only the declarations of its
' controls. Every declared control is created here under its Name: the tab pages in their tab control, each grid
' with its sheet, the job pictures in a top bar, and the other controls in a captioned list on the tab page that
' the code selects before focusing them (otherwise on one more page, "Other fields"). No art, no styling.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A Word interop COM object reference; InitializeComponent never sets it, so it holds Nothing
    ''' until assigned.
    ''' </summary>
    Private ITRDoc As Microsoft.Office.Interop.Word.Document
    Private blnSaveReturn As Boolean
    Private j As Integer
    ''' <summary>
    ''' Like the next two fields, it starts as Nothing, not an empty string, until assigned.
    ''' </summary>
    Private streReturnFileDefective As String
    Private streReturnFileIntimation As String
    Private streReturnFileRevised As String

    Private Sub InitializeComponent()
        Me.txtAuditorMembershipNo = New System.Windows.Forms.TextBox()
        Me.txtAuditorMembershipNo.Name = "txtAuditorMembershipNo"
        Me.Label293 = New System.Windows.Forms.Label()
        Me.Label293.Name = "Label293"
        Me.Label294 = New System.Windows.Forms.Label()
        Me.Label294.Name = "Label294"
        Me.txtAuditorNameProprietorshipFirm = New System.Windows.Forms.TextBox()
        Me.txtAuditorNameProprietorshipFirm.Name = "txtAuditorNameProprietorshipFirm"
        Me.cboSec44ABabYesNo = New System.Windows.Forms.ComboBox()
        Me.cboSec44ABabYesNo.Name = "cboSec44ABabYesNo"
        Me.Label295 = New System.Windows.Forms.Label()
        Me.Label295.Name = "Label295"
        Me.mskAuditorPAN = New System.Windows.Forms.TextBox()
        Me.mskAuditorPAN.Name = "mskAuditorPAN"
        Me.Label296 = New System.Windows.Forms.Label()
        Me.Label296.Name = "Label296"
        Me.Label297 = New System.Windows.Forms.Label()
        Me.Label297.Name = "Label297"
        Me.mskDateofAuditReport1 = New System.Windows.Forms.MaskedTextBox()
        Me.mskDateofAuditReport1.Name = "mskDateofAuditReport1"
        Me.mskFurnishingDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskFurnishingDate.Name = "mskFurnishingDate"
        Me.Label298 = New System.Windows.Forms.Label()
        Me.Label298.Name = "Label298"
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label72.Name = "Label72"
        Me.txtTotalRenumeration = New System.Windows.Forms.TextBox()
        Me.txtTotalRenumeration.Name = "txtTotalRenumeration"
        Me.sprManagingCompany = New FarPoint.Win.Spread.FpSpread()
        Me.sprManagingCompany.Name = "sprManagingCompany"
        Me.sprManagingCompany_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboIncFrmMemberOfAop = New System.Windows.Forms.ComboBox()
        Me.cboIncFrmMemberOfAop.Name = "cboIncFrmMemberOfAop"
        Me.mskShareAOP = New System.Windows.Forms.MaskedTextBox()
        Me.mskShareAOP.Name = "mskShareAOP"
        Me.cboForeignCompany = New System.Windows.Forms.ComboBox()
        Me.cboForeignCompany.Name = "cboForeignCompany"
        Me.cboMemberChange = New System.Windows.Forms.ComboBox()
        Me.cboMemberChange.Name = "cboMemberChange"
        Me.sprMemberInfo = New FarPoint.Win.Spread.FpSpread()
        Me.sprMemberInfo.Name = "sprMemberInfo"
        Me.sprMemberInfo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label299 = New System.Windows.Forms.Label()
        Me.Label299.Name = "Label299"
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label300.Name = "Label300"
        Me.Label301 = New System.Windows.Forms.Label()
        Me.Label301.Name = "Label301"
        Me.Label302 = New System.Windows.Forms.Label()
        Me.Label302.Name = "Label302"
        Me.Label303 = New System.Windows.Forms.Label()
        Me.Label303.Name = "Label303"
        Me.Label304 = New System.Windows.Forms.Label()
        Me.Label304.Name = "Label304"
        Me.sprBusinessActivity = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusinessActivity.Name = "sprBusinessActivity"
        Me.sprBusinessActivity_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label305 = New System.Windows.Forms.Label()
        Me.Label305.Name = "Label305"
        Me.Label306 = New System.Windows.Forms.Label()
        Me.Label306.Name = "Label306"
        Me.Label349 = New System.Windows.Forms.Label()
        Me.Label349.Name = "Label349"
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.PicDSC.Name = "PicDSC"
        Me.Label351 = New System.Windows.Forms.Label()
        Me.Label351.Name = "Label351"
        Me.Label353 = New System.Windows.Forms.Label()
        Me.Label353.Name = "Label353"
        Me.sprSchICDS = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchICDS.Name = "sprSchICDS"
        Me.sprSchICDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label71.Name = "Label71"
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.sprPTI.Name = "sprPTI"
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label177.Name = "Label177"
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label287.Name = "Label287"
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label286.Name = "Label286"
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label279.Name = "Label279"
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label289.Name = "Label289"
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label285.Name = "Label285"
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label282.Name = "Label282"
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label281.Name = "Label281"
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label280.Name = "Label280"
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label283.Name = "Label283"
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label284.Name = "Label284"
        Me.Label350 = New System.Windows.Forms.Label()
        Me.Label350.Name = "Label350"
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.Label354 = New System.Windows.Forms.Label()
        Me.Label354.Name = "Label354"
        Me.txtAuditFirmRegNo = New System.Windows.Forms.TextBox()
        Me.txtAuditFirmRegNo.Name = "txtAuditFirmRegNo"
        Me.sprSec160 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSec160.Name = "sprSec160"
        Me.sprSec160_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label355 = New System.Windows.Forms.Label()
        Me.Label355.Name = "Label355"
        Me.Label356 = New System.Windows.Forms.Label()
        Me.Label356.Name = "Label356"
        Me.txtBP115BBF = New System.Windows.Forms.TextBox()
        Me.txtBP115BBF.Name = "txtBP115BBF"
        Me.Label357 = New System.Windows.Forms.Label()
        Me.Label357.Name = "Label357"
        Me.Label358 = New System.Windows.Forms.Label()
        Me.Label358.Name = "Label358"
        Me.txtTotSurcharge = New System.Windows.Forms.TextBox()
        Me.txtTotSurcharge.Name = "txtTotSurcharge"
        Me.txtSur25 = New System.Windows.Forms.TextBox()
        Me.txtSur25.Name = "txtSur25"
        Me.Label360 = New System.Windows.Forms.Label()
        Me.Label360.Name = "Label360"
        Me.sprAuditReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditReport.Name = "sprAuditReport"
        Me.sprAuditReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label362 = New System.Windows.Forms.Label()
        Me.Label362.Name = "Label362"
        Me.cboBankFlag = New System.Windows.Forms.ComboBox()
        Me.cboBankFlag.Name = "cboBankFlag"
        Me.sprBankForeign = New FarPoint.Win.Spread.FpSpread()
        Me.sprBankForeign.Name = "sprBankForeign"
        Me.sprBankForeign_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.msk92E = New System.Windows.Forms.MaskedTextBox()
        Me.msk92E.Name = "msk92E"
        Me.chk92E = New System.Windows.Forms.CheckBox()
        Me.chk92E.Name = "chk92E"
        Me.Label364 = New System.Windows.Forms.Label()
        Me.Label364.Name = "Label364"
        Me.cboSubStatus = New System.Windows.Forms.ComboBox()
        Me.cboSubStatus.Name = "cboSubStatus"
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.txtZipCode.Name = "txtZipCode"
        Me.Label361 = New System.Windows.Forms.Label()
        Me.Label361.Name = "Label361"
        Me.sprOtherExemptDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherExemptDetails.Name = "sprOtherExemptDetails"
        Me.sprOtherExemptDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.picFin = New System.Windows.Forms.PictureBox()
        Me.picFin.Name = "picFin"
        Me.txtCountryCodeMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtCountryCodeMobileNo1.Name = "txtCountryCodeMobileNo1"
        Me.txtCountryCodeMobileNo2 = New System.Windows.Forms.TextBox()
        Me.txtCountryCodeMobileNo2.Name = "txtCountryCodeMobileNo2"
        Me.btnBussMaster = New System.Windows.Forms.Button()
        Me.btnBussMaster.Name = "btnBussMaster"
        Me.Label366 = New System.Windows.Forms.Label()
        Me.Label366.Name = "Label366"
        Me.Label367 = New System.Windows.Forms.Label()
        Me.Label367.Name = "Label367"
        Me.txtLTCGDTAARate = New System.Windows.Forms.TextBox()
        Me.txtLTCGDTAARate.Name = "txtLTCGDTAARate"
        Me.txtSTCGDTAARate = New System.Windows.Forms.TextBox()
        Me.txtSTCGDTAARate.Name = "txtSTCGDTAARate"
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage6.Name = "TabPage6"
        Me.sprSTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG.Name = "sprSTCG"
        Me.sprSTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalCGSTCG = New System.Windows.Forms.TextBox()
        Me.txtTotalCGSTCG.Name = "txtTotalCGSTCG"
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label207.Name = "Label207"
        Me.pnlSTCG4 = New System.Windows.Forms.Panel()
        Me.pnlSTCG4.Name = "pnlSTCG4"
        Me.txtTotalSTCGDTAA = New System.Windows.Forms.TextBox()
        Me.txtTotalSTCGDTAA.Name = "txtTotalSTCGDTAA"
        Me.Label368 = New System.Windows.Forms.Label()
        Me.Label368.Name = "Label368"
        Me.txtSTCGSpecialRateIndiaDTAA = New System.Windows.Forms.TextBox()
        Me.txtSTCGSpecialRateIndiaDTAA.Name = "txtSTCGSpecialRateIndiaDTAA"
        Me.txtSTCGNotChargeableToTaxDTAA = New System.Windows.Forms.TextBox()
        Me.txtSTCGNotChargeableToTaxDTAA.Name = "txtSTCGNotChargeableToTaxDTAA"
        Me.Label369 = New System.Windows.Forms.Label()
        Me.Label369.Name = "Label369"
        Me.Label370 = New System.Windows.Forms.Label()
        Me.Label370.Name = "Label370"
        Me.sprSTCG4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG4.Name = "sprSTCG4"
        Me.sprSTCG4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSTCG4 = New System.Windows.Forms.Button()
        Me.btnSTCG4.Name = "btnSTCG4"
        Me.txtLTCGSpecialRateIndiaDTAA = New System.Windows.Forms.TextBox()
        Me.txtLTCGSpecialRateIndiaDTAA.Name = "txtLTCGSpecialRateIndiaDTAA"
        Me.Label371 = New System.Windows.Forms.Label()
        Me.Label371.Name = "Label371"
        Me.txtLTCGNotChargeableTaxDTAA = New System.Windows.Forms.TextBox()
        Me.txtLTCGNotChargeableTaxDTAA.Name = "txtLTCGNotChargeableTaxDTAA"
        Me.Label372 = New System.Windows.Forms.Label()
        Me.Label372.Name = "Label372"
        Me.txtTotalLTCGDTAA = New System.Windows.Forms.TextBox()
        Me.txtTotalLTCGDTAA.Name = "txtTotalLTCGDTAA"
        Me.Label373 = New System.Windows.Forms.Label()
        Me.Label373.Name = "Label373"
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel2.Name = "Panel2"
        Me.pnlLTCG52 = New System.Windows.Forms.Panel()
        Me.pnlLTCG52.Name = "pnlLTCG52"
        Me.btnLTCG52 = New System.Windows.Forms.Button()
        Me.btnLTCG52.Name = "btnLTCG52"
        Me.sprDeduct52 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct52.Name = "sprDeduct52"
        Me.sprDeduct52_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG51 = New System.Windows.Forms.Panel()
        Me.pnlLTCG51.Name = "pnlLTCG51"
        Me.btnLTCG51 = New System.Windows.Forms.Button()
        Me.btnLTCG51.Name = "btnLTCG51"
        Me.pnlLTCG32 = New System.Windows.Forms.Panel()
        Me.pnlLTCG32.Name = "pnlLTCG32"
        Me.btnLTCG32 = New System.Windows.Forms.Button()
        Me.btnLTCG32.Name = "btnLTCG32"
        Me.sprDeduct32 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct32.Name = "sprDeduct32"
        Me.sprDeduct32_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG31 = New System.Windows.Forms.Panel()
        Me.pnlLTCG31.Name = "pnlLTCG31"
        Me.btnLTCG31 = New System.Windows.Forms.Button()
        Me.btnLTCG31.Name = "btnLTCG31"
        Me.sprDeduct31 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct31.Name = "sprDeduct31"
        Me.sprDeduct31_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label374 = New System.Windows.Forms.Label()
        Me.Label374.Name = "Label374"
        Me.Label375 = New System.Windows.Forms.Label()
        Me.Label375.Name = "Label375"
        Me.pnlLTCG9 = New System.Windows.Forms.Panel()
        Me.pnlLTCG9.Name = "pnlLTCG9"
        Me.Label376 = New System.Windows.Forms.Label()
        Me.Label376.Name = "Label376"
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox30.Name = "TextBox30"
        Me.Label377 = New System.Windows.Forms.Label()
        Me.Label377.Name = "Label377"
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox31.Name = "TextBox31"
        Me.Label378 = New System.Windows.Forms.Label()
        Me.Label378.Name = "Label378"
        Me.btnLTCG9 = New System.Windows.Forms.Button()
        Me.btnLTCG9.Name = "btnLTCG9"
        Me.Label352 = New System.Windows.Forms.Label()
        Me.Label352.Name = "Label352"
        Me.txtSchICDSTotalNegative = New System.Windows.Forms.TextBox()
        Me.txtSchICDSTotalNegative.Name = "txtSchICDSTotalNegative"
        Me.Label384 = New System.Windows.Forms.Label()
        Me.Label384.Name = "Label384"
        Me.txtSchICDSTotal = New System.Windows.Forms.TextBox()
        Me.txtSchICDSTotal.Name = "txtSchICDSTotal"
        Me.spr80P = New FarPoint.Win.Spread.FpSpread()
        Me.spr80P.Name = "spr80P"
        Me.spr80P_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label266.Name = "Label266"
        Me.txt80PTotal = New System.Windows.Forms.TextBox()
        Me.txt80PTotal.Name = "txt80PTotal"
        Me.Label268 = New System.Windows.Forms.Label()
        Me.Label268.Name = "Label268"
        Me.Label385 = New System.Windows.Forms.Label()
        Me.Label385.Name = "Label385"
        Me.txtInt234F = New System.Windows.Forms.TextBox()
        Me.txtInt234F.Name = "txtInt234F"
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label143.Name = "Label143"
        Me.txtTotalDeduction54GA = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54GA.Name = "txtTotalDeduction54GA"
        Me.sprCGDeduction54GA = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54GA.Name = "sprCGDeduction54GA"
        Me.sprCGDeduction54GA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label388 = New System.Windows.Forms.Label()
        Me.Label388.Name = "Label388"
        Me.txtTotalDeduction54G = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54G.Name = "txtTotalDeduction54G"
        Me.sprCGDeduction54G = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54G.Name = "sprCGDeduction54G"
        Me.sprCGDeduction54G_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label390 = New System.Windows.Forms.Label()
        Me.Label390.Name = "Label390"
        Me.txtTotalDeduction54EE = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54EE.Name = "txtTotalDeduction54EE"
        Me.sprCGDeduction54EE = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54EE.Name = "sprCGDeduction54EE"
        Me.sprCGDeduction54EE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label394 = New System.Windows.Forms.Label()
        Me.Label394.Name = "Label394"
        Me.txtTotalDeduction54D = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54D.Name = "txtTotalDeduction54D"
        Me.Label397 = New System.Windows.Forms.Label()
        Me.Label397.Name = "Label397"
        Me.sprCGDeduction54D = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54D.Name = "sprCGDeduction54D"
        Me.sprCGDeduction54D_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label398 = New System.Windows.Forms.Label()
        Me.Label398.Name = "Label398"
        Me.txtTotalDeduction54B = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54B.Name = "txtTotalDeduction54B"
        Me.Label399 = New System.Windows.Forms.Label()
        Me.Label399.Name = "Label399"
        Me.sprCGDeduction54B = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54B.Name = "sprCGDeduction54B"
        Me.sprCGDeduction54B_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label400 = New System.Windows.Forms.Label()
        Me.Label400.Name = "Label400"
        Me.txtTotalDeductClaim = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductClaim.Name = "txtTotalDeductClaim"
        Me.sprDeduct9 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct9.Name = "sprDeduct9"
        Me.sprDeduct9_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSavePL = New System.Windows.Forms.Button()
        Me.btnSavePL.Name = "btnSavePL"
        Me.chkAutoCalculatrDEM = New System.Windows.Forms.CheckBox()
        Me.chkAutoCalculatrDEM.Name = "chkAutoCalculatrDEM"
        Me.btnSaveToComputation = New System.Windows.Forms.Button()
        Me.btnSaveToComputation.Name = "btnSaveToComputation"
        Me.TabPage28 = New System.Windows.Forms.TabPage()
        Me.TabPage28.Name = "TabPage28"
        Me.sprTrading = New FarPoint.Win.Spread.FpSpread()
        Me.sprTrading.Name = "sprTrading"
        Me.sprTrading_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprManuAc = New FarPoint.Win.Spread.FpSpread()
        Me.sprManuAc.Name = "sprManuAc"
        Me.sprManuAc_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprUnlisted = New FarPoint.Win.Spread.FpSpread()
        Me.sprUnlisted.Name = "sprUnlisted"
        Me.sprUnlisted_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label401 = New System.Windows.Forms.Label()
        Me.Label401.Name = "Label401"
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label139.Name = "Label139"
        Me.txtHPArrears = New System.Windows.Forms.TextBox()
        Me.txtHPArrears.Name = "txtHPArrears"
        Me.sprSTCGLand = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCGLand.Name = "sprSTCGLand"
        Me.sprSTCGLand_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprLTCGLand = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCGLand.Name = "sprLTCGLand"
        Me.sprLTCGLand_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtOSOthers = New System.Windows.Forms.TextBox()
        Me.txtOSOthers.Name = "txtOSOthers"
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label150.Name = "Label150"
        Me.txtOtherGrossIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherGrossIncome.Name = "txtOtherGrossIncome"
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label175.Name = "Label175"
        Me.sprOSOther = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSOther.Name = "sprOSOther"
        Me.sprOSOther_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtanyotherpropinadeqcons562x = New System.Windows.Forms.TextBox()
        Me.txtanyotherpropinadeqcons562x.Name = "txtanyotherpropinadeqcons562x"
        Me.txtanyotherpropwithoutcons562x = New System.Windows.Forms.TextBox()
        Me.txtanyotherpropwithoutcons562x.Name = "txtanyotherpropwithoutcons562x"
        Me.txtimmovpropinadeqcons562x = New System.Windows.Forms.TextBox()
        Me.txtimmovpropinadeqcons562x.Name = "txtimmovpropinadeqcons562x"
        Me.txtimmovpropwithoutcons562x = New System.Windows.Forms.TextBox()
        Me.txtimmovpropwithoutcons562x.Name = "txtimmovpropwithoutcons562x"
        Me.txtOSaggrtvaluewithoutcons562x = New System.Windows.Forms.TextBox()
        Me.txtOSaggrtvaluewithoutcons562x.Name = "txtOSaggrtvaluewithoutcons562x"
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label67.Name = "Label67"
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label101.Name = "Label101"
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label138.Name = "Label138"
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label144.Name = "Label144"
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label145.Name = "Label145"
        Me.txtTot562x = New System.Windows.Forms.TextBox()
        Me.txtTot562x.Name = "txtTot562x"
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label146.Name = "Label146"
        Me.txtOSPassInc = New System.Windows.Forms.TextBox()
        Me.txtOSPassInc.Name = "txtOSPassInc"
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label147.Name = "Label147"
        Me.txtOSotherinterest = New System.Windows.Forms.TextBox()
        Me.txtOSotherinterest.Name = "txtOSotherinterest"
        Me.txtOSTaxRefund = New System.Windows.Forms.TextBox()
        Me.txtOSTaxRefund.Name = "txtOSTaxRefund"
        Me.txtOSTermDeposit = New System.Windows.Forms.TextBox()
        Me.txtOSTermDeposit.Name = "txtOSTermDeposit"
        Me.txtOSbnksaving = New System.Windows.Forms.TextBox()
        Me.txtOSbnksaving.Name = "txtOSbnksaving"
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label148.Name = "Label148"
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label149.Name = "Label149"
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label151.Name = "Label151"
        Me.txtDividendsIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendsIncome.Name = "txtDividendsIncome"
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label152.Name = "Label152"
        Me.txtInterestIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestIncome.Name = "txtInterestIncome"
        Me.txtRentalIncome = New System.Windows.Forms.TextBox()
        Me.txtRentalIncome.Name = "txtRentalIncome"
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label153.Name = "Label153"
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label154.Name = "Label154"
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label156.Name = "Label156"
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label157.Name = "Label157"
        Me.txtOS_SI_PassIncome = New System.Windows.Forms.TextBox()
        Me.txtOS_SI_PassIncome.Name = "txtOS_SI_PassIncome"
        Me.txtOS69D = New System.Windows.Forms.TextBox()
        Me.txtOS69D.Name = "txtOS69D"
        Me.txtOSTotSI = New System.Windows.Forms.TextBox()
        Me.txtOSTotSI.Name = "txtOSTotSI"
        Me.txtOS68 = New System.Windows.Forms.TextBox()
        Me.txtOS68.Name = "txtOS68"
        Me.txtOS69 = New System.Windows.Forms.TextBox()
        Me.txtOS69.Name = "txtOS69"
        Me.txtOS69A = New System.Windows.Forms.TextBox()
        Me.txtOS69A.Name = "txtOS69A"
        Me.txtOS69B = New System.Windows.Forms.TextBox()
        Me.txtOS69B.Name = "txtOS69B"
        Me.txtOS69C = New System.Windows.Forms.TextBox()
        Me.txtOS69C.Name = "txtOS69C"
        Me.txtOSTot115BBE = New System.Windows.Forms.TextBox()
        Me.txtOSTot115BBE.Name = "txtOSTot115BBE"
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label158.Name = "Label158"
        Me.sprOSSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSSI.Name = "sprOSSI"
        Me.sprOSSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label159.Name = "Label159"
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label160.Name = "Label160"
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label161.Name = "Label161"
        Me.txtOSPFTax = New System.Windows.Forms.TextBox()
        Me.txtOSPFTax.Name = "txtOSPFTax"
        Me.txtOSPFIncome = New System.Windows.Forms.TextBox()
        Me.txtOSPFIncome.Name = "txtOSPFIncome"
        Me.txtOSPFAY = New System.Windows.Forms.TextBox()
        Me.txtOSPFAY.Name = "txtOSPFAY"
        Me.Label216 = New System.Windows.Forms.Label()
        Me.Label216.Name = "Label216"
        Me.Label232 = New System.Windows.Forms.Label()
        Me.Label232.Name = "Label232"
        Me.Label233 = New System.Windows.Forms.Label()
        Me.Label233.Name = "Label233"
        Me.Label234 = New System.Windows.Forms.Label()
        Me.Label234.Name = "Label234"
        Me.Label235 = New System.Windows.Forms.Label()
        Me.Label235.Name = "Label235"
        Me.Label236 = New System.Windows.Forms.Label()
        Me.Label236.Name = "Label236"
        Me.Label256 = New System.Windows.Forms.Label()
        Me.Label256.Name = "Label256"
        Me.Label359 = New System.Windows.Forms.Label()
        Me.Label359.Name = "Label359"
        Me.Label379 = New System.Windows.Forms.Label()
        Me.Label379.Name = "Label379"
        Me.txtIncChrgAtSpecialRate = New System.Windows.Forms.TextBox()
        Me.txtIncChrgAtSpecialRate.Name = "txtIncChrgAtSpecialRate"
        Me.txtWinningFromLotteries = New System.Windows.Forms.TextBox()
        Me.txtWinningFromLotteries.Name = "txtWinningFromLotteries"
        Me.Label380 = New System.Windows.Forms.Label()
        Me.Label380.Name = "Label380"
        Me.Label381 = New System.Windows.Forms.Label()
        Me.Label381.Name = "Label381"
        Me.sprOS2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOS2.Name = "sprOS2"
        Me.sprOS2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDTAA = New System.Windows.Forms.TextBox()
        Me.txtDTAA.Name = "txtDTAA"
        Me.Label382 = New System.Windows.Forms.Label()
        Me.Label382.Name = "Label382"
        Me.sprOSAccruDtls = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSAccruDtls.Name = "sprOSAccruDtls"
        Me.sprOSAccruDtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label383 = New System.Windows.Forms.Label()
        Me.Label383.Name = "Label383"
        Me.txtOSDed59RaceHor = New System.Windows.Forms.TextBox()
        Me.txtOSDed59RaceHor.Name = "txtOSDed59RaceHor"
        Me.txtOSDed58RaceHor = New System.Windows.Forms.TextBox()
        Me.txtOSDed58RaceHor.Name = "txtOSDed58RaceHor"
        Me.Label386 = New System.Windows.Forms.Label()
        Me.Label386.Name = "Label386"
        Me.Label391 = New System.Windows.Forms.Label()
        Me.Label391.Name = "Label391"
        Me.txtOSDed59 = New System.Windows.Forms.TextBox()
        Me.txtOSDed59.Name = "txtOSDed59"
        Me.txtOSDed58 = New System.Windows.Forms.TextBox()
        Me.txtOSDed58.Name = "txtOSDed58"
        Me.Label392 = New System.Windows.Forms.Label()
        Me.Label392.Name = "Label392"
        Me.Label395 = New System.Windows.Forms.Label()
        Me.Label395.Name = "Label395"
        Me.txtOtherSourceIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherSourceIncome.Name = "txtOtherSourceIncome"
        Me.txtBalanceRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceRaceHorseIncome.Name = "txtBalanceRaceHorseIncome"
        Me.txtDeductionSec57RaceHorse = New System.Windows.Forms.TextBox()
        Me.txtDeductionSec57RaceHorse.Name = "txtDeductionSec57RaceHorse"
        Me.txtReceiptRaceHorse = New System.Windows.Forms.TextBox()
        Me.txtReceiptRaceHorse.Name = "txtReceiptRaceHorse"
        Me.txtOtherIncomeOthSource = New System.Windows.Forms.TextBox()
        Me.txtOtherIncomeOthSource.Name = "txtOtherIncomeOthSource"
        Me.Label396 = New System.Windows.Forms.Label()
        Me.Label396.Name = "Label396"
        Me.Label402 = New System.Windows.Forms.Label()
        Me.Label402.Name = "Label402"
        Me.Label403 = New System.Windows.Forms.Label()
        Me.Label403.Name = "Label403"
        Me.Label404 = New System.Windows.Forms.Label()
        Me.Label404.Name = "Label404"
        Me.Label405 = New System.Windows.Forms.Label()
        Me.Label405.Name = "Label405"
        Me.Label406 = New System.Windows.Forms.Label()
        Me.Label406.Name = "Label406"
        Me.txtIncomeFrmOthSrc = New System.Windows.Forms.TextBox()
        Me.txtIncomeFrmOthSrc.Name = "txtIncomeFrmOthSrc"
        Me.txtTotalSec57 = New System.Windows.Forms.TextBox()
        Me.txtTotalSec57.Name = "txtTotalSec57"
        Me.txtDepreciationSec57 = New System.Windows.Forms.TextBox()
        Me.txtDepreciationSec57.Name = "txtDepreciationSec57"
        Me.txtExpensesSec57 = New System.Windows.Forms.TextBox()
        Me.txtExpensesSec57.Name = "txtExpensesSec57"
        Me.Label407 = New System.Windows.Forms.Label()
        Me.Label407.Name = "Label407"
        Me.Label408 = New System.Windows.Forms.Label()
        Me.Label408.Name = "Label408"
        Me.Label409 = New System.Windows.Forms.Label()
        Me.Label409.Name = "Label409"
        Me.Label410 = New System.Windows.Forms.Label()
        Me.Label410.Name = "Label410"
        Me.txtOthDonationA = New System.Windows.Forms.TextBox()
        Me.txtOthDonationA.Name = "txtOthDonationA"
        Me.txtCashDonationA = New System.Windows.Forms.TextBox()
        Me.txtCashDonationA.Name = "txtCashDonationA"
        Me.txtELgAmtDonationA = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationA.Name = "txtELgAmtDonationA"
        Me.txtAmtDonationA = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationA.Name = "txtAmtDonationA"
        Me.txtCashDonationB = New System.Windows.Forms.TextBox()
        Me.txtCashDonationB.Name = "txtCashDonationB"
        Me.txtOthDonationB = New System.Windows.Forms.TextBox()
        Me.txtOthDonationB.Name = "txtOthDonationB"
        Me.txtELgAmtDonationB = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationB.Name = "txtELgAmtDonationB"
        Me.txtAmtDonationB = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationB.Name = "txtAmtDonationB"
        Me.txtOthDonationC = New System.Windows.Forms.TextBox()
        Me.txtOthDonationC.Name = "txtOthDonationC"
        Me.txtCashDonationC = New System.Windows.Forms.TextBox()
        Me.txtCashDonationC.Name = "txtCashDonationC"
        Me.txtELgAmtDonationC = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationC.Name = "txtELgAmtDonationC"
        Me.txtAmtDonationC = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationC.Name = "txtAmtDonationC"
        Me.txtTotalOthDonat80G = New System.Windows.Forms.TextBox()
        Me.txtTotalOthDonat80G.Name = "txtTotalOthDonat80G"
        Me.txtTotalCashDonat80G = New System.Windows.Forms.TextBox()
        Me.txtTotalCashDonat80G.Name = "txtTotalCashDonat80G"
        Me.txtOthDonationD = New System.Windows.Forms.TextBox()
        Me.txtOthDonationD.Name = "txtOthDonationD"
        Me.txtCashDonationd = New System.Windows.Forms.TextBox()
        Me.txtCashDonationd.Name = "txtCashDonationd"
        Me.txtTotalElgDonation = New System.Windows.Forms.TextBox()
        Me.txtTotalElgDonation.Name = "txtTotalElgDonation"
        Me.txtELgAmtDonationD = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationD.Name = "txtELgAmtDonationD"
        Me.txtTotalDonations = New System.Windows.Forms.TextBox()
        Me.txtTotalDonations.Name = "txtTotalDonations"
        Me.txtAmtDonationD = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationD.Name = "txtAmtDonationD"
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label185.Name = "Label185"
        Me.txt80GGAOthMode = New System.Windows.Forms.TextBox()
        Me.txt80GGAOthMode.Name = "txt80GGAOthMode"
        Me.txt80GGACash = New System.Windows.Forms.TextBox()
        Me.txt80GGACash.Name = "txt80GGACash"
        Me.txt80GGAEligibleDon = New System.Windows.Forms.TextBox()
        Me.txt80GGAEligibleDon.Name = "txt80GGAEligibleDon"
        Me.txt80GGADonation = New System.Windows.Forms.TextBox()
        Me.txt80GGADonation.Name = "txt80GGADonation"
        Me.Label411 = New System.Windows.Forms.Label()
        Me.Label411.Name = "Label411"
        Me.spr80GGA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GGA.Name = "spr80GGA"
        Me.spr80GGA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80RA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80RA.Name = "spr80RA"
        Me.spr80RA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txt80RAOthMode = New System.Windows.Forms.TextBox()
        Me.txt80RAOthMode.Name = "txt80RAOthMode"
        Me.txt80RACash = New System.Windows.Forms.TextBox()
        Me.txt80RACash.Name = "txt80RACash"
        Me.txt80RAEligibleDon = New System.Windows.Forms.TextBox()
        Me.txt80RAEligibleDon.Name = "txt80RAEligibleDon"
        Me.txt80RADonation = New System.Windows.Forms.TextBox()
        Me.txt80RADonation.Name = "txt80RADonation"
        Me.Label412 = New System.Windows.Forms.Label()
        Me.Label412.Name = "Label412"
        Me.sprEIagri = New FarPoint.Win.Spread.FpSpread()
        Me.sprEIagri.Name = "sprEIagri"
        Me.sprEIagri_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label188.Name = "Label188"
        Me.txtExemptDTAA = New System.Windows.Forms.TextBox()
        Me.txtExemptDTAA.Name = "txtExemptDTAA"
        Me.sprEmtDTAA = New FarPoint.Win.Spread.FpSpread()
        Me.sprEmtDTAA.Name = "sprEmtDTAA"
        Me.sprEmtDTAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label413 = New System.Windows.Forms.Label()
        Me.Label413.Name = "Label413"
        Me.txtExemptPass = New System.Windows.Forms.TextBox()
        Me.txtExemptPass.Name = "txtExemptPass"
        Me.sprSchITR2FA4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FA4.Name = "sprSchITR2FA4"
        Me.sprSchITR2FA4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchITR2FA3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FA3.Name = "sprSchITR2FA3"
        Me.sprSchITR2FA3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchITR2FA2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FA2.Name = "sprSchITR2FA2"
        Me.sprSchITR2FA2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label415 = New System.Windows.Forms.Label()
        Me.Label415.Name = "Label415"
        Me.Label416 = New System.Windows.Forms.Label()
        Me.Label416.Name = "Label416"
        Me.Label417 = New System.Windows.Forms.Label()
        Me.Label417.Name = "Label417"
        Me.cboBusinessTrustFlag = New System.Windows.Forms.ComboBox()
        Me.cboBusinessTrustFlag.Name = "cboBusinessTrustFlag"
        Me.Label418 = New System.Windows.Forms.Label()
        Me.Label418.Name = "Label418"
        Me.cboSec115UB = New System.Windows.Forms.ComboBox()
        Me.cboSec115UB.Name = "cboSec115UB"
        Me.Label419 = New System.Windows.Forms.Label()
        Me.Label419.Name = "Label419"
        Me.cboNRIPE = New System.Windows.Forms.ComboBox()
        Me.cboNRIPE.Name = "cboNRIPE"
        Me.cboForeignExchangeFlag = New System.Windows.Forms.ComboBox()
        Me.cboForeignExchangeFlag.Name = "cboForeignExchangeFlag"
        Me.cboAsseseeRepFlg = New System.Windows.Forms.ComboBox()
        Me.cboAsseseeRepFlg.Name = "cboAsseseeRepFlg"
        Me.cboStartUpDPIITFlag = New System.Windows.Forms.ComboBox()
        Me.cboStartUpDPIITFlag.Name = "cboStartUpDPIITFlag"
        Me.Label420 = New System.Windows.Forms.Label()
        Me.Label420.Name = "Label420"
        Me.txtRecgnNumAllottedByDPIIT = New System.Windows.Forms.TextBox()
        Me.txtRecgnNumAllottedByDPIIT.Name = "txtRecgnNumAllottedByDPIIT"
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label29.Name = "Label29"
        Me.txtCertificationNumber = New System.Windows.Forms.TextBox()
        Me.txtCertificationNumber.Name = "txtCertificationNumber"
        Me.Label421 = New System.Windows.Forms.Label()
        Me.Label421.Name = "Label421"
        Me.cboInterMinisterialCertFlag = New System.Windows.Forms.ComboBox()
        Me.cboInterMinisterialCertFlag.Name = "cboInterMinisterialCertFlag"
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label28.Name = "Label28"
        Me.cboRepCapacity = New System.Windows.Forms.ComboBox()
        Me.cboRepCapacity.Name = "cboRepCapacity"
        Me.Label253 = New System.Windows.Forms.Label()
        Me.Label253.Name = "Label253"
        Me.sprGST = New FarPoint.Win.Spread.FpSpread()
        Me.sprGST.Name = "sprGST"
        Me.sprGST_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label422 = New System.Windows.Forms.Label()
        Me.Label422.Name = "Label422"
        Me.txtCapitalBalance = New System.Windows.Forms.TextBox()
        Me.txtCapitalBalance.Name = "txtCapitalBalance"
        Me.txtTotalAmtOfShare = New System.Windows.Forms.TextBox()
        Me.txtTotalAmtOfShare.Name = "txtTotalAmtOfShare"
        Me.Label423 = New System.Windows.Forms.Label()
        Me.Label423.Name = "Label423"
        Me.Label424 = New System.Windows.Forms.Label()
        Me.Label424.Name = "Label424"
        Me.txtNumberOfFirms = New System.Windows.Forms.TextBox()
        Me.txtNumberOfFirms.Name = "txtNumberOfFirms"
        Me.Label425 = New System.Windows.Forms.Label()
        Me.Label425.Name = "Label425"
        Me.sprSchIFPartenerDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchIFPartenerDetail.Name = "sprSchIFPartenerDetail"
        Me.sprSchIFPartenerDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprLTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCG.Name = "sprLTCG"
        Me.sprLTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label365 = New System.Windows.Forms.Label()
        Me.Label365.Name = "Label365"
        Me.txtIncInvstmntFundRefrd = New System.Windows.Forms.TextBox()
        Me.txtIncInvstmntFundRefrd.Name = "txtIncInvstmntFundRefrd"
        Me.Label426 = New System.Windows.Forms.Label()
        Me.Label426.Name = "Label426"
        Me.txtIncBusTrustRefrd = New System.Windows.Forms.TextBox()
        Me.txtIncBusTrustRefrd.Name = "txtIncBusTrustRefrd"
        Me.Label427 = New System.Windows.Forms.Label()
        Me.Label427.Name = "Label427"
        Me.txtIncNtFrmngPartOfTotalInc = New System.Windows.Forms.TextBox()
        Me.txtIncNtFrmngPartOfTotalInc.Name = "txtIncNtFrmngPartOfTotalInc"
        Me.ToolTip2 = New System.Windows.Forms.ToolTip()
        Me.grbITRDetails = New System.Windows.Forms.GroupBox()
        Me.grbITRDetails.Name = "grbITRDetails"
        Me.btnITRDetails = New System.Windows.Forms.Button()
        Me.btnITRDetails.Name = "btnITRDetails"
        Me.txtITRDetails = New System.Windows.Forms.TextBox()
        Me.txtITRDetails.Name = "txtITRDetails"
        Me.sprITRDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRDetails.Name = "sprITRDetails"
        Me.sprITRDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label429 = New System.Windows.Forms.Label()
        Me.Label429.Name = "Label429"
        Me.Label428 = New System.Windows.Forms.Label()
        Me.Label428.Name = "Label428"
        Me.txt80PEligiAmt = New System.Windows.Forms.TextBox()
        Me.txt80PEligiAmt.Name = "txt80PEligiAmt"
        Me.mskDateofBusCommencement = New System.Windows.Forms.MaskedTextBox()
        Me.mskDateofBusCommencement.Name = "mskDateofBusCommencement"
        Me.Label431 = New System.Windows.Forms.Label()
        Me.Label431.Name = "Label431"
        Me.sprCGDeduction54EC = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54EC.Name = "sprCGDeduction54EC"
        Me.sprCGDeduction54EC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label430 = New System.Windows.Forms.Label()
        Me.Label430.Name = "Label430"
        Me.txtTotalDeduction54EC = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54EC.Name = "txtTotalDeduction54EC"
        Me.Label387 = New System.Windows.Forms.Label()
        Me.Label387.Name = "Label387"
        Me.txtNetAgriIncRelateToRule7 = New System.Windows.Forms.TextBox()
        Me.txtNetAgriIncRelateToRule7.Name = "txtNetAgriIncRelateToRule7"
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label23.Name = "Label23"
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label131.Name = "Label131"
        Me.lbl44AESal = New System.Windows.Forms.Label()
        Me.lbl44AESal.Name = "lbl44AESal"
        Me.txtSalRemrtnToPartnerFirm = New System.Windows.Forms.TextBox()
        Me.txtSalRemrtnToPartnerFirm.Name = "txtSalRemrtnToPartnerFirm"
        Me.cboCapacity = New System.Windows.Forms.ComboBox()
        Me.cboCapacity.Name = "cboCapacity"
        Me.TabPage29 = New System.Windows.Forms.TabPage()
        Me.TabPage29.Name = "TabPage29"
        Me.TabPage30 = New System.Windows.Forms.TabPage()
        Me.TabPage30.Name = "TabPage30"
        Me.Label217 = New System.Windows.Forms.Label()
        Me.Label217.Name = "Label217"
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label255.Name = "Label255"
        Me.Label257 = New System.Windows.Forms.Label()
        Me.Label257.Name = "Label257"
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label262.Name = "Label262"
        Me.Label363 = New System.Windows.Forms.Label()
        Me.Label363.Name = "Label363"
        Me.Label389 = New System.Windows.Forms.Label()
        Me.Label389.Name = "Label389"
        Me.Label393 = New System.Windows.Forms.Label()
        Me.Label393.Name = "Label393"
        Me.txtAuditorName = New System.Windows.Forms.ComboBox()
        Me.txtAuditorName.Name = "txtAuditorName"
        Me.sprAuditSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditSec.Name = "sprAuditSec"
        Me.sprAuditSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotal10AA = New System.Windows.Forms.TextBox()
        Me.txtTotal10AA.Name = "txtTotal10AA"
        Me.Label269 = New System.Windows.Forms.Label()
        Me.Label269.Name = "Label269"
        Me.Label267 = New System.Windows.Forms.Label()
        Me.Label267.Name = "Label267"
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label173.Name = "Label173"
        Me.Label265 = New System.Windows.Forms.Label()
        Me.Label265.Name = "Label265"
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage10.Name = "TabPage10"
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label70.Name = "Label70"
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label181.Name = "Label181"
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label184.Name = "Label184"
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label183.Name = "Label183"
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label182.Name = "Label182"
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.TabPage22.Name = "TabPage22"
        Me.Label264 = New System.Windows.Forms.Label()
        Me.Label264.Name = "Label264"
        Me.Label263 = New System.Windows.Forms.Label()
        Me.Label263.Name = "Label263"
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label202.Name = "Label202"
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label176.Name = "Label176"
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.TabPage21.Name = "TabPage21"
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label199.Name = "Label199"
        Me.Label197 = New System.Windows.Forms.Label()
        Me.Label197.Name = "Label197"
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage11.Name = "TabPage11"
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label73.Name = "Label73"
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage12.Name = "TabPage12"
        Me.Label277 = New System.Windows.Forms.Label()
        Me.Label277.Name = "Label277"
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label172.Name = "Label172"
        Me.txtTotalAdvanceTax = New System.Windows.Forms.TextBox()
        Me.txtTotalAdvanceTax.Name = "txtTotalAdvanceTax"
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label109.Name = "Label109"
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label196.Name = "Label196"
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label74.Name = "Label74"
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage13.Name = "TabPage13"
        Me.cboTR = New System.Windows.Forms.ComboBox()
        Me.cboTR.Name = "cboTR"
        Me.Label219 = New System.Windows.Forms.Label()
        Me.Label219.Name = "Label219"
        Me.txtTotalTaxRefund = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxRefund.Name = "txtTotalTaxRefund"
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label221.Name = "Label221"
        Me.txtTaxReliefAY = New System.Windows.Forms.TextBox()
        Me.txtTaxReliefAY.Name = "txtTaxReliefAY"
        Me.Label218 = New System.Windows.Forms.Label()
        Me.Label218.Name = "Label218"
        Me.txtTxReliefUS90A = New System.Windows.Forms.TextBox()
        Me.txtTxReliefUS90A.Name = "txtTxReliefUS90A"
        Me.txtTotTaxOnFSI = New System.Windows.Forms.TextBox()
        Me.txtTotTaxOnFSI.Name = "txtTotTaxOnFSI"
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label114.Name = "Label114"
        Me.txtTotIncDTANotAppl = New System.Windows.Forms.TextBox()
        Me.txtTotIncDTANotAppl.Name = "txtTotIncDTANotAppl"
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label3.Name = "Label3"
        Me.txtTotIncDTAAppl = New System.Windows.Forms.TextBox()
        Me.txtTotIncDTAAppl.Name = "txtTotIncDTAAppl"
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label200.Name = "Label200"
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label198.Name = "Label198"
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.TabPage18.Name = "TabPage18"
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label113.Name = "Label113"
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabPage14.Name = "TabPage14"
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label125.Name = "Label125"
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cboStatus.Name = "cboStatus"
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Name = "Label6"
        Me.txtLLPIN = New System.Windows.Forms.TextBox()
        Me.txtLLPIN.Name = "txtLLPIN"
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Name = "Label1"
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label203.Name = "Label203"
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label166.Name = "Label166"
        Me.cboResStatus = New System.Windows.Forms.ComboBox()
        Me.cboResStatus.Name = "cboResStatus"
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label27.Name = "Label27"
        Me.mskRetDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskRetDate.Name = "mskRetDate"
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label26.Name = "Label26"
        Me.txtReceiptNo = New System.Windows.Forms.TextBox()
        Me.txtReceiptNo.Name = "txtReceiptNo"
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label25.Name = "Label25"
        Me.cboReturnType = New System.Windows.Forms.ComboBox()
        Me.cboReturnType.Name = "cboReturnType"
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label24.Name = "Label24"
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label22.Name = "Label22"
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.cboCountry.Name = "cboCountry"
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.txtEmail2.Name = "txtEmail2"
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label192.Name = "Label192"
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label191.Name = "Label191"
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label190.Name = "Label190"
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label4.Name = "Label4"
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.txtOrgName.Name = "txtOrgName"
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Name = "Label5"
        Me.txtMobileNo2 = New System.Windows.Forms.TextBox()
        Me.txtMobileNo2.Name = "txtMobileNo2"
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label7.Name = "Label7"
        Me.mskDOB = New System.Windows.Forms.MaskedTextBox()
        Me.mskDOB.Name = "mskDOB"
        Me.txtOldName = New System.Windows.Forms.TextBox()
        Me.txtOldName.Name = "txtOldName"
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label8.Name = "Label8"
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label9.Name = "Label9"
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.txtPAN.Name = "txtPAN"
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label10.Name = "Label10"
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtAddress1.Name = "txtAddress1"
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label11.Name = "Label11"
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress2.Name = "txtAddress2"
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label12.Name = "Label12"
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.txtAddress4.Name = "txtAddress4"
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label13.Name = "Label13"
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label14.Name = "Label14"
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.cboState.Name = "cboState"
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtCity.Name = "txtCity"
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label15.Name = "Label15"
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label16.Name = "Label16"
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.txtPIN.Name = "txtPIN"
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label17.Name = "Label17"
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label18.Name = "Label18"
        Me.txtEmail1 = New System.Windows.Forms.TextBox()
        Me.txtEmail1.Name = "txtEmail1"
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label20.Name = "Label20"
        Me.txtSTDCode = New System.Windows.Forms.TextBox()
        Me.txtSTDCode.Name = "txtSTDCode"
        Me.txtMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtPhoneNo = New System.Windows.Forms.TextBox()
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label19.Name = "Label19"
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label204.Name = "Label204"
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Label231.Name = "Label231"
        Me.mskReprPAN = New System.Windows.Forms.TextBox()
        Me.mskReprPAN.Name = "mskReprPAN"
        Me.txtReprAddress = New System.Windows.Forms.TextBox()
        Me.txtReprAddress.Name = "txtReprAddress"
        Me.txtReprName = New System.Windows.Forms.TextBox()
        Me.txtReprName.Name = "txtReprName"
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label240.Name = "Label240"
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label32.Name = "Label32"
        Me.Label238 = New System.Windows.Forms.Label()
        Me.Label238.Name = "Label238"
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label31.Name = "Label31"
        Me.Label230 = New System.Windows.Forms.Label()
        Me.Label230.Name = "Label230"
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label30.Name = "Label30"
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label228.Name = "Label228"
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label209.Name = "Label209"
        Me.lblBS = New System.Windows.Forms.Label()
        Me.lblBS.Name = "lblBS"
        Me.lblpl = New System.Windows.Forms.Label()
        Me.lblpl.Name = "lblpl"
        Me.sprBalanceSheet = New FarPoint.Win.Spread.FpSpread()
        Me.sprBalanceSheet.Name = "sprBalanceSheet"
        Me.sprBalanceSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtBusinessIncome = New System.Windows.Forms.TextBox()
        Me.txtBusinessIncome.Name = "txtBusinessIncome"
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label178.Name = "Label178"
        Me.txtPFFromSpecifiedBusiness = New System.Windows.Forms.TextBox()
        Me.txtPFFromSpecifiedBusiness.Name = "txtPFFromSpecifiedBusiness"
        Me.txtPFFromSpeculativeBusiness = New System.Windows.Forms.TextBox()
        Me.txtPFFromSpeculativeBusiness.Name = "txtPFFromSpeculativeBusiness"
        Me.txtPGFromBusiness = New System.Windows.Forms.TextBox()
        Me.txtPGFromBusiness.Name = "txtPGFromBusiness"
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label251.Name = "Label251"
        Me.Label250 = New System.Windows.Forms.Label()
        Me.Label250.Name = "Label250"
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label249.Name = "Label249"
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label142.Name = "Label142"
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label36.Name = "Label36"
        Me.txtSTGCAppRate = New System.Windows.Forms.TextBox()
        Me.txtSTGCAppRate.Name = "txtSTGCAppRate"
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label222.Name = "Label222"
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label37.Name = "Label37"
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label44.Name = "Label44"
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label45.Name = "Label45"
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label46.Name = "Label46"
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label47.Name = "Label47"
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label48.Name = "Label48"
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label49.Name = "Label49"
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label50.Name = "Label50"
        Me.txtHPIncome = New System.Windows.Forms.TextBox()
        Me.txtHPIncome.Name = "txtHPIncome"
        Me.txtSTCG15Per = New System.Windows.Forms.TextBox()
        Me.txtSTCG15Per.Name = "txtSTCG15Per"
        Me.txtSTCG30Per = New System.Windows.Forms.TextBox()
        Me.txtSTCG30Per.Name = "txtSTCG30Per"
        Me.txtTotalSTCG = New System.Windows.Forms.TextBox()
        Me.txtTotalSTCG.Name = "txtTotalSTCG"
        Me.txtLTCG15Per = New System.Windows.Forms.TextBox()
        Me.txtLTCG15Per.Name = "txtLTCG15Per"
        Me.txtLTCG20Per = New System.Windows.Forms.TextBox()
        Me.txtLTCG20Per.Name = "txtLTCG20Per"
        Me.txtLTCG = New System.Windows.Forms.TextBox()
        Me.txtLTCG.Name = "txtLTCG"
        Me.txtCGIncome = New System.Windows.Forms.TextBox()
        Me.txtCGIncome.Name = "txtCGIncome"
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label52.Name = "Label52"
        Me.txtDeemedTot115JC = New System.Windows.Forms.TextBox()
        Me.txtDeemedTot115JC.Name = "txtDeemedTot115JC"
        Me.txtDeduction10A = New System.Windows.Forms.TextBox()
        Me.txtDeduction10A.Name = "txtDeduction10A"
        Me.txtDeductionChapVIA = New System.Windows.Forms.TextBox()
        Me.txtDeductionChapVIA.Name = "txtDeductionChapVIA"
        Me.txtDeductVIAII = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAII.Name = "txtDeductVIAII"
        Me.txtDeductVIAI = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAI.Name = "txtDeductVIAI"
        Me.Label248 = New System.Windows.Forms.Label()
        Me.Label248.Name = "Label248"
        Me.Label247 = New System.Windows.Forms.Label()
        Me.Label247.Name = "Label247"
        Me.Label246 = New System.Windows.Forms.Label()
        Me.Label246.Name = "Label246"
        Me.Label245 = New System.Windows.Forms.Label()
        Me.Label245.Name = "Label245"
        Me.txtLossesOfCrYear = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCrYear.Name = "txtLossesOfCrYear"
        Me.txtAggregateIncome = New System.Windows.Forms.TextBox()
        Me.txtAggregateIncome.Name = "txtAggregateIncome"
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label34.Name = "Label34"
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label59.Name = "Label59"
        Me.txtAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtAgriIncome.Name = "txtAgriIncome"
        Me.txtSchSITotalIncome = New System.Windows.Forms.TextBox()
        Me.txtSchSITotalIncome.Name = "txtSchSITotalIncome"
        Me.txtBalanceTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceTotalIncome.Name = "txtBalanceTotalIncome"
        Me.txtSplIncome = New System.Windows.Forms.TextBox()
        Me.txtSplIncome.Name = "txtSplIncome"
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label51.Name = "Label51"
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label35.Name = "Label35"
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label38.Name = "Label38"
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label39.Name = "Label39"
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label40.Name = "Label40"
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtTotal.Name = "txtTotal"
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtBfLossesSetOff = New System.Windows.Forms.TextBox()
        Me.txtBfLossesSetOff.Name = "txtBfLossesSetOff"
        Me.txtBalanceAftSetOff = New System.Windows.Forms.TextBox()
        Me.txtBalanceAftSetOff.Name = "txtBalanceAftSetOff"
        Me.txtLossesOfCurrentYear = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCurrentYear.Name = "txtLossesOfCurrentYear"
        Me.txtTotalOtherSourceIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherSourceIncome.Name = "txtTotalOtherSourceIncome"
        Me.txtRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtRaceHorseIncome.Name = "txtRaceHorseIncome"
        Me.txtIncSplRate = New System.Windows.Forms.TextBox()
        Me.txtIncSplRate.Name = "txtIncSplRate"
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label41.Name = "Label41"
        Me.txtOtherIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherIncome.Name = "txtOtherIncome"
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label42.Name = "Label42"
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label43.Name = "Label43"
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label53.Name = "Label53"
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label54.Name = "Label54"
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label55.Name = "Label55"
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label56.Name = "Label56"
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label57.Name = "Label57"
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label58.Name = "Label58"
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label60.Name = "Label60"
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label61.Name = "Label61"
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage3.Name = "TabPage3"
        Me.txtTaxPayable115JD = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable115JD.Name = "txtTaxPayable115JD"
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label21.Name = "Label21"
        Me.txtTaxPaid115JD = New System.Windows.Forms.TextBox()
        Me.txtTaxPaid115JD.Name = "txtTaxPaid115JD"
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label90.Name = "Label90"
        Me.txtGrossTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtGrossTaxPayable.Name = "txtGrossTaxPayable"
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label91.Name = "Label91"
        Me.txtdeemedTax = New System.Windows.Forms.TextBox()
        Me.txtdeemedTax.Name = "txtdeemedTax"
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label92.Name = "Label92"
        Me.txtdeemedEducation = New System.Windows.Forms.TextBox()
        Me.txtdeemedEducation.Name = "txtdeemedEducation"
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label93.Name = "Label93"
        Me.txtDeemedSurcharge = New System.Windows.Forms.TextBox()
        Me.txtDeemedSurcharge.Name = "txtDeemedSurcharge"
        Me.txtdeemedIncome = New System.Windows.Forms.TextBox()
        Me.txtdeemedIncome.Name = "txtdeemedIncome"
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Label254.Name = "Label254"
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label94.Name = "Label94"
        Me.txtNormalRateTax = New System.Windows.Forms.TextBox()
        Me.txtNormalRateTax.Name = "txtNormalRateTax"
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label95.Name = "Label95"
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.Label227 = New System.Windows.Forms.Label()
        Me.Label227.Name = "Label227"
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label107.Name = "Label107"
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label80.Name = "Label80"
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label110.Name = "Label110"
        Me.txtSplRateTax = New System.Windows.Forms.TextBox()
        Me.txtSplRateTax.Name = "txtSplRateTax"
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.txtRebate.Name = "txtRebate"
        Me.txtTaxPayableOnTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableOnTotalIncome.Name = "txtTaxPayableOnTotalIncome"
        Me.txtEduCess = New System.Windows.Forms.TextBox()
        Me.txtEduCess.Name = "txtEduCess"
        Me.txtGrossTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtGrossTaxLiability.Name = "txtGrossTaxLiability"
        Me.Label274 = New System.Windows.Forms.Label()
        Me.Label274.Name = "Label274"
        Me.Label275 = New System.Windows.Forms.Label()
        Me.Label275.Name = "Label275"
        Me.Label276 = New System.Windows.Forms.Label()
        Me.Label276.Name = "Label276"
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label81.Name = "Label81"
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label162.Name = "Label162"
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.txtRefund.Name = "txtRefund"
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txtTotalTaxesPaid = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxesPaid.Name = "txtTotalTaxesPaid"
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label82.Name = "Label82"
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label83.Name = "Label83"
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label84.Name = "Label84"
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label85.Name = "Label85"
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label86.Name = "Label86"
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label87.Name = "Label87"
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label97.Name = "Label97"
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label99.Name = "Label99"
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label104.Name = "Label104"
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label106.Name = "Label106"
        Me.txtAggregateLiability = New System.Windows.Forms.TextBox()
        Me.txtAggregateLiability.Name = "txtAggregateLiability"
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.txtRelief90 = New System.Windows.Forms.TextBox()
        Me.txtRelief90.Name = "txtRelief90"
        Me.txtInt234C = New System.Windows.Forms.TextBox()
        Me.txtInt234C.Name = "txtInt234C"
        Me.txtRelief91 = New System.Windows.Forms.TextBox()
        Me.txtRelief91.Name = "txtRelief91"
        Me.txtInt234B = New System.Windows.Forms.TextBox()
        Me.txtInt234B.Name = "txtInt234B"
        Me.txtInt234A = New System.Windows.Forms.TextBox()
        Me.txtInt234A.Name = "txtInt234A"
        Me.txtTotalRelief = New System.Windows.Forms.TextBox()
        Me.txtTotalRelief.Name = "txtTotalRelief"
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label111.Name = "Label111"
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label89.Name = "Label89"
        Me.txtNetTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtNetTaxLiability.Name = "txtNetTaxLiability"
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label100.Name = "Label100"
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label141.Name = "Label141"
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label272.Name = "Label272"
        Me.Label273 = New System.Windows.Forms.Label()
        Me.Label273.Name = "Label273"
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label62.Name = "Label62"
        Me.txtTRPAmount = New System.Windows.Forms.TextBox()
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label63.Name = "Label63"
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label135.Name = "Label135"
        Me.txtTRPName = New System.Windows.Forms.TextBox()
        Me.txtTRPName.Name = "txtTRPName"
        Me.txtTRPIDNo = New System.Windows.Forms.TextBox()
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label134.Name = "Label134"
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label133.Name = "Label133"
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label64.Name = "Label64"
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label102.Name = "Label102"
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskFormDate.Name = "mskFormDate"
        Me.txtVerificationPAN = New System.Windows.Forms.TextBox()
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.txtFullName.Name = "txtFullName"
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label129.Name = "Label129"
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label136.Name = "Label136"
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label205.Name = "Label205"
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label137.Name = "Label137"
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label206.Name = "Label206"
        Me.txtArrearRent25B = New System.Windows.Forms.TextBox()
        Me.txtArrearRent25B.Name = "txtArrearRent25B"
        Me.txtHPTotal = New System.Windows.Forms.TextBox()
        Me.txtHPTotal.Name = "txtHPTotal"
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label179.Name = "Label179"
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label167.Name = "Label167"
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label168.Name = "Label168"
        Me.txtTotalLTCG = New System.Windows.Forms.TextBox()
        Me.txtTotalLTCG.Name = "txtTotalLTCG"
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label77.Name = "Label77"
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label66.Name = "Label66"
        Me.txtISchEITotal = New System.Windows.Forms.TextBox()
        Me.txtISchEITotal.Name = "txtISchEITotal"
        Me.txtOtherExemptIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherExemptIncome.Name = "txtOtherExemptIncome"
        Me.txtGrossAgri = New System.Windows.Forms.TextBox()
        Me.txtGrossAgri.Name = "txtGrossAgri"
        Me.txtDividendExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendExmptIncome.Name = "txtDividendExmptIncome"
        Me.txtInterestExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestExmptIncome.Name = "txtInterestExmptIncome"
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label75.Name = "Label75"
        Me.txtTotalTDS2 = New System.Windows.Forms.TextBox()
        Me.txtTotalTDS2.Name = "txtTotalTDS2"
        Me.txtTotalTDS3 = New System.Windows.Forms.TextBox()
        Me.txtTotalTDS3.Name = "txtTotalTDS3"
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label163.Name = "Label163"
        Me.txtOSLoss = New System.Windows.Forms.TextBox()
        Me.txtOSLoss.Name = "txtOSLoss"
        Me.txtBPLoss = New System.Windows.Forms.TextBox()
        Me.txtBPLoss.Name = "txtBPLoss"
        Me.txtHPLoss = New System.Windows.Forms.TextBox()
        Me.txtHPLoss.Name = "txtHPLoss"
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label171.Name = "Label171"
        Me.sprPLAccount = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLAccount.Name = "sprPLAccount"
        Me.sprPLAccount_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOI = New FarPoint.Win.Spread.FpSpread()
        Me.sprOI.Name = "sprOI"
        Me.sprOI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprFinishedProduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprFinishedProduct.Name = "sprFinishedProduct"
        Me.sprFinishedProduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprRawmaterial = New FarPoint.Win.Spread.FpSpread()
        Me.sprRawmaterial.Name = "sprRawmaterial"
        Me.sprRawmaterial_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprGoodsTraded = New FarPoint.Win.Spread.FpSpread()
        Me.sprGoodsTraded.Name = "sprGoodsTraded"
        Me.sprGoodsTraded_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpITR2CoOwnProperty = New System.Windows.Forms.GroupBox()
        Me.grpITR2CoOwnProperty.Name = "grpITR2CoOwnProperty"
        Me.sprITR2CoOwnerProp = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2CoOwnerProp.Name = "sprITR2CoOwnerProp"
        Me.sprITR2CoOwnerProp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBPSetOff = New FarPoint.Win.Spread.FpSpread()
        Me.sprBPSetOff.Name = "sprBPSetOff"
        Me.sprBPSetOff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchBP = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBP.Name = "sprSchBP"
        Me.sprSchBP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDOA = New FarPoint.Win.Spread.FpSpread()
        Me.sprDOA.Name = "sprDOA"
        Me.sprDOA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDPM = New FarPoint.Win.Spread.FpSpread()
        Me.sprDPM.Name = "sprDPM"
        Me.sprDPM_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDeduction35 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction35.Name = "sprDeduction35"
        Me.sprDeduction35_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprDCG.Name = "sprDCG"
        Me.sprDCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDEP = New FarPoint.Win.Spread.FpSpread()
        Me.sprDEP.Name = "sprDEP"
        Me.sprDEP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtNetAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtNetAgriIncome.Name = "txtNetAgriIncome"
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label103.Name = "Label103"
        Me.txtUnabsorbedAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtUnabsorbedAgriIncome.Name = "txtUnabsorbedAgriIncome"
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label105.Name = "Label105"
        Me.txtExpenditureIncome = New System.Windows.Forms.TextBox()
        Me.txtExpenditureIncome.Name = "txtExpenditureIncome"
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label122.Name = "Label122"
        Me.Label290 = New System.Windows.Forms.Label()
        Me.Label290.Name = "Label290"
        Me.sprITR2SchFAG = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAG.Name = "sprITR2SchFAG"
        Me.sprITR2SchFAG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label116.Name = "Label116"
        Me.sprITR2SchFAF = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAF.Name = "sprITR2SchFAF"
        Me.sprITR2SchFAF_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAE = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAE.Name = "sprITR2SchFAE"
        Me.sprITR2SchFAE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAD = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAD.Name = "sprITR2SchFAD"
        Me.sprITR2SchFAD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAC = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAC.Name = "sprITR2SchFAC"
        Me.sprITR2SchFAC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAB = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAB.Name = "sprITR2SchFAB"
        Me.sprITR2SchFAB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchITR2FAA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FAA.Name = "sprSchITR2FAA"
        Me.sprSchITR2FAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label121.Name = "Label121"
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label120.Name = "Label120"
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label119.Name = "Label119"
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label118.Name = "Label118"
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label117.Name = "Label117"
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label123.Name = "Label123"
        Me.sprSetOffCY = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetOffCY.Name = "sprSetOffCY"
        Me.sprSetOffCY_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetoffBfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetoffBfLosses.Name = "sprSetoffBfLosses"
        Me.sprSetoffBfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch10AA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch10AA.Name = "sprSch10AA"
        Me.sprSch10AA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchUD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchUD.Name = "sprSchUD"
        Me.sprSchUD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBfCfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprBfCfLosses.Name = "sprBfCfLosses"
        Me.sprBfCfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GA.Name = "spr80GA"
        Me.spr80GA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GD = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GD.Name = "spr80GD"
        Me.spr80GD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GC = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GC.Name = "spr80GC"
        Me.spr80GC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GB = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GB.Name = "spr80GB"
        Me.spr80GB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80ICIE = New FarPoint.Win.Spread.FpSpread()
        Me.spr80ICIE.Name = "spr80ICIE"
        Me.spr80ICIE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch80IB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IB.Name = "sprSch80IB"
        Me.sprSch80IB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch80IA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IA.Name = "sprSch80IA"
        Me.sprSch80IA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAMTC = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAMTC.Name = "sprSchAMTC"
        Me.sprSchAMTC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSCHAMT = New FarPoint.Win.Spread.FpSpread()
        Me.sprSCHAMT.Name = "sprSCHAMT"
        Me.sprSCHAMT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS.Name = "sprTCS"
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchdFSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdFSI.Name = "sprITR2SchdFSI"
        Me.sprITR2SchdFSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchdTR = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdTR.Name = "sprITR2SchdTR"
        Me.sprITR2SchdTR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCurrYearSetoff = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrYearSetoff.Name = "sprCurrYearSetoff"
        Me.sprCurrYearSetoff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label140.Name = "Label140"
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label132.Name = "Label132"
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label128.Name = "Label128"
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label208.Name = "Label208"
        Me.Label210 = New System.Windows.Forms.Label()
        Me.Label210.Name = "Label210"
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Label211.Name = "Label211"
        Me.txtSITAXTotal = New System.Windows.Forms.TextBox()
        Me.txtSITAXTotal.Name = "txtSITAXTotal"
        Me.txtSchdSITotal = New System.Windows.Forms.TextBox()
        Me.txtSchdSITotal.Name = "txtSchdSITotal"
        Me.sprIncChargebleIT3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncChargebleIT3.Name = "sprIncChargebleIT3"
        Me.sprIncChargebleIT3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.cboFPI = New System.Windows.Forms.ComboBox()
        Me.cboFPI.Name = "cboFPI"
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label212.Name = "Label212"
        Me.txtSEBIRegNo = New System.Windows.Forms.TextBox()
        Me.txtSEBIRegNo.Name = "txtSEBIRegNo"
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Label213.Name = "Label213"
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label214.Name = "Label214"
        Me.Label215 = New System.Windows.Forms.Label()
        Me.Label215.Name = "Label215"
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label258.Name = "Label258"
        Me.Label259 = New System.Windows.Forms.Label()
        Me.Label259.Name = "Label259"
        Me.Label260 = New System.Windows.Forms.Label()
        Me.Label260.Name = "Label260"
        Me.cboYNOutsideIndia = New System.Windows.Forms.ComboBox()
        Me.cboYNOutsideIndia.Name = "cboYNOutsideIndia"
        Me.Label261 = New System.Windows.Forms.Label()
        Me.Label261.Name = "Label261"
        Me.sprHouseProperty = New FarPoint.Win.Spread.FpSpread()
        Me.sprHouseProperty.Name = "sprHouseProperty"
        Me.sprHouseProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnTenantDetails = New System.Windows.Forms.Button()
        Me.btnTenantDetails.Name = "btnTenantDetails"
        Me.grbTenant = New System.Windows.Forms.GroupBox()
        Me.grbTenant.Name = "grbTenant"
        Me.sprTenantDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTenantDetails.Name = "sprTenantDetails"
        Me.sprTenantDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label124.Name = "Label124"
        Me.Label278 = New System.Windows.Forms.Label()
        Me.Label278.Name = "Label278"
        Me.sprTDS26QB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QB.Name = "sprTDS26QB"
        Me.sprTDS26QB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeductionAllowable = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductionAllowable.Name = "txtTotalDeductionAllowable"
        Me.txtNoticeNo = New System.Windows.Forms.TextBox()
        Me.txtNoticeNo.Name = "txtNoticeNo"
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnNext.Name = "btnNext"
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.btnPrev.Name = "btnPrev"
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation.Name = "sprValidation"
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprCGSetOffLOsses = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOffLOsses.Name = "sprCGSetOffLOsses"
        Me.sprCGSetOffLOsses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.TabPage19.Name = "TabPage19"
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label76.Name = "Label76"
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1.Name = "ComboBox1"
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox3.Name = "TextBox3"
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label88.Name = "Label88"
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label98.Name = "Label98"
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label112.Name = "Label112"
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label126.Name = "Label126"
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label127.Name = "Label127"
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label130.Name = "Label130"
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label164.Name = "Label164"
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label165.Name = "Label165"
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label180.Name = "Label180"
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label186.Name = "Label186"
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label187.Name = "Label187"
        Me.cboAccountant = New System.Windows.Forms.ComboBox()
        Me.cboAccountant.Name = "cboAccountant"
        Me.cbo92E = New System.Windows.Forms.ComboBox()
        Me.cbo92E.Name = "cbo92E"
        Me.cboSec44AAYesNo = New System.Windows.Forms.ComboBox()
        Me.cboSec44AAYesNo.Name = "cboSec44AAYesNo"
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Name = "Panel1"
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.txtAY.Name = "txtAY"
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Name = "Label2"
        Me.picValidateXML = New System.Windows.Forms.PictureBox()
        Me.picValidateXML.Name = "picValidateXML"
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.PicPrint.Name = "PicPrint"
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicValidateData = New System.Windows.Forms.PictureBox()
        Me.PicValidateData.Name = "PicValidateData"
        Me.PicUploadReturn = New System.Windows.Forms.PictureBox()
        Me.PicUploadReturn.Name = "PicUploadReturn"
        Me.PicImportXML = New System.Windows.Forms.PictureBox()
        Me.PicImportXML.Name = "PicImportXML"
        Me.PicGenerateXML = New System.Windows.Forms.PictureBox()
        Me.PicGenerateXML.Name = "PicGenerateXML"
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.PicPreview.Name = "PicPreview"
        Me.PicSave = New System.Windows.Forms.PictureBox()
        Me.PicSave.Name = "PicSave"
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label155.Name = "Label155"
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.TabPage26.Name = "TabPage26"
        Me.Label237 = New System.Windows.Forms.Label()
        Me.Label237.Name = "Label237"
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.TabPage27.Name = "TabPage27"
        Me.Label244 = New System.Windows.Forms.Label()
        Me.Label244.Name = "Label244"
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Label243.Name = "Label243"
        Me.Label242 = New System.Windows.Forms.Label()
        Me.Label242.Name = "Label242"
        Me.Label241 = New System.Windows.Forms.Label()
        Me.Label241.Name = "Label241"
        Me.Label239 = New System.Windows.Forms.Label()
        Me.Label239.Name = "Label239"
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage5.Name = "TabPage5"
        Me.txTownedPropertyValue = New System.Windows.Forms.TextBox()
        Me.txTownedPropertyValue.Name = "txTownedPropertyValue"
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label65.Name = "Label65"
        Me.cmdDetailsOfCoOwner = New System.Windows.Forms.Button()
        Me.cmdDetailsOfCoOwner.Name = "cmdDetailsOfCoOwner"
        Me.txtTotalInterestPayable = New System.Windows.Forms.TextBox()
        Me.txtTotalInterestPayable.Name = "txtTotalInterestPayable"
        Me.txtTotalAnnualLetableValue = New System.Windows.Forms.TextBox()
        Me.txtTotalAnnualLetableValue.Name = "txtTotalAnnualLetableValue"
        Me.txtTotal30Perct = New System.Windows.Forms.TextBox()
        Me.txtTotal30Perct.Name = "txtTotal30Perct"
        Me.txtRentUnrealised = New System.Windows.Forms.TextBox()
        Me.txtRentUnrealised.Name = "txtRentUnrealised"
        Me.txtTotalBalance = New System.Windows.Forms.TextBox()
        Me.txtTotalBalance.Name = "txtTotalBalance"
        Me.txtTaxesPaidToLA = New System.Windows.Forms.TextBox()
        Me.txtTaxesPaidToLA.Name = "txtTaxesPaidToLA"
        Me.txtTotalHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalHousePropIncome.Name = "txtTotalHousePropIncome"
        Me.txtTotalBPlusC = New System.Windows.Forms.TextBox()
        Me.txtTotalBPlusC.Name = "txtTotalBPlusC"
        Me.txtTotalHPIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalHPIncome.Name = "txtTotalHPIncome"
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage8.Name = "TabPage8"
        Me.txtNetTotalFromBP = New System.Windows.Forms.TextBox()
        Me.txtNetTotalFromBP.Name = "txtNetTotalFromBP"
        Me.Label270 = New System.Windows.Forms.Label()
        Me.Label270.Name = "Label270"
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.TabPage17.Name = "TabPage17"
        Me.Label271 = New System.Windows.Forms.Label()
        Me.Label271.Name = "Label271"
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label170.Name = "Label170"
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label169.Name = "Label169"
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.TabPage16.Name = "TabPage16"
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label108.Name = "Label108"
        Me.txtTotalCG = New System.Windows.Forms.TextBox()
        Me.txtTotalCG.Name = "txtTotalCG"
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label96.Name = "Label96"
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label79.Name = "Label79"
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label78.Name = "Label78"
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage9.Name = "TabPage9"
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label68.Name = "Label68"
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label69.Name = "Label69"
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.TabPage23.Name = "TabPage23"
        Me.txtUD5 = New System.Windows.Forms.TextBox()
        Me.txtUD5.Name = "txtUD5"
        Me.txtUD6 = New System.Windows.Forms.TextBox()
        Me.txtUD6.Name = "txtUD6"
        Me.txtUD4 = New System.Windows.Forms.TextBox()
        Me.txtUD4.Name = "txtUD4"
        Me.txtUD3 = New System.Windows.Forms.TextBox()
        Me.txtUD3.Name = "txtUD3"
        Me.txtUD2 = New System.Windows.Forms.TextBox()
        Me.txtUD2.Name = "txtUD2"
        Me.txtUD1 = New System.Windows.Forms.TextBox()
        Me.txtUD1.Name = "txtUD1"
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label174.Name = "Label174"
        Me.Label414 = New System.Windows.Forms.Label()
        Me.Label414.Name = "Label414"
        Me.Label432 = New System.Windows.Forms.Label()
        Me.Label432.Name = "Label432"
        Me.Label433 = New System.Windows.Forms.Label()
        Me.Label433.Name = "Label433"
        Me.txtBalance115AD = New System.Windows.Forms.TextBox()
        Me.txtBalance115AD.Name = "txtBalance115AD"
        Me.txtCostAcqWithoutIndx115AD = New System.Windows.Forms.TextBox()
        Me.txtCostAcqWithoutIndx115AD.Name = "txtCostAcqWithoutIndx115AD"
        Me.txtAcquisitionCost115AD = New System.Windows.Forms.TextBox()
        Me.txtAcquisitionCost115AD.Name = "txtAcquisitionCost115AD"
        Me.txtLTCGBeforelowerB1B2115AD = New System.Windows.Forms.TextBox()
        Me.txtLTCGBeforelowerB1B2115AD.Name = "txtLTCGBeforelowerB1B2115AD"
        Me.txtFairMktValueCapAst115AD = New System.Windows.Forms.TextBox()
        Me.txtFairMktValueCapAst115AD.Name = "txtFairMktValueCapAst115AD"
        Me.txtFullValueConsdr115AD = New System.Windows.Forms.TextBox()
        Me.txtFullValueConsdr115AD.Name = "txtFullValueConsdr115AD"
        Me.txtCostImprvWithoutIndx115AD = New System.Windows.Forms.TextBox()
        Me.txtCostImprvWithoutIndx115AD.Name = "txtCostImprvWithoutIndx115AD"
        Me.txtExpExclCnctTransfer115AD = New System.Windows.Forms.TextBox()
        Me.txtExpExclCnctTransfer115AD.Name = "txtExpExclCnctTransfer115AD"
        Me.txtDeductions115AD = New System.Windows.Forms.TextBox()
        Me.txtDeductions115AD.Name = "txtDeductions115AD"
        Me.txtSaleValue115AD = New System.Windows.Forms.TextBox()
        Me.txtSaleValue115AD.Name = "txtSaleValue115AD"
        Me.sprCG115AD = New FarPoint.Win.Spread.FpSpread()
        Me.sprCG115AD.Name = "sprCG115AD"
        Me.sprCG115AD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtBalance112A = New System.Windows.Forms.TextBox()
        Me.txtBalance112A.Name = "txtBalance112A"
        Me.txtCostAcqWithoutIndx112A = New System.Windows.Forms.TextBox()
        Me.txtCostAcqWithoutIndx112A.Name = "txtCostAcqWithoutIndx112A"
        Me.txtAcquisitionCost112A = New System.Windows.Forms.TextBox()
        Me.txtAcquisitionCost112A.Name = "txtAcquisitionCost112A"
        Me.txtLTCGBeforelowerB1B2112A = New System.Windows.Forms.TextBox()
        Me.txtLTCGBeforelowerB1B2112A.Name = "txtLTCGBeforelowerB1B2112A"
        Me.txtFairMktValueCapAst112A = New System.Windows.Forms.TextBox()
        Me.txtFairMktValueCapAst112A.Name = "txtFairMktValueCapAst112A"
        Me.txtFullValueConsdr112A = New System.Windows.Forms.TextBox()
        Me.txtFullValueConsdr112A.Name = "txtFullValueConsdr112A"
        Me.txtCostImprvWithoutIndx112A = New System.Windows.Forms.TextBox()
        Me.txtCostImprvWithoutIndx112A.Name = "txtCostImprvWithoutIndx112A"
        Me.txtExpExclCnctTransfer112A = New System.Windows.Forms.TextBox()
        Me.txtExpExclCnctTransfer112A.Name = "txtExpExclCnctTransfer112A"
        Me.txtDeductions112A = New System.Windows.Forms.TextBox()
        Me.txtDeductions112A.Name = "txtDeductions112A"
        Me.txtSaleValue112A = New System.Windows.Forms.TextBox()
        Me.txtSaleValue112A.Name = "txtSaleValue112A"
        Me.sprCG112A = New FarPoint.Win.Spread.FpSpread()
        Me.sprCG112A.Name = "sprCG112A"
        Me.sprCG112A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label195.Name = "Label195"
        Me.Label434 = New System.Windows.Forms.Label()
        Me.Label434.Name = "Label434"
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label115.Name = "Label115"
        Me.Label435 = New System.Windows.Forms.Label()
        Me.Label435.Name = "Label435"
        Me.SuspendLayout()
        Me.sprManagingCompany.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprManagingCompany_Sheet1})
        Me.sprManagingCompany_Sheet1.ColumnCount = 4
        Me.sprManagingCompany_Sheet1.RowCount = 5
        Me.sprManagingCompany.Size = New System.Drawing.Size(760, 160)
        Me.sprMemberInfo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMemberInfo_Sheet1})
        Me.sprMemberInfo_Sheet1.ColumnCount = 14
        Me.sprMemberInfo_Sheet1.RowCount = 5
        Me.sprMemberInfo.Size = New System.Drawing.Size(760, 160)
        Me.sprBusinessActivity.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusinessActivity_Sheet1})
        Me.sprBusinessActivity_Sheet1.ColumnCount = 4
        Me.sprBusinessActivity_Sheet1.RowCount = 5
        Me.sprBusinessActivity.Size = New System.Drawing.Size(760, 160)
        Me.sprSchICDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchICDS_Sheet1})
        Me.sprSchICDS_Sheet1.ColumnCount = 2
        Me.sprSchICDS_Sheet1.RowCount = 5
        Me.sprSchICDS.Size = New System.Drawing.Size(760, 160)
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI_Sheet1.ColumnCount = 6
        Me.sprPTI_Sheet1.RowCount = 5
        Me.sprPTI.Size = New System.Drawing.Size(760, 160)
        Me.sprSec160.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSec160_Sheet1})
        Me.sprSec160_Sheet1.ColumnCount = 2
        Me.sprSec160_Sheet1.RowCount = 8
        Me.sprSec160.Size = New System.Drawing.Size(760, 160)
        Me.sprAuditReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditReport_Sheet1})
        Me.sprAuditReport_Sheet1.ColumnCount = 4
        Me.sprAuditReport_Sheet1.RowCount = 5
        Me.sprAuditReport.Size = New System.Drawing.Size(760, 160)
        Me.sprBankForeign.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBankForeign_Sheet1})
        Me.sprBankForeign_Sheet1.ColumnCount = 4
        Me.sprBankForeign_Sheet1.RowCount = 5
        Me.sprBankForeign.Size = New System.Drawing.Size(760, 160)
        Me.sprOtherExemptDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherExemptDetails_Sheet1})
        Me.sprOtherExemptDetails_Sheet1.ColumnCount = 2
        Me.sprOtherExemptDetails_Sheet1.RowCount = 5
        Me.sprOtherExemptDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG_Sheet1})
        Me.sprSTCG_Sheet1.ColumnCount = 5
        Me.sprSTCG_Sheet1.RowCount = 59
        Me.sprSTCG.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG4_Sheet1})
        Me.sprSTCG4_Sheet1.ColumnCount = 10
        Me.sprSTCG4_Sheet1.RowCount = 5
        Me.sprSTCG4.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct52.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct52_Sheet1})
        Me.sprDeduct52_Sheet1.RowCount = 5
        Me.sprDeduct52.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct32.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct32_Sheet1})
        Me.sprDeduct32_Sheet1.RowCount = 5
        Me.sprDeduct32.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct31.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct31_Sheet1})
        Me.sprDeduct31_Sheet1.RowCount = 5
        Me.sprDeduct31.Size = New System.Drawing.Size(760, 160)
        Me.spr80P.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80P_Sheet1})
        Me.spr80P_Sheet1.ColumnCount = 3
        Me.spr80P_Sheet1.RowCount = 5
        Me.spr80P.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54GA_Sheet1})
        Me.sprCGDeduction54GA_Sheet1.ColumnCount = 8
        Me.sprCGDeduction54GA_Sheet1.RowCount = 5
        Me.sprCGDeduction54GA.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54G.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54G_Sheet1})
        Me.sprCGDeduction54G_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54G_Sheet1.RowCount = 5
        Me.sprCGDeduction54G.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54EE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54EE_Sheet1})
        Me.sprCGDeduction54EE_Sheet1.ColumnCount = 4
        Me.sprCGDeduction54EE_Sheet1.RowCount = 5
        Me.sprCGDeduction54EE.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54D.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54D_Sheet1})
        Me.sprCGDeduction54D_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54D_Sheet1.RowCount = 5
        Me.sprCGDeduction54D.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54B.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54B_Sheet1})
        Me.sprCGDeduction54B_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54B_Sheet1.RowCount = 5
        Me.sprCGDeduction54B.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct9.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct9_Sheet1})
        Me.sprDeduct9_Sheet1.ColumnCount = 10
        Me.sprDeduct9_Sheet1.RowCount = 5
        Me.sprDeduct9.Size = New System.Drawing.Size(760, 160)
        Me.sprTrading.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTrading_Sheet1})
        Me.sprTrading_Sheet1.ColumnCount = 7
        Me.sprTrading_Sheet1.RowCount = 42
        Me.sprTrading.Size = New System.Drawing.Size(760, 160)
        Me.sprManuAc.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprManuAc_Sheet1})
        Me.sprManuAc_Sheet1.ColumnCount = 7
        Me.sprManuAc_Sheet1.RowCount = 25
        Me.sprManuAc.Size = New System.Drawing.Size(760, 160)
        Me.sprUnlisted.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprUnlisted_Sheet1})
        Me.sprUnlisted_Sheet1.ColumnCount = 14
        Me.sprUnlisted_Sheet1.RowCount = 5
        Me.sprUnlisted.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCGLand.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCGLand_Sheet1})
        Me.sprSTCGLand_Sheet1.ColumnCount = 8
        Me.sprSTCGLand_Sheet1.RowCount = 10
        Me.sprSTCGLand.Size = New System.Drawing.Size(760, 160)
        Me.sprLTCGLand.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCGLand_Sheet1})
        Me.sprLTCGLand_Sheet1.RowCount = 5
        Me.sprLTCGLand.Size = New System.Drawing.Size(760, 160)
        Me.sprOSOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSOther_Sheet1})
        Me.sprOSOther_Sheet1.ColumnCount = 2
        Me.sprOSOther_Sheet1.RowCount = 5
        Me.sprOSOther.Size = New System.Drawing.Size(760, 160)
        Me.sprOSSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSSI_Sheet1})
        Me.sprOSSI_Sheet1.ColumnCount = 2
        Me.sprOSSI_Sheet1.RowCount = 5
        Me.sprOSSI.Size = New System.Drawing.Size(760, 160)
        Me.sprOS2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS2_Sheet1})
        Me.sprOS2_Sheet1.ColumnCount = 10
        Me.sprOS2_Sheet1.RowCount = 5
        Me.sprOS2.Size = New System.Drawing.Size(760, 160)
        Me.sprOSAccruDtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSAccruDtls_Sheet1})
        Me.sprOSAccruDtls_Sheet1.ColumnCount = 6
        Me.sprOSAccruDtls_Sheet1.RowCount = 5
        Me.sprOSAccruDtls.Size = New System.Drawing.Size(760, 160)
        Me.spr80GGA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GGA_Sheet1})
        Me.spr80GGA_Sheet1.ColumnCount = 11
        Me.spr80GGA_Sheet1.RowCount = 5
        Me.spr80GGA.Size = New System.Drawing.Size(760, 160)
        Me.spr80RA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80RA_Sheet1})
        Me.spr80RA_Sheet1.ColumnCount = 10
        Me.spr80RA_Sheet1.RowCount = 5
        Me.spr80RA.Size = New System.Drawing.Size(760, 160)
        Me.sprEIagri.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEIagri_Sheet1})
        Me.sprEIagri_Sheet1.ColumnCount = 5
        Me.sprEIagri_Sheet1.RowCount = 5
        Me.sprEIagri.Size = New System.Drawing.Size(760, 160)
        Me.sprEmtDTAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEmtDTAA_Sheet1})
        Me.sprEmtDTAA_Sheet1.ColumnCount = 7
        Me.sprEmtDTAA_Sheet1.RowCount = 5
        Me.sprEmtDTAA.Size = New System.Drawing.Size(760, 160)
        Me.sprSchITR2FA4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchITR2FA4_Sheet1})
        Me.sprSchITR2FA4_Sheet1.ColumnCount = 8
        Me.sprSchITR2FA4_Sheet1.RowCount = 5
        Me.sprSchITR2FA4.Size = New System.Drawing.Size(760, 160)
        Me.sprSchITR2FA3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchITR2FA3_Sheet1})
        Me.sprSchITR2FA3_Sheet1.ColumnCount = 12
        Me.sprSchITR2FA3_Sheet1.RowCount = 5
        Me.sprSchITR2FA3.Size = New System.Drawing.Size(760, 160)
        Me.sprSchITR2FA2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchITR2FA2_Sheet1})
        Me.sprSchITR2FA2_Sheet1.ColumnCount = 12
        Me.sprSchITR2FA2_Sheet1.RowCount = 5
        Me.sprSchITR2FA2.Size = New System.Drawing.Size(760, 160)
        Me.sprGST.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGST_Sheet1})
        Me.sprGST_Sheet1.ColumnCount = 2
        Me.sprGST_Sheet1.RowCount = 5
        Me.sprGST.Size = New System.Drawing.Size(760, 160)
        Me.sprSchIFPartenerDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchIFPartenerDetail_Sheet1})
        Me.sprSchIFPartenerDetail_Sheet1.ColumnCount = 7
        Me.sprSchIFPartenerDetail_Sheet1.RowCount = 5
        Me.sprSchIFPartenerDetail.Size = New System.Drawing.Size(760, 160)
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG_Sheet1.ColumnCount = 5
        Me.sprLTCG_Sheet1.RowCount = 99
        Me.sprLTCG.Size = New System.Drawing.Size(760, 160)
        Me.sprITRDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRDetails_Sheet1})
        Me.sprITRDetails_Sheet1.ColumnCount = 10
        Me.sprITRDetails_Sheet1.RowCount = 5
        Me.sprITRDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54EC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54EC_Sheet1})
        Me.sprCGDeduction54EC_Sheet1.ColumnCount = 4
        Me.sprCGDeduction54EC_Sheet1.RowCount = 5
        Me.sprCGDeduction54EC.Size = New System.Drawing.Size(760, 160)
        Me.sprAuditSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditSec_Sheet1})
        Me.sprAuditSec_Sheet1.ColumnCount = 2
        Me.sprAuditSec_Sheet1.RowCount = 5
        Me.sprAuditSec.Size = New System.Drawing.Size(760, 160)
        Me.sprBalanceSheet.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBalanceSheet_Sheet1})
        Me.sprBalanceSheet_Sheet1.ColumnCount = 8
        Me.sprBalanceSheet_Sheet1.RowCount = 128
        Me.sprBalanceSheet.Size = New System.Drawing.Size(760, 160)
        Me.sprPLAccount.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLAccount_Sheet1})
        Me.sprPLAccount_Sheet1.ColumnCount = 7
        Me.sprPLAccount_Sheet1.RowCount = 140
        Me.sprPLAccount.Size = New System.Drawing.Size(760, 160)
        Me.sprOI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOI_Sheet1})
        Me.sprOI_Sheet1.ColumnCount = 5
        Me.sprOI_Sheet1.RowCount = 107
        Me.sprOI.Size = New System.Drawing.Size(760, 160)
        Me.sprFinishedProduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFinishedProduct_Sheet1})
        Me.sprFinishedProduct_Sheet1.ColumnCount = 8
        Me.sprFinishedProduct_Sheet1.RowCount = 5
        Me.sprFinishedProduct.Size = New System.Drawing.Size(760, 160)
        Me.sprRawmaterial.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRawmaterial_Sheet1})
        Me.sprRawmaterial_Sheet1.ColumnCount = 10
        Me.sprRawmaterial_Sheet1.RowCount = 5
        Me.sprRawmaterial.Size = New System.Drawing.Size(760, 160)
        Me.sprGoodsTraded.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGoodsTraded_Sheet1})
        Me.sprGoodsTraded_Sheet1.ColumnCount = 7
        Me.sprGoodsTraded_Sheet1.RowCount = 5
        Me.sprGoodsTraded.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2CoOwnerProp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2CoOwnerProp_Sheet1})
        Me.sprITR2CoOwnerProp_Sheet1.ColumnCount = 4
        Me.sprITR2CoOwnerProp_Sheet1.RowCount = 5
        Me.sprITR2CoOwnerProp.Size = New System.Drawing.Size(760, 160)
        Me.sprBPSetOff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBPSetOff_Sheet1})
        Me.sprBPSetOff_Sheet1.ColumnCount = 5
        Me.sprBPSetOff_Sheet1.RowCount = 9
        Me.sprBPSetOff.Size = New System.Drawing.Size(760, 160)
        Me.sprSchBP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBP_Sheet1})
        Me.sprSchBP_Sheet1.ColumnCount = 6
        Me.sprSchBP_Sheet1.RowCount = 122
        Me.sprSchBP.Size = New System.Drawing.Size(760, 160)
        Me.sprDOA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDOA_Sheet1})
        Me.sprDOA_Sheet1.ColumnCount = 8
        Me.sprDOA_Sheet1.RowCount = 16
        Me.sprDOA.Size = New System.Drawing.Size(760, 160)
        Me.sprDPM.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDPM_Sheet1})
        Me.sprDPM_Sheet1.ColumnCount = 4
        Me.sprDPM_Sheet1.RowCount = 19
        Me.sprDPM.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduction35.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction35_Sheet1})
        Me.sprDeduction35_Sheet1.ColumnCount = 4
        Me.sprDeduction35_Sheet1.RowCount = 9
        Me.sprDeduction35.Size = New System.Drawing.Size(760, 160)
        Me.sprDCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDCG_Sheet1})
        Me.sprDCG_Sheet1.ColumnCount = 3
        Me.sprDCG_Sheet1.RowCount = 14
        Me.sprDCG.Size = New System.Drawing.Size(760, 160)
        Me.sprDEP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDEP_Sheet1})
        Me.sprDEP_Sheet1.ColumnCount = 3
        Me.sprDEP_Sheet1.RowCount = 14
        Me.sprDEP.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAG_Sheet1})
        Me.sprITR2SchFAG_Sheet1.ColumnCount = 11
        Me.sprITR2SchFAG_Sheet1.RowCount = 5
        Me.sprITR2SchFAG.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAF.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAF_Sheet1})
        Me.sprITR2SchFAF_Sheet1.ColumnCount = 17
        Me.sprITR2SchFAF_Sheet1.RowCount = 5
        Me.sprITR2SchFAF.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAE_Sheet1})
        Me.sprITR2SchFAE_Sheet1.ColumnCount = 13
        Me.sprITR2SchFAE_Sheet1.RowCount = 5
        Me.sprITR2SchFAE.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAD_Sheet1})
        Me.sprITR2SchFAD_Sheet1.ColumnCount = 12
        Me.sprITR2SchFAD_Sheet1.RowCount = 5
        Me.sprITR2SchFAD.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAC_Sheet1})
        Me.sprITR2SchFAC_Sheet1.ColumnCount = 12
        Me.sprITR2SchFAC_Sheet1.RowCount = 5
        Me.sprITR2SchFAC.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAB_Sheet1})
        Me.sprITR2SchFAB_Sheet1.ColumnCount = 14
        Me.sprITR2SchFAB_Sheet1.RowCount = 5
        Me.sprITR2SchFAB.Size = New System.Drawing.Size(760, 160)
        Me.sprSchITR2FAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchITR2FAA_Sheet1})
        Me.sprSchITR2FAA_Sheet1.ColumnCount = 11
        Me.sprSchITR2FAA_Sheet1.RowCount = 5
        Me.sprSchITR2FAA.Size = New System.Drawing.Size(760, 160)
        Me.sprSetOffCY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetOffCY_Sheet1})
        Me.sprSetOffCY_Sheet1.ColumnCount = 6
        Me.sprSetOffCY_Sheet1.RowCount = 7
        Me.sprSetOffCY.Size = New System.Drawing.Size(760, 160)
        Me.sprSetoffBfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetoffBfLosses_Sheet1})
        Me.sprSetoffBfLosses_Sheet1.ColumnCount = 6
        Me.sprSetoffBfLosses_Sheet1.RowCount = 17
        Me.sprSetoffBfLosses.Size = New System.Drawing.Size(760, 160)
        Me.sprSch10AA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch10AA_Sheet1})
        Me.sprSch10AA_Sheet1.ColumnCount = 2
        Me.sprSch10AA_Sheet1.RowCount = 5
        Me.sprSch10AA.Size = New System.Drawing.Size(760, 160)
        Me.sprSchUD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchUD_Sheet1})
        Me.sprSchUD_Sheet1.ColumnCount = 7
        Me.sprSchUD_Sheet1.RowCount = 5
        Me.sprSchUD.Size = New System.Drawing.Size(760, 160)
        Me.sprBfCfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBfCfLosses_Sheet1})
        Me.sprBfCfLosses_Sheet1.ColumnCount = 9
        Me.sprBfCfLosses_Sheet1.RowCount = 12
        Me.sprBfCfLosses.Size = New System.Drawing.Size(760, 160)
        Me.spr80GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GA_Sheet1})
        Me.spr80GA_Sheet1.ColumnCount = 10
        Me.spr80GA_Sheet1.RowCount = 5
        Me.spr80GA.Size = New System.Drawing.Size(760, 160)
        Me.spr80GD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GD_Sheet1})
        Me.spr80GD_Sheet1.ColumnCount = 10
        Me.spr80GD_Sheet1.RowCount = 5
        Me.spr80GD.Size = New System.Drawing.Size(760, 160)
        Me.spr80GC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GC_Sheet1})
        Me.spr80GC_Sheet1.ColumnCount = 10
        Me.spr80GC_Sheet1.RowCount = 5
        Me.spr80GC.Size = New System.Drawing.Size(760, 160)
        Me.spr80GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GB_Sheet1})
        Me.spr80GB_Sheet1.ColumnCount = 10
        Me.spr80GB_Sheet1.RowCount = 5
        Me.spr80GB.Size = New System.Drawing.Size(760, 160)
        Me.spr80ICIE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80ICIE_Sheet1})
        Me.spr80ICIE_Sheet1.ColumnCount = 3
        Me.spr80ICIE_Sheet1.RowCount = 13
        Me.spr80ICIE.Size = New System.Drawing.Size(760, 160)
        Me.sprSch80IB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IB_Sheet1})
        Me.sprSch80IB_Sheet1.ColumnCount = 3
        Me.sprSch80IB_Sheet1.RowCount = 12
        Me.sprSch80IB.Size = New System.Drawing.Size(760, 160)
        Me.sprSch80IA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IA_Sheet1})
        Me.sprSch80IA_Sheet1.ColumnCount = 3
        Me.sprSch80IA_Sheet1.RowCount = 6
        Me.sprSch80IA.Size = New System.Drawing.Size(760, 160)
        Me.sprSchAMTC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAMTC_Sheet1})
        Me.sprSchAMTC_Sheet1.ColumnCount = 6
        Me.sprSchAMTC_Sheet1.RowCount = 18
        Me.sprSchAMTC.Size = New System.Drawing.Size(760, 160)
        Me.sprSCHAMT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSCHAMT_Sheet1})
        Me.sprSCHAMT_Sheet1.ColumnCount = 4
        Me.sprSCHAMT_Sheet1.RowCount = 8
        Me.sprSCHAMT.Size = New System.Drawing.Size(760, 160)
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.ColumnCount = 7
        Me.sprTCS_Sheet1.RowCount = 5
        Me.sprTCS.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A_Sheet1.ColumnCount = 15
        Me.sprTDS16A_Sheet1.RowCount = 5
        Me.sprTDS16A.Size = New System.Drawing.Size(760, 160)
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax_Sheet1.ColumnCount = 5
        Me.sprAdvanceTax_Sheet1.RowCount = 5
        Me.sprAdvanceTax.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchdFSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdFSI_Sheet1})
        Me.sprITR2SchdFSI_Sheet1.ColumnCount = 9
        Me.sprITR2SchdFSI_Sheet1.RowCount = 5
        Me.sprITR2SchdFSI.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchdTR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdTR_Sheet1})
        Me.sprITR2SchdTR_Sheet1.ColumnCount = 6
        Me.sprITR2SchdTR_Sheet1.RowCount = 5
        Me.sprITR2SchdTR.Size = New System.Drawing.Size(760, 160)
        Me.sprCurrYearSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrYearSetoff_Sheet1})
        Me.sprCurrYearSetoff_Sheet1.ColumnCount = 6
        Me.sprCurrYearSetoff_Sheet1.RowCount = 17
        Me.sprCurrYearSetoff.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction_Sheet1.ColumnCount = 3
        Me.sprDeduction_Sheet1.RowCount = 5
        Me.sprDeduction.Size = New System.Drawing.Size(760, 160)
        Me.sprIncChargebleIT3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncChargebleIT3_Sheet1})
        Me.sprIncChargebleIT3_Sheet1.ColumnCount = 5
        Me.sprIncChargebleIT3_Sheet1.RowCount = 5
        Me.sprIncChargebleIT3.Size = New System.Drawing.Size(760, 160)
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.ColumnCount = 4
        Me.sprSchBA_Sheet1.RowCount = 5
        Me.sprSchBA.Size = New System.Drawing.Size(760, 160)
        Me.sprHouseProperty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHouseProperty_Sheet1})
        Me.sprHouseProperty_Sheet1.RowCount = 5
        Me.sprHouseProperty.Size = New System.Drawing.Size(760, 160)
        Me.sprTenantDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTenantDetails_Sheet1})
        Me.sprTenantDetails_Sheet1.ColumnCount = 3
        Me.sprTenantDetails_Sheet1.RowCount = 5
        Me.sprTenantDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS26QB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QB_Sheet1})
        Me.sprTDS26QB_Sheet1.ColumnCount = 15
        Me.sprTDS26QB_Sheet1.RowCount = 5
        Me.sprTDS26QB.Size = New System.Drawing.Size(760, 160)
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation_Sheet1.ColumnCount = 2
        Me.sprValidation_Sheet1.RowCount = 5
        Me.sprValidation.Size = New System.Drawing.Size(760, 160)
        Me.sprCGSetOffLOsses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOffLOsses_Sheet1})
        Me.sprCGSetOffLOsses_Sheet1.ColumnCount = 11
        Me.sprCGSetOffLOsses_Sheet1.RowCount = 10
        Me.sprCGSetOffLOsses.Size = New System.Drawing.Size(760, 160)
        Me.sprCG115AD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCG115AD_Sheet1})
        Me.sprCG115AD_Sheet1.ColumnCount = 15
        Me.sprCG115AD_Sheet1.RowCount = 5
        Me.sprCG115AD.Size = New System.Drawing.Size(760, 160)
        Me.sprCG112A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCG112A_Sheet1})
        Me.sprCG112A_Sheet1.ColumnCount = 15
        Me.sprCG112A_Sheet1.RowCount = 5
        Me.sprCG112A.Size = New System.Drawing.Size(760, 160)
        Me.cboSec44ABabYesNo.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboIncFrmMemberOfAop.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboForeignCompany.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboMemberChange.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboBankFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboCapacity.Items.AddRange(New Object() {"S-Self", "R-Representative"})
        Me.cboTR.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboStatus.Items.AddRange(New Object() {"", "Firm", "Local authority", "Co-op bank", "Co-op society", "Limited Liability Partner", "Private Discretionary Trust", "Any other AOP/BOI", "Artificial juridical person"})
        Me.cboReturnCode.Items.AddRange(New Object() {"", "17-Revised Return-139(5)", "17", "18", "11-On or Before due date-139(1)", "12-After due date-139(4)", "13-In Response to Notice-u/s 142(1)", "14-In Response to Notice-u/s 148", "16-Response to Notice-u/s 153C r/w153A", "18-Response to Notice-u/s 139(9)", "19-Modified Return-92CD", "20-u/s 119(2)(b)", "15-In Response to Notice-u/s 153A", "119(2)(b)"})
        Me.cboResStatus.Items.AddRange(New Object() {"", "Non-Resident", "R-NOR", "Resident"})
        Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised", "Rectification", "Defective Return u/s139(9)"})
        Me.cboCountry.Items.AddRange(New Object() {"", "India"})
        Me.cboFPI.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYNOutsideIndia.Items.AddRange(New Object() {"Yes", "YES", "No"})
        Me.cboAccountant.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cbo92E.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboSec44AAYesNo.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.mnuInsertRow.Text = "mnuInsertRow"
        Me.mnuDeleteRow.Text = "mnuDeleteRow"
        Me.mnuPreview.Text = "mnuPreview"
        Me.mnuPrint.Text = "mnuPrint"
        Me.DeleteRowToolStripMenuItem.Text = "DeleteRowToolStripMenuItem"
        Me.mnuOption.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsertRow, Me.mnuDeleteRow, Me.mnuPreview, Me.mnuPrint, Me.DeleteRowToolStripMenuItem})
        Dim pnlJobs As New System.Windows.Forms.FlowLayoutPanel()
        pnlJobs.Dock = System.Windows.Forms.DockStyle.Top
        pnlJobs.Height = 80
        Me.PicDSC.Size = New System.Drawing.Size(32, 32)
        Me.PicDSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicDSC", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicDSC)
        Me.picFin.Size = New System.Drawing.Size(32, 32)
        Me.picFin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "picFin", .AutoSize = True})
        pnlJobs.Controls.Add(Me.picFin)
        Me.PicNonEReturnAckno.Size = New System.Drawing.Size(32, 32)
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicNonEReturnAckno", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicNonEReturnAckno)
        Me.picValidateXML.Size = New System.Drawing.Size(32, 32)
        Me.picValidateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "picValidateXML", .AutoSize = True})
        pnlJobs.Controls.Add(Me.picValidateXML)
        Me.PicPrint.Size = New System.Drawing.Size(32, 32)
        Me.PicPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicPrint", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicPrint)
        Me.PicFillFrmComputation.Size = New System.Drawing.Size(32, 32)
        Me.PicFillFrmComputation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicFillFrmComputation", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicFillFrmComputation)
        Me.PicValidateData.Size = New System.Drawing.Size(32, 32)
        Me.PicValidateData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicValidateData", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicValidateData)
        Me.PicUploadReturn.Size = New System.Drawing.Size(32, 32)
        Me.PicUploadReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicUploadReturn", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicUploadReturn)
        Me.PicImportXML.Size = New System.Drawing.Size(32, 32)
        Me.PicImportXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicImportXML", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicImportXML)
        Me.PicGenerateXML.Size = New System.Drawing.Size(32, 32)
        Me.PicGenerateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicGenerateXML", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicGenerateXML)
        Me.PicPreview.Size = New System.Drawing.Size(32, 32)
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicPreview", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicPreview)
        Me.PicSave.Size = New System.Drawing.Size(32, 32)
        Me.PicSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicSave", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicSave)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.TabPages.Add(Me.TabPage6)
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage28)
        Me.TabPage28.Text = "TabPage28"
        Me.TabPage28.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage29)
        Me.TabPage29.Text = "TabPage29"
        Me.TabPage29.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage30)
        Me.TabPage30.Text = "TabPage30"
        Me.TabPage30.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage10)
        Me.TabPage10.Text = "TabPage10"
        Me.TabPage10.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage22)
        Me.TabPage22.Text = "TabPage22"
        Me.TabPage22.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage21)
        Me.TabPage21.Text = "TabPage21"
        Me.TabPage21.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage11)
        Me.TabPage11.Text = "TabPage11"
        Me.TabPage11.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage12)
        Me.TabPage12.Text = "TabPage12"
        Me.TabPage12.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage13)
        Me.TabPage13.Text = "TabPage13"
        Me.TabPage13.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage18)
        Me.TabPage18.Text = "TabPage18"
        Me.TabPage18.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage14)
        Me.TabPage14.Text = "TabPage14"
        Me.TabPage14.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage3)
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage19)
        Me.TabPage19.Text = "TabPage19"
        Me.TabPage19.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage24)
        Me.TabPage24.Text = "TabPage24"
        Me.TabPage24.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage25)
        Me.TabPage25.Text = "TabPage25"
        Me.TabPage25.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage26)
        Me.TabPage26.Text = "TabPage26"
        Me.TabPage26.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage27)
        Me.TabPage27.Text = "TabPage27"
        Me.TabPage27.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage2)
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage4)
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage5)
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage8)
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage20)
        Me.TabPage20.Text = "TabPage20"
        Me.TabPage20.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage17)
        Me.TabPage17.Text = "TabPage17"
        Me.TabPage17.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage15)
        Me.TabPage15.Text = "TabPage15"
        Me.TabPage15.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage16)
        Me.TabPage16.Text = "TabPage16"
        Me.TabPage16.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage7)
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage9)
        Me.TabPage9.Text = "TabPage9"
        Me.TabPage9.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage23)
        Me.TabPage23.Text = "TabPage23"
        Me.TabPage23.AutoScroll = True
        Dim tabOther As New System.Windows.Forms.TabPage("Other fields")
        Me.TabControl1.TabPages.Add(tabOther)
        Dim flw0 As New System.Windows.Forms.FlowLayoutPanel()
        flw0.Dock = System.Windows.Forms.DockStyle.Fill
        flw0.AutoScroll = True
        tabOther.Controls.Add(flw0)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditorMembershipNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditorMembershipNo)
        flw0.SetFlowBreak(Me.txtAuditorMembershipNo, True)
        Me.Label293.AutoSize = True
        flw0.Controls.Add(Me.Label293)
        Me.Label294.AutoSize = True
        flw0.Controls.Add(Me.Label294)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditorNameProprietorshipFirm", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditorNameProprietorshipFirm)
        flw0.SetFlowBreak(Me.txtAuditorNameProprietorshipFirm, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSec44ABabYesNo", .AutoSize = True})
        flw0.Controls.Add(Me.cboSec44ABabYesNo)
        flw0.SetFlowBreak(Me.cboSec44ABabYesNo, True)
        Me.Label295.AutoSize = True
        flw0.Controls.Add(Me.Label295)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskAuditorPAN", .AutoSize = True})
        flw0.Controls.Add(Me.mskAuditorPAN)
        flw0.SetFlowBreak(Me.mskAuditorPAN, True)
        Me.Label296.AutoSize = True
        flw0.Controls.Add(Me.Label296)
        Me.Label297.AutoSize = True
        flw0.Controls.Add(Me.Label297)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskDateofAuditReport1", .AutoSize = True})
        flw0.Controls.Add(Me.mskDateofAuditReport1)
        flw0.SetFlowBreak(Me.mskDateofAuditReport1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskFurnishingDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskFurnishingDate)
        flw0.SetFlowBreak(Me.mskFurnishingDate, True)
        Me.Label298.AutoSize = True
        flw0.Controls.Add(Me.Label298)
        Me.Label72.AutoSize = True
        flw0.Controls.Add(Me.Label72)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalRenumeration", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalRenumeration)
        flw0.SetFlowBreak(Me.txtTotalRenumeration, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprManagingCompany", .AutoSize = True})
        flw0.Controls.Add(Me.sprManagingCompany)
        flw0.SetFlowBreak(Me.sprManagingCompany, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboIncFrmMemberOfAop", .AutoSize = True})
        flw0.Controls.Add(Me.cboIncFrmMemberOfAop)
        flw0.SetFlowBreak(Me.cboIncFrmMemberOfAop, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskShareAOP", .AutoSize = True})
        flw0.Controls.Add(Me.mskShareAOP)
        flw0.SetFlowBreak(Me.mskShareAOP, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboForeignCompany", .AutoSize = True})
        flw0.Controls.Add(Me.cboForeignCompany)
        flw0.SetFlowBreak(Me.cboForeignCompany, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboMemberChange", .AutoSize = True})
        flw0.Controls.Add(Me.cboMemberChange)
        flw0.SetFlowBreak(Me.cboMemberChange, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprMemberInfo", .AutoSize = True})
        flw0.Controls.Add(Me.sprMemberInfo)
        flw0.SetFlowBreak(Me.sprMemberInfo, True)
        Me.Label299.AutoSize = True
        flw0.Controls.Add(Me.Label299)
        Me.Label300.AutoSize = True
        flw0.Controls.Add(Me.Label300)
        Me.Label301.AutoSize = True
        flw0.Controls.Add(Me.Label301)
        Me.Label302.AutoSize = True
        flw0.Controls.Add(Me.Label302)
        Me.Label303.AutoSize = True
        flw0.Controls.Add(Me.Label303)
        Me.Label304.AutoSize = True
        flw0.Controls.Add(Me.Label304)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBusinessActivity", .AutoSize = True})
        flw0.Controls.Add(Me.sprBusinessActivity)
        flw0.SetFlowBreak(Me.sprBusinessActivity, True)
        Me.Label305.AutoSize = True
        flw0.Controls.Add(Me.Label305)
        Me.Label306.AutoSize = True
        flw0.Controls.Add(Me.Label306)
        Me.Label349.AutoSize = True
        flw0.Controls.Add(Me.Label349)
        Me.Label351.AutoSize = True
        flw0.Controls.Add(Me.Label351)
        Me.Label353.AutoSize = True
        flw0.Controls.Add(Me.Label353)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchICDS", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchICDS)
        flw0.SetFlowBreak(Me.sprSchICDS, True)
        Me.Label71.AutoSize = True
        flw0.Controls.Add(Me.Label71)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchPTIIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchPTIIncome)
        flw0.SetFlowBreak(Me.txtSchPTIIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchPTITDS", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchPTITDS)
        flw0.SetFlowBreak(Me.txtSchPTITDS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPTI", .AutoSize = True})
        flw0.Controls.Add(Me.sprPTI)
        flw0.SetFlowBreak(Me.sprPTI, True)
        Me.Label177.AutoSize = True
        flw0.Controls.Add(Me.Label177)
        Me.Label287.AutoSize = True
        flw0.Controls.Add(Me.Label287)
        Me.Label286.AutoSize = True
        flw0.Controls.Add(Me.Label286)
        Me.Label279.AutoSize = True
        flw0.Controls.Add(Me.Label279)
        Me.Label289.AutoSize = True
        flw0.Controls.Add(Me.Label289)
        Me.Label285.AutoSize = True
        flw0.Controls.Add(Me.Label285)
        Me.Label282.AutoSize = True
        flw0.Controls.Add(Me.Label282)
        Me.Label281.AutoSize = True
        flw0.Controls.Add(Me.Label281)
        Me.Label280.AutoSize = True
        flw0.Controls.Add(Me.Label280)
        Me.Label283.AutoSize = True
        flw0.Controls.Add(Me.Label283)
        Me.Label284.AutoSize = True
        flw0.Controls.Add(Me.Label284)
        Me.Label350.AutoSize = True
        flw0.Controls.Add(Me.Label350)
        Me.lblDITLogin.AutoSize = True
        flw0.Controls.Add(Me.lblDITLogin)
        Me.Label354.AutoSize = True
        flw0.Controls.Add(Me.Label354)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditFirmRegNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditFirmRegNo)
        flw0.SetFlowBreak(Me.txtAuditFirmRegNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSec160", .AutoSize = True})
        flw0.Controls.Add(Me.sprSec160)
        flw0.SetFlowBreak(Me.sprSec160, True)
        Me.Label355.AutoSize = True
        flw0.Controls.Add(Me.Label355)
        Me.Label356.AutoSize = True
        flw0.Controls.Add(Me.Label356)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBP115BBF", .AutoSize = True})
        flw0.Controls.Add(Me.txtBP115BBF)
        flw0.SetFlowBreak(Me.txtBP115BBF, True)
        Me.Label357.AutoSize = True
        flw0.Controls.Add(Me.Label357)
        Me.Label358.AutoSize = True
        flw0.Controls.Add(Me.Label358)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotSurcharge)
        flw0.SetFlowBreak(Me.txtTotSurcharge, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSur25", .AutoSize = True})
        flw0.Controls.Add(Me.txtSur25)
        flw0.SetFlowBreak(Me.txtSur25, True)
        Me.Label360.AutoSize = True
        flw0.Controls.Add(Me.Label360)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAuditReport", .AutoSize = True})
        flw0.Controls.Add(Me.sprAuditReport)
        flw0.SetFlowBreak(Me.sprAuditReport, True)
        Me.Label362.AutoSize = True
        flw0.Controls.Add(Me.Label362)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboBankFlag", .AutoSize = True})
        flw0.Controls.Add(Me.cboBankFlag)
        flw0.SetFlowBreak(Me.cboBankFlag, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBankForeign", .AutoSize = True})
        flw0.Controls.Add(Me.sprBankForeign)
        flw0.SetFlowBreak(Me.sprBankForeign, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "msk92E", .AutoSize = True})
        flw0.Controls.Add(Me.msk92E)
        flw0.SetFlowBreak(Me.msk92E, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "chk92E", .AutoSize = True})
        flw0.Controls.Add(Me.chk92E)
        flw0.SetFlowBreak(Me.chk92E, True)
        Me.Label364.AutoSize = True
        flw0.Controls.Add(Me.Label364)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSubStatus", .AutoSize = True})
        flw0.Controls.Add(Me.cboSubStatus)
        flw0.SetFlowBreak(Me.cboSubStatus, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtZipCode", .AutoSize = True})
        flw0.Controls.Add(Me.txtZipCode)
        flw0.SetFlowBreak(Me.txtZipCode, True)
        Me.Label361.AutoSize = True
        flw0.Controls.Add(Me.Label361)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOtherExemptDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprOtherExemptDetails)
        flw0.SetFlowBreak(Me.sprOtherExemptDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCountryCodeMobileNo1", .AutoSize = True})
        flw0.Controls.Add(Me.txtCountryCodeMobileNo1)
        flw0.SetFlowBreak(Me.txtCountryCodeMobileNo1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCountryCodeMobileNo2", .AutoSize = True})
        flw0.Controls.Add(Me.txtCountryCodeMobileNo2)
        flw0.SetFlowBreak(Me.txtCountryCodeMobileNo2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnBussMaster", .AutoSize = True})
        flw0.Controls.Add(Me.btnBussMaster)
        flw0.SetFlowBreak(Me.btnBussMaster, True)
        Me.Label366.AutoSize = True
        flw0.Controls.Add(Me.Label366)
        Me.Label367.AutoSize = True
        flw0.Controls.Add(Me.Label367)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGDTAARate", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGDTAARate)
        flw0.SetFlowBreak(Me.txtLTCGDTAARate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGDTAARate", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGDTAARate)
        flw0.SetFlowBreak(Me.txtSTCGDTAARate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG)
        flw0.SetFlowBreak(Me.sprSTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalCGSTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalCGSTCG)
        flw0.SetFlowBreak(Me.txtTotalCGSTCG, True)
        Me.Label207.AutoSize = True
        flw0.Controls.Add(Me.Label207)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlSTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.pnlSTCG4)
        flw0.SetFlowBreak(Me.pnlSTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSTCGDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSTCGDTAA)
        flw0.SetFlowBreak(Me.txtTotalSTCGDTAA, True)
        Me.Label368.AutoSize = True
        flw0.Controls.Add(Me.Label368)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGSpecialRateIndiaDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGSpecialRateIndiaDTAA)
        flw0.SetFlowBreak(Me.txtSTCGSpecialRateIndiaDTAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGNotChargeableToTaxDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGNotChargeableToTaxDTAA)
        flw0.SetFlowBreak(Me.txtSTCGNotChargeableToTaxDTAA, True)
        Me.Label369.AutoSize = True
        flw0.Controls.Add(Me.Label369)
        Me.Label370.AutoSize = True
        flw0.Controls.Add(Me.Label370)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG4)
        flw0.SetFlowBreak(Me.sprSTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.btnSTCG4)
        flw0.SetFlowBreak(Me.btnSTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGSpecialRateIndiaDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGSpecialRateIndiaDTAA)
        flw0.SetFlowBreak(Me.txtLTCGSpecialRateIndiaDTAA, True)
        Me.Label371.AutoSize = True
        flw0.Controls.Add(Me.Label371)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGNotChargeableTaxDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGNotChargeableTaxDTAA)
        flw0.SetFlowBreak(Me.txtLTCGNotChargeableTaxDTAA, True)
        Me.Label372.AutoSize = True
        flw0.Controls.Add(Me.Label372)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalLTCGDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalLTCGDTAA)
        flw0.SetFlowBreak(Me.txtTotalLTCGDTAA, True)
        Me.Label373.AutoSize = True
        flw0.Controls.Add(Me.Label373)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel2", .AutoSize = True})
        flw0.Controls.Add(Me.Panel2)
        flw0.SetFlowBreak(Me.Panel2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG52", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG52)
        flw0.SetFlowBreak(Me.pnlLTCG52, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG52", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG52)
        flw0.SetFlowBreak(Me.btnLTCG52, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct52", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct52)
        flw0.SetFlowBreak(Me.sprDeduct52, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG51", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG51)
        flw0.SetFlowBreak(Me.pnlLTCG51, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG51", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG51)
        flw0.SetFlowBreak(Me.btnLTCG51, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG32", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG32)
        flw0.SetFlowBreak(Me.pnlLTCG32, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG32", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG32)
        flw0.SetFlowBreak(Me.btnLTCG32, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct32", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct32)
        flw0.SetFlowBreak(Me.sprDeduct32, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG31", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG31)
        flw0.SetFlowBreak(Me.pnlLTCG31, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG31", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG31)
        flw0.SetFlowBreak(Me.btnLTCG31, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct31", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct31)
        flw0.SetFlowBreak(Me.sprDeduct31, True)
        Me.Label374.AutoSize = True
        flw0.Controls.Add(Me.Label374)
        Me.Label375.AutoSize = True
        flw0.Controls.Add(Me.Label375)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG9", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG9)
        flw0.SetFlowBreak(Me.pnlLTCG9, True)
        Me.Label376.AutoSize = True
        flw0.Controls.Add(Me.Label376)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox30", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox30)
        flw0.SetFlowBreak(Me.TextBox30, True)
        Me.Label377.AutoSize = True
        flw0.Controls.Add(Me.Label377)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox31", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox31)
        flw0.SetFlowBreak(Me.TextBox31, True)
        Me.Label378.AutoSize = True
        flw0.Controls.Add(Me.Label378)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG9", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG9)
        flw0.SetFlowBreak(Me.btnLTCG9, True)
        Me.Label352.AutoSize = True
        flw0.Controls.Add(Me.Label352)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchICDSTotalNegative", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchICDSTotalNegative)
        flw0.SetFlowBreak(Me.txtSchICDSTotalNegative, True)
        Me.Label384.AutoSize = True
        flw0.Controls.Add(Me.Label384)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchICDSTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchICDSTotal)
        flw0.SetFlowBreak(Me.txtSchICDSTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80P", .AutoSize = True})
        flw0.Controls.Add(Me.spr80P)
        flw0.SetFlowBreak(Me.spr80P, True)
        Me.Label266.AutoSize = True
        flw0.Controls.Add(Me.Label266)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80PTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txt80PTotal)
        flw0.SetFlowBreak(Me.txt80PTotal, True)
        Me.Label268.AutoSize = True
        flw0.Controls.Add(Me.Label268)
        Me.Label385.AutoSize = True
        flw0.Controls.Add(Me.Label385)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234F", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234F)
        flw0.SetFlowBreak(Me.txtInt234F, True)
        Me.Label143.AutoSize = True
        flw0.Controls.Add(Me.Label143)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54GA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54GA)
        flw0.SetFlowBreak(Me.txtTotalDeduction54GA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54GA", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54GA)
        flw0.SetFlowBreak(Me.sprCGDeduction54GA, True)
        Me.Label388.AutoSize = True
        flw0.Controls.Add(Me.Label388)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54G", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54G)
        flw0.SetFlowBreak(Me.txtTotalDeduction54G, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54G", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54G)
        flw0.SetFlowBreak(Me.sprCGDeduction54G, True)
        Me.Label390.AutoSize = True
        flw0.Controls.Add(Me.Label390)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54EE", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54EE)
        flw0.SetFlowBreak(Me.txtTotalDeduction54EE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54EE", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54EE)
        flw0.SetFlowBreak(Me.sprCGDeduction54EE, True)
        Me.Label394.AutoSize = True
        flw0.Controls.Add(Me.Label394)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54D", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54D)
        flw0.SetFlowBreak(Me.txtTotalDeduction54D, True)
        Me.Label397.AutoSize = True
        flw0.Controls.Add(Me.Label397)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54D", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54D)
        flw0.SetFlowBreak(Me.sprCGDeduction54D, True)
        Me.Label398.AutoSize = True
        flw0.Controls.Add(Me.Label398)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54B", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54B)
        flw0.SetFlowBreak(Me.txtTotalDeduction54B, True)
        Me.Label399.AutoSize = True
        flw0.Controls.Add(Me.Label399)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54B", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54B)
        flw0.SetFlowBreak(Me.sprCGDeduction54B, True)
        Me.Label400.AutoSize = True
        flw0.Controls.Add(Me.Label400)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeductClaim", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeductClaim)
        flw0.SetFlowBreak(Me.txtTotalDeductClaim, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct9", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct9)
        flw0.SetFlowBreak(Me.sprDeduct9, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSavePL", .AutoSize = True})
        flw0.Controls.Add(Me.btnSavePL)
        flw0.SetFlowBreak(Me.btnSavePL, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "chkAutoCalculatrDEM", .AutoSize = True})
        flw0.Controls.Add(Me.chkAutoCalculatrDEM)
        flw0.SetFlowBreak(Me.chkAutoCalculatrDEM, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSaveToComputation", .AutoSize = True})
        flw0.Controls.Add(Me.btnSaveToComputation)
        flw0.SetFlowBreak(Me.btnSaveToComputation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTrading", .AutoSize = True})
        flw0.Controls.Add(Me.sprTrading)
        flw0.SetFlowBreak(Me.sprTrading, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprManuAc", .AutoSize = True})
        flw0.Controls.Add(Me.sprManuAc)
        flw0.SetFlowBreak(Me.sprManuAc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprUnlisted", .AutoSize = True})
        flw0.Controls.Add(Me.sprUnlisted)
        flw0.SetFlowBreak(Me.sprUnlisted, True)
        Me.Label401.AutoSize = True
        flw0.Controls.Add(Me.Label401)
        Me.Label139.AutoSize = True
        flw0.Controls.Add(Me.Label139)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHPArrears", .AutoSize = True})
        flw0.Controls.Add(Me.txtHPArrears)
        flw0.SetFlowBreak(Me.txtHPArrears, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCGLand", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCGLand)
        flw0.SetFlowBreak(Me.sprSTCGLand, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprLTCGLand", .AutoSize = True})
        flw0.Controls.Add(Me.sprLTCGLand)
        flw0.SetFlowBreak(Me.sprLTCGLand, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSOthers", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSOthers)
        flw0.SetFlowBreak(Me.txtOSOthers, True)
        Me.Label150.AutoSize = True
        flw0.Controls.Add(Me.Label150)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherGrossIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherGrossIncome)
        flw0.SetFlowBreak(Me.txtOtherGrossIncome, True)
        Me.Label175.AutoSize = True
        flw0.Controls.Add(Me.Label175)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOSOther", .AutoSize = True})
        flw0.Controls.Add(Me.sprOSOther)
        flw0.SetFlowBreak(Me.sprOSOther, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtanyotherpropinadeqcons562x", .AutoSize = True})
        flw0.Controls.Add(Me.txtanyotherpropinadeqcons562x)
        flw0.SetFlowBreak(Me.txtanyotherpropinadeqcons562x, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtanyotherpropwithoutcons562x", .AutoSize = True})
        flw0.Controls.Add(Me.txtanyotherpropwithoutcons562x)
        flw0.SetFlowBreak(Me.txtanyotherpropwithoutcons562x, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtimmovpropinadeqcons562x", .AutoSize = True})
        flw0.Controls.Add(Me.txtimmovpropinadeqcons562x)
        flw0.SetFlowBreak(Me.txtimmovpropinadeqcons562x, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtimmovpropwithoutcons562x", .AutoSize = True})
        flw0.Controls.Add(Me.txtimmovpropwithoutcons562x)
        flw0.SetFlowBreak(Me.txtimmovpropwithoutcons562x, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSaggrtvaluewithoutcons562x", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSaggrtvaluewithoutcons562x)
        flw0.SetFlowBreak(Me.txtOSaggrtvaluewithoutcons562x, True)
        Me.Label67.AutoSize = True
        flw0.Controls.Add(Me.Label67)
        Me.Label101.AutoSize = True
        flw0.Controls.Add(Me.Label101)
        Me.Label138.AutoSize = True
        flw0.Controls.Add(Me.Label138)
        Me.Label144.AutoSize = True
        flw0.Controls.Add(Me.Label144)
        Me.Label145.AutoSize = True
        flw0.Controls.Add(Me.Label145)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTot562x", .AutoSize = True})
        flw0.Controls.Add(Me.txtTot562x)
        flw0.SetFlowBreak(Me.txtTot562x, True)
        Me.Label146.AutoSize = True
        flw0.Controls.Add(Me.Label146)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSPassInc", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSPassInc)
        flw0.SetFlowBreak(Me.txtOSPassInc, True)
        Me.Label147.AutoSize = True
        flw0.Controls.Add(Me.Label147)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSotherinterest", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSotherinterest)
        flw0.SetFlowBreak(Me.txtOSotherinterest, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSTaxRefund", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSTaxRefund)
        flw0.SetFlowBreak(Me.txtOSTaxRefund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSTermDeposit", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSTermDeposit)
        flw0.SetFlowBreak(Me.txtOSTermDeposit, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSbnksaving", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSbnksaving)
        flw0.SetFlowBreak(Me.txtOSbnksaving, True)
        Me.Label148.AutoSize = True
        flw0.Controls.Add(Me.Label148)
        Me.Label149.AutoSize = True
        flw0.Controls.Add(Me.Label149)
        Me.Label151.AutoSize = True
        flw0.Controls.Add(Me.Label151)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDividendsIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtDividendsIncome)
        flw0.SetFlowBreak(Me.txtDividendsIncome, True)
        Me.Label152.AutoSize = True
        flw0.Controls.Add(Me.Label152)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInterestIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtInterestIncome)
        flw0.SetFlowBreak(Me.txtInterestIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRentalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtRentalIncome)
        flw0.SetFlowBreak(Me.txtRentalIncome, True)
        Me.Label153.AutoSize = True
        flw0.Controls.Add(Me.Label153)
        Me.Label154.AutoSize = True
        flw0.Controls.Add(Me.Label154)
        Me.Label156.AutoSize = True
        flw0.Controls.Add(Me.Label156)
        Me.Label157.AutoSize = True
        flw0.Controls.Add(Me.Label157)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS_SI_PassIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS_SI_PassIncome)
        flw0.SetFlowBreak(Me.txtOS_SI_PassIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS69D", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS69D)
        flw0.SetFlowBreak(Me.txtOS69D, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSTotSI", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSTotSI)
        flw0.SetFlowBreak(Me.txtOSTotSI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS68", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS68)
        flw0.SetFlowBreak(Me.txtOS68, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS69", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS69)
        flw0.SetFlowBreak(Me.txtOS69, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS69A", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS69A)
        flw0.SetFlowBreak(Me.txtOS69A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS69B", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS69B)
        flw0.SetFlowBreak(Me.txtOS69B, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS69C", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS69C)
        flw0.SetFlowBreak(Me.txtOS69C, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSTot115BBE", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSTot115BBE)
        flw0.SetFlowBreak(Me.txtOSTot115BBE, True)
        Me.Label158.AutoSize = True
        flw0.Controls.Add(Me.Label158)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOSSI", .AutoSize = True})
        flw0.Controls.Add(Me.sprOSSI)
        flw0.SetFlowBreak(Me.sprOSSI, True)
        Me.Label159.AutoSize = True
        flw0.Controls.Add(Me.Label159)
        Me.Label160.AutoSize = True
        flw0.Controls.Add(Me.Label160)
        Me.Label161.AutoSize = True
        flw0.Controls.Add(Me.Label161)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSPFTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSPFTax)
        flw0.SetFlowBreak(Me.txtOSPFTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSPFIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSPFIncome)
        flw0.SetFlowBreak(Me.txtOSPFIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSPFAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSPFAY)
        flw0.SetFlowBreak(Me.txtOSPFAY, True)
        Me.Label216.AutoSize = True
        flw0.Controls.Add(Me.Label216)
        Me.Label232.AutoSize = True
        flw0.Controls.Add(Me.Label232)
        Me.Label233.AutoSize = True
        flw0.Controls.Add(Me.Label233)
        Me.Label234.AutoSize = True
        flw0.Controls.Add(Me.Label234)
        Me.Label235.AutoSize = True
        flw0.Controls.Add(Me.Label235)
        Me.Label236.AutoSize = True
        flw0.Controls.Add(Me.Label236)
        Me.Label256.AutoSize = True
        flw0.Controls.Add(Me.Label256)
        Me.Label359.AutoSize = True
        flw0.Controls.Add(Me.Label359)
        Me.Label379.AutoSize = True
        flw0.Controls.Add(Me.Label379)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChrgAtSpecialRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChrgAtSpecialRate)
        flw0.SetFlowBreak(Me.txtIncChrgAtSpecialRate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtWinningFromLotteries", .AutoSize = True})
        flw0.Controls.Add(Me.txtWinningFromLotteries)
        flw0.SetFlowBreak(Me.txtWinningFromLotteries, True)
        Me.Label380.AutoSize = True
        flw0.Controls.Add(Me.Label380)
        Me.Label381.AutoSize = True
        flw0.Controls.Add(Me.Label381)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOS2", .AutoSize = True})
        flw0.Controls.Add(Me.sprOS2)
        flw0.SetFlowBreak(Me.sprOS2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtDTAA)
        flw0.SetFlowBreak(Me.txtDTAA, True)
        Me.Label382.AutoSize = True
        flw0.Controls.Add(Me.Label382)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOSAccruDtls", .AutoSize = True})
        flw0.Controls.Add(Me.sprOSAccruDtls)
        flw0.SetFlowBreak(Me.sprOSAccruDtls, True)
        Me.Label383.AutoSize = True
        flw0.Controls.Add(Me.Label383)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed59RaceHor", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed59RaceHor)
        flw0.SetFlowBreak(Me.txtOSDed59RaceHor, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed58RaceHor", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed58RaceHor)
        flw0.SetFlowBreak(Me.txtOSDed58RaceHor, True)
        Me.Label386.AutoSize = True
        flw0.Controls.Add(Me.Label386)
        Me.Label391.AutoSize = True
        flw0.Controls.Add(Me.Label391)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed59", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed59)
        flw0.SetFlowBreak(Me.txtOSDed59, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed58", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed58)
        flw0.SetFlowBreak(Me.txtOSDed58, True)
        Me.Label392.AutoSize = True
        flw0.Controls.Add(Me.Label392)
        Me.Label395.AutoSize = True
        flw0.Controls.Add(Me.Label395)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherSourceIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherSourceIncome)
        flw0.SetFlowBreak(Me.txtOtherSourceIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalanceRaceHorseIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalanceRaceHorseIncome)
        flw0.SetFlowBreak(Me.txtBalanceRaceHorseIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductionSec57RaceHorse", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductionSec57RaceHorse)
        flw0.SetFlowBreak(Me.txtDeductionSec57RaceHorse, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReceiptRaceHorse", .AutoSize = True})
        flw0.Controls.Add(Me.txtReceiptRaceHorse)
        flw0.SetFlowBreak(Me.txtReceiptRaceHorse, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherIncomeOthSource", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherIncomeOthSource)
        flw0.SetFlowBreak(Me.txtOtherIncomeOthSource, True)
        Me.Label396.AutoSize = True
        flw0.Controls.Add(Me.Label396)
        Me.Label402.AutoSize = True
        flw0.Controls.Add(Me.Label402)
        Me.Label403.AutoSize = True
        flw0.Controls.Add(Me.Label403)
        Me.Label404.AutoSize = True
        flw0.Controls.Add(Me.Label404)
        Me.Label405.AutoSize = True
        flw0.Controls.Add(Me.Label405)
        Me.Label406.AutoSize = True
        flw0.Controls.Add(Me.Label406)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncomeFrmOthSrc", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncomeFrmOthSrc)
        flw0.SetFlowBreak(Me.txtIncomeFrmOthSrc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSec57", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSec57)
        flw0.SetFlowBreak(Me.txtTotalSec57, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDepreciationSec57", .AutoSize = True})
        flw0.Controls.Add(Me.txtDepreciationSec57)
        flw0.SetFlowBreak(Me.txtDepreciationSec57, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExpensesSec57", .AutoSize = True})
        flw0.Controls.Add(Me.txtExpensesSec57)
        flw0.SetFlowBreak(Me.txtExpensesSec57, True)
        Me.Label407.AutoSize = True
        flw0.Controls.Add(Me.Label407)
        Me.Label408.AutoSize = True
        flw0.Controls.Add(Me.Label408)
        Me.Label409.AutoSize = True
        flw0.Controls.Add(Me.Label409)
        Me.Label410.AutoSize = True
        flw0.Controls.Add(Me.Label410)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthDonationA", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthDonationA)
        flw0.SetFlowBreak(Me.txtOthDonationA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCashDonationA", .AutoSize = True})
        flw0.Controls.Add(Me.txtCashDonationA)
        flw0.SetFlowBreak(Me.txtCashDonationA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtELgAmtDonationA", .AutoSize = True})
        flw0.Controls.Add(Me.txtELgAmtDonationA)
        flw0.SetFlowBreak(Me.txtELgAmtDonationA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtDonationA", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtDonationA)
        flw0.SetFlowBreak(Me.txtAmtDonationA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCashDonationB", .AutoSize = True})
        flw0.Controls.Add(Me.txtCashDonationB)
        flw0.SetFlowBreak(Me.txtCashDonationB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthDonationB", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthDonationB)
        flw0.SetFlowBreak(Me.txtOthDonationB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtELgAmtDonationB", .AutoSize = True})
        flw0.Controls.Add(Me.txtELgAmtDonationB)
        flw0.SetFlowBreak(Me.txtELgAmtDonationB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtDonationB", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtDonationB)
        flw0.SetFlowBreak(Me.txtAmtDonationB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthDonationC", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthDonationC)
        flw0.SetFlowBreak(Me.txtOthDonationC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCashDonationC", .AutoSize = True})
        flw0.Controls.Add(Me.txtCashDonationC)
        flw0.SetFlowBreak(Me.txtCashDonationC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtELgAmtDonationC", .AutoSize = True})
        flw0.Controls.Add(Me.txtELgAmtDonationC)
        flw0.SetFlowBreak(Me.txtELgAmtDonationC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtDonationC", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtDonationC)
        flw0.SetFlowBreak(Me.txtAmtDonationC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalOthDonat80G", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalOthDonat80G)
        flw0.SetFlowBreak(Me.txtTotalOthDonat80G, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalCashDonat80G", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalCashDonat80G)
        flw0.SetFlowBreak(Me.txtTotalCashDonat80G, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthDonationD", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthDonationD)
        flw0.SetFlowBreak(Me.txtOthDonationD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCashDonationd", .AutoSize = True})
        flw0.Controls.Add(Me.txtCashDonationd)
        flw0.SetFlowBreak(Me.txtCashDonationd, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalElgDonation", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalElgDonation)
        flw0.SetFlowBreak(Me.txtTotalElgDonation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtELgAmtDonationD", .AutoSize = True})
        flw0.Controls.Add(Me.txtELgAmtDonationD)
        flw0.SetFlowBreak(Me.txtELgAmtDonationD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDonations", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDonations)
        flw0.SetFlowBreak(Me.txtTotalDonations, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtDonationD", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtDonationD)
        flw0.SetFlowBreak(Me.txtAmtDonationD, True)
        Me.Label185.AutoSize = True
        flw0.Controls.Add(Me.Label185)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GGAOthMode", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GGAOthMode)
        flw0.SetFlowBreak(Me.txt80GGAOthMode, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GGACash", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GGACash)
        flw0.SetFlowBreak(Me.txt80GGACash, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GGAEligibleDon", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GGAEligibleDon)
        flw0.SetFlowBreak(Me.txt80GGAEligibleDon, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GGADonation", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GGADonation)
        flw0.SetFlowBreak(Me.txt80GGADonation, True)
        Me.Label411.AutoSize = True
        flw0.Controls.Add(Me.Label411)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GGA", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GGA)
        flw0.SetFlowBreak(Me.spr80GGA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80RA", .AutoSize = True})
        flw0.Controls.Add(Me.spr80RA)
        flw0.SetFlowBreak(Me.spr80RA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80RAOthMode", .AutoSize = True})
        flw0.Controls.Add(Me.txt80RAOthMode)
        flw0.SetFlowBreak(Me.txt80RAOthMode, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80RACash", .AutoSize = True})
        flw0.Controls.Add(Me.txt80RACash)
        flw0.SetFlowBreak(Me.txt80RACash, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80RAEligibleDon", .AutoSize = True})
        flw0.Controls.Add(Me.txt80RAEligibleDon)
        flw0.SetFlowBreak(Me.txt80RAEligibleDon, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80RADonation", .AutoSize = True})
        flw0.Controls.Add(Me.txt80RADonation)
        flw0.SetFlowBreak(Me.txt80RADonation, True)
        Me.Label412.AutoSize = True
        flw0.Controls.Add(Me.Label412)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprEIagri", .AutoSize = True})
        flw0.Controls.Add(Me.sprEIagri)
        flw0.SetFlowBreak(Me.sprEIagri, True)
        Me.Label188.AutoSize = True
        flw0.Controls.Add(Me.Label188)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExemptDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtExemptDTAA)
        flw0.SetFlowBreak(Me.txtExemptDTAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprEmtDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.sprEmtDTAA)
        flw0.SetFlowBreak(Me.sprEmtDTAA, True)
        Me.Label413.AutoSize = True
        flw0.Controls.Add(Me.Label413)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExemptPass", .AutoSize = True})
        flw0.Controls.Add(Me.txtExemptPass)
        flw0.SetFlowBreak(Me.txtExemptPass, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchITR2FA4", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchITR2FA4)
        flw0.SetFlowBreak(Me.sprSchITR2FA4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchITR2FA3", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchITR2FA3)
        flw0.SetFlowBreak(Me.sprSchITR2FA3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchITR2FA2", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchITR2FA2)
        flw0.SetFlowBreak(Me.sprSchITR2FA2, True)
        Me.Label415.AutoSize = True
        flw0.Controls.Add(Me.Label415)
        Me.Label416.AutoSize = True
        flw0.Controls.Add(Me.Label416)
        Me.Label417.AutoSize = True
        flw0.Controls.Add(Me.Label417)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboBusinessTrustFlag", .AutoSize = True})
        flw0.Controls.Add(Me.cboBusinessTrustFlag)
        flw0.SetFlowBreak(Me.cboBusinessTrustFlag, True)
        Me.Label418.AutoSize = True
        flw0.Controls.Add(Me.Label418)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSec115UB", .AutoSize = True})
        flw0.Controls.Add(Me.cboSec115UB)
        flw0.SetFlowBreak(Me.cboSec115UB, True)
        Me.Label419.AutoSize = True
        flw0.Controls.Add(Me.Label419)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboNRIPE", .AutoSize = True})
        flw0.Controls.Add(Me.cboNRIPE)
        flw0.SetFlowBreak(Me.cboNRIPE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboForeignExchangeFlag", .AutoSize = True})
        flw0.Controls.Add(Me.cboForeignExchangeFlag)
        flw0.SetFlowBreak(Me.cboForeignExchangeFlag, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboAsseseeRepFlg", .AutoSize = True})
        flw0.Controls.Add(Me.cboAsseseeRepFlg)
        flw0.SetFlowBreak(Me.cboAsseseeRepFlg, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboStartUpDPIITFlag", .AutoSize = True})
        flw0.Controls.Add(Me.cboStartUpDPIITFlag)
        flw0.SetFlowBreak(Me.cboStartUpDPIITFlag, True)
        Me.Label420.AutoSize = True
        flw0.Controls.Add(Me.Label420)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRecgnNumAllottedByDPIIT", .AutoSize = True})
        flw0.Controls.Add(Me.txtRecgnNumAllottedByDPIIT)
        flw0.SetFlowBreak(Me.txtRecgnNumAllottedByDPIIT, True)
        Me.Label29.AutoSize = True
        flw0.Controls.Add(Me.Label29)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCertificationNumber", .AutoSize = True})
        flw0.Controls.Add(Me.txtCertificationNumber)
        flw0.SetFlowBreak(Me.txtCertificationNumber, True)
        Me.Label421.AutoSize = True
        flw0.Controls.Add(Me.Label421)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboInterMinisterialCertFlag", .AutoSize = True})
        flw0.Controls.Add(Me.cboInterMinisterialCertFlag)
        flw0.SetFlowBreak(Me.cboInterMinisterialCertFlag, True)
        Me.Label28.AutoSize = True
        flw0.Controls.Add(Me.Label28)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboRepCapacity", .AutoSize = True})
        flw0.Controls.Add(Me.cboRepCapacity)
        flw0.SetFlowBreak(Me.cboRepCapacity, True)
        Me.Label253.AutoSize = True
        flw0.Controls.Add(Me.Label253)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprGST", .AutoSize = True})
        flw0.Controls.Add(Me.sprGST)
        flw0.SetFlowBreak(Me.sprGST, True)
        Me.Label422.AutoSize = True
        flw0.Controls.Add(Me.Label422)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCapitalBalance", .AutoSize = True})
        flw0.Controls.Add(Me.txtCapitalBalance)
        flw0.SetFlowBreak(Me.txtCapitalBalance, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAmtOfShare", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAmtOfShare)
        flw0.SetFlowBreak(Me.txtTotalAmtOfShare, True)
        Me.Label423.AutoSize = True
        flw0.Controls.Add(Me.Label423)
        Me.Label424.AutoSize = True
        flw0.Controls.Add(Me.Label424)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNumberOfFirms", .AutoSize = True})
        flw0.Controls.Add(Me.txtNumberOfFirms)
        flw0.SetFlowBreak(Me.txtNumberOfFirms, True)
        Me.Label425.AutoSize = True
        flw0.Controls.Add(Me.Label425)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchIFPartenerDetail", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchIFPartenerDetail)
        flw0.SetFlowBreak(Me.sprSchIFPartenerDetail, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprLTCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprLTCG)
        flw0.SetFlowBreak(Me.sprLTCG, True)
        Me.Label365.AutoSize = True
        flw0.Controls.Add(Me.Label365)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncInvstmntFundRefrd", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncInvstmntFundRefrd)
        flw0.SetFlowBreak(Me.txtIncInvstmntFundRefrd, True)
        Me.Label426.AutoSize = True
        flw0.Controls.Add(Me.Label426)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncBusTrustRefrd", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncBusTrustRefrd)
        flw0.SetFlowBreak(Me.txtIncBusTrustRefrd, True)
        Me.Label427.AutoSize = True
        flw0.Controls.Add(Me.Label427)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncNtFrmngPartOfTotalInc", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncNtFrmngPartOfTotalInc)
        flw0.SetFlowBreak(Me.txtIncNtFrmngPartOfTotalInc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbITRDetails", .AutoSize = True})
        flw0.Controls.Add(Me.grbITRDetails)
        flw0.SetFlowBreak(Me.grbITRDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnITRDetails", .AutoSize = True})
        flw0.Controls.Add(Me.btnITRDetails)
        flw0.SetFlowBreak(Me.btnITRDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtITRDetails", .AutoSize = True})
        flw0.Controls.Add(Me.txtITRDetails)
        flw0.SetFlowBreak(Me.txtITRDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITRDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprITRDetails)
        flw0.SetFlowBreak(Me.sprITRDetails, True)
        Me.Label429.AutoSize = True
        flw0.Controls.Add(Me.Label429)
        Me.Label428.AutoSize = True
        flw0.Controls.Add(Me.Label428)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80PEligiAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80PEligiAmt)
        flw0.SetFlowBreak(Me.txt80PEligiAmt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskDateofBusCommencement", .AutoSize = True})
        flw0.Controls.Add(Me.mskDateofBusCommencement)
        flw0.SetFlowBreak(Me.mskDateofBusCommencement, True)
        Me.Label431.AutoSize = True
        flw0.Controls.Add(Me.Label431)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54EC", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54EC)
        flw0.SetFlowBreak(Me.sprCGDeduction54EC, True)
        Me.Label430.AutoSize = True
        flw0.Controls.Add(Me.Label430)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54EC", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54EC)
        flw0.SetFlowBreak(Me.txtTotalDeduction54EC, True)
        Me.Label387.AutoSize = True
        flw0.Controls.Add(Me.Label387)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetAgriIncRelateToRule7", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetAgriIncRelateToRule7)
        flw0.SetFlowBreak(Me.txtNetAgriIncRelateToRule7, True)
        Me.Label23.AutoSize = True
        flw0.Controls.Add(Me.Label23)
        Me.Label131.AutoSize = True
        flw0.Controls.Add(Me.Label131)
        Me.lbl44AESal.AutoSize = True
        flw0.Controls.Add(Me.lbl44AESal)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSalRemrtnToPartnerFirm", .AutoSize = True})
        flw0.Controls.Add(Me.txtSalRemrtnToPartnerFirm)
        flw0.SetFlowBreak(Me.txtSalRemrtnToPartnerFirm, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboCapacity", .AutoSize = True})
        flw0.Controls.Add(Me.cboCapacity)
        flw0.SetFlowBreak(Me.cboCapacity, True)
        Me.Label217.AutoSize = True
        flw0.Controls.Add(Me.Label217)
        Me.Label255.AutoSize = True
        flw0.Controls.Add(Me.Label255)
        Me.Label257.AutoSize = True
        flw0.Controls.Add(Me.Label257)
        Me.Label262.AutoSize = True
        flw0.Controls.Add(Me.Label262)
        Me.Label363.AutoSize = True
        flw0.Controls.Add(Me.Label363)
        Me.Label389.AutoSize = True
        flw0.Controls.Add(Me.Label389)
        Me.Label393.AutoSize = True
        flw0.Controls.Add(Me.Label393)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditorName", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditorName)
        flw0.SetFlowBreak(Me.txtAuditorName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAuditSec", .AutoSize = True})
        flw0.Controls.Add(Me.sprAuditSec)
        flw0.SetFlowBreak(Me.sprAuditSec, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal10AA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal10AA)
        flw0.SetFlowBreak(Me.txtTotal10AA, True)
        Me.Label269.AutoSize = True
        flw0.Controls.Add(Me.Label269)
        Me.Label267.AutoSize = True
        flw0.Controls.Add(Me.Label267)
        Me.Label173.AutoSize = True
        flw0.Controls.Add(Me.Label173)
        Me.Label265.AutoSize = True
        flw0.Controls.Add(Me.Label265)
        Me.Label70.AutoSize = True
        flw0.Controls.Add(Me.Label70)
        Me.Label181.AutoSize = True
        flw0.Controls.Add(Me.Label181)
        Me.Label184.AutoSize = True
        flw0.Controls.Add(Me.Label184)
        Me.Label183.AutoSize = True
        flw0.Controls.Add(Me.Label183)
        Me.Label182.AutoSize = True
        flw0.Controls.Add(Me.Label182)
        Me.Label264.AutoSize = True
        flw0.Controls.Add(Me.Label264)
        Me.Label263.AutoSize = True
        flw0.Controls.Add(Me.Label263)
        Me.Label202.AutoSize = True
        flw0.Controls.Add(Me.Label202)
        Me.Label176.AutoSize = True
        flw0.Controls.Add(Me.Label176)
        Me.Label199.AutoSize = True
        flw0.Controls.Add(Me.Label199)
        Me.Label197.AutoSize = True
        flw0.Controls.Add(Me.Label197)
        Me.Label73.AutoSize = True
        flw0.Controls.Add(Me.Label73)
        Me.Label277.AutoSize = True
        flw0.Controls.Add(Me.Label277)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTCS", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTCS)
        flw0.SetFlowBreak(Me.txtTotalTCS, True)
        Me.Label172.AutoSize = True
        flw0.Controls.Add(Me.Label172)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAdvanceTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAdvanceTax)
        flw0.SetFlowBreak(Me.txtTotalAdvanceTax, True)
        Me.Label109.AutoSize = True
        flw0.Controls.Add(Me.Label109)
        Me.Label196.AutoSize = True
        flw0.Controls.Add(Me.Label196)
        Me.Label74.AutoSize = True
        flw0.Controls.Add(Me.Label74)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboTR", .AutoSize = True})
        flw0.Controls.Add(Me.cboTR)
        flw0.SetFlowBreak(Me.cboTR, True)
        Me.Label219.AutoSize = True
        flw0.Controls.Add(Me.Label219)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTaxRefund", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTaxRefund)
        flw0.SetFlowBreak(Me.txtTotalTaxRefund, True)
        Me.Label221.AutoSize = True
        flw0.Controls.Add(Me.Label221)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxReliefAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxReliefAY)
        flw0.SetFlowBreak(Me.txtTaxReliefAY, True)
        Me.Label218.AutoSize = True
        flw0.Controls.Add(Me.Label218)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTxReliefUS90A", .AutoSize = True})
        flw0.Controls.Add(Me.txtTxReliefUS90A)
        flw0.SetFlowBreak(Me.txtTxReliefUS90A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotTaxOnFSI", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotTaxOnFSI)
        flw0.SetFlowBreak(Me.txtTotTaxOnFSI, True)
        Me.Label114.AutoSize = True
        flw0.Controls.Add(Me.Label114)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotIncDTANotAppl", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotIncDTANotAppl)
        flw0.SetFlowBreak(Me.txtTotIncDTANotAppl, True)
        Me.Label3.AutoSize = True
        flw0.Controls.Add(Me.Label3)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotIncDTAAppl", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotIncDTAAppl)
        flw0.SetFlowBreak(Me.txtTotIncDTAAppl, True)
        Me.Label200.AutoSize = True
        flw0.Controls.Add(Me.Label200)
        Me.Label198.AutoSize = True
        flw0.Controls.Add(Me.Label198)
        Me.Label113.AutoSize = True
        flw0.Controls.Add(Me.Label113)
        Me.Label125.AutoSize = True
        flw0.Controls.Add(Me.Label125)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboStatus", .AutoSize = True})
        flw0.Controls.Add(Me.cboStatus)
        flw0.SetFlowBreak(Me.cboStatus, True)
        Me.Label6.AutoSize = True
        flw0.Controls.Add(Me.Label6)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLLPIN", .AutoSize = True})
        flw0.Controls.Add(Me.txtLLPIN)
        flw0.SetFlowBreak(Me.txtLLPIN, True)
        Me.Label1.AutoSize = True
        flw0.Controls.Add(Me.Label1)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskNoticeDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskNoticeDate)
        flw0.SetFlowBreak(Me.mskNoticeDate, True)
        Me.Label203.AutoSize = True
        flw0.Controls.Add(Me.Label203)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboReturnCode", .AutoSize = True})
        flw0.Controls.Add(Me.cboReturnCode)
        flw0.SetFlowBreak(Me.cboReturnCode, True)
        Me.Label166.AutoSize = True
        flw0.Controls.Add(Me.Label166)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboResStatus", .AutoSize = True})
        flw0.Controls.Add(Me.cboResStatus)
        flw0.SetFlowBreak(Me.cboResStatus, True)
        Me.Label27.AutoSize = True
        flw0.Controls.Add(Me.Label27)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskRetDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskRetDate)
        flw0.SetFlowBreak(Me.mskRetDate, True)
        Me.Label26.AutoSize = True
        flw0.Controls.Add(Me.Label26)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReceiptNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtReceiptNo)
        flw0.SetFlowBreak(Me.txtReceiptNo, True)
        Me.Label25.AutoSize = True
        flw0.Controls.Add(Me.Label25)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboReturnType", .AutoSize = True})
        flw0.Controls.Add(Me.cboReturnType)
        flw0.SetFlowBreak(Me.cboReturnType, True)
        Me.Label24.AutoSize = True
        flw0.Controls.Add(Me.Label24)
        Me.Label22.AutoSize = True
        flw0.Controls.Add(Me.Label22)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboCountry", .AutoSize = True})
        flw0.Controls.Add(Me.cboCountry)
        flw0.SetFlowBreak(Me.cboCountry, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEmail2", .AutoSize = True})
        flw0.Controls.Add(Me.txtEmail2)
        flw0.SetFlowBreak(Me.txtEmail2, True)
        Me.Label192.AutoSize = True
        flw0.Controls.Add(Me.Label192)
        Me.Label191.AutoSize = True
        flw0.Controls.Add(Me.Label191)
        Me.Label190.AutoSize = True
        flw0.Controls.Add(Me.Label190)
        Me.Label4.AutoSize = True
        flw0.Controls.Add(Me.Label4)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOrgName", .AutoSize = True})
        flw0.Controls.Add(Me.txtOrgName)
        flw0.SetFlowBreak(Me.txtOrgName, True)
        Me.Label5.AutoSize = True
        flw0.Controls.Add(Me.Label5)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtMobileNo2", .AutoSize = True})
        flw0.Controls.Add(Me.txtMobileNo2)
        flw0.SetFlowBreak(Me.txtMobileNo2, True)
        Me.Label7.AutoSize = True
        flw0.Controls.Add(Me.Label7)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskDOB", .AutoSize = True})
        flw0.Controls.Add(Me.mskDOB)
        flw0.SetFlowBreak(Me.mskDOB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOldName", .AutoSize = True})
        flw0.Controls.Add(Me.txtOldName)
        flw0.SetFlowBreak(Me.txtOldName, True)
        Me.Label8.AutoSize = True
        flw0.Controls.Add(Me.Label8)
        Me.Label9.AutoSize = True
        flw0.Controls.Add(Me.Label9)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPAN", .AutoSize = True})
        flw0.Controls.Add(Me.txtPAN)
        flw0.SetFlowBreak(Me.txtPAN, True)
        Me.Label10.AutoSize = True
        flw0.Controls.Add(Me.Label10)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress1", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress1)
        flw0.SetFlowBreak(Me.txtAddress1, True)
        Me.Label11.AutoSize = True
        flw0.Controls.Add(Me.Label11)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress2", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress2)
        flw0.SetFlowBreak(Me.txtAddress2, True)
        Me.Label12.AutoSize = True
        flw0.Controls.Add(Me.Label12)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress3", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress3)
        flw0.SetFlowBreak(Me.txtAddress3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress4", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress4)
        flw0.SetFlowBreak(Me.txtAddress4, True)
        Me.Label13.AutoSize = True
        flw0.Controls.Add(Me.Label13)
        Me.Label14.AutoSize = True
        flw0.Controls.Add(Me.Label14)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboState", .AutoSize = True})
        flw0.Controls.Add(Me.cboState)
        flw0.SetFlowBreak(Me.cboState, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCity", .AutoSize = True})
        flw0.Controls.Add(Me.txtCity)
        flw0.SetFlowBreak(Me.txtCity, True)
        Me.Label15.AutoSize = True
        flw0.Controls.Add(Me.Label15)
        Me.Label16.AutoSize = True
        flw0.Controls.Add(Me.Label16)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPIN", .AutoSize = True})
        flw0.Controls.Add(Me.txtPIN)
        flw0.SetFlowBreak(Me.txtPIN, True)
        Me.Label17.AutoSize = True
        flw0.Controls.Add(Me.Label17)
        Me.Label18.AutoSize = True
        flw0.Controls.Add(Me.Label18)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEmail1", .AutoSize = True})
        flw0.Controls.Add(Me.txtEmail1)
        flw0.SetFlowBreak(Me.txtEmail1, True)
        Me.Label20.AutoSize = True
        flw0.Controls.Add(Me.Label20)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTDCode", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTDCode)
        flw0.SetFlowBreak(Me.txtSTDCode, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtMobileNo1", .AutoSize = True})
        flw0.Controls.Add(Me.txtMobileNo1)
        flw0.SetFlowBreak(Me.txtMobileNo1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPhoneNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtPhoneNo)
        flw0.SetFlowBreak(Me.txtPhoneNo, True)
        Me.Label19.AutoSize = True
        flw0.Controls.Add(Me.Label19)
        Me.Label204.AutoSize = True
        flw0.Controls.Add(Me.Label204)
        Me.Label231.AutoSize = True
        flw0.Controls.Add(Me.Label231)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskReprPAN", .AutoSize = True})
        flw0.Controls.Add(Me.mskReprPAN)
        flw0.SetFlowBreak(Me.mskReprPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReprAddress", .AutoSize = True})
        flw0.Controls.Add(Me.txtReprAddress)
        flw0.SetFlowBreak(Me.txtReprAddress, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReprName", .AutoSize = True})
        flw0.Controls.Add(Me.txtReprName)
        flw0.SetFlowBreak(Me.txtReprName, True)
        Me.Label240.AutoSize = True
        flw0.Controls.Add(Me.Label240)
        Me.Label32.AutoSize = True
        flw0.Controls.Add(Me.Label32)
        Me.Label238.AutoSize = True
        flw0.Controls.Add(Me.Label238)
        Me.Label31.AutoSize = True
        flw0.Controls.Add(Me.Label31)
        Me.Label230.AutoSize = True
        flw0.Controls.Add(Me.Label230)
        Me.Label30.AutoSize = True
        flw0.Controls.Add(Me.Label30)
        Me.Label228.AutoSize = True
        flw0.Controls.Add(Me.Label228)
        Me.Label209.AutoSize = True
        flw0.Controls.Add(Me.Label209)
        Me.lblBS.AutoSize = True
        flw0.Controls.Add(Me.lblBS)
        Me.lblpl.AutoSize = True
        flw0.Controls.Add(Me.lblpl)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBalanceSheet", .AutoSize = True})
        flw0.Controls.Add(Me.sprBalanceSheet)
        flw0.SetFlowBreak(Me.sprBalanceSheet, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBusinessIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtBusinessIncome)
        flw0.SetFlowBreak(Me.txtBusinessIncome, True)
        Me.Label178.AutoSize = True
        flw0.Controls.Add(Me.Label178)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPFFromSpecifiedBusiness", .AutoSize = True})
        flw0.Controls.Add(Me.txtPFFromSpecifiedBusiness)
        flw0.SetFlowBreak(Me.txtPFFromSpecifiedBusiness, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPFFromSpeculativeBusiness", .AutoSize = True})
        flw0.Controls.Add(Me.txtPFFromSpeculativeBusiness)
        flw0.SetFlowBreak(Me.txtPFFromSpeculativeBusiness, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPGFromBusiness", .AutoSize = True})
        flw0.Controls.Add(Me.txtPGFromBusiness)
        flw0.SetFlowBreak(Me.txtPGFromBusiness, True)
        Me.Label251.AutoSize = True
        flw0.Controls.Add(Me.Label251)
        Me.Label250.AutoSize = True
        flw0.Controls.Add(Me.Label250)
        Me.Label249.AutoSize = True
        flw0.Controls.Add(Me.Label249)
        Me.Label142.AutoSize = True
        flw0.Controls.Add(Me.Label142)
        Me.Label36.AutoSize = True
        flw0.Controls.Add(Me.Label36)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTGCAppRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTGCAppRate)
        flw0.SetFlowBreak(Me.txtSTGCAppRate, True)
        Me.Label222.AutoSize = True
        flw0.Controls.Add(Me.Label222)
        Me.Label37.AutoSize = True
        flw0.Controls.Add(Me.Label37)
        Me.Label44.AutoSize = True
        flw0.Controls.Add(Me.Label44)
        Me.Label45.AutoSize = True
        flw0.Controls.Add(Me.Label45)
        Me.Label46.AutoSize = True
        flw0.Controls.Add(Me.Label46)
        Me.Label47.AutoSize = True
        flw0.Controls.Add(Me.Label47)
        Me.Label48.AutoSize = True
        flw0.Controls.Add(Me.Label48)
        Me.Label49.AutoSize = True
        flw0.Controls.Add(Me.Label49)
        Me.Label50.AutoSize = True
        flw0.Controls.Add(Me.Label50)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHPIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtHPIncome)
        flw0.SetFlowBreak(Me.txtHPIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCG15Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCG15Per)
        flw0.SetFlowBreak(Me.txtSTCG15Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCG30Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCG30Per)
        flw0.SetFlowBreak(Me.txtSTCG30Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSTCG)
        flw0.SetFlowBreak(Me.txtTotalSTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCG15Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCG15Per)
        flw0.SetFlowBreak(Me.txtLTCG15Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCG20Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCG20Per)
        flw0.SetFlowBreak(Me.txtLTCG20Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCG)
        flw0.SetFlowBreak(Me.txtLTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCGIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtCGIncome)
        flw0.SetFlowBreak(Me.txtCGIncome, True)
        Me.Label52.AutoSize = True
        flw0.Controls.Add(Me.Label52)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeemedTot115JC", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeemedTot115JC)
        flw0.SetFlowBreak(Me.txtDeemedTot115JC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeduction10A", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeduction10A)
        flw0.SetFlowBreak(Me.txtDeduction10A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductionChapVIA", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductionChapVIA)
        flw0.SetFlowBreak(Me.txtDeductionChapVIA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductVIAII", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductVIAII)
        flw0.SetFlowBreak(Me.txtDeductVIAII, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductVIAI", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductVIAI)
        flw0.SetFlowBreak(Me.txtDeductVIAI, True)
        Me.Label248.AutoSize = True
        flw0.Controls.Add(Me.Label248)
        Me.Label247.AutoSize = True
        flw0.Controls.Add(Me.Label247)
        Me.Label246.AutoSize = True
        flw0.Controls.Add(Me.Label246)
        Me.Label245.AutoSize = True
        flw0.Controls.Add(Me.Label245)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLossesOfCrYear", .AutoSize = True})
        flw0.Controls.Add(Me.txtLossesOfCrYear)
        flw0.SetFlowBreak(Me.txtLossesOfCrYear, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAggregateIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtAggregateIncome)
        flw0.SetFlowBreak(Me.txtAggregateIncome, True)
        Me.Label34.AutoSize = True
        flw0.Controls.Add(Me.Label34)
        Me.Label59.AutoSize = True
        flw0.Controls.Add(Me.Label59)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtAgriIncome)
        flw0.SetFlowBreak(Me.txtAgriIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchSITotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchSITotalIncome)
        flw0.SetFlowBreak(Me.txtSchSITotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalanceTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalanceTotalIncome)
        flw0.SetFlowBreak(Me.txtBalanceTotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSplIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSplIncome)
        flw0.SetFlowBreak(Me.txtSplIncome, True)
        Me.Label51.AutoSize = True
        flw0.Controls.Add(Me.Label51)
        Me.Label35.AutoSize = True
        flw0.Controls.Add(Me.Label35)
        Me.Label38.AutoSize = True
        flw0.Controls.Add(Me.Label38)
        Me.Label39.AutoSize = True
        flw0.Controls.Add(Me.Label39)
        Me.Label40.AutoSize = True
        flw0.Controls.Add(Me.Label40)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal)
        flw0.SetFlowBreak(Me.txtTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTotalIncome)
        flw0.SetFlowBreak(Me.txtGrossTotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBfLossesSetOff", .AutoSize = True})
        flw0.Controls.Add(Me.txtBfLossesSetOff)
        flw0.SetFlowBreak(Me.txtBfLossesSetOff, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalanceAftSetOff", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalanceAftSetOff)
        flw0.SetFlowBreak(Me.txtBalanceAftSetOff, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLossesOfCurrentYear", .AutoSize = True})
        flw0.Controls.Add(Me.txtLossesOfCurrentYear)
        flw0.SetFlowBreak(Me.txtLossesOfCurrentYear, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalOtherSourceIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalOtherSourceIncome)
        flw0.SetFlowBreak(Me.txtTotalOtherSourceIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRaceHorseIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtRaceHorseIncome)
        flw0.SetFlowBreak(Me.txtRaceHorseIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncSplRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncSplRate)
        flw0.SetFlowBreak(Me.txtIncSplRate, True)
        Me.Label41.AutoSize = True
        flw0.Controls.Add(Me.Label41)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherIncome)
        flw0.SetFlowBreak(Me.txtOtherIncome, True)
        Me.Label42.AutoSize = True
        flw0.Controls.Add(Me.Label42)
        Me.Label43.AutoSize = True
        flw0.Controls.Add(Me.Label43)
        Me.Label53.AutoSize = True
        flw0.Controls.Add(Me.Label53)
        Me.Label54.AutoSize = True
        flw0.Controls.Add(Me.Label54)
        Me.Label55.AutoSize = True
        flw0.Controls.Add(Me.Label55)
        Me.Label56.AutoSize = True
        flw0.Controls.Add(Me.Label56)
        Me.Label57.AutoSize = True
        flw0.Controls.Add(Me.Label57)
        Me.Label58.AutoSize = True
        flw0.Controls.Add(Me.Label58)
        Me.Label60.AutoSize = True
        flw0.Controls.Add(Me.Label60)
        Me.Label61.AutoSize = True
        flw0.Controls.Add(Me.Label61)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayable115JD", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayable115JD)
        flw0.SetFlowBreak(Me.txtTaxPayable115JD, True)
        Me.Label21.AutoSize = True
        flw0.Controls.Add(Me.Label21)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPaid115JD", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPaid115JD)
        flw0.SetFlowBreak(Me.txtTaxPaid115JD, True)
        Me.Label90.AutoSize = True
        flw0.Controls.Add(Me.Label90)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTaxPayable", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTaxPayable)
        flw0.SetFlowBreak(Me.txtGrossTaxPayable, True)
        Me.Label91.AutoSize = True
        flw0.Controls.Add(Me.Label91)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedTax)
        flw0.SetFlowBreak(Me.txtdeemedTax, True)
        Me.Label92.AutoSize = True
        flw0.Controls.Add(Me.Label92)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedEducation", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedEducation)
        flw0.SetFlowBreak(Me.txtdeemedEducation, True)
        Me.Label93.AutoSize = True
        flw0.Controls.Add(Me.Label93)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeemedSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeemedSurcharge)
        flw0.SetFlowBreak(Me.txtDeemedSurcharge, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedIncome)
        flw0.SetFlowBreak(Me.txtdeemedIncome, True)
        Me.Label254.AutoSize = True
        flw0.Controls.Add(Me.Label254)
        Me.Label94.AutoSize = True
        flw0.Controls.Add(Me.Label94)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNormalRateTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtNormalRateTax)
        flw0.SetFlowBreak(Me.txtNormalRateTax, True)
        Me.Label95.AutoSize = True
        flw0.Controls.Add(Me.Label95)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtSurcharge)
        flw0.SetFlowBreak(Me.txtSurcharge, True)
        Me.Label227.AutoSize = True
        flw0.Controls.Add(Me.Label227)
        Me.Label107.AutoSize = True
        flw0.Controls.Add(Me.Label107)
        Me.Label80.AutoSize = True
        flw0.Controls.Add(Me.Label80)
        Me.Label110.AutoSize = True
        flw0.Controls.Add(Me.Label110)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSplRateTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtSplRateTax)
        flw0.SetFlowBreak(Me.txtSplRateTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRebate", .AutoSize = True})
        flw0.Controls.Add(Me.txtRebate)
        flw0.SetFlowBreak(Me.txtRebate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayableOnTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayableOnTotalIncome)
        flw0.SetFlowBreak(Me.txtTaxPayableOnTotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEduCess", .AutoSize = True})
        flw0.Controls.Add(Me.txtEduCess)
        flw0.SetFlowBreak(Me.txtEduCess, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTaxLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTaxLiability)
        flw0.SetFlowBreak(Me.txtGrossTaxLiability, True)
        Me.Label274.AutoSize = True
        flw0.Controls.Add(Me.Label274)
        Me.Label275.AutoSize = True
        flw0.Controls.Add(Me.Label275)
        Me.Label276.AutoSize = True
        flw0.Controls.Add(Me.Label276)
        Me.Label81.AutoSize = True
        flw0.Controls.Add(Me.Label81)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTCSPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTCSPaid)
        flw0.SetFlowBreak(Me.txtTCSPaid, True)
        Me.Label162.AutoSize = True
        flw0.Controls.Add(Me.Label162)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRefund", .AutoSize = True})
        flw0.Controls.Add(Me.txtRefund)
        flw0.SetFlowBreak(Me.txtRefund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayable", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayable)
        flw0.SetFlowBreak(Me.txtTaxPayable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTaxesPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTaxesPaid)
        flw0.SetFlowBreak(Me.txtTotalTaxesPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSATaxPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtSATaxPaid)
        flw0.SetFlowBreak(Me.txtSATaxPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTDSPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTDSPaid)
        flw0.SetFlowBreak(Me.txtTDSPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAdvTaxPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtAdvTaxPaid)
        flw0.SetFlowBreak(Me.txtAdvTaxPaid, True)
        Me.Label82.AutoSize = True
        flw0.Controls.Add(Me.Label82)
        Me.Label83.AutoSize = True
        flw0.Controls.Add(Me.Label83)
        Me.Label84.AutoSize = True
        flw0.Controls.Add(Me.Label84)
        Me.Label85.AutoSize = True
        flw0.Controls.Add(Me.Label85)
        Me.Label86.AutoSize = True
        flw0.Controls.Add(Me.Label86)
        Me.Label87.AutoSize = True
        flw0.Controls.Add(Me.Label87)
        Me.Label97.AutoSize = True
        flw0.Controls.Add(Me.Label97)
        Me.Label99.AutoSize = True
        flw0.Controls.Add(Me.Label99)
        Me.Label104.AutoSize = True
        flw0.Controls.Add(Me.Label104)
        Me.Label106.AutoSize = True
        flw0.Controls.Add(Me.Label106)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAggregateLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtAggregateLiability)
        flw0.SetFlowBreak(Me.txtAggregateLiability, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalInterest", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalInterest)
        flw0.SetFlowBreak(Me.txtTotalInterest, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief90", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief90)
        flw0.SetFlowBreak(Me.txtRelief90, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234C", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234C)
        flw0.SetFlowBreak(Me.txtInt234C, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief91", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief91)
        flw0.SetFlowBreak(Me.txtRelief91, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234B", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234B)
        flw0.SetFlowBreak(Me.txtInt234B, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234A", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234A)
        flw0.SetFlowBreak(Me.txtInt234A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalRelief", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalRelief)
        flw0.SetFlowBreak(Me.txtTotalRelief, True)
        Me.Label111.AutoSize = True
        flw0.Controls.Add(Me.Label111)
        Me.Label89.AutoSize = True
        flw0.Controls.Add(Me.Label89)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetTaxLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetTaxLiability)
        flw0.SetFlowBreak(Me.txtNetTaxLiability, True)
        Me.Label100.AutoSize = True
        flw0.Controls.Add(Me.Label100)
        Me.Label141.AutoSize = True
        flw0.Controls.Add(Me.Label141)
        Me.Label272.AutoSize = True
        flw0.Controls.Add(Me.Label272)
        Me.Label273.AutoSize = True
        flw0.Controls.Add(Me.Label273)
        Me.Label62.AutoSize = True
        flw0.Controls.Add(Me.Label62)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTRPAmount", .AutoSize = True})
        flw0.Controls.Add(Me.txtTRPAmount)
        flw0.SetFlowBreak(Me.txtTRPAmount, True)
        Me.Label63.AutoSize = True
        flw0.Controls.Add(Me.Label63)
        Me.Label135.AutoSize = True
        flw0.Controls.Add(Me.Label135)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTRPName", .AutoSize = True})
        flw0.Controls.Add(Me.txtTRPName)
        flw0.SetFlowBreak(Me.txtTRPName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTRPIDNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtTRPIDNo)
        flw0.SetFlowBreak(Me.txtTRPIDNo, True)
        Me.Label134.AutoSize = True
        flw0.Controls.Add(Me.Label134)
        Me.Label133.AutoSize = True
        flw0.Controls.Add(Me.Label133)
        Me.Label64.AutoSize = True
        flw0.Controls.Add(Me.Label64)
        Me.Label102.AutoSize = True
        flw0.Controls.Add(Me.Label102)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskFormDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskFormDate)
        flw0.SetFlowBreak(Me.mskFormDate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtVerificationPAN", .AutoSize = True})
        flw0.Controls.Add(Me.txtVerificationPAN)
        flw0.SetFlowBreak(Me.txtVerificationPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFatherName", .AutoSize = True})
        flw0.Controls.Add(Me.txtFatherName)
        flw0.SetFlowBreak(Me.txtFatherName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFullName", .AutoSize = True})
        flw0.Controls.Add(Me.txtFullName)
        flw0.SetFlowBreak(Me.txtFullName, True)
        Me.Label129.AutoSize = True
        flw0.Controls.Add(Me.Label129)
        Me.Label136.AutoSize = True
        flw0.Controls.Add(Me.Label136)
        Me.Label205.AutoSize = True
        flw0.Controls.Add(Me.Label205)
        Me.Label137.AutoSize = True
        flw0.Controls.Add(Me.Label137)
        Me.Label206.AutoSize = True
        flw0.Controls.Add(Me.Label206)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtArrearRent25B", .AutoSize = True})
        flw0.Controls.Add(Me.txtArrearRent25B)
        flw0.SetFlowBreak(Me.txtArrearRent25B, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHPTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtHPTotal)
        flw0.SetFlowBreak(Me.txtHPTotal, True)
        Me.Label179.AutoSize = True
        flw0.Controls.Add(Me.Label179)
        Me.Label167.AutoSize = True
        flw0.Controls.Add(Me.Label167)
        Me.Label168.AutoSize = True
        flw0.Controls.Add(Me.Label168)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalLTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalLTCG)
        flw0.SetFlowBreak(Me.txtTotalLTCG, True)
        Me.Label77.AutoSize = True
        flw0.Controls.Add(Me.Label77)
        Me.Label66.AutoSize = True
        flw0.Controls.Add(Me.Label66)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtISchEITotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtISchEITotal)
        flw0.SetFlowBreak(Me.txtISchEITotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherExemptIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherExemptIncome)
        flw0.SetFlowBreak(Me.txtOtherExemptIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossAgri", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossAgri)
        flw0.SetFlowBreak(Me.txtGrossAgri, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDividendExmptIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtDividendExmptIncome)
        flw0.SetFlowBreak(Me.txtDividendExmptIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInterestExmptIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtInterestExmptIncome)
        flw0.SetFlowBreak(Me.txtInterestExmptIncome, True)
        Me.Label75.AutoSize = True
        flw0.Controls.Add(Me.Label75)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTDS2", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTDS2)
        flw0.SetFlowBreak(Me.txtTotalTDS2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTDS3", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTDS3)
        flw0.SetFlowBreak(Me.txtTotalTDS3, True)
        Me.Label163.AutoSize = True
        flw0.Controls.Add(Me.Label163)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSLoss", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSLoss)
        flw0.SetFlowBreak(Me.txtOSLoss, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPLoss", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPLoss)
        flw0.SetFlowBreak(Me.txtBPLoss, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHPLoss", .AutoSize = True})
        flw0.Controls.Add(Me.txtHPLoss)
        flw0.SetFlowBreak(Me.txtHPLoss, True)
        Me.Label171.AutoSize = True
        flw0.Controls.Add(Me.Label171)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLAccount", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLAccount)
        flw0.SetFlowBreak(Me.sprPLAccount, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOI", .AutoSize = True})
        flw0.Controls.Add(Me.sprOI)
        flw0.SetFlowBreak(Me.sprOI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprFinishedProduct", .AutoSize = True})
        flw0.Controls.Add(Me.sprFinishedProduct)
        flw0.SetFlowBreak(Me.sprFinishedProduct, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprRawmaterial", .AutoSize = True})
        flw0.Controls.Add(Me.sprRawmaterial)
        flw0.SetFlowBreak(Me.sprRawmaterial, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprGoodsTraded", .AutoSize = True})
        flw0.Controls.Add(Me.sprGoodsTraded)
        flw0.SetFlowBreak(Me.sprGoodsTraded, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grpITR2CoOwnProperty", .AutoSize = True})
        flw0.Controls.Add(Me.grpITR2CoOwnProperty)
        flw0.SetFlowBreak(Me.grpITR2CoOwnProperty, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2CoOwnerProp", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2CoOwnerProp)
        flw0.SetFlowBreak(Me.sprITR2CoOwnerProp, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBPSetOff", .AutoSize = True})
        flw0.Controls.Add(Me.sprBPSetOff)
        flw0.SetFlowBreak(Me.sprBPSetOff, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchBP", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchBP)
        flw0.SetFlowBreak(Me.sprSchBP, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDOA", .AutoSize = True})
        flw0.Controls.Add(Me.sprDOA)
        flw0.SetFlowBreak(Me.sprDOA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDPM", .AutoSize = True})
        flw0.Controls.Add(Me.sprDPM)
        flw0.SetFlowBreak(Me.sprDPM, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduction35", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduction35)
        flw0.SetFlowBreak(Me.sprDeduction35, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprDCG)
        flw0.SetFlowBreak(Me.sprDCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDEP", .AutoSize = True})
        flw0.Controls.Add(Me.sprDEP)
        flw0.SetFlowBreak(Me.sprDEP, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetAgriIncome)
        flw0.SetFlowBreak(Me.txtNetAgriIncome, True)
        Me.Label103.AutoSize = True
        flw0.Controls.Add(Me.Label103)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUnabsorbedAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtUnabsorbedAgriIncome)
        flw0.SetFlowBreak(Me.txtUnabsorbedAgriIncome, True)
        Me.Label105.AutoSize = True
        flw0.Controls.Add(Me.Label105)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExpenditureIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtExpenditureIncome)
        flw0.SetFlowBreak(Me.txtExpenditureIncome, True)
        Me.Label122.AutoSize = True
        flw0.Controls.Add(Me.Label122)
        Me.Label290.AutoSize = True
        flw0.Controls.Add(Me.Label290)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAG", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAG)
        flw0.SetFlowBreak(Me.sprITR2SchFAG, True)
        Me.Label116.AutoSize = True
        flw0.Controls.Add(Me.Label116)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAF", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAF)
        flw0.SetFlowBreak(Me.sprITR2SchFAF, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAE", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAE)
        flw0.SetFlowBreak(Me.sprITR2SchFAE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAD", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAD)
        flw0.SetFlowBreak(Me.sprITR2SchFAD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAC", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAC)
        flw0.SetFlowBreak(Me.sprITR2SchFAC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAB", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAB)
        flw0.SetFlowBreak(Me.sprITR2SchFAB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchITR2FAA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchITR2FAA)
        flw0.SetFlowBreak(Me.sprSchITR2FAA, True)
        Me.Label121.AutoSize = True
        flw0.Controls.Add(Me.Label121)
        Me.Label120.AutoSize = True
        flw0.Controls.Add(Me.Label120)
        Me.Label119.AutoSize = True
        flw0.Controls.Add(Me.Label119)
        Me.Label118.AutoSize = True
        flw0.Controls.Add(Me.Label118)
        Me.Label117.AutoSize = True
        flw0.Controls.Add(Me.Label117)
        Me.Label123.AutoSize = True
        flw0.Controls.Add(Me.Label123)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSetOffCY", .AutoSize = True})
        flw0.Controls.Add(Me.sprSetOffCY)
        flw0.SetFlowBreak(Me.sprSetOffCY, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSetoffBfLosses", .AutoSize = True})
        flw0.Controls.Add(Me.sprSetoffBfLosses)
        flw0.SetFlowBreak(Me.sprSetoffBfLosses, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSch10AA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSch10AA)
        flw0.SetFlowBreak(Me.sprSch10AA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchUD", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchUD)
        flw0.SetFlowBreak(Me.sprSchUD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBfCfLosses", .AutoSize = True})
        flw0.Controls.Add(Me.sprBfCfLosses)
        flw0.SetFlowBreak(Me.sprBfCfLosses, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GA", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GA)
        flw0.SetFlowBreak(Me.spr80GA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GD", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GD)
        flw0.SetFlowBreak(Me.spr80GD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GC", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GC)
        flw0.SetFlowBreak(Me.spr80GC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GB", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GB)
        flw0.SetFlowBreak(Me.spr80GB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80ICIE", .AutoSize = True})
        flw0.Controls.Add(Me.spr80ICIE)
        flw0.SetFlowBreak(Me.spr80ICIE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSch80IB", .AutoSize = True})
        flw0.Controls.Add(Me.sprSch80IB)
        flw0.SetFlowBreak(Me.sprSch80IB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSch80IA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSch80IA)
        flw0.SetFlowBreak(Me.sprSch80IA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchAMTC", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchAMTC)
        flw0.SetFlowBreak(Me.sprSchAMTC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSCHAMT", .AutoSize = True})
        flw0.Controls.Add(Me.sprSCHAMT)
        flw0.SetFlowBreak(Me.sprSCHAMT, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTCS", .AutoSize = True})
        flw0.Controls.Add(Me.sprTCS)
        flw0.SetFlowBreak(Me.sprTCS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS16A", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS16A)
        flw0.SetFlowBreak(Me.sprTDS16A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAdvanceTax", .AutoSize = True})
        flw0.Controls.Add(Me.sprAdvanceTax)
        flw0.SetFlowBreak(Me.sprAdvanceTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchdFSI", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchdFSI)
        flw0.SetFlowBreak(Me.sprITR2SchdFSI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchdTR", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchdTR)
        flw0.SetFlowBreak(Me.sprITR2SchdTR, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCurrYearSetoff", .AutoSize = True})
        flw0.Controls.Add(Me.sprCurrYearSetoff)
        flw0.SetFlowBreak(Me.sprCurrYearSetoff, True)
        Me.Label140.AutoSize = True
        flw0.Controls.Add(Me.Label140)
        Me.Label132.AutoSize = True
        flw0.Controls.Add(Me.Label132)
        Me.Label128.AutoSize = True
        flw0.Controls.Add(Me.Label128)
        Me.Label208.AutoSize = True
        flw0.Controls.Add(Me.Label208)
        Me.Label210.AutoSize = True
        flw0.Controls.Add(Me.Label210)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction)
        flw0.SetFlowBreak(Me.txtTotalDeduction, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduction)
        flw0.SetFlowBreak(Me.sprDeduction, True)
        Me.Label211.AutoSize = True
        flw0.Controls.Add(Me.Label211)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSITAXTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSITAXTotal)
        flw0.SetFlowBreak(Me.txtSITAXTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchdSITotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchdSITotal)
        flw0.SetFlowBreak(Me.txtSchdSITotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprIncChargebleIT3", .AutoSize = True})
        flw0.Controls.Add(Me.sprIncChargebleIT3)
        flw0.SetFlowBreak(Me.sprIncChargebleIT3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboFPI", .AutoSize = True})
        flw0.Controls.Add(Me.cboFPI)
        flw0.SetFlowBreak(Me.cboFPI, True)
        Me.Label212.AutoSize = True
        flw0.Controls.Add(Me.Label212)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSEBIRegNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtSEBIRegNo)
        flw0.SetFlowBreak(Me.txtSEBIRegNo, True)
        Me.Label213.AutoSize = True
        flw0.Controls.Add(Me.Label213)
        Me.Label214.AutoSize = True
        flw0.Controls.Add(Me.Label214)
        Me.Label215.AutoSize = True
        flw0.Controls.Add(Me.Label215)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchBA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchBA)
        flw0.SetFlowBreak(Me.sprSchBA, True)
        Me.Label258.AutoSize = True
        flw0.Controls.Add(Me.Label258)
        Me.Label259.AutoSize = True
        flw0.Controls.Add(Me.Label259)
        Me.Label260.AutoSize = True
        flw0.Controls.Add(Me.Label260)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboYNOutsideIndia", .AutoSize = True})
        flw0.Controls.Add(Me.cboYNOutsideIndia)
        flw0.SetFlowBreak(Me.cboYNOutsideIndia, True)
        Me.Label261.AutoSize = True
        flw0.Controls.Add(Me.Label261)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprHouseProperty", .AutoSize = True})
        flw0.Controls.Add(Me.sprHouseProperty)
        flw0.SetFlowBreak(Me.sprHouseProperty, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnTenantDetails", .AutoSize = True})
        flw0.Controls.Add(Me.btnTenantDetails)
        flw0.SetFlowBreak(Me.btnTenantDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbTenant", .AutoSize = True})
        flw0.Controls.Add(Me.grbTenant)
        flw0.SetFlowBreak(Me.grbTenant, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTenantDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprTenantDetails)
        flw0.SetFlowBreak(Me.sprTenantDetails, True)
        Me.Label124.AutoSize = True
        flw0.Controls.Add(Me.Label124)
        Me.Label278.AutoSize = True
        flw0.Controls.Add(Me.Label278)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS26QB", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS26QB)
        flw0.SetFlowBreak(Me.sprTDS26QB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeductionAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeductionAllowable)
        flw0.SetFlowBreak(Me.txtTotalDeductionAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNoticeNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtNoticeNo)
        flw0.SetFlowBreak(Me.txtNoticeNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnNext", .AutoSize = True})
        flw0.Controls.Add(Me.btnNext)
        flw0.SetFlowBreak(Me.btnNext, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPrev", .AutoSize = True})
        flw0.Controls.Add(Me.btnPrev)
        flw0.SetFlowBreak(Me.btnPrev, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprValidation", .AutoSize = True})
        flw0.Controls.Add(Me.sprValidation)
        flw0.SetFlowBreak(Me.sprValidation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGSetOffLOsses", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGSetOffLOsses)
        flw0.SetFlowBreak(Me.sprCGSetOffLOsses, True)
        Me.Label76.AutoSize = True
        flw0.Controls.Add(Me.Label76)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "ComboBox1", .AutoSize = True})
        flw0.Controls.Add(Me.ComboBox1)
        flw0.SetFlowBreak(Me.ComboBox1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox3", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox3)
        flw0.SetFlowBreak(Me.TextBox3, True)
        Me.Label88.AutoSize = True
        flw0.Controls.Add(Me.Label88)
        Me.Label98.AutoSize = True
        flw0.Controls.Add(Me.Label98)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "MaskedTextBox1", .AutoSize = True})
        flw0.Controls.Add(Me.MaskedTextBox1)
        flw0.SetFlowBreak(Me.MaskedTextBox1, True)
        Me.Label112.AutoSize = True
        flw0.Controls.Add(Me.Label112)
        Me.Label126.AutoSize = True
        flw0.Controls.Add(Me.Label126)
        Me.Label127.AutoSize = True
        flw0.Controls.Add(Me.Label127)
        Me.Label130.AutoSize = True
        flw0.Controls.Add(Me.Label130)
        Me.Label164.AutoSize = True
        flw0.Controls.Add(Me.Label164)
        Me.Label165.AutoSize = True
        flw0.Controls.Add(Me.Label165)
        Me.Label180.AutoSize = True
        flw0.Controls.Add(Me.Label180)
        Me.Label186.AutoSize = True
        flw0.Controls.Add(Me.Label186)
        Me.Label187.AutoSize = True
        flw0.Controls.Add(Me.Label187)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboAccountant", .AutoSize = True})
        flw0.Controls.Add(Me.cboAccountant)
        flw0.SetFlowBreak(Me.cboAccountant, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo92E", .AutoSize = True})
        flw0.Controls.Add(Me.cbo92E)
        flw0.SetFlowBreak(Me.cbo92E, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSec44AAYesNo", .AutoSize = True})
        flw0.Controls.Add(Me.cboSec44AAYesNo)
        flw0.SetFlowBreak(Me.cboSec44AAYesNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel1", .AutoSize = True})
        flw0.Controls.Add(Me.Panel1)
        flw0.SetFlowBreak(Me.Panel1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtAY)
        flw0.SetFlowBreak(Me.txtAY, True)
        Me.Label2.AutoSize = True
        flw0.Controls.Add(Me.Label2)
        Me.Label155.AutoSize = True
        flw0.Controls.Add(Me.Label155)
        Me.lblFillFrom.AutoSize = True
        flw0.Controls.Add(Me.lblFillFrom)
        Me.Label237.AutoSize = True
        flw0.Controls.Add(Me.Label237)
        Me.Label244.AutoSize = True
        flw0.Controls.Add(Me.Label244)
        Me.Label243.AutoSize = True
        flw0.Controls.Add(Me.Label243)
        Me.Label242.AutoSize = True
        flw0.Controls.Add(Me.Label242)
        Me.Label241.AutoSize = True
        flw0.Controls.Add(Me.Label241)
        Me.Label239.AutoSize = True
        flw0.Controls.Add(Me.Label239)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txTownedPropertyValue", .AutoSize = True})
        flw0.Controls.Add(Me.txTownedPropertyValue)
        flw0.SetFlowBreak(Me.txTownedPropertyValue, True)
        Me.Label65.AutoSize = True
        flw0.Controls.Add(Me.Label65)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cmdDetailsOfCoOwner", .AutoSize = True})
        flw0.Controls.Add(Me.cmdDetailsOfCoOwner)
        flw0.SetFlowBreak(Me.cmdDetailsOfCoOwner, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalInterestPayable", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalInterestPayable)
        flw0.SetFlowBreak(Me.txtTotalInterestPayable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAnnualLetableValue", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAnnualLetableValue)
        flw0.SetFlowBreak(Me.txtTotalAnnualLetableValue, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal30Perct", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal30Perct)
        flw0.SetFlowBreak(Me.txtTotal30Perct, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRentUnrealised", .AutoSize = True})
        flw0.Controls.Add(Me.txtRentUnrealised)
        flw0.SetFlowBreak(Me.txtRentUnrealised, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalBalance", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalBalance)
        flw0.SetFlowBreak(Me.txtTotalBalance, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxesPaidToLA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxesPaidToLA)
        flw0.SetFlowBreak(Me.txtTaxesPaidToLA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalHousePropIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalHousePropIncome)
        flw0.SetFlowBreak(Me.txtTotalHousePropIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalBPlusC", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalBPlusC)
        flw0.SetFlowBreak(Me.txtTotalBPlusC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalHPIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalHPIncome)
        flw0.SetFlowBreak(Me.txtTotalHPIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetTotalFromBP", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetTotalFromBP)
        flw0.SetFlowBreak(Me.txtNetTotalFromBP, True)
        Me.Label270.AutoSize = True
        flw0.Controls.Add(Me.Label270)
        Me.Label271.AutoSize = True
        flw0.Controls.Add(Me.Label271)
        Me.Label170.AutoSize = True
        flw0.Controls.Add(Me.Label170)
        Me.Label169.AutoSize = True
        flw0.Controls.Add(Me.Label169)
        Me.Label108.AutoSize = True
        flw0.Controls.Add(Me.Label108)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalCG)
        flw0.SetFlowBreak(Me.txtTotalCG, True)
        Me.Label96.AutoSize = True
        flw0.Controls.Add(Me.Label96)
        Me.Label79.AutoSize = True
        flw0.Controls.Add(Me.Label79)
        Me.Label78.AutoSize = True
        flw0.Controls.Add(Me.Label78)
        Me.Label68.AutoSize = True
        flw0.Controls.Add(Me.Label68)
        Me.Label69.AutoSize = True
        flw0.Controls.Add(Me.Label69)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUD5", .AutoSize = True})
        flw0.Controls.Add(Me.txtUD5)
        flw0.SetFlowBreak(Me.txtUD5, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUD6", .AutoSize = True})
        flw0.Controls.Add(Me.txtUD6)
        flw0.SetFlowBreak(Me.txtUD6, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUD4", .AutoSize = True})
        flw0.Controls.Add(Me.txtUD4)
        flw0.SetFlowBreak(Me.txtUD4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUD3", .AutoSize = True})
        flw0.Controls.Add(Me.txtUD3)
        flw0.SetFlowBreak(Me.txtUD3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUD2", .AutoSize = True})
        flw0.Controls.Add(Me.txtUD2)
        flw0.SetFlowBreak(Me.txtUD2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUD1", .AutoSize = True})
        flw0.Controls.Add(Me.txtUD1)
        flw0.SetFlowBreak(Me.txtUD1, True)
        Me.Label174.AutoSize = True
        flw0.Controls.Add(Me.Label174)
        Me.Label414.AutoSize = True
        flw0.Controls.Add(Me.Label414)
        Me.Label432.AutoSize = True
        flw0.Controls.Add(Me.Label432)
        Me.Label433.AutoSize = True
        flw0.Controls.Add(Me.Label433)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalance115AD", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalance115AD)
        flw0.SetFlowBreak(Me.txtBalance115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCostAcqWithoutIndx115AD", .AutoSize = True})
        flw0.Controls.Add(Me.txtCostAcqWithoutIndx115AD)
        flw0.SetFlowBreak(Me.txtCostAcqWithoutIndx115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAcquisitionCost115AD", .AutoSize = True})
        flw0.Controls.Add(Me.txtAcquisitionCost115AD)
        flw0.SetFlowBreak(Me.txtAcquisitionCost115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGBeforelowerB1B2115AD", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGBeforelowerB1B2115AD)
        flw0.SetFlowBreak(Me.txtLTCGBeforelowerB1B2115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFairMktValueCapAst115AD", .AutoSize = True})
        flw0.Controls.Add(Me.txtFairMktValueCapAst115AD)
        flw0.SetFlowBreak(Me.txtFairMktValueCapAst115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFullValueConsdr115AD", .AutoSize = True})
        flw0.Controls.Add(Me.txtFullValueConsdr115AD)
        flw0.SetFlowBreak(Me.txtFullValueConsdr115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCostImprvWithoutIndx115AD", .AutoSize = True})
        flw0.Controls.Add(Me.txtCostImprvWithoutIndx115AD)
        flw0.SetFlowBreak(Me.txtCostImprvWithoutIndx115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExpExclCnctTransfer115AD", .AutoSize = True})
        flw0.Controls.Add(Me.txtExpExclCnctTransfer115AD)
        flw0.SetFlowBreak(Me.txtExpExclCnctTransfer115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductions115AD", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductions115AD)
        flw0.SetFlowBreak(Me.txtDeductions115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSaleValue115AD", .AutoSize = True})
        flw0.Controls.Add(Me.txtSaleValue115AD)
        flw0.SetFlowBreak(Me.txtSaleValue115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCG115AD", .AutoSize = True})
        flw0.Controls.Add(Me.sprCG115AD)
        flw0.SetFlowBreak(Me.sprCG115AD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalance112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalance112A)
        flw0.SetFlowBreak(Me.txtBalance112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCostAcqWithoutIndx112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtCostAcqWithoutIndx112A)
        flw0.SetFlowBreak(Me.txtCostAcqWithoutIndx112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAcquisitionCost112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtAcquisitionCost112A)
        flw0.SetFlowBreak(Me.txtAcquisitionCost112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGBeforelowerB1B2112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGBeforelowerB1B2112A)
        flw0.SetFlowBreak(Me.txtLTCGBeforelowerB1B2112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFairMktValueCapAst112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtFairMktValueCapAst112A)
        flw0.SetFlowBreak(Me.txtFairMktValueCapAst112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFullValueConsdr112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtFullValueConsdr112A)
        flw0.SetFlowBreak(Me.txtFullValueConsdr112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCostImprvWithoutIndx112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtCostImprvWithoutIndx112A)
        flw0.SetFlowBreak(Me.txtCostImprvWithoutIndx112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExpExclCnctTransfer112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtExpExclCnctTransfer112A)
        flw0.SetFlowBreak(Me.txtExpExclCnctTransfer112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductions112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductions112A)
        flw0.SetFlowBreak(Me.txtDeductions112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSaleValue112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtSaleValue112A)
        flw0.SetFlowBreak(Me.txtSaleValue112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCG112A", .AutoSize = True})
        flw0.Controls.Add(Me.sprCG112A)
        flw0.SetFlowBreak(Me.sprCG112A, True)
        Me.Label195.AutoSize = True
        flw0.Controls.Add(Me.Label195)
        Me.Label434.AutoSize = True
        flw0.Controls.Add(Me.Label434)
        Me.Label115.AutoSize = True
        flw0.Controls.Add(Me.Label115)
        Me.Label435.AutoSize = True
        flw0.Controls.Add(Me.Label435)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(pnlJobs)
        Me.Name = "frmITR5_19"
        Me.Text = "frmITR5_19"
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.ResumeLayout(False)
    End Sub
End Class
