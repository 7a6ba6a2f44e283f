' Holds the house property calculations and the chain of totals that feeds the current-year
' set-off grid. HPCalculation recomputes one column of the sprHouseProperty grid, then re-sums
' every column into the summary text boxes. Writing txtTotalHousePropIncome fires its TextChanged
' handler, which rebuilds txtHPTotal with the arrears amount. That in turn splits txtHPTotal into
' income or loss and pushes the income into cell (0, 1) of sprCurrYearSetoff. Clicking the row 4
' button writes 1 or 0 into row 5, which HPCalculation then uses as a multiplier.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Derives rows 12 to 19 of column intCol from rows 9 to 11 and 16 to 18. For example, row 9 =
    ''' 100000, row 10 = 5000 and row 11 = 15000 give row 12 = 20000 and row 13 = 80000.
    ''' </summary>
    Private Sub HPCalculation(intCol As Short)
        Dim netAnnualValue As Double
        Dim dblTaxesPaid As Double
        Dim dblRentUnrealised As Double
        Dim dblTotal As Double

        'Calculation for the House property Income for the Current year
        netAnnualValue = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        dblTaxesPaid = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        dblRentUnrealised = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        dblTotal = dblTaxesPaid + dblRentUnrealised
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dblTotal
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = (netAnnualValue - dblTotal)

        ' When row 4 reads "True", row 13 is scaled by row 5. With the figures above and row 5 =
        ' 0.5, row 14 = 40000; otherwise row 14 = 80000.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If

        ' The 30 percent figure applies only to a positive row 14, so 40000 gives 12000, while a
        ' zero or negative row 14 gives 0.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3)
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If
        sprHouseProperty_Sheet1.Cells(17, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)
        sprHouseProperty_Sheet1.Cells(19, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(18, intCol).Value)

        ' These boxes must be cleared first, because the loop adds to Val of each box's current
        ' text, and Val("") is 0.
        txtTotalAnnualLetableValue.Text = "" : txtRentUnrealised.Text = "" : txtTaxesPaidToLA.Text = "" : txtTotalBPlusC.Text = "" : txtTotalBalance.Text = "" : txTownedPropertyValue.Text = ""
        txtTotal30Perct.Text = "" : txtTotalInterestPayable.Text = "" : txtTotalHPIncome.Text = "" : txtTotalHousePropIncome.Text = "" : txtHPArrears.Text = ""

        ' Sums columns 1 to NonEmptyColumnCount - 1, so column 0 is left out. Each pass writes
        ' txtTotalHousePropIncome and so re-fires the chain that leads to txtHPTotal.
        For intCount As Integer = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, intCount).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, intCount).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, intCount).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, intCount).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, intCount).Value)
            ' Only rows 14, 18 and 19 are rounded as they are added.
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCount).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, intCount).Value)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, intCount).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, intCount).Value)
            txtHPArrears.Text = Val(txtHPArrears.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, intCount).Value))
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(19, intCount).Value))
        Next

    End Sub
    Private Sub txtArrearRent25B_TextChanged(sender As Object, e As EventArgs) Handles txtArrearRent25B.TextChanged
        ' Both this handler and the next compute the same sum, so editing either box refreshes
        ' txtHPTotal.
        txtHPTotal.Text = Val(txtTotalHousePropIncome.Text) + Val(txtArrearRent25B.Text)
    End Sub

    Private Sub txtTotalHousePropIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalHousePropIncome.TextChanged
        txtHPTotal.Text = Val(txtTotalHousePropIncome.Text) + Val(txtArrearRent25B.Text)
    End Sub

    Private Sub txtHPTotal_TextChanged(sender As Object, e As EventArgs) Handles txtHPTotal.TextChanged
        ' Income is floored at zero; a negative total shows as income 0.
        txtHPIncome.Text = IIf(Val(txtHPTotal.Text) < 0, 0, Val(txtHPTotal.Text))
        If Val(txtHPTotal.Text) < 0 Then
            ' A loss is shown as a positive amount, and the set-off grid gets 0 for it.
            txtHPLoss.Text = Val(-Val(txtHPTotal.Text))
            sprCurrYearSetoff_Sheet1.Cells(0, 1).Value = 0
        Else
            txtHPLoss.Text = ""
            sprCurrYearSetoff_Sheet1.Cells(0, 1).Value = txtHPTotal.Text
        End If
        ' Raises the set-off grid's change logic directly for cell (0, 0), so figures that depend
        ' on the new value are recomputed.
        sprCurrYearSetoff_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprCurrYearSetoff), 0, 0))
    End Sub


    Private Sub sprHouseProperty_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprHouseProperty.ButtonClicked
        ' Only clicks on row 4 matter: row 5 becomes 1 when row 4 reads False at the time of the
        ' click, and 0 otherwise.
        If e.Row = 4 Then
            If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = False Then
                sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
            Else
                sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 0
            End If
        End If
    End Sub


End Class
