' Declares the controls and per-instance fields of a Windows Forms window whose tab pages collect
' a person's name, birth date, address and contact details, return filing details, income totals,
' deductions, interest and donation figures, with two FarPoint spread grids for tabular entries.
' The WithEvents declarations let any method of the class with a Handles clause for one of these
' controls receive its events, and assigning a new control to such a field moves those handlers to
' it. Next to the controls sit public path strings, private flags and cached text values, a Word
' interop document, class-level counters and a DataTable, all kept for the life of the form
' instance.
Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Word
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAY As System.Windows.Forms.TextBox
    Friend WithEvents ITRTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A MaskedTextBox's Text can include mask literals or prompt characters depending on its
    ''' TextMaskFormat, so the value read back may not be the bare digits typed.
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
    Friend WithEvents txtRetDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAcknowNo As System.Windows.Forms.TextBox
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
    Friend WithEvents txtTotalDeduction As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtHouseIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSalIncome As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The sheet view is kept in its own field so code can reach the grid's cells directly instead
    ''' of indexing the spread's Sheets collection.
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
    Friend WithEvents txtTotalCashDonat80G As System.Windows.Forms.TextBox
    Friend WithEvents txtOthDonationD As System.Windows.Forms.TextBox
    Friend WithEvents txtCashDonationd As System.Windows.Forms.TextBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents spr80GGA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GGA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txt80GGAOthMode As System.Windows.Forms.TextBox
    Friend WithEvents txt80GGACash As System.Windows.Forms.TextBox
    Friend WithEvents txt80GGAEligibleDon As System.Windows.Forms.TextBox
    Friend WithEvents txt80GGADonation As System.Windows.Forms.TextBox
    Friend WithEvents cboReturnType As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' These fields are Public, so other code can set them before or after the form is shown; each
    ''' is Nothing until assigned.
    ''' </summary>
    Public filePath As String
    Public strAssessmentYear As String
    Public streReturnFile As String
    Public streReturnFileRevised As String
    Public streReturnFileIntimation As String
    Public streReturnFileDefective As String
    ''' <summary>
    ''' Dim at class level makes a field Private, and these Booleans start as False for every new
    ''' form instance.
    ''' </summary>
    Dim blnSaveReturn As Boolean
    Dim blnLoadFormITR As Boolean
    Dim strITRtoolTip As String
    Dim strResStatus As String
    Dim strAckNo As String
    Dim strAckDate As String
    Dim strefilingPwd As String
    Dim strVerDate As String
    ''' <summary>
    ''' This holds a COM object from Word interop; it is Nothing until assigned, and while it holds
    ''' a live reference the underlying Word object stays alive.
    ''' </summary>
    Dim ITRDoc As Word.Document

    ''' <summary>
    ''' Being class fields rather than locals, these counters are shared by every method of the
    ''' instance, so a method that loops on i and calls another method that also uses i will find i
    ''' changed when the call returns.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer
    ''' <summary>
    ''' The two constants have different values, so a comparison against one never matches the
    ''' other.
    ''' </summary>
    Private Const ROMAN_CAPITAL As Integer = 1
    Private Const ROMAN_SMALL As Integer = 2


    ''' <summary>
    ''' Until this table is assigned it is Nothing, and reading its rows or columns before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim dt1 As DataTable
End Class
