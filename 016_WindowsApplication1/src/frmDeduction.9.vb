' Sets up and drives a deduction-entry form. DefaultSetting sizes and styles the window and its
' grids, with the grid layout depending on the assessment year in strAY. Two button handlers
' switch which panel fills the form. The grid handlers add a row when the user advances past the
' end of the deduction grid. A cell-button click in that grid reads the section code from the row
' and either opens a detail form or recalculates directly, recording the clicked row in
' int80CCERow.
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When strFormStatus is the string "True", the form opens as a normal window placed at
    ''' frmAssesseeIndex's top-left corner; Left and Top are set after CenterScreen, so they decide
    ''' the final position. Any other value opens the form maximised.
    ''' </summary>
    Private Sub DefaultSetting()
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        TextBackColor(pnlBottom)
        TextBackColor(pnlSetoff)
        TextBackColor(pnlTop)
        TextBackColor(pnlBfLosses)
        TextBackColor(pnlDeduction)
        SetSpreadAlternatingRowColor(sprDeduction_Sheet1)
        TextBackColor(txtHPLoss)
        TextBackColor(txtBussLoss)
        TextBackColor(txtOtherLoss)
        TextBackColor(txtHPLossCF)
        TextBackColor(txtBussLossCF)
        TextBackColor(txtOtherLossCF)
        TextBackColor(txtGrossTotalIncome)
        MouseLeaveEvent(btnBfLosses)
        MouseLeaveEvent(btnDeduction)
        MouseLeaveEvent(btnSetoff)
        MouseLeaveEvent(btnCopyLoss)
        MouseLeaveEvent(btnCopyLoss)
        MouseLeaveEvent(btnFillFromDep)
        ' Clears both navigation flags so each setup starts with neither blnBack nor blnNext set.
        blnBack = False
        blnNext = False
        ' Only Buttons that sit directly in grbCrtl get the hover reset; controls nested inside
        ' other containers are not visited.
        For Each ctlControl As Control In grbCrtl.Controls
            If TypeOf ctlControl Is Button Then MouseLeaveEvent(ctlControl)
        Next

        ' For "2020-21", column 5 of the deduction grid is shown. For every other year, rows 15
        ' and 16 of the brought-forward losses grid are hidden instead. Both branches make the
        ' grid 50 pixels narrower than the form.
        If strAY = "2020-21" Then
            sprDeduction_Sheet1.Columns(5).Visible = True
            sprDeduction.Width = Me.Width - 50
        Else
            sprDeduction.Width = Me.Width - 50
            sprBfLosses_Sheet1.Rows(15).Visible = False
            sprBfLosses_Sheet1.Rows(16).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the form with the brought-forward losses panel and hides the other panels. The
    ''' depreciation grid is then sized 50 pixels narrower than that panel.
    ''' </summary>
    Private Sub btnBfLosses_Click(sender As Object, e As EventArgs) Handles btnBfLosses.Click
        pnlBfLosses.Dock = DockStyle.Fill
        pnlBfLosses.Visible = True
        pnlBfLosses.BringToFront()
        pnlDeduction.Visible = False
        pnlSetoff.Visible = False
        pnlNewRegime.Visible = False
        sprDepreciation.Width = pnlBfLosses.Width - 50
    End Sub

    ''' <summary>
    ''' Brings the deduction panel forward and puts focus on the grid's top-left cell, so typing can
    ''' start at once.
    ''' </summary>
    Private Sub btnDeduction_Click(sender As System.Object, e As System.EventArgs) Handles btnDeduction.Click
        pnlDeduction.Dock = DockStyle.Fill
        pnlDeduction.Visible = True
        pnlDeduction.BringToFront()
        pnlSetoff.Visible = False
        pnlBfLosses.Visible = False
        sprDeduction.Focus()
        sprDeduction_Sheet1.SetActiveCell(0, 0)
    End Sub

    Private Sub sprDeduction_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance

        ' Adds a row only when moving forward past the last cell. Alternating colours are then
        ' reapplied so the new row matches the others.
        If e.AdvanceNext Then
            sprDeduction_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(sprDeduction_Sheet1)
        End If

    End Sub

    Private Sub sprDeduction_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ButtonClicked
        On Error GoTo ErrHandle
        Dim stCode As String = ""
        ' The code is the trimmed text before the first hyphen in column 0; for example, "80D -
        ' Medical" gives "80D". Text with no hyphen makes Substring fail, and control goes to
        ' ErrHandle. An empty cell leaves stCode empty, which matches no case.
        If sprDeduction_Sheet1.Cells(e.Row, 0).Text <> "" Then
            stCode = sprDeduction_Sheet1.Cells(e.Row, 0).Text.Substring(0, sprDeduction_Sheet1.Cells(e.Row, 0).Text.IndexOf("-")).Trim
        Else
        End If

        ' Only the button in column 2 acts. 80G and 80GGA open frmDeduction80G, and the other
        ' named codes open frmDeductionOth, passing the code through strDed. 80DD, 80DDB, 80TTA
        ' and 80U recalculate at once, and unmatched codes do nothing.
        If e.Column = 2 Then
            Select Case stCode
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
                Case "80DD", "80DDB", "80TTA", "80U"
                    CalTotalDeduction(e.Row, e.Column)
                Case Else

            End Select
        End If
ExitHandle:
        Exit Sub
' Any runtime error is logged under this method's name and reported. The handler then resumes at
' ExitHandle and returns normally.
ErrHandle:
        ClsError.LogError("frmDeduction - sprDeduction_ButtonClicked")
        ClsError.ReportErrors()
        Resume ExitHandle
    End Sub

End Class
