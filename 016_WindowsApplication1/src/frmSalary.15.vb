' Event handlers for the salary form: they keep the arrears and asset-perquisite grids calculated,
' switch which leave-salary, gratuity and pension inputs apply, print the active grid, and move to
' the other income forms. activeSpread is the shared state between the grids and the menus:
' MouseDown on a grid sets it, and the Delete key and the print menu items act on it. Each
' navigation button sets blnCntrl, runs TsbNext_Click, shows the target form and hides this one.
' Year-dependent choices compare strAY as text, which sorts in year order because the "YYYY-YY"
' strings all have the same width.
Imports System.Math
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports excel = Microsoft.Office.Interop.Excel 'add COM Reference - Microsoft Excel 14.0 Object Library

Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    'Arrears
    Private Sub sprArrears_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprArrears.EditChange
        ' Recomputed on every keystroke, so column 5 always holds column 2 plus column 3; Val
        ' turns blank or non-numeric text into 0, so 1200 and 300 give 1500, and 1200 with a blank
        ' gives 1200.
        sprArrears_Sheet1.Cells(e.Row, 5).Text = Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) + Val(sprArrears_Sheet1.Cells(e.Row, 3).Value)
    End Sub
    Private Sub sprArrears_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprArrears.KeyDown
        ' Rows are deleted from whichever grid activeSpread last pointed to, which may not be the
        ' grid that has the key focus.
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub
    Private Sub sprAssetUsePerk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAssetUsePerk.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Only the arrears grid gets a header with the assessment year and assessee name, and a
        ' footer with the total arrears and difference boxes; the slash codes lay out the lines,
        ' and the trailing run of /n adds blank lines after the footer text.
        If activeSpread.Name = "sprArrears" Then
            Dim strHeader As String = "/n/l/fb1 AY:-" & strAY & "/n/fb1 Name:-" & strAssesseeName & "/n/c Table'A'/n /c[see Section 7 of Annexure I]"
            Dim strFooter As String = "/n/c/fb1 Total Arrears - " & txtTotArrears.Text & "/n/c/fb1 Difference - " & txtArrearsDiff.Text & "/n /n /n /n /n /n /n /n /n /n /n /n /n /n /n /n /n /n /n "
            PrintSpr(activeSpread, strHeader, strFooter)
        Else
            PrintSpr(activeSpread, "", "TaxPro IT")
        End If
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub rdoLeaveSalNonGovt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLeaveSalNonGovt.CheckedChanged
        ' This handler does not read Checked, so it runs both when its radio button is checked and
        ' when it is unchecked.
        txtSalFor10MBefRet1.Enabled = True
        lblNonGovt.Enabled = True
        lblLeaveDaysPerYear.Enabled = True
        Label46.Enabled = True
        Label47.Enabled = True
    End Sub
    Private Sub rdoLeaveSalGovt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLeaveSalGovt.CheckedChanged
        ' Like the non-government handler, this one runs on both check and uncheck and always
        ' disables the same five controls.
        txtSalFor10MBefRet1.Enabled = False
        lblNonGovt.Enabled = False
        lblLeaveDaysPerYear.Enabled = False
        Label46.Enabled = False
        Label47.Enabled = False
    End Sub
    Private Sub sprAssetPerk_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAssetPerk.ComboCloseUp
        ' The note shows the rate that CalcAssetTransferWDV uses for the chosen asset type, and
        ' the Tab keystroke ends the combo edit so the row moves on.
        Select Case sprAssetPerk_Sheet1.Cells(e.Row, 0).Text
            Case "Computer and Electronic item"
                sprAssetPerk_Sheet1.Cells(e.Row, 3).Note = "@ 50% per annum"
            Case "Motor Car"
                sprAssetPerk_Sheet1.Cells(e.Row, 3).Note = "@ 20% per annum"
            Case Else
                sprAssetPerk_Sheet1.Cells(e.Row, 3).Note = "@ 10% per annum"
        End Select
        SendKeys.Send("{TAB}")
    End Sub
    ''' <summary>
    ''' Column 1 is the asset value and column 2 the number of years; depreciation goes to column 3,
    ''' value less depreciation to column 4, and column 4 less column 5 to column 6. Example at
    ''' 100000 for 2 years: a computer loses 50000 and then 25000, so column 3 is 75000; a car loses
    ''' 20000 and then 16000, so 36000; any other type loses 100000 × 0.1 × 2 = 20000.
    ''' </summary>
    Private Sub CalcAssetTransferWDV(ByVal intRow As Short)
