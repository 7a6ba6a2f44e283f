' Writes the capital-gains section of an income computation into a Word table for the assessee and
' assessment year held in shared state. STIncomeCGAY2025 reads the CGOther, CGSetOff,
' CGInvestment, CGImprovement and CapitalGain tables and appends rows to the table through
' AddRowWithData. Depending on the CGDetailsAnnux flag it either prints a full per-asset
' computation or prints rate-wise totals from the installment breakup as a worksheet summary.
' Either way it then adds the ignored losses, exemptions, deemed gains and a closing carry-forward
' or total line. Any runtime error is logged and reported, and ends the routine, leaving the rows
' already appended in place.
Imports Syncfusion.DocIO.DLS
Imports System.Globalization
Partial Public Class clsSTIncWord

#Region "STCapitalGain"
    ''' <summary>
    ''' Fills ComputationTable row by row. It reads intAssesseeNo and strAY, and writes StrSql,
    ''' dblLTCG, dblTotalSTCG and dblLTCG112A, all of which are declared outside this method. Each
    ''' label or amount is passed to AddRowWithData in the second, third or fourth argument
    ''' position, and that position decides where it lands in the row.
    ''' </summary>
    Private Shared Sub STIncomeCGAY2025(ByRef ComputationTable As IWTable)
        ' Any runtime error jumps to L1. For example, CDbl on an empty cell or ParseExact on a
        ' malformed date lands there, which logs the error and abandons the rest of the section.
        On Error GoTo L1
        Dim strData, strInvest, strCG, stCY, strAssetType As String
        Dim dblSalePrice, dblValueAdopt, dblINDCOA, dblPurPrice, dblLTCG, dblTotalSTCG, dblTotalImp As Double
        Dim dblTotalLTCG10, dblTransfer, dblCGShare, dblCGAmount As Double
        Dim stShareRate, stLossDesc As String
        Dim intRate, intShareRate As Integer
        Dim Flag As Boolean
        Dim PurDatePV, SaleDatePV As Date
        Dim foundrows As DataRow()
        ' Running totals per asset category, gathered from CapitalGain rows by matching AssetType
        ' text exactly. They are used later in the worksheet summary and in the final total line.
        Dim dblTotalLTCGVDA As Double = 0
        Dim dblTotalSTCGVDA As Double = 0
        Dim dblTotalLTCGPAR As Double = 0
        Dim dblTotalLTCGPAR125 As Double = 0
        Dim dblTotalLTCGPAR20 As Double = 0
        Dim dblTotalLTCGPAR112 As Double = 0
        Dim dblTotalSTCGPAR15 As Double = 0
        Dim dblTotalSTCGPAR20 As Double = 0
        Dim dblTotalSTCGPAR30 As Double = 0
        Dim dblTotalSTCGPARApp As Double = 0

        strCG = ""
        ' CGOther holds one summary row per assessee and year. Without it, nothing at all is
        ' written for capital gains.
        StrSql = "Select * from CGOther where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        Dim dtCGO2 As DataTable = GetTable(StrSql)
        If dtCGO2.Rows.Count = 0 Then Exit Sub
        ' dblLTCG112A lives outside this method. It is cleared here so that a value from an
        ' earlier assessee cannot carry over when no row in this year's CGOther row sets it later.
        dblLTCG112A = 0
        Dim dblTotalLTCG As Double = 0
        Dim dblTotalSTCG1 As Double = 0
        Dim dblTotalAS_LTCG10 As Double = 0
        Dim dblTotalAS_LTCG20 As Double = 0
        ' CGSetOff rows split gains after set-off by TypeOfCapital text. Only rows whose text
        ' matches one of the listed strings exactly contribute; anything else is ignored.
        StrSql = "Select * From CGSetOff Where AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        Dim dtLTCGAS As DataTable = GetTable(StrSql)
        If dtLTCGAS.Rows.Count > 0 Then
            For intIndex As Integer = 0 To dtLTCGAS.Rows.Count - 1
                If dtLTCGAS.Rows(intIndex)("TypeOfCapital").ToString = "Long Term Capital Gain @ 10%" Or dtLTCGAS.Rows(intIndex)("TypeOfCapital").ToString = "Long Term Capital Gain @20@" Or dtLTCGAS.Rows(intIndex)("TypeOfCapital").ToString = "Long Term Capital Gain @ 12.5 %" Or dtLTCGAS.Rows(intIndex)("TypeOfCapital").ToString = "Long Term Capital Gain @20%" Then
                    dblTotalLTCG = dblTotalLTCG + Val(dtLTCGAS.Rows(intIndex)("CGafterSetOff"))
                ElseIf dtLTCGAS.Rows(intIndex)("TypeOfCapital").ToString = "Short Term Capital Gain @ 15 %" Or dtLTCGAS.Rows(intIndex)("TypeOfCapital").ToString = "Short Term Capital Gain @ 30 %" Or dtLTCGAS.Rows(intIndex)("TypeOfCapital").ToString = "Short Term Capital Gain @ App." Or dtLTCGAS.Rows(intIndex)("TypeOfCapital").ToString = "Short Term Capital Gain @ 20 %" Then
                    dblTotalSTCG1 = dblTotalSTCG1 + Val(dtLTCGAS.Rows(intIndex)("CGafterSetOff"))
                ElseIf dtLTCGAS.Rows(intIndex)("TypeOfCapital").ToString = "Loss remaining after set off " Then
                    dblTotalAS_LTCG10 = dblTotalAS_LTCG10 + Val(dtLTCGAS.Rows(intIndex)("LTCG10")) + Val(dtLTCGAS.Rows(intIndex)("LTCG20")) + Val(dtLTCGAS.Rows(intIndex)("LTCG125"))
                    dblTotalAS_LTCG20 = dblTotalAS_LTCG20 + Val(dtLTCGAS.Rows(intIndex)("STCG15")) + Val(dtLTCGAS.Rows(intIndex)("STCG30")) + Val(dtLTCGAS.Rows(intIndex)("STCGApp")) + Val(dtLTCGAS.Rows(intIndex)("STCG20"))
                End If
            Next
        End If
        ' The remaining loss is subtracted from the gains. For example, LTCG rows totalling 50000
        ' and a loss row with LTCG10 = 20000 leave dblTotalLTCG at 30000. A negative result is
        ' treated later as a loss to carry forward.
        dblTotalLTCG = dblTotalLTCG - dblTotalAS_LTCG10
        dblTotalSTCG1 = dblTotalSTCG1 - dblTotalAS_LTCG20

        ' All supporting tables are loaded up front. CapitalGain is ordered by RowId so that
        ' position intIndex + 1 matches the AssetNo used in CGImprovement and CGInvestment.
        StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtInvestLT As DataTable = GetTable(StrSql)
        StrSql = "Select AssetNo,ImprovementCost,ImprovementCostIndex,CostRate,ImprovementFY from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtImp As DataTable = GetTable(StrSql)
        StrSql = "SELECT * FROM CapitalGain WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' order by RowId"
        Dim dtCG As DataTable = GetTable(StrSql)
        ' When details go in an annexure, this loop only accumulates VDA and pass-through totals.
        ' The per-asset breakdown is skipped, and the worksheet summary in the Else branch below
        ' prints these totals.
        If dtCGO2.Rows(0)("CGDetailsAnnux").ToString = "True" Then
            For intIndex As Integer = 0 To dtCG.Rows.Count - 1
                strAssetType = dtCG.Rows(intIndex)("AssetType").ToString
                If Trim(dtCG.Rows(intIndex)("CGType").ToString) = "LTCG" Then
                    Flag = True
                    If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                        ' Adding the column's text to a Double relies on implicit conversion. A
                        ' non-numeric or empty TotalLTCG raises an error, which exits through L1.
                        dblTotalLTCGVDA = dblTotalLTCGVDA + dtCG.Rows(intIndex)("TotalLTCG").ToString
                    End If
                    If strAssetType = "Pass Through Income in the nature of LTCG @ 10%" Then
                        dblTotalLTCGPAR = dblTotalLTCGPAR + dtCG.Rows(intIndex)("TotalLTCG").ToString
                    End If
                    If strAssetType = "Pass Through Income in the nature of LTCG @ 12.5%" Then
                        dblTotalLTCGPAR125 = dblTotalLTCGPAR125 + dtCG.Rows(intIndex)("TotalLTCG").ToString
                    End If
                    If strAssetType = "Pass Through Income in the nature of LTCG @ 20%" Then
                        dblTotalLTCGPAR20 = dblTotalLTCGPAR20 + dtCG.Rows(intIndex)("TotalLTCG").ToString
                    End If
                    If strAssetType = "Pass Through Income in the nature of LTCG 112A" Then
                        dblTotalLTCGPAR112 = dblTotalLTCGPAR112 + dtCG.Rows(intIndex)("TotalLTCG").ToString
                    End If
                Else
                    Flag = False
                    If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                        dblTotalSTCGVDA = dblTotalSTCGVDA + dtCG.Rows(intIndex)("TotalSTCG").ToString
                    End If
                    If strAssetType = "Pass Through Income in the nature of STCG @ 15%" Then
                        dblTotalSTCGPAR15 = dblTotalSTCGPAR15 + dtCG.Rows(intIndex)("TotalSTCG").ToString
                    End If
                    If strAssetType = "Pass Through Income in the nature of STCG @ 20%" Then
                        dblTotalSTCGPAR20 = dblTotalSTCGPAR20 + dtCG.Rows(intIndex)("TotalSTCG").ToString
                    End If
                    If strAssetType = "Pass Through Income in the nature of STCG @ 30%" Then
                        dblTotalSTCGPAR30 = dblTotalSTCGPAR30 + dtCG.Rows(intIndex)("TotalSTCG").ToString
                    End If
                    If strAssetType = "Pass Through Income in the nature of STCG @ applicable rates" Then
                        dblTotalSTCGPARApp = dblTotalSTCGPARApp + dtCG.Rows(intIndex)("TotalSTCG").ToString
                    End If
                End If
            Next

        End If
        ' Full per-asset computation. Any other CGDetailsAnnux value, including "True", goes to
        ' the worksheet summary in the Else branch instead.
        If dtCGO2.Rows(0)("CGDetailsAnnux").ToString = "False" Then
            For intIndex As Integer = 0 To dtCG.Rows.Count - 1
                dblSalePrice = Val(dtCG.Rows(intIndex)("SalePrice").ToString)
                dblValueAdopt = Val(dtCG.Rows(intIndex)("ValuationForStamp").ToString)
                strAssetType = dtCG.Rows(intIndex)("AssetType").ToString
                ' A date that does not parse leaves the variable unchanged. PurDatePV stays at the
                ' Date default until a parseable purchase date appears, and the check further down
                ' relies on that default to skip the cost-date note.
                If IsDate(dtCG.Rows(intIndex)("SaleDate").ToString) Then SaleDatePV = CDate(dtCG.Rows(intIndex)("SaleDate").ToString)
                If IsDate(dtCG.Rows(intIndex)("PurchaseDate").ToString) Then PurDatePV = CDate(dtCG.Rows(intIndex)("PurchaseDate").ToString)
                ' CDbl, unlike Val, raises on empty or non-numeric text. A blank numeric cell
                ' therefore ends the whole computation through the error handler.
                dblPurPrice = CDbl(dtCG.Rows(intIndex)("PurchasePrice").ToString)
                dblTotalImp = CDbl(dtCG.Rows(intIndex)("TotalImprovement").ToString)
                dblTransfer = CDbl(dtCG.Rows(intIndex)("TransferExpences").ToString)
                dblINDCOA = CDbl(dtCG.Rows(intIndex)("IndexCast").ToString)
                dblTotalLTCG10 = CDbl(dtCG.Rows(intIndex)("TotalInvestment").ToString)
                dblCGShare = CDbl(dtCG.Rows(intIndex)("CapitalGainShares").ToString)
                ' ShareOfAsset is stored as a fraction. For example, 0.5 becomes "50",
                ' intShareRate becomes 50, and the label reads "( 50 % Share)". A zero share
                ' produces no label.
                stShareRate = CStr(Val(dtCG.Rows(intIndex)("ShareOfAsset").ToString) * 100)
                intShareRate = CInt(Val(stShareRate))
                If Val(stShareRate) > 0 Then
                    stShareRate = "( " & stShareRate.ToString & " % Share)"
                Else
                    stShareRate = ""
                End If
                ' Flag marks a long-term row. Every later choice of wording and of indexed versus
                ' plain cost reads it, so it must be set before those steps.
                If Trim(dtCG.Rows(intIndex)("CGType").ToString) = "LTCG" Then
                    Flag = True
                    If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                        dblTotalLTCGVDA = dblTotalLTCGVDA + dtCG.Rows(intIndex)("TotalLTCG").ToString
                    End If
                    ' dblLTCG and dblTotalSTCG are overwritten for each asset. The value set here
                    ' is the one printed on this asset's closing line.
                    dblLTCG = dtCG.Rows(intIndex)("TotalLTCG").ToString
                Else
                    Flag = False
                    If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                        dblTotalSTCGVDA = dblTotalSTCGVDA + dtCG.Rows(intIndex)("TotalSTCG").ToString
                    End If
                    dblTotalSTCG = dtCG.Rows(intIndex)("TotalSTCG").ToString
                End If
                dblCGAmount = dtCG.Rows(intIndex)("CapitalGain").ToString
                intRate = dtCG.Rows(intIndex)("TaxRate").ToString
                strCG = dtCG.Rows(intIndex)("IndexCastRate").ToString
                stLossDesc = dtCG.Rows(intIndex)("AssetDesc").ToString
                If stLossDesc <> "" Then stLossDesc = " - " & stLossDesc
                ' The heading numbers assets by their position in dtCG, starting at 1. AssetDesc
                ' is appended after a dash only when it is present.
                strData = intIndex + 1 & ". Capital Gain on sale of " & strAssetType & stLossDesc
                AddRowWithData(ComputationTable, strData, "", "", "", False, True)
                If dblValueAdopt > 0 Then
                    ' Left on a Date converts it to text first, then keeps the first ten
                    ' characters of the formatted date.
                    AddRowWithData(ComputationTable, "Sale/Transfer Price as on " & Left(SaleDatePV, 10), dblSalePrice, "", "", False)
                    AddRowWithData(ComputationTable, "Value adopted or assessed by Stamp Valuation Authority  " & Left(SaleDatePV, 10), "", dblValueAdopt, "", False)
                    ' AY strings share the fixed "YYYY-YY" form, so plain text comparison orders
                    ' them by year. From 2021-22 the 110% tolerance applies, for 2019-20 and
                    ' 2020-21 the 105% tolerance, and for earlier years simply the greater of the
                    ' two values.
                    If Not strAY < "2021-22" Then
                        ' Worked example: sale price 100000 gives a limit of round(100000 × 0.1 +
                        ' 100000) = 110000. A stamp value of 108000 is within it, so the sale
                        ' price is used; 115000 would exceed it, so the stamp value is used.
                        If dblValueAdopt <= Math.Round(((dblSalePrice * 0.1) + dblSalePrice)) Then
                            AddRowWithData(ComputationTable, "Being deemed value is not more than 110% of Sale Price (Sec. 50C)", dblSalePrice, "", "", False)
                        Else
                            AddRowWithData(ComputationTable, "Being deemed value is more than 110% of Sale Price (Sec. 50C)", dblValueAdopt, "", "", False)
                        End If
                    ElseIf strAY >= "2019-20" Then
                        If Math.Round(((dblSalePrice * 0.05) + dblSalePrice)) > dblValueAdopt Then
                            ' Both 105% branches print the same computed figure. That figure is
                            ' the sale price when 105% of it exceeds the stamp value, otherwise
                            ' the stamp value; only the wording differs.
                            AddRowWithData(ComputationTable, "Being deemed value is not more than 105% of Sale Price (Sec. 50C)", "", Math.Round(IIf(Math.Round(((dblSalePrice * 0.05) + dblSalePrice)) > dblValueAdopt, dblSalePrice, dblValueAdopt)), "", False)
                        Else
                            AddRowWithData(ComputationTable, "Being deemed value is more than 105% of Sale Price (Sec. 50C)", "", Math.Round(IIf(Math.Round(((dblSalePrice * 0.05) + dblSalePrice)) > dblValueAdopt, dblSalePrice, dblValueAdopt)), "", False)
                        End If
                    Else
                        AddRowWithData(ComputationTable, "Deemed value of the asset being greater of the above two (Sec. 50C)", "", Math.Round(IIf(dblSalePrice > dblValueAdopt, dblSalePrice, dblValueAdopt)), "", False)
                    End If
                Else
                    AddRowWithData(ComputationTable, "Sale/Transfer Price as on " & Left(SaleDatePV, 10), "", dblSalePrice, "", False)
                End If
                ' The fair market value line appears only from AY 2019-20 and only when FMV is
                ' nonzero. A blank FMVDate falls back to the fixed date text shown.
                If Val(dtCG.Rows(intIndex)("FMV").ToString) <> 0 And strAY >= "2019-20" Then
                    AddRowWithData(ComputationTable, "Fair Market Value as on " & IIf(dtCG.Rows(intIndex)("FMVDate").ToString = "", "31/01/2018", dtCG.Rows(intIndex)("FMVDate").ToString).ToString, "", Val(dtCG.Rows(intIndex)("FMV").ToString), "", False)
                End If
                ' The cost label is built in stages, and later steps overwrite earlier ones. The
                ' "Indexed" text at 191 replaces any earlier label whenever IndexCast is nonzero
                ' on a long-term row.
                strData = "Less: "
                If Flag = True Then
                    If strAssetType <> "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or strAssetType <> "Slump Sale" Or strAssetType <> "Zero Coupon Bonds" Then
                        If strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Then
                            strData = "Less: "
                        Else
                            If dblINDCOA = 0 Then
                                strData = "Less: "
                            Else
                                strData = "Less: Indexed "
                            End If
                        End If
                    End If
                End If
                If strAssetType = "Depriciable Asset" Then
                    strData = strData & "Written Down Value"
                Else
                    strData = strData & "Cost of Acquisition"
                End If
                If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund") And intRate = 10 And Flag = True And dblCGAmount > 0 Then
                    strData = "Less:  Cost of Acquisition (as per proviso to sec 112(1) Indexation not applied)"
                End If
                stCY = ""
                strInvest = ""
                If Flag = True Then
                    If dblINDCOA <> 0 Then
                        strData = "Less: Indexed Cost of Acquisition (" & Math.Round(dblPurPrice).ToString & " x " & strCG & ")"
                    End If
                End If
                ' When improvements or transfer expenses exist, the base cost goes into stCY (the
                ' second argument), so it can be subtotalled with them at 263. Otherwise the cost
                ' goes into strInvest (the third argument) as the final deduction.
                If dblTotalImp > 0 Or dblTransfer > 0 Then
                    If Flag = True And intRate <> 15 And dblINDCOA > 0 Then
                        stCY = Math.Round(dblINDCOA)
                    Else
                        stCY = Math.Round(dblPurPrice)
                    End If
                Else
                    ' With no extra costs, indexed cost is shown only for long-term assets that
                    ' are not charged at 10%, are not slump sales, are not listed equity, and have
                    ' a nonzero IndexCast. Every other case shows the rounded purchase price.
                    If Flag = True And intRate <> 10 And strAssetType <> "Slump Sale" Then
                        If strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Then
                            strInvest = Math.Round(dblPurPrice)
                        Else
                            If dblINDCOA = 0 Then
                                strInvest = Math.Round(dblPurPrice)
                            Else
                                strInvest = Math.Round(dblINDCOA)
                            End If
                        End If
                    Else
                        strInvest = Math.Round(dblPurPrice)
                    End If
                End If
                ' For listed equity from AY 2019-20 with a stored COA, the section 55(2)(ac)
                ' figure replaces the usual cost line. The purchase price is shown only for
                ' reference.
                If strAY >= "2019-20" And Val(dtCG.Rows(intIndex)("COA").ToString) > 0 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
                    AddRowWithData(ComputationTable, "Purchase price as on " & PurDatePV, dblPurPrice, "", "", False)
                    AddRowWithData(ComputationTable, "Less : Cost of Acquisition u/s 55(2)(ac) (Result Value=Least of Sale Price and FMV) and Higher of(Result Value and Purchase Price)", "", Val(dtCG.Rows(intIndex)("COA").ToString), "", False)
                Else
                    ' The cost-date note is shown only when a purchase date was parsed and the
                    ' asset is not depreciable. Depreciable assets and undated rows get the bare
                    ' cost line.
                    If PurDatePV <> Nothing And strAssetType <> "Depriciable Asset" Then
                        If intShareRate = 0 And Math.Round(dblTotalLTCG10) = 0 Then
                            If Val(strInvest) <> 0 Then
                                AddRowWithData(ComputationTable, strData, stCY, strInvest, "", False)
                            Else
                                AddRowWithData(ComputationTable, strData, stCY, strInvest, "", False)
                            End If
                        Else
                            AddRowWithData(ComputationTable, strData, stCY, strInvest, "", False)
                        End If
                        ' FYOfDate yields a financial-year string compared as text. For AY 2019-20
                        ' and later, purchases before FY 2001-02 are labelled with the 01/04/2001
                        ' valuation date. Otherwise purchases before FY 1981-82 get 01/04/1981.
                        If strAY >= "2019-20" And FYOfDate(PurDatePV) < "2001-02" Then
                            strData = "(Purchased on " & PurDatePV & "; Fair Market value as on 01/04/2001"
                        ElseIf FYOfDate(PurDatePV) < "1981-82" Then
                            strData = "(Purchased on " & PurDatePV & "; Fair Market value as on 01/04/1981"
                        Else
                            strData = "         (Cost as on " & PurDatePV
                        End If
                        ' The purchase amount is appended to the note only for long-term rows not
                        ' charged at 15%.
                        If Flag = True And intRate <> 15 Then
                            strData = strData & " - Rs. " & dblPurPrice.ToString
                        End If
                        AddRowWithData(ComputationTable, strData & ")", "", "", "", False)
                    Else
                        AddRowWithData(ComputationTable, strData, stCY, strInvest, "", False)
                    End If
                End If
                strInvest = ""
                ' Improvements are matched to the asset by its ordinal position, not by a stored
                ' key. Reordering dtCG would therefore attach them to the wrong asset.
                foundrows = dtImp.Select("AssetNo = " & (intIndex + 1).ToString & "", "")
                For Each objRow As DataRow In foundrows
                    If Val(objRow("ImprovementCost")) > 0 Then
                        If Flag = True Then
                            strInvest = "         Indexed "
                        Else
                            strInvest = "         "
                        End If
                        ' Long-term improvements also show the cost and index factor used to reach
                        ' ImprovementCostIndex. Short-term ones show only the financial year.
                        strInvest = strInvest & "Cost of Improvement in " & objRow("ImprovementFY").ToString
                        If Flag = True Then
                            strInvest = strInvest.ToString & " (" & objRow("ImprovementCost").ToString & " X " & objRow("CostRate").ToString & ")"
                        End If
                        AddRowWithData(ComputationTable, strInvest, objRow("ImprovementCostIndex"), "", "", True, False, False, False, True)
                    End If
                Next
                If dblTransfer > 0 Then
                    AddRowWithData(ComputationTable, "         Expenses on Transfer", dblTransfer, "", "", False)
                End If
                ' Subtotal of cost, improvements and transfer expenses. For example, purchase
                ' 100000 plus improvement 20000 plus transfer 5000 gives 125000. Indexed cost
                ' replaces purchase price for long-term rows not charged at 10% that have an
                ' IndexCast.
                If dblTotalImp > 0 Or dblTransfer > 0 Then
                    If Flag = True And intRate <> 10 And dblINDCOA > 0 Then
                        AddRowWithData(ComputationTable, "", "", Math.Round(dblINDCOA + dblTotalImp + dblTransfer), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                    Else
                        AddRowWithData(ComputationTable, "", "", Math.Round(dblPurPrice + dblTotalImp + dblTransfer), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                    End If
                End If
                ' The empty branch suppresses the share line for long-term listed equity. In the
                ' ElseIf, And binds tighter than Or, so the test reads intShareRate > 0 Or
                ' (TotalInvestment > 0 And gain > 0).
                If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund") And Flag = True Then
                ElseIf intShareRate > 0 Or dblTotalLTCG10 > 0 And dblCGAmount > 0 Then
                    If intShareRate <> 0 And dblTotalLTCG10 > 0 Then
                        AddRowWithData(ComputationTable, "(Rs. " & dblCGAmount.ToString & " x " & intShareRate.ToString & " Share)", "", Math.Round(dblCGShare), "", False)
                    End If
                End If
                ' Exemptions are listed only when some amount was invested and the gain is
                ' positive. Each CGInvestment row with this AssetNo prints its section, amount,
                ' period and, for the deposit scheme, the account details.
                If dblTotalLTCG10 > 0 And dblCGAmount > 0 Then
                    AddRowWithData(ComputationTable, "Less: Exemption:", "", "", "", False)
                    foundrows = dtInvestLT.Select("AssetNo=" & (intIndex + 1).ToString & "", "")
                    For Each objRow As DataRow In foundrows
                        strData = ""
                        strData = "         u/s " + objRow("Section") + " - Rs. " + objRow("InvestmentAmount").ToString + " Invested in " + objRow("GainInvestedIn").ToString
                        If intIndex = Val(dtInvestLT.Rows.Count - 1) Then
                            AddRowWithData(ComputationTable, strData, "", Math.Round(objRow("ExemptAmount")).ToString, "", True, False, False, False, True)
                        Else
                            AddRowWithData(ComputationTable, strData, "", Math.Round(objRow("ExemptAmount")).ToString, "", True, False, False, False, True)
                        End If
                        AddRowWithData(ComputationTable, "         (within a period of " + objRow("InvestmentPeriod").ToString + ")")
                        If objRow("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                            AddRowWithData(ComputationTable, "Date of deposit ", objRow("ASDepositDate").ToString)
                            AddRowWithData(ComputationTable, "Account number ", objRow("ASAccountNo").ToString)
                            AddRowWithData(ComputationTable, "IFS code ", objRow("ASIFSCode").ToString)
                        End If
                    Next
                End If
                strData = ""
                If Flag = True Then
                    ' A DTAA amount is shown as a deduction and also subtracted from dblLTCG, so
                    ' the closing long-term figure is net of treaty relief.
                    If Val(dtCG.Rows(intIndex)("DTAAAmount").ToString) > 0 Then
                        AddRowWithData(ComputationTable, "Less : Not taxable as per DTAA ", "", Val(dtCG.Rows(intIndex)("DTAAAmount").ToString), "", False)
                        dblLTCG = dblLTCG - Val(dtCG.Rows(intIndex)("DTAAAmount").ToString)
                    End If
                    strData = "Long Term Capital Gain " & stShareRate
                    stCY = Math.Round(dblLTCG)
                    ' Up to AY 2018-19, a zero long-term gain on listed equity is reported as
                    ' exempt under section 10(38), quoting the gross CapitalGain amount.
                    If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund") And Flag = True And dblLTCG = 0 And strAY <= "2018-19" Then
                        strData = "LTCG on " & strAssetType.ToString & " Rs." & dblCGAmount.ToString & " is  Exempt  u/s 10(38)"
                    End If
                Else
                    strData = "Short Term Capital Gain " & stShareRate
                    stCY = Math.Round(dblTotalSTCG)
                End If
                ' The share marker is added to the closing label only when no investment exemption
                ' applied.
                If intShareRate <> 0 And dblTotalLTCG10 = 0 Then
                    strData = strData & " (" & intShareRate.ToString & " Share)"
                End If
                If dtCG.Rows.Count = 1 Then
                    AddRowWithData(ComputationTable, strData, "", stCY, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                Else
                    AddRowWithData(ComputationTable, strData, "", stCY, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
                End If
            Next
        Else
            ' Worksheet summary. Installment 6 of CGInstallmentBreakup holds the rate-wise totals,
            ' and only its first row is read.
            StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "' and InstallmentNo=6"

            dtInvestLT = New DataTable
            dtInvestLT = GetTable(StrSql)
            If dtInvestLT.Rows.Count > 0 Then
                ' stLossDesc is reused here as a flag. It becomes "1" once any rate-wise amount is
                ' printed, and the worksheet fallback at 428 checks it.
                stLossDesc = ""
                ' Each pass-through total precedes the matching worksheet amount, and the pair is
                ' printed only when the value is nonzero. The 112A and 20% pass-through totals are
                ' printed only when positive.
                If Not dblTotalLTCGPAR = 0 Then
                    AddRowWithData(ComputationTable, "• Pass Through Income in the nature of LTCG @ 10%", dblTotalLTCGPAR.ToString, "", "", False)
                    stLossDesc = "1"
                End If
                If Not Val(dtInvestLT.Rows(0)("LTCG10").ToString) = 0 Then
                    AddRowWithData(ComputationTable, "Long Term Capital Gain @10% as per Capital Gain Worksheet attached", "", Val(dtInvestLT.Rows(0)("LTCG10").ToString), "", True)
                    stLossDesc = "1"
                End If
                If Not dblTotalLTCGPAR125 = 0 Then
                    AddRowWithData(ComputationTable, "• Pass Through Income in the nature of LTCG @ 12.5%", dblTotalLTCGPAR125.ToString, "", "", False)
                    stLossDesc = "1"
                End If
                If dblTotalLTCGPAR112 > 0 Then
                    AddRowWithData(ComputationTable, "• Pass Through Income in the nature of LTCG @ 112A%", dblTotalLTCGPAR112.ToString, "", "", False)
                    stLossDesc = "1"
                End If
                If Not Val(dtInvestLT.Rows(0)("LTCG125").ToString) = 0 Then
                    AddRowWithData(ComputationTable, "Long Term Capital Gain @12.5% as per Capital Gain Worksheet attached", "", Val(dtInvestLT.Rows(0)("LTCG125").ToString), "", True)
                    stLossDesc = "1"
                End If
                If dblTotalLTCGPAR20 > 0 Then
                    AddRowWithData(ComputationTable, "• Pass Through Income in the nature of LTCG @ 20%", dblTotalLTCGPAR20.ToString, "", "", False)
                    stLossDesc = "1"
                End If
                If Not Val(dtInvestLT.Rows(0)("LTCG20")) = 0 Then
                    AddRowWithData(ComputationTable, "Long Term Capital Gain @ 20% as per Capital Gain Worksheet attached", "", Val(dtInvestLT.Rows(0)("LTCG20").ToString), "", True)
                    stLossDesc = "1"
                End If
                If Not dblTotalSTCGPAR15 = 0 Then
                    AddRowWithData(ComputationTable, "• Pass Through Income in the nature of STCG 111A @ 15%%", dblTotalSTCGPAR15.ToString, "", "", False)
                    stLossDesc = "1"
                End If
                If Not Val(dtInvestLT.Rows(0)("STCG10").ToString) = 0 Then
                    AddRowWithData(ComputationTable, "Short Term Capital Gain @ 111A as per Capital Gain Worksheet attached", "", Val(dtInvestLT.Rows(0)("STCG10").ToString), "", True)
                    stLossDesc = "1"
                End If
                If Not dblTotalSTCGPAR20 = 0 Then
                    AddRowWithData(ComputationTable, "• Pass Through Income in the nature of STCG 111A @ 20%", dblTotalSTCGPAR20.ToString, "", "", False)
                    stLossDesc = "1"
                End If
                If Not Val(dtInvestLT.Rows(0)("STCG20").ToString) = 0 Then
                    AddRowWithData(ComputationTable, "Short Term Capital Gain @ 111A as per Capital Gain Worksheet attached", "", Val(dtInvestLT.Rows(0)("STCG20").ToString), "", True)
                    stLossDesc = "1"
                End If
                If Not dblTotalSTCGPARApp = 0 Then
                    AddRowWithData(ComputationTable, "• Pass Through Income in the nature of STCG @ App.rate", dblTotalSTCGPARApp.ToString, "", "", False)
                    stLossDesc = "1"
                End If
                If Not Val(dtInvestLT.Rows(0)("STCG").ToString) = 0 Then
                    AddRowWithData(ComputationTable, "Short Term Capital Gain @ App. Rate as per Capital Gain Worksheet attached", "", Val(dtInvestLT.Rows(0)("STCG").ToString), "", True)
                    stLossDesc = "1"
                End If
                If Not dblTotalSTCGPAR30 = 0 Then
                    AddRowWithData(ComputationTable, "• Pass Through Income in the nature of SLTCG @ 30%", dblTotalSTCGPAR30.ToString, "", "", False)
                    stLossDesc = "1"
                End If
                If Not Val(dtInvestLT.Rows(0)("STCG30").ToString) = 0 Then
                    AddRowWithData(ComputationTable, "Short Term Capital Gain @ 30% as per Capital Gain Worksheet attached", "", Val(dtInvestLT.Rows(0)("STCG30").ToString), "", True)
                    stLossDesc = "1"
                End If
                If Not Val(dtInvestLT.Rows(0)("VDA").ToString) = 0 Then
                    AddRowWithData(ComputationTable, "Virtual Asset u/s 115BBH @ 30% as per Capital Gain Worksheet attached", "", Val(dtInvestLT.Rows(0)("VDA").ToString), "", True)
                    stLossDesc = "1"
                End If
                ' Investment exemptions are listed for the whole year here, not per asset, and
                ' numbered from 1 by intRow.
                StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dtInvest As DataTable = GetTable(StrSql)
                If dtInvest.Rows.Count > 0 Then
                    AddRowWithData(ComputationTable, "Less: Exemption:", "", "", "", True)
                    Dim intRow As Int16 = 0
                    For Each dr As DataRow In dtInvest.Rows
                        strData = ""
                        strData = CStr(intRow + 1).ToString & ". u/s " & dr("Section") & " - Rs. " & dr("InvestmentAmount").ToString & " Invested in " & dr("GainInvestedIn").ToString & " On Investment Date  " & dr("InvestmentDate").ToString & " Exempt Amount Rs.  " + Math.Round(dr("ExemptAmount")).ToString
                        AddRowWithData(ComputationTable, strData, "", "", "", False)
                        ' The claimed exemption is capped at the gain. For example, gain 80000
                        ' with ExemptAmount 100000 prints 80000; a zero gain prints ExemptAmount
                        ' unchanged.
                        If Val(dr("CapitalGain")) > 0 And Val(Math.Round(dr("ExemptAmount"))) > Val(dr("CapitalGain")) Then
                            AddRowWithData(ComputationTable, "Amount of Exemption claimed ", Math.Round(dr("CapitalGain")).ToString, "", "", True, False, True)
                        Else
                            AddRowWithData(ComputationTable, "Amount of Exemption claimed ", Math.Round(dr("ExemptAmount")).ToString, "", "", True, False, True)
                        End If
                        AddRowWithData(ComputationTable, "(within a period of " & dr("InvestmentPeriod").ToString + ")")
                        If dr("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                            AddRowWithData(ComputationTable, "Date of deposit ", dr("ASDepositDate").ToString)
                            AddRowWithData(ComputationTable, "Account number ", dr("ASAccountNo").ToString)
                            AddRowWithData(ComputationTable, "IFS code ", dr("ASIFSCode").ToString)
                        End If
                        intRow = intRow + 1
                    Next
                End If


                ' dtReport and Line are declared outside this method. Line is written into the
                ' Und2 column of the last report row present.
                If dtReport.Rows.Count > 0 Then dtReport.Rows(dtReport.Rows.Count - 1).Item("Und2") = Line
            End If

            ' Up to AY 2018-19, long-term rows with a zero TaxRate are summed as exempt under
            ' section 10(38). dblTransfer is reused as the accumulator and is still zero here,
            ' because the per-asset loop did not run.
            If Not strAY > "2018-19" Then
                For intIndex As Integer = 0 To dtCG.Rows.Count - 1
                    If Trim(dtCG.Rows(intIndex)("CGType").ToString) = "LTCG" And Val(dtCG.Rows(intIndex)("TaxRate").ToString) = 0 Then
                        dblTransfer = dblTransfer + Val(dtCG.Rows(intIndex)("CapitalGain").ToString)
                    End If
                Next
                If dblTransfer > 0 Then
                    AddRowWithData(ComputationTable, "LTCG on Listed Securities/Units Rs." & dblTransfer.ToString & " is  Exempt  u/s 10(38)", "", "", "", False)
                End If
            Else
                ' From AY 2019-20, the fallback line appears only when no rate-wise amount was
                ' printed above. It sums long-term rows charged at 10%.
                If stLossDesc = "" Then
                    For intIndex As Integer = 0 To dtCG.Rows.Count - 1
                        If Trim(dtCG.Rows(intIndex)("CGType").ToString) = "LTCG" And Val(dtCG.Rows(intIndex)("TaxRate").ToString) = 10 Then
                            dblTransfer = dblTransfer + Val(dtCG.Rows(intIndex)("CapitalGain").ToString)
                        End If
                    Next
                    If dblTransfer > 0 Then
                        AddRowWithData(ComputationTable, "Capital Gain as per Capital Gain Worksheet attached Rs." & dblTransfer.ToString & "".ToString, "", "", "", False)
                    End If
                End If
            End If
        End If

        ' dtCG is emptied and dblTransfer reset before the other-income items from CGOther are
        ' appended.
        dtCG.Clear()
        dblTransfer = 0
        ' Each CGOther row can add ignored losses under sections 94(7)/94(8), agricultural land,
        ' government acquisition, buy-back and pre-2019-20 exempt LTCG lines. Only nonzero amounts
        ' print.
        For intIndex As Integer = 0 To dtCGO2.Rows.Count - 1
            If Val(dtCGO2.Rows(intIndex)("us947111A").ToString) > 0 Then
                AddRowWithData(ComputationTable, "• Add : Loss if any to be Ignored u/s 94(7)/94(8) in case STCG 111A ", "", Val(dtCGO2.Rows(intIndex)("us947111A").ToString), "", False)
            End If
            If Val(dtCGO2.Rows(intIndex)("us947Not111A").ToString) > 0 Then
                AddRowWithData(ComputationTable, "• Add : Loss if any to be Ignored u/s 94(7)/94(8) in case STCG Other ", "", Val(dtCGO2.Rows(intIndex)("us947Not111A").ToString), "", False)
            End If
            If Val(dtCGO2.Rows(intIndex)("ExemptAgriculture").ToString) > 0 Then
                AddRowWithData(ComputationTable, "Gain on Transfer of Agriculture Land Rs." & Val(dtCGO2.Rows(intIndex)("ExemptAgriculture").ToString).ToString & " Exempt u/s 2(14)", "", "", "", False)
            End If
            If Val(dtCGO2.Rows(intIndex)("LandAcquired").ToString) > 0 Then
                AddRowWithData(ComputationTable, "Land acquired by Govt. exempt u/s 10(37)  Rs. ", "", Val(dtCGO2.Rows(intIndex)("LandAcquired").ToString), "", False)
            End If
            If Val(dtCGO2.Rows(intIndex)("BuyBackShare").ToString) > 0 Then
                AddRowWithData(ComputationTable, "Income for Listed/Unlisted Shares Buy Back by Company sec 10(34A)  Rs. " + dtCGO2.Rows(intIndex)("BuyBackShare").ToString, "", "", "", False)
            End If
            If Not Val(dtCGO2.Rows(intIndex)("LTCG10").ToString) = 0 And strAY <= "2018-19" Then
                AddRowWithData(ComputationTable, "Long Term Capital Gain on listed securities/units is Exempt u/s 10(38)", "", Val(dtCGO2.Rows(intIndex)("LTCG10").ToString), "", False)
            End If
            ' dblLTCG112A takes the LTCG112A value of the last CGOther row where it is nonzero,
            ' for AY 2019-20 onward.
            If Not Val(dtCGO2.Rows(intIndex)("LTCG112A").ToString) = 0 And strAY >= "2019-20" Then
                dblLTCG112A = Val(dtCGO2.Rows(intIndex)("LTCG112A").ToString)
            End If
        Next
        ' Deemed gains from CGDeemed: LTCG claims print with Year, any other ClaimedFrom value
        ' prints as short-term with PreviousYear.
        StrSql = "Select DeemedCapitalGain,ClaimedFrom,DeductionClaimed,Asset,Year,PreviousYear from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtCGO2.Clear()
        dtCGO2 = New DataTable
        dtCGO2 = GetTable(StrSql)
        For intIndex As Integer = 0 To dtCGO2.Rows.Count - 1
            If dtCGO2.Rows(intIndex)("ClaimedFrom").ToString = "LTCG" Then
                AddRowWithData(ComputationTable, "Deemed Long Term Capital Gain on " & dtCGO2.Rows(intIndex)("Asset").ToString & " u/s" & dtCGO2.Rows(intIndex)("DeductionClaimed").ToString & " for F.Y. " & dtCGO2.Rows(intIndex)("Year").ToString & " Rs. ", "", Val(dtCGO2.Rows(intIndex)("DeemedCapitalGain").ToString), "", False)
            Else
                AddRowWithData(ComputationTable, "Deemed Short Term Capital Gain on " & dtCGO2.Rows(intIndex)("Asset").ToString & " u/s" & dtCGO2.Rows(intIndex)("DeductionClaimed").ToString & " for F.Y. " & dtCGO2.Rows(intIndex)("PreviousYear").ToString & " Rs. ", "", Val(dtCGO2.Rows(intIndex)("DeemedCapitalGain").ToString), "", False)
            End If
        Next
        dtCGO2.Dispose()
        ' The closing line nets long- and short-term results. For example, LTCG −10000 with STCG
        ' 5000 shows a long-term loss carried forward of −10000 and chargeable income of 5000.
        If dtCG.Rows.Count >= 2 Then
            If dblTotalLTCG < 0 Then
                AddRowWithData(ComputationTable, "Long Term Capital Loss to be carried forward ", "", "", dblTotalLTCG, True)
                If dblTotalSTCG1 < 0 Then
                    AddRowWithData(ComputationTable, "Short Term Capital Loss to be carried forward ", "", "", dblTotalSTCG1, True)
                ElseIf dblTotalSTCG1 > 0 Then
                    AddRowWithData(ComputationTable, "Income chargeable under the head 'Capital Gain' ", "", "", dblTotalSTCG1, True)
                End If
            Else
                ' A non-negative combined total is shown as chargeable income. Otherwise a
                ' negative short-term result is shown as a loss to carry forward.
                If dblTotalLTCG + dblTotalSTCG1 >= 0 Then
                    AddRowWithData(ComputationTable, "Income chargeable under the head 'Capital Gain' ", "", "", dblTotalLTCG + dblTotalSTCG1, True)
                ElseIf dblTotalSTCG1 < 0 Then
                    AddRowWithData(ComputationTable, "Short Term Capital Loss to be carried forward ", "", "", dblTotalSTCG1, True)
                    If dblTotalLTCG >= 0 Then
                        AddRowWithData(ComputationTable, "Income chargeable under the head 'Capital Gain' ", "", "", dblTotalSTCG1, True)
                    End If
                End If
            End If
        Else
            Dim dtReturnDate, dtduedate As Date
            ' The masked box shows "  /  /" when empty. In that case both dates keep the Date
            ' default, the comparison at 503 is false, and the total branch runs. Text not in
            ' dd/MM/yyyy form raises and exits through L1.
            If frmTaxDetail.mskReturnDate.Text = "  /  /" Then
            Else
                dtReturnDate = DateTime.ParseExact(frmTaxDetail.mskReturnDate.Text, "dd/MM/yyyy", New CultureInfo("en-US"))
                dtduedate = DateTime.ParseExact(frmTaxDetail.mskDueDate.Text, "dd/MM/yyyy", New CultureInfo("en-US"))
            End If
            ' Remaining losses are carried forward only when the return date is strictly before
            ' the due date. A return filed on the due date itself takes the total branch.
            If (dblTotalAS_LTCG10 > 0 Or dblTotalAS_LTCG20 > 0) And dtReturnDate < dtduedate Then
                If dblTotalAS_LTCG10 > 0 Then
                    AddRowWithData(ComputationTable, "LTCG Losses to be carried forward", "", "", dblTotalAS_LTCG10, True)
                End If
                If dblTotalAS_LTCG20 > 0 Then
                    AddRowWithData(ComputationTable, "STCG Losses to be carried forward", "", "", dblTotalAS_LTCG20, True)
                End If
            Else
                If Not dtCG.Rows.Count = 1 Then
                    ' Negative long-term gain counts as zero in the total. For example, LTCG
                    ' −5000, STCG 8000 and VDA LTCG 2000 give 0 + 8000 + 2000 = 10000.
                    AddRowWithData(ComputationTable, "Total Capital Gain:", "", "", IIf(dblTotalLTCG < 0, 0, dblTotalLTCG) + dblTotalSTCG1 + dblTotalLTCGVDA + dblTotalSTCGVDA, True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True)
                End If
            End If
        End If
' Normal exit point, and also the target of Resume after an error is handled.
L0:
        Exit Sub
' Logs the error under this routine's name and reports it. Resume L0 then clears the error state
' and leaves the sub.
L1:     ClsError.LogError("clsSTIncWord - STIncomeCGAY2025()") : ClsError.ReportErrors()
        Resume L0
    End Sub
#End Region
End Class
