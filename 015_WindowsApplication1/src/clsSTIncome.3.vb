' Builds the capital gains section (Sec 4) of an assessee's income report for one assessment year.
' It deletes that section's existing report rows, reads the capital gain, set-off, improvement,
' investment, installment, deemed-gain and other tables, and appends display rows through AddRow
' into dtReport, which UpdateDataSet writes back at the end. The CGDetailsAnnux flag on the first
' CGOther row picks the layout: "False" prints a full computation for each asset, and any other
' value prints totals from the installment worksheet. When the flag is "True", pass-through and
' virtual digital asset totals are gathered first and printed in that worksheet layout. Set-off
' rows give the net LTCG and STCG figures used by the closing total and carry-forward lines.
Imports System.Math
Imports System.IO.Directory
Imports System.Globalization

Partial Public Class clsSTIncome

    ''' <summary>
    ''' Takes no parameters and works on shared state. It needs intAssesseeNo, strAY,
    ''' strReportTable, strResStatus and strAssesseeStatus to be set already, and frmTaxDetail to
    ''' hold the return and due dates. Rows reach the report in the order AddRow is called, so
    ''' moving a block moves its lines in the printed section.
    ''' </summary>
    Private Shared Sub STIncomeCGAY2025()

        Dim strReportSql As String
        Dim Headtext, RuleType, Rulesec As String
        Dim Syntex, strIndexRate, strTmp As String
        ' Some of these hold values unrelated to their names. dblSurchargeRate receives
        ' TotalImpCostIndex, dblIndexRate receives the indexed cost (IndexCast), and
        ' dblIncomeTaxRate receives the CapitalGain amount, while intIncomeTaxRate holds the tax
        ' rate used in the 10 and 15 tests.
        Dim dblSalePrice, dblIncomeTaxRate, dblIndexRate, dblSurchargeRate As Double
        ' In the per-asset loop, dblTmp7 is the purchase price, dblTmp4 the total improvement
        ' cost, dblTmp8 the stamp valuation, dblDeduction80 the transfer expenses, dblCapitalGain
        ' the TotalInvestment, and dblDLTCG the indexed cost used for the 23 July 2024 comparison.
        Dim dblTmp4, dblTmp7, dblTmp8, dblCapitalGain, dblLTCG, dblSTCG, dblLTCG125, dblDeduction80 As Double
        Dim dblDLTCG, dblCGShares As Double
        Dim SaleDate, PurchaseDate As Date
        Dim intIncomeTaxRate, intsharepercent, intI As Integer
        Dim blnLTCG, Exempt112 As Boolean

        ' dblLTCG10 and dblSTCG30 collect virtual digital asset gains in either layout and feed
        ' the closing totals. The other buckets here are filled only by the annexure ("True") loop
        ' and are printed only in the worksheet branch.
        Dim dblLTCG10 As Double = 0
        Dim dblLTCG125UP As Double = 0
        Dim dblLTCG20 As Double = 0
        Dim dblLTCG112APT As Double = 0
        Dim dblSTCG30 As Double = 0
        Dim dblSTCGPT As Double = 0
        Dim dblSTCG15PT As Double = 0
        Dim dblSTCG20PT As Double = 0
        Dim dblSTCG30PT As Double = 0
        Dim dblSTCGAPPPT As Double = 0

        ' The value 4 is the same one the DELETE and SELECT below filter on.
        Sec = 4
        Dim strStcg As String = ""
        ' Clears any earlier output for this section, so each run rebuilds the section from
        ' scratch instead of appending to old rows.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 4 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)
        strReportSql = "SELECT * FROM " & strReportTable & " WHERE Sec = 4 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        ' The reload runs after the DELETE, so dtReport starts with no Sec 4 rows for this
        ' assessee and year before AddRow fills it.
        dtReport.Clear()
        dtReport = GetTable(strReportSql)

        StrSql = "Select * from CGOther where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        Dim rs As DataTable = GetTable(StrSql)

        ' With no CGOther row the routine stops here: the old rows are already deleted and
        ' UpdateDataSet is never reached. This guard also keeps the later reads of rs.Rows(0) in
        ' range.
        If rs.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Shared field. It is reset here so that, if no CGOther row sets it further down (only for
        ' AY 2019-20 onward), it reads zero rather than a value left from an earlier run.
        dblLTCG112A = 0

        Dim AddtinalLTCG As Double = 0
        Dim AddtinalSTCG As Double = 0
        Dim adjLTCG As Double = 0
        Dim adjSTCG As Double = 0

        StrSql = "Select * From CGSetOff Where AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        Dim rsSetOff As DataTable = GetTable(StrSql)

        ' Each set-off row is classified by its exact TypeOfCapital text, and rows whose text
        ' matches none of the lists are ignored. For example, two LTCG rows of 50000 and 20000 and
        ' a "Loss remaining after set off " row with LTCG10 = 10000 give AddtinalLTCG = 70000 −
        ' 10000 = 60000.
        If rsSetOff.Rows.Count > 0 Then
            For intI = 0 To rsSetOff.Rows.Count - 1
                ' The comparison is exact, including spacing and symbols, so these literals must
                ' match the stored text character for character.
                If rsSetOff.Rows(intI)("TypeOfCapital").ToString = "Long Term Capital Gain @ 10%" Or rsSetOff.Rows(intI)("TypeOfCapital").ToString = "Long Term Capital Gain @20@" Or rsSetOff.Rows(intI)("TypeOfCapital").ToString = "Long Term Capital Gain @ 12.5 %" Or rsSetOff.Rows(intI)("TypeOfCapital").ToString = "Long Term Capital Gain @20%" Then
                    AddtinalLTCG += Val(rsSetOff.Rows(intI)("CGafterSetOff"))
                ElseIf rsSetOff.Rows(intI)("TypeOfCapital").ToString = "Short Term Capital Gain @ 15 %" Or rsSetOff.Rows(intI)("TypeOfCapital").ToString = "Short Term Capital Gain @ 30 %" Or rsSetOff.Rows(intI)("TypeOfCapital").ToString = "Short Term Capital Gain @ App." Or rsSetOff.Rows(intI)("TypeOfCapital").ToString = "Short Term Capital Gain @ 20 %" Then
                    AddtinalSTCG += Val(rsSetOff.Rows(intI)("CGafterSetOff"))
                ElseIf rsSetOff.Rows(intI)("TypeOfCapital").ToString = "Loss remaining after set off " Then
                    ' The remaining-loss columns are summed across rate buckets: LTCG10, LTCG20
                    ' and LTCG125 for long term, and four STCG columns for short term.
                    adjLTCG += Val(rsSetOff.Rows(intI)("LTCG10")) + Val(rsSetOff.Rows(intI)("LTCG20")) + Val(rsSetOff.Rows(intI)("LTCG125"))
                    adjSTCG += Val(rsSetOff.Rows(intI)("STCG15")) + Val(rsSetOff.Rows(intI)("STCG30")) + Val(rsSetOff.Rows(intI)("STCGApp")) + Val(rsSetOff.Rows(intI)("STCG20"))
                End If
            Next intI
        End If

        ' This nets the remaining losses against the gains after set-off. The adj values are kept
        ' separately because they decide the carry-forward lines near the end.
        AddtinalLTCG -= adjLTCG
        AddtinalSTCG -= adjSTCG

        StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim rsCGInvestment As DataTable = GetTable(StrSql)

        StrSql = "Select AssetNo,ImprovementCost,ImprovementCostIndex,CostRate,ImprovementFY from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim rsCGImprovement As DataTable = GetTable(StrSql)

        StrSql = "SELECT * FROM CapitalGain WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' order by RowId"
        Dim rsCG As DataTable = GetTable(StrSql)

        ' Annexure layout. This loop only accumulates pass-through and virtual digital asset
        ' totals; it prints nothing itself.
        If rs.Rows(0)("CGDetailsAnnux").ToString = "True" Then
            'Capital Gain
            For i As Integer = 0 To rsCG.Rows.Count - 1
                Syntex = rsCG.Rows(i)("AssetType").ToString
                ' Any CGType other than a trimmed "LTCG", including blank, is treated as short
                ' term.
                If Trim(rsCG.Rows(i)("CGType").ToString) = "LTCG" Then
                    blnLTCG = True
                    If Syntex = "Virtual Digital Asset" Or Syntex = "Virtual Digital Asset (Business/Profession)" Then
                        ' Adding the column's text to a Double relies on implicit numeric
                        ' conversion, so the column must hold numeric text; unlike Val, a blank
                        ' value does not become zero here.
                        dblLTCG10 += rsCG.Rows(i)("TotalLTCG").ToString
                    End If
                    If Syntex = "Pass Through Income in the nature of LTCG @ 10%" Then
                        ' The LTCG @ 10% pass-through amount goes into dblLTCG125UP, and the 12.5%
                        ' amount into dblSTCGPT. The worksheet branch prints each under its
                        ' matching label.
                        dblLTCG125UP += rsCG.Rows(i)("TotalLTCG").ToString
                    End If

                    If Syntex = "Pass Through Income in the nature of LTCG @ 12.5%" Then
                        dblSTCGPT += rsCG.Rows(i)("TotalLTCG").ToString
                    End If

                    If Syntex = "Pass Through Income in the nature of LTCG @ 20%" Then
                        dblLTCG20 += rsCG.Rows(i)("TotalLTCG").ToString
                    End If

                    If Syntex = "Pass Through Income in the nature of LTCG 112A" Then
                        dblLTCG112APT += rsCG.Rows(i)("TotalLTCG").ToString
                    End If
                Else
                    blnLTCG = False
                    If Syntex = "Virtual Digital Asset" Or Syntex = "Virtual Digital Asset (Business/Profession)" Then
                        dblSTCG30 += rsCG.Rows(i)("TotalSTCG").ToString
                    End If
                    If Syntex = "Pass Through Income in the nature of STCG @ 15%" Then
                        dblSTCG15PT += rsCG.Rows(i)("TotalSTCG").ToString
                    End If

                    If Syntex = "Pass Through Income in the nature of STCG @ 20%" Then
                        dblSTCG20PT += rsCG.Rows(i)("TotalSTCG").ToString
                    End If

                    If Syntex = "Pass Through Income in the nature of STCG @ 30%" Then
                        dblSTCG30PT += rsCG.Rows(i)("TotalSTCG").ToString
                    End If

                    If Syntex = "Pass Through Income in the nature of STCG @ applicable rates" Then
                        dblSTCGAPPPT += rsCG.Rows(i)("TotalSTCG").ToString
                    End If
                End If
            Next i
        End If

        ' Detailed layout, run only when the flag is exactly "False". The Else further down
        ' handles every other value, including "True", so the totals gathered above are printed
        ' there.
        If rs.Rows(0)("CGDetailsAnnux").ToString = "False" Then
            For i As Integer = 0 To rsCG.Rows.Count - 1
                dblSalePrice = Val(rsCG.Rows(i)("SalePrice").ToString)
                dblTmp8 = Val(rsCG.Rows(i)("ValuationForStamp").ToString)
                Syntex = rsCG.Rows(i)("AssetType").ToString
                ' A date is assigned only when its text parses. Otherwise SaleDate or PurchaseDate
                ' keeps the previous asset's value, or the default Date on the first row.
                If IsDate(rsCG.Rows(i)("SaleDate").ToString) Then
                    SaleDate = rsCG.Rows(i)("SaleDate").ToString
                End If
                If IsDate(rsCG.Rows(i)("PurchaseDate").ToString) Then
                    PurchaseDate = rsCG.Rows(i)("PurchaseDate").ToString
                End If
                ' These use implicit conversion rather than Val, so each of these columns needs
                ' numeric text for every CapitalGain row.
                dblTmp7 = rsCG.Rows(i)("PurchasePrice").ToString
                dblTmp4 = rsCG.Rows(i)("TotalImprovement").ToString
                dblSurchargeRate = rsCG.Rows(i)("TotalImpCostIndex").ToString
                dblDeduction80 = rsCG.Rows(i)("TransferExpences").ToString
                dblIndexRate = rsCG.Rows(i)("IndexCast").ToString
                dblDLTCG = rsCG.Rows(i)("IndexCastAF23July24").ToString
                dblCapitalGain = rsCG.Rows(i)("TotalInvestment").ToString
                dblCGShares = rsCG.Rows(i)("CapitalGainShares").ToString
                ' ShareOfAsset is stored as a fraction. For example, 0.5 × 100 gives "50", so
                ' intsharepercent is 50 and the label becomes "( 50 % Share)"; a zero share leaves
                ' the label empty.
                strStcg = Val(rsCG.Rows(i)("ShareOfAsset").ToString) * 100
                intsharepercent = Val(strStcg)
                If Val(strStcg) > 0 Then
                    strStcg = "( " & strStcg.ToString & " % Share)"
                Else
                    strStcg = ""
                End If

                ' Reset for each asset so the indexed-comparison rows print only for assets that
                ' meet all the tests below.
                Exempt112 = False

                If Trim(rsCG.Rows(i)("CGType").ToString) = "LTCG" Then
                    blnLTCG = True
                    If Syntex = "Virtual Digital Asset" Or Syntex = "Virtual Digital Asset (Business/Profession)" Then
                        dblLTCG10 += rsCG.Rows(i)("TotalLTCG").ToString
                    End If
                    ' Overwritten for each asset. It may be reduced by the DTAA amount before it
                    ' is printed as this asset's gain.
                    dblLTCG = rsCG.Rows(i)("TotalLTCG").ToString
                    'for implementing 112a
                    If strResStatus = "Resident" Then
                        If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                            If Syntex = "Agricultural Land" Or Syntex = "Plot" Or Syntex = "Land" Or Syntex = "Building" Or Syntex = "Residential Property" Or Syntex = "Shop" Then
                                If IsDate(SaleDate) And IsDate(PurchaseDate) Then
                                    ' The date literals are implicitly converted to Date for these
                                    ' comparisons.
                                    If SaleDate >= "23/07/2024" And PurchaseDate < "23/07/2024" Then
                                        Exempt112 = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    blnLTCG = False
                    If Syntex = "Virtual Digital Asset" Or Syntex = "Virtual Digital Asset (Business/Profession)" Then
                        dblSTCG30 += rsCG.Rows(i)("TotalSTCG").ToString
                    End If
                    dblSTCG = rsCG.Rows(i)("TotalSTCG").ToString
                End If

                ' This reads the CapitalGain amount, while intIncomeTaxRate holds TaxRate. Later
                ' tests compare the rate to 10 or 15 and the amount to zero.
                dblIncomeTaxRate = rsCG.Rows(i)("CapitalGain").ToString
                intIncomeTaxRate = rsCG.Rows(i)("TaxRate").ToString
                strIndexRate = rsCG.Rows(i)("IndexCastRate").ToString

                strTmp = rsCG.Rows(i)("AssetDesc").ToString
                If strTmp <> "" Then
                    strTmp = " - " & strTmp
                End If
                ' Assets are numbered by their position in RowId order. The same i + 1 is used as
                ' AssetNo when looking up improvement and investment rows.
                Headtext = i + 1 & ". Capital Gain on sale of " & Syntex & strTmp
                AddRow(Headtext, "", "", "", "", "", "", "")
                ' A stamp valuation triggers the Sec. 50C comparison. With none, only the sale
                ' price is printed, in the third column.
                If dblTmp8 > 0 Then
                    AddRow("Sale/Transfer Price as on " & Left(SaleDate, 10), dblSalePrice, "", "", "", "", "", "")
                    AddRow("Value adopted or assessed by Stamp Valuation Authority  " & Left(SaleDate, 10), dblTmp8, "", "", "", "", "", "")
                    ' AY strings in "YYYY-YY" form compare correctly as text, which is what all
                    ' the strAY tests here rely on.
                    If strAY >= "2021-22" Then
                        ' From AY 2021-22 the threshold is 110% of the sale price. For example,
                        ' with a sale of 1000000 and a stamp value of 1080000, 1080000 ≤ 1100000,
                        ' so the sale price 1000000 is carried.
                        If dblTmp8 <= Round(dblSalePrice * 0.1 + dblSalePrice) Then
                            AddRow("Being deemed value is not more than 110% of Sale Price (Sec. 50C)", "", dblSalePrice, "", "", Line, "", "")
                        Else
                            AddRow("Being deemed value is more than 110% of Sale Price (Sec. 50C)", "", dblTmp8, "", "", Line, "", "")
                        End If
                    ElseIf strAY >= "2019-20" Then
                        ' For AY 2019-20 and 2020-21 the threshold is 105%. For example, with a
                        ' sale of 1000000 and a stamp value of 1080000, 1050000 is not greater
                        ' than 1080000, so the stamp value is carried.
                        If Round((dblSalePrice * 0.05 + dblSalePrice)) > dblTmp8 Then
                            AddRow("Being deemed value is not more than 105% of Sale Price (Sec. 50C)", "", Round(IIf(Round((dblSalePrice * 0.05 + dblSalePrice)) > dblTmp8, dblSalePrice, dblTmp8)), "", "", Line, "", "")
                        Else
                            AddRow("Being deemed value is more than 105% of Sale Price (Sec. 50C)", "", Round(IIf(Round((dblSalePrice * 0.05 + dblSalePrice)) > dblTmp8, dblSalePrice, dblTmp8)), "", "", Line, "", "")
                        End If
                    Else
                        ' Before AY 2019-20 the greater of the sale price and the stamp value is
                        ' used, with no tolerance.
                        AddRow("Deemed value of the asset being greater of the above two (Sec. 50C)", "", Round(IIf(dblSalePrice > dblTmp8, dblSalePrice, dblTmp8)), "", "", Line, "", "")
                    End If
                Else
                    AddRow("Sale/Transfer Price as on " & Left(SaleDate, 10), "", Round(dblSalePrice), "", "", "", "", "")
                End If

                If Round(Val(rsCG.Rows(i)("FMV").ToString)) <> 0 And strAY >= "2019-20" Then
                    ' When FMVDate is blank, 31/01/2018 is printed as the date.
                    AddRow("Fair Market Value as on " & IIf(rsCG.Rows(i)("FMVDate").ToString = "", "31/01/2018", rsCG.Rows(i)("FMVDate").ToString).ToString, Round(Val(rsCG.Rows(i)("FMV").ToString)), "", "", "", "", "", "")
                End If

                Headtext = "Less: "
                ' This chooses the cost heading. "Indexed" is added only for long-term assets
                ' other than listed securities, the listed no-indexation types and slump sale, and
                ' only when an indexed cost exists.
                If blnLTCG And (Syntex <> "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" And Syntex <> "Slump Sale" And Syntex <> "Zero Coupon Bonds") Then
                    If (Syntex = "Listed Securities/Units" Or Syntex = "Listed Shares and Securities" Or Syntex = "Units of UTI or Equity Oriented Mutual Fund") Then
                        Headtext = "Less: "
                    Else
                        If (dblIndexRate = 0) Then
                            Headtext = "Less: "
                        Else
                            Headtext = "Less: Indexed "
                        End If
                    End If
                End If
                If Syntex = "Depriciable Asset" Then
                    Headtext = Headtext & "Written Down Value"
                Else
                    Headtext = Headtext & "Cost of Acquisition"
                End If

                ' Long-term listed securities taxed at 10% with a positive gain get the proviso
                ' heading instead.
                If (Syntex = "Listed Securities/Units" Or Syntex = "Listed Shares and Securities" Or Syntex = "Units of UTI or Equity Oriented Mutual Fund") And intIncomeTaxRate = 10 And blnLTCG And dblIncomeTaxRate > 0 Then
                    Headtext = "Less:  Cost of Acquisition (as per proviso to sec 112(1) Indexation not applied)"
                End If

                Rulesec = ""
                RuleType = ""
                ' Runs last, so any long-term asset with a non-zero indexed cost ends up with this
                ' heading, showing cost × index rate.
                If blnLTCG And dblIndexRate <> 0 Then
                    Headtext = "Less: Indexed Cost of Acquisition (" & Round(dblTmp7).ToString & " x " & strIndexRate & ")"
                End If
                ' With improvement or transfer costs, the cost goes to the second column (Rulesec)
                ' and a subtotal row is added later. Without them, the cost goes straight to the
                ' third column (RuleType).
                If dblTmp4 > 0 Or dblDeduction80 > 0 Then
                    If blnLTCG And intIncomeTaxRate <> 15 And dblIndexRate > 0 Then
                        Rulesec = Round(dblIndexRate)
                    Else
                        Rulesec = Round(dblTmp7)
                    End If
                Else
                    ' Without extra costs, long-term assets other than slump sale and the 10% rate
                    ' show the indexed cost when one exists, and listed securities show the
                    ' purchase price. Short-term assets show the purchase price.
                    If blnLTCG And intIncomeTaxRate <> 10 And Syntex <> "Slump Sale" Then
                        If (Syntex = "Listed Securities/Units" Or Syntex = "Listed Shares and Securities" Or Syntex = "Units of UTI or Equity Oriented Mutual Fund") Then
                            RuleType = Round(dblTmp7)
                        Else
                            If (dblIndexRate = 0) Then
                                RuleType = Round(dblTmp7)
                            Else
                                RuleType = Round(dblIndexRate)
                            End If
                        End If
                    Else
                        RuleType = Round(dblTmp7)
                    End If
                End If

                ' From AY 2019-20, listed securities with a stored COA show the purchase price and
                ' the section 55(2)(ac) cost in place of the usual cost rows.
                If strAY >= "2019-20" And Val(rsCG.Rows(i)("COA").ToString) > 0 And (Syntex = "Listed Shares and Securities" Or Syntex = "Units of UTI or Equity Oriented Mutual Fund" Or Syntex = "Listed Securities/Units") Then
                    AddRow("Purchase price as on " & PurchaseDate, dblTmp7, "", "", "", "", "", "")
                    AddRow("Less : Cost of Acquisition u/s 55(2)(ac) (Result Value=Least of Sale Price and FMV) and Higher of(Result Value and Purchase Price)", "", Round(Val(rsCG.Rows(i)("COA").ToString)), "", "", 1, "", "")
                Else
                    ' MinValue means no purchase date has been parsed so far. In that case, or for
                    ' a depreciable asset, only the heading row is printed, with no purchase-date
                    ' line.
                    If (PurchaseDate <> DateTime.MinValue) And (Syntex <> "Depriciable Asset") Then
                        ' The value 1 is passed in the sixth position only when there is no share,
                        ' no investment and a non-zero cost.
                        If (intsharepercent = 0) And (Round(dblCapitalGain) = 0) Then
                            If Val(RuleType) <> 0 Then
                                AddRow(Headtext, Rulesec, RuleType, "", "", 1, "", "")
                            Else
                                AddRow(Headtext, Rulesec, RuleType, "", "", "", "", "")
                            End If
                        Else
                            AddRow(Headtext, Rulesec, RuleType, "", "", "", "", "")
                        End If

                        ' The financial year of the purchase picks the note: 01/04/2001 FMV from
                        ' AY 2019-20 for purchases before 2001-02, otherwise 01/04/1981 FMV for
                        ' purchases before 1981-82, otherwise the plain cost date.
                        If strAY >= "2019-20" And FYOfDate(PurchaseDate) < "2001-02" Then
                            Headtext = "(Purchased on " & PurchaseDate & "; Fair Market value as on 01/04/2001"
                        ElseIf FYOfDate(PurchaseDate) < "1981-82" Then
                            Headtext = "(Purchased on " & PurchaseDate & "; Fair Market value as on 01/04/1981"
                        Else
                            Headtext = "         (Cost as on " & PurchaseDate
                        End If

                        ' The rupee purchase cost is appended to the note only for long-term
                        ' assets not taxed at 15%.
                        If blnLTCG And intIncomeTaxRate <> 15 Then
                            Headtext = Headtext & " - Rs. " & dblTmp7.ToString
                        End If

                        AddRow(Headtext & ")", "", "", "", "", "", "", "")
                    Else
                        AddRow(Headtext, Rulesec, RuleType, "", "", "", "", "")
                    End If
                End If

                ' The indexed cost is shown alongside the non-indexed one, using dblDLTCG
                ' (IndexCastAF23July24) rather than IndexCast.
                If Exempt112 = True Then
                    Headtext = " # Cost of acquisition with indexation (Applicable only for: (A) transfers before 23rd July 2024, or (B) Residents for computational purposes under second proviso to section 112(1)(a) where acquisition is before and transfer is on or after 23rd July 2024)[" & Round(dblTmp7).ToString & " x " & strIndexRate & "]"
                    AddRow(Headtext, dblDLTCG, "", "", "", "", "", "")
                End If

                Headtext = ""
                ' Improvement rows link to assets only through AssetNo = position + 1, so
                ' reordering RowId changes which improvements attach to which asset.
                For Each aRow1 In rsCGImprovement.Select("AssetNo = " & (i + 1) & "", "")
                    If Val(aRow1("ImprovementCost")) > 0 Then
                        If blnLTCG Then
                            Headtext = "         Indexed "
                        Else
                            Headtext = "         "
                        End If

                        Headtext = Headtext & "Cost of Improvement in " & aRow1("ImprovementFY").ToString
                        If blnLTCG Then
                            Headtext = Headtext.ToString & " (" & aRow1("ImprovementCost").ToString & " X " & aRow1("CostRate").ToString & ")"
                        End If


                        ' From AY 2026-27 (when Exempt112 is not set), the improvement is shown
                        ' without indexation. Exempt112 assets show both the plain cost and the
                        ' total indexed improvement cost from TotalImpCostIndex.
                        If strAY >= "2026-27" And Exempt112 = False Then
                            AddRow(" Cost of Improvement without Indexation in " & aRow1("ImprovementFY").ToString & " is " & aRow1("ImprovementCost").ToString, aRow1("ImprovementCost"), "", "", "", "", "", "")
                            AddRow("Note :- The indexation benefit has been removed for land and building or both sold after July 23, 2024, the tax rate is 12.5% without indexation.", "", "", "", "", "", "", "")
                        ElseIf Exempt112 = True Then
                            AddRow(" Cost of Improvement without Indexation in " & aRow1("ImprovementFY").ToString & " is " & aRow1("ImprovementCost").ToString, aRow1("ImprovementCost"), "", "", "", "", "", "")
                            AddRow(" # Total indexed improve cost(Applicable for Residents for computational purposes under second proviso to section 112(1)(a) where acquisition is before and transfer is on or after 23rd July 2024 )", dblSurchargeRate, "", "", "", "", "", "")
                            AddRow("Note :- The indexation benefit has been removed for land and building or both sold after July 23, 2024, the tax rate is 12.5% without indexation.", "", "", "", "", "", "", "")
                        Else
                            AddRow(Headtext, aRow1("ImprovementCostIndex"), "", "", "", "", "", "")
                        End If
                    End If
                Next

                If dblDeduction80 > 0 Then
                    AddRow("         Expenses on Transfer", dblDeduction80, "", "", Line, "", "", "")
                End If

                ' The subtotal adds the cost, improvements and expenses. For example, an indexed
                ' cost of 500000 plus 100000 of improvement plus 20000 of expenses gives 620000 in
                ' the third column.
                If dblTmp4 > 0 Or dblDeduction80 > 0 Then
                    If blnLTCG And intIncomeTaxRate <> 10 And dblIndexRate > 0 Then
                        AddRow("", "", Round(dblIndexRate + dblTmp4 + dblDeduction80), "", "", Line, "", "")
                    Else
                        AddRow("", "", Round(dblTmp7 + dblTmp4 + dblDeduction80), "", "", Line, "", "")
                    End If
                End If

                ' Listed long-term securities skip the share line. For the others, the share line
                ' appears only when a share is set and TotalInvestment is positive.
                If (Syntex = "Listed Securities/Units" Or Syntex = "Listed Shares and Securities" Or Syntex = "Units of UTI or Equity Oriented Mutual Fund") And blnLTCG Then
                Else
                    If (intsharepercent > 0) Or (dblCapitalGain > 0 And dblIncomeTaxRate > 0) Then
                        If (intsharepercent <> 0) And (dblCapitalGain > 0) Then
                            AddRow("(Rs. " & dblIncomeTaxRate.ToString & " x " & intsharepercent.ToString & " Share)", "", Round(dblCGShares), "", "", "", "", "")
                        End If
                    End If
                End If

                ' Exemptions are listed only when both the investment total and the gain are
                ' positive. Investments are matched by the same AssetNo = position + 1 rule.
                If (dblCapitalGain > 0 And dblIncomeTaxRate > 0) Then
                    AddRow("Less: Exemption:", "", "", "", "", "", "", "")

                    For Each aRow2 In rsCGInvestment.Select("AssetNo=" & (i + 1) & "", "")
                        Headtext = ""
                        Headtext = "         " & "u/s" & " " & aRow2("Section").ToString & " - Rs. " & aRow2("InvestmentAmount").ToString & " Invested in " & aRow2("GainInvestedIn").ToString
                        If intI = rsCGInvestment.Rows.Count - 1 Then
                            AddRow(Headtext, "", Math.Round(aRow2("ExemptAmount")).ToString, "", "", Line, "", "")
                        Else
                            AddRow(Headtext, "", Math.Round(aRow2("ExemptAmount")).ToString, "", "", "", "", "")
                        End If

                        AddRow("         " & "(within a period of " & aRow2("InvestmentPeriod").ToString & ")", "", "", "", "", "", "", "")

                        ' Deposit, account and IFS details are added only for the Capital Gain
                        ' Account Scheme.
                        If (aRow2("GainInvestedIn").ToString) = "Capital Gain Account Scheme" Then
                            AddRow("* Date of deposit  " & (aRow2("ASDepositDate").ToString), "", "", "", "", "", "", "")
                            AddRow("* Account number  " & (aRow2("ASAccountNo").ToString), "", "", "", "", "", "", "")
                            AddRow("* IFS code  " & (aRow2("ASIFSCode").ToString), "", "", "", "", "", "", "")
                        End If
                    Next aRow2
                End If

                Headtext = ""
                If blnLTCG Then
                    ' The DTAA amount is printed as a deduction and subtracted from dblLTCG before
                    ' the gain row below uses it.
                    If Val(rsCG.Rows(i)("DTAAAmount").ToString) > 0 Then
                        AddRow("Less : Not taxable as per DTAA ", "", Val(rsCG.Rows(i)("DTAAAmount").ToString), "", "", "", "", "")
                        dblLTCG -= Val(rsCG.Rows(i)("DTAAAmount").ToString)
                    End If

                    Headtext = "Long Term Capital Gain " & strStcg
                    RuleType = Round(dblLTCG)
                    ' For AY 2018-19 and earlier, a listed long-term asset with zero gain is
                    ' labelled exempt under 10(38) instead of showing a gain.
                    If (Syntex = "Listed Securities/Units" Or Syntex = "Listed Shares and Securities" Or Syntex = "Units of UTI or Equity Oriented Mutual Fund") And blnLTCG = True And dblLTCG = 0 Then
                        If (strAY <= "2018-19") Then
                            Headtext = "LTCG on " & Syntex.ToString & " Rs." & dblIncomeTaxRate.ToString & " is  Exempt  u/s 10(38)"
                        End If
                    End If
                Else
                    Headtext = "Short Term Capital Gain " & strStcg
                    RuleType = Round(dblSTCG)
                End If

                If Exempt112 = True Then
                    Syntex = "# Long-term Capital Gains(Applicable for Residents for computational purposes under second proviso to section 112(1)(a) where acquisition is before and transfer is on or after 23rd July 2024)"
                    ' LTCG20WithIndex is printed as the indexed comparison gain, in the second
                    ' column.
                    AddRow(Syntex, Val(rsCG.Rows(i)("LTCG20WithIndex").ToString), "", "", "", "", "", "")
                End If
                If (intsharepercent <> 0) And (dblCapitalGain = 0) Then
                    Headtext = Headtext & " (" & intsharepercent.ToString & " Share)"
                End If

                ' A single asset puts its gain in the fourth column. With several assets, each
                ' gain goes in the third column with 2 in the sixth position.
                If rsCG.Rows.Count = 1 Then
                    AddRow(Headtext, "", "", RuleType, "", "", "", "")
                Else
                    AddRow(Headtext, "", RuleType, "", "", 2, "", "")
                End If

            Next
        Else 'Query for as per return filed
            ' Worksheet layout. Only the installment breakup row numbered 6 is read, and all
            ' figures come from its first row.
            StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "' and InstallmentNo=6"
            rsCGInvestment = New DataTable
            rsCGInvestment = GetTable(StrSql)
            Dim TotalIncome As Double = 0
            ' With no such row, nothing in this block prints, but the 10(38) and worksheet notes
            ' below still run.
            If rsCGInvestment.Rows.Count > 0 Then 'Query agaist as per return filed
                strTmp = ""
                ' Each pass-through amount is printed next to the worksheet column for the same
                ' rate. strTmp marks that at least one line was shown.
                If dblLTCG125UP <> 0 Then
                    AddRow("• Pass Through Income in the nature of LTCG @ 10%", dblLTCG125UP.ToString, "", "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                End If
                If Val(rsCGInvestment.Rows(0)("LTCG10").ToString) <> 0 Then
                    AddRow("Long Term Capital Gain @10% as per Capital Gain Worksheet attached", "", Val(rsCGInvestment.Rows(0)("LTCG10").ToString), "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                    ' TotalIncome adds only the worksheet columns; pass-through amounts are
                    ' printed but not summed. For example, a worksheet LTCG10 of 40000 and a
                    ' pass-through of 5000 give a total of 40000.
                    TotalIncome += Val(rsCGInvestment.Rows(0)("LTCG10").ToString)
                End If

                If dblSTCGPT <> 0 Then
                    AddRow("• Pass Through Income in the nature of LTCG @ 12.5%", dblSTCGPT.ToString, "", "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                End If

                If (dblLTCG112APT > 0) Then
                    AddRow("• Pass Through Income in the nature of LTCG @ 112A%", dblLTCG112APT.ToString, "", "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                End If

                If Val(rsCGInvestment.Rows(0)("LTCG125").ToString) <> 0 Then
                    AddRow("Long Term Capital Gain @12.5% as per Capital Gain Worksheet attached", "", Val(rsCGInvestment.Rows(0)("LTCG125").ToString), "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                    TotalIncome += Val(rsCGInvestment.Rows(0)("LTCG125").ToString)
                End If

                If dblLTCG20 > 0 Then
                    AddRow("• Pass Through Income in the nature of LTCG @ 20%", dblLTCG20.ToString, "", "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                End If

                If Val(rsCGInvestment.Rows(0)("LTCG20")) <> 0 Then
                    AddRow("Long Term Capital Gain @ 20% as per Capital Gain Worksheet attached", "", Val(rsCGInvestment.Rows(0)("LTCG20").ToString), "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                    TotalIncome += Val(rsCGInvestment.Rows(0)("LTCG20").ToString)
                End If

                If dblSTCG15PT <> 0 Then
                    AddRow("• Pass Through Income in the nature of STCG 111A @ 15%%", dblSTCG15PT.ToString, "", "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                End If

                If Val(rsCGInvestment.Rows(0)("STCG10").ToString) <> 0 Then
                    AddRow("Short Term Capital Gain @15 % u/s 111A as per Capital Gain Worksheet attached", "", Val(rsCGInvestment.Rows(0)("STCG10").ToString), "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                    TotalIncome += Val(rsCGInvestment.Rows(0)("STCG10").ToString)
                End If

                If dblSTCG20PT <> 0 Then
                    AddRow("• Pass Through Income in the nature of STCG 111A @ 20%", dblSTCG20PT.ToString, "", "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                End If

                If Val(rsCGInvestment.Rows(0)("STCG20").ToString) <> 0 Then
                    AddRow("Short Term Capital Gain @20% u/s 111A as per Capital Gain Worksheet attached", "", Val(rsCGInvestment.Rows(0)("STCG20").ToString), "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                    TotalIncome += Val(rsCGInvestment.Rows(0)("STCG20").ToString)
                End If

                If dblSTCGAPPPT <> 0 Then
                    AddRow("• Pass Through Income in the nature of STCG @ App.rate", dblSTCGAPPPT.ToString, "", "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                End If

                If Val(rsCGInvestment.Rows(0)("STCG").ToString) <> 0 Then
                    AddRow("Short Term Capital Gain @ App. Rate as per Capital Gain Worksheet attached", "", Val(rsCGInvestment.Rows(0)("STCG").ToString), "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                    TotalIncome += Val(rsCGInvestment.Rows(0)("STCG").ToString)
                End If

                If dblSTCG30PT <> 0 Then
                    AddRow("• Pass Through Income in the nature of SLTCG @ 30%", dblSTCG30PT.ToString, "", "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                End If

                If Val(rsCGInvestment.Rows(0)("STCG30").ToString) <> 0 Then
                    AddRow("Short Term Capital Gain @ 30% as per Capital Gain Worksheet attached", "", Val(rsCGInvestment.Rows(0)("STCG30").ToString), "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                    TotalIncome += Val(rsCGInvestment.Rows(0)("STCG30").ToString)
                End If

                If Val(rsCGInvestment.Rows(0)("VDA").ToString) <> 0 Then
                    AddRow("Virtual Asset u/s 115BBH @ 30% as per Capital Gain Worksheet attached", "", Val(rsCGInvestment.Rows(0)("VDA").ToString), "", "", "", "", "")
                    strTmp = "1"  'Jugaad for cg in account with cg attachment
                    TotalIncome += Val(rsCGInvestment.Rows(0)("VDA").ToString)
                End If

                ' This total line is always printed once this block runs, even when every column
                ' is zero.
                AddRow("Income chargeable under the head 'Capital Gain' ", "", TotalIncome, "", "", "", "", "")

                ' Re-queries CGInvestment into the variable that held the installment row, so the
                ' installment figures are no longer available after this point.
                StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                rsCGInvestment = GetTable(StrSql)

                If rsCGInvestment.Rows.Count > 0 Then
                    AddRow("Less: Exemption:", "", "", "", "", "", "", "")
                    Dim j As Int16 = 0
                    For Each aRow2 As DataRow In rsCGInvestment.Rows
                        Headtext = ""
                        Headtext = (j + 1).ToString & ". " & "u/s" & " " & aRow2("Section").ToString & " - Rs. " & aRow2("InvestmentAmount").ToString & " Invested in " & aRow2("GainInvestedIn").ToString & " On Investment Date  " & aRow2("InvestmentDate").ToString & " Exempt Amount Rs.  " & Math.Round(aRow2("ExemptAmount")).ToString
                        AddRow(Headtext, "", "", "", "", "", "", "")
                        ' The claimed amount is capped at the gain. For example, with an exempt
                        ' amount of 120000 against a gain of 100000, 100000 is shown; with no
                        ' positive gain the exempt amount is shown as is.
                        If Val(aRow2("CapitalGain")) > 0 And Val(Math.Round(aRow2("ExemptAmount"))) > Val(aRow2("CapitalGain")) Then
                            AddRow("Amount of Exemption claimed ", Math.Round(aRow2("CapitalGain")).ToString, "", "", "", "", "", "")
                        Else
                            AddRow("Amount of Exemption claimed ", Math.Round(aRow2("ExemptAmount")).ToString, "", "", "", "", "", "")
                        End If
                        AddRow("(within a period of " & aRow2("InvestmentPeriod").ToString & ")", "", "", "", "", "", "", "")

                        If (aRow2("GainInvestedIn").ToString) = "Capital Gain Account Scheme" Then
                            AddRow("* Date of deposit " & (aRow2("ASDepositDate").ToString), "", "", "", "", "", "", "")
                            AddRow("* Account number " & (aRow2("ASAccountNo").ToString), "", "", "", "", "", "", "")
                            AddRow("* IFS code " & (aRow2("ASIFSCode").ToString), "", "", "", "", "", "", "")
                        End If
                        j = j + 1
                    Next aRow2

                End If
                ' Sets Und2 to Line on whatever row was added last, to close the block.
                If dtReport.Rows.Count > 0 Then
                    dtReport.Rows(dtReport.Rows.Count - 1)("Und2") = Line 'Jugaad for cg in account with cg attachment
                End If
            End If
            ' For AY 2018-19 and earlier, long-term rows with a zero tax rate are totalled into a
            ' single 10(38) exemption note.
            If strAY <= "2018-19" Then
                For i = 0 To rsCG.Rows.Count - 1 ' below code for adjus ltcg exemption 10(38) 
                    If Trim(rsCG.Rows(i)("CGType").ToString) = "LTCG" And Val(rsCG.Rows(i)("TaxRate").ToString) = 0 Then
                        dblLTCG125 += Val(rsCG.Rows(i)("CapitalGain").ToString)
                    End If
                Next
                If dblLTCG125 > 0 Then
                    AddRow("LTCG on " & "Listed Securities/Units" & " Rs." & dblLTCG125.ToString & " is  Exempt  u/s 10(38)", "", "", "", "", "", "", "")
                End If
            Else
                If (strTmp = "") Then 'strTmp is set when worksheet rows were shown
                    ' When no worksheet line was shown, long-term rows taxed at 10% are totalled
                    ' into a note pointing to the attached worksheet.
                    For i = 0 To rsCG.Rows.Count - 1 ' below code for adjus ltcg
                        If Trim(rsCG.Rows(i)("CGType").ToString) = "LTCG" And Val(rsCG.Rows(i)("TaxRate").ToString) = 10 Then
                            dblLTCG125 += Val(rsCG.Rows(i)("CapitalGain").ToString)
                        End If
                    Next
                    If dblLTCG125 > 0 Then
                        AddRow("Capital Gain as per Capital Gain Worksheet attached Rs." & dblLTCG125.ToString & "", "", "", "", "", "", "", "")
                    End If
                End If
            End If
        End If

        ' Emptying rsCG here affects the row-count tests further down, which see zero rows from
        ' this point on.
        rsCG.Clear()
        ' Reset because the annexure notes above may have used it as a running sum.
        dblLTCG125 = 0
        ' below code for deduction us 94(7),94(8)
        For intI = 0 To rs.Rows.Count - 1
            If Val(rs.Rows(intI)("us947111A").ToString) > 0 Then
                AddRow("• Add : Loss if any to be Ignored u/s 94(7)/94(8) in case STCG 111A ", "", Val(rs.Rows(intI)("us947111A").ToString), "", "", "", "", "")
            End If

            If Val(rs.Rows(intI)("us947Not111A").ToString) > 0 Then
                AddRow("• Add : Loss if any to be Ignored u/s 94(7)/94(8) in case STCG Other ", "", Val(rs.Rows(intI)("us947Not111A").ToString), "", "", "", "", "")
            End If

            If Val(rs.Rows(intI)("ExemptAgriculture").ToString) > 0 Then
                AddRow("Gain on Transfer of Agriculture Land Rs." & Val(rs.Rows(intI)("ExemptAgriculture").ToString).ToString & " Exempt u/s 2(14)", "", "", "", "", "", "", "")
            End If

            If Val(rs.Rows(intI)("LandAcquired").ToString) > 0 Then
                AddRow("Land acquired by Govt. exempt u/s 10(37)/Exemption income under Section 96 of the RFCTLARR Act – as per CBDT Circular No. 36/2016  Rs. ", "", Val(rs.Rows(intI)("LandAcquired").ToString), "", "", "", "", "")
            End If

            If Val(rs.Rows(intI)("BuyBackShare").ToString) > 0 Then
                AddRow("Income for Listed/Unlisted Shares Buy Back by Company sec 10(34A)  Rs. " & rs.Rows(intI)("BuyBackShare").ToString, "", "", "", "", "", "", "")
            End If

            If Val(rs.Rows(intI)("LTCG10").ToString) <> 0 And strAY <= "2018-19" Then
                AddRow("Long Term Capital Gain on listed securities/units is Exempt u/s 10(38)", "", Val(rs.Rows(intI)("LTCG10").ToString), "", "", "", "", "")
            End If

            ' From AY 2019-20 the shared 112A figure is set from the last CGOther row with a
            ' non-zero LTCG112A.
            If Val(rs.Rows(intI)("LTCG112A").ToString) <> 0 And strAY >= "2019-20" Then
                dblLTCG112A = Val(rs.Rows(intI)("LTCG112A").ToString)
            End If
        Next

        StrSql = "Select DeemedCapitalGain,ClaimedFrom,DeductionClaimed,Asset,Year,PreviousYear from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        rs.Clear()
        rs = New DataTable
        rs = GetTable(StrSql)

        ' Deemed gains are labelled by ClaimedFrom. The LTCG case shows the Year column and any
        ' other value shows PreviousYear.
        For intI = 0 To rs.Rows.Count - 1 ' below code for deemed capital gain
            If rs.Rows(intI)("ClaimedFrom").ToString = "LTCG" Then
                AddRow("Deemed Long Term Capital Gain on " & rs.Rows(intI)("Asset").ToString & " u/s" & rs.Rows(intI)("DeductionClaimed").ToString & " for F.Y. " & rs.Rows(intI)("Year").ToString & " Rs. ", "", Val(rs.Rows(intI)("DeemedCapitalGain").ToString), "", "", "", "", "")
            Else
                AddRow("Deemed Short Term Capital Gain on " & rs.Rows(intI)("Asset").ToString & " u/s" & rs.Rows(intI)("DeductionClaimed").ToString & " for F.Y. " & rs.Rows(intI)("PreviousYear").ToString & " Rs. ", "", Val(rs.Rows(intI)("DeemedCapitalGain").ToString), "", "", "", "", "")
            End If
        Next

        rs.Dispose()

        Dim dtActualdateR, dtActualdateD As Date
        ' rsCG was emptied above, so this test sees zero rows and the Else part produces the
        ' closing lines; moving the Clear would change which part runs.
        If (rsCG.Rows.Count >= 2) Then

            ' Negative net figures are reported as losses carried forward. Otherwise the combined
            ' gain is printed, or the short-term loss when only that is negative.
            If AddtinalLTCG < 0 Then
                AddRow("Long Term Capital Loss to be carried forward ", "", AddtinalLTCG, "", "", "", "", "")
                If AddtinalSTCG < 0 Then
                    AddRow("Short Term Capital Loss to be carried forward ", "", AddtinalSTCG, "", "", "", "", "")
                ElseIf AddtinalSTCG > 0 Then
                    AddRow("Income chargeable under the head 'Capital Gain' ", "", "", AddtinalSTCG, "", "", "", "")
                End If
            Else
                If AddtinalLTCG + AddtinalSTCG >= 0 Then
                    AddRow("Income chargeable under the head 'Capital Gain' ", "", "", AddtinalLTCG + AddtinalSTCG, "", "", "", "")
                ElseIf AddtinalSTCG < 0 Then
                    AddRow("Short Term Capital Loss to be carried forward ", "", AddtinalSTCG, "", "", "", "", "")
                    If AddtinalLTCG >= 0 Then
                        AddRow("Income chargeable under the head 'Capital Gain' ", "", AddtinalSTCG, "", "", "", "", "")
                    End If
                End If
            End If
        Else
            ' "  /  /" is the empty mask. When the return date is blank, both dates stay at the
            ' default Date, the test below is false, and no carry-forward lines appear.
            If frmTaxDetail.mskReturnDate.Text <> "  /  /" Then
                ' Both masked dates are parsed exactly as day/month/year. The due-date field is
                ' expected to be filled whenever the return date is.
                dtActualdateR = Date.ParseExact(frmTaxDetail.mskReturnDate.Text, "dd/MM/yyyy", New System.Globalization.CultureInfo("en-US"))
                dtActualdateD = Date.ParseExact(frmTaxDetail.mskDueDate.Text, "dd/MM/yyyy", New System.Globalization.CultureInfo("en-US"))
            End If

            ' Remaining losses are carried forward only when the return was filed before the due
            ' date.
            If (adjLTCG > 0 Or adjSTCG > 0) And dtActualdateR < dtActualdateD Then
                If adjLTCG > 0 Then
                    AddRow("• LTCG Losses to be carried forward", "", adjLTCG, "", "", "", "", "")
                    ' From AY 2026-27 a negative long-term figure is floored at zero in the total.
                    ' For example, LTCG −5000 and STCG 20000 give 20000, while earlier years give
                    ' 15000.
                    If strAY >= "2026-27" Then
                        AddRow("Total Capital Gain", "", "", IIf(AddtinalLTCG < 0, 0, AddtinalLTCG) + (AddtinalSTCG) + dblLTCG10 + dblSTCG30, "", "", "", "")
                    Else
                        AddRow("Total Capital Gain", "", "", AddtinalLTCG + (AddtinalSTCG) + dblLTCG10 + dblSTCG30, "", "", "", "")
                    End If


                End If
                ' This block adds its own total row, so when both long-term and short-term losses
                ' remain, "Total Capital Gain" appears twice.
                If adjSTCG > 0 Then
                    AddRow("• STCG Losses to be carried forward", "", adjSTCG, "", "", "", "", "")
                    If strAY >= "2026-27" Then
                        AddRow("Total Capital Gain", "", "", IIf(AddtinalLTCG < 0, 0, AddtinalLTCG) + (AddtinalSTCG) + dblLTCG10 + dblSTCG30, "", "", "", "")
                    Else
                        AddRow("Total Capital Gain", "", "", AddtinalLTCG + (AddtinalSTCG) + dblLTCG10 + dblSTCG30, "", "", "", "")
                    End If

                End If
            Else
                ' With zero rows left in rsCG this test is true, so the plain total is printed
                ' whenever the carry-forward block does not run.
                If (rsCG.Rows.Count <> 1) Then
                    AddRow("Total Capital Gain", "", "", AddtinalLTCG + AddtinalSTCG + dblLTCG10 + dblSTCG30, "", "", "", "")
                End If
            End If
        End If


        ' Writes the rebuilt rows in dtReport back through the same SELECT used to load them.
        UpdateDataSet(strReportSql, dtReport)
    End Sub

End Class
