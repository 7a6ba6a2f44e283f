' Declares, as form fields, the controls of a Windows Forms form: text boxes, labels, tab pages
' and FarPoint Spread grids, each grid paired with a SheetView field. Friend WithEvents makes
' every control reachable from the same assembly and lets methods handle its events through
' Handles clauses. Option Strict Off permits late binding and implicit narrowing conversions,
' while Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop.Word
Imports System.Math
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form
#Region "Designer variables"
    ''' <summary>
    ''' A TextBox's Text is a String, so under Option Strict Off, assigning it to a numeric variable
    ''' converts implicitly and raises InvalidCastException if the text is not numeric, such as an
    ''' empty box.
    ''' </summary>
    Friend WithEvents txtInterestIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherGrossIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each FpSpread grid is declared next to a SheetView field, which is the sheet object that
    ''' exposes the grid's rows and cells, so code reaches cell values through the SheetView rather
    ''' than the grid itself.
    ''' </summary>
    Friend WithEvents sprOSOther As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOSOther_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtIncomeFrmOthSrc As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalOtherSourcesIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As System.Windows.Forms.TextBox
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents sprCurrYearSetoff As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCurrYearSetoff_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' Tab pages are declared WithEvents like the other controls, so page events can be wired with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents txtTotalDeduction As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents sprBfCfLosses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBfCfLosses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents txtTotalElgDonation As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtElgAmtTotal80GD As System.Windows.Forms.TextBox
    Friend WithEvents txtElgAmtTotal80GA As System.Windows.Forms.TextBox
    Friend WithEvents txtElgAmtTotal80GC As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalDonations As System.Windows.Forms.TextBox
    Friend WithEvents txtElgAmtTotal80GB As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal80GD As System.Windows.Forms.TextBox
    Friend WithEvents spr80GA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotal80GC As System.Windows.Forms.TextBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents spr80GD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotal80GA As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The last grid here is declared without a SheetView field next to it, unlike the grids above.
    ''' </summary>
    Friend WithEvents spr80GC As FarPoint.Win.Spread.FpSpread
#End Region
End Class
