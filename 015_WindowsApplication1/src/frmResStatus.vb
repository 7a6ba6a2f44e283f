''' <summary>
''' Finds the residential status of an individual from the days of stay in India (section 6): a
''' resident has 182 days in the year, or 60 days and 365 days in the four years before (120 days
''' for a citizen or PIO on a visit with Indian income above Rs. 15 lakh; the 60-day rule does not
''' apply to other visiting citizens). A resident who was non-resident in 9 of the 10 years before,
''' or in India 729 days or less in the 7 years before, is not ordinarily resident (R-NOR).
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmResStatus
    Inherits System.Windows.Forms.Form

    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        txtResult.Text = ResidentialStatus(Val(txtDaysCY.Text), Val(txtDays4Y.Text), Val(txtDays7Y.Text), Val(txtNRYears.Text), chkCitizen.Checked, chkIncome15L.Checked)
    End Sub

    Public Shared Function ResidentialStatus(ByVal dblDaysCY As Double, ByVal dblDays4Y As Double, ByVal dblDays7Y As Double, ByVal dblNRYears As Double, ByVal blnCitizenVisiting As Boolean, ByVal blnIncomeAbove15L As Boolean) As String
        Dim blnResident As Boolean = dblDaysCY >= 182
        If Not blnResident AndAlso dblDays4Y >= 365 Then
            If Not blnCitizenVisiting Then
                blnResident = dblDaysCY >= 60
            ElseIf blnIncomeAbove15L Then
                blnResident = dblDaysCY >= 120
            End If
        End If
        If Not blnResident Then Return "Non-Resident"
        If dblNRYears >= 9 OrElse dblDays7Y <= 729 Then Return "R-NOR"
        Return "Resident"
    End Function
End Class
