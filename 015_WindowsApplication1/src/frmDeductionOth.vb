' Declares the controls of a Windows form that holds two FarPoint Spread grids, each paired with
' its own SheetView, along with labels, text boxes, buttons, a tooltip and a group box. It also
' declares two fields of form state. The Imports lets the Spread types be named without their
' namespace prefix.
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so methods of this class can handle its events through
    ''' a Handles clause.
    ''' </summary>
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTolSelfHI As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn80DInsSaveClose As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid control and its sheet are kept in separate fields, so code can reach the sheet
    ''' directly.
    ''' </summary>
    Friend WithEvents spr80DHealthIns As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80DHealthIns_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnHI3 As System.Windows.Forms.Button
    Friend WithEvents btnHI4 As System.Windows.Forms.Button
    Friend WithEvents btnHI2 As System.Windows.Forms.Button
    Friend WithEvents btnHI1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grbDeductionLoanDetails As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTotIntDeduction As System.Windows.Forms.TextBox
    Friend WithEvents btnIntDeductionSave As System.Windows.Forms.Button
    Friend WithEvents sprDeductionLoanDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeductionLoanDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lbl80EEA As System.Windows.Forms.Label
    Friend WithEvents txt80EEAStampValue As System.Windows.Forms.TextBox
    Friend WithEvents btnIntDeductionClose As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnFillFromHP As System.Windows.Forms.Button

    ''' <summary>
    ''' Only code of this class can read or set this flag. It starts as False.
    ''' </summary>
    Private OthFlag As Boolean
    ''' <summary>
    ''' Other code holding a form instance can read or assign this string. It starts as Nothing.
    ''' </summary>
    Public strDed As String

End Class
