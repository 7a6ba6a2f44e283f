' The plainest working view of this form: its designer code is not in the code base, only the declarations of its
' controls. Every declared control is created here under its Name: the tab pages in their tab control, each grid
' with its sheet, the job pictures in a top bar, and the other controls in a captioned list on the tab page that
' the code selects before focusing them (otherwise on one more page, "Other fields"). No art, no styling.
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates this grid's sheet long before the grid itself, and
    ''' Sheets.AddRange runs only once both exist. Keep that order if you move the creation lines;
    ''' the same holds for sprSchAL17 and sprSetOffCY.
    ''' </summary>
    Friend WithEvents sprBankForeign As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprImmovableAsset As FarPoint.Win.Spread.FpSpread
    Friend WithEvents txtAggregateIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As System.Windows.Forms.TextBox
    Friend WithEvents txtTRPName As System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationPAN As System.Windows.Forms.TextBox
    Friend WithEvents sprSchAL17 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetOffCY As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' InitializeComponent never sets this Word interop document, so it stays Nothing until some
    ''' other code of the form assigns it.
    ''' </summary>
    Private ITRDoc As Microsoft.Office.Interop.Word.Document
    Private blnSaveReturn As Boolean
    Private filePath As String

    Private Sub InitializeComponent()
        Me.sprCGDeduction115F = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction115F.Name = "sprCGDeduction115F"
        Me.sprCGDeduction115F_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label323 = New System.Windows.Forms.Label()
        Me.Label323.Name = "Label323"
        Me.txtTotalDeduction115F = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction115F.Name = "txtTotalDeduction115F"
        Me.Label327 = New System.Windows.Forms.Label()
        Me.Label327.Name = "Label327"
        Me.Label326 = New System.Windows.Forms.Label()
        Me.Label326.Name = "Label326"
        Me.Label325 = New System.Windows.Forms.Label()
        Me.Label325.Name = "Label325"
        Me.Label324 = New System.Windows.Forms.Label()
        Me.Label324.Name = "Label324"
        Me.Label331 = New System.Windows.Forms.Label()
        Me.Label331.Name = "Label331"
        Me.txt80CCD1BAllowable = New System.Windows.Forms.TextBox()
        Me.txt80CCD1BAllowable.Name = "txt80CCD1BAllowable"
        Me.txt80CCD1BAmt = New System.Windows.Forms.TextBox()
        Me.txt80CCD1BAmt.Name = "txt80CCD1BAmt"
        Me.Label330 = New System.Windows.Forms.Label()
        Me.Label330.Name = "Label330"
        Me.txt80CCD1EmployeeAllowable = New System.Windows.Forms.TextBox()
        Me.txt80CCD1EmployeeAllowable.Name = "txt80CCD1EmployeeAllowable"
        Me.txt80CCD1EmployeeAmt = New System.Windows.Forms.TextBox()
        Me.txt80CCD1EmployeeAmt.Name = "txt80CCD1EmployeeAmt"
        Me.Label329 = New System.Windows.Forms.Label()
        Me.Label329.Name = "Label329"
        Me.txt80CCCAllowable = New System.Windows.Forms.TextBox()
        Me.txt80CCCAllowable.Name = "txt80CCCAllowable"
        Me.txt80CCCAmt = New System.Windows.Forms.TextBox()
        Me.txt80CCCAmt.Name = "txt80CCCAmt"
        Me.Label328 = New System.Windows.Forms.Label()
        Me.Label328.Name = "Label328"
        Me.txt80CAllowable = New System.Windows.Forms.TextBox()
        Me.txt80CAllowable.Name = "txt80CAllowable"
        Me.txt80CAmt = New System.Windows.Forms.TextBox()
        Me.txt80CAmt.Name = "txt80CAmt"
        Me.Label333 = New System.Windows.Forms.Label()
        Me.Label333.Name = "Label333"
        Me.txt80CCGAllowable = New System.Windows.Forms.TextBox()
        Me.txt80CCGAllowable.Name = "txt80CCGAllowable"
        Me.txt80CCGAmt = New System.Windows.Forms.TextBox()
        Me.txt80CCGAmt.Name = "txt80CCGAmt"
        Me.Label332 = New System.Windows.Forms.Label()
        Me.Label332.Name = "Label332"
        Me.txt80CCD2EmployerAllowable = New System.Windows.Forms.TextBox()
        Me.txt80CCD2EmployerAllowable.Name = "txt80CCD2EmployerAllowable"
        Me.txt80CCD2EmployerAmt = New System.Windows.Forms.TextBox()
        Me.txt80CCD2EmployerAmt.Name = "txt80CCD2EmployerAmt"
        Me.cbo80DHealthInsuranceType = New System.Windows.Forms.ComboBox()
        Me.cbo80DHealthInsuranceType.Name = "cbo80DHealthInsuranceType"
        Me.txt80DAllowable = New System.Windows.Forms.TextBox()
        Me.txt80DAllowable.Name = "txt80DAllowable"
        Me.txt80DPreventiveHealthCheckupAmt = New System.Windows.Forms.TextBox()
        Me.txt80DPreventiveHealthCheckupAmt.Name = "txt80DPreventiveHealthCheckupAmt"
        Me.txt80DMedicalExpenditureAmt = New System.Windows.Forms.TextBox()
        Me.txt80DMedicalExpenditureAmt.Name = "txt80DMedicalExpenditureAmt"
        Me.txt80DHealthInsuranceAmt = New System.Windows.Forms.TextBox()
        Me.txt80DHealthInsuranceAmt.Name = "txt80DHealthInsuranceAmt"
        Me.Label336 = New System.Windows.Forms.Label()
        Me.Label336.Name = "Label336"
        Me.Label335 = New System.Windows.Forms.Label()
        Me.Label335.Name = "Label335"
        Me.Label334 = New System.Windows.Forms.Label()
        Me.Label334.Name = "Label334"
        Me.cbo80DPreventiveHealthCheckupType = New System.Windows.Forms.ComboBox()
        Me.cbo80DPreventiveHealthCheckupType.Name = "cbo80DPreventiveHealthCheckupType"
        Me.cbo80DMedicalExpenditureType = New System.Windows.Forms.ComboBox()
        Me.cbo80DMedicalExpenditureType.Name = "cbo80DMedicalExpenditureType"
        Me.txt80DDAllowable = New System.Windows.Forms.TextBox()
        Me.txt80DDAllowable.Name = "txt80DDAllowable"
        Me.txt80DDAmt = New System.Windows.Forms.TextBox()
        Me.txt80DDAmt.Name = "txt80DDAmt"
        Me.cbo80DDType = New System.Windows.Forms.ComboBox()
        Me.cbo80DDType.Name = "cbo80DDType"
        Me.Label337 = New System.Windows.Forms.Label()
        Me.Label337.Name = "Label337"
        Me.txt80EAllowable = New System.Windows.Forms.TextBox()
        Me.txt80EAllowable.Name = "txt80EAllowable"
        Me.txt80EAmt = New System.Windows.Forms.TextBox()
        Me.txt80EAmt.Name = "txt80EAmt"
        Me.Label339 = New System.Windows.Forms.Label()
        Me.Label339.Name = "Label339"
        Me.txt80DDBAllowable = New System.Windows.Forms.TextBox()
        Me.txt80DDBAllowable.Name = "txt80DDBAllowable"
        Me.txt80DDBAmt = New System.Windows.Forms.TextBox()
        Me.txt80DDBAmt.Name = "txt80DDBAmt"
        Me.cbo80DDBType = New System.Windows.Forms.ComboBox()
        Me.cbo80DDBType.Name = "cbo80DDBType"
        Me.Label338 = New System.Windows.Forms.Label()
        Me.Label338.Name = "Label338"
        Me.txt80EEAllowable = New System.Windows.Forms.TextBox()
        Me.txt80EEAllowable.Name = "txt80EEAllowable"
        Me.txt80EEAmt = New System.Windows.Forms.TextBox()
        Me.txt80EEAmt.Name = "txt80EEAmt"
        Me.Label340 = New System.Windows.Forms.Label()
        Me.Label340.Name = "Label340"
        Me.txt80GGAllowable = New System.Windows.Forms.TextBox()
        Me.txt80GGAllowable.Name = "txt80GGAllowable"
        Me.txt80GGAmt = New System.Windows.Forms.TextBox()
        Me.txt80GGAmt.Name = "txt80GGAmt"
        Me.Label342 = New System.Windows.Forms.Label()
        Me.Label342.Name = "Label342"
        Me.txt80GAllowable = New System.Windows.Forms.TextBox()
        Me.txt80GAllowable.Name = "txt80GAllowable"
        Me.txtRelief91 = New System.Windows.Forms.TextBox()
        Me.txtRelief91.Name = "txtRelief91"
        Me.txtRelief90 = New System.Windows.Forms.TextBox()
        Me.txtRelief90.Name = "txtRelief90"
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.txtRefund.Name = "txtRefund"
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txt80GAmt = New System.Windows.Forms.TextBox()
        Me.txt80GAmt.Name = "txt80GAmt"
        Me.Label341 = New System.Windows.Forms.Label()
        Me.Label341.Name = "Label341"
        Me.txt80GGCAllowable = New System.Windows.Forms.TextBox()
        Me.txt80GGCAllowable.Name = "txt80GGCAllowable"
        Me.txt80GGCAmt = New System.Windows.Forms.TextBox()
        Me.txt80GGCAmt.Name = "txt80GGCAmt"
        Me.Label344 = New System.Windows.Forms.Label()
        Me.Label344.Name = "Label344"
        Me.txt80GGAAllowable = New System.Windows.Forms.TextBox()
        Me.txt80GGAAllowable.Name = "txt80GGAAllowable"
        Me.txt80GGAAmt = New System.Windows.Forms.TextBox()
        Me.txt80GGAAmt.Name = "txt80GGAAmt"
        Me.Label343 = New System.Windows.Forms.Label()
        Me.Label343.Name = "Label343"
        Me.Label347 = New System.Windows.Forms.Label()
        Me.Label347.Name = "Label347"
        Me.txt80QQBAllowable = New System.Windows.Forms.TextBox()
        Me.txt80QQBAllowable.Name = "txt80QQBAllowable"
        Me.txt80QQBAmt = New System.Windows.Forms.TextBox()
        Me.txt80QQBAmt.Name = "txt80QQBAmt"
        Me.Label346 = New System.Windows.Forms.Label()
        Me.Label346.Name = "Label346"
        Me.Label345 = New System.Windows.Forms.Label()
        Me.Label345.Name = "Label345"
        Me.txt80RRBAllowable = New System.Windows.Forms.TextBox()
        Me.txt80RRBAllowable.Name = "txt80RRBAllowable"
        Me.txt80RRBAmt = New System.Windows.Forms.TextBox()
        Me.txt80RRBAmt.Name = "txt80RRBAmt"
        Me.txt80UAllowable = New System.Windows.Forms.TextBox()
        Me.txt80UAllowable.Name = "txt80UAllowable"
        Me.txt80UAmt = New System.Windows.Forms.TextBox()
        Me.txt80UAmt.Name = "txt80UAmt"
        Me.cbo80UType = New System.Windows.Forms.ComboBox()
        Me.cbo80UType.Name = "cbo80UType"
        Me.Label349 = New System.Windows.Forms.Label()
        Me.Label349.Name = "Label349"
        Me.txt80TTAAllowable = New System.Windows.Forms.TextBox()
        Me.txt80TTAAllowable.Name = "txt80TTAAllowable"
        Me.txt80TTAAmt = New System.Windows.Forms.TextBox()
        Me.txt80TTAAmt.Name = "txt80TTAAmt"
        Me.Label348 = New System.Windows.Forms.Label()
        Me.Label348.Name = "Label348"
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label180.Name = "Label180"
        Me.sprOtherExemptDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherExemptDetails.Name = "sprOtherExemptDetails"
        Me.sprOtherExemptDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboCapacity = New System.Windows.Forms.ComboBox()
        Me.cboCapacity.Name = "cboCapacity"
        Me.Label350 = New System.Windows.Forms.Label()
        Me.Label350.Name = "Label350"
        Me.Label297 = New System.Windows.Forms.Label()
        Me.Label297.Name = "Label297"
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label177.Name = "Label177"
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label138.Name = "Label138"
        Me.txtOSotherinterest = New System.Windows.Forms.TextBox()
        Me.txtOSotherinterest.Name = "txtOSotherinterest"
        Me.txtOSTaxRefund = New System.Windows.Forms.TextBox()
        Me.txtOSTaxRefund.Name = "txtOSTaxRefund"
        Me.txtOSTermDeposit = New System.Windows.Forms.TextBox()
        Me.txtOSTermDeposit.Name = "txtOSTermDeposit"
        Me.txtOSbnksaving = New System.Windows.Forms.TextBox()
        Me.txtOSbnksaving.Name = "txtOSbnksaving"
        Me.txtSIincTot = New System.Windows.Forms.TextBox()
        Me.txtSIincTot.Name = "txtSIincTot"
        Me.btnSaveToComputation = New System.Windows.Forms.Button()
        Me.btnSaveToComputation.Name = "btnSaveToComputation"
        Me.cboSubResident = New System.Windows.Forms.ComboBox()
        Me.cboSubResident.Name = "cboSubResident"
        Me.Label351 = New System.Windows.Forms.Label()
        Me.Label351.Name = "Label351"
        Me.Label352 = New System.Windows.Forms.Label()
        Me.Label352.Name = "Label352"
        Me.Label354 = New System.Windows.Forms.Label()
        Me.Label354.Name = "Label354"
        Me.txtNonResTIN = New System.Windows.Forms.TextBox()
        Me.txtNonResTIN.Name = "txtNonResTIN"
        Me.Label353 = New System.Windows.Forms.Label()
        Me.Label353.Name = "Label353"
        Me.grbnonResident = New System.Windows.Forms.GroupBox()
        Me.grbnonResident.Name = "grbnonResident"
        Me.txtNonResPeriod = New System.Windows.Forms.TextBox()
        Me.txtNonResPeriod.Name = "txtNonResPeriod"
        Me.Label355 = New System.Windows.Forms.Label()
        Me.Label355.Name = "Label355"
        Me.Label356 = New System.Windows.Forms.Label()
        Me.Label356.Name = "Label356"
        Me.txtNonResTIN2 = New System.Windows.Forms.TextBox()
        Me.txtNonResTIN2.Name = "txtNonResTIN2"
        Me.Label357 = New System.Windows.Forms.Label()
        Me.Label357.Name = "Label357"
        Me.sprDirector = New FarPoint.Win.Spread.FpSpread()
        Me.sprDirector.Name = "sprDirector"
        Me.sprDirector_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label358 = New System.Windows.Forms.Label()
        Me.Label358.Name = "Label358"
        Me.Label359 = New System.Windows.Forms.Label()
        Me.Label359.Name = "Label359"
        Me.sprUnlisted = New FarPoint.Win.Spread.FpSpread()
        Me.sprUnlisted.Name = "sprUnlisted"
        Me.sprUnlisted_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label360 = New System.Windows.Forms.Label()
        Me.Label360.Name = "Label360"
        Me.Label361 = New System.Windows.Forms.Label()
        Me.Label361.Name = "Label361"
        Me.Label368 = New System.Windows.Forms.Label()
        Me.Label368.Name = "Label368"
        Me.Label367 = New System.Windows.Forms.Label()
        Me.Label367.Name = "Label367"
        Me.Label365 = New System.Windows.Forms.Label()
        Me.Label365.Name = "Label365"
        Me.Label364 = New System.Windows.Forms.Label()
        Me.Label364.Name = "Label364"
        Me.Label363 = New System.Windows.Forms.Label()
        Me.Label363.Name = "Label363"
        Me.Label362 = New System.Windows.Forms.Label()
        Me.Label362.Name = "Label362"
        Me.Label373 = New System.Windows.Forms.Label()
        Me.Label373.Name = "Label373"
        Me.Label372 = New System.Windows.Forms.Label()
        Me.Label372.Name = "Label372"
        Me.Label371 = New System.Windows.Forms.Label()
        Me.Label371.Name = "Label371"
        Me.Label370 = New System.Windows.Forms.Label()
        Me.Label370.Name = "Label370"
        Me.Label369 = New System.Windows.Forms.Label()
        Me.Label369.Name = "Label369"
        Me.Label366 = New System.Windows.Forms.Label()
        Me.Label366.Name = "Label366"
        Me.Label374 = New System.Windows.Forms.Label()
        Me.Label374.Name = "Label374"
        Me.Label375 = New System.Windows.Forms.Label()
        Me.Label375.Name = "Label375"
        Me.Label377 = New System.Windows.Forms.Label()
        Me.Label377.Name = "Label377"
        Me.Label376 = New System.Windows.Forms.Label()
        Me.Label376.Name = "Label376"
        Me.txtOSPFTax = New System.Windows.Forms.TextBox()
        Me.txtOSPFTax.Name = "txtOSPFTax"
        Me.txtOSPFIncome = New System.Windows.Forms.TextBox()
        Me.txtOSPFIncome.Name = "txtOSPFIncome"
        Me.txtOSPFAY = New System.Windows.Forms.TextBox()
        Me.txtOSPFAY.Name = "txtOSPFAY"
        Me.Label378 = New System.Windows.Forms.Label()
        Me.Label378.Name = "Label378"
        Me.sprOSSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSSI.Name = "sprOSSI"
        Me.sprOSSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label163.Name = "Label163"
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
        Me.txtTot562x = New System.Windows.Forms.TextBox()
        Me.txtTot562x.Name = "txtTot562x"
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
        Me.txtOSTotSI = New System.Windows.Forms.TextBox()
        Me.txtOSTotSI.Name = "txtOSTotSI"
        Me.txtOS69D = New System.Windows.Forms.TextBox()
        Me.txtOS69D.Name = "txtOS69D"
        Me.txtOS_SI_PassIncome = New System.Windows.Forms.TextBox()
        Me.txtOS_SI_PassIncome.Name = "txtOS_SI_PassIncome"
        Me.txtOSOthers = New System.Windows.Forms.TextBox()
        Me.txtOSOthers.Name = "txtOSOthers"
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label149.Name = "Label149"
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label175.Name = "Label175"
        Me.txt80TTBAllowable = New System.Windows.Forms.TextBox()
        Me.txt80TTBAllowable.Name = "txt80TTBAllowable"
        Me.txt80TTBAmt = New System.Windows.Forms.TextBox()
        Me.txt80TTBAmt.Name = "txt80TTBAmt"
        Me.Label235 = New System.Windows.Forms.Label()
        Me.Label235.Name = "Label235"
        Me.txtTotalOthDonat80G = New System.Windows.Forms.TextBox()
        Me.txtTotalOthDonat80G.Name = "txtTotalOthDonat80G"
        Me.txtTotalCashDonat80G = New System.Windows.Forms.TextBox()
        Me.txtTotalCashDonat80G.Name = "txtTotalCashDonat80G"
        Me.txtOthDonationD = New System.Windows.Forms.TextBox()
        Me.txtOthDonationD.Name = "txtOthDonationD"
        Me.txtCashDonationd = New System.Windows.Forms.TextBox()
        Me.txtCashDonationd.Name = "txtCashDonationd"
        Me.txtOthDonationC = New System.Windows.Forms.TextBox()
        Me.txtOthDonationC.Name = "txtOthDonationC"
        Me.txtCashDonationC = New System.Windows.Forms.TextBox()
        Me.txtCashDonationC.Name = "txtCashDonationC"
        Me.txtCashDonationB = New System.Windows.Forms.TextBox()
        Me.txtCashDonationB.Name = "txtCashDonationB"
        Me.txtOthDonationB = New System.Windows.Forms.TextBox()
        Me.txtOthDonationB.Name = "txtOthDonationB"
        Me.txtOthDonationA = New System.Windows.Forms.TextBox()
        Me.txtOthDonationA.Name = "txtOthDonationA"
        Me.txtCashDonationA = New System.Windows.Forms.TextBox()
        Me.txtCashDonationA.Name = "txtCashDonationA"
        Me.sprEIagri = New FarPoint.Win.Spread.FpSpread()
        Me.sprEIagri.Name = "sprEIagri"
        Me.sprEIagri_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label188.Name = "Label188"
        Me.sprEmtDTAA = New FarPoint.Win.Spread.FpSpread()
        Me.sprEmtDTAA.Name = "sprEmtDTAA"
        Me.sprEmtDTAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label236 = New System.Windows.Forms.Label()
        Me.Label236.Name = "Label236"
        Me.Label293 = New System.Windows.Forms.Label()
        Me.Label293.Name = "Label293"
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.TabPage20.Name = "TabPage20"
        Me.Label381 = New System.Windows.Forms.Label()
        Me.Label381.Name = "Label381"
        Me.Label380 = New System.Windows.Forms.Label()
        Me.Label380.Name = "Label380"
        Me.Label379 = New System.Windows.Forms.Label()
        Me.Label379.Name = "Label379"
        Me.sprSchAMTC = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAMTC.Name = "sprSchAMTC"
        Me.sprSchAMTC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label294 = New System.Windows.Forms.Label()
        Me.Label294.Name = "Label294"
        Me.Label295 = New System.Windows.Forms.Label()
        Me.Label295.Name = "Label295"
        Me.Label384 = New System.Windows.Forms.Label()
        Me.Label384.Name = "Label384"
        Me.Label383 = New System.Windows.Forms.Label()
        Me.Label383.Name = "Label383"
        Me.Label382 = New System.Windows.Forms.Label()
        Me.Label382.Name = "Label382"
        Me.txtAMTJC = New System.Windows.Forms.TextBox()
        Me.txtAMTJC.Name = "txtAMTJC"
        Me.txtAMTTotAdj = New System.Windows.Forms.TextBox()
        Me.txtAMTTotAdj.Name = "txtAMTTotAdj"
        Me.txtAMTAdj = New System.Windows.Forms.TextBox()
        Me.txtAMTAdj.Name = "txtAMTAdj"
        Me.txtAMTTotInc = New System.Windows.Forms.TextBox()
        Me.txtAMTTotInc.Name = "txtAMTTotInc"
        Me.Label385 = New System.Windows.Forms.Label()
        Me.Label385.Name = "Label385"
        Me.txtTI115JC = New System.Windows.Forms.TextBox()
        Me.txtTI115JC.Name = "txtTI115JC"
        Me.txtdeemedTax = New System.Windows.Forms.TextBox()
        Me.txtdeemedTax.Name = "txtdeemedTax"
        Me.Label386 = New System.Windows.Forms.Label()
        Me.Label386.Name = "Label386"
        Me.txtdeemedEducation = New System.Windows.Forms.TextBox()
        Me.txtdeemedEducation.Name = "txtdeemedEducation"
        Me.Label387 = New System.Windows.Forms.Label()
        Me.Label387.Name = "Label387"
        Me.txtDeemedSurcharge = New System.Windows.Forms.TextBox()
        Me.txtDeemedSurcharge.Name = "txtDeemedSurcharge"
        Me.Label388 = New System.Windows.Forms.Label()
        Me.Label388.Name = "Label388"
        Me.Label389 = New System.Windows.Forms.Label()
        Me.Label389.Name = "Label389"
        Me.Label392 = New System.Windows.Forms.Label()
        Me.Label392.Name = "Label392"
        Me.txtTaxPaid115JD = New System.Windows.Forms.TextBox()
        Me.txtTaxPaid115JD.Name = "txtTaxPaid115JD"
        Me.Label391 = New System.Windows.Forms.Label()
        Me.Label391.Name = "Label391"
        Me.txtGrossTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtGrossTaxPayable.Name = "txtGrossTaxPayable"
        Me.Label390 = New System.Windows.Forms.Label()
        Me.Label390.Name = "Label390"
        Me.txtTaxPayable115JD = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable115JD.Name = "txtTaxPayable115JD"
        Me.txtOSPassInc = New System.Windows.Forms.TextBox()
        Me.txtOSPassInc.Name = "txtOSPassInc"
        Me.txtdeemedIncome = New System.Windows.Forms.TextBox()
        Me.txtdeemedIncome.Name = "txtdeemedIncome"
        Me.txtHPPassInc = New System.Windows.Forms.TextBox()
        Me.txtHPPassInc.Name = "txtHPPassInc"
        Me.txtHPArrears = New System.Windows.Forms.TextBox()
        Me.txtHPArrears.Name = "txtHPArrears"
        Me.spr80GGA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GGA.Name = "spr80GGA"
        Me.spr80GGA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label139.Name = "Label139"
        Me.txt80GGAOthMode = New System.Windows.Forms.TextBox()
        Me.txt80GGAOthMode.Name = "txt80GGAOthMode"
        Me.txt80GGACash = New System.Windows.Forms.TextBox()
        Me.txt80GGACash.Name = "txt80GGACash"
        Me.txt80GGAEligibleDon = New System.Windows.Forms.TextBox()
        Me.txt80GGAEligibleDon.Name = "txt80GGAEligibleDon"
        Me.txt80GGADonation = New System.Windows.Forms.TextBox()
        Me.txt80GGADonation.Name = "txt80GGADonation"
        Me.cboRepCapacity = New System.Windows.Forms.ComboBox()
        Me.cboRepCapacity.Name = "cboRepCapacity"
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label140.Name = "Label140"
        Me.txtExemptDTAA = New System.Windows.Forms.TextBox()
        Me.txtExemptDTAA.Name = "txtExemptDTAA"
        Me.txtExemptPass = New System.Windows.Forms.TextBox()
        Me.txtExemptPass.Name = "txtExemptPass"
        Me.sprOSAccruDtls = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSAccruDtls.Name = "sprOSAccruDtls"
        Me.sprOSAccruDtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label315 = New System.Windows.Forms.Label()
        Me.Label315.Name = "Label315"
        Me.sprSchITR2FA2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FA2.Name = "sprSchITR2FA2"
        Me.sprSchITR2FA2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label111.Name = "Label111"
        Me.Label316 = New System.Windows.Forms.Label()
        Me.Label316.Name = "Label316"
        Me.sprSchITR2FA3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FA3.Name = "sprSchITR2FA3"
        Me.sprSchITR2FA3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label393 = New System.Windows.Forms.Label()
        Me.Label393.Name = "Label393"
        Me.sprSchITR2FA4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FA4.Name = "sprSchITR2FA4"
        Me.sprSchITR2FA4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprLTCGBuyer = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCGBuyer.Name = "sprLTCGBuyer"
        Me.sprLTCGBuyer_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbLTCGBuyer = New System.Windows.Forms.GroupBox()
        Me.grbLTCGBuyer.Name = "grbLTCGBuyer"
        Me.btnCGBuyer = New System.Windows.Forms.Button()
        Me.btnCGBuyer.Name = "btnCGBuyer"
        Me.grbSTCGBuyer = New System.Windows.Forms.GroupBox()
        Me.grbSTCGBuyer.Name = "grbSTCGBuyer"
        Me.btnSTCGLand = New System.Windows.Forms.Button()
        Me.btnSTCGLand.Name = "btnSTCGLand"
        Me.sprSTCGBuyer = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCGBuyer.Name = "sprSTCGBuyer"
        Me.sprSTCGBuyer_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalGrossSalary = New System.Windows.Forms.TextBox()
        Me.txtTotalGrossSalary.Name = "txtTotalGrossSalary"
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label16.Name = "Label16"
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label23.Name = "Label23"
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Name = "Label6"
        Me.txtNetSalary = New System.Windows.Forms.TextBox()
        Me.txtNetSalary.Name = "txtNetSalary"
        Me.Label396 = New System.Windows.Forms.Label()
        Me.Label396.Name = "Label396"
        Me.Label395 = New System.Windows.Forms.Label()
        Me.Label395.Name = "Label395"
        Me.Label394 = New System.Windows.Forms.Label()
        Me.Label394.Name = "Label394"
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Label231.Name = "Label231"
        Me.txtDeductionUS16 = New System.Windows.Forms.TextBox()
        Me.txtDeductionUS16.Name = "txtDeductionUS16"
        Me.txtSal16ii = New System.Windows.Forms.TextBox()
        Me.txtSal16ii.Name = "txtSal16ii"
        Me.txtSal16iii = New System.Windows.Forms.TextBox()
        Me.txtSal16iii.Name = "txtSal16iii"
        Me.txtSal16ia = New System.Windows.Forms.TextBox()
        Me.txtSal16ia.Name = "txtSal16ia"
        Me.grbSal171 = New System.Windows.Forms.GroupBox()
        Me.grbSal171.Name = "grbSal171"
        Me.sprsal171 = New FarPoint.Win.Spread.FpSpread()
        Me.sprsal171.Name = "sprsal171"
        Me.sprsal171_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSal171 = New System.Windows.Forms.Button()
        Me.btnSal171.Name = "btnSal171"
        Me.grbSal172 = New System.Windows.Forms.GroupBox()
        Me.grbSal172.Name = "grbSal172"
        Me.btnSal172 = New System.Windows.Forms.Button()
        Me.btnSal172.Name = "btnSal172"
        Me.sprSal172 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSal172.Name = "sprSal172"
        Me.sprSal172_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbSal173 = New System.Windows.Forms.GroupBox()
        Me.grbSal173.Name = "grbSal173"
        Me.btnSal173 = New System.Windows.Forms.Button()
        Me.btnSal173.Name = "btnSal173"
        Me.sprSal173 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSal173.Name = "sprSal173"
        Me.sprSal173_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSTCGLand = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCGLand.Name = "sprSTCGLand"
        Me.sprSTCGLand_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprLTCGLand = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCGLand.Name = "sprLTCGLand"
        Me.sprLTCGLand_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG1 = New System.Windows.Forms.Panel()
        Me.pnlLTCG1.Name = "pnlLTCG1"
        Me.btnLTCG1 = New System.Windows.Forms.Button()
        Me.btnLTCG1.Name = "btnLTCG1"
        Me.sprLTCGDeduct1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCGDeduct1.Name = "sprLTCGDeduct1"
        Me.sprLTCGDeduct1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label130.Name = "Label130"
        Me.txtTotalDeduction54EE = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54EE.Name = "txtTotalDeduction54EE"
        Me.sprCGDeduction54EE = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54EE.Name = "sprCGDeduction54EE"
        Me.sprCGDeduction54EE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label131.Name = "Label131"
        Me.txtTRPIDNo = New System.Windows.Forms.TextBox()
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label134.Name = "Label134"
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label133.Name = "Label133"
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskFormDate.Name = "mskFormDate"
        Me.txtTRPAmount = New System.Windows.Forms.TextBox()
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.sprSalary = New FarPoint.Win.Spread.FpSpread()
        Me.sprSalary.Name = "sprSalary"
        Me.sprSalary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSalaryIncome = New System.Windows.Forms.TextBox()
        Me.txtSalaryIncome.Name = "txtSalaryIncome"
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label136.Name = "Label136"
        Me.txtHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtHousePropIncome.Name = "txtHousePropIncome"
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label137.Name = "Label137"
        Me.txtTotalInterestPayable = New System.Windows.Forms.TextBox()
        Me.txtTotalInterestPayable.Name = "txtTotalInterestPayable"
        Me.txtTotal30Perct = New System.Windows.Forms.TextBox()
        Me.txtTotal30Perct.Name = "txtTotal30Perct"
        Me.txtTotalBalance = New System.Windows.Forms.TextBox()
        Me.txtTotalBalance.Name = "txtTotalBalance"
        Me.txtTotalHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalHousePropIncome.Name = "txtTotalHousePropIncome"
        Me.txtTotalHPIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalHPIncome.Name = "txtTotalHPIncome"
        Me.txtTotalBPlusC = New System.Windows.Forms.TextBox()
        Me.txtTotalBPlusC.Name = "txtTotalBPlusC"
        Me.txtTaxesPaidToLA = New System.Windows.Forms.TextBox()
        Me.txtTaxesPaidToLA.Name = "txtTaxesPaidToLA"
        Me.txtRentUnrealised = New System.Windows.Forms.TextBox()
        Me.txtRentUnrealised.Name = "txtRentUnrealised"
        Me.txtTotalAnnualLetableValue = New System.Windows.Forms.TextBox()
        Me.txtTotalAnnualLetableValue.Name = "txtTotalAnnualLetableValue"
        Me.cmdDetailsOfCoOwner = New System.Windows.Forms.Button()
        Me.cmdDetailsOfCoOwner.Name = "cmdDetailsOfCoOwner"
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label144.Name = "Label144"
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label152.Name = "Label152"
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label151.Name = "Label151"
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label150.Name = "Label150"
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label148.Name = "Label148"
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label147.Name = "Label147"
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label146.Name = "Label146"
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label145.Name = "Label145"
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label154.Name = "Label154"
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label153.Name = "Label153"
        Me.sprOSOther = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSOther.Name = "sprOSOther"
        Me.sprOSOther_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label161.Name = "Label161"
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label160.Name = "Label160"
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label159.Name = "Label159"
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label158.Name = "Label158"
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label157.Name = "Label157"
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label156.Name = "Label156"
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
        Me.txtIncomeFrmOthSrc = New System.Windows.Forms.TextBox()
        Me.txtIncomeFrmOthSrc.Name = "txtIncomeFrmOthSrc"
        Me.txtTotalSec57 = New System.Windows.Forms.TextBox()
        Me.txtTotalSec57.Name = "txtTotalSec57"
        Me.txtDepreciationSec57 = New System.Windows.Forms.TextBox()
        Me.txtDepreciationSec57.Name = "txtDepreciationSec57"
        Me.txtExpensesSec57 = New System.Windows.Forms.TextBox()
        Me.txtExpensesSec57.Name = "txtExpensesSec57"
        Me.txtRentalIncome = New System.Windows.Forms.TextBox()
        Me.txtRentalIncome.Name = "txtRentalIncome"
        Me.txtInterestIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestIncome.Name = "txtInterestIncome"
        Me.txtDividendsIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendsIncome.Name = "txtDividendsIncome"
        Me.txtOtherGrossIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherGrossIncome.Name = "txtOtherGrossIncome"
        Me.sprCurrYearSetoff = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrYearSetoff.Name = "sprCurrYearSetoff"
        Me.sprCurrYearSetoff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetoffBfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetoffBfLosses.Name = "sprSetoffBfLosses"
        Me.sprSetoffBfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.txtScheduleAL = New System.Windows.Forms.TextBox()
        Me.txtScheduleAL.Name = "txtScheduleAL"
        Me.sprImmovableAsset_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAL17_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBfCfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprBfCfLosses.Name = "sprBfCfLosses"
        Me.sprBfCfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GB = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GB.Name = "spr80GB"
        Me.spr80GB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GA.Name = "spr80GA"
        Me.spr80GA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label185.Name = "Label185"
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label184.Name = "Label184"
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label183.Name = "Label183"
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label182.Name = "Label182"
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label181.Name = "Label181"
        Me.spr80GD = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GD.Name = "spr80GD"
        Me.spr80GD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80GC = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GC.Name = "spr80GC"
        Me.spr80GC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDonations = New System.Windows.Forms.TextBox()
        Me.txtTotalDonations.Name = "txtTotalDonations"
        Me.txtAmtDonationD = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationD.Name = "txtAmtDonationD"
        Me.txtAmtDonationC = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationC.Name = "txtAmtDonationC"
        Me.txtAmtDonationB = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationB.Name = "txtAmtDonationB"
        Me.txtAmtDonationA = New System.Windows.Forms.TextBox()
        Me.txtAmtDonationA.Name = "txtAmtDonationA"
        Me.sprMinorIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprMinorIncome.Name = "sprMinorIncome"
        Me.sprMinorIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label194.Name = "Label194"
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label193.Name = "Label193"
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label187.Name = "Label187"
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label186.Name = "Label186"
        Me.txtOtherExemptIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherExemptIncome.Name = "txtOtherExemptIncome"
        Me.txtGrossAgri = New System.Windows.Forms.TextBox()
        Me.txtGrossAgri.Name = "txtGrossAgri"
        Me.txtDividendExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendExmptIncome.Name = "txtDividendExmptIncome"
        Me.txtInterestExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestExmptIncome.Name = "txtInterestExmptIncome"
        Me.sprTDS16 = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16.Name = "sprTDS16"
        Me.sprTDS16_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalTDS16 = New System.Windows.Forms.TextBox()
        Me.txtTotalTDS16.Name = "txtTotalTDS16"
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label195.Name = "Label195"
        Me.txtTDS16A = New System.Windows.Forms.TextBox()
        Me.txtTDS16A.Name = "txtTDS16A"
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label196.Name = "Label196"
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtELgAmtDonationA = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationA.Name = "txtELgAmtDonationA"
        Me.txtELgAmtDonationD = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationD.Name = "txtELgAmtDonationD"
        Me.sprBankForeign_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtRelief89 = New System.Windows.Forms.TextBox()
        Me.txtRelief89.Name = "txtRelief89"
        Me.txtTaxPayableOnTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableOnTotalIncome.Name = "txtTaxPayableOnTotalIncome"
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.txtRebate.Name = "txtRebate"
        Me.txtNormalRateTax = New System.Windows.Forms.TextBox()
        Me.txtNormalRateTax.Name = "txtNormalRateTax"
        Me.sprSetOffCY_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtEduCess = New System.Windows.Forms.TextBox()
        Me.txtEduCess.Name = "txtEduCess"
        Me.txtELgAmtDonationC = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationC.Name = "txtELgAmtDonationC"
        Me.txtELgAmtDonationB = New System.Windows.Forms.TextBox()
        Me.txtELgAmtDonationB.Name = "txtELgAmtDonationB"
        Me.sprIncChargebleIT3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncChargebleIT3.Name = "sprIncChargebleIT3"
        Me.sprIncChargebleIT3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtISchEITotal = New System.Windows.Forms.TextBox()
        Me.txtISchEITotal.Name = "txtISchEITotal"
        Me.txtSchdSITotal = New System.Windows.Forms.TextBox()
        Me.txtSchdSITotal.Name = "txtSchdSITotal"
        Me.sprITR2SchdFSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdFSI.Name = "sprITR2SchdFSI"
        Me.sprITR2SchdFSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotIncDTANotAppl = New System.Windows.Forms.TextBox()
        Me.txtTotIncDTANotAppl.Name = "txtTotIncDTANotAppl"
        Me.txtTotIncDTAAppl = New System.Windows.Forms.TextBox()
        Me.txtTotIncDTAAppl.Name = "txtTotIncDTAAppl"
        Me.sprSchdT = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchdT.Name = "sprSchdT"
        Me.sprITR2SchdTR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchdTR = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdTR.Name = "sprITR2SchdTR"
        Me.sprSchITR2FAA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FAA.Name = "sprSchITR2FAA"
        Me.sprSchITR2FAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAB = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAB.Name = "sprITR2SchFAB"
        Me.sprITR2SchFAB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAC = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAC.Name = "sprITR2SchFAC"
        Me.sprITR2SchFAC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAD = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAD.Name = "sprITR2SchFAD"
        Me.sprITR2SchFAD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAE = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAE.Name = "sprITR2SchFAE"
        Me.sprITR2SchFAE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAF = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAF.Name = "sprITR2SchFAF"
        Me.sprITR2SchFAF_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboSch5A = New System.Windows.Forms.ComboBox()
        Me.cboSch5A.Name = "cboSch5A"
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label220.Name = "Label220"
        Me.sprITR2Sch5A = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2Sch5A.Name = "sprITR2Sch5A"
        Me.sprITR2Sch5A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpITR2CoOwnProperty = New System.Windows.Forms.GroupBox()
        Me.grpITR2CoOwnProperty.Name = "grpITR2CoOwnProperty"
        Me.sprITR2CoOwnerProp = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2CoOwnerProp.Name = "sprITR2CoOwnerProp"
        Me.sprITR2CoOwnerProp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalElgDonation = New System.Windows.Forms.TextBox()
        Me.txtTotalElgDonation.Name = "txtTotalElgDonation"
        Me.txtIncChargableSal = New System.Windows.Forms.TextBox()
        Me.txtIncChargableSal.Name = "txtIncChargableSal"
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label221.Name = "Label221"
        Me.Label219 = New System.Windows.Forms.Label()
        Me.Label219.Name = "Label219"
        Me.Label218 = New System.Windows.Forms.Label()
        Me.Label218.Name = "Label218"
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtAadharId = New System.Windows.Forms.TextBox()
        Me.txtAadharId.Name = "txtAadharId"
        Me.cboBenefitUs115HFlg = New System.Windows.Forms.ComboBox()
        Me.cboBenefitUs115HFlg.Name = "cboBenefitUs115HFlg"
        Me.txtSchSITotalIncome = New System.Windows.Forms.TextBox()
        Me.txtSchSITotalIncome.Name = "txtSchSITotalIncome"
        Me.txtSplRateTax = New System.Windows.Forms.TextBox()
        Me.txtSplRateTax.Name = "txtSplRateTax"
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.txtFullName.Name = "txtFullName"
        Me.txtTotalTaxRefund = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxRefund.Name = "txtTotalTaxRefund"
        Me.txtTaxReliefAY = New System.Windows.Forms.TextBox()
        Me.txtTaxReliefAY.Name = "txtTaxReliefAY"
        Me.cboYNOutsideIndia = New System.Windows.Forms.ComboBox()
        Me.cboYNOutsideIndia.Name = "cboYNOutsideIndia"
        Me.txtTxReliefUS90A = New System.Windows.Forms.TextBox()
        Me.txtTxReliefUS90A.Name = "txtTxReliefUS90A"
        Me.txtTotTaxOnFSI = New System.Windows.Forms.TextBox()
        Me.txtTotTaxOnFSI.Name = "txtTotTaxOnFSI"
        Me.txtSTCGAppRate = New System.Windows.Forms.TextBox()
        Me.txtSTCGAppRate.Name = "txtSTCGAppRate"
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label222.Name = "Label222"
        Me.txtTaxPybleOnRebate = New System.Windows.Forms.TextBox()
        Me.txtTaxPybleOnRebate.Name = "txtTaxPybleOnRebate"
        Me.txtRebate87A = New System.Windows.Forms.TextBox()
        Me.txtRebate87A.Name = "txtRebate87A"
        Me.Label226 = New System.Windows.Forms.Label()
        Me.Label226.Name = "Label226"
        Me.Label225 = New System.Windows.Forms.Label()
        Me.Label225.Name = "Label225"
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.Label227 = New System.Windows.Forms.Label()
        Me.Label227.Name = "Label227"
        Me.Label232 = New System.Windows.Forms.Label()
        Me.Label232.Name = "Label232"
        Me.txtIncChrgAtSpecialRate = New System.Windows.Forms.TextBox()
        Me.txtIncChrgAtSpecialRate.Name = "txtIncChrgAtSpecialRate"
        Me.txtWinningFromLotteries = New System.Windows.Forms.TextBox()
        Me.txtWinningFromLotteries.Name = "txtWinningFromLotteries"
        Me.Label233 = New System.Windows.Forms.Label()
        Me.Label233.Name = "Label233"
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.TabPage16.Name = "TabPage16"
        Me.lblITR = New System.Windows.Forms.Label()
        Me.lblITR.Name = "lblITR"
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblFillFrom.Name = "lblFillFrom"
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
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label33.Name = "Label33"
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
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label32.Name = "Label32"
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label190.Name = "Label190"
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label31.Name = "Label31"
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label30.Name = "Label30"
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
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.txtAddress4.Name = "txtAddress4"
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label12.Name = "Label12"
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label22.Name = "Label22"
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label13.Name = "Label13"
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.cboState.Name = "cboState"
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtCity.Name = "txtCity"
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label14.Name = "Label14"
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label15.Name = "Label15"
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
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label34.Name = "Label34"
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtTotal.Name = "txtTotal"
        Me.txtLossesOfCrYear = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCrYear.Name = "txtLossesOfCrYear"
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label53.Name = "Label53"
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label21.Name = "Label21"
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label62.Name = "Label62"
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label64.Name = "Label64"
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label63.Name = "Label63"
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label65.Name = "Label65"
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label66.Name = "Label66"
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label67.Name = "Label67"
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label68.Name = "Label68"
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label69.Name = "Label69"
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.TabPage17.Name = "TabPage17"
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label70.Name = "Label70"
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label71.Name = "Label71"
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label72.Name = "Label72"
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label73.Name = "Label73"
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label75.Name = "Label75"
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label74.Name = "Label74"
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label76.Name = "Label76"
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.TabPage19.Name = "TabPage19"
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label3.Name = "Label3"
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label77.Name = "Label77"
        Me.txtTotalDeductClaim = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductClaim.Name = "txtTotalDeductClaim"
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label78.Name = "Label78"
        Me.txtTotalCG = New System.Windows.Forms.TextBox()
        Me.txtTotalCG.Name = "txtTotalCG"
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label96.Name = "Label96"
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label79.Name = "Label79"
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label108.Name = "Label108"
        Me.txtTotalAdvanceTax = New System.Windows.Forms.TextBox()
        Me.txtTotalAdvanceTax.Name = "txtTotalAdvanceTax"
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label109.Name = "Label109"
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label113.Name = "Label113"
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label114.Name = "Label114"
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label115.Name = "Label115"
        Me.cboTR = New System.Windows.Forms.ComboBox()
        Me.cboTR.Name = "cboTR"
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
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label124.Name = "Label124"
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label125.Name = "Label125"
        Me.txtTotalLTCG = New System.Windows.Forms.TextBox()
        Me.txtTotalLTCG.Name = "txtTotalLTCG"
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label126.Name = "Label126"
        Me.txtTotalCGSTCG = New System.Windows.Forms.TextBox()
        Me.txtTotalCGSTCG.Name = "txtTotalCGSTCG"
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label127.Name = "Label127"
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label128.Name = "Label128"
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label162.Name = "Label162"
        Me.txTownedPropertyValue = New System.Windows.Forms.TextBox()
        Me.txTownedPropertyValue.Name = "txTownedPropertyValue"
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label171.Name = "Label171"
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS.Name = "sprTCS"
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label172.Name = "Label172"
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label173.Name = "Label173"
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label176.Name = "Label176"
        Me.txtSITAXTotal = New System.Windows.Forms.TextBox()
        Me.txtSITAXTotal.Name = "txtSITAXTotal"
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation.Name = "sprValidation"
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label199.Name = "Label199"
        Me.sprTDS26QB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QB.Name = "sprTDS26QB"
        Me.sprTDS26QB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSellerTDS = New System.Windows.Forms.TextBox()
        Me.txtSellerTDS.Name = "txtSellerTDS"
        Me.Label197 = New System.Windows.Forms.Label()
        Me.Label197.Name = "Label197"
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
        Me.txtIntermediaryCity = New System.Windows.Forms.TextBox()
        Me.txtIntermediaryCity.Name = "txtIntermediaryCity"
        Me.txtIntemediaryName = New System.Windows.Forms.TextBox()
        Me.txtIntemediaryName.Name = "txtIntemediaryName"
        Me.chkERI = New System.Windows.Forms.CheckBox()
        Me.chkERI.Name = "chkERI"
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label204.Name = "Label204"
        Me.sprCGSetOffLOsses = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOffLOsses.Name = "sprCGSetOffLOsses"
        Me.sprCGSetOffLOsses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label206.Name = "Label206"
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label207.Name = "Label207"
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOS2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOS2.Name = "sprOS2"
        Me.sprOS2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label209.Name = "Label209"
        Me.Label234 = New System.Windows.Forms.Label()
        Me.Label234.Name = "Label234"
        Me.txtDTAA = New System.Windows.Forms.TextBox()
        Me.txtDTAA.Name = "txtDTAA"
        Me.txtNetAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtNetAgriIncome.Name = "txtNetAgriIncome"
        Me.txtUnabsorbedAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtUnabsorbedAgriIncome.Name = "txtUnabsorbedAgriIncome"
        Me.Label210 = New System.Windows.Forms.Label()
        Me.Label210.Name = "Label210"
        Me.txtExpenditureIncome = New System.Windows.Forms.TextBox()
        Me.txtExpenditureIncome.Name = "txtExpenditureIncome"
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Label211.Name = "Label211"
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label212.Name = "Label212"
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label189.Name = "Label189"
        Me.sprSTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG.Name = "sprSTCG"
        Me.sprSTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprLTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCG.Name = "sprLTCG"
        Me.sprLTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlSTCG1 = New System.Windows.Forms.Panel()
        Me.pnlSTCG1.Name = "pnlSTCG1"
        Me.btnSTCG1 = New System.Windows.Forms.Button()
        Me.btnSTCG1.Name = "btnSTCG1"
        Me.sprSTCG1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG1.Name = "sprSTCG1"
        Me.sprSTCG1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlSTCG2 = New System.Windows.Forms.Panel()
        Me.pnlSTCG2.Name = "pnlSTCG2"
        Me.sprSTCG2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG2.Name = "sprSTCG2"
        Me.sprSTCG2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSTCG2 = New System.Windows.Forms.Button()
        Me.btnSTCG2.Name = "btnSTCG2"
        Me.pnlLTCG7 = New System.Windows.Forms.Panel()
        Me.pnlLTCG7.Name = "pnlLTCG7"
        Me.sprDeduct7 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct7.Name = "sprDeduct7"
        Me.sprDeduct7_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnLTCG7 = New System.Windows.Forms.Button()
        Me.btnLTCG7.Name = "btnLTCG7"
        Me.pnlLTCG8 = New System.Windows.Forms.Panel()
        Me.pnlLTCG8.Name = "pnlLTCG8"
        Me.sprDeduct8 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct8.Name = "sprDeduct8"
        Me.sprDeduct8_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnLTCG8 = New System.Windows.Forms.Button()
        Me.btnLTCG8.Name = "btnLTCG8"
        Me.btnTenantDetails = New System.Windows.Forms.Button()
        Me.btnTenantDetails.Name = "btnTenantDetails"
        Me.grbTenant = New System.Windows.Forms.GroupBox()
        Me.grbTenant.Name = "grbTenant"
        Me.sprTenantDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTenantDetails.Name = "sprTenantDetails"
        Me.sprTenantDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprHouseProperty = New FarPoint.Win.Spread.FpSpread()
        Me.sprHouseProperty.Name = "sprHouseProperty"
        Me.sprHouseProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAG = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAG.Name = "sprITR2SchFAG"
        Me.sprITR2SchFAG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label174.Name = "Label174"
        Me.txtTotalDeductionAllowable = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductionAllowable.Name = "txtTotalDeductionAllowable"
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label200.Name = "Label200"
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label198.Name = "Label198"
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.PicDSC.Name = "PicDSC"
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label112.Name = "Label112"
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label141.Name = "Label141"
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.sprPTI.Name = "sprPTI"
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label179.Name = "Label179"
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label287.Name = "Label287"
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label286.Name = "Label286"
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label85.Name = "Label85"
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
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label132.Name = "Label132"
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.txtTotSurcharge = New System.Windows.Forms.TextBox()
        Me.txtTotSurcharge.Name = "txtTotSurcharge"
        Me.txtSurcharge25per = New System.Windows.Forms.TextBox()
        Me.txtSurcharge25per.Name = "txtSurcharge25per"
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label202.Name = "Label202"
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Label213.Name = "Label213"
        Me.txtIncomePat = New System.Windows.Forms.TextBox()
        Me.txtIncomePat.Name = "txtIncomePat"
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label214.Name = "Label214"
        Me.txtDividendIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendIncome.Name = "txtDividendIncome"
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label142.Name = "Label142"
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label164.Name = "Label164"
        Me.txtOSDed59 = New System.Windows.Forms.TextBox()
        Me.txtOSDed59.Name = "txtOSDed59"
        Me.txtOSDed58 = New System.Windows.Forms.TextBox()
        Me.txtOSDed58.Name = "txtOSDed58"
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label165.Name = "Label165"
        Me.txtOSDed59RaceHor = New System.Windows.Forms.TextBox()
        Me.txtOSDed59RaceHor.Name = "txtOSDed59RaceHor"
        Me.txtOSDed58RaceHor = New System.Windows.Forms.TextBox()
        Me.txtOSDed58RaceHor.Name = "txtOSDed58RaceHor"
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label167.Name = "Label167"
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label168.Name = "Label168"
        Me.txtMobileNoCountryCode1 = New System.Windows.Forms.TextBox()
        Me.txtMobileNoCountryCode1.Name = "txtMobileNoCountryCode1"
        Me.txtMobileNoCountryCode2 = New System.Windows.Forms.TextBox()
        Me.txtMobileNoCountryCode2.Name = "txtMobileNoCountryCode2"
        Me.txtSTCGSpecialRateDTAA = New System.Windows.Forms.TextBox()
        Me.txtSTCGSpecialRateDTAA.Name = "txtSTCGSpecialRateDTAA"
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label169.Name = "Label169"
        Me.txtLTCGSpecialRateDTAA = New System.Windows.Forms.TextBox()
        Me.txtLTCGSpecialRateDTAA.Name = "txtLTCGSpecialRateDTAA"
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label170.Name = "Label170"
        Me.sprOtherAllowanceDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherAllowanceDetails.Name = "sprOtherAllowanceDetails"
        Me.sprOtherAllowanceDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalOtherAllowance = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherAllowance.Name = "txtTotalOtherAllowance"
        Me.Label201 = New System.Windows.Forms.Label()
        Me.Label201.Name = "Label201"
        Me.txtSTCGSpecialRateIndiaDTAA = New System.Windows.Forms.TextBox()
        Me.txtSTCGSpecialRateIndiaDTAA.Name = "txtSTCGSpecialRateIndiaDTAA"
        Me.txtSTCGNotChargeableToTaxDTAA = New System.Windows.Forms.TextBox()
        Me.txtSTCGNotChargeableToTaxDTAA.Name = "txtSTCGNotChargeableToTaxDTAA"
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label205.Name = "Label205"
        Me.txtTotalSTCGDTAA = New System.Windows.Forms.TextBox()
        Me.txtTotalSTCGDTAA.Name = "txtTotalSTCGDTAA"
        Me.Label305 = New System.Windows.Forms.Label()
        Me.Label305.Name = "Label305"
        Me.Label306 = New System.Windows.Forms.Label()
        Me.Label306.Name = "Label306"
        Me.txtLTCGSpecialRateIndiaDTAA = New System.Windows.Forms.TextBox()
        Me.txtLTCGSpecialRateIndiaDTAA.Name = "txtLTCGSpecialRateIndiaDTAA"
        Me.Label308 = New System.Windows.Forms.Label()
        Me.Label308.Name = "Label308"
        Me.txtLTCGNotChargeableTaxDTAA = New System.Windows.Forms.TextBox()
        Me.txtLTCGNotChargeableTaxDTAA.Name = "txtLTCGNotChargeableTaxDTAA"
        Me.Label307 = New System.Windows.Forms.Label()
        Me.Label307.Name = "Label307"
        Me.txtTotalLTCGDTAA = New System.Windows.Forms.TextBox()
        Me.txtTotalLTCGDTAA.Name = "txtTotalLTCGDTAA"
        Me.sprCGDeduction54 = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54.Name = "sprCGDeduction54"
        Me.sprCGDeduction54_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label309 = New System.Windows.Forms.Label()
        Me.Label309.Name = "Label309"
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label143.Name = "Label143"
        Me.txtTotalDeduction54 = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54.Name = "txtTotalDeduction54"
        Me.Label311 = New System.Windows.Forms.Label()
        Me.Label311.Name = "Label311"
        Me.sprCGDeduction54B = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54B.Name = "sprCGDeduction54B"
        Me.sprCGDeduction54B_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction54B = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54B.Name = "txtTotalDeduction54B"
        Me.sprCGDeduction54EC = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54EC.Name = "sprCGDeduction54EC"
        Me.sprCGDeduction54EC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label313 = New System.Windows.Forms.Label()
        Me.Label313.Name = "Label313"
        Me.txtTotalDeduction54EC = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54EC.Name = "txtTotalDeduction54EC"
        Me.sprCGDeduction54F = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54F.Name = "sprCGDeduction54F"
        Me.sprCGDeduction54F_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label317 = New System.Windows.Forms.Label()
        Me.Label317.Name = "Label317"
        Me.txtTotalDeduction54F = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54F.Name = "txtTotalDeduction54F"
        Me.Label319 = New System.Windows.Forms.Label()
        Me.Label319.Name = "Label319"
        Me.sprCGDeduction54GB = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54GB.Name = "sprCGDeduction54GB"
        Me.sprCGDeduction54GB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction54GB = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54GB.Name = "txtTotalDeduction54GB"
        Me.Label321 = New System.Windows.Forms.Label()
        Me.Label321.Name = "Label321"
        Me.txtRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtRaceHorseIncome.Name = "txtRaceHorseIncome"
        Me.txtIncSplRate = New System.Windows.Forms.TextBox()
        Me.txtIncSplRate.Name = "txtIncSplRate"
        Me.txtOtherIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherIncome.Name = "txtOtherIncome"
        Me.txtAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtAgriIncome.Name = "txtAgriIncome"
        Me.txtInt234C = New System.Windows.Forms.TextBox()
        Me.txtInt234C.Name = "txtInt234C"
        Me.txtInt234B = New System.Windows.Forms.TextBox()
        Me.txtInt234B.Name = "txtInt234B"
        Me.txtInt234A = New System.Windows.Forms.TextBox()
        Me.txtInt234A.Name = "txtInt234A"
        Me.txtGrossTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtGrossTaxLiability.Name = "txtGrossTaxLiability"
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.txtAggregateLiability = New System.Windows.Forms.TextBox()
        Me.txtAggregateLiability.Name = "txtAggregateLiability"
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.txtNetTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtNetTaxLiability.Name = "txtNetTaxLiability"
        Me.txtTotalRelief = New System.Windows.Forms.TextBox()
        Me.txtTotalRelief.Name = "txtTotalRelief"
        Me.txtTotalTaxesPaid = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxesPaid.Name = "txtTotalTaxesPaid"
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.txtInt234F = New System.Windows.Forms.TextBox()
        Me.txtInt234F.Name = "txtInt234F"
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel3.Name = "Panel3"
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage2.Name = "TabPage2"
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Name = "Label2"
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.txtAY.Name = "txtAY"
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.btnPrev.Name = "btnPrev"
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnNext.Name = "btnNext"
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Name = "Panel1"
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabPage14.Name = "TabPage14"
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label50.Name = "Label50"
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label49.Name = "Label49"
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label48.Name = "Label48"
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label47.Name = "Label47"
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label46.Name = "Label46"
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label45.Name = "Label45"
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label44.Name = "Label44"
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label43.Name = "Label43"
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label42.Name = "Label42"
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label41.Name = "Label41"
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label40.Name = "Label40"
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label39.Name = "Label39"
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label38.Name = "Label38"
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label37.Name = "Label37"
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label36.Name = "Label36"
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label35.Name = "Label35"
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label60.Name = "Label60"
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label59.Name = "Label59"
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label58.Name = "Label58"
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label57.Name = "Label57"
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label56.Name = "Label56"
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label55.Name = "Label55"
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label54.Name = "Label54"
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label52.Name = "Label52"
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label51.Name = "Label51"
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label61.Name = "Label61"
        Me.txtCGIncome = New System.Windows.Forms.TextBox()
        Me.txtCGIncome.Name = "txtCGIncome"
        Me.txtLTCG = New System.Windows.Forms.TextBox()
        Me.txtLTCG.Name = "txtLTCG"
        Me.txtLTCG20Per = New System.Windows.Forms.TextBox()
        Me.txtLTCG20Per.Name = "txtLTCG20Per"
        Me.txtLTCG10Per = New System.Windows.Forms.TextBox()
        Me.txtLTCG10Per.Name = "txtLTCG10Per"
        Me.txtTotalSTCG = New System.Windows.Forms.TextBox()
        Me.txtTotalSTCG.Name = "txtTotalSTCG"
        Me.txtSTCG30Per = New System.Windows.Forms.TextBox()
        Me.txtSTCG30Per.Name = "txtSTCG30Per"
        Me.txtSTCG15Per = New System.Windows.Forms.TextBox()
        Me.txtSTCG15Per.Name = "txtSTCG15Per"
        Me.txtHPIncome = New System.Windows.Forms.TextBox()
        Me.txtHPIncome.Name = "txtHPIncome"
        Me.txtSalIncome = New System.Windows.Forms.TextBox()
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.txtBalanceTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceTotalIncome.Name = "txtBalanceTotalIncome"
        Me.txtDeductionChapVIA = New System.Windows.Forms.TextBox()
        Me.txtDeductionChapVIA.Name = "txtDeductionChapVIA"
        Me.txtSplIncome = New System.Windows.Forms.TextBox()
        Me.txtSplIncome.Name = "txtSplIncome"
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
        Me.grbITRDetails = New System.Windows.Forms.GroupBox()
        Me.grbITRDetails.Name = "grbITRDetails"
        Me.btnITRDetails = New System.Windows.Forms.Button()
        Me.btnITRDetails.Name = "btnITRDetails"
        Me.txtITRDetails = New System.Windows.Forms.TextBox()
        Me.txtITRDetails.Name = "txtITRDetails"
        Me.sprITRDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprITRDetails.Name = "sprITRDetails"
        Me.sprITRDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.TabPage22.Name = "TabPage22"
        Me.sprCG112A = New FarPoint.Win.Spread.FpSpread()
        Me.sprCG112A.Name = "sprCG112A"
        Me.sprCG112A_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.txtBalance112A = New System.Windows.Forms.TextBox()
        Me.txtBalance112A.Name = "txtBalance112A"
        Me.txtFamilyPension = New System.Windows.Forms.TextBox()
        Me.txtFamilyPension.Name = "txtFamilyPension"
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label102.Name = "Label102"
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label155.Name = "Label155"
        Me.txtDeductionUs57iia = New System.Windows.Forms.TextBox()
        Me.txtDeductionUs57iia.Name = "txtDeductionUs57iia"
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label178.Name = "Label178"
        Me.cboNonResJuri = New System.Windows.Forms.ComboBox()
        Me.cboNonResJuri.Name = "cboNonResJuri"
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label203.Name = "Label203"
        Me.Label397 = New System.Windows.Forms.Label()
        Me.Label397.Name = "Label397"
        Me.Label322 = New System.Windows.Forms.Label()
        Me.Label322.Name = "Label322"
        Me.Label320 = New System.Windows.Forms.Label()
        Me.Label320.Name = "Label320"
        Me.Label318 = New System.Windows.Forms.Label()
        Me.Label318.Name = "Label318"
        Me.Label314 = New System.Windows.Forms.Label()
        Me.Label314.Name = "Label314"
        Me.Label312 = New System.Windows.Forms.Label()
        Me.Label312.Name = "Label312"
        Me.Label310 = New System.Windows.Forms.Label()
        Me.Label310.Name = "Label310"
        Me.Label298 = New System.Windows.Forms.Label()
        Me.Label298.Name = "Label298"
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label208.Name = "Label208"
        Me.sprCG115AD = New FarPoint.Win.Spread.FpSpread()
        Me.sprCG115AD.Name = "sprCG115AD"
        Me.sprCG115AD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label398 = New System.Windows.Forms.Label()
        Me.Label398.Name = "Label398"
        Me.Label399 = New System.Windows.Forms.Label()
        Me.Label399.Name = "Label399"
        Me.Label400 = New System.Windows.Forms.Label()
        Me.Label400.Name = "Label400"
        Me.Label401 = New System.Windows.Forms.Label()
        Me.Label401.Name = "Label401"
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
        Me.Label407 = New System.Windows.Forms.Label()
        Me.Label407.Name = "Label407"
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
        Me.Label408 = New System.Windows.Forms.Label()
        Me.Label408.Name = "Label408"
        Me.Label409 = New System.Windows.Forms.Label()
        Me.Label409.Name = "Label409"
        Me.cboUnlisted = New System.Windows.Forms.ComboBox()
        Me.cboUnlisted.Name = "cboUnlisted"
        Me.cboDirector = New System.Windows.Forms.ComboBox()
        Me.cboDirector.Name = "cboDirector"
        Me.sprBankForeign = New FarPoint.Win.Spread.FpSpread()
        Me.sprBankForeign.Name = "sprBankForeign"
        Me.sprImmovableAsset = New FarPoint.Win.Spread.FpSpread()
        Me.sprImmovableAsset.Name = "sprImmovableAsset"
        Me.txtAggregateIncome = New System.Windows.Forms.TextBox()
        Me.txtAggregateIncome.Name = "txtAggregateIncome"
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtTRPName = New System.Windows.Forms.TextBox()
        Me.txtTRPName.Name = "txtTRPName"
        Me.txtVerificationPAN = New System.Windows.Forms.TextBox()
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.sprSchAL17 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAL17.Name = "sprSchAL17"
        Me.sprSetOffCY = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetOffCY.Name = "sprSetOffCY"
        Me.SuspendLayout()
        Me.sprCGDeduction115F.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction115F_Sheet1})
        Me.sprCGDeduction115F_Sheet1.ColumnCount = 4
        Me.sprCGDeduction115F_Sheet1.RowCount = 5
        Me.sprCGDeduction115F.Size = New System.Drawing.Size(760, 160)
        Me.sprOtherExemptDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherExemptDetails_Sheet1})
        Me.sprOtherExemptDetails_Sheet1.ColumnCount = 3
        Me.sprOtherExemptDetails_Sheet1.RowCount = 5
        Me.sprOtherExemptDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprDirector.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDirector_Sheet1})
        Me.sprDirector_Sheet1.ColumnCount = 5
        Me.sprDirector_Sheet1.RowCount = 5
        Me.sprDirector.Size = New System.Drawing.Size(760, 160)
        Me.sprUnlisted.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprUnlisted_Sheet1})
        Me.sprUnlisted_Sheet1.ColumnCount = 14
        Me.sprUnlisted_Sheet1.RowCount = 5
        Me.sprUnlisted.Size = New System.Drawing.Size(760, 160)
        Me.sprOSSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSSI_Sheet1})
        Me.sprOSSI_Sheet1.ColumnCount = 2
        Me.sprOSSI_Sheet1.RowCount = 5
        Me.sprOSSI.Size = New System.Drawing.Size(760, 160)
        Me.sprEIagri.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEIagri_Sheet1})
        Me.sprEIagri_Sheet1.ColumnCount = 5
        Me.sprEIagri_Sheet1.RowCount = 5
        Me.sprEIagri.Size = New System.Drawing.Size(760, 160)
        Me.sprEmtDTAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEmtDTAA_Sheet1})
        Me.sprEmtDTAA_Sheet1.ColumnCount = 7
        Me.sprEmtDTAA_Sheet1.RowCount = 5
        Me.sprEmtDTAA.Size = New System.Drawing.Size(760, 160)
        Me.sprSchAMTC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAMTC_Sheet1})
        Me.sprSchAMTC_Sheet1.ColumnCount = 6
        Me.sprSchAMTC_Sheet1.RowCount = 17
        Me.sprSchAMTC.Size = New System.Drawing.Size(760, 160)
        Me.spr80GGA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GGA_Sheet1})
        Me.spr80GGA_Sheet1.ColumnCount = 11
        Me.spr80GGA_Sheet1.RowCount = 5
        Me.spr80GGA.Size = New System.Drawing.Size(760, 160)
        Me.sprOSAccruDtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSAccruDtls_Sheet1})
        Me.sprOSAccruDtls_Sheet1.ColumnCount = 6
        Me.sprOSAccruDtls_Sheet1.RowCount = 5
        Me.sprOSAccruDtls.Size = New System.Drawing.Size(760, 160)
        Me.sprSchITR2FA2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchITR2FA2_Sheet1})
        Me.sprSchITR2FA2_Sheet1.ColumnCount = 12
        Me.sprSchITR2FA2_Sheet1.RowCount = 5
        Me.sprSchITR2FA2.Size = New System.Drawing.Size(760, 160)
        Me.sprSchITR2FA3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchITR2FA3_Sheet1})
        Me.sprSchITR2FA3_Sheet1.ColumnCount = 12
        Me.sprSchITR2FA3_Sheet1.RowCount = 5
        Me.sprSchITR2FA3.Size = New System.Drawing.Size(760, 160)
        Me.sprSchITR2FA4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchITR2FA4_Sheet1})
        Me.sprSchITR2FA4_Sheet1.ColumnCount = 8
        Me.sprSchITR2FA4_Sheet1.RowCount = 5
        Me.sprSchITR2FA4.Size = New System.Drawing.Size(760, 160)
        Me.sprLTCGBuyer.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCGBuyer_Sheet1})
        Me.sprLTCGBuyer_Sheet1.ColumnCount = 7
        Me.sprLTCGBuyer_Sheet1.RowCount = 5
        Me.sprLTCGBuyer.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCGBuyer.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCGBuyer_Sheet1})
        Me.sprSTCGBuyer_Sheet1.ColumnCount = 7
        Me.sprSTCGBuyer_Sheet1.RowCount = 5
        Me.sprSTCGBuyer.Size = New System.Drawing.Size(760, 160)
        Me.sprsal171.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprsal171_Sheet1})
        Me.sprsal171_Sheet1.ColumnCount = 4
        Me.sprsal171_Sheet1.RowCount = 5
        Me.sprsal171.Size = New System.Drawing.Size(760, 160)
        Me.sprSal172.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSal172_Sheet1})
        Me.sprSal172_Sheet1.ColumnCount = 4
        Me.sprSal172_Sheet1.RowCount = 5
        Me.sprSal172.Size = New System.Drawing.Size(760, 160)
        Me.sprSal173.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSal173_Sheet1})
        Me.sprSal173_Sheet1.ColumnCount = 4
        Me.sprSal173_Sheet1.RowCount = 5
        Me.sprSal173.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCGLand.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCGLand_Sheet1})
        Me.sprSTCGLand_Sheet1.ColumnCount = 5
        Me.sprSTCGLand_Sheet1.RowCount = 10
        Me.sprSTCGLand.Size = New System.Drawing.Size(760, 160)
        Me.sprLTCGLand.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCGLand_Sheet1})
        Me.sprLTCGLand_Sheet1.ColumnCount = 5
        Me.sprLTCGLand_Sheet1.RowCount = 10
        Me.sprLTCGLand.Size = New System.Drawing.Size(760, 160)
        Me.sprLTCGDeduct1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCGDeduct1_Sheet1})
        Me.sprLTCGDeduct1_Sheet1.ColumnCount = 3
        Me.sprLTCGDeduct1_Sheet1.RowCount = 5
        Me.sprLTCGDeduct1.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54EE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54EE_Sheet1})
        Me.sprCGDeduction54EE_Sheet1.ColumnCount = 4
        Me.sprCGDeduction54EE_Sheet1.RowCount = 5
        Me.sprCGDeduction54EE.Size = New System.Drawing.Size(760, 160)
        Me.sprSalary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSalary_Sheet1})
        Me.sprSalary_Sheet1.ColumnCount = 15
        Me.sprSalary_Sheet1.RowCount = 5
        Me.sprSalary.Size = New System.Drawing.Size(760, 160)
        Me.sprOSOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSOther_Sheet1})
        Me.sprOSOther_Sheet1.ColumnCount = 2
        Me.sprOSOther_Sheet1.RowCount = 5
        Me.sprOSOther.Size = New System.Drawing.Size(760, 160)
        Me.sprCurrYearSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrYearSetoff_Sheet1})
        Me.sprCurrYearSetoff_Sheet1.ColumnCount = 5
        Me.sprCurrYearSetoff_Sheet1.RowCount = 14
        Me.sprCurrYearSetoff.Size = New System.Drawing.Size(760, 160)
        Me.sprSetoffBfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetoffBfLosses_Sheet1})
        Me.sprSetoffBfLosses_Sheet1.ColumnCount = 4
        Me.sprSetoffBfLosses_Sheet1.RowCount = 13
        Me.sprSetoffBfLosses.Size = New System.Drawing.Size(760, 160)
        Me.sprBfCfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBfCfLosses_Sheet1})
        Me.sprBfCfLosses_Sheet1.ColumnCount = 7
        Me.sprBfCfLosses_Sheet1.RowCount = 11
        Me.sprBfCfLosses.Size = New System.Drawing.Size(760, 160)
        Me.spr80GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GB_Sheet1})
        Me.spr80GB_Sheet1.ColumnCount = 10
        Me.spr80GB_Sheet1.RowCount = 5
        Me.spr80GB.Size = New System.Drawing.Size(760, 160)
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
        Me.sprMinorIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMinorIncome_Sheet1})
        Me.sprMinorIncome_Sheet1.ColumnCount = 5
        Me.sprMinorIncome_Sheet1.RowCount = 5
        Me.sprMinorIncome.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS16.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16_Sheet1})
        Me.sprTDS16_Sheet1.ColumnCount = 4
        Me.sprTDS16_Sheet1.RowCount = 5
        Me.sprTDS16.Size = New System.Drawing.Size(760, 160)
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax_Sheet1.ColumnCount = 5
        Me.sprAdvanceTax_Sheet1.RowCount = 5
        Me.sprAdvanceTax.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A_Sheet1.ColumnCount = 15
        Me.sprTDS16A_Sheet1.RowCount = 5
        Me.sprTDS16A.Size = New System.Drawing.Size(760, 160)
        Me.sprIncChargebleIT3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncChargebleIT3_Sheet1})
        Me.sprIncChargebleIT3_Sheet1.ColumnCount = 6
        Me.sprIncChargebleIT3_Sheet1.RowCount = 5
        Me.sprIncChargebleIT3.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchdFSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdFSI_Sheet1})
        Me.sprITR2SchdFSI_Sheet1.ColumnCount = 10
        Me.sprITR2SchdFSI_Sheet1.RowCount = 5
        Me.sprITR2SchdFSI.Size = New System.Drawing.Size(760, 160)
        Me.sprSchdT.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchdTR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdTR_Sheet1})
        Me.sprITR2SchdTR_Sheet1.ColumnCount = 6
        Me.sprITR2SchdTR_Sheet1.RowCount = 5
        Me.sprITR2SchdTR.Size = New System.Drawing.Size(760, 160)
        Me.sprSchITR2FAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchITR2FAA_Sheet1})
        Me.sprSchITR2FAA_Sheet1.ColumnCount = 11
        Me.sprSchITR2FAA_Sheet1.RowCount = 5
        Me.sprSchITR2FAA.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAB_Sheet1})
        Me.sprITR2SchFAB_Sheet1.ColumnCount = 14
        Me.sprITR2SchFAB_Sheet1.RowCount = 5
        Me.sprITR2SchFAB.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAC_Sheet1})
        Me.sprITR2SchFAC_Sheet1.ColumnCount = 12
        Me.sprITR2SchFAC_Sheet1.RowCount = 5
        Me.sprITR2SchFAC.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAD_Sheet1})
        Me.sprITR2SchFAD_Sheet1.ColumnCount = 12
        Me.sprITR2SchFAD_Sheet1.RowCount = 5
        Me.sprITR2SchFAD.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAE_Sheet1})
        Me.sprITR2SchFAE_Sheet1.ColumnCount = 13
        Me.sprITR2SchFAE_Sheet1.RowCount = 5
        Me.sprITR2SchFAE.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAF.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAF_Sheet1})
        Me.sprITR2SchFAF_Sheet1.ColumnCount = 17
        Me.sprITR2SchFAF_Sheet1.RowCount = 5
        Me.sprITR2SchFAF.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2Sch5A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2Sch5A_Sheet1})
        Me.sprITR2Sch5A_Sheet1.ColumnCount = 6
        Me.sprITR2Sch5A_Sheet1.RowCount = 8
        Me.sprITR2Sch5A.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2CoOwnerProp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2CoOwnerProp_Sheet1})
        Me.sprITR2CoOwnerProp_Sheet1.ColumnCount = 4
        Me.sprITR2CoOwnerProp_Sheet1.RowCount = 5
        Me.sprITR2CoOwnerProp.Size = New System.Drawing.Size(760, 160)
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.ColumnCount = 5
        Me.sprTCS_Sheet1.RowCount = 5
        Me.sprTCS.Size = New System.Drawing.Size(760, 160)
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation_Sheet1.ColumnCount = 2
        Me.sprValidation_Sheet1.RowCount = 5
        Me.sprValidation.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS26QB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QB_Sheet1})
        Me.sprTDS26QB_Sheet1.ColumnCount = 15
        Me.sprTDS26QB_Sheet1.RowCount = 5
        Me.sprTDS26QB.Size = New System.Drawing.Size(760, 160)
        Me.sprCGSetOffLOsses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOffLOsses_Sheet1})
        Me.sprCGSetOffLOsses_Sheet1.ColumnCount = 11
        Me.sprCGSetOffLOsses_Sheet1.RowCount = 10
        Me.sprCGSetOffLOsses.Size = New System.Drawing.Size(760, 160)
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.ColumnCount = 4
        Me.sprSchBA_Sheet1.RowCount = 5
        Me.sprSchBA.Size = New System.Drawing.Size(760, 160)
        Me.sprOS2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS2_Sheet1})
        Me.sprOS2_Sheet1.ColumnCount = 10
        Me.sprOS2_Sheet1.RowCount = 5
        Me.sprOS2.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG_Sheet1})
        Me.sprSTCG_Sheet1.ColumnCount = 5
        Me.sprSTCG_Sheet1.RowCount = 52
        Me.sprSTCG.Size = New System.Drawing.Size(760, 160)
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG_Sheet1.ColumnCount = 5
        Me.sprLTCG_Sheet1.RowCount = 99
        Me.sprLTCG.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG1_Sheet1})
        Me.sprSTCG1_Sheet1.ColumnCount = 5
        Me.sprSTCG1_Sheet1.RowCount = 5
        Me.sprSTCG1.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG2_Sheet1})
        Me.sprSTCG2_Sheet1.ColumnCount = 10
        Me.sprSTCG2_Sheet1.RowCount = 5
        Me.sprSTCG2.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct7.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct7_Sheet1})
        Me.sprDeduct7_Sheet1.ColumnCount = 5
        Me.sprDeduct7_Sheet1.RowCount = 5
        Me.sprDeduct7.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct8_Sheet1})
        Me.sprDeduct8_Sheet1.ColumnCount = 10
        Me.sprDeduct8_Sheet1.RowCount = 5
        Me.sprDeduct8.Size = New System.Drawing.Size(760, 160)
        Me.sprTenantDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTenantDetails_Sheet1})
        Me.sprTenantDetails_Sheet1.ColumnCount = 3
        Me.sprTenantDetails_Sheet1.RowCount = 5
        Me.sprTenantDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprHouseProperty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHouseProperty_Sheet1})
        Me.sprHouseProperty_Sheet1.RowCount = 5
        Me.sprHouseProperty.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchFAG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchFAG_Sheet1})
        Me.sprITR2SchFAG_Sheet1.ColumnCount = 11
        Me.sprITR2SchFAG_Sheet1.RowCount = 5
        Me.sprITR2SchFAG.Size = New System.Drawing.Size(760, 160)
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI_Sheet1.ColumnCount = 7
        Me.sprPTI_Sheet1.RowCount = 5
        Me.sprPTI.Size = New System.Drawing.Size(760, 160)
        Me.sprOtherAllowanceDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherAllowanceDetails_Sheet1})
        Me.sprOtherAllowanceDetails_Sheet1.ColumnCount = 3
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
        Me.sprCGDeduction54EC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54EC_Sheet1})
        Me.sprCGDeduction54EC_Sheet1.ColumnCount = 4
        Me.sprCGDeduction54EC_Sheet1.RowCount = 5
        Me.sprCGDeduction54EC.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54F.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54F_Sheet1})
        Me.sprCGDeduction54F_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54F_Sheet1.RowCount = 5
        Me.sprCGDeduction54F.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54GB_Sheet1})
        Me.sprCGDeduction54GB_Sheet1.ColumnCount = 8
        Me.sprCGDeduction54GB_Sheet1.RowCount = 5
        Me.sprCGDeduction54GB.Size = New System.Drawing.Size(760, 160)
        Me.sprITRDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRDetails_Sheet1})
        Me.sprITRDetails_Sheet1.ColumnCount = 2
        Me.sprITRDetails_Sheet1.RowCount = 5
        Me.sprITRDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprCG112A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCG112A_Sheet1})
        Me.sprCG112A_Sheet1.ColumnCount = 15
        Me.sprCG112A_Sheet1.RowCount = 5
        Me.sprCG112A.Size = New System.Drawing.Size(760, 160)
        Me.sprCG115AD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCG115AD_Sheet1})
        Me.sprCG115AD_Sheet1.ColumnCount = 15
        Me.sprCG115AD_Sheet1.RowCount = 5
        Me.sprCG115AD.Size = New System.Drawing.Size(760, 160)
        Me.sprBankForeign.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBankForeign_Sheet1})
        Me.sprBankForeign_Sheet1.ColumnCount = 4
        Me.sprBankForeign_Sheet1.RowCount = 5
        Me.sprBankForeign.Size = New System.Drawing.Size(760, 160)
        Me.sprImmovableAsset.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprImmovableAsset_Sheet1})
        Me.sprImmovableAsset_Sheet1.ColumnCount = 10
        Me.sprImmovableAsset_Sheet1.RowCount = 5
        Me.sprImmovableAsset.Size = New System.Drawing.Size(760, 160)
        Me.sprSchAL17.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAL17_Sheet1})
        Me.sprSchAL17_Sheet1.ColumnCount = 2
        Me.sprSchAL17_Sheet1.RowCount = 10
        Me.sprSchAL17.Size = New System.Drawing.Size(760, 160)
        Me.sprSetOffCY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetOffCY_Sheet1})
        Me.sprSetOffCY_Sheet1.ColumnCount = 6
        Me.sprSetOffCY_Sheet1.RowCount = 7
        Me.sprSetOffCY.Size = New System.Drawing.Size(760, 160)
        Me.cboCapacity.Items.AddRange(New Object() {"S-Self", "R-Representative"})
        Me.cboSch5A.Items.AddRange(New Object() {"Yes"})
        Me.cboBenefitUs115HFlg.Items.AddRange(New Object() {"Yes"})
        Me.cboYNOutsideIndia.Items.AddRange(New Object() {"Yes", "YES", "No"})
        Me.cboCountry.Items.AddRange(New Object() {"", "India"})
        Me.cboCivilCode.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboReturnCode.Items.AddRange(New Object() {"", "17-Revised Return-139(5)", "17", "18", "11-On or Before due date-139(1)", "12-After due date-139(4)", "13-In Response to Notice-u/s 142(1)", "14-In Response to Notice-u/s 148", "16-Response to Notice-u/s 153C r/w153A", "18-Response to Notice-u/s 139(9)", "19-Modified Return-92CD", "20-u/s 119(2)(b)", "15-In Response to Notice-u/s 153A", "119(2)(b)"})
        Me.cboStatus.Items.AddRange(New Object() {"", "Firm", "Local authority", "Co-op bank", "Co-op society", "Limited Liability Partner", "Private Discretionary Trust", "Any other AOP/BOI", "Artificial juridical person"})
        Me.cboResStatus.Items.AddRange(New Object() {"", "Non-Resident", "R-NOR", "Resident"})
        Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised", "Rectification", "Defective Return u/s139(9)"})
        Me.cboTR.Items.AddRange(New Object() {"Yes", "No"})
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
        Me.PicNonEReturnAckno.Size = New System.Drawing.Size(32, 32)
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicNonEReturnAckno", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicNonEReturnAckno)
        Me.PicDSC.Size = New System.Drawing.Size(32, 32)
        Me.PicDSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicDSC", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicDSC)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.TabPages.Add(Me.TabPage20)
        Me.TabPage20.Text = "TabPage20"
        Me.TabPage20.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage15)
        Me.TabPage15.Text = "TabPage15"
        Me.TabPage15.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage16)
        Me.TabPage16.Text = "TabPage16"
        Me.TabPage16.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage17)
        Me.TabPage17.Text = "TabPage17"
        Me.TabPage17.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage18)
        Me.TabPage18.Text = "TabPage18"
        Me.TabPage18.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage19)
        Me.TabPage19.Text = "TabPage19"
        Me.TabPage19.AutoScroll = True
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
        Me.TabControl1.TabPages.Add(Me.TabPage6)
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage7)
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage8)
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.AutoScroll = True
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
        Me.TabControl1.TabPages.Add(Me.TabPage14)
        Me.TabPage14.Text = "TabPage14"
        Me.TabPage14.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage21)
        Me.TabPage21.Text = "TabPage21"
        Me.TabPage21.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage22)
        Me.TabPage22.Text = "TabPage22"
        Me.TabPage22.AutoScroll = True
        Dim tabOther As New System.Windows.Forms.TabPage("Other fields")
        Me.TabControl1.TabPages.Add(tabOther)
        Dim flw0 As New System.Windows.Forms.FlowLayoutPanel()
        flw0.Dock = System.Windows.Forms.DockStyle.Fill
        flw0.AutoScroll = True
        tabOther.Controls.Add(flw0)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction115F", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction115F)
        flw0.SetFlowBreak(Me.sprCGDeduction115F, True)
        Me.Label323.AutoSize = True
        flw0.Controls.Add(Me.Label323)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction115F", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction115F)
        flw0.SetFlowBreak(Me.txtTotalDeduction115F, True)
        Me.Label327.AutoSize = True
        flw0.Controls.Add(Me.Label327)
        Me.Label326.AutoSize = True
        flw0.Controls.Add(Me.Label326)
        Me.Label325.AutoSize = True
        flw0.Controls.Add(Me.Label325)
        Me.Label324.AutoSize = True
        flw0.Controls.Add(Me.Label324)
        Me.Label331.AutoSize = True
        flw0.Controls.Add(Me.Label331)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CCD1BAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CCD1BAllowable)
        flw0.SetFlowBreak(Me.txt80CCD1BAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CCD1BAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CCD1BAmt)
        flw0.SetFlowBreak(Me.txt80CCD1BAmt, True)
        Me.Label330.AutoSize = True
        flw0.Controls.Add(Me.Label330)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CCD1EmployeeAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CCD1EmployeeAllowable)
        flw0.SetFlowBreak(Me.txt80CCD1EmployeeAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CCD1EmployeeAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CCD1EmployeeAmt)
        flw0.SetFlowBreak(Me.txt80CCD1EmployeeAmt, True)
        Me.Label329.AutoSize = True
        flw0.Controls.Add(Me.Label329)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CCCAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CCCAllowable)
        flw0.SetFlowBreak(Me.txt80CCCAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CCCAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CCCAmt)
        flw0.SetFlowBreak(Me.txt80CCCAmt, True)
        Me.Label328.AutoSize = True
        flw0.Controls.Add(Me.Label328)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CAllowable)
        flw0.SetFlowBreak(Me.txt80CAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CAmt)
        flw0.SetFlowBreak(Me.txt80CAmt, True)
        Me.Label333.AutoSize = True
        flw0.Controls.Add(Me.Label333)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CCGAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CCGAllowable)
        flw0.SetFlowBreak(Me.txt80CCGAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CCGAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CCGAmt)
        flw0.SetFlowBreak(Me.txt80CCGAmt, True)
        Me.Label332.AutoSize = True
        flw0.Controls.Add(Me.Label332)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CCD2EmployerAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CCD2EmployerAllowable)
        flw0.SetFlowBreak(Me.txt80CCD2EmployerAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80CCD2EmployerAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80CCD2EmployerAmt)
        flw0.SetFlowBreak(Me.txt80CCD2EmployerAmt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo80DHealthInsuranceType", .AutoSize = True})
        flw0.Controls.Add(Me.cbo80DHealthInsuranceType)
        flw0.SetFlowBreak(Me.cbo80DHealthInsuranceType, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DAllowable)
        flw0.SetFlowBreak(Me.txt80DAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DPreventiveHealthCheckupAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DPreventiveHealthCheckupAmt)
        flw0.SetFlowBreak(Me.txt80DPreventiveHealthCheckupAmt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DMedicalExpenditureAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DMedicalExpenditureAmt)
        flw0.SetFlowBreak(Me.txt80DMedicalExpenditureAmt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DHealthInsuranceAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DHealthInsuranceAmt)
        flw0.SetFlowBreak(Me.txt80DHealthInsuranceAmt, True)
        Me.Label336.AutoSize = True
        flw0.Controls.Add(Me.Label336)
        Me.Label335.AutoSize = True
        flw0.Controls.Add(Me.Label335)
        Me.Label334.AutoSize = True
        flw0.Controls.Add(Me.Label334)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo80DPreventiveHealthCheckupType", .AutoSize = True})
        flw0.Controls.Add(Me.cbo80DPreventiveHealthCheckupType)
        flw0.SetFlowBreak(Me.cbo80DPreventiveHealthCheckupType, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo80DMedicalExpenditureType", .AutoSize = True})
        flw0.Controls.Add(Me.cbo80DMedicalExpenditureType)
        flw0.SetFlowBreak(Me.cbo80DMedicalExpenditureType, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DDAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DDAllowable)
        flw0.SetFlowBreak(Me.txt80DDAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DDAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DDAmt)
        flw0.SetFlowBreak(Me.txt80DDAmt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo80DDType", .AutoSize = True})
        flw0.Controls.Add(Me.cbo80DDType)
        flw0.SetFlowBreak(Me.cbo80DDType, True)
        Me.Label337.AutoSize = True
        flw0.Controls.Add(Me.Label337)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80EAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80EAllowable)
        flw0.SetFlowBreak(Me.txt80EAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80EAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80EAmt)
        flw0.SetFlowBreak(Me.txt80EAmt, True)
        Me.Label339.AutoSize = True
        flw0.Controls.Add(Me.Label339)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DDBAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DDBAllowable)
        flw0.SetFlowBreak(Me.txt80DDBAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80DDBAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80DDBAmt)
        flw0.SetFlowBreak(Me.txt80DDBAmt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo80DDBType", .AutoSize = True})
        flw0.Controls.Add(Me.cbo80DDBType)
        flw0.SetFlowBreak(Me.cbo80DDBType, True)
        Me.Label338.AutoSize = True
        flw0.Controls.Add(Me.Label338)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80EEAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80EEAllowable)
        flw0.SetFlowBreak(Me.txt80EEAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80EEAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80EEAmt)
        flw0.SetFlowBreak(Me.txt80EEAmt, True)
        Me.Label340.AutoSize = True
        flw0.Controls.Add(Me.Label340)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GGAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GGAllowable)
        flw0.SetFlowBreak(Me.txt80GGAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GGAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GGAmt)
        flw0.SetFlowBreak(Me.txt80GGAmt, True)
        Me.Label342.AutoSize = True
        flw0.Controls.Add(Me.Label342)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GAllowable)
        flw0.SetFlowBreak(Me.txt80GAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief91", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief91)
        flw0.SetFlowBreak(Me.txtRelief91, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief90", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief90)
        flw0.SetFlowBreak(Me.txtRelief90, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRefund", .AutoSize = True})
        flw0.Controls.Add(Me.txtRefund)
        flw0.SetFlowBreak(Me.txtRefund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayable", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayable)
        flw0.SetFlowBreak(Me.txtTaxPayable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GAmt)
        flw0.SetFlowBreak(Me.txt80GAmt, True)
        Me.Label341.AutoSize = True
        flw0.Controls.Add(Me.Label341)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GGCAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GGCAllowable)
        flw0.SetFlowBreak(Me.txt80GGCAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GGCAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GGCAmt)
        flw0.SetFlowBreak(Me.txt80GGCAmt, True)
        Me.Label344.AutoSize = True
        flw0.Controls.Add(Me.Label344)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GGAAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GGAAllowable)
        flw0.SetFlowBreak(Me.txt80GGAAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80GGAAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80GGAAmt)
        flw0.SetFlowBreak(Me.txt80GGAAmt, True)
        Me.Label343.AutoSize = True
        flw0.Controls.Add(Me.Label343)
        Me.Label347.AutoSize = True
        flw0.Controls.Add(Me.Label347)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80QQBAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80QQBAllowable)
        flw0.SetFlowBreak(Me.txt80QQBAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80QQBAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80QQBAmt)
        flw0.SetFlowBreak(Me.txt80QQBAmt, True)
        Me.Label346.AutoSize = True
        flw0.Controls.Add(Me.Label346)
        Me.Label345.AutoSize = True
        flw0.Controls.Add(Me.Label345)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80RRBAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80RRBAllowable)
        flw0.SetFlowBreak(Me.txt80RRBAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80RRBAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80RRBAmt)
        flw0.SetFlowBreak(Me.txt80RRBAmt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80UAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80UAllowable)
        flw0.SetFlowBreak(Me.txt80UAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80UAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80UAmt)
        flw0.SetFlowBreak(Me.txt80UAmt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo80UType", .AutoSize = True})
        flw0.Controls.Add(Me.cbo80UType)
        flw0.SetFlowBreak(Me.cbo80UType, True)
        Me.Label349.AutoSize = True
        flw0.Controls.Add(Me.Label349)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80TTAAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80TTAAllowable)
        flw0.SetFlowBreak(Me.txt80TTAAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80TTAAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80TTAAmt)
        flw0.SetFlowBreak(Me.txt80TTAAmt, True)
        Me.Label348.AutoSize = True
        flw0.Controls.Add(Me.Label348)
        Me.Label180.AutoSize = True
        flw0.Controls.Add(Me.Label180)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOtherExemptDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprOtherExemptDetails)
        flw0.SetFlowBreak(Me.sprOtherExemptDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboCapacity", .AutoSize = True})
        flw0.Controls.Add(Me.cboCapacity)
        flw0.SetFlowBreak(Me.cboCapacity, True)
        Me.Label350.AutoSize = True
        flw0.Controls.Add(Me.Label350)
        Me.Label297.AutoSize = True
        flw0.Controls.Add(Me.Label297)
        Me.Label177.AutoSize = True
        flw0.Controls.Add(Me.Label177)
        Me.Label138.AutoSize = True
        flw0.Controls.Add(Me.Label138)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSIincTot", .AutoSize = True})
        flw0.Controls.Add(Me.txtSIincTot)
        flw0.SetFlowBreak(Me.txtSIincTot, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSaveToComputation", .AutoSize = True})
        flw0.Controls.Add(Me.btnSaveToComputation)
        flw0.SetFlowBreak(Me.btnSaveToComputation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSubResident", .AutoSize = True})
        flw0.Controls.Add(Me.cboSubResident)
        flw0.SetFlowBreak(Me.cboSubResident, True)
        Me.Label351.AutoSize = True
        flw0.Controls.Add(Me.Label351)
        Me.Label352.AutoSize = True
        flw0.Controls.Add(Me.Label352)
        Me.Label354.AutoSize = True
        flw0.Controls.Add(Me.Label354)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNonResTIN", .AutoSize = True})
        flw0.Controls.Add(Me.txtNonResTIN)
        flw0.SetFlowBreak(Me.txtNonResTIN, True)
        Me.Label353.AutoSize = True
        flw0.Controls.Add(Me.Label353)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbnonResident", .AutoSize = True})
        flw0.Controls.Add(Me.grbnonResident)
        flw0.SetFlowBreak(Me.grbnonResident, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNonResPeriod", .AutoSize = True})
        flw0.Controls.Add(Me.txtNonResPeriod)
        flw0.SetFlowBreak(Me.txtNonResPeriod, True)
        Me.Label355.AutoSize = True
        flw0.Controls.Add(Me.Label355)
        Me.Label356.AutoSize = True
        flw0.Controls.Add(Me.Label356)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNonResTIN2", .AutoSize = True})
        flw0.Controls.Add(Me.txtNonResTIN2)
        flw0.SetFlowBreak(Me.txtNonResTIN2, True)
        Me.Label357.AutoSize = True
        flw0.Controls.Add(Me.Label357)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDirector", .AutoSize = True})
        flw0.Controls.Add(Me.sprDirector)
        flw0.SetFlowBreak(Me.sprDirector, True)
        Me.Label358.AutoSize = True
        flw0.Controls.Add(Me.Label358)
        Me.Label359.AutoSize = True
        flw0.Controls.Add(Me.Label359)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprUnlisted", .AutoSize = True})
        flw0.Controls.Add(Me.sprUnlisted)
        flw0.SetFlowBreak(Me.sprUnlisted, True)
        Me.Label360.AutoSize = True
        flw0.Controls.Add(Me.Label360)
        Me.Label361.AutoSize = True
        flw0.Controls.Add(Me.Label361)
        Me.Label368.AutoSize = True
        flw0.Controls.Add(Me.Label368)
        Me.Label367.AutoSize = True
        flw0.Controls.Add(Me.Label367)
        Me.Label365.AutoSize = True
        flw0.Controls.Add(Me.Label365)
        Me.Label364.AutoSize = True
        flw0.Controls.Add(Me.Label364)
        Me.Label363.AutoSize = True
        flw0.Controls.Add(Me.Label363)
        Me.Label362.AutoSize = True
        flw0.Controls.Add(Me.Label362)
        Me.Label373.AutoSize = True
        flw0.Controls.Add(Me.Label373)
        Me.Label372.AutoSize = True
        flw0.Controls.Add(Me.Label372)
        Me.Label371.AutoSize = True
        flw0.Controls.Add(Me.Label371)
        Me.Label370.AutoSize = True
        flw0.Controls.Add(Me.Label370)
        Me.Label369.AutoSize = True
        flw0.Controls.Add(Me.Label369)
        Me.Label366.AutoSize = True
        flw0.Controls.Add(Me.Label366)
        Me.Label374.AutoSize = True
        flw0.Controls.Add(Me.Label374)
        Me.Label375.AutoSize = True
        flw0.Controls.Add(Me.Label375)
        Me.Label377.AutoSize = True
        flw0.Controls.Add(Me.Label377)
        Me.Label376.AutoSize = True
        flw0.Controls.Add(Me.Label376)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSPFTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSPFTax)
        flw0.SetFlowBreak(Me.txtOSPFTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSPFIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSPFIncome)
        flw0.SetFlowBreak(Me.txtOSPFIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSPFAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSPFAY)
        flw0.SetFlowBreak(Me.txtOSPFAY, True)
        Me.Label378.AutoSize = True
        flw0.Controls.Add(Me.Label378)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOSSI", .AutoSize = True})
        flw0.Controls.Add(Me.sprOSSI)
        flw0.SetFlowBreak(Me.sprOSSI, True)
        Me.Label163.AutoSize = True
        flw0.Controls.Add(Me.Label163)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTot562x", .AutoSize = True})
        flw0.Controls.Add(Me.txtTot562x)
        flw0.SetFlowBreak(Me.txtTot562x, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSTotSI", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSTotSI)
        flw0.SetFlowBreak(Me.txtOSTotSI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS69D", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS69D)
        flw0.SetFlowBreak(Me.txtOS69D, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS_SI_PassIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS_SI_PassIncome)
        flw0.SetFlowBreak(Me.txtOS_SI_PassIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSOthers", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSOthers)
        flw0.SetFlowBreak(Me.txtOSOthers, True)
        Me.Label149.AutoSize = True
        flw0.Controls.Add(Me.Label149)
        Me.Label175.AutoSize = True
        flw0.Controls.Add(Me.Label175)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80TTBAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txt80TTBAllowable)
        flw0.SetFlowBreak(Me.txt80TTBAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt80TTBAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txt80TTBAmt)
        flw0.SetFlowBreak(Me.txt80TTBAmt, True)
        Me.Label235.AutoSize = True
        flw0.Controls.Add(Me.Label235)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthDonationC", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthDonationC)
        flw0.SetFlowBreak(Me.txtOthDonationC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCashDonationC", .AutoSize = True})
        flw0.Controls.Add(Me.txtCashDonationC)
        flw0.SetFlowBreak(Me.txtCashDonationC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCashDonationB", .AutoSize = True})
        flw0.Controls.Add(Me.txtCashDonationB)
        flw0.SetFlowBreak(Me.txtCashDonationB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthDonationB", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthDonationB)
        flw0.SetFlowBreak(Me.txtOthDonationB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthDonationA", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthDonationA)
        flw0.SetFlowBreak(Me.txtOthDonationA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCashDonationA", .AutoSize = True})
        flw0.Controls.Add(Me.txtCashDonationA)
        flw0.SetFlowBreak(Me.txtCashDonationA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprEIagri", .AutoSize = True})
        flw0.Controls.Add(Me.sprEIagri)
        flw0.SetFlowBreak(Me.sprEIagri, True)
        Me.Label188.AutoSize = True
        flw0.Controls.Add(Me.Label188)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprEmtDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.sprEmtDTAA)
        flw0.SetFlowBreak(Me.sprEmtDTAA, True)
        Me.Label236.AutoSize = True
        flw0.Controls.Add(Me.Label236)
        Me.Label293.AutoSize = True
        flw0.Controls.Add(Me.Label293)
        Me.Label381.AutoSize = True
        flw0.Controls.Add(Me.Label381)
        Me.Label380.AutoSize = True
        flw0.Controls.Add(Me.Label380)
        Me.Label379.AutoSize = True
        flw0.Controls.Add(Me.Label379)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchAMTC", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchAMTC)
        flw0.SetFlowBreak(Me.sprSchAMTC, True)
        Me.Label294.AutoSize = True
        flw0.Controls.Add(Me.Label294)
        Me.Label295.AutoSize = True
        flw0.Controls.Add(Me.Label295)
        Me.Label384.AutoSize = True
        flw0.Controls.Add(Me.Label384)
        Me.Label383.AutoSize = True
        flw0.Controls.Add(Me.Label383)
        Me.Label382.AutoSize = True
        flw0.Controls.Add(Me.Label382)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAMTJC", .AutoSize = True})
        flw0.Controls.Add(Me.txtAMTJC)
        flw0.SetFlowBreak(Me.txtAMTJC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAMTTotAdj", .AutoSize = True})
        flw0.Controls.Add(Me.txtAMTTotAdj)
        flw0.SetFlowBreak(Me.txtAMTTotAdj, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAMTAdj", .AutoSize = True})
        flw0.Controls.Add(Me.txtAMTAdj)
        flw0.SetFlowBreak(Me.txtAMTAdj, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAMTTotInc", .AutoSize = True})
        flw0.Controls.Add(Me.txtAMTTotInc)
        flw0.SetFlowBreak(Me.txtAMTTotInc, True)
        Me.Label385.AutoSize = True
        flw0.Controls.Add(Me.Label385)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTI115JC", .AutoSize = True})
        flw0.Controls.Add(Me.txtTI115JC)
        flw0.SetFlowBreak(Me.txtTI115JC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedTax)
        flw0.SetFlowBreak(Me.txtdeemedTax, True)
        Me.Label386.AutoSize = True
        flw0.Controls.Add(Me.Label386)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedEducation", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedEducation)
        flw0.SetFlowBreak(Me.txtdeemedEducation, True)
        Me.Label387.AutoSize = True
        flw0.Controls.Add(Me.Label387)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeemedSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeemedSurcharge)
        flw0.SetFlowBreak(Me.txtDeemedSurcharge, True)
        Me.Label388.AutoSize = True
        flw0.Controls.Add(Me.Label388)
        Me.Label389.AutoSize = True
        flw0.Controls.Add(Me.Label389)
        Me.Label392.AutoSize = True
        flw0.Controls.Add(Me.Label392)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPaid115JD", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPaid115JD)
        flw0.SetFlowBreak(Me.txtTaxPaid115JD, True)
        Me.Label391.AutoSize = True
        flw0.Controls.Add(Me.Label391)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTaxPayable", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTaxPayable)
        flw0.SetFlowBreak(Me.txtGrossTaxPayable, True)
        Me.Label390.AutoSize = True
        flw0.Controls.Add(Me.Label390)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayable115JD", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayable115JD)
        flw0.SetFlowBreak(Me.txtTaxPayable115JD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSPassInc", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSPassInc)
        flw0.SetFlowBreak(Me.txtOSPassInc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedIncome)
        flw0.SetFlowBreak(Me.txtdeemedIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHPPassInc", .AutoSize = True})
        flw0.Controls.Add(Me.txtHPPassInc)
        flw0.SetFlowBreak(Me.txtHPPassInc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHPArrears", .AutoSize = True})
        flw0.Controls.Add(Me.txtHPArrears)
        flw0.SetFlowBreak(Me.txtHPArrears, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GGA", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GGA)
        flw0.SetFlowBreak(Me.spr80GGA, True)
        Me.Label139.AutoSize = True
        flw0.Controls.Add(Me.Label139)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboRepCapacity", .AutoSize = True})
        flw0.Controls.Add(Me.cboRepCapacity)
        flw0.SetFlowBreak(Me.cboRepCapacity, True)
        Me.Label140.AutoSize = True
        flw0.Controls.Add(Me.Label140)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExemptDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtExemptDTAA)
        flw0.SetFlowBreak(Me.txtExemptDTAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExemptPass", .AutoSize = True})
        flw0.Controls.Add(Me.txtExemptPass)
        flw0.SetFlowBreak(Me.txtExemptPass, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOSAccruDtls", .AutoSize = True})
        flw0.Controls.Add(Me.sprOSAccruDtls)
        flw0.SetFlowBreak(Me.sprOSAccruDtls, True)
        Me.Label315.AutoSize = True
        flw0.Controls.Add(Me.Label315)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchITR2FA2", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchITR2FA2)
        flw0.SetFlowBreak(Me.sprSchITR2FA2, True)
        Me.Label111.AutoSize = True
        flw0.Controls.Add(Me.Label111)
        Me.Label316.AutoSize = True
        flw0.Controls.Add(Me.Label316)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchITR2FA3", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchITR2FA3)
        flw0.SetFlowBreak(Me.sprSchITR2FA3, True)
        Me.Label393.AutoSize = True
        flw0.Controls.Add(Me.Label393)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchITR2FA4", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchITR2FA4)
        flw0.SetFlowBreak(Me.sprSchITR2FA4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprLTCGBuyer", .AutoSize = True})
        flw0.Controls.Add(Me.sprLTCGBuyer)
        flw0.SetFlowBreak(Me.sprLTCGBuyer, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbLTCGBuyer", .AutoSize = True})
        flw0.Controls.Add(Me.grbLTCGBuyer)
        flw0.SetFlowBreak(Me.grbLTCGBuyer, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnCGBuyer", .AutoSize = True})
        flw0.Controls.Add(Me.btnCGBuyer)
        flw0.SetFlowBreak(Me.btnCGBuyer, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbSTCGBuyer", .AutoSize = True})
        flw0.Controls.Add(Me.grbSTCGBuyer)
        flw0.SetFlowBreak(Me.grbSTCGBuyer, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSTCGLand", .AutoSize = True})
        flw0.Controls.Add(Me.btnSTCGLand)
        flw0.SetFlowBreak(Me.btnSTCGLand, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCGBuyer", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCGBuyer)
        flw0.SetFlowBreak(Me.sprSTCGBuyer, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalGrossSalary", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalGrossSalary)
        flw0.SetFlowBreak(Me.txtTotalGrossSalary, True)
        Me.Label16.AutoSize = True
        flw0.Controls.Add(Me.Label16)
        Me.Label23.AutoSize = True
        flw0.Controls.Add(Me.Label23)
        Me.Label6.AutoSize = True
        flw0.Controls.Add(Me.Label6)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetSalary", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetSalary)
        flw0.SetFlowBreak(Me.txtNetSalary, True)
        Me.Label396.AutoSize = True
        flw0.Controls.Add(Me.Label396)
        Me.Label395.AutoSize = True
        flw0.Controls.Add(Me.Label395)
        Me.Label394.AutoSize = True
        flw0.Controls.Add(Me.Label394)
        Me.Label231.AutoSize = True
        flw0.Controls.Add(Me.Label231)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductionUS16", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductionUS16)
        flw0.SetFlowBreak(Me.txtDeductionUS16, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSal16ii", .AutoSize = True})
        flw0.Controls.Add(Me.txtSal16ii)
        flw0.SetFlowBreak(Me.txtSal16ii, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSal16iii", .AutoSize = True})
        flw0.Controls.Add(Me.txtSal16iii)
        flw0.SetFlowBreak(Me.txtSal16iii, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSal16ia", .AutoSize = True})
        flw0.Controls.Add(Me.txtSal16ia)
        flw0.SetFlowBreak(Me.txtSal16ia, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbSal171", .AutoSize = True})
        flw0.Controls.Add(Me.grbSal171)
        flw0.SetFlowBreak(Me.grbSal171, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprsal171", .AutoSize = True})
        flw0.Controls.Add(Me.sprsal171)
        flw0.SetFlowBreak(Me.sprsal171, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSal171", .AutoSize = True})
        flw0.Controls.Add(Me.btnSal171)
        flw0.SetFlowBreak(Me.btnSal171, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbSal172", .AutoSize = True})
        flw0.Controls.Add(Me.grbSal172)
        flw0.SetFlowBreak(Me.grbSal172, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSal172", .AutoSize = True})
        flw0.Controls.Add(Me.btnSal172)
        flw0.SetFlowBreak(Me.btnSal172, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSal172", .AutoSize = True})
        flw0.Controls.Add(Me.sprSal172)
        flw0.SetFlowBreak(Me.sprSal172, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbSal173", .AutoSize = True})
        flw0.Controls.Add(Me.grbSal173)
        flw0.SetFlowBreak(Me.grbSal173, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSal173", .AutoSize = True})
        flw0.Controls.Add(Me.btnSal173)
        flw0.SetFlowBreak(Me.btnSal173, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSal173", .AutoSize = True})
        flw0.Controls.Add(Me.sprSal173)
        flw0.SetFlowBreak(Me.sprSal173, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCGLand", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCGLand)
        flw0.SetFlowBreak(Me.sprSTCGLand, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprLTCGLand", .AutoSize = True})
        flw0.Controls.Add(Me.sprLTCGLand)
        flw0.SetFlowBreak(Me.sprLTCGLand, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG1)
        flw0.SetFlowBreak(Me.pnlLTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG1)
        flw0.SetFlowBreak(Me.btnLTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprLTCGDeduct1", .AutoSize = True})
        flw0.Controls.Add(Me.sprLTCGDeduct1)
        flw0.SetFlowBreak(Me.sprLTCGDeduct1, True)
        Me.LinkLabel1.AutoSize = True
        flw0.Controls.Add(Me.LinkLabel1)
        Me.Label130.AutoSize = True
        flw0.Controls.Add(Me.Label130)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54EE", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54EE)
        flw0.SetFlowBreak(Me.txtTotalDeduction54EE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54EE", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54EE)
        flw0.SetFlowBreak(Me.sprCGDeduction54EE, True)
        Me.Label131.AutoSize = True
        flw0.Controls.Add(Me.Label131)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTRPIDNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtTRPIDNo)
        flw0.SetFlowBreak(Me.txtTRPIDNo, True)
        Me.Label134.AutoSize = True
        flw0.Controls.Add(Me.Label134)
        Me.Label133.AutoSize = True
        flw0.Controls.Add(Me.Label133)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskFormDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskFormDate)
        flw0.SetFlowBreak(Me.mskFormDate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTRPAmount", .AutoSize = True})
        flw0.Controls.Add(Me.txtTRPAmount)
        flw0.SetFlowBreak(Me.txtTRPAmount, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSalary", .AutoSize = True})
        flw0.Controls.Add(Me.sprSalary)
        flw0.SetFlowBreak(Me.sprSalary, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSalaryIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSalaryIncome)
        flw0.SetFlowBreak(Me.txtSalaryIncome, True)
        Me.Label136.AutoSize = True
        flw0.Controls.Add(Me.Label136)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHousePropIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtHousePropIncome)
        flw0.SetFlowBreak(Me.txtHousePropIncome, True)
        Me.Label137.AutoSize = True
        flw0.Controls.Add(Me.Label137)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalInterestPayable", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalInterestPayable)
        flw0.SetFlowBreak(Me.txtTotalInterestPayable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal30Perct", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal30Perct)
        flw0.SetFlowBreak(Me.txtTotal30Perct, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalBalance", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalBalance)
        flw0.SetFlowBreak(Me.txtTotalBalance, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalHousePropIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalHousePropIncome)
        flw0.SetFlowBreak(Me.txtTotalHousePropIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalHPIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalHPIncome)
        flw0.SetFlowBreak(Me.txtTotalHPIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalBPlusC", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalBPlusC)
        flw0.SetFlowBreak(Me.txtTotalBPlusC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxesPaidToLA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxesPaidToLA)
        flw0.SetFlowBreak(Me.txtTaxesPaidToLA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRentUnrealised", .AutoSize = True})
        flw0.Controls.Add(Me.txtRentUnrealised)
        flw0.SetFlowBreak(Me.txtRentUnrealised, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAnnualLetableValue", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAnnualLetableValue)
        flw0.SetFlowBreak(Me.txtTotalAnnualLetableValue, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cmdDetailsOfCoOwner", .AutoSize = True})
        flw0.Controls.Add(Me.cmdDetailsOfCoOwner)
        flw0.SetFlowBreak(Me.cmdDetailsOfCoOwner, True)
        Me.Label144.AutoSize = True
        flw0.Controls.Add(Me.Label144)
        Me.Label152.AutoSize = True
        flw0.Controls.Add(Me.Label152)
        Me.Label151.AutoSize = True
        flw0.Controls.Add(Me.Label151)
        Me.Label150.AutoSize = True
        flw0.Controls.Add(Me.Label150)
        Me.Label148.AutoSize = True
        flw0.Controls.Add(Me.Label148)
        Me.Label147.AutoSize = True
        flw0.Controls.Add(Me.Label147)
        Me.Label146.AutoSize = True
        flw0.Controls.Add(Me.Label146)
        Me.Label145.AutoSize = True
        flw0.Controls.Add(Me.Label145)
        Me.Label154.AutoSize = True
        flw0.Controls.Add(Me.Label154)
        Me.Label153.AutoSize = True
        flw0.Controls.Add(Me.Label153)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOSOther", .AutoSize = True})
        flw0.Controls.Add(Me.sprOSOther)
        flw0.SetFlowBreak(Me.sprOSOther, True)
        Me.Label161.AutoSize = True
        flw0.Controls.Add(Me.Label161)
        Me.Label160.AutoSize = True
        flw0.Controls.Add(Me.Label160)
        Me.Label159.AutoSize = True
        flw0.Controls.Add(Me.Label159)
        Me.Label158.AutoSize = True
        flw0.Controls.Add(Me.Label158)
        Me.Label157.AutoSize = True
        flw0.Controls.Add(Me.Label157)
        Me.Label156.AutoSize = True
        flw0.Controls.Add(Me.Label156)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRentalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtRentalIncome)
        flw0.SetFlowBreak(Me.txtRentalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInterestIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtInterestIncome)
        flw0.SetFlowBreak(Me.txtInterestIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDividendsIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtDividendsIncome)
        flw0.SetFlowBreak(Me.txtDividendsIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherGrossIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherGrossIncome)
        flw0.SetFlowBreak(Me.txtOtherGrossIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCurrYearSetoff", .AutoSize = True})
        flw0.Controls.Add(Me.sprCurrYearSetoff)
        flw0.SetFlowBreak(Me.sprCurrYearSetoff, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSetoffBfLosses", .AutoSize = True})
        flw0.Controls.Add(Me.sprSetoffBfLosses)
        flw0.SetFlowBreak(Me.sprSetoffBfLosses, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction)
        flw0.SetFlowBreak(Me.txtTotalDeduction, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtScheduleAL", .AutoSize = True})
        flw0.Controls.Add(Me.txtScheduleAL)
        flw0.SetFlowBreak(Me.txtScheduleAL, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBfCfLosses", .AutoSize = True})
        flw0.Controls.Add(Me.sprBfCfLosses)
        flw0.SetFlowBreak(Me.sprBfCfLosses, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GB", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GB)
        flw0.SetFlowBreak(Me.spr80GB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GA", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GA)
        flw0.SetFlowBreak(Me.spr80GA, True)
        Me.Label185.AutoSize = True
        flw0.Controls.Add(Me.Label185)
        Me.Label184.AutoSize = True
        flw0.Controls.Add(Me.Label184)
        Me.Label183.AutoSize = True
        flw0.Controls.Add(Me.Label183)
        Me.Label182.AutoSize = True
        flw0.Controls.Add(Me.Label182)
        Me.Label181.AutoSize = True
        flw0.Controls.Add(Me.Label181)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GD", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GD)
        flw0.SetFlowBreak(Me.spr80GD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80GC", .AutoSize = True})
        flw0.Controls.Add(Me.spr80GC)
        flw0.SetFlowBreak(Me.spr80GC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDonations", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDonations)
        flw0.SetFlowBreak(Me.txtTotalDonations, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtDonationD", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtDonationD)
        flw0.SetFlowBreak(Me.txtAmtDonationD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtDonationC", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtDonationC)
        flw0.SetFlowBreak(Me.txtAmtDonationC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtDonationB", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtDonationB)
        flw0.SetFlowBreak(Me.txtAmtDonationB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtDonationA", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtDonationA)
        flw0.SetFlowBreak(Me.txtAmtDonationA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprMinorIncome", .AutoSize = True})
        flw0.Controls.Add(Me.sprMinorIncome)
        flw0.SetFlowBreak(Me.sprMinorIncome, True)
        Me.Label194.AutoSize = True
        flw0.Controls.Add(Me.Label194)
        Me.Label193.AutoSize = True
        flw0.Controls.Add(Me.Label193)
        Me.Label187.AutoSize = True
        flw0.Controls.Add(Me.Label187)
        Me.Label186.AutoSize = True
        flw0.Controls.Add(Me.Label186)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS16", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS16)
        flw0.SetFlowBreak(Me.sprTDS16, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAdvanceTax", .AutoSize = True})
        flw0.Controls.Add(Me.sprAdvanceTax)
        flw0.SetFlowBreak(Me.sprAdvanceTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTDS16", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTDS16)
        flw0.SetFlowBreak(Me.txtTotalTDS16, True)
        Me.Label195.AutoSize = True
        flw0.Controls.Add(Me.Label195)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTDS16A", .AutoSize = True})
        flw0.Controls.Add(Me.txtTDS16A)
        flw0.SetFlowBreak(Me.txtTDS16A, True)
        Me.Label196.AutoSize = True
        flw0.Controls.Add(Me.Label196)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS16A", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS16A)
        flw0.SetFlowBreak(Me.sprTDS16A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtELgAmtDonationA", .AutoSize = True})
        flw0.Controls.Add(Me.txtELgAmtDonationA)
        flw0.SetFlowBreak(Me.txtELgAmtDonationA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtELgAmtDonationD", .AutoSize = True})
        flw0.Controls.Add(Me.txtELgAmtDonationD)
        flw0.SetFlowBreak(Me.txtELgAmtDonationD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief89", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief89)
        flw0.SetFlowBreak(Me.txtRelief89, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayableOnTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayableOnTotalIncome)
        flw0.SetFlowBreak(Me.txtTaxPayableOnTotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRebate", .AutoSize = True})
        flw0.Controls.Add(Me.txtRebate)
        flw0.SetFlowBreak(Me.txtRebate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNormalRateTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtNormalRateTax)
        flw0.SetFlowBreak(Me.txtNormalRateTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEduCess", .AutoSize = True})
        flw0.Controls.Add(Me.txtEduCess)
        flw0.SetFlowBreak(Me.txtEduCess, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtELgAmtDonationC", .AutoSize = True})
        flw0.Controls.Add(Me.txtELgAmtDonationC)
        flw0.SetFlowBreak(Me.txtELgAmtDonationC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtELgAmtDonationB", .AutoSize = True})
        flw0.Controls.Add(Me.txtELgAmtDonationB)
        flw0.SetFlowBreak(Me.txtELgAmtDonationB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprIncChargebleIT3", .AutoSize = True})
        flw0.Controls.Add(Me.sprIncChargebleIT3)
        flw0.SetFlowBreak(Me.sprIncChargebleIT3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtISchEITotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtISchEITotal)
        flw0.SetFlowBreak(Me.txtISchEITotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchdSITotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchdSITotal)
        flw0.SetFlowBreak(Me.txtSchdSITotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchdFSI", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchdFSI)
        flw0.SetFlowBreak(Me.sprITR2SchdFSI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotIncDTANotAppl", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotIncDTANotAppl)
        flw0.SetFlowBreak(Me.txtTotIncDTANotAppl, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotIncDTAAppl", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotIncDTAAppl)
        flw0.SetFlowBreak(Me.txtTotIncDTAAppl, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchdT", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchdT)
        flw0.SetFlowBreak(Me.sprSchdT, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchdTR", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchdTR)
        flw0.SetFlowBreak(Me.sprITR2SchdTR, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchITR2FAA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchITR2FAA)
        flw0.SetFlowBreak(Me.sprSchITR2FAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAB", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAB)
        flw0.SetFlowBreak(Me.sprITR2SchFAB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAC", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAC)
        flw0.SetFlowBreak(Me.sprITR2SchFAC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAD", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAD)
        flw0.SetFlowBreak(Me.sprITR2SchFAD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAE", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAE)
        flw0.SetFlowBreak(Me.sprITR2SchFAE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAF", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAF)
        flw0.SetFlowBreak(Me.sprITR2SchFAF, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSch5A", .AutoSize = True})
        flw0.Controls.Add(Me.cboSch5A)
        flw0.SetFlowBreak(Me.cboSch5A, True)
        Me.Label220.AutoSize = True
        flw0.Controls.Add(Me.Label220)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2Sch5A", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2Sch5A)
        flw0.SetFlowBreak(Me.sprITR2Sch5A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grpITR2CoOwnProperty", .AutoSize = True})
        flw0.Controls.Add(Me.grpITR2CoOwnProperty)
        flw0.SetFlowBreak(Me.grpITR2CoOwnProperty, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2CoOwnerProp", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2CoOwnerProp)
        flw0.SetFlowBreak(Me.sprITR2CoOwnerProp, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalElgDonation", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalElgDonation)
        flw0.SetFlowBreak(Me.txtTotalElgDonation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChargableSal", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChargableSal)
        flw0.SetFlowBreak(Me.txtIncChargableSal, True)
        Me.Label221.AutoSize = True
        flw0.Controls.Add(Me.Label221)
        Me.Label219.AutoSize = True
        flw0.Controls.Add(Me.Label219)
        Me.Label218.AutoSize = True
        flw0.Controls.Add(Me.Label218)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtZipCode", .AutoSize = True})
        flw0.Controls.Add(Me.txtZipCode)
        flw0.SetFlowBreak(Me.txtZipCode, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAadharId", .AutoSize = True})
        flw0.Controls.Add(Me.txtAadharId)
        flw0.SetFlowBreak(Me.txtAadharId, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboBenefitUs115HFlg", .AutoSize = True})
        flw0.Controls.Add(Me.cboBenefitUs115HFlg)
        flw0.SetFlowBreak(Me.cboBenefitUs115HFlg, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchSITotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchSITotalIncome)
        flw0.SetFlowBreak(Me.txtSchSITotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSplRateTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtSplRateTax)
        flw0.SetFlowBreak(Me.txtSplRateTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFullName", .AutoSize = True})
        flw0.Controls.Add(Me.txtFullName)
        flw0.SetFlowBreak(Me.txtFullName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTaxRefund", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTaxRefund)
        flw0.SetFlowBreak(Me.txtTotalTaxRefund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxReliefAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxReliefAY)
        flw0.SetFlowBreak(Me.txtTaxReliefAY, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboYNOutsideIndia", .AutoSize = True})
        flw0.Controls.Add(Me.cboYNOutsideIndia)
        flw0.SetFlowBreak(Me.cboYNOutsideIndia, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTxReliefUS90A", .AutoSize = True})
        flw0.Controls.Add(Me.txtTxReliefUS90A)
        flw0.SetFlowBreak(Me.txtTxReliefUS90A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotTaxOnFSI", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotTaxOnFSI)
        flw0.SetFlowBreak(Me.txtTotTaxOnFSI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGAppRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGAppRate)
        flw0.SetFlowBreak(Me.txtSTCGAppRate, True)
        Me.Label222.AutoSize = True
        flw0.Controls.Add(Me.Label222)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPybleOnRebate", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPybleOnRebate)
        flw0.SetFlowBreak(Me.txtTaxPybleOnRebate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRebate87A", .AutoSize = True})
        flw0.Controls.Add(Me.txtRebate87A)
        flw0.SetFlowBreak(Me.txtRebate87A, True)
        Me.Label226.AutoSize = True
        flw0.Controls.Add(Me.Label226)
        Me.Label225.AutoSize = True
        flw0.Controls.Add(Me.Label225)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtSurcharge)
        flw0.SetFlowBreak(Me.txtSurcharge, True)
        Me.Label227.AutoSize = True
        flw0.Controls.Add(Me.Label227)
        Me.Label232.AutoSize = True
        flw0.Controls.Add(Me.Label232)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChrgAtSpecialRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChrgAtSpecialRate)
        flw0.SetFlowBreak(Me.txtIncChrgAtSpecialRate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtWinningFromLotteries", .AutoSize = True})
        flw0.Controls.Add(Me.txtWinningFromLotteries)
        flw0.SetFlowBreak(Me.txtWinningFromLotteries, True)
        Me.Label233.AutoSize = True
        flw0.Controls.Add(Me.Label233)
        Me.lblITR.AutoSize = True
        flw0.Controls.Add(Me.lblITR)
        Me.lblFillFrom.AutoSize = True
        flw0.Controls.Add(Me.lblFillFrom)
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
        Me.Label33.AutoSize = True
        flw0.Controls.Add(Me.Label33)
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
        Me.Label32.AutoSize = True
        flw0.Controls.Add(Me.Label32)
        Me.Label190.AutoSize = True
        flw0.Controls.Add(Me.Label190)
        Me.Label31.AutoSize = True
        flw0.Controls.Add(Me.Label31)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboReturnCode", .AutoSize = True})
        flw0.Controls.Add(Me.cboReturnCode)
        flw0.SetFlowBreak(Me.cboReturnCode, True)
        Me.Label30.AutoSize = True
        flw0.Controls.Add(Me.Label30)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress4", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress4)
        flw0.SetFlowBreak(Me.txtAddress4, True)
        Me.Label12.AutoSize = True
        flw0.Controls.Add(Me.Label12)
        Me.Label22.AutoSize = True
        flw0.Controls.Add(Me.Label22)
        Me.Label13.AutoSize = True
        flw0.Controls.Add(Me.Label13)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboState", .AutoSize = True})
        flw0.Controls.Add(Me.cboState)
        flw0.SetFlowBreak(Me.cboState, True)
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
        Me.Label34.AutoSize = True
        flw0.Controls.Add(Me.Label34)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal)
        flw0.SetFlowBreak(Me.txtTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLossesOfCrYear", .AutoSize = True})
        flw0.Controls.Add(Me.txtLossesOfCrYear)
        flw0.SetFlowBreak(Me.txtLossesOfCrYear, True)
        Me.Label53.AutoSize = True
        flw0.Controls.Add(Me.Label53)
        Me.Label21.AutoSize = True
        flw0.Controls.Add(Me.Label21)
        Me.Label62.AutoSize = True
        flw0.Controls.Add(Me.Label62)
        Me.Label64.AutoSize = True
        flw0.Controls.Add(Me.Label64)
        Me.Label63.AutoSize = True
        flw0.Controls.Add(Me.Label63)
        Me.Label65.AutoSize = True
        flw0.Controls.Add(Me.Label65)
        Me.Label66.AutoSize = True
        flw0.Controls.Add(Me.Label66)
        Me.Label67.AutoSize = True
        flw0.Controls.Add(Me.Label67)
        Me.Label68.AutoSize = True
        flw0.Controls.Add(Me.Label68)
        Me.Label69.AutoSize = True
        flw0.Controls.Add(Me.Label69)
        Me.Label70.AutoSize = True
        flw0.Controls.Add(Me.Label70)
        Me.Label71.AutoSize = True
        flw0.Controls.Add(Me.Label71)
        Me.Label72.AutoSize = True
        flw0.Controls.Add(Me.Label72)
        Me.Label73.AutoSize = True
        flw0.Controls.Add(Me.Label73)
        Me.Label75.AutoSize = True
        flw0.Controls.Add(Me.Label75)
        Me.Label74.AutoSize = True
        flw0.Controls.Add(Me.Label74)
        Me.Label76.AutoSize = True
        flw0.Controls.Add(Me.Label76)
        Me.Label3.AutoSize = True
        flw0.Controls.Add(Me.Label3)
        Me.Label77.AutoSize = True
        flw0.Controls.Add(Me.Label77)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeductClaim", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeductClaim)
        flw0.SetFlowBreak(Me.txtTotalDeductClaim, True)
        Me.Label78.AutoSize = True
        flw0.Controls.Add(Me.Label78)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalCG)
        flw0.SetFlowBreak(Me.txtTotalCG, True)
        Me.Label96.AutoSize = True
        flw0.Controls.Add(Me.Label96)
        Me.Label79.AutoSize = True
        flw0.Controls.Add(Me.Label79)
        Me.Label108.AutoSize = True
        flw0.Controls.Add(Me.Label108)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAdvanceTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAdvanceTax)
        flw0.SetFlowBreak(Me.txtTotalAdvanceTax, True)
        Me.Label109.AutoSize = True
        flw0.Controls.Add(Me.Label109)
        Me.Label113.AutoSize = True
        flw0.Controls.Add(Me.Label113)
        Me.Label114.AutoSize = True
        flw0.Controls.Add(Me.Label114)
        Me.Label115.AutoSize = True
        flw0.Controls.Add(Me.Label115)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboTR", .AutoSize = True})
        flw0.Controls.Add(Me.cboTR)
        flw0.SetFlowBreak(Me.cboTR, True)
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
        Me.Label124.AutoSize = True
        flw0.Controls.Add(Me.Label124)
        Me.Label125.AutoSize = True
        flw0.Controls.Add(Me.Label125)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalLTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalLTCG)
        flw0.SetFlowBreak(Me.txtTotalLTCG, True)
        Me.Label126.AutoSize = True
        flw0.Controls.Add(Me.Label126)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalCGSTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalCGSTCG)
        flw0.SetFlowBreak(Me.txtTotalCGSTCG, True)
        Me.Label127.AutoSize = True
        flw0.Controls.Add(Me.Label127)
        Me.Label128.AutoSize = True
        flw0.Controls.Add(Me.Label128)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTCSPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTCSPaid)
        flw0.SetFlowBreak(Me.txtTCSPaid, True)
        Me.Label162.AutoSize = True
        flw0.Controls.Add(Me.Label162)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txTownedPropertyValue", .AutoSize = True})
        flw0.Controls.Add(Me.txTownedPropertyValue)
        flw0.SetFlowBreak(Me.txTownedPropertyValue, True)
        Me.Label171.AutoSize = True
        flw0.Controls.Add(Me.Label171)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTCS", .AutoSize = True})
        flw0.Controls.Add(Me.sprTCS)
        flw0.SetFlowBreak(Me.sprTCS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTCS", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTCS)
        flw0.SetFlowBreak(Me.txtTotalTCS, True)
        Me.Label172.AutoSize = True
        flw0.Controls.Add(Me.Label172)
        Me.Label173.AutoSize = True
        flw0.Controls.Add(Me.Label173)
        Me.Label176.AutoSize = True
        flw0.Controls.Add(Me.Label176)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSITAXTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSITAXTotal)
        flw0.SetFlowBreak(Me.txtSITAXTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprValidation", .AutoSize = True})
        flw0.Controls.Add(Me.sprValidation)
        flw0.SetFlowBreak(Me.sprValidation, True)
        Me.Label199.AutoSize = True
        flw0.Controls.Add(Me.Label199)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS26QB", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS26QB)
        flw0.SetFlowBreak(Me.sprTDS26QB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSellerTDS", .AutoSize = True})
        flw0.Controls.Add(Me.txtSellerTDS)
        flw0.SetFlowBreak(Me.txtSellerTDS, True)
        Me.Label197.AutoSize = True
        flw0.Controls.Add(Me.Label197)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIntermediaryCity", .AutoSize = True})
        flw0.Controls.Add(Me.txtIntermediaryCity)
        flw0.SetFlowBreak(Me.txtIntermediaryCity, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIntemediaryName", .AutoSize = True})
        flw0.Controls.Add(Me.txtIntemediaryName)
        flw0.SetFlowBreak(Me.txtIntemediaryName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "chkERI", .AutoSize = True})
        flw0.Controls.Add(Me.chkERI)
        flw0.SetFlowBreak(Me.chkERI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskNoticeDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskNoticeDate)
        flw0.SetFlowBreak(Me.mskNoticeDate, True)
        Me.Label204.AutoSize = True
        flw0.Controls.Add(Me.Label204)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGSetOffLOsses", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGSetOffLOsses)
        flw0.SetFlowBreak(Me.sprCGSetOffLOsses, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAadharNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtAadharNo)
        flw0.SetFlowBreak(Me.txtAadharNo, True)
        Me.Label206.AutoSize = True
        flw0.Controls.Add(Me.Label206)
        Me.Label207.AutoSize = True
        flw0.Controls.Add(Me.Label207)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchBA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchBA)
        flw0.SetFlowBreak(Me.sprSchBA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOS2", .AutoSize = True})
        flw0.Controls.Add(Me.sprOS2)
        flw0.SetFlowBreak(Me.sprOS2, True)
        Me.Label209.AutoSize = True
        flw0.Controls.Add(Me.Label209)
        Me.Label234.AutoSize = True
        flw0.Controls.Add(Me.Label234)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtDTAA)
        flw0.SetFlowBreak(Me.txtDTAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetAgriIncome)
        flw0.SetFlowBreak(Me.txtNetAgriIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUnabsorbedAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtUnabsorbedAgriIncome)
        flw0.SetFlowBreak(Me.txtUnabsorbedAgriIncome, True)
        Me.Label210.AutoSize = True
        flw0.Controls.Add(Me.Label210)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExpenditureIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtExpenditureIncome)
        flw0.SetFlowBreak(Me.txtExpenditureIncome, True)
        Me.Label211.AutoSize = True
        flw0.Controls.Add(Me.Label211)
        Me.Label212.AutoSize = True
        flw0.Controls.Add(Me.Label212)
        Me.Label189.AutoSize = True
        flw0.Controls.Add(Me.Label189)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG)
        flw0.SetFlowBreak(Me.sprSTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprLTCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprLTCG)
        flw0.SetFlowBreak(Me.sprLTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlSTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.pnlSTCG1)
        flw0.SetFlowBreak(Me.pnlSTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.btnSTCG1)
        flw0.SetFlowBreak(Me.btnSTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG1)
        flw0.SetFlowBreak(Me.sprSTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlSTCG2", .AutoSize = True})
        flw0.Controls.Add(Me.pnlSTCG2)
        flw0.SetFlowBreak(Me.pnlSTCG2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG2", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG2)
        flw0.SetFlowBreak(Me.sprSTCG2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSTCG2", .AutoSize = True})
        flw0.Controls.Add(Me.btnSTCG2)
        flw0.SetFlowBreak(Me.btnSTCG2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG7", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG7)
        flw0.SetFlowBreak(Me.pnlLTCG7, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct7", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct7)
        flw0.SetFlowBreak(Me.sprDeduct7, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG7", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG7)
        flw0.SetFlowBreak(Me.btnLTCG7, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG8", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG8)
        flw0.SetFlowBreak(Me.pnlLTCG8, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct8", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct8)
        flw0.SetFlowBreak(Me.sprDeduct8, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG8", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG8)
        flw0.SetFlowBreak(Me.btnLTCG8, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnTenantDetails", .AutoSize = True})
        flw0.Controls.Add(Me.btnTenantDetails)
        flw0.SetFlowBreak(Me.btnTenantDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbTenant", .AutoSize = True})
        flw0.Controls.Add(Me.grbTenant)
        flw0.SetFlowBreak(Me.grbTenant, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTenantDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprTenantDetails)
        flw0.SetFlowBreak(Me.sprTenantDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprHouseProperty", .AutoSize = True})
        flw0.Controls.Add(Me.sprHouseProperty)
        flw0.SetFlowBreak(Me.sprHouseProperty, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAG", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAG)
        flw0.SetFlowBreak(Me.sprITR2SchFAG, True)
        Me.Label174.AutoSize = True
        flw0.Controls.Add(Me.Label174)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeductionAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeductionAllowable)
        flw0.SetFlowBreak(Me.txtTotalDeductionAllowable, True)
        Me.Label200.AutoSize = True
        flw0.Controls.Add(Me.Label200)
        Me.Label198.AutoSize = True
        flw0.Controls.Add(Me.Label198)
        Me.Label112.AutoSize = True
        flw0.Controls.Add(Me.Label112)
        Me.Label141.AutoSize = True
        flw0.Controls.Add(Me.Label141)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchPTIIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchPTIIncome)
        flw0.SetFlowBreak(Me.txtSchPTIIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchPTITDS", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchPTITDS)
        flw0.SetFlowBreak(Me.txtSchPTITDS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPTI", .AutoSize = True})
        flw0.Controls.Add(Me.sprPTI)
        flw0.SetFlowBreak(Me.sprPTI, True)
        Me.Label179.AutoSize = True
        flw0.Controls.Add(Me.Label179)
        Me.Label287.AutoSize = True
        flw0.Controls.Add(Me.Label287)
        Me.Label286.AutoSize = True
        flw0.Controls.Add(Me.Label286)
        Me.Label85.AutoSize = True
        flw0.Controls.Add(Me.Label85)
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
        Me.Label132.AutoSize = True
        flw0.Controls.Add(Me.Label132)
        Me.lblDITLogin.AutoSize = True
        flw0.Controls.Add(Me.lblDITLogin)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotSurcharge)
        flw0.SetFlowBreak(Me.txtTotSurcharge, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSurcharge25per", .AutoSize = True})
        flw0.Controls.Add(Me.txtSurcharge25per)
        flw0.SetFlowBreak(Me.txtSurcharge25per, True)
        Me.Label202.AutoSize = True
        flw0.Controls.Add(Me.Label202)
        Me.Label213.AutoSize = True
        flw0.Controls.Add(Me.Label213)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncomePat", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncomePat)
        flw0.SetFlowBreak(Me.txtIncomePat, True)
        Me.Label214.AutoSize = True
        flw0.Controls.Add(Me.Label214)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDividendIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtDividendIncome)
        flw0.SetFlowBreak(Me.txtDividendIncome, True)
        Me.Label142.AutoSize = True
        flw0.Controls.Add(Me.Label142)
        Me.Label164.AutoSize = True
        flw0.Controls.Add(Me.Label164)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed59", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed59)
        flw0.SetFlowBreak(Me.txtOSDed59, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed58", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed58)
        flw0.SetFlowBreak(Me.txtOSDed58, True)
        Me.Label165.AutoSize = True
        flw0.Controls.Add(Me.Label165)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed59RaceHor", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed59RaceHor)
        flw0.SetFlowBreak(Me.txtOSDed59RaceHor, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed58RaceHor", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed58RaceHor)
        flw0.SetFlowBreak(Me.txtOSDed58RaceHor, True)
        Me.Label167.AutoSize = True
        flw0.Controls.Add(Me.Label167)
        Me.Label168.AutoSize = True
        flw0.Controls.Add(Me.Label168)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtMobileNoCountryCode1", .AutoSize = True})
        flw0.Controls.Add(Me.txtMobileNoCountryCode1)
        flw0.SetFlowBreak(Me.txtMobileNoCountryCode1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtMobileNoCountryCode2", .AutoSize = True})
        flw0.Controls.Add(Me.txtMobileNoCountryCode2)
        flw0.SetFlowBreak(Me.txtMobileNoCountryCode2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGSpecialRateDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGSpecialRateDTAA)
        flw0.SetFlowBreak(Me.txtSTCGSpecialRateDTAA, True)
        Me.Label169.AutoSize = True
        flw0.Controls.Add(Me.Label169)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGSpecialRateDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGSpecialRateDTAA)
        flw0.SetFlowBreak(Me.txtLTCGSpecialRateDTAA, True)
        Me.Label170.AutoSize = True
        flw0.Controls.Add(Me.Label170)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOtherAllowanceDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprOtherAllowanceDetails)
        flw0.SetFlowBreak(Me.sprOtherAllowanceDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalOtherAllowance", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalOtherAllowance)
        flw0.SetFlowBreak(Me.txtTotalOtherAllowance, True)
        Me.Label201.AutoSize = True
        flw0.Controls.Add(Me.Label201)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGSpecialRateIndiaDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGSpecialRateIndiaDTAA)
        flw0.SetFlowBreak(Me.txtSTCGSpecialRateIndiaDTAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGNotChargeableToTaxDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGNotChargeableToTaxDTAA)
        flw0.SetFlowBreak(Me.txtSTCGNotChargeableToTaxDTAA, True)
        Me.Label205.AutoSize = True
        flw0.Controls.Add(Me.Label205)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSTCGDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSTCGDTAA)
        flw0.SetFlowBreak(Me.txtTotalSTCGDTAA, True)
        Me.Label305.AutoSize = True
        flw0.Controls.Add(Me.Label305)
        Me.Label306.AutoSize = True
        flw0.Controls.Add(Me.Label306)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGSpecialRateIndiaDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGSpecialRateIndiaDTAA)
        flw0.SetFlowBreak(Me.txtLTCGSpecialRateIndiaDTAA, True)
        Me.Label308.AutoSize = True
        flw0.Controls.Add(Me.Label308)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGNotChargeableTaxDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGNotChargeableTaxDTAA)
        flw0.SetFlowBreak(Me.txtLTCGNotChargeableTaxDTAA, True)
        Me.Label307.AutoSize = True
        flw0.Controls.Add(Me.Label307)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalLTCGDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalLTCGDTAA)
        flw0.SetFlowBreak(Me.txtTotalLTCGDTAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54)
        flw0.SetFlowBreak(Me.sprCGDeduction54, True)
        Me.Label309.AutoSize = True
        flw0.Controls.Add(Me.Label309)
        Me.Label143.AutoSize = True
        flw0.Controls.Add(Me.Label143)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54)
        flw0.SetFlowBreak(Me.txtTotalDeduction54, True)
        Me.Label311.AutoSize = True
        flw0.Controls.Add(Me.Label311)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54B", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54B)
        flw0.SetFlowBreak(Me.sprCGDeduction54B, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54B", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54B)
        flw0.SetFlowBreak(Me.txtTotalDeduction54B, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54EC", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54EC)
        flw0.SetFlowBreak(Me.sprCGDeduction54EC, True)
        Me.Label313.AutoSize = True
        flw0.Controls.Add(Me.Label313)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54EC", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54EC)
        flw0.SetFlowBreak(Me.txtTotalDeduction54EC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54F", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54F)
        flw0.SetFlowBreak(Me.sprCGDeduction54F, True)
        Me.Label317.AutoSize = True
        flw0.Controls.Add(Me.Label317)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54F", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54F)
        flw0.SetFlowBreak(Me.txtTotalDeduction54F, True)
        Me.Label319.AutoSize = True
        flw0.Controls.Add(Me.Label319)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54GB", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54GB)
        flw0.SetFlowBreak(Me.sprCGDeduction54GB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54GB", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54GB)
        flw0.SetFlowBreak(Me.txtTotalDeduction54GB, True)
        Me.Label321.AutoSize = True
        flw0.Controls.Add(Me.Label321)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRaceHorseIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtRaceHorseIncome)
        flw0.SetFlowBreak(Me.txtRaceHorseIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncSplRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncSplRate)
        flw0.SetFlowBreak(Me.txtIncSplRate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherIncome)
        flw0.SetFlowBreak(Me.txtOtherIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtAgriIncome)
        flw0.SetFlowBreak(Me.txtAgriIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234C", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234C)
        flw0.SetFlowBreak(Me.txtInt234C, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234B", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234B)
        flw0.SetFlowBreak(Me.txtInt234B, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234A", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234A)
        flw0.SetFlowBreak(Me.txtInt234A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTaxLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTaxLiability)
        flw0.SetFlowBreak(Me.txtGrossTaxLiability, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTDSPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTDSPaid)
        flw0.SetFlowBreak(Me.txtTDSPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAdvTaxPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtAdvTaxPaid)
        flw0.SetFlowBreak(Me.txtAdvTaxPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAggregateLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtAggregateLiability)
        flw0.SetFlowBreak(Me.txtAggregateLiability, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalInterest", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalInterest)
        flw0.SetFlowBreak(Me.txtTotalInterest, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetTaxLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetTaxLiability)
        flw0.SetFlowBreak(Me.txtNetTaxLiability, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalRelief", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalRelief)
        flw0.SetFlowBreak(Me.txtTotalRelief, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTaxesPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTaxesPaid)
        flw0.SetFlowBreak(Me.txtTotalTaxesPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSATaxPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtSATaxPaid)
        flw0.SetFlowBreak(Me.txtSATaxPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234F", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234F)
        flw0.SetFlowBreak(Me.txtInt234F, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel3", .AutoSize = True})
        flw0.Controls.Add(Me.Panel3)
        flw0.SetFlowBreak(Me.Panel3, True)
        Me.Label2.AutoSize = True
        flw0.Controls.Add(Me.Label2)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtAY)
        flw0.SetFlowBreak(Me.txtAY, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPrev", .AutoSize = True})
        flw0.Controls.Add(Me.btnPrev)
        flw0.SetFlowBreak(Me.btnPrev, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnNext", .AutoSize = True})
        flw0.Controls.Add(Me.btnNext)
        flw0.SetFlowBreak(Me.btnNext, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel1", .AutoSize = True})
        flw0.Controls.Add(Me.Panel1)
        flw0.SetFlowBreak(Me.Panel1, True)
        Me.Label50.AutoSize = True
        flw0.Controls.Add(Me.Label50)
        Me.Label49.AutoSize = True
        flw0.Controls.Add(Me.Label49)
        Me.Label48.AutoSize = True
        flw0.Controls.Add(Me.Label48)
        Me.Label47.AutoSize = True
        flw0.Controls.Add(Me.Label47)
        Me.Label46.AutoSize = True
        flw0.Controls.Add(Me.Label46)
        Me.Label45.AutoSize = True
        flw0.Controls.Add(Me.Label45)
        Me.Label44.AutoSize = True
        flw0.Controls.Add(Me.Label44)
        Me.Label43.AutoSize = True
        flw0.Controls.Add(Me.Label43)
        Me.Label42.AutoSize = True
        flw0.Controls.Add(Me.Label42)
        Me.Label41.AutoSize = True
        flw0.Controls.Add(Me.Label41)
        Me.Label40.AutoSize = True
        flw0.Controls.Add(Me.Label40)
        Me.Label39.AutoSize = True
        flw0.Controls.Add(Me.Label39)
        Me.Label38.AutoSize = True
        flw0.Controls.Add(Me.Label38)
        Me.Label37.AutoSize = True
        flw0.Controls.Add(Me.Label37)
        Me.Label36.AutoSize = True
        flw0.Controls.Add(Me.Label36)
        Me.Label35.AutoSize = True
        flw0.Controls.Add(Me.Label35)
        Me.Label60.AutoSize = True
        flw0.Controls.Add(Me.Label60)
        Me.Label59.AutoSize = True
        flw0.Controls.Add(Me.Label59)
        Me.Label58.AutoSize = True
        flw0.Controls.Add(Me.Label58)
        Me.Label57.AutoSize = True
        flw0.Controls.Add(Me.Label57)
        Me.Label56.AutoSize = True
        flw0.Controls.Add(Me.Label56)
        Me.Label55.AutoSize = True
        flw0.Controls.Add(Me.Label55)
        Me.Label54.AutoSize = True
        flw0.Controls.Add(Me.Label54)
        Me.Label52.AutoSize = True
        flw0.Controls.Add(Me.Label52)
        Me.Label51.AutoSize = True
        flw0.Controls.Add(Me.Label51)
        Me.Label61.AutoSize = True
        flw0.Controls.Add(Me.Label61)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCGIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtCGIncome)
        flw0.SetFlowBreak(Me.txtCGIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCG)
        flw0.SetFlowBreak(Me.txtLTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCG20Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCG20Per)
        flw0.SetFlowBreak(Me.txtLTCG20Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCG10Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCG10Per)
        flw0.SetFlowBreak(Me.txtLTCG10Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSTCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSTCG)
        flw0.SetFlowBreak(Me.txtTotalSTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCG30Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCG30Per)
        flw0.SetFlowBreak(Me.txtSTCG30Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCG15Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCG15Per)
        flw0.SetFlowBreak(Me.txtSTCG15Per, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHPIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtHPIncome)
        flw0.SetFlowBreak(Me.txtHPIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSalIncome)
        flw0.SetFlowBreak(Me.txtSalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalanceTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalanceTotalIncome)
        flw0.SetFlowBreak(Me.txtBalanceTotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductionChapVIA", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductionChapVIA)
        flw0.SetFlowBreak(Me.txtDeductionChapVIA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSplIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSplIncome)
        flw0.SetFlowBreak(Me.txtSplIncome, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCG112A", .AutoSize = True})
        flw0.Controls.Add(Me.sprCG112A)
        flw0.SetFlowBreak(Me.sprCG112A, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalance112A", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalance112A)
        flw0.SetFlowBreak(Me.txtBalance112A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFamilyPension", .AutoSize = True})
        flw0.Controls.Add(Me.txtFamilyPension)
        flw0.SetFlowBreak(Me.txtFamilyPension, True)
        Me.Label102.AutoSize = True
        flw0.Controls.Add(Me.Label102)
        Me.Label155.AutoSize = True
        flw0.Controls.Add(Me.Label155)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductionUs57iia", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductionUs57iia)
        flw0.SetFlowBreak(Me.txtDeductionUs57iia, True)
        Me.Label178.AutoSize = True
        flw0.Controls.Add(Me.Label178)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboNonResJuri", .AutoSize = True})
        flw0.Controls.Add(Me.cboNonResJuri)
        flw0.SetFlowBreak(Me.cboNonResJuri, True)
        Me.Label203.AutoSize = True
        flw0.Controls.Add(Me.Label203)
        Me.Label397.AutoSize = True
        flw0.Controls.Add(Me.Label397)
        Me.Label322.AutoSize = True
        flw0.Controls.Add(Me.Label322)
        Me.Label320.AutoSize = True
        flw0.Controls.Add(Me.Label320)
        Me.Label318.AutoSize = True
        flw0.Controls.Add(Me.Label318)
        Me.Label314.AutoSize = True
        flw0.Controls.Add(Me.Label314)
        Me.Label312.AutoSize = True
        flw0.Controls.Add(Me.Label312)
        Me.Label310.AutoSize = True
        flw0.Controls.Add(Me.Label310)
        Me.Label298.AutoSize = True
        flw0.Controls.Add(Me.Label298)
        Me.Label208.AutoSize = True
        flw0.Controls.Add(Me.Label208)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCG115AD", .AutoSize = True})
        flw0.Controls.Add(Me.sprCG115AD)
        flw0.SetFlowBreak(Me.sprCG115AD, True)
        Me.Label398.AutoSize = True
        flw0.Controls.Add(Me.Label398)
        Me.Label399.AutoSize = True
        flw0.Controls.Add(Me.Label399)
        Me.Label400.AutoSize = True
        flw0.Controls.Add(Me.Label400)
        Me.Label401.AutoSize = True
        flw0.Controls.Add(Me.Label401)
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
        Me.Label407.AutoSize = True
        flw0.Controls.Add(Me.Label407)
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
        Me.Label408.AutoSize = True
        flw0.Controls.Add(Me.Label408)
        Me.Label409.AutoSize = True
        flw0.Controls.Add(Me.Label409)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboUnlisted", .AutoSize = True})
        flw0.Controls.Add(Me.cboUnlisted)
        flw0.SetFlowBreak(Me.cboUnlisted, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboDirector", .AutoSize = True})
        flw0.Controls.Add(Me.cboDirector)
        flw0.SetFlowBreak(Me.cboDirector, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBankForeign", .AutoSize = True})
        flw0.Controls.Add(Me.sprBankForeign)
        flw0.SetFlowBreak(Me.sprBankForeign, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprImmovableAsset", .AutoSize = True})
        flw0.Controls.Add(Me.sprImmovableAsset)
        flw0.SetFlowBreak(Me.sprImmovableAsset, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAggregateIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtAggregateIncome)
        flw0.SetFlowBreak(Me.txtAggregateIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFatherName", .AutoSize = True})
        flw0.Controls.Add(Me.txtFatherName)
        flw0.SetFlowBreak(Me.txtFatherName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTRPName", .AutoSize = True})
        flw0.Controls.Add(Me.txtTRPName)
        flw0.SetFlowBreak(Me.txtTRPName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtVerificationPAN", .AutoSize = True})
        flw0.Controls.Add(Me.txtVerificationPAN)
        flw0.SetFlowBreak(Me.txtVerificationPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchAL17", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchAL17)
        flw0.SetFlowBreak(Me.sprSchAL17, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSetOffCY", .AutoSize = True})
        flw0.Controls.Add(Me.sprSetOffCY)
        flw0.SetFlowBreak(Me.sprSetOffCY, True)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(pnlJobs)
        Me.Name = "frmITR2_19"
        Me.Text = "frmITR2_19"
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.ResumeLayout(False)
    End Sub
End Class
