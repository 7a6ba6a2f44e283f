' Declares part of the controls of the frmITR3_19 form and two of its form-level handlers. The
' control fields are declared WithEvents so that Handles clauses in the class can bind to their
' events. The grids are FarPoint Spread controls, each paired with the SheetView field named with
' its _Sheet1 suffix. On closing, the form passes the File_No of the first assessee row to a new
' clsReturnFile through ReadFile. Function keys F2 to F11 are routed to the click handlers of the
' form's picture buttons.
Imports System
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Math
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word


Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabPage31 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The 112A group is one Spread grid with its sheet, ten labels and ten text boxes. The group
    ''' starting at sprCG115AD mirrors it control for control, with the 115AD suffix in place of
    ''' 112A, including the same ten text box names.
    ''' </summary>
    Friend WithEvents sprCG112A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCG112A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label397 As System.Windows.Forms.Label
    Friend WithEvents Label231 As System.Windows.Forms.Label
    Friend WithEvents Label321 As System.Windows.Forms.Label
    Friend WithEvents Label323 As System.Windows.Forms.Label
    Friend WithEvents Label325 As System.Windows.Forms.Label
    Friend WithEvents Label327 As System.Windows.Forms.Label
    Friend WithEvents Label331 As System.Windows.Forms.Label
    Friend WithEvents Label333 As System.Windows.Forms.Label
    Friend WithEvents Label335 As System.Windows.Forms.Label
    Friend WithEvents Label337 As System.Windows.Forms.Label
    Friend WithEvents txtBalance112A As System.Windows.Forms.TextBox
    Friend WithEvents txtCostAcqWithoutIndx112A As System.Windows.Forms.TextBox
    Friend WithEvents txtAcquisitionCost112A As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCGBeforelowerB1B2112A As System.Windows.Forms.TextBox
    Friend WithEvents txtFairMktValueCapAst112A As System.Windows.Forms.TextBox
    Friend WithEvents txtFullValueConsdr112A As System.Windows.Forms.TextBox
    Friend WithEvents txtCostImprvWithoutIndx112A As System.Windows.Forms.TextBox
    Friend WithEvents txtExpExclCnctTransfer112A As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductions112A As System.Windows.Forms.TextBox
    Friend WithEvents txtSaleValue112A As System.Windows.Forms.TextBox
    Friend WithEvents sprCG115AD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCG115AD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label398 As System.Windows.Forms.Label
    Friend WithEvents Label399 As System.Windows.Forms.Label
    Friend WithEvents Label400 As System.Windows.Forms.Label
    Friend WithEvents Label401 As System.Windows.Forms.Label
    Friend WithEvents Label402 As System.Windows.Forms.Label
    Friend WithEvents Label403 As System.Windows.Forms.Label
    Friend WithEvents Label404 As System.Windows.Forms.Label
    Friend WithEvents Label405 As System.Windows.Forms.Label
    Friend WithEvents Label406 As System.Windows.Forms.Label
    Friend WithEvents Label407 As System.Windows.Forms.Label
    Friend WithEvents txtBalance115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtCostAcqWithoutIndx115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtAcquisitionCost115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCGBeforelowerB1B2115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtFairMktValueCapAst115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtFullValueConsdr115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtCostImprvWithoutIndx115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtExpExclCnctTransfer115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductions115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtSaleValue115AD As System.Windows.Forms.TextBox
    Friend WithEvents Label408 As System.Windows.Forms.Label
    Friend WithEvents Label409 As System.Windows.Forms.Label
    Friend WithEvents cboUnlisted As System.Windows.Forms.ComboBox
    Friend WithEvents cboDirector As System.Windows.Forms.ComboBox
    Friend WithEvents cboInterstAOPFlag As System.Windows.Forms.ComboBox
    Friend WithEvents Label257 As System.Windows.Forms.Label
    ''' <summary>
    ''' The 54EE total text box sits beside its own Spread grid and sheet. It is declared separately
    ''' from the 112A and 115AD groups.
    ''' </summary>
    Friend WithEvents txtTotalDeduction54EE As System.Windows.Forms.TextBox
    Friend WithEvents sprCGDeduction54EE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGDeduction54EE_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label262 As System.Windows.Forms.Label
    Friend WithEvents Label288 As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs on every close request. It never sets e.Cancel, so the form closes even after ReadFile
    ''' has run.
    ''' </summary>
    Private Sub frmITR3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim objreturn As New clsReturnFile
        ' Needs dtAssesseeInfo to hold at least one row. If the table is empty, Rows(0) throws,
        ' and the exception comes out of the closing event.
        objreturn.ReadFile(dtAssesseeInfo.Rows(0)("File_No").ToString())
    End Sub
    ''' <summary>
    ''' The form receives these keys while a child control has focus only when the form's KeyPreview
    ''' is True. Each If is tested on its own, but a KeyCode matches just one key, so at most one
    ''' handler runs per key press. The handlers are invoked directly with this event's sender and
    ''' KeyEventArgs, not with a click's arguments.
    ''' </summary>
    Private Sub frmITR3_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then PicFillFrmComputation_Click(sender, e)
        If e.KeyCode = Keys.F3 Then PicSave_Click(sender, e)
        If e.KeyCode = Keys.F4 Then PicValidateData_Click(sender, e)
        If e.KeyCode = Keys.F5 Then PicNonEReturnAckno_Click(sender, e)
        If e.KeyCode = Keys.F6 Then PicGenerateXML_Click(sender, e)
        If e.KeyCode = Keys.F7 Then picValidateXML_Click(sender, e)
        If e.KeyCode = Keys.F8 Then PicPreview_Click(sender, e)
        If e.KeyCode = Keys.F9 Then PicPrint_Click(sender, e)
        If e.KeyCode = Keys.F10 Then PicImportXML_Click(sender, e)
        If e.KeyCode = Keys.F11 Then PicUploadReturn_Click(sender, e)
    End Sub


End Class
