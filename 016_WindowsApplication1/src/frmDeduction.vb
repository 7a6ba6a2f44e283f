' Declares the controls and private state of a Windows Forms form that combines FarPoint Spread
' sheets with text boxes, labels, buttons, picture boxes, panels and a tooltip. Because the class
' is Partial, these fields are visible to every other part of frmDeduction, where they are
' assigned and read. The Imports line lets ButtonCellType be written without its namespace. The
' control fields are Friend WithEvents, so any method in the class with a Handles clause naming
' one of them is attached to whichever instance the field currently holds.
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each SheetView field refers to one sheet of a Spread control, so cell reads and writes can
    ''' go through it rather than through the FpSpread itself.
    ''' </summary>
    Friend WithEvents sprDepreciation_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grbCrtl As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnSalary As System.Windows.Forms.Button
    Friend WithEvents btnHP As System.Windows.Forms.Button
    Friend WithEvents btnBusiness As System.Windows.Forms.Button
    Friend WithEvents btnCG As System.Windows.Forms.Button
    Friend WithEvents btnTaxDetails As System.Windows.Forms.Button
    Friend WithEvents btnF11 As System.Windows.Forms.Button
    Friend WithEvents btnOS As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picNext As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' FormChangedComponent is not a Windows Forms type, but because the field is WithEvents its
    ''' events can be bound with Handles clauses just like the controls' events.
    ''' </summary>
    Friend WithEvents FormChangedComponent1 As FormChangedComponent
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents btnCopyLoss As System.Windows.Forms.Button
    Friend WithEvents btnFillFromDep As System.Windows.Forms.Button
    Friend WithEvents txtAllBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtAllSetoff As System.Windows.Forms.TextBox
    Friend WithEvents txtAllBf As System.Windows.Forms.TextBox
    Friend WithEvents txtDepBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtDepSetOff As System.Windows.Forms.TextBox
    Friend WithEvents txtDepBF As System.Windows.Forms.TextBox
    Friend WithEvents txtCurAllowSetoff As System.Windows.Forms.TextBox
    Friend WithEvents txtCurDepSetoff As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDed10A As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents picPreviousData As System.Windows.Forms.PictureBox
    Friend WithEvents txtNewTaxRegime As System.Windows.Forms.TextBox
    Friend WithEvents lblNewTaxRegime As System.Windows.Forms.Label
    Friend WithEvents btnDed10AA As System.Windows.Forms.Button
    Friend WithEvents pnlNewRegime As System.Windows.Forms.Panel
    Friend WithEvents txtGrossTotalIncome1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a new control to this field, as with any WithEvents field, detaches handlers from
    ''' the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents sprCurrLossesNewRegime As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCurrLossesNewRegime_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtOtherLossCF1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherLoss1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBussLoss1 As System.Windows.Forms.TextBox
    Friend WithEvents txtHPLoss1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBussLossCF1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtHPLossCF1 As System.Windows.Forms.TextBox
    Friend WithEvents btnNewTaxRegime As System.Windows.Forms.Button
    Friend WithEvents txtAll115BAA As System.Windows.Forms.TextBox
    Friend WithEvents txtDep115BAA As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' This is the only Public field here, so code outside the form can read or set it. As an
    ''' Integer it holds 0 until assigned.
    ''' </summary>
    Public int80CCERow As Integer
    ''' <summary>
    ''' Each Double declared on this line starts at 0 until some part of the class assigns it.
    ''' </summary>
    Private dblDepreciation As Double, dblPTLTCG10 As Double, dblPTLTCG20 As Double, dblPTLTCG112A As Double, dblPTSTCG15 As Double, dblPTSTCGApp As Double
    ''' <summary>
    ''' These flags start as False, so any code that tests them sees the False case until they are
    ''' set.
    ''' </summary>
    Private blnNext As Boolean, blnBack As Boolean, blnCrtl As Boolean, blnFormLoad As Boolean, blnNoteChange As Boolean
    ''' <summary>
    ''' This field is Nothing until a ButtonCellType instance is created and assigned to it, so it
    ''' must be assigned before it is applied to any Spread cell.
    ''' </summary>
    Private btnCell As ButtonCellType

End Class
