' Keeps the return form's computed tax fields in step as the user types, by chaining TextChanged
' handlers so that each assignment to a text box fires the next calculation. Grid Change events
' add up a column into a total box, which feeds TDS paid, then total tax paid, and finally the
' payable-or-refund pair. A separate chain runs from the rebate to tax after rebate, then the 4%
' cess, then tax plus cess. Every figure is read back from text with Val, so a blank or
' non-numeric box counts as 0. The cess step reads the first row of dtTaxDetails, so that table
' must hold at least one row.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtAdvTaxPaid.TextChanged
        txtTotalTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtSATaxPaid.Text) + Val(txtTCSPaid.Text)
    End Sub

    Private Sub txtTDSPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTDSPaid.TextChanged
        txtTotalTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtSATaxPaid.Text) + Val(txtTCSPaid.Text)
    End Sub

    Private Sub txtSATaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtSATaxPaid.TextChanged
        txtTotalTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtSATaxPaid.Text) + Val(txtTCSPaid.Text)
    End Sub

    Private Sub txtTCSPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTCSPaid.TextChanged
        txtTotalTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtSATaxPaid.Text) + Val(txtTCSPaid.Text)
    End Sub

    Private Sub txtTotalTaxPaid_TextChanged_1(sender As Object, e As EventArgs) Handles txtTotalTaxPaid.TextChanged
        ' When the two totals are equal, the Else branch runs and both boxes end up at 0; this
        ' handler only runs when total tax paid changes.
        If Val(txtTotTxplsIntrst.Text) > Val(txtTotalTaxPaid.Text) Then
            txtTaxPayable.Text = RoundNumberToNearest10(Val(txtTotTxplsIntrst.Text) - Val(txtTotalTaxPaid.Text))
            txtRefund.Text = 0
        Else
            txtRefund.Text = RoundNumberToNearest10(Val(txtTotalTaxPaid.Text) - Val(txtTotTxplsIntrst.Text))
            txtTaxPayable.Text = 0
        End If
    End Sub

    Private Sub txt87A_TextChanged(sender As Object, e As EventArgs) Handles txt87A.TextChanged
        txtTaxPayableAfterRebate.Text = Val(txtTaxPayableIncome.Text) - Val(txt87A.Text)
    End Sub

    Private Sub txtTaxPayableAfterRebate_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableAfterRebate.TextChanged
        ' Math.Round uses banker's rounding, for example 12,345 × 0.04 = 493.8 becomes 494.
        txtEducationCess.Text = Math.Round(Val(txtTaxPayableAfterRebate.Text) * 0.04)
        ' If the computed cess is exactly 1 above the stored EduCess, for example 494 against 493,
        ' the stored figure replaces it; any other difference keeps the computed value.
        If Val(txtEducationCess.Text) - Val(dtTaxDetails.Rows(0).Item("EduCess").ToString) = 1 Then
            txtEducationCess.Text = Val(dtTaxDetails.Rows(0).Item("EduCess").ToString)
        End If
        txtTaxPlusSCEduCess.Text = Val(txtTaxPayableAfterRebate.Text) + Val(txtEducationCess.Text)
    End Sub

    Private Sub txtEducationCess_TextChanged(sender As Object, e As EventArgs) Handles txtEducationCess.TextChanged
        txtTaxPlusSCEduCess.Text = Val(txtTaxPayableAfterRebate.Text) + Val(txtEducationCess.Text)
    End Sub

    Private Sub sprDeduction_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext = True Then
            ' When the user moves past the last cell, a row is appended at the end so entry can
            ' continue.
            sprDeduction_Sheet1.AddRows(sprDeduction_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprDeduction_Change(sender As Object, e As ChangeEventArgs) Handles sprDeduction.Change
        CallDeduction()
    End Sub

    Private Sub txtSalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSalIncome.TextChanged, txtHouseIncome.TextChanged, txtOtherIncome.TextChanged
        txtGrossTotalIncome.Text = Val(txtSalIncome.Text) + Val(txtHouseIncome.Text) + Val(txtOtherIncome.Text)
    End Sub

    Private Sub sprTxPayment_Change(sender As Object, e As ChangeEventArgs) Handles sprTxPayment.Change
        Dim xRow As Int16
        txtTotAdvTxAmt.Text = 0
        ' Only rows up to the last non-empty one are summed; empty rows inside that range give Val
        ' 0. An Int16 index caps the loop at 32,767 rows.
        For xRow = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
            txtTotAdvTxAmt.Text = Val(txtTotAdvTxAmt.Text) + Val(sprTxPayment_Sheet1.Cells(xRow, 4).Value)
        Next
    End Sub
    Private Sub sprTDS16AB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16AB.Change
        Dim xRow As Int16
        txtTotTaxDeductedFrmSal.Text = 0
        For xRow = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
            txtTotTaxDeductedFrmSal.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(sprTDS16AB_Sheet1.Cells(xRow, 3).Value)
        Next
        ' Both TDS grids rebuild the same total from their two sums plus txtTDS26QC, so a change
        ' to either grid refreshes it and sets off the total-paid chain.
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)
    End Sub

    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        Dim xRow As Integer
        txtTotTaxDctdOthThanSal.Text = 0
        txtTotAmtClaimed.Text = 0
        For xRow = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTotTaxDctdOthThanSal.Text = Val(txtTotTaxDctdOthThanSal.Text) + sprTDS16A_Sheet1.Cells(xRow, 4).Value
            txtTotAmtClaimed.Text = Val(txtTotAmtClaimed.Text) + Val(sprTDS16A_Sheet1.Cells(xRow, 5).Value)
        Next
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)
    End Sub
End Class
