' Builds a side-by-side comparison of this return's computed figures against the stored tax record
' and shows it in the computation details window. ComputationDetails writes the on-screen values
' into column 2 of that window's report sheet. When the tax details table holds a row, it writes
' the stored values into column 1, using one fixed sheet row per income head, deduction, tax or
' payment. It then pulls near-equal tax payable and refund figures together, paints each
' disagreeing row red, and adds notes about exempt income and foreign tax relief. The text boxes,
' the set-off grid and dtTaxDetails must already be filled, because the method only reads them.
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtRelief91 As System.Windows.Forms.TextBox
    Friend WithEvents txtRelief90 As System.Windows.Forms.TextBox
    Friend WithEvents txtRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayable As System.Windows.Forms.TextBox

    Private Sub ComputationDetails()
        ' Trim strips only the ends, so an empty middle name leaves two spaces inside the name,
        ' e.g. "A", "" and "B" give "A  B".
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        ' The window is reached through its default instance, so it is shown and raised before its
        ' sheet is filled, and repeated calls reuse the same window.
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()

        ' Val reads only the leading numeric part of the text, so blank or non-numeric input
        ' becomes 0 and never raises an error.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text) 'Income from salaried

        ' A zero in the first house property box falls back to the second box, so either box can
        ' supply the figure.
        If Val(txtHPIncome.Text) = 0 Then 'House property---------
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If

        ' Rows 3 and 4 of column 2 are set to empty text, which Val later treats as 0 when the
        ' rows are compared.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = "" 'pgbp speculaitve
        frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = "" 'pgbp specified

        If Val(txtSTCG15Per.Text) = 0 Then
            ' With no 15% short-term gain typed in, the row shows the negated row 9 figure from
            ' column 3 of the set-off grid, so 4000 there appears here as -4000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(9, 3).Value) 'STCG 15%
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text) 'STCG 15%
        End If

        If Val(txtSTCG30Per.Text) = 0 Then
            ' The same fallback reads column 4 of the set-off grid.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(9, 4).Value) 'STCG 30%
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text) 'STCG 30%
        End If

        If Val(txtSTCGAppRate.Text) = 0 Then
            ' The same fallback reads column 5 of the set-off grid.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(9, 5).Value) 'STCG Appli Rate
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTCGAppRate.Text) 'STCG Appli Rate
        End If

        If Val(txtLTCG10Per.Text) = 0 Then
            ' This fallback skips grid column 6 and reads column 7.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(9, 7).Value) 'LTCG 10%
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG10Per.Text) 'LTCG 10%
        End If

        If Val(txtLTCG20Per.Text) = 0 Then
            ' The last capital gain row reads grid column 8.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(9, 8).Value) 'LTCG Appli Rate
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text) 'LTCG Appli Rate
        End If

        'Income from other source----------------------
        If Val(txtOtherIncome.Text) = 0 Then
            ' Other-source income falls back to a second box when the first is zero, in the same
            ' way as house property.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        End If
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = Val(txtIncSplRate.Text) 'Income taxable at special rate
        If Val(txtRaceHorseIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtBalanceRaceHorseIncome.Text) 'IFOS race horsed
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtRaceHorseIncome.Text) 'IFOS race horsed
        End If
        ' Rows 16 to 28 are copied straight from single boxes; rows 13 to 15 are not written here.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtDeductionChapVIA.Text) 'Deduction under chapter via
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtBalanceTotalIncome.Text) 'Total Income
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = Val(txtAgriIncome.Text) 'Agri income
        frmComputationDetails.sprComputationReport_Sheet1.Cells(19, 2).Value = "" 'tax of nonres LTCG
        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = Val(txtLossesOfCrYear.Text) 'Losses of current year
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtNetTaxLiability.Text) 'Net tax liablity
        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text) 'TDS Paid
        frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text) 'TCS Paid
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text) 'Advance Paid
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text) 'SA Tax Paid
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxesPaid.Text) 'Total Tax Paid
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text) 'Tax Payable
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text) 'Refund

        'Retrive Data from database------------------------
        If dtTaxDetails.Rows.Count > 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(dtTaxDetails.Rows(0).Item("SalIncome").ToString) 'income from salaried
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(dtTaxDetails.Rows(0).Item("HPIncome").ToString) 'income from House property
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) 'PGBP Normal
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(dtTaxDetails.Rows(0).Item("SpeculationProfit").ToString) 'PGBP speculative
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(dtTaxDetails.Rows(0).Item("SpecifiedProfit").ToString) 'PGBP  specified
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString) 'STCG 15%
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCG30").ToString) 'STCG  30%
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString) 'STCG Appli Rate
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString) 'LTCG  10%
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString) 'LTCG  20%
            'IFOS----------------------------------------------
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(dtTaxDetails.Rows(0).Item("OthIncome").ToString) 'Other Income
            ' The cell already holds other income, so clubbing income is added to it, e.g. 30000
            ' plus 5000 gives 35000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString) 'Clubbing income
            ' The special-rate row sums casual income and taxable dividend from the stored record.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString) + Val(dtTaxDetails.Rows(0).Item("TaxableDividend").ToString)  'Income special tax rate

            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString) 'race horsed
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString) 'deduction under chapter VIA
            ' Stored total income is the sum of income after set-off and long-term gain after
            ' set-off.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString) 'total income
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString) 'agricultural income
            ' Both columns of row 20 take the same text box, so that row compares equal unless the
            ' cells are read differently.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(dtTaxDetails.Rows(0).Item("TaxAftRelief").ToString) 'NET Tax

            'Tax Paid-----------------------------------
            Dim TotlTCSPaid As Long
            ' Single quotes in the assessment year are doubled so the text stays one SQL literal;
            ' the query totals claimed amounts for TCS rows of this assessee and year.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "' and TDSTCS='TCS'"
            TotlTCSPaid = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
            ' The stored figure combines TDS and TCS, so the TCS total is taken out; 50000 stored
            ' with 8000 TCS gives 42000 TDS and 8000 TCS.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(dtTaxDetails.Rows(0).Item("TDSTCS").ToString) - TotlTCSPaid 'tax deducted at source
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = TotlTCSPaid 'tax collected at source
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString) 'Advance tax paid

            ' The Long type means the summed payments are rounded to whole rupees.
            Dim dbTotalTaxPaid As Long = 0
            ' Row 25 on the stored side is self assessment tax plus tax paid before self
            ' assessment.
            dbTotalTaxPaid = (Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)) 'Self assessment tax paid
            dbTotalTaxPaid = dbTotalTaxPaid + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) 'TDS paid against the 234A,234B,234C Interest
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = dbTotalTaxPaid 'Self Assessment tax paid

            ' The variable is reused for the signed balance: a positive value is tax payable and a
            ' negative value is a refund.
            dbTotalTaxPaid = Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString) 'tax or refund
            ' A balance of 2500 gives 2500 payable and 0 refund, and -1500 gives 0 payable and
            ' 1500 refund; a balance of 0 gives 0 in both rows.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dbTotalTaxPaid >= 0, dbTotalTaxPaid, 0) 'tax 
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dbTotalTaxPaid <= 0, dbTotalTaxPaid * -1, 0) 'refund
        End If

        ' A payable gap under 10 is treated as rounding, so the on-screen value is replaced by the
        ' stored one and the row is not painted, e.g. 12345 becomes 12340.
        If Math.Abs(Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value)) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' The refund row gets the same under-10 matching.
        If Math.Abs(Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value)) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If

        'If difference GT 20 then set row color-----------------------
        Dim flagRow As Boolean = False
        ' The loop covers rows 0 up to the sheet's non-empty row count, and any row painted red
        ' also sets flagRow.
        For i As Int16 = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            If i = 17 Then 'Set color for source data
                ' Total income is flagged only when the gap exceeds 20 either way, e.g. 500015
                ' against 500000 stays plain and 500025 turns red.
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    flagRow = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    flagRow = True
                End If
            Else
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 2).Value) Then
                    ' For the capital gain rows 5 to 9, a result of 1 from Connect.AmtDiff leaves
                    ' the row unpainted even though the two values differ.
                    If i >= 5 And i <= 9 Then
                        If Connect.AmtDiff(Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 1).Value), Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 2).Value)) = 1 Then

                        Else
                            If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 2).Value) Then
                                frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                                flagRow = True
                            End If
                        End If
                    Else
                        ' Every other row is painted red on any difference at all, with no
                        ' tolerance.
                        frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                        flagRow = True
                    End If
                End If
            End If
        Next

        ' The exempt income note replaces the label text and ends with a line break, so a relief
        ' note can follow it.
        If Val(txtISchEITotal.Text) > 0 Then
            frmComputationDetails.lblOthMsg.Text = "#. Total Exempt Income is Rs." + Val(txtISchEITotal.Text).ToString + vbCrLf
        End If
        ' The relief note is appended after the exempt income note when one was written, and
        ' otherwise it becomes the whole label text.
        If Val(txtRelief90.Text) + Val(txtRelief91.Text) > 0 Then
            If Val(txtISchEITotal.Text) > 0 Then
                frmComputationDetails.lblOthMsg.Text = frmComputationDetails.lblOthMsg.Text + "#. Claimed Relief u/s 90/91 don't forget to furnishing of Form 67 online."
            Else
                frmComputationDetails.lblOthMsg.Text = "#. Claimed Relief u/s 90/91 don't forget to furnishing of Form 67 online."
            End If
        End If
    End Sub
End Class
