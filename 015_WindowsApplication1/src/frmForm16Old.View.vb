' The screen of frmForm16Old, whose files declare its controls but hold no InitializeComponent:
' every declared control, under the parent and at the place that the same controls have on
' frmForm16 (the newer Form 16 screen); the controls that frmForm16 does not have are listed in
' one column on TabPage3.
Partial Class frmForm16Old
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds every control through InitializeComponent: a docked button strip above a five-page
    ''' tab control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnFillFrom = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnReceiptNo = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.cboDesignation = New System.Windows.Forms.ComboBox()
        Me.cboEmployerList = New System.Windows.Forms.ComboBox()
        Me.cboReceipt = New System.Windows.Forms.ComboBox()
        Me.cboVerification = New System.Windows.Forms.ComboBox()
        Me.chkFillfromDeducteeMaster = New System.Windows.Forms.CheckBox()
        Me.chkPartBPreview = New System.Windows.Forms.CheckBox()
        Me.grbDeductorMaster = New System.Windows.Forms.GroupBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mskDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskPeriodFrom = New System.Windows.Forms.MaskedTextBox()
        Me.mskPeriodTo = New System.Windows.Forms.MaskedTextBox()
        Me.sprAnnexureI = New FarPoint.Win.Spread.FpSpread()
        Me.sprAnnexureII = New FarPoint.Win.Spread.FpSpread()
        Me.sprAnnexureII_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAnnexureI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprInvestment = New FarPoint.Win.Spread.FpSpread()
        Me.sprInvestment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOtherIncome = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherIncome_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprReceiptDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprReceiptDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSection10 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSection10_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tab16 = New System.Windows.Forms.TabControl()
        Me.txtAgrDed = New System.Windows.Forms.TextBox()
        Me.txtAmtPaid1 = New System.Windows.Forms.TextBox()
        Me.txtAmtPaid2 = New System.Windows.Forms.TextBox()
        Me.txtAmtPaid3 = New System.Windows.Forms.TextBox()
        Me.txtAmtPaid4 = New System.Windows.Forms.TextBox()
        Me.txtAmtPaid5 = New System.Windows.Forms.TextBox()
        Me.txtCITAddress = New System.Windows.Forms.TextBox()
        Me.txtCITCity = New System.Windows.Forms.TextBox()
        Me.txtCITPin = New System.Windows.Forms.TextBox()
        Me.txtCapacity = New System.Windows.Forms.TextBox()
        Me.txtCertificateNo = New System.Windows.Forms.TextBox()
        Me.txtDeductible80CCE = New System.Windows.Forms.TextBox()
        Me.txtDeduction10 = New System.Windows.Forms.TextBox()
        Me.txtEC = New System.Windows.Forms.TextBox()
        Me.txtEmployeeAddress = New System.Windows.Forms.TextBox()
        Me.txtEmployeeName = New System.Windows.Forms.TextBox()
        Me.txtEmployeePAN = New System.Windows.Forms.TextBox()
        Me.txtEmployerAddress = New System.Windows.Forms.TextBox()
        Me.txtEmployerName = New System.Windows.Forms.TextBox()
        Me.txtEmployerPAN = New System.Windows.Forms.TextBox()
        Me.txtEntertainmentAllowance = New System.Windows.Forms.TextBox()
        Me.txtGross80CCE = New System.Windows.Forms.TextBox()
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtIncomeChargeableToSalary = New System.Windows.Forms.TextBox()
        Me.txtOtherChapVIA = New System.Windows.Forms.TextBox()
        Me.txtPersonResponsibleName = New System.Windows.Forms.TextBox()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.txtProfTax = New System.Windows.Forms.TextBox()
        Me.txtRebate87A = New System.Windows.Forms.TextBox()
        Me.txtReceiptNumber1 = New System.Windows.Forms.TextBox()
        Me.txtReceiptNumber2 = New System.Windows.Forms.TextBox()
        Me.txtReceiptNumber3 = New System.Windows.Forms.TextBox()
        Me.txtReceiptNumber4 = New System.Windows.Forms.TextBox()
        Me.txtRelief = New System.Windows.Forms.TextBox()
        Me.txtSalaryA = New System.Windows.Forms.TextBox()
        Me.txtSalaryAfterDeduction10 = New System.Windows.Forms.TextBox()
        Me.txtSalaryB = New System.Windows.Forms.TextBox()
        Me.txtSalaryC = New System.Windows.Forms.TextBox()
        Me.txtSonOrDaughterOf = New System.Windows.Forms.TextBox()
        Me.txtStandDediction = New System.Windows.Forms.TextBox()
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.txtTAN = New System.Windows.Forms.TextBox()
        Me.txtTDSPrevEmployer = New System.Windows.Forms.TextBox()
        Me.txtTaxAfterRebate = New System.Windows.Forms.TextBox()
        Me.txtTaxAfterRelief = New System.Windows.Forms.TextBox()
        Me.txtTaxDeductedCurrEmployer = New System.Windows.Forms.TextBox()
        Me.txtTaxOn11 = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableOrRefund = New System.Windows.Forms.TextBox()
        Me.txtTaxPayble = New System.Windows.Forms.TextBox()
        Me.txtTaxablePreviousEmployer = New System.Windows.Forms.TextBox()
        Me.txtTotIncome = New System.Windows.Forms.TextBox()
        Me.txtTotal16Deduction = New System.Windows.Forms.TextBox()
        Me.txtTotalDepositedI = New System.Windows.Forms.TextBox()
        Me.txtTotalDepositedII = New System.Windows.Forms.TextBox()
        Me.txtTotalGrossSalary = New System.Windows.Forms.TextBox()
        Me.txtTotalOfTotalTaxDeducted = New System.Windows.Forms.TextBox()
        Me.txtTotalOfTotalTaxDeposited = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalSalAfterDeduction = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeducted = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeducted1 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeducted2 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeducted3 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeducted4 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeposited1 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeposited2 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeposited3 = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxDeposited4 = New System.Windows.Forms.TextBox()
        Me.updwnLeft = New System.Windows.Forms.NumericUpDown()
        Me.updwnTop = New System.Windows.Forms.NumericUpDown()
        Me.SuspendLayout()
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow})
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(10, 665)
        Me.Label1.Size = New System.Drawing.Size(80, 17)
        Me.Label1.Text = "Top Margin"
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(845, 215)
        Me.Label10.Size = New System.Drawing.Size(263, 23)
        Me.Label10.Text = "Designation"
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.Label100.Name = "Label100"
        Me.Label100.Location = New System.Drawing.Point(32, 665)
        Me.Label100.Size = New System.Drawing.Size(463, 18)
        Me.Label100.Text = "21.        (i)  Tax Deducted by Current Employer as per Annexure-A && B"
        Me.TabPage5.Controls.Add(Me.Label100)
        Me.Label103.Name = "Label103"
        Me.Label103.Location = New System.Drawing.Point(900, 10)
        Me.Label103.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label103)
        Me.Label104.Name = "Label104"
        Me.Label104.Location = New System.Drawing.Point(900, 36)
        Me.Label104.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label104)
        Me.Label105.Name = "Label105"
        Me.Label105.Location = New System.Drawing.Point(900, 62)
        Me.Label105.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label105)
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(199, 372)
        Me.Label12.Size = New System.Drawing.Size(753, 18)
        Me.Label12.Text = "Summary of Amount Paid/Credited and Tax Deducted at Source thereon in respect of t" & "he Employee"
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.Label13.Name = "Label13"
        Me.Label13.Location = New System.Drawing.Point(12, 270)
        Me.Label13.Size = New System.Drawing.Size(86, 20)
        Me.Label13.Text = "CIT (TDS)"
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.Label14.Name = "Label14"
        Me.Label14.Location = New System.Drawing.Point(13, 306)
        Me.Label14.Size = New System.Drawing.Size(71, 20)
        Me.Label14.Text = "Address"
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.Label15.Name = "Label15"
        Me.Label15.Location = New System.Drawing.Point(381, 347)
        Me.Label15.Size = New System.Drawing.Size(33, 20)
        Me.Label15.Text = "Pin"
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.Label16.Name = "Label16"
        Me.Label16.Location = New System.Drawing.Point(13, 347)
        Me.Label16.Size = New System.Drawing.Size(38, 20)
        Me.Label16.Text = "City"
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.Label17.Name = "Label17"
        Me.Label17.Location = New System.Drawing.Point(741, 281)
        Me.Label17.Size = New System.Drawing.Size(28, 20)
        Me.Label17.Text = "To"
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.Label19.Name = "Label19"
        Me.Label19.Location = New System.Drawing.Point(981, 396)
        Me.Label19.Size = New System.Drawing.Size(153, 44)
        Me.Label19.Text = "Amount of Tax Deposited" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " /remitted"
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(174, 665)
        Me.Label2.Size = New System.Drawing.Size(79, 17)
        Me.Label2.Text = "Left Margin"
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.Label20.Name = "Label20"
        Me.Label20.Location = New System.Drawing.Point(13, 451)
        Me.Label20.Size = New System.Drawing.Size(31, 20)
        Me.Label20.Text = "Q1"
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(575, 280)
        Me.Label21.Size = New System.Drawing.Size(48, 20)
        Me.Label21.Text = "From"
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.Label22.Name = "Label22"
        Me.Label22.Location = New System.Drawing.Point(575, 217)
        Me.Label22.Size = New System.Drawing.Size(168, 20)
        Me.Label22.Text = "PAN of the Employee"
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.Label23.Name = "Label23"
        Me.Label23.Location = New System.Drawing.Point(575, 85)
        Me.Label23.Size = New System.Drawing.Size(277, 20)
        Me.Label23.Text = "Name and Address of the Employee"
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.Label24.Name = "Label24"
        Me.Label24.Location = New System.Drawing.Point(13, 532)
        Me.Label24.Size = New System.Drawing.Size(31, 20)
        Me.Label24.Text = "Q4"
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.Label25.Name = "Label25"
        Me.Label25.Location = New System.Drawing.Point(12, 396)
        Me.Label25.Size = New System.Drawing.Size(66, 20)
        Me.Label25.Text = "Quarter"
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.Label26.Name = "Label26"
        Me.Label26.Location = New System.Drawing.Point(93, 396)
        Me.Label26.Size = New System.Drawing.Size(443, 39)
        Me.Label26.Text = "Receipt Numbers of Original Quarterly Statements " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    of TDS under s" & "ub-section(3) of Section 200"
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.Label27.Name = "Label27"
        Me.Label27.Location = New System.Drawing.Point(575, 398)
        Me.Label27.Size = New System.Drawing.Size(172, 41)
        Me.Label27.Text = "Amount Paid / Credited"
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.Label28.Name = "Label28"
        Me.Label28.Location = New System.Drawing.Point(784, 396)
        Me.Label28.Size = New System.Drawing.Size(153, 43)
        Me.Label28.Text = "Amount of Tax Deducted"
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(215, 15)
        Me.Label3.Size = New System.Drawing.Size(192, 20)
        Me.Label3.Text = "Person Responsible List"
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.Label30.Name = "Label30"
        Me.Label30.Location = New System.Drawing.Point(13, 478)
        Me.Label30.Size = New System.Drawing.Size(31, 20)
        Me.Label30.Text = "Q2"
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.Label31.Name = "Label31"
        Me.Label31.Location = New System.Drawing.Point(13, 505)
        Me.Label31.Size = New System.Drawing.Size(31, 20)
        Me.Label31.Text = "Q3"
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.Label32.Name = "Label32"
        Me.Label32.Location = New System.Drawing.Point(495, 567)
        Me.Label32.Size = New System.Drawing.Size(60, 18)
        Me.Label32.Text = "TOTAL"
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.Label33.Name = "Label33"
        Me.Label33.Location = New System.Drawing.Point(148, 308)
        Me.Label33.Size = New System.Drawing.Size(702, 18)
        Me.Label33.Text = "(The deductor to provide payment wise details of tax deducted and deposited with " & "respect to the deductee)"
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.Label34.Name = "Label34"
        Me.Label34.Location = New System.Drawing.Point(13, 543)
        Me.Label34.Size = New System.Drawing.Size(46, 18)
        Me.Label34.Text = "Total"
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.Label35.Name = "Label35"
        Me.Label35.Location = New System.Drawing.Point(8, 288)
        Me.Label35.Size = New System.Drawing.Size(933, 20)
        Me.Label35.Text = "II. DETAILS OF TAX DEDUCTED AND DEPOSITED IN THE CENTRAL GOVERNMENT ACCOUNT THROU" & "GH CHALLAN"
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.Label36.Name = "Label36"
        Me.Label36.Location = New System.Drawing.Point(13, 260)
        Me.Label36.Size = New System.Drawing.Size(46, 18)
        Me.Label36.Text = "Total"
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.Label37.Name = "Label37"
        Me.Label37.Location = New System.Drawing.Point(148, 23)
        Me.Label37.Size = New System.Drawing.Size(702, 18)
        Me.Label37.Text = "(The deductor to provide payment wise details of tax deducted and deposited with " & "respect to the deductee)"
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.Label38.Name = "Label38"
        Me.Label38.Location = New System.Drawing.Point(8, 4)
        Me.Label38.Size = New System.Drawing.Size(1017, 20)
        Me.Label38.Text = "I. DETAILS OF TAX DEDUCTED AND DEPOSITED IN THE CENTRAL GOVERNMENT ACCOUNT THROUG" & "H BOOK ADJUSTMENT"
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.Label39.Name = "Label39"
        Me.Label39.Location = New System.Drawing.Point(757, 144)
        Me.Label39.Size = New System.Drawing.Size(45, 20)
        Me.Label39.Text = "Date"
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(93, 523)
        Me.Label4.Size = New System.Drawing.Size(301, 18)
        Me.Label4.Text = "(c)    Standard Deduction (From AY 2019-20)"
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.Label40.Name = "Label40"
        Me.Label40.Location = New System.Drawing.Point(7, 194)
        Me.Label40.Size = New System.Drawing.Size(53, 18)
        Me.Label40.Text = "Notes"
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.Label41.Name = "Label41"
        Me.Label41.Location = New System.Drawing.Point(7, 274)
        Me.Label41.Size = New System.Drawing.Size(386, 18)
        Me.Label41.Text = "2.  Non-Government deductors to fill information in item II."
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.Label42.Name = "Label42"
        Me.Label42.Location = New System.Drawing.Point(7, 306)
        Me.Label42.Size = New System.Drawing.Size(977, 18)
        Me.Label42.Text = "3.  The deductor shall furnish the address of the Commissioner of Income-tax (TDS)" & " having jurisdiction as regards TDS statements of the assessee."
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.Label43.Name = "Label43"
        Me.Label43.Location = New System.Drawing.Point(7, 338)
        Me.Label43.Size = New System.Drawing.Size(1124, 37)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.Label44.Name = "Label44"
        Me.Label44.Location = New System.Drawing.Point(7, 143)
        Me.Label44.Size = New System.Drawing.Size(51, 20)
        Me.Label44.Text = "Place"
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.Label45.Name = "Label45"
        Me.Label45.Location = New System.Drawing.Point(7, 112)
        Me.Label45.Size = New System.Drawing.Size(311, 20)
        Me.Label45.Text = "Working in the Capacity of (Designation)"
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.Label46.Name = "Label46"
        Me.Label46.Location = New System.Drawing.Point(7, 81)
        Me.Label46.Size = New System.Drawing.Size(141, 20)
        Me.Label46.Text = "Son / Daughter of"
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.Label47.Name = "Label47"
        Me.Label47.Location = New System.Drawing.Point(7, 48)
        Me.Label47.Size = New System.Drawing.Size(384, 20)
        Me.Label47.Text = "Name of Person Responsible for Deduction of Tax"
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.Label48.Name = "Label48"
        Me.Label48.Location = New System.Drawing.Point(7, 390)
        Me.Label48.Size = New System.Drawing.Size(1141, 62)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.Label49.Name = "Label49"
        Me.Label49.Location = New System.Drawing.Point(7, 452)
        Me.Label49.Size = New System.Drawing.Size(783, 18)
        Me.Label49.Text = "6.  In items I and II, in column for tax deposited in respect of deductee, furnish" & " total amount of TDS and education cess."
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.Label51.Name = "Label51"
        Me.Label51.Location = New System.Drawing.Point(963, 11)
        Me.Label51.Size = New System.Drawing.Size(146, 18)
        Me.Label51.Text = "Part B (Annexure) "
        Me.TabPage4.Controls.Add(Me.Label51)
        Me.Label52.Name = "Label52"
        Me.Label52.Location = New System.Drawing.Point(7, 224)
        Me.Label52.Size = New System.Drawing.Size(1189, 37)
        Me.Label52.Text = "1.  Government deductors to fill information in item I if tax is paid without prod" & "uction of an income-tax challan and in item II if tax is paid accompanied by an i" & "ncome-tax challan."
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.Label53.Name = "Label53"
        Me.Label53.Location = New System.Drawing.Point(44, 10)
        Me.Label53.Size = New System.Drawing.Size(472, 18)
        Me.Label53.Text = "Details of Salary paid and any other income and tax deducted."
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.Label54.Name = "Label54"
        Me.Label54.Location = New System.Drawing.Point(44, 39)
        Me.Label54.Size = New System.Drawing.Size(139, 18)
        Me.Label54.Text = "1.        Gross Salary"
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.Label55.Name = "Label55"
        Me.Label55.Location = New System.Drawing.Point(900, 88)
        Me.Label55.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.Label56.Name = "Label56"
        Me.Label56.Location = New System.Drawing.Point(900, 114)
        Me.Label56.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.Label57.Name = "Label57"
        Me.Label57.Location = New System.Drawing.Point(900, 140)
        Me.Label57.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.Label58.Name = "Label58"
        Me.Label58.Location = New System.Drawing.Point(900, 166)
        Me.Label58.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.Label59.Name = "Label59"
        Me.Label59.Location = New System.Drawing.Point(900, 192)
        Me.Label59.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label59)
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(575, 320)
        Me.Label6.Size = New System.Drawing.Size(116, 20)
        Me.Label6.Text = "Certificate No."
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.Label60.Name = "Label60"
        Me.Label60.Location = New System.Drawing.Point(93, 73)
        Me.Label60.Size = New System.Drawing.Size(353, 18)
        Me.Label60.Text = "(a)    Salary as per provisions contained in sec. 17(1)"
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.Label61.Name = "Label61"
        Me.Label61.Location = New System.Drawing.Point(93, 102)
        Me.Label61.Size = New System.Drawing.Size(531, 18)
        Me.Label61.Text = "(b)    Value of prequisites u/s 17(2) (as per Form No. 12BA, wherever applicable)"
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.Label62.Name = "Label62"
        Me.Label62.Location = New System.Drawing.Point(93, 161)
        Me.Label62.Size = New System.Drawing.Size(75, 18)
        Me.Label62.Text = "(d)    Total"
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.Label63.Name = "Label63"
        Me.Label63.Location = New System.Drawing.Point(93, 132)
        Me.Label63.Size = New System.Drawing.Size(608, 18)
        Me.Label63.Text = "(c)    Profit in lieu of salary under section 17(3) (as per Form No. 12BA, whereve" & "r applicable)"
        Me.TabPage4.Controls.Add(Me.Label63)
        Me.Label64.Name = "Label64"
        Me.Label64.Location = New System.Drawing.Point(900, 218)
        Me.Label64.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label64)
        Me.Label65.Name = "Label65"
        Me.Label65.Location = New System.Drawing.Point(900, 244)
        Me.Label65.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label65)
        Me.Label66.Name = "Label66"
        Me.Label66.Location = New System.Drawing.Point(900, 270)
        Me.Label66.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.Label67.Name = "Label67"
        Me.Label67.Location = New System.Drawing.Point(44, 226)
        Me.Label67.Size = New System.Drawing.Size(339, 18)
        Me.Label67.Text = "2.        Less: Allowance to the extent exempt u/s 10"
        Me.TabPage4.Controls.Add(Me.Label67)
        Me.Label68.Name = "Label68"
        Me.Label68.Location = New System.Drawing.Point(44, 401)
        Me.Label68.Size = New System.Drawing.Size(537, 18)
        Me.Label68.Text = "3.        Total amount of salary received from current employer [1(d)-2)]"
        Me.TabPage4.Controls.Add(Me.Label68)
        Me.Label69.Name = "Label69"
        Me.Label69.Location = New System.Drawing.Point(900, 296)
        Me.Label69.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label69)
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(15, 85)
        Me.Label7.Size = New System.Drawing.Size(274, 20)
        Me.Label7.Text = "Name and Address of the Employer"
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.Label70.Name = "Label70"
        Me.Label70.Location = New System.Drawing.Point(900, 322)
        Me.Label70.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label70)
        Me.Label71.Name = "Label71"
        Me.Label71.Location = New System.Drawing.Point(93, 495)
        Me.Label71.Size = New System.Drawing.Size(174, 18)
        Me.Label71.Text = "(b)    Tax on Employment"
        Me.TabPage4.Controls.Add(Me.Label71)
        Me.Label72.Name = "Label72"
        Me.Label72.Location = New System.Drawing.Point(93, 462)
        Me.Label72.Size = New System.Drawing.Size(203, 18)
        Me.Label72.Text = "(a)    Entertainment allowance"
        Me.TabPage4.Controls.Add(Me.Label72)
        Me.Label73.Name = "Label73"
        Me.Label73.Location = New System.Drawing.Point(44, 431)
        Me.Label73.Size = New System.Drawing.Size(135, 18)
        Me.Label73.Text = "4.         Deductions:"
        Me.TabPage4.Controls.Add(Me.Label73)
        Me.Label74.Name = "Label74"
        Me.Label74.Location = New System.Drawing.Point(44, 629)
        Me.Label74.Size = New System.Drawing.Size(370, 18)
        Me.Label74.Text = "7.        Add: Any other income reported by the employee"
        Me.TabPage4.Controls.Add(Me.Label74)
        Me.Label75.Name = "Label75"
        Me.Label75.Location = New System.Drawing.Point(44, 587)
        Me.Label75.Size = New System.Drawing.Size(483, 18)
        Me.Label75.Text = "6.        Income chargeable under the head 'salaries' (3+1(e) - 5)"
        Me.TabPage4.Controls.Add(Me.Label75)
        Me.Label76.Name = "Label76"
        Me.Label76.Location = New System.Drawing.Point(44, 555)
        Me.Label76.Size = New System.Drawing.Size(515, 18)
        Me.Label76.Text = "5.        Total amount of deduction under under sectin 16[4a+4b+4c] "
        Me.TabPage4.Controls.Add(Me.Label76)
        Me.Label77.Name = "Label77"
        Me.Label77.Location = New System.Drawing.Point(49, 784)
        Me.Label77.Size = New System.Drawing.Size(504, 18)
        Me.Label77.Text = "8.        Total amount of other income reported by the employee [7]"
        Me.TabPage4.Controls.Add(Me.Label77)
        Me.Label78.Name = "Label78"
        Me.Label78.Location = New System.Drawing.Point(900, 348)
        Me.Label78.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label78)
        Me.Label79.Name = "Label79"
        Me.Label79.Location = New System.Drawing.Point(900, 374)
        Me.Label79.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label79)
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(12, 217)
        Me.Label8.Size = New System.Drawing.Size(164, 20)
        Me.Label8.Text = "PAN of the Deductor"
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.Label80.Name = "Label80"
        Me.Label80.Location = New System.Drawing.Point(33, 16)
        Me.Label80.Size = New System.Drawing.Size(533, 18)
        Me.Label80.Text = "10.         Deduction under Chapter VI A    (A)    sections 80C, 80CCC and 80CC" & "D"
        Me.TabPage5.Controls.Add(Me.Label80)
        Me.Label81.Name = "Label81"
        Me.Label81.Location = New System.Drawing.Point(900, 400)
        Me.Label81.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label81)
        Me.Label82.Name = "Label82"
        Me.Label82.Location = New System.Drawing.Point(900, 426)
        Me.Label82.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label82)
        Me.Label83.Name = "Label83"
        Me.Label83.Location = New System.Drawing.Point(900, 452)
        Me.Label83.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label83)
        Me.Label84.Name = "Label84"
        Me.Label84.Location = New System.Drawing.Point(900, 478)
        Me.Label84.AutoSize = True
        Me.TabPage3.Controls.Add(Me.Label84)
        Me.Label86.Name = "Label86"
        Me.Label86.Location = New System.Drawing.Point(51, 225)
        Me.Label86.Size = New System.Drawing.Size(455, 18)
        Me.Label86.Text = "(B)    Other sections (e.g. 80E, 80G, 80TTA etc.) under Chapter VI-A."
        Me.TabPage5.Controls.Add(Me.Label86)
        Me.Label87.Name = "Label87"
        Me.Label87.Location = New System.Drawing.Point(32, 496)
        Me.Label87.Size = New System.Drawing.Size(222, 18)
        Me.Label87.Text = "15.        Tax After Rebate u/s 87A"
        Me.TabPage5.Controls.Add(Me.Label87)
        Me.Label88.Name = "Label88"
        Me.Label88.Location = New System.Drawing.Point(32, 466)
        Me.Label88.Size = New System.Drawing.Size(164, 18)
        Me.Label88.Text = "14.         Rebate u/s 87A"
        Me.TabPage5.Controls.Add(Me.Label88)
        Me.Label89.Name = "Label89"
        Me.Label89.Location = New System.Drawing.Point(32, 438)
        Me.Label89.Size = New System.Drawing.Size(199, 18)
        Me.Label89.Text = "13.         Tax on Total Income"
        Me.TabPage5.Controls.Add(Me.Label89)
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(347, 217)
        Me.Label9.Size = New System.Drawing.Size(163, 20)
        Me.Label9.Text = "TAN of the Deductor"
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.Label90.Name = "Label90"
        Me.Label90.Location = New System.Drawing.Point(32, 410)
        Me.Label90.Size = New System.Drawing.Size(234, 18)
        Me.Label90.Text = "12.         Total Income ( 9-11 )"
        Me.TabPage5.Controls.Add(Me.Label90)
        Me.Label91.Name = "Label91"
        Me.Label91.Location = New System.Drawing.Point(32, 382)
        Me.Label91.Size = New System.Drawing.Size(398, 18)
        Me.Label91.Text = "11.         Aggregate of deductible amount under Chapter VI-A"
        Me.TabPage5.Controls.Add(Me.Label91)
        Me.Label92.Name = "Label92"
        Me.Label92.Location = New System.Drawing.Point(31, 636)
        Me.Label92.Size = New System.Drawing.Size(234, 18)
        Me.Label92.Text = "20.         Tax payable (18 - 19)"
        Me.TabPage5.Controls.Add(Me.Label92)
        Me.Label93.Name = "Label93"
        Me.Label93.Location = New System.Drawing.Point(32, 608)
        Me.Label93.Size = New System.Drawing.Size(354, 18)
        Me.Label93.Text = "19.         Less: Relief under section 89 (attach details)"
        Me.TabPage5.Controls.Add(Me.Label93)
        Me.Label94.Name = "Label94"
        Me.Label94.Location = New System.Drawing.Point(32, 580)
        Me.Label94.Size = New System.Drawing.Size(282, 18)
        Me.Label94.Text = "18.         Tax Payable (13+16+17-14)"
        Me.TabPage5.Controls.Add(Me.Label94)
        Me.Label95.Name = "Label95"
        Me.Label95.Location = New System.Drawing.Point(32, 551)
        Me.Label95.Size = New System.Drawing.Size(449, 18)
        Me.Label95.Text = "17.         Education cess @ 3% (on tax computed at S. No. 14 + 15)"
        Me.TabPage5.Controls.Add(Me.Label95)
        Me.Label96.Name = "Label96"
        Me.Label96.Location = New System.Drawing.Point(31, 523)
        Me.Label96.Size = New System.Drawing.Size(169, 18)
        Me.Label96.Text = "16.        Surcharge on 14"
        Me.TabPage5.Controls.Add(Me.Label96)
        Me.Label97.Name = "Label97"
        Me.Label97.Location = New System.Drawing.Point(31, 754)
        Me.Label97.Size = New System.Drawing.Size(336, 18)
        Me.Label97.Text = "22.        Balance Tax payable / Refund  (19 - 20(iii))"
        Me.TabPage5.Controls.Add(Me.Label97)
        Me.Label98.Name = "Label98"
        Me.Label98.Location = New System.Drawing.Point(81, 721)
        Me.Label98.Size = New System.Drawing.Size(163, 18)
        Me.Label98.Text = "(iii)  Total Tax Deducted"
        Me.TabPage5.Controls.Add(Me.Label98)
        Me.Label99.Name = "Label99"
        Me.Label99.Location = New System.Drawing.Point(83, 693)
        Me.Label99.Size = New System.Drawing.Size(289, 18)
        Me.Label99.Text = "(ii)  Tax Deducted by Previous Employer(s)"
        Me.TabPage5.Controls.Add(Me.Label99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Size = New System.Drawing.Size(1336, 47)
        Me.Controls.Add(Me.Panel1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 47)
        Me.Panel2.Size = New System.Drawing.Size(1336, 829)
        Me.Controls.Add(Me.Panel2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Size = New System.Drawing.Size(1328, 796)
        Me.TabPage1.Text = "General Info"
        Me.tab16.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Size = New System.Drawing.Size(1328, 796)
        Me.TabPage2.Text = "Annexure I && II"
        Me.tab16.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Size = New System.Drawing.Size(1328, 796)
        Me.TabPage3.Text = "Verification"
        Me.tab16.Controls.Add(Me.TabPage3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Size = New System.Drawing.Size(1328, 796)
        Me.TabPage4.Text = "Part-B (I)"
        Me.tab16.Controls.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Location = New System.Drawing.Point(4, 29)
        Me.TabPage5.Size = New System.Drawing.Size(1328, 796)
        Me.TabPage5.Text = "Part-B (II)"
        Me.tab16.Controls.Add(Me.TabPage5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Location = New System.Drawing.Point(749, 6)
        Me.btnClose.Size = New System.Drawing.Size(76, 32)
        Me.btnClose.Text = "&Close"
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.btnFillFrom.Name = "btnFillFrom"
        Me.btnFillFrom.Location = New System.Drawing.Point(268, 9)
        Me.btnFillFrom.Size = New System.Drawing.Size(199, 32)
        Me.btnFillFrom.Text = "&Fill From Computation"
        Me.Panel1.Controls.Add(Me.btnFillFrom)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Location = New System.Drawing.Point(900, 504)
        Me.TabPage3.Controls.Add(Me.btnPreview)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Location = New System.Drawing.Point(933, 11)
        Me.btnPrint.Size = New System.Drawing.Size(79, 32)
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.Visible = False
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.btnReceiptNo.Name = "btnReceiptNo"
        Me.btnReceiptNo.Location = New System.Drawing.Point(401, 11)
        Me.btnReceiptNo.Size = New System.Drawing.Size(64, 28)
        Me.btnReceiptNo.Text = ">>"
        Me.TabPage1.Controls.Add(Me.btnReceiptNo)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Location = New System.Drawing.Point(469, 9)
        Me.btnSave.Size = New System.Drawing.Size(79, 32)
        Me.btnSave.Text = "&Save"
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.cboDesignation.Name = "cboDesignation"
        Me.cboDesignation.Location = New System.Drawing.Point(836, 242)
        Me.cboDesignation.Size = New System.Drawing.Size(297, 26)
        Me.TabPage1.Controls.Add(Me.cboDesignation)
        Me.cboEmployerList.Name = "cboEmployerList"
        Me.cboEmployerList.Location = New System.Drawing.Point(8, 55)
        Me.cboEmployerList.Size = New System.Drawing.Size(520, 26)
        Me.TabPage1.Controls.Add(Me.cboEmployerList)
        Me.cboReceipt.Name = "cboReceipt"
        Me.cboReceipt.Location = New System.Drawing.Point(1215, 559)
        Me.cboReceipt.Size = New System.Drawing.Size(64, 26)
        Me.cboReceipt.Visible = False
        Me.TabPage1.Controls.Add(Me.cboReceipt)
        Me.cboVerification.Name = "cboVerification"
        Me.cboVerification.Location = New System.Drawing.Point(424, 11)
        Me.cboVerification.Size = New System.Drawing.Size(588, 26)
        Me.TabPage3.Controls.Add(Me.cboVerification)
        Me.chkFillfromDeducteeMaster.Name = "chkFillfromDeducteeMaster"
        Me.chkFillfromDeducteeMaster.Location = New System.Drawing.Point(19, 11)
        Me.chkFillfromDeducteeMaster.Size = New System.Drawing.Size(356, 24)
        Me.chkFillfromDeducteeMaster.Text = "Fill Employer Details from Deducter Master"
        Me.TabPage1.Controls.Add(Me.chkFillfromDeducteeMaster)
        Me.chkPartBPreview.Name = "chkPartBPreview"
        Me.chkPartBPreview.Location = New System.Drawing.Point(8, 619)
        Me.chkPartBPreview.Size = New System.Drawing.Size(272, 24)
        Me.chkPartBPreview.Text = "Print Part B from Next Page."
        Me.TabPage1.Controls.Add(Me.chkPartBPreview)
        Me.grbDeductorMaster.Name = "grbDeductorMaster"
        Me.grbDeductorMaster.Location = New System.Drawing.Point(487, 11)
        Me.grbDeductorMaster.Size = New System.Drawing.Size(95, 28)
        Me.grbDeductorMaster.Text = "Deductor Master"
        Me.grbDeductorMaster.Visible = False
        Me.TabPage1.Controls.Add(Me.grbDeductorMaster)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Size = New System.Drawing.Size(0, 20)
        Me.Panel1.Controls.Add(Me.lblMessage)
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(161, 24)
        Me.mnuDeleteRow.Text = "Delete Rows"
        Me.mskDate.Name = "mskDate"
        Me.mskDate.Location = New System.Drawing.Point(860, 142)
        Me.mskDate.Size = New System.Drawing.Size(153, 23)
        Me.TabPage3.Controls.Add(Me.mskDate)
        Me.mskPeriodFrom.Name = "mskPeriodFrom"
        Me.mskPeriodFrom.Location = New System.Drawing.Point(633, 278)
        Me.mskPeriodFrom.Size = New System.Drawing.Size(103, 24)
        Me.TabPage1.Controls.Add(Me.mskPeriodFrom)
        Me.mskPeriodTo.Name = "mskPeriodTo"
        Me.mskPeriodTo.Location = New System.Drawing.Point(777, 278)
        Me.mskPeriodTo.Size = New System.Drawing.Size(103, 24)
        Me.TabPage1.Controls.Add(Me.mskPeriodTo)
        Me.sprAnnexureI.Name = "sprAnnexureI"
        Me.sprAnnexureI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAnnexureI.Location = New System.Drawing.Point(17, 46)
        Me.sprAnnexureI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAnnexureI_Sheet1})
        Me.sprAnnexureI.Size = New System.Drawing.Size(798, 205)
        Me.TabPage2.Controls.Add(Me.sprAnnexureI)
        Me.sprAnnexureII.Name = "sprAnnexureII"
        Me.sprAnnexureII.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAnnexureII.Location = New System.Drawing.Point(17, 330)
        Me.sprAnnexureII.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAnnexureII_Sheet1})
        Me.sprAnnexureII.Size = New System.Drawing.Size(798, 205)
        Me.TabPage2.Controls.Add(Me.sprAnnexureII)
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction.Location = New System.Drawing.Point(55, 247)
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction.Size = New System.Drawing.Size(957, 115)
        Me.TabPage5.Controls.Add(Me.sprDeduction)
        Me.sprInvestment.Name = "sprInvestment"
        Me.sprInvestment.Location = New System.Drawing.Point(56, 43)
        Me.sprInvestment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInvestment_Sheet1})
        Me.sprInvestment.Size = New System.Drawing.Size(982, 152)
        Me.TabPage5.Controls.Add(Me.sprInvestment)
        Me.sprOtherIncome.Name = "sprOtherIncome"
        Me.sprOtherIncome.Location = New System.Drawing.Point(93, 651)
        Me.sprOtherIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherIncome_Sheet1})
        Me.sprOtherIncome.Size = New System.Drawing.Size(750, 124)
        Me.TabPage4.Controls.Add(Me.sprOtherIncome)
        Me.sprReceiptDetail.Name = "sprReceiptDetail"
        Me.sprReceiptDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprReceiptDetail.Location = New System.Drawing.Point(4, 23)
        Me.sprReceiptDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReceiptDetail_Sheet1})
        Me.sprReceiptDetail.Size = New System.Drawing.Size(87, 1)
        Me.grbDeductorMaster.Controls.Add(Me.sprReceiptDetail)
        Me.sprSection10.Name = "sprSection10"
        Me.sprSection10.Location = New System.Drawing.Point(81, 255)
        Me.sprSection10.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSection10_Sheet1})
        Me.sprSection10.Size = New System.Drawing.Size(739, 142)
        Me.TabPage4.Controls.Add(Me.sprSection10)
        Me.tab16.Name = "tab16"
        Me.tab16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab16.Location = New System.Drawing.Point(0, 0)
        Me.tab16.Size = New System.Drawing.Size(1336, 829)
        Me.Panel2.Controls.Add(Me.tab16)
        Me.txtAgrDed.Name = "txtAgrDed"
        Me.txtAgrDed.Location = New System.Drawing.Point(981, 383)
        Me.txtAgrDed.ReadOnly = True
        Me.txtAgrDed.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtAgrDed)
        Me.txtAmtPaid1.Name = "txtAmtPaid1"
        Me.txtAmtPaid1.Location = New System.Drawing.Point(579, 451)
        Me.txtAmtPaid1.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtAmtPaid1)
        Me.txtAmtPaid2.Name = "txtAmtPaid2"
        Me.txtAmtPaid2.Location = New System.Drawing.Point(579, 478)
        Me.txtAmtPaid2.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtAmtPaid2)
        Me.txtAmtPaid3.Name = "txtAmtPaid3"
        Me.txtAmtPaid3.Location = New System.Drawing.Point(579, 505)
        Me.txtAmtPaid3.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtAmtPaid3)
        Me.txtAmtPaid4.Name = "txtAmtPaid4"
        Me.txtAmtPaid4.Location = New System.Drawing.Point(579, 532)
        Me.txtAmtPaid4.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtAmtPaid4)
        Me.txtAmtPaid5.Name = "txtAmtPaid5"
        Me.txtAmtPaid5.Location = New System.Drawing.Point(580, 568)
        Me.txtAmtPaid5.ReadOnly = True
        Me.txtAmtPaid5.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtAmtPaid5)
        Me.txtCITAddress.Name = "txtCITAddress"
        Me.txtCITAddress.Location = New System.Drawing.Point(111, 270)
        Me.txtCITAddress.Multiline = True
        Me.txtCITAddress.Size = New System.Drawing.Size(425, 72)
        Me.TabPage1.Controls.Add(Me.txtCITAddress)
        Me.txtCITCity.Name = "txtCITCity"
        Me.txtCITCity.Location = New System.Drawing.Point(111, 344)
        Me.txtCITCity.Size = New System.Drawing.Size(267, 24)
        Me.TabPage1.Controls.Add(Me.txtCITCity)
        Me.txtCITPin.Name = "txtCITPin"
        Me.txtCITPin.Location = New System.Drawing.Point(423, 344)
        Me.txtCITPin.Size = New System.Drawing.Size(113, 24)
        Me.TabPage1.Controls.Add(Me.txtCITPin)
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.Location = New System.Drawing.Point(424, 110)
        Me.txtCapacity.Size = New System.Drawing.Size(589, 23)
        Me.TabPage3.Controls.Add(Me.txtCapacity)
        Me.txtCertificateNo.Name = "txtCertificateNo"
        Me.txtCertificateNo.Location = New System.Drawing.Point(700, 317)
        Me.txtCertificateNo.Size = New System.Drawing.Size(181, 24)
        Me.TabPage1.Controls.Add(Me.txtCertificateNo)
        Me.txtDeductible80CCE.Name = "txtDeductible80CCE"
        Me.txtDeductible80CCE.Location = New System.Drawing.Point(869, 202)
        Me.txtDeductible80CCE.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtDeductible80CCE)
        Me.txtDeduction10.Name = "txtDeduction10"
        Me.txtDeduction10.Location = New System.Drawing.Point(928, 255)
        Me.txtDeduction10.ReadOnly = True
        Me.txtDeduction10.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtDeduction10)
        Me.txtEC.Name = "txtEC"
        Me.txtEC.Location = New System.Drawing.Point(981, 553)
        Me.txtEC.ReadOnly = True
        Me.txtEC.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtEC)
        Me.txtEmployeeAddress.Name = "txtEmployeeAddress"
        Me.txtEmployeeAddress.Location = New System.Drawing.Point(579, 145)
        Me.txtEmployeeAddress.Multiline = True
        Me.txtEmployeeAddress.Size = New System.Drawing.Size(555, 68)
        Me.TabPage1.Controls.Add(Me.txtEmployeeAddress)
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Location = New System.Drawing.Point(579, 109)
        Me.txtEmployeeName.Size = New System.Drawing.Size(555, 24)
        Me.TabPage1.Controls.Add(Me.txtEmployeeName)
        Me.txtEmployeePAN.Name = "txtEmployeePAN"
        Me.txtEmployeePAN.Location = New System.Drawing.Point(579, 242)
        Me.txtEmployeePAN.Size = New System.Drawing.Size(195, 24)
        Me.TabPage1.Controls.Add(Me.txtEmployeePAN)
        Me.txtEmployerAddress.Name = "txtEmployerAddress"
        Me.txtEmployerAddress.Location = New System.Drawing.Point(17, 145)
        Me.txtEmployerAddress.Multiline = True
        Me.txtEmployerAddress.Size = New System.Drawing.Size(518, 68)
        Me.TabPage1.Controls.Add(Me.txtEmployerAddress)
        Me.txtEmployerName.Name = "txtEmployerName"
        Me.txtEmployerName.Location = New System.Drawing.Point(17, 109)
        Me.txtEmployerName.Multiline = True
        Me.txtEmployerName.Size = New System.Drawing.Size(518, 30)
        Me.TabPage1.Controls.Add(Me.txtEmployerName)
        Me.txtEmployerPAN.Name = "txtEmployerPAN"
        Me.txtEmployerPAN.Location = New System.Drawing.Point(17, 242)
        Me.txtEmployerPAN.Size = New System.Drawing.Size(181, 24)
        Me.TabPage1.Controls.Add(Me.txtEmployerPAN)
        Me.txtEntertainmentAllowance.Name = "txtEntertainmentAllowance"
        Me.txtEntertainmentAllowance.Location = New System.Drawing.Point(695, 454)
        Me.txtEntertainmentAllowance.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtEntertainmentAllowance)
        Me.txtGross80CCE.Name = "txtGross80CCE"
        Me.txtGross80CCE.Location = New System.Drawing.Point(703, 202)
        Me.txtGross80CCE.ReadOnly = True
        Me.txtGross80CCE.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtGross80CCE)
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtGrossTotalIncome.Location = New System.Drawing.Point(900, 530)
        Me.TabPage3.Controls.Add(Me.txtGrossTotalIncome)
        Me.txtIncomeChargeableToSalary.Name = "txtIncomeChargeableToSalary"
        Me.txtIncomeChargeableToSalary.Location = New System.Drawing.Point(928, 587)
        Me.txtIncomeChargeableToSalary.ReadOnly = True
        Me.txtIncomeChargeableToSalary.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtIncomeChargeableToSalary)
        Me.txtOtherChapVIA.Name = "txtOtherChapVIA"
        Me.txtOtherChapVIA.Location = New System.Drawing.Point(1020, 318)
        Me.txtOtherChapVIA.ReadOnly = True
        Me.txtOtherChapVIA.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtOtherChapVIA)
        Me.txtPersonResponsibleName.Name = "txtPersonResponsibleName"
        Me.txtPersonResponsibleName.Location = New System.Drawing.Point(424, 47)
        Me.txtPersonResponsibleName.Size = New System.Drawing.Size(589, 23)
        Me.TabPage3.Controls.Add(Me.txtPersonResponsibleName)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Location = New System.Drawing.Point(424, 140)
        Me.txtPlace.Size = New System.Drawing.Size(325, 23)
        Me.TabPage3.Controls.Add(Me.txtPlace)
        Me.txtProfTax.Name = "txtProfTax"
        Me.txtProfTax.Location = New System.Drawing.Point(695, 487)
        Me.txtProfTax.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtProfTax)
        Me.txtRebate87A.Name = "txtRebate87A"
        Me.txtRebate87A.Location = New System.Drawing.Point(981, 468)
        Me.txtRebate87A.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtRebate87A)
        Me.txtReceiptNumber1.Name = "txtReceiptNumber1"
        Me.txtReceiptNumber1.Location = New System.Drawing.Point(203, 449)
        Me.txtReceiptNumber1.Size = New System.Drawing.Size(183, 24)
        Me.TabPage1.Controls.Add(Me.txtReceiptNumber1)
        Me.txtReceiptNumber2.Name = "txtReceiptNumber2"
        Me.txtReceiptNumber2.Location = New System.Drawing.Point(203, 476)
        Me.txtReceiptNumber2.Size = New System.Drawing.Size(183, 24)
        Me.TabPage1.Controls.Add(Me.txtReceiptNumber2)
        Me.txtReceiptNumber3.Name = "txtReceiptNumber3"
        Me.txtReceiptNumber3.Location = New System.Drawing.Point(203, 503)
        Me.txtReceiptNumber3.Size = New System.Drawing.Size(183, 24)
        Me.TabPage1.Controls.Add(Me.txtReceiptNumber3)
        Me.txtReceiptNumber4.Name = "txtReceiptNumber4"
        Me.txtReceiptNumber4.Location = New System.Drawing.Point(203, 530)
        Me.txtReceiptNumber4.Size = New System.Drawing.Size(183, 24)
        Me.TabPage1.Controls.Add(Me.txtReceiptNumber4)
        Me.txtRelief.Name = "txtRelief"
        Me.txtRelief.Location = New System.Drawing.Point(981, 609)
        Me.txtRelief.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtRelief)
        Me.txtSalaryA.Name = "txtSalaryA"
        Me.txtSalaryA.Location = New System.Drawing.Point(796, 62)
        Me.txtSalaryA.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtSalaryA)
        Me.txtSalaryAfterDeduction10.Name = "txtSalaryAfterDeduction10"
        Me.txtSalaryAfterDeduction10.Location = New System.Drawing.Point(900, 556)
        Me.TabPage3.Controls.Add(Me.txtSalaryAfterDeduction10)
        Me.txtSalaryB.Name = "txtSalaryB"
        Me.txtSalaryB.Location = New System.Drawing.Point(796, 92)
        Me.txtSalaryB.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtSalaryB)
        Me.txtSalaryC.Name = "txtSalaryC"
        Me.txtSalaryC.Location = New System.Drawing.Point(796, 124)
        Me.txtSalaryC.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtSalaryC)
        Me.txtSonOrDaughterOf.Name = "txtSonOrDaughterOf"
        Me.txtSonOrDaughterOf.Location = New System.Drawing.Point(424, 79)
        Me.txtSonOrDaughterOf.Size = New System.Drawing.Size(589, 23)
        Me.TabPage3.Controls.Add(Me.txtSonOrDaughterOf)
        Me.txtStandDediction.Name = "txtStandDediction"
        Me.txtStandDediction.Location = New System.Drawing.Point(695, 516)
        Me.txtStandDediction.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtStandDediction)
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.txtSurcharge.Location = New System.Drawing.Point(981, 524)
        Me.txtSurcharge.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtSurcharge)
        Me.txtTAN.Name = "txtTAN"
        Me.txtTAN.Location = New System.Drawing.Point(351, 242)
        Me.txtTAN.Size = New System.Drawing.Size(185, 24)
        Me.TabPage1.Controls.Add(Me.txtTAN)
        Me.txtTDSPrevEmployer.Name = "txtTDSPrevEmployer"
        Me.txtTDSPrevEmployer.Location = New System.Drawing.Point(981, 694)
        Me.txtTDSPrevEmployer.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtTDSPrevEmployer)
        Me.txtTaxAfterRebate.Name = "txtTaxAfterRebate"
        Me.txtTaxAfterRebate.Location = New System.Drawing.Point(981, 496)
        Me.txtTaxAfterRebate.ReadOnly = True
        Me.txtTaxAfterRebate.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtTaxAfterRebate)
        Me.txtTaxAfterRelief.Name = "txtTaxAfterRelief"
        Me.txtTaxAfterRelief.Location = New System.Drawing.Point(981, 638)
        Me.txtTaxAfterRelief.ReadOnly = True
        Me.txtTaxAfterRelief.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtTaxAfterRelief)
        Me.txtTaxDeductedCurrEmployer.Name = "txtTaxDeductedCurrEmployer"
        Me.txtTaxDeductedCurrEmployer.Location = New System.Drawing.Point(981, 666)
        Me.txtTaxDeductedCurrEmployer.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtTaxDeductedCurrEmployer)
        Me.txtTaxOn11.Name = "txtTaxOn11"
        Me.txtTaxOn11.Location = New System.Drawing.Point(981, 439)
        Me.txtTaxOn11.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtTaxOn11)
        Me.txtTaxPayableOrRefund.Name = "txtTaxPayableOrRefund"
        Me.txtTaxPayableOrRefund.Location = New System.Drawing.Point(981, 756)
        Me.txtTaxPayableOrRefund.ReadOnly = True
        Me.txtTaxPayableOrRefund.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtTaxPayableOrRefund)
        Me.txtTaxPayble.Name = "txtTaxPayble"
        Me.txtTaxPayble.Location = New System.Drawing.Point(981, 581)
        Me.txtTaxPayble.ReadOnly = True
        Me.txtTaxPayble.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtTaxPayble)
        Me.txtTaxablePreviousEmployer.Name = "txtTaxablePreviousEmployer"
        Me.txtTaxablePreviousEmployer.Location = New System.Drawing.Point(900, 582)
        Me.TabPage3.Controls.Add(Me.txtTaxablePreviousEmployer)
        Me.txtTotIncome.Name = "txtTotIncome"
        Me.txtTotIncome.Location = New System.Drawing.Point(981, 411)
        Me.txtTotIncome.ReadOnly = True
        Me.txtTotIncome.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtTotIncome)
        Me.txtTotal16Deduction.Name = "txtTotal16Deduction"
        Me.txtTotal16Deduction.Location = New System.Drawing.Point(928, 548)
        Me.txtTotal16Deduction.ReadOnly = True
        Me.txtTotal16Deduction.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtTotal16Deduction)
        Me.txtTotalDepositedI.Name = "txtTotalDepositedI"
        Me.txtTotalDepositedI.Location = New System.Drawing.Point(67, 258)
        Me.txtTotalDepositedI.ReadOnly = True
        Me.txtTotalDepositedI.Size = New System.Drawing.Size(163, 24)
        Me.TabPage2.Controls.Add(Me.txtTotalDepositedI)
        Me.txtTotalDepositedII.Name = "txtTotalDepositedII"
        Me.txtTotalDepositedII.Location = New System.Drawing.Point(65, 543)
        Me.txtTotalDepositedII.ReadOnly = True
        Me.txtTotalDepositedII.Size = New System.Drawing.Size(165, 24)
        Me.TabPage2.Controls.Add(Me.txtTotalDepositedII)
        Me.txtTotalGrossSalary.Name = "txtTotalGrossSalary"
        Me.txtTotalGrossSalary.Location = New System.Drawing.Point(928, 154)
        Me.txtTotalGrossSalary.ReadOnly = True
        Me.txtTotalGrossSalary.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtTotalGrossSalary)
        Me.txtTotalOfTotalTaxDeducted.Name = "txtTotalOfTotalTaxDeducted"
        Me.txtTotalOfTotalTaxDeducted.Location = New System.Drawing.Point(779, 566)
        Me.txtTotalOfTotalTaxDeducted.ReadOnly = True
        Me.txtTotalOfTotalTaxDeducted.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtTotalOfTotalTaxDeducted)
        Me.txtTotalOfTotalTaxDeposited.Name = "txtTotalOfTotalTaxDeposited"
        Me.txtTotalOfTotalTaxDeposited.Location = New System.Drawing.Point(979, 566)
        Me.txtTotalOfTotalTaxDeposited.ReadOnly = True
        Me.txtTotalOfTotalTaxDeposited.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtTotalOfTotalTaxDeposited)
        Me.txtTotalOtherIncome.Name = "txtTotalOtherIncome"
        Me.txtTotalOtherIncome.Location = New System.Drawing.Point(928, 782)
        Me.txtTotalOtherIncome.ReadOnly = True
        Me.txtTotalOtherIncome.Size = New System.Drawing.Size(126, 24)
        Me.TabPage4.Controls.Add(Me.txtTotalOtherIncome)
        Me.txtTotalSalAfterDeduction.Name = "txtTotalSalAfterDeduction"
        Me.txtTotalSalAfterDeduction.Location = New System.Drawing.Point(900, 608)
        Me.TabPage3.Controls.Add(Me.txtTotalSalAfterDeduction)
        Me.txtTotalTaxDeducted.Name = "txtTotalTaxDeducted"
        Me.txtTotalTaxDeducted.Location = New System.Drawing.Point(981, 722)
        Me.txtTotalTaxDeducted.ReadOnly = True
        Me.txtTotalTaxDeducted.Size = New System.Drawing.Size(126, 24)
        Me.TabPage5.Controls.Add(Me.txtTotalTaxDeducted)
        Me.txtTotalTaxDeducted1.Name = "txtTotalTaxDeducted1"
        Me.txtTotalTaxDeducted1.Location = New System.Drawing.Point(777, 449)
        Me.txtTotalTaxDeducted1.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeducted1)
        Me.txtTotalTaxDeducted2.Name = "txtTotalTaxDeducted2"
        Me.txtTotalTaxDeducted2.Location = New System.Drawing.Point(777, 476)
        Me.txtTotalTaxDeducted2.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeducted2)
        Me.txtTotalTaxDeducted3.Name = "txtTotalTaxDeducted3"
        Me.txtTotalTaxDeducted3.Location = New System.Drawing.Point(777, 503)
        Me.txtTotalTaxDeducted3.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeducted3)
        Me.txtTotalTaxDeducted4.Name = "txtTotalTaxDeducted4"
        Me.txtTotalTaxDeducted4.Location = New System.Drawing.Point(777, 530)
        Me.txtTotalTaxDeducted4.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeducted4)
        Me.txtTotalTaxDeposited1.Name = "txtTotalTaxDeposited1"
        Me.txtTotalTaxDeposited1.Location = New System.Drawing.Point(977, 449)
        Me.txtTotalTaxDeposited1.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeposited1)
        Me.txtTotalTaxDeposited2.Name = "txtTotalTaxDeposited2"
        Me.txtTotalTaxDeposited2.Location = New System.Drawing.Point(977, 476)
        Me.txtTotalTaxDeposited2.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeposited2)
        Me.txtTotalTaxDeposited3.Name = "txtTotalTaxDeposited3"
        Me.txtTotalTaxDeposited3.Location = New System.Drawing.Point(977, 503)
        Me.txtTotalTaxDeposited3.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeposited3)
        Me.txtTotalTaxDeposited4.Name = "txtTotalTaxDeposited4"
        Me.txtTotalTaxDeposited4.Location = New System.Drawing.Point(977, 530)
        Me.txtTotalTaxDeposited4.Size = New System.Drawing.Size(159, 24)
        Me.TabPage1.Controls.Add(Me.txtTotalTaxDeposited4)
        Me.updwnLeft.Name = "updwnLeft"
        Me.updwnLeft.Location = New System.Drawing.Point(259, 661)
        Me.updwnLeft.Size = New System.Drawing.Size(64, 23)
        Me.TabPage1.Controls.Add(Me.updwnLeft)
        Me.updwnTop.Name = "updwnTop"
        Me.updwnTop.Location = New System.Drawing.Point(96, 661)
        Me.updwnTop.Size = New System.Drawing.Size(64, 23)
        Me.TabPage1.Controls.Add(Me.updwnTop)
        Me.ClientSize = New System.Drawing.Size(1336, 876)
        Me.Text = "TaxPro IT -  Form 16"
        Me.Name = "frmForm16Old"
        Me.ResumeLayout(False)
    End Sub
End Class
