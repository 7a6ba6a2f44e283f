' Fills the computation-details report with two columns of amounts so they can be compared. Column
' 2 comes from this form's text boxes, or from schedule grid cells when a summary box reads zero.
' Column 1 comes from the first row of dtTaxDetails and from a TCS total queried from TDSDetails.
' Once both columns are loaded, the payable and refund figures in column 2 are aligned to column 1
' when the gap is small. Then each non-empty row whose two columns disagree is painted red.
Option Strict Off
Option Explicit On
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the shared dtTaxDetails, intAssesseeNo and strAY, and overwrites the shared strsql.
    ''' Writes only to frmComputationDetails, which is shown before its cells are filled, and
    ''' returns nothing.
    ''' </summary>
    Private Sub ComputationDetails()
        ' Trim removes spaces only at the ends, so a blank middle name leaves two spaces inside,
        ' e.g. "A", "", "B" gives "A  B".
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()


        ' Val turns a blank or non-numeric box into 0, so an empty box counts as zero and, in the
        ' checks below, falls through to the fallback source.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If
        ' When the business box is zero, the amount comes from set-off grid cell (7,3) with its
        ' sign flipped. Both inner branches write that same value, so cell (3,3) does not change
        ' the result.
        If Val(txtPGFromBusiness.Text) = 0 Then
            If Val(sprBPSetOff_Sheet1.Cells(3, 3).Value) <> 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) * -1
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) * -1
            End If

        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If
        ' When the speculative box is zero, the source is chosen in order. If the business box is
        ' positive, Schedule BP cell (72,5) is used. Otherwise, if set-off cell (4,4) is zero and
        ' Schedule BP cell (69,5) is negative, (72,5) is also used. In every other case (4,4) is
        ' used. For example, business 0, (4,4)=0 and (69,5)=-500 selects (72,5).
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            If Val(txtPGFromBusiness.Text) > 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(72, 5).Value)
            ElseIf Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) = 0 And Val(sprSchBP_Sheet1.Cells(69, 5).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(72, 5).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If

        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(79, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If
        ' Rows 5 to 9 fall back to row 7 of the capital-gains set-off grid, columns 3 to 7 in
        ' turn, negated. For example, (7,3)=1200 writes -1200 into row 5.
        If Val(txtSTCG15Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text)
        End If

        If Val(txtSTCG30Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text)
        End If
        If Val(txtSTCGAppRate.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTCGAppRate.Text)
        End If
        If Val(txtLTCG10Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG10Per.Text)
        End If
        If Val(txtLTCG20Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text)
        End If
        If Val(txtOtherIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        End If
        ' From row 11 on, column 2 is copied straight from text boxes with no fallback, and row 19
        ' is not written.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = Val(txtIncSplRate.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtRaceHorseIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(13, 2).Value = Val(txtLossesOfCurrentYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(14, 2).Value = Val(txtGrossTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(15, 2).Value = Val(txtSplIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtDeductionChapVIA.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtBalanceTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = Val(txtAgriIncome.Text)


        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = Val(txtLossesOfCrYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtNetTaxLiability.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxesPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)
        Dim intCount As Short
        ' Column 1 is filled only when the table has a row, and only row 0 is read. With no row,
        ' column 1 keeps whatever the report already held.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim longTaxPaidBeforeSA As Long = 0
            Dim longTDSTCS As Long = 0
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(dtTaxDetails.Rows(0).Item("SalIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(dtTaxDetails.Rows(0).Item("HPIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(dtTaxDetails.Rows(0).Item("SpeculationProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(dtTaxDetails.Rows(0).Item("SpecifiedProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCG30").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(dtTaxDetails.Rows(0).Item("OthIncome").ToString)
            ' Row 10 adds ClubbingIncome to the OthIncome value by re-reading the cell written
            ' just above.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString) + Val(dtTaxDetails.Rows(0).Item("TaxableDividend").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
            ' Row 17 is IncomeAfterSetOff plus LTCGAfterSetOff. It is the only row compared with a
            ' tolerance in the loop below.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
            ' Row 20 takes the same text box as column 2, so its two columns always match and it
            ' is never flagged.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(dtTaxDetails.Rows(0).Item("TaxAftRelief").ToString)
            ' Sums claimed TCS amounts for this assessee and assessment year, doubling any single
            ' quote in strAY so it stays inside the SQL literal.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "' and TDSTCS='TCS'"
            ' SUM yields NULL when no rows match, which becomes 0. The query runs twice: once for
            ' the null test and once for the value. Val's Double result is rounded into a Long.
            longTDSTCS = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))

            ' TDS is the combined TDSTCS figure minus the TCS part, e.g. 50000 combined and 2000
            ' TCS gives 48000 in row 22 and 2000 in row 23.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TDSTCS")), 0, dtTaxDetails.Rows(0).Item("TDSTCS"))) - longTDSTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = longTDSTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid")), 0, dtTaxDetails.Rows(0).Item("AdvTaxPaid")))
            ' Row 25 is SAPaid plus TaxPaidBeforeSA. A blank TaxPaidBeforeSA adds 0 through Val.
            longTaxPaidBeforeSA = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPaid")), 0, dtTaxDetails.Rows(0).Item("SAPaid")))
            longTaxPaidBeforeSA = longTaxPaidBeforeSA + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = longTaxPaidBeforeSA
            Dim dblTaxOrRefund As Double = 0
            ' The sign of TaxOrRefund picks the row. A positive value goes to payable (row 27),
            ' and a negative one goes to refund (row 28) with its minus sign kept. Zero writes 0
            ' to both, e.g. -3500 gives row 27 = 0 and row 28 = -3500.
            dblTaxOrRefund = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOrRefund")), 0, dtTaxDetails.Rows(0).Item("TaxOrRefund")))

            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dblTaxOrRefund >= 0, dblTaxOrRefund, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dblTaxOrRefund <= 0, dblTaxOrRefund, 0)


        End If
        ' Column 2 is overwritten with column 1 whenever column 1 minus column 2 is below 10. This
        ' includes every case where column 2 is larger, e.g. 1005 vs 1000 or 900 vs 1000 both copy
        ' column 1. It runs even when dtTaxDetails had no row.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' Same rule for the refund row. Refunds are stored as negatives in column 1, so the
        ' difference is taken on signed values.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If
        Dim blnLeft As Boolean = False


        ' Checks rows 0 to NonEmptyRowCount-1, so rows past that count are never compared.
        For intCount = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            ' Row 17 is flagged only when the columns differ by more than 20 either way, e.g.
            ' 10000 vs 10015 or a gap of exactly 20 stays unflagged.
            If intCount = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intCount).BackColor = Color.Red
                    blnLeft = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intCount).BackColor = Color.Red
                    blnLeft = True
                End If
            Else
                ' Every other row is flagged on any difference after Val. This method only ever
                ' sets red and never resets a colour, so rows marked on an earlier call stay red.
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(intCount, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(intCount, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intCount).BackColor = Color.Red
                    blnLeft = True
                End If
            End If

        Next
        ' Sets the name label again with the same joined name used at the start.
        frmComputationDetails.lblName.Text = (Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text))
    End Sub

End Class
