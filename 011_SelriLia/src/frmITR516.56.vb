' Fills a two-column comparison report on frmComputationDetails and highlights rows where the two
' columns disagree. Column 2 is built from this form's text boxes; when a box reads zero, the
' value comes from a fixed cell of sprSchBP_Sheet1 or sprCGSetOffLOsses_Sheet1 or from another box
' instead. Column 1 is built from the first row of dtTaxDetails plus one aggregate query on
' TDSDetails. Small gaps in the payable and refund rows are then closed, and every remaining
' mismatch paints its row red. The method reads dtTaxDetails, intAssesseeNo and strAY as they are
' when it is called, so these must already hold the current assessee's data.
Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Partial Public Class frmITR516
    Inherits Form

    ''' <summary>
    ''' The report form is shown before it is filled, so the user watches the cells update. Column 2
    ''' is always written first, and column 1 is then overwritten only when dtTaxDetails has at
    ''' least one row.
    ''' </summary>
    Private Sub ComputationDetails()
        frmComputationDetails.lblName.Text = Trim(txtOrgName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()
        ' Each of these If blocks treats a zero in the primary text box as "not entered" and falls
        ' back to a second source. A box holding a real zero therefore shows the fallback value.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPTotal.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If
        If Val(txtPGFromBusiness.Text) = 0 Then
            ' The fallback reads the computed cell in column 5 of the business-profit sheet, at a
            ' fixed row (65, 70 or 77) for each of the three business lines.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprSchBP_Sheet1.Cells(65, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(70, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(77, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If
        If Val(txtSTCG15Per.Text) = 0 Then
            ' Row 7 of the capital-gains set-off sheet holds figures with the opposite sign, so
            ' they are negated. For example, a cell value of -4000 is reported as 4000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = -(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text)
        End If
        If Val(txtSTCG30Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = -(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text)
        End If
        If Val(txtSTGCAppRate.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = -(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTGCAppRate.Text)
        End If
        If Val(txtLTCG15Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = -(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG15Per.Text)
        End If
        If Val(txtLTCG20Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = -(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text)
        End If
        If Val(txtOtherIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        End If
        ' From here on, column 2 is copied from the text boxes with no fallback, and Val turns an
        ' empty or non-numeric box into 0.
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
        Dim db As Boolean
        ' When dtTaxDetails is empty, column 1 keeps whatever it held before, and the
        ' reconciliation and highlighting below still run against those older values.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim lngTCSTotal As Long = 0
            ' Column 1 is filled from the first row only. IIf with IsDBNull maps a database null
            ' to 0 before Val converts it.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SalIncome")), 0, dtTaxDetails.Rows(0)("SalIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("HPIncome")), 0, dtTaxDetails.Rows(0)("HPIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("BussIncome")), 0, dtTaxDetails.Rows(0)("BussIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SpeculationProfit")), 0, dtTaxDetails.Rows(0)("SpeculationProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SpecifiedProfit")), 0, dtTaxDetails.Rows(0)("SpecifiedProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCG111A")), 0, dtTaxDetails.Rows(0)("STCG111A")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCG30")), 0, dtTaxDetails.Rows(0)("STCG30")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCGOther")), 0, dtTaxDetails.Rows(0)("STCGOther")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCG10")), 0, dtTaxDetails.Rows(0)("LTCG10")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCG20")), 0, dtTaxDetails.Rows(0)("LTCG20")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("OthIncome")), 0, dtTaxDetails.Rows(0)("OthIncome")))
            ' Row 10 holds OthIncome plus ClubbingIncome. For example, 12000 and 3000 give 15000,
            ' which is then compared with the single other-income figure in column 2.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("ClubbingIncome")), 0, dtTaxDetails.Rows(0)("ClubbingIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("RaceHorsesProfit")), 0, dtTaxDetails.Rows(0)("RaceHorsesProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal")), 0, dtTaxDetails.Rows(0)("DeductibleAmtTotal")))
            ' These two fields skip the IsDBNull guard. A null becomes an empty string through
            ' ToString, and Val of an empty string is 0, so the sum still works.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriIncome")), 0, dtTaxDetails.Rows(0)("AgriIncome")))
            ' Row 20 takes both columns from the same text box, so the two cells always match and
            ' the row is never highlighted.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxAftRelief")), 0, dtTaxDetails.Rows(0)("TaxAftRelief")))
            ' Sums AmountClaimed over the TCS rows of TDSDetails for the current assessee and
            ' assessment year.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "' and TDSTCS='TCS'"
            ' A null sum (no matching rows) becomes 0. The query runs a second time to fetch the
            ' value once it is known not to be null.
            lngTCSTotal = CLng(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing))))
            ' The stored TDSTCS field is a combined figure, so the TCS total is subtracted to
            ' leave TDS alone. For example, 5000 combined with 1200 TCS gives 3800 here and 1200
            ' in row 23.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TDSTCS")), 0, dtTaxDetails.Rows(0)("TDSTCS"))) - lngTCSTotal
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = lngTCSTotal
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("AdvTaxPaid")), 0, dtTaxDetails.Rows(0)("AdvTaxPaid")))
            Dim TaxPaidBeforeSA As Long = CLng(Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SAPaid")), 0, dtTaxDetails.Rows(0)("SAPaid"))))
            ' Row 25 adds TaxPaidBeforeSA to SAPaid. A null field turns into an empty string,
            ' which Val reads as 0, so it adds nothing.
            TaxPaidBeforeSA = TaxPaidBeforeSA + IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = TaxPaidBeforeSA
            Dim strTaxOrRefund As Double = 0
            ' TaxOrRefund is a single signed figure that is split across two rows. A positive
            ' value goes to payable in row 27. A negative value goes to refund in row 28 as a
            ' positive amount. For example, -750 gives 0 payable and 750 refund, and 0 puts 0 in
            ' both rows.
            strTaxOrRefund = Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(strTaxOrRefund >= 0, strTaxOrRefund, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(strTaxOrRefund <= 0, -(strTaxOrRefund), 0)
        End If
        ' Payable figures less than 10 apart are treated as equal, and column 1's value is copied
        ' over column 2 so the row is not flagged. For example, 1003 stored and 995 entered differ
        ' by 8, so column 2 becomes 1003.
        If Abs(Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value)) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' For refunds, whichever column is larger by less than 10 overwrites the smaller one. For
        ' example, column 1 at 500 and column 2 at 493 makes column 2 equal 500, while 493 against
        ' 500 the other way round sets column 1 to 500.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) > Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) And _
            Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) > Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) And _
                   Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value)
        End If
        db = False
        ' Only the first NonEmptyRowCount rows are checked. A row turns red when its two columns
        ' differ, and db is set to True when any row is flagged.
        For i As Int16 = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            ' Row 17 gets a tolerance of 20 in either direction instead of an exact match. For
            ' example, 10020 against 10000 passes, while 10021 against 10000 turns red.
            If i = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    db = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    db = True
                End If
                ' Skips the exact comparison below, so a row 17 gap of 20 or less is never
                ' flagged.
                Continue For
            End If
            ' Every other row must match exactly after Val conversion. Payable and refund gaps
            ' under 10 were already closed above, so only larger gaps reach here.
            If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 2).Value) Then
                frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                db = True
            End If
        Next
    End Sub

End Class
