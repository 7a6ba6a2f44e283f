' Declares the controls and form-level state of a Windows Forms form: labels, text boxes, masked
' text boxes, combo boxes, a button, a picture box, a tab page and FarPoint spreadsheet grids.
' Each control is a Friend WithEvents field, so other code in the same assembly can read and set
' its values, and event handlers can attach to it through Handles clauses. The private fields
' after the controls are shared by every method of the form and keep their values between calls
' for as long as the form instance exists. The imports let Math, interop, FarPoint Spread and
' Microsoft.Win32 registry members be named without their namespace.
Imports System.Math
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread
Imports Microsoft.Win32


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields detaches any Handles-bound
    ''' handlers from the old control and attaches them to the new one, so replacing a control at
    ''' run time keeps its handlers.
    ''' </summary>
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    ''' <summary>
    ''' Plain TextBox fields hold their content only as a String in Text, so any numeric use of
    ''' these values needs an explicit conversion.
    ''' </summary>
    Friend WithEvents txtTRPName As System.Windows.Forms.TextBox
    Friend WithEvents txtTRPIDNo As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    ''' <summary>
    ''' By default a MaskedTextBox's Text includes the mask's literal characters, such as
    ''' separators, so code that parses this date must expect them unless TextMaskFormat is changed.
    ''' </summary>
    Friend WithEvents mskFormDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFormPlace As System.Windows.Forms.TextBox
    Friend WithEvents txtTRPAmount As System.Windows.Forms.TextBox
    ''' <summary>
    ''' An FpSpread control shows one or more sheets, and cell values are read and written through a
    ''' SheetView. This field and the sheet field on the next line therefore refer to one grid and
    ''' its sheet.
    ''' </summary>
    Friend WithEvents sprSalary As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSalary_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtSalaryIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents txtHousePropIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtArrearsOfRent As System.Windows.Forms.TextBox
    Friend WithEvents txtRentEarlierYear As System.Windows.Forms.TextBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents txtTotalInterestPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal30Perct As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalHousePropIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalHPIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalBPlusC As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxesPaidToLA As System.Windows.Forms.TextBox
    Friend WithEvents txtRentUnrealised As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalAnnualLetableValue As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Being declared WithEvents, this button's Click can be handled by any method of the form that
    ''' names it in a Handles clause.
    ''' </summary>
    Friend WithEvents cmdDetailsOfCoOwner As System.Windows.Forms.Button
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    ''' <summary>
    ''' Same pairing as sprSalary: the FpSpread control here, and its SheetView on the next line for
    ''' cell access.
    ''' </summary>
    Friend WithEvents sprOSOther As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOSOther_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents txtOtherSourceIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtBalanceRaceHorseIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductionSec57RaceHorse As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptRaceHorse As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncomeOthSource As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeFrmOthSrc As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalOtherSourcesIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtReprName As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 while nothing is selected, so reads of its selection
    ''' must allow for that case.
    ''' </summary>
    Friend WithEvents cboReturnCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' MaskCompleted stays False until every required position of the mask has been filled. It
    ''' tells a partly typed date apart from a complete one before any conversion.
    ''' </summary>
    Friend WithEvents mskDOB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboSex As System.Windows.Forms.ComboBox
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboResStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtPAN As System.Windows.Forms.TextBox
    Friend WithEvents mskRetDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptNo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents cboReturnType As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAssDesignation As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboEmployerCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtEmail1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtSTDCode As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents mskNoticeDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtLossesOfCrYear As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage is shown only after it has been added to a TabControl's TabPages collection.
    ''' </summary>
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    ''' <summary>
    ''' The PictureBox's Image property is Nothing until an image is assigned.
    ''' </summary>
    Friend WithEvents PicDSC As System.Windows.Forms.PictureBox
    Friend WithEvents txtTCSPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents txtTotalTCS As System.Windows.Forms.TextBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    ''' <summary>
    ''' Another control-and-sheet pair: cells of this grid are reached through sprTCS_Sheet1.
    ''' </summary>
    Friend WithEvents sprTCS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTCS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents txtSchPTIIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSchPTITDS As System.Windows.Forms.TextBox
    ''' <summary>
    ''' No SheetView field is declared for this grid or for sprSchAL, so their cells are reached
    ''' through each control's Sheets collection, for example the sheet at index 0.
    ''' </summary>
    Friend WithEvents sprPTI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents sprSchAL As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label287 As System.Windows.Forms.Label
    Friend WithEvents Label286 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents Label285 As System.Windows.Forms.Label
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents Label282 As System.Windows.Forms.Label
    Friend WithEvents Label281 As System.Windows.Forms.Label
    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents Label279 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents lblDITLogin As System.Windows.Forms.Label
    Friend WithEvents lblChrome As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim is Private, and a Boolean field starts as False on every new instance of
    ''' the form.
    ''' </summary>
    Dim checkPan As Boolean

    ''' <summary>
    ''' These flags also start False, and any method can change them. Their values therefore depend
    ''' on which methods have already run on this instance.
    ''' </summary>
    Dim blnLoadFormITR As Boolean
    Dim blnSaveReturn As Boolean
    Dim blnNonAck As Boolean
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. String.IsNullOrEmpty treats both
    ''' alike, while a direct member call such as Length on an unset field throws
    ''' NullReferenceException.
    ''' </summary>
    Dim strFatherName As String
    Dim strefilingPwd As String
    Dim strAckNo As String
    Dim strAckDate As String
    Dim filePath As String
    Dim strAssessmentYear As String
    Dim streReturnFile As String
    Dim streReturnFileRevised As String
    Dim streReturnFileIntimation As String
    Dim streReturnFileDefective As String
    ''' <summary>
    ''' The DataTable reference is Nothing until a method assigns it, so reading its Rows or Columns
    ''' before that throws.
    ''' </summary>
    Dim dt1 As DataTable
    ''' <summary>
    ''' A Word interop Document is a COM object. Because it is held in a field, the reference
    ''' outlives any single method and is shared by every method that uses it.
    ''' </summary>
    Dim ITRDoc As Microsoft.Office.Interop.Word.Document
    ''' <summary>
    ''' Rectangle stores integer coordinates and RectangleF stores single-precision ones. Turning
    ''' the second into the first needs Rectangle.Round, Truncate or Ceiling, each of which may
    ''' shift an edge by up to one pixel.
    ''' </summary>
    Dim tabArea As Rectangle
    Dim tabTextArea As RectangleF
    ''' <summary>
    ''' As fields, these counters are shared by all methods of the form and keep their last value
    ''' between calls. A method that uses one while calling another method that also uses it sees
    ''' the value the callee left behind.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer
    ''' <summary>
    ''' Compile-time constants whose two distinct values select between the capital and small cases.
    ''' Their values are substituted wherever they are used.
    ''' </summary>
    Private Const ROMAN_CAPITAL As Integer = 1
    Private Const ROMAN_SMALL As Integer = 2


End Class
