' Declares the per-instance state of a Windows Forms form: private fields for filing values and
' flags, a Word document reference, loop counters, two numbering constants, and the Friend
' WithEvents controls of its screens, from text boxes, labels and combo boxes to tab pages, a
' panel, buttons and Spread grids paired with sheet views. Nothing executes in these declarations,
' so every field holds its type's default (Nothing, False or 0) until a member of the form assigns
' it. The Imports bring OLE DB, Word interop, COM interop and Selenium WebDriver types into scope
' by short name for this file.
Imports ElvaTec
Imports System.Data.OleDb
Imports Microsoft.Office.Interop.Word
Imports System.Runtime.InteropServices
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

#Region "Global Variable"

    ''' <summary>
    ''' Dim at class level makes the field Private to the form and shared by all of its members. It
    ''' stays Nothing until a table is assigned, so reading its rows before that raises a
    ''' NullReferenceException. The fully qualified type name keeps the declaration independent of
    ''' the namespaces imported above.
    ''' </summary>
    Dim dt1 As System.Data.DataTable
    ''' <summary>
    ''' Starts as Nothing, like every String field in this region. Because it is a field and not a
    ''' local, a path set during one operation is still there for the next until it is overwritten.
    ''' </summary>
    Dim filePath As String  'For fetching xml file path
    ''' <summary>
    ''' Kept as text rather than a number, so whatever format is assigned is the format every later
    ''' reader sees; nothing in the declaration checks it.
    ''' </summary>
    Dim strAssessmentYear As String 'For setting assement year
    ''' <summary>
    ''' The four eReturn file fields are independent strings. Setting one leaves the other three
    ''' unchanged, and each stays Nothing until it is assigned on its own.
    ''' </summary>
    Dim streReturnFile As String
    Dim streReturnFileRevised As String
    Dim streReturnFileIntimation As String
    Dim streReturnFileDefective As String
    ''' <summary>
    ''' The acknowledgement number and date are both plain strings, so no date parsing or numeric
    ''' range applies to them at this level.
    ''' </summary>
    Dim strAckNo As String
    Dim strAckDate As String
    Dim strefilingPwd As String
    Dim strITRName As String
    ''' <summary>
    ''' A String rather than a Date, so comparing or sorting values works character by character,
    ''' not in calendar order.
    ''' </summary>
    Dim strVerDate As String 'for database entry for record maintenence
    ''' <summary>
    ''' Defaults to False when the form is created, so whatever it gates stays off until a member
    ''' sets it to True.
    ''' </summary>
    Dim blnLoadFormITR As Boolean  'for loading Form itr3 automatically
    ''' <summary>
    ''' Both flags start False for each form instance. Because they are fields, they keep their
    ''' value across calls until something resets them.
    ''' </summary>
    Dim blnNonAck As Boolean
    Dim blnSaveReturn As Boolean

#End Region

#Region "Print Variables"
    ''' <summary>
    ''' Holds a COM reference through the Word interop assembly, and the Word document stays
    ''' referenced for as long as this field is set. The System.Runtime.InteropServices import
    ''' brings Marshal into scope for releasing such references.
    ''' </summary>
    Private ITRDoc As Microsoft.Office.Interop.Word.Document

    ''' <summary>
    ''' These counters live at class level, so their values persist after a loop ends and are the
    ''' same variables for every member that uses them. A method looping on i must not call another
    ''' member that also loops on i while its own loop is running, or the outer count is
    ''' overwritten.
    ''' </summary>
    Dim i As Integer  'for loops
    ''' <summary>
    ''' j works the same way as i. Nesting a j loop inside an i loop keeps two separate counts, but
    ''' nesting i inside i would reset the outer one.
    ''' </summary>
    Dim j As Integer

    ''' <summary>
    ''' Private compile-time constants with the distinct values 1 and 2. Const values are
    ''' substituted where they are used and cannot change at run time, so tests on them can rely on
    ''' the names alone.
    ''' </summary>
    Const ROMAN_CAPITAL As Integer = 1
    Const ROMAN_SMALL As Integer = 2
#End Region

