' Keeps the derived boxes of a tax computation form up to date. Each TextChanged handler re-reads
' its source boxes with Val, adds or subtracts them, and writes the result into a dependent box.
' That write fires the dependent box's own TextChanged handler, so one edit ripples down a chain:
' tax before rebate and rebate, then cess and tax payable, then tax after relief, then the final
' payable-or-refund figure. The grid handlers add a row when the user advances past the end and
' clear an unlocked selected cell on Delete or Escape. CalculateAnnexureTotal sums the first
' column of the two annexure grids, and the button hover and leave handlers all route to
' MouseHoverEvent or MouseLeaveEvent.
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class frmForm16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies BriteRexMain.TextBackColor to the panels, the tab pages, the period masks and every
    ''' computed total box. Then it passes the buttons through MouseLeaveEvent, the same routine the
    ''' leave handlers call, so they start out as they look after the mouse has left them.
    ''' </summary>
    Private Sub DefaultSetting()
        Call BriteRexMain.TextBackColor(Panel1)
        Call BriteRexMain.TextBackColor(Panel2)
        Call BriteRexMain.TextBackColor(TabPage1)
        Call BriteRexMain.TextBackColor(TabPage2)
        Call BriteRexMain.TextBackColor(TabPage3)
        Call BriteRexMain.TextBackColor(TabPage4)
        Call BriteRexMain.TextBackColor(TabPage5)
        Call BriteRexMain.TextBackColor(txtAmtPaid5)
        Call BriteRexMain.TextBackColor(txtTotalOfTotalTaxDeducted)
        Call BriteRexMain.TextBackColor(txtTotalOfTotalTaxDeposited)
        Call BriteRexMain.TextBackColor(txtTotalDepositedI)
        Call BriteRexMain.TextBackColor(txtTotalDepositedII)
        Call BriteRexMain.TextBackColor(txtTotalGrossSalary)
        Call BriteRexMain.TextBackColor(txtDeduction10)
        Call BriteRexMain.TextBackColor(txtTotal16Deduction)
        Call BriteRexMain.TextBackColor(txtTotalOtherIncome)
        Call BriteRexMain.TextBackColor(txtIncomeChargeableToSalary)
        Call BriteRexMain.TextBackColor(txtGross80CCE)
        Call BriteRexMain.TextBackColor(txtOtherChapVIA)
        Call BriteRexMain.TextBackColor(txtAgrDed)
        Call BriteRexMain.TextBackColor(txtTotIncome)
        Call BriteRexMain.TextBackColor(txtTaxAfterRebate)
        Call BriteRexMain.TextBackColor(txtEC)
        Call BriteRexMain.TextBackColor(txtTaxPayble)
        Call BriteRexMain.TextBackColor(txtTaxAfterRelief)
        Call BriteRexMain.TextBackColor(txtTotalTaxDeducted)
        Call BriteRexMain.TextBackColor(txtTaxPayableOrRefund)
        Call BriteRexMain.TextBackColor(mskPeriodFrom)
        Call BriteRexMain.TextBackColor(mskPeriodTo)

        Dim ctrl As Control
        ' Panel1.Controls holds only direct children, so buttons nested in a container inside
        ' Panel1 are skipped; btnReceiptNo is handled separately below.
        For Each ctrl In Panel1.Controls
            If TypeOf (ctrl) Is Button Then Call MouseLeaveEvent(ctrl)
        Next
        Call MouseLeaveEvent(btnReceiptNo)
    End Sub

    ''' <summary>
    ''' One handler serves all three salary boxes. Val reads digits up to the first character it
    ''' cannot parse and gives 0 for an empty box, so partial input never throws. For example, A =
    ''' "1000", B = "250" and C = "" give 1250, while "12,000" counts only as 12.
    ''' </summary>
    Private Sub txtSalaryA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalaryA.TextChanged, txtSalaryB.TextChanged, txtSalaryC.TextChanged


        txtTotalGrossSalary.Text = CDbl(Val(txtSalaryA.Text)) + CDbl(Val(txtSalaryB.Text)) + CDbl(Val(txtSalaryC.Text))
    End Sub

    ''' <summary>
    ''' Sums the three deduction boxes in the same way, so editing any one of them refreshes
    ''' txtTotal16Deduction.
    ''' </summary>
    Private Sub txtEntertainmentAllowance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEntertainmentAllowance.TextChanged, txtProfTax.TextChanged, txtStandDediction.TextChanged
        txtTotal16Deduction.Text = CDbl(Val(txtEntertainmentAllowance.Text)) + CDbl(Val(txtProfTax.Text)) + CDbl(Val(txtStandDediction.Text))
    End Sub

    ''' <summary>
    ''' txtAgrDed is the 80CCE deductible amount plus txtOtherChapVIA; both sources are wired, so
    ''' the aggregate follows either edit.
    ''' </summary>
    Private Sub txtDeductible80CCE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeductible80CCE.TextChanged, txtOtherChapVIA.TextChanged
        txtAgrDed.Text = CDbl(Val(txtDeductible80CCE.Text)) + CDbl(Val(txtOtherChapVIA.Text))
    End Sub

    ''' <summary>
    ''' This handler and the rebate handler below compute the same difference, so the result stays
    ''' current whichever side is edited. There is no floor at zero: a tax of 2000 with a rebate of
    ''' 2500 gives -500.
    ''' </summary>
    Private Sub txtTaxOn11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxOn11.TextChanged
        txtTaxAfterRebate.Text = CDbl(Val(txtTaxOn11.Text)) - CDbl(Val(txtRebate87A.Text))
    End Sub

    Private Sub txtRebate87A_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRebate87A.TextChanged
        txtTaxAfterRebate.Text = CDbl(Val(txtTaxOn11.Text)) - CDbl(Val(txtRebate87A.Text))
    End Sub

    ''' <summary>
    ''' Each write to txtTaxAfterRebate, including the one from the rebate handlers, lands here.
    ''' Cess is (tax after rebate + surcharge) times dblCessRate, rounded with Math.Round, which
    ''' rounds halves to the even whole number (12.5 becomes 12). Writing txtEC already fires
    ''' txtEC_TextChanged, which recomputes tax payable. The next line repeats that sum with the
    ''' same inputs.
    ''' </summary>
    Private Sub txtTaxAfterRebate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxAfterRebate.TextChanged
        txtEC.Text = Math.Round((CDbl(Val(txtTaxAfterRebate.Text)) + CDbl(Val(txtSurcharge.Text))) * dblCessRate)
        txtTaxPayble.Text = CDbl(Val(txtTaxAfterRebate.Text)) + CDbl(Val(txtSurcharge.Text)) + CDbl(Val(txtEC.Text))
    End Sub

    ''' <summary>
    ''' Mirrors the handler above, so a surcharge edit refreshes both cess and tax payable.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged
        txtEC.Text = Math.Round((CDbl(Val(txtTaxAfterRebate.Text)) + CDbl(Val(txtSurcharge.Text))) * dblCessRate)
        txtTaxPayble.Text = CDbl(Val(txtTaxAfterRebate.Text)) + CDbl(Val(txtSurcharge.Text)) + CDbl(Val(txtEC.Text))
    End Sub

    ''' <summary>
    ''' Lets a cess amount typed by hand flow into tax payable. It stays in use until the next
    ''' rebate or surcharge change recomputes txtEC.
    ''' </summary>
    Private Sub txtEC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEC.TextChanged
        txtTaxPayble.Text = CDbl(Val(txtTaxAfterRebate.Text)) + CDbl(Val(txtSurcharge.Text)) + CDbl(Val(txtEC.Text))
    End Sub

    ''' <summary>
    ''' Tax after relief is tax payable minus relief. Writing it fires
    ''' txtTaxAfterRelief_TextChanged, which refreshes the final balance.
    ''' </summary>
    Private Sub txtTaxPayble_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxPayble.TextChanged
        txtTaxAfterRelief.Text = CDbl(Val(txtTaxPayble.Text)) - CDbl(Val(txtRelief.Text))
    End Sub

    ''' <summary>
    ''' Same formula as the handler above, so the relief side also keeps the figure current.
    ''' </summary>
    Private Sub txtRelief_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRelief.TextChanged
        txtTaxAfterRelief.Text = CDbl(Val(txtTaxPayble.Text)) - CDbl(Val(txtRelief.Text))
    End Sub

    ''' <summary>
    ''' Total tax deducted is the current employer's deduction plus the previous employer's. Its
    ''' change event then recomputes the payable-or-refund figure.
    ''' </summary>
    Private Sub txtTaxDeductedCurrEmployer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxDeductedCurrEmployer.TextChanged
        txtTotalTaxDeducted.Text = CDbl(Val(txtTaxDeductedCurrEmployer.Text)) + CDbl(Val(txtTDSPrevEmployer.Text))
    End Sub

    Private Sub txtTDSPrevEmployer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTDSPrevEmployer.TextChanged
        txtTotalTaxDeducted.Text = CDbl(Val(txtTaxDeductedCurrEmployer.Text)) + CDbl(Val(txtTDSPrevEmployer.Text))
    End Sub

    ''' <summary>
    ''' The balance is tax after relief minus total tax deducted, rounded to a whole amount. It is
    ''' positive when liability exceeds the deductions and negative otherwise. For example, 12500.4
    ''' - 12000 = 500.4 shows as 500, and 11000 - 12000 shows -1000.
    ''' </summary>
    Private Sub txtTaxAfterRelief_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxAfterRelief.TextChanged
        txtTaxPayableOrRefund.Text = Math.Round(CDbl(Val(txtTaxAfterRelief.Text)) - CDbl(Val(txtTotalTaxDeducted.Text)))
    End Sub

    Private Sub txtTotalTaxDeducted_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxDeducted.TextChanged
        txtTaxPayableOrRefund.Text = Math.Round(CDbl(Val(txtTaxAfterRelief.Text)) - CDbl(Val(txtTotalTaxDeducted.Text)))
    End Sub

    ''' <summary>
    ''' Delete or Escape clears only the active cell, and only when that cell is inside the
    ''' selection and not locked. Locked cells keep their content. The Enter branch does nothing.
    ''' </summary>
    Private Sub sprAnnexureI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAnnexureI.KeyDown
        Dim intRow As Integer = sprAnnexureI_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprAnnexureI_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprAnnexureI_Sheet1.IsSelected(intRow, intCol) And sprAnnexureI_Sheet1.Cells(intRow, intCol).Locked = False Then
                sprAnnexureI_Sheet1.Cells(intRow, intCol).ResetText()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
        End If

    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the sheet's last cell. Adding a row
    ''' gives the cursor somewhere to go, so the grid grows one row at a time as entries are made.
    ''' </summary>
    Private Sub sprAnnexureII_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAnnexureII.Advance
        If e.AdvanceNext Then
            sprAnnexureII_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAnnexureII_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAnnexureII.KeyDown
        Dim intRow As Integer = sprAnnexureII_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprAnnexureII_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprAnnexureII_Sheet1.IsSelected(intRow, intCol) And sprAnnexureII_Sheet1.Cells(intRow, intCol).Locked = False Then
                sprAnnexureII_Sheet1.Cells(intRow, intCol).ResetText()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
        End If

    End Sub

    ''' <summary>
    ''' Grows the deduction sheet by one row on forward advance, like the annexure II grid.
    ''' </summary>
    Private Sub sprDeduction_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext Then
            sprDeduction_Sheet1.RowCount += 1
        End If

    End Sub

    ''' <summary>
    ''' Clears the active unlocked, selected deduction cell on Delete or Escape.
    ''' </summary>
    Private Sub sprDeduction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprDeduction.KeyDown
        Dim intRow As Integer = sprDeduction_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprDeduction_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprDeduction_Sheet1.IsSelected(intRow, intCol) And sprDeduction_Sheet1.Cells(intRow, intCol).Locked = False Then
                sprDeduction_Sheet1.Cells(intRow, intCol).ResetText()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
        End If

    End Sub

    ''' <summary>
    ''' Forward advance past the end of the investment sheet appends one row.
    ''' </summary>
    Private Sub sprInvestment_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestment.Advance
        If e.AdvanceNext Then
            sprInvestment_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same Delete or Escape clearing rule, for the investment sheet.
    ''' </summary>
    Private Sub sprInvestment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprInvestment.KeyDown
        Dim intRow As Integer = sprInvestment_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprInvestment_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprInvestment_Sheet1.IsSelected(intRow, intCol) And sprInvestment_Sheet1.Cells(intRow, intCol).Locked = False Then
                sprInvestment_Sheet1.Cells(intRow, intCol).ResetText()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
        End If

    End Sub

    ''' <summary>
    ''' Appends a row to the other-income sheet when the user advances forward past its end.
    ''' </summary>
    Private Sub sprOtherIncome_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherIncome.Advance
        If e.AdvanceNext Then
            sprOtherIncome_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same Delete or Escape clearing rule, for the other-income sheet.
    ''' </summary>
    Private Sub sprOtherIncome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprOtherIncome.KeyDown
        Dim intRow As Integer = sprOtherIncome_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprOtherIncome_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprOtherIncome_Sheet1.IsSelected(intRow, intCol) And sprOtherIncome_Sheet1.Cells(intRow, intCol).Locked = False Then
                sprOtherIncome_Sheet1.Cells(intRow, intCol).ResetText()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
        End If

    End Sub

    ''' <summary>
    ''' Appends a row to the section 10 sheet on forward advance.
    ''' </summary>
    Private Sub sprSection10_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSection10.Advance
        If e.AdvanceNext Then
            sprSection10_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same Delete or Escape clearing rule, for the section 10 sheet.
    ''' </summary>
    Private Sub sprSection10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprSection10.KeyDown
        Dim intRow As Integer = sprSection10_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprSection10_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprSection10_Sheet1.IsSelected(intRow, intCol) And sprSection10_Sheet1.Cells(intRow, intCol).Locked = False Then
                sprSection10_Sheet1.Cells(intRow, intCol).ResetText()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
        End If

    End Sub

    ''' <summary>
    ''' The running sum is kept in the total box's own Text and re-read with Val on each row. It
    ''' covers column 0 from row 0 up to NonEmptyRowCount - 1, so rows after the last filled one are
    ''' not visited.
    ''' </summary>
    Private Sub CalculateAnnexureTotal()
        'Calculation of total deposited from Annexure I
        Dim i As Integer
        ' Emptying the box first makes Val start from 0. Without it, the rows would be added onto
        ' the previous total.
        Me.txtTotalDepositedI.Text = ""
        For i = 0 To sprAnnexureI_Sheet1.NonEmptyRowCount - 1
            Me.txtTotalDepositedI.Text = Val(Me.txtTotalDepositedI.Text) + Val(sprAnnexureI_Sheet1.Cells(i, 0).Value)
        Next
        Me.txtTotalDepositedII.Text = ""
        For i = 0 To sprAnnexureII_Sheet1.NonEmptyRowCount - 1
            Me.txtTotalDepositedII.Text = Val(Me.txtTotalDepositedII.Text) + Val(sprAnnexureII_Sheet1.Cells(i, 0).Value)
        Next

        ' Rounding to two decimals happens once, after the loop. For example, cells 100.5 and
        ' 200.25 give 300.75, and any floating-point residue from the repeated additions is
        ' trimmed here.
        txtTotalDepositedI.Text = Math.Round(Val(txtTotalDepositedI.Text), 2)
        txtTotalDepositedII.Text = Math.Round(Val(txtTotalDepositedII.Text), 2)
    End Sub

    ''' <summary>
    ''' All four amount-paid handlers rebuild the same two-decimal sum of boxes 1 to 4 into
    ''' txtAmtPaid5, so editing any one refreshes it.
    ''' </summary>
    Private Sub txtAmtPaid1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmtPaid1.TextChanged
        txtAmtPaid5.Text = Math.Round((CDbl(Val(txtAmtPaid1.Text)) + CDbl(Val(txtAmtPaid2.Text)) + CDbl(Val(txtAmtPaid3.Text)) + CDbl(Val(txtAmtPaid4.Text))), 2)
    End Sub

    Private Sub txtAmtPaid2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmtPaid2.TextChanged
        txtAmtPaid5.Text = Math.Round((CDbl(Val(txtAmtPaid1.Text)) + CDbl(Val(txtAmtPaid2.Text)) + CDbl(Val(txtAmtPaid3.Text)) + CDbl(Val(txtAmtPaid4.Text))), 2)
    End Sub

    Private Sub txtAmtPaid3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmtPaid3.TextChanged
        txtAmtPaid5.Text = Math.Round((CDbl(Val(txtAmtPaid1.Text)) + CDbl(Val(txtAmtPaid2.Text)) + CDbl(Val(txtAmtPaid3.Text)) + CDbl(Val(txtAmtPaid4.Text))), 2)
    End Sub

    Private Sub txtAmtPaid4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmtPaid4.TextChanged
        txtAmtPaid5.Text = Math.Round((CDbl(Val(txtAmtPaid1.Text)) + CDbl(Val(txtAmtPaid2.Text)) + CDbl(Val(txtAmtPaid3.Text)) + CDbl(Val(txtAmtPaid4.Text))), 2)
    End Sub

    ''' <summary>
    ''' Copies the deducted amount into the matching deposited box. That write fires its handler and
    ''' refreshes the deposited grand total; the deducted grand total is then rebuilt. For example,
    ''' entering 1500 here with 2000 in box 2 sets deposited box 1 to 1500 and both grand totals to
    ''' 3500 when the other boxes are empty.
    ''' </summary>
    Private Sub txtTotalTaxDeducted1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxDeducted1.TextChanged
        txtTotalTaxDeposited1.Text = txtTotalTaxDeducted1.Text
        txtTotalOfTotalTaxDeducted.Text = Math.Round(CDbl(Val(txtTotalTaxDeducted1.Text)) + CDbl(Val(txtTotalTaxDeducted2.Text)) + CDbl(Val(txtTotalTaxDeducted3.Text)) + CDbl(Val(txtTotalTaxDeducted4.Text)), 2)
    End Sub

    ''' <summary>
    ''' Rebuilds the deposited grand total from all four boxes. A deposited amount typed by hand is
    ''' overwritten the next time the matching deducted box changes.
    ''' </summary>
    Private Sub txtTotalTaxDeposited1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxDeposited1.TextChanged
        txtTotalOfTotalTaxDeposited.Text = Math.Round(CDbl(Val(txtTotalTaxDeposited1.Text)) + CDbl(Val(txtTotalTaxDeposited2.Text)) + CDbl(Val(txtTotalTaxDeposited3.Text)) + CDbl(Val(txtTotalTaxDeposited4.Text)), 2)
    End Sub

    ''' <summary>
    ''' Same copy-then-total step as the first deducted box, for row 2.
    ''' </summary>
    Private Sub txtTotalTaxDeducted2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxDeducted2.TextChanged
        txtTotalTaxDeposited2.Text = txtTotalTaxDeducted2.Text
        txtTotalOfTotalTaxDeducted.Text = Math.Round(CDbl(Val(txtTotalTaxDeducted1.Text)) + CDbl(Val(txtTotalTaxDeducted2.Text)) + CDbl(Val(txtTotalTaxDeducted3.Text)) + CDbl(Val(txtTotalTaxDeducted4.Text)), 2)
    End Sub

    ''' <summary>
    ''' Same copy-then-total step, for row 3.
    ''' </summary>
    Private Sub txtTotalTaxDeducted3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxDeducted3.TextChanged
        txtTotalTaxDeposited3.Text = txtTotalTaxDeducted3.Text
        txtTotalOfTotalTaxDeducted.Text = Math.Round(CDbl(Val(txtTotalTaxDeducted1.Text)) + CDbl(Val(txtTotalTaxDeducted2.Text)) + CDbl(Val(txtTotalTaxDeducted3.Text)) + CDbl(Val(txtTotalTaxDeducted4.Text)), 2)
    End Sub

    ''' <summary>
    ''' Same copy-then-total step, for row 4.
    ''' </summary>
    Private Sub txtTotalTaxDeducted4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxDeducted4.TextChanged
        txtTotalTaxDeposited4.Text = txtTotalTaxDeducted4.Text
        txtTotalOfTotalTaxDeducted.Text = Math.Round(CDbl(Val(txtTotalTaxDeducted1.Text)) + CDbl(Val(txtTotalTaxDeducted2.Text)) + CDbl(Val(txtTotalTaxDeducted3.Text)) + CDbl(Val(txtTotalTaxDeducted4.Text)), 2)
    End Sub

    ''' <summary>
    ''' Same deposited grand total, triggered from the second box.
    ''' </summary>
    Private Sub txtTotalTaxDeposited2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxDeposited2.TextChanged
        txtTotalOfTotalTaxDeposited.Text = Math.Round(CDbl(Val(txtTotalTaxDeposited1.Text)) + CDbl(Val(txtTotalTaxDeposited2.Text)) + CDbl(Val(txtTotalTaxDeposited3.Text)) + CDbl(Val(txtTotalTaxDeposited4.Text)), 2)
    End Sub

    Private Sub txtTotalTaxDeposited3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxDeposited3.TextChanged
        txtTotalOfTotalTaxDeposited.Text = Math.Round(CDbl(Val(txtTotalTaxDeposited1.Text)) + CDbl(Val(txtTotalTaxDeposited2.Text)) + CDbl(Val(txtTotalTaxDeposited3.Text)) + CDbl(Val(txtTotalTaxDeposited4.Text)), 2)
    End Sub

    Private Sub txtTotalTaxDeposited4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxDeposited4.TextChanged
        txtTotalOfTotalTaxDeposited.Text = Math.Round(CDbl(Val(txtTotalTaxDeposited1.Text)) + CDbl(Val(txtTotalTaxDeposited2.Text)) + CDbl(Val(txtTotalTaxDeposited3.Text)) + CDbl(Val(txtTotalTaxDeposited4.Text)), 2)
    End Sub

    ''' <summary>
    ''' Fires when txtTotalSalCurrEmpr itself changes and sets it to gross salary minus
    ''' txtDeduction10. Any value typed into this box is therefore replaced by that difference.
    ''' </summary>
    Private Sub txtTotalSalCurrEmpr3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalSalCurrEmpr.TextChanged
        txtTotalSalCurrEmpr.Text = CDbl(Val(txtTotalGrossSalary.Text)) - CDbl(Val(txtDeduction10.Text))
    End Sub

    ''' <summary>
    ''' The hover and leave handlers pass the sender to shared routines, so one button's appearance
    ''' logic serves every button that is wired to them.
    ''' </summary>
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPreview_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Call MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' The print button's hover goes through the same MouseHoverEvent routine as the close button.
    ''' </summary>
    Private Sub btnPrint_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' The save button uses the same shared hover and leave routines.
    ''' </summary>
    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

End Class
