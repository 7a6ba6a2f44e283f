' Works out how far advance-tax payments fall short at each instalment and the interest on each
' shortfall, and returns both through ByRef arguments. Capital-gain rows are first loaded into the
' breakup grid. Dividend and winnings amounts are then folded in, and the total tax is read from
' frmTaxDetail. Brought-forward loss tables are queried to size the capital-gain tax share
' (dblLtcg), which is placed as a required addition in grid column 9. A final loop walks the
' instalments in order, so later instalments can reuse the shared dblShortFall fields set by
' earlier ones, and then closes the form.
#Region " Imports " 

Imports System.Data.OleDb
Imports OpenQA.Selenium
Imports BriteRex
Imports BriteRex.SharedCls
Imports System.Runtime.Versioning

#End Region

Partial Public Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form

#Region "CGAdvance Calculation"
    ''' <summary>
    ''' Fills dblShort1..5 with rounded shortfalls and dbl234C1..5 with interest. For non-company
    ''' assessees on the older branch, only slots 1 to 4 are written, so the caller's dblShort5 and
    ''' dbl234C5 keep their incoming values. When blnSCApplicable is set, dblSCPercentRate is
    ''' applied as a fraction (0.1 means ten per cent) before the shared dblCessRate.
    ''' </summary>
    Public Sub CalculateCGShortFall_WithoutCGSlabExemption(ByVal blnCompany As Boolean, ByVal blnSCApplicable As Boolean, ByVal dblSCPercentRate As Double, ByRef dblShort1 As Double, ByRef dblShort2 As Double, ByRef dblShort3 As Double, ByRef dblShort4 As Double, ByRef dblShort5 As Double, ByRef dbl234C1 As Double, ByRef dbl234C2 As Double, ByRef dbl234C3 As Double, ByRef dbl234C4 As Double, ByRef dbl234C5 As Double)
        Dim dblTotalTax1 As Double
        Dim dblTax4 As Double
        Dim dblLtcgTax As Double
        Dim intLoop As Short
        Dim dblLtcg As Double
        Dim dblSur As Double
        Dim dblTotalTaxPay As Double
        Dim dblTotalTaxPayNo As Double
        Dim dblRebate As Double
        Dim dblLtcg10 As Double
        Dim dblSttcg10 As Double
        Dim dblLtcg1 As Double
        Dim dblSttcg As Double
        Dim dblAsls As Double
        Dim dblTempTax4 As Double
        Dim dblRequiredAddition As Double
        Dim dblMITax As Double
        Dim dblMaxLtcg112ATax As Double
        Dim dblLtcgTax112A As Double

        ' This must run first, because every later read of sprCapitalGainBreakUp_Sheet1 (columns 6
        ' to 14) expects the breakup rows to be loaded already.
        LoadCGBreakup()
        '_____ Count Required LTCG Addition For Short fall Calculation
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
        ' strAY is compared as a string, so this gate depends on the year text sorting in the same
        ' order as the years. The winnings amounts loaded here are added to column 5 and later to
        ' dblSttcg.
        If Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString) > 0 And strAY >= "2022-23" Then
            LoadWinningLot()
            sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value) + dblWin1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value) + dblWin1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value) + dblWin1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value) + dblWin1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value) + dblWin3103
        End If
        ' Sets column 14 to 0.3 on rows 1 to NonEmptyRowCount-1 and leaves row 0 unchanged. When
        ' the sheet has one non-empty row or fewer, the loop body does not run.
        For i As Short = 1 To sprCapitalGainBreakUp_Sheet1.NonEmptyRowCount - 1
            sprCapitalGainBreakUp_Sheet1.Cells(i, 14).Value = 0.3
        Next

        ' Uses the 44AD-based tax figures only for a non-company whose 44AD tax text differs from
        ' the ordinary tax text and that has either a positive 44AD tax or positive 44AD income
        ' for interest. Otherwise the ordinary tax after TDS and cell (4,2) of the tax grid are
        ' used.
        If Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) <> Val(frmTaxDetail.txtTaxAftTDS.Text) And (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) > 0 Or frmTaxDetail.dbl44ADIncomeForInterest > 0) And Not blnCompany Then
            dblTotalTax1 = Val(frmTaxDetail.txtTaxAfterTDS44AD.Text)
            dblTax4 = Val(frmTaxDetail.txtTaxExcluding44AD.Text)
        Else
            dblTotalTax1 = Val(frmTaxDetail.txtTaxAftTDS.Text)
            dblTax4 = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(4, 2).Value)
        End If

        ' Caps the 112A income at 100000 before taxing it. For example, 250000 becomes 100000,
        ' which gives Round(10000) + 400 = 10400, while 60000 gives 6000 + 240 = 6240.
        If Val(frmTaxDetail.dblLTCG112AInc) > 100000 Then
            dblLtcgTax112A = 100000
        Else
            dblLtcgTax112A = Val(frmTaxDetail.dblLTCG112AInc)
        End If
        dblMITax = Math.Round(dblLtcgTax112A * (0.1)) + dblLtcgTax112A * 0.1 * 0.04

        ' The same dblMITax is added back again in the later-year fourth-instalment formula, where
        ' it goes through dblTemp.
        dblTotalTax1 += dblMITax
        ' These are shared fields, not locals. The instalment loop reads dblShortFall3 and
        ' dblShortFall4 from earlier iterations, so they are reset here to stop values from a
        ' previous call leaking in.
        dblShortFall1 = 0
        dblShortFall2 = 0
        dblShortFall3 = 0
        dblShortFall4 = 0
        dblShortFall5 = 0
        ' Lets the form process pending window messages before the database work that follows.
        Application.DoEvents()
        dblLtcg10 = 0
        dblSttcg10 = 0
        ' Single quotes in strAY are doubled before the value is placed in the SQL text.
        StrSql = "Select LTCG10,LTCG20,STCG15,STCG30,STCGOther From BfLosses Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        Dim dtbfloss As DataTable = GetTable(StrSql)
        ' When the query finds a row, dblLtcg10 holds the sum of the two LTCG loss columns and
        ' dblSttcg10 the sum of the three STCG loss columns. These totals take part only in the
        ' equality tests against dblMaxLtcg112ATax.
        If dtbfloss.Rows.Count > 0 Then
            dblLtcg10 = Val(dtbfloss.Rows(9).Item("LTCG10").ToString) + Val(dtbfloss.Rows(9).Item("LTCG20").ToString)
            dblSttcg10 = Val(dtbfloss.Rows(9).Item("STCG15").ToString) + Val(dtbfloss.Rows(9).Item("STCG30").ToString) + Val(dtbfloss.Rows(9).Item("STCGOther").ToString)
        Else
            dblLtcg10 = 0
            dblSttcg10 = 0
        End If
        dblLtcg = 0
        dblAsls = 0
        dblLtcgTax = 0
        ' dblRebate is subtracted from dblTax4 wherever the required addition is worked out.
        dblRebate = Val(frmTaxDetail.sprRebate_Sheet1.Cells(0, 1).Value)
        ' Cell (6,6) of the breakup grid acts as the comparison total. When it is negative,
        ' dblAsls is forced to 0, and a zero dblAsls in turn zeroes the per-instalment tax read in
        ' the final loop.
        dblMaxLtcg112ATax = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 6).Value)
        If dblMaxLtcg112ATax < 0 Then
            dblAsls = 0
        Else
            dblAsls = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 7).Value)
        End If
        dtbfloss.Clear()
        dtbfloss = New DataTable

        ' Reads the current-year loss set-off rows. Each Select picks the row whose SourceOfIncome
        ' equals the label and takes its CurrYearIncome, treating DBNull as 0. dblTempTax4 holds
        ' only the normal-rate STCG, which is later multiplied by 0.3.
        StrSql = "Select * From BfLossesSetOff Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtbfloss = GetTable(StrSql)
        If dtbfloss.Rows.Count > 0 Then
            dblLtcg1 = Val(IIf(IsDBNull(dtbfloss.Select("SourceOfIncome='LTCG Taxable @10%'")(0).Item("CurrYearIncome")), 0, dtbfloss.Select("SourceOfIncome='LTCG Taxable @10%'")(0).Item("CurrYearIncome")))
            dblLtcg1 += Val(IIf(IsDBNull(dtbfloss.Select("SourceOfIncome='LTCG Taxable @20%'")(0).Item("CurrYearIncome")), 0, dtbfloss.Select("SourceOfIncome='LTCG Taxable @20%'")(0).Item("CurrYearIncome")))
            dblSttcg = Val(IIf(IsDBNull(dtbfloss.Select("SourceOfIncome='STCG Taxable @ 15 %'")(0).Item("CurrYearIncome")), 0, dtbfloss.Select("SourceOfIncome='STCG Taxable @ 15 %'")(0).Item("CurrYearIncome")))
            dblSttcg += Val(IIf(IsDBNull(dtbfloss.Select("SourceOfIncome='STCG Taxable @ 30%'")(0).Item("CurrYearIncome")), 0, dtbfloss.Select("SourceOfIncome='STCG Taxable @ 30%'")(0).Item("CurrYearIncome")))
            dblSttcg += Val(IIf(IsDBNull(dtbfloss.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")), 0, dtbfloss.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")))
            dblTempTax4 = Val(IIf(IsDBNull(dtbfloss.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")), 0, dtbfloss.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")))
        Else
            dblLtcg1 = 0
            dblSttcg = 0
        End If
        dtbfloss.Dispose()
        ' For these years, winnings are counted as short-term gains.
        If strAY >= "2022-23" Then
            dblSttcg = dblSttcg + dblWin1605 + dblWin1609 + dblWin1612 + dblWin1603 + dblWin3103
        End If
        ' For the older years, dividend sums are added to LTCG. For later years they go to STCG
        ' and also to dblTempTax4, so they enter the 0.3 deduction in the required-addition test.
        If strAY <= "2020-21" Then
            dblLtcg1 = dblLtcg1 + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
        Else
            dblSttcg = dblSttcg + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
            dblTempTax4 = dblTempTax4 + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
        End If
        ' With no current-year gains at all, dblAsls is cleared, which skips the capital-gain
        ' share in every later step.
        If dblLtcg1 = 0 And dblSttcg = 0 Then dblAsls = 0

        ' This is a two-pass fixed-point loop. On the first pass dblLtcg is 0, so only the dblLtcg
        ' = 0 exit can fire. That pass sets dblLtcg to total tax minus the grossed-up dblAsls,
        ' floored at 0. The second pass can then take the dblLtcg > 0 exits or reduce dblAsls by
        ' txtLTCGTax.
        For intLoop = 1 To 2
            dblLtcgTax = dblAsls
            If dblLtcg > 0 And dblLtcg1 + dblSttcg = dblMaxLtcg112ATax Then
                Exit For
            End If
            If dblLtcg > 0 And dblLtcg1 + dblSttcg + dblLtcg10 + dblSttcg10 = dblMaxLtcg112ATax Then
                Exit For
            End If

            If dblLtcg = 0 And dblLtcg1 + dblSttcg + dblLtcg10 + dblSttcg10 = dblMaxLtcg112ATax And dblTax4 = 0 Then
                Exit For
            End If
            ' Example with cess 0.04 and no surcharge: dblAsls 10000 and txtLTCGTax 4000 give
            ' 6000, which grosses up to 6240. With dblTotalTax1 at 50000, dblLtcg becomes 43760.
            If dblLtcg > 0 And Val(frmTaxDetail.txtLTCGTax.Text) < dblAsls Then
                dblLtcgTax = dblAsls - Val(frmTaxDetail.txtLTCGTax.Text)
            End If
            If blnSCApplicable Then
                ' Surcharge is applied first, and cess is then applied to the tax plus surcharge.
                ' For 10000 with surcharge 0.1 and cess 0.04: 10000 + 1000 + 11000 × 0.04 = 11440.
                dblLtcgTax = dblLtcgTax + (dblLtcgTax * dblSCPercentRate) + ((dblLtcgTax + (dblLtcgTax * dblSCPercentRate)) * dblCessRate)
            Else
                dblLtcgTax = dblLtcgTax + (dblLtcgTax * dblCessRate)
            End If
            dblLtcg = IIf((dblTotalTax1 - dblLtcgTax) < 0, 0, dblTotalTax1 - dblLtcgTax)
        Next

        ' Clears column 9 on rows 0 to 5, so that at most one row carries the required addition
        ' written below.
        dblLtcgTax = 0
        For intRow As Short = 0 To 5
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 9).Value = 0
        Next intRow
        ' This chain picks dblRequiredAddition. The first branch runs only when total tax did not
        ' exceed the grossed-up capital-gain tax (dblLtcg = 0) and tax net of rebate is not
        ' negative.
        If dblLtcg = 0 And dblTax4 - dblRebate >= 0 Then

            If blnSCApplicable Then
                ' Backs the TDS amount out of its grossed-up form. Without surcharge and with cess
                ' 0.04, a TDS of 10400 becomes 10400 / 104 × 100 = 10000.
                dblLtcgTax = Math.Round((Val(frmTaxDetail.txtTDS.Text) / (100 + (100 * dblSCPercentRate) + 3) * 100), 0)
            Else
                dblLtcgTax = Math.Round((Val(frmTaxDetail.txtTDS.Text) / (100 + (dblCessRate * 100)) * 100), 0)
            End If

            ' This is the gross-up divisor used to back dblTotalTax1 out of surcharge and cess.
            ' Surcharge 0.1 with cess 0.04 gives 110 + 4.4 = 114.4, and with no surcharge it gives
            ' 104.
            Dim dblTaxMultiplicator As Double = 0
            If blnSCApplicable Then
                dblTaxMultiplicator = (100 + (100 * dblSCPercentRate)) + ((100 + (100 * dblSCPercentRate)) * dblCessRate)
            Else
                dblTaxMultiplicator = 100 + (dblCessRate * 100)
            End If

            ' Compares tax after removing 0.3 of the normal-rate STCG against the backed-out TDS,
            ' to decide which formula yields the required addition.
            If dblTax4 - (dblTempTax4 * 0.3) < dblLtcgTax Then
                Dim dblStcg As Double = Val(frmTaxDetail.txtLTCGTax.Text)
                Dim dblTotalTax As Double = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(1, 2).Value)
                Dim dblTempTax As Double = Math.Round(dblTempTax4 * 0.3)
                dblRequiredAddition = dblAsls - ((dblTax4 - dblRebate) + Math.Round(dblStcg) + dblTotalTax + dblTempTax) + dblLtcgTax
            Else
                ' Here the STCG tax is txtLTCGTax plus 0.1 of the dividend sums.
                Dim dblStcg As Double = Val(frmTaxDetail.txtLTCGTax.Text) + ((dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103) * 0.1)
                If dblTotalTax1 > 0 Then
                    If Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) <> Val(frmTaxDetail.txtTaxAftTDS.Text) And (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) > 0 Or frmTaxDetail.dbl44ADIncomeForInterest > 0) And Not blnCompany Then
                        ' Example: dblTotalTax1 of 20800 with divisor 104 gives 20000, so dblAsls
                        ' of 25000 leaves a required addition of 5000.
                        dblRequiredAddition = dblAsls - (Math.Round(dblTotalTax1 / dblTaxMultiplicator * 100, 0))
                    Else
                        dblRequiredAddition = dblAsls - ((dblTax4 - dblRebate) + dblStcg)
                    End If
                Else
                    dblRequiredAddition = dblAsls - ((dblTax4 - dblRebate) + dblStcg)
                End If

                dblStcg = 0

            End If
        ElseIf dblLtcg1 + dblSttcg = dblMaxLtcg112ATax And Val(frmTaxDetail.txtTaxOnTotalIncome.Text) > 0 Then
            dblRequiredAddition = 0
        ElseIf dblLtcg1 + dblSttcg = dblMaxLtcg112ATax Then
            dblRequiredAddition = dblAsls - Val(frmTaxDetail.txtTaxOnTotalIncome.Text) + dblRebate
        ElseIf dblLtcg10 + dblSttcg10 + dblLtcg1 + dblSttcg = dblMaxLtcg112ATax Then
            dblRequiredAddition = 0
        ElseIf Val(frmTaxDetail.txtLTCGTax.Text) < dblAsls Then
            dblRequiredAddition = Val(frmTaxDetail.txtLTCGTax.Text)
        Else
            dblRequiredAddition = 0
        End If

        ' Scans rows 1 to 5 and writes the addition into the first row whose column 8 is at least
        ' that amount, flooring negative additions at 0. When no row qualifies, column 9 stays 0
        ' from the earlier clear.
        For intLoop = 1 To 5

            If Val(sprCapitalGainBreakUp_Sheet1.Cells(intLoop, 8).Value) >= dblRequiredAddition Then
                sprCapitalGainBreakUp_Sheet1.Cells(intLoop, 9).Value = IIf(dblRequiredAddition < 0, 0, dblRequiredAddition)
                Exit For
            End If
        Next

        ' Iterations 0 to 4 stand for the instalments, and each one reads grid row intLoop+1.
        ' Companies and later years read column 11, other cases read column 12, and both read
        ' column 10 as dblTotalTaxPayNo.
        For intLoop = 0 To 4
            If blnCompany Or strAY >= "2017-18" Then
                If dblAsls = 0 Then
                    dblTotalTaxPay = 0
                    dblTotalTaxPayNo = 0
                Else
                    dblTotalTaxPay = Val(sprCapitalGainBreakUp_Sheet1.Cells(intLoop + 1, 11).Value)
                    dblTotalTaxPayNo = Val(sprCapitalGainBreakUp_Sheet1.Cells(intLoop + 1, 10).Value)
                End If
            Else
                If dblAsls = 0 Then
                    dblTotalTaxPay = 0
                    dblTotalTaxPayNo = 0
                Else
                    dblTotalTaxPay = Val(sprCapitalGainBreakUp_Sheet1.Cells(intLoop + 1, 12).Value)
                    dblTotalTaxPayNo = Val(sprCapitalGainBreakUp_Sheet1.Cells(intLoop + 1, 10).Value)
                End If
            End If

            ' Cell (5,7) is re-read on every pass. A positive dblSur switches the last-instalment
            ' and third-iteration overrides and enables the fallback shortfall used when the
            ' computed shortfall is not positive.
            dblSur = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 7).Value)
            If blnSCApplicable Then
                dblTotalTaxPay = dblTotalTaxPay + (dblTotalTaxPay * dblSCPercentRate)
                dblTotalTaxPay = dblTotalTaxPay + (dblTotalTaxPay * dblCessRate)
                dblTotalTaxPayNo = dblTotalTaxPayNo + (dblTotalTaxPayNo * dblSCPercentRate)
                dblTotalTaxPayNo = dblTotalTaxPayNo + (dblTotalTaxPayNo * dblCessRate)
            Else
                dblTotalTaxPay = dblTotalTaxPay + (dblTotalTaxPay * dblCessRate)
                dblTotalTaxPayNo = dblTotalTaxPayNo + (dblTotalTaxPayNo * dblCessRate)
            End If

            ' On the last iteration with dblSur > 0, the tax due is total tax less txtAdvTax less
            ' the shortfall stored by an earlier iteration. That is the fourth for companies and
            ' later years and the third otherwise, which is why the loop order matters.
            If intLoop = 4 Then
                If dblSur > 0 Then
                    If (blnCompany Or strAY >= "2017-18") Then
                        dblTotalTaxPay = dblTotalTax1 - Val(frmTaxDetail.txtAdvTax.Text) - dblShortFall4
                    Else
                        dblTotalTaxPay = dblTotalTax1 - Val(frmTaxDetail.txtAdvTax.Text) - dblShortFall3
                    End If
                End If
            ElseIf intLoop = 3 And dblSur = 0 And dblLtcg = 0 Then
                dblTotalTaxPay = dblTotalTax1
            ElseIf intLoop = 3 And dblSur > 0 And dblLtcg = 0 Then
                dblTotalTaxPay = Math.Round(dblTotalTax1) - dblSur
            ElseIf intLoop = 2 And dblLtcg = 0 And Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) > 0 Then
                If blnCompany Or strAY >= "2017-18" Then
                    If Math.Round((dblTotalTaxPayNo * 0.75) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))) > 0 Then
                        dblTotalTaxPay = Math.Round((dblTotalTaxPayNo * 0.75))
                    End If
                Else
                    If Math.Round((dblLtcg * 0.6) + dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))) > 0 Then
                        dblTotalTaxPay = Math.Round(dblTotalTax1 * 0.6)
                    End If
                End If
            ElseIf intLoop = 1 And dblLtcg = 0 And Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) > 0 Then
                If blnCompany Or strAY >= "2017-18" Then
                    If Math.Round((dblLtcg * (36 / 100)) + (dblTotalTaxPay / 45 * 36) - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)))) > 0 Then
                        dblTotalTaxPay = Math.Round((dblTotalTaxPayNo * 0.45))
                    End If
                Else
                    If Math.Round((dblLtcg * 0.3) + dblTotalTaxPay - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value), 0) > 0 Then
                        dblTotalTaxPay = Math.Round((dblTotalTax1 * 0.3), 0)
                    End If
                End If
            End If
            ' Company branch. Each shortfall's interest is the shortfall rounded down to a
            ' multiple of 100, times 0.01, times 3 for the first three instalments or 1 for the
            ' last two. For example, 12345 becomes 12300 × 0.03 = 369.
            If blnCompany Then
                If intLoop = 0 Then
                    ' The test compares 12/15 of the tax with the payment, but the shortfall
                    ' charged is the full 15 share. With tax 15000 and payment 11000, the test
                    ' gives 1000 > 0 and the shortfall is 4000, with interest 120. A payment of
                    ' 12500 fails the test and yields no shortfall.
                    If (dblLtcg * (12 / 100)) + (dblTotalTaxPay / 15 * 12) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) > 0 Then
                        dblShortFall1 = (dblLtcg * 0.15) + dblTotalTaxPay - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                        If dblShortFall1 > 0 Then
                            dblShort1 = Math.Round(dblShortFall1)
                            dbl234C1 = Math.Round((dblShortFall1 - (dblShortFall1 Mod 100)) * 0.01 * 3)
                        Else
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If
                    Else
                        dblShortFall1 = 0
                        dblShort1 = 0
                        dbl234C1 = 0
                    End If
                ElseIf intLoop = 1 Then
                    ' Same pattern for the second instalment: it tests 36/45 of the amount against
                    ' cumulative payments in rows 0 and 1, and the shortfall uses the 45 share.
                    If Math.Round((dblLtcg * (36 / 100)) + (dblTotalTaxPay / 45 * 36) - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)))) > 0 Then
                        dblShortFall2 = dblLtcg * (45 / 100) + dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)))
                        If dblShortFall2 > 0 Then
                            dblShort2 = Math.Round(dblShortFall2)
                            dbl234C2 = Math.Round((dblShortFall2 - (dblShortFall2 Mod 100)) * 0.01 * 3)
                        Else
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                    Else
                        dblShortFall2 = 0
                        dblShort2 = 0
                        dbl234C2 = 0
                    End If
                ElseIf intLoop = 2 Then
                    dblShortFall3 = Math.Round(dblLtcg * (75 / 100) + dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))))
                    If dblShortFall3 > 0 Then
                        dblShort3 = Math.Round(dblShortFall3)
                        dbl234C3 = Math.Round((dblShortFall3 - (dblShortFall3 Mod 100)) * 0.01 * 3)
                    Else
                        dblShort3 = 0
                        dbl234C3 = 0
                    End If
                ElseIf intLoop = 3 Then
                    ' The fourth shortfall is capped at total tax minus the four payments. It is
                    ' stored in the shared field so that the fifth iteration can subtract it,
                    ' including when it is negative.
                    dblShortFall4 = dblLtcg + dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)))
                    If dblShortFall4 > (dblTotalTax1 - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)))) Then dblShortFall4 = dblTotalTax1 - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)))
                    If dblShortFall4 > 0 Then
                        dblShort4 = Math.Round(dblShortFall4)
                        dbl234C4 = Math.Round((dblShortFall4 - (dblShortFall4 Mod 100)) * 0.01 * 1)
                    Else
                        dblShort4 = 0
                        dbl234C4 = 0
                    End If
                ElseIf intLoop = 4 Then
                    ' The fifth shortfall subtracts dblShortFall4 as stored, negative values
                    ' included. When the result is not positive but surcharge and tax are both
                    ' positive, the whole dblTotalTaxPay becomes the shortfall.
                    dblShortFall5 = dblTotalTaxPay - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - dblShortFall4
                    If dblShortFall5 > 0 Then
                        dblShort5 = Math.Round(dblShortFall5)
                        dbl234C5 = Math.Round((dblShortFall5 - (dblShortFall5 Mod 100)) * 0.01 * 1)
                    Else
                        If dblTotalTaxPay > 0 And dblSur > 0 Then
                            dblShort5 = Math.Round(dblTotalTaxPay)
                            dbl234C5 = Math.Round((dblTotalTaxPay - (dblTotalTaxPay Mod 100)) * 0.01 * 1)
                        Else
                            dblShort5 = 0
                            dbl234C5 = 0
                        End If
                    End If
                End If
            Else
                ' Non-company later-year branch. This repeats the company thresholds but also caps
                ' each shortfall at the matching fraction of dblTotalTax1 (15, 45, 75) minus the
                ' payments to date.
                If Not blnCompany And strAY >= "2017-18" Then
                    If intLoop = 0 Then
                        If (dblLtcg * (12 / 100)) + (dblTotalTaxPay / 15 * 12) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) > 0 Then
                            dblShortFall1 = (dblLtcg * 0.15) + dblTotalTaxPay - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            If dblShortFall1 > ((dblTotalTax1 * (15 / 100))) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) Then dblShortFall1 = ((dblTotalTax1 * (15 / 100))) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            If dblShortFall1 > 0 Then
                                dblShort1 = Math.Round(dblShortFall1)
                                dbl234C1 = Math.Round((dblShortFall1 - (dblShortFall1 Mod 100)) * 0.01 * 3)
                            Else
                                dblShort1 = 0
                                dbl234C1 = 0
                            End If
                        Else
                            dblShortFall1 = 0
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If
                    ElseIf intLoop = 1 Then
                        If Math.Round((dblLtcg * (36 / 100)) + (dblTotalTaxPay / 45 * 36) - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)))) > 0 Then
                            dblShortFall2 = (dblLtcg * 0.45) + dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)))
                            If dblShortFall2 > ((dblTotalTax1 * 0.45) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)) Then dblShortFall2 = ((dblTotalTax1 * 0.45) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))
                            If dblShortFall2 > 0 Then
                                dblShort2 = Math.Round(dblShortFall2)
                                dbl234C2 = Math.Round((dblShortFall2 - (dblShortFall2 Mod 100)) * 0.01 * 3)
                            Else
                                dblShort2 = 0
                                dbl234C2 = 0
                            End If
                        Else
                            dblShortFall2 = 0
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                    ElseIf intLoop = 2 Then
                        dblShortFall3 = Math.Round(dblLtcg * (75 / 100) + dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))))
                        If dblShortFall3 > ((dblTotalTax1 * (75 / 100))) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) Then dblShortFall3 = ((dblTotalTax1 * (75 / 100))) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)
                        If dblShortFall3 > 0 Then
                            dblShort3 = Math.Round(dblShortFall3)
                            dbl234C3 = Math.Round((dblShortFall3 - (dblShortFall3 Mod 100)) * 0.01 * 3)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If
                    ElseIf intLoop = 3 Then
                        Dim dblTemp As Double
                        ' dblTemp is chosen so that dblTemp + dblLtcg + dblTotalTaxPay equals
                        ' txtTaxAftTDS + dblMITax. For later years the fourth shortfall is that
                        ' amount less the four payments. For example, 50000 + 6240 − 40000 =
                        ' 16240.
                        dblTemp = Val(frmTaxDetail.txtTaxAftTDS.Text) + dblMITax - (dblLtcg + dblTotalTaxPay)
                        If strAY >= "2018-19" Then
                            dblShortFall4 = dblTemp + dblLtcg + dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)))
                            If dblShortFall4 > (dblTemp + dblTotalTax1 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))) Then dblShortFall4 = dblTemp + dblTotalTax1 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        Else
                            dblShortFall4 = (dblLtcg + dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))))
                            If dblShortFall4 > (dblTotalTax1 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))) Then dblShortFall4 = dblTotalTax1 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        End If
                        If dblShortFall4 > 0 Then
                            dblShort4 = Math.Round(dblShortFall4)
                            dbl234C4 = Math.Round((dblShortFall4 - (dblShortFall4 Mod 100)) * 0.01 * 1)
                        Else
                            dblShort4 = 0
                            dbl234C4 = 0
                        End If
                    ElseIf intLoop = 4 Then
                        ' Unlike the company branch, a negative fourth shortfall counts as 0 here,
                        ' so overpayment at the fourth instalment does not enlarge the fifth
                        ' shortfall.
                        dblShortFall5 = dblTotalTaxPay - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - (If(dblShortFall4 < 0, 0, dblShortFall4))
                        If dblShortFall5 > 0 Then
                            dblShort5 = Math.Round(dblShortFall5)
                            dbl234C5 = Math.Round((dblShortFall5 - (dblShortFall5 Mod 100)) * 0.01 * 1)
                        Else
                            If dblTotalTaxPay > 0 And dblSur > 0 Then
                                dblShort5 = Math.Round(dblTotalTaxPay)
                                dbl234C5 = Math.Round((dblTotalTaxPay - (dblTotalTaxPay Mod 100)) * 0.01 * 1)
                            Else
                                dblShort5 = 0
                                dbl234C5 = 0
                            End If
                        End If
                    End If
                Else
                    ' Older non-company branch, with four instalments read from payment rows 1 to
                    ' 4. Iteration 0 does nothing, and iterations 1 to 4 fill output slots 1 to 4.
                    ' Each step also writes its cumulative rate (0.3, 0.6, 1) into column 1 of
                    ' frmTaxDetail's advance-tax grid.
                    If intLoop = 1 Then
                        dblShortFall1 = (dblLtcg * 0.3) + dblTotalTaxPay - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                        If dblShortFall1 > ((dblTotalTax1 * (30 / 100))) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) Then dblShortFall1 = ((dblTotalTax1 * (30 / 100))) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 1).Value = 0.3
                        If dblShortFall1 > 0 Then
                            dblShort1 = Math.Round(dblShortFall1)
                            dbl234C1 = Math.Round((dblShortFall1 - (dblShortFall1 Mod 100)) * 0.01 * 3)
                        Else
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If
                    ElseIf intLoop = 2 Then
                        dblShortFall2 = Math.Round((dblLtcg * (60 / 100)) + dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))))
                        If dblShortFall2 > ((dblTotalTax1 * (60 / 100))) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) Then dblShortFall2 = ((dblTotalTax1 * (60 / 100))) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 1).Value = 0.6
                        If dblShortFall2 > 0 Then
                            dblShort2 = Math.Round(dblShortFall2)
                            dbl234C2 = Math.Round((dblShortFall2 - (dblShortFall2 Mod 100)) * 0.01 * 3)
                        Else
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                    ElseIf intLoop = 3 Then
                        dblShortFall3 = dblLtcg + dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)))
                        ' The third shortfall here is capped at the full dblTotalTax1 and carries
                        ' interest at 1 per hundred, not 3.
                        If dblShortFall3 > dblTotalTax1 Then dblShortFall3 = dblTotalTax1
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 1).Value = 1
                        If dblShortFall3 > 0 Then
                            dblShort3 = Math.Round(dblShortFall3)
                            dbl234C3 = Math.Round((dblShortFall3 - (dblShortFall3 Mod 100)) * 0.01 * 1)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If
                    ElseIf intLoop = 4 Then
                        ' This subtracts the rounded output dblShort3, not the shared
                        ' dblShortFall3, after the four payments.
                        dblShortFall4 = dblTotalTaxPay - ((Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value))) - dblShort3
                        If dblShortFall4 > 0 Then
                            dblShort4 = Math.Round(dblShortFall4)
                            dbl234C4 = Math.Round((dblShortFall4 - (dblShortFall4 Mod 100)) * 0.01 * 1)
                        Else
                            If dblTotalTaxPay > 0 And dblSur > 0 Then
                                dblShort4 = Math.Round(dblTotalTaxPay)
                                dbl234C4 = Math.Round((dblTotalTaxPay - (dblTotalTaxPay Mod 100)) * 0.01 * 1)
                            Else
                                dblShort4 = 0
                                dbl234C4 = 0
                            End If
                        End If

                    End If
                End If
            End If
        Next
        ' The form closes once every output has been assigned, so callers read only the ByRef
        ' results.
        Me.Close()


    End Sub
#End Region
End Class
