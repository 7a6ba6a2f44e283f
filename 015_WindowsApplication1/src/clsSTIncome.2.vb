' Builds the capital gains section (section 4) of one assessee's computation for one assessment
' year. It deletes and reloads that section's report rows, reads the capital gain tables, emits
' display rows through AddRow, and finally hands dtReport to UpdateDataSet. Totals from CGSetOff
' and virtual digital asset totals from CapitalGain feed the closing figures. The CGOther flag
' CGDetailsAnnux chooses between a per-asset working (sale value, Sec. 50C deemed value, cost,
' improvements, expenses, exemptions, gain) and a summary taken from the worksheet breakup row.
' The per-asset working assumes that CapitalGain rows ordered by RowId line up with AssetNo 1..n
' in the improvement and investment tables.
Partial Public Class clsSTIncome

#Region "CAPITAL GAIN (OTHER)"
    Private Shared Sub STIncomeCG()
        Dim strsql1, strxx, SecTotal, strDisplay, Type, strcolumn, Workingstr, RateType, AssetDec As String
        Dim PurchaseDate As Date
        Dim TotalST111A, TotalSTNot111A, TotalLT, CapitalGain1 As Double
        Dim i, c, TaxRate As Integer
        Dim LTCGnot112A As Boolean
        Dim TotalSTCG111A As Double = 0
        Dim TotalSTCGAnother As Double = 0

        ' Sec is set to 4, the same section number the delete and select below filter on. The
        ' delete runs first, so rebuilding the section never leaves earlier rows beside the new
        ' ones.
        Sec = 4
        RateType = ""

        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 4 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)

        ' strsql1 is kept because UpdateDataSet at the end receives the same query that loaded
        ' dtReport. Since the delete has already run, this select starts from no section-4 rows
        ' for this assessee and year.
        strsql1 = "SELECT * FROM " & strReportTable & " WHERE Sec = 4 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"

        dtReport.Clear()
        dtReport = GetTable(strsql1)
        StrSql = "Select * from CGOther where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        Dim dtCGOTH As DataTable = GetTable(StrSql)

        ' With no CGOther row the method leaves before UpdateDataSet, so the section-4 rows
        ' deleted above stay deleted and nothing is added. The reset of dblLTCG112A below is also
        ' skipped in that case.
        If dtCGOTH.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Reset here, and later set only from a CGOther row with a nonzero LTCG112A for AY 2019-20
        ' onward; when several rows qualify, the last one wins.
        dblLTCG112A = 0

        Dim TotalLTCG, TotalLTNET As Double

        Dim TotalSTCG, TotalSTNet As Double

        StrSql = "Select * From CGSetOff Where AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        Dim dtCGSetOff As DataTable = GetTable(StrSql)
        ' Sums set-off results by the exact TypeOfCapital text. Gains after set-off go into
        ' TotalLTCG or TotalSTCG, and the "Loss remaining after set off " row (trailing space
        ' included) goes into the net loss totals. Any other text is ignored.
        If dtCGSetOff.Rows.Count > 0 Then
            For i = 0 To dtCGSetOff.Rows.Count - 1
                If dtCGSetOff.Rows(i)("TypeOfCapital").ToString = "Long Term Capital Gain @ 10%" Or dtCGSetOff.Rows(i)("TypeOfCapital").ToString = "Long Term Capital Gain @20@" Then
                    TotalLTCG = TotalLTCG + Val(dtCGSetOff.Rows(i)("CGafterSetOff"))
                ElseIf dtCGSetOff.Rows(i)("TypeOfCapital").ToString = "Short Term Capital Gain @ 15 %" Or dtCGSetOff.Rows(i)("TypeOfCapital").ToString = "Short Term Capital Gain @ 30 %" Or dtCGSetOff.Rows(i)("TypeOfCapital").ToString = "Short Term Capital Gain @ App." Then
                    TotalSTCG = TotalSTCG + Val(dtCGSetOff.Rows(i)("CGafterSetOff"))
                ElseIf dtCGSetOff.Rows(i)("TypeOfCapital").ToString = "Loss remaining after set off " Then
                    TotalLTNET = TotalLTNET + Val(dtCGSetOff.Rows(i)("LTCG10")) + Val(dtCGSetOff.Rows(i)("LTCG20"))
                    TotalSTNet = TotalSTNet + Val(dtCGSetOff.Rows(i)("STCG15")) + Val(dtCGSetOff.Rows(i)("STCG30")) + Val(dtCGSetOff.Rows(i)("STCGApp"))
                End If
            Next
        End If
        ' Remaining losses are subtracted from the gains. For example, LTCG rows of 50000 and a
        ' loss row with LTCG10 8000 and LTCG20 2000 give TotalLTCG 40000. The result may be
        ' negative and feeds the closing lines.
        TotalLTCG = TotalLTCG - TotalLTNET
        TotalSTCG = TotalSTCG - TotalSTNet

        StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtcginvest As DataTable = GetTable(StrSql)
        StrSql = "Select AssetNo,ImprovementCost,ImprovementCostIndex,CostRate,ImprovementFY from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtImp As DataTable = GetTable(StrSql)
        ' Ordering by RowId matters because the loop index c + 1 is later used as AssetNo for
        ' improvements and investments, so the nth row must belong to AssetNo n.
        StrSql = "SELECT * FROM CapitalGain WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' order by RowId"
        Dim dtCG As DataTable = GetTable(StrSql)

        ' DETAIL ANNEXURE
        If dtCGOTH.Rows(0)("CGDetailsAnnux").ToString = "True" Then
            ' In annexure mode only virtual digital asset gains are totalled and no per-asset rows
            ' are printed. A long-term VDA gain goes to TotalSTCG111A and a short-term one to
            ' TotalSTCGAnother; both are added into the closing total.
            For c = 0 To dtCG.Rows.Count - 1
                Type = dtCG.Rows(c)("AssetType").ToString
                If Trim(dtCG.Rows(c)("CGType").ToString) = "LTCG" Then
                    LTCGnot112A = True
                    If Type = "Virtual Digital Asset" Or Type = "Virtual Digital Asset (Business/Profession)" Then
                        TotalSTCG111A += CDbl(dtCG.Rows(c)("TotalLTCG").ToString)
                    End If
                Else
                    LTCGnot112A = False
                    If Type = "Virtual Digital Asset" Or Type = "Virtual Digital Asset (Business/Profession)" Then
                        TotalSTCGAnother += CDbl(dtCG.Rows(c)("TotalSTCG").ToString)
                    End If
                End If
            Next
        End If

        ' NORMAL VIEW
        If dtCGOTH.Rows(0)("CGDetailsAnnux").ToString = "False" Then
            ' The Else of this If, not of the annexure test, runs the worksheet summary. So with
            ' the flag "True" both the VDA totals above and the summary run, and any text other
            ' than "True" or "False" gets only the summary.
            For c = 0 To dtCG.Rows.Count - 1
                Dim SalePrice As Double = Val(dtCG.Rows(c)("SalePrice").ToString)
                Dim StampDutyValue As Double = Val(dtCG.Rows(c)("ValuationForStamp").ToString)
                Dim Saledate As Date
                Type = dtCG.Rows(c)("AssetType").ToString
                ' Dates are taken only when the text parses. PurchaseDate is declared outside the
                ' loop, so a row without a valid purchase date keeps the value from an earlier
                ' row.
                If (IsDate(dtCG.Rows(c)("SaleDate").ToString)) Then
                    Saledate = dtCG.Rows(c)("SaleDate").ToString
                End If
                If IsDate(dtCG.Rows(c)("PurchaseDate").ToString) = True Then
                    PurchaseDate = dtCG.Rows(c)("PurchaseDate").ToString
                End If

                ' These use implicit String-to-Double conversion rather than Val, so a blank or
                ' non-numeric cell raises InvalidCastException instead of giving 0.
                Dim PurchasePrice As Double = dtCG.Rows(c)("PurchasePrice").ToString
                Dim TotalImp As Double = dtCG.Rows(c)("TotalImprovement").ToString
                Dim ExpOnTransfer As Double = dtCG.Rows(c)("TransferExpences").ToString
                Dim IndexCast As Double = dtCG.Rows(c)("IndexCast").ToString
                Dim TotalInvest As Double = dtCG.Rows(c)("TotalInvestment").ToString
                Dim CGShare As Double = dtCG.Rows(c)("CapitalGainShares").ToString
                Dim ShOfAst As String

                ' ShareOfAsset is a fraction: 0.5 becomes "50", Share becomes 50 and the label
                ' becomes "( 50 % Share)". A zero or missing share leaves the label empty and
                ' Share 0, which later decides which cost and gain lines appear.
                ShOfAst = Val(dtCG.Rows(c)("ShareOfAsset").ToString) * 100
                Dim Share As Integer = CInt(Val(ShOfAst))

                If Val(ShOfAst) > 0 Then
                    ShOfAst = "( " & ShOfAst.ToString & " % Share)"
                Else
                    ShOfAst = ""
                End If

                'Long Term 
                If Trim(dtCG.Rows(c)("CGType").ToString) = "LTCG" Then
                    ' LTCGnot112A marks the row as long term for the rest of this iteration.
                    ' TotalLT and TotalST111A hold only this row's gain, not a running total.
                    LTCGnot112A = True
                    If Type = "Virtual Digital Asset" Or Type = "Virtual Digital Asset (Business/Profession)" Then
                        TotalSTCG111A += CDbl(dtCG.Rows(c)("TotalLTCG").ToString)
                    End If
                    TotalLT = dtCG.Rows(c)("TotalLTCG").ToString
                Else
                    'Short Term 
                    LTCGnot112A = False
                    If Type = "Virtual Digital Asset" Or Type = "Virtual Digital Asset (Business/Profession)" Then
                        TotalSTCGAnother += CDbl(dtCG.Rows(c)("TotalSTCG").ToString)
                    End If
                    TotalST111A = dtCG.Rows(c)("TotalSTCG").ToString
                End If
                CapitalGain1 = dtCG.Rows(c)("CapitalGain").ToString
                TaxRate = dtCG.Rows(c)("TaxRate").ToString
                RateType = dtCG.Rows(c)("IndexCastRate").ToString
                AssetDec = dtCG.Rows(c)("AssetDesc").ToString

                If AssetDec <> "" Then
                    AssetDec = " - " & AssetDec
                End If
                strcolumn = CStr(c + 1) & ". Capital Gain on sale of " & Type & AssetDec
                AddRow(strcolumn, "", "", "", "", "", "", "")

                ' When a stamp valuation exists both values are shown, and the adopted one depends
                ' on the year. AY strings like "2021-22" have a fixed width, so string comparison
                ' orders them by year.
                If StampDutyValue > 0 Then
                    AddRow("Sale/Transfer Price as on " & Left(Saledate, 10), SalePrice, "", "", "", "", "", "")
                    AddRow("Value adopted or assessed by Stamp Valuation Authority  " & Left(Saledate, 10), StampDutyValue, "", "", "", "", "", "")
                    If strAY >= "2021-22" Then
                        ' From AY 2021-22 the sale price stands if the stamp value is within 110%
                        ' of it. With a sale of 1000000 the threshold is 1100000: a stamp value of
                        ' 1080000 keeps 1000000, while 1150000 is adopted instead.
                        If StampDutyValue <= Math.Round(SalePrice * 0.1 + SalePrice) Then
                            AddRow("Being deemed value is not more than 110% of Sale Price (Sec. 50C)", "", SalePrice, "", "", Line, "", "")
                        Else
                            AddRow("Being deemed value is more than 110% of Sale Price (Sec. 50C)", "", StampDutyValue, "", "", Line, "", "")
                        End If
                    ElseIf strAY >= "2019-20" Then
                        ' For AY 2019-20 and 2020-21 the tolerance is 105% and the test is strict.
                        ' With a sale of 1000000 the rounded threshold is 1050000: a stamp value
                        ' of 1040000 keeps the sale price, but 1050000 itself is adopted.
                        If Math.Round(SalePrice * 0.05 + SalePrice) > StampDutyValue Then
                            AddRow("Being deemed value is not more than 105% of Sale Price (Sec. 50C)", "", Math.Round(IIf(Math.Round(SalePrice * 0.05 + SalePrice) > StampDutyValue, SalePrice, StampDutyValue)), "", "", Line, "", "")
                        Else
                            AddRow("Being deemed value is more than 105% of Sale Price (Sec. 50C)", "", Math.Round(IIf(Math.Round(SalePrice * 0.05 + SalePrice) > StampDutyValue, SalePrice, StampDutyValue)), "", "", Line, "", "")
                        End If
                    Else
                        ' Before AY 2019-20 the larger of the two figures is adopted, with no
                        ' tolerance.
                        AddRow("Deemed value of the asset being greater of the above two (Sec. 50C)", "", Math.Round(IIf(SalePrice > StampDutyValue, SalePrice, StampDutyValue)), "", "", Line, "", "")
                    End If
                Else
                    AddRow("Sale/Transfer Price as on " & Left(Saledate, 10), "", SalePrice, "", "", "", "", "")
                End If

                'if FMV is given
                If Val(dtCG.Rows(c)("FMV").ToString) <> 0 And strAY >= "2019-20" Then
                    ' The FMV line appears only from AY 2019-20, and a blank FMVDate prints
                    ' 31/01/2018.
                    AddRow("Fair Market Value as on " & IIf(dtCG.Rows(c)("FMVDate").ToString = "", "31/01/2018", dtCG.Rows(c)("FMVDate").ToString).ToString, Val(dtCG.Rows(c)("FMV").ToString), "", "", "", "", "", "")
                End If

                ' Builds the cost label. Long-term non-listed assets with an indexed cost get
                ' "Indexed", depreciable assets show written down value, and listed equity at 10%
                ' with a positive gain gets the proviso wording.
                strDisplay = "Less: "
                If LTCGnot112A = True And (Not Type = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or Not Type = "Slump Sale" Or Not Type = "Zero Coupon Bonds") Then
                    If Type = "Listed Securities/Units" Or Type = "Listed Shares and Securities" Or Type = "Units of UTI or Equity Oriented Mutual Fund" Then
                        strDisplay = "Less: "
                    Else
                        If IndexCast = 0 Then
                            strDisplay = "Less: "
                        Else
                            strDisplay = "Less: Indexed "
                        End If
                    End If
                End If
                If Type = "Depriciable Asset" Then
                    strDisplay = strDisplay & "Written Down Value"
                Else
                    strDisplay = strDisplay & "Cost of Acquisition"
                End If
                If (Type = "Listed Securities/Units" Or Type = "Listed Shares and Securities" Or Type = "Units of UTI or Equity Oriented Mutual Fund") And TaxRate = 10 And LTCGnot112A = True And CapitalGain1 > 0 Then
                    strDisplay = "Less:  Cost of Acquisition (as per proviso to sec 112(1) Indexation not applied)"
                End If

                SecTotal = ""

                ''if Purchase Price is given
                Workingstr = ""
                ' Any long-term row with an indexed cost overrides the label with the formula. For
                ' example, PurchasePrice 200000 and IndexCastRate "1.5" give "(200000 x 1.5)";
                ' RateType is printed as stored.
                If LTCGnot112A = True And IndexCast <> 0 Then
                    strDisplay = "Less: Indexed Cost of Acquisition (" & Math.Round(PurchasePrice).ToString & " x " & RateType & ")"
                End If

                '' Long Term capital Gain On Asset
                If TotalImp > 0 Or ExpOnTransfer > 0 Then
                    ' With improvements or transfer expenses the cost goes into SecTotal, the
                    ' first amount column, so the subtotal below can build on it. Here the indexed
                    ' cost is used only for long-term rows not at 15%.
                    If LTCGnot112A = True And Not TaxRate = 15 And IndexCast > 0 Then
                        SecTotal = Math.Round(IndexCast)
                    Else
                        SecTotal = Math.Round(PurchasePrice)
                    End If
                Else
                    ' Without improvements or expenses the cost goes straight into Workingstr.
                    ' Indexed cost is used only for long-term, non-10%, non-slump-sale, non-listed
                    ' rows with IndexCast set; every other row shows the rounded purchase price.
                    If (LTCGnot112A = True And Not TaxRate = 10) And Not Type = "Slump Sale" Then
                        If Type = "Listed Securities/Units" Or Type = "Listed Shares and Securities" Or Type = "Units of UTI or Equity Oriented Mutual Fund" Then
                            Workingstr = (Math.Round(PurchasePrice))
                        Else
                            If IndexCast = 0 Then
                                Workingstr = Math.Round(PurchasePrice)
                            Else
                                Workingstr = Math.Round(IndexCast)
                            End If
                        End If
                    Else
                        Workingstr = Math.Round(PurchasePrice)
                    End If
                End If

                ' From AY 2019-20, listed equity with a COA value shows the purchase price and the
                ' 55(2)(ac) cost instead of the normal cost lines.
                If strAY >= "2019-20" And Val(dtCG.Rows(c)("COA").ToString) > 0 And (Type = "Listed Shares and Securities" Or Type = "Units of UTI or Equity Oriented Mutual Fund" Or Type = "Listed Securities/Units") Then
                    AddRow("Purchase price as on " & PurchaseDate, PurchasePrice, "", "", "", "", "", "")
                    AddRow("Less : Cost of Acquisition u/s 55(2)(ac) (Result Value=Least of Sale Price and FMV) and Higher of(Result Value and Purchase Price)", "", Val(dtCG.Rows(c)("COA").ToString), "", "", 1, "", "")
                Else

                    ' A Date never assigned equals Nothing. So rows without a purchase date, and
                    ' depreciable assets, take the single-line branch below without the cost-date
                    ' note.
                    If PurchaseDate <> Nothing And Not Type = "Depriciable Asset" Then
                        ' The sixth AddRow argument is 1 only when there is no share, no
                        ' reinvestment and a nonzero working figure; otherwise the row is added
                        ' without it.
                        If Share = 0 And Math.Round(TotalInvest) = 0 Then
                            If Val(Workingstr) <> 0 Then
                                AddRow(strDisplay, SecTotal, Workingstr, "", "", 1, "", "")
                            Else
                                AddRow(strDisplay, SecTotal, Workingstr, "", "", "", "", "")

                            End If

                        Else
                            AddRow(strDisplay, SecTotal, Workingstr, "", "", "", "", "")
                        End If

                        ' The FYOfDate result is compared as text, like the AY. From AY 2019-20,
                        ' purchases before FY 2001-02 note FMV as on 01/04/2001; otherwise
                        ' purchases before 1981-82 note 01/04/1981, and the rest show the cost
                        ' date.
                        If strAY >= "2019-20" And FYOfDate(PurchaseDate) < "2001-02" Then
                            strDisplay = "(Purchased on " & PurchaseDate & "; Fair Market value as on 01/04/2001"
                        Else
                            If FYOfDate(PurchaseDate) < "1981-82" Then
                                strDisplay = "(Purchased on " & PurchaseDate & "; Fair Market value as on 01/04/1981"
                            Else
                                strDisplay = "         (Cost as on " & PurchaseDate
                            End If
                        End If


                        ' Long-term rows other than those at 15% also print the unindexed purchase
                        ' price inside the note.
                        If LTCGnot112A = True And Not TaxRate = 15 Then
                            strDisplay = strDisplay & " - Rs. " & PurchasePrice.ToString
                        End If

                        AddRow(strDisplay & ")", "", "", "", "", "", "", "")

                    Else
                        AddRow(strDisplay, SecTotal, Workingstr, "", "", "", "", "")

                    End If

                End If
                strDisplay = ""

                ' Improvements are matched by AssetNo = c + 1. Each positive one prints its year
                ' and its ImprovementCostIndex amount, plus the cost x rate working for long-term
                ' rows.
                Dim drImp() = dtImp.Select("AssetNo = " & (c + 1).ToString & "", "")
                For Each row In drImp
                    If Val(row.Item("ImprovementCost")) > 0 Then
                        If LTCGnot112A Then strDisplay = "         Indexed " Else strDisplay = "         "

                        strDisplay = strDisplay & "Cost of Improvement in " & row.Item("ImprovementFY").ToString
                        If LTCGnot112A = True Then strDisplay = strDisplay.ToString & " (" & row.Item("ImprovementCost").ToString & " X " & row.Item("CostRate").ToString & ")"

                        AddRow(strDisplay, row.Item("ImprovementCostIndex"), "", "", "", "", "", "")
                    End If
                Next

                If ExpOnTransfer > 0 Then
                    AddRow("         Expenses on Transfer", ExpOnTransfer, "", "", Line, "", "", "")
                End If


                ' Subtotal of cost, improvements and transfer expenses. For example, IndexCast
                ' 300000, TotalImp 50000 and expenses 10000 print 360000. The indexed cost is used
                ' here only for long-term rows not at 10% with IndexCast above 0.
                If TotalImp > 0 Or ExpOnTransfer > 0 Then
                    If LTCGnot112A = True And Not TaxRate = 10 And IndexCast > 0 Then
                        AddRow("", "", Math.Round(IndexCast + TotalImp + ExpOnTransfer), "", "", Line, "", "")
                    Else
                        AddRow("", "", Math.Round(PurchasePrice + TotalImp + ExpOnTransfer), "", "", Line, "", "")
                    End If
                End If

                ' Long-term listed equity always prints the capital gain line. Other rows print it
                ' only when Share > 0 or (reinvested and gain positive), because And binds tighter
                ' than Or.
                If (Type = "Listed Securities/Units" Or Type = "Listed Shares and Securities" Or Type = "Units of UTI or Equity Oriented Mutual Fund") And LTCGnot112A Then
                    AddRow("Capital Gain", "", Math.Round(CapitalGain1), "", "", "", "", "")

                Else
                    If Share > 0 Or TotalInvest > 0 And CapitalGain1 > 0 Then
                        AddRow("Capital Gain", "", Math.Round(CapitalGain1), "", "", "", "", "")
                        ' With both a share and a reinvestment, a second line shows the gain x
                        ' share working and the CGShare amount.
                        If Share <> 0 And TotalInvest > 0 Then
                            AddRow("(Rs. " & CapitalGain1.ToString & " x " & Share.ToString & " Share)", "", Math.Round(CGShare), "", "", "", "", "")
                        End If
                    End If
                End If


                ' Exemptions apply only to a positive gain with reinvestment. Each CGInvestment
                ' row for AssetNo c + 1 prints its section, amount, period and, for the Capital
                ' Gain Account Scheme, the deposit details.
                If TotalInvest > 0 And CapitalGain1 > 0 Then
                    AddRow("Less: Exemption:", "", "", "", "", "", "", "")

                    Dim drGain() = dtcginvest.Select("AssetNo=" & (c + 1).ToString & "", "")
                    For Each rows In drGain

                        strcolumn = ""
                        strcolumn = "         u/s " + rows("Section") + " - Rs. " + rows("InvestmentAmount").ToString + " Invested in " + rows("GainInvestedIn").ToString

                        If i = Val(dtcginvest.Rows.Count - 1) Then
                            AddRow(strcolumn, "", Math.Round(rows.Item("ExemptAmount")).ToString, "", "", Line, "", "")
                        Else
                            AddRow(strcolumn, "", Math.Round(rows.Item("ExemptAmount")).ToString, "", "", "", "", "")
                        End If

                        AddRow("         (within a period of " & rows("InvestmentPeriod").ToString & ")", "", "", "", "", "", "", "")
                        If rows("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                            AddRow("     Date of deposit " & rows("ASDepositDate").ToString, "", "", "", "", "", "", "")
                            AddRow("     Account number " & rows("ASAccountNo").ToString, "", "", "", "", "", "", "")
                            AddRow("     IFS code " & rows("ASIFSCode").ToString, "", "", "", "", "", "", "")
                        End If
                    Next
                End If

                strDisplay = ""

                ' DTAA relief is deducted from this row's TotalLT before printing, so TotalLT
                ' 80000 with DTAAAmount 30000 prints 50000.
                If LTCGnot112A Then
                    If Val(dtCG.Rows(c)("DTAAAmount").ToString) > 0 Then
                        AddRow("Less : Not taxable as per DTAA ", "", Val(dtCG.Rows(c)("DTAAAmount").ToString), "", "", "", "", "")
                        TotalLT -= Val(dtCG.Rows(c)("DTAAAmount").ToString)
                    End If
                    strDisplay = "Long Term Capital Gain " & ShOfAst
                    Workingstr = Math.Round(TotalLT)

                    ' Up to AY 2018-19, a listed equity row whose long-term gain ends at 0 is
                    ' instead labelled exempt u/s 10(38), with its CapitalGain value.
                    If (Type = "Listed Securities/Units" Or Type = "Listed Shares and Securities" Or Type = "Units of UTI or Equity Oriented Mutual Fund") And LTCGnot112A = True And TotalLT = 0 And strAY <= "2018-19" Then
                        strDisplay = "LTCG on " & Type.ToString & " Rs." & CapitalGain1.ToString & " is  Exempt  u/s 10(38)"

                    End If
                Else
                    strDisplay = "Short Term Capital Gain " & ShOfAst
                    Workingstr = Math.Round(TotalST111A)
                End If
                ' The share suffix is added only when there is a share and no reinvestment, since
                ' the reinvestment case already showed the share working above.
                If Share <> 0 And TotalInvest = 0 Then
                    strDisplay = strDisplay & " (" & Share.ToString & " Share)"
                End If

                ' A single asset puts its gain in the fourth column; with several assets each gain
                ' goes in the third column with 2 as the sixth argument.
                If dtCG.Rows.Count = 1 Then
                    AddRow(strDisplay, "", "", Workingstr, "", "", "", "")
                Else
                    AddRow(strDisplay, "", Workingstr, "", "", 2, "", "") ' line
                End If
            Next
        Else
            ' Summary mode reads the breakup row with InstallmentNo 6 and prints each nonzero
            ' bucket. strxx becomes "1" once any bucket prints, which later suppresses the
            ' fallback worksheet line.
            StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "' and InstallmentNo=6"
            dtcginvest = New DataTable
            dtcginvest = GetTable(StrSql)
            If dtcginvest.Rows.Count > 0 Then
                strxx = ""
                If Val(dtcginvest.Rows(0)("LTCG10").ToString) <> 0 Then
                    AddRow("Long Term Capital Gain @10% as per Capital Gain Worksheet attached", "", Val(dtcginvest.Rows(0)("LTCG10").ToString), "", "", "", "", "")
                    strxx = "1"
                End If
                If Val(dtcginvest.Rows(0)("LTCG20")) <> 0 Then
                    AddRow("Long Term Capital Gain @ 20% as per Capital Gain Worksheet attached", "", Val(dtcginvest.Rows(0)("LTCG20").ToString), "", "", "", "", "")
                    strxx = "1"
                End If
                If Val(dtcginvest.Rows(0)("STCG10").ToString) <> 0 Then
                    AddRow("Short Term Capital Gain @ 111A as per Capital Gain Worksheet attached", "", Val(dtcginvest.Rows(0)("STCG10").ToString), "", "", "", "", "")
                    strxx = "1"
                End If
                If Val(dtcginvest.Rows(0)("STCG").ToString) <> 0 Then
                    AddRow("Short Term Capital Gain @ App. Rate as per Capital Gain Worksheet attached", "", Val(dtcginvest.Rows(0)("STCG").ToString), "", "", "", "", "")
                    strxx = "1"
                End If
                If Val(dtcginvest.Rows(0)("STCG30").ToString) <> 0 Then
                    AddRow("Short Term Capital Gain @ 30% as per Capital Gain Worksheet attached", "", Val(dtcginvest.Rows(0)("STCG30").ToString), "", "", "", "", "")
                    strxx = "1"
                End If
                If Val(dtcginvest.Rows(0)("VDA").ToString) <> 0 Then
                    AddRow("Virtual Asset u/s 115BBH @ 30% as per Capital Gain Worksheet attached", "", Val(dtcginvest.Rows(0)("VDA").ToString), "", "", "", "", "")
                    strxx = "1"
                End If
                StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dtcginvestreinvest As DataTable = GetTable(StrSql)
                If dtcginvestreinvest.Rows.Count > 0 Then
                    AddRow("Less: Exemption:", "", "", "", "", "", "", "")
                    Dim j As Int16 = 0
                    For Each drinv As DataRow In dtcginvestreinvest.Rows
                        strcolumn = ""
                        strcolumn = CStr(j + 1).ToString + ". " + "u/s " + drinv("Section") + " - Rs. " + drinv("InvestmentAmount").ToString + " Invested in " + drinv("GainInvestedIn").ToString + " On Investment Date  " + drinv("InvestmentDate").ToString + " Exempt Amount Rs.  " + Math.Round(drinv("ExemptAmount")).ToString
                        AddRow(strcolumn, "", "", "", "", "", "", "")
                        ' The exemption claimed is capped at the capital gain when that gain is
                        ' positive, so ExemptAmount 120000 against a gain of 100000 prints 100000.
                        ' A zero gain prints the exempt amount unchanged.
                        If Val(drinv("CapitalGain")) > 0 And Val(Math.Round(drinv.Item("ExemptAmount"))) > Val(drinv("CapitalGain")) Then
                            AddRow("Amount of Exemption claimed ", Math.Round(drinv.Item("CapitalGain")).ToString, "", "", "", "", "", "")
                        Else
                            AddRow("Amount of Exemption claimed ", Math.Round(drinv.Item("ExemptAmount")).ToString, "", "", "", "", "", "")
                        End If
                        AddRow("(within a period of " & drinv("InvestmentPeriod").ToString & ")", "", "", "", "", "", "", "")
                        If drinv("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                            AddRow("Date of deposit " & drinv("ASDepositDate").ToString, "", "", "", "", "", "", "")
                            AddRow("Account number " & drinv("ASAccountNo").ToString, "", "", "", "", "", "", "")
                            AddRow("IFS code " & drinv("ASIFSCode").ToString, "", "", "", "", "", "", "")
                        End If
                        j += 1
                    Next

                End If
                ' Sets Und2 to Line on whatever row is last in dtReport at this point, and only
                ' when the table has rows.
                If dtReport.Rows.Count > 0 Then
                    dtReport.Rows(dtReport.Rows.Count - 1).Item("Und2") = Line
                End If
            End If


            ' Up to AY 2018-19, long-term rows with TaxRate 0 are summed as gain exempt u/s
            ' 10(38). Later years sum long-term rows at TaxRate 10 as a worksheet line, but only
            ' if no summary bucket was printed.
            If strAY <= "2018-19" Then
                For c = 0 To dtCG.Rows.Count - 1
                    If Trim(dtCG.Rows(c)("CGType").ToString) = "LTCG" And Val(dtCG.Rows(c)("TaxRate").ToString) = 0 Then
                        TotalSTNot111A += Val(dtCG.Rows(c)("CapitalGain").ToString)
                    End If
                Next
                If TotalSTNot111A > 0 Then AddRow("LTCG on Listed Securities/Units Rs." & TotalSTNot111A.ToString & " is  Exempt  u/s 10(38)", "", "", "", "", "", "", "")
            Else
                If strxx = "" Then
                    For c = 0 To dtCG.Rows.Count - 1
                        If Trim(dtCG.Rows(c)("CGType").ToString) = "LTCG" And Val(dtCG.Rows(c)("TaxRate").ToString) = 10 Then
                            TotalSTNot111A += Val(dtCG.Rows(c)("CapitalGain").ToString)
                        End If
                    Next
                    If TotalSTNot111A > 0 Then AddRow("Capital Gain as per Capital Gain Worksheet attached Rs." & TotalSTNot111A.ToString & "", "", "", "", "", "", "", "")
                End If
            End If
        End If
        dtCG.Clear()

        TotalSTNot111A = 0

        ' Each CGOther row adds its 94(7)/94(8) ignored losses and notes exempt agricultural land,
        ' government-acquired land and buy-back income when positive. Up to AY 2018-19 it also
        ' notes 10(38) gains, printed when nonzero.
        For i = 0 To dtCGOTH.Rows.Count - 1
            If Val(dtCGOTH.Rows(i)("us947111A").ToString) > 0 Then
                AddRow("• Add : Loss if any to be Ignored u/s 94(7)/94(8) in case STCG 111A ", "", Val(dtCGOTH.Rows(i)("us947111A").ToString), "", "", "", "", "")
            End If
            If Val(dtCGOTH.Rows(i)("us947Not111A").ToString) > 0 Then
                AddRow("• Add : Loss if any to be Ignored u/s 94(7)/94(8) in case STCG Other ", "", Val(dtCGOTH.Rows(i)("us947Not111A").ToString), "", "", "", "", "")
            End If
            If Val(dtCGOTH.Rows(i)("ExemptAgriculture").ToString) > 0 Then
                AddRow("Gain on Transfer of Agriculture Land Rs." & Val(dtCGOTH.Rows(i)("ExemptAgriculture").ToString).ToString & " Exempt u/s 2(14)", "", "", "", "", "", "", "")
            End If
            If Val(dtCGOTH.Rows(i)("LandAcquired").ToString) > 0 Then
                AddRow("Land acquired by Govt. exempt u/s 10(37)  Rs. ", "", Val(dtCGOTH.Rows(i)("LandAcquired").ToString), "", "", "", "", "")
            End If
            If Val(dtCGOTH.Rows(i)("BuyBackShare").ToString) > 0 Then
                AddRow("Income for Listed/Unlisted Shares Buy Back by Company sec 10(34A)  Rs. " & dtCGOTH.Rows(i)("BuyBackShare").ToString, "", "", "", "", "", "", "")
            End If
            If Val(dtCGOTH.Rows(i)("LTCG10").ToString) <> 0 And strAY <= "2018-19" Then
                AddRow("Long Term Capital Gain on listed securities/units is Exempt u/s 10(38)", "", Val(dtCGOTH.Rows(i)("LTCG10").ToString), "", "", "", "", "")
            End If
            If Val(dtCGOTH.Rows(i)("LTCG112A").ToString) <> 0 And strAY >= "2019-20" Then
                dblLTCG112A = Val(dtCGOTH.Rows(i)("LTCG112A").ToString)
            End If

        Next

        ' Deemed gains print the F.Y. from Year when claimed from LTCG and from PreviousYear
        ' otherwise. Any ClaimedFrom other than "LTCG" is printed as short term.
        StrSql = "Select DeemedCapitalGain,ClaimedFrom,DeductionClaimed,Asset,Year,PreviousYear from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtCGOTH.Clear()
        dtCGOTH = New DataTable
        dtCGOTH = GetTable(StrSql)

        For i = 0 To dtCGOTH.Rows.Count - 1

            If dtCGOTH.Rows(i)("ClaimedFrom").ToString = "LTCG" Then
                AddRow("Deemed Long Term Capital Gain on " & dtCGOTH.Rows(i)("Asset").ToString & " u/s" & dtCGOTH.Rows(i)("DeductionClaimed").ToString & " for F.Y. " & dtCGOTH.Rows(i)("Year").ToString & " Rs. ", "", Val(dtCGOTH.Rows(i)("DeemedCapitalGain").ToString), "", "", "", "", "")

            Else
                AddRow("Deemed Short Term Capital Gain on " & dtCGOTH.Rows(i)("Asset").ToString & " u/s" & dtCGOTH.Rows(i)("DeductionClaimed").ToString & " for F.Y. " & dtCGOTH.Rows(i)("PreviousYear").ToString & " Rs. ", "", Val(dtCGOTH.Rows(i)("DeemedCapitalGain").ToString), "", "", "", "", "")


            End If

        Next
        dtCGOTH.Dispose()

        Dim Rdate, DueDte As Date
        If dtCG.Rows.Count > 1 Then
            If TotalLTCG < 0 Then
                AddRow("Long Term Capital Loss to be carried forward ", "", TotalLTCG, "", "", "", "", "")
                If TotalSTCG < 0 Then
                    AddRow("Short Term Capital Loss to be carried forward ", "", TotalSTCG, "", "", "", "", "")
                ElseIf TotalSTCG > 0 Then
                    AddRow("Income chargeable under the head 'Capital Gain' ", "", "", TotalSTCG, "", "", "", "")
                End If
            Else
                If TotalLTCG + TotalSTCG >= 0 Then
                    AddRow("Income chargeable under the head 'Capital Gain' ", "", "", TotalLTCG + TotalSTCG, "", "", "", "")
                Else
                    If TotalSTCG < 0 Then
                        AddRow("Short Term Capital Loss to be carried forward ", "", TotalSTCG, "", "", "", "", "")
                        If TotalLTCG >= 0 Then
                            AddRow("Income chargeable under the head 'Capital Gain' ", "", TotalSTCG, "", "", "", "", "")
                        End If
                    End If
                End If

            End If
        Else
            ' The masked boxes show "  /  /" when empty, and a blank or unparsable date leaves
            ' Rdate or DueDte at Date's default. So a blank return date with a due date set counts
            ' as before the due date, while two blanks compare equal.
            If frmTaxDetail.mskReturnDate.Text <> "  /  /" Then
                If Not Date.TryParseExact(frmTaxDetail.mskReturnDate.Text, "dd/MM/yyyy", New System.Globalization.CultureInfo("en-GB"), Globalization.DateTimeStyles.None, Rdate) Then
                End If
            End If
            If frmTaxDetail.mskDueDate.Text <> "  /  /" Then
                If Not Date.TryParseExact(frmTaxDetail.mskDueDate.Text, "dd/MM/yyyy", New System.Globalization.CultureInfo("en-GB"), Globalization.DateTimeStyles.None, DueDte) Then
                End If
            End If

            ' Remaining set-off losses are listed for carry forward only when the return date is
            ' earlier than the due date; otherwise the closing figure is printed.
            If (TotalLTNET > 0 Or TotalSTNet > 0) And Rdate < DueDte Then
                If TotalLTNET > 0 Then AddRow("LTCG Losses to be carried forward", "", TotalLTNET, "", "", "", "", "")
                If TotalSTNet > 0 Then AddRow("STCG Losses to be carried forward", "", TotalSTNet, "", "", "", "", "")
            Else
                ' The closing figure floors long-term at zero, then adds short-term and both VDA
                ' totals. For example, TotalLTCG -5000, TotalSTCG 20000 and VDA 3000 give 23000.
                If dtCG.Rows.Count <> 1 Then AddRow("", "", "", IIf(TotalLTCG < 0, 0, TotalLTCG) + TotalSTCG + TotalSTCG111A + TotalSTCGAnother, "", "", "", "")
            End If
        End If


        ' Passes dtReport to UpdateDataSet together with strsql1, the query that loaded it.
        UpdateDataSet(strsql1, dtReport)
        Exit Sub

    End Sub
#End Region


End Class
