' Event handlers that keep an income-tax form's derived boxes and grid cells in step as the user
' types. Detail panels opened from grid buttons hold line items, and their OK buttons total those
' items back into a fixed cell of a parent sheet and hide the panel. Each TextChanged handler
' recomputes one derived box, and writing that box raises its own TextChanged, so one edit
' cascades down the chain. Income heads feed the total, then the balance after set-off, gross
' total income, balance total income and aggregate income, while tax flows through rebate, cess
' and gross liability to net and aggregate liability. Every value is read with Val, so blank or
' non-numeric text counts as zero, and many subtractions are floored at zero.
Imports ElvaTec
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub btnLTCG2_Click(sender As System.Object, e As System.EventArgs) Handles btnLTCG2.Click
        ' Each LTCG button passes its own sheet and a distinct number, with the same 4, to
        ' TotalLTCGDetails, then hides the panel it belongs to.
        TotalLTCGDetails(sprDeduct2_Sheet1, 17, 4)
        pnlLTCG2.Visible = False
    End Sub

    Private Sub btnLTCG31_Click(sender As System.Object, e As System.EventArgs) Handles btnLTCG31.Click
        TotalLTCGDetails(sprDeduct31_Sheet1, 37, 4)
        pnlLTCG31.Visible = False
    End Sub

    Private Sub btnLTCG4_Click(sender As System.Object, e As System.EventArgs) Handles btnLTCG4.Click
        TotalLTCGDetails(sprDeduct4_Sheet1, 42, 4)
        pnlLTCG4.Visible = False
    End Sub

    Private Sub btnLTCG51_Click(sender As System.Object, e As System.EventArgs) Handles btnLTCG51.Click
        TotalLTCGDetails(sprDeduct51_Sheet1, 57, 4)
        pnlLTCG51.Visible = False
    End Sub


    Private Sub btnLTCG6_Click(sender As System.Object, e As System.EventArgs) Handles btnLTCG6.Click
        TotalLTCGDetails(sprDeduct6_Sheet1, 27, 4)
        pnlLTCG6.Visible = False
    End Sub

    Private Sub btnLTCG7_Click(sender As System.Object, e As System.EventArgs) Handles btnLTCG7.Click
        TotalLTCGDetails(sprDeduct7_Sheet1, 80, 4)
        pnlLTCG7.Visible = False
    End Sub

    ''' <summary>
    ''' Only rows 5, 29, 123 and 125 have a panel, and the btnPLDetails handlers write their totals
    ''' back to these same rows in column 6.
    ''' </summary>
    Private Sub sprPLAccount_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        Dim pnl As System.Windows.Forms.Panel = Nothing
        Select Case e.Row
            Case 5
                pnl = pnlPLDetails1
            Case 29
                pnl = pnlPLDetails2
            Case 123
                pnl = pnlPLDetails3
            Case 125
                pnl = pnlPLDetails4
        End Select
        pnl.Size = New Point(400, 150)
        ' Places the panel up and to the left of the cursor, so a click at screen point (600, 400)
        ' puts its top-left corner at (450, 300).
        pnl.Location = New Point((System.Windows.Forms.Control.MousePosition.X - 150), (System.Windows.Forms.Control.MousePosition.Y - 100))
        pnl.Visible = True
        pnl.BringToFront()

    End Sub
    ''' <summary>
    ''' Adds column 1 of rows 0 through NonEmptyRowCount - 1 and writes the sum into the given cell
    ''' of the P&amp;L sheet. With no rows the loop is skipped and 0 is written. For example, items
    ''' 100 and 250.5 give 350.5.
    ''' </summary>
    Private Sub TotalPLDetails(Spread As FarPoint.Win.Spread.SheetView, DetailRow As Integer, DetailCol As Integer)
        Dim i As Integer
        Dim Total As Double = 0
        For i = 0 To Spread.NonEmptyRowCount - 1
            ' Val treats an empty or non-numeric cell as 0, so such rows add nothing.
            Total = Total + Val(Spread.Cells(i, 1).Value)
        Next
        sprPLAccount_Sheet1.Cells(DetailRow, DetailCol).Value = Total
    End Sub

    Private Sub btnPLDetails1_Click(sender As System.Object, e As System.EventArgs) Handles btnPLDetails1.Click
        TotalPLDetails(sprPLDetails1_Sheet1, 5, 6)
        pnlPLDetails1.Visible = False
    End Sub

    Private Sub btnPLDetails2_Click(sender As System.Object, e As System.EventArgs) Handles btnPLDetails2.Click
        TotalPLDetails(sprPLDetails2_Sheet1, 29, 6)
        pnlPLDetails2.Visible = False
    End Sub

    Private Sub btnPLDetails3_Click(sender As System.Object, e As System.EventArgs) Handles btnPLDetails3.Click
        TotalPLDetails(sprPLDetails3_Sheet1, 123, 6)
        pnlPLDetails3.Visible = False
    End Sub

    Private Sub btnPLDetails4_Click(sender As System.Object, e As System.EventArgs) Handles btnPLDetails4.Click
        TotalPLDetails(sprPLDetails4_Sheet1, 125, 6)
        pnlPLDetails4.Visible = False
    End Sub

    Private Sub txtPGFromBusiness_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPGFromBusiness.TextChanged, txtPFFromSpeculativeBusiness.TextChanged, txtPFFromSpecifiedBusiness.TextChanged, txtBP115BBF.TextChanged, txtBP115BBG.TextChanged
        ' The sum is written as text, which in turn raises txtBusinessIncome's TextChanged and
        ' updates the income total.
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text) + Val(txtBP115BBF.Text) + Val(txtBP115BBG.Text)
    End Sub

    Private Sub txtSurcharge25per_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSurcharge25per.TextChanged, txtSurcharge.TextChanged
        txtTotSurcharge.Text = Val(txtSurcharge25per.Text) + Val(txtSurcharge.Text)
    End Sub

    Private Sub txtTotalSTCG_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub

    Private Sub txtOtherIncome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtOtherIncome.TextChanged, txtIncSplRate.TextChanged, txtRaceHorseIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' Each of the five head totals triggers this handler, so an edit anywhere in the income chain
    ''' flows on to txtTotal.
    ''' </summary>
    Private Sub txtSalIncome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalOtherSourceIncome.TextChanged, txtSalIncome.TextChanged, txtBusinessIncome.TextChanged, txtCGIncome.TextChanged, txtHPIncome.TextChanged
        ' A negative head is shown as 0 before summing. These boxes are in this handler's own
        ' list, so rewriting one can run the handler again nested, but the clamped value stays
        ' non-negative on that pass.
        txtTotalOtherSourceIncome.Text = IIf(Val(txtTotalOtherSourceIncome.Text) < 0, 0, Val(txtTotalOtherSourceIncome.Text))
        txtHPIncome.Text = IIf(Val(txtHPIncome.Text) < 0, 0, Val(txtHPIncome.Text))
        txtBusinessIncome.Text = IIf(Val(txtBusinessIncome.Text) < 0, 0, Val(txtBusinessIncome.Text))
        txtCGIncome.Text = IIf(Val(txtCGIncome.Text) < 0, 0, Val(txtCGIncome.Text))


        ' For example, salary 300000 with business income of -500 shows business as 0 and a total
        ' of 300000.
        txtTotal.Text = Val(txtSalIncome.Text) + Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    ''' <summary>
    ''' Current-year losses are set off against the total, with a floor of 0: 300000 less 50000
    ''' gives 250000, and losses of 400000 give 0.
    ''' </summary>
    Private Sub txtTotal_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotal.TextChanged, txtLossesOfCurrentYear.TextChanged
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) < 0 Then
            txtBalanceAftSetOff.Text = 0
        Else
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        End If
    End Sub

    ''' <summary>
    ''' Brought-forward losses are then set off against that balance, again with a floor of 0, to
    ''' give gross total income.
    ''' </summary>
    Private Sub txtBalanceAftSetOff_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBfLossesSetOff.TextChanged, txtBalanceAftSetOff.TextChanged
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If

    End Sub

    Private Sub txtDeductVIAI_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDeductVIAI.TextChanged, txtDeductVIAII.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub

    Private Sub txtGrossTotalIncome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGrossTotalIncome.TextChanged, txtDeductionChapVIA.TextChanged, txtDeduction10A.TextChanged

        ' Deductions under 10A and Chapter VI-A come off gross total income. This result feeds the
        ' rounding handler below through txtBalanceTotalIncome.
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)

        End If

    End Sub

    Private Sub txtDeductionChapVIA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBalanceTotalIncome.TextChanged, txtDeductionChapVIA.TextChanged, txtSchSITotalIncome.TextChanged
        ' Rounds the balance with RoundNumberToNearest10 and writes it back. The box is in this
        ' handler's own list, so the write can run the handler once more with the rounded value.
        txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text)))
        ' txtAgriIncome is read here but is not among the handled events, so a change to it takes
        ' effect only on the next change to one of the three listed boxes.
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text) < 0 Then
            txtAggregateIncome.Text = 0
        Else
            ' Aggregate income is filled only when income less SchSI exceeds 250001. For example,
            ' 400000 less 50000 is 350000, and with 20000 agricultural income that gives 370000.
            ' But 260000 less 20000 is 240000, which is below the cut-off, so 0 is shown.
            If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 250001 Then
                txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
            Else
                txtAggregateIncome.Text = 0
            End If

        End If
        sprSCHAMT_Sheet1.Cells(0, 3).Value = Val(txtBalanceTotalIncome.Text)
        ' The rounded balance is copied to cell (0, 3), and then the grid's change handler is
        ' called directly with Nothing for both arguments, so that handler must not rely on sender
        ' or e.
        sprSCHAMT_Change(Nothing, Nothing)
    End Sub

    Private Sub txtSTCG15Per_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSTCG15Per.TextChanged, txtSTCGAppRate.TextChanged
        ' The 30 percent box is included in the sum, but only the 15 percent and applicable-rate
        ' boxes trigger this handler.
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTCGAppRate.Text)
    End Sub

    Private Sub txtLTCG15Per_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLTCG10Per.TextChanged, txtLTCG20Per.TextChanged
        txtLTCG.Text = Val(txtLTCG10Per.Text) + Val(txtLTCG20Per.Text)
    End Sub

    Private Sub txtdeemedIncome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtdeemedIncome.TextChanged
        ' Cess is 3 percent of tax plus surcharge, converted with CInt. For example, 10000 + 500 =
        ' 10500 gives 315. Writing it raises txtdeemedEducation_TextChanged, which recomputes the
        ' deemed tax as 10815.
        txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtDeemedSurcharge_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDeemedSurcharge.TextChanged
        ' Same steps as the income handler, so an edit to either input refreshes cess and total.
        txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtdeemedEducation_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtdeemedEducation.TextChanged
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtNormalRateTax_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNormalRateTax.TextChanged, txtRebate.TextChanged, txtSplRateTax.TextChanged
        ' Normal and special-rate tax less the rebate, shown as 0 unless the result is positive.
        If Val(Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)) > 0 Then
            txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)
        Else
            txtTaxPayableOnTotalIncome.Text = 0
        End If
    End Sub

    Private Sub txtTaxPayableOnTotalIncome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
        ' Not floored, so a rebate under 87A larger than the tax gives a negative value here.
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtRebate87A_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtRebate87A.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtTaxPybleOnRebate_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTaxPybleOnRebate.TextChanged
        ' Cess is Math.Round of 3 percent of tax after rebate plus surcharge. For example, 20000
        ' with no surcharge gives 600 and a gross liability of 20600. Setting txtEduCess also
        ' raises its handler, which writes the same liability again.
        txtEduCess.Text = Math.Round((Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtTotSurcharge_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotSurcharge.TextChanged
        ' Mirrors the handler above so that a change to the surcharge alone also refreshes cess
        ' and liability.
        txtEduCess.Text = Math.Round((Val(Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text))) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)

    End Sub

    Private Sub txtEduCess_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtEduCess.TextChanged
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
    End Sub


    Private Sub txtGrossTaxPayable_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGrossTaxPayable.TextChanged, txtTaxPaid115JD.TextChanged
        ' Tax already paid under 115JD is deducted, with a floor of 0.
        If Val(Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)) < 0 Then
            txtTaxPayable115JD.Text = 0
        Else
            txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
        End If
    End Sub

    Private Sub txtRelief89_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtRelief89.TextChanged, txtRelief90.TextChanged, txtRelief91.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    Private Sub txtTaxPayable115JD_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTaxPayable115JD.TextChanged, txtTotalRelief.TextChanged
        ' Total relief under sections 89 to 91 is subtracted, with a floor of 0, to give net tax
        ' liability.
        If Val(Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)
        End If
    End Sub

    Private Sub txtInt234A_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInt234A.TextChanged, txtInt234C.TextChanged, txtInt234B.TextChanged, txtInt234F.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text) + Val(txtInt234F.Text)

    End Sub

    Private Sub txtNetTaxLiability_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNetTaxLiability.TextChanged, txtTotalInterest.TextChanged
        ' Interest is added without any floor, since both parts are sums of entered values.
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    Private Sub txtAdvTaxPaid_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAdvTaxPaid.TextChanged, txtTDSPaid.TextChanged, txtTCSPaid.TextChanged, txtSATaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub
    Private Sub sprOSOther_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        ' The six boxes are cleared first because the loop adds onto each box's current value.
        ' Without the reset, every grid edit would add all rows again on top of the old totals.
        txtWinningFromLotteries.Text = ""
        txtOtherGrossIncome.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtOS115BBDA.Text = ""
        txtOS115BBF.Text = ""
        txtOS115BBG.Text = ""
        Dim RowCnt As Integer
        RowCnt = sprOSOther_Sheet1.NonEmptyRowCount
        For cnt = 0 To RowCnt - 1
            ' Rows are bucketed by the exact description text in column 0, so any wording that
            ' differs even slightly falls through to Case Else.
            Select Case sprOSOther_Sheet1.Cells(cnt, 0).Text
                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + Val(sprOSOther_Sheet1.Cells(cnt, 1).Value)
                Case "115BBDA -Dividend income from domestic company"
                    txtOS115BBDA.Text = Val(txtOS115BBDA.Text) + Val(sprOSOther_Sheet1.Cells(cnt, 1).Value)
                Case "115BBF -Tax on income from patent"
                    txtOS115BBF.Text = Val(txtOS115BBF.Text) + Val(sprOSOther_Sheet1.Cells(cnt, 1).Value)
                Case "115BBG -Tax on income from transfer of carbon credits"
                    txtOS115BBG.Text = Val(txtOS115BBG.Text) + Val(sprOSOther_Sheet1.Cells(cnt, 1).Value)
                ' "Others" rows go to no bucket, but they are still counted in the gross total
                ' below.
                Case "Others"

                Case Else
                    ' Any description not matched above, including an empty one, is added to
                    ' txtOthIncomeUndXIIA.
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(cnt, 1).Value)
            End Select


            ' Every row, whatever its bucket, adds to gross other income. For example, rows Others
            ' 1000, 115BBF 200 and an unmatched 50 give 115BBF 200, XIIA 50 and a gross of 1250
            ' before the next line.
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(cnt, 1).Value)
        Next
        ' Rows 6 and 13 of the other-gross sheet are added once, after the loop.
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value) + Val(sprOtherGross_Sheet1.Cells(13, 1).Value)
    End Sub
    Private Sub txtTotalHousePropIncome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalHousePropIncome.TextChanged, txtArrearsOfRent.TextChanged
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtArrearsOfRent.Text)
    End Sub
    Private Sub txtBalanceOtherSources_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBalanceOtherSources.TextChanged, txtTotalSec57.TextChanged, txtOSDed58.TextChanged, txtOSDed59.TextChanged
        ' Section 57 deductions are subtracted, while the 58 and 59 amounts are added, exactly as
        ' the signs are written here.
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text) + Val(txtOSDed58.Text) + Val(txtOSDed59.Text)
    End Sub
    Private Sub sprHouseProperty_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        ' Column 0 is skipped, so only edits in columns 1 and up run HPCalculation for that
        ' column.
        If e.Column > 0 Then HPCalculation(e.Column)
        ' When row 4 of the edited column holds "False", row 5 of the same column is set to 1.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

End Class
