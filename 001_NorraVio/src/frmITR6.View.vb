' The plainest working view of this form: its designer code is not in the code base, only the declarations of its
' controls. Every declared control is created here under its Name: the tab pages in their tab control, each grid
' with its sheet, the job pictures in a top bar, and the other controls in a captioned list on the tab page that
' the code selects before focusing them (otherwise on one more page, "Other fields"). No art, no styling.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private ITRDoc As Microsoft.Office.Interop.Word.Document
    Private strAssessmentYear As String

    Private Sub InitializeComponent()
        Me.sprBSDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprBSDetails.Name = "sprBSDetails"
        Me.sprBSDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel108 = New System.Windows.Forms.Panel()
        Me.Panel108.Name = "Panel108"
        Me.Panel109 = New System.Windows.Forms.Panel()
        Me.Panel109.Name = "Panel109"
        Me.Panel110 = New System.Windows.Forms.Panel()
        Me.Panel110.Name = "Panel110"
        Me.Panel111 = New System.Windows.Forms.Panel()
        Me.Panel111.Name = "Panel111"
        Me.Panel97 = New System.Windows.Forms.Panel()
        Me.Panel97.Name = "Panel97"
        Me.Button92 = New System.Windows.Forms.Button()
        Me.Button92.Name = "Button92"
        Me.FpSpread92 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread92.Name = "FpSpread92"
        Me.Button97 = New System.Windows.Forms.Button()
        Me.Button97.Name = "Button97"
        Me.FpSpread97 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread97.Name = "FpSpread97"
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel103 = New System.Windows.Forms.Panel()
        Me.Panel103.Name = "Panel103"
        Me.Button98 = New System.Windows.Forms.Button()
        Me.Button98.Name = "Button98"
        Me.FpSpread98 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread98.Name = "FpSpread98"
        Me.Panel104 = New System.Windows.Forms.Panel()
        Me.Panel104.Name = "Panel104"
        Me.Button99 = New System.Windows.Forms.Button()
        Me.Button99.Name = "Button99"
        Me.FpSpread99 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread99.Name = "FpSpread99"
        Me.Panel105 = New System.Windows.Forms.Panel()
        Me.Panel105.Name = "Panel105"
        Me.Button100 = New System.Windows.Forms.Button()
        Me.Button100.Name = "Button100"
        Me.FpSpread100 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread100.Name = "FpSpread100"
        Me.Panel106 = New System.Windows.Forms.Panel()
        Me.Panel106.Name = "Panel106"
        Me.Button101 = New System.Windows.Forms.Button()
        Me.Button101.Name = "Button101"
        Me.FpSpread101 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread101.Name = "FpSpread101"
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label35.Name = "Label35"
        Me.txtCIN = New System.Windows.Forms.TextBox()
        Me.txtCIN.Name = "txtCIN"
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label16.Name = "Label16"
        Me.txtDesignation = New System.Windows.Forms.TextBox()
        Me.txtDesignation.Name = "txtDesignation"
        Me.sprMAT15 = New FarPoint.Win.Spread.FpSpread()
        Me.sprMAT15.Name = "sprMAT15"
        Me.sprMAT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboPLAcntPrepAsperAGM = New System.Windows.Forms.ComboBox()
        Me.cboPLAcntPrepAsperAGM.Name = "cboPLAcntPrepAsperAGM"
        Me.cboPLAcctFlg = New System.Windows.Forms.ComboBox()
        Me.cboPLAcctFlg.Name = "cboPLAcctFlg"
        Me.cboPLAcntPrepSchedVICompAct = New System.Windows.Forms.ComboBox()
        Me.cboPLAcntPrepSchedVICompAct.Name = "cboPLAcntPrepSchedVICompAct"
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label64.Name = "Label64"
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label71.Name = "Label71"
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label133.Name = "Label133"
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label199.Name = "Label199"
        Me.sprMATC = New FarPoint.Win.Spread.FpSpread()
        Me.sprMATC.Name = "sprMATC"
        Me.sprMATC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtAmtOfTaxWithCred = New System.Windows.Forms.TextBox()
        Me.txtAmtOfTaxWithCred.Name = "txtAmtOfTaxWithCred"
        Me.txtTaxOthProvCurrAssYr = New System.Windows.Forms.TextBox()
        Me.txtTaxOthProvCurrAssYr.Name = "txtTaxOthProvCurrAssYr"
        Me.txtTaxUs115JBCurrAssYr = New System.Windows.Forms.TextBox()
        Me.txtTaxUs115JBCurrAssYr.Name = "txtTaxUs115JBCurrAssYr"
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label134.Name = "Label134"
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label135.Name = "Label135"
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label136.Name = "Label136"
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label163.Name = "Label163"
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label164.Name = "Label164"
        Me.txtAmtMATLiabAllAssYrAvailSubseqYr = New System.Windows.Forms.TextBox()
        Me.txtAmtMATLiabAllAssYrAvailSubseqYr.Name = "txtAmtMATLiabAllAssYrAvailSubseqYr"
        Me.txtAmtTaxCredUs115JAA = New System.Windows.Forms.TextBox()
        Me.txtAmtTaxCredUs115JAA.Name = "txtAmtTaxCredUs115JAA"
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label165.Name = "Label165"
        Me.Label197 = New System.Windows.Forms.Label()
        Me.Label197.Name = "Label197"
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage4.Name = "TabPage4"
        Me.sprBBS = New FarPoint.Win.Spread.FpSpread()
        Me.sprBBS.Name = "sprBBS"
        Me.sprBBS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label124.Name = "Label124"
        Me.sprDDT = New FarPoint.Win.Spread.FpSpread()
        Me.sprDDT.Name = "sprDDT"
        Me.sprDDT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label128.Name = "Label128"
        Me.sprDDTDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprDDTDetails.Name = "sprDDTDetails"
        Me.sprDDTDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlDDTDetail = New System.Windows.Forms.Panel()
        Me.pnlDDTDetail.Name = "pnlDDTDetail"
        Me.pnlBBSDetail = New System.Windows.Forms.Panel()
        Me.pnlBBSDetail.Name = "pnlBBSDetail"
        Me.btnBBSDetailClose = New System.Windows.Forms.Button()
        Me.btnBBSDetailClose.Name = "btnBBSDetailClose"
        Me.btnDDTDetailClose = New System.Windows.Forms.Button()
        Me.btnDDTDetailClose.Name = "btnDDTDetailClose"
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label132.Name = "Label132"
        Me.txtIncChargeableNormalRate = New System.Windows.Forms.TextBox()
        Me.txtIncChargeableNormalRate.Name = "txtIncChargeableNormalRate"
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label75.Name = "Label75"
        Me.Label302 = New System.Windows.Forms.Label()
        Me.Label302.Name = "Label302"
        Me.FpSpread3 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread3.Name = "FpSpread3"
        Me.SheetView4 = New FarPoint.Win.Spread.SheetView()
        Me.Label303 = New System.Windows.Forms.Label()
        Me.Label303.Name = "Label303"
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox13.Name = "TextBox13"
        Me.Label304 = New System.Windows.Forms.Label()
        Me.Label304.Name = "Label304"
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox19.Name = "TextBox19"
        Me.Label305 = New System.Windows.Forms.Label()
        Me.Label305.Name = "Label305"
        Me.Label306 = New System.Windows.Forms.Label()
        Me.Label306.Name = "Label306"
        Me.Label307 = New System.Windows.Forms.Label()
        Me.Label307.Name = "Label307"
        Me.Label308 = New System.Windows.Forms.Label()
        Me.Label308.Name = "Label308"
        Me.Label309 = New System.Windows.Forms.Label()
        Me.Label309.Name = "Label309"
        Me.Label310 = New System.Windows.Forms.Label()
        Me.Label310.Name = "Label310"
        Me.Label311 = New System.Windows.Forms.Label()
        Me.Label311.Name = "Label311"
        Me.Label312 = New System.Windows.Forms.Label()
        Me.Label312.Name = "Label312"
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox21.Name = "TextBox21"
        Me.FpSpread4 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread4.Name = "FpSpread4"
        Me.SheetView5 = New FarPoint.Win.Spread.SheetView()
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.picValidateXML = New System.Windows.Forms.PictureBox()
        Me.picValidateXML.Name = "picValidateXML"
        Me.Label290 = New System.Windows.Forms.Label()
        Me.Label290.Name = "Label290"
        Me.txtSEBIRegNo = New System.Windows.Forms.TextBox()
        Me.txtSEBIRegNo.Name = "txtSEBIRegNo"
        Me.Label313 = New System.Windows.Forms.Label()
        Me.Label313.Name = "Label313"
        Me.cboFPI = New System.Windows.Forms.ComboBox()
        Me.cboFPI.Name = "cboFPI"
        Me.Label314 = New System.Windows.Forms.Label()
        Me.Label314.Name = "Label314"
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label91.Name = "Label91"
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.txtBankName.Name = "txtBankName"
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label100.Name = "Label100"
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label102.Name = "Label102"
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label110.Name = "Label110"
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label111.Name = "Label111"
        Me.Label201 = New System.Windows.Forms.Label()
        Me.Label201.Name = "Label201"
        Me.txtIFSC = New System.Windows.Forms.TextBox()
        Me.txtIFSC.Name = "txtIFSC"
        Me.txtBankAcNumber = New System.Windows.Forms.TextBox()
        Me.txtBankAcNumber.Name = "txtBankAcNumber"
        Me.Label315 = New System.Windows.Forms.Label()
        Me.Label315.Name = "Label315"
        Me.Label316 = New System.Windows.Forms.Label()
        Me.Label316.Name = "Label316"
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox22.Name = "TextBox22"
        Me.Label317 = New System.Windows.Forms.Label()
        Me.Label317.Name = "Label317"
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox23.Name = "TextBox23"
        Me.Label318 = New System.Windows.Forms.Label()
        Me.Label318.Name = "Label318"
        Me.Label319 = New System.Windows.Forms.Label()
        Me.Label319.Name = "Label319"
        Me.Label320 = New System.Windows.Forms.Label()
        Me.Label320.Name = "Label320"
        Me.txtTaxPybleOnRebate = New System.Windows.Forms.TextBox()
        Me.txtTaxPybleOnRebate.Name = "txtTaxPybleOnRebate"
        Me.Label321 = New System.Windows.Forms.Label()
        Me.Label321.Name = "Label321"
        Me.txtRebate87A = New System.Windows.Forms.TextBox()
        Me.txtRebate87A.Name = "txtRebate87A"
        Me.Label322 = New System.Windows.Forms.Label()
        Me.Label322.Name = "Label322"
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox24.Name = "TextBox24"
        Me.Label323 = New System.Windows.Forms.Label()
        Me.Label323.Name = "Label323"
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox25.Name = "TextBox25"
        Me.Label324 = New System.Windows.Forms.Label()
        Me.Label324.Name = "Label324"
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox26.Name = "TextBox26"
        Me.Label325 = New System.Windows.Forms.Label()
        Me.Label325.Name = "Label325"
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox27.Name = "TextBox27"
        Me.Label326 = New System.Windows.Forms.Label()
        Me.Label326.Name = "Label326"
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox28.Name = "TextBox28"
        Me.Label327 = New System.Windows.Forms.Label()
        Me.Label327.Name = "Label327"
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox29.Name = "TextBox29"
        Me.Label328 = New System.Windows.Forms.Label()
        Me.Label328.Name = "Label328"
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox31.Name = "TextBox31"
        Me.Label329 = New System.Windows.Forms.Label()
        Me.Label329.Name = "Label329"
        Me.Label330 = New System.Windows.Forms.Label()
        Me.Label330.Name = "Label330"
        Me.Label331 = New System.Windows.Forms.Label()
        Me.Label331.Name = "Label331"
        Me.txtRelief89 = New System.Windows.Forms.TextBox()
        Me.txtRelief89.Name = "txtRelief89"
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox37.Name = "TextBox37"
        Me.Label332 = New System.Windows.Forms.Label()
        Me.Label332.Name = "Label332"
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.txtRebate.Name = "txtRebate"
        Me.Label333 = New System.Windows.Forms.Label()
        Me.Label333.Name = "Label333"
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox38.Name = "TextBox38"
        Me.Label334 = New System.Windows.Forms.Label()
        Me.Label334.Name = "Label334"
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox39.Name = "TextBox39"
        Me.Label335 = New System.Windows.Forms.Label()
        Me.Label335.Name = "Label335"
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox40.Name = "TextBox40"
        Me.Label336 = New System.Windows.Forms.Label()
        Me.Label336.Name = "Label336"
        Me.Label337 = New System.Windows.Forms.Label()
        Me.Label337.Name = "Label337"
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox41.Name = "TextBox41"
        Me.Label338 = New System.Windows.Forms.Label()
        Me.Label338.Name = "Label338"
        Me.Label339 = New System.Windows.Forms.Label()
        Me.Label339.Name = "Label339"
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox42.Name = "TextBox42"
        Me.Label340 = New System.Windows.Forms.Label()
        Me.Label340.Name = "Label340"
        Me.Label341 = New System.Windows.Forms.Label()
        Me.Label341.Name = "Label341"
        Me.Label342 = New System.Windows.Forms.Label()
        Me.Label342.Name = "Label342"
        Me.Label343 = New System.Windows.Forms.Label()
        Me.Label343.Name = "Label343"
        Me.Label344 = New System.Windows.Forms.Label()
        Me.Label344.Name = "Label344"
        Me.Label345 = New System.Windows.Forms.Label()
        Me.Label345.Name = "Label345"
        Me.Label346 = New System.Windows.Forms.Label()
        Me.Label346.Name = "Label346"
        Me.Label347 = New System.Windows.Forms.Label()
        Me.Label347.Name = "Label347"
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1.Name = "ComboBox1"
        Me.FpSpread5 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread5.Name = "FpSpread5"
        Me.SheetView6 = New FarPoint.Win.Spread.SheetView()
        Me.Label348 = New System.Windows.Forms.Label()
        Me.Label348.Name = "Label348"
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox44.Name = "TextBox44"
        Me.Label350 = New System.Windows.Forms.Label()
        Me.Label350.Name = "Label350"
        Me.Label351 = New System.Windows.Forms.Label()
        Me.Label351.Name = "Label351"
        Me.Label352 = New System.Windows.Forms.Label()
        Me.Label352.Name = "Label352"
        Me.Label353 = New System.Windows.Forms.Label()
        Me.Label353.Name = "Label353"
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox46.Name = "TextBox46"
        Me.cboYNOutsideIndia = New System.Windows.Forms.ComboBox()
        Me.cboYNOutsideIndia.Name = "cboYNOutsideIndia"
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2.Name = "ComboBox2"
        Me.Label355 = New System.Windows.Forms.Label()
        Me.Label355.Name = "Label355"
        Me.Label356 = New System.Windows.Forms.Label()
        Me.Label356.Name = "Label356"
        Me.Label357 = New System.Windows.Forms.Label()
        Me.Label357.Name = "Label357"
        Me.sprHouseProperty = New FarPoint.Win.Spread.FpSpread()
        Me.sprHouseProperty.Name = "sprHouseProperty"
        Me.sprHouseProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.btnTenantDetails = New System.Windows.Forms.Button()
        Me.btnTenantDetails.Name = "btnTenantDetails"
        Me.sprCGSetOffLOsses = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGSetOffLOsses.Name = "sprCGSetOffLOsses"
        Me.sprCGSetOffLOsses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtDTAA = New System.Windows.Forms.TextBox()
        Me.txtDTAA.Name = "txtDTAA"
        Me.Label358 = New System.Windows.Forms.Label()
        Me.Label358.Name = "Label358"
        Me.txtTotalDedcuctionAllowable = New System.Windows.Forms.TextBox()
        Me.txtTotalDedcuctionAllowable.Name = "txtTotalDedcuctionAllowable"
        Me.txtNetAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtNetAgriIncome.Name = "txtNetAgriIncome"
        Me.Label359 = New System.Windows.Forms.Label()
        Me.Label359.Name = "Label359"
        Me.txtUnabsorbedAgriIncome = New System.Windows.Forms.TextBox()
        Me.txtUnabsorbedAgriIncome.Name = "txtUnabsorbedAgriIncome"
        Me.Label360 = New System.Windows.Forms.Label()
        Me.Label360.Name = "Label360"
        Me.txtExpenditureIncome = New System.Windows.Forms.TextBox()
        Me.txtExpenditureIncome.Name = "txtExpenditureIncome"
        Me.Label361 = New System.Windows.Forms.Label()
        Me.Label361.Name = "Label361"
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label112.Name = "Label112"
        Me.sprITR2SchdFSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdFSI.Name = "sprITR2SchdFSI"
        Me.sprITR2SchdFSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label109.Name = "Label109"
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtAuditorName = New System.Windows.Forms.ComboBox()
        Me.txtAuditorName.Name = "txtAuditorName"
        Me.chkAutoCalculatrDEM = New System.Windows.Forms.CheckBox()
        Me.chkAutoCalculatrDEM.Name = "chkAutoCalculatrDEM"
        Me.PicDSC = New System.Windows.Forms.PictureBox()
        Me.PicDSC.Name = "PicDSC"
        Me.lblDSCUseManual = New System.Windows.Forms.Label()
        Me.lblDSCUseManual.Name = "lblDSCUseManual"
        Me.Label363 = New System.Windows.Forms.Label()
        Me.Label363.Name = "Label363"
        Me.sprMAT = New FarPoint.Win.Spread.FpSpread()
        Me.sprMAT.Name = "sprMAT"
        Me.lblDITLogin = New System.Windows.Forms.Label()
        Me.lblDITLogin.Name = "lblDITLogin"
        Me.Label364 = New System.Windows.Forms.Label()
        Me.Label364.Name = "Label364"
        Me.sprAuditReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditReport.Name = "sprAuditReport"
        Me.sprAuditReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label177.Name = "Label177"
        Me.sprSchICDS = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchICDS.Name = "sprSchICDS"
        Me.sprSchICDS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label365 = New System.Windows.Forms.Label()
        Me.Label365.Name = "Label365"
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.sprPTI.Name = "sprPTI"
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label366 = New System.Windows.Forms.Label()
        Me.Label366.Name = "Label366"
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label287.Name = "Label287"
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label286.Name = "Label286"
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label155.Name = "Label155"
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
        Me.Label362 = New System.Windows.Forms.Label()
        Me.Label362.Name = "Label362"
        Me.txtTaxReliefAY = New System.Windows.Forms.MaskedTextBox()
        Me.txtTaxReliefAY.Name = "txtTaxReliefAY"
        Me.lblChrome = New System.Windows.Forms.Label()
        Me.lblChrome.Name = "lblChrome"
        Me.Label369 = New System.Windows.Forms.Label()
        Me.Label369.Name = "Label369"
        Me.Label368 = New System.Windows.Forms.Label()
        Me.Label368.Name = "Label368"
        Me.Label367 = New System.Windows.Forms.Label()
        Me.Label367.Name = "Label367"
        Me.Label370 = New System.Windows.Forms.Label()
        Me.Label370.Name = "Label370"
        Me.Label371 = New System.Windows.Forms.Label()
        Me.Label371.Name = "Label371"
        Me.Label372 = New System.Windows.Forms.Label()
        Me.Label372.Name = "Label372"
        Me.cboUnderLiquidation = New System.Windows.Forms.ComboBox()
        Me.cboUnderLiquidation.Name = "cboUnderLiquidation"
        Me.cboIsIfsc = New System.Windows.Forms.ComboBox()
        Me.cboIsIfsc.Name = "cboIsIfsc"
        Me.cboRegistratedLaw = New System.Windows.Forms.ComboBox()
        Me.cboRegistratedLaw.Name = "cboRegistratedLaw"
        Me.cbo90A1 = New System.Windows.Forms.ComboBox()
        Me.cbo90A1.Name = "cbo90A1"
        Me.cboTurnOver = New System.Windows.Forms.ComboBox()
        Me.cboTurnOver.Name = "cboTurnOver"
        Me.cbo115BA = New System.Windows.Forms.ComboBox()
        Me.cbo115BA.Name = "cbo115BA"
        Me.Label373 = New System.Windows.Forms.Label()
        Me.Label373.Name = "Label373"
        Me.txtAuditFirmRegNo = New System.Windows.Forms.TextBox()
        Me.txtAuditFirmRegNo.Name = "txtAuditFirmRegNo"
        Me.sprOL = New FarPoint.Win.Spread.FpSpread()
        Me.sprOL.Name = "sprOL"
        Me.sprOL_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label374 = New System.Windows.Forms.Label()
        Me.Label374.Name = "Label374"
        Me.pnlOLRecOth = New System.Windows.Forms.Panel()
        Me.pnlOLRecOth.Name = "pnlOLRecOth"
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel19.Name = "Panel19"
        Me.btnOLRecOth = New System.Windows.Forms.Button()
        Me.btnOLRecOth.Name = "btnOLRecOth"
        Me.sprOLRecOth = New FarPoint.Win.Spread.FpSpread()
        Me.sprOLRecOth.Name = "sprOLRecOth"
        Me.sprOLRecOth_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel20.Name = "Panel20"
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel21.Name = "Panel21"
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Panel23.Name = "Panel23"
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Panel24.Name = "Panel24"
        Me.pnlOlSale = New System.Windows.Forms.Panel()
        Me.pnlOlSale.Name = "pnlOlSale"
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel14.Name = "Panel14"
        Me.btnOLSal = New System.Windows.Forms.Button()
        Me.btnOLSal.Name = "btnOLSal"
        Me.sprOlSale = New FarPoint.Win.Spread.FpSpread()
        Me.sprOlSale.Name = "sprOlSale"
        Me.sprOlSale_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel15.Name = "Panel15"
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel16.Name = "Panel16"
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel17.Name = "Panel17"
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel18.Name = "Panel18"
        Me.pnlOLPayment = New System.Windows.Forms.Panel()
        Me.pnlOLPayment.Name = "pnlOLPayment"
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.Panel32.Name = "Panel32"
        Me.btnOLPayment = New System.Windows.Forms.Button()
        Me.btnOLPayment.Name = "btnOLPayment"
        Me.sprOLPayment = New FarPoint.Win.Spread.FpSpread()
        Me.sprOLPayment.Name = "sprOLPayment"
        Me.sprOLPayment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Panel33.Name = "Panel33"
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Panel34.Name = "Panel34"
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Panel36.Name = "Panel36"
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.Panel37.Name = "Panel37"
        Me.txt115BBF = New System.Windows.Forms.TextBox()
        Me.txt115BBF.Name = "txt115BBF"
        Me.Label375 = New System.Windows.Forms.Label()
        Me.Label375.Name = "Label375"
        Me.txtSur25 = New System.Windows.Forms.TextBox()
        Me.txtSur25.Name = "txtSur25"
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox47.Name = "TextBox47"
        Me.Label376 = New System.Windows.Forms.Label()
        Me.Label376.Name = "Label376"
        Me.txtTotalSur = New System.Windows.Forms.TextBox()
        Me.txtTotalSur.Name = "txtTotalSur"
        Me.pnlBPSec = New System.Windows.Forms.Panel()
        Me.pnlBPSec.Name = "pnlBPSec"
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Panel25.Name = "Panel25"
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button1.Name = "Button1"
        Me.sprBPSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprBPSec.Name = "sprBPSec"
        Me.sprBPSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel27.Name = "Panel27"
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.Panel28.Name = "Panel28"
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.Panel29.Name = "Panel29"
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.Panel30.Name = "Panel30"
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label139.Name = "Label139"
        Me.Label378 = New System.Windows.Forms.Label()
        Me.Label378.Name = "Label378"
        Me.txtOS115BBF = New System.Windows.Forms.TextBox()
        Me.txtOS115BBF.Name = "txtOS115BBF"
        Me.txtOS115BBE = New System.Windows.Forms.TextBox()
        Me.txtOS115BBE.Name = "txtOS115BBE"
        Me.msk92E = New System.Windows.Forms.MaskedTextBox()
        Me.msk92E.Name = "msk92E"
        Me.chk92E = New System.Windows.Forms.CheckBox()
        Me.chk92E.Name = "chk92E"
        Me.cboBankFlag = New System.Windows.Forms.ComboBox()
        Me.cboBankFlag.Name = "cboBankFlag"
        Me.Label380 = New System.Windows.Forms.Label()
        Me.Label380.Name = "Label380"
        Me.Label381 = New System.Windows.Forms.Label()
        Me.Label381.Name = "Label381"
        Me.sprBankForeign = New FarPoint.Win.Spread.FpSpread()
        Me.sprBankForeign.Name = "sprBankForeign"
        Me.sprBankForeign_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.txtZipCode.Name = "txtZipCode"
        Me.Label382 = New System.Windows.Forms.Label()
        Me.Label382.Name = "Label382"
        Me.sprExempt = New FarPoint.Win.Spread.FpSpread()
        Me.sprExempt.Name = "sprExempt"
        Me.sprExempt_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.picFin = New System.Windows.Forms.PictureBox()
        Me.picFin.Name = "picFin"
        Me.Label383 = New System.Windows.Forms.Label()
        Me.Label383.Name = "Label383"
        Me.cboIAS = New System.Windows.Forms.ComboBox()
        Me.cboIAS.Name = "cboIAS"
        Me.txtCountryCodeMobileNo2 = New System.Windows.Forms.TextBox()
        Me.txtCountryCodeMobileNo2.Name = "txtCountryCodeMobileNo2"
        Me.txtCountryCodeMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtCountryCodeMobileNo1.Name = "txtCountryCodeMobileNo1"
        Me.sprOwnership = New FarPoint.Win.Spread.FpSpread()
        Me.sprOwnership.Name = "sprOwnership"
        Me.sprOwnership_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label384 = New System.Windows.Forms.Label()
        Me.Label384.Name = "Label384"
        Me.Label418 = New System.Windows.Forms.Label()
        Me.Label418.Name = "Label418"
        Me.txtInt234F = New System.Windows.Forms.TextBox()
        Me.txtInt234F.Name = "txtInt234F"
        Me.txtInt234C = New System.Windows.Forms.TextBox()
        Me.txtInt234C.Name = "txtInt234C"
        Me.txtInt234B = New System.Windows.Forms.TextBox()
        Me.txtInt234B.Name = "txtInt234B"
        Me.txtInt234A = New System.Windows.Forms.TextBox()
        Me.txtInt234A.Name = "txtInt234A"
        Me.Label424 = New System.Windows.Forms.Label()
        Me.Label424.Name = "Label424"
        Me.Label425 = New System.Windows.Forms.Label()
        Me.Label425.Name = "Label425"
        Me.Label691 = New System.Windows.Forms.Label()
        Me.Label691.Name = "Label691"
        Me.sprDPM = New FarPoint.Win.Spread.FpSpread()
        Me.sprDPM.Name = "sprDPM"
        Me.sprDPM_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDOA = New FarPoint.Win.Spread.FpSpread()
        Me.sprDOA.Name = "sprDOA"
        Me.sprDOA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprDCG.Name = "sprDCG"
        Me.sprDCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDEP = New FarPoint.Win.Spread.FpSpread()
        Me.sprDEP.Name = "sprDEP"
        Me.sprDEP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalSTCGDTAA = New System.Windows.Forms.TextBox()
        Me.txtTotalSTCGDTAA.Name = "txtTotalSTCGDTAA"
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label101.Name = "Label101"
        Me.txtSTCGSpecialRateIndiaDTAA = New System.Windows.Forms.TextBox()
        Me.txtSTCGSpecialRateIndiaDTAA.Name = "txtSTCGSpecialRateIndiaDTAA"
        Me.txtSTCGNotChargeableToTaxDTAA = New System.Windows.Forms.TextBox()
        Me.txtSTCGNotChargeableToTaxDTAA.Name = "txtSTCGNotChargeableToTaxDTAA"
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label272.Name = "Label272"
        Me.Label273 = New System.Windows.Forms.Label()
        Me.Label273.Name = "Label273"
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel5.Name = "Panel5"
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Name = "Button2"
        Me.FpSpread6 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread6.Name = "FpSpread6"
        Me.SheetView7 = New FarPoint.Win.Spread.SheetView()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel22.Name = "Panel22"
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Name = "Button3"
        Me.FpSpread7 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread7.Name = "FpSpread7"
        Me.SheetView8 = New FarPoint.Win.Spread.SheetView()
        Me.sprSTCG3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox48.Name = "TextBox48"
        Me.Label354 = New System.Windows.Forms.Label()
        Me.Label354.Name = "Label354"
        Me.FpSpread9 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread9.Name = "FpSpread9"
        Me.SheetView9 = New FarPoint.Win.Spread.SheetView()
        Me.pnlSTCG3 = New System.Windows.Forms.Panel()
        Me.pnlSTCG3.Name = "pnlSTCG3"
        Me.btnSTCG3 = New System.Windows.Forms.Button()
        Me.btnSTCG3.Name = "btnSTCG3"
        Me.sprSTCG3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG3.Name = "sprSTCG3"
        Me.sprSTCG4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSTCG4.Name = "sprSTCG4"
        Me.SheetView12 = New FarPoint.Win.Spread.SheetView()
        Me.pnlstcg4 = New System.Windows.Forms.Panel()
        Me.pnlstcg4.Name = "pnlstcg4"
        Me.txtTotalDTA = New System.Windows.Forms.TextBox()
        Me.txtTotalDTA.Name = "txtTotalDTA"
        Me.Label379 = New System.Windows.Forms.Label()
        Me.Label379.Name = "Label379"
        Me.txtTotalAmtTaxUsDTAAStcg = New System.Windows.Forms.TextBox()
        Me.txtTotalAmtTaxUsDTAAStcg.Name = "txtTotalAmtTaxUsDTAAStcg"
        Me.txtTotalAmtNotTaxUsDTAAStcg = New System.Windows.Forms.TextBox()
        Me.txtTotalAmtNotTaxUsDTAAStcg.Name = "txtTotalAmtNotTaxUsDTAAStcg"
        Me.Label385 = New System.Windows.Forms.Label()
        Me.Label385.Name = "Label385"
        Me.Label386 = New System.Windows.Forms.Label()
        Me.Label386.Name = "Label386"
        Me.sprSTCG4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSTCG4 = New System.Windows.Forms.Button()
        Me.btnSTCG4.Name = "btnSTCG4"
        Me.pnlLTCG9 = New System.Windows.Forms.Panel()
        Me.pnlLTCG9.Name = "pnlLTCG9"
        Me.sprDeduct9 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct9.Name = "sprDeduct9"
        Me.sprDeduct9_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalAmtTaxUsDTAALtcg = New System.Windows.Forms.TextBox()
        Me.txtTotalAmtTaxUsDTAALtcg.Name = "txtTotalAmtTaxUsDTAALtcg"
        Me.Label387 = New System.Windows.Forms.Label()
        Me.Label387.Name = "Label387"
        Me.txtTotalAmtNotTaxUsDTAALtcg = New System.Windows.Forms.TextBox()
        Me.txtTotalAmtNotTaxUsDTAALtcg.Name = "txtTotalAmtNotTaxUsDTAALtcg"
        Me.Label388 = New System.Windows.Forms.Label()
        Me.Label388.Name = "Label388"
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TextBox54.Name = "TextBox54"
        Me.btnLTCG9 = New System.Windows.Forms.Button()
        Me.btnLTCG9.Name = "btnLTCG9"
        Me.pnlLTCG8 = New System.Windows.Forms.Panel()
        Me.pnlLTCG8.Name = "pnlLTCG8"
        Me.sprDeduct8 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct8.Name = "sprDeduct8"
        Me.sprDeduct8_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnLTCG8 = New System.Windows.Forms.Button()
        Me.btnLTCG8.Name = "btnLTCG8"
        Me.sprLTCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprLTCG.Name = "sprLTCG"
        Me.sprLTCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG3 = New System.Windows.Forms.Panel()
        Me.pnlLTCG3.Name = "pnlLTCG3"
        Me.btnLTCG3 = New System.Windows.Forms.Button()
        Me.btnLTCG3.Name = "btnLTCG3"
        Me.sprDeduct3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct3.Name = "sprDeduct3"
        Me.sprDeduct3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG7 = New System.Windows.Forms.Panel()
        Me.pnlLTCG7.Name = "pnlLTCG7"
        Me.btnLTCG7 = New System.Windows.Forms.Button()
        Me.btnLTCG7.Name = "btnLTCG7"
        Me.sprDeduct7 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct7.Name = "sprDeduct7"
        Me.sprDeduct7_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG4 = New System.Windows.Forms.Panel()
        Me.pnlLTCG4.Name = "pnlLTCG4"
        Me.btnLTCG4 = New System.Windows.Forms.Button()
        Me.btnLTCG4.Name = "btnLTCG4"
        Me.sprDeduct4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct4.Name = "sprDeduct4"
        Me.sprDeduct4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG5 = New System.Windows.Forms.Panel()
        Me.pnlLTCG5.Name = "pnlLTCG5"
        Me.btnLTCG5 = New System.Windows.Forms.Button()
        Me.btnLTCG5.Name = "btnLTCG5"
        Me.sprDeduct5 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct5.Name = "sprDeduct5"
        Me.sprDeduct5_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG6 = New System.Windows.Forms.Panel()
        Me.pnlLTCG6.Name = "pnlLTCG6"
        Me.btnLTCG6 = New System.Windows.Forms.Button()
        Me.btnLTCG6.Name = "btnLTCG6"
        Me.sprDeduct6 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct6.Name = "sprDeduct6"
        Me.sprDeduct6_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG2 = New System.Windows.Forms.Panel()
        Me.pnlLTCG2.Name = "pnlLTCG2"
        Me.btnLTCG2 = New System.Windows.Forms.Button()
        Me.btnLTCG2.Name = "btnLTCG2"
        Me.sprDeduct2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct2.Name = "sprDeduct2"
        Me.sprDeduct2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlLTCG1 = New System.Windows.Forms.Panel()
        Me.pnlLTCG1.Name = "pnlLTCG1"
        Me.btnLTCG1 = New System.Windows.Forms.Button()
        Me.btnLTCG1.Name = "btnLTCG1"
        Me.sprDeduct1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduct1.Name = "sprDeduct1"
        Me.sprDeduct1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label143.Name = "Label143"
        Me.txtTotalDeduction54GA = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54GA.Name = "txtTotalDeduction54GA"
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label78.Name = "Label78"
        Me.sprCGDeduction54GA = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54GA.Name = "sprCGDeduction54GA"
        Me.sprCGDeduction54GA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalDeduction54G = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54G.Name = "txtTotalDeduction54G"
        Me.sprCGDeduction54G = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54G.Name = "sprCGDeduction54G"
        Me.sprCGDeduction54G_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label390 = New System.Windows.Forms.Label()
        Me.Label390.Name = "Label390"
        Me.txtTotalDeduction54EE = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54EE.Name = "txtTotalDeduction54EE"
        Me.Label393 = New System.Windows.Forms.Label()
        Me.Label393.Name = "Label393"
        Me.sprCGDeduction54EE = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54EE.Name = "sprCGDeduction54EE"
        Me.sprCGDeduction54EE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label394 = New System.Windows.Forms.Label()
        Me.Label394.Name = "Label394"
        Me.txtTotalDeduction54EC = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction54EC.Name = "txtTotalDeduction54EC"
        Me.Label395 = New System.Windows.Forms.Label()
        Me.Label395.Name = "Label395"
        Me.sprCGDeduction54EC = New FarPoint.Win.Spread.FpSpread()
        Me.sprCGDeduction54EC.Name = "sprCGDeduction54EC"
        Me.sprCGDeduction54EC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label396 = New System.Windows.Forms.Label()
        Me.Label396.Name = "Label396"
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
        Me.Label391 = New System.Windows.Forms.Label()
        Me.Label391.Name = "Label391"
        Me.sprOtherGross = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherGross.Name = "sprOtherGross"
        Me.sprOtherGross_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtOS115BBG = New System.Windows.Forms.TextBox()
        Me.txtOS115BBG.Name = "txtOS115BBG"
        Me.Label392 = New System.Windows.Forms.Label()
        Me.Label392.Name = "Label392"
        Me.sprOS2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOS2.Name = "sprOS2"
        Me.sprOS2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtOSDed59 = New System.Windows.Forms.TextBox()
        Me.txtOSDed59.Name = "txtOSDed59"
        Me.txtOSDed58 = New System.Windows.Forms.TextBox()
        Me.txtOSDed58.Name = "txtOSDed58"
        Me.Label401 = New System.Windows.Forms.Label()
        Me.Label401.Name = "Label401"
        Me.Label402 = New System.Windows.Forms.Label()
        Me.Label402.Name = "Label402"
        Me.txtOSDed59RaceHor = New System.Windows.Forms.TextBox()
        Me.txtOSDed59RaceHor.Name = "txtOSDed59RaceHor"
        Me.txtOSDed58RaceHor = New System.Windows.Forms.TextBox()
        Me.txtOSDed58RaceHor.Name = "txtOSDed58RaceHor"
        Me.Label403 = New System.Windows.Forms.Label()
        Me.Label403.Name = "Label403"
        Me.Label404 = New System.Windows.Forms.Label()
        Me.Label404.Name = "Label404"
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label63.Name = "Label63"
        Me.txtSchICDSTotalNegative = New System.Windows.Forms.TextBox()
        Me.txtSchICDSTotalNegative.Name = "txtSchICDSTotalNegative"
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label266.Name = "Label266"
        Me.txtSchICDSTotal = New System.Windows.Forms.TextBox()
        Me.txtSchICDSTotal.Name = "txtSchICDSTotal"
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTDS26QB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QB.Name = "sprTDS26QB"
        Me.sprTDS26QB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.TabPage19.Name = "TabPage19"
        Me.Label268 = New System.Windows.Forms.Label()
        Me.Label268.Name = "Label268"
        Me.Label405 = New System.Windows.Forms.Label()
        Me.Label405.Name = "Label405"
        Me.Label408 = New System.Windows.Forms.Label()
        Me.Label408.Name = "Label408"
        Me.txtRevenueReceipts = New System.Windows.Forms.TextBox()
        Me.txtRevenueReceipts.Name = "txtRevenueReceipts"
        Me.Label409 = New System.Windows.Forms.Label()
        Me.Label409.Name = "Label409"
        Me.txtCapitalReceipts = New System.Windows.Forms.TextBox()
        Me.txtCapitalReceipts.Name = "txtCapitalReceipts"
        Me.Label407 = New System.Windows.Forms.Label()
        Me.Label407.Name = "Label407"
        Me.txtRevenuePayments = New System.Windows.Forms.TextBox()
        Me.txtRevenuePayments.Name = "txtRevenuePayments"
        Me.Label406 = New System.Windows.Forms.Label()
        Me.Label406.Name = "Label406"
        Me.txtCapitalPayments = New System.Windows.Forms.TextBox()
        Me.txtCapitalPayments.Name = "txtCapitalPayments"
        Me.txt115BBG = New System.Windows.Forms.TextBox()
        Me.txt115BBG.Name = "txt115BBG"
        Me.Label410 = New System.Windows.Forms.Label()
        Me.Label410.Name = "Label410"
        Me.Label411 = New System.Windows.Forms.Label()
        Me.Label411.Name = "Label411"
        Me.txtSTCGDTAARate = New System.Windows.Forms.TextBox()
        Me.txtSTCGDTAARate.Name = "txtSTCGDTAARate"
        Me.Label412 = New System.Windows.Forms.Label()
        Me.Label412.Name = "Label412"
        Me.txtLTCGDTAARate = New System.Windows.Forms.TextBox()
        Me.txtLTCGDTAARate.Name = "txtLTCGDTAARate"
        Me.Label416 = New System.Windows.Forms.Label()
        Me.Label416.Name = "Label416"
        Me.Label417 = New System.Windows.Forms.Label()
        Me.Label417.Name = "Label417"
        Me.Label389 = New System.Windows.Forms.Label()
        Me.Label389.Name = "Label389"
        Me.txtOthRegisteredEntities = New System.Windows.Forms.TextBox()
        Me.txtOthRegisteredEntities.Name = "txtOthRegisteredEntities"
        Me.Label413 = New System.Windows.Forms.Label()
        Me.Label413.Name = "Label413"
        Me.txtEntitiesFallUndCompScheme = New System.Windows.Forms.TextBox()
        Me.txtEntitiesFallUndCompScheme.Name = "txtEntitiesFallUndCompScheme"
        Me.Label414 = New System.Windows.Forms.Label()
        Me.Label414.Name = "Label414"
        Me.txtRelGoodsServExemptFrmGST = New System.Windows.Forms.TextBox()
        Me.txtRelGoodsServExemptFrmGST.Name = "txtRelGoodsServExemptFrmGST"
        Me.Label415 = New System.Windows.Forms.Label()
        Me.Label415.Name = "Label415"
        Me.txtTotAmtExpenditure = New System.Windows.Forms.TextBox()
        Me.txtTotAmtExpenditure.Name = "txtTotAmtExpenditure"
        Me.Label419 = New System.Windows.Forms.Label()
        Me.Label419.Name = "Label419"
        Me.txtPaymntMadeNotRegUndGST = New System.Windows.Forms.TextBox()
        Me.txtPaymntMadeNotRegUndGST.Name = "txtPaymntMadeNotRegUndGST"
        Me.txtTotPaymntRegEntities = New System.Windows.Forms.TextBox()
        Me.txtTotPaymntRegEntities.Name = "txtTotPaymntRegEntities"
        Me.TabPage28 = New System.Windows.Forms.TabPage()
        Me.TabPage28.Name = "TabPage28"
        Me.TabPage30 = New System.Windows.Forms.TabPage()
        Me.TabPage30.Name = "TabPage30"
        Me.pnlBS = New System.Windows.Forms.Panel()
        Me.pnlBS.Name = "pnlBS"
        Me.Label420 = New System.Windows.Forms.Label()
        Me.Label420.Name = "Label420"
        Me.txtTotalAssets = New System.Windows.Forms.TextBox()
        Me.txtTotalAssets.Name = "txtTotalAssets"
        Me.grbBSDetail = New System.Windows.Forms.GroupBox()
        Me.grbBSDetail.Name = "grbBSDetail"
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnSave.Name = "btnSave"
        Me.txtBSTotal = New System.Windows.Forms.TextBox()
        Me.txtBSTotal.Name = "txtBSTotal"
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnClose.Name = "btnClose"
        Me.sprIASDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprIASDetails.Name = "sprIASDetails"
        Me.sprIASDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblHD = New System.Windows.Forms.Label()
        Me.lblHD.Name = "lblHD"
        Me.sprBSAsset = New FarPoint.Win.Spread.FpSpread()
        Me.sprBSAsset.Name = "sprBSAsset"
        Me.sprBSAsset_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBSLiability = New FarPoint.Win.Spread.FpSpread()
        Me.sprBSLiability.Name = "sprBSLiability"
        Me.sprBSLiability_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlPL = New System.Windows.Forms.Panel()
        Me.pnlPL.Name = "pnlPL"
        Me.sprIndPL = New FarPoint.Win.Spread.FpSpread()
        Me.sprIndPL.Name = "sprIndPL"
        Me.sprIndPL_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnBussMaster = New System.Windows.Forms.Button()
        Me.btnBussMaster.Name = "btnBussMaster"
        Me.btnSavePL = New System.Windows.Forms.Button()
        Me.btnSavePL.Name = "btnSavePL"
        Me.txtOSotherinterest = New System.Windows.Forms.TextBox()
        Me.txtOSotherinterest.Name = "txtOSotherinterest"
        Me.txtOSTaxRefund = New System.Windows.Forms.TextBox()
        Me.txtOSTaxRefund.Name = "txtOSTaxRefund"
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4.Name = "ComboBox4"
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox11.Name = "TextBox11"
        Me.Label261 = New System.Windows.Forms.Label()
        Me.Label261.Name = "Label261"
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox12.Name = "TextBox12"
        Me.Label260 = New System.Windows.Forms.Label()
        Me.Label260.Name = "Label260"
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10.Name = "RadioButton10"
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3.Name = "ComboBox3"
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9.Name = "RadioButton9"
        Me.sprBusinessActivity = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusinessActivity.Name = "sprBusinessActivity"
        Me.sprBusinessActivity_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboAccountant = New System.Windows.Forms.ComboBox()
        Me.cboAccountant.Name = "cboAccountant"
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label223.Name = "Label223"
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label205.Name = "Label205"
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label206.Name = "Label206"
        Me.sprAuditSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditSec.Name = "sprAuditSec"
        Me.sprAuditSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label208.Name = "Label208"
        Me.cbo92E = New System.Windows.Forms.ComboBox()
        Me.cbo92E.Name = "cbo92E"
        Me.Label216 = New System.Windows.Forms.Label()
        Me.Label216.Name = "Label216"
        Me.cboSec44AAYesNo = New System.Windows.Forms.ComboBox()
        Me.cboSec44AAYesNo.Name = "cboSec44AAYesNo"
        Me.Label215 = New System.Windows.Forms.Label()
        Me.Label215.Name = "Label215"
        Me.txtAuditorMembershipNo = New System.Windows.Forms.TextBox()
        Me.txtAuditorMembershipNo.Name = "txtAuditorMembershipNo"
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label207.Name = "Label207"
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label214.Name = "Label214"
        Me.txtAuditorNameProprietorshipFirm = New System.Windows.Forms.TextBox()
        Me.txtAuditorNameProprietorshipFirm.Name = "txtAuditorNameProprietorshipFirm"
        Me.cboSec44ABabYesNo = New System.Windows.Forms.ComboBox()
        Me.cboSec44ABabYesNo.Name = "cboSec44ABabYesNo"
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Label213.Name = "Label213"
        Me.mskAuditorPAN = New System.Windows.Forms.TextBox()
        Me.mskAuditorPAN.Name = "mskAuditorPAN"
        Me.Label210 = New System.Windows.Forms.Label()
        Me.Label210.Name = "Label210"
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label212.Name = "Label212"
        Me.mskDateofAuditReport1 = New System.Windows.Forms.MaskedTextBox()
        Me.mskDateofAuditReport1.Name = "mskDateofAuditReport1"
        Me.mskFurnishingDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskFurnishingDate.Name = "mskFurnishingDate"
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Label211.Name = "Label211"
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.TabPage24.Name = "TabPage24"
        Me.Label224 = New System.Windows.Forms.Label()
        Me.Label224.Name = "Label224"
        Me.sprBalanceSheet = New FarPoint.Win.Spread.FpSpread()
        Me.sprBalanceSheet.Name = "sprBalanceSheet"
        Me.sprBalanceSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.TabPage25.Name = "TabPage25"
        Me.pnlPLDetails4 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails4.Name = "pnlPLDetails4"
        Me.Panel77 = New System.Windows.Forms.Panel()
        Me.Panel77.Name = "Panel77"
        Me.btnPLDetails4 = New System.Windows.Forms.Button()
        Me.btnPLDetails4.Name = "btnPLDetails4"
        Me.sprPLDetails4 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails4.Name = "sprPLDetails4"
        Me.sprPLDetails4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel83 = New System.Windows.Forms.Panel()
        Me.Panel83.Name = "Panel83"
        Me.Panel89 = New System.Windows.Forms.Panel()
        Me.Panel89.Name = "Panel89"
        Me.Panel90 = New System.Windows.Forms.Panel()
        Me.Panel90.Name = "Panel90"
        Me.Panel91 = New System.Windows.Forms.Panel()
        Me.Panel91.Name = "Panel91"
        Me.pnlPLDetails3 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails3.Name = "pnlPLDetails3"
        Me.Panel84 = New System.Windows.Forms.Panel()
        Me.Panel84.Name = "Panel84"
        Me.btnPLDetails3 = New System.Windows.Forms.Button()
        Me.btnPLDetails3.Name = "btnPLDetails3"
        Me.sprPLDetails3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails3.Name = "sprPLDetails3"
        Me.sprPLDetails3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel85 = New System.Windows.Forms.Panel()
        Me.Panel85.Name = "Panel85"
        Me.Panel86 = New System.Windows.Forms.Panel()
        Me.Panel86.Name = "Panel86"
        Me.Panel87 = New System.Windows.Forms.Panel()
        Me.Panel87.Name = "Panel87"
        Me.Panel88 = New System.Windows.Forms.Panel()
        Me.Panel88.Name = "Panel88"
        Me.pnlPLDetails2 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails2.Name = "pnlPLDetails2"
        Me.Panel78 = New System.Windows.Forms.Panel()
        Me.Panel78.Name = "Panel78"
        Me.btnPLDetails2 = New System.Windows.Forms.Button()
        Me.btnPLDetails2.Name = "btnPLDetails2"
        Me.sprPLDetails2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails2.Name = "sprPLDetails2"
        Me.sprPLDetails2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel79 = New System.Windows.Forms.Panel()
        Me.Panel79.Name = "Panel79"
        Me.Panel80 = New System.Windows.Forms.Panel()
        Me.Panel80.Name = "Panel80"
        Me.Panel81 = New System.Windows.Forms.Panel()
        Me.Panel81.Name = "Panel81"
        Me.Panel82 = New System.Windows.Forms.Panel()
        Me.Panel82.Name = "Panel82"
        Me.txtOSTermDeposit = New System.Windows.Forms.TextBox()
        Me.txtOSTermDeposit.Name = "txtOSTermDeposit"
        Me.Label349 = New System.Windows.Forms.Label()
        Me.Label349.Name = "Label349"
        Me.Label377 = New System.Windows.Forms.Label()
        Me.Label377.Name = "Label377"
        Me.Label421 = New System.Windows.Forms.Label()
        Me.Label421.Name = "Label421"
        Me.grbOtherInc = New System.Windows.Forms.GroupBox()
        Me.grbOtherInc.Name = "grbOtherInc"
        Me.btnBPOk = New System.Windows.Forms.Button()
        Me.btnBPOk.Name = "btnBPOk"
        Me.txtBPOther = New System.Windows.Forms.TextBox()
        Me.txtBPOther.Name = "txtBPOther"
        Me.txtBPInterest = New System.Windows.Forms.TextBox()
        Me.txtBPInterest.Name = "txtBPInterest"
        Me.txtBPCommission = New System.Windows.Forms.TextBox()
        Me.txtBPCommission.Name = "txtBPCommission"
        Me.txtBPBonus = New System.Windows.Forms.TextBox()
        Me.txtBPBonus.Name = "txtBPBonus"
        Me.txtBPSalary = New System.Windows.Forms.TextBox()
        Me.txtBPSalary.Name = "txtBPSalary"
        Me.Label422 = New System.Windows.Forms.Label()
        Me.Label422.Name = "Label422"
        Me.Label423 = New System.Windows.Forms.Label()
        Me.Label423.Name = "Label423"
        Me.Label426 = New System.Windows.Forms.Label()
        Me.Label426.Name = "Label426"
        Me.Label427 = New System.Windows.Forms.Label()
        Me.Label427.Name = "Label427"
        Me.Label428 = New System.Windows.Forms.Label()
        Me.Label428.Name = "Label428"
        Me.btnSaveToComputation = New System.Windows.Forms.Button()
        Me.btnSaveToComputation.Name = "btnSaveToComputation"
        Me.pnlPLDetails1 = New System.Windows.Forms.Panel()
        Me.pnlPLDetails1.Name = "pnlPLDetails1"
        Me.Panel72 = New System.Windows.Forms.Panel()
        Me.Panel72.Name = "Panel72"
        Me.btnPLDetails1 = New System.Windows.Forms.Button()
        Me.btnPLDetails1.Name = "btnPLDetails1"
        Me.sprPLDetails1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLDetails1.Name = "sprPLDetails1"
        Me.sprPLDetails1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel73 = New System.Windows.Forms.Panel()
        Me.Panel73.Name = "Panel73"
        Me.Panel74 = New System.Windows.Forms.Panel()
        Me.Panel74.Name = "Panel74"
        Me.Panel75 = New System.Windows.Forms.Panel()
        Me.Panel75.Name = "Panel75"
        Me.Panel76 = New System.Windows.Forms.Panel()
        Me.Panel76.Name = "Panel76"
        Me.sprPLAccount = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLAccount.Name = "sprPLAccount"
        Me.sprPLAccount_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.Label229.Name = "Label229"
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.TabPage26.Name = "TabPage26"
        Me.sprOI = New FarPoint.Win.Spread.FpSpread()
        Me.sprOI.Name = "sprOI"
        Me.sprOI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label237 = New System.Windows.Forms.Label()
        Me.Label237.Name = "Label237"
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.TabPage27.Name = "TabPage27"
        Me.Label244 = New System.Windows.Forms.Label()
        Me.Label244.Name = "Label244"
        Me.sprFinishedProduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprFinishedProduct.Name = "sprFinishedProduct"
        Me.sprFinishedProduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprRawmaterial = New FarPoint.Win.Spread.FpSpread()
        Me.sprRawmaterial.Name = "sprRawmaterial"
        Me.sprRawmaterial_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Label243.Name = "Label243"
        Me.Label242 = New System.Windows.Forms.Label()
        Me.Label242.Name = "Label242"
        Me.Label241 = New System.Windows.Forms.Label()
        Me.Label241.Name = "Label241"
        Me.sprGoodsTraded = New FarPoint.Win.Spread.FpSpread()
        Me.sprGoodsTraded.Name = "sprGoodsTraded"
        Me.sprGoodsTraded_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label239 = New System.Windows.Forms.Label()
        Me.Label239.Name = "Label239"
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage2.Name = "TabPage2"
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
        Me.txtDeduction10A = New System.Windows.Forms.TextBox()
        Me.txtDeduction10A.Name = "txtDeduction10A"
        Me.txtDeductionChapVIA = New System.Windows.Forms.TextBox()
        Me.txtDeductionChapVIA.Name = "txtDeductionChapVIA"
        Me.txtDeductVIAII = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAII.Name = "txtDeductVIAII"
        Me.txtDeductVIAI = New System.Windows.Forms.TextBox()
        Me.txtDeductVIAI.Name = "txtDeductVIAI"
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label251.Name = "Label251"
        Me.Label250 = New System.Windows.Forms.Label()
        Me.Label250.Name = "Label250"
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label249.Name = "Label249"
        Me.Label248 = New System.Windows.Forms.Label()
        Me.Label248.Name = "Label248"
        Me.Label247 = New System.Windows.Forms.Label()
        Me.Label247.Name = "Label247"
        Me.Label246 = New System.Windows.Forms.Label()
        Me.Label246.Name = "Label246"
        Me.Label245 = New System.Windows.Forms.Label()
        Me.Label245.Name = "Label245"
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label142.Name = "Label142"
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtTotal.Name = "txtTotal"
        Me.txtDeemedncome115JB = New System.Windows.Forms.TextBox()
        Me.txtDeemedncome115JB.Name = "txtDeemedncome115JB"
        Me.txtLossesOfCrYear = New System.Windows.Forms.TextBox()
        Me.txtLossesOfCrYear.Name = "txtLossesOfCrYear"
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label61.Name = "Label61"
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label59.Name = "Label59"
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label34.Name = "Label34"
        Me.txtSTGCAppRate = New System.Windows.Forms.TextBox()
        Me.txtSTGCAppRate.Name = "txtSTGCAppRate"
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label222.Name = "Label222"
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
        Me.txtLTCG15Per = New System.Windows.Forms.TextBox()
        Me.txtLTCG15Per.Name = "txtLTCG15Per"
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
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label60.Name = "Label60"
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label41.Name = "Label41"
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label42.Name = "Label42"
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label58.Name = "Label58"
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label43.Name = "Label43"
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label57.Name = "Label57"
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
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label89.Name = "Label89"
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label90.Name = "Label90"
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.txtRefund.Name = "txtRefund"
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txtTotalTaxesPaid = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxesPaid.Name = "txtTotalTaxesPaid"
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
        Me.txtRelief90 = New System.Windows.Forms.TextBox()
        Me.txtRelief90.Name = "txtRelief90"
        Me.txtRelief91 = New System.Windows.Forms.TextBox()
        Me.txtRelief91.Name = "txtRelief91"
        Me.txtSplRateTax = New System.Windows.Forms.TextBox()
        Me.txtSplRateTax.Name = "txtSplRateTax"
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label107.Name = "Label107"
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
        Me.Label275 = New System.Windows.Forms.Label()
        Me.Label275.Name = "Label275"
        Me.Label276 = New System.Windows.Forms.Label()
        Me.Label276.Name = "Label276"
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label21.Name = "Label21"
        Me.mskFormDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskFormDate.Name = "mskFormDate"
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label62.Name = "Label62"
        Me.txtFormPlace = New System.Windows.Forms.TextBox()
        Me.txtFormPlace.Name = "txtFormPlace"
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
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label138.Name = "Label138"
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label140.Name = "Label140"
        Me.txtRentEarlierYear = New System.Windows.Forms.TextBox()
        Me.txtRentEarlierYear.Name = "txtRentEarlierYear"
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
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage8.Name = "TabPage8"
        Me.txtNetTotalFromBP = New System.Windows.Forms.TextBox()
        Me.txtNetTotalFromBP.Name = "txtNetTotalFromBP"
        Me.Label270 = New System.Windows.Forms.Label()
        Me.Label270.Name = "Label270"
        Me.sprBPSetOff = New FarPoint.Win.Spread.FpSpread()
        Me.sprBPSetOff.Name = "sprBPSetOff"
        Me.sprBPSetOff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlBP1 = New System.Windows.Forms.Panel()
        Me.pnlBP1.Name = "pnlBP1"
        Me.Panel92 = New System.Windows.Forms.Panel()
        Me.Panel92.Name = "Panel92"
        Me.btnBP1 = New System.Windows.Forms.Button()
        Me.btnBP1.Name = "btnBP1"
        Me.sprBP1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprBP1.Name = "sprBP1"
        Me.sprBP1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel93 = New System.Windows.Forms.Panel()
        Me.Panel93.Name = "Panel93"
        Me.Panel94 = New System.Windows.Forms.Panel()
        Me.Panel94.Name = "Panel94"
        Me.Panel95 = New System.Windows.Forms.Panel()
        Me.Panel95.Name = "Panel95"
        Me.Panel96 = New System.Windows.Forms.Panel()
        Me.Panel96.Name = "Panel96"
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label179.Name = "Label179"
        Me.sprSchBP = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBP.Name = "sprSchBP"
        Me.sprSchBP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.TabPage20.Name = "TabPage20"
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label168.Name = "Label168"
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label167.Name = "Label167"
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.TabPage17.Name = "TabPage17"
        Me.sprDeduction35 = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction35.Name = "sprDeduction35"
        Me.sprDeduction35_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.Label271.Name = "Label271"
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label170.Name = "Label170"
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label169.Name = "Label169"
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage6.Name = "TabPage6"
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
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label77.Name = "Label77"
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
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage9.Name = "TabPage9"
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label68.Name = "Label68"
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
        Me.txtTotalSch10AA = New System.Windows.Forms.TextBox()
        Me.txtTotalSch10AA.Name = "txtTotalSch10AA"
        Me.Label269 = New System.Windows.Forms.Label()
        Me.Label269.Name = "Label269"
        Me.sprSch10AA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch10AA.Name = "sprSch10AA"
        Me.sprSch10AA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBfCfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprBfCfLosses.Name = "sprBfCfLosses"
        Me.sprBfCfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.Label267.Name = "Label267"
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label173.Name = "Label173"
        Me.Label265 = New System.Windows.Forms.Label()
        Me.Label265.Name = "Label265"
        Me.sprSchUD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchUD.Name = "sprSchUD"
        Me.sprSchUD_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.TabPage22.Name = "TabPage22"
        Me.Label264 = New System.Windows.Forms.Label()
        Me.Label264.Name = "Label264"
        Me.sprSch80IA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IA.Name = "sprSch80IA"
        Me.sprSch80IA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.Label263.Name = "Label263"
        Me.sprSch80IB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch80IB.Name = "sprSch80IB"
        Me.sprSch80IB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr80ICIE = New FarPoint.Win.Spread.FpSpread()
        Me.spr80ICIE.Name = "spr80ICIE"
        Me.spr80ICIE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label202.Name = "Label202"
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label176.Name = "Label176"
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.TabPage21.Name = "TabPage21"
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
        Me.txtGrossAgri = New System.Windows.Forms.TextBox()
        Me.txtGrossAgri.Name = "txtGrossAgri"
        Me.txtLTCGExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtLTCGExmptIncome.Name = "txtLTCGExmptIncome"
        Me.txtDividendExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendExmptIncome.Name = "txtDividendExmptIncome"
        Me.txtInterestExmptIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestExmptIncome.Name = "txtInterestExmptIncome"
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label194.Name = "Label194"
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label193.Name = "Label193"
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label186.Name = "Label186"
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label189.Name = "Label189"
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label187.Name = "Label187"
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label188.Name = "Label188"
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage12.Name = "TabPage12"
        Me.txtSellerTDS = New System.Windows.Forms.TextBox()
        Me.txtSellerTDS.Name = "txtSellerTDS"
        Me.Label277 = New System.Windows.Forms.Label()
        Me.Label277.Name = "Label277"
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS.Name = "sprTCS"
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label172.Name = "Label172"
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label171.Name = "Label171"
        Me.txtTotalAdvanceTax = New System.Windows.Forms.TextBox()
        Me.txtTotalAdvanceTax.Name = "txtTotalAdvanceTax"
        Me.txtTDS16A = New System.Windows.Forms.TextBox()
        Me.txtTDS16A.Name = "txtTDS16A"
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label196.Name = "Label196"
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label76.Name = "Label76"
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label74.Name = "Label74"
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label278 = New System.Windows.Forms.Label()
        Me.Label278.Name = "Label278"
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
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label113.Name = "Label113"
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabPage14.Name = "TabPage14"
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation.Name = "sprValidation"
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label125.Name = "Label125"
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Name = "Label6"
        Me.txtOldCompanyName = New System.Windows.Forms.TextBox()
        Me.txtOldCompanyName.Name = "txtOldCompanyName"
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label279.Name = "Label279"
        Me.cboCompanyType = New System.Windows.Forms.ComboBox()
        Me.cboCompanyType.Name = "cboCompanyType"
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label29.Name = "Label29"
        Me.txtNoticeNo = New System.Windows.Forms.TextBox()
        Me.txtNoticeNo.Name = "txtNoticeNo"
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label33.Name = "Label33"
        Me.sprHoldingStatus = New FarPoint.Win.Spread.FpSpread()
        Me.sprHoldingStatus.Name = "sprHoldingStatus"
        Me.sprHoldingStatus_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboHoldingStatus = New System.Windows.Forms.ComboBox()
        Me.cboHoldingStatus.Name = "cboHoldingStatus"
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label209.Name = "Label209"
        Me.TabPage29 = New System.Windows.Forms.TabPage()
        Me.TabPage29.Name = "TabPage29"
        Me.sprBusiness = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusiness.Name = "sprBusiness"
        Me.sprBusiness_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label228.Name = "Label228"
        Me.sprKeyPersons = New FarPoint.Win.Spread.FpSpread()
        Me.sprKeyPersons.Name = "sprKeyPersons"
        Me.sprKeyPersons_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.Label230.Name = "Label230"
        Me.sprShareHolder = New FarPoint.Win.Spread.FpSpread()
        Me.sprShareHolder.Name = "sprShareHolder"
        Me.sprShareHolder_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.Label238.Name = "Label238"
        Me.sprNatureOFCompany = New FarPoint.Win.Spread.FpSpread()
        Me.sprNatureOFCompany.Name = "sprNatureOFCompany"
        Me.sprNatureOFCompany_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label240.Name = "Label240"
        Me.Label253 = New System.Windows.Forms.Label()
        Me.Label253.Name = "Label253"
        Me.pnlBSDetails = New System.Windows.Forms.Panel()
        Me.pnlBSDetails.Name = "pnlBSDetails"
        Me.Panel107 = New System.Windows.Forms.Panel()
        Me.Panel107.Name = "Panel107"
        Me.btnBSDetails = New System.Windows.Forms.Button()
        Me.btnBSDetails.Name = "btnBSDetails"
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Name = "Panel1"
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel2.Name = "Panel2"
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage1.Name = "TabPage1"
        Me.Panel54 = New System.Windows.Forms.Panel()
        Me.Panel54.Name = "Panel54"
        Me.rdoPEIndiaNo = New System.Windows.Forms.RadioButton()
        Me.rdoPEIndiaNo.Name = "rdoPEIndiaNo"
        Me.rdoPEIndiaYes = New System.Windows.Forms.RadioButton()
        Me.rdoPEIndiaYes.Name = "rdoPEIndiaYes"
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label204.Name = "Label204"
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label203.Name = "Label203"
        Me.rdoNo = New System.Windows.Forms.RadioButton()
        Me.rdoNo.Name = "rdoNo"
        Me.rdoYes = New System.Windows.Forms.RadioButton()
        Me.rdoYes.Name = "rdoYes"
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.cboCountry.Name = "cboCountry"
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.txtEmail2.Name = "txtEmail2"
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
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label166.Name = "Label166"
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label28.Name = "Label28"
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Name = "Label1"
        Me.txtAssesseeName = New System.Windows.Forms.TextBox()
        Me.txtAssesseeName.Name = "txtAssesseeName"
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label4.Name = "Label4"
        Me.txtMobileNo2 = New System.Windows.Forms.TextBox()
        Me.txtMobileNo2.Name = "txtMobileNo2"
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Name = "Label5"
        Me.mskDOB = New System.Windows.Forms.MaskedTextBox()
        Me.mskDOB.Name = "mskDOB"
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel3.Name = "Panel3"
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12.Name = "RadioButton12"
        Me.rdo94ANo = New System.Windows.Forms.RadioButton()
        Me.rdo94ANo.Name = "rdo94ANo"
        Me.rdo94AYes = New System.Windows.Forms.RadioButton()
        Me.rdo94AYes.Name = "rdo94AYes"
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11.Name = "RadioButton11"
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label255.Name = "Label255"
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label262.Name = "Label262"
        Me.Label256 = New System.Windows.Forms.Label()
        Me.Label256.Name = "Label256"
        Me.Label257 = New System.Windows.Forms.Label()
        Me.Label257.Name = "Label257"
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label258.Name = "Label258"
        Me.Label259 = New System.Windows.Forms.Label()
        Me.Label259.Name = "Label259"
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label180.Name = "Label180"
        Me.sprBBSDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprBBSDetail.Name = "sprBBSDetail"
        Me.sprBBSDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSetoffBfLosses = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetoffBfLosses.Name = "sprSetoffBfLosses"
        Me.sprSetoffBfLosses_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCurrYearSetoff = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrYearSetoff.Name = "sprCurrYearSetoff"
        Me.sprCurrYearSetoff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label69.Name = "Label69"
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.txtAY.Name = "txtAY"
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Name = "Label2"
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblFillFrom.Name = "lblFillFrom"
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
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label195.Name = "Label195"
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnNext.Name = "btnNext"
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.btnPrev.Name = "btnPrev"
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.Label217.Name = "Label217"
        Me.txtSchdSITotal = New System.Windows.Forms.TextBox()
        Me.txtSchdSITotal.Name = "txtSchdSITotal"
        Me.sprIncChargebleIT3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncChargebleIT3.Name = "sprIncChargebleIT3"
        Me.sprIncChargebleIT3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSITAXTotal = New System.Windows.Forms.TextBox()
        Me.txtSITAXTotal.Name = "txtSITAXTotal"
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label220.Name = "Label220"
        Me.Label225 = New System.Windows.Forms.Label()
        Me.Label225.Name = "Label225"
        Me.Label226 = New System.Windows.Forms.Label()
        Me.Label226.Name = "Label226"
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label252.Name = "Label252"
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1.Name = "FpSpread1"
        Me.SheetView2 = New FarPoint.Win.Spread.SheetView()
        Me.Label274 = New System.Windows.Forms.Label()
        Me.Label274.Name = "Label274"
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox1.Name = "TextBox1"
        Me.Label288 = New System.Windows.Forms.Label()
        Me.Label288.Name = "Label288"
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox7.Name = "TextBox7"
        Me.Label291 = New System.Windows.Forms.Label()
        Me.Label291.Name = "Label291"
        Me.Label292 = New System.Windows.Forms.Label()
        Me.Label292.Name = "Label292"
        Me.Label293 = New System.Windows.Forms.Label()
        Me.Label293.Name = "Label293"
        Me.Label294 = New System.Windows.Forms.Label()
        Me.Label294.Name = "Label294"
        Me.Label295 = New System.Windows.Forms.Label()
        Me.Label295.Name = "Label295"
        Me.Label296 = New System.Windows.Forms.Label()
        Me.Label296.Name = "Label296"
        Me.Label297 = New System.Windows.Forms.Label()
        Me.Label297.Name = "Label297"
        Me.Label298 = New System.Windows.Forms.Label()
        Me.Label298.Name = "Label298"
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox8.Name = "TextBox8"
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread2.Name = "FpSpread2"
        Me.SheetView3 = New FarPoint.Win.Spread.SheetView()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox9.Name = "TextBox9"
        Me.Label299 = New System.Windows.Forms.Label()
        Me.Label299.Name = "Label299"
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label300.Name = "Label300"
        Me.Label301 = New System.Windows.Forms.Label()
        Me.Label301.Name = "Label301"
        Me.SuspendLayout()
        Me.sprBSDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSDetails_Sheet1})
        Me.sprBSDetails_Sheet1.ColumnCount = 2
        Me.sprBSDetails_Sheet1.RowCount = 5
        Me.sprBSDetails.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread92.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread97.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread98.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread99.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread100.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread101.Size = New System.Drawing.Size(760, 160)
        Me.sprMAT15.Size = New System.Drawing.Size(760, 160)
        Me.sprMATC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMATC_Sheet1})
        Me.sprMATC_Sheet1.ColumnCount = 7
        Me.sprMATC_Sheet1.RowCount = 12
        Me.sprMATC.Size = New System.Drawing.Size(760, 160)
        Me.sprBBS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBBS_Sheet1})
        Me.sprBBS_Sheet1.RowCount = 5
        Me.sprBBS.Size = New System.Drawing.Size(760, 160)
        Me.sprDDT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDDT_Sheet1})
        Me.sprDDT_Sheet1.RowCount = 5
        Me.sprDDT.Size = New System.Drawing.Size(760, 160)
        Me.sprDDTDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDDTDetails_Sheet1})
        Me.sprDDTDetails_Sheet1.ColumnCount = 7
        Me.sprDDTDetails_Sheet1.RowCount = 5
        Me.sprDDTDetails.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread3.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread4.Size = New System.Drawing.Size(760, 160)
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.ColumnCount = 3
        Me.sprSchBA_Sheet1.RowCount = 5
        Me.sprSchBA.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread5.Size = New System.Drawing.Size(760, 160)
        Me.sprHouseProperty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHouseProperty_Sheet1})
        Me.sprHouseProperty_Sheet1.RowCount = 5
        Me.sprHouseProperty.Size = New System.Drawing.Size(760, 160)
        Me.sprTenantDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTenantDetails_Sheet1})
        Me.sprTenantDetails_Sheet1.ColumnCount = 3
        Me.sprTenantDetails_Sheet1.RowCount = 5
        Me.sprTenantDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2CoOwnerProp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2CoOwnerProp_Sheet1})
        Me.sprITR2CoOwnerProp_Sheet1.ColumnCount = 4
        Me.sprITR2CoOwnerProp_Sheet1.RowCount = 5
        Me.sprITR2CoOwnerProp.Size = New System.Drawing.Size(760, 160)
        Me.sprCGSetOffLOsses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOffLOsses_Sheet1})
        Me.sprCGSetOffLOsses_Sheet1.ColumnCount = 9
        Me.sprCGSetOffLOsses_Sheet1.RowCount = 8
        Me.sprCGSetOffLOsses.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchdFSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdFSI_Sheet1})
        Me.sprITR2SchdFSI_Sheet1.ColumnCount = 9
        Me.sprITR2SchdFSI_Sheet1.RowCount = 5
        Me.sprITR2SchdFSI.Size = New System.Drawing.Size(760, 160)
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
        Me.sprSchITR2FAA_Sheet1.ColumnCount = 15
        Me.sprSchITR2FAA_Sheet1.RowCount = 5
        Me.sprSchITR2FAA.Size = New System.Drawing.Size(760, 160)
        Me.sprMAT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMAT_Sheet1})
        Me.sprMAT_Sheet1.ColumnCount = 5
        Me.sprMAT_Sheet1.RowCount = 45
        Me.sprMAT.Size = New System.Drawing.Size(760, 160)
        Me.sprAuditReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditReport_Sheet1})
        Me.sprAuditReport_Sheet1.ColumnCount = 3
        Me.sprAuditReport_Sheet1.RowCount = 5
        Me.sprAuditReport.Size = New System.Drawing.Size(760, 160)
        Me.sprSchICDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchICDS_Sheet1})
        Me.sprSchICDS_Sheet1.ColumnCount = 2
        Me.sprSchICDS_Sheet1.RowCount = 5
        Me.sprSchICDS.Size = New System.Drawing.Size(760, 160)
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI_Sheet1.ColumnCount = 6
        Me.sprPTI_Sheet1.RowCount = 5
        Me.sprPTI.Size = New System.Drawing.Size(760, 160)
        Me.sprOL.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOL_Sheet1})
        Me.sprOL_Sheet1.ColumnCount = 3
        Me.sprOL_Sheet1.RowCount = 24
        Me.sprOL.Size = New System.Drawing.Size(760, 160)
        Me.sprOLRecOth.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOLRecOth_Sheet1})
        Me.sprOLRecOth_Sheet1.ColumnCount = 2
        Me.sprOLRecOth_Sheet1.RowCount = 5
        Me.sprOLRecOth.Size = New System.Drawing.Size(760, 160)
        Me.sprOlSale.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOlSale_Sheet1})
        Me.sprOlSale_Sheet1.ColumnCount = 2
        Me.sprOlSale_Sheet1.RowCount = 5
        Me.sprOlSale.Size = New System.Drawing.Size(760, 160)
        Me.sprOLPayment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOLPayment_Sheet1})
        Me.sprOLPayment_Sheet1.ColumnCount = 2
        Me.sprOLPayment_Sheet1.RowCount = 5
        Me.sprOLPayment.Size = New System.Drawing.Size(760, 160)
        Me.sprBPSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBPSec_Sheet1})
        Me.sprBPSec_Sheet1.ColumnCount = 2
        Me.sprBPSec_Sheet1.RowCount = 12
        Me.sprBPSec.Size = New System.Drawing.Size(760, 160)
        Me.sprBankForeign.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBankForeign_Sheet1})
        Me.sprBankForeign_Sheet1.ColumnCount = 4
        Me.sprBankForeign_Sheet1.RowCount = 5
        Me.sprBankForeign.Size = New System.Drawing.Size(760, 160)
        Me.sprExempt.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExempt_Sheet1})
        Me.sprExempt_Sheet1.ColumnCount = 2
        Me.sprExempt_Sheet1.RowCount = 5
        Me.sprExempt.Size = New System.Drawing.Size(760, 160)
        Me.sprOwnership.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOwnership_Sheet1})
        Me.sprOwnership_Sheet1.ColumnCount = 9
        Me.sprOwnership_Sheet1.RowCount = 5
        Me.sprOwnership.Size = New System.Drawing.Size(760, 160)
        Me.sprDPM.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDPM_Sheet1})
        Me.sprDPM_Sheet1.ColumnCount = 4
        Me.sprDPM_Sheet1.RowCount = 19
        Me.sprDPM.Size = New System.Drawing.Size(760, 160)
        Me.sprDOA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDOA_Sheet1})
        Me.sprDOA_Sheet1.ColumnCount = 8
        Me.sprDOA_Sheet1.RowCount = 16
        Me.sprDOA.Size = New System.Drawing.Size(760, 160)
        Me.sprDCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDCG_Sheet1})
        Me.sprDCG_Sheet1.ColumnCount = 3
        Me.sprDCG_Sheet1.RowCount = 14
        Me.sprDCG.Size = New System.Drawing.Size(760, 160)
        Me.sprDEP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDEP_Sheet1})
        Me.sprDEP_Sheet1.ColumnCount = 3
        Me.sprDEP_Sheet1.RowCount = 14
        Me.sprDEP.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread6.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread7.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread9.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG3_Sheet1})
        Me.sprSTCG3_Sheet1.ColumnCount = 5
        Me.sprSTCG3_Sheet1.RowCount = 5
        Me.sprSTCG3.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG4_Sheet1})
        Me.sprSTCG4_Sheet1.ColumnCount = 10
        Me.sprSTCG4_Sheet1.RowCount = 5
        Me.sprSTCG4.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct9.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct9_Sheet1})
        Me.sprDeduct9_Sheet1.ColumnCount = 10
        Me.sprDeduct9_Sheet1.RowCount = 5
        Me.sprDeduct9.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct8_Sheet1})
        Me.sprDeduct8_Sheet1.ColumnCount = 5
        Me.sprDeduct8_Sheet1.RowCount = 5
        Me.sprDeduct8.Size = New System.Drawing.Size(760, 160)
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG_Sheet1.ColumnCount = 5
        Me.sprLTCG_Sheet1.RowCount = 80
        Me.sprLTCG.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct3_Sheet1})
        Me.sprDeduct3_Sheet1.ColumnCount = 2
        Me.sprDeduct3_Sheet1.RowCount = 5
        Me.sprDeduct3.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct7.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct7_Sheet1})
        Me.sprDeduct7_Sheet1.ColumnCount = 2
        Me.sprDeduct7_Sheet1.RowCount = 5
        Me.sprDeduct7.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct4_Sheet1})
        Me.sprDeduct4_Sheet1.ColumnCount = 2
        Me.sprDeduct4_Sheet1.RowCount = 5
        Me.sprDeduct4.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct5.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct5_Sheet1})
        Me.sprDeduct5_Sheet1.ColumnCount = 2
        Me.sprDeduct5_Sheet1.RowCount = 5
        Me.sprDeduct5.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct6.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct6_Sheet1})
        Me.sprDeduct6_Sheet1.ColumnCount = 2
        Me.sprDeduct6_Sheet1.RowCount = 5
        Me.sprDeduct6.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct2_Sheet1})
        Me.sprDeduct2_Sheet1.ColumnCount = 2
        Me.sprDeduct2_Sheet1.RowCount = 5
        Me.sprDeduct2.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduct1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduct1_Sheet1})
        Me.sprDeduct1_Sheet1.ColumnCount = 2
        Me.sprDeduct1_Sheet1.RowCount = 5
        Me.sprDeduct1.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54GA_Sheet1})
        Me.sprCGDeduction54GA_Sheet1.ColumnCount = 5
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
        Me.sprCGDeduction54EC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54EC_Sheet1})
        Me.sprCGDeduction54EC_Sheet1.ColumnCount = 4
        Me.sprCGDeduction54EC_Sheet1.RowCount = 5
        Me.sprCGDeduction54EC.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54D.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54D_Sheet1})
        Me.sprCGDeduction54D_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54D_Sheet1.RowCount = 5
        Me.sprCGDeduction54D.Size = New System.Drawing.Size(760, 160)
        Me.sprCGDeduction54B.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGDeduction54B_Sheet1})
        Me.sprCGDeduction54B_Sheet1.ColumnCount = 5
        Me.sprCGDeduction54B_Sheet1.RowCount = 5
        Me.sprCGDeduction54B.Size = New System.Drawing.Size(760, 160)
        Me.sprOtherGross.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherGross_Sheet1})
        Me.sprOtherGross_Sheet1.ColumnCount = 2
        Me.sprOtherGross_Sheet1.RowCount = 15
        Me.sprOtherGross.Size = New System.Drawing.Size(760, 160)
        Me.sprOS2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS2_Sheet1})
        Me.sprOS2_Sheet1.ColumnCount = 10
        Me.sprOS2_Sheet1.RowCount = 5
        Me.sprOS2.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A_Sheet1.ColumnCount = 15
        Me.sprTDS16A_Sheet1.RowCount = 5
        Me.sprTDS16A.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS26QB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QB_Sheet1})
        Me.sprTDS26QB_Sheet1.ColumnCount = 15
        Me.sprTDS26QB_Sheet1.RowCount = 5
        Me.sprTDS26QB.Size = New System.Drawing.Size(760, 160)
        Me.sprIASDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIASDetails_Sheet1})
        Me.sprIASDetails_Sheet1.ColumnCount = 4
        Me.sprIASDetails_Sheet1.RowCount = 5
        Me.sprIASDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprBSAsset.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSAsset_Sheet1})
        Me.sprBSAsset_Sheet1.ColumnCount = 7
        Me.sprBSAsset_Sheet1.RowCount = 117
        Me.sprBSAsset.Size = New System.Drawing.Size(760, 160)
        Me.sprBSLiability.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSLiability_Sheet1})
        Me.sprBSLiability_Sheet1.ColumnCount = 7
        Me.sprBSLiability_Sheet1.RowCount = 85
        Me.sprBSLiability.Size = New System.Drawing.Size(760, 160)
        Me.sprIndPL.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIndPL_Sheet1})
        Me.sprIndPL_Sheet1.ColumnCount = 7
        Me.sprIndPL_Sheet1.RowCount = 166
        Me.sprIndPL.Size = New System.Drawing.Size(760, 160)
        Me.sprBusinessActivity.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusinessActivity_Sheet1})
        Me.sprBusinessActivity_Sheet1.ColumnCount = 4
        Me.sprBusinessActivity_Sheet1.RowCount = 5
        Me.sprBusinessActivity.Size = New System.Drawing.Size(760, 160)
        Me.sprAuditSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditSec_Sheet1})
        Me.sprAuditSec_Sheet1.ColumnCount = 2
        Me.sprAuditSec_Sheet1.RowCount = 5
        Me.sprAuditSec.Size = New System.Drawing.Size(760, 160)
        Me.sprBalanceSheet.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBalanceSheet_Sheet1})
        Me.sprBalanceSheet_Sheet1.ColumnCount = 6
        Me.sprBalanceSheet_Sheet1.RowCount = 15
        Me.sprBalanceSheet.Size = New System.Drawing.Size(760, 160)
        Me.sprPLDetails4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLDetails4_Sheet1})
        Me.sprPLDetails4_Sheet1.ColumnCount = 2
        Me.sprPLDetails4_Sheet1.RowCount = 5
        Me.sprPLDetails4.Size = New System.Drawing.Size(760, 160)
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
        Me.sprPLAccount.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLAccount_Sheet1})
        Me.sprPLAccount_Sheet1.ColumnCount = 6
        Me.sprPLAccount_Sheet1.RowCount = 140
        Me.sprPLAccount.Size = New System.Drawing.Size(760, 160)
        Me.sprOI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOI_Sheet1})
        Me.sprOI_Sheet1.ColumnCount = 5
        Me.sprOI_Sheet1.RowCount = 105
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
        Me.sprBPSetOff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBPSetOff_Sheet1})
        Me.sprBPSetOff_Sheet1.ColumnCount = 5
        Me.sprBPSetOff_Sheet1.RowCount = 8
        Me.sprBPSetOff.Size = New System.Drawing.Size(760, 160)
        Me.sprBP1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBP1_Sheet1})
        Me.sprBP1_Sheet1.ColumnCount = 2
        Me.sprBP1_Sheet1.RowCount = 5
        Me.sprBP1.Size = New System.Drawing.Size(760, 160)
        Me.sprSchBP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBP_Sheet1})
        Me.sprSchBP_Sheet1.ColumnCount = 6
        Me.sprSchBP_Sheet1.RowCount = 80
        Me.sprSchBP.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduction35.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction35_Sheet1})
        Me.sprDeduction35_Sheet1.ColumnCount = 4
        Me.sprDeduction35_Sheet1.RowCount = 10
        Me.sprDeduction35.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG2_Sheet1})
        Me.sprSTCG2_Sheet1.ColumnCount = 2
        Me.sprSTCG2_Sheet1.RowCount = 5
        Me.sprSTCG2.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG1_Sheet1})
        Me.sprSTCG1_Sheet1.ColumnCount = 2
        Me.sprSTCG1_Sheet1.RowCount = 5
        Me.sprSTCG1.Size = New System.Drawing.Size(760, 160)
        Me.sprSTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTCG_Sheet1})
        Me.sprSTCG_Sheet1.ColumnCount = 5
        Me.sprSTCG_Sheet1.RowCount = 68
        Me.sprSTCG.Size = New System.Drawing.Size(760, 160)
        Me.sprSetOffCY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetOffCY_Sheet1})
        Me.sprSetOffCY_Sheet1.ColumnCount = 6
        Me.sprSetOffCY_Sheet1.RowCount = 5
        Me.sprSetOffCY.Size = New System.Drawing.Size(760, 160)
        Me.sprOSOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSOther_Sheet1})
        Me.sprOSOther_Sheet1.ColumnCount = 3
        Me.sprOSOther_Sheet1.RowCount = 5
        Me.sprOSOther.Size = New System.Drawing.Size(760, 160)
        Me.sprSch10AA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch10AA_Sheet1})
        Me.sprSch10AA_Sheet1.ColumnCount = 2
        Me.sprSch10AA_Sheet1.RowCount = 5
        Me.sprSch10AA.Size = New System.Drawing.Size(760, 160)
        Me.sprBfCfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBfCfLosses_Sheet1})
        Me.sprBfCfLosses_Sheet1.ColumnCount = 9
        Me.sprBfCfLosses_Sheet1.RowCount = 11
        Me.sprBfCfLosses.Size = New System.Drawing.Size(760, 160)
        Me.sprSchUD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchUD_Sheet1})
        Me.sprSchUD_Sheet1.ColumnCount = 7
        Me.sprSchUD_Sheet1.RowCount = 5
        Me.sprSchUD.Size = New System.Drawing.Size(760, 160)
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
        Me.sprSch80IA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IA_Sheet1})
        Me.sprSch80IA_Sheet1.ColumnCount = 3
        Me.sprSch80IA_Sheet1.RowCount = 6
        Me.sprSch80IA.Size = New System.Drawing.Size(760, 160)
        Me.sprSch80IB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IB_Sheet1})
        Me.sprSch80IB_Sheet1.ColumnCount = 3
        Me.sprSch80IB_Sheet1.RowCount = 14
        Me.sprSch80IB.Size = New System.Drawing.Size(760, 160)
        Me.spr80ICIE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80ICIE_Sheet1})
        Me.spr80ICIE_Sheet1.ColumnCount = 4
        Me.spr80ICIE_Sheet1.RowCount = 13
        Me.spr80ICIE.Size = New System.Drawing.Size(760, 160)
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.ColumnCount = 7
        Me.sprTCS_Sheet1.RowCount = 5
        Me.sprTCS.Size = New System.Drawing.Size(760, 160)
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax_Sheet1.ColumnCount = 5
        Me.sprAdvanceTax_Sheet1.RowCount = 5
        Me.sprAdvanceTax.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchdTR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdTR_Sheet1})
        Me.sprITR2SchdTR_Sheet1.ColumnCount = 6
        Me.sprITR2SchdTR_Sheet1.RowCount = 5
        Me.sprITR2SchdTR.Size = New System.Drawing.Size(760, 160)
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation_Sheet1.ColumnCount = 2
        Me.sprValidation_Sheet1.RowCount = 5
        Me.sprValidation.Size = New System.Drawing.Size(760, 160)
        Me.sprHoldingStatus.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHoldingStatus_Sheet1})
        Me.sprHoldingStatus_Sheet1.ColumnCount = 11
        Me.sprHoldingStatus_Sheet1.RowCount = 5
        Me.sprHoldingStatus.Size = New System.Drawing.Size(760, 160)
        Me.sprBusiness.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusiness_Sheet1})
        Me.sprBusiness_Sheet1.ColumnCount = 10
        Me.sprBusiness_Sheet1.RowCount = 5
        Me.sprBusiness.Size = New System.Drawing.Size(760, 160)
        Me.sprKeyPersons.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprKeyPersons_Sheet1})
        Me.sprKeyPersons_Sheet1.ColumnCount = 11
        Me.sprKeyPersons_Sheet1.RowCount = 5
        Me.sprKeyPersons.Size = New System.Drawing.Size(760, 160)
        Me.sprShareHolder.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprShareHolder_Sheet1})
        Me.sprShareHolder_Sheet1.ColumnCount = 10
        Me.sprShareHolder_Sheet1.RowCount = 5
        Me.sprShareHolder.Size = New System.Drawing.Size(760, 160)
        Me.sprNatureOFCompany.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNatureOFCompany_Sheet1})
        Me.sprNatureOFCompany_Sheet1.ColumnCount = 2
        Me.sprNatureOFCompany_Sheet1.RowCount = 7
        Me.sprNatureOFCompany.Size = New System.Drawing.Size(760, 160)
        Me.sprBBSDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBBSDetail_Sheet1})
        Me.sprBBSDetail_Sheet1.ColumnCount = 7
        Me.sprBBSDetail_Sheet1.RowCount = 5
        Me.sprBBSDetail.Size = New System.Drawing.Size(760, 160)
        Me.sprSetoffBfLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetoffBfLosses_Sheet1})
        Me.sprSetoffBfLosses_Sheet1.ColumnCount = 6
        Me.sprSetoffBfLosses_Sheet1.RowCount = 13
        Me.sprSetoffBfLosses.Size = New System.Drawing.Size(760, 160)
        Me.sprCurrYearSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrYearSetoff_Sheet1})
        Me.sprCurrYearSetoff_Sheet1.ColumnCount = 6
        Me.sprCurrYearSetoff_Sheet1.RowCount = 14
        Me.sprCurrYearSetoff.Size = New System.Drawing.Size(760, 160)
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction_Sheet1.ColumnCount = 3
        Me.sprDeduction_Sheet1.RowCount = 5
        Me.sprDeduction.Size = New System.Drawing.Size(760, 160)
        Me.sprIncChargebleIT3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncChargebleIT3_Sheet1})
        Me.sprIncChargebleIT3_Sheet1.ColumnCount = 4
        Me.sprIncChargebleIT3_Sheet1.RowCount = 5
        Me.sprIncChargebleIT3.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread1.Size = New System.Drawing.Size(760, 160)
        Me.FpSpread2.Size = New System.Drawing.Size(760, 160)
        Me.cboPLAcntPrepAsperAGM.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboPLAcctFlg.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboPLAcntPrepSchedVICompAct.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboFPI.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYNOutsideIndia.Items.AddRange(New Object() {"Yes", "YES", "No"})
        Me.cboBankFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboAccountant.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cbo92E.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboSec44AAYesNo.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboSec44ABabYesNo.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboTR.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboHoldingStatus.Items.AddRange(New Object() {"", "If any Other", "Holding Company", "Subsidiary Company", "Both"})
        Me.cboCountry.Items.AddRange(New Object() {"", "India"})
        Me.cboReturnCode.Items.AddRange(New Object() {"", "17-Revised Return-139(5)", "17", "18", "11-On or Before due date-139(1)", "12-After due date-139(4)", "13-In Response to Notice-u/s 142(1)", "14-In Response to Notice-u/s 148", "16-Response to Notice-u/s 153C r/w153A", "18-Response to Notice-u/s 139(9)", "19-Modified Return-92CD", "20-u/s 119(2)(b)", "15-In Response to Notice-u/s 153A", "119(2)(b)"})
        Me.cboStatus.Items.AddRange(New Object() {"", "Firm", "Local authority", "Co-op bank", "Co-op society", "Limited Liability Partner", "Private Discretionary Trust", "Any other AOP/BOI", "Artificial juridical person"})
        Me.cboResStatus.Items.AddRange(New Object() {"", "Non-Resident", "R-NOR", "Resident"})
        Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised", "Rectification", "Defective Return u/s139(9)"})
        Me.mnuInsertRow.Text = "mnuInsertRow"
        Me.mnuDeleteRow.Text = "mnuDeleteRow"
        Me.mnuPreview.Text = "mnuPreview"
        Me.mnuPrint.Text = "mnuPrint"
        Me.mnuOption.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsertRow, Me.mnuDeleteRow, Me.mnuPreview, Me.mnuPrint})
        Dim pnlJobs As New System.Windows.Forms.FlowLayoutPanel()
        pnlJobs.Dock = System.Windows.Forms.DockStyle.Top
        pnlJobs.Height = 80
        Me.PicNonEReturnAckno.Size = New System.Drawing.Size(32, 32)
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicNonEReturnAckno", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicNonEReturnAckno)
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
        Me.TabControl1.TabPages.Add(Me.TabPage4)
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage19)
        Me.TabPage19.Text = "TabPage19"
        Me.TabPage19.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage28)
        Me.TabPage28.Text = "TabPage28"
        Me.TabPage28.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage30)
        Me.TabPage30.Text = "TabPage30"
        Me.TabPage30.AutoScroll = True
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
        Me.TabControl1.TabPages.Add(Me.TabPage3)
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.AutoScroll = True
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
        Me.TabControl1.TabPages.Add(Me.TabPage23)
        Me.TabPage23.Text = "TabPage23"
        Me.TabPage23.AutoScroll = True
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
        Me.TabControl1.TabPages.Add(Me.TabPage29)
        Me.TabPage29.Text = "TabPage29"
        Me.TabPage29.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.AutoScroll = True
        Dim tabOther As New System.Windows.Forms.TabPage("Other fields")
        Me.TabControl1.TabPages.Add(tabOther)
        Dim flw0 As New System.Windows.Forms.FlowLayoutPanel()
        flw0.Dock = System.Windows.Forms.DockStyle.Fill
        flw0.AutoScroll = True
        tabOther.Controls.Add(flw0)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBSDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprBSDetails)
        flw0.SetFlowBreak(Me.sprBSDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel108", .AutoSize = True})
        flw0.Controls.Add(Me.Panel108)
        flw0.SetFlowBreak(Me.Panel108, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel109", .AutoSize = True})
        flw0.Controls.Add(Me.Panel109)
        flw0.SetFlowBreak(Me.Panel109, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel110", .AutoSize = True})
        flw0.Controls.Add(Me.Panel110)
        flw0.SetFlowBreak(Me.Panel110, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel111", .AutoSize = True})
        flw0.Controls.Add(Me.Panel111)
        flw0.SetFlowBreak(Me.Panel111, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel97", .AutoSize = True})
        flw0.Controls.Add(Me.Panel97)
        flw0.SetFlowBreak(Me.Panel97, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Button92", .AutoSize = True})
        flw0.Controls.Add(Me.Button92)
        flw0.SetFlowBreak(Me.Button92, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread92", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread92)
        flw0.SetFlowBreak(Me.FpSpread92, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Button97", .AutoSize = True})
        flw0.Controls.Add(Me.Button97)
        flw0.SetFlowBreak(Me.Button97, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread97", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread97)
        flw0.SetFlowBreak(Me.FpSpread97, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel103", .AutoSize = True})
        flw0.Controls.Add(Me.Panel103)
        flw0.SetFlowBreak(Me.Panel103, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Button98", .AutoSize = True})
        flw0.Controls.Add(Me.Button98)
        flw0.SetFlowBreak(Me.Button98, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread98", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread98)
        flw0.SetFlowBreak(Me.FpSpread98, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel104", .AutoSize = True})
        flw0.Controls.Add(Me.Panel104)
        flw0.SetFlowBreak(Me.Panel104, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Button99", .AutoSize = True})
        flw0.Controls.Add(Me.Button99)
        flw0.SetFlowBreak(Me.Button99, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread99", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread99)
        flw0.SetFlowBreak(Me.FpSpread99, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel105", .AutoSize = True})
        flw0.Controls.Add(Me.Panel105)
        flw0.SetFlowBreak(Me.Panel105, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Button100", .AutoSize = True})
        flw0.Controls.Add(Me.Button100)
        flw0.SetFlowBreak(Me.Button100, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread100", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread100)
        flw0.SetFlowBreak(Me.FpSpread100, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel106", .AutoSize = True})
        flw0.Controls.Add(Me.Panel106)
        flw0.SetFlowBreak(Me.Panel106, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Button101", .AutoSize = True})
        flw0.Controls.Add(Me.Button101)
        flw0.SetFlowBreak(Me.Button101, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread101", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread101)
        flw0.SetFlowBreak(Me.FpSpread101, True)
        Me.Label35.AutoSize = True
        flw0.Controls.Add(Me.Label35)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCIN", .AutoSize = True})
        flw0.Controls.Add(Me.txtCIN)
        flw0.SetFlowBreak(Me.txtCIN, True)
        Me.Label16.AutoSize = True
        flw0.Controls.Add(Me.Label16)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDesignation", .AutoSize = True})
        flw0.Controls.Add(Me.txtDesignation)
        flw0.SetFlowBreak(Me.txtDesignation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprMAT15", .AutoSize = True})
        flw0.Controls.Add(Me.sprMAT15)
        flw0.SetFlowBreak(Me.sprMAT15, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboPLAcntPrepAsperAGM", .AutoSize = True})
        flw0.Controls.Add(Me.cboPLAcntPrepAsperAGM)
        flw0.SetFlowBreak(Me.cboPLAcntPrepAsperAGM, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboPLAcctFlg", .AutoSize = True})
        flw0.Controls.Add(Me.cboPLAcctFlg)
        flw0.SetFlowBreak(Me.cboPLAcctFlg, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboPLAcntPrepSchedVICompAct", .AutoSize = True})
        flw0.Controls.Add(Me.cboPLAcntPrepSchedVICompAct)
        flw0.SetFlowBreak(Me.cboPLAcntPrepSchedVICompAct, True)
        Me.Label64.AutoSize = True
        flw0.Controls.Add(Me.Label64)
        Me.Label71.AutoSize = True
        flw0.Controls.Add(Me.Label71)
        Me.Label133.AutoSize = True
        flw0.Controls.Add(Me.Label133)
        Me.Label199.AutoSize = True
        flw0.Controls.Add(Me.Label199)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprMATC", .AutoSize = True})
        flw0.Controls.Add(Me.sprMATC)
        flw0.SetFlowBreak(Me.sprMATC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtOfTaxWithCred", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtOfTaxWithCred)
        flw0.SetFlowBreak(Me.txtAmtOfTaxWithCred, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxOthProvCurrAssYr", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxOthProvCurrAssYr)
        flw0.SetFlowBreak(Me.txtTaxOthProvCurrAssYr, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxUs115JBCurrAssYr", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxUs115JBCurrAssYr)
        flw0.SetFlowBreak(Me.txtTaxUs115JBCurrAssYr, True)
        Me.Label134.AutoSize = True
        flw0.Controls.Add(Me.Label134)
        Me.Label135.AutoSize = True
        flw0.Controls.Add(Me.Label135)
        Me.Label136.AutoSize = True
        flw0.Controls.Add(Me.Label136)
        Me.Label163.AutoSize = True
        flw0.Controls.Add(Me.Label163)
        Me.Label164.AutoSize = True
        flw0.Controls.Add(Me.Label164)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtMATLiabAllAssYrAvailSubseqYr", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtMATLiabAllAssYrAvailSubseqYr)
        flw0.SetFlowBreak(Me.txtAmtMATLiabAllAssYrAvailSubseqYr, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtTaxCredUs115JAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtTaxCredUs115JAA)
        flw0.SetFlowBreak(Me.txtAmtTaxCredUs115JAA, True)
        Me.Label165.AutoSize = True
        flw0.Controls.Add(Me.Label165)
        Me.Label197.AutoSize = True
        flw0.Controls.Add(Me.Label197)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBBS", .AutoSize = True})
        flw0.Controls.Add(Me.sprBBS)
        flw0.SetFlowBreak(Me.sprBBS, True)
        Me.Label124.AutoSize = True
        flw0.Controls.Add(Me.Label124)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDDT", .AutoSize = True})
        flw0.Controls.Add(Me.sprDDT)
        flw0.SetFlowBreak(Me.sprDDT, True)
        Me.Label128.AutoSize = True
        flw0.Controls.Add(Me.Label128)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDDTDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprDDTDetails)
        flw0.SetFlowBreak(Me.sprDDTDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlDDTDetail", .AutoSize = True})
        flw0.Controls.Add(Me.pnlDDTDetail)
        flw0.SetFlowBreak(Me.pnlDDTDetail, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlBBSDetail", .AutoSize = True})
        flw0.Controls.Add(Me.pnlBBSDetail)
        flw0.SetFlowBreak(Me.pnlBBSDetail, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnBBSDetailClose", .AutoSize = True})
        flw0.Controls.Add(Me.btnBBSDetailClose)
        flw0.SetFlowBreak(Me.btnBBSDetailClose, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnDDTDetailClose", .AutoSize = True})
        flw0.Controls.Add(Me.btnDDTDetailClose)
        flw0.SetFlowBreak(Me.btnDDTDetailClose, True)
        Me.Label132.AutoSize = True
        flw0.Controls.Add(Me.Label132)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChargeableNormalRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChargeableNormalRate)
        flw0.SetFlowBreak(Me.txtIncChargeableNormalRate, True)
        Me.Label75.AutoSize = True
        flw0.Controls.Add(Me.Label75)
        Me.Label302.AutoSize = True
        flw0.Controls.Add(Me.Label302)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread3", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread3)
        flw0.SetFlowBreak(Me.FpSpread3, True)
        Me.Label303.AutoSize = True
        flw0.Controls.Add(Me.Label303)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox13", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox13)
        flw0.SetFlowBreak(Me.TextBox13, True)
        Me.Label304.AutoSize = True
        flw0.Controls.Add(Me.Label304)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox14", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox14)
        flw0.SetFlowBreak(Me.TextBox14, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox15", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox15)
        flw0.SetFlowBreak(Me.TextBox15, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox16", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox16)
        flw0.SetFlowBreak(Me.TextBox16, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox17", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox17)
        flw0.SetFlowBreak(Me.TextBox17, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox18", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox18)
        flw0.SetFlowBreak(Me.TextBox18, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox19", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox19)
        flw0.SetFlowBreak(Me.TextBox19, True)
        Me.Label305.AutoSize = True
        flw0.Controls.Add(Me.Label305)
        Me.Label306.AutoSize = True
        flw0.Controls.Add(Me.Label306)
        Me.Label307.AutoSize = True
        flw0.Controls.Add(Me.Label307)
        Me.Label308.AutoSize = True
        flw0.Controls.Add(Me.Label308)
        Me.Label309.AutoSize = True
        flw0.Controls.Add(Me.Label309)
        Me.Label310.AutoSize = True
        flw0.Controls.Add(Me.Label310)
        Me.Label311.AutoSize = True
        flw0.Controls.Add(Me.Label311)
        Me.Label312.AutoSize = True
        flw0.Controls.Add(Me.Label312)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox20", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox20)
        flw0.SetFlowBreak(Me.TextBox20, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox21", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox21)
        flw0.SetFlowBreak(Me.TextBox21, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread4", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread4)
        flw0.SetFlowBreak(Me.FpSpread4, True)
        Me.Label290.AutoSize = True
        flw0.Controls.Add(Me.Label290)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSEBIRegNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtSEBIRegNo)
        flw0.SetFlowBreak(Me.txtSEBIRegNo, True)
        Me.Label313.AutoSize = True
        flw0.Controls.Add(Me.Label313)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboFPI", .AutoSize = True})
        flw0.Controls.Add(Me.cboFPI)
        flw0.SetFlowBreak(Me.cboFPI, True)
        Me.Label314.AutoSize = True
        flw0.Controls.Add(Me.Label314)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchBA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchBA)
        flw0.SetFlowBreak(Me.sprSchBA, True)
        Me.Label91.AutoSize = True
        flw0.Controls.Add(Me.Label91)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBankName", .AutoSize = True})
        flw0.Controls.Add(Me.txtBankName)
        flw0.SetFlowBreak(Me.txtBankName, True)
        Me.Label100.AutoSize = True
        flw0.Controls.Add(Me.Label100)
        Me.Label102.AutoSize = True
        flw0.Controls.Add(Me.Label102)
        Me.Label110.AutoSize = True
        flw0.Controls.Add(Me.Label110)
        Me.Label111.AutoSize = True
        flw0.Controls.Add(Me.Label111)
        Me.Label201.AutoSize = True
        flw0.Controls.Add(Me.Label201)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIFSC", .AutoSize = True})
        flw0.Controls.Add(Me.txtIFSC)
        flw0.SetFlowBreak(Me.txtIFSC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBankAcNumber", .AutoSize = True})
        flw0.Controls.Add(Me.txtBankAcNumber)
        flw0.SetFlowBreak(Me.txtBankAcNumber, True)
        Me.Label315.AutoSize = True
        flw0.Controls.Add(Me.Label315)
        Me.Label316.AutoSize = True
        flw0.Controls.Add(Me.Label316)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox22", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox22)
        flw0.SetFlowBreak(Me.TextBox22, True)
        Me.Label317.AutoSize = True
        flw0.Controls.Add(Me.Label317)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox23", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox23)
        flw0.SetFlowBreak(Me.TextBox23, True)
        Me.Label318.AutoSize = True
        flw0.Controls.Add(Me.Label318)
        Me.Label319.AutoSize = True
        flw0.Controls.Add(Me.Label319)
        Me.Label320.AutoSize = True
        flw0.Controls.Add(Me.Label320)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPybleOnRebate", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPybleOnRebate)
        flw0.SetFlowBreak(Me.txtTaxPybleOnRebate, True)
        Me.Label321.AutoSize = True
        flw0.Controls.Add(Me.Label321)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRebate87A", .AutoSize = True})
        flw0.Controls.Add(Me.txtRebate87A)
        flw0.SetFlowBreak(Me.txtRebate87A, True)
        Me.Label322.AutoSize = True
        flw0.Controls.Add(Me.Label322)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox24", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox24)
        flw0.SetFlowBreak(Me.TextBox24, True)
        Me.Label323.AutoSize = True
        flw0.Controls.Add(Me.Label323)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox25", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox25)
        flw0.SetFlowBreak(Me.TextBox25, True)
        Me.Label324.AutoSize = True
        flw0.Controls.Add(Me.Label324)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox26", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox26)
        flw0.SetFlowBreak(Me.TextBox26, True)
        Me.Label325.AutoSize = True
        flw0.Controls.Add(Me.Label325)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox27", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox27)
        flw0.SetFlowBreak(Me.TextBox27, True)
        Me.Label326.AutoSize = True
        flw0.Controls.Add(Me.Label326)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox28", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox28)
        flw0.SetFlowBreak(Me.TextBox28, True)
        Me.Label327.AutoSize = True
        flw0.Controls.Add(Me.Label327)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox29", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox29)
        flw0.SetFlowBreak(Me.TextBox29, True)
        Me.Label328.AutoSize = True
        flw0.Controls.Add(Me.Label328)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox30", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox30)
        flw0.SetFlowBreak(Me.TextBox30, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox31", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox31)
        flw0.SetFlowBreak(Me.TextBox31, True)
        Me.Label329.AutoSize = True
        flw0.Controls.Add(Me.Label329)
        Me.Label330.AutoSize = True
        flw0.Controls.Add(Me.Label330)
        Me.Label331.AutoSize = True
        flw0.Controls.Add(Me.Label331)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief89", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief89)
        flw0.SetFlowBreak(Me.txtRelief89, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox32", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox32)
        flw0.SetFlowBreak(Me.TextBox32, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox33", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox33)
        flw0.SetFlowBreak(Me.TextBox33, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox34", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox34)
        flw0.SetFlowBreak(Me.TextBox34, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox35", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox35)
        flw0.SetFlowBreak(Me.TextBox35, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox36", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox36)
        flw0.SetFlowBreak(Me.TextBox36, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox37", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox37)
        flw0.SetFlowBreak(Me.TextBox37, True)
        Me.Label332.AutoSize = True
        flw0.Controls.Add(Me.Label332)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRebate", .AutoSize = True})
        flw0.Controls.Add(Me.txtRebate)
        flw0.SetFlowBreak(Me.txtRebate, True)
        Me.Label333.AutoSize = True
        flw0.Controls.Add(Me.Label333)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox38", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox38)
        flw0.SetFlowBreak(Me.TextBox38, True)
        Me.Label334.AutoSize = True
        flw0.Controls.Add(Me.Label334)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox39", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox39)
        flw0.SetFlowBreak(Me.TextBox39, True)
        Me.Label335.AutoSize = True
        flw0.Controls.Add(Me.Label335)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox40", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox40)
        flw0.SetFlowBreak(Me.TextBox40, True)
        Me.Label336.AutoSize = True
        flw0.Controls.Add(Me.Label336)
        Me.Label337.AutoSize = True
        flw0.Controls.Add(Me.Label337)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox41", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox41)
        flw0.SetFlowBreak(Me.TextBox41, True)
        Me.Label338.AutoSize = True
        flw0.Controls.Add(Me.Label338)
        Me.Label339.AutoSize = True
        flw0.Controls.Add(Me.Label339)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox42", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox42)
        flw0.SetFlowBreak(Me.TextBox42, True)
        Me.Label340.AutoSize = True
        flw0.Controls.Add(Me.Label340)
        Me.Label341.AutoSize = True
        flw0.Controls.Add(Me.Label341)
        Me.Label342.AutoSize = True
        flw0.Controls.Add(Me.Label342)
        Me.Label343.AutoSize = True
        flw0.Controls.Add(Me.Label343)
        Me.Label344.AutoSize = True
        flw0.Controls.Add(Me.Label344)
        Me.Label345.AutoSize = True
        flw0.Controls.Add(Me.Label345)
        Me.Label346.AutoSize = True
        flw0.Controls.Add(Me.Label346)
        Me.Label347.AutoSize = True
        flw0.Controls.Add(Me.Label347)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "ComboBox1", .AutoSize = True})
        flw0.Controls.Add(Me.ComboBox1)
        flw0.SetFlowBreak(Me.ComboBox1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread5", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread5)
        flw0.SetFlowBreak(Me.FpSpread5, True)
        Me.Label348.AutoSize = True
        flw0.Controls.Add(Me.Label348)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox43", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox43)
        flw0.SetFlowBreak(Me.TextBox43, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox44", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox44)
        flw0.SetFlowBreak(Me.TextBox44, True)
        Me.Label350.AutoSize = True
        flw0.Controls.Add(Me.Label350)
        Me.Label351.AutoSize = True
        flw0.Controls.Add(Me.Label351)
        Me.Label352.AutoSize = True
        flw0.Controls.Add(Me.Label352)
        Me.Label353.AutoSize = True
        flw0.Controls.Add(Me.Label353)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox45", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox45)
        flw0.SetFlowBreak(Me.TextBox45, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox46", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox46)
        flw0.SetFlowBreak(Me.TextBox46, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboYNOutsideIndia", .AutoSize = True})
        flw0.Controls.Add(Me.cboYNOutsideIndia)
        flw0.SetFlowBreak(Me.cboYNOutsideIndia, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "ComboBox2", .AutoSize = True})
        flw0.Controls.Add(Me.ComboBox2)
        flw0.SetFlowBreak(Me.ComboBox2, True)
        Me.Label355.AutoSize = True
        flw0.Controls.Add(Me.Label355)
        Me.Label356.AutoSize = True
        flw0.Controls.Add(Me.Label356)
        Me.Label357.AutoSize = True
        flw0.Controls.Add(Me.Label357)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprHouseProperty", .AutoSize = True})
        flw0.Controls.Add(Me.sprHouseProperty)
        flw0.SetFlowBreak(Me.sprHouseProperty, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnTenantDetails", .AutoSize = True})
        flw0.Controls.Add(Me.btnTenantDetails)
        flw0.SetFlowBreak(Me.btnTenantDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGSetOffLOsses", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGSetOffLOsses)
        flw0.SetFlowBreak(Me.sprCGSetOffLOsses, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtDTAA)
        flw0.SetFlowBreak(Me.txtDTAA, True)
        Me.Label358.AutoSize = True
        flw0.Controls.Add(Me.Label358)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDedcuctionAllowable", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDedcuctionAllowable)
        flw0.SetFlowBreak(Me.txtTotalDedcuctionAllowable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetAgriIncome)
        flw0.SetFlowBreak(Me.txtNetAgriIncome, True)
        Me.Label359.AutoSize = True
        flw0.Controls.Add(Me.Label359)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUnabsorbedAgriIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtUnabsorbedAgriIncome)
        flw0.SetFlowBreak(Me.txtUnabsorbedAgriIncome, True)
        Me.Label360.AutoSize = True
        flw0.Controls.Add(Me.Label360)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExpenditureIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtExpenditureIncome)
        flw0.SetFlowBreak(Me.txtExpenditureIncome, True)
        Me.Label361.AutoSize = True
        flw0.Controls.Add(Me.Label361)
        Me.Label112.AutoSize = True
        flw0.Controls.Add(Me.Label112)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchdFSI", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchdFSI)
        flw0.SetFlowBreak(Me.sprITR2SchdFSI, True)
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
        Me.Label109.AutoSize = True
        flw0.Controls.Add(Me.Label109)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditorName", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditorName)
        flw0.SetFlowBreak(Me.txtAuditorName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "chkAutoCalculatrDEM", .AutoSize = True})
        flw0.Controls.Add(Me.chkAutoCalculatrDEM)
        flw0.SetFlowBreak(Me.chkAutoCalculatrDEM, True)
        Me.lblDSCUseManual.AutoSize = True
        flw0.Controls.Add(Me.lblDSCUseManual)
        Me.Label363.AutoSize = True
        flw0.Controls.Add(Me.Label363)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprMAT", .AutoSize = True})
        flw0.Controls.Add(Me.sprMAT)
        flw0.SetFlowBreak(Me.sprMAT, True)
        Me.lblDITLogin.AutoSize = True
        flw0.Controls.Add(Me.lblDITLogin)
        Me.Label364.AutoSize = True
        flw0.Controls.Add(Me.Label364)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAuditReport", .AutoSize = True})
        flw0.Controls.Add(Me.sprAuditReport)
        flw0.SetFlowBreak(Me.sprAuditReport, True)
        Me.Label177.AutoSize = True
        flw0.Controls.Add(Me.Label177)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchICDS", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchICDS)
        flw0.SetFlowBreak(Me.sprSchICDS, True)
        Me.Label365.AutoSize = True
        flw0.Controls.Add(Me.Label365)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchPTIIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchPTIIncome)
        flw0.SetFlowBreak(Me.txtSchPTIIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchPTITDS", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchPTITDS)
        flw0.SetFlowBreak(Me.txtSchPTITDS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPTI", .AutoSize = True})
        flw0.Controls.Add(Me.sprPTI)
        flw0.SetFlowBreak(Me.sprPTI, True)
        Me.Label366.AutoSize = True
        flw0.Controls.Add(Me.Label366)
        Me.Label287.AutoSize = True
        flw0.Controls.Add(Me.Label287)
        Me.Label286.AutoSize = True
        flw0.Controls.Add(Me.Label286)
        Me.Label155.AutoSize = True
        flw0.Controls.Add(Me.Label155)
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
        Me.Label362.AutoSize = True
        flw0.Controls.Add(Me.Label362)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxReliefAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxReliefAY)
        flw0.SetFlowBreak(Me.txtTaxReliefAY, True)
        Me.lblChrome.AutoSize = True
        flw0.Controls.Add(Me.lblChrome)
        Me.Label369.AutoSize = True
        flw0.Controls.Add(Me.Label369)
        Me.Label368.AutoSize = True
        flw0.Controls.Add(Me.Label368)
        Me.Label367.AutoSize = True
        flw0.Controls.Add(Me.Label367)
        Me.Label370.AutoSize = True
        flw0.Controls.Add(Me.Label370)
        Me.Label371.AutoSize = True
        flw0.Controls.Add(Me.Label371)
        Me.Label372.AutoSize = True
        flw0.Controls.Add(Me.Label372)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboUnderLiquidation", .AutoSize = True})
        flw0.Controls.Add(Me.cboUnderLiquidation)
        flw0.SetFlowBreak(Me.cboUnderLiquidation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboIsIfsc", .AutoSize = True})
        flw0.Controls.Add(Me.cboIsIfsc)
        flw0.SetFlowBreak(Me.cboIsIfsc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboRegistratedLaw", .AutoSize = True})
        flw0.Controls.Add(Me.cboRegistratedLaw)
        flw0.SetFlowBreak(Me.cboRegistratedLaw, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo90A1", .AutoSize = True})
        flw0.Controls.Add(Me.cbo90A1)
        flw0.SetFlowBreak(Me.cbo90A1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboTurnOver", .AutoSize = True})
        flw0.Controls.Add(Me.cboTurnOver)
        flw0.SetFlowBreak(Me.cboTurnOver, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo115BA", .AutoSize = True})
        flw0.Controls.Add(Me.cbo115BA)
        flw0.SetFlowBreak(Me.cbo115BA, True)
        Me.Label373.AutoSize = True
        flw0.Controls.Add(Me.Label373)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditFirmRegNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditFirmRegNo)
        flw0.SetFlowBreak(Me.txtAuditFirmRegNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOL", .AutoSize = True})
        flw0.Controls.Add(Me.sprOL)
        flw0.SetFlowBreak(Me.sprOL, True)
        Me.Label374.AutoSize = True
        flw0.Controls.Add(Me.Label374)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlOLRecOth", .AutoSize = True})
        flw0.Controls.Add(Me.pnlOLRecOth)
        flw0.SetFlowBreak(Me.pnlOLRecOth, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel19", .AutoSize = True})
        flw0.Controls.Add(Me.Panel19)
        flw0.SetFlowBreak(Me.Panel19, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnOLRecOth", .AutoSize = True})
        flw0.Controls.Add(Me.btnOLRecOth)
        flw0.SetFlowBreak(Me.btnOLRecOth, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOLRecOth", .AutoSize = True})
        flw0.Controls.Add(Me.sprOLRecOth)
        flw0.SetFlowBreak(Me.sprOLRecOth, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel20", .AutoSize = True})
        flw0.Controls.Add(Me.Panel20)
        flw0.SetFlowBreak(Me.Panel20, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel21", .AutoSize = True})
        flw0.Controls.Add(Me.Panel21)
        flw0.SetFlowBreak(Me.Panel21, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel23", .AutoSize = True})
        flw0.Controls.Add(Me.Panel23)
        flw0.SetFlowBreak(Me.Panel23, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel24", .AutoSize = True})
        flw0.Controls.Add(Me.Panel24)
        flw0.SetFlowBreak(Me.Panel24, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlOlSale", .AutoSize = True})
        flw0.Controls.Add(Me.pnlOlSale)
        flw0.SetFlowBreak(Me.pnlOlSale, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel14", .AutoSize = True})
        flw0.Controls.Add(Me.Panel14)
        flw0.SetFlowBreak(Me.Panel14, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnOLSal", .AutoSize = True})
        flw0.Controls.Add(Me.btnOLSal)
        flw0.SetFlowBreak(Me.btnOLSal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOlSale", .AutoSize = True})
        flw0.Controls.Add(Me.sprOlSale)
        flw0.SetFlowBreak(Me.sprOlSale, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel15", .AutoSize = True})
        flw0.Controls.Add(Me.Panel15)
        flw0.SetFlowBreak(Me.Panel15, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel16", .AutoSize = True})
        flw0.Controls.Add(Me.Panel16)
        flw0.SetFlowBreak(Me.Panel16, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel17", .AutoSize = True})
        flw0.Controls.Add(Me.Panel17)
        flw0.SetFlowBreak(Me.Panel17, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel18", .AutoSize = True})
        flw0.Controls.Add(Me.Panel18)
        flw0.SetFlowBreak(Me.Panel18, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlOLPayment", .AutoSize = True})
        flw0.Controls.Add(Me.pnlOLPayment)
        flw0.SetFlowBreak(Me.pnlOLPayment, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel32", .AutoSize = True})
        flw0.Controls.Add(Me.Panel32)
        flw0.SetFlowBreak(Me.Panel32, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnOLPayment", .AutoSize = True})
        flw0.Controls.Add(Me.btnOLPayment)
        flw0.SetFlowBreak(Me.btnOLPayment, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOLPayment", .AutoSize = True})
        flw0.Controls.Add(Me.sprOLPayment)
        flw0.SetFlowBreak(Me.sprOLPayment, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel33", .AutoSize = True})
        flw0.Controls.Add(Me.Panel33)
        flw0.SetFlowBreak(Me.Panel33, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel34", .AutoSize = True})
        flw0.Controls.Add(Me.Panel34)
        flw0.SetFlowBreak(Me.Panel34, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel36", .AutoSize = True})
        flw0.Controls.Add(Me.Panel36)
        flw0.SetFlowBreak(Me.Panel36, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel37", .AutoSize = True})
        flw0.Controls.Add(Me.Panel37)
        flw0.SetFlowBreak(Me.Panel37, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt115BBF", .AutoSize = True})
        flw0.Controls.Add(Me.txt115BBF)
        flw0.SetFlowBreak(Me.txt115BBF, True)
        Me.Label375.AutoSize = True
        flw0.Controls.Add(Me.Label375)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSur25", .AutoSize = True})
        flw0.Controls.Add(Me.txtSur25)
        flw0.SetFlowBreak(Me.txtSur25, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox47", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox47)
        flw0.SetFlowBreak(Me.TextBox47, True)
        Me.Label376.AutoSize = True
        flw0.Controls.Add(Me.Label376)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSur", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSur)
        flw0.SetFlowBreak(Me.txtTotalSur, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlBPSec", .AutoSize = True})
        flw0.Controls.Add(Me.pnlBPSec)
        flw0.SetFlowBreak(Me.pnlBPSec, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel25", .AutoSize = True})
        flw0.Controls.Add(Me.Panel25)
        flw0.SetFlowBreak(Me.Panel25, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Button1", .AutoSize = True})
        flw0.Controls.Add(Me.Button1)
        flw0.SetFlowBreak(Me.Button1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBPSec", .AutoSize = True})
        flw0.Controls.Add(Me.sprBPSec)
        flw0.SetFlowBreak(Me.sprBPSec, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel27", .AutoSize = True})
        flw0.Controls.Add(Me.Panel27)
        flw0.SetFlowBreak(Me.Panel27, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel28", .AutoSize = True})
        flw0.Controls.Add(Me.Panel28)
        flw0.SetFlowBreak(Me.Panel28, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel29", .AutoSize = True})
        flw0.Controls.Add(Me.Panel29)
        flw0.SetFlowBreak(Me.Panel29, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel30", .AutoSize = True})
        flw0.Controls.Add(Me.Panel30)
        flw0.SetFlowBreak(Me.Panel30, True)
        Me.Label139.AutoSize = True
        flw0.Controls.Add(Me.Label139)
        Me.Label378.AutoSize = True
        flw0.Controls.Add(Me.Label378)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBF", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBF)
        flw0.SetFlowBreak(Me.txtOS115BBF, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBE", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBE)
        flw0.SetFlowBreak(Me.txtOS115BBE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "msk92E", .AutoSize = True})
        flw0.Controls.Add(Me.msk92E)
        flw0.SetFlowBreak(Me.msk92E, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "chk92E", .AutoSize = True})
        flw0.Controls.Add(Me.chk92E)
        flw0.SetFlowBreak(Me.chk92E, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboBankFlag", .AutoSize = True})
        flw0.Controls.Add(Me.cboBankFlag)
        flw0.SetFlowBreak(Me.cboBankFlag, True)
        Me.Label380.AutoSize = True
        flw0.Controls.Add(Me.Label380)
        Me.Label381.AutoSize = True
        flw0.Controls.Add(Me.Label381)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBankForeign", .AutoSize = True})
        flw0.Controls.Add(Me.sprBankForeign)
        flw0.SetFlowBreak(Me.sprBankForeign, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtZipCode", .AutoSize = True})
        flw0.Controls.Add(Me.txtZipCode)
        flw0.SetFlowBreak(Me.txtZipCode, True)
        Me.Label382.AutoSize = True
        flw0.Controls.Add(Me.Label382)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprExempt", .AutoSize = True})
        flw0.Controls.Add(Me.sprExempt)
        flw0.SetFlowBreak(Me.sprExempt, True)
        Me.Label383.AutoSize = True
        flw0.Controls.Add(Me.Label383)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboIAS", .AutoSize = True})
        flw0.Controls.Add(Me.cboIAS)
        flw0.SetFlowBreak(Me.cboIAS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCountryCodeMobileNo2", .AutoSize = True})
        flw0.Controls.Add(Me.txtCountryCodeMobileNo2)
        flw0.SetFlowBreak(Me.txtCountryCodeMobileNo2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCountryCodeMobileNo1", .AutoSize = True})
        flw0.Controls.Add(Me.txtCountryCodeMobileNo1)
        flw0.SetFlowBreak(Me.txtCountryCodeMobileNo1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOwnership", .AutoSize = True})
        flw0.Controls.Add(Me.sprOwnership)
        flw0.SetFlowBreak(Me.sprOwnership, True)
        Me.Label384.AutoSize = True
        flw0.Controls.Add(Me.Label384)
        Me.Label418.AutoSize = True
        flw0.Controls.Add(Me.Label418)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234F", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234F)
        flw0.SetFlowBreak(Me.txtInt234F, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234C", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234C)
        flw0.SetFlowBreak(Me.txtInt234C, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234B", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234B)
        flw0.SetFlowBreak(Me.txtInt234B, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234A", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234A)
        flw0.SetFlowBreak(Me.txtInt234A, True)
        Me.Label424.AutoSize = True
        flw0.Controls.Add(Me.Label424)
        Me.Label425.AutoSize = True
        flw0.Controls.Add(Me.Label425)
        Me.Label691.AutoSize = True
        flw0.Controls.Add(Me.Label691)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDPM", .AutoSize = True})
        flw0.Controls.Add(Me.sprDPM)
        flw0.SetFlowBreak(Me.sprDPM, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDOA", .AutoSize = True})
        flw0.Controls.Add(Me.sprDOA)
        flw0.SetFlowBreak(Me.sprDOA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprDCG)
        flw0.SetFlowBreak(Me.sprDCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDEP", .AutoSize = True})
        flw0.Controls.Add(Me.sprDEP)
        flw0.SetFlowBreak(Me.sprDEP, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSTCGDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSTCGDTAA)
        flw0.SetFlowBreak(Me.txtTotalSTCGDTAA, True)
        Me.Label101.AutoSize = True
        flw0.Controls.Add(Me.Label101)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGSpecialRateIndiaDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGSpecialRateIndiaDTAA)
        flw0.SetFlowBreak(Me.txtSTCGSpecialRateIndiaDTAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGNotChargeableToTaxDTAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGNotChargeableToTaxDTAA)
        flw0.SetFlowBreak(Me.txtSTCGNotChargeableToTaxDTAA, True)
        Me.Label272.AutoSize = True
        flw0.Controls.Add(Me.Label272)
        Me.Label273.AutoSize = True
        flw0.Controls.Add(Me.Label273)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel5", .AutoSize = True})
        flw0.Controls.Add(Me.Panel5)
        flw0.SetFlowBreak(Me.Panel5, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Button2", .AutoSize = True})
        flw0.Controls.Add(Me.Button2)
        flw0.SetFlowBreak(Me.Button2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread6", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread6)
        flw0.SetFlowBreak(Me.FpSpread6, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel22", .AutoSize = True})
        flw0.Controls.Add(Me.Panel22)
        flw0.SetFlowBreak(Me.Panel22, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Button3", .AutoSize = True})
        flw0.Controls.Add(Me.Button3)
        flw0.SetFlowBreak(Me.Button3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread7", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread7)
        flw0.SetFlowBreak(Me.FpSpread7, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox48", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox48)
        flw0.SetFlowBreak(Me.TextBox48, True)
        Me.Label354.AutoSize = True
        flw0.Controls.Add(Me.Label354)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread9", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread9)
        flw0.SetFlowBreak(Me.FpSpread9, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlSTCG3", .AutoSize = True})
        flw0.Controls.Add(Me.pnlSTCG3)
        flw0.SetFlowBreak(Me.pnlSTCG3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSTCG3", .AutoSize = True})
        flw0.Controls.Add(Me.btnSTCG3)
        flw0.SetFlowBreak(Me.btnSTCG3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG3", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG3)
        flw0.SetFlowBreak(Me.sprSTCG3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.sprSTCG4)
        flw0.SetFlowBreak(Me.sprSTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlstcg4", .AutoSize = True})
        flw0.Controls.Add(Me.pnlstcg4)
        flw0.SetFlowBreak(Me.pnlstcg4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDTA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDTA)
        flw0.SetFlowBreak(Me.txtTotalDTA, True)
        Me.Label379.AutoSize = True
        flw0.Controls.Add(Me.Label379)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAmtTaxUsDTAAStcg", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAmtTaxUsDTAAStcg)
        flw0.SetFlowBreak(Me.txtTotalAmtTaxUsDTAAStcg, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAmtNotTaxUsDTAAStcg", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAmtNotTaxUsDTAAStcg)
        flw0.SetFlowBreak(Me.txtTotalAmtNotTaxUsDTAAStcg, True)
        Me.Label385.AutoSize = True
        flw0.Controls.Add(Me.Label385)
        Me.Label386.AutoSize = True
        flw0.Controls.Add(Me.Label386)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.btnSTCG4)
        flw0.SetFlowBreak(Me.btnSTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG9", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG9)
        flw0.SetFlowBreak(Me.pnlLTCG9, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct9", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct9)
        flw0.SetFlowBreak(Me.sprDeduct9, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAmtTaxUsDTAALtcg", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAmtTaxUsDTAALtcg)
        flw0.SetFlowBreak(Me.txtTotalAmtTaxUsDTAALtcg, True)
        Me.Label387.AutoSize = True
        flw0.Controls.Add(Me.Label387)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAmtNotTaxUsDTAALtcg", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAmtNotTaxUsDTAALtcg)
        flw0.SetFlowBreak(Me.txtTotalAmtNotTaxUsDTAALtcg, True)
        Me.Label388.AutoSize = True
        flw0.Controls.Add(Me.Label388)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox54", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox54)
        flw0.SetFlowBreak(Me.TextBox54, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG9", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG9)
        flw0.SetFlowBreak(Me.btnLTCG9, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG8", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG8)
        flw0.SetFlowBreak(Me.pnlLTCG8, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct8", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct8)
        flw0.SetFlowBreak(Me.sprDeduct8, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG8", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG8)
        flw0.SetFlowBreak(Me.btnLTCG8, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprLTCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprLTCG)
        flw0.SetFlowBreak(Me.sprLTCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG3", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG3)
        flw0.SetFlowBreak(Me.pnlLTCG3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG3", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG3)
        flw0.SetFlowBreak(Me.btnLTCG3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct3", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct3)
        flw0.SetFlowBreak(Me.sprDeduct3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG7", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG7)
        flw0.SetFlowBreak(Me.pnlLTCG7, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG7", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG7)
        flw0.SetFlowBreak(Me.btnLTCG7, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct7", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct7)
        flw0.SetFlowBreak(Me.sprDeduct7, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG4)
        flw0.SetFlowBreak(Me.pnlLTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG4", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG4)
        flw0.SetFlowBreak(Me.btnLTCG4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct4", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct4)
        flw0.SetFlowBreak(Me.sprDeduct4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG5", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG5)
        flw0.SetFlowBreak(Me.pnlLTCG5, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG5", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG5)
        flw0.SetFlowBreak(Me.btnLTCG5, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct5", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct5)
        flw0.SetFlowBreak(Me.sprDeduct5, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG6", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG6)
        flw0.SetFlowBreak(Me.pnlLTCG6, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG6", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG6)
        flw0.SetFlowBreak(Me.btnLTCG6, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct6", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct6)
        flw0.SetFlowBreak(Me.sprDeduct6, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG2", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG2)
        flw0.SetFlowBreak(Me.pnlLTCG2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG2", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG2)
        flw0.SetFlowBreak(Me.btnLTCG2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct2", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct2)
        flw0.SetFlowBreak(Me.sprDeduct2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlLTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.pnlLTCG1)
        flw0.SetFlowBreak(Me.pnlLTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnLTCG1", .AutoSize = True})
        flw0.Controls.Add(Me.btnLTCG1)
        flw0.SetFlowBreak(Me.btnLTCG1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduct1", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduct1)
        flw0.SetFlowBreak(Me.sprDeduct1, True)
        Me.Label143.AutoSize = True
        flw0.Controls.Add(Me.Label143)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54GA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54GA)
        flw0.SetFlowBreak(Me.txtTotalDeduction54GA, True)
        Me.Label78.AutoSize = True
        flw0.Controls.Add(Me.Label78)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54GA", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54GA)
        flw0.SetFlowBreak(Me.sprCGDeduction54GA, True)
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
        Me.Label393.AutoSize = True
        flw0.Controls.Add(Me.Label393)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54EE", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54EE)
        flw0.SetFlowBreak(Me.sprCGDeduction54EE, True)
        Me.Label394.AutoSize = True
        flw0.Controls.Add(Me.Label394)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction54EC", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction54EC)
        flw0.SetFlowBreak(Me.txtTotalDeduction54EC, True)
        Me.Label395.AutoSize = True
        flw0.Controls.Add(Me.Label395)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCGDeduction54EC", .AutoSize = True})
        flw0.Controls.Add(Me.sprCGDeduction54EC)
        flw0.SetFlowBreak(Me.sprCGDeduction54EC, True)
        Me.Label396.AutoSize = True
        flw0.Controls.Add(Me.Label396)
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
        Me.Label391.AutoSize = True
        flw0.Controls.Add(Me.Label391)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOtherGross", .AutoSize = True})
        flw0.Controls.Add(Me.sprOtherGross)
        flw0.SetFlowBreak(Me.sprOtherGross, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBG", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBG)
        flw0.SetFlowBreak(Me.txtOS115BBG, True)
        Me.Label392.AutoSize = True
        flw0.Controls.Add(Me.Label392)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOS2", .AutoSize = True})
        flw0.Controls.Add(Me.sprOS2)
        flw0.SetFlowBreak(Me.sprOS2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed59", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed59)
        flw0.SetFlowBreak(Me.txtOSDed59, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed58", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed58)
        flw0.SetFlowBreak(Me.txtOSDed58, True)
        Me.Label401.AutoSize = True
        flw0.Controls.Add(Me.Label401)
        Me.Label402.AutoSize = True
        flw0.Controls.Add(Me.Label402)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed59RaceHor", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed59RaceHor)
        flw0.SetFlowBreak(Me.txtOSDed59RaceHor, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed58RaceHor", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed58RaceHor)
        flw0.SetFlowBreak(Me.txtOSDed58RaceHor, True)
        Me.Label403.AutoSize = True
        flw0.Controls.Add(Me.Label403)
        Me.Label404.AutoSize = True
        flw0.Controls.Add(Me.Label404)
        Me.Label63.AutoSize = True
        flw0.Controls.Add(Me.Label63)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchICDSTotalNegative", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchICDSTotalNegative)
        flw0.SetFlowBreak(Me.txtSchICDSTotalNegative, True)
        Me.Label266.AutoSize = True
        flw0.Controls.Add(Me.Label266)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchICDSTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchICDSTotal)
        flw0.SetFlowBreak(Me.txtSchICDSTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS16A", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS16A)
        flw0.SetFlowBreak(Me.sprTDS16A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS26QB", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS26QB)
        flw0.SetFlowBreak(Me.sprTDS26QB, True)
        Me.Label268.AutoSize = True
        flw0.Controls.Add(Me.Label268)
        Me.Label405.AutoSize = True
        flw0.Controls.Add(Me.Label405)
        Me.Label408.AutoSize = True
        flw0.Controls.Add(Me.Label408)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRevenueReceipts", .AutoSize = True})
        flw0.Controls.Add(Me.txtRevenueReceipts)
        flw0.SetFlowBreak(Me.txtRevenueReceipts, True)
        Me.Label409.AutoSize = True
        flw0.Controls.Add(Me.Label409)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCapitalReceipts", .AutoSize = True})
        flw0.Controls.Add(Me.txtCapitalReceipts)
        flw0.SetFlowBreak(Me.txtCapitalReceipts, True)
        Me.Label407.AutoSize = True
        flw0.Controls.Add(Me.Label407)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRevenuePayments", .AutoSize = True})
        flw0.Controls.Add(Me.txtRevenuePayments)
        flw0.SetFlowBreak(Me.txtRevenuePayments, True)
        Me.Label406.AutoSize = True
        flw0.Controls.Add(Me.Label406)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCapitalPayments", .AutoSize = True})
        flw0.Controls.Add(Me.txtCapitalPayments)
        flw0.SetFlowBreak(Me.txtCapitalPayments, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt115BBG", .AutoSize = True})
        flw0.Controls.Add(Me.txt115BBG)
        flw0.SetFlowBreak(Me.txt115BBG, True)
        Me.Label410.AutoSize = True
        flw0.Controls.Add(Me.Label410)
        Me.Label411.AutoSize = True
        flw0.Controls.Add(Me.Label411)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTCGDTAARate", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTCGDTAARate)
        flw0.SetFlowBreak(Me.txtSTCGDTAARate, True)
        Me.Label412.AutoSize = True
        flw0.Controls.Add(Me.Label412)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGDTAARate", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGDTAARate)
        flw0.SetFlowBreak(Me.txtLTCGDTAARate, True)
        Me.Label416.AutoSize = True
        flw0.Controls.Add(Me.Label416)
        Me.Label417.AutoSize = True
        flw0.Controls.Add(Me.Label417)
        Me.Label389.AutoSize = True
        flw0.Controls.Add(Me.Label389)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthRegisteredEntities", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthRegisteredEntities)
        flw0.SetFlowBreak(Me.txtOthRegisteredEntities, True)
        Me.Label413.AutoSize = True
        flw0.Controls.Add(Me.Label413)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEntitiesFallUndCompScheme", .AutoSize = True})
        flw0.Controls.Add(Me.txtEntitiesFallUndCompScheme)
        flw0.SetFlowBreak(Me.txtEntitiesFallUndCompScheme, True)
        Me.Label414.AutoSize = True
        flw0.Controls.Add(Me.Label414)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelGoodsServExemptFrmGST", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelGoodsServExemptFrmGST)
        flw0.SetFlowBreak(Me.txtRelGoodsServExemptFrmGST, True)
        Me.Label415.AutoSize = True
        flw0.Controls.Add(Me.Label415)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotAmtExpenditure", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotAmtExpenditure)
        flw0.SetFlowBreak(Me.txtTotAmtExpenditure, True)
        Me.Label419.AutoSize = True
        flw0.Controls.Add(Me.Label419)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPaymntMadeNotRegUndGST", .AutoSize = True})
        flw0.Controls.Add(Me.txtPaymntMadeNotRegUndGST)
        flw0.SetFlowBreak(Me.txtPaymntMadeNotRegUndGST, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotPaymntRegEntities", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotPaymntRegEntities)
        flw0.SetFlowBreak(Me.txtTotPaymntRegEntities, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlBS", .AutoSize = True})
        flw0.Controls.Add(Me.pnlBS)
        flw0.SetFlowBreak(Me.pnlBS, True)
        Me.Label420.AutoSize = True
        flw0.Controls.Add(Me.Label420)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAssets", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAssets)
        flw0.SetFlowBreak(Me.txtTotalAssets, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbBSDetail", .AutoSize = True})
        flw0.Controls.Add(Me.grbBSDetail)
        flw0.SetFlowBreak(Me.grbBSDetail, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSave", .AutoSize = True})
        flw0.Controls.Add(Me.btnSave)
        flw0.SetFlowBreak(Me.btnSave, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBSTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtBSTotal)
        flw0.SetFlowBreak(Me.txtBSTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnClose", .AutoSize = True})
        flw0.Controls.Add(Me.btnClose)
        flw0.SetFlowBreak(Me.btnClose, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprIASDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprIASDetails)
        flw0.SetFlowBreak(Me.sprIASDetails, True)
        Me.lblHD.AutoSize = True
        flw0.Controls.Add(Me.lblHD)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBSAsset", .AutoSize = True})
        flw0.Controls.Add(Me.sprBSAsset)
        flw0.SetFlowBreak(Me.sprBSAsset, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBSLiability", .AutoSize = True})
        flw0.Controls.Add(Me.sprBSLiability)
        flw0.SetFlowBreak(Me.sprBSLiability, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlPL", .AutoSize = True})
        flw0.Controls.Add(Me.pnlPL)
        flw0.SetFlowBreak(Me.pnlPL, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprIndPL", .AutoSize = True})
        flw0.Controls.Add(Me.sprIndPL)
        flw0.SetFlowBreak(Me.sprIndPL, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnBussMaster", .AutoSize = True})
        flw0.Controls.Add(Me.btnBussMaster)
        flw0.SetFlowBreak(Me.btnBussMaster, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSavePL", .AutoSize = True})
        flw0.Controls.Add(Me.btnSavePL)
        flw0.SetFlowBreak(Me.btnSavePL, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSotherinterest", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSotherinterest)
        flw0.SetFlowBreak(Me.txtOSotherinterest, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSTaxRefund", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSTaxRefund)
        flw0.SetFlowBreak(Me.txtOSTaxRefund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "ComboBox4", .AutoSize = True})
        flw0.Controls.Add(Me.ComboBox4)
        flw0.SetFlowBreak(Me.ComboBox4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox10", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox10)
        flw0.SetFlowBreak(Me.TextBox10, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox11", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox11)
        flw0.SetFlowBreak(Me.TextBox11, True)
        Me.Label261.AutoSize = True
        flw0.Controls.Add(Me.Label261)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox12", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox12)
        flw0.SetFlowBreak(Me.TextBox12, True)
        Me.Label260.AutoSize = True
        flw0.Controls.Add(Me.Label260)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "RadioButton10", .AutoSize = True})
        flw0.Controls.Add(Me.RadioButton10)
        flw0.SetFlowBreak(Me.RadioButton10, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "ComboBox3", .AutoSize = True})
        flw0.Controls.Add(Me.ComboBox3)
        flw0.SetFlowBreak(Me.ComboBox3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "RadioButton9", .AutoSize = True})
        flw0.Controls.Add(Me.RadioButton9)
        flw0.SetFlowBreak(Me.RadioButton9, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBusinessActivity", .AutoSize = True})
        flw0.Controls.Add(Me.sprBusinessActivity)
        flw0.SetFlowBreak(Me.sprBusinessActivity, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboAccountant", .AutoSize = True})
        flw0.Controls.Add(Me.cboAccountant)
        flw0.SetFlowBreak(Me.cboAccountant, True)
        Me.Label223.AutoSize = True
        flw0.Controls.Add(Me.Label223)
        Me.Label205.AutoSize = True
        flw0.Controls.Add(Me.Label205)
        Me.Label206.AutoSize = True
        flw0.Controls.Add(Me.Label206)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAuditSec", .AutoSize = True})
        flw0.Controls.Add(Me.sprAuditSec)
        flw0.SetFlowBreak(Me.sprAuditSec, True)
        Me.Label208.AutoSize = True
        flw0.Controls.Add(Me.Label208)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo92E", .AutoSize = True})
        flw0.Controls.Add(Me.cbo92E)
        flw0.SetFlowBreak(Me.cbo92E, True)
        Me.Label216.AutoSize = True
        flw0.Controls.Add(Me.Label216)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSec44AAYesNo", .AutoSize = True})
        flw0.Controls.Add(Me.cboSec44AAYesNo)
        flw0.SetFlowBreak(Me.cboSec44AAYesNo, True)
        Me.Label215.AutoSize = True
        flw0.Controls.Add(Me.Label215)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditorMembershipNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditorMembershipNo)
        flw0.SetFlowBreak(Me.txtAuditorMembershipNo, True)
        Me.Label207.AutoSize = True
        flw0.Controls.Add(Me.Label207)
        Me.Label214.AutoSize = True
        flw0.Controls.Add(Me.Label214)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAuditorNameProprietorshipFirm", .AutoSize = True})
        flw0.Controls.Add(Me.txtAuditorNameProprietorshipFirm)
        flw0.SetFlowBreak(Me.txtAuditorNameProprietorshipFirm, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSec44ABabYesNo", .AutoSize = True})
        flw0.Controls.Add(Me.cboSec44ABabYesNo)
        flw0.SetFlowBreak(Me.cboSec44ABabYesNo, True)
        Me.Label213.AutoSize = True
        flw0.Controls.Add(Me.Label213)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskAuditorPAN", .AutoSize = True})
        flw0.Controls.Add(Me.mskAuditorPAN)
        flw0.SetFlowBreak(Me.mskAuditorPAN, True)
        Me.Label210.AutoSize = True
        flw0.Controls.Add(Me.Label210)
        Me.Label212.AutoSize = True
        flw0.Controls.Add(Me.Label212)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskDateofAuditReport1", .AutoSize = True})
        flw0.Controls.Add(Me.mskDateofAuditReport1)
        flw0.SetFlowBreak(Me.mskDateofAuditReport1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskFurnishingDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskFurnishingDate)
        flw0.SetFlowBreak(Me.mskFurnishingDate, True)
        Me.Label211.AutoSize = True
        flw0.Controls.Add(Me.Label211)
        Me.Label224.AutoSize = True
        flw0.Controls.Add(Me.Label224)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBalanceSheet", .AutoSize = True})
        flw0.Controls.Add(Me.sprBalanceSheet)
        flw0.SetFlowBreak(Me.sprBalanceSheet, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlPLDetails4", .AutoSize = True})
        flw0.Controls.Add(Me.pnlPLDetails4)
        flw0.SetFlowBreak(Me.pnlPLDetails4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel77", .AutoSize = True})
        flw0.Controls.Add(Me.Panel77)
        flw0.SetFlowBreak(Me.Panel77, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPLDetails4", .AutoSize = True})
        flw0.Controls.Add(Me.btnPLDetails4)
        flw0.SetFlowBreak(Me.btnPLDetails4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLDetails4", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLDetails4)
        flw0.SetFlowBreak(Me.sprPLDetails4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel83", .AutoSize = True})
        flw0.Controls.Add(Me.Panel83)
        flw0.SetFlowBreak(Me.Panel83, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel89", .AutoSize = True})
        flw0.Controls.Add(Me.Panel89)
        flw0.SetFlowBreak(Me.Panel89, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel90", .AutoSize = True})
        flw0.Controls.Add(Me.Panel90)
        flw0.SetFlowBreak(Me.Panel90, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel91", .AutoSize = True})
        flw0.Controls.Add(Me.Panel91)
        flw0.SetFlowBreak(Me.Panel91, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlPLDetails3", .AutoSize = True})
        flw0.Controls.Add(Me.pnlPLDetails3)
        flw0.SetFlowBreak(Me.pnlPLDetails3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel84", .AutoSize = True})
        flw0.Controls.Add(Me.Panel84)
        flw0.SetFlowBreak(Me.Panel84, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPLDetails3", .AutoSize = True})
        flw0.Controls.Add(Me.btnPLDetails3)
        flw0.SetFlowBreak(Me.btnPLDetails3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLDetails3", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLDetails3)
        flw0.SetFlowBreak(Me.sprPLDetails3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel85", .AutoSize = True})
        flw0.Controls.Add(Me.Panel85)
        flw0.SetFlowBreak(Me.Panel85, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel86", .AutoSize = True})
        flw0.Controls.Add(Me.Panel86)
        flw0.SetFlowBreak(Me.Panel86, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel87", .AutoSize = True})
        flw0.Controls.Add(Me.Panel87)
        flw0.SetFlowBreak(Me.Panel87, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel88", .AutoSize = True})
        flw0.Controls.Add(Me.Panel88)
        flw0.SetFlowBreak(Me.Panel88, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlPLDetails2", .AutoSize = True})
        flw0.Controls.Add(Me.pnlPLDetails2)
        flw0.SetFlowBreak(Me.pnlPLDetails2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel78", .AutoSize = True})
        flw0.Controls.Add(Me.Panel78)
        flw0.SetFlowBreak(Me.Panel78, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPLDetails2", .AutoSize = True})
        flw0.Controls.Add(Me.btnPLDetails2)
        flw0.SetFlowBreak(Me.btnPLDetails2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLDetails2", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLDetails2)
        flw0.SetFlowBreak(Me.sprPLDetails2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel79", .AutoSize = True})
        flw0.Controls.Add(Me.Panel79)
        flw0.SetFlowBreak(Me.Panel79, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel80", .AutoSize = True})
        flw0.Controls.Add(Me.Panel80)
        flw0.SetFlowBreak(Me.Panel80, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel81", .AutoSize = True})
        flw0.Controls.Add(Me.Panel81)
        flw0.SetFlowBreak(Me.Panel81, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel82", .AutoSize = True})
        flw0.Controls.Add(Me.Panel82)
        flw0.SetFlowBreak(Me.Panel82, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSTermDeposit", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSTermDeposit)
        flw0.SetFlowBreak(Me.txtOSTermDeposit, True)
        Me.Label349.AutoSize = True
        flw0.Controls.Add(Me.Label349)
        Me.Label377.AutoSize = True
        flw0.Controls.Add(Me.Label377)
        Me.Label421.AutoSize = True
        flw0.Controls.Add(Me.Label421)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbOtherInc", .AutoSize = True})
        flw0.Controls.Add(Me.grbOtherInc)
        flw0.SetFlowBreak(Me.grbOtherInc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnBPOk", .AutoSize = True})
        flw0.Controls.Add(Me.btnBPOk)
        flw0.SetFlowBreak(Me.btnBPOk, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPOther", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPOther)
        flw0.SetFlowBreak(Me.txtBPOther, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPInterest", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPInterest)
        flw0.SetFlowBreak(Me.txtBPInterest, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPCommission", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPCommission)
        flw0.SetFlowBreak(Me.txtBPCommission, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPBonus", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPBonus)
        flw0.SetFlowBreak(Me.txtBPBonus, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBPSalary", .AutoSize = True})
        flw0.Controls.Add(Me.txtBPSalary)
        flw0.SetFlowBreak(Me.txtBPSalary, True)
        Me.Label422.AutoSize = True
        flw0.Controls.Add(Me.Label422)
        Me.Label423.AutoSize = True
        flw0.Controls.Add(Me.Label423)
        Me.Label426.AutoSize = True
        flw0.Controls.Add(Me.Label426)
        Me.Label427.AutoSize = True
        flw0.Controls.Add(Me.Label427)
        Me.Label428.AutoSize = True
        flw0.Controls.Add(Me.Label428)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSaveToComputation", .AutoSize = True})
        flw0.Controls.Add(Me.btnSaveToComputation)
        flw0.SetFlowBreak(Me.btnSaveToComputation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlPLDetails1", .AutoSize = True})
        flw0.Controls.Add(Me.pnlPLDetails1)
        flw0.SetFlowBreak(Me.pnlPLDetails1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel72", .AutoSize = True})
        flw0.Controls.Add(Me.Panel72)
        flw0.SetFlowBreak(Me.Panel72, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPLDetails1", .AutoSize = True})
        flw0.Controls.Add(Me.btnPLDetails1)
        flw0.SetFlowBreak(Me.btnPLDetails1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLDetails1", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLDetails1)
        flw0.SetFlowBreak(Me.sprPLDetails1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel73", .AutoSize = True})
        flw0.Controls.Add(Me.Panel73)
        flw0.SetFlowBreak(Me.Panel73, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel74", .AutoSize = True})
        flw0.Controls.Add(Me.Panel74)
        flw0.SetFlowBreak(Me.Panel74, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel75", .AutoSize = True})
        flw0.Controls.Add(Me.Panel75)
        flw0.SetFlowBreak(Me.Panel75, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel76", .AutoSize = True})
        flw0.Controls.Add(Me.Panel76)
        flw0.SetFlowBreak(Me.Panel76, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPLAccount", .AutoSize = True})
        flw0.Controls.Add(Me.sprPLAccount)
        flw0.SetFlowBreak(Me.sprPLAccount, True)
        Me.Label229.AutoSize = True
        flw0.Controls.Add(Me.Label229)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOI", .AutoSize = True})
        flw0.Controls.Add(Me.sprOI)
        flw0.SetFlowBreak(Me.sprOI, True)
        Me.Label237.AutoSize = True
        flw0.Controls.Add(Me.Label237)
        Me.Label244.AutoSize = True
        flw0.Controls.Add(Me.Label244)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprFinishedProduct", .AutoSize = True})
        flw0.Controls.Add(Me.sprFinishedProduct)
        flw0.SetFlowBreak(Me.sprFinishedProduct, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprRawmaterial", .AutoSize = True})
        flw0.Controls.Add(Me.sprRawmaterial)
        flw0.SetFlowBreak(Me.sprRawmaterial, True)
        Me.Label243.AutoSize = True
        flw0.Controls.Add(Me.Label243)
        Me.Label242.AutoSize = True
        flw0.Controls.Add(Me.Label242)
        Me.Label241.AutoSize = True
        flw0.Controls.Add(Me.Label241)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprGoodsTraded", .AutoSize = True})
        flw0.Controls.Add(Me.sprGoodsTraded)
        flw0.SetFlowBreak(Me.sprGoodsTraded, True)
        Me.Label239.AutoSize = True
        flw0.Controls.Add(Me.Label239)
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
        Me.Label251.AutoSize = True
        flw0.Controls.Add(Me.Label251)
        Me.Label250.AutoSize = True
        flw0.Controls.Add(Me.Label250)
        Me.Label249.AutoSize = True
        flw0.Controls.Add(Me.Label249)
        Me.Label248.AutoSize = True
        flw0.Controls.Add(Me.Label248)
        Me.Label247.AutoSize = True
        flw0.Controls.Add(Me.Label247)
        Me.Label246.AutoSize = True
        flw0.Controls.Add(Me.Label246)
        Me.Label245.AutoSize = True
        flw0.Controls.Add(Me.Label245)
        Me.Label142.AutoSize = True
        flw0.Controls.Add(Me.Label142)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotal)
        flw0.SetFlowBreak(Me.txtTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeemedncome115JB", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeemedncome115JB)
        flw0.SetFlowBreak(Me.txtDeemedncome115JB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLossesOfCrYear", .AutoSize = True})
        flw0.Controls.Add(Me.txtLossesOfCrYear)
        flw0.SetFlowBreak(Me.txtLossesOfCrYear, True)
        Me.Label61.AutoSize = True
        flw0.Controls.Add(Me.Label61)
        Me.Label59.AutoSize = True
        flw0.Controls.Add(Me.Label59)
        Me.Label34.AutoSize = True
        flw0.Controls.Add(Me.Label34)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTGCAppRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTGCAppRate)
        flw0.SetFlowBreak(Me.txtSTGCAppRate, True)
        Me.Label222.AutoSize = True
        flw0.Controls.Add(Me.Label222)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCG15Per", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCG15Per)
        flw0.SetFlowBreak(Me.txtLTCG15Per, True)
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
        Me.Label60.AutoSize = True
        flw0.Controls.Add(Me.Label60)
        Me.Label41.AutoSize = True
        flw0.Controls.Add(Me.Label41)
        Me.Label42.AutoSize = True
        flw0.Controls.Add(Me.Label42)
        Me.Label58.AutoSize = True
        flw0.Controls.Add(Me.Label58)
        Me.Label43.AutoSize = True
        flw0.Controls.Add(Me.Label43)
        Me.Label57.AutoSize = True
        flw0.Controls.Add(Me.Label57)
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
        Me.Label89.AutoSize = True
        flw0.Controls.Add(Me.Label89)
        Me.Label90.AutoSize = True
        flw0.Controls.Add(Me.Label90)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief90", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief90)
        flw0.SetFlowBreak(Me.txtRelief90, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief91", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief91)
        flw0.SetFlowBreak(Me.txtRelief91, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSplRateTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtSplRateTax)
        flw0.SetFlowBreak(Me.txtSplRateTax, True)
        Me.Label107.AutoSize = True
        flw0.Controls.Add(Me.Label107)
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
        Me.Label275.AutoSize = True
        flw0.Controls.Add(Me.Label275)
        Me.Label276.AutoSize = True
        flw0.Controls.Add(Me.Label276)
        Me.Label21.AutoSize = True
        flw0.Controls.Add(Me.Label21)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskFormDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskFormDate)
        flw0.SetFlowBreak(Me.mskFormDate, True)
        Me.Label62.AutoSize = True
        flw0.Controls.Add(Me.Label62)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFormPlace", .AutoSize = True})
        flw0.Controls.Add(Me.txtFormPlace)
        flw0.SetFlowBreak(Me.txtFormPlace, True)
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
        Me.Label138.AutoSize = True
        flw0.Controls.Add(Me.Label138)
        Me.Label140.AutoSize = True
        flw0.Controls.Add(Me.Label140)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRentEarlierYear", .AutoSize = True})
        flw0.Controls.Add(Me.txtRentEarlierYear)
        flw0.SetFlowBreak(Me.txtRentEarlierYear, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetTotalFromBP", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetTotalFromBP)
        flw0.SetFlowBreak(Me.txtNetTotalFromBP, True)
        Me.Label270.AutoSize = True
        flw0.Controls.Add(Me.Label270)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBPSetOff", .AutoSize = True})
        flw0.Controls.Add(Me.sprBPSetOff)
        flw0.SetFlowBreak(Me.sprBPSetOff, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlBP1", .AutoSize = True})
        flw0.Controls.Add(Me.pnlBP1)
        flw0.SetFlowBreak(Me.pnlBP1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel92", .AutoSize = True})
        flw0.Controls.Add(Me.Panel92)
        flw0.SetFlowBreak(Me.Panel92, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnBP1", .AutoSize = True})
        flw0.Controls.Add(Me.btnBP1)
        flw0.SetFlowBreak(Me.btnBP1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBP1", .AutoSize = True})
        flw0.Controls.Add(Me.sprBP1)
        flw0.SetFlowBreak(Me.sprBP1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel93", .AutoSize = True})
        flw0.Controls.Add(Me.Panel93)
        flw0.SetFlowBreak(Me.Panel93, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel94", .AutoSize = True})
        flw0.Controls.Add(Me.Panel94)
        flw0.SetFlowBreak(Me.Panel94, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel95", .AutoSize = True})
        flw0.Controls.Add(Me.Panel95)
        flw0.SetFlowBreak(Me.Panel95, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel96", .AutoSize = True})
        flw0.Controls.Add(Me.Panel96)
        flw0.SetFlowBreak(Me.Panel96, True)
        Me.Label179.AutoSize = True
        flw0.Controls.Add(Me.Label179)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchBP", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchBP)
        flw0.SetFlowBreak(Me.sprSchBP, True)
        Me.Label168.AutoSize = True
        flw0.Controls.Add(Me.Label168)
        Me.Label167.AutoSize = True
        flw0.Controls.Add(Me.Label167)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduction35", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduction35)
        flw0.SetFlowBreak(Me.sprDeduction35, True)
        Me.Label271.AutoSize = True
        flw0.Controls.Add(Me.Label271)
        Me.Label170.AutoSize = True
        flw0.Controls.Add(Me.Label170)
        Me.Label169.AutoSize = True
        flw0.Controls.Add(Me.Label169)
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
        Me.Label77.AutoSize = True
        flw0.Controls.Add(Me.Label77)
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
        Me.Label68.AutoSize = True
        flw0.Controls.Add(Me.Label68)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSch10AA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSch10AA)
        flw0.SetFlowBreak(Me.txtTotalSch10AA, True)
        Me.Label269.AutoSize = True
        flw0.Controls.Add(Me.Label269)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSch10AA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSch10AA)
        flw0.SetFlowBreak(Me.sprSch10AA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBfCfLosses", .AutoSize = True})
        flw0.Controls.Add(Me.sprBfCfLosses)
        flw0.SetFlowBreak(Me.sprBfCfLosses, True)
        Me.Label267.AutoSize = True
        flw0.Controls.Add(Me.Label267)
        Me.Label173.AutoSize = True
        flw0.Controls.Add(Me.Label173)
        Me.Label265.AutoSize = True
        flw0.Controls.Add(Me.Label265)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchUD", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchUD)
        flw0.SetFlowBreak(Me.sprSchUD, True)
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
        Me.Label264.AutoSize = True
        flw0.Controls.Add(Me.Label264)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSch80IA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSch80IA)
        flw0.SetFlowBreak(Me.sprSch80IA, True)
        Me.Label263.AutoSize = True
        flw0.Controls.Add(Me.Label263)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSch80IB", .AutoSize = True})
        flw0.Controls.Add(Me.sprSch80IB)
        flw0.SetFlowBreak(Me.sprSch80IB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "spr80ICIE", .AutoSize = True})
        flw0.Controls.Add(Me.spr80ICIE)
        flw0.SetFlowBreak(Me.spr80ICIE, True)
        Me.Label202.AutoSize = True
        flw0.Controls.Add(Me.Label202)
        Me.Label176.AutoSize = True
        flw0.Controls.Add(Me.Label176)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossAgri", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossAgri)
        flw0.SetFlowBreak(Me.txtGrossAgri, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLTCGExmptIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtLTCGExmptIncome)
        flw0.SetFlowBreak(Me.txtLTCGExmptIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDividendExmptIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtDividendExmptIncome)
        flw0.SetFlowBreak(Me.txtDividendExmptIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInterestExmptIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtInterestExmptIncome)
        flw0.SetFlowBreak(Me.txtInterestExmptIncome, True)
        Me.Label194.AutoSize = True
        flw0.Controls.Add(Me.Label194)
        Me.Label193.AutoSize = True
        flw0.Controls.Add(Me.Label193)
        Me.Label186.AutoSize = True
        flw0.Controls.Add(Me.Label186)
        Me.Label189.AutoSize = True
        flw0.Controls.Add(Me.Label189)
        Me.Label187.AutoSize = True
        flw0.Controls.Add(Me.Label187)
        Me.Label188.AutoSize = True
        flw0.Controls.Add(Me.Label188)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSellerTDS", .AutoSize = True})
        flw0.Controls.Add(Me.txtSellerTDS)
        flw0.SetFlowBreak(Me.txtSellerTDS, True)
        Me.Label277.AutoSize = True
        flw0.Controls.Add(Me.Label277)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTCS", .AutoSize = True})
        flw0.Controls.Add(Me.sprTCS)
        flw0.SetFlowBreak(Me.sprTCS, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTDS16A", .AutoSize = True})
        flw0.Controls.Add(Me.txtTDS16A)
        flw0.SetFlowBreak(Me.txtTDS16A, True)
        Me.Label196.AutoSize = True
        flw0.Controls.Add(Me.Label196)
        Me.Label76.AutoSize = True
        flw0.Controls.Add(Me.Label76)
        Me.Label74.AutoSize = True
        flw0.Controls.Add(Me.Label74)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAdvanceTax", .AutoSize = True})
        flw0.Controls.Add(Me.sprAdvanceTax)
        flw0.SetFlowBreak(Me.sprAdvanceTax, True)
        Me.Label278.AutoSize = True
        flw0.Controls.Add(Me.Label278)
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
        Me.Label113.AutoSize = True
        flw0.Controls.Add(Me.Label113)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprValidation", .AutoSize = True})
        flw0.Controls.Add(Me.sprValidation)
        flw0.SetFlowBreak(Me.sprValidation, True)
        Me.Label125.AutoSize = True
        flw0.Controls.Add(Me.Label125)
        Me.Label6.AutoSize = True
        flw0.Controls.Add(Me.Label6)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOldCompanyName", .AutoSize = True})
        flw0.Controls.Add(Me.txtOldCompanyName)
        flw0.SetFlowBreak(Me.txtOldCompanyName, True)
        Me.Label279.AutoSize = True
        flw0.Controls.Add(Me.Label279)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboCompanyType", .AutoSize = True})
        flw0.Controls.Add(Me.cboCompanyType)
        flw0.SetFlowBreak(Me.cboCompanyType, True)
        Me.Label29.AutoSize = True
        flw0.Controls.Add(Me.Label29)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNoticeNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtNoticeNo)
        flw0.SetFlowBreak(Me.txtNoticeNo, True)
        Me.Label33.AutoSize = True
        flw0.Controls.Add(Me.Label33)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprHoldingStatus", .AutoSize = True})
        flw0.Controls.Add(Me.sprHoldingStatus)
        flw0.SetFlowBreak(Me.sprHoldingStatus, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboHoldingStatus", .AutoSize = True})
        flw0.Controls.Add(Me.cboHoldingStatus)
        flw0.SetFlowBreak(Me.cboHoldingStatus, True)
        Me.Label209.AutoSize = True
        flw0.Controls.Add(Me.Label209)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBusiness", .AutoSize = True})
        flw0.Controls.Add(Me.sprBusiness)
        flw0.SetFlowBreak(Me.sprBusiness, True)
        Me.Label228.AutoSize = True
        flw0.Controls.Add(Me.Label228)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprKeyPersons", .AutoSize = True})
        flw0.Controls.Add(Me.sprKeyPersons)
        flw0.SetFlowBreak(Me.sprKeyPersons, True)
        Me.Label230.AutoSize = True
        flw0.Controls.Add(Me.Label230)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprShareHolder", .AutoSize = True})
        flw0.Controls.Add(Me.sprShareHolder)
        flw0.SetFlowBreak(Me.sprShareHolder, True)
        Me.Label238.AutoSize = True
        flw0.Controls.Add(Me.Label238)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprNatureOFCompany", .AutoSize = True})
        flw0.Controls.Add(Me.sprNatureOFCompany)
        flw0.SetFlowBreak(Me.sprNatureOFCompany, True)
        Me.Label240.AutoSize = True
        flw0.Controls.Add(Me.Label240)
        Me.Label253.AutoSize = True
        flw0.Controls.Add(Me.Label253)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "pnlBSDetails", .AutoSize = True})
        flw0.Controls.Add(Me.pnlBSDetails)
        flw0.SetFlowBreak(Me.pnlBSDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel107", .AutoSize = True})
        flw0.Controls.Add(Me.Panel107)
        flw0.SetFlowBreak(Me.Panel107, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnBSDetails", .AutoSize = True})
        flw0.Controls.Add(Me.btnBSDetails)
        flw0.SetFlowBreak(Me.btnBSDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel1", .AutoSize = True})
        flw0.Controls.Add(Me.Panel1)
        flw0.SetFlowBreak(Me.Panel1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel2", .AutoSize = True})
        flw0.Controls.Add(Me.Panel2)
        flw0.SetFlowBreak(Me.Panel2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel54", .AutoSize = True})
        flw0.Controls.Add(Me.Panel54)
        flw0.SetFlowBreak(Me.Panel54, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "rdoPEIndiaNo", .AutoSize = True})
        flw0.Controls.Add(Me.rdoPEIndiaNo)
        flw0.SetFlowBreak(Me.rdoPEIndiaNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "rdoPEIndiaYes", .AutoSize = True})
        flw0.Controls.Add(Me.rdoPEIndiaYes)
        flw0.SetFlowBreak(Me.rdoPEIndiaYes, True)
        Me.Label204.AutoSize = True
        flw0.Controls.Add(Me.Label204)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskNoticeDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskNoticeDate)
        flw0.SetFlowBreak(Me.mskNoticeDate, True)
        Me.Label203.AutoSize = True
        flw0.Controls.Add(Me.Label203)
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
        Me.Label166.AutoSize = True
        flw0.Controls.Add(Me.Label166)
        Me.Label28.AutoSize = True
        flw0.Controls.Add(Me.Label28)
        Me.Label1.AutoSize = True
        flw0.Controls.Add(Me.Label1)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAssesseeName", .AutoSize = True})
        flw0.Controls.Add(Me.txtAssesseeName)
        flw0.SetFlowBreak(Me.txtAssesseeName, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Panel3", .AutoSize = True})
        flw0.Controls.Add(Me.Panel3)
        flw0.SetFlowBreak(Me.Panel3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "RadioButton12", .AutoSize = True})
        flw0.Controls.Add(Me.RadioButton12)
        flw0.SetFlowBreak(Me.RadioButton12, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "rdo94ANo", .AutoSize = True})
        flw0.Controls.Add(Me.rdo94ANo)
        flw0.SetFlowBreak(Me.rdo94ANo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "rdo94AYes", .AutoSize = True})
        flw0.Controls.Add(Me.rdo94AYes)
        flw0.SetFlowBreak(Me.rdo94AYes, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "RadioButton11", .AutoSize = True})
        flw0.Controls.Add(Me.RadioButton11)
        flw0.SetFlowBreak(Me.RadioButton11, True)
        Me.Label255.AutoSize = True
        flw0.Controls.Add(Me.Label255)
        Me.Label262.AutoSize = True
        flw0.Controls.Add(Me.Label262)
        Me.Label256.AutoSize = True
        flw0.Controls.Add(Me.Label256)
        Me.Label257.AutoSize = True
        flw0.Controls.Add(Me.Label257)
        Me.Label258.AutoSize = True
        flw0.Controls.Add(Me.Label258)
        Me.Label259.AutoSize = True
        flw0.Controls.Add(Me.Label259)
        Me.Label180.AutoSize = True
        flw0.Controls.Add(Me.Label180)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBBSDetail", .AutoSize = True})
        flw0.Controls.Add(Me.sprBBSDetail)
        flw0.SetFlowBreak(Me.sprBBSDetail, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSetoffBfLosses", .AutoSize = True})
        flw0.Controls.Add(Me.sprSetoffBfLosses)
        flw0.SetFlowBreak(Me.sprSetoffBfLosses, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCurrYearSetoff", .AutoSize = True})
        flw0.Controls.Add(Me.sprCurrYearSetoff)
        flw0.SetFlowBreak(Me.sprCurrYearSetoff, True)
        Me.Label69.AutoSize = True
        flw0.Controls.Add(Me.Label69)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtAY)
        flw0.SetFlowBreak(Me.txtAY, True)
        Me.Label2.AutoSize = True
        flw0.Controls.Add(Me.Label2)
        Me.lblFillFrom.AutoSize = True
        flw0.Controls.Add(Me.lblFillFrom)
        Me.Label195.AutoSize = True
        flw0.Controls.Add(Me.Label195)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnNext", .AutoSize = True})
        flw0.Controls.Add(Me.btnNext)
        flw0.SetFlowBreak(Me.btnNext, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnPrev", .AutoSize = True})
        flw0.Controls.Add(Me.btnPrev)
        flw0.SetFlowBreak(Me.btnPrev, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeduction)
        flw0.SetFlowBreak(Me.txtTotalDeduction, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDeduction", .AutoSize = True})
        flw0.Controls.Add(Me.sprDeduction)
        flw0.SetFlowBreak(Me.sprDeduction, True)
        Me.Label217.AutoSize = True
        flw0.Controls.Add(Me.Label217)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchdSITotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchdSITotal)
        flw0.SetFlowBreak(Me.txtSchdSITotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprIncChargebleIT3", .AutoSize = True})
        flw0.Controls.Add(Me.sprIncChargebleIT3)
        flw0.SetFlowBreak(Me.sprIncChargebleIT3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSITAXTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSITAXTotal)
        flw0.SetFlowBreak(Me.txtSITAXTotal, True)
        Me.Label220.AutoSize = True
        flw0.Controls.Add(Me.Label220)
        Me.Label225.AutoSize = True
        flw0.Controls.Add(Me.Label225)
        Me.Label226.AutoSize = True
        flw0.Controls.Add(Me.Label226)
        Me.Label252.AutoSize = True
        flw0.Controls.Add(Me.Label252)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread1", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread1)
        flw0.SetFlowBreak(Me.FpSpread1, True)
        Me.Label274.AutoSize = True
        flw0.Controls.Add(Me.Label274)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox1", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox1)
        flw0.SetFlowBreak(Me.TextBox1, True)
        Me.Label288.AutoSize = True
        flw0.Controls.Add(Me.Label288)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox2", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox2)
        flw0.SetFlowBreak(Me.TextBox2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox3", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox3)
        flw0.SetFlowBreak(Me.TextBox3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox4", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox4)
        flw0.SetFlowBreak(Me.TextBox4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox5", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox5)
        flw0.SetFlowBreak(Me.TextBox5, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox6", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox6)
        flw0.SetFlowBreak(Me.TextBox6, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox7", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox7)
        flw0.SetFlowBreak(Me.TextBox7, True)
        Me.Label291.AutoSize = True
        flw0.Controls.Add(Me.Label291)
        Me.Label292.AutoSize = True
        flw0.Controls.Add(Me.Label292)
        Me.Label293.AutoSize = True
        flw0.Controls.Add(Me.Label293)
        Me.Label294.AutoSize = True
        flw0.Controls.Add(Me.Label294)
        Me.Label295.AutoSize = True
        flw0.Controls.Add(Me.Label295)
        Me.Label296.AutoSize = True
        flw0.Controls.Add(Me.Label296)
        Me.Label297.AutoSize = True
        flw0.Controls.Add(Me.Label297)
        Me.Label298.AutoSize = True
        flw0.Controls.Add(Me.Label298)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox8", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox8)
        flw0.SetFlowBreak(Me.TextBox8, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "FpSpread2", .AutoSize = True})
        flw0.Controls.Add(Me.FpSpread2)
        flw0.SetFlowBreak(Me.FpSpread2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TextBox9", .AutoSize = True})
        flw0.Controls.Add(Me.TextBox9)
        flw0.SetFlowBreak(Me.TextBox9, True)
        Me.Label299.AutoSize = True
        flw0.Controls.Add(Me.Label299)
        Me.Label300.AutoSize = True
        flw0.Controls.Add(Me.Label300)
        Me.Label301.AutoSize = True
        flw0.Controls.Add(Me.Label301)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(pnlJobs)
        Me.Name = "frmITR6"
        Me.Text = "frmITR6"
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.ResumeLayout(False)
    End Sub
End Class
