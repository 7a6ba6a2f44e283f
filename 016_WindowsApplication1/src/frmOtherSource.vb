' Declares part of a designer-generated Windows Forms form. Its controls are declared WithEvents
' so that Handles clauses elsewhere in the partial class can attach to their events. It also holds
' private per-instance fields for numbers and flags. Nothing here runs by itself, and each field
' starts at 0 or False until other code in the class assigns it.
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports BriteRex.API21
Imports WindowsApplication1.TaxProBAL.Common
Imports WindowsApplication1.TaxProBAL


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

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
    Friend WithEvents txtNewTaxRegime As TextBox
    Friend WithEvents lblNewTaxRegime As Label
    ''' <summary>
    ''' These three members are Buttons, not TextBoxes, so handlers attach to their button events
    ''' such as Click.
    ''' </summary>
    Friend WithEvents txtOSSON_Wife As Button
    Friend WithEvents txtOSSpouseAdequate As Button
    Friend WithEvents txtOSSubStantial As Button
    Friend WithEvents mnuPTI As ToolStripMenuItem
    Friend WithEvents mnuOpenPTI As ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form, so each open instance keeps its
    ''' own values.
    ''' </summary>
    Dim intRowNo As Integer
    Dim intMinorNo As Integer
    Dim dblNSCIntRate As Double
    Dim dblCasualIncome As Double
    Dim dblRaceHorsesProfit As Double
    Dim dblTotalOthIncome As Double
    Dim dblDividendIncome As Double
    Dim dblDividendIncomeNonRes As Double
    Dim dblTax115BBE As Double
    Dim dblTax115BBG As Double
    Dim dblTax115BBF As Double

    Dim dbl115A1bA As Double
    Dim dbl115EAIncome As Double
    Dim dblDividendCal As Double
    Dim dbl115BDMain As Double
    Dim dblIncDTAA As Double
    Dim dbl115BBD As Double
    ''' <summary>
    ''' Booleans default to False, so a flag never set elsewhere reads as off.
    ''' </summary>
    Dim blnMinor As Boolean

    Dim flagForOther As Boolean

    Dim blnNext As Boolean
    Dim blnBack As Boolean
    Dim blnCntrl As Boolean

End Class