Top:
        On Error GoTo Errpart

        ' Both working values are Long, so each product is rounded to a whole number when
        ' assigned; for example, 12345 × 0.5 = 6172.5 is stored as 6172.
        Dim dblValue As Long
        Dim dblDepriciation As Long = 0
        dblValue = Val(sprAssetPerk_Sheet1.Cells(intRow, 1).Value)
        Dim j As Integer
        Select Case sprAssetPerk_Sheet1.Cells(intRow, 0).Text
            Case "Computer and Electronic item"
                ' A blank or zero year count skips the loop, so depreciation stays 0 and column 4
                ' equals column 1.
                For j = 1 To Val(sprAssetPerk_Sheet1.Cells(intRow, 2).Value)
                    dblDepriciation = dblDepriciation + dblValue * 0.5
                    dblValue = dblValue - dblValue * 0.5
                Next
            Case "Motor Car"
                For j = 1 To Val(sprAssetPerk_Sheet1.Cells(intRow, 2).Value)
                    dblDepriciation = dblDepriciation + dblValue * 0.2
                    dblValue = dblValue - dblValue * 0.2
                Next
            Case Else
                dblDepriciation = Val(sprAssetPerk_Sheet1.Cells(intRow, 1).Value) * 0.1 * Val(sprAssetPerk_Sheet1.Cells(intRow, 2).Value)
                dblValue = Val(sprAssetPerk_Sheet1.Cells(intRow, 1).Value) - dblDepriciation
        End Select
        ' Columns 4 and 6 are computed by reading back the cells just written, so these three
        ' assignments must stay in this order.
        sprAssetPerk_Sheet1.Cells(intRow, 3).Value = dblDepriciation 'deprecation
        sprAssetPerk_Sheet1.Cells(intRow, 4).Value = Val(sprAssetPerk_Sheet1.Cells(intRow, 1).Value) - Val(sprAssetPerk_Sheet1.Cells(intRow, 3).Value) 'Total value - depricai
        sprAssetPerk_Sheet1.Cells(intRow, 6).Value = Val(sprAssetPerk_Sheet1.Cells(intRow, 4).Value) - Val(sprAssetPerk_Sheet1.Cells(intRow, 5).Value) 'benefit Total Income -non chargeable amt
Endpart:
        Exit Sub
