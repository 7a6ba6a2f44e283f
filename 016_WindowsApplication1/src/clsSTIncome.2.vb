' Builds the capital-gains section (Sec 4) of one assessee's income statement for one assessment
' year, reading the capital-gain tables and adding formatted report rows through AddRow. It first
' deletes the stored section rows, then totals the set-off and carried-loss figures from CGSetOff.
' It then either itemises each CapitalGain row with its sale value, cost, improvements, exemptions
' and taxable gain, or, when CGDetailsAnnux is set, prints bucket totals from the installment
' breakup. Notes from CGOther and deemed gains from CGDeemed follow, then a closing line with the
' net chargeable income or the losses to carry forward. The shared fields intAssesseeNo, strAY and
' strReportTable are read throughout, and dtReport is saved by UpdateDataSet at the end.
Option Strict Off
Option Explicit On

Imports System.Globalization

Partial Public Class clsSTIncome

    Private Shared Sub STIncomeCG()

        ' Sec is set to 4, the same section number the delete and select queries below filter on.
        Sec = 4

        Dim CostIndexation As String = ""
        Dim strQuery, StrAsset, strLine, Share, Y, y1 As String
        Dim PurchasePrice, CapGainStr, STCGStr, LTCGStr As Double
        Dim SalePrice, ValuationForStamp As Double
        Dim ImpCurrFY, TransferExpences, IndexCast, TotalInvestment, CapitalGainShares, DblLTCGExempt As Double
        Dim PurchaseDate As Date
        Dim SaleDate As Date
        Dim LTCG As Boolean
        Dim ShareVariable, TaxRate, Z As Integer

        ' Existing section rows are removed first, so a rerun does not duplicate lines; the select
        ' that follows therefore returns an empty table that still carries the report schema.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 4 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)

        strQuery = "SELECT * FROM " & strReportTable & " WHERE Sec = 4 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        dtReport.Clear()
        ' dtReport is the table that is written back at the end with the same query, so rows
        ' collected in it replace the deleted section.
        dtReport = GetTable(strQuery)
        StrSql = "Select * from CGOther where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        Dim dtCHP As DataTable = GetTable(StrSql)

        ' With no CGOther row the routine leaves here, after the delete has already run, so the
        ' section stays empty and UpdateDataSet is never called.
        If dtCHP.Rows.Count = 0 Then Exit Sub
        Dim AssetNature As String
        Dim DblLTCGSetOff10, DblStcgSetOff, DblLtcgCarried, DblStcgCarried As Double
        dblLTCG112A = 0
        DblLTCGSetOff10 = 0
        DblStcgSetOff = 0
        DblLtcgCarried = 0
        DblStcgCarried = 0

        StrSql = "Select * From CGSetOff Where AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        Dim dtSetOff As DataTable = GetTable(StrSql)

        ' Each set-off row is sorted into a bucket by an exact text match on TypeOfCapital,
        ' including spacing and punctuation; a row whose text matches none of these strings adds
        ' nothing.
        If dtSetOff.Rows.Count > 0 Then
            For Z = 0 To dtSetOff.Rows.Count - 1
                If dtSetOff.Rows(Z).Item("TypeOfCapital").ToString = "Long Term Capital Gain @ 10%" Or dtSetOff.Rows(Z).Item("TypeOfCapital").ToString = "Long Term Capital Gain @20@" Then
                    DblLTCGSetOff10 = DblLTCGSetOff10 + Val(dtSetOff.Rows(Z).Item("CGafterSetOff"))
                ElseIf dtSetOff.Rows(Z).Item("TypeOfCapital").ToString = "Short Term Capital Gain @ 15 %" Or dtSetOff.Rows(Z).Item("TypeOfCapital").ToString = "Short Term Capital Gain @ 30 %" Or dtSetOff.Rows(Z).Item("TypeOfCapital").ToString = "Short Term Capital Gain @ App." Then
                    DblStcgSetOff = DblStcgSetOff + Val(dtSetOff.Rows(Z).Item("CGafterSetOff"))
                ElseIf dtSetOff.Rows(Z).Item("TypeOfCapital").ToString = "Loss remaining after set off " Then
                    ' The loss row keeps its remaining amounts in separate rate columns, so the
                    ' two LTCG columns and the three STCG columns are summed into one carried
                    ' figure each.
                    DblLtcgCarried = DblLtcgCarried + Val(dtSetOff.Rows(Z).Item("LTCG10")) + Val(dtSetOff.Rows(Z).Item("LTCG20"))
                    DblStcgCarried = DblStcgCarried + Val(dtSetOff.Rows(Z).Item("STCG15")) + Val(dtSetOff.Rows(Z).Item("STCG30")) + Val(dtSetOff.Rows(Z).Item("STCGApp"))
                End If
            Next
        End If
        ' The carried loss is taken off the set-off gain to give the net figure used in the
        ' closing lines; for example a 50,000 LTCG after set-off with 20,000 carried leaves
        ' 30,000.
        DblLTCGSetOff10 -= DblLtcgCarried
        DblStcgSetOff -= DblStcgCarried

        StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtInvestment As DataTable = GetTable(StrSql)

        StrSql = "Select AssetNo,ImprovementCost,ImprovementCostIndex,CostRate,ImprovementFY from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtImprovement As DataTable = GetTable(StrSql)

        ' Rows are read in RowId order because the loop index plus one is used as the AssetNo that
        ' links each row to its CGImprovement and CGInvestment rows.
        StrSql = "SELECT * FROM CapitalGain WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' order by RowId"
        Dim Dt1 As DataTable = GetTable(StrSql)

        ' Only the exact text "False" selects the itemised layout; any other value, including an
        ' empty cell, takes the summary branch that refers to an attached worksheet.
        If dtCHP.Rows(0).Item("CGDetailsAnnux").ToString = "False" Then

            For Z1 = 0 To Dt1.Rows.Count - 1

                SalePrice = Val(Dt1.Rows(Z1).Item("SalePrice").ToString)
                ValuationForStamp = Val(Dt1.Rows(Z1).Item("ValuationForStamp").ToString)
                AssetNature = Dt1.Rows(Z1).Item("AssetType").ToString

                ' The date variables are declared outside the loop, so a row whose date cell does
                ' not parse keeps the date left by the previous row.
                If IsDate(Dt1.Rows(Z1).Item("SaleDate").ToString) Then
                    SaleDate = Dt1.Rows(Z1).Item("SaleDate").ToString
                End If
                If IsDate(Dt1.Rows(Z1).Item("PurchaseDate").ToString) Then
                    PurchaseDate = Dt1.Rows(Z1).Item("PurchaseDate").ToString
                End If
                ' These assignments convert text to Double implicitly under Option Strict Off, so
                ' unlike Val an empty or non-numeric cell raises a conversion exception here.
                PurchasePrice = Dt1.Rows(Z1).Item("PurchasePrice").ToString
                ImpCurrFY = Dt1.Rows(Z1).Item("TotalImprovement").ToString
                TransferExpences = Dt1.Rows(Z1).Item("TransferExpences").ToString
                IndexCast = Dt1.Rows(Z1).Item("IndexCast").ToString
                TotalInvestment = Dt1.Rows(Z1).Item("TotalInvestment").ToString
                CapitalGainShares = Dt1.Rows(Z1).Item("CapitalGainShares").ToString
                ' The fraction is scaled to a percentage: a ShareOfAsset of 0.5 gives "50",
                ' ShareVariable becomes 50 and the caption becomes "( 50 % Share)"; a zero or
                ' missing share leaves the caption empty.
                Share = Val(Dt1.Rows(Z1).Item("ShareOfAsset").ToString) * 100
                ShareVariable = Val(Share)
                If Val(Share) > 0 Then
                    Share = "( " & Share.ToString & " % Share)"
                Else
                    Share = ""
                End If
                ' Any CGType other than "LTCG" after trimming is handled as short term, and only
                ' the matching total (TotalLTCG or TotalSTCG) is refreshed for this row.
                If Trim(Dt1.Rows(Z1).Item("CGType").ToString) = "LTCG" Then
                    LTCG = True
                    LTCGStr = Dt1.Rows(Z1).Item("TotalLTCG").ToString
                Else
                    LTCG = False
                    STCGStr = Dt1.Rows(Z1).Item("TotalSTCG").ToString
                End If
                CapGainStr = Dt1.Rows(Z1).Item("CapitalGain").ToString
                TaxRate = Dt1.Rows(Z1).Item("TaxRate").ToString
                CostIndexation = Dt1.Rows(Z1).Item("IndexCastRate").ToString

                StrAsset = Dt1.Rows(Z1).Item("AssetDesc").ToString
                If StrAsset <> "" Then
                    StrAsset = " - " & StrAsset
                End If
                ' Each asset heading is numbered from one in the order the rows were read.
                strLine = (Z1 + 1).ToString & ". Capital Gain on sale of " & AssetNature & StrAsset

                AddRow(strLine, "", "", "", "", "", "", "")

                ' When a stamp valuation exists, both values are listed and the deemed sale
                ' consideration is chosen by a rule that depends on the assessment year; AY
                ' strings share a fixed "YYYY-YY" format, so string order matches year order.
                If ValuationForStamp > 0 Then
                    AddRow("Sale/Transfer Price as on " & Left(CStr(SaleDate), 10), SalePrice, "", "", "", "", "", "")
                    AddRow("Value adopted or assessed by Stamp Valuation Authority  " & Left(CStr(SaleDate), 10), ValuationForStamp, "", "", "", "", "", "")
                    If strAY >= "2021-22" Then
                        ' From 2021-22 the sale price stands when the valuation is within 110% of
                        ' it: with a sale price of 1,000,000 the limit is 1,100,000, so a
                        ' valuation of 1,080,000 keeps 1,000,000 while 1,150,000 is used as is.
                        If ValuationForStamp <= Math.Round(SalePrice * 0.1 + SalePrice) Then
                            AddRow("Being deemed value is not more than 110% of Sale Price (Sec. 50C)", "", SalePrice, "", "", Line, "", "")
                        Else
                            AddRow("Being deemed value is more than 110% of Sale Price (Sec. 50C)", "", ValuationForStamp, "", "", Line, "", "")
                        End If
                    ElseIf strAY >= "2019-20" Then
                        ' For 2019-20 and 2020-21 the tolerance is 105%; the IIf repeats this same
                        ' test, so the amount printed is the sale price in the first branch and
                        ' the valuation in the second.
                        If Math.Round(SalePrice * 0.05 + SalePrice) > ValuationForStamp Then
                            AddRow("Being deemed value is not more than 105% of Sale Price (Sec. 50C)", "", Math.Round(IIf((Math.Round(SalePrice * 0.05 + SalePrice) > ValuationForStamp), SalePrice, ValuationForStamp)), "", "", Line, "", "")
                        Else
                            AddRow("Being deemed value is more than 105% of Sale Price (Sec. 50C)", "", Math.Round(IIf((Math.Round(SalePrice * 0.05 + SalePrice) > ValuationForStamp), SalePrice, ValuationForStamp)), "", "", Line, "", "")
                        End If
                    Else
                        ' Before 2019-20 the deemed value is simply the larger of the sale price
                        ' and the stamp valuation.
                        AddRow("Deemed value of the asset being greater of the above two (Sec. 50C)", "", Math.Round(IIf((SalePrice > ValuationForStamp), SalePrice, ValuationForStamp)), "", "", Line, "", "")
                    End If
                Else
                    AddRow("Sale/Transfer Price as on " & Left(CStr(SaleDate), 10), "", SalePrice, "", "", "", "", "")
                End If

                If Val(Dt1.Rows(Z1).Item("FMV").ToString) <> 0 And strAY >= "2019-20" Then
                    ' A blank FMVDate falls back to the fixed date text, and the fair-value line
                    ' appears only from AY 2019-20.
                    AddRow("Fair Market Value as on " & IIf(Dt1.Rows(Z1).Item("FMVDate").ToString = "", "31/01/2018", Dt1.Rows(Z1).Item("FMVDate").ToString).ToString, Val(Dt1.Rows(Z1).Item("FMV").ToString), "", "", "", "", "", "")
                End If

                ' The cost caption is built in stages, and each later rule can replace the text
                ' set by an earlier one.
                strLine = "Less: "

                If LTCG = True And (AssetNature <> "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or AssetNature <> "Slump Sale" Or AssetNature <> "Zero Coupon Bonds") Then
                    ' Listed securities and equity fund units get no "Indexed" prefix; other
                    ' long-term assets get it only when an indexed cost was recorded.
                    If AssetNature = "Listed Securities/Units" Or AssetNature = "Listed Shares and Securities" Or AssetNature = "Units of UTI or Equity Oriented Mutual Fund" Then
                        strLine = "Less: "
                    Else
                        If IndexCast = 0 Then
                            strLine = "Less: "
                        Else
                            strLine = "Less: Indexed "
                        End If
                    End If
                End If

                If AssetNature = "Depriciable Asset" Then
                    strLine = strLine & "Written Down Value"
                Else
                    strLine = strLine & "Cost of Acquisition"
                End If

                ' A listed long-term gain taxed at 10% with a positive gain gets the proviso
                ' caption stating that indexation was not applied.
                If (AssetNature = "Listed Securities/Units" Or AssetNature = "Listed Shares and Securities" Or AssetNature = "Units of UTI or Equity Oriented Mutual Fund") And TaxRate = 10 And LTCG And CapGainStr > 0 Then
                    strLine = "Less:  Cost of Acquisition (as per proviso to sec 112(1) Indexation not applied)"
                End If

                Y = ""
                y1 = ""

                ' Any long-term row with a nonzero indexed cost ends with the indexed caption, so
                ' this replaces the earlier ones; a price of 200000 and an index rate "1.5" read
                ' "(200000 x 1.5)".
                If LTCG = True And IndexCast <> 0 Then
                    strLine = "Less: " & "Indexed Cost of Acquisition" & " " & "(" & Math.Round(PurchasePrice).ToString & " " & "x" & " " & CostIndexation & ")"
                End If

                ' Y is the first amount column and y1 the second: with improvements or transfer
                ' expenses the cost is put in Y and the combined total is printed after those
                ' items, otherwise the cost goes straight into y1.
                If ImpCurrFY > 0 Or TransferExpences > 0 Then
                    If LTCG = True And TaxRate <> 15 And IndexCast > 0 Then
                        Y = Math.Round(IndexCast)
                    Else
                        Y = Math.Round(PurchasePrice)
                    End If
                Else
                    If LTCG = True And TaxRate <> 10 And AssetNature <> "Slump Sale" Then
                        If AssetNature = "Listed Securities/Units" Or AssetNature = "Listed Shares and Securities" Or AssetNature = "Units of UTI or Equity Oriented Mutual Fund" Then
                            y1 = Math.Round(PurchasePrice)
                        Else
                            If IndexCast = 0 Then
                                y1 = Math.Round(PurchasePrice)
                            Else
                                y1 = Math.Round(IndexCast)
                            End If
                        End If
                    Else
                        y1 = Math.Round(PurchasePrice)
                    End If
                End If

                ' From 2019-20, listed equity rows with a recorded COA show the purchase price and
                ' then the section 55(2)(ac) cost in place of the usual cost line.
                If strAY >= "2019-20" And Val(Dt1.Rows(Z1).Item("COA").ToString) > 0 And (AssetNature = "Listed Shares and Securities" Or AssetNature = "Units of UTI or Equity Oriented Mutual Fund" Or AssetNature = "Listed Securities/Units") Then
                    AddRow("Purchase price as on " + CStr(PurchaseDate), PurchasePrice, "", "", "", "", "", "")
                    AddRow("Less : Cost of Acquisition u/s 55(2)(ac) (Result Value=Least of Sale Price and FMV) and Higher of(Result Value and Purchase Price)", "", Val(Dt1.Rows(Z1).Item("COA").ToString), "", "", 1, "", "")
                Else
                    ' A Date that was never assigned equals Nothing, so the "cost as on" note is
                    ' skipped when no purchase date was ever parsed, and also for depreciable
                    ' assets.
                    If PurchaseDate <> Nothing And AssetNature <> "Depriciable Asset" Then
                        ' The second AddRow argument set to 1 is passed only for a whole-owned
                        ' asset with no investment exemption and a nonzero cost in y1.
                        If ShareVariable = 0 And Math.Round(TotalInvestment) = 0 Then
                            If Val(y1) <> 0 Then
                                AddRow(strLine, Y, y1, "", "", 1, "", "")
                            Else
                                AddRow(strLine, Y, y1, "", "", "", "", "")
                            End If
                        Else
                            AddRow(strLine, Y, y1, "", "", "", "", "")
                        End If
                        ' FYOfDate is compared as a string, so pre-2001-02 purchases cite the
                        ' 01/04/2001 fair value from AY 2019-20, and otherwise pre-1981-82
                        ' purchases cite 01/04/1981.
                        If strAY >= "2019-20" And FYOfDate(PurchaseDate) < "2001-02" Then
                            strLine = "(Purchased on " & PurchaseDate & "; Fair Market value as on 01/04/2001"
                        Else
                            If FYOfDate(PurchaseDate) < "1981-82" Then
                                strLine = "(Purchased on " & PurchaseDate & "; Fair Market value as on 01/04/1981"
                            Else
                                strLine = "         (Cost as on " & PurchaseDate
                            End If
                        End If
                        ' The purchase amount is appended to the note only for long-term gains
                        ' whose tax rate is not 15.
                        If LTCG = True And TaxRate <> 15 Then
                            strLine = strLine & " - Rs. " & PurchasePrice.ToString
                        End If
                        strLine = strLine & ")"
                        AddRow(strLine, "", "", "", "", "", "", "")
                    Else
                        AddRow(strLine, Y, y1, "", "", "", "", "")
                    End If
                End If
                strLine = ""

                Dim RowImp() As DataRow
                ' Improvements are matched to this asset by position, the loop index plus one,
                ' against their AssetNo.
                RowImp = dtImprovement.Select("AssetNo = " & (Z1 + 1).ToString & "", "")

                For Each RowImp1 As DataRow In RowImp

                    ' Each improvement with a positive cost gets its own line showing the stored
                    ' indexed amount, with the cost and rate multiplication spelled out for
                    ' long-term gains.
                    If Val(RowImp1.Item("ImprovementCost")) > 0 Then
                        If LTCG = True Then
                            strLine = "         Indexed "
                        Else
                            strLine = "         "
                        End If
                        strLine = strLine & "Cost of Improvement in " & RowImp1.Item("ImprovementFY").ToString
                        If LTCG = True Then
                            strLine = strLine.ToString & " (" & RowImp1.Item("ImprovementCost").ToString & " X " & RowImp1.Item("CostRate").ToString & ")"
                        End If
                        AddRow(strLine, RowImp1.Item("ImprovementCostIndex"), "", "", "", "", "", "")
                    End If

                Next

                If TransferExpences > 0 Then
                    AddRow("         Expenses on Transfer", TransferExpences, "", "", Line, "", "", "")
                End If

                ' The subtotal adds cost, improvements and transfer expenses, using the indexed
                ' cost for long-term rows whose rate is not 10 and that have a positive indexed
                ' cost: for example 300,000 + 50,000 + 10,000 gives 360,000.
                If ImpCurrFY > 0 Or TransferExpences > 0 Then
                    If LTCG = True And TaxRate <> 10 And IndexCast > 0 Then
                        AddRow("", "", Math.Round(IndexCast + ImpCurrFY + TransferExpences), "", "", Line, "", "")
                    Else
                        AddRow("", "", Math.Round(PurchasePrice + ImpCurrFY + TransferExpences), "", "", Line, "", "")
                    End If
                End If

                If (AssetNature = "Listed Securities/Units" Or AssetNature = "Listed Shares and Securities" Or AssetNature = "Units of UTI or Equity Oriented Mutual Fund") And LTCG Then
                    AddRow("Capital Gain", "", Math.Round(CapGainStr), "", "", "", "", "")
                ElseIf ShareVariable > 0 Or TotalInvestment > 0 And CapGainStr > 0 Then
                    AddRow("Capital Gain", "", Math.Round(CapGainStr), "", "", "", "", "")
                    ' For shared assets with an investment, the gain is shown together with the
                    ' portion attributable to the assessee's share.
                    If ShareVariable <> 0 And TotalInvestment > 0 Then
                        AddRow("(Rs. " & CapGainStr.ToString & " x " & ShareVariable.ToString & " Share)", "", Math.Round(CapitalGainShares), "", "", "", "", "")
                    End If
                End If

                ' The exemption block lists every investment row for this asset, each with its
                ' section, amount invested, exempt amount and investment period.
                If TotalInvestment > 0 And CapGainStr > 0 Then
                    AddRow("Less: Exemption:", "", "", "", "", "", "", "")
                    Dim RowsImp() As DataRow
                    RowsImp = dtInvestment.Select("AssetNo=" & (Z1 + 1).ToString & "", "")

                    For Each RowInv As DataRow In RowsImp

                        strLine = ""

                        strLine = "         u/s " + RowInv("Section") + " - Rs. " + RowInv("InvestmentAmount").ToString + " Invested in " + RowInv("GainInvestedIn").ToString

                        If Z = Val(dtInvestment.Rows.Count - 1) Then
                            AddRow(strLine, "", Math.Round(RowInv.Item("ExemptAmount")).ToString, "", "", Line, "", "")
                        Else
                            AddRow(strLine, "", Math.Round(RowInv.Item("ExemptAmount")).ToString, "", "", "", "", "")
                        End If

                        AddRow("         (within a period of " + RowInv("InvestmentPeriod").ToString & ")", "", "", "", "", "", "", "")

                    Next
                End If
                strLine = ""
                If LTCG = True Then

                    ' An amount not taxable under a DTAA is shown and subtracted from the
                    ' long-term gain before that gain is printed.
                    If Val(Dt1.Rows(Z1).Item("DTAAAmount").ToString) > 0 Then
                        AddRow("Less : Not taxable as per DTAA ", "", Val(Dt1.Rows(Z1).Item("DTAAAmount").ToString), "", "", "", "", "")
                        LTCGStr -= Val(Dt1.Rows(Z1).Item("DTAAAmount").ToString)
                    End If
                    strLine = "Long Term Capital Gain " & Share

                    y1 = Math.Round(LTCGStr)
                    ' Up to AY 2018-19, a listed long-term gain that nets to zero is captioned as
                    ' exempt under 10(38) instead of being shown as a taxable gain.
                    If (AssetNature = "Listed Securities/Units" Or AssetNature = "Listed Shares and Securities" Or AssetNature = "Units of UTI or Equity Oriented Mutual Fund") And LTCG = True And LTCGStr = 0 And strAY <= "2018-19" Then
                        strLine = "LTCG on " & AssetNature.ToString & " Rs." & CapGainStr.ToString & " is  Exempt  u/s 10(38)"
                    End If
                Else
                    strLine = "Short Term Capital Gain " & Share
                    y1 = Math.Round(STCGStr)
                End If
                ' The share suffix is added only when no investment exemption was shown, since
                ' that case already printed the share calculation.
                If ShareVariable <> 0 And TotalInvestment = 0 Then
                    strLine = strLine + " (" + ShareVariable.ToString + " Share)"
                End If

                ' With a single asset the gain goes into the final amount column; with several,
                ' each gain goes into the middle column and is totalled in the closing lines.
                If Dt1.Rows.Count = 1 Then
                    AddRow(strLine, "", "", y1, "", "", "", "")
                Else
                    AddRow(strLine, "", y1, "", "", 2, "", "")
                End If

            Next

        Else

            ' In the summary layout, installment number 6 of the breakup provides one row of
            ' bucket totals, and dtInvestment is reused to hold it.
            StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "' and InstallmentNo=6"
            dtInvestment = New DataTable
            dtInvestment = GetTable(StrSql)

            If dtInvestment.Rows.Count > 0 Then

                ' StrAsset is reused here as a flag: it becomes "1" when any bucket total is
                ' printed.
                StrAsset = ""
                If Val(dtInvestment.Rows(0).Item("LTCG10").ToString) <> 0 Then
                    AddRow("Long Term Capital Gain @10% as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0).Item("LTCG10").ToString), "", "", "", "", "")
                    StrAsset = "1"
                End If
                If Val(dtInvestment.Rows(0).Item("LTCG20")) <> 0 Then
                    AddRow("Long Term Capital Gain @ 20% as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0).Item("LTCG20").ToString), "", "", "", "", "")
                    StrAsset = "1"
                End If
                If Val(dtInvestment.Rows(0).Item("STCG10").ToString) <> 0 Then
                    AddRow("Short Term Capital Gain @ 111A as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0).Item("STCG10").ToString), "", "", "", "", "")
                    StrAsset = "1"
                End If
                If Val(dtInvestment.Rows(0).Item("STCG").ToString) <> 0 Then
                    AddRow("Short Term Capital Gain @ App. Rate as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0).Item("STCG").ToString), "", "", "", "", "")
                    StrAsset = "1"
                End If
                If Val(dtInvestment.Rows(0).Item("STCG30").ToString) <> 0 Then
                    AddRow("Short Term Capital Gain @ 30% as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0).Item("STCG30").ToString), "", "", "", "", "")
                    StrAsset = "1"
                End If
                ' The Und2 column of the last row added so far is set to Line, closing off the
                ' bucket list.
                If dtReport.Rows.Count > 0 Then
                    dtReport.Rows(dtReport.Rows.Count - 1)("Und2") = Line
                End If

            End If

            ' Up to AY 2018-19, long-term rows with a tax rate of 0 are totalled and noted as
            ' exempt under 10(38); later years, when no bucket was printed, total the long-term
            ' rows taxed at 10% instead.
            If strAY <= "2018-19" Then
                For Z1 = 0 To Dt1.Rows.Count - 1
                    If Trim(Dt1.Rows(Z1).Item("CGType").ToString) = "LTCG" And Val(Dt1.Rows(Z1).Item("TaxRate").ToString) = 0 Then
                        DblLTCGExempt = DblLTCGExempt + Val(Dt1.Rows(Z1).Item("CapitalGain").ToString)
                    End If
                Next
                If DblLTCGExempt > 0 Then
                    AddRow("LTCG on Listed Securities/Units Rs." & DblLTCGExempt.ToString & " is  Exempt  u/s 10(38)", "", "", "", "", "", "", "")
                End If
            Else
                If StrAsset = "" Then
                    For Z1 = 0 To Dt1.Rows.Count - 1
                        If Trim(Dt1.Rows(Z1).Item("CGType").ToString) = "LTCG" And Val(Dt1.Rows(Z1).Item("TaxRate").ToString) = 10 Then
                            DblLTCGExempt = DblLTCGExempt + Val(Dt1.Rows(Z1).Item("CapitalGain").ToString)
                        End If
                    Next
                    If DblLTCGExempt > 0 Then
                        AddRow("Capital Gain as per Capital Gain Worksheet attached " + "Rs." + DblLTCGExempt.ToString, "", "", "", "", "", "", "")
                    End If
                End If

            End If

        End If

        Dt1.Clear()

        ' Each CGOther row adds lines for loss adjustments under 94(7)/94(8) and for exempt items;
        ' only positive or nonzero amounts produce a line.
        DblLTCGExempt = 0
        For Z = 0 To dtCHP.Rows.Count - 1

            If Val(dtCHP.Rows(Z).Item("us947111A").ToString) > 0 Then
                AddRow("• Add : Loss if any to be Ignored u/s 94(7)/94(8) in case STCG 111A ", "", Val(dtCHP.Rows(Z).Item("us947111A").ToString), "", "", "", "", "")
            End If

            If Val(dtCHP.Rows(Z).Item("us947Not111A").ToString) > 0 Then
                AddRow("• Add : Loss if any to be Ignored u/s 94(7)/94(8) in case STCG Other ", "", Val(dtCHP.Rows(Z).Item("us947Not111A").ToString), "", "", "", "", "")
            End If

            If Val(dtCHP.Rows(Z).Item("ExemptAgriculture").ToString) > 0 Then
                AddRow("Gain on Transfer of Agriculture Land Rs." & Val(dtCHP.Rows(Z).Item("ExemptAgriculture").ToString).ToString & " Exempt u/s 2(14)", "", "", "", "", "", "", "")
            End If

            If Val(dtCHP.Rows(Z).Item("LandAcquired").ToString) > 0 Then
                AddRow("Land acquired by Govt. exempt u/s 10(37)  Rs. ", "", Val(dtCHP.Rows(Z).Item("LandAcquired").ToString), "", "", "", "", "")
            End If

            If Val(dtCHP.Rows(Z).Item("BuyBackShare").ToString) > 0 Then
                AddRow("Income for Listed/Unlisted Shares Buy Back by Company sec 10(34A)  Rs. " + dtCHP.Rows(Z).Item("BuyBackShare").ToString, "", "", "", "", "", "", "")
            End If

            If Val(dtCHP.Rows(Z).Item("LTCG10").ToString) <> 0 And strAY <= "2018-19" Then
                AddRow("Long Term Capital Gain on listed securities/units is Exempt u/s 10(38)", "", Val(dtCHP.Rows(Z).Item("LTCG10").ToString), "", "", "", "", "")
            End If

            ' dblLTCG112A is a shared field that keeps the value from the last row with a nonzero
            ' 112A amount; this routine does not print it.
            If Val(dtCHP.Rows(Z).Item("LTCG112A").ToString) <> 0 And strAY >= "2019-20" Then
                dblLTCG112A = Val(dtCHP.Rows(Z).Item("LTCG112A").ToString)
            End If

        Next

        ' Deemed gains are labelled with Year when claimed from LTCG and with PreviousYear
        ' otherwise.
        StrSql = "Select DeemedCapitalGain,ClaimedFrom,DeductionClaimed,Asset,Year,PreviousYear from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtCHP.Clear()
        dtCHP = New DataTable
        dtCHP = GetTable(StrSql)
        For Z = 0 To dtCHP.Rows.Count - 1
            If dtCHP.Rows(Z).Item("ClaimedFrom").ToString = "LTCG" Then
                AddRow("Deemed Long Term Capital Gain on " & dtCHP.Rows(Z).Item("Asset").ToString & " " & "u/s" & dtCHP.Rows(Z).Item("DeductionClaimed").ToString & " for F.Y. " & dtCHP.Rows(Z).Item("Year").ToString & " Rs. ", "", Val(dtCHP.Rows(Z).Item("DeemedCapitalGain").ToString), "", "", "", "", "")
            Else
                AddRow("Deemed Short Term Capital Gain on " & dtCHP.Rows(Z).Item("Asset").ToString & " " & "u/s" & dtCHP.Rows(Z).Item("DeductionClaimed").ToString & " for F.Y. " & dtCHP.Rows(Z).Item("PreviousYear").ToString & " Rs. ", "", Val(dtCHP.Rows(Z).Item("DeemedCapitalGain").ToString), "", "", "", "", "")
            End If
        Next
        dtCHP.Dispose()

        Dim DtReturnDate As Date
        Dim DtDueDate As Date
        ' With two or more rows in Dt1, the closing lines set long-term and short-term figures
        ' against each other; otherwise carried losses or a single net total are printed.
        If Dt1.Rows.Count >= 2 Then
            If DblLTCGSetOff10 < 0 Then
                AddRow("Long Term Capital Loss to be carried forward ", "", DblLTCGSetOff10, "", "", "", "", "")
                If DblStcgSetOff < 0 Then
                    AddRow("Short Term Capital Loss to be carried forward ", "", DblStcgSetOff, "", "", "", "", "")
                ElseIf DblStcgSetOff > 0 Then
                    AddRow("Income chargeable under the head 'Capital Gain' ", "", "", DblStcgSetOff, "", "", "", "")
                End If
            Else
                ' If the combined net is not negative it is income: 40,000 long-term and -15,000
                ' short-term give 25,000 chargeable.
                If DblLTCGSetOff10 + DblStcgSetOff >= 0 Then
                    AddRow("Income chargeable under the head 'Capital Gain' ", "", "", DblLTCGSetOff10 + DblStcgSetOff, "", "", "", "")
                Else
                    If DblStcgSetOff < 0 Then
                        AddRow("Short Term Capital Loss to be carried forward ", "", DblStcgSetOff, "", "", "", "", "")
                        If DblLTCGSetOff10 >= 0 Then
                            AddRow("Income chargeable under the head 'Capital Gain' ", "", DblStcgSetOff, "", "", "", "", "")
                        End If
                    End If
                End If
            End If
        Else
            ' "  /  /" is the mask's text when no date is entered; ParseExact requires both fields
            ' in dd/MM/yyyy and throws if either is only partly filled.
            If frmTaxDetail.mskReturnDate.Text <> "  /  /" Then
                DtReturnDate = Date.ParseExact(frmTaxDetail.mskReturnDate.Text, "dd/MM/yyyy", New CultureInfo("en-US"))
                DtDueDate = Date.ParseExact(frmTaxDetail.mskDueDate.Text, "dd/MM/yyyy", New CultureInfo("en-US"))
            End If
            ' When no return date was entered, both dates keep their default value and are equal,
            ' so carried losses are listed only when the return date is earlier than the due date.
            If (DblLtcgCarried > 0 Or DblStcgCarried > 0) And DtReturnDate < DtDueDate Then
                If DblLtcgCarried > 0 Then
                    AddRow("LTCG Losses to be carried forward", "", DblLtcgCarried, "", "", "", "", "")
                End If
                If DblStcgCarried > 0 Then
                    AddRow("STCG Losses to be carried forward", "", DblStcgCarried, "", "", "", "", "")
                End If
            Else
                If Dt1.Rows.Count <> 1 Then
                    ' A negative long-term net is treated as zero before the short-term net is
                    ' added: -10,000 and 25,000 give 25,000.
                    AddRow("", "", "", (IIf(DblLTCGSetOff10 < 0, 0, DblLTCGSetOff10) + DblStcgSetOff), "", "", "", "")
                End If
            End If

        End If

        ' The rows collected in dtReport are written back through the same query that loaded the
        ' emptied section.
        UpdateDataSet(strQuery, dtReport)

    End Sub
End Class
