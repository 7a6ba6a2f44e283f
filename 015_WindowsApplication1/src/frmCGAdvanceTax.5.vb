' Works out, for five advance-tax installments, how far the payments fall short of the required
' share of tax, and returns each shortfall and a charge on it through ByRef arguments. It first
' adds extra amounts to sprCapitalGainBreakUp_Sheet1 after LoadDividend, LoadWinningLot and
' LoadVDAIncome. It then reads two database tables of brought-forward figures and derives
' dblLTCGTaxFA, the tax taken out of the tax after TDS before the installment percentages apply.
' Next it spreads an extra amount down column 9 of that sheet. It then walks installments 0 to 4
' on a company, an individual AY 2017-18 onward, or an older individual schedule, and writes each
' installment's base and target into columns 7 and 8 of frmTaxDetail.sprAdvanceTax_Sheet1. Class
' fields such as strAY, strReCal234C, dblCessRate and dblShortFall1 to dblShortFall5, plus
' controls on frmTaxDetail, are shared with the rest of the form and must hold current values
' before the call.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Math
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.FileIO
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports System.Net.Mail
Imports System.Management
Imports System.Windows.Forms.ListViewItem
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System
Imports System.Exception
Imports System.Object
Imports System.ValueType
Imports System.ServiceProcess
Imports System.Net.WebRequestMethods

