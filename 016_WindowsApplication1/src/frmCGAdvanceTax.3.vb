' Computes five installment shortfall amounts and matching 234C interest figures for capital-gains
' advance tax, and returns them through the ByRef arguments of CalculateCGShortFall. The breakup
' grid is first filled by LoadCGBreakup and topped up with dividend and winnings amounts. The
' total tax is then picked from frmTaxDetail, and brought-forward loss rows are read from BfLosses
' and BfLossesSetOff. From these it derives the tax on total income that remains after the
' grossed-up capital-gain tax. An adjustable capital-gain figure goes into grid column 9, and
' installments 0 to 4 are then walked under company, non-company-from-2017-18 or older non-company
' rules. Class-level dblShortFall1 to dblShortFall5 carry values from one installment to the next,
' so the loop order matters.
Imports BriteRex.API21
Partial Public Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' blnCompany and strAY pick the rule set. dblSCPercentRate is a fraction, because it is
    ''' multiplied directly (0.1 adds 10%). dblShort1 to dblShort5 receive rounded shortfalls and
    ''' dbl234C1 to dbl234C5 the interest. In the older non-company branch only slots 1 to 4 are
    ''' assigned, so dblShort5 and dbl234C5 keep whatever value the caller passed in.
    ''' </summary>
    Public Sub CalculateCGShortFall(ByVal blnCompany As Boolean, ByVal blnSCApplicable As Boolean, ByVal dblSCPercentRate As Double, ByRef dblShort1 As Double, ByRef dblShort2 As Double, ByRef dblShort3 As Double, ByRef dblShort4 As Double, ByRef dblShort5 As Double, ByRef dbl234C1 As Double, ByRef dbl234C2 As Double, ByRef dbl234C3 As Double, ByRef dbl234C4 As Double, ByRef dbl234C5 As Double)
        Dim I As Int16
        Dim dblTotAdvanceTax As Double
        Dim dblCapitalGainUSON As Double

        ' Runs before anything else, so the additions below build on what LoadCGBreakup leaves in
        ' sprCapitalGainBreakUp_Sheet1. Every later step reads that grid.
        LoadCGBreakup()

        ' Rows 1 to 5 of the grid line up with the five amounts dbl1605, dbl1609, dbl1612, dbl1603
        ' and dbl3103 read after LoadDividend. The 115BBDA test comes first, so when both
        ' frmTaxDetail values are positive only column 1 is topped up.
        If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then

            LoadDividend()

            sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value) + dbl1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 1).Value) + dbl1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value) + dbl1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value) + dbl1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value) + dbl3103

        ElseIf Val(frmTaxDetail.dblDiv2021) > 0 Then

            ' Reached only when the 115BBDA amount is not positive; the same five amounts then go
            ' into column 4 instead of column 1.
            LoadDividend()

            sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value) + dbl1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value) + dbl1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value) + dbl1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + dbl1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value) + dbl3103

        End If


        ' strAY is compared as text. This orders the year labels correctly only because they all
        ' share the fixed "YYYY-YY" shape, so "2022-23" sorts after "2021-22". The winnings
        ' amounts land in column 5.
        If Val(dtTaxDetails.Rows(0)("CasualIncome").ToString) > 0 And strAY >= "2022-23" Then

            LoadWinningLot()

            sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value) + dblWin1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value) + dblWin1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value) + dblWin1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value) + dblWin1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value) + dblWin3103

        End If


        ' Adds the dblWin values into column 5 without calling LoadWinningLot again, so it uses
        ' whatever those fields currently hold.
        If Val(dtTaxDetails.Rows(0)("TaxBeforeDet").ToString) > 0 And strAY >= "2023-24" Then

            sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value) + dblWin1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value) + dblWin1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value) + dblWin1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value) + dblWin1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value) + dblWin3103

        End If


        ' Writes the 0.3 factor into column 14 for every non-empty row except row 0. When the grid
        ' has one non-empty row or none, the upper bound is 0 or less and the loop body never
        ' runs.
        For I = 1 To sprCapitalGainBreakUp_Sheet1.NonEmptyRowCount - 1
            sprCapitalGainBreakUp_Sheet1.Cells(I, 14).Value = 0.3
        Next

        Dim dblInterestTax As Double
        Dim dblTotalTax As Double
        Dim dblTotalTaxEx As Double
        Dim dblBeforeSetOffSTCG30 As Double
        Dim dblBeforeSetOffSTCG15 As Double
        Dim dblSetOff As Double
        Dim dblTDSAmount As Double

        ' Uses the 44AD-specific tax pair only for non-companies, when the 44AD after-TDS figure
        ' differs from the ordinary one and either that figure or dbl44ADIncomeForInterest is
        ' positive. Otherwise the ordinary after-TDS tax and row 4 of sprTaxDetails are used. The
        ' same test is repeated at the adjustable-income step.
        If (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) <> Val(frmTaxDetail.txtTaxAftTDS.Text)) And (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) > 0 Or frmTaxDetail.dbl44ADIncomeForInterest > 0) And Not blnCompany Then
            dblTotalTax = Val(frmTaxDetail.txtTaxAfterTDS44AD.Text)
            dblTotalTaxEx = Val(frmTaxDetail.txtTaxExcluding44AD.Text)
        Else
            dblTotalTax = Val(frmTaxDetail.txtTaxAftTDS.Text)
            dblTotalTaxEx = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(4, 2).Value)
        End If

        dblTotalTax = dblTotalTax
        ' These five are not declared in this method, so they persist between calls. They must be
        ' zeroed before the installment loop, which reads dblShortFall4 while handling later
        ' installments.
        dblShortFall1 = 0

        dblShortFall2 = 0

        dblShortFall3 = 0

        dblShortFall4 = 0

        dblShortFall5 = 0


        ' Lets pending window messages be processed before the database reads start.
        Application.DoEvents()

        Dim dbl23500STCG30 As Double
        Dim dbl23500STCG15 As Double
        Dim dt As DataTable

        dbl23500STCG30 = 0
        dbl23500STCG15 = 0

        ' Doubling backslashes and single quotes keeps strAY a literal inside the quoted SQL
        ' value. When no row matches, both totals stay 0.
        StrSql = "Select LTCG10,LTCG20,STCG15,STCG30,STCGOther From BfLosses Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' Despite the names, dbl23500STCG30 holds LTCG10 plus LTCG20, and dbl23500STCG15 holds
            ' the three STCG columns. Later code only ever uses their sum, so the split does not
            ' affect results.
            dbl23500STCG30 = Val(dt.Rows(0).Item("LTCG10").ToString) + Val(dt.Rows(0).Item("LTCG20").ToString)
            dbl23500STCG15 = Val(dt.Rows(0).Item("STCG15").ToString) + Val(dt.Rows(0).Item("STCG30").ToString) + Val(dt.Rows(0).Item("STCGOther").ToString)
        Else
            dbl23500STCG30 = 0
            dbl23500STCG15 = 0
        End If

        Dim dblTaxableCGIncome As Double
        Dim dblShortBefore234C As Double
        Dim dblINcomeTaxSubjectToNormalRates As Double
        Dim dblShortFallTaxOnTotalIncome As Double
        Dim dblShortFallInterestOnTotalIncome As Double

        dblShortFallTaxOnTotalIncome = 0
        dblTaxableCGIncome = 0
        dblShortBefore234C = 0

        ' Read from cell (0,1) of frmTaxDetail's rebate grid. It is subtracted from dblTotalTaxEx
        ' in several of the adjustable-income formulas below.
        dblShortFallInterestOnTotalIncome = Val(frmTaxDetail.sprRebate_Sheet1.Cells(0, 1).Value)

        ' Row 6 of the breakup grid holds the totals. A negative column 6 total forces taxable
        ' capital-gain income to 0; otherwise column 7 is used.
        dblBeforeSetOffSTCG30 = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 6).Value)

        If dblBeforeSetOffSTCG30 < 0 Then
            dblTaxableCGIncome = 0
        Else
            dblTaxableCGIncome = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 7).Value)
        End If

        Dim dbl10And20LTCGSetOff As Double
        Dim dbl15And30STCGSetOff As Double
        Dim dblCG10LTCGLTCG As Double
        Dim dblCG11LTCGSTCG As Double
        Dim dblCG12STCGOther As Double
        Dim dblCG13STCGLTCG As Double
        Dim dblCG14STCGSTCG As Double

        dt.Clear()
        dt = New DataTable
        ' Each Select below matches SourceOfIncome by exact text, spaces included, so "STCG
        ' Taxable @ 15 %" and "STCG Taxable @ 30%" differ in spacing on purpose. A DBNull
        ' CurrYearIncome counts as 0.
        StrSql = "Select * From BfLossesSetOff Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            dbl10And20LTCGSetOff = Val(IIf(IsDBNull(dt.Select("SourceOfIncome='LTCG Taxable @10%'")(0).Item("CurrYearIncome")), 0, dt.Select("SourceOfIncome='LTCG Taxable @10%'")(0).Item("CurrYearIncome")))
            dbl10And20LTCGSetOff += Val(IIf(IsDBNull(dt.Select("SourceOfIncome='LTCG Taxable @20%'")(0).Item("CurrYearIncome")), 0, dt.Select("SourceOfIncome='LTCG Taxable @20%'")(0).Item("CurrYearIncome")))
            dbl15And30STCGSetOff = Val(IIf(IsDBNull(dt.Select("SourceOfIncome='STCG Taxable @ 15 %'")(0).Item("CurrYearIncome")), 0, dt.Select("SourceOfIncome='STCG Taxable @ 15 %'")(0).Item("CurrYearIncome")))
            dbl15And30STCGSetOff += Val(IIf(IsDBNull(dt.Select("SourceOfIncome='STCG Taxable @ 30%'")(0).Item("CurrYearIncome")), 0, dt.Select("SourceOfIncome='STCG Taxable @ 30%'")(0).Item("CurrYearIncome")))
            dbl15And30STCGSetOff += Val(IIf(IsDBNull(dt.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")), 0, dt.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")))
            ' The normal-rates row is counted twice: once inside the STCG group and once on its
            ' own. The separate copy feeds the 30% comparison in the TDS branch. With no rows it
            ' stays at the Double default of 0.
            dblINcomeTaxSubjectToNormalRates = Val(IIf(IsDBNull(dt.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")), 0, dt.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")))
        Else
            dbl10And20LTCGSetOff = 0
            dbl15And30STCGSetOff = 0
        End If
        dt.Dispose()

        ' From 2022-23 the winnings amounts join the STCG set-off group.
        If strAY >= "2022-23" Then
            dbl15And30STCGSetOff = dbl15And30STCGSetOff + dblWin1605 + dblWin1609 + dblWin1612 + dblWin1603 + dblWin3103
        End If

        ' Up to 2020-21 the dividend amounts join the LTCG group. From 2021-22 they join the STCG
        ' group and also the normal-rates amount.
        If strAY <= "2020-21" Then
            dbl10And20LTCGSetOff = dbl10And20LTCGSetOff + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
        Else
            dbl15And30STCGSetOff = dbl15And30STCGSetOff + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
            dblINcomeTaxSubjectToNormalRates = dblINcomeTaxSubjectToNormalRates + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
        End If

        ' With no set-off income in either group, no capital-gain tax is carved out of the total
        ' tax.
        If dbl10And20LTCGSetOff = 0 And dbl15And30STCGSetOff = 0 Then dblTaxableCGIncome = 0

        ' Two passes. On the first, dblShortFallTaxOnTotalIncome is still 0, so only the third
        ' exit test can fire: it fires when the set-off totals plus brought-forward losses equal
        ' the pre-set-off total and dblTotalTaxEx is 0. On the second pass the first result
        ' decides whether to stop early or to use only the part of taxable capital-gain income
        ' above txtLTCGTax.
        For I = 1 To 2
            dblShortBefore234C = dblTaxableCGIncome
            If dblShortFallTaxOnTotalIncome > 0 And (dbl10And20LTCGSetOff + dbl15And30STCGSetOff) = dblBeforeSetOffSTCG30 Then
                Exit For
            ElseIf dblShortFallTaxOnTotalIncome > 0 And (dbl10And20LTCGSetOff + dbl15And30STCGSetOff + dbl23500STCG15 + dbl23500STCG30) = dblBeforeSetOffSTCG30 Then
                Exit For
            ElseIf dblShortFallTaxOnTotalIncome = 0 And (dbl10And20LTCGSetOff + dbl15And30STCGSetOff + dbl23500STCG15 + dbl23500STCG30) = dblBeforeSetOffSTCG30 And dblTotalTaxEx = 0 Then
                Exit For
            ElseIf dblShortFallTaxOnTotalIncome > 0 And Val(frmTaxDetail.txtLTCGTax.Text) < dblTaxableCGIncome Then
                dblShortBefore234C = dblTaxableCGIncome - Val(frmTaxDetail.txtLTCGTax.Text)
            End If

            ' Grosses up SC first and then cess on the increased amount. For example, 10,000 with
            ' SC 0.1 and cess 0.04 becomes 11,000 plus 440, giving 11,440. Without SC it becomes
            ' 10,400.
            If blnSCApplicable Then
                dblShortBefore234C = dblShortBefore234C + (dblShortBefore234C * dblSCPercentRate) + ((dblShortBefore234C + (dblShortBefore234C * dblSCPercentRate)) * dblCessRate)
            Else
                dblShortBefore234C = dblShortBefore234C + (dblShortBefore234C * dblCessRate)
            End If

            ' The tax left for total income is floored at 0. With total tax 50,000 and a grossed
            ' capital-gain tax of 10,400, it is 39,600.
            dblShortFallTaxOnTotalIncome = IIf(dblTotalTax - dblShortBefore234C < 0, 0, dblTotalTax - dblShortBefore234C)
        Next

        Dim dblLessTDSOnCG As Double
        Dim dblTotalIncome1 As Double
        Dim dblTotalIncomeDividend1 As Double
        Dim dblShortFallTaxOnTotalIncome1 As Double
        Dim dblAdjustableCGIncome As Double

        dblAdjustableCGIncome = 0
        dblLessTDSOnCG = 0

        ' Clears column 9 in rows 0 to 5 so that values from an earlier run do not survive. At
        ' most one row is written again below.
        For I = 0 To 5
            sprCapitalGainBreakUp_Sheet1.Cells(I, 9).Value = 0
        Next


        ' Taken only when no tax is left over for total income and dblTotalTaxEx minus the
        ' rebate-grid interest is not negative.
        If dblShortFallTaxOnTotalIncome = 0 And dblTotalTaxEx - dblShortFallInterestOnTotalIncome >= 0 Then

            If blnSCApplicable Then
                ' Strips the gross-up from the TDS. Without SC and with cess 0.04, a TDS of 10,400
                ' gives 10,400 / 104 × 100 = 10,000. The SC form adds a fixed 3 to the denominator
                ' rather than a cess term.
                dblLessTDSOnCG = System.Math.Round((Val(frmTaxDetail.txtTDS.Text) / (100 + (100 * dblSCPercentRate) + 3)) * 100)
            Else
                dblLessTDSOnCG = System.Math.Round((Val(frmTaxDetail.txtTDS.Text) / (100 + (dblCessRate * 100))) * 100)
            End If

            Dim dblLessDenominator As Double = 0

            If blnSCApplicable Then
                ' Same gross-up as the loop above, expressed per 100. With SC 0.1 and cess 0.04
                ' the denominator is 100 + 10 + 4.4 = 114.4.
                dblLessDenominator = 100 + (100 * dblSCPercentRate) + ((100 + (100 * dblSCPercentRate)) * dblCessRate)
            Else
                dblLessDenominator = 100 + (dblCessRate * 100)
            End If

            ' Compares dblTotalTaxEx, less 30% of the normal-rates amount, with the net TDS. When
            ' it falls short, the adjustable income is taxable capital-gain income minus the net
            ' tax components, plus the net TDS.
            If (dblTotalTaxEx - dblINcomeTaxSubjectToNormalRates * 0.3) < dblLessTDSOnCG Then
                Dim dblTotalLTCG As Double = Val(frmTaxDetail.txtLTCGTax.Text)
                Dim dblAdvanceTaxPaid As Double = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(1, 2).Value)
                Dim dblTotalIncome As Double = System.Math.Round((dblINcomeTaxSubjectToNormalRates * 0.3))
                dblAdjustableCGIncome = dblTaxableCGIncome - (dblTotalTaxEx - dblShortFallInterestOnTotalIncome + Math.Round(dblTotalLTCG) + dblAdvanceTaxPaid + dblTotalIncome) + dblLessTDSOnCG
            Else
                ' The LTCG tax textbox plus 10% of the five dividend amounts.
                Dim dblLTCGBeforeIncomeSubjectLTCG As Double = Val(frmTaxDetail.txtLTCGTax.Text) + ((dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103) * 0.1)
                If dblTotalTax > 0 Then
                    If (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) <> Val(frmTaxDetail.txtTaxAftTDS.Text)) And (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) > 0 Or frmTaxDetail.dbl44ADIncomeForInterest > 0) And Not blnCompany Then
                        ' Removes SC and cess from the total tax before subtracting it. With total
                        ' tax 11,440 and a denominator of 114.4, the amount subtracted is 10,000.
                        dblAdjustableCGIncome = dblTaxableCGIncome - Math.Round(dblTotalTax / dblLessDenominator * 100)
                    Else
                        dblAdjustableCGIncome = dblTaxableCGIncome - (dblTotalTaxEx - dblShortFallInterestOnTotalIncome + dblLTCGBeforeIncomeSubjectLTCG)
                    End If
                Else
                    dblAdjustableCGIncome = dblTaxableCGIncome - (dblTotalTaxEx - dblShortFallInterestOnTotalIncome + dblLTCGBeforeIncomeSubjectLTCG)
                End If
                dblLTCGBeforeIncomeSubjectLTCG = 0
            End If
        Else
            ' Without the earlier conditions, the result depends on how the set-off totals match
            ' dblBeforeSetOffSTCG30, with or without brought-forward losses. An exact match also
            ' requires txtTaxOnTotalIncome to be zero before anything non-zero is kept. Failing
            ' every match, txtLTCGTax is used when it is below taxable capital-gain income.
            If dbl10And20LTCGSetOff + dbl15And30STCGSetOff = dblBeforeSetOffSTCG30 And Val(frmTaxDetail.txtTaxOnTotalIncome.Text) > 0 Then
                dblAdjustableCGIncome = 0
            ElseIf dbl10And20LTCGSetOff + dbl15And30STCGSetOff = dblBeforeSetOffSTCG30 Then
                dblAdjustableCGIncome = dblTaxableCGIncome - Val(frmTaxDetail.txtTaxOnTotalIncome.Text) + dblShortFallInterestOnTotalIncome
            ElseIf (dbl23500STCG30 + dbl23500STCG15) + dbl10And20LTCGSetOff + dbl15And30STCGSetOff = dblBeforeSetOffSTCG30 Then
                dblAdjustableCGIncome = 0
            ElseIf Val(frmTaxDetail.txtLTCGTax.Text) < dblTaxableCGIncome Then
                dblAdjustableCGIncome = Val(frmTaxDetail.txtLTCGTax.Text)
            Else
                dblAdjustableCGIncome = 0
            End If
        End If


        ' Writes the figure into column 9 of the first row from 1 to 5 whose column 8 is at least
        ' that large. A negative figure is stored as 0. If no row qualifies, column 9 stays at the
        ' 0 written above.
        For I = 1 To 5
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(I, 8).Value) >= dblAdjustableCGIncome Then
                sprCapitalGainBreakUp_Sheet1.Cells(I, 9).Value = IIf(dblAdjustableCGIncome < 0, 0, dblAdjustableCGIncome)
                Exit For
            End If
        Next

        'Calculation of Shortfall

        Dim dblAdjustedLTCG10 As Double
        Dim dblAdjustedLTCG20 As Double

        For I = 0 To 4
            If blnCompany Or strAY >= "2017-18" Then
                If dblTaxableCGIncome = 0 Then
                    dblAdjustedLTCG10 = 0
                    dblAdjustedLTCG20 = 0
                Else
                    dblAdjustedLTCG10 = Val(sprCapitalGainBreakUp_Sheet1.Cells(I + 1, 11).Value)
                    dblAdjustedLTCG20 = Val(sprCapitalGainBreakUp_Sheet1.Cells(I + 1, 10).Value)
                End If
            Else
                If dblTaxableCGIncome = 0 Then
                    dblAdjustedLTCG10 = 0
                    dblAdjustedLTCG20 = 0
                Else
                    dblAdjustedLTCG10 = Val(sprCapitalGainBreakUp_Sheet1.Cells(I + 1, 12).Value)
                    dblAdjustedLTCG20 = Val(sprCapitalGainBreakUp_Sheet1.Cells(I + 1, 10).Value)
                End If
            End If

            ' Row 5, column 10 is read again on every pass and does not change within the loop.
            ' Its sign steers the installment 3 and 4 overrides and the final fallback.
            dblCG10LTCGLTCG = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 10).Value)


            ' Applying SC and then cess one after the other gives the same factor as the single
            ' formula in the earlier loop: 1,000 becomes 1,100 and then 1,144.
            If blnSCApplicable Then
                dblAdjustedLTCG10 = dblAdjustedLTCG10 + dblAdjustedLTCG10 * dblSCPercentRate
                dblAdjustedLTCG10 = dblAdjustedLTCG10 + dblAdjustedLTCG10 * dblCessRate
                dblAdjustedLTCG20 = dblAdjustedLTCG20 + dblAdjustedLTCG20 * dblSCPercentRate
                dblAdjustedLTCG20 = dblAdjustedLTCG20 + dblAdjustedLTCG20 * dblCessRate
            Else
                dblAdjustedLTCG10 = dblAdjustedLTCG10 + dblAdjustedLTCG10 * dblCessRate
                dblAdjustedLTCG20 = dblAdjustedLTCG20 + dblAdjustedLTCG20 * dblCessRate
            End If

            ' The adjusted amount is replaced for certain installments. For the last one, when row
            ' 5 column 10 is positive, it becomes the total tax minus txtAdvTax minus the previous
            ' installment's shortfall. That previous shortfall is dblShortFall4 under the newer
            ' rules and dblShortFall3 under the older ones.
            If I = 4 Then
                If dblCG10LTCGLTCG > 0 Then
                    If blnCompany Or strAY >= "2017-18" Then
                        ' dblShortFall4 was set in the I = 3 pass just before, so negative
                        ' shortfalls are floored here before being subtracted.
                        If dblShortFall4 < 0 Then dblShortFall4 = 0
                        dblAdjustedLTCG10 = dblTotalTax - Val(frmTaxDetail.txtAdvTax.Text) - dblShortFall4
                    Else
                        dblAdjustedLTCG10 = dblTotalTax - Val(frmTaxDetail.txtAdvTax.Text) - dblShortFall3
                    End If
                End If
            ElseIf I = 3 And dblCG10LTCGLTCG = 0 And dblShortFallTaxOnTotalIncome = 0 Then
                dblAdjustedLTCG10 = dblTotalTax
            ElseIf I = 3 And dblCG10LTCGLTCG > 0 And dblShortFallTaxOnTotalIncome = 0 Then
                dblAdjustedLTCG10 = System.Math.Round(dblTotalTax) - dblCG10LTCGLTCG
            ElseIf I = 2 And dblShortFallTaxOnTotalIncome = 0 And (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)) > 0 Then
                If blnCompany Or strAY >= "2017-18" Then
                    If System.Math.Round(dblAdjustedLTCG20 * 0.75 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))) > 0 Then dblAdjustedLTCG10 = System.Math.Round(dblAdjustedLTCG20 * 0.75)
                Else
                    If System.Math.Round(dblShortFallTaxOnTotalIncome * 0.6 + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))) > 0 Then dblAdjustedLTCG10 = System.Math.Round(dblTotalTax * 0.6)
                End If

            ElseIf I = 2 And dblShortFallTaxOnTotalIncome = 0 And blnCompany Then
                If blnCompany Or strAY >= "2017-18" Then
                    If System.Math.Round(dblTotalTax * 0.75 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))) > 0 Then dblAdjustedLTCG10 = System.Math.Round(dblTotalTax * 0.75)
                Else
                    If System.Math.Round(dblShortFallTaxOnTotalIncome * 0.6 + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))) > 0 Then dblAdjustedLTCG10 = System.Math.Round(dblTotalTax * 0.6)
                End If

            ElseIf I = 1 And dblShortFallTaxOnTotalIncome = 0 And (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)) > 0 Then
                If blnCompany Or strAY >= "2017-18" Then
                    If System.Math.Round(dblShortFallTaxOnTotalIncome * 0.36 + dblAdjustedLTCG10 / 45 * 36 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then dblAdjustedLTCG10 = System.Math.Round(dblAdjustedLTCG20 * 0.45)
                Else
                    If System.Math.Round(dblShortFallTaxOnTotalIncome * 0.3 + dblAdjustedLTCG10 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value), 0) > 0 Then dblAdjustedLTCG10 = System.Math.Round(dblTotalTax * 0.3, 0)
                End If
            End If

            ' For each installment the trigger uses 80% of the required share (12 against 15, 36
            ' against 45), while the shortfall itself uses the full share. With 100,000 tax on
            ' total income, nothing else adjusted and 13,000 paid, the test gives 12,000 − 13,000
            ' < 0, so no shortfall is recorded even though 15,000 was due.
            If blnCompany Then
                Select Case I
                    Case 0
                        If dblShortFallTaxOnTotalIncome * 0.12 + dblAdjustedLTCG10 / 15 * 12 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) > 0 Then
                            dblShortFall1 = dblShortFallTaxOnTotalIncome * 0.15 + dblAdjustedLTCG10 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            If dblShortFall1 > 0 Then
                                dblShort1 = System.Math.Round(dblShortFall1)
                                ' Truncates to a multiple of 100 before charging 1% for three
                                ' periods. A shortfall of 12,345.6 becomes 12,300, then 123, then
                                ' 369.
                                dbl234C1 = System.Math.Round(((dblShortFall1 - dblShortFall1 Mod 100) * 0.01) * 3)
                            Else
                                dblShort1 = 0
                                dbl234C1 = 0
                            End If
                        Else
                            dblShortFall1 = 0
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If
                    Case 1
                        If System.Math.Round(dblShortFallTaxOnTotalIncome * 0.36 + dblAdjustedLTCG10 / 45 * 36 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then
                            dblShortFall2 = dblShortFallTaxOnTotalIncome * 0.45 + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))
                            If dblShortFall2 > 0 Then
                                dblShort2 = System.Math.Round(dblShortFall2)
                                dbl234C2 = System.Math.Round(((dblShortFall2 - dblShortFall2 Mod 100) * 0.01) * 3)
                            Else
                                dblShort2 = 0
                                dbl234C2 = 0
                            End If
                        Else
                            dblShortFall2 = 0
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                    Case 2
                        ' Installment 2 needs 75% of the tax on total income, with no 80% trigger.
                        ' The result is rounded before its sign is checked.
                        dblShortFall3 = System.Math.Round(dblShortFallTaxOnTotalIncome * 0.75 + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                        If dblShortFall3 > 0 Then
                            dblShort3 = System.Math.Round(dblShortFall3)
                            dbl234C3 = System.Math.Round(((dblShortFall3 - dblShortFall3 Mod 100) * 0.01) * 3)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If
                    Case 3
                        ' Installment 3 needs 100%, less the four payments so far. It is capped at
                        ' the total tax less those same payments.
                        dblShortFall4 = dblShortFallTaxOnTotalIncome + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        If dblShortFall4 > dblTotalTax - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then dblShortFall4 = dblTotalTax - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        If dblShortFall4 > 0 Then
                            dblShort4 = System.Math.Round(dblShortFall4)
                            ' Installments 3 and 4 charge one period instead of three: a shortfall
                            ' of 12,345 gives interest of 123.
                            dbl234C4 = System.Math.Round(((dblShortFall4 - dblShortFall4 Mod 100) * 0.01) * 1)
                        Else
                            dblShort4 = 0
                            dbl234C4 = 0
                        End If
                    Case 4
                        If dblShortFall4 < 0 Then dblShortFall4 = 0
                        dblTotAdvanceTax = Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)
                        ' The last shortfall is the adjusted amount less all five payments and
                        ' less the non-negative installment 3 shortfall, so the two do not double
                        ' count.
                        dblShortFall5 = dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - dblShortFall4
                        If dblShortFall5 > 0 Then
                            dblShort5 = System.Math.Round(dblShortFall5)
                            dbl234C5 = System.Math.Round(((dblShortFall5 - dblShortFall5 Mod 100) * 0.01) * 1)
                        ElseIf dblAdjustedLTCG10 > 0 And dblCG10LTCGLTCG > 0 Then
                            dblShort5 = System.Math.Round(dblAdjustedLTCG10)
                            dbl234C5 = System.Math.Round(((dblAdjustedLTCG10 - dblAdjustedLTCG10 Mod 100) * 0.01) * 1)
                        Else
                            dblShort5 = 0
                            dbl234C5 = 0
                        End If
                End Select

            ElseIf Not blnCompany And strAY >= "2017-18" Then
                Select Case I
                    Case 0
                        If dblShortFallTaxOnTotalIncome * 0.12 + dblAdjustedLTCG10 / 15 * 12 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) > 0 Then
                            dblShortFall1 = dblShortFallTaxOnTotalIncome * 0.15 + dblAdjustedLTCG10 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            If dblShortFall1 > (dblTotalTax * 0.15) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) Then dblShortFall1 = (dblTotalTax * 0.15) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)

                            If dblShortFall1 > 0 Then
                                dblShort1 = System.Math.Round(dblShortFall1)
                                dbl234C1 = System.Math.Round(((dblShortFall1 - dblShortFall1 Mod 100) * 0.01) * 3)
                            Else
                                dblShort1 = 0
                                dbl234C1 = 0
                            End If
                        Else
                            dblShortFall1 = 0
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If

                    Case 1

                        If System.Math.Round(dblShortFallTaxOnTotalIncome * 0.36 + dblAdjustedLTCG10 / 45 * 36 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then
                            dblShortFall2 = dblShortFallTaxOnTotalIncome * 0.45 + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))
                            If dblShortFall2 > (dblTotalTax * 0.45) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) Then dblShortFall2 = (dblTotalTax * 0.45) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                            If dblShortFall2 > 0 Then
                                dblShort2 = System.Math.Round(dblShortFall2)
                                dbl234C2 = System.Math.Round(((dblShortFall2 - dblShortFall2 Mod 100) * 0.01) * 3)
                            Else
                                dblShort2 = 0
                                dbl234C2 = 0
                            End If
                        Else
                            dblShortFall2 = 0
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If

                    Case 2

                        dblShortFall3 = System.Math.Round(dblShortFallTaxOnTotalIncome * 0.75 + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                        If dblShortFall3 > (dblTotalTax * 0.75) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) Then dblShortFall3 = (dblTotalTax * 0.75) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)

                        If dblShortFall3 > 0 Then
                            dblShort3 = System.Math.Round(dblShortFall3)
                            dbl234C3 = System.Math.Round(((dblShortFall3 - dblShortFall3 Mod 100) * 0.01) * 3)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If

                    Case 3

                        Dim dblTotalTaxExCG As Double
                        ' Since dblTotalTaxExCG is txtTaxAftTDS minus the other two terms, adding
                        ' them back gives txtTaxAftTDS less the four payments for 2018-19 onward.
                        dblTotalTaxExCG = Val(frmTaxDetail.txtTaxAftTDS.Text) - (dblShortFallTaxOnTotalIncome + dblAdjustedLTCG10)
                        If strAY >= "2018-19" Then
                            dblShortFall4 = dblTotalTaxExCG + dblShortFallTaxOnTotalIncome + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                            If dblShortFall4 > dblTotalTaxExCG + (dblTotalTax) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then dblShortFall4 = dblTotalTaxExCG + (dblTotalTax) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        Else
                            dblShortFall4 = dblShortFallTaxOnTotalIncome + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                            If dblShortFall4 > dblTotalTax - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then dblShortFall4 = dblTotalTax - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        End If

                        If dblShortFall4 > 0 Then
                            dblShort4 = System.Math.Round(dblShortFall4)
                            dbl234C4 = System.Math.Round(((dblShortFall4 - dblShortFall4 Mod 100) * 0.01) * 1)
                        Else
                            dblShort4 = 0
                            dbl234C4 = 0
                        End If

                    Case 4

                        ' A negative installment 3 shortfall is treated as 0 here, without
                        ' changing the stored field.
                        dblShortFall5 = dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - If(dblShortFall4 < 0, 0, dblShortFall4)

                        If dblShortFall5 > 0 Then
                            dblShort5 = System.Math.Round(dblShortFall5)
                            dbl234C5 = System.Math.Round(((dblShortFall5 - dblShortFall5 Mod 100) * 0.01) * 1)
                        ElseIf dblAdjustedLTCG10 > 0 And dblCG10LTCGLTCG > 0 Then
                            dblShort5 = System.Math.Round(dblAdjustedLTCG10)
                            dbl234C5 = System.Math.Round(((dblAdjustedLTCG10 - dblAdjustedLTCG10 Mod 100) * 0.01) * 1)
                        Else
                            dblShort5 = 0
                            dbl234C5 = 0
                        End If
                End Select
            Else
                ' Older non-company rules use installments 1 to 4 only: I = 0 matches no case, and
                ' paid amounts start at row 1. The results therefore land in slots 1 to 4, and
                ' each case writes its share (0.3, 0.6, 1) into column 1 of frmTaxDetail's
                ' advance-tax grid.
                Select Case I
                    Case 1
                        dblShortFall1 = dblShortFallTaxOnTotalIncome * 0.3 + dblAdjustedLTCG10 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)

                        If dblShortFall1 > (dblTotalTax * 0.3) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) Then dblShortFall1 = (dblTotalTax * 0.3) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)

                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 1).Value = 0.3

                        If dblShortFall1 > 0 Then
                            dblShort1 = System.Math.Round(dblShortFall1)
                            dbl234C1 = System.Math.Round(((dblShortFall1 - dblShortFall1 Mod 100) * 0.01) * 3)
                        Else
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If

                    Case 2
                        dblShortFall2 = System.Math.Round(dblShortFallTaxOnTotalIncome * 0.6 + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                        If dblShortFall2 > (dblTotalTax * 0.6) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) Then dblShortFall2 = (dblTotalTax * 0.6) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 1).Value = 0.6

                        If dblShortFall2 > 0 Then
                            dblShort2 = System.Math.Round(dblShortFall2)
                            dbl234C2 = System.Math.Round(((dblShortFall2 - dblShortFall2 Mod 100) * 0.01) * 3)
                        Else
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If

                    Case 3
                        dblShortFall3 = dblShortFallTaxOnTotalIncome + dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        ' Here the cap is the whole total tax, not the tax less payments.
                        If dblShortFall3 > dblTotalTax Then dblShortFall3 = dblTotalTax
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 1).Value = 1

                        If dblShortFall3 > 0 Then
                            dblShort3 = System.Math.Round(dblShortFall3)
                            dbl234C3 = System.Math.Round(((dblShortFall3 - dblShortFall3 Mod 100) * 0.01) * 1)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If
                    Case 4
                        ' Subtracts the rounded dblShort3, not dblShortFall3. A non-positive
                        ' installment 3 shortfall therefore subtracts 0.
                        dblShortFall4 = dblAdjustedLTCG10 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - dblShort3
                        If dblShortFall4 > 0 Then
                            dblShort4 = System.Math.Round(dblShortFall4)
                            dbl234C4 = System.Math.Round(((dblShortFall4 - dblShortFall4 Mod 100) * 0.01) * 1)
                        ElseIf dblAdjustedLTCG10 > 0 And dblCG10LTCGLTCG > 0 Then
                            dblShort4 = System.Math.Round(dblAdjustedLTCG10)
                            dbl234C4 = System.Math.Round(((dblAdjustedLTCG10 - dblAdjustedLTCG10 Mod 100) * 0.01) * 1)
                        Else
                            dblShort4 = 0
                            dbl234C4 = 0
                        End If
                End Select
            End If

        Next

        ' The results reach the caller only through the ByRef arguments and the writes into
        ' frmTaxDetail's grids, and this form closes as the last step.
        Me.Close()

    End Sub


End Class
