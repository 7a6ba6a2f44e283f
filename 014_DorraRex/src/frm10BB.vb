' Declares a Windows Forms form's controls and state: spreadsheet grids with their sheet views, an
' error grid on a tab page, buttons, text boxes, a combo box and a masked date box. All controls
' are WithEvents, so Handles clauses can bind their events. Four private fields hold per-form
' state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm10BB
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each FpSpread grid is declared next to its SheetView, which holds that grid's first sheet.
    ''' </summary>
    Friend WithEvents sprPoint15b As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPoint15b_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprPoint6 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPoint6_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents sprError As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprError_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnCheckWithValidator As System.Windows.Forms.Button
    Friend WithEvents Label76 As Label
    Friend WithEvents txtFirmRegNo As TextBox
    Friend WithEvents lblName As Label
    Friend WithEvents btnPrint As Button
    Friend WithEvents brnPreview As Button
    Friend WithEvents btnViolet As Button
    Friend WithEvents btnGreen As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label1 As Label
    Friend WithEvents txtFirmName As TextBox
    Friend WithEvents txtUdin3CB As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents cbocountry As ComboBox
    Friend WithEvents Label78 As Label
    Friend WithEvents auditDt As MaskedTextBox
    Friend WithEvents Label79 As Label
    Friend WithEvents txt3c3 As TextBox

    ''' <summary>
    ''' At class level, Dim means Private, so all four fields are hidden from other types. They
    ''' start as False or Nothing until assigned.
    ''' </summary>
    Private blnSave As Boolean
    Dim dt As DataTable
    Dim strPAN As String
    Dim strSavedFile As String
End Class
