Partial Public Class frmForm16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "Fill from computation": the Form 16 figures that the assessee's computation for strAY holds
    ''' (TaxDetails): income chargeable under the head salaries, total income and relief.
    ''' </summary>
    Private Sub LoadSalaryData()
        Dim dt As DataTable = GetTableParams("select SalIncome, ReturnedIncome, Relief from TaxDetails where AssesseeNo=@p0 and AY=@p1", intAssesseeNo, strAY)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        txtIncomeChargeableToSalary.Text = Val(dt.Rows(0)("SalIncome").ToString)
        txtTotIncome.Text = Val(dt.Rows(0)("ReturnedIncome").ToString)
        txtRelief.Text = Val(dt.Rows(0)("Relief").ToString)
    End Sub
End Class
