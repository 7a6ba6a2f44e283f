' Sets up the deduction screen's look and layout, switches between the brought-forward losses and
' deduction panels, adds rows to the deduction grid, and sends grid button clicks to detail
' windows or panels by section code. DefaultSetting sizes and places the form according to
' strFormStatus. It applies colours and hover styling, and shows or hides grid parts depending on
' the assessment year in strAY. The button handler reads the section code from column 0 and checks
' strAY before opening most detail views. It stores the clicked row in the shared int80CCERow
' field, and any runtime error is logged and reported before the handler exits.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    Private Sub DefaultSetting()
        ' strFormStatus is compared with the text "True", so any other value, including an empty
        ' one, takes the maximized branch.
        If strFormStatus = "True" Then
            Me.WindowState = Windows.Forms.FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            ' Left and Top are copied from frmAssesseeIndex, so the form opens at that window's
            ' position.
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = Windows.Forms.FormWindowState.Maximized
        End If

        Call TextBackColor(pnl80DDDetails)
        Call TextBackColor(pnlsch80IAC)
        Call TextBackColor(pnlsch80LA)

        Call TextBackColor(pnlBottom)
        Call TextBackColor(pnlSetoff)
        Call TextBackColor(pnlTop)
        Call TextBackColor(pnlBfLosses)
        Call TextBackColor(pnlDeduction)
        Call SetSpreadAlternatingRowColor(sprDeduction_Sheet1)
        Call TextBackColor(txtHPLoss)
        Call TextBackColor(txtBussLoss)
        Call TextBackColor(txtOtherLoss)

        Call TextBackColor(txtHPLossCF)
        Call TextBackColor(txtBussLossCF)
        Call TextBackColor(txtOtherLossCF)
        Call TextBackColor(txtGrossTotalIncome)

        Call MouseLeaveEvent(btnBfLosses)
        Call MouseLeaveEvent(btnDeduction)
        Call MouseLeaveEvent(btnSetoff)
        Call MouseLeaveEvent(btnCopyLoss)
        Call MouseLeaveEvent(btnCopyLoss)
        Call MouseLeaveEvent(btnFillFromDep)

        Call MouseLeaveEvent(btnshow80Udetails)
        Call MouseLeaveEvent(btnSave80UDetails)
        Call MouseLeaveEvent(btnclose80UDetails)

        Call MouseLeaveEvent(btnSave80DDDetails)
        Call MouseLeaveEvent(btnShow80DDDetails)
        Call MouseLeaveEvent(btnclose80DDDetails)

        Call MouseLeaveEvent(btnsave80IAC)
        Call MouseLeaveEvent(btnshow80IACdetails)
        Call MouseLeaveEvent(btnclose80IAC)

        Call MouseLeaveEvent(btnshow80LAdetails)
        Call MouseLeaveEvent(Btnsave80LADetails)
        Call MouseLeaveEvent(btnclose80LA)

        Me.blnBack = False
        Me.blnNext = False
        ' Only Buttons directly inside grbCrtl are visited; buttons inside containers nested
        ' within grbCrtl get no hover styling here.
        For Each Ctrls As Control In grbCrtl.Controls
            If TypeOf Ctrls Is Button Then
                Call MouseLeaveEvent(Ctrls)
            End If
        Next

        ' Only the exact text "2020-21" makes column 5 visible. Every other year instead hides
        ' rows 15 and 16 of the brought-forward losses sheet, and both branches size the grid 50
        ' pixels narrower than the form.
        If strAY = "2020-21" Then
            sprDeduction_Sheet1.Columns(5).Visible = True
            sprDeduction.Width = Me.Width - 50
        Else
            sprDeduction.Width = Me.Width - 50
            sprBfLosses_Sheet1.Rows(15).Visible = False
            sprBfLosses_Sheet1.Rows(16).Visible = False
        End If

    End Sub

    Private Sub btnBfLosses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBfLosses.Click
        pnlBfLosses.Dock = DockStyle.Fill
        pnlBfLosses.Visible = True
        pnlBfLosses.BringToFront()

        pnlDeduction.Visible = False
        pnlSetoff.Visible = False
        pnlNewRegime.Visible = False


        ' The width is set after Dock is Fill so the grid takes the panel's new width, leaving a
        ' 50-pixel margin.
        sprDepreciation.Width = pnlBfLosses.Width - 50
    End Sub

    Private Sub btnDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.Click
        pnlDeduction.Dock = DockStyle.Fill
        pnlDeduction.Visible = True
        pnlDeduction.BringToFront()
        pnlSetoff.Visible = False
        pnlBfLosses.Visible = False
        sprDeduction.Focus()
        ' Putting focus and the active cell at row 0, column 0 lets keyboard entry start at the
        ' first section cell.
        sprDeduction_Sheet1.SetActiveCell(0, 0)
    End Sub


    Private Sub sprDeduction_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        ' Only a forward advance past the last cell grows the grid, and by one row each time.
        ' Colours are reapplied so the new row follows the alternating pattern.
        If e.AdvanceNext = True Then
            sprDeduction_Sheet1.RowCount = sprDeduction_Sheet1.RowCount + 1
            Call SetSpreadAlternatingRowColor(sprDeduction_Sheet1)
        End If
    End Sub

    Private Sub sprDeduction_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ButtonClicked
        On Error GoTo Err_Load
        Dim strSectionCode As String = ""

        ' Column 0 is expected to hold "code - description". For example, "80D - Medical" gives
        ' "80D". Text with no hyphen makes IndexOf return -1, so Substring throws and control
        ' jumps to Err_Load.
        If sprDeduction_Sheet1.Cells(e.Row, 0).Text <> "" Then
            strSectionCode = sprDeduction_Sheet1.Cells(e.Row, 0).Text.Substring(0, sprDeduction_Sheet1.Cells(e.Row, 0).Text.IndexOf("-")).Trim()
        End If

        ' Only buttons in column 2 do anything; clicks in other columns fall through to L40 with
        ' nothing changed.
        If e.Column = 2 Then
            Select Case strSectionCode
                Case "80IC"
                    frmDeductionOth.strDed = "80IC"
                    frmDeductionOth.Show()
                    frmDeductionOth.BringToFront()
                    int80CCERow = e.Row
                Case "80M"
                    frmDeductionOth.strDed = "80M"
                    frmDeductionOth.Show()
                    frmDeductionOth.BringToFront()
                    int80CCERow = e.Row
                Case "80IB"
                    frmDeductionOth.strDed = "80IB"
                    frmDeductionOth.Show()
                    frmDeductionOth.BringToFront()
                    int80CCERow = e.Row
                Case "80IA"
                    frmDeductionOth.strDed = "80IA"
                    frmDeductionOth.Show()
                    frmDeductionOth.BringToFront()
                    int80CCERow = e.Row
                Case "80G"
                    frmDeduction80G.strDed = "80G"
                    frmDeduction80G.Show()
                    frmDeduction80G.BringToFront()
                    int80CCERow = e.Row
                Case "80GGA"
                    frmDeduction80G.strDed = "80GGA"
                    frmDeduction80G.Show()
                    frmDeduction80G.BringToFront()
                    int80CCERow = e.Row
                Case "80GGC"
                    ' Assessment years are compared as text. With the fixed "YYYY-YY" form, text
                    ' order matches year order: "2025-26" >= "2024-25" is true and "2023-24" is
                    ' false.
                    If strAY >= "2024-25" Then
                        frmDeduction80G.strDed = "80GGC"
                        frmDeduction80G.Show()
                        frmDeduction80G.BringToFront()
                        int80CCERow = e.Row
                    End If
                Case "80GGB"
                    If strAY >= "2026-27" Then
                        frmDeduction80G.strDed = "80GGB"
                        frmDeduction80G.Show()
                        frmDeduction80G.BringToFront()
                        int80CCERow = e.Row
                    End If
                Case "80CCE"
                    frmDeductionOth.strDed = "80CCE"
                    frmDeductionOth.Show()
                    frmDeductionOth.BringToFront()
                    int80CCERow = e.Row
                Case "80D"
                    frmDeductionOth.strDed = "80D"
                    frmDeductionOth.Show()
                    frmDeductionOth.BringToFront()
                    int80CCERow = e.Row
                ' All four codes share this branch. 80DD and 80U open their detail panels only
                ' from 2024-25, but CalTotalDeduction runs for the clicked cell for all four codes
                ' in every year.
                Case "80DD", "80DDB", "80TTA", "80U"

                    If strSectionCode = "80DD" And strAY >= "2024-25" Then
                        ' The show handler is called directly with Nothing for both sender and e,
                        ' so it runs without a real button event.
                        Call btnShow80DDDetails_Click(Nothing, Nothing)
                        int80CCERow = e.Row
                    End If
                    If strSectionCode = "80U" And strAY >= "2024-25" Then
                        Call btnshow80Udetails_Click(Nothing, Nothing)
                        int80CCERow = e.Row
                    End If
                    Call CalTotalDeduction(e.Row, e.Column)
                Case "80IAC"
                    If strAY >= "2024-25" Then
                        Call btnshow80IACdetails_Click(Nothing, Nothing)
                        int80CCERow = e.Row
                    End If
                ' Both 80LA sub-codes open the same detail panel, and only from 2024-25.
                Case "80LA(1A)", "80LA(1)"
                    If strAY >= "2024-25" Then
                        Call btnshow80LAdetails_Click(Nothing, Nothing)
                        int80CCERow = e.Row
                    End If
                Case "80E"
                    If strAY >= "2025-26" Then
                        frmDeductionOth.strDed = "80E"
                        frmDeductionOth.Show()
                        frmDeductionOth.BringToFront()
                        int80CCERow = e.Row
                    End If

                Case "80EE"
                    If strAY >= "2025-26" Then
                        frmDeductionOth.strDed = "80EE"
                        frmDeductionOth.Show()
                        frmDeductionOth.BringToFront()
                        int80CCERow = e.Row
                    End If

                Case "80EEA"
                    If strAY >= "2025-26" Then
                        frmDeductionOth.strDed = "80EEA"
                        frmDeductionOth.Show()
                        frmDeductionOth.BringToFront()
                        int80CCERow = e.Row
                    End If
                Case "80EEB"
                    If strAY >= "2025-26" Then
                        frmDeductionOth.strDed = "80EEB"
                        frmDeductionOth.Show()
                        frmDeductionOth.BringToFront()
                        int80CCERow = e.Row
                    End If
            End Select
        End If

' L40 is the single exit point. Err_Load's Resume L40 clears the error state before leaving, so
' the grid event does not raise further.
L40:
        Exit Sub
Err_Load:
        ' The label names the form and handler so the logged entry shows where the error happened,
        ' and ReportErrors then presents it.
        Call ClsError.LogError("frmDeduction - sprDeduction_ButtonClicked")
        ClsError.ReportErrors()
        Resume L40
    End Sub

End Class