#Region "Form Variables"
    ''' <summary>
    ''' Remains Nothing unless the form creates a container, so any code that disposes it has to
    ''' test for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. WithEvents lets
    ''' members attach handlers with Handles clauses, and assigning a new control to one of these
    ''' fields moves those handlers to the new instance and detaches them from the old one.
    ''' </summary>
    Friend WithEvents txtIncSplRate As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtAggregateIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtAgriIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSchSITotalIncome As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The LabelNN numbers follow no order in these declarations (95 down to 80, then 107 down to
    ''' 97), so a label's number says nothing about where it sits or which box it describes.
    ''' </summary>
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared in the order C, B, A. Declaration order does not affect layout or tab order, which
    ''' come from each control's Location and TabIndex properties.
    ''' </summary>
    Friend WithEvents txtInt234C As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234B As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234A As System.Windows.Forms.TextBox
    Friend WithEvents txtRelief91 As System.Windows.Forms.TextBox
    Friend WithEvents txtRelief90 As System.Windows.Forms.TextBox
    Friend WithEvents txtRelief89 As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are plain TextBox controls, so each value they carry is text and any arithmetic needs
    ''' a conversion. Conversions differ on non-numeric text: Val returns 0 when the text has no
    ''' leading number, while Decimal.Parse throws a FormatException.
    ''' </summary>
    Friend WithEvents txtGrossTaxLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtEduCess As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayableOnTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtRebate As System.Windows.Forms.TextBox
    Friend WithEvents txtSplRateTax As System.Windows.Forms.TextBox
    Friend WithEvents txtNormalRateTax As System.Windows.Forms.TextBox
    Friend WithEvents txtTDSPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtAdvTaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtAggregateLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtNetTaxLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalRelief As System.Windows.Forms.TextBox
    Friend WithEvents txtRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalTaxesPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtSATaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationPAN As System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' The four address lines, city, state and PIN are separate controls, so no single control
    ''' holds a whole address.
    ''' </summary>
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptNo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Combo boxes declared WithEvents can react to SelectedIndexChanged through a Handles clause.
    ''' SelectedIndex is -1 while nothing is chosen, and SelectedItem is then Nothing, so code
    ''' reading it must allow for that case.
    ''' </summary>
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
    ''' <summary>
    ''' DropDownStyle decides whether the user may type free text. With DropDown the Text can hold a
    ''' value that is not in Items; with DropDownList only listed items can be chosen.
    ''' </summary>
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
    ''' <summary>
    ''' The STD code, phone number and mobile number are three separate boxes, so no single control
    ''' holds a complete landline number.
    ''' </summary>
    Friend WithEvents txtSTDCode As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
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
    ''' Tab pages are fields like any other control. A TabPage shows only once it is added to a
    ''' TabControl's TabPages collection, and removing it from there hides it without disposing it.
    ''' </summary>
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDeductClaim As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCG As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAdvanceTax As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents cboTR As System.Windows.Forms.ComboBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Panel contains the controls placed on it, so setting its Visible or Enabled property
    ''' changes all of them at once.
    ''' </summary>
    Friend WithEvents pnlLTCG1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each Spread grid field is paired with a SheetView field named after it with _Sheet1. The
    ''' SheetView holds that grid's rows, columns and cell values, so cell reads and writes go
    ''' through the sheet rather than the grid control.
    ''' </summary>
    Friend WithEvents sprDeduct1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduct1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnLTCG1 As System.Windows.Forms.Button
    Friend WithEvents Label223 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox5 through TextBox41 keep generic names, with every number in that range declared
    ''' here. Their names give no hint of their content, so renaming one also means renaming every
    ''' reference to it.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label228 As System.Windows.Forms.Label
    Friend WithEvents Label229 As System.Windows.Forms.Label
    Friend WithEvents Label230 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents Label238 As System.Windows.Forms.Label
    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label240 As System.Windows.Forms.Label
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents Label242 As System.Windows.Forms.Label
    Friend WithEvents Label243 As System.Windows.Forms.Label
    Friend WithEvents Label244 As System.Windows.Forms.Label
    Friend WithEvents Label245 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label246 As System.Windows.Forms.Label
    Friend WithEvents Label247 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label248 As System.Windows.Forms.Label
    Friend WithEvents Label249 As System.Windows.Forms.Label
    Friend WithEvents Label250 As System.Windows.Forms.Label
    Friend WithEvents Label251 As System.Windows.Forms.Label
    Friend WithEvents Label252 As System.Windows.Forms.Label
    Friend WithEvents Label253 As System.Windows.Forms.Label
    Friend WithEvents Label254 As System.Windows.Forms.Label
    Friend WithEvents Label255 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label256 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label257 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label258 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label259 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label260 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label261 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label262 As System.Windows.Forms.Label
    Friend WithEvents Label263 As System.Windows.Forms.Label
    Friend WithEvents Label264 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label265 As System.Windows.Forms.Label
    Friend WithEvents Label266 As System.Windows.Forms.Label
    Friend WithEvents Label267 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label268 As System.Windows.Forms.Label
    Friend WithEvents Label269 As System.Windows.Forms.Label
    Friend WithEvents Label270 As System.Windows.Forms.Label
    Friend WithEvents Label271 As System.Windows.Forms.Label
    Friend WithEvents Label272 As System.Windows.Forms.Label
    Friend WithEvents Label273 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label274 As System.Windows.Forms.Label
    Friend WithEvents Label275 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents Label276 As System.Windows.Forms.Label
    Friend WithEvents Label277 As System.Windows.Forms.Label
    Friend WithEvents Label305 As System.Windows.Forms.Label
    Friend WithEvents Label306 As System.Windows.Forms.Label
    ''' <summary>
    ''' The three DTAA boxes stand apart from the grids below. Nothing in these declarations ties a
    ''' box to a grid, so a value typed here reaches a sheet only if code moves it.
    ''' </summary>
    Friend WithEvents txtLTCGSpecialRateIndiaDTAA As System.Windows.Forms.TextBox
    Friend WithEvents Label308 As System.Windows.Forms.Label
    Friend WithEvents txtLTCGNotChargeableTaxDTAA As System.Windows.Forms.TextBox
    Friend WithEvents Label307 As System.Windows.Forms.Label
    Friend WithEvents txtTotalLTCGDTAA As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The grids sprCGDeduction54, 54B, 54EC, 54EE, 54F, 54GB and 115F each come with their own
    ''' sheet view and their own total text box. The seven grids therefore hold separate data, and a
    ''' change in one sheet does not touch another sheet or its total box unless code copies it.
    ''' </summary>
    Friend WithEvents sprCGDeduction54 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGDeduction54_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label309 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDeduction54 As System.Windows.Forms.TextBox
    Friend WithEvents Label310 As System.Windows.Forms.Label
    Friend WithEvents Label311 As System.Windows.Forms.Label
    Friend WithEvents sprCGDeduction54B As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGDeduction54B_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalDeduction54B As System.Windows.Forms.TextBox
    Friend WithEvents Label312 As System.Windows.Forms.Label
    Friend WithEvents sprCGDeduction54EC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGDeduction54EC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label313 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDeduction54EC As System.Windows.Forms.TextBox
    Friend WithEvents Label314 As System.Windows.Forms.Label
    Friend WithEvents Label315 As System.Windows.Forms.Label
    Friend WithEvents sprCGDeduction54EE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGDeduction54EE_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalDeduction54EE As System.Windows.Forms.TextBox
    Friend WithEvents Label316 As System.Windows.Forms.Label
    Friend WithEvents sprCGDeduction54F As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGDeduction54F_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label317 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDeduction54F As System.Windows.Forms.TextBox
    Friend WithEvents Label318 As System.Windows.Forms.Label
    Friend WithEvents Label319 As System.Windows.Forms.Label
    Friend WithEvents sprCGDeduction54GB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGDeduction54GB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalDeduction54GB As System.Windows.Forms.TextBox
    Friend WithEvents Label320 As System.Windows.Forms.Label
    Friend WithEvents Label321 As System.Windows.Forms.Label
    Friend WithEvents sprCGDeduction115F As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGDeduction115F_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label323 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDeduction115F As System.Windows.Forms.TextBox
    Friend WithEvents Label322 As System.Windows.Forms.Label
    Friend WithEvents Label327 As System.Windows.Forms.Label
    Friend WithEvents Label326 As System.Windows.Forms.Label
    Friend WithEvents Label325 As System.Windows.Forms.Label
    Friend WithEvents Label324 As System.Windows.Forms.Label
    Friend WithEvents Label331 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Amt and Allowable boxes come in pairs for 80CCD1B, 80CCD1Employee and 80TTA. Of the
    ''' 80CCC pair only the Allowable box appears in this list, and 80U has only its Amt box, with
    ''' cbo80UType beside it.
    ''' </summary>
    Friend WithEvents txt80CCD1BAllowable As System.Windows.Forms.TextBox
    Friend WithEvents txt80CCD1BAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label330 As System.Windows.Forms.Label
    Friend WithEvents txt80CCD1EmployeeAllowable As System.Windows.Forms.TextBox
    Friend WithEvents txt80CCD1EmployeeAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label329 As System.Windows.Forms.Label
    Friend WithEvents txt80CCCAllowable As System.Windows.Forms.TextBox
    Friend WithEvents txt80UAmt As System.Windows.Forms.TextBox
    Friend WithEvents cbo80UType As System.Windows.Forms.ComboBox
    Friend WithEvents Label349 As System.Windows.Forms.Label
    Friend WithEvents txt80TTAAllowable As System.Windows.Forms.TextBox
    Friend WithEvents txt80TTAAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label348 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    ''' <summary>
    ''' An FpSpread can hold several sheets, and only _Sheet1 is declared for this grid, as with the
    ''' others.
    ''' </summary>
    Friend WithEvents sprOtherExemptDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherExemptDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboCapacity As System.Windows.Forms.ComboBox
    Friend WithEvents Label350 As System.Windows.Forms.Label
    Friend WithEvents Label297 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    ''' <summary>
    ''' These four boxes and txtSIincTot are separate fields. Controls on a tab page that is not
    ''' currently shown still exist and can be read, so code can use their values at any time after
    ''' they are created.
    ''' </summary>
    Friend WithEvents txtOSotherinterest As System.Windows.Forms.TextBox
    Friend WithEvents txtOSTaxRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtOSTermDeposit As System.Windows.Forms.TextBox
    Friend WithEvents txtOSbnksaving As System.Windows.Forms.TextBox
    Friend WithEvents txtSIincTot As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A button's Click event also fires from the keyboard (Enter or Space while it has focus) and
    ''' through PerformClick, so any Click handler on it runs in all three cases.
    ''' </summary>
    Friend WithEvents btnSaveToComputation As System.Windows.Forms.Button
#End Region

End Class
