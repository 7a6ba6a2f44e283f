' Builds the capital gain part of a Word computation table by reading the assessee's capital gain
' records for the current assessment year and appending labelled rows through AddRowWithData.
' STIncomeCG first nets the long-term and short-term gains left after set-off. It then writes
' either a full working for each asset (sale value, Sec. 50C deemed value, cost, improvements,
' transfer expenses, exemptions and the resulting gain) or, when the annexure flag is not "False",
' a summary taken from the worksheet breakup with its exemption list. After that come notes for
' ignored and exempt amounts, deemed gains, and a closing line for carried-forward losses or the
' total. StrSql, intAssesseeNo, strAY and dblLTCG112A are held outside this method, and any
' runtime error is logged before the method exits.
Option Strict Off
Option Explicit On

Imports Syncfusion.DocIO.DLS

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Rows are appended to ComputationTable in the order they are written, so the order of the
    ''' blocks below is the order they appear in the document.
    ''' </summary>
    Private Shared Sub STIncomeCG(ByRef ComputationTable As IWTable)
        ' Any exception jumps to L1, which logs it, reports it and leaves the method; rows already
        ' appended stay in the table. Under Option Strict Off this includes a blank column being
        ' implicitly converted to Double or Date.
        On Error GoTo L1
        Dim strHeading As String
        Dim strdetail, strValueA, strValueB, strAssetType As String
        Dim dblAModified, dblBModified As Double
        Dim dblCSalePrice, dblDValuation, dblESetOff, dblFLTCG, dblFSTCG, dblGTotalCG As Double
        Dim dblHDEX As Double
        Dim intT, intU As Integer
        Dim dteAntoher, dteBPurchase As Date
        Dim bolLTCG As Boolean
        Dim strIndexCastRate, strShare As String
        Dim intTaxRate, intShare As Integer
        Dim dblSTCGShareSwitch As Double
        Dim dblLTCGSwitchShare As Double
        strIndexCastRate = ""
        StrSql = "Select * from CGOther where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        Dim dtNBPIT As DataTable = GetTable(StrSql)
        ' CGOther's first row is read without a further check in the branches below, so with no
        ' row for this assessee and year nothing at all is written.
        If dtNBPIT.Rows.Count = 0 Then
            Exit Sub
        End If
        ' Reset so that a value left by an earlier call is not reused; it is set again only in the
        ' CGOther loop near the end.
        dblLTCG112A = 0
        Dim dblLTCGByAbab As Double = 0
        Dim dblSTCGByAbab As Double = 0
        Dim dblLTCGIgnore As Double = 0
        Dim dblSTCGIgnore As Double = 0
        StrSql = "Select * From CGSetOff Where AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        Dim dtcgsetoff As DataTable = GetTable(StrSql)
        If dtcgsetoff.Rows.Count > 0 Then
            ' Each set-off row is classified by an exact match on its TypeOfCapital text, spacing
            ' included; rows matching none of the listed labels add nothing.
            For intT = 0 To dtcgsetoff.Rows.Count - 1
                If dtcgsetoff.Rows(intT)("TypeOfCapital").ToString() = "Long Term Capital Gain @ 10%" Or dtcgsetoff.Rows(intT)("TypeOfCapital").ToString() = "Long Term Capital Gain @20@" Then
                    dblLTCGByAbab += Val(dtcgsetoff.Rows(intT)("CGafterSetOff"))
                Else
                    If dtcgsetoff.Rows(intT)("TypeOfCapital").ToString() = "Short Term Capital Gain @ 15 %" Or dtcgsetoff.Rows(intT)("TypeOfCapital").ToString() = "Short Term Capital Gain @ 30 %" Or dtcgsetoff.Rows(intT)("TypeOfCapital").ToString() = "Short Term Capital Gain @ App." Then
                        dblSTCGByAbab += Val(dtcgsetoff.Rows(intT)("CGafterSetOff"))
                    Else
                        If dtcgsetoff.Rows(intT)("TypeOfCapital").ToString() = "Loss remaining after set off " Then
                            ' The "Loss remaining after set off" row contributes its per-rate
                            ' columns to the amounts to be ignored, not its CGafterSetOff value.
                            dblLTCGIgnore = dblLTCGIgnore + Val(dtcgsetoff.Rows(intT)("LTCG10")) + Val(dtcgsetoff.Rows(intT)("LTCG20"))
                            dblSTCGIgnore = dblSTCGIgnore + Val(dtcgsetoff.Rows(intT)("STCG15")) + Val(dtcgsetoff.Rows(intT)("STCG30")) + Val(dtcgsetoff.Rows(intT)("STCGApp"))
                        End If
                    End If
                End If
            Next

        End If
        ' Net figures used by the closing lines, e.g. long-term rows summing to 80000 and 20000 in
        ' the loss row's LTCG10 and LTCG20 columns give 60000.
        dblLTCGByAbab = dblLTCGByAbab - dblLTCGIgnore
        dblSTCGByAbab = dblSTCGByAbab - dblSTCGIgnore
        StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtInvestment As DataTable = GetTable(StrSql)
        StrSql = "Select AssetNo,ImprovementCost,ImprovementCostIndex,CostRate,ImprovementFY from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtImprovement As DataTable = GetTable(StrSql)
        ' RowId order matters: the 1-based position intU + 1 of each row is used as the AssetNo
        ' when improvements and investments are selected further down, so those tables must number
        ' assets in this same order.
        StrSql = "SELECT * FROM CapitalGain WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' order by RowId"
        Dim dt As DataTable = GetTable(StrSql)
        Dim dblS947111A As Double = 0
        Dim dblS947NOT111A As Double = 0
        Dim dblLTCGExempt As Double
        ' With the annexure flag "True", no per-asset working is written; only the virtual digital
        ' asset gains are summed here, and they are added into the closing total.
        If dtNBPIT.Rows(0)("CGDetailsAnnux").ToString() = "True" Then
            For intU = 0 To dt.Rows.Count - 1
                strAssetType = dt.Rows(intU)("AssetType").ToString()
                If Trim(dt.Rows(intU)("CGType").ToString()) = "LTCG" Then
                    bolLTCG = True
                    If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                        ' The column text is implicitly converted to Double by += under Option
                        ' Strict Off; a blank value raises an error and sends control to the
                        ' handler.
                        dblS947111A += dt.Rows(intU)("TotalLTCG").ToString()
                    End If
                Else
                    bolLTCG = False
                    If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                        dblS947NOT111A += dt.Rows(intU)("TotalSTCG").ToString()
                    End If

                End If
            Next

        End If
        ' Detailed working: one numbered block per CapitalGain row, each ending with its long-term
        ' or short-term gain.
        If dtNBPIT.Rows(0)("CGDetailsAnnux").ToString() = "False" Then
            For intU = 0 To dt.Rows.Count - 1
                dblCSalePrice = Val(dt.Rows(intU)("SalePrice").ToString())
                dblDValuation = Val(dt.Rows(intU)("ValuationForStamp").ToString())
                strAssetType = dt.Rows(intU)("AssetType").ToString()
                ' When SaleDate does not parse, dteAntoher keeps what it held from an earlier row,
                ' or the default Date on the first row, because these variables are declared
                ' outside the loop; PurchaseDate behaves the same way.
                If IsDate(dt.Rows(intU)("SaleDate").ToString()) Then
                    dteAntoher = dt.Rows(intU)("SaleDate").ToString()
                End If
                If IsDate(dt.Rows(intU)("PurchaseDate").ToString()) Then
                    dteBPurchase = dt.Rows(intU)("PurchaseDate").ToString()
                End If

                dblAModified = dt.Rows(intU)("PurchasePrice").ToString()
                dblBModified = dt.Rows(intU)("TotalImprovement").ToString()
                dblESetOff = dt.Rows(intU)("TransferExpences").ToString()
                dblHDEX = dt.Rows(intU)("IndexCast").ToString()
                dblLTCGSwitchShare = dt.Rows(intU)("TotalInvestment").ToString()
                dblSTCGShareSwitch = dt.Rows(intU)("CapitalGainShares").ToString()
                ' ShareOfAsset is a fraction turned into a percentage string, e.g. 0.25 gives
                ' "25", intShare 25 and the suffix "( 25 % Share)". A zero or blank share gives an
                ' empty suffix.
                strShare = Val(dt.Rows(intU)("ShareOfAsset").ToString()) * 100
                intShare = Val(strShare)
                If Val(strShare) > 0 Then
                    strShare = "( " & strShare.ToString & " % Share)"
                Else
                    strShare = ""
                End If
                ' The CGType text decides long term versus short term, and only the matching total
                ' column is read into dblFLTCG or dblFSTCG.
                If Trim(dt.Rows(intU)("CGType").ToString()) = "LTCG" Then
                    bolLTCG = True
                    If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                        dblS947111A += dt.Rows(intU)("TotalLTCG").ToString()
                    End If
                    dblFLTCG = dt.Rows(intU)("TotalLTCG").ToString()
                Else
                    bolLTCG = False
                    If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                        dblS947NOT111A += dt.Rows(intU)("TotalSTCG").ToString()
                    End If
                    dblFSTCG = dt.Rows(intU)("TotalSTCG").ToString()
                End If
                dblGTotalCG = dt.Rows(intU)("CapitalGain").ToString()
                intTaxRate = dt.Rows(intU)("TaxRate").ToString()
                strIndexCastRate = dt.Rows(intU)("IndexCastRate").ToString()
                strdetail = dt.Rows(intU)("AssetDesc").ToString()
                If strdetail <> "" Then
                    strdetail = " - " & strdetail
                End If
                ' Blocks are numbered from 1 in RowId order; the description is appended after a
                ' dash only when present.
                strHeading = (intU + 1).ToString & ". Capital Gain on sale of " & strAssetType & strdetail
                AddRowWithData(ComputationTable, strHeading, "", "", "", True)

                ' A stamp duty valuation brings in the Sec. 50C comparison. Without one, the sale
                ' price alone is shown, in the second value column.
                If dblDValuation > 0 Then
                    AddRowWithData(ComputationTable, "Sale/Transfer Price as on " & Left(dteAntoher, 10), dblCSalePrice)
                    AddRowWithData(ComputationTable, "Value adopted or assessed by Stamp Valuation Authority  " & Left(dteAntoher, 10), "", dblDValuation)
                    ' AY strings share the "YYYY-YY" form, so a plain string comparison orders
                    ' them by year. From 2021-22, a sale of 1000000 against a valuation of 1080000
                    ' keeps 1000000 because 1080000 is within 1100000, while a valuation of
                    ' 1150000 is used instead.
                    If strAY >= "2021-22" Then
                        If dblDValuation <= Math.Round((dblCSalePrice * 0.1) + dblCSalePrice) Then
                            AddRowWithData(ComputationTable, "Being deemed value is not more than 110% of Sale Price (Sec. 50C)", dblCSalePrice)
                        Else
                            AddRowWithData(ComputationTable, "Being deemed value is more than 110% of Sale Price (Sec. 50C)", dblDValuation)
                        End If
                    ElseIf strAY >= "2019-20" Then
                        ' For 2019-20 and 2020-21 the tolerance is 5%, e.g. a sale of 1000000
                        ' against a valuation of 1040000 stays 1000000 because 1050000 > 1040000.
                        ' The IIf repeats the same test, so the amount always matches the label.
                        If Math.Round((dblCSalePrice * 0.05) + dblCSalePrice) > dblDValuation Then
                            AddRowWithData(ComputationTable, "Being deemed value is not more than 105% of Sale Price (Sec. 50C)", Math.Round(IIf(Math.Round((dblCSalePrice * 0.05) + dblCSalePrice) > dblDValuation, dblCSalePrice, dblDValuation)))
                        Else
                            AddRowWithData(ComputationTable, "Being deemed value is more than 105% of Sale Price (Sec. 50C)", Math.Round(IIf(Math.Round((dblCSalePrice * 0.05) + dblCSalePrice) > dblDValuation, dblCSalePrice, dblDValuation)))
                        End If

                    Else
                        ' Before 2019-20 there is no tolerance: the larger of sale price and
                        ' valuation is taken.
                        AddRowWithData(ComputationTable, "Deemed value of the asset being greater of the above two (Sec. 50C)", Math.Round(IIf(dblCSalePrice > dblDValuation, dblCSalePrice, dblDValuation)))
                    End If
                Else
                    AddRowWithData(ComputationTable, "Sale/Transfer Price as on " & Left(dteAntoher, 10), "", dblCSalePrice)
                End If

                ' The fair market value line appears only from 2019-20, dated 31/01/2018 when
                ' FMVDate is blank.
                If Val(dt.Rows(intU)("FMV").ToString) <> 0 And strAY >= "2019-20" Then
                    AddRowWithData(ComputationTable, "Fair Market Value as on " & IIf(dt.Rows(intU)("FMVDate").ToString = "", "31/01/2018", dt.Rows(intU)("FMVDate").ToString).ToString, "", Val(dt.Rows(intU)("FMV").ToString))
                End If
                ' The cost heading is built in stages, and each later assignment replaces the
                ' earlier one: the prefix, then the WDV or cost wording, then the proviso text,
                ' then the indexed formula.
                strHeading = "Less: "
                If bolLTCG = True And (strAssetType <> "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or strAssetType <> "Slump Sale" Or strAssetType <> "Zero Coupon Bonds") Then
                    If strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Then
                        strHeading = "Less: "
                    Else
                        If dblHDEX = 0 Then
                            strHeading = "Less: "
                        Else
                            strHeading = "Less: Indexed "
                        End If
                    End If
                End If
                If strAssetType = "Depriciable Asset" Then
                    strHeading = strHeading & ("Written Down Value")
                Else
                    strHeading = strHeading & ("Cost of Acquisition")
                End If

                ' Listed long-term assets taxed at rate 10 with a positive gain get the proviso
                ' heading that says indexation is not applied.
                If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund") And intTaxRate = 10 And bolLTCG = True And dblGTotalCG > 0 Then
                    strHeading = "Less:  Cost of Acquisition (as per proviso to sec 112(1) Indexation not applied)"
                End If
                strValueA = ""
                strValueB = ""
                ' Any long-term asset with a nonzero indexed cost ends with this heading, e.g.
                ' purchase 200000 and rate text "1.5" show "(200000 x 1.5)". This replaces even
                ' the proviso heading above.
                If bolLTCG = True And dblHDEX <> 0 Then
                    strHeading = "Less: Indexed Cost of Acquisition (" & Math.Round(dblAModified).ToString & " x " & strIndexCastRate & ")"
                End If
                ' When improvements or transfer expenses exist, the cost goes into the first value
                ' column so that a subtotal can follow. Otherwise it goes into the second column
                ' as the final deduction.
                If dblBModified > 0 Or dblESetOff > 0 Then
                    If bolLTCG = True And intTaxRate <> 15 And dblHDEX > 0 Then
                        strValueA = Math.Round(dblHDEX)
                    Else
                        strValueA = Math.Round(dblAModified)
                    End If
                Else
                    If bolLTCG = True And intTaxRate <> 10 And strAssetType <> "Slump Sale" Then
                        If strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Then
                            strValueB = Math.Round(dblAModified)
                        Else
                            If dblHDEX = 0 Then
                                strValueB = Math.Round(dblAModified)
                            Else
                                strValueB = Math.Round(dblHDEX)
                            End If
                        End If
                    Else
                        strValueB = Math.Round(dblAModified)
                    End If
                End If
                ' From 2019-20, listed shares and units with a COA value show the purchase price
                ' and the Sec. 55(2)(ac) cost instead of the usual cost line and its note.
                If strAY >= "2019-20" And Val(dt.Rows(intU)("COA").ToString) > 0 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
                    AddRowWithData(ComputationTable, "Purchase price as on " & dteBPurchase, dblAModified)
                    AddRowWithData(ComputationTable, "Less : Cost of Acquisition u/s 55(2)(ac) (Result Value=Least of Sale Price and FMV) and Higher of(Result Value and Purchase Price)", Val(dt.Rows(intU)("COA").ToString))
                Else

                    ' CDate("00:00:00") equals the default Date value, so this tests that a
                    ' purchase date was actually read. Depreciable assets skip the dated note.
                    If dteBPurchase <> CDate("00:00:00") And strAssetType <> "Depriciable Asset" Then
                        If intShare = 0 And Math.Round(dblLTCGSwitchShare) = 0 Then
                            If Val(strValueB) = 0 Then
                                AddRowWithData(ComputationTable, strHeading, strValueA, strValueB, "")
                            Else
                                AddRowWithData(ComputationTable, strHeading, strValueA, strValueB)
                            End If
                        Else
                            AddRowWithData(ComputationTable, strHeading, strValueA, strValueB)
                        End If
                        ' The result of FYOfDate is compared as a string with "2001-02" and
                        ' "1981-82" to choose which fair market value date the note cites.
                        If strAY >= "2019-20" And FYOfDate(dteBPurchase) < "2001-02" Then
                            strHeading = "(Purchased on " & dteBPurchase & "; Fair Market value as on 01/04/2001"
                        Else
                            If FYOfDate(dteBPurchase) < "1981-82" Then
                                strHeading = "(Purchased on " & dteBPurchase & "; Fair Market value as on 01/04/1981"
                            Else
                                strHeading = "         (Cost as on " & dteBPurchase
                            End If
                        End If
                        ' The purchase amount is appended to the note for long-term assets except
                        ' those at rate 15.
                        If bolLTCG = True And intTaxRate <> 15 Then
                            strHeading = strHeading & " - Rs. " & dblAModified.ToString
                        End If
                        AddRowWithData(ComputationTable, strHeading & ")")
                    Else
                        AddRowWithData(ComputationTable, strHeading, strValueA, strValueB)
                    End If
                End If

                strHeading = ""
                ' Improvements are matched by AssetNo equal to this row's 1-based position. The
                ' indexed wording and the "cost x rate" text appear only for long-term assets.
                Dim drs123() As DataRow = dtImprovement.Select("AssetNo = " & (intU + 1).ToString & "", "")
                Dim dr As DataRow
                For Each dr In drs123
                    If Val(dr("ImprovementCost")) > 0 Then
                        If bolLTCG = True Then
                            strHeading = "         Indexed "
                        Else
                            strHeading = "         "
                        End If
                        strHeading = strHeading & "Cost of Improvement in " & dr("ImprovementFY").ToString()
                        If bolLTCG = True Then
                            strHeading = strHeading & " (" & dr("ImprovementCost").ToString() & " X " & dr("CostRate").ToString() & ")"
                        End If
                        AddRowWithData(ComputationTable, strHeading, "", dr("ImprovementCostIndex"), "", True, False, False, False, True)
                    End If

                Next

                If dblESetOff > 0 Then
                    AddRowWithData(ComputationTable, "Expenses on Transfer", "", dblESetOff)
                End If
                ' Subtotal of cost, improvements and transfer expenses, e.g. 500000 + 100000 +
                ' 20000 = 620000. The indexed cost replaces the purchase price when the asset is
                ' long term, the rate is not 10 and the indexed cost is positive.
                If dblBModified > 0 Or dblESetOff > 0 Then
                    If bolLTCG = True And intTaxRate <> 10 And dblHDEX > 0 Then
                        AddRowWithData(ComputationTable, "", "", Math.Round(dblHDEX + dblBModified + dblESetOff), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                    Else
                        AddRowWithData(ComputationTable, "", "", Math.Round(dblAModified + dblBModified + dblESetOff), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                    End If

                End If
                ' The capital gain row always shows the rounded CapitalGain column; the branches
                ' differ only in whether a share breakdown line follows.
                If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund") And bolLTCG = True Then
                    AddRowWithData(ComputationTable, "Capital Gain", "", Math.Round(dblGTotalCG), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                Else
                    If intShare > 0 Or dblLTCGSwitchShare > 0 And dblGTotalCG > 0 Then
                        AddRowWithData(ComputationTable, "Capital Gain", "", Math.Round(dblGTotalCG), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                        ' With both a share and invested amounts, the CapitalGainShares figure is
                        ' shown as this holder's portion of the whole gain.
                        If intShare <> 0 And dblLTCGSwitchShare > 0 Then
                            AddRowWithData(ComputationTable, "(Rs. " & dblGTotalCG.ToString & " x " & intShare.ToString & " Share)", "", Math.Round(dblSTCGShareSwitch))
                        End If
                    Else
                        AddRowWithData(ComputationTable, "Capital Gain", "", Math.Round(dblGTotalCG), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                    End If
                End If
                ' Exemption lines appear only when something was invested and the gain is
                ' positive; investments are matched by the same 1-based AssetNo as improvements.
                If dblLTCGSwitchShare > 0 And dblGTotalCG > 0 Then
                    AddRowWithData(ComputationTable, "Less: Exemption:")
                    Dim drs11 As DataRow() = dtInvestment.Select("AssetNo=" & (intU + 1).ToString() & "", "")
                    Dim dr1 As DataRow
                    For Each dr1 In drs11
                        strHeading = ""
                        strHeading = "         u/s " + dr1.Item("Section") + " - Rs. " + dr1.Item("InvestmentAmount").ToString + " Invested in " + dr1.Item("GainInvestedIn").ToString
                        If intT = (dtInvestment.Rows.Count - 1) Then
                            AddRowWithData(ComputationTable, strHeading, "", Math.Round(dr1.Item("ExemptAmount")).ToString, "", True, False, False, False, True)
                        Else
                            AddRowWithData(ComputationTable, strHeading, "", Math.Round(dr1.Item("ExemptAmount")).ToString, "", True, False, False, False, True)
                        End If

                        AddRowWithData(ComputationTable, "         (within a period of " & dr1.Item("InvestmentPeriod").ToString & ")")
                        ' Deposit date, account number and IFS code are added only for the Capital
                        ' Gain Account Scheme.
                        If dr1.Item("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                            AddRowWithData(ComputationTable, "Date of deposit ", dr1.Item("ASDepositDate").ToString)
                            AddRowWithData(ComputationTable, "Account number ", dr1.Item("ASAccountNo").ToString)
                            AddRowWithData(ComputationTable, "IFS code ", dr1.Item("ASIFSCode").ToString)
                        End If
                    Next
                End If
                strHeading = ""
                If bolLTCG = True Then
                    ' A DTAA amount reduces the long-term figure shown, e.g. 300000 with 50000
                    ' under DTAA prints 250000.
                    If Val(dt.Rows(intU)("DTAAAmount").ToString) > 0 Then
                        AddRowWithData(ComputationTable, "Less : Not taxable as per DTAA ", "", Val(dt.Rows(intU)("DTAAAmount").ToString))
                        dblFLTCG = dblFLTCG - Val(dt.Rows(intU)("DTAAAmount").ToString)
                    End If
                    strHeading = "Long Term Capital Gain " & strShare
                    strValueB = Math.Round(dblFLTCG)
                    ' Up to 2018-19, a listed long-term asset whose gain came to zero is shown as
                    ' exempt under Sec. 10(38) with its gross gain in the heading.
                    If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund") And bolLTCG = True And dblFLTCG = 0 And strAY <= "2018-19" Then
                        strHeading = "LTCG on " & strAssetType.ToString & " Rs." & dblGTotalCG.ToString & " is  Exempt  u/s 10(38)"
                    End If
                Else
                    strHeading = "Short Term Capital Gain " & strShare
                    strValueB = Math.Round(dblFSTCG)
                End If
                ' The share is added to the heading only when no investment amount exists, so that
                ' it does not duplicate the breakdown line above.
                If intShare <> 0 And dblLTCGSwitchShare = 0 Then
                    strHeading = strHeading & " (" & intShare.ToString & " Share)"
                End If

                If dt.Rows.Count = 1 Then
                    AddRowWithData(ComputationTable, strHeading, "", "", strValueB, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                Else
                    AddRowWithData(ComputationTable, strHeading, "", "", strValueB, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                End If
            Next intU
        Else
            ' Summary path: amounts come from the breakup row with InstallmentNo 6, and each
            ' nonzero category becomes one line pointing to the attached worksheet.
            StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "' and InstallmentNo=6"
            dtInvestment = New DataTable
            dtInvestment = GetTable(StrSql)

            If dtInvestment.Rows.Count > 0 Then
                ' strIndexCastRate is reused here as a marker: it becomes "1" once any worksheet
                ' line is written, and the AY check below reads it.
                strIndexCastRate = ""
                If Val(dtInvestment.Rows(0)("LTCG10").ToString()) <> 0 Then
                    AddRowWithData(ComputationTable, "Long Term Capital Gain @10% as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0)("LTCG10").ToString()), "", True)
                    strIndexCastRate = "1"
                End If

                If Val(dtInvestment.Rows(0)("LTCG20")) <> 0 Then
                    AddRowWithData(ComputationTable, "Long Term Capital Gain @ 20% as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0)("LTCG20").ToString()), "", True)
                    strIndexCastRate = "1"
                End If
                If Val(dtInvestment.Rows(0)("STCG10").ToString()) <> 0 Then
                    AddRowWithData(ComputationTable, "Short Term Capital Gain @ 111A as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0)("STCG10").ToString()), "", True)
                    strIndexCastRate = "1"
                End If
                If Val(dtInvestment.Rows(0)("STCG").ToString()) <> 0 Then
                    AddRowWithData(ComputationTable, "Short Term Capital Gain @ App. Rate as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0)("STCG").ToString()), "", True)
                    strIndexCastRate = "1"
                End If
                If Val(dtInvestment.Rows(0)("STCG30").ToString()) <> 0 Then
                    AddRowWithData(ComputationTable, "Short Term Capital Gain @ 30% as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0)("STCG30").ToString()), "", True)
                    strIndexCastRate = "1"
                End If
                If Val(dtInvestment.Rows(0)("VDA").ToString()) <> 0 Then
                    AddRowWithData(ComputationTable, "Virtual Asset u/s 115BBH @ 30% as per Capital Gain Worksheet attached", "", Val(dtInvestment.Rows(0)("VDA").ToString()), "", True)
                    strIndexCastRate = "1"
                End If

                StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dblValueOfImprovement As DataTable = GetTable(StrSql)

                ' Every investment row is listed with a running number, whatever the asset it
                ' belongs to.
                If dblValueOfImprovement.Rows.Count > 0 Then
                    AddRowWithData(ComputationTable, "Less: Exemption:", "", "", "", True)
                    Dim intValueOfCounter As Short = 0

                    For Each rowInvestment As DataRow In dblValueOfImprovement.Rows
                        strHeading = ""
                        strHeading = ((intValueOfCounter + 1).ToString + ". u/s " + rowInvestment("Section") + " - Rs. " + rowInvestment("InvestmentAmount").ToString + " Invested in " + rowInvestment("GainInvestedIn").ToString + " On Investment Date  " + rowInvestment("InvestmentDate").ToString + " Exempt Amount Rs.  " + Math.Round(rowInvestment("ExemptAmount")).ToString)
                        AddRowWithData(ComputationTable, strHeading)
                        ' The claimed exemption is capped at the gain when the gain is positive,
                        ' e.g. an exempt amount of 500000 against a gain of 400000 claims 400000.
                        If Val(rowInvestment("CapitalGain")) > 0 And Val(Math.Round(rowInvestment("ExemptAmount"))) > Val(rowInvestment("CapitalGain")) Then
                            AddRowWithData(ComputationTable, "Amount of Exemption claimed ", Math.Round(rowInvestment("CapitalGain")).ToString, "", "", True, False, True)
                        Else
                            AddRowWithData(ComputationTable, "Amount of Exemption claimed ", Math.Round(rowInvestment("ExemptAmount")).ToString, "", "", True, False, True)
                        End If
                        AddRowWithData(ComputationTable, "(within a period of " & rowInvestment("InvestmentPeriod").ToString & ")")
                        If rowInvestment("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                            AddRowWithData(ComputationTable, "Date of deposit ", rowInvestment("ASDepositDate").ToString)
                            AddRowWithData(ComputationTable, "Account number ", rowInvestment("ASAccountNo").ToString)
                            AddRowWithData(ComputationTable, "IFS code ", rowInvestment("ASIFSCode").ToString)
                        End If
                        intValueOfCounter += 1
                    Next
                End If
            End If


            ' Up to 2018-19, long-term rows with tax rate 0 are added up and noted as exempt under
            ' Sec. 10(38).
            If strAY <= "2018-19" Then
                For intU = 0 To dt.Rows.Count - 1
                    If Trim(dt.Rows(intU)("CGType").ToString()) = "LTCG" And Val(dt.Rows(intU)("TaxRate").ToString) = 0 Then
                        dblLTCGExempt += Val(dt.Rows(intU)("CapitalGain").ToString())
                    End If
                Next
                If dblLTCGExempt > 0 Then AddRowWithData(ComputationTable, "LTCG on Listed Securities/Units Rs." & dblLTCGExempt.ToString & " is  Exempt  u/s 10(38)")
            Else
                ' From 2019-20, rate-10 long-term gains are noted only when no worksheet line was
                ' written above.
                If strIndexCastRate = "" Then
                    For intU = 0 To dt.Rows.Count - 1
                        If Trim(dt.Rows(intU)("CGType").ToString()) = "LTCG" And Val(dt.Rows(intU)("TaxRate").ToString) = 10 Then
                            dblLTCGExempt += Val(dt.Rows(intU)("CapitalGain").ToString())
                        End If
                    Next
                    If dblLTCGExempt > 0 Then AddRowWithData(ComputationTable, "Capital Gain as per Capital Gain Worksheet attached Rs." & dblLTCGExempt.ToString, , , True)
                End If
            End If

        End If
        dt.Clear()
        dblLTCGExempt = 0
        ' Notes for ignored losses, agricultural land, land acquired by the government, share
        ' buy-backs and the pre-2019-20 Sec. 10(38) gain come from CGOther.
        For intU = 0 To dtNBPIT.Rows.Count - 1
            If Val(dtNBPIT.Rows(intU)("us947111A").ToString()) > 0 Then AddRowWithData(ComputationTable, "• Add : Loss if any to be Ignored u/s 94(7)/94(8) in case STCG 111A ", "", Val(dtNBPIT.Rows(intU)("us947111A").ToString()))
            If Val(dtNBPIT.Rows(intU)("us947Not111A").ToString()) > 0 Then AddRowWithData(ComputationTable, "• Add : Loss if any to be Ignored u/s 94(7)/94(8) in case STCG Other ", "", Val(dtNBPIT.Rows(intU)("us947Not111A").ToString()))
            If Val(dtNBPIT.Rows(intU)("ExemptAgriculture").ToString) > 0 Then AddRowWithData(ComputationTable, "Gain on Transfer of Agriculture Land Rs." & Val(dtNBPIT.Rows(intU)("ExemptAgriculture").ToString).ToString & " Exempt u/s 2(14)")
            If Val(dtNBPIT.Rows(intU)("LandAcquired").ToString) > 0 Then AddRowWithData(ComputationTable, "Land acquired by Govt. exempt u/s 10(37)  Rs. ", "", Val(dtNBPIT.Rows(intU)("LandAcquired").ToString))
            If Val(dtNBPIT.Rows(intU)("BuyBackShare").ToString) > 0 Then AddRowWithData(ComputationTable, "Income for Listed/Unlisted Shares Buy Back by Company sec 10(34A)  Rs. " & dtNBPIT.Rows(intU)("BuyBackShare").ToString)
            If Val(dtNBPIT.Rows(intU)("LTCG10").ToString()) <> 0 And strAY <= "2018-19" Then
                AddRowWithData(ComputationTable, "Long Term Capital Gain on listed securities/units is Exempt u/s 10(38)", "", Val(dtNBPIT.Rows(intU)("LTCG10").ToString()))
            End If
            ' Each qualifying CGOther row overwrites dblLTCG112A, so the last one wins; it is left
            ' at 0 up to 2018-19.
            If Val(dtNBPIT.Rows(intU)("LTCG112A").ToString()) <> 0 And strAY >= "2019-20" Then
                dblLTCG112A = Val(dtNBPIT.Rows(intU)("LTCG112A").ToString())
            End If
        Next

        StrSql = "Select DeemedCapitalGain,ClaimedFrom,DeductionClaimed,Asset,Year,PreviousYear from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtNBPIT.Clear()
        dtNBPIT = New DataTable
        dtNBPIT = GetTable(StrSql)
        ' Deemed long-term gains cite the Year column and all others cite PreviousYear.
        For intU = 0 To dtNBPIT.Rows.Count - 1
            If dtNBPIT.Rows(intU)("ClaimedFrom").ToString() = "LTCG" Then
                AddRowWithData(ComputationTable, "Deemed Long Term Capital Gain on " & dtNBPIT.Rows(intU)("Asset").ToString & " u/s" & dtNBPIT.Rows(intU)("DeductionClaimed").ToString & " for F.Y. " & dtNBPIT.Rows(intU)("Year").ToString & " Rs. ", "", Val(dtNBPIT.Rows(intU)("DeemedCapitalGain").ToString()))
            Else
                AddRowWithData(ComputationTable, "Deemed Short Term Capital Gain on " & dtNBPIT.Rows(intU)("Asset").ToString & " u/s" & dtNBPIT.Rows(intU)("DeductionClaimed").ToString & " for F.Y. " & dtNBPIT.Rows(intU)("PreviousYear").ToString & " Rs. ", "", Val(dtNBPIT.Rows(intU)("DeemedCapitalGain").ToString()))

            End If
        Next

        dtNBPIT.Dispose()
        If dt.Rows.Count >= 2 Then 'total capital gain
            ' A net long-term loss is carried forward on its own line, e.g. LTCG -50000 and STCG
            ' 30000 print the loss of -50000 and income of 30000.
            If dblLTCGByAbab < 0 Then
                AddRowWithData(ComputationTable, "Long Term Capital Loss to be carried forward ", "", "", dblLTCGByAbab, True, False, False, False, False, False, False, False, False, False, False, True)
                If dblSTCGByAbab < 0 Then
                    AddRowWithData(ComputationTable, "Short Term Capital Loss to be carried forward ", "", "", dblSTCGByAbab, True, False, False, False, False, False, False, False, False, False, False, True)
                Else
                    If dblSTCGByAbab > 0 Then
                        AddRowWithData(ComputationTable, "Income chargeable under the head 'Capital Gain' ", "", "", dblSTCGByAbab, True, False, False, False, False, False, False, False, False, False, False, True)
                    End If
                End If
            Else
                ' When the two nets together are not negative, their sum is the income under the
                ' head.
                If dblLTCGByAbab + dblSTCGByAbab >= 0 Then
                    AddRowWithData(ComputationTable, "Income chargeable under the head 'Capital Gain' ", "", "", dblLTCGByAbab + dblSTCGByAbab, True, False, False, False, False, False, False, False, False, False, False, True)
                Else
                    If dblSTCGByAbab < 0 Then
                        AddRowWithData(ComputationTable, "Short Term Capital Loss to be carried forward ", "", "", dblSTCGByAbab, True, False, False, False, False, False, False, False, False, False, False, True)
                        If dblLTCGByAbab >= 0 Then
                            AddRowWithData(ComputationTable, "Income chargeable under the head 'Capital Gain' ", "", "", dblSTCGByAbab, True, False, False, False, False, False, False, False, False, False, False, True)
                        End If
                    End If
                End If
            End If
        Else
            Dim ReturnDate, DueDate As Date
            ' When the return date field still shows only the empty mask, both dates stay at the
            ' default Date. ReturnDate < DueDate is then false, and the total is written instead
            ' of carried-forward losses.
            If Not frmTaxDetail.mskReturnDate.Text = "  /  /" Then
                ReturnDate = Date.ParseExact(frmTaxDetail.mskReturnDate.Text, "dd/MM/yyyy",
                                        System.Globalization.CultureInfo.InvariantCulture)
                DueDate = Date.ParseExact(frmTaxDetail.mskDueDate.Text, "dd/MM/yyyy",
                                        System.Globalization.CultureInfo.InvariantCulture)
            End If
            ' Ignored losses are shown as carried forward only when the return date is before the
            ' due date.
            If (dblLTCGIgnore > 0 Or dblSTCGIgnore > 0) And ReturnDate < DueDate Then
                If dblLTCGIgnore > 0 Then AddRowWithData(ComputationTable, "LTCG Losses to be carried forward", "", "", dblLTCGIgnore, True, False, False, False, False, False, True)
                If dblSTCGIgnore > 0 Then AddRowWithData(ComputationTable, "STCG Losses to be carried forward", "", "", dblSTCGIgnore, True, False, False, False, False, False, True)
            Else
                If dt.Rows.Count <> 1 Then
                    ' A negative long-term net counts as zero in the total, e.g. LTCG -20000, STCG
                    ' 50000 and 10000 of virtual digital asset gains give 60000.
                    AddRowWithData(ComputationTable, "Total Capital Gain", "", "", IIf(dblLTCGByAbab < 0, 0, dblLTCGByAbab) + dblSTCGByAbab + dblS947111A + dblS947NOT111A, True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True)
                End If
            End If
        End If

L0:
        Exit Sub
L1:
        ' The error is logged with the class and method name before being reported; Resume L0 then
        ' leaves the method without rethrowing.
        ClsError.LogError("clsSTIncWord - STIncomeCG()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

End Class
