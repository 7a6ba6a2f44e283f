' Declares the state of a Windows Forms dialog: its controls and the fields its code works with.
' The controls are labels, text and masked boxes, combo boxes, a check box, a button, a picture
' box, a six-page tab control and three FarPoint Spread grids, each grid with its own sheet view.
' Every control is declared WithEvents, so handlers can bind to its events through Handles
' clauses. Alongside them sit public path and year strings, private flags and data tables, a Word
' document reference and a BackgroundWorker for running work off the UI thread.
Imports FarPoint.Win.Spread
Imports System.Math
Imports FarPoint.Win.Spread.CellType
Imports System.ComponentModel
#Region "Word"
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls, not just the form
    ''' itself.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAY As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds six tab pages. Controls sit on one page at a time, so only the selected page's fields
    ''' are visible to the user.
    ''' </summary>
    Friend WithEvents ITRTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A MaskedTextBox holds its mask's literal characters and prompt characters in Text, so a
    ''' half-filled date is a non-empty string. Code that reads it should check MaskCompleted rather
    ''' than test for an empty string.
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
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Also a masked box, so the same MaskCompleted rule applies before its Text is parsed as a
    ''' date.
    ''' </summary>
    Friend WithEvents txtRetDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAcknowNo As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents chkERI As System.Windows.Forms.CheckBox
    Friend WithEvents cboReturnCode As System.Windows.Forms.ComboBox
    Friend WithEvents cboPCivilCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboReturnType As System.Windows.Forms.ComboBox
    Friend WithEvents txtIntermediaryCity As System.Windows.Forms.TextBox
    Friend WithEvents txtIntemediaryName As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDeduction As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtHouseIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSalIncome As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The FpSpread control is paired with the sheet view declared next. Rows, columns and cell
    ''' values live on the sheet, so code that reads or writes cells goes through the SheetView
    ''' field.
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
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents txtSalAllow As System.Windows.Forms.TextBox
    Friend WithEvents txtSalPer As System.Windows.Forms.TextBox
    Friend WithEvents txtSalDed As System.Windows.Forms.TextBox
    Friend WithEvents txtHPRent As System.Windows.Forms.TextBox
    Friend WithEvents txtSal As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents txtHPMuncipal As System.Windows.Forms.TextBox
    Friend WithEvents txtHPAnnu As System.Windows.Forms.TextBox
    Friend WithEvents txtHP30 As System.Windows.Forms.TextBox
    Friend WithEvents txtHpInterest As System.Windows.Forms.TextBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label285 As System.Windows.Forms.Label
    Friend WithEvents PicPrint As System.Windows.Forms.PictureBox
    Friend WithEvents txtSalLieu As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' Another grid and sheet pair. Its cells are reached through sprTCS_Sheet1, not through the
    ''' spread control.
    ''' </summary>
    Friend WithEvents sprTCS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTCS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalTCS As System.Windows.Forms.TextBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents txtExemptOth As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Third grid and sheet pair, handled the same way as the two above.
    ''' </summary>
    Friend WithEvents sprTDS26QC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS26QC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTDS26QC As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents txtTotal80DDeduction As System.Windows.Forms.TextBox
    Friend WithEvents txt80DMedical As System.Windows.Forms.TextBox
    Friend WithEvents txt80DPreventive As System.Windows.Forms.TextBox
    Friend WithEvents txt80DHealth As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each of these three combo boxes sits beside one of the three text boxes above. The text box
    ''' total declared above them makes a fourth box.
    ''' </summary>
    Friend WithEvents cbo80DPreventive As System.Windows.Forms.ComboBox
    Friend WithEvents cbo80DMedical As System.Windows.Forms.ComboBox
    Friend WithEvents cbo80DHealth As System.Windows.Forms.ComboBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboCapacity As System.Windows.Forms.ComboBox
    Friend WithEvents btnSaveToComputation As System.Windows.Forms.Button

    ''' <summary>
    ''' Unlike the fields declared with Dim, these strings are public. Code outside the form can set
    ''' them before the form is shown and read them afterwards.
    ''' </summary>
    Public filePath As String
    Public strAssessmentYear As String
    Public streReturnFile As String
    Public streReturnFileRevised As String
    Public streReturnFileIntimation As String
    Public streReturnFileDefective As String
    ''' <summary>
    ''' A Dim at class level is Private, so these flags are visible only inside the form.
    ''' </summary>
    Dim blnSaveReturn As Boolean     'Saving Record or Not
    Dim blnLoadFormITR As Boolean
    Dim strITRtoolTip As String
    ''' <summary>
    ''' In VB.NET, a single As clause at the end of a declaration list applies to every name in it,
    ''' so all five are String.
    ''' </summary>
    Dim strResStatus, strAckNo, strAckDate, strefilingPwd, strVerDate As String
    Dim dtTaxDetails As DataTable
    Dim dtAssesseeInfo As DataTable
    Dim blnFormLoad As Boolean
    Dim blnNonAck As Boolean
    ''' <summary>
    ''' Holds a COM reference to a Word document through Office interop. It can be used only on a
    ''' machine with Word installed, and it stays Nothing until code assigns a document to it.
    ''' </summary>
    Dim ITRDoc As Microsoft.Office.Interop.Word.Document

    ' for Roman sequence creation
    Dim i, j As Integer
    ''' <summary>
    ''' Compile-time constants that pick between the two styles of numeral sequence. Const members
    ''' default to Private.
    ''' </summary>
    Const ROMAN_CAPITAL As Integer = 1
    Const ROMAN_SMALL As Integer = 2


#Region "Multitreading Implanetation"
    ''' <summary>
    ''' Not declared WithEvents, so its DoWork, ProgressChanged and RunWorkerCompleted handlers must
    ''' be attached with AddHandler. DoWork runs on a pool thread and must not touch the form's
    ''' controls. UI updates belong in ProgressChanged or RunWorkerCompleted, which run on the
    ''' thread that started the worker when that thread is the UI thread.
    ''' </summary>
    Dim bw As BackgroundWorker

#End Region


End Class
