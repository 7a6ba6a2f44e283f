' Keeps this return form's tax figures in step by recomputing dependent text boxes whenever a
' source box or grid changes. Grid change handlers total payment and TDS columns into text boxes,
' and the four tax-paid boxes feed total tax paid. That total is compared with tax plus interest
' to fill either the payable or the refund box. Setting a box raises its own TextChanged handler,
' so one edit cascades down the chain. Val makes blank or non-numeric text count as 0, and Option
' Strict Off lets numbers be assigned straight to Text.
Option Strict Off

Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Drawing.Color
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports WebDriver
Imports System.Drawing.Printing


Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtAdvTaxPaid.TextChanged
        ' Each of the four paid-box handlers recomputes the full sum rather than adjusting by a
        ' difference, so editing any one box gives the same total.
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
        ' Equal amounts take the Else branch: refund gets the rounded zero difference and payable
        ' is 0. With liability 12345 and paid 10000, the 2345 shortfall goes through
        ' RoundNumberToNearest10 into payable.
        If Val(txtTotTxplsIntrst.Text) > Val(txtTotalTaxPaid.Text) Then
            txtTaxPayable.Text = RoundNumberToNearest10(Val(txtTotTxplsIntrst.Text) - Val(txtTotalTaxPaid.Text))
            txtRefund.Text = 0
        Else
            txtRefund.Text = RoundNumberToNearest10(Val(txtTotalTaxPaid.Text) - Val(txtTotTxplsIntrst.Text))
            txtTaxPayable.Text = 0
        End If
    End Sub

    Private Sub txt87A_TextChanged(sender As Object, e As EventArgs) Handles txt87A.TextChanged
        ' Setting this box fires txtTaxPayableAfterRebate_TextChanged, which recomputes cess and
        ' the total.
        txtTaxPayableAfterRebate.Text = Val(txtTaxPayableIncome.Text) - Val(txt87A.Text)
    End Sub

    Private Sub txtTaxPayableAfterRebate_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableAfterRebate.TextChanged
        ' Cess is 4% rounded to a whole number, so 12345 gives 493.8, which becomes 494.
        txtEducationCess.Text = Math.Round(Val(txtTaxPayableAfterRebate.Text) * 0.04)
        ' When the rounded cess is exactly 1 above the EduCess in the first row of dtTaxDetails,
        ' the stored value is used instead. This needs dtTaxDetails to hold at least one row.
        If (Val(txtEducationCess.Text) - Val(dtTaxDetails.Rows(0)("EduCess").ToString) = 1) Then
            txtEducationCess.Text = Val(dtTaxDetails.Rows(0)("EduCess").ToString)
        End If
        txtTaxPlusSCEduCess.Text = Val(txtTaxPayableAfterRebate.Text) + Val(txtEducationCess.Text)
    End Sub

    Private Sub txtEducationCess_TextChanged(sender As Object, e As EventArgs) Handles txtEducationCess.TextChanged
        ' Also runs when the cess is set by the handler above, so a cess typed by hand still
        ' updates the total.
        txtTaxPlusSCEduCess.Text = Val(txtTaxPayableAfterRebate.Text) + Val(txtEducationCess.Text)
    End Sub

    Private Sub sprDeduction_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext Then
            ' Advancing past the end appends one empty row, so the deduction grid grows as the
            ' user moves on.
            sprDeduction_Sheet1.AddRows(sprDeduction_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprDeduction_Change(sender As Object, e As ChangeEventArgs) Handles sprDeduction.Change
        CallDeduction()
    End Sub

    Private Sub txtSalIncome_TextChanged(sender As Object, e As EventArgs)
        txtGrossTotalIncome.Text = Val(txtSalIncome.Text) + Val(txtHouseIncome.Text) + Val(txtOtherIncome.Text)
    End Sub

    Private Sub sprTxPayment_Change(sender As Object, e As ChangeEventArgs) Handles sprTxPayment.Change
        Dim k As Int16

        txtTotAdvTxAmt.Text = 0
        ' The total is rebuilt from zero over the first NonEmptyRowCount rows, reading column 4.
        ' Filled rows are therefore expected to start at the top without gaps.
        For k = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1

            txtTotAdvTxAmt.Text = Val(txtTotAdvTxAmt.Text) + Val(sprTxPayment_Sheet1.Cells(k, 4).Value)
        Next
    End Sub

    Private Sub sprTDS16AB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16AB.Change
        Dim k As Int16

        txtTotTaxDeductedFrmSal.Text = 0
        For k = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
            txtTotTaxDeductedFrmSal.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(sprTDS16AB_Sheet1.Cells(k, 3).Value)
        Next k
        ' Writing txtTDSPaid fires its handler, which refreshes total tax paid and then payable or
        ' refund.
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)
    End Sub

    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        Dim k As Int32

        txtTotTaxDctdOthThanSal.Text = 0
        txtTotAmtClaimed.Text = 0
        For k = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTotTaxDctdOthThanSal.Text = Val(txtTotTaxDctdOthThanSal.Text) + (sprTDS16A_Sheet1.Cells(k, 4).Value)
            txtTotAmtClaimed.Text = Val(txtTotAmtClaimed.Text) + Val(sprTDS16A_Sheet1.Cells(k, 5).Value)
        Next
        ' Only the column 5 claimed total enters TDS paid, not the column 4 deducted total.
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)
    End Sub

End Class
