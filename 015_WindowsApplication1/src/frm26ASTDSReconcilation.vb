' Holds the control fields of a Windows Forms window built around FarPoint Spread grids, check
' boxes, text boxes, labels, buttons, a tool strip and a context menu, plus a few plain state
' fields. Each control is declared WithEvents, so any method of the class can attach to its events
' with a Handles clause. Each is also Friend, so code in the same assembly can reach it directly.
' The DesignerGenerated attribute marks the class as maintained by the Windows Forms designer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm26ASTDSReconcilation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each FpSpread grid is paired with a SheetView field whose name ends in _Sheet1. The FpSpread
    ''' is the control on the form, and cell-level work goes through the SheetView.
    ''' </summary>
    Friend WithEvents spr26ASMismatchData As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr26ASMismatchData_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkDeleted26AS As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtamtPaidDelete As System.Windows.Forms.TextBox
    Friend WithEvents txtclaimedDelete As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTDSTCSDelete As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents sprDeleted26ASData As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeleted26ASData_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both menu items that follow are WithEvents, so their Click events can be handled like any
    ''' button's.
    ''' </summary>
    Friend WithEvents cmsDelete As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkSalTDS1 As System.Windows.Forms.CheckBox
    Friend WithEvents tstTaxButton As System.Windows.Forms.ToolStrip
    Friend WithEvents tsdchrome1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb26AS1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkimportTax As System.Windows.Forms.CheckBox
    Friend WithEvents btnload26AS As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents sprReconcileSummery As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprReconcileSummery_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblcurrentData As System.Windows.Forms.Label
    Friend WithEvents lblTaxDetails As System.Windows.Forms.Label
    Friend WithEvents lblMatchData As System.Windows.Forms.Label
    Friend WithEvents lbldeleteData As System.Windows.Forms.Label
    Friend WithEvents lblAddedData As System.Windows.Forms.Label
    Friend WithEvents btnclosereconcil As System.Windows.Forms.Button
    Friend WithEvents pic26ASReconcil As System.Windows.Forms.PictureBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents btnExportMatch As System.Windows.Forms.Button
    Friend WithEvents btnExportDeleteData As System.Windows.Forms.Button
    Friend WithEvents btnExportNewData As System.Windows.Forms.Button
    Friend WithEvents btnAppendData As System.Windows.Forms.Button
    Friend WithEvents btnExportReconcile As System.Windows.Forms.Button
    ''' <summary>
    ''' One ToolTip component can give tip text to many controls through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Class-level Dim fields are Private and not WithEvents. They keep their values between calls
    ''' and start as False, Nothing or 0 until assigned.
    ''' </summary>
    Dim blnFormChange As Boolean
    Dim blnUnzip As Boolean
    Dim Dd As String
    Dim downloD As String
    ''' <summary>
    ''' A class-level counter is shared by every method that uses it, so a method that changes i
    ''' inside another method's loop also changes that loop's counter.
    ''' </summary>
    Dim i As Integer

End Class
