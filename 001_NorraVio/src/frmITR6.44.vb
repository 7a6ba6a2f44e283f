' Part of frmITR6: text-change handlers recompute totals from input boxes, and the other-sources
' sheet grows by one row on forward advance.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub txtTCSPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTCSPaid.TextChanged
        ' Val takes the leading number and yields 0 for blanks, so 100, "", "50abc" and 25 total
        ' 175.
        txtTotalTaxesPaid.Text = (Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text))
    End Sub

    Private Sub txtSATaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtSATaxPaid.TextChanged
        ' Same sum as the TCS handler, so editing either box refreshes the total.
        txtTotalTaxesPaid.Text = (Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text))
    End Sub

    '*************Income from other sources  Various incomes
    Private Sub sprOSOther_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext = True Then
            ' A backward advance leaves the row count unchanged.
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub

    'calculation of gross tax liability
    Private Sub txtEduCess_TextChanged(sender As Object, e As EventArgs) Handles txtEduCess.TextChanged
        ' For example, 1000 tax, 0 surcharge and 40 cess gives 1040.
        txtGrossTaxLiability.Text = (Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text))
    End Sub

End Class
