' The plainest working view of this form: its designer code is not in the code base, only the declarations of its
' controls. Every declared control is created here under its Name: the tab pages in their tab control, each grid
' with its sheet, the job pictures in a top bar, and the other controls in a captioned list on the tab page that
' the code selects before focusing them (otherwise on one more page, "Other fields"). No art, no styling.
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Docked to fill the form, with a single tab page, "Other fields", that holds a scrolling flow
    ''' panel. It is added to the form's controls before the job bar, so the bar docks first and
    ''' takes the top 80 pixels, and the tab control fills only what is left. Adding them in the
    ''' other order would let the tabs run under the bar.
    ''' </summary>
    Friend WithEvents ITRTab As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Each picture field from here to PicValidateData, plus picValidateXML, is sized 32 by 32 with
    ''' a single border. Each goes into the top flow bar right after a label captioned with its
    ''' field name. No image is loaded here, so only the border shows. Because the fields are
    ''' WithEvents, any Handles clause on them is bound at the moment InitializeComponent assigns
    ''' them.
    ''' </summary>
    Friend WithEvents PicFillFrmComputation As System.Windows.Forms.PictureBox
    Friend WithEvents PicGenerateXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicImportXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicNonEReturnAckno As System.Windows.Forms.PictureBox
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents PicPrint As System.Windows.Forms.PictureBox
    Friend WithEvents PicSave As System.Windows.Forms.PictureBox
    Friend WithEvents PicUploadReturn As System.Windows.Forms.PictureBox
    Friend WithEvents PicValidateData As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Created without a components container, and no control is given a tip here, so it shows
    ''' nothing until SetToolTip is called.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' This combo, cboAnnualReceipt, cboAuditYesNo, cboCapacityReprYesNo, cboCommercial, cboFSI,
    ''' cboPEIndia and cboPublicUtility get no items here. Their lists start empty, with
    ''' SelectedIndex -1.
    ''' </summary>
    Friend WithEvents cbo94Act As System.Windows.Forms.ComboBox
    Friend WithEvents cboAnnualReceipt As System.Windows.Forms.ComboBox
    Friend WithEvents cboAuditYesNo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Items are "Yes" then "No", with no blank entry, so index 0 means Yes and index 1 means No.
    ''' </summary>
    Friend WithEvents cboBankFlag As System.Windows.Forms.ComboBox
    Friend WithEvents cboCapacityReprYesNo As System.Windows.Forms.ComboBox
    Friend WithEvents cboCommercial As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Items are a blank entry and then "India", so index 0 is the blank choice and index 1 is
    ''' India.
    ''' </summary>
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cboFSI As System.Windows.Forms.ComboBox
    Friend WithEvents cboPEIndia As System.Windows.Forms.ComboBox
    Friend WithEvents cboPublicUtility As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Four items with a blank first, so status indices are offset by one: "Non-Resident" is 1,
    ''' "R-NOR" is 2 and "Resident" is 3.
    ''' </summary>
    Friend WithEvents cboResStatus As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Filled with 37 state names in a fixed order that is not alphabetical toward the end, and
    ''' with no blank entry. Code that picks a state by position must follow this exact order, and
    ''' index 0 is the first state, not an empty choice.
    ''' </summary>
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Nine items with a blank at index 0. cboSubStatus is built the same way with eleven items, so
    ''' in both lists real choices start at index 1.
    ''' </summary>
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubStatus As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Its three items are "Yes", "YES" and "No". The first two differ only in case, so a
    ''' case-sensitive text match lands on index 0 or 1 depending on spelling, while "No" is always
    ''' index 2.
    ''' </summary>
    Friend WithEvents cboYNOutsideIndia As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Holds the single item "Yes", so index 0 is the only selection it can take.
    ''' </summary>
    Friend WithEvents cboYesNo As System.Windows.Forms.ComboBox
    Friend WithEvents chk92E As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Both group boxes are added to the flow list empty, each after its caption label; no controls
    ''' are placed inside them here.
    ''' </summary>
    Friend WithEvents grbER As System.Windows.Forms.GroupBox
    Friend WithEvents grbTenant As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' No Mask is set on any masked box here, so they accept free text like an ordinary TextBox
    ''' until a mask is assigned.
    ''' </summary>
    Friend WithEvents mskDOB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskNoticeDate As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' Declared as a plain TextBox despite its prefix, so it has no Mask or MaskCompleted member
    ''' and can only be read through Text.
    ''' </summary>
    Friend WithEvents mskReprPAN As System.Windows.Forms.TextBox
    Friend WithEvents mskRetDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskTI4iva As System.Windows.Forms.MaskedTextBox
    Friend WithEvents picValidateXML As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Each FpSpread is sized 760 by 160, and its matching _Sheet1 field is attached through
    ''' Sheets.AddRange as its only sheet, at index 0. This grid's sheet has 4 columns and 5 rows,
    ''' so zero-based cells run from rows 0 to 4 and columns 0 to 3 unless the counts are raised.
    ''' </summary>
    Friend WithEvents sprBankForeign As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBankForeign_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprExmpIncomeUS1021_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprExmptIncomeUS1023C_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprMember_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOtherAudit_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Its sheet has 6 columns and 5 rows.
    ''' </summary>
    Friend WithEvents sprPTI As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' The sheets of sprSchAI and sprSchEC each have 2 columns and 5 rows.
    ''' </summary>
    Friend WithEvents sprSchAI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchAI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchAMTC15_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchAMTC16_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchEC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchEC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchET_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprValidation_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Each TextBox, whether declared here or only created in InitializeComponent, gets nothing but
    ''' its Name. It is placed in the Other fields panel after a label showing that name, with a
    ''' flow break after it, so each field sits on its own line. Text starts empty, so any numeric
    ''' parse of these boxes must allow for blank input.
    ''' </summary>
    Friend WithEvents txt111ASpecialRate As System.Windows.Forms.TextBox
    Friend WithEvents txt7Total As System.Windows.Forms.TextBox
    Friend WithEvents txtAccumulatedAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAggregateIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtAggregateLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtAppliedAsPer11C As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtReligiousPurpose As System.Windows.Forms.TextBox
    Friend WithEvents txtAnonymousDonation As System.Windows.Forms.TextBox
    Friend WithEvents txtAnonymousDonations As System.Windows.Forms.TextBox
    Friend WithEvents txtAppliedAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtApprovalNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAssDesignation As System.Windows.Forms.TextBox
    Friend WithEvents txtAssesseeName As System.Windows.Forms.TextBox
    Friend WithEvents txtBalanceRaceHorseIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents txtCapTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtCapTotal2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeableIncome11_1B As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeableIncome11_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeableIncome11_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeableIncome12_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtCountryCodeMobileNo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCountryCodeMobileNo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrentYearLoss As System.Windows.Forms.TextBox
    Friend WithEvents txtDateofApproval As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductionCha10AA As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductionChaVIA As System.Windows.Forms.TextBox
    Friend WithEvents txtDeemedAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtDeemedSurcharge As System.Windows.Forms.TextBox
    Friend WithEvents txtDesignation As System.Windows.Forms.TextBox
    Friend WithEvents txtEduCess As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents txtExmpIncomeUS1021 As System.Windows.Forms.TextBox
    Friend WithEvents txtExmptIncomeUS1023C As System.Windows.Forms.TextBox
    Friend WithEvents txtExmptIncomeUnderAnyClause As System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTaxLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTaxPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtHPIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtIFSC As System.Windows.Forms.TextBox
    Friend WithEvents txtIncChagbleUS113 As System.Windows.Forms.TextBox
    Friend WithEvents txtIncChargbleTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtIncChargeAtMaxMarginalRate As System.Windows.Forms.TextBox
    Friend WithEvents txtIncChargeableUs11_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIncChrgbleUS13 As System.Windows.Forms.TextBox
    Friend WithEvents txtIncChrgbleUS13A As System.Windows.Forms.TextBox
    Friend WithEvents txtIncChrgbleUS13B As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomFromOtherSources As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234A As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234B As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234C As System.Windows.Forms.TextBox
    Friend WithEvents txtLongTerm As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNetTaxLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtNetTrasferCapAsst As System.Windows.Forms.TextBox
    Friend WithEvents txtNetTrasferCapAsst2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNoticeNo As System.Windows.Forms.TextBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents txtPercntAnyTrade As System.Windows.Forms.TextBox
    Friend WithEvents txtPercntNatOfTrade As System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents txtPreYrAggrIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtProfitGains As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptNo As System.Windows.Forms.TextBox
    Friend WithEvents txtRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtRelief90 As System.Windows.Forms.TextBox
    Friend WithEvents txtRelief91 As System.Windows.Forms.TextBox
    Friend WithEvents txtRepaymentOfLoan As System.Windows.Forms.TextBox
    Friend WithEvents txtReprAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtReprName As System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIAgri As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAICommission As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIDivident As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIIncidental As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIMainObject As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIOthers As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIRent As System.Windows.Forms.TextBox
    Friend WithEvents txtSchECCapAsset As System.Windows.Forms.TextBox
    Friend WithEvents txtSchECCapAsset2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSchECCapitalWork As System.Windows.Forms.TextBox
    Friend WithEvents txtSchECCapitalWork2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSchECConsi As System.Windows.Forms.TextBox
    Friend WithEvents txtSchECConsi2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSchECDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtSchECExempt As System.Windows.Forms.TextBox
    Friend WithEvents txtSchECExempt2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSchECTotal2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSchPTIIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSchPTITDS As System.Windows.Forms.TextBox
    Friend WithEvents txtShortTerm As System.Windows.Forms.TextBox
    Friend WithEvents txtSpecialRateIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSplRateTax As System.Windows.Forms.TextBox
    Friend WithEvents txtSurcharge25 As System.Windows.Forms.TextBox
    Friend WithEvents txtTCSPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtTDSPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxOnAnonymousDonations As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxOnMaxMarginalRate As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPaid115JD As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayable115JAA As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayableOnTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtTotSurcharge As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalAdditions As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalCapGain As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalDeductions As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalRelief As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalTaxesPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtTxReliefUS90A As System.Windows.Forms.TextBox
    Friend WithEvents txtUtilisedDeemedAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtVerfPAN As System.Windows.Forms.TextBox
    Friend WithEvents txtVerfPlace As System.Windows.Forms.TextBox
    Friend WithEvents txtVolContribution As System.Windows.Forms.TextBox
    Friend WithEvents txtVoluntryCorpus As System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtdeemedEducation As System.Windows.Forms.TextBox
    Friend WithEvents txtdeemedIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtdeemedTax As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Sheet of 2 columns and 15 rows.
    ''' </summary>
    Friend WithEvents sprOtherGross As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 4 columns and 8 rows.
    ''' </summary>
    Friend WithEvents sprSCHAMT As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 5 columns and 31 rows, so row indices run from 0 to 30.
    ''' </summary>
    Friend WithEvents sprMAT As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 7 columns and 12 rows.
    ''' </summary>
    Friend WithEvents sprMATC As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 6 columns and 16 rows; sprSchAMTC15 and sprSchAMTC16 also use 6 columns, with 13
    ''' and 14 rows.
    ''' </summary>
    Friend WithEvents sprSchAMTC As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 2 columns and 14 rows.
    ''' </summary>
    Friend WithEvents sprSch115TD As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 5 columns and 5 rows.
    ''' </summary>
    Friend WithEvents sprERDetail As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 6 columns and 11 rows.
    ''' </summary>
    Friend WithEvents sprCurrYearSetoff As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 3 columns and 26 rows.
    ''' </summary>
    Friend WithEvents sprSchER As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 7 columns and 58 rows, the largest row count set anywhere in this form.
    ''' </summary>
    Friend WithEvents sprCG As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 5 columns and 44 rows.
    ''' </summary>
    Friend WithEvents sprSchBP As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 3 columns and 24 rows.
    ''' </summary>
    Friend WithEvents sprDetails As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' This grid and sprExmptIncomeUS1023C each get 2 columns and 5 rows.
    ''' </summary>
    Friend WithEvents sprExmpIncomeUS1021 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExmptIncomeUS1023C As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 11 columns and 5 rows, the widest of the 5-row sheets declared here.
    ''' </summary>
    Friend WithEvents sprMember As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherAudit As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchAMTC15 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchAMTC16 As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet of 3 columns and 14 rows; sprValidation below gets 2 columns and 5 rows.
    ''' </summary>
    Friend WithEvents sprSchET As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprValidation As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Neither created nor opened here, so it stays Nothing until assigned, and any member call on
    ''' it before then throws a NullReferenceException.
    ''' </summary>
    Private ITRDoc As Microsoft.Office.Interop.Word.Document
    ''' <summary>
    ''' Starts False, and nothing in this part sets it.
    ''' </summary>
    Private blnLoadFormITR As Boolean
    ''' <summary>
    ''' This and dblTaxPaid115JD start at 0.
    ''' </summary>
    Private dblDeemedInc As Double
    Private dblTaxPaid115JD As Double
    ''' <summary>
    ''' This and the other string fields start as Nothing rather than empty, since none has an
    ''' initializer. VB concatenation treats Nothing as empty, but instance members such as Length
    ''' throw on it.
    ''' </summary>
    Private strAckDate As String
    Private strAckNo As String
    Private streReturnFile As String
    Private streReturnFileDefective As String
    Private streReturnFileIntimation As String
    Private streReturnFileRevised As String
    Private strefilingPwd As String

    ''' <summary>
    ''' InitializeComponent runs first and creates every control, naming it after its field. Between
    ''' SuspendLayout and ResumeLayout(False), it attaches each grid's sheet and sets its counts,
    ''' fills the combo lists, and builds the 80-pixel bar of job pictures and the single "Other
    ''' fields" page. It then sets the client area to 1000 by 680. lblFillFrom is added with no text
    ''' and no flow break, so the caption label after it shares its line. ResumeLayout(False) leaves
    ''' the pending layout pass until the form is shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.txtBalanceOtherSources = New System.Windows.Forms.TextBox()
        Me.txtBalanceOtherSources.Name = "txtBalanceOtherSources"
        Me.txtIncChrgAtSpecialRate = New System.Windows.Forms.TextBox()
        Me.txtIncChrgAtSpecialRate.Name = "txtIncChrgAtSpecialRate"
        Me.txtOthIncomeUndXIIA = New System.Windows.Forms.TextBox()
        Me.txtOthIncomeUndXIIA.Name = "txtOthIncomeUndXIIA"
        Me.txtWinningFromLotteries = New System.Windows.Forms.TextBox()
        Me.txtWinningFromLotteries.Name = "txtWinningFromLotteries"
        Me.txtInterestIncome = New System.Windows.Forms.TextBox()
        Me.txtInterestIncome.Name = "txtInterestIncome"
        Me.txtOtherGrossIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherGrossIncome.Name = "txtOtherGrossIncome"
        Me.txtTotalOtherSourcesIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalOtherSourcesIncome.Name = "txtTotalOtherSourcesIncome"
        Me.txtOtherSourceIncome = New System.Windows.Forms.TextBox()
        Me.txtOtherSourceIncome.Name = "txtOtherSourceIncome"
        Me.txtOtherIncomeOthSource = New System.Windows.Forms.TextBox()
        Me.txtOtherIncomeOthSource.Name = "txtOtherIncomeOthSource"
        Me.txtTotalSec57 = New System.Windows.Forms.TextBox()
        Me.txtTotalSec57.Name = "txtTotalSec57"
        Me.txtNoOfBranches = New System.Windows.Forms.TextBox()
        Me.txtNoOfBranches.Name = "txtNoOfBranches"
        Me.txtOS115BBF = New System.Windows.Forms.TextBox()
        Me.txtOS115BBF.Name = "txtOS115BBF"
        Me.txtOS115BBE = New System.Windows.Forms.TextBox()
        Me.txtOS115BBE.Name = "txtOS115BBE"
        Me.sprOtherGross_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtOS115BBDA = New System.Windows.Forms.TextBox()
        Me.txtOS115BBDA.Name = "txtOS115BBDA"
        Me.txtOS115BBG = New System.Windows.Forms.TextBox()
        Me.txtOS115BBG.Name = "txtOS115BBG"
        Me.txtOSDed59 = New System.Windows.Forms.TextBox()
        Me.txtOSDed59.Name = "txtOSDed59"
        Me.txtOSDed58 = New System.Windows.Forms.TextBox()
        Me.txtOSDed58.Name = "txtOSDed58"
        Me.txtIncomeFrmOthSrc = New System.Windows.Forms.TextBox()
        Me.txtIncomeFrmOthSrc.Name = "txtIncomeFrmOthSrc"
        Me.txtOSDed59RaceHor = New System.Windows.Forms.TextBox()
        Me.txtOSDed59RaceHor.Name = "txtOSDed59RaceHor"
        Me.txtOSDed58RaceHor = New System.Windows.Forms.TextBox()
        Me.txtOSDed58RaceHor.Name = "txtOSDed58RaceHor"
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
        Me.cboPLAcntPrepAsperAGM = New System.Windows.Forms.ComboBox()
        Me.cboPLAcntPrepAsperAGM.Name = "cboPLAcntPrepAsperAGM"
        Me.cboPLAcntPrepSchedVICompAct = New System.Windows.Forms.ComboBox()
        Me.cboPLAcntPrepSchedVICompAct.Name = "cboPLAcntPrepSchedVICompAct"
        Me.txtAmtMATLiabAllAssYrAvailSubseqYr = New System.Windows.Forms.TextBox()
        Me.txtAmtMATLiabAllAssYrAvailSubseqYr.Name = "txtAmtMATLiabAllAssYrAvailSubseqYr"
        Me.txtAmtTaxCredUs115JAA = New System.Windows.Forms.TextBox()
        Me.txtAmtTaxCredUs115JAA.Name = "txtAmtTaxCredUs115JAA"
        Me.txtAmtOfTaxWithCred = New System.Windows.Forms.TextBox()
        Me.txtAmtOfTaxWithCred.Name = "txtAmtOfTaxWithCred"
        Me.txtTaxOthProvCurrAssYr = New System.Windows.Forms.TextBox()
        Me.txtTaxOthProvCurrAssYr.Name = "txtTaxOthProvCurrAssYr"
        Me.txtTaxUs115JBCurrAssYr = New System.Windows.Forms.TextBox()
        Me.txtTaxUs115JBCurrAssYr.Name = "txtTaxUs115JBCurrAssYr"
        Me.sprSCHAMT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprMAT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprMATC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAMTC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSch115TD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprERDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboTR = New System.Windows.Forms.ComboBox()
        Me.cboTR.Name = "cboTR"
        Me.txtTotalTaxRefund = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxRefund.Name = "txtTotalTaxRefund"
        Me.txtTaxReliefAY = New System.Windows.Forms.TextBox()
        Me.txtTaxReliefAY.Name = "txtTaxReliefAY"
        Me.txtTotTaxOnFSI = New System.Windows.Forms.TextBox()
        Me.txtTotTaxOnFSI.Name = "txtTotTaxOnFSI"
        Me.txtTotIncDTANotAppl = New System.Windows.Forms.TextBox()
        Me.txtTotIncDTANotAppl.Name = "txtTotIncDTANotAppl"
        Me.txtTotIncDTAAppl = New System.Windows.Forms.TextBox()
        Me.txtTotIncDTAAppl.Name = "txtTotIncDTAAppl"
        Me.sprPTI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSATaxPaid = New System.Windows.Forms.TextBox()
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.txtAdvTaxPaid = New System.Windows.Forms.TextBox()
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.txtNormalRateTax = New System.Windows.Forms.TextBox()
        Me.txtNormalRateTax.Name = "txtNormalRateTax"
        Me.txtRebate = New System.Windows.Forms.TextBox()
        Me.txtRebate.Name = "txtRebate"
        Me.txtNetAgriculturalIncome = New System.Windows.Forms.TextBox()
        Me.txtNetAgriculturalIncome.Name = "txtNetAgriculturalIncome"
        Me.txtDividendsIncome = New System.Windows.Forms.TextBox()
        Me.txtDividendsIncome.Name = "txtDividendsIncome"
        Me.txtRentalIncome = New System.Windows.Forms.TextBox()
        Me.txtRentalIncome.Name = "txtRentalIncome"
        Me.txtDeductionSec57RaceHorse = New System.Windows.Forms.TextBox()
        Me.txtDeductionSec57RaceHorse.Name = "txtDeductionSec57RaceHorse"
        Me.txtReceiptRaceHorse = New System.Windows.Forms.TextBox()
        Me.txtReceiptRaceHorse.Name = "txtReceiptRaceHorse"
        Me.txtDepreciationSec57 = New System.Windows.Forms.TextBox()
        Me.txtDepreciationSec57.Name = "txtDepreciationSec57"
        Me.txtExpensesSec57 = New System.Windows.Forms.TextBox()
        Me.txtExpensesSec57.Name = "txtExpensesSec57"
        Me.txtCorpusFund = New System.Windows.Forms.TextBox()
        Me.txtCorpusFund.Name = "txtCorpusFund"
        Me.txtVoluntaryContriFund = New System.Windows.Forms.TextBox()
        Me.txtVoluntaryContriFund.Name = "txtVoluntaryContriFund"
        Me.txtAnonymousAggregateInc = New System.Windows.Forms.TextBox()
        Me.txtAnonymousAggregateInc.Name = "txtAnonymousAggregateInc"
        Me.txtDonationRcvd = New System.Windows.Forms.TextBox()
        Me.txtDonationRcvd.Name = "txtDonationRcvd"
        Me.txtFCorpusFund = New System.Windows.Forms.TextBox()
        Me.txtFCorpusFund.Name = "txtFCorpusFund"
        Me.txtFOtherThanCorpusFund = New System.Windows.Forms.TextBox()
        Me.txtFOtherThanCorpusFund.Name = "txtFOtherThanCorpusFund"
        Me.txtDonationChargable = New System.Windows.Forms.TextBox()
        Me.txtDonationChargable.Name = "txtDonationChargable"
        Me.txtTotalContriFund = New System.Windows.Forms.TextBox()
        Me.txtTotalContriFund.Name = "txtTotalContriFund"
        Me.txtForeignContriFund = New System.Windows.Forms.TextBox()
        Me.txtForeignContriFund.Name = "txtForeignContriFund"
        Me.txtEffectOnProfitLoss = New System.Windows.Forms.TextBox()
        Me.txtEffectOnProfitLoss.Name = "txtEffectOnProfitLoss"
        Me.cboStockValuation = New System.Windows.Forms.ComboBox()
        Me.cboStockValuation.Name = "cboStockValuation"
        Me.cboFinishedGoods = New System.Windows.Forms.ComboBox()
        Me.cboFinishedGoods.Name = "cboFinishedGoods"
        Me.cboRawMaterial = New System.Windows.Forms.ComboBox()
        Me.cboRawMaterial.Name = "cboRawMaterial"
        Me.txtEffectOnProfit = New System.Windows.Forms.TextBox()
        Me.txtEffectOnProfit.Name = "txtEffectOnProfit"
        Me.cboChangeInAccounting = New System.Windows.Forms.ComboBox()
        Me.cboChangeInAccounting.Name = "cboChangeInAccounting"
        Me.cboAccountingMethod = New System.Windows.Forms.ComboBox()
        Me.cboAccountingMethod.Name = "cboAccountingMethod"
        Me.sprOSOther = New FarPoint.Win.Spread.FpSpread()
        Me.sprOSOther.Name = "sprOSOther"
        Me.sprOSOther_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtOtherDonation = New System.Windows.Forms.TextBox()
        Me.txtOtherDonation.Name = "txtOtherDonation"
        Me.txtGrantsReceivedFormGovt = New System.Windows.Forms.TextBox()
        Me.txtGrantsReceivedFormGovt.Name = "txtGrantsReceivedFormGovt"
        Me.txtGrantsReceivedFromCompanie = New System.Windows.Forms.TextBox()
        Me.txtGrantsReceivedFromCompanie.Name = "txtGrantsReceivedFromCompanie"
        Me.txtOthCurpusTotal = New System.Windows.Forms.TextBox()
        Me.txtOthCurpusTotal.Name = "txtOthCurpusTotal"
        Me.txtSpecificGrants = New System.Windows.Forms.TextBox()
        Me.txtSpecificGrants.Name = "txtSpecificGrants"
        Me.txtOSotherinterest = New System.Windows.Forms.TextBox()
        Me.txtOSotherinterest.Name = "txtOSotherinterest"
        Me.txtOSTaxRefund = New System.Windows.Forms.TextBox()
        Me.txtOSTaxRefund.Name = "txtOSTaxRefund"
        Me.txtOSTermDeposit = New System.Windows.Forms.TextBox()
        Me.txtOSTermDeposit.Name = "txtOSTermDeposit"
        Me.txtOSbnksaving = New System.Windows.Forms.TextBox()
        Me.txtOSbnksaving.Name = "txtOSbnksaving"
        Me.sprAuditSec = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditSec.Name = "sprAuditSec"
        Me.sprOtherDetailB1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherDetailB1.Name = "sprOtherDetailB1"
        Me.sprOtherDetailB1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAmtAccumulatedDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprAmtAccumulatedDetail.Name = "sprAmtAccumulatedDetail"
        Me.sprSchLNamePY = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchLNamePY.Name = "sprSchLNamePY"
        Me.sprSchLNamePY_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchLAuthorName = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchLAuthorName.Name = "sprSchLAuthorName"
        Me.sprSchLAuthorName_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchLRelativesName = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchLRelativesName.Name = "sprSchLRelativesName"
        Me.sprSchLRelativesName_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchLContribution = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchLContribution.Name = "sprSchLContribution"
        Me.sprSchLContribution_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchKPartB = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchKPartB.Name = "sprSchKPartB"
        Me.sprSchKPartB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchKPartC = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchKPartC.Name = "sprSchKPartC"
        Me.sprSchKPartC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchKPartD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchKPartD.Name = "sprSchKPartD"
        Me.sprSchKPartD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchKPartE = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchKPartE.Name = "sprSchKPartE"
        Me.sprSchKPartE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.txtFullName.Name = "txtFullName"
        Me.sprAuditDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditDetails.Name = "sprAuditDetails"
        Me.sprAuditDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBusinessActivity = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusinessActivity.Name = "sprBusinessActivity"
        Me.sprIncChargebleIT3 = New FarPoint.Win.Spread.FpSpread()
        Me.sprIncChargebleIT3.Name = "sprIncChargebleIT3"
        Me.txtTotalTDS16 = New System.Windows.Forms.TextBox()
        Me.txtTotalTDS16.Name = "txtTotalTDS16"
        Me.sprTDS16 = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16.Name = "sprTDS16"
        Me.txtTotalSATax = New System.Windows.Forms.TextBox()
        Me.txtTotalSATax.Name = "txtTotalSATax"
        Me.txtSellerTDS = New System.Windows.Forms.TextBox()
        Me.txtSellerTDS.Name = "txtSellerTDS"
        Me.txtTDS16A = New System.Windows.Forms.TextBox()
        Me.txtTDS16A.Name = "txtTDS16A"
        Me.txtTotalTCS = New System.Windows.Forms.TextBox()
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprHouseProperty = New FarPoint.Win.Spread.FpSpread()
        Me.sprHouseProperty.Name = "sprHouseProperty"
        Me.sprTenantDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprTenantDetails.Name = "sprTenantDetails"
        Me.sprITR2CoOwnerProp = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2CoOwnerProp.Name = "sprITR2CoOwnerProp"
        Me.sprITR2SchdFSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdFSI.Name = "sprITR2SchdFSI"
        Me.sprITR2SchdTR = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchdTR.Name = "sprITR2SchdTR"
        Me.sprITR2SchFAG = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAG.Name = "sprITR2SchFAG"
        Me.sprITR2SchFAF = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAF.Name = "sprITR2SchFAF"
        Me.sprITR2SchFAE = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAE.Name = "sprITR2SchFAE"
        Me.sprITR2SchFAD = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAD.Name = "sprITR2SchFAD"
        Me.sprITR2SchFAC = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAC.Name = "sprITR2SchFAC"
        Me.sprITR2SchFAB = New FarPoint.Win.Spread.FpSpread()
        Me.sprITR2SchFAB.Name = "sprITR2SchFAB"
        Me.sprSchITR2FAA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchITR2FAA.Name = "sprSchITR2FAA"
        Me.sprCurrYearSetoff_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSITAXTotal = New System.Windows.Forms.TextBox()
        Me.txtSITAXTotal.Name = "txtSITAXTotal"
        Me.txtSchdSITotal = New System.Windows.Forms.TextBox()
        Me.txtSchdSITotal.Name = "txtSchdSITotal"
        Me.sprIncChargebleIT3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchdFSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchdTR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAF_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAE_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2SchFAB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchITR2FAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAuditSec_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboReturnType = New System.Windows.Forms.ComboBox()
        Me.cboReturnType.Name = "cboReturnType"
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTCS = New FarPoint.Win.Spread.FpSpread()
        Me.sprTCS.Name = "sprTCS"
        Me.sprTCS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtAY = New System.Windows.Forms.TextBox()
        Me.txtAY.Name = "txtAY"
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.sprTDS16A = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.sprTDS16A_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTDS26QB = New FarPoint.Win.Spread.FpSpread()
        Me.sprTDS26QB.Name = "sprTDS26QB"
        Me.sprTDS26QB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.txtPAN.Name = "txtPAN"
        Me.cboReturnCode = New System.Windows.Forms.ComboBox()
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.cboReturnFurnished = New System.Windows.Forms.ComboBox()
        Me.cboReturnFurnished.Name = "cboReturnFurnished"
        Me.txtAddAmountReferedtoAccumulatedAmount = New System.Windows.Forms.TextBox()
        Me.txtAddAmountReferedtoAccumulatedAmount.Name = "txtAddAmountReferedtoAccumulatedAmount"
        Me.txtTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtTotalIncome.Name = "txtTotalIncome"
        Me.txtBankAcNumber = New System.Windows.Forms.TextBox()
        Me.txtBankAcNumber.Name = "txtBankAcNumber"
        Me.txtSchAITotal = New System.Windows.Forms.TextBox()
        Me.txtSchAITotal.Name = "txtSchAITotal"
        Me.sprSchER_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtSchECTotal = New System.Windows.Forms.TextBox()
        Me.txtSchECTotal.Name = "txtSchECTotal"
        Me.txtInt234F = New System.Windows.Forms.TextBox()
        Me.txtInt234F.Name = "txtInt234F"
        Me.sprAmtAccumulatedDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtAccumulate4 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate4.Name = "txtAccumulate4"
        Me.txtAccumulate3 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate3.Name = "txtAccumulate3"
        Me.txtAccumulate2 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate2.Name = "txtAccumulate2"
        Me.txtAccumulate1 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate1.Name = "txtAccumulate1"
        Me.txtAccumulate = New System.Windows.Forms.TextBox()
        Me.txtAccumulate.Name = "txtAccumulate"
        Me.txtAccumulate5 = New System.Windows.Forms.TextBox()
        Me.txtAccumulate5.Name = "txtAccumulate5"
        Me.btnSaveToComputation = New System.Windows.Forms.Button()
        Me.btnSaveToComputation.Name = "btnSaveToComputation"
        Me.txtRentEarlierYear = New System.Windows.Forms.TextBox()
        Me.txtRentEarlierYear.Name = "txtRentEarlierYear"
        Me.txtHousePropIncome = New System.Windows.Forms.TextBox()
        Me.txtHousePropIncome.Name = "txtHousePropIncome"
        Me.sprCG_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalCG = New System.Windows.Forms.TextBox()
        Me.txtTotalCG.Name = "txtTotalCG"
        Me.sprHouseProperty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTenantDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprITR2CoOwnerProp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboOA = New System.Windows.Forms.ComboBox()
        Me.cboOA.Name = "cboOA"
        Me.sprBusinessActivity_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchBP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ITRTab = New System.Windows.Forms.TabControl()
        Me.ITRTab.Name = "ITRTab"
        Me.PicFillFrmComputation = New System.Windows.Forms.PictureBox()
        Me.PicFillFrmComputation.Name = "PicFillFrmComputation"
        Me.PicGenerateXML = New System.Windows.Forms.PictureBox()
        Me.PicGenerateXML.Name = "PicGenerateXML"
        Me.PicImportXML = New System.Windows.Forms.PictureBox()
        Me.PicImportXML.Name = "PicImportXML"
        Me.PicNonEReturnAckno = New System.Windows.Forms.PictureBox()
        Me.PicNonEReturnAckno.Name = "PicNonEReturnAckno"
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.PicPreview.Name = "PicPreview"
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.PicPrint.Name = "PicPrint"
        Me.PicSave = New System.Windows.Forms.PictureBox()
        Me.PicSave.Name = "PicSave"
        Me.PicUploadReturn = New System.Windows.Forms.PictureBox()
        Me.PicUploadReturn.Name = "PicUploadReturn"
        Me.PicValidateData = New System.Windows.Forms.PictureBox()
        Me.PicValidateData.Name = "PicValidateData"
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.cbo94Act = New System.Windows.Forms.ComboBox()
        Me.cbo94Act.Name = "cbo94Act"
        Me.cboAnnualReceipt = New System.Windows.Forms.ComboBox()
        Me.cboAnnualReceipt.Name = "cboAnnualReceipt"
        Me.cboAuditYesNo = New System.Windows.Forms.ComboBox()
        Me.cboAuditYesNo.Name = "cboAuditYesNo"
        Me.cboBankFlag = New System.Windows.Forms.ComboBox()
        Me.cboBankFlag.Name = "cboBankFlag"
        Me.cboCapacityReprYesNo = New System.Windows.Forms.ComboBox()
        Me.cboCapacityReprYesNo.Name = "cboCapacityReprYesNo"
        Me.cboCommercial = New System.Windows.Forms.ComboBox()
        Me.cboCommercial.Name = "cboCommercial"
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.cboCountry.Name = "cboCountry"
        Me.cboFSI = New System.Windows.Forms.ComboBox()
        Me.cboFSI.Name = "cboFSI"
        Me.cboPEIndia = New System.Windows.Forms.ComboBox()
        Me.cboPEIndia.Name = "cboPEIndia"
        Me.cboPublicUtility = New System.Windows.Forms.ComboBox()
        Me.cboPublicUtility.Name = "cboPublicUtility"
        Me.cboResStatus = New System.Windows.Forms.ComboBox()
        Me.cboResStatus.Name = "cboResStatus"
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.cboState.Name = "cboState"
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cboStatus.Name = "cboStatus"
        Me.cboSubStatus = New System.Windows.Forms.ComboBox()
        Me.cboSubStatus.Name = "cboSubStatus"
        Me.cboYNOutsideIndia = New System.Windows.Forms.ComboBox()
        Me.cboYNOutsideIndia.Name = "cboYNOutsideIndia"
        Me.cboYesNo = New System.Windows.Forms.ComboBox()
        Me.cboYesNo.Name = "cboYesNo"
        Me.chk92E = New System.Windows.Forms.CheckBox()
        Me.chk92E.Name = "chk92E"
        Me.grbER = New System.Windows.Forms.GroupBox()
        Me.grbER.Name = "grbER"
        Me.grbTenant = New System.Windows.Forms.GroupBox()
        Me.grbTenant.Name = "grbTenant"
        Me.mskDOB = New System.Windows.Forms.MaskedTextBox()
        Me.mskDOB.Name = "mskDOB"
        Me.mskDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskDate.Name = "mskDate"
        Me.mskNoticeDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.mskReprPAN = New System.Windows.Forms.TextBox()
        Me.mskReprPAN.Name = "mskReprPAN"
        Me.mskRetDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskRetDate.Name = "mskRetDate"
        Me.mskTI4iva = New System.Windows.Forms.MaskedTextBox()
        Me.mskTI4iva.Name = "mskTI4iva"
        Me.picValidateXML = New System.Windows.Forms.PictureBox()
        Me.picValidateXML.Name = "picValidateXML"
        Me.sprBankForeign = New FarPoint.Win.Spread.FpSpread()
        Me.sprBankForeign.Name = "sprBankForeign"
        Me.sprBankForeign_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprExmpIncomeUS1021_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprExmptIncomeUS1023C_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprMember_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOtherAudit_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprPTI = New FarPoint.Win.Spread.FpSpread()
        Me.sprPTI.Name = "sprPTI"
        Me.sprSchAI = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAI.Name = "sprSchAI"
        Me.sprSchAI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAMTC15_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchAMTC16_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchEC = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchEC.Name = "sprSchEC"
        Me.sprSchEC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSchET_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txt111ASpecialRate = New System.Windows.Forms.TextBox()
        Me.txt111ASpecialRate.Name = "txt111ASpecialRate"
        Me.txt7Total = New System.Windows.Forms.TextBox()
        Me.txt7Total.Name = "txt7Total"
        Me.txtAccumulatedAmount = New System.Windows.Forms.TextBox()
        Me.txtAccumulatedAmount.Name = "txtAccumulatedAmount"
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAggregateIncome = New System.Windows.Forms.TextBox()
        Me.txtAggregateIncome.Name = "txtAggregateIncome"
        Me.txtAggregateLiability = New System.Windows.Forms.TextBox()
        Me.txtAggregateLiability.Name = "txtAggregateLiability"
        Me.txtAmtAppliedAsPer11C = New System.Windows.Forms.TextBox()
        Me.txtAmtAppliedAsPer11C.Name = "txtAmtAppliedAsPer11C"
        Me.txtAmtReligiousPurpose = New System.Windows.Forms.TextBox()
        Me.txtAmtReligiousPurpose.Name = "txtAmtReligiousPurpose"
        Me.txtAnonymousDonation = New System.Windows.Forms.TextBox()
        Me.txtAnonymousDonation.Name = "txtAnonymousDonation"
        Me.txtAnonymousDonations = New System.Windows.Forms.TextBox()
        Me.txtAnonymousDonations.Name = "txtAnonymousDonations"
        Me.txtAppliedAmount = New System.Windows.Forms.TextBox()
        Me.txtAppliedAmount.Name = "txtAppliedAmount"
        Me.txtApprovalNo = New System.Windows.Forms.TextBox()
        Me.txtApprovalNo.Name = "txtApprovalNo"
        Me.txtAssDesignation = New System.Windows.Forms.TextBox()
        Me.txtAssDesignation.Name = "txtAssDesignation"
        Me.txtAssesseeName = New System.Windows.Forms.TextBox()
        Me.txtAssesseeName.Name = "txtAssesseeName"
        Me.txtBalanceRaceHorseIncome = New System.Windows.Forms.TextBox()
        Me.txtBalanceRaceHorseIncome.Name = "txtBalanceRaceHorseIncome"
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.txtBankName.Name = "txtBankName"
        Me.txtCapTotal = New System.Windows.Forms.TextBox()
        Me.txtCapTotal.Name = "txtCapTotal"
        Me.txtCapTotal2 = New System.Windows.Forms.TextBox()
        Me.txtCapTotal2.Name = "txtCapTotal2"
        Me.txtChargeableIncome11_1B = New System.Windows.Forms.TextBox()
        Me.txtChargeableIncome11_1B.Name = "txtChargeableIncome11_1B"
        Me.txtChargeableIncome11_3 = New System.Windows.Forms.TextBox()
        Me.txtChargeableIncome11_3.Name = "txtChargeableIncome11_3"
        Me.txtChargeableIncome11_4 = New System.Windows.Forms.TextBox()
        Me.txtChargeableIncome11_4.Name = "txtChargeableIncome11_4"
        Me.txtChargeableIncome12_2 = New System.Windows.Forms.TextBox()
        Me.txtChargeableIncome12_2.Name = "txtChargeableIncome12_2"
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtCity.Name = "txtCity"
        Me.txtCountryCodeMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtCountryCodeMobileNo1.Name = "txtCountryCodeMobileNo1"
        Me.txtCountryCodeMobileNo2 = New System.Windows.Forms.TextBox()
        Me.txtCountryCodeMobileNo2.Name = "txtCountryCodeMobileNo2"
        Me.txtCurrentYearLoss = New System.Windows.Forms.TextBox()
        Me.txtCurrentYearLoss.Name = "txtCurrentYearLoss"
        Me.txtDateofApproval = New System.Windows.Forms.TextBox()
        Me.txtDateofApproval.Name = "txtDateofApproval"
        Me.txtDeductionCha10AA = New System.Windows.Forms.TextBox()
        Me.txtDeductionCha10AA.Name = "txtDeductionCha10AA"
        Me.txtDeductionChaVIA = New System.Windows.Forms.TextBox()
        Me.txtDeductionChaVIA.Name = "txtDeductionChaVIA"
        Me.txtDeemedAmount = New System.Windows.Forms.TextBox()
        Me.txtDeemedAmount.Name = "txtDeemedAmount"
        Me.txtDeemedSurcharge = New System.Windows.Forms.TextBox()
        Me.txtDeemedSurcharge.Name = "txtDeemedSurcharge"
        Me.txtDesignation = New System.Windows.Forms.TextBox()
        Me.txtDesignation.Name = "txtDesignation"
        Me.txtEduCess = New System.Windows.Forms.TextBox()
        Me.txtEduCess.Name = "txtEduCess"
        Me.txtEmail1 = New System.Windows.Forms.TextBox()
        Me.txtEmail1.Name = "txtEmail1"
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.txtEmail2.Name = "txtEmail2"
        Me.txtExmpIncomeUS1021 = New System.Windows.Forms.TextBox()
        Me.txtExmpIncomeUS1021.Name = "txtExmpIncomeUS1021"
        Me.txtExmptIncomeUS1023C = New System.Windows.Forms.TextBox()
        Me.txtExmptIncomeUS1023C.Name = "txtExmptIncomeUS1023C"
        Me.txtExmptIncomeUnderAnyClause = New System.Windows.Forms.TextBox()
        Me.txtExmptIncomeUnderAnyClause.Name = "txtExmptIncomeUnderAnyClause"
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtFax.Name = "txtFax"
        Me.txtGrossIncome = New System.Windows.Forms.TextBox()
        Me.txtGrossIncome.Name = "txtGrossIncome"
        Me.txtGrossTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtGrossTaxLiability.Name = "txtGrossTaxLiability"
        Me.txtGrossTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtGrossTaxPayable.Name = "txtGrossTaxPayable"
        Me.txtGrossTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtHPIncome = New System.Windows.Forms.TextBox()
        Me.txtHPIncome.Name = "txtHPIncome"
        Me.txtIFSC = New System.Windows.Forms.TextBox()
        Me.txtIFSC.Name = "txtIFSC"
        Me.txtIncChagbleUS113 = New System.Windows.Forms.TextBox()
        Me.txtIncChagbleUS113.Name = "txtIncChagbleUS113"
        Me.txtIncChargbleTotal = New System.Windows.Forms.TextBox()
        Me.txtIncChargbleTotal.Name = "txtIncChargbleTotal"
        Me.txtIncChargeAtMaxMarginalRate = New System.Windows.Forms.TextBox()
        Me.txtIncChargeAtMaxMarginalRate.Name = "txtIncChargeAtMaxMarginalRate"
        Me.txtIncChargeableUs11_1 = New System.Windows.Forms.TextBox()
        Me.txtIncChargeableUs11_1.Name = "txtIncChargeableUs11_1"
        Me.txtIncChrgbleUS13 = New System.Windows.Forms.TextBox()
        Me.txtIncChrgbleUS13.Name = "txtIncChrgbleUS13"
        Me.txtIncChrgbleUS13A = New System.Windows.Forms.TextBox()
        Me.txtIncChrgbleUS13A.Name = "txtIncChrgbleUS13A"
        Me.txtIncChrgbleUS13B = New System.Windows.Forms.TextBox()
        Me.txtIncChrgbleUS13B.Name = "txtIncChrgbleUS13B"
        Me.txtIncomFromOtherSources = New System.Windows.Forms.TextBox()
        Me.txtIncomFromOtherSources.Name = "txtIncomFromOtherSources"
        Me.txtInt234A = New System.Windows.Forms.TextBox()
        Me.txtInt234A.Name = "txtInt234A"
        Me.txtInt234B = New System.Windows.Forms.TextBox()
        Me.txtInt234B.Name = "txtInt234B"
        Me.txtInt234C = New System.Windows.Forms.TextBox()
        Me.txtInt234C.Name = "txtInt234C"
        Me.txtLongTerm = New System.Windows.Forms.TextBox()
        Me.txtLongTerm.Name = "txtLongTerm"
        Me.txtMobileNo1 = New System.Windows.Forms.TextBox()
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtMobileNo2 = New System.Windows.Forms.TextBox()
        Me.txtMobileNo2.Name = "txtMobileNo2"
        Me.txtNetTaxLiability = New System.Windows.Forms.TextBox()
        Me.txtNetTaxLiability.Name = "txtNetTaxLiability"
        Me.txtNetTrasferCapAsst = New System.Windows.Forms.TextBox()
        Me.txtNetTrasferCapAsst.Name = "txtNetTrasferCapAsst"
        Me.txtNetTrasferCapAsst2 = New System.Windows.Forms.TextBox()
        Me.txtNetTrasferCapAsst2.Name = "txtNetTrasferCapAsst2"
        Me.txtNoticeNo = New System.Windows.Forms.TextBox()
        Me.txtNoticeNo.Name = "txtNoticeNo"
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.txtOther.Name = "txtOther"
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.txtPIN.Name = "txtPIN"
        Me.txtPercntAnyTrade = New System.Windows.Forms.TextBox()
        Me.txtPercntAnyTrade.Name = "txtPercntAnyTrade"
        Me.txtPercntNatOfTrade = New System.Windows.Forms.TextBox()
        Me.txtPercntNatOfTrade.Name = "txtPercntNatOfTrade"
        Me.txtPhoneNo = New System.Windows.Forms.TextBox()
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPreYrAggrIncome = New System.Windows.Forms.TextBox()
        Me.txtPreYrAggrIncome.Name = "txtPreYrAggrIncome"
        Me.txtProfitGains = New System.Windows.Forms.TextBox()
        Me.txtProfitGains.Name = "txtProfitGains"
        Me.txtReceiptNo = New System.Windows.Forms.TextBox()
        Me.txtReceiptNo.Name = "txtReceiptNo"
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.txtRefund.Name = "txtRefund"
        Me.txtRelief90 = New System.Windows.Forms.TextBox()
        Me.txtRelief90.Name = "txtRelief90"
        Me.txtRelief91 = New System.Windows.Forms.TextBox()
        Me.txtRelief91.Name = "txtRelief91"
        Me.txtRepaymentOfLoan = New System.Windows.Forms.TextBox()
        Me.txtRepaymentOfLoan.Name = "txtRepaymentOfLoan"
        Me.txtReprAddress = New System.Windows.Forms.TextBox()
        Me.txtReprAddress.Name = "txtReprAddress"
        Me.txtReprName = New System.Windows.Forms.TextBox()
        Me.txtReprName.Name = "txtReprName"
        Me.txtSTDCode = New System.Windows.Forms.TextBox()
        Me.txtSTDCode.Name = "txtSTDCode"
        Me.txtSchAIAgri = New System.Windows.Forms.TextBox()
        Me.txtSchAIAgri.Name = "txtSchAIAgri"
        Me.txtSchAICommission = New System.Windows.Forms.TextBox()
        Me.txtSchAICommission.Name = "txtSchAICommission"
        Me.txtSchAIDivident = New System.Windows.Forms.TextBox()
        Me.txtSchAIDivident.Name = "txtSchAIDivident"
        Me.txtSchAIIncidental = New System.Windows.Forms.TextBox()
        Me.txtSchAIIncidental.Name = "txtSchAIIncidental"
        Me.txtSchAIInterest = New System.Windows.Forms.TextBox()
        Me.txtSchAIInterest.Name = "txtSchAIInterest"
        Me.txtSchAIMainObject = New System.Windows.Forms.TextBox()
        Me.txtSchAIMainObject.Name = "txtSchAIMainObject"
        Me.txtSchAIOthers = New System.Windows.Forms.TextBox()
        Me.txtSchAIOthers.Name = "txtSchAIOthers"
        Me.txtSchAIRent = New System.Windows.Forms.TextBox()
        Me.txtSchAIRent.Name = "txtSchAIRent"
        Me.txtSchECCapAsset = New System.Windows.Forms.TextBox()
        Me.txtSchECCapAsset.Name = "txtSchECCapAsset"
        Me.txtSchECCapAsset2 = New System.Windows.Forms.TextBox()
        Me.txtSchECCapAsset2.Name = "txtSchECCapAsset2"
        Me.txtSchECCapitalWork = New System.Windows.Forms.TextBox()
        Me.txtSchECCapitalWork.Name = "txtSchECCapitalWork"
        Me.txtSchECCapitalWork2 = New System.Windows.Forms.TextBox()
        Me.txtSchECCapitalWork2.Name = "txtSchECCapitalWork2"
        Me.txtSchECConsi = New System.Windows.Forms.TextBox()
        Me.txtSchECConsi.Name = "txtSchECConsi"
        Me.txtSchECConsi2 = New System.Windows.Forms.TextBox()
        Me.txtSchECConsi2.Name = "txtSchECConsi2"
        Me.txtSchECDesc = New System.Windows.Forms.TextBox()
        Me.txtSchECDesc.Name = "txtSchECDesc"
        Me.txtSchECExempt = New System.Windows.Forms.TextBox()
        Me.txtSchECExempt.Name = "txtSchECExempt"
        Me.txtSchECExempt2 = New System.Windows.Forms.TextBox()
        Me.txtSchECExempt2.Name = "txtSchECExempt2"
        Me.txtSchECTotal2 = New System.Windows.Forms.TextBox()
        Me.txtSchECTotal2.Name = "txtSchECTotal2"
        Me.txtSchPTIIncome = New System.Windows.Forms.TextBox()
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTITDS = New System.Windows.Forms.TextBox()
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.txtShortTerm = New System.Windows.Forms.TextBox()
        Me.txtShortTerm.Name = "txtShortTerm"
        Me.txtSpecialRateIncome = New System.Windows.Forms.TextBox()
        Me.txtSpecialRateIncome.Name = "txtSpecialRateIncome"
        Me.txtSplRateTax = New System.Windows.Forms.TextBox()
        Me.txtSplRateTax.Name = "txtSplRateTax"
        Me.txtSurcharge25 = New System.Windows.Forms.TextBox()
        Me.txtSurcharge25.Name = "txtSurcharge25"
        Me.txtTCSPaid = New System.Windows.Forms.TextBox()
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.txtTDSPaid = New System.Windows.Forms.TextBox()
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.txtTaxOnAnonymousDonations = New System.Windows.Forms.TextBox()
        Me.txtTaxOnAnonymousDonations.Name = "txtTaxOnAnonymousDonations"
        Me.txtTaxOnMaxMarginalRate = New System.Windows.Forms.TextBox()
        Me.txtTaxOnMaxMarginalRate.Name = "txtTaxOnMaxMarginalRate"
        Me.txtTaxPaid115JD = New System.Windows.Forms.TextBox()
        Me.txtTaxPaid115JD.Name = "txtTaxPaid115JD"
        Me.txtTaxPayable = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txtTaxPayable115JAA = New System.Windows.Forms.TextBox()
        Me.txtTaxPayable115JAA.Name = "txtTaxPayable115JAA"
        Me.txtTaxPayableOnTotalIncome = New System.Windows.Forms.TextBox()
        Me.txtTaxPayableOnTotalIncome.Name = "txtTaxPayableOnTotalIncome"
        Me.txtTotSurcharge = New System.Windows.Forms.TextBox()
        Me.txtTotSurcharge.Name = "txtTotSurcharge"
        Me.txtTotalAdditions = New System.Windows.Forms.TextBox()
        Me.txtTotalAdditions.Name = "txtTotalAdditions"
        Me.txtTotalCapGain = New System.Windows.Forms.TextBox()
        Me.txtTotalCapGain.Name = "txtTotalCapGain"
        Me.txtTotalDeductions = New System.Windows.Forms.TextBox()
        Me.txtTotalDeductions.Name = "txtTotalDeductions"
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.txtTotalRelief = New System.Windows.Forms.TextBox()
        Me.txtTotalRelief.Name = "txtTotalRelief"
        Me.txtTotalTaxesPaid = New System.Windows.Forms.TextBox()
        Me.txtTotalTaxesPaid.Name = "txtTotalTaxesPaid"
        Me.txtTxReliefUS90A = New System.Windows.Forms.TextBox()
        Me.txtTxReliefUS90A.Name = "txtTxReliefUS90A"
        Me.txtUtilisedDeemedAmt = New System.Windows.Forms.TextBox()
        Me.txtUtilisedDeemedAmt.Name = "txtUtilisedDeemedAmt"
        Me.txtVerfPAN = New System.Windows.Forms.TextBox()
        Me.txtVerfPAN.Name = "txtVerfPAN"
        Me.txtVerfPlace = New System.Windows.Forms.TextBox()
        Me.txtVerfPlace.Name = "txtVerfPlace"
        Me.txtVolContribution = New System.Windows.Forms.TextBox()
        Me.txtVolContribution.Name = "txtVolContribution"
        Me.txtVoluntryCorpus = New System.Windows.Forms.TextBox()
        Me.txtVoluntryCorpus.Name = "txtVoluntryCorpus"
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtdeemedEducation = New System.Windows.Forms.TextBox()
        Me.txtdeemedEducation.Name = "txtdeemedEducation"
        Me.txtdeemedIncome = New System.Windows.Forms.TextBox()
        Me.txtdeemedIncome.Name = "txtdeemedIncome"
        Me.txtdeemedTax = New System.Windows.Forms.TextBox()
        Me.txtdeemedTax.Name = "txtdeemedTax"
        Me.sprOtherGross = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherGross.Name = "sprOtherGross"
        Me.sprSCHAMT = New FarPoint.Win.Spread.FpSpread()
        Me.sprSCHAMT.Name = "sprSCHAMT"
        Me.sprMAT = New FarPoint.Win.Spread.FpSpread()
        Me.sprMAT.Name = "sprMAT"
        Me.sprMATC = New FarPoint.Win.Spread.FpSpread()
        Me.sprMATC.Name = "sprMATC"
        Me.sprSchAMTC = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAMTC.Name = "sprSchAMTC"
        Me.sprSch115TD = New FarPoint.Win.Spread.FpSpread()
        Me.sprSch115TD.Name = "sprSch115TD"
        Me.sprERDetail = New FarPoint.Win.Spread.FpSpread()
        Me.sprERDetail.Name = "sprERDetail"
        Me.sprCurrYearSetoff = New FarPoint.Win.Spread.FpSpread()
        Me.sprCurrYearSetoff.Name = "sprCurrYearSetoff"
        Me.sprSchER = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchER.Name = "sprSchER"
        Me.sprCG = New FarPoint.Win.Spread.FpSpread()
        Me.sprCG.Name = "sprCG"
        Me.sprSchBP = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBP.Name = "sprSchBP"
        Me.sprDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprDetails.Name = "sprDetails"
        Me.sprExmpIncomeUS1021 = New FarPoint.Win.Spread.FpSpread()
        Me.sprExmpIncomeUS1021.Name = "sprExmpIncomeUS1021"
        Me.sprExmptIncomeUS1023C = New FarPoint.Win.Spread.FpSpread()
        Me.sprExmptIncomeUS1023C.Name = "sprExmptIncomeUS1023C"
        Me.sprMember = New FarPoint.Win.Spread.FpSpread()
        Me.sprMember.Name = "sprMember"
        Me.sprOtherAudit = New FarPoint.Win.Spread.FpSpread()
        Me.sprOtherAudit.Name = "sprOtherAudit"
        Me.sprSchAMTC15 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAMTC15.Name = "sprSchAMTC15"
        Me.sprSchAMTC16 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchAMTC16.Name = "sprSchAMTC16"
        Me.sprSchET = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchET.Name = "sprSchET"
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprValidation.Name = "sprValidation"
        Me.SuspendLayout()
        Me.sprOSOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOSOther_Sheet1})
        Me.sprOSOther_Sheet1.ColumnCount = 3
        Me.sprOSOther_Sheet1.RowCount = 5
        Me.sprOSOther.Size = New System.Drawing.Size(760, 160)
        Me.sprAuditSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditSec_Sheet1})
        Me.sprAuditSec_Sheet1.RowCount = 5
        Me.sprAuditSec.Size = New System.Drawing.Size(760, 160)
        Me.sprOtherDetailB1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherDetailB1_Sheet1})
        Me.sprOtherDetailB1_Sheet1.ColumnCount = 2
        Me.sprOtherDetailB1_Sheet1.RowCount = 5
        Me.sprOtherDetailB1.Size = New System.Drawing.Size(760, 160)
        Me.sprAmtAccumulatedDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAmtAccumulatedDetail_Sheet1})
        Me.sprAmtAccumulatedDetail_Sheet1.ColumnCount = 8
        Me.sprAmtAccumulatedDetail_Sheet1.RowCount = 5
        Me.sprAmtAccumulatedDetail.Size = New System.Drawing.Size(760, 160)
        Me.sprSchLNamePY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchLNamePY_Sheet1})
        Me.sprSchLNamePY_Sheet1.RowCount = 5
        Me.sprSchLNamePY.Size = New System.Drawing.Size(760, 160)
        Me.sprSchLAuthorName.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchLAuthorName_Sheet1})
        Me.sprSchLAuthorName_Sheet1.RowCount = 5
        Me.sprSchLAuthorName.Size = New System.Drawing.Size(760, 160)
        Me.sprSchLRelativesName.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchLRelativesName_Sheet1})
        Me.sprSchLRelativesName_Sheet1.RowCount = 5
        Me.sprSchLRelativesName.Size = New System.Drawing.Size(760, 160)
        Me.sprSchLContribution.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchLContribution_Sheet1})
        Me.sprSchLContribution_Sheet1.RowCount = 5
        Me.sprSchLContribution.Size = New System.Drawing.Size(760, 160)
        Me.sprSchKPartB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchKPartB_Sheet1})
        Me.sprSchKPartB_Sheet1.RowCount = 5
        Me.sprSchKPartB.Size = New System.Drawing.Size(760, 160)
        Me.sprSchKPartC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchKPartC_Sheet1})
        Me.sprSchKPartC_Sheet1.RowCount = 5
        Me.sprSchKPartC.Size = New System.Drawing.Size(760, 160)
        Me.sprSchKPartD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchKPartD_Sheet1})
        Me.sprSchKPartD_Sheet1.RowCount = 5
        Me.sprSchKPartD.Size = New System.Drawing.Size(760, 160)
        Me.sprSchKPartE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchKPartE_Sheet1})
        Me.sprSchKPartE_Sheet1.RowCount = 5
        Me.sprSchKPartE.Size = New System.Drawing.Size(760, 160)
        Me.sprAuditDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditDetails_Sheet1})
        Me.sprAuditDetails_Sheet1.ColumnCount = 9
        Me.sprAuditDetails_Sheet1.RowCount = 5
        Me.sprAuditDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprBusinessActivity.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusinessActivity_Sheet1})
        Me.sprBusinessActivity_Sheet1.ColumnCount = 3
        Me.sprBusinessActivity_Sheet1.RowCount = 5
        Me.sprBusinessActivity.Size = New System.Drawing.Size(760, 160)
        Me.sprIncChargebleIT3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncChargebleIT3_Sheet1})
        Me.sprIncChargebleIT3_Sheet1.ColumnCount = 4
        Me.sprIncChargebleIT3_Sheet1.RowCount = 5
        Me.sprIncChargebleIT3.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS16.Size = New System.Drawing.Size(760, 160)
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.ColumnCount = 3
        Me.sprSchBA_Sheet1.RowCount = 5
        Me.sprSchBA.Size = New System.Drawing.Size(760, 160)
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
        Me.sprITR2SchdFSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdFSI_Sheet1})
        Me.sprITR2SchdFSI_Sheet1.ColumnCount = 9
        Me.sprITR2SchdFSI_Sheet1.RowCount = 5
        Me.sprITR2SchdFSI.Size = New System.Drawing.Size(760, 160)
        Me.sprITR2SchdTR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITR2SchdTR_Sheet1})
        Me.sprITR2SchdTR_Sheet1.ColumnCount = 6
        Me.sprITR2SchdTR_Sheet1.RowCount = 5
        Me.sprITR2SchdTR.Size = New System.Drawing.Size(760, 160)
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
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax_Sheet1.ColumnCount = 5
        Me.sprAdvanceTax_Sheet1.RowCount = 5
        Me.sprAdvanceTax.Size = New System.Drawing.Size(760, 160)
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS_Sheet1.ColumnCount = 7
        Me.sprTCS_Sheet1.RowCount = 5
        Me.sprTCS.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A_Sheet1.ColumnCount = 15
        Me.sprTDS16A_Sheet1.RowCount = 5
        Me.sprTDS16A.Size = New System.Drawing.Size(760, 160)
        Me.sprTDS26QB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QB_Sheet1})
        Me.sprTDS26QB_Sheet1.ColumnCount = 15
        Me.sprTDS26QB_Sheet1.RowCount = 5
        Me.sprTDS26QB.Size = New System.Drawing.Size(760, 160)
        Me.sprBankForeign.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBankForeign_Sheet1})
        Me.sprBankForeign_Sheet1.ColumnCount = 4
        Me.sprBankForeign_Sheet1.RowCount = 5
        Me.sprBankForeign.Size = New System.Drawing.Size(760, 160)
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI_Sheet1.ColumnCount = 6
        Me.sprPTI_Sheet1.RowCount = 5
        Me.sprPTI.Size = New System.Drawing.Size(760, 160)
        Me.sprSchAI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAI_Sheet1})
        Me.sprSchAI_Sheet1.ColumnCount = 2
        Me.sprSchAI_Sheet1.RowCount = 5
        Me.sprSchAI.Size = New System.Drawing.Size(760, 160)
        Me.sprSchEC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchEC_Sheet1})
        Me.sprSchEC_Sheet1.ColumnCount = 2
        Me.sprSchEC_Sheet1.RowCount = 5
        Me.sprSchEC.Size = New System.Drawing.Size(760, 160)
        Me.sprOtherGross.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherGross_Sheet1})
        Me.sprOtherGross_Sheet1.ColumnCount = 2
        Me.sprOtherGross_Sheet1.RowCount = 15
        Me.sprOtherGross.Size = New System.Drawing.Size(760, 160)
        Me.sprSCHAMT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSCHAMT_Sheet1})
        Me.sprSCHAMT_Sheet1.ColumnCount = 4
        Me.sprSCHAMT_Sheet1.RowCount = 8
        Me.sprSCHAMT.Size = New System.Drawing.Size(760, 160)
        Me.sprMAT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMAT_Sheet1})
        Me.sprMAT_Sheet1.ColumnCount = 5
        Me.sprMAT_Sheet1.RowCount = 31
        Me.sprMAT.Size = New System.Drawing.Size(760, 160)
        Me.sprMATC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMATC_Sheet1})
        Me.sprMATC_Sheet1.ColumnCount = 7
        Me.sprMATC_Sheet1.RowCount = 12
        Me.sprMATC.Size = New System.Drawing.Size(760, 160)
        Me.sprSchAMTC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAMTC_Sheet1})
        Me.sprSchAMTC_Sheet1.ColumnCount = 6
        Me.sprSchAMTC_Sheet1.RowCount = 16
        Me.sprSchAMTC.Size = New System.Drawing.Size(760, 160)
        Me.sprSch115TD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch115TD_Sheet1})
        Me.sprSch115TD_Sheet1.ColumnCount = 2
        Me.sprSch115TD_Sheet1.RowCount = 14
        Me.sprSch115TD.Size = New System.Drawing.Size(760, 160)
        Me.sprERDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprERDetail_Sheet1})
        Me.sprERDetail_Sheet1.ColumnCount = 5
        Me.sprERDetail_Sheet1.RowCount = 5
        Me.sprERDetail.Size = New System.Drawing.Size(760, 160)
        Me.sprCurrYearSetoff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrYearSetoff_Sheet1})
        Me.sprCurrYearSetoff_Sheet1.ColumnCount = 6
        Me.sprCurrYearSetoff_Sheet1.RowCount = 11
        Me.sprCurrYearSetoff.Size = New System.Drawing.Size(760, 160)
        Me.sprSchER.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchER_Sheet1})
        Me.sprSchER_Sheet1.ColumnCount = 3
        Me.sprSchER_Sheet1.RowCount = 26
        Me.sprSchER.Size = New System.Drawing.Size(760, 160)
        Me.sprCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCG_Sheet1})
        Me.sprCG_Sheet1.ColumnCount = 7
        Me.sprCG_Sheet1.RowCount = 58
        Me.sprCG.Size = New System.Drawing.Size(760, 160)
        Me.sprSchBP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBP_Sheet1})
        Me.sprSchBP_Sheet1.ColumnCount = 5
        Me.sprSchBP_Sheet1.RowCount = 44
        Me.sprSchBP.Size = New System.Drawing.Size(760, 160)
        Me.sprDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetails_Sheet1})
        Me.sprDetails_Sheet1.ColumnCount = 3
        Me.sprDetails_Sheet1.RowCount = 24
        Me.sprDetails.Size = New System.Drawing.Size(760, 160)
        Me.sprExmpIncomeUS1021.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExmpIncomeUS1021_Sheet1})
        Me.sprExmpIncomeUS1021_Sheet1.ColumnCount = 2
        Me.sprExmpIncomeUS1021_Sheet1.RowCount = 5
        Me.sprExmpIncomeUS1021.Size = New System.Drawing.Size(760, 160)
        Me.sprExmptIncomeUS1023C.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExmptIncomeUS1023C_Sheet1})
        Me.sprExmptIncomeUS1023C_Sheet1.ColumnCount = 2
        Me.sprExmptIncomeUS1023C_Sheet1.RowCount = 5
        Me.sprExmptIncomeUS1023C.Size = New System.Drawing.Size(760, 160)
        Me.sprMember.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMember_Sheet1})
        Me.sprMember_Sheet1.ColumnCount = 11
        Me.sprMember_Sheet1.RowCount = 5
        Me.sprMember.Size = New System.Drawing.Size(760, 160)
        Me.sprOtherAudit.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherAudit_Sheet1})
        Me.sprOtherAudit_Sheet1.ColumnCount = 3
        Me.sprOtherAudit_Sheet1.RowCount = 5
        Me.sprOtherAudit.Size = New System.Drawing.Size(760, 160)
        Me.sprSchAMTC15.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAMTC15_Sheet1})
        Me.sprSchAMTC15_Sheet1.ColumnCount = 6
        Me.sprSchAMTC15_Sheet1.RowCount = 13
        Me.sprSchAMTC15.Size = New System.Drawing.Size(760, 160)
        Me.sprSchAMTC16.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAMTC16_Sheet1})
        Me.sprSchAMTC16_Sheet1.ColumnCount = 6
        Me.sprSchAMTC16_Sheet1.RowCount = 14
        Me.sprSchAMTC16.Size = New System.Drawing.Size(760, 160)
        Me.sprSchET.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchET_Sheet1})
        Me.sprSchET_Sheet1.ColumnCount = 3
        Me.sprSchET_Sheet1.RowCount = 14
        Me.sprSchET.Size = New System.Drawing.Size(760, 160)
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation_Sheet1.ColumnCount = 2
        Me.sprValidation_Sheet1.RowCount = 5
        Me.sprValidation.Size = New System.Drawing.Size(760, 160)
        Me.cboPLAcntPrepAsperAGM.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboPLAcntPrepSchedVICompAct.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboTR.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised", "Rectification", "Defective Return u/s139(9)"})
        Me.cboReturnCode.Items.AddRange(New Object() {"", "17-Revised Return-139(5)", "17", "18", "11-On or Before due date-139(1)", "12-After due date-139(4)", "13-In Response to Notice-u/s 142(1)", "14-In Response to Notice-u/s 148", "16-Response to Notice-u/s 153C r/w153A", "18-Response to Notice-u/s 139(9)", "19-Modified Return-92CD", "20-u/s 119(2)(b)", "15-In Response to Notice-u/s 153A", "119(2)(b)"})
        Me.cboBankFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboCountry.Items.AddRange(New Object() {"", "India"})
        Me.cboResStatus.Items.AddRange(New Object() {"", "Non-Resident", "R-NOR", "Resident"})
        Me.cboState.Items.AddRange(New Object() {"ANDAMAN AND NICOBAR ISLANDS", "ANDHRA PRADESH", "ARUNACHAL PRADESH", "ASSAM", "BIHAR", "CHANDIGARH", "DADRA AND NAGAR HAVELI", "DAMAN AND DIU", "DELHI", "GOA", "GUJARAT", "HARYANA", "HIMACHAL PRADESH", "JAMMU AND KASHMIR", "KARNATAKA", "KERALA", "LAKHSWADEEP", "MADHYA PRADESH", "MAHARASHTRA", "MANIPUR", "MEGHALAYA", "MIZORAM", "NAGALAND", "ORISSA", "PONDICHERRY", "PUNJAB", "RAJASTHAN", "SIKKIM", "TAMILNADU", "TELANGANA", "TRIPURA", "UTTAR PRADESH", "WEST BENGAL", "CHHATISHGARH", "UTTARANCHAL", "JHARKHAND", "ODISHA"})
        Me.cboStatus.Items.AddRange(New Object() {"", "Firm", "Local authority", "Co-op bank", "Co-op society", "Limited Liability Partner", "Private Discretionary Trust", "Any other AOP/BOI", "Artificial juridical person"})
        Me.cboSubStatus.Items.AddRange(New Object() {"", "Partnership Firm", "Limited Liability Partnership", "Cooperative Bank", "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act", "Cooperative Society", "Private Discretionary Trust", "Estate of the deseased", "Any other Trust/Institution (same as PDT)", "Any Other AOP/BOI", "Limited Liability Partner"})
        Me.cboYNOutsideIndia.Items.AddRange(New Object() {"Yes", "YES", "No"})
        Me.cboYesNo.Items.AddRange(New Object() {"Yes"})
        Dim pnlJobs As New System.Windows.Forms.FlowLayoutPanel()
        pnlJobs.Dock = System.Windows.Forms.DockStyle.Top
        pnlJobs.Height = 80
        Me.PicFillFrmComputation.Size = New System.Drawing.Size(32, 32)
        Me.PicFillFrmComputation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicFillFrmComputation", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicFillFrmComputation)
        Me.PicGenerateXML.Size = New System.Drawing.Size(32, 32)
        Me.PicGenerateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicGenerateXML", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicGenerateXML)
        Me.PicImportXML.Size = New System.Drawing.Size(32, 32)
        Me.PicImportXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicImportXML", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicImportXML)
        Me.PicNonEReturnAckno.Size = New System.Drawing.Size(32, 32)
        Me.PicNonEReturnAckno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicNonEReturnAckno", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicNonEReturnAckno)
        Me.PicPreview.Size = New System.Drawing.Size(32, 32)
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicPreview", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicPreview)
        Me.PicPrint.Size = New System.Drawing.Size(32, 32)
        Me.PicPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicPrint", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicPrint)
        Me.PicSave.Size = New System.Drawing.Size(32, 32)
        Me.PicSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicSave", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicSave)
        Me.PicUploadReturn.Size = New System.Drawing.Size(32, 32)
        Me.PicUploadReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicUploadReturn", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicUploadReturn)
        Me.PicValidateData.Size = New System.Drawing.Size(32, 32)
        Me.PicValidateData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "PicValidateData", .AutoSize = True})
        pnlJobs.Controls.Add(Me.PicValidateData)
        Me.picValidateXML.Size = New System.Drawing.Size(32, 32)
        Me.picValidateXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJobs.Controls.Add(New System.Windows.Forms.Label() With {.Text = "picValidateXML", .AutoSize = True})
        pnlJobs.Controls.Add(Me.picValidateXML)
        Me.ITRTab.Dock = System.Windows.Forms.DockStyle.Fill
        Dim tabOther As New System.Windows.Forms.TabPage("Other fields")
        Me.ITRTab.TabPages.Add(tabOther)
        Dim flw0 As New System.Windows.Forms.FlowLayoutPanel()
        flw0.Dock = System.Windows.Forms.DockStyle.Fill
        flw0.AutoScroll = True
        tabOther.Controls.Add(flw0)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalanceOtherSources", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalanceOtherSources)
        flw0.SetFlowBreak(Me.txtBalanceOtherSources, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChrgAtSpecialRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChrgAtSpecialRate)
        flw0.SetFlowBreak(Me.txtIncChrgAtSpecialRate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthIncomeUndXIIA", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthIncomeUndXIIA)
        flw0.SetFlowBreak(Me.txtOthIncomeUndXIIA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtWinningFromLotteries", .AutoSize = True})
        flw0.Controls.Add(Me.txtWinningFromLotteries)
        flw0.SetFlowBreak(Me.txtWinningFromLotteries, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInterestIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtInterestIncome)
        flw0.SetFlowBreak(Me.txtInterestIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherGrossIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherGrossIncome)
        flw0.SetFlowBreak(Me.txtOtherGrossIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalOtherSourcesIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalOtherSourcesIncome)
        flw0.SetFlowBreak(Me.txtTotalOtherSourcesIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherSourceIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherSourceIncome)
        flw0.SetFlowBreak(Me.txtOtherSourceIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherIncomeOthSource", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherIncomeOthSource)
        flw0.SetFlowBreak(Me.txtOtherIncomeOthSource, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSec57", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSec57)
        flw0.SetFlowBreak(Me.txtTotalSec57, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNoOfBranches", .AutoSize = True})
        flw0.Controls.Add(Me.txtNoOfBranches)
        flw0.SetFlowBreak(Me.txtNoOfBranches, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBF", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBF)
        flw0.SetFlowBreak(Me.txtOS115BBF, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBE", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBE)
        flw0.SetFlowBreak(Me.txtOS115BBE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBDA", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBDA)
        flw0.SetFlowBreak(Me.txtOS115BBDA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOS115BBG", .AutoSize = True})
        flw0.Controls.Add(Me.txtOS115BBG)
        flw0.SetFlowBreak(Me.txtOS115BBG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed59", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed59)
        flw0.SetFlowBreak(Me.txtOSDed59, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed58", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed58)
        flw0.SetFlowBreak(Me.txtOSDed58, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncomeFrmOthSrc", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncomeFrmOthSrc)
        flw0.SetFlowBreak(Me.txtIncomeFrmOthSrc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed59RaceHor", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed59RaceHor)
        flw0.SetFlowBreak(Me.txtOSDed59RaceHor, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOSDed58RaceHor", .AutoSize = True})
        flw0.Controls.Add(Me.txtOSDed58RaceHor)
        flw0.SetFlowBreak(Me.txtOSDed58RaceHor, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboPLAcntPrepAsperAGM", .AutoSize = True})
        flw0.Controls.Add(Me.cboPLAcntPrepAsperAGM)
        flw0.SetFlowBreak(Me.cboPLAcntPrepAsperAGM, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboPLAcntPrepSchedVICompAct", .AutoSize = True})
        flw0.Controls.Add(Me.cboPLAcntPrepSchedVICompAct)
        flw0.SetFlowBreak(Me.cboPLAcntPrepSchedVICompAct, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtMATLiabAllAssYrAvailSubseqYr", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtMATLiabAllAssYrAvailSubseqYr)
        flw0.SetFlowBreak(Me.txtAmtMATLiabAllAssYrAvailSubseqYr, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtTaxCredUs115JAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtTaxCredUs115JAA)
        flw0.SetFlowBreak(Me.txtAmtTaxCredUs115JAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtOfTaxWithCred", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtOfTaxWithCred)
        flw0.SetFlowBreak(Me.txtAmtOfTaxWithCred, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxOthProvCurrAssYr", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxOthProvCurrAssYr)
        flw0.SetFlowBreak(Me.txtTaxOthProvCurrAssYr, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxUs115JBCurrAssYr", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxUs115JBCurrAssYr)
        flw0.SetFlowBreak(Me.txtTaxUs115JBCurrAssYr, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboTR", .AutoSize = True})
        flw0.Controls.Add(Me.cboTR)
        flw0.SetFlowBreak(Me.cboTR, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTaxRefund", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTaxRefund)
        flw0.SetFlowBreak(Me.txtTotalTaxRefund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxReliefAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxReliefAY)
        flw0.SetFlowBreak(Me.txtTaxReliefAY, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotTaxOnFSI", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotTaxOnFSI)
        flw0.SetFlowBreak(Me.txtTotTaxOnFSI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotIncDTANotAppl", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotIncDTANotAppl)
        flw0.SetFlowBreak(Me.txtTotIncDTANotAppl, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotIncDTAAppl", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotIncDTAAppl)
        flw0.SetFlowBreak(Me.txtTotIncDTAAppl, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSATaxPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtSATaxPaid)
        flw0.SetFlowBreak(Me.txtSATaxPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAdvTaxPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtAdvTaxPaid)
        flw0.SetFlowBreak(Me.txtAdvTaxPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtSurcharge)
        flw0.SetFlowBreak(Me.txtSurcharge, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNormalRateTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtNormalRateTax)
        flw0.SetFlowBreak(Me.txtNormalRateTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRebate", .AutoSize = True})
        flw0.Controls.Add(Me.txtRebate)
        flw0.SetFlowBreak(Me.txtRebate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetAgriculturalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetAgriculturalIncome)
        flw0.SetFlowBreak(Me.txtNetAgriculturalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDividendsIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtDividendsIncome)
        flw0.SetFlowBreak(Me.txtDividendsIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRentalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtRentalIncome)
        flw0.SetFlowBreak(Me.txtRentalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductionSec57RaceHorse", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductionSec57RaceHorse)
        flw0.SetFlowBreak(Me.txtDeductionSec57RaceHorse, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReceiptRaceHorse", .AutoSize = True})
        flw0.Controls.Add(Me.txtReceiptRaceHorse)
        flw0.SetFlowBreak(Me.txtReceiptRaceHorse, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDepreciationSec57", .AutoSize = True})
        flw0.Controls.Add(Me.txtDepreciationSec57)
        flw0.SetFlowBreak(Me.txtDepreciationSec57, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExpensesSec57", .AutoSize = True})
        flw0.Controls.Add(Me.txtExpensesSec57)
        flw0.SetFlowBreak(Me.txtExpensesSec57, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCorpusFund", .AutoSize = True})
        flw0.Controls.Add(Me.txtCorpusFund)
        flw0.SetFlowBreak(Me.txtCorpusFund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtVoluntaryContriFund", .AutoSize = True})
        flw0.Controls.Add(Me.txtVoluntaryContriFund)
        flw0.SetFlowBreak(Me.txtVoluntaryContriFund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAnonymousAggregateInc", .AutoSize = True})
        flw0.Controls.Add(Me.txtAnonymousAggregateInc)
        flw0.SetFlowBreak(Me.txtAnonymousAggregateInc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDonationRcvd", .AutoSize = True})
        flw0.Controls.Add(Me.txtDonationRcvd)
        flw0.SetFlowBreak(Me.txtDonationRcvd, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFCorpusFund", .AutoSize = True})
        flw0.Controls.Add(Me.txtFCorpusFund)
        flw0.SetFlowBreak(Me.txtFCorpusFund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFOtherThanCorpusFund", .AutoSize = True})
        flw0.Controls.Add(Me.txtFOtherThanCorpusFund)
        flw0.SetFlowBreak(Me.txtFOtherThanCorpusFund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDonationChargable", .AutoSize = True})
        flw0.Controls.Add(Me.txtDonationChargable)
        flw0.SetFlowBreak(Me.txtDonationChargable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalContriFund", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalContriFund)
        flw0.SetFlowBreak(Me.txtTotalContriFund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtForeignContriFund", .AutoSize = True})
        flw0.Controls.Add(Me.txtForeignContriFund)
        flw0.SetFlowBreak(Me.txtForeignContriFund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEffectOnProfitLoss", .AutoSize = True})
        flw0.Controls.Add(Me.txtEffectOnProfitLoss)
        flw0.SetFlowBreak(Me.txtEffectOnProfitLoss, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboStockValuation", .AutoSize = True})
        flw0.Controls.Add(Me.cboStockValuation)
        flw0.SetFlowBreak(Me.cboStockValuation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboFinishedGoods", .AutoSize = True})
        flw0.Controls.Add(Me.cboFinishedGoods)
        flw0.SetFlowBreak(Me.cboFinishedGoods, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboRawMaterial", .AutoSize = True})
        flw0.Controls.Add(Me.cboRawMaterial)
        flw0.SetFlowBreak(Me.cboRawMaterial, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEffectOnProfit", .AutoSize = True})
        flw0.Controls.Add(Me.txtEffectOnProfit)
        flw0.SetFlowBreak(Me.txtEffectOnProfit, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboChangeInAccounting", .AutoSize = True})
        flw0.Controls.Add(Me.cboChangeInAccounting)
        flw0.SetFlowBreak(Me.cboChangeInAccounting, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboAccountingMethod", .AutoSize = True})
        flw0.Controls.Add(Me.cboAccountingMethod)
        flw0.SetFlowBreak(Me.cboAccountingMethod, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOSOther", .AutoSize = True})
        flw0.Controls.Add(Me.sprOSOther)
        flw0.SetFlowBreak(Me.sprOSOther, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOtherDonation", .AutoSize = True})
        flw0.Controls.Add(Me.txtOtherDonation)
        flw0.SetFlowBreak(Me.txtOtherDonation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrantsReceivedFormGovt", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrantsReceivedFormGovt)
        flw0.SetFlowBreak(Me.txtGrantsReceivedFormGovt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrantsReceivedFromCompanie", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrantsReceivedFromCompanie)
        flw0.SetFlowBreak(Me.txtGrantsReceivedFromCompanie, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOthCurpusTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtOthCurpusTotal)
        flw0.SetFlowBreak(Me.txtOthCurpusTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSpecificGrants", .AutoSize = True})
        flw0.Controls.Add(Me.txtSpecificGrants)
        flw0.SetFlowBreak(Me.txtSpecificGrants, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAuditSec", .AutoSize = True})
        flw0.Controls.Add(Me.sprAuditSec)
        flw0.SetFlowBreak(Me.sprAuditSec, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOtherDetailB1", .AutoSize = True})
        flw0.Controls.Add(Me.sprOtherDetailB1)
        flw0.SetFlowBreak(Me.sprOtherDetailB1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAmtAccumulatedDetail", .AutoSize = True})
        flw0.Controls.Add(Me.sprAmtAccumulatedDetail)
        flw0.SetFlowBreak(Me.sprAmtAccumulatedDetail, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchLNamePY", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchLNamePY)
        flw0.SetFlowBreak(Me.sprSchLNamePY, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchLAuthorName", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchLAuthorName)
        flw0.SetFlowBreak(Me.sprSchLAuthorName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchLRelativesName", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchLRelativesName)
        flw0.SetFlowBreak(Me.sprSchLRelativesName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchLContribution", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchLContribution)
        flw0.SetFlowBreak(Me.sprSchLContribution, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchKPartB", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchKPartB)
        flw0.SetFlowBreak(Me.sprSchKPartB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchKPartC", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchKPartC)
        flw0.SetFlowBreak(Me.sprSchKPartC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchKPartD", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchKPartD)
        flw0.SetFlowBreak(Me.sprSchKPartD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchKPartE", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchKPartE)
        flw0.SetFlowBreak(Me.sprSchKPartE, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFullName", .AutoSize = True})
        flw0.Controls.Add(Me.txtFullName)
        flw0.SetFlowBreak(Me.txtFullName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAuditDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprAuditDetails)
        flw0.SetFlowBreak(Me.sprAuditDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBusinessActivity", .AutoSize = True})
        flw0.Controls.Add(Me.sprBusinessActivity)
        flw0.SetFlowBreak(Me.sprBusinessActivity, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprIncChargebleIT3", .AutoSize = True})
        flw0.Controls.Add(Me.sprIncChargebleIT3)
        flw0.SetFlowBreak(Me.sprIncChargebleIT3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTDS16", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTDS16)
        flw0.SetFlowBreak(Me.txtTotalTDS16, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS16", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS16)
        flw0.SetFlowBreak(Me.sprTDS16, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalSATax", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalSATax)
        flw0.SetFlowBreak(Me.txtTotalSATax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSellerTDS", .AutoSize = True})
        flw0.Controls.Add(Me.txtSellerTDS)
        flw0.SetFlowBreak(Me.txtSellerTDS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTDS16A", .AutoSize = True})
        flw0.Controls.Add(Me.txtTDS16A)
        flw0.SetFlowBreak(Me.txtTDS16A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTCS", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTCS)
        flw0.SetFlowBreak(Me.txtTotalTCS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchBA", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchBA)
        flw0.SetFlowBreak(Me.sprSchBA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprHouseProperty", .AutoSize = True})
        flw0.Controls.Add(Me.sprHouseProperty)
        flw0.SetFlowBreak(Me.sprHouseProperty, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTenantDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprTenantDetails)
        flw0.SetFlowBreak(Me.sprTenantDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2CoOwnerProp", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2CoOwnerProp)
        flw0.SetFlowBreak(Me.sprITR2CoOwnerProp, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchdFSI", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchdFSI)
        flw0.SetFlowBreak(Me.sprITR2SchdFSI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchdTR", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchdTR)
        flw0.SetFlowBreak(Me.sprITR2SchdTR, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprITR2SchFAG", .AutoSize = True})
        flw0.Controls.Add(Me.sprITR2SchFAG)
        flw0.SetFlowBreak(Me.sprITR2SchFAG, True)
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
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSITAXTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSITAXTotal)
        flw0.SetFlowBreak(Me.txtSITAXTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchdSITotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchdSITotal)
        flw0.SetFlowBreak(Me.txtSchdSITotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboReturnType", .AutoSize = True})
        flw0.Controls.Add(Me.cboReturnType)
        flw0.SetFlowBreak(Me.cboReturnType, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprAdvanceTax", .AutoSize = True})
        flw0.Controls.Add(Me.sprAdvanceTax)
        flw0.SetFlowBreak(Me.sprAdvanceTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTCS", .AutoSize = True})
        flw0.Controls.Add(Me.sprTCS)
        flw0.SetFlowBreak(Me.sprTCS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAY", .AutoSize = True})
        flw0.Controls.Add(Me.txtAY)
        flw0.SetFlowBreak(Me.txtAY, True)
        Me.lblFillFrom.AutoSize = True
        flw0.Controls.Add(Me.lblFillFrom)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS16A", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS16A)
        flw0.SetFlowBreak(Me.sprTDS16A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprTDS26QB", .AutoSize = True})
        flw0.Controls.Add(Me.sprTDS26QB)
        flw0.SetFlowBreak(Me.sprTDS26QB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPAN", .AutoSize = True})
        flw0.Controls.Add(Me.txtPAN)
        flw0.SetFlowBreak(Me.txtPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboReturnCode", .AutoSize = True})
        flw0.Controls.Add(Me.cboReturnCode)
        flw0.SetFlowBreak(Me.cboReturnCode, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboReturnFurnished", .AutoSize = True})
        flw0.Controls.Add(Me.cboReturnFurnished)
        flw0.SetFlowBreak(Me.cboReturnFurnished, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddAmountReferedtoAccumulatedAmount", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddAmountReferedtoAccumulatedAmount)
        flw0.SetFlowBreak(Me.txtAddAmountReferedtoAccumulatedAmount, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalIncome)
        flw0.SetFlowBreak(Me.txtTotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBankAcNumber", .AutoSize = True})
        flw0.Controls.Add(Me.txtBankAcNumber)
        flw0.SetFlowBreak(Me.txtBankAcNumber, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchAITotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchAITotal)
        flw0.SetFlowBreak(Me.txtSchAITotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECTotal)
        flw0.SetFlowBreak(Me.txtSchECTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234F", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234F)
        flw0.SetFlowBreak(Me.txtInt234F, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAccumulate4", .AutoSize = True})
        flw0.Controls.Add(Me.txtAccumulate4)
        flw0.SetFlowBreak(Me.txtAccumulate4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAccumulate3", .AutoSize = True})
        flw0.Controls.Add(Me.txtAccumulate3)
        flw0.SetFlowBreak(Me.txtAccumulate3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAccumulate2", .AutoSize = True})
        flw0.Controls.Add(Me.txtAccumulate2)
        flw0.SetFlowBreak(Me.txtAccumulate2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAccumulate1", .AutoSize = True})
        flw0.Controls.Add(Me.txtAccumulate1)
        flw0.SetFlowBreak(Me.txtAccumulate1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAccumulate", .AutoSize = True})
        flw0.Controls.Add(Me.txtAccumulate)
        flw0.SetFlowBreak(Me.txtAccumulate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAccumulate5", .AutoSize = True})
        flw0.Controls.Add(Me.txtAccumulate5)
        flw0.SetFlowBreak(Me.txtAccumulate5, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "btnSaveToComputation", .AutoSize = True})
        flw0.Controls.Add(Me.btnSaveToComputation)
        flw0.SetFlowBreak(Me.btnSaveToComputation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRentEarlierYear", .AutoSize = True})
        flw0.Controls.Add(Me.txtRentEarlierYear)
        flw0.SetFlowBreak(Me.txtRentEarlierYear, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHousePropIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtHousePropIncome)
        flw0.SetFlowBreak(Me.txtHousePropIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalCG", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalCG)
        flw0.SetFlowBreak(Me.txtTotalCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboOA", .AutoSize = True})
        flw0.Controls.Add(Me.cboOA)
        flw0.SetFlowBreak(Me.cboOA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cbo94Act", .AutoSize = True})
        flw0.Controls.Add(Me.cbo94Act)
        flw0.SetFlowBreak(Me.cbo94Act, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboAnnualReceipt", .AutoSize = True})
        flw0.Controls.Add(Me.cboAnnualReceipt)
        flw0.SetFlowBreak(Me.cboAnnualReceipt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboAuditYesNo", .AutoSize = True})
        flw0.Controls.Add(Me.cboAuditYesNo)
        flw0.SetFlowBreak(Me.cboAuditYesNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboBankFlag", .AutoSize = True})
        flw0.Controls.Add(Me.cboBankFlag)
        flw0.SetFlowBreak(Me.cboBankFlag, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboCapacityReprYesNo", .AutoSize = True})
        flw0.Controls.Add(Me.cboCapacityReprYesNo)
        flw0.SetFlowBreak(Me.cboCapacityReprYesNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboCommercial", .AutoSize = True})
        flw0.Controls.Add(Me.cboCommercial)
        flw0.SetFlowBreak(Me.cboCommercial, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboCountry", .AutoSize = True})
        flw0.Controls.Add(Me.cboCountry)
        flw0.SetFlowBreak(Me.cboCountry, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboFSI", .AutoSize = True})
        flw0.Controls.Add(Me.cboFSI)
        flw0.SetFlowBreak(Me.cboFSI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboPEIndia", .AutoSize = True})
        flw0.Controls.Add(Me.cboPEIndia)
        flw0.SetFlowBreak(Me.cboPEIndia, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboPublicUtility", .AutoSize = True})
        flw0.Controls.Add(Me.cboPublicUtility)
        flw0.SetFlowBreak(Me.cboPublicUtility, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboResStatus", .AutoSize = True})
        flw0.Controls.Add(Me.cboResStatus)
        flw0.SetFlowBreak(Me.cboResStatus, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboState", .AutoSize = True})
        flw0.Controls.Add(Me.cboState)
        flw0.SetFlowBreak(Me.cboState, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboStatus", .AutoSize = True})
        flw0.Controls.Add(Me.cboStatus)
        flw0.SetFlowBreak(Me.cboStatus, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboSubStatus", .AutoSize = True})
        flw0.Controls.Add(Me.cboSubStatus)
        flw0.SetFlowBreak(Me.cboSubStatus, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboYNOutsideIndia", .AutoSize = True})
        flw0.Controls.Add(Me.cboYNOutsideIndia)
        flw0.SetFlowBreak(Me.cboYNOutsideIndia, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "cboYesNo", .AutoSize = True})
        flw0.Controls.Add(Me.cboYesNo)
        flw0.SetFlowBreak(Me.cboYesNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "chk92E", .AutoSize = True})
        flw0.Controls.Add(Me.chk92E)
        flw0.SetFlowBreak(Me.chk92E, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbER", .AutoSize = True})
        flw0.Controls.Add(Me.grbER)
        flw0.SetFlowBreak(Me.grbER, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "grbTenant", .AutoSize = True})
        flw0.Controls.Add(Me.grbTenant)
        flw0.SetFlowBreak(Me.grbTenant, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskDOB", .AutoSize = True})
        flw0.Controls.Add(Me.mskDOB)
        flw0.SetFlowBreak(Me.mskDOB, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskDate)
        flw0.SetFlowBreak(Me.mskDate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskNoticeDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskNoticeDate)
        flw0.SetFlowBreak(Me.mskNoticeDate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskReprPAN", .AutoSize = True})
        flw0.Controls.Add(Me.mskReprPAN)
        flw0.SetFlowBreak(Me.mskReprPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskRetDate", .AutoSize = True})
        flw0.Controls.Add(Me.mskRetDate)
        flw0.SetFlowBreak(Me.mskRetDate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "mskTI4iva", .AutoSize = True})
        flw0.Controls.Add(Me.mskTI4iva)
        flw0.SetFlowBreak(Me.mskTI4iva, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprBankForeign", .AutoSize = True})
        flw0.Controls.Add(Me.sprBankForeign)
        flw0.SetFlowBreak(Me.sprBankForeign, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprPTI", .AutoSize = True})
        flw0.Controls.Add(Me.sprPTI)
        flw0.SetFlowBreak(Me.sprPTI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchAI", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchAI)
        flw0.SetFlowBreak(Me.sprSchAI, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchEC", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchEC)
        flw0.SetFlowBreak(Me.sprSchEC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt111ASpecialRate", .AutoSize = True})
        flw0.Controls.Add(Me.txt111ASpecialRate)
        flw0.SetFlowBreak(Me.txt111ASpecialRate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txt7Total", .AutoSize = True})
        flw0.Controls.Add(Me.txt7Total)
        flw0.SetFlowBreak(Me.txt7Total, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAccumulatedAmount", .AutoSize = True})
        flw0.Controls.Add(Me.txtAccumulatedAmount)
        flw0.SetFlowBreak(Me.txtAccumulatedAmount, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress1", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress1)
        flw0.SetFlowBreak(Me.txtAddress1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress2", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress2)
        flw0.SetFlowBreak(Me.txtAddress2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress3", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress3)
        flw0.SetFlowBreak(Me.txtAddress3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAddress4", .AutoSize = True})
        flw0.Controls.Add(Me.txtAddress4)
        flw0.SetFlowBreak(Me.txtAddress4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAggregateIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtAggregateIncome)
        flw0.SetFlowBreak(Me.txtAggregateIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAggregateLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtAggregateLiability)
        flw0.SetFlowBreak(Me.txtAggregateLiability, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtAppliedAsPer11C", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtAppliedAsPer11C)
        flw0.SetFlowBreak(Me.txtAmtAppliedAsPer11C, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAmtReligiousPurpose", .AutoSize = True})
        flw0.Controls.Add(Me.txtAmtReligiousPurpose)
        flw0.SetFlowBreak(Me.txtAmtReligiousPurpose, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAnonymousDonation", .AutoSize = True})
        flw0.Controls.Add(Me.txtAnonymousDonation)
        flw0.SetFlowBreak(Me.txtAnonymousDonation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAnonymousDonations", .AutoSize = True})
        flw0.Controls.Add(Me.txtAnonymousDonations)
        flw0.SetFlowBreak(Me.txtAnonymousDonations, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAppliedAmount", .AutoSize = True})
        flw0.Controls.Add(Me.txtAppliedAmount)
        flw0.SetFlowBreak(Me.txtAppliedAmount, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtApprovalNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtApprovalNo)
        flw0.SetFlowBreak(Me.txtApprovalNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAssDesignation", .AutoSize = True})
        flw0.Controls.Add(Me.txtAssDesignation)
        flw0.SetFlowBreak(Me.txtAssDesignation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtAssesseeName", .AutoSize = True})
        flw0.Controls.Add(Me.txtAssesseeName)
        flw0.SetFlowBreak(Me.txtAssesseeName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBalanceRaceHorseIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtBalanceRaceHorseIncome)
        flw0.SetFlowBreak(Me.txtBalanceRaceHorseIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtBankName", .AutoSize = True})
        flw0.Controls.Add(Me.txtBankName)
        flw0.SetFlowBreak(Me.txtBankName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCapTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtCapTotal)
        flw0.SetFlowBreak(Me.txtCapTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCapTotal2", .AutoSize = True})
        flw0.Controls.Add(Me.txtCapTotal2)
        flw0.SetFlowBreak(Me.txtCapTotal2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtChargeableIncome11_1B", .AutoSize = True})
        flw0.Controls.Add(Me.txtChargeableIncome11_1B)
        flw0.SetFlowBreak(Me.txtChargeableIncome11_1B, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtChargeableIncome11_3", .AutoSize = True})
        flw0.Controls.Add(Me.txtChargeableIncome11_3)
        flw0.SetFlowBreak(Me.txtChargeableIncome11_3, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtChargeableIncome11_4", .AutoSize = True})
        flw0.Controls.Add(Me.txtChargeableIncome11_4)
        flw0.SetFlowBreak(Me.txtChargeableIncome11_4, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtChargeableIncome12_2", .AutoSize = True})
        flw0.Controls.Add(Me.txtChargeableIncome12_2)
        flw0.SetFlowBreak(Me.txtChargeableIncome12_2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCity", .AutoSize = True})
        flw0.Controls.Add(Me.txtCity)
        flw0.SetFlowBreak(Me.txtCity, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCountryCodeMobileNo1", .AutoSize = True})
        flw0.Controls.Add(Me.txtCountryCodeMobileNo1)
        flw0.SetFlowBreak(Me.txtCountryCodeMobileNo1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCountryCodeMobileNo2", .AutoSize = True})
        flw0.Controls.Add(Me.txtCountryCodeMobileNo2)
        flw0.SetFlowBreak(Me.txtCountryCodeMobileNo2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtCurrentYearLoss", .AutoSize = True})
        flw0.Controls.Add(Me.txtCurrentYearLoss)
        flw0.SetFlowBreak(Me.txtCurrentYearLoss, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDateofApproval", .AutoSize = True})
        flw0.Controls.Add(Me.txtDateofApproval)
        flw0.SetFlowBreak(Me.txtDateofApproval, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductionCha10AA", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductionCha10AA)
        flw0.SetFlowBreak(Me.txtDeductionCha10AA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeductionChaVIA", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeductionChaVIA)
        flw0.SetFlowBreak(Me.txtDeductionChaVIA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeemedAmount", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeemedAmount)
        flw0.SetFlowBreak(Me.txtDeemedAmount, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDeemedSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtDeemedSurcharge)
        flw0.SetFlowBreak(Me.txtDeemedSurcharge, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtDesignation", .AutoSize = True})
        flw0.Controls.Add(Me.txtDesignation)
        flw0.SetFlowBreak(Me.txtDesignation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEduCess", .AutoSize = True})
        flw0.Controls.Add(Me.txtEduCess)
        flw0.SetFlowBreak(Me.txtEduCess, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEmail1", .AutoSize = True})
        flw0.Controls.Add(Me.txtEmail1)
        flw0.SetFlowBreak(Me.txtEmail1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtEmail2", .AutoSize = True})
        flw0.Controls.Add(Me.txtEmail2)
        flw0.SetFlowBreak(Me.txtEmail2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExmpIncomeUS1021", .AutoSize = True})
        flw0.Controls.Add(Me.txtExmpIncomeUS1021)
        flw0.SetFlowBreak(Me.txtExmpIncomeUS1021, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExmptIncomeUS1023C", .AutoSize = True})
        flw0.Controls.Add(Me.txtExmptIncomeUS1023C)
        flw0.SetFlowBreak(Me.txtExmptIncomeUS1023C, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtExmptIncomeUnderAnyClause", .AutoSize = True})
        flw0.Controls.Add(Me.txtExmptIncomeUnderAnyClause)
        flw0.SetFlowBreak(Me.txtExmptIncomeUnderAnyClause, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFatherName", .AutoSize = True})
        flw0.Controls.Add(Me.txtFatherName)
        flw0.SetFlowBreak(Me.txtFatherName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtFax", .AutoSize = True})
        flw0.Controls.Add(Me.txtFax)
        flw0.SetFlowBreak(Me.txtFax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossIncome)
        flw0.SetFlowBreak(Me.txtGrossIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTaxLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTaxLiability)
        flw0.SetFlowBreak(Me.txtGrossTaxLiability, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTaxPayable", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTaxPayable)
        flw0.SetFlowBreak(Me.txtGrossTaxPayable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtGrossTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtGrossTotalIncome)
        flw0.SetFlowBreak(Me.txtGrossTotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtHPIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtHPIncome)
        flw0.SetFlowBreak(Me.txtHPIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIFSC", .AutoSize = True})
        flw0.Controls.Add(Me.txtIFSC)
        flw0.SetFlowBreak(Me.txtIFSC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChagbleUS113", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChagbleUS113)
        flw0.SetFlowBreak(Me.txtIncChagbleUS113, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChargbleTotal", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChargbleTotal)
        flw0.SetFlowBreak(Me.txtIncChargbleTotal, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChargeAtMaxMarginalRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChargeAtMaxMarginalRate)
        flw0.SetFlowBreak(Me.txtIncChargeAtMaxMarginalRate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChargeableUs11_1", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChargeableUs11_1)
        flw0.SetFlowBreak(Me.txtIncChargeableUs11_1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChrgbleUS13", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChrgbleUS13)
        flw0.SetFlowBreak(Me.txtIncChrgbleUS13, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChrgbleUS13A", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChrgbleUS13A)
        flw0.SetFlowBreak(Me.txtIncChrgbleUS13A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncChrgbleUS13B", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncChrgbleUS13B)
        flw0.SetFlowBreak(Me.txtIncChrgbleUS13B, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtIncomFromOtherSources", .AutoSize = True})
        flw0.Controls.Add(Me.txtIncomFromOtherSources)
        flw0.SetFlowBreak(Me.txtIncomFromOtherSources, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234A", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234A)
        flw0.SetFlowBreak(Me.txtInt234A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234B", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234B)
        flw0.SetFlowBreak(Me.txtInt234B, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtInt234C", .AutoSize = True})
        flw0.Controls.Add(Me.txtInt234C)
        flw0.SetFlowBreak(Me.txtInt234C, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtLongTerm", .AutoSize = True})
        flw0.Controls.Add(Me.txtLongTerm)
        flw0.SetFlowBreak(Me.txtLongTerm, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtMobileNo1", .AutoSize = True})
        flw0.Controls.Add(Me.txtMobileNo1)
        flw0.SetFlowBreak(Me.txtMobileNo1, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtMobileNo2", .AutoSize = True})
        flw0.Controls.Add(Me.txtMobileNo2)
        flw0.SetFlowBreak(Me.txtMobileNo2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetTaxLiability", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetTaxLiability)
        flw0.SetFlowBreak(Me.txtNetTaxLiability, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetTrasferCapAsst", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetTrasferCapAsst)
        flw0.SetFlowBreak(Me.txtNetTrasferCapAsst, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNetTrasferCapAsst2", .AutoSize = True})
        flw0.Controls.Add(Me.txtNetTrasferCapAsst2)
        flw0.SetFlowBreak(Me.txtNetTrasferCapAsst2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtNoticeNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtNoticeNo)
        flw0.SetFlowBreak(Me.txtNoticeNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtOther", .AutoSize = True})
        flw0.Controls.Add(Me.txtOther)
        flw0.SetFlowBreak(Me.txtOther, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPIN", .AutoSize = True})
        flw0.Controls.Add(Me.txtPIN)
        flw0.SetFlowBreak(Me.txtPIN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPercntAnyTrade", .AutoSize = True})
        flw0.Controls.Add(Me.txtPercntAnyTrade)
        flw0.SetFlowBreak(Me.txtPercntAnyTrade, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPercntNatOfTrade", .AutoSize = True})
        flw0.Controls.Add(Me.txtPercntNatOfTrade)
        flw0.SetFlowBreak(Me.txtPercntNatOfTrade, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPhoneNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtPhoneNo)
        flw0.SetFlowBreak(Me.txtPhoneNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtPreYrAggrIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtPreYrAggrIncome)
        flw0.SetFlowBreak(Me.txtPreYrAggrIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtProfitGains", .AutoSize = True})
        flw0.Controls.Add(Me.txtProfitGains)
        flw0.SetFlowBreak(Me.txtProfitGains, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReceiptNo", .AutoSize = True})
        flw0.Controls.Add(Me.txtReceiptNo)
        flw0.SetFlowBreak(Me.txtReceiptNo, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRefund", .AutoSize = True})
        flw0.Controls.Add(Me.txtRefund)
        flw0.SetFlowBreak(Me.txtRefund, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief90", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief90)
        flw0.SetFlowBreak(Me.txtRelief90, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRelief91", .AutoSize = True})
        flw0.Controls.Add(Me.txtRelief91)
        flw0.SetFlowBreak(Me.txtRelief91, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtRepaymentOfLoan", .AutoSize = True})
        flw0.Controls.Add(Me.txtRepaymentOfLoan)
        flw0.SetFlowBreak(Me.txtRepaymentOfLoan, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReprAddress", .AutoSize = True})
        flw0.Controls.Add(Me.txtReprAddress)
        flw0.SetFlowBreak(Me.txtReprAddress, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtReprName", .AutoSize = True})
        flw0.Controls.Add(Me.txtReprName)
        flw0.SetFlowBreak(Me.txtReprName, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSTDCode", .AutoSize = True})
        flw0.Controls.Add(Me.txtSTDCode)
        flw0.SetFlowBreak(Me.txtSTDCode, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchAIAgri", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchAIAgri)
        flw0.SetFlowBreak(Me.txtSchAIAgri, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchAICommission", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchAICommission)
        flw0.SetFlowBreak(Me.txtSchAICommission, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchAIDivident", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchAIDivident)
        flw0.SetFlowBreak(Me.txtSchAIDivident, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchAIIncidental", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchAIIncidental)
        flw0.SetFlowBreak(Me.txtSchAIIncidental, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchAIInterest", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchAIInterest)
        flw0.SetFlowBreak(Me.txtSchAIInterest, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchAIMainObject", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchAIMainObject)
        flw0.SetFlowBreak(Me.txtSchAIMainObject, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchAIOthers", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchAIOthers)
        flw0.SetFlowBreak(Me.txtSchAIOthers, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchAIRent", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchAIRent)
        flw0.SetFlowBreak(Me.txtSchAIRent, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECCapAsset", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECCapAsset)
        flw0.SetFlowBreak(Me.txtSchECCapAsset, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECCapAsset2", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECCapAsset2)
        flw0.SetFlowBreak(Me.txtSchECCapAsset2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECCapitalWork", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECCapitalWork)
        flw0.SetFlowBreak(Me.txtSchECCapitalWork, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECCapitalWork2", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECCapitalWork2)
        flw0.SetFlowBreak(Me.txtSchECCapitalWork2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECConsi", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECConsi)
        flw0.SetFlowBreak(Me.txtSchECConsi, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECConsi2", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECConsi2)
        flw0.SetFlowBreak(Me.txtSchECConsi2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECDesc", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECDesc)
        flw0.SetFlowBreak(Me.txtSchECDesc, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECExempt", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECExempt)
        flw0.SetFlowBreak(Me.txtSchECExempt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECExempt2", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECExempt2)
        flw0.SetFlowBreak(Me.txtSchECExempt2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchECTotal2", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchECTotal2)
        flw0.SetFlowBreak(Me.txtSchECTotal2, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchPTIIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchPTIIncome)
        flw0.SetFlowBreak(Me.txtSchPTIIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSchPTITDS", .AutoSize = True})
        flw0.Controls.Add(Me.txtSchPTITDS)
        flw0.SetFlowBreak(Me.txtSchPTITDS, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtShortTerm", .AutoSize = True})
        flw0.Controls.Add(Me.txtShortTerm)
        flw0.SetFlowBreak(Me.txtShortTerm, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSpecialRateIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtSpecialRateIncome)
        flw0.SetFlowBreak(Me.txtSpecialRateIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSplRateTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtSplRateTax)
        flw0.SetFlowBreak(Me.txtSplRateTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtSurcharge25", .AutoSize = True})
        flw0.Controls.Add(Me.txtSurcharge25)
        flw0.SetFlowBreak(Me.txtSurcharge25, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTCSPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTCSPaid)
        flw0.SetFlowBreak(Me.txtTCSPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTDSPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTDSPaid)
        flw0.SetFlowBreak(Me.txtTDSPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxOnAnonymousDonations", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxOnAnonymousDonations)
        flw0.SetFlowBreak(Me.txtTaxOnAnonymousDonations, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxOnMaxMarginalRate", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxOnMaxMarginalRate)
        flw0.SetFlowBreak(Me.txtTaxOnMaxMarginalRate, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPaid115JD", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPaid115JD)
        flw0.SetFlowBreak(Me.txtTaxPaid115JD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayable", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayable)
        flw0.SetFlowBreak(Me.txtTaxPayable, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayable115JAA", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayable115JAA)
        flw0.SetFlowBreak(Me.txtTaxPayable115JAA, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTaxPayableOnTotalIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtTaxPayableOnTotalIncome)
        flw0.SetFlowBreak(Me.txtTaxPayableOnTotalIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotSurcharge", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotSurcharge)
        flw0.SetFlowBreak(Me.txtTotSurcharge, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalAdditions", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalAdditions)
        flw0.SetFlowBreak(Me.txtTotalAdditions, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalCapGain", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalCapGain)
        flw0.SetFlowBreak(Me.txtTotalCapGain, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalDeductions", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalDeductions)
        flw0.SetFlowBreak(Me.txtTotalDeductions, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalInterest", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalInterest)
        flw0.SetFlowBreak(Me.txtTotalInterest, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalRelief", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalRelief)
        flw0.SetFlowBreak(Me.txtTotalRelief, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTotalTaxesPaid", .AutoSize = True})
        flw0.Controls.Add(Me.txtTotalTaxesPaid)
        flw0.SetFlowBreak(Me.txtTotalTaxesPaid, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtTxReliefUS90A", .AutoSize = True})
        flw0.Controls.Add(Me.txtTxReliefUS90A)
        flw0.SetFlowBreak(Me.txtTxReliefUS90A, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtUtilisedDeemedAmt", .AutoSize = True})
        flw0.Controls.Add(Me.txtUtilisedDeemedAmt)
        flw0.SetFlowBreak(Me.txtUtilisedDeemedAmt, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtVerfPAN", .AutoSize = True})
        flw0.Controls.Add(Me.txtVerfPAN)
        flw0.SetFlowBreak(Me.txtVerfPAN, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtVerfPlace", .AutoSize = True})
        flw0.Controls.Add(Me.txtVerfPlace)
        flw0.SetFlowBreak(Me.txtVerfPlace, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtVolContribution", .AutoSize = True})
        flw0.Controls.Add(Me.txtVolContribution)
        flw0.SetFlowBreak(Me.txtVolContribution, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtVoluntryCorpus", .AutoSize = True})
        flw0.Controls.Add(Me.txtVoluntryCorpus)
        flw0.SetFlowBreak(Me.txtVoluntryCorpus, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtZipCode", .AutoSize = True})
        flw0.Controls.Add(Me.txtZipCode)
        flw0.SetFlowBreak(Me.txtZipCode, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedEducation", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedEducation)
        flw0.SetFlowBreak(Me.txtdeemedEducation, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedIncome", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedIncome)
        flw0.SetFlowBreak(Me.txtdeemedIncome, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "txtdeemedTax", .AutoSize = True})
        flw0.Controls.Add(Me.txtdeemedTax)
        flw0.SetFlowBreak(Me.txtdeemedTax, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOtherGross", .AutoSize = True})
        flw0.Controls.Add(Me.sprOtherGross)
        flw0.SetFlowBreak(Me.sprOtherGross, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSCHAMT", .AutoSize = True})
        flw0.Controls.Add(Me.sprSCHAMT)
        flw0.SetFlowBreak(Me.sprSCHAMT, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprMAT", .AutoSize = True})
        flw0.Controls.Add(Me.sprMAT)
        flw0.SetFlowBreak(Me.sprMAT, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprMATC", .AutoSize = True})
        flw0.Controls.Add(Me.sprMATC)
        flw0.SetFlowBreak(Me.sprMATC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchAMTC", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchAMTC)
        flw0.SetFlowBreak(Me.sprSchAMTC, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSch115TD", .AutoSize = True})
        flw0.Controls.Add(Me.sprSch115TD)
        flw0.SetFlowBreak(Me.sprSch115TD, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprERDetail", .AutoSize = True})
        flw0.Controls.Add(Me.sprERDetail)
        flw0.SetFlowBreak(Me.sprERDetail, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCurrYearSetoff", .AutoSize = True})
        flw0.Controls.Add(Me.sprCurrYearSetoff)
        flw0.SetFlowBreak(Me.sprCurrYearSetoff, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchER", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchER)
        flw0.SetFlowBreak(Me.sprSchER, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprCG", .AutoSize = True})
        flw0.Controls.Add(Me.sprCG)
        flw0.SetFlowBreak(Me.sprCG, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchBP", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchBP)
        flw0.SetFlowBreak(Me.sprSchBP, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprDetails", .AutoSize = True})
        flw0.Controls.Add(Me.sprDetails)
        flw0.SetFlowBreak(Me.sprDetails, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprExmpIncomeUS1021", .AutoSize = True})
        flw0.Controls.Add(Me.sprExmpIncomeUS1021)
        flw0.SetFlowBreak(Me.sprExmpIncomeUS1021, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprExmptIncomeUS1023C", .AutoSize = True})
        flw0.Controls.Add(Me.sprExmptIncomeUS1023C)
        flw0.SetFlowBreak(Me.sprExmptIncomeUS1023C, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprMember", .AutoSize = True})
        flw0.Controls.Add(Me.sprMember)
        flw0.SetFlowBreak(Me.sprMember, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprOtherAudit", .AutoSize = True})
        flw0.Controls.Add(Me.sprOtherAudit)
        flw0.SetFlowBreak(Me.sprOtherAudit, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchAMTC15", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchAMTC15)
        flw0.SetFlowBreak(Me.sprSchAMTC15, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchAMTC16", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchAMTC16)
        flw0.SetFlowBreak(Me.sprSchAMTC16, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprSchET", .AutoSize = True})
        flw0.Controls.Add(Me.sprSchET)
        flw0.SetFlowBreak(Me.sprSchET, True)
        flw0.Controls.Add(New System.Windows.Forms.Label() With {.Text = "sprValidation", .AutoSize = True})
        flw0.Controls.Add(Me.sprValidation)
        flw0.SetFlowBreak(Me.sprValidation, True)
        Me.Controls.Add(Me.ITRTab)
        Me.Controls.Add(pnlJobs)
        Me.Name = "frmITR7"
        Me.Text = "frmITR7"
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.ResumeLayout(False)
    End Sub
End Class
