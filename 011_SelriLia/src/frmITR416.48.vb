' Keeps the tax-computation fields of the form consistent. Each edited figure immediately
' recomputes the fields that depend on it. Writing a result into another textbox raises that box's
' own TextChanged handler, so one edit cascades down the chain, from income heads through gross
' total income, deductions and aggregate income, and from tax payable through rebate, surcharge,
' cess, relief, interest and taxes paid. Spread Change handlers total grid rows into textboxes.
' HPCalculation works out one house-property column and then re-totals every column, which feeds
' the house-property income figure into the set-off grids.
Imports System.Data.OleDb
Imports Word = Microsoft.Office.Interop.Word
Imports System.Security.Cryptography

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Losses are set off against the total and the result floors at zero: total 50000 with losses
    ''' 60000 gives 0, and total 80000 with losses 30000 gives 50000. Writing the result fires the
    ''' next handler in the chain.
    ''' </summary>
    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged, txtLossesOfCurrentYear.TextChanged
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) < 0 Then
            txtBalanceAftSetOff.Text = 0
        Else
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the same floor-at-zero subtraction, one step further down the chain. Its output,
    ''' gross total income, drives the deduction step.
    ''' </summary>
    Private Sub txtBalanceAftSetOff_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceAftSetOff.TextChanged, txtBfLossesSetOff.TextChanged
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub

    Private Sub txtDeductVIAI_TextChanged(sender As Object, e As EventArgs) Handles txtDeductVIAI.TextChanged, txtDeductVIAII.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub

    ''' <summary>
    ''' It runs when the gross income or either deduction changes. Both deductions are taken off
    ''' together and the result floors at zero.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTotalIncome.TextChanged, txtDeductionChapVIA.TextChanged, txtDeduction10A.TextChanged
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If
    End Sub

    Private Sub txtDeductionChapVIA_TextChanged(sender As Object, e As EventArgs) Handles txtDeductionChapVIA.TextChanged, txtBalanceTotalIncome.TextChanged, txtSchSITotalIncome.TextChanged
        ' The balance is passed through RoundNumberToNearest10 and Math.Round and written back
        ' into its own box. Because that box is in this handler's Handles list, the write
        ' re-enters this handler.
        txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text)))

        ' There are three cases. If balance minus the SchSI amount plus agricultural income is
        ' negative, the result is 0. If balance minus SchSI is above 250001, agricultural income
        ' is added. Otherwise the result is 0. For example, 400000 − 100000 = 300000, which is
        ' above the threshold, and adding 20000 gives 320000. A balance of 200000 with 50000
        ' agricultural income stays below the threshold and gives 0.
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text) < 0 Then
            txtAggregateIncome.Text = 0
        ElseIf Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 250001 Then
            txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
        Else
            txtAggregateIncome.Text = 0
        End If

        ' The rounded balance is pushed into the schedule grid. The grid's Change handler is then
        ' called directly with Nothing for both arguments, so it recomputes without a real spread
        ' event.
        sprSCHAMT_Sheet1.Cells(0, 3).Value = Val(txtBalanceTotalIncome.Text)
        sprSCHAMT_Change(Nothing, Nothing)
    End Sub

    Private Sub txtSTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtSTCG15Per.TextChanged, txtSTCGAppRate.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTCGAppRate.Text)
    End Sub

    ''' <summary>
    ''' Sums the two long-term gain boxes that trigger it.
    ''' </summary>
    Private Sub txtLTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG10Per.TextChanged, txtLTCG20Per.TextChanged
        txtLTCG.Text = Val(txtLTCG10Per.Text) + Val(txtLTCG20Per.Text)
    End Sub

    Private Sub txtdeemedIncome_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedIncome.TextChanged
        ' Surcharge is 12% only above the 10000100 threshold. Cess is 3% of income plus surcharge,
        ' and CInt rounds it to a whole number. For example, 20000000 gives a surcharge of
        ' 2400000, a cess of 672000 and a tax of 23072000.
        If Val(txtdeemedIncome.Text) > 10000100 Then
            txtDeemedSurcharge.Text = Math.Round(Val(txtdeemedIncome.Text) * 0.12)
        Else
            txtDeemedSurcharge.Text = 0
        End If
        txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtDeemedSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedSurcharge.TextChanged
        ' Writing the surcharge fires this handler, so cess and tax are recomputed from the stored
        ' income and the new surcharge.
        txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtdeemedEducation_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedEducation.TextChanged
        ' It runs when the cess box changes, so tax stays equal to income plus surcharge plus
        ' cess.
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtNormalRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtNormalRateTax.TextChanged, txtSplRateTax.TextChanged, txtRebate.TextChanged
        ' Normal-rate tax plus special-rate tax minus rebate floors at zero. Anything not strictly
        ' positive writes 0.
        If Val(Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)) > 0 Then
            txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)
        Else
            txtTaxPayableOnTotalIncome.Text = 0
        End If
    End Sub

    Private Sub txtTaxPayableOnTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
        ' This subtraction has no floor at zero. It runs from both the tax box and the 87A rebate
        ' box, so editing either one recomputes the result.
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtRebate87A_TextChanged(sender As Object, e As EventArgs) Handles txtRebate87A.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtTaxPybleOnRebate_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPybleOnRebate.TextChanged
        ' Surcharge is only rewritten when the deemed surcharge is positive. Otherwise
        ' txtSurcharge keeps whatever value it held. Above 10000100 the surcharge is 10%: 20000000
        ' gives 2000000, then a cess of 3% of 22000000 = 660000, and a gross liability of
        ' 22660000.
        If Val(txtDeemedSurcharge.Text) > 0 Then
            If Val(txtTaxPybleOnRebate.Text) > 10000100 Then
                txtSurcharge.Text = Math.Round(Val(txtTaxPybleOnRebate.Text) * 0.1)
            Else
                txtSurcharge.Text = 0
            End If
        End If
        txtEduCess.Text = Math.Round((Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.03)

        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge.TextChanged
        ' A surcharge change fires this handler, so cess and gross liability follow the new
        ' surcharge.
        txtEduCess.Text = Math.Round(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtEduCess_TextChanged(sender As Object, e As EventArgs) Handles txtEduCess.TextChanged
        ' The gross liability is re-summed whenever the cess is edited or written.
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtGrossTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxPayable.TextChanged, txtTaxPaid115JD.TextChanged
        ' Tax already paid is taken off the gross tax payable, with the result floored at zero.
        If Val(Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)) < 0 Then
            txtTaxPayable115JD.Text = 0
        Else
            txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
        End If
    End Sub

    Private Sub txtRelief89_TextChanged(sender As Object, e As EventArgs) Handles txtRelief89.TextChanged, txtRelief90.TextChanged, txtRelief91.TextChanged
        ' The three relief amounts are totalled. Writing the total fires the net-liability
        ' handler.
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    Private Sub txtTaxPayable115JD_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable115JD.TextChanged, txtTotalRelief.TextChanged
        ' Net liability is the tax payable less total relief, floored at zero.
        If Val(Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)
        End If
    End Sub

    Private Sub txtInt234A_TextChanged(sender As Object, e As EventArgs) Handles txtInt234A.TextChanged, txtInt234B.TextChanged, txtInt234C.TextChanged
        ' The three interest amounts are added. The total feeds the aggregate liability.
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

    Private Sub txtNetTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtNetTaxLiability.TextChanged, txtTotalInterest.TextChanged
        ' Aggregate liability is net tax plus interest, with no floor.
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtAdvTaxPaid.TextChanged, txtTDSPaid.TextChanged, txtTCSPaid.TextChanged, txtSATaxPaid.TextChanged
        ' All four paid-tax boxes are handled here, so a change to any one of them re-totals the
        ' taxes paid.
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub sprOSOther_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        ' The three totals are cleared so each change rebuilds them from the grid instead of
        ' adding to earlier sums.
        txtWinningFromLotteries.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtOtherGrossIncome.Text = ""

        For intRow As Integer = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            ' Rows are classified by the label in column 0. The 115BB label adds to lottery
            ' winnings. "Others" adds to neither sub-total. Any other label adds to the XIIA
            ' total. Every row adds to the gross total.
            Select Case sprOSOther_Sheet1.Cells(intRow, 0).Text
                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + Val(sprOSOther_Sheet1.Cells(intRow, 1).Value)
                Case "Others"

                Case Else
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(intRow, 1).Value)
            End Select
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(intRow, 1).Value)
        Next
    End Sub

    Private Sub txtTotalHousePropIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalHousePropIncome.TextChanged, txtArrearsOfRent.TextChanged, txtRentEarlierYear.TextChanged
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtRentEarlierYear.Text) + Val(txtArrearsOfRent.Text)
    End Sub
    Private Sub sprCGDeduct_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduct.Change
        ' The claim total restarts at zero and then adds column 1 of each non-empty row.
        txtTotalDeductClaim.Text = 0
        For intRow As Integer = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            txtTotalDeductClaim.Text = Val(txtTotalDeductClaim.Text) + Val(sprCGDeduct_Sheet1.Cells(intRow, 1).Value)
        Next
    End Sub

    Private Sub txtBalanceOtherSources_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceOtherSources.TextChanged, txtTotalSec57.TextChanged
        ' Deductions are subtracted from the other-sources balance without a floor, so the result
        ' can be negative.
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub
    Private Sub sprHouseProperty_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        ' Only columns after column 0 are recalculated.
        If e.Column > 0 Then
            Call HPCalculation(e.Column)
        End If

        ' When row 4 of the edited column holds "False", row 5 is forced to 1. This check also
        ' runs for column 0.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Recomputes one house-property column, then re-totals all columns into the summary textboxes.
    ''' Row 12 is row 10 plus row 11. Row 13 is row 9 minus row 12.
    ''' </summary>
    Private Sub HPCalculation(intCol As Int16)
        Dim gnar As Double, TOT As Double, lH As Double, dbl30Per As Double

        gnar = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        TOT = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        lH = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)

        dbl30Per = TOT + lH
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dbl30Per
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = gnar - dbl30Per

        ' When row 4 is "True", row 5 multiplies the balance. Example: row 9 = 300000 and rows 10
        ' + 11 = 30000 give a balance of 270000, and a factor of 0.5 gives 135000 in row 14.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If

        ' Only a positive row 14 earns the 30% figure: 135000 gives 40500. Zero or a negative
        ' value gives 0.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If

        ' Row 17 adds the 30% figure to row 16: 40500 + 50000 = 90500. Row 18 is row 14 minus
        ' that: 135000 − 90500 = 44500.
        sprHouseProperty_Sheet1.Cells(17, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)
        sprHouseProperty_Sheet1.Cells(18, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Value))

        ' The summary boxes are cleared so the loop below rebuilds them from scratch rather than
        ' adding to old totals.
        txtTotalAnnualLetableValue.Text = ""
        txtRentUnrealised.Text = ""
        txtTaxesPaidToLA.Text = ""
        txtTotalBPlusC.Text = ""
        txtTotalBalance.Text = ""
        txTownedPropertyValue.Text = ""
        txtTotal30Perct.Text = ""
        txtTotalInterestPayable.Text = ""
        txtTotalHPIncome.Text = ""
        txtTotalHousePropIncome.Text = ""

        ' Columns from 1 up to the last non-empty column are summed. Each write to
        ' txtTotalHousePropIncome fires its handler, so txtHousePropIncome is updated on every
        ' pass of the loop.
        For intCols As Integer = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, intCols).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, intCols).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, intCols).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, intCols).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, intCols).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCols).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, intCols).Text)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, intCols).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, intCols).Text)
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, intCols).Value))
        Next
    End Sub

    Private Sub txtHousePropIncome_TextChanged(sender As Object, e As EventArgs) Handles txtHousePropIncome.TextChanged
        ' A negative house-property figure is stored as a positive loss in cell (0,2), and the
        ' income cell (2,1) is zeroed. Otherwise the income goes into (2,1) and the loss cell is
        ' zeroed.
        txtHPIncome.Text = Val(txtHousePropIncome.Text)
        If Val(txtHousePropIncome.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = Val(-Val(txtHousePropIncome.Text))
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = 0
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = txtHousePropIncome.Text
        End If

        ' Rows 1 to 13 of the set-off grid's last column are copied into rows 0 to 12 of column 1
        ' of the brought-forward grid, so that grid uses the figures just written.
        For intRow As Integer = 0 To 12
            sprSetoffBfLosses_Sheet1.Cells(intRow, 1).Value = sprCurrYearSetoff_Sheet1.Cells(intRow + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
    End Sub

    Private Sub txtSalaryIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSalaryIncome.TextChanged
        ' Salary is mirrored into the second box and into cell (1,1) of the current-year grid. The
        ' same 13-row copy then refreshes the brought-forward grid.
        txtSalIncome.Text = Val(txtSalaryIncome.Text)
        sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = Val(txtSalaryIncome.Text)

        For intRow As Integer = 0 To 12
            sprSetoffBfLosses_Sheet1.Cells(intRow, 1).Text = sprCurrYearSetoff_Sheet1.Cells(intRow + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
    End Sub

    Private Sub spr80GA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change
        ' Both totals start at zero. Column 6 is then accumulated into one total and column 7 into
        ' the other for each non-empty row. The cell values are added as they are, without passing
        ' through Val.
        txtTotal80GA.Text = 0
        txtElgAmtTotal80GA.Text = 0
        For intRows As Integer = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtTotal80GA.Text = Val(txtTotal80GA.Text) + spr80GA_Sheet1.Cells(intRows, 6).Value
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + spr80GA_Sheet1.Cells(intRows, 7).Value
        Next
    End Sub

    Private Sub spr80GB_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        ' This mirrors the 80GA handler for the 80GB grid, using the same columns 6 and 7.
        txtTotal80GB.Text = 0
        txtElgAmtTotal80GB.Text = 0
        For intRows As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtTotal80GB.Text = Val(txtTotal80GB.Text) + spr80GB_Sheet1.Cells(intRows, 6).Value
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + spr80GB_Sheet1.Cells(intRows, 7).Value
        Next
    End Sub

End Class