Partial Public Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the ten ByRef outputs: dblShort1 to dblShort5 get each installment's rounded shortfall
    ''' and dbl234C1 to dbl234C5 a charge on it, or zero when there is no shortfall. When
    ''' blnSCApplicable is True, dblSCPercentRate is applied as a fraction before cess.
    ''' dblTaxRateRatio is written to column 14 of the breakup sheet and scales the 'Normal Rates'
    ''' amount. Outputs that the chosen schedule never touches keep the caller's values; for
    ''' example, dblShort5 is not set on the older individual schedule.
    ''' </summary>
    Sub CalculateCGShortFallFrom2025(ByVal blnCompany As Boolean, ByVal blnSCApplicable As Boolean, ByVal dblSCPercentRate As Double, ByRef dblShort1 As Double, ByRef dblShort2 As Double, ByRef dblShort3 As Double, ByRef dblShort4 As Double, ByRef dblShort5 As Double, ByRef dbl234C1 As Double, ByRef dbl234C2 As Double, ByRef dbl234C3 As Double, ByRef dbl234C4 As Double, ByRef dbl234C5 As Double, Optional dblTaxRateRatio As Double = 0.3)
        Dim dblTotalTaxWithoutFA As Double
        Dim dblTaxWithoutFA As Double
        Dim dblTaxWithFA As Double
        Dim dblLTCGTaxFA As Double
        Dim dblFifteenPer As Double
        Dim dblThirtyPer As Double
        Dim dblFifteenPerOth As Double
        Dim dblThirtyPerOth As Double
        Dim dblSTCG20 As Double
        Dim dblLTCG125 As Double
        Dim intCtr As Int16
        Dim dblAdvTaxLiab As Double
        Dim dblPaid As Double
        Dim dblSTCG15 As Double
        Dim dblLTCG10 As Double
        Dim dblLTCG20 As Double
        Dim dblSTCG30 As Double
        Dim dblSTCGOth As Double
        Dim dblNetDTA As Double
        Dim dblBFLossSTCG As Double
        Dim dblBFLossLTCG As Double
        Dim dblAdvTaxLiabLast As Double
        Dim intCtr2 As Int16
        Dim dblBFLosses As Double
        Dim dblLTCGTaxBfLoss As Double
        Dim dblBfAmntLTCG As Double
        Dim dblBfAmntSTCG As Double
        Dim dblExcessOtherThanLTCG As Double
        Dim dblTaxOnTotalIncome As Double
        Dim dblTotalTax As Double
        Dim dblLTCGTaxNormal As Double
        Dim dblLTCGTaxAddFA As Double
        ' Holds the BfLosses row first and is then reused for the BfLossesSetOff rows.
        Dim DtBfLoss As DataTable
        Dim dblLTCG112A As Double
        Dim dblTDSOnLTCG As Double
        Dim dblSTCGTaxFA As Double
        Dim dblTaxAfterTDSFA As Double
        Dim dblTaxExcludingFA As Double
        Dim dblTaxRateRatio1 As Double
        Dim dblSpecialRate As Double
        Dim strNonSpeculativeBFLoss As String
        Dim strSpeculativeBFLoss As String

        ' LoadCGBreakup runs before the sheet is topped up and read, and the additions below
        ' accumulate onto whatever the sheet then holds.
        LoadCGBreakup()

        ' Only one dividend branch runs. A positive dbl115BBDAIncome sends the five amounts to
        ' column 1; otherwise a positive dblDiv2021 sends them to column 4. Rows 1 to 5 take
        ' dbl1605, dbl1609, dbl1612, dbl1603 and dbl3103 in that order.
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

        ' strAY is compared as text, which orders correctly for the fixed 'YYYY-YY' form:
        ' '2021-22' sorts below '2022-23'. The winning amounts accumulate into column 5.
        If Val(dtTaxDetails.Rows(0)("CasualIncome").ToString) > 0 And strAY >= "2022-23" Then
            LoadWinningLot()

            sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value) + dblWin1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value) + dblWin1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value) + dblWin1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value) + dblWin1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value) + dblWin3103
        End If

        ' Column 5 is shared with the winning amounts above. When both conditions hold, the VDA
        ' amounts are added on top of them instead of replacing them.
        If Val(dtTaxDetails.Rows(0)("TaxBeforeDet").ToString) > 0 And strAY >= "2023-24" Then
            LoadVDAIncome()

            sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value) + dblVDA1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value) + dblVDA1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value) + dblVDA1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value) + dblVDA1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value) + dblVDA3103
        End If

        ' Row 0 is skipped. Every other non-empty row of the breakup sheet gets dblTaxRateRatio in
        ' column 14, which is 0.3 when the caller omits it.
        For intCtr = 1 To sprCapitalGainBreakUp_Sheet1.NonEmptyRowCount - 1
            sprCapitalGainBreakUp_Sheet1.Cells(intCtr, 14).Value = dblTaxRateRatio
        Next

        ' Picks the two totals used throughout. A non-company takes txtTaxAfterTDS44AD and
        ' txtTaxExcluding44AD when txtTaxAfterTDS44AD differs from txtTaxAftTDS and either it or
        ' dbl44ADIncomeForInterest is positive. Otherwise the code takes txtTaxAftTDS and cell
        ' (4,2) of sprTaxDetails. The same test reappears when dblLTCGTaxAddFA is derived, so both
        ' places must change together.
        If Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) <> Val(frmTaxDetail.txtTaxAftTDS.Text) And (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) > 0 Or frmTaxDetail.dbl44ADIncomeForInterest > 0) And blnCompany = False Then
            dblTaxAfterTDSFA = Val(frmTaxDetail.txtTaxAfterTDS44AD.Text)
            dblTaxExcludingFA = Val(frmTaxDetail.txtTaxExcluding44AD.Text)
        Else
            dblTaxAfterTDSFA = Val(frmTaxDetail.txtTaxAftTDS.Text)
            dblTaxExcludingFA = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(4, 2).Value)
        End If

        dblTaxAfterTDSFA = dblTaxAfterTDSFA

        ' These are class fields shared with the installment loop, where the last installment
        ' reads dblShortFall3 or dblShortFall4 left by the previous pass. Zeroing them here makes
        ' each call start from zero.
        dblShortFall1 = 0
        dblShortFall2 = 0
        dblShortFall3 = 0
        dblShortFall4 = 0
        dblShortFall5 = 0

        ' DoEvents lets the window process pending messages before the database reads, so any
        ' queued event handler can run at this point.
        System.Windows.Forms.Application.DoEvents()


        dblBFLossLTCG = 0
        dblBFLossSTCG = 0

        ' Sums this assessee's BfLosses row for the AY. LTCG10, LTCG20 and LTCG125 form the LTCG
        ' total, and the four STCG columns form the STCG total. Single quotes in strAY are doubled
        ' for the SQL literal, only the first row is read, and with no row both totals stay zero.
        StrSql = "Select LTCG10,LTCG20,STCG15,STCG30,STCGOther,LTCG125,STCG20 From BfLosses Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        DtBfLoss = GetTable(StrSql)
        If DtBfLoss.Rows.Count > 0 Then
            dblBFLossLTCG = Val(DtBfLoss.Rows(0)("LTCG10").ToString) + Val(DtBfLoss.Rows(0)("LTCG20").ToString) + Val(DtBfLoss.Rows(0)("LTCG125").ToString)
            dblBFLossSTCG = Val(DtBfLoss.Rows(0)("STCG15").ToString) + Val(DtBfLoss.Rows(0)("STCG30").ToString) + Val(DtBfLoss.Rows(0)("STCGOther").ToString) + Val(DtBfLoss.Rows(0)("STCG20").ToString)
        Else
            dblBFLossLTCG = 0
            dblBFLossSTCG = 0
        End If

        dblTotalTaxWithoutFA = 0
        dblTaxWithoutFA = 0
        dblTaxWithFA = 0
        dblLTCGTaxFA = 0
        dblFifteenPer = 0
        dblThirtyPer = 0
        dblFifteenPerOth = 0
        dblThirtyPerOth = 0
        dblSTCG20 = 0
        dblLTCG125 = 0
        dblAdvTaxLiab = 0
        dblPaid = 0
        dblSTCG15 = 0
        dblLTCG10 = 0
        dblLTCG20 = 0
        dblSTCG30 = 0
        dblSTCGOth = 0
        dblNetDTA = 0
        dblLTCG112A = 0
        dblTDSOnLTCG = 0

        ' Later tests subtract this rebate-sheet cell from dblTaxExcludingFA. A zero difference
        ' selects the TDS-based amount for recalculation and newer AYs.
        dblTaxRateRatio1 = Val(frmTaxDetail.sprRebate_Sheet1.Cells(0, 1).Value)

        ' Cell (6,6) is later compared with the summed gain amounts to detect when the gains make
        ' up the whole total. Cell (6,7) supplies dblLTCGTaxFA, but only when (6,6) is not
        ' negative.
        dblTotalTax = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 6).Value)

        If dblTotalTax < 0 Then
            dblLTCGTaxFA = 0
        Else
            dblLTCGTaxFA = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 7).Value)
        End If

        ' Before AY 2026-27 and outside a recalculation, up to 125,000 of dblLTCG112AInc is taken
        ' back out at 12.5%. For example, 200,000 removes 125,000 × 0.125 = 15,625, and 80,000
        ' removes 10,000. For 2026-27 on, or when strReCal234C is 'True', the sheet value stands.
        If strAY >= "2026-27" Or strReCal234C = "True" Then
            dblLTCGTaxFA = dblLTCGTaxFA
        Else
            dblLTCG112A = frmTaxDetail.dblLTCG112AInc
            If dblLTCG112A > 0 Then
                If dblLTCG112A >= 125000 Then
                    dblLTCGTaxFA = dblLTCGTaxFA - 125000 * 0.125
                Else
                    dblLTCGTaxFA = dblLTCGTaxFA - dblLTCG112A * 0.125
                End If

            End If
        End If

        ' The first result is cleared before the variable is pointed at the set-off query.
        DtBfLoss.Clear()
        DtBfLoss = New DataTable

        StrSql = "Select * From BfLossesSetOff Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        DtBfLoss = GetTable(StrSql)

        ' Each label is looked up with DataTable.Select and the first match's CurrYearIncome is
        ' taken, with DBNull counting as zero. Once the table has any row, all seven labels must
        ' be present, since indexing (0) on an empty match throws. The three LTCG labels feed
        ' dblBfAmntLTCG and the four STCG labels feed dblBfAmntSTCG.
        If DtBfLoss.Rows.Count > 0 Then

            dblBfAmntLTCG = Val(IIf(IsDBNull(DtBfLoss.Select("SourceOfIncome='LTCG Taxable @10%'")(0)("CurrYearIncome")), 0, DtBfLoss.Select("SourceOfIncome='LTCG Taxable @10%'")(0)("CurrYearIncome")))
            dblBfAmntLTCG = dblBfAmntLTCG + Val(IIf(IsDBNull(DtBfLoss.Select("SourceOfIncome='LTCG Taxable @12.5%'")(0)("CurrYearIncome")), 0, DtBfLoss.Select("SourceOfIncome='LTCG Taxable @12.5%'")(0)("CurrYearIncome")))
            dblBfAmntLTCG = dblBfAmntLTCG + Val(IIf(IsDBNull(DtBfLoss.Select("SourceOfIncome='LTCG Taxable @20%'")(0)("CurrYearIncome")), 0, DtBfLoss.Select("SourceOfIncome='LTCG Taxable @20%'")(0)("CurrYearIncome")))

            dblBfAmntSTCG = Val(IIf(IsDBNull(DtBfLoss.Select("SourceOfIncome='STCG Taxable @ 15 %'")(0)("CurrYearIncome")), 0, DtBfLoss.Select("SourceOfIncome='STCG Taxable @ 15 %'")(0)("CurrYearIncome")))
            dblBfAmntSTCG = dblBfAmntSTCG + Val(IIf(IsDBNull(DtBfLoss.Select("SourceOfIncome='STCG Taxable @ 20%'")(0)("CurrYearIncome")), 0, DtBfLoss.Select("SourceOfIncome='STCG Taxable @ 20%'")(0)("CurrYearIncome")))
            dblBfAmntSTCG = dblBfAmntSTCG + Val(IIf(IsDBNull(DtBfLoss.Select("SourceOfIncome='STCG Taxable @ 30%'")(0)("CurrYearIncome")), 0, DtBfLoss.Select("SourceOfIncome='STCG Taxable @ 30%'")(0)("CurrYearIncome")))
            dblBfAmntSTCG = dblBfAmntSTCG + Val(IIf(IsDBNull(DtBfLoss.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0)("CurrYearIncome")), 0, DtBfLoss.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0)("CurrYearIncome")))
            ' Keeps only the 'Normal Rates' amount. It is later multiplied by dblTaxRateRatio, so
            ' 50,000 × 0.3 = 15,000.
            dblExcessOtherThanLTCG = Val(IIf(IsDBNull(DtBfLoss.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0)("CurrYearIncome")), 0, DtBfLoss.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0)("CurrYearIncome")))
        Else
            dblBfAmntLTCG = 0
            dblBfAmntSTCG = 0
        End If

        DtBfLoss.Dispose()

        ' From AY 2022-23 the winning amounts join the STCG total, so they enter the equality
        ' tests against dblTotalTax.
        If strAY >= "2022-23" Then
            dblBfAmntSTCG = dblBfAmntSTCG + dblWin1605 + dblWin1609 + dblWin1612 + dblWin1603 + dblWin3103
        End If

        ' The dividend amounts join the LTCG total up to AY 2020-21. After that they join the STCG
        ' total and the 'Normal Rates' amount.
        If strAY <= "2020-21" Then
            dblBfAmntLTCG = dblBfAmntLTCG + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
        Else
            dblBfAmntSTCG = dblBfAmntSTCG + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
            dblExcessOtherThanLTCG = dblExcessOtherThanLTCG + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
        End If


        ' With no current gains at all, nothing is held back, and every later step sees
        ' dblLTCGTaxFA as zero.
        If dblBfAmntLTCG = 0 And dblBfAmntSTCG = 0 Then
            dblLTCGTaxFA = 0
        End If

        ' Two passes. On the first, dblTotalTaxWithoutFA is still zero, so only the third exit
        ' test can fire and dblLTCGTaxFA is grossed up whole. The second pass can exit once a
        ' positive balance is known, or it can deduct txtLTCGTax before grossing up again.
        For intCtr2 = 1 To 2
            'Without FA
            dblTaxWithoutFA = dblLTCGTaxFA

            ' Exits when a balance exists and the gains alone, or the gains plus brought-forward
            ' losses, equal dblTotalTax. The third test also exits on the first pass when the full
            ' sum matches and dblTaxExcludingFA is zero.
            If dblTotalTaxWithoutFA > 0 And dblBfAmntLTCG + dblBfAmntSTCG = dblTotalTax Then
                Exit For
            ElseIf dblTotalTaxWithoutFA > 0 And dblBfAmntLTCG + dblBfAmntSTCG + dblBFLossLTCG + dblBFLossSTCG = dblTotalTax Then
                Exit For
            ElseIf dblTotalTaxWithoutFA = 0 And dblBfAmntLTCG + dblBfAmntSTCG + dblBFLossLTCG + dblBFLossSTCG = dblTotalTax And dblTaxExcludingFA = 0 Then
                Exit For
            End If

            ' A txtLTCGTax below dblLTCGTaxFA is deducted first, so only the remainder is taken
            ' out of the tax after TDS.
            If dblTotalTaxWithoutFA > 0 And Val(frmTaxDetail.txtLTCGTax.Text) < dblLTCGTaxFA Then
                dblTaxWithoutFA = dblLTCGTaxFA - Val(frmTaxDetail.txtLTCGTax.Text)
            End If
            'Add SC
            If blnSCApplicable = True Then
                ' Adds the dblSCPercentRate share and then cess on the combined amount. With
                ' 10,000, 0.1 and 0.04: 10,000 + 1,000 + 11,000 × 0.04 = 11,440.
                dblTaxWithoutFA = dblTaxWithoutFA + dblTaxWithoutFA * dblSCPercentRate + (dblTaxWithoutFA + dblTaxWithoutFA * dblSCPercentRate) * dblCessRate
            Else
                dblTaxWithoutFA = dblTaxWithoutFA + dblTaxWithoutFA * dblCessRate
            End If

            ' Takes the remaining tax after TDS once the grossed-up amount is removed, floored at
            ' zero. With 50,000 and 11,440 it is 38,560.
            dblTotalTaxWithoutFA = IIf(dblTaxAfterTDSFA - dblTaxWithoutFA < 0, 0, dblTaxAfterTDSFA - dblTaxWithoutFA)
        Next
        'With FA
        If strAY >= "2026-27" Or strReCal234C = "True" Then
            dblTaxWithoutFA = dblLTCGTaxFA
            If blnSCApplicable = True Then
                dblTaxWithoutFA = dblTaxWithoutFA + dblTaxWithoutFA * dblSCPercentRate + (dblTaxWithoutFA + dblTaxWithoutFA * dblSCPercentRate) * dblCessRate
            Else
                dblTaxWithoutFA = dblTaxWithoutFA + dblTaxWithoutFA * dblCessRate
            End If

            dblTotalTaxWithoutFA = IIf(dblTaxAfterTDSFA - dblTaxWithoutFA < 0, 0, dblTaxAfterTDSFA - dblTaxWithoutFA)
        End If

        dblLTCGTaxNormal = 0

        ' Clears column 9 in rows 0 to 5 so the distribution below starts from an empty column.
        For intCtr = 0 To 5
            sprCapitalGainBreakUp_Sheet1.Cells(intCtr, 9).Value = 0
        Next

        ' Chooses dblLTCGTaxAddFA. The first branch applies when no balance remains and
        ' dblTaxExcludingFA is at least the rebate cell. The ElseIf cases after it are tried in
        ' order, so the first matching equality between the summed gains and dblTotalTax decides.
        If dblTotalTaxWithoutFA = 0 And dblTaxExcludingFA - dblTaxRateRatio1 >= 0 Then 'without FA
            If blnSCApplicable = True Then
                If strAY >= "2024-25" Then
                    ' Divides the dblSCPercentRate share and a fixed cess out of txtTDS: 4% from
                    ' AY 2024-25, 3% before. With TDS 11,440 and 0.1: 11,440 / (100 + 10 + 110 ×
                    ' 0.04) × 100 = 11,440 / 114.4 × 100 = 10,000.
                    dblLTCGTaxNormal = Round(Val(frmTaxDetail.txtTDS.Text) / (100 + (100 * dblSCPercentRate) + ((100 + (100 * dblSCPercentRate)) * 0.04)) * 100, 0)
                Else
                    dblLTCGTaxNormal = Round(Val(frmTaxDetail.txtTDS.Text) / (100 + (100 * dblSCPercentRate) + ((100 + (100 * dblSCPercentRate)) * 0.03)) * 100, 0)
                End If

            Else
                dblLTCGTaxNormal = Round(Val(frmTaxDetail.txtTDS.Text) / (100 + dblCessRate * 100) * 100, 0)
            End If

            ' The same gross-up as a percentage, built from dblCessRate, for example 114.4 for 0.1
            ' and 0.04. It is used only in the txtTaxAfterTDS44AD case below.
            Dim dblTotalPer As Double = 0
            If blnSCApplicable = True Then
                dblTotalPer = 100 + (100 * dblSCPercentRate) + ((100 + (100 * dblSCPercentRate)) * dblCessRate)
            Else
                dblTotalPer = 100 + dblCessRate * 100
            End If

            ' Compares what is left of dblTaxExcludingFA, after the normal-rate tax and the rebate
            ' cell, with the base TDS just derived. Both branches then subtract from dblLTCGTaxFA
            ' the sum of dblTaxExcludingFA less the rebate cell, rounded net TDS, the advance
            ' figure, the rounded normal-rate tax and the base TDS.
            If dblTaxExcludingFA - dblExcessOtherThanLTCG * dblTaxRateRatio - dblTaxRateRatio1 < dblLTCGTaxNormal Then
                Dim dblNetTDS As Double = Val(frmTaxDetail.txtLTCGTax.Text)
                Dim dblAdvTaxFirstRec As Double = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(1, 2).Value)
                ' For recalculation or AY 2026-27 on, cell (8,2) of sprTaxDetails is added to cell
                ' (1,2).
                If strReCal234C = "True" Or strAY >= "2026-27" Then
                    dblAdvTaxFirstRec = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(1, 2).Value) + Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(8, 2).Value)
                End If
                ' Math.Round with no digits rounds halves to even, so 15,000.5 becomes 15,000.
                Dim dblExcessOthanLTCG As Double = Round(dblExcessOtherThanLTCG * dblTaxRateRatio)
                dblLTCGTaxAddFA = dblLTCGTaxFA - (dblTaxExcludingFA - dblTaxRateRatio1 + Round(dblNetTDS) + dblAdvTaxFirstRec + dblExcessOthanLTCG + dblLTCGTaxNormal)
            Else
                ' Here 10% of the five dividend amounts is added to txtLTCGTax before rounding, so
                ' 20,000 of dividends adds 2,000.
                Dim dblNetTDS As Double = Val(frmTaxDetail.txtLTCGTax.Text) + ((dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103) * 0.1)
                Dim dblAdvTaxFirstRec As Double = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(1, 2).Value)
                If strReCal234C = "True" Or strAY >= "2026-27" Then
                    dblAdvTaxFirstRec = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(1, 2).Value) + Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(8, 2).Value)
                End If
                Dim dblExcessOthanLTCG As Double = Round(dblExcessOtherThanLTCG * dblTaxRateRatio)
                If dblTaxAfterTDSFA > 0 Then
                    If Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) <> Val(frmTaxDetail.txtTaxAftTDS.Text) And (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) > 0 Or frmTaxDetail.dbl44ADIncomeForInterest > 0) And blnCompany = False Then
                        ' Divides the dblSCPercentRate share and cess out of dblTaxAfterTDSFA
                        ' using dblTotalPer, so 11,440 / 114.4 × 100 = 10,000. That base is then
                        ' taken from dblLTCGTaxFA.
                        dblLTCGTaxAddFA = dblLTCGTaxFA - (Round(dblTaxAfterTDSFA / dblTotalPer * 100, 0))
                    Else
                        dblLTCGTaxAddFA = dblLTCGTaxFA - (dblTaxExcludingFA - dblTaxRateRatio1 + Round(dblNetTDS) + dblAdvTaxFirstRec + dblExcessOthanLTCG + dblLTCGTaxNormal)
                    End If
                Else
                    dblLTCGTaxAddFA = dblLTCGTaxFA - (dblTaxExcludingFA - dblTaxRateRatio1 + Round(dblNetTDS) + dblAdvTaxFirstRec + dblExcessOthanLTCG + dblLTCGTaxNormal)
                End If

                dblNetTDS = 0
            End If

        ElseIf dblBfAmntLTCG + dblBfAmntSTCG = dblTotalTax And Val(frmTaxDetail.txtTaxOnTotalIncome.Text) > 0 Then
            'only LTCG
            dblLTCGTaxAddFA = 0
        ElseIf dblBfAmntLTCG + dblBfAmntSTCG = dblTotalTax Then
            ' Gains equal dblTotalTax but txtTaxOnTotalIncome is not positive, since the branch
            ' above took the positive case. The amount is dblLTCGTaxFA less that value plus the
            ' rebate cell.
            dblLTCGTaxAddFA = dblLTCGTaxFA - Val(frmTaxDetail.txtTaxOnTotalIncome.Text) + dblTaxRateRatio1
        ElseIf dblBFLossLTCG + dblBFLossSTCG + dblBfAmntLTCG + dblBfAmntSTCG = dblTotalTax Then 'LTCG Setoff Against Other LTCG/STCG Loss
            ' Gains plus brought-forward losses make up the whole total, so nothing extra is
            ' spread.
            dblLTCGTaxAddFA = 0
        ElseIf Val(frmTaxDetail.txtLTCGTax.Text) < dblLTCGTaxFA Then
            ' Otherwise txtLTCGTax itself is spread when it is below dblLTCGTaxFA, and zero when
            ' it is not.
            dblLTCGTaxAddFA = Val(frmTaxDetail.txtLTCGTax.Text)
        Else
            dblLTCGTaxAddFA = 0
        End If

        ' Recalculation or AY 2026-27 on overrides every choice above. The amount is zero unless
        ' no balance remains and dblTaxExcludingFA equals the rebate cell; in that case it is
        ' txtTDS with dblSCPercentRate and a 4% cess divided out.
        If strReCal234C = "True" Or strAY >= "2026-27" Then
            dblLTCGTaxAddFA = 0

            If dblTotalTaxWithoutFA = 0 And dblTaxExcludingFA - dblTaxRateRatio1 = 0 Then
                dblLTCGTaxAddFA = Round(Val(frmTaxDetail.txtTDS.Text) / (100 + (100 * dblSCPercentRate) + ((100 + (100 * dblSCPercentRate)) * 0.04)) * 100, 0)
            End If
        End If

        ' Spreads dblLTCGTaxAddFA down column 9 in rows 1 to 5 against column 8. A row whose
        ' column 8 covers what is left takes that remainder, floored at zero, and ends the loop.
        ' From AY 2024-25 a smaller row is filled to its column 8 value and the rest carries on,
        ' so 5,000 against 2,000 and 4,000 gives 2,000 then 3,000. Earlier AYs skip smaller rows
        ' without writing.
        For intCtr = 1 To 5
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(intCtr, 8).Value) >= dblLTCGTaxAddFA Then
                sprCapitalGainBreakUp_Sheet1.Cells(intCtr, 9).Value = IIf(dblLTCGTaxAddFA < 0, 0, dblLTCGTaxAddFA)
                Exit For
            Else
                If strAY >= "2024-25" Then
                    sprCapitalGainBreakUp_Sheet1.Cells(intCtr, 9).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intCtr, 8).Value)
                    dblLTCGTaxAddFA = dblLTCGTaxAddFA - Val(sprCapitalGainBreakUp_Sheet1.Cells(intCtr, 8).Value)
                End If
            End If
        Next

        ' One pass per installment, 0 to 4, reading sheet row intCtr + 1. Column 11 (company or AY
        ' 2017-18 on) or column 12 gives dblSTCGTaxFA, and column 10 gives dblLTCGTaxNormal. Both
        ' are zero when dblLTCGTaxFA is zero.
        For intCtr = 0 To 4
            If blnCompany Or strAY >= "2017-18" Then
                If dblLTCGTaxFA = 0 Then
                    dblSTCGTaxFA = 0
                    dblLTCGTaxNormal = 0
                Else
                    dblSTCGTaxFA = Val(sprCapitalGainBreakUp_Sheet1.Cells(intCtr + 1, 11).Value)
                    dblLTCGTaxNormal = Val(sprCapitalGainBreakUp_Sheet1.Cells(intCtr + 1, 10).Value)
                End If
            Else
                If dblLTCGTaxFA = 0 Then
                    dblSTCGTaxFA = 0
                    dblLTCGTaxNormal = 0
                Else
                    dblSTCGTaxFA = Val(sprCapitalGainBreakUp_Sheet1.Cells(intCtr + 1, 12).Value)
                    dblLTCGTaxNormal = Val(sprCapitalGainBreakUp_Sheet1.Cells(intCtr + 1, 10).Value)
                End If
            End If
            ' Read from row 5, column 10 on every pass, so it is the same for all five
            ' installments.
            dblSpecialRate = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 10).Value)
            ' Applied one step after the other, which matches the single formula used earlier:
            ' 1,000 × 1.1 × 1.04 = 1,144.
            If blnSCApplicable = True Then
                dblSTCGTaxFA = dblSTCGTaxFA + (dblSTCGTaxFA * dblSCPercentRate)
                dblSTCGTaxFA = dblSTCGTaxFA + (dblSTCGTaxFA * dblCessRate)

                dblLTCGTaxNormal = dblLTCGTaxNormal + (dblLTCGTaxNormal * dblSCPercentRate)
                dblLTCGTaxNormal = dblLTCGTaxNormal + (dblLTCGTaxNormal * dblCessRate)
            Else
                dblSTCGTaxFA = dblSTCGTaxFA + (dblSTCGTaxFA * dblCessRate)
                dblLTCGTaxNormal = dblLTCGTaxNormal + (dblLTCGTaxNormal * dblCessRate)
            End If

            ' Overrides dblSTCGTaxFA for particular installments before the shortfall step. At the
            ' last installment with a special rate, it becomes dblTaxAfterTDSFA less txtAdvTax
            ' less the previous installment's shortfall. That is dblShortFall4, floored at zero,
            ' on the company and AY 2017-18 schedules, and dblShortFall3 on the older one.
            If intCtr = 4 Then
                'other income
                If dblSpecialRate > 0 Then
                    If blnCompany Or strAY >= "2017-18" Then
                        If dblShortFall4 < 0 Then
                            dblShortFall4 = IIf(dblShortFall4 < 0, 0, dblShortFall4)
                        End If
                        dblSTCGTaxFA = dblTaxAfterTDSFA - Val(frmTaxDetail.txtAdvTax.Text) - dblShortFall4
                    Else
                        dblSTCGTaxFA = dblTaxAfterTDSFA - Val(frmTaxDetail.txtAdvTax.Text) - dblShortFall3
                    End If
                End If
            ElseIf intCtr = 3 And dblSpecialRate = 0 And dblTotalTaxWithoutFA = 0 Then 'no special rate and  no FA
                ' At the fourth installment, with no balance and no special rate, the whole tax
                ' after TDS is due.
                dblSTCGTaxFA = dblTaxAfterTDSFA
            ElseIf intCtr = 3 And dblSpecialRate > 0 And dblTotalTaxWithoutFA = 0 Then 'Special rate
                ' With a special rate, that rate's amount is deducted from the rounded tax after
                ' TDS. Recalculation and AY 2026-27 on keep the rounded whole instead.
                dblSTCGTaxFA = Round(dblTaxAfterTDSFA) - dblSpecialRate
                If strReCal234C = "True" Or strAY >= "2026-27" Then
                    dblSTCGTaxFA = Round(dblTaxAfterTDSFA)
                End If
            ElseIf intCtr = 2 And dblTotalTaxWithoutFA = 0 And Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) > 0 Then
                ' Applies at the third installment when no balance remains but the first three
                ' payments are positive. The company and AY 2017-18 schedules set 75% of
                ' dblLTCGTaxNormal when it exceeds those payments. The older schedule tests 60%
                ' against the second and third payments and then sets 60% of dblTaxAfterTDSFA.
                If blnCompany Or strAY >= "2017-18" Then
                    If Round(dblLTCGTaxNormal * 0.75 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))) > 0 Then
                        dblSTCGTaxFA = Round(dblLTCGTaxNormal * 0.75)
                    End If
                Else
                    If Round(dblTotalTaxWithoutFA * 0.6 + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))) > 0 Then
                        dblSTCGTaxFA = Round(dblTaxAfterTDSFA * 0.6)
                    End If
                End If
            ElseIf intCtr = 2 And dblTotalTaxWithoutFA = 0 And blnCompany Then 'Company
                ' Reached only for a company whose first three payments do not sum above zero,
                ' since the branch above takes positive sums. The target becomes 75% of
                ' dblTaxAfterTDSFA when dblSTCGTaxFA is positive and that 75% exceeds the
                ' payments.
                If blnCompany Or strAY >= "2017-18" Then
                    If dblSTCGTaxFA > 0 Then
                        If Round((dblTaxAfterTDSFA * 0.75 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))) > 0 Then
                            dblSTCGTaxFA = Round(dblTaxAfterTDSFA * 0.75)
                        End If
                    End If
                Else
                    If Round(dblTotalTaxWithoutFA * 0.6 + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))) > 0 Then
                        dblSTCGTaxFA = Round(dblTaxAfterTDSFA * 0.6)
                    End If
                End If
            ElseIf intCtr = 1 And dblTotalTaxWithoutFA = 0 And Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) > 0 Then 'Special app rate
                ' Because dblTotalTaxWithoutFA is zero here, the test reduces to 36/45 of
                ' dblSTCGTaxFA against the first two payments, so 4,500 gives 3,600. When it
                ' passes, the target becomes 45% of dblLTCGTaxNormal; the older schedule uses 30%
                ' of dblTaxAfterTDSFA against the second payment.
                If blnCompany Or strAY >= "2017-18" Then
                    If Round(dblTotalTaxWithoutFA * 0.36 + dblSTCGTaxFA / 45 * 36 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then
                        dblSTCGTaxFA = Round(dblLTCGTaxNormal * 0.45)
                    End If
                Else
                    If Round(dblTotalTaxWithoutFA * 0.3 + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)), 0) > 0 Then
                        dblSTCGTaxFA = Round(dblTaxAfterTDSFA * 0.3, 0)
                    End If
                End If
            End If

            'short fall calculation AY 2024-25 changes
            If blnCompany Then
                ' On the company schedule, installments require 15%, 45%, 75% and 100% of
                ' dblTotalTaxWithoutFA, each plus dblSTCGTaxFA, against cumulative payments in
                ' column 3. The first counts as short only when 12% of the balance plus 12/15 of
                ' dblSTCGTaxFA exceeds the first payment. With a balance of 100,000, 12,000
                ' against 10,000 paid gives a shortfall of 15,000 − 10,000 = 5,000; with 13,000
                ' paid there is none.
                If intCtr = 0 Then
                    If dblTotalTaxWithoutFA * 0.12 + dblSTCGTaxFA / 15 * 12 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) > 0 Then
                        dblShortFall1 = dblTotalTaxWithoutFA * 0.15 + dblSTCGTaxFA - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                        If dblShortFall1 > 0 Then
                            dblShort1 = Round(dblShortFall1)
                            ' Drops the part below the nearest hundred and takes 1% times 3:
                            ' 12,345 − 45 = 12,300, and × 0.03 gives 369.
                            dbl234C1 = Round((dblShortFall1 - (dblShortFall1 Mod 100)) * 0.01 * 3)
                        Else
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If
                    Else
                        dblShortFall1 = 0
                        dblShort1 = 0
                        dbl234C1 = 0
                    End If
                    ' Column 7 holds the balance plus dblSTCGTaxFA scaled by 100/15, and column 8
                    ' holds the target itself. With 100,000 and 1,500 these are 110,000 and
                    ' 16,500.
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA / 15 * 100)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 8).Text = Round(dblTotalTaxWithoutFA * 0.15 + dblSTCGTaxFA)
                ElseIf intCtr = 1 Then

                    ' Same rule at 45% with a 36% threshold, against the first two payments
                    ' combined.
                    If Round(dblTotalTaxWithoutFA * 0.36 + dblSTCGTaxFA / 45 * 36 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then
                        dblShortFall2 = dblTotalTaxWithoutFA * 0.45 + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))
                        If dblShortFall2 > 0 Then
                            dblShort2 = Round(dblShortFall2)
                            dbl234C2 = Round((dblShortFall2 - (dblShortFall2 Mod 100)) * 0.01 * 3)
                        Else
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                    Else
                        dblShortFall2 = 0
                        dblShort2 = 0
                        dbl234C2 = 0
                    End If

                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA / 45 * 100)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 8).Text = Round(dblTotalTaxWithoutFA * 0.45 + dblSTCGTaxFA)

                ElseIf intCtr = 2 Then
                    ' The third installment has no threshold: 75% of the balance plus
                    ' dblSTCGTaxFA, less three payments, rounded.
                    dblShortFall3 = Round(dblTotalTaxWithoutFA * 0.75 + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                    If dblShortFall3 > 0 Then
                        dblShort3 = Round(dblShortFall3)
                        dbl234C3 = Round((dblShortFall3 - (dblShortFall3 Mod 100)) * 0.01 * 3)
                    Else
                        dblShort3 = 0
                        dbl234C3 = 0
                    End If

                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA / 75 * 100)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 8).Text = Round(dblTotalTaxWithoutFA * 0.75 + dblSTCGTaxFA)
                ElseIf intCtr = 3 Then
                    ' Compares the full amount with four payments and caps the result at
                    ' dblTaxAfterTDSFA less those payments. When the cap applies, columns 7 and 8
                    ' show dblTaxAfterTDSFA.
                    dblShortFall4 = dblTotalTaxWithoutFA + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA)
                    If dblShortFall4 > dblTaxAfterTDSFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then
                        dblShortFall4 = dblTaxAfterTDSFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Round(dblTaxAfterTDSFA)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Round(dblTaxAfterTDSFA)
                    End If

                    If dblShortFall4 > 0 Then
                        dblShort4 = Round(dblShortFall4)
                        ' From here on the charge is 1% times 1 of the amount rounded down to
                        ' hundreds, so 12,345 gives 123.
                        dbl234C4 = Round((dblShortFall4 - (dblShortFall4 Mod 100)) * 0.01 * 1)
                    Else
                        dblShort4 = 0
                        dbl234C4 = 0
                    End If
                ElseIf intCtr = 4 Then
                    ' Floored so that a negative fourth shortfall is not subtracted and does not
                    ' inflate the fifth.
                    If dblShortFall4 < 0 Then
                        dblShortFall4 = IIf(dblShortFall4 < 0, 0, dblShortFall4)
                    End If
                    Dim dblTotalAdvpaid As Double = Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)
                    ' The fifth shortfall is dblSTCGTaxFA less all five payments and less the
                    ' fourth shortfall. Recalculation and AY 2026-27 on drop the fourth-shortfall
                    ' term.
                    dblShortFall5 = dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - dblShortFall4
                    If strReCal234C = "True" Or strAY >= "2026-27" Then
                        dblShortFall5 = dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value))
                    End If

                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 7).Text = Round(dblSTCGTaxFA)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 8).Text = Round(dblSTCGTaxFA)

                    ' With no positive gap, but a positive dblSTCGTaxFA under a special rate,
                    ' dblSTCGTaxFA itself is taken as the shortfall.
                    If dblShortFall5 > 0 Then
                        dblShort5 = Round(dblShortFall5)
                        dbl234C5 = Round((dblShortFall5 - (dblShortFall5 Mod 100)) * 0.01 * 1)
                    ElseIf dblSTCGTaxFA > 0 And dblSpecialRate > 0 Then
                        dblShort5 = Round(dblSTCGTaxFA)
                        dbl234C5 = Round((dblSTCGTaxFA - (dblSTCGTaxFA Mod 100)) * 0.01 * 1)
                    Else
                        dblShort5 = 0
                        dbl234C5 = 0
                    End If
                End If
            ElseIf blnCompany = False And strAY >= "2017-18" Then
                ' Individual schedule from AY 2017-18. It uses the same steps and thresholds as
                ' the company schedule, but each shortfall is capped at the matching share of
                ' dblTaxAfterTDSFA less cumulative payments. When the cap applies, columns 7 and 8
                ' switch to dblTaxAfterTDSFA and that share.
                If intCtr = 0 Then
                    If dblTotalTaxWithoutFA * 0.12 + dblSTCGTaxFA / 15 * 12 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) > 0 Then
                        dblShortFall1 = dblTotalTaxWithoutFA * 0.15 + dblSTCGTaxFA - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA / 15 * 100)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 8).Text = Round(dblTotalTaxWithoutFA * 0.15 + dblSTCGTaxFA)

                        ' For example, a dblTaxAfterTDSFA of 60,000 with 5,000 paid caps this
                        ' installment at 9,000 − 5,000 = 4,000.
                        If dblShortFall1 > dblTaxAfterTDSFA * 0.15 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) Then
                            dblShortFall1 = dblTaxAfterTDSFA * 0.15 - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 7).Text = Round(dblTaxAfterTDSFA)
                            frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 8).Text = Round(dblTaxAfterTDSFA * 0.15)
                        End If

                        If dblShortFall1 > 0 Then
                            dblShort1 = Round(dblShortFall1)
                            dbl234C1 = Round((dblShortFall1 - (dblShortFall1 Mod 100)) * 0.01 * 3)
                        Else
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If
                    Else
                        dblShortFall1 = 0
                        dblShort1 = 0
                        dbl234C1 = 0
                    End If
                ElseIf intCtr = 1 Then

                    ' 45% with the 36% threshold, capped at 45% of dblTaxAfterTDSFA less the first
                    ' two payments.
                    If Round(dblTotalTaxWithoutFA * 0.36 + dblSTCGTaxFA / 45 * 36 - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then
                        dblShortFall2 = dblTotalTaxWithoutFA * 0.45 + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA / 45 * 100)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 8).Text = Round(dblTotalTaxWithoutFA * 0.45 + dblSTCGTaxFA)
                        If dblShortFall2 > (dblTaxAfterTDSFA * 0.45) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) Then
                            dblShortFall2 = (dblTaxAfterTDSFA * 0.45) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                            frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 7).Text = Round(dblTaxAfterTDSFA)
                            frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 8).Text = Round(dblTaxAfterTDSFA * 0.45)
                        End If
                        If dblShortFall2 > 0 Then
                            dblShort2 = Round(dblShortFall2)
                            dbl234C2 = Round((dblShortFall2 - (dblShortFall2 Mod 100)) * 0.01 * 3)
                        Else
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                    Else
                        dblShortFall2 = 0
                        dblShort2 = 0
                        dbl234C2 = 0
                    End If
                ElseIf intCtr = 2 Then
                    ' 75% with no threshold, capped at 75% of dblTaxAfterTDSFA less three
                    ' payments.
                    dblShortFall3 = Round(dblTotalTaxWithoutFA * 0.75 + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA / 75 * 100)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 8).Text = Round(dblTotalTaxWithoutFA * 0.75 + dblSTCGTaxFA)
                    If dblShortFall3 > (dblTaxAfterTDSFA * 0.75) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) Then
                        dblShortFall3 = (dblTaxAfterTDSFA * 0.75) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 7).Text = Round(dblTaxAfterTDSFA)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 8).Text = Round(dblTaxAfterTDSFA * 0.75)
                    End If

                    If dblShortFall3 > 0 Then
                        dblShort3 = Round(dblShortFall3)
                        dbl234C3 = Round((dblShortFall3 - (dblShortFall3 Mod 100)) * 0.01 * 3)
                    Else
                        dblShort3 = 0
                        dbl234C3 = 0
                    End If
                ElseIf intCtr = 3 Then
                    ' From AY 2018-19 the shortfall below reduces to txtTaxAftTDS less four
                    ' payments, because the balance and dblSTCGTaxFA cancel. With 80,000 and
                    ' 60,000 paid it is 20,000. Earlier AYs use only the balance plus
                    ' dblSTCGTaxFA.
                    Dim dblBalTaxAftTDS As Double = Val(frmTaxDetail.txtTaxAftTDS.Text) - (dblTotalTaxWithoutFA + dblSTCGTaxFA)

                    If strAY >= "2018-19" Then

                        dblShortFall4 = dblBalTaxAftTDS + dblTotalTaxWithoutFA + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Round(dblBalTaxAftTDS + dblTotalTaxWithoutFA + dblSTCGTaxFA)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Round(dblBalTaxAftTDS + dblTotalTaxWithoutFA + dblSTCGTaxFA)

                        ' The cap is dblTaxAfterTDSFA plus the same dblBalTaxAftTDS, less the four
                        ' payments.
                        If dblShortFall4 > (dblBalTaxAftTDS + dblTaxAfterTDSFA) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then
                            dblShortFall4 = (dblBalTaxAftTDS + dblTaxAfterTDSFA) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                            frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Round(dblBalTaxAftTDS + dblTaxAfterTDSFA)
                            frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Round(dblBalTaxAftTDS + dblTaxAfterTDSFA)
                        End If
                    Else

                        dblShortFall4 = dblTotalTaxWithoutFA + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA)

                        If dblShortFall4 > (dblTaxAfterTDSFA) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then
                            dblShortFall4 = (dblTaxAfterTDSFA) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                            frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Round(dblTaxAfterTDSFA)
                            frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Round(dblTaxAfterTDSFA)
                        End If
                    End If

                    If dblShortFall4 > 0 Then
                        dblShort4 = Round(dblShortFall4)
                        dbl234C4 = Round((dblShortFall4 - (dblShortFall4 Mod 100)) * 0.01 * 1)
                    Else
                        dblShort4 = 0
                        dbl234C4 = 0
                    End If

                ElseIf intCtr = 4 Then
                    ' Deducts all five payments, and a fourth shortfall floored at zero, from
                    ' dblSTCGTaxFA.
                    dblShortFall5 = dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - IIf(dblShortFall4 < 0, 0, dblShortFall4)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 7).Text = Round(dblSTCGTaxFA)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 8).Text = Round(dblSTCGTaxFA)
                    If dblShortFall5 > 0 Then
                        dblShort5 = Round(dblShortFall5)
                        dbl234C5 = Round((dblShortFall5 - (dblShortFall5 Mod 100)) * 0.01 * 1)
                    ElseIf dblSTCGTaxFA > 0 And dblSpecialRate > 0 Then
                        dblShort5 = Round(dblSTCGTaxFA)
                        dbl234C5 = Round((dblSTCGTaxFA - (dblSTCGTaxFA Mod 100)) * 0.01 * 1)
                    Else
                        dblShort5 = 0
                        dbl234C5 = 0
                    End If
                End If
            Else
                ' Older individual schedule. intCtr 1, 2 and 3 are the 30%, 60% and 100% steps and
                ' intCtr 4 is the last; pass 0 computes nothing. Payments come from column 3 in
                ' rows 1 to 4, the results go to dblShort1 to dblShort4, and column 1 records 0.3,
                ' 0.6 and 1.
                If intCtr = 1 Then
                    ' No threshold here: 30% of the balance plus dblSTCGTaxFA, less the row 1
                    ' payment, capped at 30% of dblTaxAfterTDSFA less that payment.
                    dblShortFall1 = dblTotalTaxWithoutFA * 0.3 + dblSTCGTaxFA - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA / 30 * 100)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 8).Text = Round(dblTotalTaxWithoutFA * 0.3 + dblSTCGTaxFA)

                    If dblShortFall1 > (dblTaxAfterTDSFA * 0.3) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) Then
                        dblShortFall1 = (dblTaxAfterTDSFA * 0.3) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                    End If

                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 1).Value = 0.3
                    If dblShortFall1 > 0 Then
                        dblShort1 = Round(dblShortFall1)
                        dbl234C1 = Round((dblShortFall1 - (dblShortFall1 Mod 100)) * 0.01 * 3)
                    Else
                        dblShort1 = 0
                        dbl234C1 = 0
                    End If
                ElseIf intCtr = 2 Then
                    ' 60% against rows 1 and 2, capped the same way. When the cap applies, columns
                    ' 7 and 8 switch to dblTaxAfterTDSFA.
                    dblShortFall2 = Round(dblTotalTaxWithoutFA * 0.6 + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA / 60 * 100)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 8).Text = Round(dblTotalTaxWithoutFA * 0.6 + dblSTCGTaxFA)
                    If dblShortFall2 > (dblTaxAfterTDSFA * 0.6) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) Then
                        dblShortFall2 = (dblTaxAfterTDSFA * 0.6) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 7).Text = Round(dblTaxAfterTDSFA)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 8).Text = Round(dblTaxAfterTDSFA * 0.6)
                    End If
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 1).Value = 0.6

                    If dblShortFall2 > 0 Then
                        dblShort2 = Round(dblShortFall2)
                        dbl234C2 = Round((dblShortFall2 - (dblShortFall2 Mod 100)) * 0.01 * 3)
                    Else
                        dblShort2 = 0
                        dbl234C2 = 0
                    End If
                ElseIf intCtr = 3 Then
                    ' The full amount against rows 1 to 3, capped at dblTaxAfterTDSFA itself, not
                    ' net of payments. The charge uses 1% times 1.
                    dblShortFall3 = dblTotalTaxWithoutFA + dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Round(dblTotalTaxWithoutFA + dblSTCGTaxFA)
                    If dblShortFall3 > dblTaxAfterTDSFA Then
                        dblShortFall3 = dblTaxAfterTDSFA
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 7).Text = Round(dblTaxAfterTDSFA)
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 8).Text = Round(dblTaxAfterTDSFA)
                    End If
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 1).Value = 1
                    If dblShortFall3 > 0 Then
                        dblShort3 = Round(dblShortFall3)
                        dbl234C3 = Round((dblShortFall3 - (dblShortFall3 Mod 100)) * 0.01 * 1)
                    Else
                        dblShort3 = 0
                        dbl234C3 = 0
                    End If
                ElseIf intCtr = 4 Then
                    ' Deducts four payments and the rounded dblShort3 from dblSTCGTaxFA. A
                    ' positive dblSTCGTaxFA under a special rate is used whole when that gap is
                    ' not positive.
                    dblShortFall4 = dblSTCGTaxFA - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - dblShort3
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 7).Text = Round(dblSTCGTaxFA)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 8).Text = Round(dblSTCGTaxFA)
                    If dblShortFall4 > 0 Then
                        dblShort4 = Round(dblShortFall4)
                        dbl234C4 = Round((dblShortFall4 - (dblShortFall4 Mod 100)) * 0.01 * 1)
                    ElseIf dblSTCGTaxFA > 0 And dblSpecialRate > 0 Then
                        dblShort4 = Round(dblSTCGTaxFA)
                        dbl234C4 = Round((dblSTCGTaxFA - (dblSTCGTaxFA Mod 100)) * 0.01 * 1)
                    Else
                        dblShort4 = 0
                        dbl234C4 = 0
                    End If
                End If
            End If
        Next

        ' 'False' closes the form once the ByRef outputs are set. Any other value keeps it open,
        ' on top and active.
        If strReport234C = "False" Then
            Me.Close()
        Else
            Me.BringToFront()
            Me.TopMost = True
            Me.Activate()
        End If
    End Sub

End Class
