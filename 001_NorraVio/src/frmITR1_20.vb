' Declares the controls and form-level state of a tabbed Windows Forms form: three panels, a tab
' control with seven tab pages, and many text boxes, masked text boxes, combo boxes, check box,
' labels, picture boxes, a link label and five FarPoint Spread grids, each grid paired by name
' with a SheetView field. Every control field is Friend and WithEvents, so methods of this class
' can attach handlers with Handles clauses and any class in the assembly can reach the controls
' directly. The fields after the controls hold paths, strings, flags, a Word document reference,
' counters and a DataTable shared across the class's methods; none is initialized here, so each
' starts at its type's default.
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread.CellType
Imports System.Net.Mail
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents makes a Handles clause follow the field: assigning a different control to one of
    ''' these fields detaches such handlers from the old control and attaches them to the new one,
    ''' while setting the field to Nothing leaves no control handled.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like every TextBox here, it exposes its value only as a String, so any method using it as a
    ''' year or number has to parse it and decide what to do when the text is blank or not numeric.
    ''' </summary>
    Friend WithEvents txtAY As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The tab pages are TabPage1 to TabPage6 below plus TabPage7 declared further down; the
    ''' control's SelectedIndex counts pages in the order they sit in its TabPages collection, which
    ''' need not match the numbers in the field names.
    ''' </summary>
    Friend WithEvents ITRTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' For a MaskedTextBox, Text may include prompt and literal characters depending on
    ''' TextMaskFormat, and MaskCompleted reports whether every required position is filled, so a
    ''' date read from it is checked before it is parsed.
    ''' </summary>
    Friend WithEvents mskDOB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' When nothing is chosen a ComboBox reports SelectedIndex as -1 and SelectedItem as Nothing,
    ''' so code reading this or any other combo box here handles that case before indexing or
    ''' converting.
    ''' </summary>
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtRetDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAcknowNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Checked is False until set, so an untouched check box reads as unchecked.
    ''' </summary>
    Friend WithEvents chkERI As System.Windows.Forms.CheckBox
    Friend WithEvents cboReturnCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtIntermediaryCity As System.Windows.Forms.TextBox
    Friend WithEvents txtIntemediaryName As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' These total text boxes store amounts as text; adding them together means converting each
    ''' one, and an empty box has to be given a numeric value such as zero before summing or the
    ''' conversion fails.
    ''' </summary>
    Friend WithEvents txtTotalDeduction As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtHouseIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSalIncome As System.Windows.Forms.TextBox
    ''' <summary>
    ''' In FarPoint Spread the cell data lives in a SheetView, so each FpSpread field here has a
    ''' matching _Sheet1 SheetView field that code uses to read or write rows and cells of that
    ''' grid.
    ''' </summary>
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtInterest234C As System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234B As System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234A As System.Windows.Forms.TextBox
    Friend WithEvents txtTotTxplsIntrst As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two separate grids, sprTDS16AB and sprTDS16A, each with its own SheetView; rows added to one
    ''' do not appear in the other.
    ''' </summary>
    Friend WithEvents sprTDS16AB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16AB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTaxPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalTaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtSATaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtTDSPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtAdvTaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtTotAmtClaimed As System.Windows.Forms.TextBox
    Friend WithEvents txtTotTaxDctdOthThanSal As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents sprTDS16A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtRefund As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtTotAdvTxAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' The payment grid's sheet field below is the one to change when rows are counted or totals
    ''' taken for this grid; the FpSpread field itself only hosts the sheet.
    ''' </summary>
    Friend WithEvents sprTxPayment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTxPayment_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotTaxDeductedFrmSal As System.Windows.Forms.TextBox
    Friend WithEvents mskNoticeDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents txtTaxPayableAfterRebate As System.Windows.Forms.TextBox
    Friend WithEvents txt87A As System.Windows.Forms.TextBox
    Friend WithEvents cboHPType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared as a MaskedTextBox, unlike the plain TextBox name fields, so its Text is subject to
    ''' the same mask and prompt-character rules as the date fields.
    ''' </summary>
    Friend WithEvents txtPAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txtVerificationPAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents Label287 As System.Windows.Forms.Label
    Friend WithEvents Label286 As System.Windows.Forms.Label
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents Label282 As System.Windows.Forms.Label
    Friend WithEvents Label281 As System.Windows.Forms.Label
    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents Label279 As System.Windows.Forms.Label
    ''' <summary>
    ''' These PictureBox fields are WithEvents like the other controls, so any of them can serve as
    ''' a clickable button once a Click handler is attached.
    ''' </summary>
    Friend WithEvents picValidateXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicFillFrmComputation As System.Windows.Forms.PictureBox
    Friend WithEvents PicNonEReturnAckno As System.Windows.Forms.PictureBox
    Friend WithEvents PicValidateData As System.Windows.Forms.PictureBox
    Friend WithEvents cboReturnType As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel raises LinkClicked rather than navigating anywhere by itself; what a click does
    ''' depends entirely on the handler attached to it.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents cboElectric As System.Windows.Forms.ComboBox
    Friend WithEvents cboTravelExpenses As System.Windows.Forms.ComboBox
    Friend WithEvents cboDiposited1Crore As System.Windows.Forms.ComboBox
    Friend WithEvents txtElectric As System.Windows.Forms.TextBox
    Friend WithEvents txtTravelExpenses As System.Windows.Forms.TextBox
    Friend WithEvents txtDiposited1Crore As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents cboSevenProvo As System.Windows.Forms.ComboBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents cboDepPayInvClmUndDednVIA As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' The fifth Spread grid, again paired with its own SheetView field on the next line.
    ''' </summary>
    Friend WithEvents sprSchDI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchDI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents txtMedicalExpParentsSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpParentsSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremParentsSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpParents As System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremParents As System.Windows.Forms.TextBox
    Friend WithEvents txtMedicalExpSlfFamSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpSlfFamSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremSlfFamSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpSlfFam As System.Windows.Forms.TextBox
    Friend WithEvents txtHealthInsPremSlfFam As System.Windows.Forms.TextBox
    Friend WithEvents txtEligibleAmountOfDedn As System.Windows.Forms.TextBox
    Friend WithEvents cboParentsSeniorCitizenFlag As System.Windows.Forms.ComboBox
    Friend WithEvents cboSeniorCitizenFlag As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelfAndFamily As System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamilySeniorCitizen As System.Windows.Forms.TextBox
    Friend WithEvents txtParentsSeniorCitizen As System.Windows.Forms.TextBox
    Friend WithEvents txtParents As System.Windows.Forms.TextBox
    Friend WithEvents txtEligibleAmountDedTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtDeduction As System.Windows.Forms.TextBox
    Friend WithEvents txtDednAttrInvstExpndTotal As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Public, so any code holding a reference to the form can read or replace this path; it is
    ''' Nothing until something assigns it.
    ''' </summary>
    Public filePath As String
    ''' <summary>
    ''' One As clause covers the whole list, so all five are String; being Public, they can be set
    ''' from outside the form and are Nothing until then.
    ''' </summary>
    Public strAssessmentYear, streReturnFile, streReturnFileRevised, streReturnFileIntimation, streReturnFileDefective As String
    ''' <summary>
    ''' Dim at class level makes these Private fields; both are Boolean and start False, so any
    ''' check on them reads False before the first assignment.
    ''' </summary>
    Dim blnSaveReturn, blnLoadFormITR As Boolean
    Dim strITRtoolTip As String
    Dim strResStatus As String
    ''' <summary>
    ''' All four are String and start as Nothing, so a check with String.IsNullOrEmpty treats an
    ''' unassigned value and an empty one alike.
    ''' </summary>
    Dim strAckNo, strAckDate, strefilingPwd, strVerDate As String
    ''' <summary>
    ''' Starts False until a method of the class sets it.
    ''' </summary>
    Dim blnNonAck As Boolean
    ''' <summary>
    ''' A Word interop Document reference, Nothing until assigned; calls through it only work where
    ''' Word is installed and the document is still open.
    ''' </summary>
    Dim ITRDoc As Microsoft.Office.Interop.Word.Document
    ''' <summary>
    ''' As class-level fields these counters are shared by every method that uses them, so a method
    ''' that calls another while looping on i or j cannot rely on their values after the call
    ''' returns.
    ''' </summary>
    Dim i, j As Integer
    ''' <summary>
    ''' Without an As clause each constant takes the type of its literal, Integer here, giving two
    ''' distinct values 1 and 2 that callers pass to choose between the two styles.
    ''' </summary>
    Const ROMAN_CAPITAL = 1
    Const ROMAN_SMALL = 2
    ''' <summary>
    ''' Starts as Nothing, so code reading rows from it must first find it assigned to a DataTable.
    ''' </summary>
    Dim dt1 As DataTable
End Class
