' Resets the salary tax form by blanking its salary, deduction, tax, rebate and refund text boxes
' and emptying its four grids (section 10, other income, investment and deduction).
Imports FarPoint
Partial Public Class frmForm16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each text box gets an empty string rather than zero, so any code that later reads these
    ''' fields must handle blank text.
    ''' </summary>
    Public Sub ClearForm()
        txtSalaryA.Text = ""
        txtSalaryB.Text = ""
        txtSalaryC.Text = ""
        txtTotalGrossSalary.Text = ""
        txtDeduction10.Text = ""
        txtEntertainmentAllowance.Text = ""
        txtProfTax.Text = ""
        txtTotal16Deduction.Text = ""
        txtIncomeChargeableToSalary.Text = ""
        txtTotalOtherIncome.Text = ""
        txtDeductible80CCE.Text = ""
        txtOtherChapVIA.Text = ""
        txtAgrDed.Text = ""
        txtTotIncome.Text = ""
        txtTaxOn11.Text = ""
        txtRebate87A.Text = ""
        txtTaxAfterRebate.Text = ""
        txtSurcharge.Text = ""
        txtEC.Text = ""
        txtTaxPayble.Text = ""
        txtRelief.Text = ""
        txtTaxAfterRelief.Text = ""
        txtTaxDeductedCurrEmployer.Text = ""
        txtTDSPrevEmployer.Text = ""
        txtTotalTaxDeducted.Text = ""
        txtTaxPayableOrRefund.Text = ""
        txtStandDediction.Text = ""
        ' Clears from cell (0,0) across the sheet's current row and column counts; the True
        ' argument clears data only, so the rows, columns and cell formatting stay in place.
        sprSection10_Sheet1.ClearRange(0, 0, sprSection10_Sheet1.RowCount, sprSection10_Sheet1.ColumnCount, True)
        sprOtherIncome_Sheet1.ClearRange(0, 0, sprOtherIncome_Sheet1.RowCount, sprOtherIncome_Sheet1.ColumnCount, True)
        sprInvestment_Sheet1.ClearRange(0, 0, sprInvestment_Sheet1.RowCount, sprInvestment_Sheet1.ColumnCount, True)
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.RowCount, sprDeduction_Sheet1.ColumnCount, True)
    End Sub
End Class
