' Declares part of the frmITR317 form: its labels, text boxes, combo boxes, a masked box, a check
' box, a picture box, FarPoint spreadsheet grids, and a handler for keyboard shortcuts. The fields
' are declared WithEvents, so handlers in the class can attach to them with Handles clauses. The
' key handler sends function keys F2 through F11 to the form's click handlers, so a shortcut and
' its matching click run the same code.
Imports System.IO.StringReader
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Data.OleDb
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents Label279 As System.Windows.Forms.Label
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents lblDITLogin As System.Windows.Forms.Label
    Friend WithEvents lblChrome As System.Windows.Forms.Label
    Friend WithEvents txtBP115BBF As System.Windows.Forms.TextBox
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label295 As System.Windows.Forms.Label
    Friend WithEvents Label294 As System.Windows.Forms.Label
    Friend WithEvents Label293 As System.Windows.Forms.Label
    Friend WithEvents txtTotSurcharge As System.Windows.Forms.TextBox
    Friend WithEvents txtSurcharge25per As System.Windows.Forms.TextBox
    Friend WithEvents txtCashDeposited As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each FpSpread grid is declared next to a SheetView field with the same name plus _Sheet1.
    ''' When renaming or removing a grid, keep the pair in step.
    ''' </summary>
    Friend WithEvents sprOtherGross As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherGross_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label296 As System.Windows.Forms.Label
    Friend WithEvents Label297 As System.Windows.Forms.Label
    Friend WithEvents txtOS115BBF As System.Windows.Forms.TextBox
    Friend WithEvents txtOS115BBE As System.Windows.Forms.TextBox
    Friend WithEvents txtOS115BBDA As System.Windows.Forms.TextBox
    Friend WithEvents txtScheduleAL As System.Windows.Forms.TextBox
    Friend WithEvents Label298 As System.Windows.Forms.Label
    Friend WithEvents sprImmovableAsset As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprImmovableAsset_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label299 As System.Windows.Forms.Label
    Friend WithEvents sprAOPDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAOPDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchAlMobable As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchAlMobable_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboImmovableFlag As System.Windows.Forms.ComboBox
    Friend WithEvents Label300 As System.Windows.Forms.Label
    Friend WithEvents txtAuditFirmRegNo As System.Windows.Forms.TextBox
    Friend WithEvents Label301 As System.Windows.Forms.Label
    ''' <summary>
    ''' The group box and the sprBPSec grid that follows it are declared as separate fields. Moving
    ''' the grid in or out of the group box happens where controls are added, not here.
    ''' </summary>
    Friend WithEvents grbBPSec As System.Windows.Forms.GroupBox
    Friend WithEvents sprBPSec As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBPSec_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents cboBankFlag As System.Windows.Forms.ComboBox
    Friend WithEvents sprBankForeign As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBankForeign_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label256 As System.Windows.Forms.Label
    Friend WithEvents msk92E As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chk92E As System.Windows.Forms.CheckBox
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents Label302 As System.Windows.Forms.Label
    Friend WithEvents txtAadharId As System.Windows.Forms.TextBox
    Friend WithEvents Label303 As System.Windows.Forms.Label
    Friend WithEvents cboBenefitUs115HFlg As System.Windows.Forms.ComboBox
    Friend WithEvents Label304 As System.Windows.Forms.Label
    Friend WithEvents picFin As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Runs for keys that reach the form. Each branch passes the form as sender and the
    ''' KeyEventArgs as the event arguments, so the click handlers see a keyboard event rather than
    ''' a click. Keys other than F2 to F11 fall through with no action. Because e.Handled is never
    ''' set, even mapped keys go on to normal processing after the handler returns.
    ''' </summary>
    Private Sub frmITR416_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            PicFillFrmComputation_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            PicValidateData_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            PicNonEReturnAckno_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            PicGenerateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            picValidateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            PicPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            PicPrint_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            ' F11 is the last mapped key. To add F12 or another shortcut, add a branch here. The
            ' branches test distinct keys, so their order does not change which handler runs.
            PicUploadReturn_Click(sender, e)
        End If
    End Sub
End Class
