' Resets the Form 16 salary and tax computation screen to a blank state by emptying every text box
' in the computation and clearing the contents of four spreadsheet sheets for section 10, other
' income, investments and deductions.
Imports System.Math
Imports System.Timers
Imports BriteRex.API21
Imports TaxProUpdate
Partial Public Class frmForm16Old
    Inherits System.Windows.Forms.Form

    Public Sub ClearForm()
        ''part b---------------------------------------------------------clear form
        txtSalaryA.Text = ""
        txtSalaryB.Text = ""
        txtSalaryC.Text = ""
        txtTotalGrossSalary.Text = ""
        txtDeduction10.Text = ""
        txtSalaryAfterDeduction10.Text = ""
        txtTaxablePreviousEmployer.Text = ""
        txtTotalSalAfterDeduction.Text = ""
        txtEntertainmentAllowance.Text = ""
        txtProfTax.Text = ""
        txtTotal16Deduction.Text = ""
        txtIncomeChargeableToSalary.Text = ""
        txtTotalOtherIncome.Text = ""
        txtGrossTotalIncome.Text = ""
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

        ' Each clear starts at the first cell and spans the sheet's current RowCount and
        ' ColumnCount, so the whole sheet is covered whatever its size.
        sprSection10_Sheet1.ClearRange(0, 0, sprSection10_Sheet1.RowCount, sprSection10_Sheet1.ColumnCount, True)
        sprOtherIncome_Sheet1.ClearRange(0, 0, sprOtherIncome_Sheet1.RowCount, sprOtherIncome_Sheet1.ColumnCount, True)
        sprInvestment_Sheet1.ClearRange(0, 0, sprInvestment_Sheet1.RowCount, sprInvestment_Sheet1.ColumnCount, True)
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.RowCount, sprDeduction_Sheet1.ColumnCount, True)

    End Sub
End Class
