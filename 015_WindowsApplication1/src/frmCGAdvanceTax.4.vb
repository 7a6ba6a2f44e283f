' Works out advance-tax shortfall amounts for each installment when capital gains and other
' special-rate income are present, and returns a derived charge for each. It first adds dividend,
' winnings and VDA amounts into sprCapitalGainBreakUp. It then reads brought-forward data from the
' BfLosses and BfLossesSetOff tables and splits the after-TDS tax into a normal part
' (dblTotTdTaxes) and a special-rate part. Next it walks the installments under one of three
' schedules: company, non-company from 2017-18, or earlier non-company years. It depends on values
' declared elsewhere (strAY, intAssesseeNo, strReCal234C, strReport234C, dblCessRate, the
' dblShortFall fields) and on grid cells already filled in frmTaxDetail and this form. It writes
' results back to frmTaxDetail's advance tax grid.
Imports WindowsApplication1.Connect
Imports WindowsApplication1.BriteRexMain

Partial Public Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results come back through the ByRef pairs: dblShortN gets the rounded shortfall for
    ''' installment N and dbl234CN the charge derived from it, or 0 when there is no shortfall. In
    ''' the earlier non-company path only pairs 1 to 4 are assigned, so dblShort5 and dbl234C5 keep
    ''' whatever the caller passed in. dblTaxRateRatio (default 0.3) is written into the breakup
    ''' grid and also used to estimate the tax on normal-rate short-term gains.
    ''' </summary>
    Public Sub CalculateCGShortFall(ByVal blnCompany As Boolean, ByVal blnSCApplicable As Boolean,
    ByVal dblSCPercentRate As Double, ByRef dblShort1 As Double, ByRef dblShort2 As Double,
    ByRef dblShort3 As Double, ByRef dblShort4 As Double, ByRef dblShort5 As Double,
    ByRef dbl234C1 As Double, ByRef dbl234C2 As Double, ByRef dbl234C3 As Double,
    ByRef dbl234C4 As Double, ByRef dbl234C5 As Double, Optional ByVal dblTaxRateRatio As Double = 0.3)

        Dim intCount As Short
        Dim dblTotTaxAd As Double
        Dim dblTaxAfterTDS As Double
        Dim dblTaxBefTDS As Double
        Dim dblTotTD As Double
        ' dblTotTdTaxes ends up as the after-TDS tax left once special-rate tax with surcharge and
        ' cess is removed. Inside the installment loop, dblOtherTaxes and dblHighRatedOtherTaxes
        ' hold the special-rate amounts for the current installment, with surcharge and cess
        ' added.
        Dim dblTotTdTaxes As Double
        Dim dblOtherTaxes As Double
        Dim dblHighRatedOtherTaxes As Double
        Dim dblTaxesOnsr As Double
        Dim dblTaxesOnSCGInc As Double
        Dim dblSCST As Double
        Dim dblLCGTaxAdset As Double
        Dim dblLCGTaxAdsetOff As Double
        ' RestLTCG10 and RestSTCG15 take brought-forward amounts from BfLosses. They are used only
        ' in the equality tests that compare the income pools with dblLTCGTaxTobePaid.
        Dim RestLTCG10 As Double
        Dim RestSTCG15 As Double

        Dim dblLTCGTaxTobePaid As Double

        ' LoadCGBreakup must run first. Every later read of sprCapitalGainBreakUp depends on what
        ' it leaves in the grid, and the additions below add onto those cells rather than
        ' replacing them.
        LoadCGBreakup()
        ' Dividend amounts go into a single column: column 1 when dbl115BBDAIncome is positive,
        ' otherwise column 4 when dblDiv2021 is positive. LoadDividend is called first in either
        ' case, so dbl1605 to dbl3103 are loaded before they are added to rows 1 to 5.
        If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
            LoadDividend()
            sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value) + dbl1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 1).Value) + dbl1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value) + dbl1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value) + dbl1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value) + dbl3103
        ElseIf Val(frmTaxDetail.dblDiv2021) > 0 Then
            LoadDividend()
            sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value) + dbl1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value) + dbl1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value) + dbl1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + dbl1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value) + dbl3103
        End If
        ' Winnings are added to column 5 only from 2022-23. strAY is compared as text, which
        ' orders fixed-width "YYYY-YY" strings by year. The dblWin values are also added to
        ' dblSCST further down for the same years.
        If Val(dtTaxDetails.Rows(0)("CasualIncome").ToString) > 0 And strAY >= "2022-23" Then
            LoadWinningLot()
            sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value) + dblWin1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value) + dblWin1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value) + dblWin1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value) + dblWin1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value) + dblWin3103
        End If

        ' VDA amounts are added to column 5 as well, so when both conditions hold the column
        ' carries winnings plus VDA for each row.
        If Val(dtTaxDetails.Rows(0)("TaxBeforeDet").ToString) > 0 And strAY >= "2023-24" Then
            LoadVDAIncome()
            sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value) + dblVDA1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value) + dblVDA1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value) + dblVDA1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value) + dblVDA1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value) + dblVDA3103
        End If

        ' Row 0 is skipped, and the loop stops one short of NonEmptyRowCount. For example, with 7
        ' non-empty rows, rows 1 to 6 of column 14 receive dblTaxRateRatio.
        For intCount = 1 To sprCapitalGainBreakUp_Sheet1.NonEmptyRowCount - 1
            sprCapitalGainBreakUp_Sheet1.Cells(intCount, 14).Value = dblTaxRateRatio
        Next

        ' The 44AD figures replace the normal ones only when all three hold: they differ from
        ' txtTaxAftTDS, there is some 44AD tax or 44AD interest income, and the assessee is not a
        ' company. The same test is repeated later when choosing how to compute dblTotTaxAd.
        If Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) <> Val(frmTaxDetail.txtTaxAftTDS.Text) And
        (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) > 0 Or frmTaxDetail.dbl44ADIncomeForInterest > 0) And blnCompany = False Then
            dblTaxAfterTDS = Val(frmTaxDetail.txtTaxAfterTDS44AD.Text)
            dblTaxBefTDS = Val(frmTaxDetail.txtTaxExcluding44AD.Text)
        Else
            dblTaxAfterTDS = Val(frmTaxDetail.txtTaxAftTDS.Text)
            dblTaxBefTDS = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(4, 2).Value)
        End If
        dblTaxAfterTDS = dblTaxAfterTDS
        ' These shortfall fields are declared outside the method and carry values between passes
        ' of the installment loop. The last installment reads dblShortFall3 or dblShortFall4 from
        ' the pass before. Clearing them here keeps figures from a previous call from reaching
        ' this one.
        dblShortFall1 = 0
        dblShortFall2 = 0
        dblShortFall3 = 0
        dblShortFall4 = 0
        dblShortFall5 = 0
        ' Lets pending window messages run before the database reads that follow.
        System.Windows.Forms.Application.DoEvents()
        RestLTCG10 = 0
        RestSTCG15 = 0
        ' The two LTCG columns are summed into RestLTCG10 and the three STCG columns into
        ' RestSTCG15. Both stay 0 when the assessee has no row for strAY.
        StrSql = "Select LTCG10,LTCG20,STCG15,STCG30,STCGOther From BfLosses Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        Dim dtCGSetOff As DataTable = GetTable(StrSql)
        If dtCGSetOff.Rows.Count > 0 Then
            RestLTCG10 = Val(dtCGSetOff.Rows(9)("LTCG10").ToString) + Val(dtCGSetOff.Rows(9)("LTCG20").ToString)
            RestSTCG15 = Val(dtCGSetOff.Rows(9)("STCG15").ToString) + Val(dtCGSetOff.Rows(9)("STCG30").ToString) + Val(dtCGSetOff.Rows(9)("STCGOther").ToString)
        Else
            RestLTCG10 = 0
            RestSTCG15 = 0
        End If
        dblTotTdTaxes = 0
        dblLCGTaxAdsetOff = 0
        dblTaxesOnsr = 0
        ' dblTotTD is the first cell of the rebate grid and is subtracted from dblTaxBefTDS in
        ' most of the formulas below. dblLTCGTaxTobePaid starts as breakup cell (6,6); when it is
        ' negative, the special-rate tax in cell (6,7) is ignored and treated as 0.
        dblTotTD = Val(frmTaxDetail.sprRebate_Sheet1.Cells(0, 1).Value)
        dblLTCGTaxTobePaid = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 6).Value)

        If dblLTCGTaxTobePaid < 0 Then
            dblLCGTaxAdsetOff = 0
        Else
            dblLCGTaxAdsetOff = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 7).Value)
        End If

        ' Outside recalculation mode, the special-rate tax is reduced when the return date parses
        ' and falls after the fixed cutoff in the code. The reduction is 10% of dblLTCG112AInc,
        ' capped at 10000. With 60000 the reduction is 6000; at exactly 100000 both branches give
        ' 10000. A blank or unparsable date leaves the tax unchanged.
        If (strReCal234C = "True") Then
            dblLCGTaxAdsetOff = dblLCGTaxAdsetOff
        Else
            Dim AccdblLTCG112AInc As Double
            Dim strReturnDate As String

            AccdblLTCG112AInc = frmTaxDetail.dblLTCG112AInc
            strReturnDate = frmTaxDetail.mskReturnDate.Text

            If IsDate(strReturnDate) Then
                If CDate(strReturnDate) > CDate("31/07/2024") Then
                    If AccdblLTCG112AInc > 0 Then
                        If AccdblLTCG112AInc >= 100000 Then
                            dblLCGTaxAdsetOff = dblLCGTaxAdsetOff - 10000
                        Else
                            dblLCGTaxAdsetOff = dblLCGTaxAdsetOff - (AccdblLTCG112AInc * 0.1)
                        End If
                    End If
                End If
            End If
        End If

        ' The same variable is reused for BfLossesSetOff; VB names are case-insensitive, so
        ' DtCGSetOff and dtCGSetOff are one variable.
        dtCGSetOff.Clear()
        DtCGSetOff = New DataTable
        StrSql = "Select * From BfLossesSetOff Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        DtCGSetOff = GetTable(StrSql)
        If DtCGSetOff.Rows.Count > 0 Then
            ' When the table has rows, every SourceOfIncome label used here must be present,
            ' because Select(...)(0) indexes the first match. A null CurrYearIncome counts as 0.
            ' The 10% and 20% LTCG rows make up dblLCGTaxAdset and the three STCG rows make up
            ' dblSCST. dblTaxesOnSCGInc starts from the normal-rate STCG row alone.
            dblLCGTaxAdset = Val(IIf(IsDBNull(DtCGSetOff.Select("SourceOfIncome='LTCG Taxable @10%'")(0)("CurrYearIncome")) = True, 0, DtCGSetOff.Select("SourceOfIncome='LTCG Taxable @10%'")(0)("CurrYearIncome")))
            dblLCGTaxAdset = dblLCGTaxAdset + Val(IIf(IsDBNull(DtCGSetOff.Select("SourceOfIncome='LTCG Taxable @20%'")(0)("CurrYearIncome")) = True, 0, DtCGSetOff.Select("SourceOfIncome='LTCG Taxable @20%'")(0)("CurrYearIncome")))
            dblSCST = Val(IIf(IsDBNull(DtCGSetOff.Select("SourceOfIncome='STCG Taxable @ 15 %'")(0)("CurrYearIncome")) = True, 0, DtCGSetOff.Select("SourceOfIncome='STCG Taxable @ 15 %'")(0)("CurrYearIncome")))
            dblSCST = dblSCST + Val(IIf(IsDBNull(DtCGSetOff.Select("SourceOfIncome='STCG Taxable @ 30%'")(0)("CurrYearIncome")) = True, 0, DtCGSetOff.Select("SourceOfIncome='STCG Taxable @ 30%'")(0)("CurrYearIncome")))
            dblSCST = dblSCST + Val(IIf(IsDBNull(DtCGSetOff.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0)("CurrYearIncome")) = True, 0, DtCGSetOff.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0)("CurrYearIncome")))
            dblTaxesOnSCGInc = Val(IIf(IsDBNull(DtCGSetOff.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0)("CurrYearIncome")) = True, 0, DtCGSetOff.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0)("CurrYearIncome")))
        Else
            dblLCGTaxAdset = 0
            dblSCST = 0
        End If
        DtCGSetOff.Dispose()
        ' From 2022-23, winnings join the short-term pool. Dividends join the long-term pool up to
        ' 2020-21. After that they join both the short-term pool and dblTaxesOnSCGInc, which later
        ' becomes the normal-rate estimate dblTaxesOnSCGInc * dblTaxRateRatio.
        If strAY >= "2022-23" Then
            dblSCST = dblSCST + dblWin1605 + dblWin1609 + dblWin1612 + dblWin1603 + dblWin3103
        End If
        If strAY <= "2020-21" Then
            dblLCGTaxAdset = dblLCGTaxAdset + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
        Else
            dblSCST = dblSCST + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
            dblTaxesOnSCGInc = dblTaxesOnSCGInc + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
        End If
        ' With no current-year special-rate income in either pool, the special-rate tax is set to
        ' 0. The loop below then treats the whole after-TDS tax as normal tax.
        If dblLCGTaxAdset = 0 And dblSCST = 0 Then dblLCGTaxAdsetOff = 0
        ' Two passes are made. The first runs with dblTotTdTaxes = 0; the second can use the first
        ' pass's result to reduce the special-rate tax by txtLTCGTax. Example, with no surcharge
        ' and cess 0.04: after-TDS 50000 and special-rate tax 10000 give 10400 on pass one, so
        ' dblTotTdTaxes is 39600. If txtLTCGTax is 4000 on pass two, 6000 becomes 6240 and
        ' dblTotTdTaxes is 43760.
        For intCount = 1 To 2
            dblTaxesOnsr = dblLCGTaxAdsetOff
            ' The exits fire only when the pools, with or without the brought-forward amounts,
            ' equal dblLTCGTaxTobePaid. The first two exits need a positive dblTotTdTaxes, so they
            ' can only end the second pass. The third can end the first pass when tax before TDS
            ' is 0, which leaves dblTotTdTaxes at 0.
            If dblTotTdTaxes > 0 And dblLCGTaxAdset + dblSCST = dblLTCGTaxTobePaid Then
                Exit For
            ElseIf dblTotTdTaxes > 0 And dblLCGTaxAdset + dblSCST + RestLTCG10 + RestSTCG15 = dblLTCGTaxTobePaid Then
                Exit For
            ElseIf dblTotTdTaxes = 0 And dblLCGTaxAdset + dblSCST + RestLTCG10 + RestSTCG15 = dblLTCGTaxTobePaid And dblTaxBefTDS = 0 Then
                Exit For
            ElseIf dblTotTdTaxes > 0 And Val(frmTaxDetail.txtLTCGTax.Text) < dblLCGTaxAdsetOff Then
                dblTaxesOnsr = dblLCGTaxAdsetOff - Val(frmTaxDetail.txtLTCGTax.Text)
            End If
            ' Surcharge and cess compound: t + t*sc + (t + t*sc)*cess equals t*(1+sc)*(1+cess).
            ' For example, 1000 with sc 0.1 and cess 0.04 gives 1100 * 1.04 = 1144.
            If blnSCApplicable Then
                dblTaxesOnsr = dblTaxesOnsr + (dblTaxesOnsr * dblSCPercentRate) + ((dblTaxesOnsr + (dblTaxesOnsr * dblSCPercentRate)) * dblCessRate)
            Else
                dblTaxesOnsr = dblTaxesOnsr + (dblTaxesOnsr * dblCessRate)
            End If
            ' IIf floors the normal part at 0. For example, 8000 after TDS against 10400 of
            ' special-rate tax gives 0 rather than -2400.
            dblTotTdTaxes = IIf(dblTaxAfterTDS - dblTaxesOnsr < 0, 0, dblTaxAfterTDS - dblTaxesOnsr)
        Next intCount

        ' In recalculation mode, the loop's result is replaced by one direct computation from the
        ' full special-rate tax, with no txtLTCGTax reduction.
        If strReCal234C = "True" Then
            dblTaxesOnsr = dblLCGTaxAdsetOff
            If blnSCApplicable Then
                dblTaxesOnsr = dblTaxesOnsr + (dblTaxesOnsr * dblSCPercentRate) + ((dblTaxesOnsr + (dblTaxesOnsr * dblSCPercentRate)) * dblCessRate)
            Else
                dblTaxesOnsr = dblTaxesOnsr + (dblTaxesOnsr * dblCessRate)
            End If
            dblTotTdTaxes = IIf(dblTaxAfterTDS - dblTaxesOnsr < 0, 0, dblTaxAfterTDS - dblTaxesOnsr)
        End If

        dblOtherTaxes = 0
        ' Column 9 of rows 0 to 5 is cleared first, because the distribution below fills only some
        ' rows and stops early.
        For intCount = 0 To 5
            sprCapitalGainBreakUp_Sheet1.Cells(intCount, 9).Value = 0
        Next

        ' dblTotTaxAd is the special-rate amount spread over the breakup rows further down. This
        ' first branch covers the case where the whole after-TDS tax was absorbed as special-rate
        ' tax and tax before TDS is at least dblTotTD. Here txtTDS is first grossed back to a
        ' figure before surcharge and cess.
        If dblTotTdTaxes = 0 And dblTaxBefTDS - dblTotTD >= 0 Then
            If blnSCApplicable Then
                If strAY >= "2024-25" Then
                    ' Dividing by (100 + 100*sc) * (1 + cess) and multiplying by 100 strips out
                    ' surcharge and cess. For example, TDS 11440 with sc 0.1 and cess 0.04 gives
                    ' 11440 / 114.4 * 100 = 10000. The cess factor here is fixed at 0.04 from
                    ' 2024-25 and 0.03 before, while the no-surcharge branch uses dblCessRate.
                    dblOtherTaxes = Math.Round(Val(frmTaxDetail.txtTDS.Text) / (100 + (100 * dblSCPercentRate) + ((100 + (100 * dblSCPercentRate)) * 0.04)) * 100)
                Else
                    dblOtherTaxes = Math.Round(Val(frmTaxDetail.txtTDS.Text) / (100 + (100 * dblSCPercentRate) + ((100 + (100 * dblSCPercentRate)) * 0.03)) * 100)
                End If
            Else
                dblOtherTaxes = Math.Round(Val(frmTaxDetail.txtTDS.Text) / (100 + (dblCessRate * 100)) * 100)
            End If
            ' dblCesRt is 100 times the combined surcharge and cess factor; with no surcharge and
            ' cess 0.04 it is 104. It is used only in the 44AD case to gross down the after-TDS
            ' tax.
            Dim dblCesRt As Double = 0
            If blnSCApplicable Then
                dblCesRt = 100 + (100 * dblSCPercentRate) + ((100 + (100 * dblSCPercentRate)) * dblCessRate)
            Else
                dblCesRt = 100 + (dblCessRate * 100)
            End If

            ' Compares tax before TDS, less the estimated normal-rate STCG tax, with the
            ' grossed-down TDS. In this branch dblTotTaxAd is the special-rate tax minus
            ' everything already accounted for. From 2024-25 the estimated STCG tax is left out of
            ' that sum.
            If dblTaxBefTDS - (dblTaxesOnSCGInc * dblTaxRateRatio) < dblOtherTaxes Then

                Dim dblTaxAdvLess As Double
                dblTaxAdvLess = Val(frmTaxDetail.txtLTCGTax.Text)
                Dim dblTaxAdv As Double
                dblTaxAdv = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(1, 2).Value)
                Dim dblTotTaxOfSCST As Double
                dblTotTaxOfSCST = Math.Round(dblTaxesOnSCGInc * dblTaxRateRatio)
                dblTotTaxAd = dblLCGTaxAdsetOff - (dblTaxBefTDS - dblTotTD + Math.Round(dblTaxAdvLess) + dblTaxAdv + dblTotTaxOfSCST) + dblOtherTaxes
                If strAY >= "2024-25" Then
                    dblTotTaxAd = dblLCGTaxAdsetOff - (dblTaxBefTDS - dblTotTD + Math.Round(dblTaxAdvLess) + dblTaxAdv + dblOtherTaxes)
                End If
            Else
                Dim dblTaxAdvLess As Double
                ' Here dblTaxAdvLess also includes 10% of the five dividend amounts. It is reset
                ' to 0 once dblTotTaxAd has been computed.
                dblTaxAdvLess = Val(frmTaxDetail.txtLTCGTax.Text) + ((dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103) * 0.1)
                Dim dblTaxAdv As Double
                dblTaxAdv = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(1, 2).Value)
                Dim dblTotTaxOfSCST As Double
                dblTotTaxOfSCST = Math.Round(dblTaxesOnSCGInc * dblTaxRateRatio)
                ' In the non-company 44AD case, the amount deducted is the after-TDS tax grossed
                ' down by dblCesRt. For example, 52000 with dblCesRt 104 gives 50000.
                If dblTaxAfterTDS > 0 Then
                    If Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) <> Val(frmTaxDetail.txtTaxAftTDS.Text) And
                    (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) > 0 Or frmTaxDetail.dbl44ADIncomeForInterest > 0) And blnCompany = False Then
                        dblTotTaxAd = dblLCGTaxAdsetOff - Math.Round(dblTaxAfterTDS / dblCesRt * 100, 0)
                    Else
                        dblTotTaxAd = dblLCGTaxAdsetOff - (dblTaxBefTDS - dblTotTD + Math.Round(dblTaxAdvLess) + dblTaxAdv + dblTotTaxOfSCST + dblOtherTaxes)
                    End If
                Else
                    dblTotTaxAd = dblLCGTaxAdsetOff - (dblTaxBefTDS - dblTotTD + Math.Round(dblTaxAdvLess) + dblTaxAdv + dblTotTaxOfSCST + dblOtherTaxes)
                End If
                dblTaxAdvLess = 0
            End If
        ElseIf dblSCST + dblLCGTaxAdset = dblLTCGTaxTobePaid And Val(frmTaxDetail.txtTaxOnTotalIncome.Text) > 0 Then
            dblTotTaxAd = 0
        ElseIf dblSCST + dblLCGTaxAdset = dblLTCGTaxTobePaid Then
            dblTotTaxAd = dblLCGTaxAdsetOff - Val(frmTaxDetail.txtTaxOnTotalIncome.Text) + dblTotTD
        ElseIf dblLCGTaxAdset + dblSCST + RestLTCG10 + RestSTCG15 = dblLTCGTaxTobePaid Then
            dblTotTaxAd = 0
        ElseIf Val(frmTaxDetail.txtLTCGTax.Text) < dblLCGTaxAdsetOff Then
            dblTotTaxAd = Val(frmTaxDetail.txtLTCGTax.Text)
        Else
            dblTotTaxAd = 0
        End If

        ' Recalculation mode discards the amount worked out above. It is non-zero only when there
        ' is no normal tax and tax before TDS exactly equals dblTotTD; in that case it is the TDS
        ' grossed down with a fixed 0.04 cess.
        If strReCal234C = "True" Then
            dblTotTaxAd = 0
            If dblTotTdTaxes = 0 And dblTaxBefTDS - dblTotTD = 0 Then
                dblTotTaxAd = Math.Round(Val(frmTaxDetail.txtTDS.Text) / (100 + (100 * dblSCPercentRate) + ((100 + (100 * dblSCPercentRate)) * 0.04)) * 100)
            End If
        End If
        'shortfall 234C
        For intCount = 1 To 5
            ' The amount is spread over rows 1 to 5 against column 8. The first row whose column 8
            ' covers the remainder receives it, floored at 0, and the loop stops. From 2024-25,
            ' rows that do not cover it are filled to their column 8 value and reduce the
            ' remainder. For example, 5000 over 2000 then 4000 gives 2000 then 3000. Before
            ' 2024-25 such rows are skipped and the full amount moves to the next row.
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(intCount, 8).Value) >= dblTotTaxAd Then
                sprCapitalGainBreakUp_Sheet1.Cells(intCount, 9).Value = IIf(dblTotTaxAd < 0, 0, dblTotTaxAd)
                Exit For
            Else
                If strAY >= "2024-25" Then
                    sprCapitalGainBreakUp_Sheet1.Cells(intCount, 9).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intCount, 8).Value)
                    dblTotTaxAd = dblTotTaxAd - Val(sprCapitalGainBreakUp_Sheet1.Cells(intCount, 8).Value)
                End If
            End If
        Next

        'Write 234C calculation part
        For intCount = 0 To 4
            ' Each pass handles one installment (intCount 0 to 4) and reads row intCount + 1 of
            ' the breakup grid. Column 11 is used for companies and from 2017-18, column 12
            ' otherwise, with column 10 as the high-rated amount. Both amounts are 0 when there is
            ' no special-rate tax.
            If blnCompany = True Or strAY >= "2017-18" Then
                If dblLCGTaxAdsetOff = 0 Then
                    dblOtherTaxes = 0
                    dblHighRatedOtherTaxes = 0
                Else
                    dblOtherTaxes = Val(sprCapitalGainBreakUp_Sheet1.Cells(intCount + 1, 11).Value)
                    dblHighRatedOtherTaxes = Val(sprCapitalGainBreakUp_Sheet1.Cells(intCount + 1, 10).Value)
                End If
            Else
                If dblLCGTaxAdsetOff = 0 Then
                    dblOtherTaxes = 0
                    dblHighRatedOtherTaxes = 0
                Else
                    dblOtherTaxes = Val(sprCapitalGainBreakUp_Sheet1.Cells(intCount + 1, 12).Value)
                    dblHighRatedOtherTaxes = Val(sprCapitalGainBreakUp_Sheet1.Cells(intCount + 1, 10).Value)
                End If
            End If

            ' dblLTCGTaxTobePaid is reloaded from cell (5,10) on every pass. Below, it is also
            ' reused to hold the installment gap, so it no longer has its earlier meaning.
            dblLTCGTaxTobePaid = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 10).Value)

            ' Applying surcharge and then cess one after the other gives the same compounded
            ' factor as the single formula used above.
            If blnSCApplicable Then
                dblOtherTaxes = dblOtherTaxes + (dblOtherTaxes * dblSCPercentRate)
                dblOtherTaxes = dblOtherTaxes + (dblOtherTaxes * dblCessRate)

                dblHighRatedOtherTaxes = dblHighRatedOtherTaxes + (dblHighRatedOtherTaxes * dblSCPercentRate)
                dblHighRatedOtherTaxes = dblHighRatedOtherTaxes + (dblHighRatedOtherTaxes * dblCessRate)
            Else
                dblOtherTaxes = dblOtherTaxes + (dblOtherTaxes * dblCessRate)
                dblHighRatedOtherTaxes = dblHighRatedOtherTaxes + (dblHighRatedOtherTaxes * dblCessRate)
            End If

            ' The last installment takes whatever after-TDS tax is left after txtAdvTax and the
            ' previous shortfall. That shortfall is dblShortFall4, floored at 0, for companies and
            ' from 2017-18, or dblShortFall3 otherwise. Both were set on the previous pass, so the
            ' passes must run in order.
            If intCount = 4 Then
                If dblLTCGTaxTobePaid > 0 Then

                    If blnCompany = True Or strAY >= "2017-18" Then
                        If dblShortFall4 < 0 Then dblShortFall4 = 0
                        dblOtherTaxes = dblTaxAfterTDS - Val(frmTaxDetail.txtAdvTax.Text) - dblShortFall4
                    Else
                        dblOtherTaxes = dblTaxAfterTDS - Val(frmTaxDetail.txtAdvTax.Text) - dblShortFall3
                    End If
                End If
            ElseIf intCount = 3 And dblLTCGTaxTobePaid = 0 And dblTotTdTaxes = 0 Then
                ' With no normal tax and no cell (5,10) amount, the fourth installment carries the
                ' whole after-TDS tax. When that amount is positive, the next branch subtracts it
                ' from the rounded after-TDS tax.
                dblOtherTaxes = dblTaxAfterTDS
            ElseIf intCount = 3 And dblLTCGTaxTobePaid > 0 And dblTotTdTaxes = 0 Then
                dblOtherTaxes = Math.Round(dblTaxAfterTDS) - dblLTCGTaxTobePaid
            ElseIf intCount = 2 And dblTotTdTaxes = 0 And Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) > 0 Then
                If blnCompany = True Or strAY >= "2017-18" Then
                    dblLTCGTaxTobePaid = Math.Round(dblHighRatedOtherTaxes * 0.75 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                    If dblLTCGTaxTobePaid > 0 Then
                        dblOtherTaxes = Math.Round(dblHighRatedOtherTaxes * 0.75)
                    End If
                Else
                    dblLTCGTaxTobePaid = Math.Round(dblTotTdTaxes * 0.6 + dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                    If dblLTCGTaxTobePaid > 0 Then
                        dblOtherTaxes = Math.Round(dblTaxAfterTDS * 0.6)
                    End If
                End If
            ElseIf intCount = 2 And dblTotTdTaxes = 0 And blnCompany = True Then
                If blnCompany = True Or strAY >= "2017-18" Then
                    ' Companies with nothing paid by the third installment use 75% of the full
                    ' after-TDS tax instead of the high-rated amount.
                    dblLTCGTaxTobePaid = Math.Round(dblTaxAfterTDS * 0.75 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                    If dblLTCGTaxTobePaid > 0 Then
                        dblOtherTaxes = Math.Round(dblTaxAfterTDS * 0.75)
                    End If
                Else
                    dblLTCGTaxTobePaid = Math.Round(dblTotTdTaxes * 0.6 + dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                    If dblLTCGTaxTobePaid > 0 Then
                        dblOtherTaxes = Math.Round(dblTaxAfterTDS * 0.6)
                    End If
                End If

            ElseIf intCount = 1 And dblTotTdTaxes = 0 And Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) > 0 Then
                ' dblTotTdTaxes is 0 in this branch, so only dblOtherTaxes / 45 * 36 (80% of it)
                ' is compared with the first two payments. A positive gap sets dblOtherTaxes to
                ' 45% of the high-rated amount, or to 30% of the after-TDS tax in earlier years.
                If blnCompany = True Or strAY >= "2017-18" Then
                    dblLTCGTaxTobePaid = Math.Round(dblTotTdTaxes * 0.36 + dblOtherTaxes / 45 * 36 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)))

                    If dblLTCGTaxTobePaid > 0 Then
                        dblOtherTaxes = Math.Round(dblHighRatedOtherTaxes * 0.45)
                    End If
                Else
                    dblLTCGTaxTobePaid = Math.Round(dblTotTdTaxes * 0.3 + dblOtherTaxes - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value), 0)
                    If dblLTCGTaxTobePaid > 0 Then
                        dblOtherTaxes = Math.Round(dblTaxAfterTDS * 0.3, 0)
                    End If

                End If
            End If
            ' Companies use cumulative targets of 15%, 45%, 75% and 100% of dblTotTdTaxes, each
            ' plus the special-rate amount. For the first two installments, the 0.12 and 0.36
            ' multipliers and the /15*12 and /45*36 terms give 80% of the target. A shortfall is
            ' charged only when payments fall below that 80%, but it is then measured against the
            ' full target.
            If blnCompany Then
                Select Case intCount
                    Case 0
                        ' For example, with dblTotTdTaxes 100000, no special-rate amount and 10000
                        ' paid, the test gives 12000 - 10000 > 0, so the shortfall is 15000 -
                        ' 10000 = 5000. With 13000 paid, the test fails and everything is 0.
                        If (dblTotTdTaxes * 0.12) + (dblOtherTaxes / 15 * 12) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) > 0 Then
                            dblShortFall1 = (dblTotTdTaxes * 0.15) + (dblOtherTaxes) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            If dblShortFall1 > 0 Then
                                dblShort1 = Math.Round(dblShortFall1)
                                ' The part below 100 is dropped before taking 1% and multiplying
                                ' by 3. For example, 12345 gives 12300 * 0.01 * 3 = 369. The same
                                ' pattern recurs for every installment, with a multiplier of 3 for
                                ' the early ones and 1 for the last ones.
                                dbl234C1 = Math.Round(((dblShortFall1 - dblShortFall1 Mod 100) * 0.01) * 3)
                            Else
                                dblShort1 = 0
                                dbl234C1 = 0
                            End If
                        Else
                            dblShortFall1 = 0
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If

                        ' Columns 7 and 8 of the advance tax row receive the full amount and the
                        ' cumulative target for this installment.
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 8).Text = Math.Round(dblTotTdTaxes * 0.15 + dblOtherTaxes)
                    Case 1
                        If Math.Round((dblTotTdTaxes * 0.36) + (dblOtherTaxes / 45 * 36) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then
                            dblShortFall2 = (dblTotTdTaxes * 0.45) + (dblOtherTaxes) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))
                            If dblShortFall2 > 0 Then
                                dblShort2 = Math.Round(dblShortFall2)
                                dbl234C2 = Math.Round(((dblShortFall2 - dblShortFall2 Mod 100) * 0.01) * 3)
                            Else
                                dblShort2 = 0
                                dbl234C2 = 0
                            End If
                        Else
                            dblShortFall2 = 0
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 8).Text = Math.Round(dblTotTdTaxes * 0.45 + dblOtherTaxes)
                    Case 2
                        ' The third target has no 80% test and is rounded before its sign is
                        ' checked.
                        dblShortFall3 = Math.Round(dblTotTdTaxes * 0.75 + dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                        If dblShortFall3 > 0 Then
                            dblShort3 = Math.Round(dblShortFall3)
                            dbl234C3 = Math.Round(((dblShortFall3 - dblShortFall3 Mod 100) * 0.01) * 3)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 8).Text = Math.Round(dblTotTdTaxes * 0.75 + dblOtherTaxes)
                    Case 3
                        ' The fourth shortfall is capped at the after-TDS tax less the four
                        ' payments. For example, a 120000 target against 100000 after TDS with
                        ' 90000 paid gives 30000, which is capped to 10000.
                        dblShortFall4 = (dblTotTdTaxes + dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)))
                        If dblShortFall4 > dblTaxAfterTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then
                            dblShortFall4 = dblTaxAfterTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        End If
                        If dblShortFall4 > 0 Then
                            dblShort4 = Math.Round(dblShortFall4)
                            dbl234C4 = Math.Round(((dblShortFall4 - dblShortFall4 Mod 100) * 0.01) * 1)
                        Else
                            dblShort4 = 0
                            dbl234C4 = 0
                        End If

                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                    Case 4

                        ' A negative fourth shortfall is floored at 0 so that it does not inflate
                        ' the fifth. dblPrevInst sums all five payments.
                        If dblShortFall4 < 0 Then dblShortFall4 = 0

                        Dim dblPrevInst As Double
                        dblPrevInst = (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value))

                        ' The fifth shortfall is the special-rate amount less all five payments
                        ' and the fourth shortfall. If that is not positive but both dblOtherTaxes
                        ' and the reused dblLTCGTaxTobePaid are positive, the charge is computed
                        ' on the whole dblOtherTaxes.
                        dblShortFall5 = dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - dblShortFall4
                        If dblShortFall5 > 0 Then
                            dblShort5 = Math.Round(dblShortFall5)
                            dbl234C5 = Math.Round(((dblShortFall5 - dblShortFall5 Mod 100) * 0.01) * 1)
                        Else
                            If dblOtherTaxes > 0 And dblLTCGTaxTobePaid > 0 Then
                                dblShort5 = Math.Round(dblOtherTaxes)
                                dbl234C5 = Math.Round(((dblOtherTaxes - dblOtherTaxes Mod 100) * 0.01) * 1)
                            Else
                                dblShort5 = 0
                                dbl234C5 = 0
                            End If
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 7).Text = Math.Round(dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 8).Text = Math.Round(dblOtherTaxes)
                End Select

            ElseIf blnCompany = False And strAY >= "2017-18" Then
                ' Non-company returns from 2017-18 use the same targets and 80% tests as
                ' companies. In addition, each of the first three shortfalls is capped at the same
                ' share of dblTaxAfterTDS less the payments so far.
                Select Case intCount
                    Case 0
                        If (dblTotTdTaxes * 0.12) + (dblOtherTaxes / 15 * 12) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) > 0 Then
                            dblShortFall1 = (dblTotTdTaxes * 0.15) + (dblOtherTaxes) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            ' For example, with dblTotTdTaxes 100000, a special-rate amount of
                            ' 20000, 10000 paid and after-TDS tax 110000, the shortfall is 25000.
                            ' It is capped at 16500 - 10000 = 6500.
                            If dblShortFall1 > dblTaxAfterTDS * 0.15 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) Then
                                dblShortFall1 = dblTaxAfterTDS * 0.15 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            End If
                            If dblShortFall1 > 0 Then
                                dblShort1 = Math.Round(dblShortFall1)
                                dbl234C1 = Math.Round(((dblShortFall1 - dblShortFall1 Mod 100) * 0.01) * 3)
                            Else
                                dblShort1 = 0
                                dbl234C1 = 0
                            End If
                        Else
                            dblShortFall1 = 0
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 8).Text = Math.Round(dblTotTdTaxes * 0.15 + dblOtherTaxes)
                    Case 1
                        If Math.Round((dblTotTdTaxes * 0.36) + (dblOtherTaxes / 45 * 36) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then
                            dblShortFall2 = (dblTotTdTaxes * 0.45) + (dblOtherTaxes) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))
                            If dblShortFall2 > dblTaxAfterTDS * 0.45 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) Then
                                dblShortFall2 = dblTaxAfterTDS * 0.45 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                            End If
                            If dblShortFall2 > 0 Then
                                dblShort2 = Math.Round(dblShortFall2)
                                dbl234C2 = Math.Round(((dblShortFall2 - dblShortFall2 Mod 100) * 0.01) * 3)
                            Else
                                dblShort2 = 0
                                dbl234C2 = 0
                            End If
                        Else
                            dblShortFall2 = 0
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 8).Text = Math.Round(dblTotTdTaxes * 0.45 + dblOtherTaxes)
                    Case 2
                        dblShortFall3 = Math.Round(dblTotTdTaxes * 0.75 + dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                        If dblShortFall3 > dblTaxAfterTDS * 0.75 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) Then
                            dblShortFall3 = dblTaxAfterTDS * 0.75 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)
                        End If

                        If dblShortFall3 > 0 Then
                            dblShort3 = Math.Round(dblShortFall3)
                            dbl234C3 = Math.Round(((dblShortFall3 - dblShortFall3 Mod 100) * 0.01) * 3)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 8).Text = Math.Round(dblTotTdTaxes * 0.75 + dblOtherTaxes)
                    Case 3
                        Dim dblTaxPend As Double
                        ' From 2018-19, dblTaxPend cancels out of the target, because dblTaxPend +
                        ' dblTotTdTaxes + dblOtherTaxes equals txtTaxAftTDS. The shortfall is
                        ' therefore txtTaxAftTDS less the four payments. For example, 100000 with
                        ' 60000 paid gives 40000, capped at dblTaxPend + dblTaxAfterTDS less the
                        ' payments.
                        dblTaxPend = Val(frmTaxDetail.txtTaxAftTDS.Text) - (dblTotTdTaxes + dblOtherTaxes)
                        If strAY >= "2018-19" Then
                            dblShortFall4 = dblTaxPend + dblTotTdTaxes + dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) +
                            Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))

                            If dblShortFall4 > dblTaxPend + dblTaxAfterTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) +
                            Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then
                                dblShortFall4 = dblTaxPend + dblTaxAfterTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) +
                                Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                            End If
                        Else
                            dblShortFall4 = dblTotTdTaxes + dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) +
                            Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))

                            If dblShortFall4 > dblTaxAfterTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) +
                            Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then

                                dblShortFall4 = dblTaxAfterTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) +
                                Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                            End If

                        End If

                        If dblShortFall4 > 0 Then
                            dblShort4 = Math.Round(dblShortFall4)
                            dbl234C4 = Math.Round(((dblShortFall4 - dblShortFall4 Mod 100) * 0.01) * 1)
                        Else
                            dblShort4 = 0
                            dbl234C4 = 0
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                    Case 4
                        ' The inline If subtracts the fourth shortfall only when it is positive.
                        dblShortFall5 = dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - If(dblShortFall4 < 0, 0, dblShortFall4)
                        If dblShortFall5 > 0 Then
                            dblShort5 = Math.Round(dblShortFall5)
                            dbl234C5 = Math.Round(((dblShortFall5 - dblShortFall5 Mod 100) * 0.01) * 1)
                        Else
                            If dblOtherTaxes > 0 And dblLTCGTaxTobePaid > 0 Then
                                dblShort5 = Math.Round(dblOtherTaxes)
                                dbl234C5 = Math.Round(((dblOtherTaxes - dblOtherTaxes Mod 100) * 0.01) * 1)
                            Else
                                dblShort5 = 0
                                dbl234C5 = 0
                            End If

                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 7).Text = Math.Round(dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 8).Text = Math.Round(dblOtherTaxes)
                End Select
            Else
                ' Earlier non-company years use rows 1 to 4, with cumulative targets of 30%, 60%
                ' and 100% plus the special-rate amount, and no 80% test; intCount 0 matches no
                ' case. Cases 1 to 3 also store their fraction in column 1 of the advance tax
                ' grid, and payments are read from rows 1 to 4 of column 3.
                Select Case intCount
                    Case 1
                        dblShortFall1 = (dblTotTdTaxes * 0.3) + (dblOtherTaxes) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                        If dblShortFall1 > dblTaxAfterTDS * 0.3 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) Then
                            dblShortFall1 = dblTaxAfterTDS * 0.3 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 1).Value = 0.3
                        If dblShortFall1 > 0 Then
                            dblShort1 = Math.Round(dblShortFall1)
                            dbl234C1 = Math.Round(((dblShortFall1 - dblShortFall1 Mod 100) * 0.01) * 3)
                        Else
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 8).Text = Math.Round(dblTotTdTaxes * 0.3 + dblOtherTaxes)
                    Case 2
                        dblShortFall2 = Math.Round(dblTotTdTaxes * 0.6 + dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                        If dblShortFall2 > dblTaxAfterTDS * 0.6 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) Then
                            dblShortFall2 = dblTaxAfterTDS * 0.6 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 1).Value = 0.6
                        If dblShortFall2 > 0 Then
                            dblShort2 = Math.Round(dblShortFall2)
                            dbl234C2 = Math.Round(((dblShortFall2 - dblShortFall2 Mod 100) * 0.01) * 3)
                        Else
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 8).Text = Math.Round(dblTotTdTaxes * 0.6 + dblOtherTaxes)
                    Case 3
                        dblShortFall3 = dblTotTdTaxes + dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        ' The third target is capped at the whole after-TDS tax rather than at the
                        ' after-TDS tax less payments.
                        If dblShortFall3 > dblTaxAfterTDS Then
                            dblShortFall3 = dblTaxAfterTDS
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 1).Value = 1
                        If dblShortFall3 > 0 Then
                            dblShort3 = Math.Round(dblShortFall3)
                            dbl234C3 = Math.Round(((dblShortFall3 - dblShortFall3 Mod 100) * 0.01) * 1)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Math.Round(dblTotTdTaxes + dblOtherTaxes)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Math.Round(dblTotTdTaxes * 0.6 + dblOtherTaxes)
                    Case 4
                        ' The subtraction uses the rounded dblShort3, which is 0 whenever the
                        ' third shortfall was not positive.
                        dblShortFall4 = dblOtherTaxes - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - dblShort3
                        If dblShortFall4 > 0 Then
                            dblShort4 = Math.Round(dblShortFall4)
                            dbl234C4 = Math.Round(((dblShortFall4 - dblShortFall4 Mod 100) * 0.01) * 1)
                        Else
                            If dblOtherTaxes > 0 And dblLTCGTaxTobePaid > 0 Then
                                dblShort4 = Math.Round(dblOtherTaxes)
                                dbl234C4 = Math.Round(((dblOtherTaxes - dblOtherTaxes Mod 100) * 0.01) * 1)
                            Else
                                dblShort4 = 0
                                dbl234C4 = 0
                            End If

                        End If
                End Select
            End If
        Next
        ' When strReport234C is "False", the form closes once the results are in the ByRef
        ' parameters and frmTaxDetail's grid. Otherwise it is brought to the front, made topmost
        ' and activated.
        If strReport234C = "False" Then
            Me.Close()
        Else
            Me.BringToFront()
            Me.TopMost = True
            Me.Activate()
        End If
    End Sub


End Class
