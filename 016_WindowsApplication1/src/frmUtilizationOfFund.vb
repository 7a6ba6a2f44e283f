' Declares the controls of a Windows Forms form built from tab pages, panels, labels, text boxes,
' combo boxes and FarPoint spread grids, along with two private working values. The class is
' Partial and marked DesignerGenerated, so its members can be split across several declarations of
' the same type.
Imports System.ComponentModel
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private container field that stays Nothing until something in the class assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents makes each control reachable from code in the same assembly and lets
    ''' methods of this class bind to its events with Handles clauses; each field is Nothing until a
    ''' control instance is assigned.
    ''' </summary>
    Friend WithEvents lblAICapAsset As System.Windows.Forms.Label
    Friend WithEvents txtSchAINetConsdrnTrnsfrCapAsst As System.Windows.Forms.TextBox
    Friend WithEvents cboSecExemptionClaimed As System.Windows.Forms.ComboBox
    Friend WithEvents Label710 As System.Windows.Forms.Label
    Friend WithEvents lblDSCUseManual As System.Windows.Forms.Label
    Friend WithEvents lblInstruction As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblSave As Label
    Friend WithEvents btnScheduleIE As Button
    Friend WithEvents Label394 As Label
    ''' <summary>
    ''' Each spread grid is declared next to a separate SheetView field, so grid and sheet are two
    ''' references that must be assigned independently.
    ''' </summary>
    Friend WithEvents sprSchduleIE4 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchduleIE4_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchduleIE3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchduleIE3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label716 As Label
    Friend WithEvents cboIE2AnyIncomeTaxable As ComboBox
    Friend WithEvents txtIE2IncomeFromOS As TextBox
    Friend WithEvents Label395 As Label
    Friend WithEvents txtIE2TotRcptVoluntaryContr As TextBox
    Friend WithEvents txtIE2AppIncTwrdsObjInstn As TextBox
    Friend WithEvents txtIE2AccmltnOfInc As TextBox
    Friend WithEvents txtIE2IncomeFromHP As TextBox
    Friend WithEvents txtIE2IncomeFromBP As TextBox
    Friend WithEvents txtIE2IncomeFromCG As TextBox
    Friend WithEvents txtTotRcptVoluntaryContr As TextBox
    Friend WithEvents txtAppIncTwrdsObjInstn As TextBox
    Friend WithEvents txtAccmltnOfInc As TextBox
    Friend WithEvents Label722 As Label
    Friend WithEvents Label721 As Label
    Friend WithEvents Label720 As Label
    Friend WithEvents Label719 As Label
    Friend WithEvents Label718 As Label
    Friend WithEvents Label714 As Label
    Friend WithEvents Label713 As Label
    Friend WithEvents Label712 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents Label92 As Label
    Friend WithEvents Label672 As Label
    Friend WithEvents Label671 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label517 As Label
    Friend WithEvents Label512 As Label

    ''' <summary>
    ''' Dim at class level makes this field Private; it holds 0 until assigned.
    ''' </summary>
    Dim dblTrustBP As Double
    ''' <summary>
    ''' Private like the field above; it starts as Nothing rather than an empty string.
    ''' </summary>
    Dim strSchName As String
End Class
