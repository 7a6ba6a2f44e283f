' Declares a large set of controls for this form as WithEvents fields: text boxes, labels, combo
' boxes, and FarPoint spread grids, each grid paired with a SheetView. It also gives three name
' text boxes hover hints and paints ToolTip1 itself. When the pointer enters one of those boxes,
' its handler registers a fixed caption with ToolTip1. When the tip is then shown in owner-draw
' mode, the Draw handler paints it using the stock background, border and text routines.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers in this class bind to these controls through Handles clauses. If a
    ''' field is assigned a different control, those handlers move to the new instance.
    ''' </summary>
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label261 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label262 As System.Windows.Forms.Label
    Friend WithEvents Label263 As System.Windows.Forms.Label
    Friend WithEvents Label264 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label265 As System.Windows.Forms.Label
    Friend WithEvents Label266 As System.Windows.Forms.Label
    Friend WithEvents Label267 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label268 As System.Windows.Forms.Label
    Friend WithEvents Label269 As System.Windows.Forms.Label
    Friend WithEvents Label270 As System.Windows.Forms.Label
    Friend WithEvents Label271 As System.Windows.Forms.Label
    Friend WithEvents Label272 As System.Windows.Forms.Label
    Friend WithEvents Label273 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label274 As System.Windows.Forms.Label
    Friend WithEvents Label275 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each FpSpread is declared next to a SheetView. The FpSpread is the control on the form,
    ''' while the SheetView holds the rows and cells that code reads and writes.
    ''' </summary>
    Friend WithEvents FpSpread66 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView6 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents Label276 As System.Windows.Forms.Label
    Friend WithEvents Label277 As System.Windows.Forms.Label
    Friend WithEvents Label278 As System.Windows.Forms.Label
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents Label288 As System.Windows.Forms.Label
    Friend WithEvents Label290 As System.Windows.Forms.Label
    Friend WithEvents Label291 As System.Windows.Forms.Label
    Friend WithEvents Label292 As System.Windows.Forms.Label
    Friend WithEvents txtOS115BBF As System.Windows.Forms.TextBox
    Friend WithEvents Label293 As System.Windows.Forms.Label
    Friend WithEvents txtOS115BBE As System.Windows.Forms.TextBox
    Friend WithEvents Label294 As System.Windows.Forms.Label
    Friend WithEvents txtOS115BBDA As System.Windows.Forms.TextBox
    Friend WithEvents Label295 As System.Windows.Forms.Label
    Friend WithEvents txtScheduleAL As System.Windows.Forms.TextBox
    Friend WithEvents Label296 As System.Windows.Forms.Label
    Friend WithEvents sprImmovableAsset As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprImmovableAsset_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label297 As System.Windows.Forms.Label
    Friend WithEvents sprAOPDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAOPDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchAL17 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchAL17_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' The combo boxes hold choices made from a fixed list, unlike the free-text boxes around them.
    ''' </summary>
    Friend WithEvents cboImmovableFlag As System.Windows.Forms.ComboBox
    Friend WithEvents Label298 As System.Windows.Forms.Label
    Friend WithEvents Label300 As System.Windows.Forms.Label
    Friend WithEvents Label301 As System.Windows.Forms.Label
    Friend WithEvents txtCashDeposited As System.Windows.Forms.TextBox
    Friend WithEvents sprSetOffCY17 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetOffCY17_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboBankFlag As System.Windows.Forms.ComboBox
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label299 As System.Windows.Forms.Label
    Friend WithEvents sprBankForeign As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBankForeign_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents Label302 As System.Windows.Forms.Label
    Friend WithEvents txtAadharId As System.Windows.Forms.TextBox
    Friend WithEvents Label303 As System.Windows.Forms.Label
    Friend WithEvents cboBenefitUs115HFlg As System.Windows.Forms.ComboBox
    Friend WithEvents Label304 As System.Windows.Forms.Label

#Region " Page 1 "
#Region "MouseEnter"
    ''' <summary>
    ''' Sets the caption on every MouseEnter. Repeated entries replace the caption with the same
    ''' text rather than adding another, so the tip stays a single line.
    ''' </summary>
    Private Sub txtFirstName_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.MouseEnter
        ToolTip1.SetToolTip(txtFirstName, "First Name")
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the first-name handler. Only the control and caption differ.
    ''' </summary>
    Private Sub txtMiddleName_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMiddleName.MouseEnter
        ToolTip1.SetToolTip(txtMiddleName, "Middle Name")
    End Sub

    ''' <summary>
    ''' Completes the three name hints. Each handler targets only its own text box, so the captions
    ''' never cross over.
    ''' </summary>
    Private Sub txtLastName_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.MouseEnter
        ToolTip1.SetToolTip(txtLastName, "Last Name")
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Runs only when ToolTip1 is set to owner-draw. Without this handler, an owner-drawn tip would
    ''' show as an empty area.
    ''' </summary>
    Private Sub ToolTip1_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTip1.Draw
        ' The background is painted first so that the border and text drawn afterwards sit on top
        ' of it.
        e.DrawBackground()
        e.DrawBorder()
        ' The text is drawn last. If the order were reversed, the background fill would cover the
        ' caption.
        e.DrawText()
    End Sub
End Class
