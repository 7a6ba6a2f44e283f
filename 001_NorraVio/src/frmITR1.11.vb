' Keeps the form's derived tax figures current as the user edits inputs, through a chain of
' TextChanged and grid Change handlers. Setting a computed box's text raises that box's own
' TextChanged, so one edit cascades: grid totals feed TDS paid, then total tax paid, then the
' payable or refund split. A separate chain runs from the rebate box through tax after rebate to
' the 3% cess and the tax-plus-cess total. Val reads each box, so blank or non-numeric text counts
' as 0.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Math
Imports FarPoint.Excel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine.CalcConvert
Imports FarPoint.CalcEngine
Imports System.Xml.XPath
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    'Calculation
    Private Sub txtAdvTaxPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdvTaxPaid.TextChanged
        ' Each of the four paid-tax handlers repeats this sum, so the total stays current
        ' whichever box changes. Writing it raises txtTotalTaxPaid_TextChanged_1.
        txtTotalTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtSATaxPaid.Text) + Val(txtTCSPaid.Text)
    End Sub

    Private Sub txtTDSPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTDSPaid.TextChanged
        txtTotalTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtSATaxPaid.Text) + Val(txtTCSPaid.Text)
    End Sub
    Private Sub txtSATaxPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSATaxPaid.TextChanged
        txtTotalTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtSATaxPaid.Text) + Val(txtTCSPaid.Text)
    End Sub

    Private Sub txtTCSPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTCSPaid.TextChanged
        txtTotalTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtSATaxPaid.Text) + Val(txtTCSPaid.Text)
    End Sub
    Private Sub txtTotalTaxPaid_TextChanged_1(sender As Object, e As EventArgs) Handles txtTotalTaxPaid.TextChanged
        ' Example: tax plus interest 5000 and paid 3200 give payable RoundNumberToNearest10(1800)
        ' and refund 0. Equal amounts take the Else branch: refund of rounded 0, payable 0.
        If Val(txtTotTxplsIntrst.Text) > Val(txtTotalTaxPaid.Text) Then
            txtTaxPayable.Text = RoundNumberToNearest10(Val(txtTotTxplsIntrst.Text) - Val(txtTotalTaxPaid.Text))
            txtRefund.Text = 0
        Else
            txtRefund.Text = RoundNumberToNearest10(Val(txtTotalTaxPaid.Text) - Val(txtTotTxplsIntrst.Text))
            txtTaxPayable.Text = 0
        End If
    End Sub
    Private Sub txt87A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt87A.TextChanged
        ' Writing the result raises the handler below, which adds the cess.
        txtTaxPayableAfterRebate.Text = Val(txtTaxPayableIncome.Text) - Val(txt87A.Text)
    End Sub

    Private Sub txtTaxPayableAfterRebate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPayableAfterRebate.TextChanged
        ' Cess is 3% of tax after rebate, rounded to a whole number. For example, 10000 gives 300.
        txtEducationCess.Text = Math.Round(Val(txtTaxPayableAfterRebate.Text) * 0.03)
        ' If the computed cess is exactly 1 more than EduCess in the first row of dtTaxDetails,
        ' the table value is used instead. This needs dtTaxDetails to hold at least one row.
        If Val(txtEducationCess.Text) - Val(dtTaxDetails.Rows(0)("EduCess").ToString) = 1 Then
            txtEducationCess.Text = Val(dtTaxDetails.Rows(0)("EduCess").ToString)
        End If
        ' TextChanged fires only when the text actually changes, so the total is recomputed here
        ' as well, for when the cess value stays the same.
        txtTaxPlusSCEduCess.Text = Val(txtTaxPayableAfterRebate.Text) + Val(txtEducationCess.Text)
    End Sub

    Private Sub txtEducationCess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEducationCess.TextChanged
        txtTaxPlusSCEduCess.Text = Val(txtTaxPayableAfterRebate.Text) + Val(txtEducationCess.Text)
    End Sub

    Private Sub sprDeduction_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext = True Then
            ' Moving past the last cell appends a row at the end, so the grid grows as the user
            ' tabs forward.
            sprDeduction_Sheet1.AddRows(sprDeduction_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprDeduction_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        CallDeduction()
    End Sub

    ''' <summary>
    ''' One handler serves all three income boxes.
    ''' </summary>
    Private Sub txtSalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSalIncome.TextChanged, txtHouseIncome.TextChanged, txtOtherIncome.TextChanged
        txtGrossTotalIncome.Text = Val(txtSalIncome.Text) + Val(txtHouseIncome.Text) + Val(txtOtherIncome.Text)

    End Sub
    Private Sub sprTxPayment_Change(sender As Object, e As ChangeEventArgs) Handles sprTxPayment.Change
        txtTotAdvTxAmt.Text = 0
        ' Sums column 4 over rows up to the last non-empty one. Blank cells add 0 through Val.
        For k As Int16 = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
            txtTotAdvTxAmt.Text = Val(txtTotAdvTxAmt.Text) + Val(sprTxPayment_Sheet1.Cells(k, 4).Value)
        Next
    End Sub
    Private Sub sprTDS16AB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16AB.Change
        txtTotTaxDeductedFrmSal.Text = 0
        For k As Int16 = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
            txtTotTaxDeductedFrmSal.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(sprTDS16AB_Sheet1.Cells(k, 3).Value)
        Next
        ' TDS paid combines salary TDS, the claimed total from sprTDS16A and txtTDS26QC. Writing
        ' it cascades into total tax paid.
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)
    End Sub
    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        txtTotTaxDctdOthThanSal.Text = 0
        txtTotAmtClaimed.Text = 0
        For k As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount() - 1
            ' Column 4 builds the total for deductions other than salary, and column 5 builds the
            ' claimed total. Only the claimed total feeds TDS paid below.
            txtTotTaxDctdOthThanSal.Text = Val(txtTotTaxDctdOthThanSal.Text) + sprTDS16A_Sheet1.Cells(k, 4).Value
            txtTotAmtClaimed.Text = Val(txtTotAmtClaimed.Text) + sprTDS16A_Sheet1.Cells(k, 5).Value

        Next
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)

    End Sub

End Class
