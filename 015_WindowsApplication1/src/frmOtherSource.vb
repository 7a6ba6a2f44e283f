' Declares one part of a designer-generated Windows Forms class: the form's controls plus the
' private state it holds, namely Double amounts, Boolean flags, a row number and FarPoint Spread
' cell types. Each control is declared Friend WithEvents, so a method anywhere in the class can
' attach to its events with a Handles clause.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports BriteRex.API21
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DradaRio.clsGeneral

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtAmtMoney As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtAmtOthWCon As System.Windows.Forms.TextBox
    Friend WithEvents txtConOthWCon As System.Windows.Forms.TextBox
    Friend WithEvents txtFairOthWCon As System.Windows.Forms.TextBox
    Friend WithEvents txtDesOthWCon As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtNewTaxRegime As System.Windows.Forms.TextBox
    Friend WithEvents lblNewTaxRegime As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the txt prefix these three are Buttons, not TextBoxes, so any handler bound to them
    ''' through WithEvents receives Button events such as Click.
    ''' </summary>
    Friend WithEvents txtOSSON_Wife As System.Windows.Forms.Button
    Friend WithEvents txtOSSpouseAdequate As System.Windows.Forms.Button
    Friend WithEvents txtOSSubStantial As System.Windows.Forms.Button
    Friend WithEvents mnuPTI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenPTI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These CheckBoxes and the RadioButton below expose a Checked state; the RadioButton only
    ''' shares exclusive selection with RadioButtons in the same container.
    ''' </summary>
    Friend WithEvents ChkDTAAlist As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpecialRateIncome As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents rdobothVIIandIXissue As System.Windows.Forms.RadioButton
    Friend WithEvents lblNSCCalc As System.Windows.Forms.Label
    Friend WithEvents chkExemptList As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOSSOI As System.Windows.Forms.CheckBox

    Private intRowNo As Integer
    ''' <summary>
    ''' At class level, Dim declares a Private field, so intMinorNo has the same access as intRowNo.
    ''' </summary>
    Dim intMinorNo As Integer
    Private dblNSCIntRate As Double
    ''' <summary>
    ''' Each Double field starts at 0 until assigned, so a sum built from them counts any unassigned
    ''' amount as zero.
    ''' </summary>
    Private dblCasualIncome As Double
    Private dblRaceHorsesProfit As Double
    Private dblTotalOthIncome As Double
    Private dblDividendIncome As Double
    Private dblDividendIncomeNonRes As Double
    Private dblTax115BBE As Double
    Private dblTax115BBG As Double
    Private dblTax115BBF As Double
    Private dbl115A1bA As Double
    Private dbl115EAIncome As Double
    Private dblDividendCal As Double
    Private dbl115BDMain As Double
    Private dblIncDTAA As Double
    Private dbl115BBD As Double
    ''' <summary>
    ''' These Boolean flags start as False until set.
    ''' </summary>
    Private blnMinor As Boolean
    Private flagForOther As Boolean
    Private blnNext As Boolean
    Private blnBack As Boolean
    Private blnCntrl As Boolean


    ''' <summary>
    ''' Both cell-type fields stay Nothing until an instance is created and assigned.
    ''' </summary>
    Private btnButton As CellType.ButtonCellType
    Private chkcheck As CellType.CheckBoxCellType

    Private dblDividendIncome115A1AA As Double
    Private dblDividendIncome115AD1I As Double
    Private dblDividendIncome115AC1B As Double
    Private dblDividendIncome115ACA1A As Double
    Private dblInterestIncome115A1A2 As Double
    Private dblInterestIncome115A1A2A As Double
    Private dblInterestIncome194LC As Double
    Private dblInterestIncome194LD As Double
End Class
