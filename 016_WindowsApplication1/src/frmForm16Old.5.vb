' Keeps the derived figures on the form in step with what the user types, and handles editing in
' its spreadsheet grids. Each TextChanged handler reads the current text of its input boxes with
' Val and writes a sum or difference into a computed box. That write raises the computed box's own
' TextChanged, so a single keystroke can ripple from the salary components through taxable income
' down to the final payable-or-refund figure. The grid handlers clear unlocked cells on Delete or
' Escape and add a row when the user advances forward. CalculateAnnexureTotal totals the first
' column of both annexure sheets.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocToPDFConverter
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb


Partial Public Class frmForm16Old
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes each panel, tab page, computed total box and period mask box to TextBackColor. The
    ''' computed boxes here are the ones the handlers below overwrite, while the plain entry boxes
    ''' are not listed.
    ''' </summary>
    Private Sub DefaultSetting()
        Call TextBackColor(Panel1)
        Call TextBackColor(Panel2)
        Call TextBackColor(TabPage1)
        Call TextBackColor(TabPage2)
        Call TextBackColor(TabPage3)
        Call TextBackColor(TabPage4)
        Call TextBackColor(TabPage5)

        Call TextBackColor(txtAmtPaid5)
        Call TextBackColor(txtTotalOfTotalTaxDeducted)
        Call TextBackColor(txtTotalOfTotalTaxDeposited)
        Call TextBackColor(txtTotalDepositedI)
        Call TextBackColor(txtTotalDepositedII)

        Call TextBackColor(txtTotalGrossSalary)
        Call TextBackColor(txtDeduction10)
        Call TextBackColor(txtSalaryAfterDeduction10)
        Call TextBackColor(txtTotalSalAfterDeduction)

        Call TextBackColor(txtTotal16Deduction)
        Call TextBackColor(txtTotalOtherIncome)
        Call TextBackColor(txtIncomeChargeableToSalary)
        Call TextBackColor(txtGrossTotalIncome)
        Call TextBackColor(txtGross80CCE)
        Call TextBackColor(txtOtherChapVIA)
        Call TextBackColor(txtAgrDed)
        Call TextBackColor(txtTotIncome)
        Call TextBackColor(txtTaxAfterRebate)
        Call TextBackColor(txtEC)
        Call TextBackColor(txtTaxPayble)
        Call TextBackColor(txtTaxAfterRelief)
        Call TextBackColor(txtTotalTaxDeducted)
        Call TextBackColor(txtTaxPayableOrRefund)

        Call TextBackColor(mskPeriodFrom)
        Call TextBackColor(mskPeriodTo)

        ' Controls yields only the direct children of Panel1, so a button placed inside a nested
        ' container is not reached by this loop; btnReceiptNo is passed to MouseLeaveEvent on its
        ' own line below.
        For Each ctrl As Control In Panel1.Controls
            If TypeOf ctrl Is Button Then
                Call MouseLeaveEvent(ctrl)
            End If
        Next
        Call MouseLeaveEvent(btnReceiptNo)


    End Sub

    ''' <summary>
    ''' Val reads only the leading numeric part of the text, so an empty box counts as 0, "12abc" as
    ''' 12 and "1,000" as 1. For example A=500000, B=20000 and C=0 give a gross of 520000, and that
    ''' new text starts the cascade further down the form.
    ''' </summary>
    Private Sub txtSalaryA_TextChanged(sender As Object, e As EventArgs) Handles txtSalaryA.TextChanged
        txtTotalGrossSalary.Text = Val(txtSalaryA.Text) + Val(txtSalaryB.Text) + Val(txtSalaryC.Text)
    End Sub

    Private Sub txtSalaryB_TextChanged(sender As Object, e As EventArgs) Handles txtSalaryB.TextChanged
        txtTotalGrossSalary.Text = Val(txtSalaryA.Text) + Val(txtSalaryB.Text) + Val(txtSalaryC.Text)
    End Sub

    Private Sub txtSalaryC_TextChanged(sender As Object, e As EventArgs) Handles txtSalaryC.TextChanged
        txtTotalGrossSalary.Text = Val(txtSalaryA.Text) + Val(txtSalaryB.Text) + Val(txtSalaryC.Text)
    End Sub

    ''' <summary>
    ''' Fires whenever the gross total is rewritten by the three salary handlers, so the figure
    ''' after deduction stays current. With gross 520000 and deduction 20000 the result is 500000.
    ''' </summary>
    Private Sub txtTotalGrossSalary_TextChanged(sender As Object, e As EventArgs) Handles txtTotalGrossSalary.TextChanged
        txtSalaryAfterDeduction10.Text = Val(txtTotalGrossSalary.Text) - Val(txtDeduction10.Text)
    End Sub

    Private Sub txtDeduction10_TextChanged(sender As Object, e As EventArgs) Handles txtDeduction10.TextChanged
        txtSalaryAfterDeduction10.Text = Val(txtTotalGrossSalary.Text) - Val(txtDeduction10.Text)
    End Sub

    ''' <summary>
    ''' Adds the taxable amount from a previous employer to the salary after deduction. With 500000
    ''' and 0 the total stays 500000, and writing it fires the income-chargeable step.
    ''' </summary>
    Private Sub txtSalaryAfterDeduction10_TextChanged(sender As Object, e As EventArgs) Handles txtSalaryAfterDeduction10.TextChanged
        txtTotalSalAfterDeduction.Text = Val(txtSalaryAfterDeduction10.Text) + Val(txtTaxablePreviousEmployer.Text)
    End Sub

    Private Sub txtTaxablePreviousEmployer_TextChanged(sender As Object, e As EventArgs) Handles txtTaxablePreviousEmployer.TextChanged
        txtTotalSalAfterDeduction.Text = Val(txtSalaryAfterDeduction10.Text) + Val(txtTaxablePreviousEmployer.Text)
    End Sub

    ''' <summary>
    ''' One handler serves all three deduction boxes, so editing any of them recomputes the same
    ''' total. With 2500, 2500 and 45000 the total is 50000.
    ''' </summary>
    Private Sub txtEntertainmentAllowance_TextChanged(sender As Object, e As EventArgs) Handles txtProfTax.TextChanged, txtEntertainmentAllowance.TextChanged, txtStandDediction.TextChanged
        txtTotal16Deduction.Text = Val(txtEntertainmentAllowance.Text) + Val(txtProfTax.Text) + Val(txtStandDediction.Text)
    End Sub

    ''' <summary>
    ''' Income chargeable is total salary after deduction minus the total deductions. It is
    ''' recomputed from either side, so the result does not depend on which figure the user edits
    ''' last: 500000 − 50000 = 450000.
    ''' </summary>
    Private Sub txtTotalSalAfterDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSalAfterDeduction.TextChanged
        txtIncomeChargeableToSalary.Text = Val(txtTotalSalAfterDeduction.Text) - Val(txtTotal16Deduction.Text)
    End Sub

    Private Sub txtTotal16Deduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotal16Deduction.TextChanged
        txtIncomeChargeableToSalary.Text = Val(txtTotalSalAfterDeduction.Text) - Val(txtTotal16Deduction.Text)
    End Sub

    ''' <summary>
    ''' Gross total income adds other income to income chargeable, for example 450000 + 10000 =
    ''' 460000.
    ''' </summary>
    Private Sub txtIncomeChargeableToSalary_TextChanged(sender As Object, e As EventArgs) Handles txtIncomeChargeableToSalary.TextChanged
        txtGrossTotalIncome.Text = Val(txtIncomeChargeableToSalary.Text) + Val(txtTotalOtherIncome.Text)
    End Sub

    Private Sub txtTotalOtherIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalOtherIncome.TextChanged
        txtGrossTotalIncome.Text = Val(txtIncomeChargeableToSalary.Text) + Val(txtTotalOtherIncome.Text)
    End Sub

    ''' <summary>
    ''' The aggregate of deductions is the sum of these two boxes only; its change then feeds the
    ''' total-income step below.
    ''' </summary>
    Private Sub txtDeductible80CCE_TextChanged(sender As Object, e As EventArgs) Handles txtDeductible80CCE.TextChanged
        txtAgrDed.Text = Val(txtDeductible80CCE.Text) + Val(txtOtherChapVIA.Text)
    End Sub

    Private Sub txtOtherChapVIA_TextChanged(sender As Object, e As EventArgs) Handles txtOtherChapVIA.TextChanged
        txtAgrDed.Text = Val(txtDeductible80CCE.Text) + Val(txtOtherChapVIA.Text)
    End Sub

    ''' <summary>
    ''' Total income is gross total income minus the aggregate of deductions, for example 460000 −
    ''' 150000 = 310000. Both of its inputs trigger this same subtraction.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTotalIncome.TextChanged
        txtTotIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtAgrDed.Text)
    End Sub

    Private Sub txtAgrDed_TextChanged(sender As Object, e As EventArgs) Handles txtAgrDed.TextChanged
        txtTotIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtAgrDed.Text)
    End Sub

    ''' <summary>
    ''' Tax after rebate is the tax figure minus the rebate box. Nothing here clamps the result, so
    ''' a rebate larger than the tax gives a negative value that flows on down the chain.
    ''' </summary>
    Private Sub txtTaxOn11_TextChanged(sender As Object, e As EventArgs) Handles txtTaxOn11.TextChanged
        txtTaxAfterRebate.Text = Val(txtTaxOn11.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtRebate87A_TextChanged(sender As Object, e As EventArgs) Handles txtRebate87A.TextChanged
        txtTaxAfterRebate.Text = Val(txtTaxOn11.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtTaxAfterRebate_TextChanged(sender As Object, e As EventArgs) Handles txtTaxAfterRebate.TextChanged
        ' The cess is the rounded product of (tax after rebate + surcharge) and dblCessRate.
        ' Math.Round with no digit count rounds to a whole number and sends exact halves to the
        ' even neighbour, so 402.5 becomes 402 and 403.5 becomes 404.
        txtEC.Text = Math.Round((Val(txtTaxAfterRebate.Text) + Val(txtSurcharge.Text)) * dblCessRate)
        ' Writing txtEC on the line above already raised its handler, which set this same total.
        ' This second assignment produces identical text, and a TextBox does not raise TextChanged
        ' when its text does not change.
        txtTaxPayble.Text = Val(txtTaxAfterRebate.Text) + Val(txtSurcharge.Text) + Val(txtEC.Text)
    End Sub

    Private Sub txtSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge.TextChanged
        ' Same two steps as the tax-after-rebate handler, so a change in surcharge updates both
        ' the cess and the payable total.
        txtEC.Text = Math.Round((Val(txtTaxAfterRebate.Text) + Val(txtSurcharge.Text)) * dblCessRate)
        txtTaxPayble.Text = Val(txtTaxAfterRebate.Text) + Val(txtSurcharge.Text) + Val(txtEC.Text)
    End Sub

    Private Sub txtEC_TextChanged(sender As Object, e As EventArgs) Handles txtEC.TextChanged
        txtTaxPayble.Text = Val(txtTaxAfterRebate.Text) + Val(txtSurcharge.Text) + Val(txtEC.Text)
    End Sub

    ''' <summary>
    ''' Tax after relief is tax payable minus relief. Its change drives the final payable-or-refund
    ''' figure.
    ''' </summary>
    Private Sub txtTaxPayble_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayble.TextChanged
        txtTaxAfterRelief.Text = Val(txtTaxPayble.Text) - Val(txtRelief.Text)
    End Sub

    Private Sub txtRelief_TextChanged(sender As Object, e As EventArgs) Handles txtRelief.TextChanged
        txtTaxAfterRelief.Text = Val(txtTaxPayble.Text) - Val(txtRelief.Text)
    End Sub

    ''' <summary>
    ''' Total tax deducted adds the current employer's deduction to the previous employer's. Each
    ''' change also recomputes the payable-or-refund figure through its handler.
    ''' </summary>
    Private Sub txtTaxDeductedCurrEmployer_TextChanged(sender As Object, e As EventArgs) Handles txtTaxDeductedCurrEmployer.TextChanged
        txtTotalTaxDeducted.Text = Val(txtTaxDeductedCurrEmployer.Text) + Val(txtTDSPrevEmployer.Text)
    End Sub

    Private Sub txtTDSPrevEmployer_TextChanged(sender As Object, e As EventArgs) Handles txtTDSPrevEmployer.TextChanged
        txtTotalTaxDeducted.Text = Val(txtTaxDeductedCurrEmployer.Text) + Val(txtTDSPrevEmployer.Text)
    End Sub

    Private Sub txtTaxAfterRelief_TextChanged(sender As Object, e As EventArgs) Handles txtTaxAfterRelief.TextChanged
        ' The difference is rounded to a whole number. A positive result means tax after relief
        ' exceeds tax deducted, and a negative one the reverse; for example 31200 − 35000 gives
        ' −3800.
        txtTaxPayableOrRefund.Text = Math.Round(Val(txtTaxAfterRelief.Text) - Val(txtTotalTaxDeducted.Text))
    End Sub

    Private Sub txtTotalTaxDeducted_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxDeducted.TextChanged
        txtTaxPayableOrRefund.Text = Math.Round(Val(txtTaxAfterRelief.Text) - Val(txtTotalTaxDeducted.Text))
    End Sub

    ''' <summary>
    ''' Delete or Escape clears the active cell only when that cell is selected and not locked, so
    ''' locked cells keep their contents.
    ''' </summary>
    Private Sub sprAnnexureI_KeyDown(sender As Object, e As KeyEventArgs) Handles sprAnnexureI.KeyDown
        Dim activeRow As Integer = sprAnnexureI_Sheet1.ActiveRowIndex
        Dim activeCol As Integer = sprAnnexureI_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            ' And and Or in Visual Basic evaluate both operands, so the Locked lookup runs even
            ' when the cell is not selected.
            If sprAnnexureI_Sheet1.IsSelected(activeRow, activeCol) And Not sprAnnexureI_Sheet1.Cells(activeRow, activeCol).Locked Then
                sprAnnexureI_Sheet1.Cells(activeRow, activeCol).ResetText()
            End If
        ElseIf e.KeyCode() = Keys.Enter Then
        End If
    End Sub

    ''' <summary>
    ''' Each forward Advance event appends one empty row to the sheet, so the grid grows as the user
    ''' keeps moving forward through it. A backward advance leaves the row count unchanged.
    ''' </summary>
    Private Sub sprAnnexureII_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAnnexureII.Advance
        If e.AdvanceNext = True Then
            sprAnnexureII_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAnnexureII_KeyDown(sender As Object, e As KeyEventArgs) Handles sprAnnexureII.KeyDown
        Dim activeRow As Integer = sprAnnexureII_Sheet1.ActiveRowIndex
        Dim activeCol As Integer = sprAnnexureII_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprAnnexureII_Sheet1.IsSelected(activeRow, activeCol) And Not sprAnnexureII_Sheet1.Cells(activeRow, activeCol).Locked Then
                sprAnnexureII_Sheet1.Cells(activeRow, activeCol).ResetText()
            End If
        ElseIf e.KeyCode() = Keys.Enter Then
        End If
    End Sub

    ''' <summary>
    ''' Grows the deduction sheet by one row for each forward Advance, the same way as the annexure
    ''' grid.
    ''' </summary>
    Private Sub sprDeduction_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext = True Then
            sprDeduction_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeduction_KeyDown(sender As Object, e As KeyEventArgs) Handles sprDeduction.KeyDown
        Dim activeRow As Integer = sprDeduction_Sheet1.ActiveRowIndex
        Dim activeCol As Integer = sprDeduction_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprDeduction_Sheet1.IsSelected(activeRow, activeCol) And Not sprDeduction_Sheet1.Cells(activeRow, activeCol).Locked Then
                sprDeduction_Sheet1.Cells(activeRow, activeCol).ResetText()
            End If
        ElseIf e.KeyCode() = Keys.Enter Then
        End If
    End Sub

    ''' <summary>
    ''' Grows the investment sheet by one row for each forward Advance.
    ''' </summary>
    Private Sub sprInvestment_Advance(sender As Object, e As AdvanceEventArgs) Handles sprInvestment.Advance
        If e.AdvanceNext = True Then
            sprInvestment_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprInvestment_KeyDown(sender As Object, e As KeyEventArgs) Handles sprInvestment.KeyDown
        Dim activeRow As Integer = sprInvestment_Sheet1.ActiveRowIndex
        Dim activeCol As Integer = sprInvestment_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprInvestment_Sheet1.IsSelected(activeRow, activeCol) And Not sprInvestment_Sheet1.Cells(activeRow, activeCol).Locked Then
                sprInvestment_Sheet1.Cells(activeRow, activeCol).ResetText()
            End If
        ElseIf e.KeyCode() = Keys.Enter Then
        End If
    End Sub

    ''' <summary>
    ''' Grows the other-income sheet by one row for each forward Advance.
    ''' </summary>
    Private Sub sprOtherIncome_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOtherIncome.Advance
        If e.AdvanceNext = True Then
            sprOtherIncome_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOtherIncome_KeyDown(sender As Object, e As KeyEventArgs) Handles sprOtherIncome.KeyDown
        Dim activeRow As Integer = sprOtherIncome_Sheet1.ActiveRowIndex
        Dim activeCol As Integer = sprOtherIncome_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprOtherIncome_Sheet1.IsSelected(activeRow, activeCol) And Not sprOtherIncome_Sheet1.Cells(activeRow, activeCol).Locked Then
                sprOtherIncome_Sheet1.Cells(activeRow, activeCol).ResetText()
            End If
        ElseIf e.KeyCode() = Keys.Enter Then
        End If
    End Sub

    ''' <summary>
    ''' Grows the Section 10 sheet by one row for each forward Advance.
    ''' </summary>
    Private Sub sprSection10_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSection10.Advance
        If e.AdvanceNext = True Then
            sprSection10_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSection10_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSection10.KeyDown
        Dim activeRow As Integer = sprSection10_Sheet1.ActiveRowIndex
        Dim activeCol As Integer = sprSection10_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprSection10_Sheet1.IsSelected(activeRow, activeCol) And Not sprSection10_Sheet1.Cells(activeRow, activeCol).Locked Then
                sprSection10_Sheet1.Cells(activeRow, activeCol).ResetText()
            End If
        ElseIf e.KeyCode() = Keys.Enter Then
        End If
    End Sub


    ''' <summary>
    ''' Sums column 0 of each annexure sheet into its total box. The box's own text serves as the
    ''' running total, so each pass reads it with Val and writes the new sum back.
    ''' </summary>
    Private Sub CalculateAnnexureTotal()

        ' Blanking the box first makes Val return 0, so the loop starts from zero rather than from
        ' an earlier total. The loop stops at NonEmptyRowCount − 1, so rows past that count are
        ' not read.
        txtTotalDepositedI.Text = ""
        For intCount As Integer = 0 To sprAnnexureI_Sheet1.NonEmptyRowCount - 1
            txtTotalDepositedI.Text = Val(txtTotalDepositedI.Text) + Val(sprAnnexureI_Sheet1.Cells(intCount, 0).Value)
        Next

        txtTotalDepositedII.Text = ""
        For intCount As Integer = 0 To sprAnnexureII_Sheet1.NonEmptyRowCount - 1
            txtTotalDepositedII.Text = Val(txtTotalDepositedII.Text) + Val(sprAnnexureII_Sheet1.Cells(intCount, 0).Value)
        Next

        ' Rounding happens once, after accumulation. For example 100.456 + 200 gives 300.456,
        ' which is shown as 300.46.
        txtTotalDepositedI.Text = Math.Round(Val(txtTotalDepositedI.Text), 2)
        txtTotalDepositedII.Text = Math.Round(Val(txtTotalDepositedII.Text), 2)

    End Sub

'=========================================== Annexure II calculation ==============================
    Private Sub txtAmtPaid1_TextChanged(sender As Object, e As EventArgs) Handles txtAmtPaid1.TextChanged
        ' Amount paid 5 is the sum of the four amount-paid boxes rounded to two decimals. All four
        ' handlers use this same expression, so the order of edits does not matter.
        txtAmtPaid5.Text = Math.Round(Val(txtAmtPaid1.Text) + Val(txtAmtPaid2.Text) + Val(txtAmtPaid3.Text) + Val(txtAmtPaid4.Text), 2)
    End Sub

    Private Sub txtAmtPaid2_TextChanged(sender As Object, e As EventArgs) Handles txtAmtPaid2.TextChanged
        txtAmtPaid5.Text = Math.Round(Val(txtAmtPaid1.Text) + Val(txtAmtPaid2.Text) + Val(txtAmtPaid3.Text) + Val(txtAmtPaid4.Text), 2)
    End Sub

    Private Sub txtAmtPaid3_TextChanged(sender As Object, e As EventArgs) Handles txtAmtPaid3.TextChanged
        txtAmtPaid5.Text = Math.Round(Val(txtAmtPaid1.Text) + Val(txtAmtPaid2.Text) + Val(txtAmtPaid3.Text) + Val(txtAmtPaid4.Text), 2)
    End Sub

    Private Sub txtAmtPaid4_TextChanged(sender As Object, e As EventArgs) Handles txtAmtPaid4.TextChanged
        txtAmtPaid5.Text = Math.Round(Val(txtAmtPaid1.Text) + Val(txtAmtPaid2.Text) + Val(txtAmtPaid3.Text) + Val(txtAmtPaid4.Text), 2)
    End Sub

    Private Sub txtTotalTaxDeducted1_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxDeducted1.TextChanged
        ' Copying the deducted text into the matching deposited box raises that box's TextChanged,
        ' which refreshes the deposited total before this handler refreshes the deducted total.
        txtTotalTaxDeposited1.Text = txtTotalTaxDeducted1.Text
        txtTotalOfTotalTaxDeducted.Text = Math.Round(Val(txtTotalTaxDeducted1.Text) + Val(txtTotalTaxDeducted2.Text) + Val(txtTotalTaxDeducted3.Text) + Val(txtTotalTaxDeducted4.Text), 2)
    End Sub

    Private Sub txtTotalTaxDeposited1_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxDeposited1.TextChanged
        ' The deposited total is the sum of the four deposited boxes rounded to two decimals. It
        ' is recomputed whenever deposited box 1, 2 or 3 changes, either directly or through the
        ' copy from its deducted box.
        txtTotalOfTotalTaxDeposited.Text = Math.Round(Val(txtTotalTaxDeposited1.Text) + Val(txtTotalTaxDeposited2.Text) + Val(txtTotalTaxDeposited3.Text) + Val(txtTotalTaxDeposited4.Text), 2)
    End Sub

    Private Sub txtTotalTaxDeducted2_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxDeducted2.TextChanged
        ' Mirrors deducted box 2 into deposited box 2, so the two columns hold the same text for
        ' this row.
        txtTotalTaxDeposited2.Text = txtTotalTaxDeducted2.Text
        txtTotalOfTotalTaxDeducted.Text = Math.Round(Val(txtTotalTaxDeducted1.Text) + Val(txtTotalTaxDeducted2.Text) + Val(txtTotalTaxDeducted3.Text) + Val(txtTotalTaxDeducted4.Text), 2)
    End Sub

    Private Sub txtTotalTaxDeducted3_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxDeducted3.TextChanged
        ' Mirrors deducted box 3 into deposited box 3, which in turn refreshes the deposited total
        ' through its handler.
        txtTotalTaxDeposited3.Text = txtTotalTaxDeducted3.Text
        txtTotalOfTotalTaxDeducted.Text = Math.Round(Val(txtTotalTaxDeducted1.Text) + Val(txtTotalTaxDeducted2.Text) + Val(txtTotalTaxDeducted3.Text) + Val(txtTotalTaxDeducted4.Text), 2)
    End Sub

    Private Sub txtTotalTaxDeducted4_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxDeducted4.TextChanged
        ' Mirrors deducted box 4 into deposited box 4 as well. The deducted total is then
        ' recomputed from all four boxes.
        txtTotalTaxDeposited4.Text = txtTotalTaxDeducted4.Text
        txtTotalOfTotalTaxDeducted.Text = Math.Round(Val(txtTotalTaxDeducted1.Text) + Val(txtTotalTaxDeducted2.Text) + Val(txtTotalTaxDeducted3.Text) + Val(txtTotalTaxDeducted4.Text), 2)
    End Sub

    Private Sub txtTotalTaxDeposited2_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxDeposited2.TextChanged
        txtTotalOfTotalTaxDeposited.Text = Math.Round(Val(txtTotalTaxDeposited1.Text) + Val(txtTotalTaxDeposited2.Text) + Val(txtTotalTaxDeposited3.Text) + Val(txtTotalTaxDeposited4.Text), 2)
    End Sub

    Private Sub txtTotalTaxDeposited3_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxDeposited3.TextChanged
        txtTotalOfTotalTaxDeposited.Text = Math.Round(Val(txtTotalTaxDeposited1.Text) + Val(txtTotalTaxDeposited2.Text) + Val(txtTotalTaxDeposited3.Text) + Val(txtTotalTaxDeposited4.Text), 2)
    End Sub


End Class
