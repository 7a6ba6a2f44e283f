' Declares the controls of a Windows Forms form as WithEvents fields in a partial class, marked
' designer-generated so the designer half creates, lays out and disposes them through the
' components container. Controls are grouped by name: three combo box and text box pairs with
' total and allowed text boxes plus save and close buttons, several FarPoint spread grids each
' with a sheet view, and panels and group boxes with their own buttons. WithEvents lets Handles
' clauses bind to these controls' events. Two plain fields, private OthFlag and public strDed,
' hold form state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the plain labels around it, this is a LinkLabel, so it raises LinkClicked as well as
    ''' Click.
    ''' </summary>
    Friend WithEvents lbl80DOnline As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAllow80DDeduction As System.Windows.Forms.TextBox
    Friend WithEvents lbl80DNote As System.Windows.Forms.Label
    Friend WithEvents btn80DSave As System.Windows.Forms.Button
    Friend WithEvents btn80DClose As System.Windows.Forms.Button
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents txtTotal80DDeduction As System.Windows.Forms.TextBox
    Friend WithEvents txt80DMedical As System.Windows.Forms.TextBox
    Friend WithEvents txt80DPreventive As System.Windows.Forms.TextBox
    Friend WithEvents txt80DHealth As System.Windows.Forms.TextBox
    Friend WithEvents cbo80DPreventive As System.Windows.Forms.ComboBox
    Friend WithEvents cbo80DMedical As System.Windows.Forms.ComboBox
    Friend WithEvents cbo80DHealth As System.Windows.Forms.ComboBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ContextMenuStrip appears only when a control's ContextMenuStrip property refers to it.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grb10AA As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each FpSpread here is paired with a SheetView field named after it with a _Sheet1 suffix.
    ''' The sheet holds the cells, and the spread is the control that hosts it.
    ''' </summary>
    Friend WithEvents spr10A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr10A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtDed10A As System.Windows.Forms.TextBox
    Friend WithEvents btnSave10AA As System.Windows.Forms.Button
    Friend WithEvents pnlOSSpouse As System.Windows.Forms.Panel
    Friend WithEvents sprSpouse As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSpouse_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSpouseSave As System.Windows.Forms.Button
    Friend WithEvents txtSpouceName As System.Windows.Forms.TextBox
    Friend WithEvents grbCapitalGain As System.Windows.Forms.GroupBox
    Friend WithEvents btnCGOk As System.Windows.Forms.Button
    Friend WithEvents sprCapitalGains111A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCapitalGains111A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnl80M As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave80M As System.Windows.Forms.Button
    Friend WithEvents spr80M As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80M_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnl80D As System.Windows.Forms.Panel
    Friend WithEvents pnl80D20 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label

    ''' <summary>
    ''' Private and given no initializer, so it starts as False until form code sets it.
    ''' </summary>
    Private OthFlag As Boolean
    ''' <summary>
    ''' A public field rather than a property, so any caller can assign it with no validation. It is
    ''' Nothing until something assigns it.
    ''' </summary>
    Public strDed As String

End Class
