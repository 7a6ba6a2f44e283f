' Fills frmComputationDetails with a side-by-side check of the return's computation and lists
' mismatches with the audit-report tables. Column 2 of the report sheet takes this form's totals,
' falling back to schedule sheet cells when a total is zero. Column 1 takes the first row of
' dtTaxDetails plus a TCS sum read from the database. Payable and refund figures that are close
' are then aligned, and rows whose columns still disagree are painted red. Form 3CD sums for
' intAssesseeNo and strAY are checked against Schedule OI cells on sprOI_Sheet1, and each
' shortfall adds a line to lblOthMsg.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub ComputationDetails()
        ' The detail form is shown and brought forward before its sheet is filled, so the values
        ' below appear on an already visible window.
        frmComputationDetails.lblName.Text = Trim(txtOrgName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()
        ' Each figure in column 2 uses the summary text box when its value is non-zero; otherwise
        ' it uses the schedule figure. A blank or non-numeric box gives Val 0, so it also takes
        ' the fallback.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPTotal.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If
        If Val(txtPGFromBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprSchBP_Sheet1.Cells(108, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(114, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(121, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If
        ' The capital-gain fallbacks read row 9 of the set-off sheet and change its sign. For
        ' example, if cell (9,3) holds 4000, report cell (5,2) becomes -4000 when txtSTCG15Per is
        ' zero.
        If Val(txtSTCG15Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(9, 3).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text)
        End If
        If Val(txtSTCG30Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(9, 4).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text)
        End If
        If Val(txtSTGCAppRate.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(9, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTGCAppRate.Text)
        End If
        If Val(txtLTCG15Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(9, 7).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG15Per.Text)
        End If
        If Val(txtLTCG20Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(9, 8).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text)
        End If
        ' Other-sources income falls back to txtIncomeFrmOthSrc rather than a sheet cell.
        If Val(txtOtherIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        End If
        ' Rows 11 to 28 of column 2 are copied straight from text boxes with no fallback. Row 19
        ' is not written here.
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

        Dim lngTDS As Long
        Dim dblTotal As Double
        Dim chk As Boolean
        Dim strOi As String
        Dim dt As DataTable
        Dim intRow As Short
        ' Column 1 is filled only when dtTaxDetails has at least one row, and only row 0 is read.
        ' With no rows, column 1 is left untouched, but the alignment and colouring below still
        ' run against it.
        If dtTaxDetails.Rows.Count > 0 Then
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
            ' Clubbing income is added on top of other income in the same cell. For example,
            ' OthIncome 8000 and ClubbingIncome 2000 give 10000 in (10,1).
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString) + Val(dtTaxDetails.Rows(0).Item("TaxableDividend").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
            ' Row 17 of column 1 is the sum of income after set-off and long-term gains after
            ' set-off, so it is compared with the single balance total in column 2.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
            ' Both columns of row 20 read txtLossesOfCrYear, so that row compares the text box
            ' with itself.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(dtTaxDetails.Rows(0).Item("TaxAftRelief").ToString)
            ' The TCS total is the sum of AmountClaimed over TDSDetails rows marked TCS for this
            ' assessee and year. The year text has its quotes doubled before it goes into the
            ' query.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "' and TDSTCS='TCS'"
            ' A SUM over no matching rows returns DBNull, which is mapped to 0. The result is
            ' stored in a Long, so any fraction is rounded.
            lngTDS = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, 0, Val(Getsqlvalue(strsql, Nothing)))
            ' The combined TDSTCS figure is split into two parts: TDS alone in row 22 and TCS in
            ' row 23. For example, TDSTCS 12000 with TCS 2000 gives 10000 and 2000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(dtTaxDetails.Rows(0).Item("TDSTCS").ToString) - lngTDS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = lngTDS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
            ' The variable lngTDS is reused here to hold self-assessment tax. It is the sum of
            ' SAPaid and TaxPaidBeforeSA and goes into row 25.
            lngTDS = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)
            lngTDS = lngTDS + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = lngTDS
            ' TaxOrRefund is signed. A positive value goes to payable (row 27), and a negative
            ' value is negated into refund (row 28). For example, -3500 gives 0 and 3500, and 0
            ' gives 0 in both rows.
            dblTotal = Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dblTotal >= 0, dblTotal, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dblTotal <= 0, -dblTotal, 0)
        End If
        ' Payable in column 2 is overwritten by column 1 whenever column 1 minus column 2 is below
        ' 10, negative differences included. With 1005 and 1000 the difference is 5, so column 2
        ' becomes 1005. With 1000 and 5000 the difference is -4000, so column 2 also becomes 1000.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' For refund, whichever column is smaller is raised to the larger one when they differ by
        ' less than 10. Equal values and gaps of 10 or more are left as they are.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) > Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) And Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) > Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) And Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value)
        End If

        ' The colouring pass runs after the alignment above, so adjusted payable and refund rows
        ' are no longer flagged.
        chk = False
        ' Only rows up to NonEmptyRowCount are checked. Row 17 is red only when the columns differ
        ' by more than 20 in either direction. Every other row is red on any difference between
        ' the Val of its two cells.
        For intRow = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            If intRow = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intRow).BackColor = Color.Red
                    chk = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intRow).BackColor = Color.Red
                    chk = True
                End If
            ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(intRow, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(intRow, 2).Value) Then
                frmComputationDetails.sprComputationReport_Sheet1.Rows(intRow).BackColor = Color.Red
                chk = True
            End If
        Next intRow
        ' Each check below sums a Form 3CD figure for this assessee and year and appends a "#."
        ' line when the matching Schedule OI cell in column 4 holds less. A SUM with no rows gives
        ' DBNull; its ToString is empty, so Val turns it into 0.
        strSql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        lngTDS = Val(Getsqlvalue(strSql, Nothing).ToString)
        If Val(sprOI_Sheet1.Cells(54, 4).Value) < lngTDS Then
            strOi = strOi & "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " & lngTDS.ToString & " and Schedule OI 8(a) Rs. " & sprOI_Sheet1.Cells(54, 4).Text + vbNewLine
        End If
        strSql = "Select Amount From Form3CDSection43B Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "' And Clause ='26Bb'"
        lngTDS = Val(Getsqlvalue(strSql, Nothing).ToString)
        ' This check reads a single Amount for clause 26Bb instead of a sum, so only the first row
        ' returned is used.
        If Val(sprOI_Sheet1.Cells(89, 4).Value) < lngTDS Then
            strOi = strOi & "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " & lngTDS.ToString & " and Schedule OI 11(h) Rs. " & sprOI_Sheet1.Cells(89, 4).Text + vbNewLine
        End If
        strSql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        lngTDS = Val(Getsqlvalue(strSql, Nothing).ToString)
        ' Here the Schedule OI cell is compared with 30% of the summed payments, not the full sum.
        ' For example, payments of 50000 give 15000, and a message is added if cell (54,4) is
        ' below 15000. The same cell is also tested against the full sum in the first check.
        If Val(sprOI_Sheet1.Cells(54, 4).Value) < (lngTDS * 0.3) Then
            strOi = strOi & "#. Audit Report Form 3CD 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " & (lngTDS * 0.3).ToString & " and Schedule OI 8A(b) Rs. " & sprOI_Sheet1.Cells(54, 4).Text + vbNewLine
        End If
        strSql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        lngTDS = Val(Getsqlvalue(strSql, Nothing).ToString)
        If Val(sprOI_Sheet1.Cells(52, 4).Value) < lngTDS Then
            strOi = strOi & "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " & lngTDS.ToString & " and Schedule OI Sr.No 7 Rs. " & sprOI_Sheet1.Cells(52, 4).Text + vbNewLine
        End If
        ' Employee contributions are totalled in code rather than by SQL, because each row's
        ' lateness has to be judged from its two dates.
        strSql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        dt = GetTable(strSql)
        lngTDS = 0
        For i = 0 To dt.Rows.Count - 1
            ' A row counts when it was paid after its due date. A row whose dates do not both
            ' parse as dates is counted in full. For example, rows of 3000 paid late, 2000 paid on
            ' time and 1000 with a blank date total 4000.
            If IsDate(dt.Rows(i).Item("ActualDateOfPayment").ToString) = True And IsDate(dt.Rows(i).Item("DueDateForPayment").ToString) = True Then
                If CDate(dt.Rows(i).Item("ActualDateOfPayment").ToString) > CDate(dt.Rows(i).Item("DueDateForPayment").ToString) Then
                    lngTDS = lngTDS + CDbl(dt.Rows(i).Item("SumReceived").ToString)
                End If
            Else
                lngTDS = lngTDS + CDbl(dt.Rows(i).Item("SumReceived").ToString)
            End If
        Next i
        If Val(sprOI_Sheet1.Cells(28, 4).Value) < lngTDS Then
            strOi = strOi & "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " & lngTDS.ToString & " and Schedule OI Sr.No 6(k) Rs. " & sprOI_Sheet1.Cells(28, 4).Text + vbNewLine
        End If

        ' The loop's total is compared with OI cell (28,4) above. lngTDS is then reset by each
        ' later query, so the checks do not add up.
        strSql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        lngTDS = Val(Getsqlvalue(strSql, Nothing).ToString)
        If Val(sprOI_Sheet1.Cells(67, 4).Value) < lngTDS Then
            strOi = strOi & "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " & lngTDS.ToString & " and Schedule OI Sr.No 9(b) Rs. " & sprOI_Sheet1.Cells(67, 4).Text + vbNewLine
        End If

        ' Clause 21e is read from a single field of Form3CDMain rather than summed.
        strSql = "Select txt21e From Form3CDMain Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        lngTDS = Val(Getsqlvalue(strSql, Nothing).ToString)
        If Val(sprOI_Sheet1.Cells(68, 4).Value) < lngTDS Then
            strOi = strOi & "#. Audit Report Form 3CD Clause 21e Amount Rs. " & lngTDS.ToString & " and Schedule OI Sr.No 9(c) Rs. " & sprOI_Sheet1.Cells(68, 4).Text + vbNewLine
        End If

        strSql = "Select sum(AmountInadmissible) From Form3CDAmountInadmissible40b40ba Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        lngTDS = Val(Getsqlvalue(strSql, Nothing).ToString)
        If Val(sprOI_Sheet1.Cells(61, 4).Value) < lngTDS Then
            strOi = strOi & "#. Audit Report Form 3CD Clause 21C (Amount Inadmissible) Amount Rs. " & lngTDS.ToString & " and Schedule OI Sr.No 8(h) Rs. " & sprOI_Sheet1.Cells(61, 4).Text + vbNewLine
        End If

        ' Each message line ends with vbNewLine. When no check finds a shortfall, the label is
        ' given an empty string.
        frmComputationDetails.lblOthMsg.Text = strOi
    End Sub
End Class
