' Declares the window's controls and its form-level state: panels, labels, text boxes, masked text
' boxes, combo boxes, picture boxes, a context menu, several FarPoint Spread grids and a tab
' control with five pages. Each control is a Friend WithEvents field, so other code in the same
' assembly can reach it and methods declared with a Handles clause receive its events. Below the
' controls sit the form's own state fields: public path and year strings that callers can set,
' private flags, DataTables, a Word document reference, loop counters and a BackgroundWorker. No
' methods appear, so nothing here fixes an order of calls beyond the language defaults: Booleans
' start False, Integers start 0, and object fields start as Nothing.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports System.Xml.XPath
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new instance to one detaches its
    ''' Handles-clause handlers from the old control and attaches them to the new one; setting it to
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the later grids, this Spread control has no SheetView field of its own, so its sheets
    ''' are reached through its Sheets collection, for example sprTDS16ggg.Sheets(0).
    ''' </summary>
    Friend WithEvents sprTDS16ggg As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' A ContextMenuStrip only appears for a control whose ContextMenuStrip property points to it,
    ''' or when its Show method is called.
    ''' </summary>
    Friend WithEvents mnuOption As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' These two items, like every ToolStripMenuItem here, raise Click, so their handlers are bound
    ''' through WithEvents rather than AddHandler.
    ''' </summary>
    Friend WithEvents mnuInsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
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
    ''' PictureBox controls raise Click like buttons, so each of these images can serve as a
    ''' clickable command, with its handler bound through WithEvents.
    ''' </summary>
    Friend WithEvents picValidateXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicFillFrmComputation As System.Windows.Forms.PictureBox
    Friend WithEvents PicNonEReturnAckno As System.Windows.Forms.PictureBox
    Friend WithEvents PicValidateData As System.Windows.Forms.PictureBox
    Friend WithEvents PicUploadReturn As System.Windows.Forms.PictureBox
    Friend WithEvents PicImportXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicGenerateXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents PicSave As System.Windows.Forms.PictureBox
    Friend WithEvents mnuPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label92 As System.Windows.Forms.Label
    ''' <summary>
    ''' btnNext and btnPrev are plain Buttons, so any stepping between pages of ITRTab must be done
    ''' by their handlers changing SelectedIndex or SelectedTab.
    ''' </summary>
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents PicDSC As System.Windows.Forms.PictureBox
    Friend WithEvents lblDITLogin As System.Windows.Forms.Label
    Friend WithEvents Label285 As System.Windows.Forms.Label
    Friend WithEvents PicPrint As System.Windows.Forms.PictureBox
    Friend WithEvents btnSaveToComputation As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The pages are declared in the order TabPage1, TabPage2, TabPage8, TabPage12, TabPage7, so
    ''' the numbers in their names don't match their declaration order; the order shown at run time
    ''' follows the TabPages collection, not these field names.
    ''' </summary>
    Friend WithEvents ITRTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cboElectric As System.Windows.Forms.ComboBox
    Friend WithEvents cboTravelExpenses As System.Windows.Forms.ComboBox
    Friend WithEvents cboDiposited1Crore As System.Windows.Forms.ComboBox
    Friend WithEvents txtElectric As System.Windows.Forms.TextBox
    Friend WithEvents txtTravelExpenses As System.Windows.Forms.TextBox
    Friend WithEvents txtDiposited1Crore As System.Windows.Forms.TextBox
    Friend WithEvents txtAadharId As System.Windows.Forms.TextBox
    Friend WithEvents txtNoticeNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtAadharNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIntermediaryCity As System.Windows.Forms.TextBox
    Friend WithEvents txtIntemediaryName As System.Windows.Forms.TextBox
    Friend WithEvents txtAcknowNo As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents cboSevenProvo As System.Windows.Forms.ComboBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents cboReturnType As System.Windows.Forms.ComboBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents lblAdhar As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox limits typed characters to its Mask; whether Text includes the mask's
    ''' literal characters depends on TextMaskFormat, which matters when PAN or a date is read back
    ''' and compared or parsed.
    ''' </summary>
    Friend WithEvents txtPAN As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' mskNoticeDate, txtRetDate and mskDOB are also masked, so a partly filled date still returns
    ''' its prompt or literal characters, and MaskCompleted shows whether every required position
    ''' was filled.
    ''' </summary>
    Friend WithEvents mskNoticeDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboEmployerCategory As System.Windows.Forms.ComboBox
    Friend WithEvents chkERI As System.Windows.Forms.CheckBox
    Friend WithEvents cboReturnCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtRetDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents mskDOB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each grid from here on is paired with a SheetView field holding one of its sheets; code that
    ''' reads or writes cells through the sheet field acts on the same sheet as the grid's Sheets
    ''' collection, as long as that sheet is still in the collection.
    ''' </summary>
    Friend WithEvents sprOS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSalAllowance As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSalAllowance_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtDed57iia As System.Windows.Forms.TextBox
    Friend WithEvents txtHPUnrealiseRent As System.Windows.Forms.TextBox
    Friend WithEvents txtSalNet As System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iiDed As System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iiiDed As System.Windows.Forms.TextBox
    Friend WithEvents txtSalLieu As System.Windows.Forms.TextBox
    Friend WithEvents txtHPMuncipal As System.Windows.Forms.TextBox
    Friend WithEvents txtHPAnnu As System.Windows.Forms.TextBox
    Friend WithEvents txtHP30 As System.Windows.Forms.TextBox
    Friend WithEvents txtHpInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtSalAllow As System.Windows.Forms.TextBox
    Friend WithEvents txtSalPer As System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iaDed As System.Windows.Forms.TextBox
    Friend WithEvents txtHPRent As System.Windows.Forms.TextBox
    Friend WithEvents txtSal As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtHouseIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSalIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' cboHPType is a ComboBox, so its SelectedIndex is -1 when nothing is selected, and code
    ''' reading SelectedItem must allow for Nothing.
    ''' </summary>
    Friend WithEvents cboHPType As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents txtExemptOth As System.Windows.Forms.TextBox
    Friend WithEvents sprExemptIncome As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExemptIncome_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtDednAttrInvstExpndTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtDeduction As System.Windows.Forms.TextBox
    Friend WithEvents txtEligibleAmountDedTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtParentsSeniorCitizen As System.Windows.Forms.TextBox
    Friend WithEvents txtParents As System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamilySeniorCitizen As System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamily As System.Windows.Forms.TextBox
    Friend WithEvents txtEligibleAmountOfDedn As System.Windows.Forms.TextBox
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
    Friend WithEvents sprSchDI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchDI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents sprITRUTxPayment2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUTxPayment2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtITRU140B2 As System.Windows.Forms.TextBox
    Friend WithEvents txtITRURelifamt As System.Windows.Forms.TextBox
    Friend WithEvents sprITRUTxPayment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUTxPayment_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtITRU140B As System.Windows.Forms.TextBox
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label125 As System.Windows.Forms.Label
    ''' <summary>
    ''' sprValidation sits on TabPage7 with its own sheet field, so rows written to that sheet show
    ''' on that page.
    ''' </summary>
    Friend WithEvents sprValidation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprValidation_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Public fields carry no validation, so any caller holding a reference to the form can set
    ''' filePath or strAssessmentYear at any time, and each stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Public filePath As String
    Public strAssessmentYear As String

    ''' <summary>
    ''' The four file-name strings are public as well and start as Nothing, so code that joins them
    ''' into paths or tests them with Length must first check they have been set.
    ''' </summary>
    Public streReturnFile As String
    Public streReturnFileRevised As String
    Public streReturnFileIntimation As String
    Public streReturnFileDefective As String

    ''' <summary>
    ''' Dim at class level declares Private fields, so these flags and strings are shared by every
    ''' method of the form and keep their values between calls; each Boolean starts False.
    ''' </summary>
    Dim blnSaveReturn As Boolean
    Dim blnLoadFormITR As Boolean
    Dim strITRtoolTip As String
    Dim strResStatus As String
    Dim strefilingPwd As String
    Dim strVerDate As String
    ''' <summary>
    ''' dtTaxDetails and dtAssesseeInfo start as Nothing, so reading Rows or Columns before a
    ''' DataTable is assigned raises a NullReferenceException.
    ''' </summary>
    Dim dtTaxDetails As DataTable
    Dim dtAssesseeInfo As DataTable

    ''' <summary>
    ''' blnFormLoad and blnNonAck are separate from blnLoadFormITR above, and each holds its own
    ''' state with no tie between them in the declarations.
    ''' </summary>
    Dim blnFormLoad As Boolean
    Dim blnNonAck As Boolean

    ''' <summary>
    ''' ITRDoc holds a Word COM object through Microsoft.Office.Interop; it keeps Word resources
    ''' alive until the document is closed and the reference released, for example with
    ''' Marshal.ReleaseComObject from the imported InteropServices namespace.
    ''' </summary>
    Dim ITRDoc As Microsoft.Office.Interop.Word.Document
    ''' <summary>
    ''' i and j are fields, not locals, so their values persist after a loop ends and are seen by
    ''' every method; a method that loops on i while calling another method that also loops on i
    ''' shares the same counter.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer
    ''' <summary>
    ''' ROMAN_CAPITAL and ROMAN_SMALL are two distinct constants, 1 and 2, so code can pick between
    ''' the two styles their names give by comparing against them rather than against bare literals.
    ''' </summary>
    Const ROMAN_CAPITAL = 1
    Const ROMAN_SMALL = 2
    ''' <summary>
    ''' bw is not declared WithEvents, so its DoWork, ProgressChanged and RunWorkerCompleted
    ''' handlers must be attached with AddHandler; DoWork runs on a thread-pool thread and must not
    ''' touch controls, while ProgressChanged and RunWorkerCompleted are raised on the UI thread
    ''' when the worker is started from it.
    ''' </summary>
    Dim bw As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' dt1 starts as Nothing like the other DataTables, and intM, being Int16, holds only -32768 to
    ''' 32767, so assigning a larger count, such as a row count of 40000, overflows.
    ''' </summary>
    Dim dt1 As DataTable
    Dim intM As Int16

End Class