' Any runtime error is logged under this procedure name and reported, then the method exits,
' leaving whatever cells were already written.
Errpart:
        Dim strProcName As String = "frmSalary - CalcAssetTransferWDV()"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume Endpart
    End Sub
    Private Sub sprAssetPerk_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAssetPerk.Change
        ' Any change in a row recalculates that whole row.
        CalcAssetTransferWDV(e.Row)
    End Sub
    Private Sub rdoGratuityOtherEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoGratuityOtherEmp.CheckedChanged
        ' Only the caption changes; which gratuity rule applies is decided elsewhere.
        Label50.Text = "Average Monthly Sal for 10 month immediately preciding the retirement"
    End Sub
    Private Sub rdoGratuityGA1972_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoGratuityGA1972.CheckedChanged
        Label50.Text = "Wages drawn per month preceding the date of retirement"
    End Sub
    Private Sub txtTotArrears_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotArrears.TextChanged
        ' Val stops at the first character it cannot read, so "1,200" stores 1 and a blank box
        ' stores 0.
        dblTotalArrears = Val(txtTotArrears.Text)
    End Sub

    'control Menu
    Private Sub btnHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.Click
        ' blnCntrl is set before TsbNext_Click so that it is already True while that step runs;
        ' picNext_Click clears it when the bar is hidden.
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Visible = False
    End Sub
    Private Sub btnBusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Visible = False
    End Sub
    Private Sub btnCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        ' Because the comparison is on text, "2021-22" and later years open frmCapitalGain, and a
        ' year such as "2020-21" opens frmCapitalGain19.
        If strAY >= "2021-22" Then
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
        Else
            frmCapitalGain19.Show()
            frmCapitalGain19.BringToFront()
        End If

        Me.Visible = False
    End Sub
    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Visible = False
    End Sub
    Private Sub btnDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Visible = False
    End Sub
    Private Sub btnTaxDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        ' Calling the deduction form's own Next handler moves past that form to the tax details
        ' step.
        frmDeduction.TsbNext_Click(sender, e)
        Me.Visible = False
    End Sub
    Private Sub picNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNext.Click
        ' Showing the bar again does not set blnCntrl; only the navigation buttons do.
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
            grbCrtl.BringToFront()
        End If
    End Sub
    Private Sub btnAllow10_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllow10.MouseHover
        ' Every navigation button passes itself to the shared hover and leave helpers, so their
        ' look is changed in one place.
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnAllow10_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllow10.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnBusiness_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnBusiness_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnCG_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnCG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnDeduction_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnDeduction_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnHP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHP.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnHP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHP.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnOS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnOS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSalary_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSalary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnTaxDetails_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnTaxDetails_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub sprArrears_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprArrears.MouseDown
        ' Clicking a grid makes it the target of the Delete key and the print menu items.
        activeSpread = sprArrears
    End Sub
    Private Sub picPreviousData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPreviousData.Click
        frmPreviousYearData.Show()
        frmPreviousYearData.BringToFront()
    End Sub

    Private Sub sprSalaryForm16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprSalaryForm16.KeyDown
        ' Any key pressed while column 9 is active fires the button-click handler for the active
        ' cell, with event arguments built from the current sheet position.
        If sprSalaryForm16_Sheet1.ActiveColumnIndex = 9 Then
            sprSalaryForm16_ButtonClicked(sender, New EditorNotifyEventArgs(New SpreadView(sprSalaryForm16), sprSalaryForm16.EditingControl, sprSalaryForm16_Sheet1.ActiveRowIndex, sprSalaryForm16_Sheet1.ActiveColumnIndex))
        End If
    End Sub

    Private Sub sprHRA_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprHRA.ComboCloseUp
        SendKeys.Send("{TAB}")
    End Sub
    Private Sub sprAssetUsePerk_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAssetUsePerk.ComboCloseUp
        SendKeys.Send("{TAB}")
    End Sub
    Private Sub sprAllow10_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAllow10.ComboCloseUp
        ' From "2019-20" onward, choosing this Section 10(14) entry only shows a message; the row
        ' is left unchanged.
        If strAY >= "2019-20" And sprAllow10_Sheet1.Cells(e.Row, 0).Text = "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted " & _
        "and incurred in performance of duties of office or employment" Then
            ShowMessage("From AY 2019-20 onwards Transport Allowance and Medical Reimbursement included in 'as Standard Deduction', So no need to enter here. Add it in Salary Income. it will be autocalculates in Standard deduction.")
        ElseIf strAY >= "2021-22" And
            blnNewTaxRegime = True Then
            ' Under the new regime from "2021-22", when intSal16Col is 9, an allowance that
            ' clsNewRegimeInc.SalaryInc flags has its amount set to 0. The message is shown before
            ' the name is cleared, so it can still read the selected name.
            If intSal16Col = 9 Then
                Dim objNewReg As New clsNewRegimeInc
                If objNewReg.SalaryInc(sprAllow10_Sheet1.Cells(e.Row, 0).Text) = True Then
                    sprAllow10_Sheet1.Cells(e.Row, 1).Text = 0
                    objNewReg.NewRegimeMSG(sprAllow10_Sheet1.Cells(e.Row, 0).Text)
                    sprAllow10_Sheet1.Cells(e.Row, 0).Text = ""
                End If
            End If
        End If

        ' The Tab is sent on every path, so the combo edit always ends.
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub picForm16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picForm16.Click
        ' After a Yes, the imported figures are computed at once; btnCompute_Click receives
        ' Nothing for both arguments, so it must not rely on sender or e.
        If ShowDialogMSG("Are you sure want to Import Form 16 Part-B PDF file?") = Windows.Forms.DialogResult.Yes Then
            Dim objform16 As New ClsImportForm16
            objform16.Import16()
            btnCompute_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub sprAllow10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAllow10.MouseDown
        activeSpread = sprAllow10
    End Sub
    Private Sub sprSalaryForm16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSalaryForm16.MouseDown
        activeSpread = sprSalaryForm16
    End Sub
    Private Sub sprArrears_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprArrears.TextTipFetch

    End Sub
    Private Sub chkGovt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGovt.CheckedChanged
        ' The two checked states are mutually exclusive: checked enables only the government
        ' commuted-pension box, and unchecked enables the non-government commuted pension and
        ' gratuity boxes instead.
        If chkGovt.Checked = True Then
            txtPenCommutedNGovt.Enabled = False
            txtPenGratuity.Enabled = False
            txtPenCommutedGovt.Enabled = True
        Else
            txtPenCommutedNGovt.Enabled = True
            txtPenGratuity.Enabled = True
            txtPenCommutedGovt.Enabled = False
        End If
    End Sub
    Private Sub picMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMaster.Click
        frmMaster.Show()
        frmMaster.BringToFront()

        ' The employer option is set after Show, so it applies to the same default instance that
        ' was just shown.
        frmMaster.rdoEmployer.Checked = True
    End Sub
End Class
