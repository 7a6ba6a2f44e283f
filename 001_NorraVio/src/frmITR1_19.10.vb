' Keeps a form's totals up to date as the user types, with each TextChanged or grid Change handler
' recomputing one field from others. Writing a field's Text fires that field's own handler, so
' values cascade. Grid totals feed txtTDSPaid, the four payment boxes feed txtTotalTaxPaid, and
' that field decides between txtTaxPayable and txtRefund. Separately, txt87A feeds
' txtTaxPayableAfterRebate, which feeds the 4% cess and txtTaxPlusSCEduCess.
Imports System.Math
Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val reads only the leading number, so blank or non-numeric boxes count as 0. The same sum is
    ''' repeated in the next three handlers, and all four must stay identical.
    ''' </summary>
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

        ' Exactly one of payable and refund is nonzero. When the two amounts are equal, the Else
        ' branch leaves both at 0. For example, 15000 due against 12345 paid gives a difference of
        ' 2655, which goes through RoundNumberToNearest10 into txtTaxPayable.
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
        ' Math.Round without a mode rounds midpoints to even. For example, 1238 × 0.04 = 49.52,
        ' which rounds to 50.
        txtEducationCess.Text = System.Math.Round(Val(txtTaxPayableAfterRebate.Text) * 0.04)

        ' dtTaxDetails must already hold a row, or Rows(0) throws. If the computed cess is exactly
        ' 1 above the stored EduCess, the stored value is used instead. With a computed 50 and a
        ' stored 49, the result is 49.
        If Val(txtEducationCess.Text) - Val(dtTaxDetails.Rows(0)("EduCess").ToString) = 1 Then
            txtEducationCess.Text = Val(dtTaxDetails.Rows(0)("EduCess").ToString)
        End If
        ' Setting txtEducationCess above has already run its handler; this line recomputes the
        ' same total.
        txtTaxPlusSCEduCess.Text = Val(txtTaxPayableAfterRebate.Text) + Val(txtEducationCess.Text)
    End Sub

    Private Sub txtEducationCess_TextChanged(sender As Object, e As EventArgs) Handles txtEducationCess.TextChanged
        txtTaxPlusSCEduCess.Text = Val(txtTaxPayableAfterRebate.Text) + Val(txtEducationCess.Text)
    End Sub

    Private Sub sprDeduction_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext = True Then
            ' AdvanceNext appends one empty row at the end, so moving past the last row keeps the
            ' grid growing.
            sprDeduction_Sheet1.AddRows(sprDeduction_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprDeduction_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        CallDeduction()
    End Sub

    Private Sub txtSalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncome.TextChanged, txtHouseIncome.TextChanged, txtSalIncome.TextChanged
        txtGrossTotalIncome.Text = Val(txtSalIncome.Text) + Val(txtHouseIncome.Text) + Val(txtOtherIncome.Text)
    End Sub

    Private Sub sprTxPayment_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTxPayment.Change
        txtTotAdvTxAmt.Text = 0
        ' Only the first NonEmptyRowCount rows are summed, using column 4.
        For row As Int16 = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
            txtTotAdvTxAmt.Text = Val(txtTotAdvTxAmt.Text) + Val(sprTxPayment_Sheet1.Cells(row, 4).Value)
        Next
    End Sub

    Private Sub sprTDS16AB_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16AB.Change
        txtTotTaxDeductedFrmSal.Text = 0
        For row As Int16 = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
            txtTotTaxDeductedFrmSal.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(sprTDS16AB_Sheet1.Cells(row, 3).Value)
        Next
        ' Writing txtTDSPaid triggers the total-tax-paid cascade. The same formula is used after
        ' the grid below changes.
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)
    End Sub

    Private Sub sprTDS16A_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16A.Change
        txtTotTaxDctdOthThanSal.Text = 0
        txtTotAmtClaimed.Text = 0
        ' Both running totals restart at 0 so that every grid change sums all rows afresh.
        For row As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTotTaxDctdOthThanSal.Text = Val(txtTotTaxDctdOthThanSal.Text) + sprTDS16A_Sheet1.Cells(row, 4).Value
            txtTotAmtClaimed.Text = Val(txtTotAmtClaimed.Text) + Val(sprTDS16A_Sheet1.Cells(row, 5).Value)
        Next
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)
    End Sub


End Class
