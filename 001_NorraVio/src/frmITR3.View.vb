' The plainest working view of this form: its designer code is not in the code base, only the declarations of its
' controls. Every declared control is created here under its Name: the tab pages in their tab control, each grid
' with its sheet, the job pictures in a top bar, and the other controls in a captioned list on the tab page that
' the code selects before focusing them (otherwise on one more page, "Other fields"). No art, no styling.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds a Word interop Document; InitializeComponent never sets it, so it starts as Nothing.
    ''' </summary>
    Private ITRDoc As Microsoft.Office.Interop.Word.Document
    ''' <summary>
    ''' These Boolean flags start False, as Visual Basic gives fields without initialisers.
    ''' </summary>
    Private blnAutoCalculate As Boolean
    Private blnLoadFormITR As Boolean
    Private blnNonAck As Boolean
    Private blnSaveReturn As Boolean
    Private filePath As String
    Private streReturnFile As String
    Private streReturnFileDefective As String
    Private streReturnFileIntimation As String
    Private streReturnFileRevised As String
    Private strefilingPwd As String

    Private Sub InitializeComponent()
        Me.txtDeductVIAI = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAI.Name = "txtDeductVIAI"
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
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage8.Name = "TabPage8"
        Me.sprSchBP = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBP.Name = "sprSchBP"
        Me.sprSchBP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label179.Name = "Label179"
        Me.pnlBP1 = New System.Windows.Forms.Panel()
        Me.pnlBP1.Name = "pnlBP1"
        Me.btnBP1 = New System.Windows.Forms.Button()
        Me.btnBP1.Name = "btnBP1"
        Me.sprBP1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprBP1.Name = "sprBP1"
        Me.sprBP1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBPSetOff = New FarPoint.Win.Spread.FpSpread()
        Me.sprBPSetOff.Name = "sprBPSetOff"
        Me.sprBPSetOff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtNetTotalFromBP = New System.Windows.Forms.TextBox()
        Me.txtNetTotalFromBP.Name = "txtNetTotalFromBP"
        Me.Label270 = New System.Windows.Forms.Label()
        Me.Label270.Name = "Label270"
        Me.sprDPM = New FarPoint.Win.Spread.FpSpread()
        Me.sprDPM.Name = "sprDPM"
        Me.sprDPM_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label167.Name = "Label167"
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label168.Name = "Label168"
        Me.sprDOA = New FarPoint.Win.Spread.FpSpread()
        Me.sprDOA.Name = "sprDOA"
        Me.sprDOA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.TabPage17.Name = "TabPage17"
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label169.Name = "Label169"
        Me.sprDEP = New FarPoint.Win.Spread.FpSpread()
        Me.sprDEP.Name = "sprDEP"
        Me.sprDEP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label170.Name = "Label170"
        Me.sprDCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprDCG.Name = "sprDCG"
        Me.sprDCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.Label271.Name = "Label271"
        Me.sprDeduction35 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction35.Name = "sprDeduction35"
        Me.sprDeduction35_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprLTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCG.Name = "sprLTCG"
        Me.sprLTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTaxPayable115JD = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable115JD.Name = "txtTaxPayable115JD"
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label80.Name = "Label80"
        Me.txtTaxPaid115JD = New System.Windows.Forms.TextBox()
        Me.txtTaxPaid115JD.Name = "txtTaxPaid115JD"
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label81.Name = "Label81"
        Me.txtGrossTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtGrossTaxPayable.Name = "txtGrossTaxPayable"
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label82.Name = "Label82"
        Me.txtdeemedTax = New System.Windows.Forms.TextBox()
        Me.txtdeemedTax.Name = "txtdeemedTax"
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label83.Name = "Label83"
        Me.txtdeemedEducation = New System.Windows.Forms.TextBox()
        Me.txtdeemedEducation.Name = "txtdeemedEducation"
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label84.Name = "Label84"
        Me.txtDeemedSurcharge = New System.Windows.Forms.TextBox()
        Me.txtDeemedSurcharge.Name = "txtDeemedSurcharge"
        Me.txtdeemedIncome = New System.Windows.Forms.TextBox()
        Me.txtdeemedIncome.Name = "txtdeemedIncome"
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Label254.Name = "Label254"
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label85.Name = "Label85"
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label162.Name = "Label162"
        Me.txtNormalRateTax = New System.Windows.Forms.TextBox()
        Me.txtNormalRateTax.Name = "txtNormalRateTax"
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label86.Name = "Label86"
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label87.Name = "Label87"
        Me.Label227 = New System.Windows.Forms.Label()
        Me.Label227.Name = "Label227"
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label88.Name = "Label88"
        Me.txtTaxPybleOnRebate = New System.Windows.Forms.TextBox()
        Me.txtTaxPybleOnRebate.Name = "txtTaxPybleOnRebate"
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label89.Name = "Label89"
        Me.txtRebate87A = New System.Windows.Forms.TextBox()
        Me.txtRebate87A.Name = "txtRebate87A"
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label90.Name = "Label90"
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.txtRefund.Name = "txtRefund"
        Me.Label226 = New System.Windows.Forms.Label()
        Me.Label226.Name = "Label226"
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label91.Name = "Label91"
        Me.txtTotalTaxesPaid = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxesPaid.Name = "txtTotalTaxesPaid"
        Me.Label225 = New System.Windows.Forms.Label()
        Me.Label225.Name = "Label225"
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label92.Name = "Label92"
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label93.Name = "Label93"
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label94.Name = "Label94"
        Me.txtAggregateLiability = New System.Windows.Forms.TextBox()
        Me.txtAggregateLiability.Name = "txtAggregateLiability"
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label95.Name = "Label95"
        Me.txtRelief89 = New System.Windows.Forms.TextBox()
        Me.txtRelief89.Name = "txtRelief89"
        Me.txtRelief90 = New System.Windows.Forms.TextBox()
        Me.txtRelief90.Name = "txtRelief90"
        Me.txtInt234C = New System.Windows.Forms.TextBox()
        Me.txtInt234C.Name = "txtInt234C"
        Me.txtRelief91 = New System.Windows.Forms.TextBox()
        Me.txtRelief91.Name = "txtRelief91"
        Me.txtInt234B = New System.Windows.Forms.TextBox()
        Me.txtInt234B.Name = "txtInt234B"
        Me.txtSplRateTax = New System.Windows.Forms.TextBox()
        Me.txtSplRateTax.Name = "txtSplRateTax"
        Me.txtInt234A = New System.Windows.Forms.TextBox()
        Me.txtInt234A.Name = "txtInt234A"
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label107.Name = "Label107"
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.txtRebate.Name = "txtRebate"
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label106.Name = "Label106"
        Me.txtTaxPayableOnTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableOnTotalIncome.Name = "txtTaxPayableOnTotalIncome"
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label105.Name = "Label105"
        Me.txtEduCess = New System.Windows.Forms.TextBox()
        Me.txtEduCess.Name = "txtEduCess"
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label104.Name = "Label104"
        Me.txtGrossTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtGrossTaxLiability.Name = "txtGrossTaxLiability"
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label103.Name = "Label103"
        Me.txtTotalRelief = New System.Windows.Forms.TextBox()
        Me.txtTotalRelief.Name = "txtTotalRelief"
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label101.Name = "Label101"
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label100.Name = "Label100"
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label99.Name = "Label99"
        Me.txtNetTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtNetTaxLiability.Name = "txtNetTaxLiability"
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label98.Name = "Label98"
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label97.Name = "Label97"
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label141.Name = "Label141"
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label272.Name = "Label272"
        Me.Label273 = New System.Windows.Forms.Label()
        Me.Label273.Name = "Label273"
        Me.Label274 = New System.Windows.Forms.Label()
        Me.Label274.Name = "Label274"
        Me.Label275 = New System.Windows.Forms.Label()
        Me.Label275.Name = "Label275"
        Me.Label276 = New System.Windows.Forms.Label()
        Me.Label276.Name = "Label276"
        Me.txtSITAXTotal = New System.Windows.Forms.TextBox()
        Me.txtSITAXTotal.Name = "txtSITAXTotal"
        Me.txtSchdSITotal = New System.Windows.Forms.TextBox()
        Me.txtSchdSITotal.Name = "txtSchdSITotal"
        Me.sprIncChargebleIT3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncChargebleIT3.Name = "sprIncChargebleIT3"
        Me.sprIncChargebleIT3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS.Name = "sprTCS"
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTaxReliefAY = New System.Windows.Forms.TextBox()
        Me.txtTaxReliefAY.Name = "txtTaxReliefAY"
        Me.txtSellerTDS = New System.Windows.Forms.TextBox()
        Me.txtSellerTDS.Name = "txtSellerTDS"
        Me.Label277 = New System.Windows.Forms.Label()
        Me.Label277.Name = "Label277"
        Me.Label278 = New System.Windows.Forms.Label()
        Me.Label278.Name = "Label278"
        Me.sprTDS26QB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QB.Name = "sprTDS26QB"
        Me.sprTDS26QB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.picValidateXML = New System.Windows.Forms.PictureBox()
        Me.picValidateXML.Name = "picValidateXML"
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.txtAY.Name = "txtAY"
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Name = "Label2"
        Me.txtIntermediaryCity = New System.Windows.Forms.TextBox()
        Me.txtIntermediaryCity.Name = "txtIntermediaryCity"
        Me.txtIntemediaryName = New System.Windows.Forms.TextBox()
        Me.txtIntemediaryName.Name = "txtIntemediaryName"
        Me.chkERI = New System.Windows.Forms.CheckBox()
        Me.chkERI.Name = "chkERI"
        Me.cbo94AYes = New System.Windows.Forms.ComboBox()
        Me.cbo94AYes.Name = "cbo94AYes"
        Me.cboPEIndiaYes = New System.Windows.Forms.ComboBox()
        Me.cboPEIndiaYes.Name = "cboPEIndiaYes"
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label203.Name = "Label203"
        Me.txtNoticeNo = New System.Windows.Forms.TextBox()
        Me.txtNoticeNo.Name = "txtNoticeNo"
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label33.Name = "Label33"
        Me.sprCGSetOffLOsses = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOffLOsses.Name = "sprCGSetOffLOsses"
        Me.sprCGSetOffLOsses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.Label229 = New System.Windows.Forms.Label()
        Me.Label229.Name = "Label229"
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label255.Name = "Label255"
        Me.Label257 = New System.Windows.Forms.Label()
        Me.Label257.Name = "Label257"
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label258.Name = "Label258"
        Me.Label259 = New System.Windows.Forms.Label()
        Me.Label259.Name = "Label259"
        Me.Label260 = New System.Windows.Forms.Label()
        Me.Label260.Name = "Label260"
        Me.txtBankAcNumber = New System.Windows.Forms.TextBox()
        Me.txtBankAcNumber.Name = "txtBankAcNumber"
        Me.cboYNOutsideIndia = New System.Windows.Forms.ComboBox()
        Me.cboYNOutsideIndia.Name = "cboYNOutsideIndia"
        Me.Label261 = New System.Windows.Forms.Label()
        Me.Label261.Name = "Label261"
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label262.Name = "Label262"
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.txtBankName.Name = "txtBankName"
        Me.txtIFSC = New System.Windows.Forms.TextBox()
        Me.txtIFSC.Name = "txtIFSC"
        Me.Label288 = New System.Windows.Forms.Label()
        Me.Label288.Name = "Label288"
        Me.pnlSTCG4 = New System.Windows.Forms.Panel()
        Me.pnlSTCG4.Name = "pnlSTCG4"
        Me.sprSTCG4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG4.Name = "sprSTCG4"
        Me.sprDeduct9 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct9.Name = "sprDeduct9"
        Me.sprDeduct8 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct8.Name = "sprDeduct8"
        Me.sprSTCG4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSTCG4 = New System.Windows.Forms.Button()
        Me.btnSTCG4.Name = "btnSTCG4"
        Me.pnlSTCG3 = New System.Windows.Forms.Panel()
        Me.pnlSTCG3.Name = "pnlSTCG3"
        Me.btnSTCG3 = New System.Windows.Forms.Button()
        Me.btnSTCG3.Name = "btnSTCG3"
        Me.sprSTCG3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG3.Name = "sprSTCG3"
        Me.sprSTCG3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG8 = New System.Windows.Forms.Panel()
        Me.pnlLTCG8.Name = "pnlLTCG8"
        Me.sprDeduct8_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnLTCG8 = New System.Windows.Forms.Button()
        Me.btnLTCG8.Name = "btnLTCG8"
        Me.pnlLTCG9 = New System.Windows.Forms.Panel()
        Me.pnlLTCG9.Name = "pnlLTCG9"
        Me.sprDeduct9_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnLTCG9 = New System.Windows.Forms.Button()
        Me.btnLTCG9.Name = "btnLTCG9"
        Me.sprOS2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOS2.Name = "sprOS2"
        Me.sprOS2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDTAA = New System.Windows.Forms.TextBox()
        Me.txtDTAA.Name = "txtDTAA"
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label102.Name = "Label102"
        Me.txtNetAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtNetAgriIncome.Name = "txtNetAgriIncome"
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label111.Name = "Label111"
        Me.txtUnabsorbedAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtUnabsorbedAgriIncome.Name = "txtUnabsorbedAgriIncome"
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label189.Name = "Label189"
        Me.txtExpenditureIncome = New System.Windows.Forms.TextBox()
        Me.txtExpenditureIncome.Name = "txtExpenditureIncome"
        Me.Label201 = New System.Windows.Forms.Label()
        Me.Label201.Name = "Label201"
        Me.txtGrossAgri = New System.Windows.Forms.TextBox()
        Me.txtGrossAgri.Name = "txtGrossAgri"
        Me.Label290 = New System.Windows.Forms.Label()
        Me.Label290.Name = "Label290"
        Me.s = New FarPoint.Win.Spread.FpSpread()
        Me.s.Name = "s"
        Me.sprITR2SchFAG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.Label291.Name = "Label291"
        Me.txtTotalDeductionAllowable = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductionAllowable.Name = "txtTotalDeductionAllowable"
        Me.txtAuditorName = New System.Windows.Forms.ComboBox()
        Me.txtAuditorName.Name = "txtAuditorName"
        Me.btnTenantDetails = New System.Windows.Forms.Button()
        Me.btnTenantDetails.Name = "btnTenantDetails"
        Me.grbTenant = New System.Windows.Forms.GroupBox()
        Me.grbTenant.Name = "grbTenant"
        Me.sprTenantDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTenantDetails.Name = "sprTenantDetails"
        Me.sprTenantDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpITR2CoOwnProperty = New System.Windows.Forms.GroupBox()
        Me.grpITR2CoOwnProperty.Name = "grpITR2CoOwnProperty"
        Me.sprITR2CoOwnerProp = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2CoOwnerProp.Name = "sprITR2CoOwnerProp"
        Me.sprITR2CoOwnerProp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAG = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAG.Name = "sprITR2SchFAG"
        Me.sprITR2SchdFSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdFSI.Name = "sprITR2SchdFSI"
        Me.sprITR2SchdFSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprHouseProperty = New FarPoint.Win.Spread.FpSpread()
        Me.sprHouseProperty.Name = "sprHouseProperty"
        Me.sprHouseProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.PicDSC.Name = "PicDSC"
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.lblDSCUseManual.Name = "lblDSCUseManual"
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label112.Name = "Label112"
        Me.sprSchAMTC16 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAMTC16.Name = "sprSchAMTC16"
        Me.sprSchAMTC16_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label32.Name = "Label32"
        Me.sprSchICDS = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchICDS.Name = "sprSchICDS"
        Me.sprSchICDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.Label238.Name = "Label238"
        Me.txtSchICDSTotal = New System.Windows.Forms.TextBox()
        Me.txtSchICDSTotal.Name = "txtSchICDSTotal"
        Me.Label253 = New System.Windows.Forms.Label()
        Me.Label253.Name = "Label253"
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.sprPTI.Name = "sprPTI"
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.Label292.Name = "Label292"
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label287.Name = "Label287"
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label286.Name = "Label286"
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label30.Name = "Label30"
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
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label279.Name = "Label279"
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label284.Name = "Label284"
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label283.Name = "Label283"
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.lblChrome = New System.Windows.Forms.Label()
        Me.lblChrome.Name = "lblChrome"
        Me.txtBP115BBF = New System.Windows.Forms.TextBox()
        Me.txtBP115BBF.Name = "txtBP115BBF"
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label177.Name = "Label177"
        Me.Label295 = New System.Windows.Forms.Label()
        Me.Label295.Name = "Label295"
        Me.Label293 = New System.Windows.Forms.Label()
        Me.Label293.Name = "Label293"
        Me.txtTotSurcharge = New System.Windows.Forms.TextBox()
        Me.txtTotSurcharge.Name = "txtTotSurcharge"
        Me.txtSurcharge25per = New System.Windows.Forms.TextBox()
        Me.txtSurcharge25per.Name = "txtSurcharge25per"
        Me.sprOtherGross = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherGross.Name = "sprOtherGross"
        Me.sprOtherGross_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label138.Name = "Label138"
        Me.Label296 = New System.Windows.Forms.Label()
        Me.Label296.Name = "Label296"
        Me.Label297 = New System.Windows.Forms.Label()
        Me.Label297.Name = "Label297"
        Me.txtOS115BBF = New System.Windows.Forms.TextBox()
        Me.txtOS115BBF.Name = "txtOS115BBF"
        Me.txtOS115BBE = New System.Windows.Forms.TextBox()
        Me.txtOS115BBE.Name = "txtOS115BBE"
        Me.txtOS115BBDA = New System.Windows.Forms.TextBox()
        Me.txtOS115BBDA.Name = "txtOS115BBDA"
        Me.txtScheduleAL = New System.Windows.Forms.TextBox()
        Me.txtScheduleAL.Name = "txtScheduleAL"
        Me.Label298 = New System.Windows.Forms.Label()
        Me.Label298.Name = "Label298"
        Me.sprImmovableAsset = New FarPoint.Win.Spread.FpSpread()
        Me.sprImmovableAsset.Name = "sprImmovableAsset"
        Me.sprImmovableAsset_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label299 = New System.Windows.Forms.Label()
        Me.Label299.Name = "Label299"
        Me.sprAOPDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprAOPDetails.Name = "sprAOPDetails"
        Me.sprAOPDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAlMobable = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAlMobable.Name = "sprSchAlMobable"
        Me.sprSchAlMobable_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboImmovableFlag = New System.Windows.Forms.ComboBox()
        Me.cboImmovableFlag.Name = "cboImmovableFlag"
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label300.Name = "Label300"
        Me.txtAuditFirmRegNo = New System.Windows.Forms.TextBox()
        Me.txtAuditFirmRegNo.Name = "txtAuditFirmRegNo"
        Me.Label301 = New System.Windows.Forms.Label()
        Me.Label301.Name = "Label301"
        Me.grbBPSec = New System.Windows.Forms.GroupBox()
        Me.grbBPSec.Name = "grbBPSec"
        Me.sprBPSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprBPSec.Name = "sprBPSec"
        Me.sprBPSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.Label224.Name = "Label224"
        Me.cboBankFlag = New System.Windows.Forms.ComboBox()
        Me.cboBankFlag.Name = "cboBankFlag"
        Me.sprBankForeign = New FarPoint.Win.Spread.FpSpread()
        Me.sprBankForeign.Name = "sprBankForeign"
        Me.sprBankForeign_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.Label256.Name = "Label256"
        Me.msk92E = New System.Windows.Forms.MaskedTextBox()
        Me.msk92E.Name = "msk92E"
        Me.chk92E = New System.Windows.Forms.CheckBox()
        Me.chk92E.Name = "chk92E"
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.txtZipCode.Name = "txtZipCode"
        Me.Label302 = New System.Windows.Forms.Label()
        Me.Label302.Name = "Label302"
        Me.txtAadharId = New System.Windows.Forms.TextBox()
        Me.txtAadharId.Name = "txtAadharId"
        Me.Label303 = New System.Windows.Forms.Label()
        Me.Label303.Name = "Label303"
        Me.cboBenefitUs115HFlg = New System.Windows.Forms.ComboBox()
        Me.cboBenefitUs115HFlg.Name = "cboBenefitUs115HFlg"
        Me.Label304 = New System.Windows.Forms.Label()
        Me.Label304.Name = "Label304"
        Me.picFin = New System.Windows.Forms.PictureBox()
        Me.picFin.Name = "picFin"
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Name = "Label6"
        Me.txtBP115BBG = New System.Windows.Forms.TextBox()
        Me.txtBP115BBG.Name = "txtBP115BBG"
        Me.txtInt234F = New System.Windows.Forms.TextBox()
        Me.txtInt234F.Name = "txtInt234F"
        Me.Label305 = New System.Windows.Forms.Label()
        Me.Label305.Name = "Label305"
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label110.Name = "Label110"
        Me.Label306 = New System.Windows.Forms.Label()
        Me.Label306.Name = "Label306"
        Me.txtOS115BBG = New System.Windows.Forms.TextBox()
        Me.txtOS115BBG.Name = "txtOS115BBG"
        Me.txtOSDed59 = New System.Windows.Forms.TextBox()
        Me.txtOSDed59.Name = "txtOSDed59"
        Me.txtOSDed58 = New System.Windows.Forms.TextBox()
        Me.txtOSDed58.Name = "txtOSDed58"
        Me.Label307 = New System.Windows.Forms.Label()
        Me.Label307.Name = "Label307"
        Me.Label308 = New System.Windows.Forms.Label()
        Me.Label308.Name = "Label308"
        Me.txtOSDed59RaceHor = New System.Windows.Forms.TextBox()
        Me.txtOSDed59RaceHor.Name = "txtOSDed59RaceHor"
        Me.txtOSDed58RaceHor = New System.Windows.Forms.TextBox()
        Me.txtOSDed58RaceHor.Name = "txtOSDed58RaceHor"
        Me.Label309 = New System.Windows.Forms.Label()
        Me.Label309.Name = "Label309"
        Me.Label310 = New System.Windows.Forms.Label()
        Me.Label310.Name = "Label310"
        Me.Label311 = New System.Windows.Forms.Label()
        Me.Label311.Name = "Label311"
        Me.txtSchICDSTotalNegative = New System.Windows.Forms.TextBox()
        Me.txtSchICDSTotalNegative.Name = "txtSchICDSTotalNegative"
        Me.btnBussMaster = New System.Windows.Forms.Button()
        Me.btnBussMaster.Name = "btnBussMaster"
        Me.txtSTCGDTAARate = New System.Windows.Forms.TextBox()
        Me.txtSTCGDTAARate.Name = "txtSTCGDTAARate"
        Me.Label312 = New System.Windows.Forms.Label()
        Me.Label312.Name = "Label312"
        Me.Label313 = New System.Windows.Forms.Label()
        Me.Label313.Name = "Label313"
        Me.txtLTCGDTAARate = New System.Windows.Forms.TextBox()
        Me.txtLTCGDTAARate.Name = "txtLTCGDTAARate"
        Me.txtCountryCodeMobileNo2 = New System.Windows.Forms.TextBox()
        Me.txtCountryCodeMobileNo2.Name = "txtCountryCodeMobileNo2"
        Me.txtCountryCodeMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtCountryCodeMobileNo1.Name = "txtCountryCodeMobileNo1"
        Me.sprOtherAllowanceDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherAllowanceDetails.Name = "sprOtherAllowanceDetails"
        Me.sprOtherAllowanceDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalSTCGDTAA = New System.Windows.Forms.TextBox()
        Me.txtTotalSTCGDTAA.Name = "txtTotalSTCGDTAA"
        Me.Label314 = New System.Windows.Forms.Label()
        Me.Label314.Name = "Label314"
        Me.txtSTCGSpecialRateIndiaDTAA = New System.Windows.Forms.TextBox()
        Me.txtSTCGSpecialRateIndiaDTAA.Name = "txtSTCGSpecialRateIndiaDTAA"
        Me.txtSTCGNotChargeableToTaxDTAA = New System.Windows.Forms.TextBox()
        Me.txtSTCGNotChargeableToTaxDTAA.Name = "txtSTCGNotChargeableToTaxDTAA"
        Me.Label315 = New System.Windows.Forms.Label()
        Me.Label315.Name = "Label315"
        Me.Label316 = New System.Windows.Forms.Label()
        Me.Label316.Name = "Label316"
        Me.txtLTCGSpecialRateIndiaDTAA = New System.Windows.Forms.TextBox()
        Me.txtLTCGSpecialRateIndiaDTAA.Name = "txtLTCGSpecialRateIndiaDTAA"
        Me.Label317 = New System.Windows.Forms.Label()
        Me.Label317.Name = "Label317"
        Me.txtLTCGNotChargeableTaxDTAA = New System.Windows.Forms.TextBox()
        Me.txtLTCGNotChargeableTaxDTAA.Name = "txtLTCGNotChargeableTaxDTAA"
        Me.Label318 = New System.Windows.Forms.Label()
        Me.Label318.Name = "Label318"
        Me.txtTotalLTCGDTAA = New System.Windows.Forms.TextBox()
        Me.txtTotalLTCGDTAA.Name = "txtTotalLTCGDTAA"
        Me.Label319 = New System.Windows.Forms.Label()
        Me.Label319.Name = "Label319"
        Me.Label320 = New System.Windows.Forms.Label()
        Me.Label320.Name = "Label320"
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label143.Name = "Label143"
        Me.txtTotalDeduction54 = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54.Name = "txtTotalDeduction54"
        Me.Label321 = New System.Windows.Forms.Label()
        Me.Label321.Name = "Label321"
        Me.sprCGDeduction54 = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54.Name = "sprCGDeduction54"
        Me.sprCGDeduction54_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label322 = New System.Windows.Forms.Label()
        Me.Label322.Name = "Label322"
        Me.txtTotalDeduction54B = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54B.Name = "txtTotalDeduction54B"
        Me.Label323 = New System.Windows.Forms.Label()
        Me.Label323.Name = "Label323"
        Me.sprCGDeduction54B = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54B.Name = "sprCGDeduction54B"
        Me.sprCGDeduction54B_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label324 = New System.Windows.Forms.Label()
        Me.Label324.Name = "Label324"
        Me.sprCGDeduction54D = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54D.Name = "sprCGDeduction54D"
        Me.sprCGDeduction54D_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label326 = New System.Windows.Forms.Label()
        Me.Label326.Name = "Label326"
        Me.txtTotalDeduction54D = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54D.Name = "txtTotalDeduction54D"
        Me.Label325 = New System.Windows.Forms.Label()
        Me.Label325.Name = "Label325"
        Me.txtTotalDeduction54EC = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54EC.Name = "txtTotalDeduction54EC"
        Me.Label327 = New System.Windows.Forms.Label()
        Me.Label327.Name = "Label327"
        Me.sprCGDeduction54EC = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54EC.Name = "sprCGDeduction54EC"
        Me.sprCGDeduction54EC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label328 = New System.Windows.Forms.Label()
        Me.Label328.Name = "Label328"
        Me.Label330 = New System.Windows.Forms.Label()
        Me.Label330.Name = "Label330"
        Me.txtTotalDeduction54EE = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54EE.Name = "txtTotalDeduction54EE"
        Me.Label329 = New System.Windows.Forms.Label()
        Me.Label329.Name = "Label329"
        Me.sprCGDeduction54EE = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54EE.Name = "sprCGDeduction54EE"
        Me.sprCGDeduction54EE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction54F = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54F.Name = "txtTotalDeduction54F"
        Me.Label331 = New System.Windows.Forms.Label()
        Me.Label331.Name = "Label331"
        Me.sprCGDeduction54F = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54F.Name = "sprCGDeduction54F"
        Me.sprCGDeduction54F_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction54G = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54G.Name = "txtTotalDeduction54G"
        Me.Label333 = New System.Windows.Forms.Label()
        Me.Label333.Name = "Label333"
        Me.sprCGDeduction54G = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54G.Name = "sprCGDeduction54G"
        Me.sprCGDeduction54G_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label332 = New System.Windows.Forms.Label()
        Me.Label332.Name = "Label332"
        Me.Label334 = New System.Windows.Forms.Label()
        Me.Label334.Name = "Label334"
        Me.txtTotalDeduction54GA = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54GA.Name = "txtTotalDeduction54GA"
        Me.Label335 = New System.Windows.Forms.Label()
        Me.Label335.Name = "Label335"
        Me.sprCGDeduction54GA = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54GA.Name = "sprCGDeduction54GA"
        Me.sprCGDeduction54GA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction115F = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction115F.Name = "txtTotalDeduction115F"
        Me.Label337 = New System.Windows.Forms.Label()
        Me.Label337.Name = "Label337"
        Me.sprCGDeduction115F = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction115F.Name = "sprCGDeduction115F"
        Me.Label345 = New System.Windows.Forms.Label()
        Me.Label345.Name = "Label345"
        Me.txtPartCDeductionAllowable = New System.Windows.Forms.TextBox()
        Me.txtPartCDeductionAllowable.Name = "txtPartCDeductionAllowable"
        Me.txtPartCDeduction = New System.Windows.Forms.TextBox()
        Me.txtPartCDeduction.Name = "txtPartCDeduction"
        Me.Label346 = New System.Windows.Forms.Label()
        Me.Label346.Name = "Label346"
        Me.txtPartBDeductionAllowable = New System.Windows.Forms.TextBox()
        Me.txtPartBDeductionAllowable.Name = "txtPartBDeductionAllowable"
        Me.txtPartBDeduction = New System.Windows.Forms.TextBox()
        Me.txtPartBDeduction.Name = "txtPartBDeduction"
        Me.Label348 = New System.Windows.Forms.Label()
        Me.Label348.Name = "Label348"
        Me.txtPartCAandDDeductionAllowable = New System.Windows.Forms.TextBox()
        Me.txtPartCAandDDeductionAllowable.Name = "txtPartCAandDDeductionAllowable"
        Me.txtPartCAandDDeduction = New System.Windows.Forms.TextBox()
        Me.txtPartCAandDDeduction.Name = "txtPartCAandDDeduction"
        Me.Label347 = New System.Windows.Forms.Label()
        Me.Label347.Name = "Label347"
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label266.Name = "Label266"
        Me.txtTotal80DDeduction = New System.Windows.Forms.TextBox()
        Me.txtTotal80DDeduction.Name = "txtTotal80DDeduction"
        Me.txt80DMedical = New System.Windows.Forms.TextBox()
        Me.txt80DMedical.Name = "txt80DMedical"
        Me.txt80DPreventive = New System.Windows.Forms.TextBox()
        Me.txt80DPreventive.Name = "txt80DPreventive"
        Me.txt80DHealth = New System.Windows.Forms.TextBox()
        Me.txt80DHealth.Name = "txt80DHealth"
        Me.cbo80DPreventive = New System.Windows.Forms.ComboBox()
        Me.cbo80DPreventive.Name = "cbo80DPreventive"
        Me.cbo80DMedical = New System.Windows.Forms.ComboBox()
        Me.cbo80DMedical.Name = "cbo80DMedical"
        Me.cbo80DHealth = New System.Windows.Forms.ComboBox()
        Me.cbo80DHealth.Name = "cbo80DHealth"
        Me.Label268 = New System.Windows.Forms.Label()
        Me.Label268.Name = "Label268"
        Me.Label340 = New System.Windows.Forms.Label()
        Me.Label340.Name = "Label340"
        Me.Label341 = New System.Windows.Forms.Label()
        Me.Label341.Name = "Label341"
        Me.Label342 = New System.Windows.Forms.Label()
        Me.Label342.Name = "Label342"
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label343 = New System.Windows.Forms.Label()
        Me.Label343.Name = "Label343"
        Me.Label344 = New System.Windows.Forms.Label()
        Me.Label344.Name = "Label344"
        Me.sprOtherExemptDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherExemptDetails.Name = "sprOtherExemptDetails"
        Me.sprOtherExemptDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCGDeduction115F_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label336 = New System.Windows.Forms.Label()
        Me.Label336.Name = "Label336"
        Me.Label338 = New System.Windows.Forms.Label()
        Me.Label338.Name = "Label338"
        Me.Label339 = New System.Windows.Forms.Label()
        Me.Label339.Name = "Label339"
        Me.Label349 = New System.Windows.Forms.Label()
        Me.Label349.Name = "Label349"
        Me.txtTotalOtherAllowance = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherAllowance.Name = "txtTotalOtherAllowance"
        Me.grbOtherInc = New System.Windows.Forms.GroupBox()
        Me.grbOtherInc.Name = "grbOtherInc"
        Me.txtBPOther = New System.Windows.Forms.TextBox()
        Me.txtBPOther.Name = "txtBPOther"
        Me.txtBPInterest = New System.Windows.Forms.TextBox()
        Me.txtBPInterest.Name = "txtBPInterest"
        Me.txtBPCommission = New System.Windows.Forms.TextBox()
        Me.txtBPCommission.Name = "txtBPCommission"
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtCity.Name = "txtCity"
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label14.Name = "Label14"
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label15.Name = "Label15"
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.txtPIN.Name = "txtPIN"
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label16.Name = "Label16"
        Me.cboEmployerCategory = New System.Windows.Forms.ComboBox()
        Me.cboEmployerCategory.Name = "cboEmployerCategory"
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
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage2.Name = "TabPage2"
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label142.Name = "Label142"
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtTotal.Name = "txtTotal"
        Me.txtLossesOfCrYear = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCrYear.Name = "txtLossesOfCrYear"
        Me.txtAggregateIncome = New System.Windows.Forms.TextBox()
        Me.txtAggregateIncome.Name = "txtAggregateIncome"
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label34.Name = "Label34"
        Me.txtSTCGAppRate = New System.Windows.Forms.TextBox()
        Me.txtSTCGAppRate.Name = "txtSTCGAppRate"
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label222.Name = "Label222"
        Me.txtSalIncome = New System.Windows.Forms.TextBox()
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label35.Name = "Label35"
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label36.Name = "Label36"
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
        Me.txtAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtAgriIncome.Name = "txtAgriIncome"
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label50.Name = "Label50"
        Me.txtSchSITotalIncome = New System.Windows.Forms.TextBox()
        Me.txtSchSITotalIncome.Name = "txtSchSITotalIncome"
        Me.txtHPIncome = New System.Windows.Forms.TextBox()
        Me.txtHPIncome.Name = "txtHPIncome"
        Me.txtBalanceTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceTotalIncome.Name = "txtBalanceTotalIncome"
        Me.txtSTCG15Per = New System.Windows.Forms.TextBox()
        Me.txtSTCG15Per.Name = "txtSTCG15Per"
        Me.txtSTCG30Per = New System.Windows.Forms.TextBox()
        Me.txtSTCG30Per.Name = "txtSTCG30Per"
        Me.txtSplIncome = New System.Windows.Forms.TextBox()
        Me.txtSplIncome.Name = "txtSplIncome"
        Me.txtTotalSTCG = New System.Windows.Forms.TextBox()
        Me.txtTotalSTCG.Name = "txtTotalSTCG"
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtLTCG10Per = New System.Windows.Forms.TextBox()
        Me.txtLTCG10Per.Name = "txtLTCG10Per"
        Me.txtBfLossesSetOff = New System.Windows.Forms.TextBox()
        Me.txtBfLossesSetOff.Name = "txtBfLossesSetOff"
        Me.txtLTCG20Per = New System.Windows.Forms.TextBox()
        Me.txtLTCG20Per.Name = "txtLTCG20Per"
        Me.txtBalanceAftSetOff = New System.Windows.Forms.TextBox()
        Me.txtBalanceAftSetOff.Name = "txtBalanceAftSetOff"
        Me.txtLTCG = New System.Windows.Forms.TextBox()
        Me.txtLTCG.Name = "txtLTCG"
        Me.txtLossesOfCurrentYear = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCurrentYear.Name = "txtLossesOfCurrentYear"
        Me.txtTotalOtherSourceIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherSourceIncome.Name = "txtTotalOtherSourceIncome"
        Me.txtRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtRaceHorseIncome.Name = "txtRaceHorseIncome"
        Me.txtCGIncome = New System.Windows.Forms.TextBox()
        Me.txtCGIncome.Name = "txtCGIncome"
        Me.txtIncSplRate = New System.Windows.Forms.TextBox()
        Me.txtIncSplRate.Name = "txtIncSplRate"
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label37.Name = "Label37"
        Me.txtOtherIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherIncome.Name = "txtOtherIncome"
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label38.Name = "Label38"
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label39.Name = "Label39"
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label40.Name = "Label40"
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label41.Name = "Label41"
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label42.Name = "Label42"
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label43.Name = "Label43"
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label51.Name = "Label51"
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label56.Name = "Label56"
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label52.Name = "Label52"
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label55.Name = "Label55"
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label53.Name = "Label53"
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label54.Name = "Label54"
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage3.Name = "TabPage3"
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label21.Name = "Label21"
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage4.Name = "TabPage4"
        Me.txtSalaryIncome = New System.Windows.Forms.TextBox()
        Me.txtSalaryIncome.Name = "txtSalaryIncome"
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label136.Name = "Label136"
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label64.Name = "Label64"
        Me.txtTRPAmount = New System.Windows.Forms.TextBox()
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.sprSalary = New FarPoint.Win.Spread.FpSpread()
        Me.sprSalary.Name = "sprSalary"
        Me.sprSalary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label63.Name = "Label63"
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label135.Name = "Label135"
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskFormDate.Name = "mskFormDate"
        Me.txtTRPName = New System.Windows.Forms.TextBox()
        Me.txtTRPName.Name = "txtTRPName"
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label62.Name = "Label62"
        Me.txtTRPIDNo = New System.Windows.Forms.TextBox()
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.txtFormPlace = New System.Windows.Forms.TextBox()
        Me.txtFormPlace.Name = "txtFormPlace"
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label134.Name = "Label134"
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label133.Name = "Label133"
        Me.txtVerificationPAN = New System.Windows.Forms.TextBox()
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.txtFullName.Name = "txtFullName"
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label131.Name = "Label131"
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label122.Name = "Label122"
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label130.Name = "Label130"
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label123.Name = "Label123"
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label129.Name = "Label129"
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage5.Name = "TabPage5"
        Me.txTownedPropertyValue = New System.Windows.Forms.TextBox()
        Me.txTownedPropertyValue.Name = "txTownedPropertyValue"
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label65.Name = "Label65"
        Me.cmdDetailsOfCoOwner = New System.Windows.Forms.Button()
        Me.cmdDetailsOfCoOwner.Name = "cmdDetailsOfCoOwner"
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label137.Name = "Label137"
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label139.Name = "Label139"
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label140.Name = "Label140"
        Me.txtArrearsOfRent = New System.Windows.Forms.TextBox()
        Me.txtArrearsOfRent.Name = "txtArrearsOfRent"
        Me.txtHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtHousePropIncome.Name = "txtHousePropIncome"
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
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.TabPage20.Name = "TabPage20"
        Me.txtCapitalBalance = New System.Windows.Forms.TextBox()
        Me.txtCapitalBalance.Name = "txtCapitalBalance"
        Me.txtTotalAmtOfShare = New System.Windows.Forms.TextBox()
        Me.txtTotalAmtOfShare.Name = "txtTotalAmtOfShare"
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label164.Name = "Label164"
        Me.sprSchIFPartenerDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchIFPartenerDetail.Name = "sprSchIFPartenerDetail"
        Me.sprSchIFPartenerDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtNumberOfFirms = New System.Windows.Forms.TextBox()
        Me.txtNumberOfFirms.Name = "txtNumberOfFirms"
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label165.Name = "Label165"
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label163.Name = "Label163"
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage6.Name = "TabPage6"
        Me.txtTotalCGSTCG = New System.Windows.Forms.TextBox()
        Me.txtTotalCGSTCG.Name = "txtTotalCGSTCG"
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label127.Name = "Label127"
        Me.sprSTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG.Name = "sprSTCG"
        Me.sprSTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label66.Name = "Label66"
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.TabPage15.Name = "TabPage15"
        Me.txtTotalLTCG = New System.Windows.Forms.TextBox()
        Me.txtTotalLTCG.Name = "txtTotalLTCG"
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label126.Name = "Label126"
        Me.pnlLTCG7 = New System.Windows.Forms.Panel()
        Me.pnlLTCG7.Name = "pnlLTCG7"
        Me.btnLTCG7 = New System.Windows.Forms.Button()
        Me.btnLTCG7.Name = "btnLTCG7"
        Me.sprDeduct7 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct7.Name = "sprDeduct7"
        Me.sprDeduct7_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG6 = New System.Windows.Forms.Panel()
        Me.pnlLTCG6.Name = "pnlLTCG6"
        Me.btnLTCG6 = New System.Windows.Forms.Button()
        Me.btnLTCG6.Name = "btnLTCG6"
        Me.sprDeduct6 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct6.Name = "sprDeduct6"
        Me.sprDeduct6_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG51 = New System.Windows.Forms.Panel()
        Me.pnlLTCG51.Name = "pnlLTCG51"
        Me.btnLTCG51 = New System.Windows.Forms.Button()
        Me.btnLTCG51.Name = "btnLTCG51"
        Me.sprDeduct51 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct51.Name = "sprDeduct51"
        Me.sprDeduct51_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG4 = New System.Windows.Forms.Panel()
        Me.pnlLTCG4.Name = "pnlLTCG4"
        Me.btnLTCG4 = New System.Windows.Forms.Button()
        Me.btnLTCG4.Name = "btnLTCG4"
        Me.sprDeduct4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct4.Name = "sprDeduct4"
        Me.sprDeduct4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG31 = New System.Windows.Forms.Panel()
        Me.pnlLTCG31.Name = "pnlLTCG31"
        Me.btnLTCG31 = New System.Windows.Forms.Button()
        Me.btnLTCG31.Name = "btnLTCG31"
        Me.sprDeduct31 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct31.Name = "sprDeduct31"
        Me.sprDeduct31_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG2 = New System.Windows.Forms.Panel()
        Me.pnlLTCG2.Name = "pnlLTCG2"
        Me.btnLTCG2 = New System.Windows.Forms.Button()
        Me.btnLTCG2.Name = "btnLTCG2"
        Me.sprDeduct2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct2.Name = "sprDeduct2"
        Me.sprDeduct2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label77.Name = "Label77"
        Me.pnlLTCG1 = New System.Windows.Forms.Panel()
        Me.pnlLTCG1.Name = "pnlLTCG1"
        Me.btnLTCG1 = New System.Windows.Forms.Button()
        Me.btnLTCG1.Name = "btnLTCG1"
        Me.sprDeduct1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct1.Name = "sprDeduct1"
        Me.sprDeduct1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.TabPage16.Name = "TabPage16"
        Me.sprSetOffCY = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetOffCY.Name = "sprSetOffCY"
        Me.sprSetOffCY_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label108.Name = "Label108"
        Me.txtTotalCG = New System.Windows.Forms.TextBox()
        Me.txtTotalCG.Name = "txtTotalCG"
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label96.Name = "Label96"
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label79.Name = "Label79"
        Me.txtDeductPAN = New System.Windows.Forms.TextBox()
        Me.txtDeductPAN.Name = "txtDeductPAN"
        Me.txtTotalDeductClaim = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductClaim.Name = "txtTotalDeductClaim"
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label78.Name = "Label78"
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage7.Name = "TabPage7"
        Me.txtOtherSourceIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherSourceIncome.Name = "txtOtherSourceIncome"
        Me.txtBalanceOtherSources = New System.Windows.Forms.TextBox()
        Me.txtBalanceOtherSources.Name = "txtBalanceOtherSources"
        Me.txtBalanceRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceRaceHorseIncome.Name = "txtBalanceRaceHorseIncome"
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label67.Name = "Label67"
        Me.txtDeductionSec57RaceHorse = New System.Windows.Forms.TextBox()
        Me.txtDeductionSec57RaceHorse.Name = "txtDeductionSec57RaceHorse"
        Me.txtIncChrgAtSpecialRate = New System.Windows.Forms.TextBox()
        Me.txtIncChrgAtSpecialRate.Name = "txtIncChrgAtSpecialRate"
        Me.txtReceiptRaceHorse = New System.Windows.Forms.TextBox()
        Me.txtReceiptRaceHorse.Name = "txtReceiptRaceHorse"
        Me.txtOtherIncomeOthSource = New System.Windows.Forms.TextBox()
        Me.txtOtherIncomeOthSource.Name = "txtOtherIncomeOthSource"
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label161.Name = "Label161"
        Me.txtOthIncomeUndXIIA = New System.Windows.Forms.TextBox()
        Me.txtOthIncomeUndXIIA.Name = "txtOthIncomeUndXIIA"
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label160.Name = "Label160"
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label144.Name = "Label144"
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label159.Name = "Label159"
        Me.txtWinningFromLotteries = New System.Windows.Forms.TextBox()
        Me.txtWinningFromLotteries.Name = "txtWinningFromLotteries"
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label158.Name = "Label158"
        Me.Label236 = New System.Windows.Forms.Label()
        Me.Label236.Name = "Label236"
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label157.Name = "Label157"
        Me.txtDividendsIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendsIncome.Name = "txtDividendsIncome"
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label156.Name = "Label156"
        Me.Label235 = New System.Windows.Forms.Label()
        Me.Label235.Name = "Label235"
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label145.Name = "Label145"
        Me.Label234 = New System.Windows.Forms.Label()
        Me.Label234.Name = "Label234"
        Me.Label233 = New System.Windows.Forms.Label()
        Me.Label233.Name = "Label233"
        Me.Label232 = New System.Windows.Forms.Label()
        Me.Label232.Name = "Label232"
        Me.txtInterestIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestIncome.Name = "txtInterestIncome"
        Me.txtRentalIncome = New System.Windows.Forms.TextBox()
        Me.txtRentalIncome.Name = "txtRentalIncome"
        Me.txtOtherGrossIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherGrossIncome.Name = "txtOtherGrossIncome"
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label175.Name = "Label175"
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label150.Name = "Label150"
        Me.sprOSOther = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSOther.Name = "sprOSOther"
        Me.sprOSOther_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtIncomeFrmOthSrc = New System.Windows.Forms.TextBox()
        Me.txtIncomeFrmOthSrc.Name = "txtIncomeFrmOthSrc"
        Me.txtTotalOtherSourcesIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherSourcesIncome.Name = "txtTotalOtherSourcesIncome"
        Me.txtTotalSec57 = New System.Windows.Forms.TextBox()
        Me.txtTotalSec57.Name = "txtTotalSec57"
        Me.txtDepreciationSec57 = New System.Windows.Forms.TextBox()
        Me.txtDepreciationSec57.Name = "txtDepreciationSec57"
        Me.txtExpensesSec57 = New System.Windows.Forms.TextBox()
        Me.txtExpensesSec57.Name = "txtExpensesSec57"
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label148.Name = "Label148"
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label149.Name = "Label149"
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label153.Name = "Label153"
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label154.Name = "Label154"
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label152.Name = "Label152"
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label151.Name = "Label151"
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label147.Name = "Label147"
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label146.Name = "Label146"
        Me.sprCurrYearSetoff = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrYearSetoff.Name = "sprCurrYearSetoff"
        Me.sprCurrYearSetoff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label68.Name = "Label68"
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label69.Name = "Label69"
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage9.Name = "TabPage9"
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label180.Name = "Label180"
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label176.Name = "Label176"
        Me.sprBfCfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprBfCfLosses.Name = "sprBfCfLosses"
        Me.sprBfCfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label173.Name = "Label173"
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage10.Name = "TabPage10"
        Me.txtTotalElgDonation = New System.Windows.Forms.TextBox()
        Me.txtTotalElgDonation.Name = "txtTotalElgDonation"
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label70.Name = "Label70"
        Me.txtElgAmtTotal80GD = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GD.Name = "txtElgAmtTotal80GD"
        Me.txtElgAmtTotal80GA = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GA.Name = "txtElgAmtTotal80GA"
        Me.txtElgAmtTotal80GC = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GC.Name = "txtElgAmtTotal80GC"
        Me.txtTotalDonations = New System.Windows.Forms.TextBox()
        Me.txtTotalDonations.Name = "txtTotalDonations"
        Me.txtElgAmtTotal80GB = New System.Windows.Forms.TextBox()
        Me.txtElgAmtTotal80GB.Name = "txtElgAmtTotal80GB"
        Me.txtTotal80GD = New System.Windows.Forms.TextBox()
        Me.txtTotal80GD.Name = "txtTotal80GD"
        Me.spr80GA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GA.Name = "spr80GA"
        Me.spr80GA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotal80GC = New System.Windows.Forms.TextBox()
        Me.txtTotal80GC.Name = "txtTotal80GC"
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label181.Name = "Label181"
        Me.spr80GD = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GD.Name = "spr80GD"
        Me.spr80GD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotal80GA = New System.Windows.Forms.TextBox()
        Me.txtTotal80GA.Name = "txtTotal80GA"
        Me.spr80GC = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GC.Name = "spr80GC"
        Me.spr80GC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label185.Name = "Label185"
        Me.spr80GB = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GB.Name = "spr80GB"
        Me.spr80GB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label184.Name = "Label184"
        Me.txtTotal80GB = New System.Windows.Forms.TextBox()
        Me.txtTotal80GB.Name = "txtTotal80GB"
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label183.Name = "Label183"
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label182.Name = "Label182"
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage11.Name = "TabPage11"
        Me.txtISchEITotal = New System.Windows.Forms.TextBox()
        Me.txtISchEITotal.Name = "txtISchEITotal"
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label73.Name = "Label73"
        Me.txtOtherExemptIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherExemptIncome.Name = "txtOtherExemptIncome"
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label72.Name = "Label72"
        Me.txtLTCGExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtLTCGExmptIncome.Name = "txtLTCGExmptIncome"
        Me.sprMinorIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprMinorIncome.Name = "sprMinorIncome"
        Me.sprMinorIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDividendExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendExmptIncome.Name = "txtDividendExmptIncome"
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label71.Name = "Label71"
        Me.txtInterestExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestExmptIncome.Name = "txtInterestExmptIncome"
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label194.Name = "Label194"
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label193.Name = "Label193"
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label186.Name = "Label186"
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label187.Name = "Label187"
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label188.Name = "Label188"
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage12.Name = "TabPage12"
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label172.Name = "Label172"
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label171.Name = "Label171"
        Me.txtTotalAdvanceTax = New System.Windows.Forms.TextBox()
        Me.txtTotalAdvanceTax.Name = "txtTotalAdvanceTax"
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label109.Name = "Label109"
        Me.txtTDS16A = New System.Windows.Forms.TextBox()
        Me.txtTDS16A.Name = "txtTDS16A"
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label196.Name = "Label196"
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label76.Name = "Label76"
        Me.txtIncChargableSal = New System.Windows.Forms.TextBox()
        Me.txtIncChargableSal.Name = "txtIncChargableSal"
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalTDS16 = New System.Windows.Forms.TextBox()
        Me.txtTotalTDS16.Name = "txtTotalTDS16"
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label75.Name = "Label75"
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label195.Name = "Label195"
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label74.Name = "Label74"
        Me.sprTDS16 = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16.Name = "sprTDS16"
        Me.sprTDS16_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage13.Name = "TabPage13"
        Me.cboTR = New System.Windows.Forms.ComboBox()
        Me.cboTR.Name = "cboTR"
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label115.Name = "Label115"
        Me.Label219 = New System.Windows.Forms.Label()
        Me.Label219.Name = "Label219"
        Me.txtTotalTaxRefund = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxRefund.Name = "txtTotalTaxRefund"
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label221.Name = "Label221"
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
        Me.sprITR2SchdTR = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdTR.Name = "sprITR2SchdTR"
        Me.sprITR2SchdTR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label200.Name = "Label200"
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label198.Name = "Label198"
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.TabPage18.Name = "TabPage18"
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
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label116.Name = "Label116"
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label113.Name = "Label113"
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.TabPage19.Name = "TabPage19"
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label132.Name = "Label132"
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label128.Name = "Label128"
        Me.cboSch5A = New System.Windows.Forms.ComboBox()
        Me.cboSch5A.Name = "cboSch5A"
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label124.Name = "Label124"
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label220.Name = "Label220"
        Me.sprITR2Sch5A = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2Sch5A.Name = "sprITR2Sch5A"
        Me.sprITR2Sch5A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabPage14.Name = "TabPage14"
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label125.Name = "Label125"
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.TabPage21.Name = "TabPage21"
        Me.Label197 = New System.Windows.Forms.Label()
        Me.Label197.Name = "Label197"
        Me.sprSCHAMT = New FarPoint.Win.Spread.FpSpread()
        Me.sprSCHAMT.Name = "sprSCHAMT"
        Me.sprSCHAMT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label199.Name = "Label199"
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.TabPage22.Name = "TabPage22"
        Me.spr80ICIE = New FarPoint.Win.Spread.FpSpread()
        Me.spr80ICIE.Name = "spr80ICIE"
        Me.spr80ICIE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label202.Name = "Label202"
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label204.Name = "Label204"
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label205.Name = "Label205"
        Me.cboSec44AAYesNo = New System.Windows.Forms.ComboBox()
        Me.cboSec44AAYesNo.Name = "cboSec44AAYesNo"
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label206.Name = "Label206"
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label208.Name = "Label208"
        Me.cboSec44ABabYesNo = New System.Windows.Forms.ComboBox()
        Me.cboSec44ABabYesNo.Name = "cboSec44ABabYesNo"
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label207.Name = "Label207"
        Me.mskFurnishingDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskFurnishingDate.Name = "mskFurnishingDate"
        Me.Label210 = New System.Windows.Forms.Label()
        Me.Label210.Name = "Label210"
        Me.cboAccountant = New System.Windows.Forms.ComboBox()
        Me.cboAccountant.Name = "cboAccountant"
        Me.Label215 = New System.Windows.Forms.Label()
        Me.Label215.Name = "Label215"
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label214.Name = "Label214"
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Label213.Name = "Label213"
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label212.Name = "Label212"
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Label211.Name = "Label211"
        Me.mskDateofAuditReport1 = New System.Windows.Forms.MaskedTextBox()
        Me.mskDateofAuditReport1.Name = "mskDateofAuditReport1"
        Me.mskAuditorPAN = New System.Windows.Forms.TextBox()
        Me.mskAuditorPAN.Name = "mskAuditorPAN"
        Me.txtAuditorNameProprietorshipFirm = New System.Windows.Forms.TextBox()
        Me.txtAuditorNameProprietorshipFirm.Name = "txtAuditorNameProprietorshipFirm"
        Me.txtAuditorMembershipNo = New System.Windows.Forms.TextBox()
        Me.txtAuditorMembershipNo.Name = "txtAuditorMembershipNo"
        Me.cbo92E = New System.Windows.Forms.ComboBox()
        Me.cbo92E.Name = "cbo92E"
        Me.Label216 = New System.Windows.Forms.Label()
        Me.Label216.Name = "Label216"
        Me.sprAuditSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditSec.Name = "sprAuditSec"
        Me.sprAuditSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBusinessActivity = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusinessActivity.Name = "sprBusinessActivity"
        Me.sprBusinessActivity_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label223.Name = "Label223"
        Me.Label217 = New System.Windows.Forms.Label()
        Me.Label217.Name = "Label217"
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.TabPage24.Name = "TabPage24"
        Me.sprBalanceSheet = New FarPoint.Win.Spread.FpSpread()
        Me.sprBalanceSheet.Name = "sprBalanceSheet"
        Me.sprBalanceSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblBS = New System.Windows.Forms.Label()
        Me.lblBS.Name = "lblBS"
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.TabPage25.Name = "TabPage25"
        Me.lblPL = New System.Windows.Forms.Label()
        Me.lblPL.Name = "lblPL"
        Me.sprPLAccount_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.TabPage26.Name = "TabPage26"
        Me.Label237 = New System.Windows.Forms.Label()
        Me.Label237.Name = "Label237"
        Me.sprOI = New FarPoint.Win.Spread.FpSpread()
        Me.sprOI.Name = "sprOI"
        Me.sprOI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.TabPage27.Name = "TabPage27"
        Me.Label239 = New System.Windows.Forms.Label()
        Me.Label239.Name = "Label239"
        Me.sprGoodsTraded = New FarPoint.Win.Spread.FpSpread()
        Me.sprGoodsTraded.Name = "sprGoodsTraded"
        Me.sprGoodsTraded_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.Label241.Name = "Label241"
        Me.Label242 = New System.Windows.Forms.Label()
        Me.Label242.Name = "Label242"
        Me.sprRawmaterial = New FarPoint.Win.Spread.FpSpread()
        Me.sprRawmaterial.Name = "sprRawmaterial"
        Me.sprRawmaterial_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Label243.Name = "Label243"
        Me.sprFinishedProduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprFinishedProduct.Name = "sprFinishedProduct"
        Me.sprFinishedProduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label244 = New System.Windows.Forms.Label()
        Me.Label244.Name = "Label244"
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label61.Name = "Label61"
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label59.Name = "Label59"
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label60.Name = "Label60"
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label58.Name = "Label58"
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label57.Name = "Label57"
        Me.Label245 = New System.Windows.Forms.Label()
        Me.Label245.Name = "Label245"
        Me.Label247 = New System.Windows.Forms.Label()
        Me.Label247.Name = "Label247"
        Me.Label246 = New System.Windows.Forms.Label()
        Me.Label246.Name = "Label246"
        Me.Label248 = New System.Windows.Forms.Label()
        Me.Label248.Name = "Label248"
        Me.txtBPIncome = New System.Windows.Forms.TextBox()
        Me.txtBPIncome.Name = "txtBPIncome"
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label249.Name = "Label249"
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label251.Name = "Label251"
        Me.Label250 = New System.Windows.Forms.Label()
        Me.Label250.Name = "Label250"
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation.Name = "sprValidation"
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch80IB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IB.Name = "sprSch80IB"
        Me.sprSch80IB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage28 = New System.Windows.Forms.TabPage()
        Me.TabPage28.Name = "TabPage28"
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label252.Name = "Label252"
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label240.Name = "Label240"
        Me.Label230 = New System.Windows.Forms.Label()
        Me.Label230.Name = "Label230"
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label228.Name = "Label228"
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label209.Name = "Label209"
        Me.sprSch80IA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IA.Name = "sprSch80IA"
        Me.sprSch80IA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.Label263.Name = "Label263"
        Me.Label264 = New System.Windows.Forms.Label()
        Me.Label264.Name = "Label264"
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.TabPage23.Name = "TabPage23"
        Me.Label265 = New System.Windows.Forms.Label()
        Me.Label265.Name = "Label265"
        Me.sprSchUD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchUD.Name = "sprSchUD"
        Me.sprSchUD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.Label267.Name = "Label267"
        Me.sprSch10AA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch10AA.Name = "sprSch10AA"
        Me.sprSch10AA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalSch10AA = New System.Windows.Forms.TextBox()
        Me.txtTotalSch10AA.Name = "txtTotalSch10AA"
        Me.Label269 = New System.Windows.Forms.Label()
        Me.Label269.Name = "Label269"
        Me.sprSetoffBfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetoffBfLosses.Name = "sprSetoffBfLosses"
        Me.sprSetoffBfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.pnlSTCG2 = New System.Windows.Forms.Panel()
        Me.pnlSTCG2.Name = "pnlSTCG2"
        Me.btnSTCG2 = New System.Windows.Forms.Button()
        Me.btnSTCG2.Name = "btnSTCG2"
        Me.sprSTCG2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG2.Name = "sprSTCG2"
        Me.sprSTCG2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlSTCG1 = New System.Windows.Forms.Panel()
        Me.pnlSTCG1.Name = "pnlSTCG1"
        Me.btnSTCG1 = New System.Windows.Forms.Button()
        Me.btnSTCG1.Name = "btnSTCG1"
        Me.sprSTCG1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG1.Name = "sprSTCG1"
        Me.sprSTCG1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprPLAccount = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLAccount.Name = "sprPLAccount"
        Me.pnlPLDetails3 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails3.Name = "pnlPLDetails3"
        Me.btnPLDetails3 = New System.Windows.Forms.Button()
        Me.btnPLDetails3.Name = "btnPLDetails3"
        Me.sprPLDetails3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails3.Name = "sprPLDetails3"
        Me.sprPLDetails3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlPLDetails2 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails2.Name = "pnlPLDetails2"
        Me.btnPLDetails2 = New System.Windows.Forms.Button()
        Me.btnPLDetails2.Name = "btnPLDetails2"
        Me.sprPLDetails2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails2.Name = "sprPLDetails2"
        Me.sprPLDetails2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlPLDetails1 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails1.Name = "pnlPLDetails1"
        Me.btnPLDetails1 = New System.Windows.Forms.Button()
        Me.btnPLDetails1.Name = "btnPLDetails1"
        Me.sprPLDetails1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails1.Name = "sprPLDetails1"
        Me.sprPLDetails1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlPLDetails4 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails4.Name = "pnlPLDetails4"
        Me.btnPLDetails4 = New System.Windows.Forms.Button()
        Me.btnPLDetails4.Name = "btnPLDetails4"
        Me.sprPLDetails4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails4.Name = "sprPLDetails4"
        Me.sprPLDetails4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDeduction10A = New System.Windows.Forms.TextBox()
        Me.txtDeduction10A.Name = "txtDeduction10A"
        Me.txtDeductionChapVIA = New System.Windows.Forms.TextBox()
        Me.txtDeductionChapVIA.Name = "txtDeductionChapVIA"
        Me.txtDeductVIAII = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAII.Name = "txtDeductVIAII"
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Name = "Panel1"
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel2.Name = "Panel2"
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.PicPrint.Name = "PicPrint"
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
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
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnNext.Name = "btnNext"
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.btnPrev.Name = "btnPrev"
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage1.Name = "TabPage1"
        Me.rdoNo = New System.Windows.Forms.RadioButton()
        Me.rdoNo.Name = "rdoNo"
        Me.rdoYes = New System.Windows.Forms.RadioButton()
        Me.rdoYes.Name = "rdoYes"
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.cboCountry.Name = "cboCountry"
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.txtEmail2.Name = "txtEmail2"
        Me.cboCivilCode = New System.Windows.Forms.ComboBox()
        Me.cboCivilCode.Name = "cboCivilCode"
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Label231.Name = "Label231"
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label192.Name = "Label192"
        Me.mskReprPAN = New System.Windows.Forms.TextBox()
        Me.mskReprPAN.Name = "mskReprPAN"
        Me.txtReprAddress = New System.Windows.Forms.TextBox()
        Me.txtReprAddress.Name = "txtReprAddress"
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label191.Name = "Label191"
        Me.txtReprName = New System.Windows.Forms.TextBox()
        Me.txtReprName.Name = "txtReprName"
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label190.Name = "Label190"
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label31.Name = "Label31"
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label29.Name = "Label29"
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label166.Name = "Label166"
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label28.Name = "Label28"
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Name = "Label1"
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.txtFirstName.Name = "txtFirstName"
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label4.Name = "Label4"
        Me.txtMobileNo2 = New System.Windows.Forms.TextBox()
        Me.txtMobileNo2.Name = "txtMobileNo2"
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Name = "Label5"
        Me.mskDOB = New System.Windows.Forms.MaskedTextBox()
        Me.mskDOB.Name = "mskDOB"
        Me.txtMiddleName = New System.Windows.Forms.TextBox()
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtLastName.Name = "txtLastName"
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label7.Name = "Label7"
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cboStatus.Name = "cboStatus"
        Me.cboResStatus = New System.Windows.Forms.ComboBox()
        Me.cboResStatus.Name = "cboResStatus"
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label8.Name = "Label8"
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label27.Name = "Label27"
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.txtPAN.Name = "txtPAN"
        Me.mskRetDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskRetDate.Name = "mskRetDate"
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label9.Name = "Label9"
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label26.Name = "Label26"
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtReceiptNo = New System.Windows.Forms.TextBox()
        Me.txtReceiptNo.Name = "txtReceiptNo"
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label10.Name = "Label10"
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label25.Name = "Label25"
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress2.Name = "txtAddress2"
        Me.cboReturnType = New System.Windows.Forms.ComboBox()
        Me.cboReturnType.Name = "cboReturnType"
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label11.Name = "Label11"
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label24.Name = "Label24"
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAssDesignation = New System.Windows.Forms.TextBox()
        Me.txtAssDesignation.Name = "txtAssDesignation"
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.txtAddress4.Name = "txtAddress4"
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label23.Name = "Label23"
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label12.Name = "Label12"
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label22.Name = "Label22"
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label13.Name = "Label13"
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.cboState.Name = "cboState"
        Me.txtBPBonus = New System.Windows.Forms.TextBox()
        Me.txtBPBonus.Name = "txtBPBonus"
        Me.txtBPSalary = New System.Windows.Forms.TextBox()
        Me.txtBPSalary.Name = "txtBPSalary"
        Me.Label354 = New System.Windows.Forms.Label()
        Me.Label354.Name = "Label354"
        Me.Label353 = New System.Windows.Forms.Label()
        Me.Label353.Name = "Label353"
        Me.Label352 = New System.Windows.Forms.Label()
        Me.Label352.Name = "Label352"
        Me.Label351 = New System.Windows.Forms.Label()
        Me.Label351.Name = "Label351"
        Me.Label350 = New System.Windows.Forms.Label()
        Me.Label350.Name = "Label350"
        Me.btnBPOk = New System.Windows.Forms.Button()
        Me.btnBPOk.Name = "btnBPOk"
        Me.btnSavePL = New System.Windows.Forms.Button()
        Me.btnSavePL.Name = "btnSavePL"
        Me.cboCapacity = New System.Windows.Forms.ComboBox()
        Me.cboCapacity.Name = "cboCapacity"
        Me.txtOSotherinterest = New System.Windows.Forms.TextBox()
        Me.txtOSotherinterest.Name = "txtOSotherinterest"
        Me.txtOSTaxRefund = New System.Windows.Forms.TextBox()
        Me.txtOSTaxRefund.Name = "txtOSTaxRefund"
        Me.txtOSTermDeposit = New System.Windows.Forms.TextBox()
        Me.txtOSTermDeposit.Name = "txtOSTermDeposit"
        Me.txtOSbnksaving = New System.Windows.Forms.TextBox()
        Me.txtOSbnksaving.Name = "txtOSbnksaving"
        Me.Label355 = New System.Windows.Forms.Label()
        Me.Label355.Name = "Label355"
        Me.Label356 = New System.Windows.Forms.Label()
        Me.Label356.Name = "Label356"
        Me.Label357 = New System.Windows.Forms.Label()
        Me.Label357.Name = "Label357"
        Me.Label358 = New System.Windows.Forms.Label()
        Me.Label358.Name = "Label358"
        Me.chkAutoCalculatrDEM = New System.Windows.Forms.CheckBox()
        Me.chkAutoCalculatrDEM.Name = "chkAutoCalculatrDEM"
        Me.txtSITotInc = New System.Windows.Forms.TextBox()
        Me.txtSITotInc.Name = "txtSITotInc"
        Me.btnSaveToComputation = New System.Windows.Forms.Button()
        Me.btnSaveToComputation.Name = "btnSaveToComputation"
        Me.SuspendLayout()
        Me.sprSchBP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBP_Sheet1})
        Me.sprSchBP_Sheet1.ColumnCount = 6
        Me.sprSchBP_Sheet1.RowCount = 81
        Me.sprSchBP.Size = New System.Drawing.Size(760, 160)
        Me.sprBP1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBP1_Sheet1})
        Me.sprBP1_Sheet1.ColumnCount = 2
        Me.sprBP1_Sheet1.RowCount = 5
        Me.sprBP1.Size = New System.Drawing.Size(760, 160)
        Me.sprBPSetOff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBPSetOff_Sheet1})
        Me.sprBPSetOff_Sheet1.ColumnCount = 5
        Me.sprBPSetOff_Sheet1.RowCount = 8
        Me.sprBPSetOff.Size = New System.Drawing.Size(760, 160)
        Me.sprDPM.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDPM_Sheet1})
        Me.sprDPM_Sheet1.ColumnCount = 4
        Me.sprDPM_Sheet1.RowCount = 19
        Me.sprDPM.Size = New System.Drawing.Size(760, 160)
        Me.sprDOA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDOA_Sheet1})
        Me.sprDOA_Sheet1.ColumnCount = 8
        Me.sprDOA_Sheet1.RowCount = 16
        Me.sprDOA.Size = New System.Drawing.Size(760, 160)
        Me.sprDEP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDEP_Sheet1})
        Me.sprDEP_Sheet1.ColumnCount = 3
        Me.sprDEP_Sheet1.RowCount = 14
        Me.sprDEP.Size = New System.Drawing.Size(760, 160)
        Me.sprDCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDCG_Sheet1})
        Me.sprDCG_Sheet1.ColumnCount = 3
        Me.sprDCG_Sheet1.RowCount = 13
        Me.sprDCG.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduction35.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction35_Sheet1})
        Me.sprDeduction35_Sheet1.ColumnCount = 4
        Me.sprDeduction35_Sheet1.RowCount = 9
        Me.sprDeduction35.Size = New System.Drawing.Size(760, 160)
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG_Sheet1.ColumnCount = 5
        Me.sprLTCG_Sheet1.RowCount = 88
        Me.sprLTCG.Size = New System.Drawing.Size(760, 160)
        Me.sprIncChargebleIT3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncChargebleIT3_Sheet1})
        Me.sprIncChargebleIT3_Sheet1.ColumnCount = 5
        Me.sprIncChargebleIT3_Sheet1.RowCount = 5
        Me.sprIncChargebleIT3.Size = New System.Drawing.Size(760, 160)
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.ColumnCount = 7
        Me.sprTCS_Sheet1.RowCount = 5
        Me.sprTCS.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS26QB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QB_Sheet1})
        Me.sprTDS26QB_Sheet1.ColumnCount = 15
        Me.sprTDS26QB_Sheet1.RowCount = 5
        Me.sprTDS26QB.Size = New System.Drawing.Size(760, 160)
        Me.sprCGSetOffLOsses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOffLOsses_Sheet1})
        Me.sprCGSetOffLOsses_Sheet1.ColumnCount = 9
        Me.sprCGSetOffLOsses_Sheet1.RowCount = 8
        Me.sprCGSetOffLOsses.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG4_Sheet1})
        Me.sprSTCG4_Sheet1.ColumnCount = 10
        Me.sprSTCG4_Sheet1.RowCount = 5
        Me.sprSTCG4.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct9.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct9_Sheet1})
        Me.sprDeduct9_Sheet1.ColumnCount = 10
        Me.sprDeduct9_Sheet1.RowCount = 5
        Me.sprDeduct9.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct8_Sheet1})
        Me.sprDeduct8_Sheet1.ColumnCount = 10
        Me.sprDeduct8_Sheet1.RowCount = 5
        Me.sprDeduct8.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG3_Sheet1})
        Me.sprSTCG3_Sheet1.ColumnCount = 5
        Me.sprSTCG3_Sheet1.RowCount = 5
        Me.sprSTCG3.Size = New System.Drawing.Size(760, 160)
        Me.sprOS2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS2_Sheet1})
        Me.sprOS2_Sheet1.ColumnCount = 10
        Me.sprOS2_Sheet1.RowCount = 5
        Me.sprOS2.Size = New System.Drawing.Size(760, 160)
        Me.s.Size = New System.Drawing.Size(760, 160)
        Me.sprTenantDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTenantDetails_Sheet1})
        Me.sprTenantDetails_Sheet1.ColumnCount = 3
        Me.sprTenantDetails_Sheet1.RowCount = 5
        Me.sprTenantDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2CoOwnerProp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2CoOwnerProp_Sheet1})
        Me.sprITR2CoOwnerProp_Sheet1.ColumnCount = 4
        Me.sprITR2CoOwnerProp_Sheet1.RowCount = 5
        Me.sprITR2CoOwnerProp.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAG_Sheet1})
        Me.sprITR2SchFAG_Sheet1.ColumnCount = 11
        Me.sprITR2SchFAG_Sheet1.RowCount = 5
        Me.sprITR2SchFAG.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchdFSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdFSI_Sheet1})
        Me.sprITR2SchdFSI_Sheet1.ColumnCount = 9
        Me.sprITR2SchdFSI_Sheet1.RowCount = 5
        Me.sprITR2SchdFSI.Size = New System.Drawing.Size(760, 160)
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.ColumnCount = 3
        Me.sprSchBA_Sheet1.RowCount = 5
        Me.sprSchBA.Size = New System.Drawing.Size(760, 160)
        Me.sprHouseProperty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHouseProperty_Sheet1})
        Me.sprHouseProperty_Sheet1.RowCount = 5
        Me.sprHouseProperty.Size = New System.Drawing.Size(760, 160)
        Me.sprSchAMTC16.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAMTC16_Sheet1})
        Me.sprSchAMTC16_Sheet1.ColumnCount = 6
        Me.sprSchAMTC16_Sheet1.RowCount = 16
        Me.sprSchAMTC16.Size = New System.Drawing.Size(760, 160)
        Me.sprSchICDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchICDS_Sheet1})
        Me.sprSchICDS_Sheet1.ColumnCount = 2
        Me.sprSchICDS_Sheet1.RowCount = 5
        Me.sprSchICDS.Size = New System.Drawing.Size(760, 160)
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI_Sheet1.ColumnCount = 6
        Me.sprPTI_Sheet1.RowCount = 5
        Me.sprPTI.Size = New System.Drawing.Size(760, 160)
        Me.sprOtherGross.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherGross_Sheet1})
        Me.sprOtherGross_Sheet1.ColumnCount = 2
        Me.sprOtherGross_Sheet1.RowCount = 14
        Me.sprOtherGross.Size = New System.Drawing.Size(760, 160)
        Me.sprImmovableAsset.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprImmovableAsset_Sheet1})
        Me.sprImmovableAsset_Sheet1.ColumnCount = 10
        Me.sprImmovableAsset_Sheet1.RowCount = 5
        Me.sprImmovableAsset.Size = New System.Drawing.Size(760, 160)
        Me.sprAOPDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAOPDetails_Sheet1})
        Me.sprAOPDetails_Sheet1.ColumnCount = 11
        Me.sprAOPDetails_Sheet1.RowCount = 5
        Me.sprAOPDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprSchAlMobable.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAlMobable_Sheet1})
        Me.sprSchAlMobable_Sheet1.ColumnCount = 2
        Me.sprSchAlMobable_Sheet1.RowCount = 10
        Me.sprSchAlMobable.Size = New System.Drawing.Size(760, 160)
        Me.sprBPSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBPSec_Sheet1})
        Me.sprBPSec_Sheet1.ColumnCount = 2
        Me.sprBPSec_Sheet1.RowCount = 9
        Me.sprBPSec.Size = New System.Drawing.Size(760, 160)
        Me.sprBankForeign.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBankForeign_Sheet1})
        Me.sprBankForeign_Sheet1.ColumnCount = 4
        Me.sprBankForeign_Sheet1.RowCount = 5
        Me.sprBankForeign.Size = New System.Drawing.Size(760, 160)
        Me.sprOtherAllowanceDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherAllowanceDetails_Sheet1})
        Me.sprOtherAllowanceDetails_Sheet1.ColumnCount = 4
        Me.sprOtherAllowanceDetails_Sheet1.RowCount = 5
        Me.sprOtherAllowanceDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54_Sheet1})
        Me.sprCGDeduction54_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54_Sheet1.RowCount = 5
        Me.sprCGDeduction54.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54B.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54B_Sheet1})
        Me.sprCGDeduction54B_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54B_Sheet1.RowCount = 5
        Me.sprCGDeduction54B.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54D.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54D_Sheet1})
        Me.sprCGDeduction54D_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54D_Sheet1.RowCount = 5
        Me.sprCGDeduction54D.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54EC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54EC_Sheet1})
        Me.sprCGDeduction54EC_Sheet1.ColumnCount = 4
        Me.sprCGDeduction54EC_Sheet1.RowCount = 5
        Me.sprCGDeduction54EC.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54EE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54EE_Sheet1})
        Me.sprCGDeduction54EE_Sheet1.ColumnCount = 4
        Me.sprCGDeduction54EE_Sheet1.RowCount = 5
        Me.sprCGDeduction54EE.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54F.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54F_Sheet1})
        Me.sprCGDeduction54F_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54F_Sheet1.RowCount = 5
        Me.sprCGDeduction54F.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54G.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54G_Sheet1})
        Me.sprCGDeduction54G_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54G_Sheet1.RowCount = 5
        Me.sprCGDeduction54G.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54GA_Sheet1})
        Me.sprCGDeduction54GA_Sheet1.ColumnCount = 8
        Me.sprCGDeduction54GA_Sheet1.RowCount = 5
        Me.sprCGDeduction54GA.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction115F.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction115F_Sheet1})
        Me.sprCGDeduction115F_Sheet1.ColumnCount = 4
        Me.sprCGDeduction115F_Sheet1.RowCount = 5
        Me.sprCGDeduction115F.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction_Sheet1.ColumnCount = 4
        Me.sprDeduction_Sheet1.RowCount = 5
        Me.sprDeduction.Size = New System.Drawing.Size(760, 160)
        Me.sprOtherExemptDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherExemptDetails_Sheet1})
        Me.sprOtherExemptDetails_Sheet1.ColumnCount = 2
        Me.sprOtherExemptDetails_Sheet1.RowCount = 5
        Me.sprOtherExemptDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprSalary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSalary_Sheet1})
        Me.sprSalary_Sheet1.ColumnCount = 16
        Me.sprSalary_Sheet1.RowCount = 5
        Me.sprSalary.Size = New System.Drawing.Size(760, 160)
        Me.sprSchIFPartenerDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchIFPartenerDetail_Sheet1})
        Me.sprSchIFPartenerDetail_Sheet1.ColumnCount = 7
        Me.sprSchIFPartenerDetail_Sheet1.RowCount = 5
        Me.sprSchIFPartenerDetail.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG_Sheet1})
        Me.sprSTCG_Sheet1.ColumnCount = 5
        Me.sprSTCG_Sheet1.RowCount = 68
        Me.sprSTCG.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct7.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct7_Sheet1})
        Me.sprDeduct7_Sheet1.ColumnCount = 2
        Me.sprDeduct7_Sheet1.RowCount = 5
        Me.sprDeduct7.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct6.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct6_Sheet1})
        Me.sprDeduct6_Sheet1.ColumnCount = 2
        Me.sprDeduct6_Sheet1.RowCount = 5
        Me.sprDeduct6.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct51.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct51_Sheet1})
        Me.sprDeduct51_Sheet1.ColumnCount = 2
        Me.sprDeduct51_Sheet1.RowCount = 5
        Me.sprDeduct51.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct4_Sheet1})
        Me.sprDeduct4_Sheet1.ColumnCount = 2
        Me.sprDeduct4_Sheet1.RowCount = 5
        Me.sprDeduct4.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct31.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct31_Sheet1})
        Me.sprDeduct31_Sheet1.ColumnCount = 2
        Me.sprDeduct31_Sheet1.RowCount = 5
        Me.sprDeduct31.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct2_Sheet1})
        Me.sprDeduct2_Sheet1.ColumnCount = 2
        Me.sprDeduct2_Sheet1.RowCount = 5
        Me.sprDeduct2.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct1_Sheet1})
        Me.sprDeduct1_Sheet1.ColumnCount = 2
        Me.sprDeduct1_Sheet1.RowCount = 5
        Me.sprDeduct1.Size = New System.Drawing.Size(760, 160)
        Me.sprSetOffCY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetOffCY_Sheet1})
        Me.sprSetOffCY_Sheet1.ColumnCount = 6
        Me.sprSetOffCY_Sheet1.RowCount = 5
        Me.sprSetOffCY.Size = New System.Drawing.Size(760, 160)
        Me.sprOSOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSOther_Sheet1})
        Me.sprOSOther_Sheet1.ColumnCount = 3
        Me.sprOSOther_Sheet1.RowCount = 5
        Me.sprOSOther.Size = New System.Drawing.Size(760, 160)
        Me.sprCurrYearSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrYearSetoff_Sheet1})
        Me.sprCurrYearSetoff_Sheet1.ColumnCount = 6
        Me.sprCurrYearSetoff_Sheet1.RowCount = 15
        Me.sprCurrYearSetoff.Size = New System.Drawing.Size(760, 160)
        Me.sprBfCfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBfCfLosses_Sheet1})
        Me.sprBfCfLosses_Sheet1.ColumnCount = 9
        Me.sprBfCfLosses_Sheet1.RowCount = 11
        Me.sprBfCfLosses.Size = New System.Drawing.Size(760, 160)
        Me.spr80GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GA_Sheet1})
        Me.spr80GA_Sheet1.ColumnCount = 8
        Me.spr80GA_Sheet1.RowCount = 5
        Me.spr80GA.Size = New System.Drawing.Size(760, 160)
        Me.spr80GD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GD_Sheet1})
        Me.spr80GD_Sheet1.ColumnCount = 8
        Me.spr80GD_Sheet1.RowCount = 5
        Me.spr80GD.Size = New System.Drawing.Size(760, 160)
        Me.spr80GC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GC_Sheet1})
        Me.spr80GC_Sheet1.ColumnCount = 8
        Me.spr80GC_Sheet1.RowCount = 5
        Me.spr80GC.Size = New System.Drawing.Size(760, 160)
        Me.spr80GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GB_Sheet1})
        Me.spr80GB_Sheet1.ColumnCount = 8
        Me.spr80GB_Sheet1.RowCount = 5
        Me.spr80GB.Size = New System.Drawing.Size(760, 160)
        Me.sprMinorIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMinorIncome_Sheet1})
        Me.sprMinorIncome_Sheet1.ColumnCount = 5
        Me.sprMinorIncome_Sheet1.RowCount = 5
        Me.sprMinorIncome.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A_Sheet1.ColumnCount = 15
        Me.sprTDS16A_Sheet1.RowCount = 5
        Me.sprTDS16A.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS16.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16_Sheet1})
        Me.sprTDS16_Sheet1.ColumnCount = 4
        Me.sprTDS16_Sheet1.RowCount = 5
        Me.sprTDS16.Size = New System.Drawing.Size(760, 160)
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax_Sheet1.ColumnCount = 5
        Me.sprAdvanceTax_Sheet1.RowCount = 5
        Me.sprAdvanceTax.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchdTR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdTR_Sheet1})
        Me.sprITR2SchdTR_Sheet1.ColumnCount = 6
        Me.sprITR2SchdTR_Sheet1.RowCount = 5
        Me.sprITR2SchdTR.Size = New System.Drawing.Size(760, 160)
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
        Me.sprSchITR2FAA_Sheet1.ColumnCount = 15
        Me.sprSchITR2FAA_Sheet1.RowCount = 5
        Me.sprSchITR2FAA.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2Sch5A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2Sch5A_Sheet1})
        Me.sprITR2Sch5A_Sheet1.ColumnCount = 6
        Me.sprITR2Sch5A_Sheet1.RowCount = 8
        Me.sprITR2Sch5A.Size = New System.Drawing.Size(760, 160)
        Me.sprSCHAMT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSCHAMT_Sheet1})
        Me.sprSCHAMT_Sheet1.ColumnCount = 4
        Me.sprSCHAMT_Sheet1.RowCount = 8
        Me.sprSCHAMT.Size = New System.Drawing.Size(760, 160)
        Me.spr80ICIE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80ICIE_Sheet1})
        Me.spr80ICIE_Sheet1.ColumnCount = 4
        Me.spr80ICIE_Sheet1.RowCount = 13
        Me.spr80ICIE.Size = New System.Drawing.Size(760, 160)
        Me.sprAuditSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditSec_Sheet1})
        Me.sprAuditSec_Sheet1.ColumnCount = 2
        Me.sprAuditSec_Sheet1.RowCount = 5
        Me.sprAuditSec.Size = New System.Drawing.Size(760, 160)
        Me.sprBusinessActivity.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusinessActivity_Sheet1})
        Me.sprBusinessActivity_Sheet1.ColumnCount = 3
        Me.sprBusinessActivity_Sheet1.RowCount = 5
        Me.sprBusinessActivity.Size = New System.Drawing.Size(760, 160)
        Me.sprBalanceSheet.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBalanceSheet_Sheet1})
        Me.sprBalanceSheet_Sheet1.ColumnCount = 7
        Me.sprBalanceSheet_Sheet1.RowCount = 86
        Me.sprBalanceSheet.Size = New System.Drawing.Size(760, 160)
        Me.sprOI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOI_Sheet1})
        Me.sprOI_Sheet1.ColumnCount = 5
        Me.sprOI_Sheet1.RowCount = 99
        Me.sprOI.Size = New System.Drawing.Size(760, 160)
        Me.sprGoodsTraded.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGoodsTraded_Sheet1})
        Me.sprGoodsTraded_Sheet1.ColumnCount = 7
        Me.sprGoodsTraded_Sheet1.RowCount = 5
        Me.sprGoodsTraded.Size = New System.Drawing.Size(760, 160)
        Me.sprRawmaterial.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRawmaterial_Sheet1})
        Me.sprRawmaterial_Sheet1.ColumnCount = 10
        Me.sprRawmaterial_Sheet1.RowCount = 5
        Me.sprRawmaterial.Size = New System.Drawing.Size(760, 160)
        Me.sprFinishedProduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFinishedProduct_Sheet1})
        Me.sprFinishedProduct_Sheet1.ColumnCount = 8
        Me.sprFinishedProduct_Sheet1.RowCount = 5
        Me.sprFinishedProduct.Size = New System.Drawing.Size(760, 160)
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation_Sheet1.ColumnCount = 2
        Me.sprValidation_Sheet1.RowCount = 5
        Me.sprValidation.Size = New System.Drawing.Size(760, 160)
        Me.sprSch80IB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IB_Sheet1})
        Me.sprSch80IB_Sheet1.ColumnCount = 3
        Me.sprSch80IB_Sheet1.RowCount = 13
        Me.sprSch80IB.Size = New System.Drawing.Size(760, 160)
        Me.sprSch80IA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IA_Sheet1})
        Me.sprSch80IA_Sheet1.ColumnCount = 3
        Me.sprSch80IA_Sheet1.RowCount = 5
        Me.sprSch80IA.Size = New System.Drawing.Size(760, 160)
        Me.sprSchUD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchUD_Sheet1})
        Me.sprSchUD_Sheet1.ColumnCount = 7
        Me.sprSchUD_Sheet1.RowCount = 5
        Me.sprSchUD.Size = New System.Drawing.Size(760, 160)
        Me.sprSch10AA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch10AA_Sheet1})
        Me.sprSch10AA_Sheet1.ColumnCount = 2
        Me.sprSch10AA_Sheet1.RowCount = 5
        Me.sprSch10AA.Size = New System.Drawing.Size(760, 160)
        Me.sprSetoffBfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetoffBfLosses_Sheet1})
        Me.sprSetoffBfLosses_Sheet1.ColumnCount = 6
        Me.sprSetoffBfLosses_Sheet1.RowCount = 14
        Me.sprSetoffBfLosses.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG2_Sheet1})
        Me.sprSTCG2_Sheet1.ColumnCount = 2
        Me.sprSTCG2_Sheet1.RowCount = 5
        Me.sprSTCG2.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG1_Sheet1})
        Me.sprSTCG1_Sheet1.ColumnCount = 2
        Me.sprSTCG1_Sheet1.RowCount = 5
        Me.sprSTCG1.Size = New System.Drawing.Size(760, 160)
        Me.sprPLAccount.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLAccount_Sheet1})
        Me.sprPLAccount_Sheet1.ColumnCount = 7
        Me.sprPLAccount_Sheet1.RowCount = 157
        Me.sprPLAccount.Size = New System.Drawing.Size(760, 160)
        Me.sprPLDetails3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails3_Sheet1})
        Me.sprPLDetails3_Sheet1.ColumnCount = 2
        Me.sprPLDetails3_Sheet1.RowCount = 5
        Me.sprPLDetails3.Size = New System.Drawing.Size(760, 160)
        Me.sprPLDetails2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails2_Sheet1})
        Me.sprPLDetails2_Sheet1.ColumnCount = 2
        Me.sprPLDetails2_Sheet1.RowCount = 5
        Me.sprPLDetails2.Size = New System.Drawing.Size(760, 160)
        Me.sprPLDetails1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails1_Sheet1})
        Me.sprPLDetails1_Sheet1.ColumnCount = 2
        Me.sprPLDetails1_Sheet1.RowCount = 5
        Me.sprPLDetails1.Size = New System.Drawing.Size(760, 160)
        Me.sprPLDetails4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails4_Sheet1})
        Me.sprPLDetails4_Sheet1.ColumnCount = 2
        Me.sprPLDetails4_Sheet1.RowCount = 5
        Me.sprPLDetails4.Size = New System.Drawing.Size(760, 160)
        Me.cbo94AYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPEIndiaYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYNOutsideIndia.Items.AddRange(New Object() {"Yes", "YES", "No"})
        Me.cboImmovableFlag.Items.AddRange(New Object() {"Yes"})
        Me.cboBankFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboBenefitUs115HFlg.Items.AddRange(New Object() {"Yes"})
        Me.cbo80DPreventive.Items.AddRange(New Object() {"Self and family", "Parent", "Self and family and Parents"})
        Me.cbo80DMedical.Items.AddRange(New Object() {"Self and Family (including senior and very senior citizen)", "Parents (including senior and very senior citizen)", "Self and Family including parents (including senior and very senior citizen)"})
        Me.cbo80DHealth.Items.AddRange(New Object() {"Self and Family", "Self(Senior citizen) and Family", "Parents", "Parents(Senior citizen)", "Self and Family including Parents", "Self and Family including Senior Citizen Parents", "Self (Senior Citizen) and Family including Senior Citizen Parents"})
        Me.cboEmployerCategory.Items.AddRange(New Object() {"Central Government", "State Government", "Public Sector Unit", "Pensioners", "Others", "Not Applicable"})
        Me.cboTR.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSch5A.Items.AddRange(New Object() {"Yes"})
        Me.cboSec44AAYesNo.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboSec44ABabYesNo.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboAccountant.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cbo92E.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboCountry.Items.AddRange(New Object() {"", "India"})
        Me.cboCivilCode.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboReturnCode.Items.AddRange(New Object() {"", "17-Revised Return-139(5)", "17", "18", "11-On or Before due date-139(1)", "12-After due date-139(4)", "13-In Response to Notice-u/s 142(1)", "14-In Response to Notice-u/s 148", "16-Response to Notice-u/s 153C r/w153A", "18-Response to Notice-u/s 139(9)", "19-Modified Return-92CD", "20-u/s 119(2)(b)", "15-In Response to Notice-u/s 153A", "119(2)(b)"})
        Me.cboStatus.Items.AddRange(New Object() {"", "Firm", "Local authority", "Co-op bank", "Co-op society", "Limited Liability Partner", "Private Discretionary Trust", "Any other AOP/BOI", "Artificial juridical person"})
        Me.cboResStatus.Items.AddRange(New Object() {"", "Non-Resident", "R-NOR", "Resident"})
        Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised", "Rectification", "Defective Return u/s139(9)"})
        Me.cboCapacity.Items.AddRange(New Object() {"S-Self", "R-Representative"})
        Me.mnuInsertRow.Text = "mnuInsertRow"
        Me.mnuDeleteRow.Text = "mnuDeleteRow"
        Me.mnuPreview.Text = "mnuPreview"
        Me.mnuPrint.Text = "mnuPrint"
        Me.mnuOption.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsertRow, Me.mnuDeleteRow, Me.mnuPreview, Me.mnuPrint})
        Dim pnlJobs As New System.Windows.Forms.FlowLayoutPanel()
        pnlJobs.Dock = System.Windows.Forms.DockStyle.Top
        pnlJobs.Height = 80
        Me.picValidateXML.Size = New System.Drawing.Size(32, 32)
        Me.picValidateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "picValidateXML", .AutoSize = True})
        pnlJobs.Controls.Add(Me.picValidateXML)
        Me.PicDSC.Size = New System.Drawing.Size(32, 32)
        Me.PicDSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicDSC", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicDSC)
        Me.picFin.Size = New System.Drawing.Size(32, 32)
        Me.picFin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "picFin", .AutoSize = True})
        pnlJobs.Controls.Add(Me.picFin)
        Me.PicPrint.Size = New System.Drawing.Size(32, 32)
        Me.PicPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicPrint", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicPrint)
        Me.PicFillFrmComputation.Size = New System.Drawing.Size(32, 32)
        Me.PicFillFrmComputation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicFillFrmComputation", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicFillFrmComputation)
        Me.PicNonEReturnAckno.Size = New System.Drawing.Size(32, 32)
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicNonEReturnAckno", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicNonEReturnAckno)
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
        Me.TabControl1.TabPages.Add(Me.TabPage8)
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage17)
        Me.TabPage17.Text = "TabPage17"
        Me.TabPage17.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage2)
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage3)
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage4)
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage5)
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage20)
        Me.TabPage20.Text = "TabPage20"
        Me.TabPage20.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage6)
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.AutoScroll = True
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
        Me.TabControl1.TabPages.Add(Me.TabPage10)
        Me.TabPage10.Text = "TabPage10"
        Me.TabPage10.AutoScroll = True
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
        Me.TabControl1.TabPages.Add(Me.TabPage19)
        Me.TabPage19.Text = "TabPage19"
        Me.TabPage19.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage14)
        Me.TabPage14.Text = "TabPage14"
        Me.TabPage14.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage21)
        Me.TabPage21.Text = "TabPage21"
        Me.TabPage21.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage22)
        Me.TabPage22.Text = "TabPage22"
        Me.TabPage22.AutoScroll = True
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
        Me.TabControl1.TabPages.Add(Me.TabPage28)
        Me.TabPage28.Text = "TabPage28"
        Me.TabPage28.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage23)
        Me.TabPage23.Text = "TabPage23"
        Me.TabPage23.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.AutoScroll = True
        Dim tabOther As New System.Windows.Forms.TabPage("Other fields")
        Me.TabControl1.TabPages.Add(tabOther)
        Dim flw0 As New System.Windows.Forms.FlowLayoutPanel()
        flw0.Dock = System.Windows.Forms.DockStyle.Fill
        flw0.AutoScroll = True
        tabOther.Controls.Add(flw0)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductVIAI", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductVIAI)
        flw0.SetFlowBreak(Me.txtDeductVIAI, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchBP", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchBP)
        flw0.SetFlowBreak(Me.sprSchBP, True)
        Me.Label179.AutoSize = True
        flw0.Controls.Add(Me.Label179)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlBP1", .AutoSize = True})
        flw0.Controls.Add(Me.pnlBP1)
        flw0.SetFlowBreak(Me.pnlBP1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnBP1", .AutoSize = True})
        flw0.Controls.Add(Me.btnBP1)
        flw0.SetFlowBreak(Me.btnBP1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBP1", .AutoSize = True})
        flw0.Controls.Add(Me.sprBP1)
        flw0.SetFlowBreak(Me.sprBP1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBPSetOff", .AutoSize = True})
        flw0.Controls.Add(Me.sprBPSetOff)
        flw0.SetFlowBreak(Me.sprBPSetOff, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetTotalFromBP", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetTotalFromBP)
        flw0.SetFlowBreak(Me.txtNetTotalFromBP, True)
        Me.Label270.AutoSize = True
        flw0.Controls.Add(Me.Label270)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDPM", .AutoSize = True})
        flw0.Controls.Add(Me.sprDPM)
        flw0.SetFlowBreak(Me.sprDPM, True)
        Me.Label167.AutoSize = True
        flw0.Controls.Add(Me.Label167)
        Me.Label168.AutoSize = True
        flw0.Controls.Add(Me.Label168)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDOA", .AutoSize = True})
        flw0.Controls.Add(Me.sprDOA)
        flw0.SetFlowBreak(Me.sprDOA, True)
        Me.Label169.AutoSize = True
        flw0.Controls.Add(Me.Label169)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDEP", .AutoSize = True})
        flw0.Controls.Add(Me.sprDEP)
        flw0.SetFlowBreak(Me.sprDEP, True)
        Me.Label170.AutoSize = True
        flw0.Controls.Add(Me.Label170)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprDCG)
        flw0.SetFlowBreak(Me.sprDCG, True)
        Me.Label271.AutoSize = True
        flw0.Controls.Add(Me.Label271)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduction35", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduction35)
        flw0.SetFlowBreak(Me.sprDeduction35, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprLTCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprLTCG)
        flw0.SetFlowBreak(Me.sprLTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayable115JD", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayable115JD)
        flw0.SetFlowBreak(Me.txtTaxPayable115JD, True)
        Me.Label80.AutoSize = True
        flw0.Controls.Add(Me.Label80)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPaid115JD", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPaid115JD)
        flw0.SetFlowBreak(Me.txtTaxPaid115JD, True)
        Me.Label81.AutoSize = True
        flw0.Controls.Add(Me.Label81)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTaxPayable", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTaxPayable)
        flw0.SetFlowBreak(Me.txtGrossTaxPayable, True)
        Me.Label82.AutoSize = True
        flw0.Controls.Add(Me.Label82)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedTax)
        flw0.SetFlowBreak(Me.txtdeemedTax, True)
        Me.Label83.AutoSize = True
        flw0.Controls.Add(Me.Label83)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedEducation", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedEducation)
        flw0.SetFlowBreak(Me.txtdeemedEducation, True)
        Me.Label84.AutoSize = True
        flw0.Controls.Add(Me.Label84)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeemedSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeemedSurcharge)
        flw0.SetFlowBreak(Me.txtDeemedSurcharge, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedIncome)
        flw0.SetFlowBreak(Me.txtdeemedIncome, True)
        Me.Label254.AutoSize = True
        flw0.Controls.Add(Me.Label254)
        Me.Label85.AutoSize = True
        flw0.Controls.Add(Me.Label85)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTCSPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTCSPaid)
        flw0.SetFlowBreak(Me.txtTCSPaid, True)
        Me.Label162.AutoSize = True
        flw0.Controls.Add(Me.Label162)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNormalRateTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtNormalRateTax)
        flw0.SetFlowBreak(Me.txtNormalRateTax, True)
        Me.Label86.AutoSize = True
        flw0.Controls.Add(Me.Label86)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtSurcharge)
        flw0.SetFlowBreak(Me.txtSurcharge, True)
        Me.Label87.AutoSize = True
        flw0.Controls.Add(Me.Label87)
        Me.Label227.AutoSize = True
        flw0.Controls.Add(Me.Label227)
        Me.Label88.AutoSize = True
        flw0.Controls.Add(Me.Label88)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPybleOnRebate", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPybleOnRebate)
        flw0.SetFlowBreak(Me.txtTaxPybleOnRebate, True)
        Me.Label89.AutoSize = True
        flw0.Controls.Add(Me.Label89)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRebate87A", .AutoSize = True})
        flw0.Controls.Add(Me.txtRebate87A)
        flw0.SetFlowBreak(Me.txtRebate87A, True)
        Me.Label90.AutoSize = True
        flw0.Controls.Add(Me.Label90)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRefund", .AutoSize = True})
        flw0.Controls.Add(Me.txtRefund)
        flw0.SetFlowBreak(Me.txtRefund, True)
        Me.Label226.AutoSize = True
        flw0.Controls.Add(Me.Label226)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayable", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayable)
        flw0.SetFlowBreak(Me.txtTaxPayable, True)
        Me.Label91.AutoSize = True
        flw0.Controls.Add(Me.Label91)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTaxesPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTaxesPaid)
        flw0.SetFlowBreak(Me.txtTotalTaxesPaid, True)
        Me.Label225.AutoSize = True
        flw0.Controls.Add(Me.Label225)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSATaxPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtSATaxPaid)
        flw0.SetFlowBreak(Me.txtSATaxPaid, True)
        Me.Label92.AutoSize = True
        flw0.Controls.Add(Me.Label92)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTDSPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTDSPaid)
        flw0.SetFlowBreak(Me.txtTDSPaid, True)
        Me.Label93.AutoSize = True
        flw0.Controls.Add(Me.Label93)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAdvTaxPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtAdvTaxPaid)
        flw0.SetFlowBreak(Me.txtAdvTaxPaid, True)
        Me.Label94.AutoSize = True
        flw0.Controls.Add(Me.Label94)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAggregateLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtAggregateLiability)
        flw0.SetFlowBreak(Me.txtAggregateLiability, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalInterest", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalInterest)
        flw0.SetFlowBreak(Me.txtTotalInterest, True)
        Me.Label95.AutoSize = True
        flw0.Controls.Add(Me.Label95)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief89", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief89)
        flw0.SetFlowBreak(Me.txtRelief89, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSplRateTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtSplRateTax)
        flw0.SetFlowBreak(Me.txtSplRateTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234A", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234A)
        flw0.SetFlowBreak(Me.txtInt234A, True)
        Me.Label107.AutoSize = True
        flw0.Controls.Add(Me.Label107)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRebate", .AutoSize = True})
        flw0.Controls.Add(Me.txtRebate)
        flw0.SetFlowBreak(Me.txtRebate, True)
        Me.Label106.AutoSize = True
        flw0.Controls.Add(Me.Label106)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayableOnTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayableOnTotalIncome)
        flw0.SetFlowBreak(Me.txtTaxPayableOnTotalIncome, True)
        Me.Label105.AutoSize = True
        flw0.Controls.Add(Me.Label105)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEduCess", .AutoSize = True})
        flw0.Controls.Add(Me.txtEduCess)
        flw0.SetFlowBreak(Me.txtEduCess, True)
        Me.Label104.AutoSize = True
        flw0.Controls.Add(Me.Label104)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTaxLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTaxLiability)
        flw0.SetFlowBreak(Me.txtGrossTaxLiability, True)
        Me.Label103.AutoSize = True
        flw0.Controls.Add(Me.Label103)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalRelief", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalRelief)
        flw0.SetFlowBreak(Me.txtTotalRelief, True)
        Me.Label101.AutoSize = True
        flw0.Controls.Add(Me.Label101)
        Me.Label100.AutoSize = True
        flw0.Controls.Add(Me.Label100)
        Me.Label99.AutoSize = True
        flw0.Controls.Add(Me.Label99)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetTaxLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetTaxLiability)
        flw0.SetFlowBreak(Me.txtNetTaxLiability, True)
        Me.Label98.AutoSize = True
        flw0.Controls.Add(Me.Label98)
        Me.Label97.AutoSize = True
        flw0.Controls.Add(Me.Label97)
        Me.Label141.AutoSize = True
        flw0.Controls.Add(Me.Label141)
        Me.Label272.AutoSize = True
        flw0.Controls.Add(Me.Label272)
        Me.Label273.AutoSize = True
        flw0.Controls.Add(Me.Label273)
        Me.Label274.AutoSize = True
        flw0.Controls.Add(Me.Label274)
        Me.Label275.AutoSize = True
        flw0.Controls.Add(Me.Label275)
        Me.Label276.AutoSize = True
        flw0.Controls.Add(Me.Label276)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSITAXTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSITAXTotal)
        flw0.SetFlowBreak(Me.txtSITAXTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchdSITotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchdSITotal)
        flw0.SetFlowBreak(Me.txtSchdSITotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprIncChargebleIT3", .AutoSize = True})
        flw0.Controls.Add(Me.sprIncChargebleIT3)
        flw0.SetFlowBreak(Me.sprIncChargebleIT3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTCS", .AutoSize = True})
        flw0.Controls.Add(Me.sprTCS)
        flw0.SetFlowBreak(Me.sprTCS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxReliefAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxReliefAY)
        flw0.SetFlowBreak(Me.txtTaxReliefAY, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSellerTDS", .AutoSize = True})
        flw0.Controls.Add(Me.txtSellerTDS)
        flw0.SetFlowBreak(Me.txtSellerTDS, True)
        Me.Label277.AutoSize = True
        flw0.Controls.Add(Me.Label277)
        Me.Label278.AutoSize = True
        flw0.Controls.Add(Me.Label278)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS26QB", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS26QB)
        flw0.SetFlowBreak(Me.sprTDS26QB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtAY)
        flw0.SetFlowBreak(Me.txtAY, True)
        Me.Label2.AutoSize = True
        flw0.Controls.Add(Me.Label2)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIntermediaryCity", .AutoSize = True})
        flw0.Controls.Add(Me.txtIntermediaryCity)
        flw0.SetFlowBreak(Me.txtIntermediaryCity, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIntemediaryName", .AutoSize = True})
        flw0.Controls.Add(Me.txtIntemediaryName)
        flw0.SetFlowBreak(Me.txtIntemediaryName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "chkERI", .AutoSize = True})
        flw0.Controls.Add(Me.chkERI)
        flw0.SetFlowBreak(Me.chkERI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo94AYes", .AutoSize = True})
        flw0.Controls.Add(Me.cbo94AYes)
        flw0.SetFlowBreak(Me.cbo94AYes, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboPEIndiaYes", .AutoSize = True})
        flw0.Controls.Add(Me.cboPEIndiaYes)
        flw0.SetFlowBreak(Me.cboPEIndiaYes, True)
        Me.Label203.AutoSize = True
        flw0.Controls.Add(Me.Label203)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNoticeNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtNoticeNo)
        flw0.SetFlowBreak(Me.txtNoticeNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskNoticeDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskNoticeDate)
        flw0.SetFlowBreak(Me.mskNoticeDate, True)
        Me.Label33.AutoSize = True
        flw0.Controls.Add(Me.Label33)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGSetOffLOsses", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGSetOffLOsses)
        flw0.SetFlowBreak(Me.sprCGSetOffLOsses, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAadharNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtAadharNo)
        flw0.SetFlowBreak(Me.txtAadharNo, True)
        Me.Label229.AutoSize = True
        flw0.Controls.Add(Me.Label229)
        Me.Label255.AutoSize = True
        flw0.Controls.Add(Me.Label255)
        Me.Label257.AutoSize = True
        flw0.Controls.Add(Me.Label257)
        Me.Label258.AutoSize = True
        flw0.Controls.Add(Me.Label258)
        Me.Label259.AutoSize = True
        flw0.Controls.Add(Me.Label259)
        Me.Label260.AutoSize = True
        flw0.Controls.Add(Me.Label260)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBankAcNumber", .AutoSize = True})
        flw0.Controls.Add(Me.txtBankAcNumber)
        flw0.SetFlowBreak(Me.txtBankAcNumber, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboYNOutsideIndia", .AutoSize = True})
        flw0.Controls.Add(Me.cboYNOutsideIndia)
        flw0.SetFlowBreak(Me.cboYNOutsideIndia, True)
        Me.Label261.AutoSize = True
        flw0.Controls.Add(Me.Label261)
        Me.Label262.AutoSize = True
        flw0.Controls.Add(Me.Label262)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBankName", .AutoSize = True})
        flw0.Controls.Add(Me.txtBankName)
        flw0.SetFlowBreak(Me.txtBankName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIFSC", .AutoSize = True})
        flw0.Controls.Add(Me.txtIFSC)
        flw0.SetFlowBreak(Me.txtIFSC, True)
        Me.Label288.AutoSize = True
        flw0.Controls.Add(Me.Label288)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlSTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.pnlSTCG4)
        flw0.SetFlowBreak(Me.pnlSTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG4)
        flw0.SetFlowBreak(Me.sprSTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct9", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct9)
        flw0.SetFlowBreak(Me.sprDeduct9, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct8", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct8)
        flw0.SetFlowBreak(Me.sprDeduct8, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.btnSTCG4)
        flw0.SetFlowBreak(Me.btnSTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlSTCG3", .AutoSize = True})
        flw0.Controls.Add(Me.pnlSTCG3)
        flw0.SetFlowBreak(Me.pnlSTCG3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSTCG3", .AutoSize = True})
        flw0.Controls.Add(Me.btnSTCG3)
        flw0.SetFlowBreak(Me.btnSTCG3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG3", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG3)
        flw0.SetFlowBreak(Me.sprSTCG3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG8", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG8)
        flw0.SetFlowBreak(Me.pnlLTCG8, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG8", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG8)
        flw0.SetFlowBreak(Me.btnLTCG8, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG9", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG9)
        flw0.SetFlowBreak(Me.pnlLTCG9, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG9", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG9)
        flw0.SetFlowBreak(Me.btnLTCG9, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOS2", .AutoSize = True})
        flw0.Controls.Add(Me.sprOS2)
        flw0.SetFlowBreak(Me.sprOS2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtDTAA)
        flw0.SetFlowBreak(Me.txtDTAA, True)
        Me.Label102.AutoSize = True
        flw0.Controls.Add(Me.Label102)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetAgriIncome)
        flw0.SetFlowBreak(Me.txtNetAgriIncome, True)
        Me.Label111.AutoSize = True
        flw0.Controls.Add(Me.Label111)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUnabsorbedAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtUnabsorbedAgriIncome)
        flw0.SetFlowBreak(Me.txtUnabsorbedAgriIncome, True)
        Me.Label189.AutoSize = True
        flw0.Controls.Add(Me.Label189)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExpenditureIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtExpenditureIncome)
        flw0.SetFlowBreak(Me.txtExpenditureIncome, True)
        Me.Label201.AutoSize = True
        flw0.Controls.Add(Me.Label201)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossAgri", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossAgri)
        flw0.SetFlowBreak(Me.txtGrossAgri, True)
        Me.Label290.AutoSize = True
        flw0.Controls.Add(Me.Label290)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "s", .AutoSize = True})
        flw0.Controls.Add(Me.s)
        flw0.SetFlowBreak(Me.s, True)
        Me.Label291.AutoSize = True
        flw0.Controls.Add(Me.Label291)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeductionAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeductionAllowable)
        flw0.SetFlowBreak(Me.txtTotalDeductionAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditorName", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditorName)
        flw0.SetFlowBreak(Me.txtAuditorName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnTenantDetails", .AutoSize = True})
        flw0.Controls.Add(Me.btnTenantDetails)
        flw0.SetFlowBreak(Me.btnTenantDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbTenant", .AutoSize = True})
        flw0.Controls.Add(Me.grbTenant)
        flw0.SetFlowBreak(Me.grbTenant, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTenantDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprTenantDetails)
        flw0.SetFlowBreak(Me.sprTenantDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grpITR2CoOwnProperty", .AutoSize = True})
        flw0.Controls.Add(Me.grpITR2CoOwnProperty)
        flw0.SetFlowBreak(Me.grpITR2CoOwnProperty, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2CoOwnerProp", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2CoOwnerProp)
        flw0.SetFlowBreak(Me.sprITR2CoOwnerProp, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAG", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAG)
        flw0.SetFlowBreak(Me.sprITR2SchFAG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchdFSI", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchdFSI)
        flw0.SetFlowBreak(Me.sprITR2SchdFSI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchBA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchBA)
        flw0.SetFlowBreak(Me.sprSchBA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprHouseProperty", .AutoSize = True})
        flw0.Controls.Add(Me.sprHouseProperty)
        flw0.SetFlowBreak(Me.sprHouseProperty, True)
        Me.lblDSCUseManual.AutoSize = True
        flw0.Controls.Add(Me.lblDSCUseManual)
        Me.Label112.AutoSize = True
        flw0.Controls.Add(Me.Label112)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchAMTC16", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchAMTC16)
        flw0.SetFlowBreak(Me.sprSchAMTC16, True)
        Me.Label32.AutoSize = True
        flw0.Controls.Add(Me.Label32)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchICDS", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchICDS)
        flw0.SetFlowBreak(Me.sprSchICDS, True)
        Me.Label238.AutoSize = True
        flw0.Controls.Add(Me.Label238)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchICDSTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchICDSTotal)
        flw0.SetFlowBreak(Me.txtSchICDSTotal, True)
        Me.Label253.AutoSize = True
        flw0.Controls.Add(Me.Label253)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchPTIIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchPTIIncome)
        flw0.SetFlowBreak(Me.txtSchPTIIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchPTITDS", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchPTITDS)
        flw0.SetFlowBreak(Me.txtSchPTITDS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPTI", .AutoSize = True})
        flw0.Controls.Add(Me.sprPTI)
        flw0.SetFlowBreak(Me.sprPTI, True)
        Me.Label292.AutoSize = True
        flw0.Controls.Add(Me.Label292)
        Me.Label287.AutoSize = True
        flw0.Controls.Add(Me.Label287)
        Me.Label286.AutoSize = True
        flw0.Controls.Add(Me.Label286)
        Me.Label30.AutoSize = True
        flw0.Controls.Add(Me.Label30)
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
        Me.Label279.AutoSize = True
        flw0.Controls.Add(Me.Label279)
        Me.Label284.AutoSize = True
        flw0.Controls.Add(Me.Label284)
        Me.Label283.AutoSize = True
        flw0.Controls.Add(Me.Label283)
        Me.lblDITLogin.AutoSize = True
        flw0.Controls.Add(Me.lblDITLogin)
        Me.lblChrome.AutoSize = True
        flw0.Controls.Add(Me.lblChrome)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBP115BBF", .AutoSize = True})
        flw0.Controls.Add(Me.txtBP115BBF)
        flw0.SetFlowBreak(Me.txtBP115BBF, True)
        Me.Label177.AutoSize = True
        flw0.Controls.Add(Me.Label177)
        Me.Label295.AutoSize = True
        flw0.Controls.Add(Me.Label295)
        Me.Label293.AutoSize = True
        flw0.Controls.Add(Me.Label293)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotSurcharge)
        flw0.SetFlowBreak(Me.txtTotSurcharge, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSurcharge25per", .AutoSize = True})
        flw0.Controls.Add(Me.txtSurcharge25per)
        flw0.SetFlowBreak(Me.txtSurcharge25per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOtherGross", .AutoSize = True})
        flw0.Controls.Add(Me.sprOtherGross)
        flw0.SetFlowBreak(Me.sprOtherGross, True)
        Me.Label138.AutoSize = True
        flw0.Controls.Add(Me.Label138)
        Me.Label296.AutoSize = True
        flw0.Controls.Add(Me.Label296)
        Me.Label297.AutoSize = True
        flw0.Controls.Add(Me.Label297)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBF", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBF)
        flw0.SetFlowBreak(Me.txtOS115BBF, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBE", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBE)
        flw0.SetFlowBreak(Me.txtOS115BBE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBDA", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBDA)
        flw0.SetFlowBreak(Me.txtOS115BBDA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtScheduleAL", .AutoSize = True})
        flw0.Controls.Add(Me.txtScheduleAL)
        flw0.SetFlowBreak(Me.txtScheduleAL, True)
        Me.Label298.AutoSize = True
        flw0.Controls.Add(Me.Label298)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprImmovableAsset", .AutoSize = True})
        flw0.Controls.Add(Me.sprImmovableAsset)
        flw0.SetFlowBreak(Me.sprImmovableAsset, True)
        Me.Label299.AutoSize = True
        flw0.Controls.Add(Me.Label299)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAOPDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprAOPDetails)
        flw0.SetFlowBreak(Me.sprAOPDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchAlMobable", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchAlMobable)
        flw0.SetFlowBreak(Me.sprSchAlMobable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboImmovableFlag", .AutoSize = True})
        flw0.Controls.Add(Me.cboImmovableFlag)
        flw0.SetFlowBreak(Me.cboImmovableFlag, True)
        Me.Label300.AutoSize = True
        flw0.Controls.Add(Me.Label300)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditFirmRegNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditFirmRegNo)
        flw0.SetFlowBreak(Me.txtAuditFirmRegNo, True)
        Me.Label301.AutoSize = True
        flw0.Controls.Add(Me.Label301)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbBPSec", .AutoSize = True})
        flw0.Controls.Add(Me.grbBPSec)
        flw0.SetFlowBreak(Me.grbBPSec, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBPSec", .AutoSize = True})
        flw0.Controls.Add(Me.sprBPSec)
        flw0.SetFlowBreak(Me.sprBPSec, True)
        Me.Label224.AutoSize = True
        flw0.Controls.Add(Me.Label224)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboBankFlag", .AutoSize = True})
        flw0.Controls.Add(Me.cboBankFlag)
        flw0.SetFlowBreak(Me.cboBankFlag, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBankForeign", .AutoSize = True})
        flw0.Controls.Add(Me.sprBankForeign)
        flw0.SetFlowBreak(Me.sprBankForeign, True)
        Me.Label256.AutoSize = True
        flw0.Controls.Add(Me.Label256)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "msk92E", .AutoSize = True})
        flw0.Controls.Add(Me.msk92E)
        flw0.SetFlowBreak(Me.msk92E, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "chk92E", .AutoSize = True})
        flw0.Controls.Add(Me.chk92E)
        flw0.SetFlowBreak(Me.chk92E, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtZipCode", .AutoSize = True})
        flw0.Controls.Add(Me.txtZipCode)
        flw0.SetFlowBreak(Me.txtZipCode, True)
        Me.Label302.AutoSize = True
        flw0.Controls.Add(Me.Label302)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAadharId", .AutoSize = True})
        flw0.Controls.Add(Me.txtAadharId)
        flw0.SetFlowBreak(Me.txtAadharId, True)
        Me.Label303.AutoSize = True
        flw0.Controls.Add(Me.Label303)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboBenefitUs115HFlg", .AutoSize = True})
        flw0.Controls.Add(Me.cboBenefitUs115HFlg)
        flw0.SetFlowBreak(Me.cboBenefitUs115HFlg, True)
        Me.Label304.AutoSize = True
        flw0.Controls.Add(Me.Label304)
        Me.Label6.AutoSize = True
        flw0.Controls.Add(Me.Label6)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBP115BBG", .AutoSize = True})
        flw0.Controls.Add(Me.txtBP115BBG)
        flw0.SetFlowBreak(Me.txtBP115BBG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234F", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234F)
        flw0.SetFlowBreak(Me.txtInt234F, True)
        Me.Label305.AutoSize = True
        flw0.Controls.Add(Me.Label305)
        Me.Label110.AutoSize = True
        flw0.Controls.Add(Me.Label110)
        Me.Label306.AutoSize = True
        flw0.Controls.Add(Me.Label306)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBG", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBG)
        flw0.SetFlowBreak(Me.txtOS115BBG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed59", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed59)
        flw0.SetFlowBreak(Me.txtOSDed59, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed58", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed58)
        flw0.SetFlowBreak(Me.txtOSDed58, True)
        Me.Label307.AutoSize = True
        flw0.Controls.Add(Me.Label307)
        Me.Label308.AutoSize = True
        flw0.Controls.Add(Me.Label308)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed59RaceHor", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed59RaceHor)
        flw0.SetFlowBreak(Me.txtOSDed59RaceHor, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed58RaceHor", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed58RaceHor)
        flw0.SetFlowBreak(Me.txtOSDed58RaceHor, True)
        Me.Label309.AutoSize = True
        flw0.Controls.Add(Me.Label309)
        Me.Label310.AutoSize = True
        flw0.Controls.Add(Me.Label310)
        Me.Label311.AutoSize = True
        flw0.Controls.Add(Me.Label311)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchICDSTotalNegative", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchICDSTotalNegative)
        flw0.SetFlowBreak(Me.txtSchICDSTotalNegative, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnBussMaster", .AutoSize = True})
        flw0.Controls.Add(Me.btnBussMaster)
        flw0.SetFlowBreak(Me.btnBussMaster, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGDTAARate", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGDTAARate)
        flw0.SetFlowBreak(Me.txtSTCGDTAARate, True)
        Me.Label312.AutoSize = True
        flw0.Controls.Add(Me.Label312)
        Me.Label313.AutoSize = True
        flw0.Controls.Add(Me.Label313)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGDTAARate", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGDTAARate)
        flw0.SetFlowBreak(Me.txtLTCGDTAARate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCountryCodeMobileNo2", .AutoSize = True})
        flw0.Controls.Add(Me.txtCountryCodeMobileNo2)
        flw0.SetFlowBreak(Me.txtCountryCodeMobileNo2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCountryCodeMobileNo1", .AutoSize = True})
        flw0.Controls.Add(Me.txtCountryCodeMobileNo1)
        flw0.SetFlowBreak(Me.txtCountryCodeMobileNo1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOtherAllowanceDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprOtherAllowanceDetails)
        flw0.SetFlowBreak(Me.sprOtherAllowanceDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSTCGDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSTCGDTAA)
        flw0.SetFlowBreak(Me.txtTotalSTCGDTAA, True)
        Me.Label314.AutoSize = True
        flw0.Controls.Add(Me.Label314)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGSpecialRateIndiaDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGSpecialRateIndiaDTAA)
        flw0.SetFlowBreak(Me.txtSTCGSpecialRateIndiaDTAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGNotChargeableToTaxDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGNotChargeableToTaxDTAA)
        flw0.SetFlowBreak(Me.txtSTCGNotChargeableToTaxDTAA, True)
        Me.Label315.AutoSize = True
        flw0.Controls.Add(Me.Label315)
        Me.Label316.AutoSize = True
        flw0.Controls.Add(Me.Label316)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGSpecialRateIndiaDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGSpecialRateIndiaDTAA)
        flw0.SetFlowBreak(Me.txtLTCGSpecialRateIndiaDTAA, True)
        Me.Label317.AutoSize = True
        flw0.Controls.Add(Me.Label317)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGNotChargeableTaxDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGNotChargeableTaxDTAA)
        flw0.SetFlowBreak(Me.txtLTCGNotChargeableTaxDTAA, True)
        Me.Label318.AutoSize = True
        flw0.Controls.Add(Me.Label318)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalLTCGDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalLTCGDTAA)
        flw0.SetFlowBreak(Me.txtTotalLTCGDTAA, True)
        Me.Label319.AutoSize = True
        flw0.Controls.Add(Me.Label319)
        Me.Label320.AutoSize = True
        flw0.Controls.Add(Me.Label320)
        Me.Label143.AutoSize = True
        flw0.Controls.Add(Me.Label143)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54)
        flw0.SetFlowBreak(Me.txtTotalDeduction54, True)
        Me.Label321.AutoSize = True
        flw0.Controls.Add(Me.Label321)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54)
        flw0.SetFlowBreak(Me.sprCGDeduction54, True)
        Me.Label322.AutoSize = True
        flw0.Controls.Add(Me.Label322)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54B", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54B)
        flw0.SetFlowBreak(Me.txtTotalDeduction54B, True)
        Me.Label323.AutoSize = True
        flw0.Controls.Add(Me.Label323)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54B", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54B)
        flw0.SetFlowBreak(Me.sprCGDeduction54B, True)
        Me.Label324.AutoSize = True
        flw0.Controls.Add(Me.Label324)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54D", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54D)
        flw0.SetFlowBreak(Me.sprCGDeduction54D, True)
        Me.Label326.AutoSize = True
        flw0.Controls.Add(Me.Label326)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54D", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54D)
        flw0.SetFlowBreak(Me.txtTotalDeduction54D, True)
        Me.Label325.AutoSize = True
        flw0.Controls.Add(Me.Label325)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54EC", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54EC)
        flw0.SetFlowBreak(Me.txtTotalDeduction54EC, True)
        Me.Label327.AutoSize = True
        flw0.Controls.Add(Me.Label327)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54EC", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54EC)
        flw0.SetFlowBreak(Me.sprCGDeduction54EC, True)
        Me.Label328.AutoSize = True
        flw0.Controls.Add(Me.Label328)
        Me.Label330.AutoSize = True
        flw0.Controls.Add(Me.Label330)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54EE", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54EE)
        flw0.SetFlowBreak(Me.txtTotalDeduction54EE, True)
        Me.Label329.AutoSize = True
        flw0.Controls.Add(Me.Label329)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54EE", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54EE)
        flw0.SetFlowBreak(Me.sprCGDeduction54EE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54F", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54F)
        flw0.SetFlowBreak(Me.txtTotalDeduction54F, True)
        Me.Label331.AutoSize = True
        flw0.Controls.Add(Me.Label331)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54F", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54F)
        flw0.SetFlowBreak(Me.sprCGDeduction54F, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54G", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54G)
        flw0.SetFlowBreak(Me.txtTotalDeduction54G, True)
        Me.Label333.AutoSize = True
        flw0.Controls.Add(Me.Label333)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54G", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54G)
        flw0.SetFlowBreak(Me.sprCGDeduction54G, True)
        Me.Label332.AutoSize = True
        flw0.Controls.Add(Me.Label332)
        Me.Label334.AutoSize = True
        flw0.Controls.Add(Me.Label334)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54GA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54GA)
        flw0.SetFlowBreak(Me.txtTotalDeduction54GA, True)
        Me.Label335.AutoSize = True
        flw0.Controls.Add(Me.Label335)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54GA", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54GA)
        flw0.SetFlowBreak(Me.sprCGDeduction54GA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction115F", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction115F)
        flw0.SetFlowBreak(Me.txtTotalDeduction115F, True)
        Me.Label337.AutoSize = True
        flw0.Controls.Add(Me.Label337)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction115F", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction115F)
        flw0.SetFlowBreak(Me.sprCGDeduction115F, True)
        Me.Label345.AutoSize = True
        flw0.Controls.Add(Me.Label345)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPartCDeductionAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txtPartCDeductionAllowable)
        flw0.SetFlowBreak(Me.txtPartCDeductionAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPartCDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.txtPartCDeduction)
        flw0.SetFlowBreak(Me.txtPartCDeduction, True)
        Me.Label346.AutoSize = True
        flw0.Controls.Add(Me.Label346)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPartBDeductionAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txtPartBDeductionAllowable)
        flw0.SetFlowBreak(Me.txtPartBDeductionAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPartBDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.txtPartBDeduction)
        flw0.SetFlowBreak(Me.txtPartBDeduction, True)
        Me.Label348.AutoSize = True
        flw0.Controls.Add(Me.Label348)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPartCAandDDeductionAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txtPartCAandDDeductionAllowable)
        flw0.SetFlowBreak(Me.txtPartCAandDDeductionAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPartCAandDDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.txtPartCAandDDeduction)
        flw0.SetFlowBreak(Me.txtPartCAandDDeduction, True)
        Me.Label347.AutoSize = True
        flw0.Controls.Add(Me.Label347)
        Me.Label266.AutoSize = True
        flw0.Controls.Add(Me.Label266)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal80DDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal80DDeduction)
        flw0.SetFlowBreak(Me.txtTotal80DDeduction, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DMedical", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DMedical)
        flw0.SetFlowBreak(Me.txt80DMedical, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DPreventive", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DPreventive)
        flw0.SetFlowBreak(Me.txt80DPreventive, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DHealth", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DHealth)
        flw0.SetFlowBreak(Me.txt80DHealth, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo80DPreventive", .AutoSize = True})
        flw0.Controls.Add(Me.cbo80DPreventive)
        flw0.SetFlowBreak(Me.cbo80DPreventive, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo80DMedical", .AutoSize = True})
        flw0.Controls.Add(Me.cbo80DMedical)
        flw0.SetFlowBreak(Me.cbo80DMedical, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo80DHealth", .AutoSize = True})
        flw0.Controls.Add(Me.cbo80DHealth)
        flw0.SetFlowBreak(Me.cbo80DHealth, True)
        Me.Label268.AutoSize = True
        flw0.Controls.Add(Me.Label268)
        Me.Label340.AutoSize = True
        flw0.Controls.Add(Me.Label340)
        Me.Label341.AutoSize = True
        flw0.Controls.Add(Me.Label341)
        Me.Label342.AutoSize = True
        flw0.Controls.Add(Me.Label342)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduction)
        flw0.SetFlowBreak(Me.sprDeduction, True)
        Me.Label343.AutoSize = True
        flw0.Controls.Add(Me.Label343)
        Me.Label344.AutoSize = True
        flw0.Controls.Add(Me.Label344)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOtherExemptDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprOtherExemptDetails)
        flw0.SetFlowBreak(Me.sprOtherExemptDetails, True)
        Me.Label336.AutoSize = True
        flw0.Controls.Add(Me.Label336)
        Me.Label338.AutoSize = True
        flw0.Controls.Add(Me.Label338)
        Me.Label339.AutoSize = True
        flw0.Controls.Add(Me.Label339)
        Me.Label349.AutoSize = True
        flw0.Controls.Add(Me.Label349)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalOtherAllowance", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalOtherAllowance)
        flw0.SetFlowBreak(Me.txtTotalOtherAllowance, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbOtherInc", .AutoSize = True})
        flw0.Controls.Add(Me.grbOtherInc)
        flw0.SetFlowBreak(Me.grbOtherInc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPOther", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPOther)
        flw0.SetFlowBreak(Me.txtBPOther, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPInterest", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPInterest)
        flw0.SetFlowBreak(Me.txtBPInterest, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPCommission", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPCommission)
        flw0.SetFlowBreak(Me.txtBPCommission, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCity", .AutoSize = True})
        flw0.Controls.Add(Me.txtCity)
        flw0.SetFlowBreak(Me.txtCity, True)
        Me.Label14.AutoSize = True
        flw0.Controls.Add(Me.Label14)
        Me.Label15.AutoSize = True
        flw0.Controls.Add(Me.Label15)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPIN", .AutoSize = True})
        flw0.Controls.Add(Me.txtPIN)
        flw0.SetFlowBreak(Me.txtPIN, True)
        Me.Label16.AutoSize = True
        flw0.Controls.Add(Me.Label16)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboEmployerCategory", .AutoSize = True})
        flw0.Controls.Add(Me.cboEmployerCategory)
        flw0.SetFlowBreak(Me.cboEmployerCategory, True)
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
        Me.Label142.AutoSize = True
        flw0.Controls.Add(Me.Label142)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal)
        flw0.SetFlowBreak(Me.txtTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLossesOfCrYear", .AutoSize = True})
        flw0.Controls.Add(Me.txtLossesOfCrYear)
        flw0.SetFlowBreak(Me.txtLossesOfCrYear, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAggregateIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtAggregateIncome)
        flw0.SetFlowBreak(Me.txtAggregateIncome, True)
        Me.Label34.AutoSize = True
        flw0.Controls.Add(Me.Label34)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGAppRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGAppRate)
        flw0.SetFlowBreak(Me.txtSTCGAppRate, True)
        Me.Label222.AutoSize = True
        flw0.Controls.Add(Me.Label222)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSalIncome)
        flw0.SetFlowBreak(Me.txtSalIncome, True)
        Me.Label35.AutoSize = True
        flw0.Controls.Add(Me.Label35)
        Me.Label36.AutoSize = True
        flw0.Controls.Add(Me.Label36)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtAgriIncome)
        flw0.SetFlowBreak(Me.txtAgriIncome, True)
        Me.Label50.AutoSize = True
        flw0.Controls.Add(Me.Label50)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchSITotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchSITotalIncome)
        flw0.SetFlowBreak(Me.txtSchSITotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHPIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtHPIncome)
        flw0.SetFlowBreak(Me.txtHPIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalanceTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalanceTotalIncome)
        flw0.SetFlowBreak(Me.txtBalanceTotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCG15Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCG15Per)
        flw0.SetFlowBreak(Me.txtSTCG15Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCG30Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCG30Per)
        flw0.SetFlowBreak(Me.txtSTCG30Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSplIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSplIncome)
        flw0.SetFlowBreak(Me.txtSplIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSTCG)
        flw0.SetFlowBreak(Me.txtTotalSTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTotalIncome)
        flw0.SetFlowBreak(Me.txtGrossTotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCG10Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCG10Per)
        flw0.SetFlowBreak(Me.txtLTCG10Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBfLossesSetOff", .AutoSize = True})
        flw0.Controls.Add(Me.txtBfLossesSetOff)
        flw0.SetFlowBreak(Me.txtBfLossesSetOff, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCG20Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCG20Per)
        flw0.SetFlowBreak(Me.txtLTCG20Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalanceAftSetOff", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalanceAftSetOff)
        flw0.SetFlowBreak(Me.txtBalanceAftSetOff, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCG)
        flw0.SetFlowBreak(Me.txtLTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLossesOfCurrentYear", .AutoSize = True})
        flw0.Controls.Add(Me.txtLossesOfCurrentYear)
        flw0.SetFlowBreak(Me.txtLossesOfCurrentYear, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalOtherSourceIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalOtherSourceIncome)
        flw0.SetFlowBreak(Me.txtTotalOtherSourceIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRaceHorseIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtRaceHorseIncome)
        flw0.SetFlowBreak(Me.txtRaceHorseIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCGIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtCGIncome)
        flw0.SetFlowBreak(Me.txtCGIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncSplRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncSplRate)
        flw0.SetFlowBreak(Me.txtIncSplRate, True)
        Me.Label37.AutoSize = True
        flw0.Controls.Add(Me.Label37)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherIncome)
        flw0.SetFlowBreak(Me.txtOtherIncome, True)
        Me.Label38.AutoSize = True
        flw0.Controls.Add(Me.Label38)
        Me.Label39.AutoSize = True
        flw0.Controls.Add(Me.Label39)
        Me.Label40.AutoSize = True
        flw0.Controls.Add(Me.Label40)
        Me.Label41.AutoSize = True
        flw0.Controls.Add(Me.Label41)
        Me.Label42.AutoSize = True
        flw0.Controls.Add(Me.Label42)
        Me.Label43.AutoSize = True
        flw0.Controls.Add(Me.Label43)
        Me.Label51.AutoSize = True
        flw0.Controls.Add(Me.Label51)
        Me.Label56.AutoSize = True
        flw0.Controls.Add(Me.Label56)
        Me.Label52.AutoSize = True
        flw0.Controls.Add(Me.Label52)
        Me.Label55.AutoSize = True
        flw0.Controls.Add(Me.Label55)
        Me.Label53.AutoSize = True
        flw0.Controls.Add(Me.Label53)
        Me.Label54.AutoSize = True
        flw0.Controls.Add(Me.Label54)
        Me.Label21.AutoSize = True
        flw0.Controls.Add(Me.Label21)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSalaryIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSalaryIncome)
        flw0.SetFlowBreak(Me.txtSalaryIncome, True)
        Me.Label136.AutoSize = True
        flw0.Controls.Add(Me.Label136)
        Me.Label64.AutoSize = True
        flw0.Controls.Add(Me.Label64)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTRPAmount", .AutoSize = True})
        flw0.Controls.Add(Me.txtTRPAmount)
        flw0.SetFlowBreak(Me.txtTRPAmount, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSalary", .AutoSize = True})
        flw0.Controls.Add(Me.sprSalary)
        flw0.SetFlowBreak(Me.sprSalary, True)
        Me.Label63.AutoSize = True
        flw0.Controls.Add(Me.Label63)
        Me.Label135.AutoSize = True
        flw0.Controls.Add(Me.Label135)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskFormDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskFormDate)
        flw0.SetFlowBreak(Me.mskFormDate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTRPName", .AutoSize = True})
        flw0.Controls.Add(Me.txtTRPName)
        flw0.SetFlowBreak(Me.txtTRPName, True)
        Me.Label62.AutoSize = True
        flw0.Controls.Add(Me.Label62)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTRPIDNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtTRPIDNo)
        flw0.SetFlowBreak(Me.txtTRPIDNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFormPlace", .AutoSize = True})
        flw0.Controls.Add(Me.txtFormPlace)
        flw0.SetFlowBreak(Me.txtFormPlace, True)
        Me.Label134.AutoSize = True
        flw0.Controls.Add(Me.Label134)
        Me.Label133.AutoSize = True
        flw0.Controls.Add(Me.Label133)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtVerificationPAN", .AutoSize = True})
        flw0.Controls.Add(Me.txtVerificationPAN)
        flw0.SetFlowBreak(Me.txtVerificationPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFatherName", .AutoSize = True})
        flw0.Controls.Add(Me.txtFatherName)
        flw0.SetFlowBreak(Me.txtFatherName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFullName", .AutoSize = True})
        flw0.Controls.Add(Me.txtFullName)
        flw0.SetFlowBreak(Me.txtFullName, True)
        Me.Label131.AutoSize = True
        flw0.Controls.Add(Me.Label131)
        Me.Label122.AutoSize = True
        flw0.Controls.Add(Me.Label122)
        Me.Label130.AutoSize = True
        flw0.Controls.Add(Me.Label130)
        Me.Label123.AutoSize = True
        flw0.Controls.Add(Me.Label123)
        Me.Label129.AutoSize = True
        flw0.Controls.Add(Me.Label129)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txTownedPropertyValue", .AutoSize = True})
        flw0.Controls.Add(Me.txTownedPropertyValue)
        flw0.SetFlowBreak(Me.txTownedPropertyValue, True)
        Me.Label65.AutoSize = True
        flw0.Controls.Add(Me.Label65)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cmdDetailsOfCoOwner", .AutoSize = True})
        flw0.Controls.Add(Me.cmdDetailsOfCoOwner)
        flw0.SetFlowBreak(Me.cmdDetailsOfCoOwner, True)
        Me.Label137.AutoSize = True
        flw0.Controls.Add(Me.Label137)
        Me.Label139.AutoSize = True
        flw0.Controls.Add(Me.Label139)
        Me.Label140.AutoSize = True
        flw0.Controls.Add(Me.Label140)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtArrearsOfRent", .AutoSize = True})
        flw0.Controls.Add(Me.txtArrearsOfRent)
        flw0.SetFlowBreak(Me.txtArrearsOfRent, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHousePropIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtHousePropIncome)
        flw0.SetFlowBreak(Me.txtHousePropIncome, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCapitalBalance", .AutoSize = True})
        flw0.Controls.Add(Me.txtCapitalBalance)
        flw0.SetFlowBreak(Me.txtCapitalBalance, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAmtOfShare", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAmtOfShare)
        flw0.SetFlowBreak(Me.txtTotalAmtOfShare, True)
        Me.Label164.AutoSize = True
        flw0.Controls.Add(Me.Label164)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchIFPartenerDetail", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchIFPartenerDetail)
        flw0.SetFlowBreak(Me.sprSchIFPartenerDetail, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNumberOfFirms", .AutoSize = True})
        flw0.Controls.Add(Me.txtNumberOfFirms)
        flw0.SetFlowBreak(Me.txtNumberOfFirms, True)
        Me.Label165.AutoSize = True
        flw0.Controls.Add(Me.Label165)
        Me.Label163.AutoSize = True
        flw0.Controls.Add(Me.Label163)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalCGSTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalCGSTCG)
        flw0.SetFlowBreak(Me.txtTotalCGSTCG, True)
        Me.Label127.AutoSize = True
        flw0.Controls.Add(Me.Label127)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG)
        flw0.SetFlowBreak(Me.sprSTCG, True)
        Me.Label66.AutoSize = True
        flw0.Controls.Add(Me.Label66)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalLTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalLTCG)
        flw0.SetFlowBreak(Me.txtTotalLTCG, True)
        Me.Label126.AutoSize = True
        flw0.Controls.Add(Me.Label126)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG7", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG7)
        flw0.SetFlowBreak(Me.pnlLTCG7, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG7", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG7)
        flw0.SetFlowBreak(Me.btnLTCG7, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct7", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct7)
        flw0.SetFlowBreak(Me.sprDeduct7, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG6", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG6)
        flw0.SetFlowBreak(Me.pnlLTCG6, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG6", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG6)
        flw0.SetFlowBreak(Me.btnLTCG6, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct6", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct6)
        flw0.SetFlowBreak(Me.sprDeduct6, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG51", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG51)
        flw0.SetFlowBreak(Me.pnlLTCG51, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG51", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG51)
        flw0.SetFlowBreak(Me.btnLTCG51, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct51", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct51)
        flw0.SetFlowBreak(Me.sprDeduct51, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG4)
        flw0.SetFlowBreak(Me.pnlLTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG4)
        flw0.SetFlowBreak(Me.btnLTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct4", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct4)
        flw0.SetFlowBreak(Me.sprDeduct4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG31", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG31)
        flw0.SetFlowBreak(Me.pnlLTCG31, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG31", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG31)
        flw0.SetFlowBreak(Me.btnLTCG31, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct31", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct31)
        flw0.SetFlowBreak(Me.sprDeduct31, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG2", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG2)
        flw0.SetFlowBreak(Me.pnlLTCG2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG2", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG2)
        flw0.SetFlowBreak(Me.btnLTCG2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct2", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct2)
        flw0.SetFlowBreak(Me.sprDeduct2, True)
        Me.Label77.AutoSize = True
        flw0.Controls.Add(Me.Label77)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG1)
        flw0.SetFlowBreak(Me.pnlLTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG1)
        flw0.SetFlowBreak(Me.btnLTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct1", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct1)
        flw0.SetFlowBreak(Me.sprDeduct1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSetOffCY", .AutoSize = True})
        flw0.Controls.Add(Me.sprSetOffCY)
        flw0.SetFlowBreak(Me.sprSetOffCY, True)
        Me.Label108.AutoSize = True
        flw0.Controls.Add(Me.Label108)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalCG)
        flw0.SetFlowBreak(Me.txtTotalCG, True)
        Me.Label96.AutoSize = True
        flw0.Controls.Add(Me.Label96)
        Me.Label79.AutoSize = True
        flw0.Controls.Add(Me.Label79)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductPAN", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductPAN)
        flw0.SetFlowBreak(Me.txtDeductPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeductClaim", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeductClaim)
        flw0.SetFlowBreak(Me.txtTotalDeductClaim, True)
        Me.Label78.AutoSize = True
        flw0.Controls.Add(Me.Label78)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherSourceIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherSourceIncome)
        flw0.SetFlowBreak(Me.txtOtherSourceIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalanceOtherSources", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalanceOtherSources)
        flw0.SetFlowBreak(Me.txtBalanceOtherSources, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalanceRaceHorseIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalanceRaceHorseIncome)
        flw0.SetFlowBreak(Me.txtBalanceRaceHorseIncome, True)
        Me.Label67.AutoSize = True
        flw0.Controls.Add(Me.Label67)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductionSec57RaceHorse", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductionSec57RaceHorse)
        flw0.SetFlowBreak(Me.txtDeductionSec57RaceHorse, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChrgAtSpecialRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChrgAtSpecialRate)
        flw0.SetFlowBreak(Me.txtIncChrgAtSpecialRate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReceiptRaceHorse", .AutoSize = True})
        flw0.Controls.Add(Me.txtReceiptRaceHorse)
        flw0.SetFlowBreak(Me.txtReceiptRaceHorse, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherIncomeOthSource", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherIncomeOthSource)
        flw0.SetFlowBreak(Me.txtOtherIncomeOthSource, True)
        Me.Label161.AutoSize = True
        flw0.Controls.Add(Me.Label161)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthIncomeUndXIIA", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthIncomeUndXIIA)
        flw0.SetFlowBreak(Me.txtOthIncomeUndXIIA, True)
        Me.Label160.AutoSize = True
        flw0.Controls.Add(Me.Label160)
        Me.Label144.AutoSize = True
        flw0.Controls.Add(Me.Label144)
        Me.Label159.AutoSize = True
        flw0.Controls.Add(Me.Label159)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtWinningFromLotteries", .AutoSize = True})
        flw0.Controls.Add(Me.txtWinningFromLotteries)
        flw0.SetFlowBreak(Me.txtWinningFromLotteries, True)
        Me.Label158.AutoSize = True
        flw0.Controls.Add(Me.Label158)
        Me.Label236.AutoSize = True
        flw0.Controls.Add(Me.Label236)
        Me.Label157.AutoSize = True
        flw0.Controls.Add(Me.Label157)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDividendsIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtDividendsIncome)
        flw0.SetFlowBreak(Me.txtDividendsIncome, True)
        Me.Label156.AutoSize = True
        flw0.Controls.Add(Me.Label156)
        Me.Label235.AutoSize = True
        flw0.Controls.Add(Me.Label235)
        Me.Label145.AutoSize = True
        flw0.Controls.Add(Me.Label145)
        Me.Label234.AutoSize = True
        flw0.Controls.Add(Me.Label234)
        Me.Label233.AutoSize = True
        flw0.Controls.Add(Me.Label233)
        Me.Label232.AutoSize = True
        flw0.Controls.Add(Me.Label232)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInterestIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtInterestIncome)
        flw0.SetFlowBreak(Me.txtInterestIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRentalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtRentalIncome)
        flw0.SetFlowBreak(Me.txtRentalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherGrossIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherGrossIncome)
        flw0.SetFlowBreak(Me.txtOtherGrossIncome, True)
        Me.Label175.AutoSize = True
        flw0.Controls.Add(Me.Label175)
        Me.Label150.AutoSize = True
        flw0.Controls.Add(Me.Label150)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOSOther", .AutoSize = True})
        flw0.Controls.Add(Me.sprOSOther)
        flw0.SetFlowBreak(Me.sprOSOther, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncomeFrmOthSrc", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncomeFrmOthSrc)
        flw0.SetFlowBreak(Me.txtIncomeFrmOthSrc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalOtherSourcesIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalOtherSourcesIncome)
        flw0.SetFlowBreak(Me.txtTotalOtherSourcesIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSec57", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSec57)
        flw0.SetFlowBreak(Me.txtTotalSec57, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDepreciationSec57", .AutoSize = True})
        flw0.Controls.Add(Me.txtDepreciationSec57)
        flw0.SetFlowBreak(Me.txtDepreciationSec57, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExpensesSec57", .AutoSize = True})
        flw0.Controls.Add(Me.txtExpensesSec57)
        flw0.SetFlowBreak(Me.txtExpensesSec57, True)
        Me.Label148.AutoSize = True
        flw0.Controls.Add(Me.Label148)
        Me.Label149.AutoSize = True
        flw0.Controls.Add(Me.Label149)
        Me.Label153.AutoSize = True
        flw0.Controls.Add(Me.Label153)
        Me.Label154.AutoSize = True
        flw0.Controls.Add(Me.Label154)
        Me.Label152.AutoSize = True
        flw0.Controls.Add(Me.Label152)
        Me.Label151.AutoSize = True
        flw0.Controls.Add(Me.Label151)
        Me.Label147.AutoSize = True
        flw0.Controls.Add(Me.Label147)
        Me.Label146.AutoSize = True
        flw0.Controls.Add(Me.Label146)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCurrYearSetoff", .AutoSize = True})
        flw0.Controls.Add(Me.sprCurrYearSetoff)
        flw0.SetFlowBreak(Me.sprCurrYearSetoff, True)
        Me.Label68.AutoSize = True
        flw0.Controls.Add(Me.Label68)
        Me.Label69.AutoSize = True
        flw0.Controls.Add(Me.Label69)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction)
        flw0.SetFlowBreak(Me.txtTotalDeduction, True)
        Me.Label180.AutoSize = True
        flw0.Controls.Add(Me.Label180)
        Me.Label176.AutoSize = True
        flw0.Controls.Add(Me.Label176)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBfCfLosses", .AutoSize = True})
        flw0.Controls.Add(Me.sprBfCfLosses)
        flw0.SetFlowBreak(Me.sprBfCfLosses, True)
        Me.Label173.AutoSize = True
        flw0.Controls.Add(Me.Label173)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalElgDonation", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalElgDonation)
        flw0.SetFlowBreak(Me.txtTotalElgDonation, True)
        Me.Label70.AutoSize = True
        flw0.Controls.Add(Me.Label70)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtElgAmtTotal80GD", .AutoSize = True})
        flw0.Controls.Add(Me.txtElgAmtTotal80GD)
        flw0.SetFlowBreak(Me.txtElgAmtTotal80GD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtElgAmtTotal80GA", .AutoSize = True})
        flw0.Controls.Add(Me.txtElgAmtTotal80GA)
        flw0.SetFlowBreak(Me.txtElgAmtTotal80GA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtElgAmtTotal80GC", .AutoSize = True})
        flw0.Controls.Add(Me.txtElgAmtTotal80GC)
        flw0.SetFlowBreak(Me.txtElgAmtTotal80GC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDonations", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDonations)
        flw0.SetFlowBreak(Me.txtTotalDonations, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtElgAmtTotal80GB", .AutoSize = True})
        flw0.Controls.Add(Me.txtElgAmtTotal80GB)
        flw0.SetFlowBreak(Me.txtElgAmtTotal80GB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal80GD", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal80GD)
        flw0.SetFlowBreak(Me.txtTotal80GD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GA", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GA)
        flw0.SetFlowBreak(Me.spr80GA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal80GC", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal80GC)
        flw0.SetFlowBreak(Me.txtTotal80GC, True)
        Me.Label181.AutoSize = True
        flw0.Controls.Add(Me.Label181)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GD", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GD)
        flw0.SetFlowBreak(Me.spr80GD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal80GA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal80GA)
        flw0.SetFlowBreak(Me.txtTotal80GA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GC", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GC)
        flw0.SetFlowBreak(Me.spr80GC, True)
        Me.Label185.AutoSize = True
        flw0.Controls.Add(Me.Label185)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GB", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GB)
        flw0.SetFlowBreak(Me.spr80GB, True)
        Me.Label184.AutoSize = True
        flw0.Controls.Add(Me.Label184)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal80GB", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal80GB)
        flw0.SetFlowBreak(Me.txtTotal80GB, True)
        Me.Label183.AutoSize = True
        flw0.Controls.Add(Me.Label183)
        Me.Label182.AutoSize = True
        flw0.Controls.Add(Me.Label182)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtISchEITotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtISchEITotal)
        flw0.SetFlowBreak(Me.txtISchEITotal, True)
        Me.Label73.AutoSize = True
        flw0.Controls.Add(Me.Label73)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherExemptIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherExemptIncome)
        flw0.SetFlowBreak(Me.txtOtherExemptIncome, True)
        Me.Label72.AutoSize = True
        flw0.Controls.Add(Me.Label72)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGExmptIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGExmptIncome)
        flw0.SetFlowBreak(Me.txtLTCGExmptIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprMinorIncome", .AutoSize = True})
        flw0.Controls.Add(Me.sprMinorIncome)
        flw0.SetFlowBreak(Me.sprMinorIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDividendExmptIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtDividendExmptIncome)
        flw0.SetFlowBreak(Me.txtDividendExmptIncome, True)
        Me.Label71.AutoSize = True
        flw0.Controls.Add(Me.Label71)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInterestExmptIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtInterestExmptIncome)
        flw0.SetFlowBreak(Me.txtInterestExmptIncome, True)
        Me.Label194.AutoSize = True
        flw0.Controls.Add(Me.Label194)
        Me.Label193.AutoSize = True
        flw0.Controls.Add(Me.Label193)
        Me.Label186.AutoSize = True
        flw0.Controls.Add(Me.Label186)
        Me.Label187.AutoSize = True
        flw0.Controls.Add(Me.Label187)
        Me.Label188.AutoSize = True
        flw0.Controls.Add(Me.Label188)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTCS", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTCS)
        flw0.SetFlowBreak(Me.txtTotalTCS, True)
        Me.Label172.AutoSize = True
        flw0.Controls.Add(Me.Label172)
        Me.Label171.AutoSize = True
        flw0.Controls.Add(Me.Label171)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAdvanceTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAdvanceTax)
        flw0.SetFlowBreak(Me.txtTotalAdvanceTax, True)
        Me.Label109.AutoSize = True
        flw0.Controls.Add(Me.Label109)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTDS16A", .AutoSize = True})
        flw0.Controls.Add(Me.txtTDS16A)
        flw0.SetFlowBreak(Me.txtTDS16A, True)
        Me.Label196.AutoSize = True
        flw0.Controls.Add(Me.Label196)
        Me.Label76.AutoSize = True
        flw0.Controls.Add(Me.Label76)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChargableSal", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChargableSal)
        flw0.SetFlowBreak(Me.txtIncChargableSal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS16A", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS16A)
        flw0.SetFlowBreak(Me.sprTDS16A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTDS16", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTDS16)
        flw0.SetFlowBreak(Me.txtTotalTDS16, True)
        Me.Label75.AutoSize = True
        flw0.Controls.Add(Me.Label75)
        Me.Label195.AutoSize = True
        flw0.Controls.Add(Me.Label195)
        Me.Label74.AutoSize = True
        flw0.Controls.Add(Me.Label74)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS16", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS16)
        flw0.SetFlowBreak(Me.sprTDS16, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAdvanceTax", .AutoSize = True})
        flw0.Controls.Add(Me.sprAdvanceTax)
        flw0.SetFlowBreak(Me.sprAdvanceTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboTR", .AutoSize = True})
        flw0.Controls.Add(Me.cboTR)
        flw0.SetFlowBreak(Me.cboTR, True)
        Me.Label115.AutoSize = True
        flw0.Controls.Add(Me.Label115)
        Me.Label219.AutoSize = True
        flw0.Controls.Add(Me.Label219)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTaxRefund", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTaxRefund)
        flw0.SetFlowBreak(Me.txtTotalTaxRefund, True)
        Me.Label221.AutoSize = True
        flw0.Controls.Add(Me.Label221)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchdTR", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchdTR)
        flw0.SetFlowBreak(Me.sprITR2SchdTR, True)
        Me.Label200.AutoSize = True
        flw0.Controls.Add(Me.Label200)
        Me.Label198.AutoSize = True
        flw0.Controls.Add(Me.Label198)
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
        Me.Label116.AutoSize = True
        flw0.Controls.Add(Me.Label116)
        Me.Label113.AutoSize = True
        flw0.Controls.Add(Me.Label113)
        Me.Label132.AutoSize = True
        flw0.Controls.Add(Me.Label132)
        Me.Label128.AutoSize = True
        flw0.Controls.Add(Me.Label128)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSch5A", .AutoSize = True})
        flw0.Controls.Add(Me.cboSch5A)
        flw0.SetFlowBreak(Me.cboSch5A, True)
        Me.Label124.AutoSize = True
        flw0.Controls.Add(Me.Label124)
        Me.Label220.AutoSize = True
        flw0.Controls.Add(Me.Label220)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2Sch5A", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2Sch5A)
        flw0.SetFlowBreak(Me.sprITR2Sch5A, True)
        Me.Label125.AutoSize = True
        flw0.Controls.Add(Me.Label125)
        Me.Label197.AutoSize = True
        flw0.Controls.Add(Me.Label197)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSCHAMT", .AutoSize = True})
        flw0.Controls.Add(Me.sprSCHAMT)
        flw0.SetFlowBreak(Me.sprSCHAMT, True)
        Me.Label199.AutoSize = True
        flw0.Controls.Add(Me.Label199)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80ICIE", .AutoSize = True})
        flw0.Controls.Add(Me.spr80ICIE)
        flw0.SetFlowBreak(Me.spr80ICIE, True)
        Me.Label202.AutoSize = True
        flw0.Controls.Add(Me.Label202)
        Me.Label204.AutoSize = True
        flw0.Controls.Add(Me.Label204)
        Me.Label205.AutoSize = True
        flw0.Controls.Add(Me.Label205)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSec44AAYesNo", .AutoSize = True})
        flw0.Controls.Add(Me.cboSec44AAYesNo)
        flw0.SetFlowBreak(Me.cboSec44AAYesNo, True)
        Me.Label206.AutoSize = True
        flw0.Controls.Add(Me.Label206)
        Me.Label208.AutoSize = True
        flw0.Controls.Add(Me.Label208)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSec44ABabYesNo", .AutoSize = True})
        flw0.Controls.Add(Me.cboSec44ABabYesNo)
        flw0.SetFlowBreak(Me.cboSec44ABabYesNo, True)
        Me.Label207.AutoSize = True
        flw0.Controls.Add(Me.Label207)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskFurnishingDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskFurnishingDate)
        flw0.SetFlowBreak(Me.mskFurnishingDate, True)
        Me.Label210.AutoSize = True
        flw0.Controls.Add(Me.Label210)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboAccountant", .AutoSize = True})
        flw0.Controls.Add(Me.cboAccountant)
        flw0.SetFlowBreak(Me.cboAccountant, True)
        Me.Label215.AutoSize = True
        flw0.Controls.Add(Me.Label215)
        Me.Label214.AutoSize = True
        flw0.Controls.Add(Me.Label214)
        Me.Label213.AutoSize = True
        flw0.Controls.Add(Me.Label213)
        Me.Label212.AutoSize = True
        flw0.Controls.Add(Me.Label212)
        Me.Label211.AutoSize = True
        flw0.Controls.Add(Me.Label211)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskDateofAuditReport1", .AutoSize = True})
        flw0.Controls.Add(Me.mskDateofAuditReport1)
        flw0.SetFlowBreak(Me.mskDateofAuditReport1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskAuditorPAN", .AutoSize = True})
        flw0.Controls.Add(Me.mskAuditorPAN)
        flw0.SetFlowBreak(Me.mskAuditorPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditorNameProprietorshipFirm", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditorNameProprietorshipFirm)
        flw0.SetFlowBreak(Me.txtAuditorNameProprietorshipFirm, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditorMembershipNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditorMembershipNo)
        flw0.SetFlowBreak(Me.txtAuditorMembershipNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo92E", .AutoSize = True})
        flw0.Controls.Add(Me.cbo92E)
        flw0.SetFlowBreak(Me.cbo92E, True)
        Me.Label216.AutoSize = True
        flw0.Controls.Add(Me.Label216)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAuditSec", .AutoSize = True})
        flw0.Controls.Add(Me.sprAuditSec)
        flw0.SetFlowBreak(Me.sprAuditSec, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBusinessActivity", .AutoSize = True})
        flw0.Controls.Add(Me.sprBusinessActivity)
        flw0.SetFlowBreak(Me.sprBusinessActivity, True)
        Me.Label223.AutoSize = True
        flw0.Controls.Add(Me.Label223)
        Me.Label217.AutoSize = True
        flw0.Controls.Add(Me.Label217)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBalanceSheet", .AutoSize = True})
        flw0.Controls.Add(Me.sprBalanceSheet)
        flw0.SetFlowBreak(Me.sprBalanceSheet, True)
        Me.lblBS.AutoSize = True
        flw0.Controls.Add(Me.lblBS)
        Me.lblPL.AutoSize = True
        flw0.Controls.Add(Me.lblPL)
        Me.Label237.AutoSize = True
        flw0.Controls.Add(Me.Label237)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOI", .AutoSize = True})
        flw0.Controls.Add(Me.sprOI)
        flw0.SetFlowBreak(Me.sprOI, True)
        Me.Label239.AutoSize = True
        flw0.Controls.Add(Me.Label239)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprGoodsTraded", .AutoSize = True})
        flw0.Controls.Add(Me.sprGoodsTraded)
        flw0.SetFlowBreak(Me.sprGoodsTraded, True)
        Me.Label241.AutoSize = True
        flw0.Controls.Add(Me.Label241)
        Me.Label242.AutoSize = True
        flw0.Controls.Add(Me.Label242)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprRawmaterial", .AutoSize = True})
        flw0.Controls.Add(Me.sprRawmaterial)
        flw0.SetFlowBreak(Me.sprRawmaterial, True)
        Me.Label243.AutoSize = True
        flw0.Controls.Add(Me.Label243)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprFinishedProduct", .AutoSize = True})
        flw0.Controls.Add(Me.sprFinishedProduct)
        flw0.SetFlowBreak(Me.sprFinishedProduct, True)
        Me.Label244.AutoSize = True
        flw0.Controls.Add(Me.Label244)
        Me.Label61.AutoSize = True
        flw0.Controls.Add(Me.Label61)
        Me.Label59.AutoSize = True
        flw0.Controls.Add(Me.Label59)
        Me.Label60.AutoSize = True
        flw0.Controls.Add(Me.Label60)
        Me.Label58.AutoSize = True
        flw0.Controls.Add(Me.Label58)
        Me.Label57.AutoSize = True
        flw0.Controls.Add(Me.Label57)
        Me.Label245.AutoSize = True
        flw0.Controls.Add(Me.Label245)
        Me.Label247.AutoSize = True
        flw0.Controls.Add(Me.Label247)
        Me.Label246.AutoSize = True
        flw0.Controls.Add(Me.Label246)
        Me.Label248.AutoSize = True
        flw0.Controls.Add(Me.Label248)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPIncome)
        flw0.SetFlowBreak(Me.txtBPIncome, True)
        Me.Label249.AutoSize = True
        flw0.Controls.Add(Me.Label249)
        Me.Label251.AutoSize = True
        flw0.Controls.Add(Me.Label251)
        Me.Label250.AutoSize = True
        flw0.Controls.Add(Me.Label250)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprValidation", .AutoSize = True})
        flw0.Controls.Add(Me.sprValidation)
        flw0.SetFlowBreak(Me.sprValidation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSch80IB", .AutoSize = True})
        flw0.Controls.Add(Me.sprSch80IB)
        flw0.SetFlowBreak(Me.sprSch80IB, True)
        Me.Label252.AutoSize = True
        flw0.Controls.Add(Me.Label252)
        Me.Label240.AutoSize = True
        flw0.Controls.Add(Me.Label240)
        Me.Label230.AutoSize = True
        flw0.Controls.Add(Me.Label230)
        Me.Label228.AutoSize = True
        flw0.Controls.Add(Me.Label228)
        Me.Label209.AutoSize = True
        flw0.Controls.Add(Me.Label209)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSch80IA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSch80IA)
        flw0.SetFlowBreak(Me.sprSch80IA, True)
        Me.Label263.AutoSize = True
        flw0.Controls.Add(Me.Label263)
        Me.Label264.AutoSize = True
        flw0.Controls.Add(Me.Label264)
        Me.Label265.AutoSize = True
        flw0.Controls.Add(Me.Label265)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchUD", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchUD)
        flw0.SetFlowBreak(Me.sprSchUD, True)
        Me.Label267.AutoSize = True
        flw0.Controls.Add(Me.Label267)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSch10AA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSch10AA)
        flw0.SetFlowBreak(Me.sprSch10AA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSch10AA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSch10AA)
        flw0.SetFlowBreak(Me.txtTotalSch10AA, True)
        Me.Label269.AutoSize = True
        flw0.Controls.Add(Me.Label269)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSetoffBfLosses", .AutoSize = True})
        flw0.Controls.Add(Me.sprSetoffBfLosses)
        flw0.SetFlowBreak(Me.sprSetoffBfLosses, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlSTCG2", .AutoSize = True})
        flw0.Controls.Add(Me.pnlSTCG2)
        flw0.SetFlowBreak(Me.pnlSTCG2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSTCG2", .AutoSize = True})
        flw0.Controls.Add(Me.btnSTCG2)
        flw0.SetFlowBreak(Me.btnSTCG2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG2", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG2)
        flw0.SetFlowBreak(Me.sprSTCG2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlSTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.pnlSTCG1)
        flw0.SetFlowBreak(Me.pnlSTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.btnSTCG1)
        flw0.SetFlowBreak(Me.btnSTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG1)
        flw0.SetFlowBreak(Me.sprSTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLAccount", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLAccount)
        flw0.SetFlowBreak(Me.sprPLAccount, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlPLDetails3", .AutoSize = True})
        flw0.Controls.Add(Me.pnlPLDetails3)
        flw0.SetFlowBreak(Me.pnlPLDetails3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPLDetails3", .AutoSize = True})
        flw0.Controls.Add(Me.btnPLDetails3)
        flw0.SetFlowBreak(Me.btnPLDetails3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLDetails3", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLDetails3)
        flw0.SetFlowBreak(Me.sprPLDetails3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlPLDetails2", .AutoSize = True})
        flw0.Controls.Add(Me.pnlPLDetails2)
        flw0.SetFlowBreak(Me.pnlPLDetails2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPLDetails2", .AutoSize = True})
        flw0.Controls.Add(Me.btnPLDetails2)
        flw0.SetFlowBreak(Me.btnPLDetails2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLDetails2", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLDetails2)
        flw0.SetFlowBreak(Me.sprPLDetails2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlPLDetails1", .AutoSize = True})
        flw0.Controls.Add(Me.pnlPLDetails1)
        flw0.SetFlowBreak(Me.pnlPLDetails1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPLDetails1", .AutoSize = True})
        flw0.Controls.Add(Me.btnPLDetails1)
        flw0.SetFlowBreak(Me.btnPLDetails1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLDetails1", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLDetails1)
        flw0.SetFlowBreak(Me.sprPLDetails1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlPLDetails4", .AutoSize = True})
        flw0.Controls.Add(Me.pnlPLDetails4)
        flw0.SetFlowBreak(Me.pnlPLDetails4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPLDetails4", .AutoSize = True})
        flw0.Controls.Add(Me.btnPLDetails4)
        flw0.SetFlowBreak(Me.btnPLDetails4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLDetails4", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLDetails4)
        flw0.SetFlowBreak(Me.sprPLDetails4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeduction10A", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeduction10A)
        flw0.SetFlowBreak(Me.txtDeduction10A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductionChapVIA", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductionChapVIA)
        flw0.SetFlowBreak(Me.txtDeductionChapVIA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductVIAII", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductVIAII)
        flw0.SetFlowBreak(Me.txtDeductVIAII, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel1", .AutoSize = True})
        flw0.Controls.Add(Me.Panel1)
        flw0.SetFlowBreak(Me.Panel1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel2", .AutoSize = True})
        flw0.Controls.Add(Me.Panel2)
        flw0.SetFlowBreak(Me.Panel2, True)
        Me.lblFillFrom.AutoSize = True
        flw0.Controls.Add(Me.lblFillFrom)
        Me.Label155.AutoSize = True
        flw0.Controls.Add(Me.Label155)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnNext", .AutoSize = True})
        flw0.Controls.Add(Me.btnNext)
        flw0.SetFlowBreak(Me.btnNext, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPrev", .AutoSize = True})
        flw0.Controls.Add(Me.btnPrev)
        flw0.SetFlowBreak(Me.btnPrev, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "rdoNo", .AutoSize = True})
        flw0.Controls.Add(Me.rdoNo)
        flw0.SetFlowBreak(Me.rdoNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "rdoYes", .AutoSize = True})
        flw0.Controls.Add(Me.rdoYes)
        flw0.SetFlowBreak(Me.rdoYes, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboCountry", .AutoSize = True})
        flw0.Controls.Add(Me.cboCountry)
        flw0.SetFlowBreak(Me.cboCountry, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEmail2", .AutoSize = True})
        flw0.Controls.Add(Me.txtEmail2)
        flw0.SetFlowBreak(Me.txtEmail2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboCivilCode", .AutoSize = True})
        flw0.Controls.Add(Me.cboCivilCode)
        flw0.SetFlowBreak(Me.cboCivilCode, True)
        Me.Label231.AutoSize = True
        flw0.Controls.Add(Me.Label231)
        Me.Label192.AutoSize = True
        flw0.Controls.Add(Me.Label192)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskReprPAN", .AutoSize = True})
        flw0.Controls.Add(Me.mskReprPAN)
        flw0.SetFlowBreak(Me.mskReprPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReprAddress", .AutoSize = True})
        flw0.Controls.Add(Me.txtReprAddress)
        flw0.SetFlowBreak(Me.txtReprAddress, True)
        Me.Label191.AutoSize = True
        flw0.Controls.Add(Me.Label191)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReprName", .AutoSize = True})
        flw0.Controls.Add(Me.txtReprName)
        flw0.SetFlowBreak(Me.txtReprName, True)
        Me.Label190.AutoSize = True
        flw0.Controls.Add(Me.Label190)
        Me.Label31.AutoSize = True
        flw0.Controls.Add(Me.Label31)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboReturnCode", .AutoSize = True})
        flw0.Controls.Add(Me.cboReturnCode)
        flw0.SetFlowBreak(Me.cboReturnCode, True)
        Me.Label29.AutoSize = True
        flw0.Controls.Add(Me.Label29)
        Me.Label166.AutoSize = True
        flw0.Controls.Add(Me.Label166)
        Me.Label28.AutoSize = True
        flw0.Controls.Add(Me.Label28)
        Me.Label1.AutoSize = True
        flw0.Controls.Add(Me.Label1)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFirstName", .AutoSize = True})
        flw0.Controls.Add(Me.txtFirstName)
        flw0.SetFlowBreak(Me.txtFirstName, True)
        Me.Label4.AutoSize = True
        flw0.Controls.Add(Me.Label4)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtMobileNo2", .AutoSize = True})
        flw0.Controls.Add(Me.txtMobileNo2)
        flw0.SetFlowBreak(Me.txtMobileNo2, True)
        Me.Label5.AutoSize = True
        flw0.Controls.Add(Me.Label5)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskDOB", .AutoSize = True})
        flw0.Controls.Add(Me.mskDOB)
        flw0.SetFlowBreak(Me.mskDOB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtMiddleName", .AutoSize = True})
        flw0.Controls.Add(Me.txtMiddleName)
        flw0.SetFlowBreak(Me.txtMiddleName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLastName", .AutoSize = True})
        flw0.Controls.Add(Me.txtLastName)
        flw0.SetFlowBreak(Me.txtLastName, True)
        Me.Label7.AutoSize = True
        flw0.Controls.Add(Me.Label7)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboStatus", .AutoSize = True})
        flw0.Controls.Add(Me.cboStatus)
        flw0.SetFlowBreak(Me.cboStatus, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboResStatus", .AutoSize = True})
        flw0.Controls.Add(Me.cboResStatus)
        flw0.SetFlowBreak(Me.cboResStatus, True)
        Me.Label8.AutoSize = True
        flw0.Controls.Add(Me.Label8)
        Me.Label27.AutoSize = True
        flw0.Controls.Add(Me.Label27)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPAN", .AutoSize = True})
        flw0.Controls.Add(Me.txtPAN)
        flw0.SetFlowBreak(Me.txtPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskRetDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskRetDate)
        flw0.SetFlowBreak(Me.mskRetDate, True)
        Me.Label9.AutoSize = True
        flw0.Controls.Add(Me.Label9)
        Me.Label26.AutoSize = True
        flw0.Controls.Add(Me.Label26)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress1", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress1)
        flw0.SetFlowBreak(Me.txtAddress1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReceiptNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtReceiptNo)
        flw0.SetFlowBreak(Me.txtReceiptNo, True)
        Me.Label10.AutoSize = True
        flw0.Controls.Add(Me.Label10)
        Me.Label25.AutoSize = True
        flw0.Controls.Add(Me.Label25)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress2", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress2)
        flw0.SetFlowBreak(Me.txtAddress2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboReturnType", .AutoSize = True})
        flw0.Controls.Add(Me.cboReturnType)
        flw0.SetFlowBreak(Me.cboReturnType, True)
        Me.Label11.AutoSize = True
        flw0.Controls.Add(Me.Label11)
        Me.Label24.AutoSize = True
        flw0.Controls.Add(Me.Label24)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress3", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress3)
        flw0.SetFlowBreak(Me.txtAddress3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAssDesignation", .AutoSize = True})
        flw0.Controls.Add(Me.txtAssDesignation)
        flw0.SetFlowBreak(Me.txtAssDesignation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress4", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress4)
        flw0.SetFlowBreak(Me.txtAddress4, True)
        Me.Label23.AutoSize = True
        flw0.Controls.Add(Me.Label23)
        Me.Label12.AutoSize = True
        flw0.Controls.Add(Me.Label12)
        Me.Label22.AutoSize = True
        flw0.Controls.Add(Me.Label22)
        Me.Label13.AutoSize = True
        flw0.Controls.Add(Me.Label13)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboState", .AutoSize = True})
        flw0.Controls.Add(Me.cboState)
        flw0.SetFlowBreak(Me.cboState, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPBonus", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPBonus)
        flw0.SetFlowBreak(Me.txtBPBonus, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPSalary", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPSalary)
        flw0.SetFlowBreak(Me.txtBPSalary, True)
        Me.Label354.AutoSize = True
        flw0.Controls.Add(Me.Label354)
        Me.Label353.AutoSize = True
        flw0.Controls.Add(Me.Label353)
        Me.Label352.AutoSize = True
        flw0.Controls.Add(Me.Label352)
        Me.Label351.AutoSize = True
        flw0.Controls.Add(Me.Label351)
        Me.Label350.AutoSize = True
        flw0.Controls.Add(Me.Label350)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnBPOk", .AutoSize = True})
        flw0.Controls.Add(Me.btnBPOk)
        flw0.SetFlowBreak(Me.btnBPOk, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSavePL", .AutoSize = True})
        flw0.Controls.Add(Me.btnSavePL)
        flw0.SetFlowBreak(Me.btnSavePL, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboCapacity", .AutoSize = True})
        flw0.Controls.Add(Me.cboCapacity)
        flw0.SetFlowBreak(Me.cboCapacity, True)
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
        Me.Label355.AutoSize = True
        flw0.Controls.Add(Me.Label355)
        Me.Label356.AutoSize = True
        flw0.Controls.Add(Me.Label356)
        Me.Label357.AutoSize = True
        flw0.Controls.Add(Me.Label357)
        Me.Label358.AutoSize = True
        flw0.Controls.Add(Me.Label358)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "chkAutoCalculatrDEM", .AutoSize = True})
        flw0.Controls.Add(Me.chkAutoCalculatrDEM)
        flw0.SetFlowBreak(Me.chkAutoCalculatrDEM, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSITotInc", .AutoSize = True})
        flw0.Controls.Add(Me.txtSITotInc)
        flw0.SetFlowBreak(Me.txtSITotInc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSaveToComputation", .AutoSize = True})
        flw0.Controls.Add(Me.btnSaveToComputation)
        flw0.SetFlowBreak(Me.btnSaveToComputation, True)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(pnlJobs)
        Me.Name = "frmITR3"
        Me.Text = "frmITR3"
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.ResumeLayout(False)
    End Sub
End Class
