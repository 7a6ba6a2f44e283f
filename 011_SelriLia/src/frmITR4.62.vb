' Keeps the form's derived figures in step with what the user types. Each TextChanged handler
' recomputes one or more result boxes from Val of its input boxes, and writing a result box raises
' that box's own TextChanged, so one edit ripples down the chain. The chain runs from income
' totals through gross and total income, then to tax, surcharge, cess, liability and taxes paid.
' Spread Change handlers total grid rows or columns into text boxes that feed the same chain, and
' HPCalculation fills one house-property column's derived rows before re-summing every column. Val
' reads blank text as 0, so cleared boxes count as zero.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Word = Microsoft.Office.Interop.Word
Imports System.Drawing.Printing

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    Private Sub txtTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLossesOfCurrentYear.TextChanged, txtTotal.TextChanged
        ' Clamped at zero: total 50000 with current-year losses 70000 gives 0, not -20000. Writing
        ' txtBalanceAftSetOff raises the next handler in the chain.
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) < 0 Then txtBalanceAftSetOff.Text = 0 Else txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
    End Sub

    Private Sub txtBalanceAftSetOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBfLossesSetOff.TextChanged, txtBalanceAftSetOff.TextChanged
        ' Same zero clamp; the result lands in txtGrossTotalIncome, which starts the deduction
        ' step below.
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then txtGrossTotalIncome.Text = 0 Else txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
    End Sub

    Private Sub txtDeductVIAI_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeductVIAII.TextChanged, txtDeductVIAI.TextChanged
        ' The sum raises txtDeductionChapVIA.TextChanged, which two handlers below listen to, so
        ' total and aggregate income both refresh.
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub

    Private Sub txtGrossTotalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossTotalIncome.TextChanged, txtDeduction10A.TextChanged, txtDeductionChapVIA.TextChanged
        ' Example: gross 500000, 10A 0 and Chapter VI-A 150000 give 350000; deductions larger than
        ' gross give 0.
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then txtBalanceTotalIncome.Text = 0 Else txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
    End Sub

    Private Sub txtDeductionChapVIA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchSITotalIncome.TextChanged, txtDeductionChapVIA.TextChanged, txtBalanceTotalIncome.TextChanged
        ' This assigns to a box whose own TextChanged runs this handler, so it re-enters. A
        ' TextBox raises TextChanged only when its text actually changes, so the repeats stop once
        ' the rounded result equals the current text.
        txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text)))

        ' Aggregate income is filled only when balance minus txtSchSITotalIncome exceeds 250001,
        ' and agricultural income is then added. Example: 400000 - 50000 = 350000 with 20000
        ' agricultural gives 370000. A balance of 200000 gives 0.
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text) < 0 Then
            txtAggregateIncome.Text = 0
        Else
            If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 250001 Then
                txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
            Else
                txtAggregateIncome.Text = 0
            End If
        End If

        ' Pushes the rounded total into cell (0,3), then calls sprSCHAMT_Change directly with
        ' Nothing for sender and e, so that handler must not depend on either argument.
        sprSCHAMT_Sheet1.Cells(0, 3).Value = Val(txtBalanceTotalIncome.Text)
        sprSCHAMT_Change(Nothing, Nothing)
    End Sub

    Private Sub txtSTCG15Per_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSTCG15Per.TextChanged, txtSTCGAppRate.TextChanged
        ' Runs when txtSTCG15Per or txtSTCGAppRate changes; the sum also reads txtSTCG30Per as it
        ' stands at that moment.
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTCGAppRate.Text)
    End Sub

    Private Sub txtLTCG15Per_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCG10Per.TextChanged, txtLTCG20Per.TextChanged
        txtLTCG.Text = Val(txtLTCG10Per.Text) + Val(txtLTCG20Per.Text)
    End Sub

    Private Sub txtdeemedIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdeemedIncome.TextChanged
        ' Surcharge is 10% of income above 10000100, rounded. Example: 20000000 gives 2000000;
        ' 10000000 gives 0.
        If Val(txtdeemedIncome.Text) > 10000100 Then txtDeemedSurcharge.Text = Math.Round(Val(txtdeemedIncome.Text) * 0.1) Else txtDeemedSurcharge.Text = 0

        ' Setting txtDeemedSurcharge above has already run its own handler with the same formula.
        ' These lines repeat the work so it also happens when the surcharge text did not change.
        ' Example: (20000000 + 2000000) * 0.03 = 660000, so tax is 22660000. CInt rounds halves to
        ' even.
        txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtDeemedSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeemedSurcharge.TextChanged
        ' Recomputed here so that a surcharge typed by hand still updates education and tax.
        txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtdeemedEducation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdeemedEducation.TextChanged
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtNormalRateTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNormalRateTax.TextChanged, txtRebate.TextChanged, txtSplRateTax.TextChanged
        ' Tax payable is normal plus special-rate tax minus rebate, floored at zero. Example:
        ' 80000 + 20000 - 5000 = 95000.
        If Val(Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)) > 0 Then txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text) Else txtTaxPayableOnTotalIncome.Text = 0
    End Sub

    Private Sub txtTaxPayableOnTotalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
        ' Not clamped here. A txtRebate87A larger than tax payable gives a negative value, and
        ' that value flows into surcharge and cess below.
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtRebate87A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRebate87A.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtTaxPybleOnRebate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPybleOnRebate.TextChanged
        ' Surcharge is recomputed only when txtDeemedSurcharge is positive; otherwise txtSurcharge
        ' keeps its current text. Example: 12000000 gives 1200000.
        If Val(txtDeemedSurcharge.Text) > 0 Then
            If Val(txtTaxPybleOnRebate.Text) > 10000100 Then
                txtSurcharge.Text = Math.Round(Val(txtTaxPybleOnRebate.Text) * 0.1)
            Else
                txtSurcharge.Text = 0
            End If
        End If

        ' Cess is 3% of tax plus surcharge, rounded; Math.Round rounds halves to even by default.
        ' Example: 100000 + 0 gives cess 3000 and liability 103000.
        txtEduCess.Text = Math.Round((Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged
        ' Same cess formula, run when the surcharge is edited or set by the handler above.
        txtEduCess.Text = Math.Round(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtEduCess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEduCess.TextChanged
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtGrossTaxPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossTaxPayable.TextChanged, txtTaxPaid115JD.TextChanged
        ' Floored at zero: gross 40000 with 50000 already paid under 115JD gives 0.
        If Val(Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)) < 0 Then txtTaxPayable115JD.Text = 0 Else txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
    End Sub

    Private Sub txtRelief89_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRelief89.TextChanged, txtRelief90.TextChanged, txtRelief91.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    Private Sub txtTaxPayable115JD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalRelief.TextChanged, txtTaxPayable115JD.TextChanged
        ' Reliefs beyond the 115JD payable give 0 net liability rather than a negative figure.
        If Val(Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)) < 0 Then txtNetTaxLiability.Text = 0 Else txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)
    End Sub

    Private Sub txtInt234A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInt234A.TextChanged, txtInt234B.TextChanged, txtInt234C.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

    Private Sub txtNetTaxLiability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetTaxLiability.TextChanged, txtTotalInterest.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    Private Sub txtAdvTaxPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdvTaxPaid.TextChanged, txtTDSPaid.TextChanged, txtTCSPaid.TextChanged, txtSATaxPaid.TextChanged
        ' The doubled plus signs are unary plus and do not change the sum.
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + +Val(txtTDSPaid.Text) + +Val(txtTCSPaid.Text) + +Val(txtSATaxPaid.Text)
    End Sub

    Private Sub sprOSOther_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        Dim intLoop As Integer
        Dim strValCheck As String

        ' Blanked rather than set to 0; Val reads blank as 0, so the first addition starts clean.
        ' Each assignment in the loop raises these boxes' TextChanged once per row.
        txtWinningFromLotteries.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtOtherGrossIncome.Text = ""

        ' Only rows 0 to NonEmptyRowCount - 1 are read. Column 0 is matched exactly as text and
        ' column 1 supplies the amount.
        For intLoop = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            strValCheck = sprOSOther_Sheet1.Cells(intLoop, 0).Text

            Select Case strValCheck
                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + Val(sprOSOther_Sheet1.Cells(intLoop, 1).Value)
                ' Rows labelled Others go to neither subtotal, but they are still added to
                ' txtOtherGrossIncome below.
                Case "Others"
                Case Else
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(intLoop, 1).Value)
            End Select

            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(intLoop, 1).Value)
        Next
    End Sub

    Private Sub txtTotalHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalHousePropIncome.TextChanged, txtRentEarlierYear.TextChanged, txtArrearsOfRent.TextChanged
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtRentEarlierYear.Text) + Val(txtArrearsOfRent.Text)
    End Sub

    Private Sub sprCGDeduct_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduct.Change
        ' Reset to 0 so that the loop totals column 1 of every non-empty row from scratch on each
        ' change.
        txtTotalDeductClaim.Text = 0
        For intLoop = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            txtTotalDeductClaim.Text = Val(txtTotalDeductClaim.Text) + Val(sprCGDeduct_Sheet1.Cells(intLoop, 1).Value)
        Next
    End Sub

    Private Sub txtBalanceOtherSources_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalanceOtherSources.TextChanged, txtTotalSec57.TextChanged
        ' Not clamped, so Section 57 deductions above the balance make txtIncomeFrmOthSrc
        ' negative.
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    Private Sub sprHouseProperty_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        ' Column 0 is never calculated; only columns from 1 up go through HPCalculation.
        If e.Column > 0 Then
            HPCalculation(e.Column)
        End If

        ' When row 4 reads False, the share in row 5 is reset to 1. HPCalculation's False branch
        ' ignores row 5, so setting it after the calculation does not change the results.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Fills rows 12–18 of one column from rows 4, 5, 9, 10, 11 and 16. Example: ATLV 120000,
    ''' unrealised 0 and taxes 10000 give rows 12=10000 and 13=110000. Row 4 True with share 0.5
    ''' gives row 14=55000 and row 15=16500. Interest 20000 then gives row 17=36500 and row
    ''' 18=18500.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Int16)
        Dim dblATLV As Double = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        Dim dblRentUnrealised As Double = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        Dim dblTaxesPaidLA As Double = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        Dim dblBPlusC = dblRentUnrealised + dblTaxesPaidLA
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dblBPlusC

        sprHouseProperty_Sheet1.Cells(13, intCol).Value = dblATLV - dblBPlusC

        ' Only a True row 4 scales the balance by the share in row 5; any other value uses the
        ' full balance.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If

        ' The 30% figure applies only to a positive value; a zero or loss leaves row 15 at 0.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If

        sprHouseProperty_Sheet1.Cells(17, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)
        sprHouseProperty_Sheet1.Cells(18, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Value))

        'Subform values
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

        ' Every column from 1 to NonEmptyColumnCount - 1 is re-summed, not just intCol, so the
        ' totals match the whole grid. Each write to txtTotalHousePropIncome raises its handler,
        ' which updates txtHousePropIncome and the set-off grids.
        For intloop = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, intloop).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, intloop).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, intloop).Value)

            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, intloop).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, intloop).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intloop).Value))
            ' Rows 15 and 17 are read through Text, so Val parses the cell's displayed string
            ' rather than its stored value.
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, intloop).Text)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, intloop).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, intloop).Text)
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, intloop).Value))
        Next
    End Sub

    Private Sub txtHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHousePropIncome.TextChanged
        ' A negative house-property figure marks a loss for set-off.
        txtHPIncome.Text = Val(txtHousePropIncome.Text)

        ' A loss goes as a positive magnitude to cell (0,2) and income cell (2,1) is zeroed.
        ' Example: -30000 puts 30000 in (0,2) and 0 in (2,1).
        If Val(txtHousePropIncome.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = Val(-Val(txtHousePropIncome.Text))
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = 0
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = txtHousePropIncome.Text
        End If

        ' Copies rows 1–13 of the set-off grid's last column into rows 0–12 of column 1 of
        ' sprSetoffBfLosses, shifted up by one. The source grid needs at least 14 rows.
        For intLoop = 0 To 12
            sprSetoffBfLosses_Sheet1.Cells(intLoop, 1).Value = sprCurrYearSetoff_Sheet1.Cells(intLoop + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
    End Sub

    Private Sub txtSalaryIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalaryIncome.TextChanged
        txtSalIncome.Text = Val(txtSalaryIncome.Text)
        ' The salary goes into income cell (1,1), then the same last-column copy refreshes the
        ' brought-forward grid.
        sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = Val(txtSalaryIncome.Text)
        For intLoop = 0 To 12
            sprSetoffBfLosses_Sheet1.Cells(intLoop, 1).Text = sprCurrYearSetoff_Sheet1.Cells(intLoop + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
    End Sub

    Private Sub spr80GA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change
        txtTotal80GA.Text = 0
        txtElgAmtTotal80GA.Text = 0


        For intLoop = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' Sums columns 6 and 7 over the non-empty rows; both totals restart at 0 on every
            ' change.
            txtTotal80GA.Text = Val(txtTotal80GA.Text) + spr80GA_Sheet1.Cells(intLoop, 6).Value
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + spr80GA_Sheet1.Cells(intLoop, 7).Value
        Next
    End Sub

    Private Sub spr80GB_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        txtTotal80GB.Text = 0
        txtElgAmtTotal80GB.Text = 0


        ' Same totalling as spr80GA, applied to columns 6 and 7 of spr80GB.
        For intLoop = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtTotal80GB.Text = Val(txtTotal80GB.Text) + spr80GB_Sheet1.Cells(intLoop, 6).Value
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + spr80GB_Sheet1.Cells(intLoop, 7).Value
        Next
    End Sub

End Class
