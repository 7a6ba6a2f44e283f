' Fills the frmComputationDetails report so each figure computed on this form can be compared side
' by side with the figures held for the assessee, then lists schedules that look unfilled and
' audit-report amounts that exceed Schedule OI. Column 2 of each report row takes a value from
' this form's text boxes, falling back to set-off or schedule cells when the box is zero. Column 1
' comes from the first row of dtTaxDetails plus TDSDetails totals. Rows whose two columns disagree
' are painted red. Several Form3CD tables are then queried for this assessee and assessment year,
' and their totals are checked against Schedule OI cells. All findings are gathered into one
' message that ends up in lblOthMsg.
Partial Public Class frmITR6_19
    Inherits Form

    Private Sub ComputationDetails()

        ' The report form is shown and brought forward before any cell is written, so the values
        ' below appear on an already visible sheet.
        frmComputationDetails.lblName.Text = Trim(txtAssesseeName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()

        ' Rows 1 to 9 of column 2 follow one pattern: a nonzero text box wins, and a zero box
        ' falls back to the business or capital-gains schedule and set-off sheets on this form.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If

        ' When the box is zero, a non-negative total in cell (105,5) of Schedule BP is used as it
        ' is. A negative total is replaced by the negated BP set-off cell (8,3); for example, 4000
        ' in that cell reports -4000.
        If Val(txtPGFromBusiness.Text) = 0 Then
            If Val(sprSchBP_Sheet1.Cells(105, 5).Value) >= 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprSchBP_Sheet1.Cells(105, 5).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = -Val(sprBPSetOff_Sheet1.Cells(8, 3).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If


        ' Cell (105,5) holds the business result and (111,5) the speculative one. If both are
        ' negative, the speculative loss is shown. If business is negative and speculative is
        ' positive, the set-off figure at (4,4) is shown. Every other case, including speculative
        ' exactly zero or business non-negative, shows cell (111,5).
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            If Val(sprSchBP_Sheet1.Cells(105, 5).Value) < 0 And Val(sprSchBP_Sheet1.Cells(111, 5).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(111, 5).Value)
            ElseIf Val(sprSchBP_Sheet1.Cells(105, 5).Value) < 0 And Val(sprSchBP_Sheet1.Cells(111, 5).Value) > 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(111, 5).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If

        ' A negative business result makes this row take the set-off figure at (5,4) instead of
        ' the Schedule BP total at (118,5).
        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            If Val(sprSchBP_Sheet1.Cells(105, 5).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprBPSetOff_Sheet1.Cells(5, 4).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(118, 5).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If

        ' Each capital-gains row with a zero text box shows the negated row-9 cell of the set-off
        ' sheet; for example, 2500 at (9,3) becomes -2500 here.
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

        ' Rows 10 to 28 of column 2 are copied straight from the text boxes. Row 16 adds the
        ' Chapter VI-A and 10A deductions together, for example 15000 + 5000 = 20000. Row 19 is
        ' left untouched.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = Val(txtIncSplRate.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtRaceHorseIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(13, 2).Value = Val(txtLossesOfCurrentYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(14, 2).Value = Val(txtGrossTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(15, 2).Value = Val(txtSplIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtDeductionChapVIA.Text) + Val(txtDeduction10A.Text)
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

        ' sngTCSAmount is first the TCS total and is later reused for each audit-report total.
        ' Being Long, it rounds every fractional Val result to a whole number.
        Dim sngTCSAmount As Long = 0
        Dim sngTDSAmount As Long = 0
        Dim sngTaxOrRefund As Double = 0

        ' Column 1 is filled only when dtTaxDetails has at least one row, and only its first row
        ' is read. A DBNull field is treated as 0.
        If dtTaxDetails.Rows.Count > 0 Then

            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SalIncome")) = True, 0, dtTaxDetails.Rows(0).Item("SalIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("HPIncome")) = True, 0, dtTaxDetails.Rows(0).Item("HPIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("BussIncome")) = True, 0, dtTaxDetails.Rows(0).Item("BussIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SpeculationProfit")) = True, 0, dtTaxDetails.Rows(0).Item("SpeculationProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SpecifiedProfit")) = True, 0, dtTaxDetails.Rows(0).Item("SpecifiedProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("STCG111A")) = True, 0, dtTaxDetails.Rows(0).Item("STCG111A")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("STCG30")) = True, 0, dtTaxDetails.Rows(0).Item("STCG30")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("STCGOther")) = True, 0, dtTaxDetails.Rows(0).Item("STCGOther")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("LTCG10")) = True, 0, dtTaxDetails.Rows(0).Item("LTCG10")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("LTCG20")) = True, 0, dtTaxDetails.Rows(0).Item("LTCG20")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("OthIncome")) = True, 0, dtTaxDetails.Rows(0).Item("OthIncome")))
            ' Clubbing income is added onto the other-income figure already written to row 10, so
            ' this line must stay after the line above.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("ClubbingIncome")) = True, 0, dtTaxDetails.Rows(0).Item("ClubbingIncome")))

            ' Row 11 reads the same text box in both columns, so it always matches.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(txtIncSplRate.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("RaceHorsesProfit")) = True, 0, dtTaxDetails.Rows(0).Item("RaceHorsesProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal")) = True, 0, dtTaxDetails.Rows(0).Item("DeductibleAmtTotal")))
            ' Row 17 is the income after set-off plus the long-term capital gains after set-off.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriIncome")) = True, 0, dtTaxDetails.Rows(0).Item("AgriIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxAftRelief")) = True, 0, dtTaxDetails.Rows(0).Item("TaxAftRelief")))

            ' The TCS total is the sum of AmountClaimed over TDSDetails rows marked TCS for this
            ' assessee and year. A sum over no rows comes back as DBNull, which becomes 0.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo & " And AY='" & strAY & "' and TDSTCS='TCS'"
            sngTCSAmount = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, 0, Val(Getsqlvalue(strsql, Nothing)))

            ' The combined TDSTCS figure has the TCS total removed to give TDS alone; for example,
            ' 5000 combined with 1200 TCS reports 3800.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TDSTCS")) = True, 0, dtTaxDetails.Rows(0).Item("TDSTCS"))) - sngTCSAmount

            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = sngTCSAmount
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid")) = True, 0, dtTaxDetails.Rows(0).Item("AdvTaxPaid")))
            ' Self-assessment tax shown in row 25 is SAPaid plus TaxPaidBeforeSA.
            sngTDSAmount = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPaid")) = True, 0, dtTaxDetails.Rows(0).Item("SAPaid")))
            sngTDSAmount = sngTDSAmount + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) = True, 0, Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = sngTDSAmount

            ' The sign of TaxOrRefund picks the row. For example, 500 puts 500 in row 27 (payable)
            ' and 0 in row 28. A value of -300 puts 0 in row 27 and -300 in row 28, and zero puts
            ' 0 in both.
            sngTaxOrRefund = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOrRefund")) = True, 0, dtTaxDetails.Rows(0).Item("TaxOrRefund")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(sngTaxOrRefund >= 0, sngTaxOrRefund, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(sngTaxOrRefund <= 0, sngTaxOrRefund, 0)
        End If
        ' If column 1 exceeds column 2 by less than 10, column 2 is overwritten with column 1 so
        ' the rows match. For example, 1000 against 995 sets column 2 to 1000. When column 2 is
        ' the larger value the difference is negative, so it is also overwritten; for example, 0
        ' against 500 sets column 2 to 0.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If

        ' Each used row is painted red when its two columns differ at all. Row 17 instead allows a
        ' gap of up to 20 either way, so 1000 against 1015 stays unmarked while 1000 against 1021
        ' turns red.
        For i As Short = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            If i = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                End If
            Else
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                End If
            End If
        Next i
        ' The message starts with the exempt income total, followed by each schedule judged to
        ' have no data.
        Dim str As String = "Total Exempt Income Rs. " & (Val(txtISchEITotal.Text)).ToString & vbNewLine & vbNewLine
        str = str & "List of Schedule not filled......" & vbNewLine & vbNewLine
        Dim ctr As Int16 = 0

        ' Schedule UD counts as filled if any used row has a nonzero value in column 1 or column
        ' 3. ctr is a flag that is set once and never cleared inside the loop.
        For i As Short = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            If (Val(sprSchUD_Sheet1.Cells(i, 1).Value) <> 0 Or Val(sprSchUD_Sheet1.Cells(i, 3).Value) <> 0) Then
                ctr = 1
            End If
        Next
        If ctr = 0 Then str = str & "# Schedule UD: Unabsorbed Depreciation and Allowance under section 35(4)." & vbNewLine & vbNewLine

        If sprSch10AA_Sheet1.NonEmptyRowCount = 0 Then
            str = str & "# Schedule 10AA: Deduction under section 10A & 10AA." & vbNewLine & vbNewLine
        End If


        ctr = 0
        ' Schedule DDT and, below, Schedule BBS count as filled when any used column has a nonzero
        ' value in row 9. ctr is reset before each check so an earlier result does not carry over.
        For i As Short = 0 To sprDDT_Sheet1.NonEmptyColumnCount - 1
            If Val(sprDDT_Sheet1.Cells(9, i).Value) <> 0 Then
                ctr = 1
            End If
        Next
        If ctr = 0 Then str = str & "# Schedule DDT: Dividend Distribution Tax Payment." & vbNewLine

        ctr = 0
        For i As Short = 0 To sprBBS_Sheet1.NonEmptyColumnCount - 1
            If Val(sprBBS_Sheet1.Cells(9, i).Value) <> 0 Then
                ctr = 1
            End If
        Next
        If ctr = 0 Then str = str & "# Schedule BBS: Details of tax on distributed income of a domestic company on buy back of shares, not listed on stock exchange." & vbNewLine & vbNewLine

        ' FSI and TR are reported together only when both sheets are empty.
        If sprITR2SchdFSI_Sheet1.NonEmptyRowCount = 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount = 0 Then
            str = str & "# Schedule FSI and TR: Details of Income from outside India and tax relief." & vbNewLine & vbNewLine
        End If

        If sprPTI_Sheet1.NonEmptyRowCount = 0 Then
            str = str & "# Schedule PTI: Pass Through Income details from business trust or investment fund as per section 115UA, 115UB." & vbNewLine & vbNewLine
        End If

        ' Schedule FA is listed only when all ten foreign-asset sheets have no used rows.
        If sprSchITR2FAA_Sheet1.NonEmptyRowCount = 0 And sprSchITR2FA2_Sheet1.NonEmptyRowCount = 0 And sprSchITR2FA3_Sheet1.NonEmptyRowCount = 0 And sprSchITR2FA4_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAB_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAC_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAD_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAE_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAF_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAG_Sheet1.NonEmptyRowCount = 0 Then
            str = str & "# Schedule FA: Details of foreign assets." & vbNewLine & vbNewLine
        End If

        If sprGST_Sheet1.NonEmptyRowCount = 0 Then
            str = str & "# Schedule GST: GST Details." & vbNewLine & vbNewLine
        End If

        ' Schedule FD is listed only when all four foreign-currency amounts are zero.
        If Val(txtCapitalPayments.Text) = 0 And Val(txtRevenuePayments.Text) = 0 And Val(txtCapitalReceipts.Text) = 0 And Val(txtRevenueReceipts.Text) = 0 Then
            str = str & "# Schedule FD: Break-up of payments/receipts in Foreign currency." & vbNewLine & vbNewLine
        End If

        If dtScheduleSH_AL.Rows.Count = 0 Then
            str = str & "# Schedule SH and AL: Shareholding of Unlisted company and Assets and Liabilities." & vbNewLine & vbNewLine
        End If

        ' Each audit check from here on follows the same pattern. A Form3CD total for this
        ' assessee and year is fetched into sngTCSAmount, and a line is added only when the
        ' matching Schedule OI cell in column 4 is smaller. Equal or larger OI values produce
        ' nothing.
        strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" & intAssesseeNo & " And AY ='" & strAY & "'"
        sngTCSAmount = Val(Getsqlvalue(strsql, Nothing).ToString)

        If Val(sprOI_Sheet1.Cells(54, 4).Value) < sngTCSAmount Then
            str = str & "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " & sngTCSAmount.ToString & " and Schedule OI 8(a) Rs. " & sprOI_Sheet1.Cells(54, 4).Text & vbNewLine
        End If

        ' This reads only one Amount, from the clause 26Bb row, rather than summing.
        strsql = "Select Amount From Form3CDSection43B Where AssesseeNo=" & intAssesseeNo & " And AY ='" & strAY & "' And Clause ='26Bb'"
        sngTCSAmount = Val(Getsqlvalue(strsql, Nothing).ToString)
        If Val(sprOI_Sheet1.Cells(89, 4).Value) < sngTCSAmount Then
            str = str & "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " & sngTCSAmount.ToString & " and Schedule OI 11(h) Rs. " & sprOI_Sheet1.Cells(89, 4).Text & vbNewLine
        End If

        strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" & intAssesseeNo & " And AY ='" & strAY & "'"
        sngTCSAmount = Val(Getsqlvalue(strsql, Nothing).ToString)
        ' The OI cell is compared with 30 percent of the payments; for example, 10000 in payments
        ' needs at least 3000 in OI 8A(b).
        If Val(sprOI_Sheet1.Cells(55, 4).Value) < sngTCSAmount * 0.3 Then
            str = str & "#. Audit Report Form 3CD Clause 21BiiA 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " & (sngTCSAmount * 0.3).ToString & " and Schedule OI 8A(b) Rs. " & sprOI_Sheet1.Cells(55, 4).Text & vbNewLine
        End If

        strsql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" & intAssesseeNo & " And AY ='" & strAY & "'"
        sngTCSAmount = Val(Getsqlvalue(strsql, Nothing).ToString)
        If Val(sprOI_Sheet1.Cells(52, 4).Value) < sngTCSAmount Then
            str = str & "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " & sngTCSAmount.ToString & " and Schedule OI Sr.No 7 Rs. " & sprOI_Sheet1.Cells(52, 4).Text & vbNewLine
        End If

        ' Employee contributions count as late when the actual payment date falls after the due
        ' date, for example a due date of the 15th and payment on the 20th. A row where either
        ' date does not parse is counted too. A SumReceived that CDbl cannot convert raises an
        ' exception.
        strsql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" & intAssesseeNo & " And AY ='" & strAY & "'"
        Dim dtTemp As DataTable = GetTable(strsql)
        sngTCSAmount = 0
        For i = 0 To dtTemp.Rows.Count - 1
            If IsDate(dtTemp.Rows(i).Item("ActualDateOfPayment").ToString) And IsDate(dtTemp.Rows(i).Item("DueDateForPayment").ToString) Then
                If CDate(dtTemp.Rows(i).Item("ActualDateOfPayment").ToString) > CDate(dtTemp.Rows(i).Item("DueDateForPayment").ToString) Then
                    sngTCSAmount = sngTCSAmount + CDbl(dtTemp.Rows(i).Item("SumReceived").ToString)
                End If
            Else
                sngTCSAmount = sngTCSAmount + CDbl(dtTemp.Rows(i).Item("SumReceived").ToString)
            End If
        Next
        ' The late-contribution total is compared with Schedule OI 6(k) at row 28.
        If Val(sprOI_Sheet1.Cells(28, 4).Value) < sngTCSAmount Then
            str = str & "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " & sngTCSAmount.ToString & " and Schedule OI Sr.No 6(k) Rs. " & sprOI_Sheet1.Cells(28, 4).Text & vbNewLine
        End If

        strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" & intAssesseeNo & " And AY ='" & strAY & "'"
        sngTCSAmount = Val(Getsqlvalue(strsql, Nothing).ToString)
        If Val(sprOI_Sheet1.Cells(67, 4).Value) < sngTCSAmount Then
            str = str & "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " & sngTCSAmount.ToString & " and Schedule OI Sr.No 9(b) Rs. " & sprOI_Sheet1.Cells(67, 4).Text & vbNewLine
        End If
        ' The clause 21e amount is a single field of Form3CDMain rather than a sum.
        strsql = "Select txt21e From Form3CDMain Where AssesseeNo=" & intAssesseeNo & " And AY ='" & strAY & "'"
        sngTCSAmount = Val(Getsqlvalue(strsql, Nothing).ToString)
        If Val(sprOI_Sheet1.Cells(68, 4).Value) < sngTCSAmount Then
            str = str & "#. Audit Report Form 3CD Clause 21e Amount Rs. " & sngTCSAmount.ToString & " and Schedule OI Sr.No 9(c) Rs. " & sprOI_Sheet1.Cells(68, 4).Text & vbNewLine
        End If


        ' The whole message is placed in the label once every check has run, replacing any earlier
        ' text.
        frmComputationDetails.lblOthMsg.Text = str

    End Sub
End Class
