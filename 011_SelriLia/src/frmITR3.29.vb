' Fills the capital-gains schedule grids of the frmITR3 form from database tables for the current
' intAssesseeNo and strAY, which must be set before the call. FillScheduleCG reads each
' capitalGain row in RowId order and scales its amounts by the owner's share. It sorts the row
' into a short-term or long-term group using CGType, AssetType, TaxRate, IndexCastRate and the
' stored valuation, and adds to that group's totals. The totals go to fixed cells of sprSTCG and
' sprLTCG. Row numbers of rows with investment are kept as comma lists and used to pull matching
' CGInvestment rows into the deduction grids. It then copies installment breakups, the full
' investment list and deemed gains into their grids.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds everything from the database on each call and mostly overwrites fixed cells. Column
    ''' 1 of sprSetOffCY is added to rather than replaced, so that grid should start empty. Each
    ''' capitalGain row is classified once; after the loop only the accumulated totals and
    ''' asset-number lists drive the output.
    ''' </summary>
    Private Sub FillScheduleCG()
        ' Any runtime error, such as a failed CDbl or a DBNull cast, jumps to ERR_Renamed, which
        ' reports and logs it and then leaves; cells already written keep their new values.
        On Error GoTo ERR_Renamed

        ' dt is reused for the capitalGain rows, then the installment breakup, then the deemed
        ' gains.
        Dim dt As New DataTable
        Dim Investment, TransferExpences, Improvement, IndexCost, shareOfAsset, CGBasedAmt, SalePrice, ValuationForStamp, PVOA As Double
        Dim AssetType, CGType As String
        Dim rowNo As Integer
        ' Holds the row's TaxRate as text after Val; the short-term listed test turns it back into
        ' a number with CDbl.
        Dim TaxRate As String = 0
        ' These strings collect comma-separated 1-based capitalGain row numbers (index + 1) of
        ' rows with positive Investment, for example "1,3" for the first and third rows; they
        ' become DataTable.Select filters of the form AssetNo in (1,3) against CGInvestment.
        Dim AssetNoSTCG10 As String = ""
        Dim AssetNoOtherSTCG15 As String = ""
        Dim AssetNoListedSTCG10Non As String = ""
        Dim AssetNoLTCG20 As String = ""
        Dim AssetNoListedSTCG20 As String = ""
        Dim AssetNoSTCG20BondsDebentures As String = ""

        Dim totPVOA As Double
        ' Each group below keeps its own totals of sale value, valuation or cost, improvement,
        ' transfer expenses and investment, and each group is written to its own block of the
        ' schedule grids.
        Dim totalGain15, TotalExp15, totImp15, totTE15 As Double
        Dim TaxOn70Grid, Exp70Grid, totalPurchasePrice, totIMP, totTE, totIC As Double
        Dim tot70GridEI, tot70GridTotalGrid, tot70GridPurchasePrice, tot70GridImp, tot70GridTotExp, tot70GridIC As Double
        Dim TotGainListed, TotValListed, TotExpListed, TotImpListed, TotTEListed, totIcListed As Double
        Dim TotalGain20, TotalExp20, totExpIndex20, totIMP20, totTE20, totIC20 As Double
        Dim OtherTotalGain20, OtherTotExp20, OtherTotIndex20, OtherTotImp20, OtherTotTE20, OtherTotIC20 As Double
        Dim BondsTotalGain, BondsTotalExp, BondsPurchasePrice, BondsImp, BondsTE, BondsIC As Double
        Dim blnListedValued As Boolean
        ' Reused for each DataTable.Select result on the investment rows.
        Dim dr() As DataRow

        ' For a non-resident, only the first CGDTAA row, if any, fills row 0 of sprDeduct8, with
        ' the fixed code "B8" in column 4; the btnLTCG8 click handler is then run directly with no
        ' sender or event arguments.
        If cboResStatus.Text = "Non-Resident" Then
            Strsql = "select * from CGDTAA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dt1 = New DataTable
            dt1 = Connect.GetTable(Strsql)
            rowNo = 0
            If dt1.Rows.Count > 0 Then
                sprDeduct8_Sheet1.Cells(rowNo, 0).Text = dt1.Rows(0)("CountryName").ToString
                sprDeduct8_Sheet1.Cells(rowNo, 1).Text = dt1.Rows(0)("CountryCode").ToString
                sprDeduct8_Sheet1.Cells(rowNo, 2).Text = dt1.Rows(0)("DTAAArticle").ToString
                sprDeduct8_Sheet1.Cells(rowNo, 3).Text = dt1.Rows(0)("TRCObtained").ToString
                sprDeduct8_Sheet1.Cells(rowNo, 4).Text = "B8"
                sprDeduct8_Sheet1.Cells(rowNo, 5).Text = Val(dt1.Rows(0)("DTAAAmount").ToString)
                rowNo = rowNo + 1
            End If
            btnLTCG8_Click(Nothing, Nothing)
        End If

        ' The RowId order matters: the row index + 1 recorded below is what gets matched against
        ' CGInvestment.AssetNo.
        Strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowId"
        dt = Connect.GetTable(Strsql)

        ' With no capitalGain rows every total stays 0, and those zeros are still written to the
        ' grids below.
        If dt.Rows.Count > 0 Then
            For rowNo = 0 To dt.Rows.Count - 1
                ' Reset per row so that a value from the previous asset cannot carry over when a
                ' column is read in the other branch.
                shareOfAsset = 0
                CGBasedAmt = 0
                SalePrice = 0
                Improvement = 0
                ValuationForStamp = 0
                TransferExpences = 0
                Investment = 0

                ' Assigning a DBNull AssetType to a String raises an error. So does CDbl on an
                ' empty or non-numeric ShareOfAsset or CapitalGainShares, whereas Val reads such
                ' text as 0.
                AssetType = dt.Rows(rowNo)("AssetType")
                shareOfAsset = CDbl(dt.Rows(rowNo)("ShareOfAsset").ToString)
                CGBasedAmt = CDbl(dt.Rows(rowNo)("CapitalGainShares").ToString)
                TaxRate = Val(dt.Rows(rowNo)("TaxRate").ToString)

                ' A positive share scales and rounds sale price, valuation, purchase price,
                ' indexed cost and transfer expenses; for example a sale price of 1,000,000 with
                ' share 0.5 becomes 500,000. A share of zero or less uses the stored amounts
                ' unscaled.
                If shareOfAsset > 0 Then
                    SalePrice = Math.Round(Val(dt.Rows(rowNo)("SalePrice").ToString) * shareOfAsset)
                    ValuationForStamp = Val(Math.Round(Val(dt.Rows(rowNo)("ValuationForStamp").ToString) * shareOfAsset))
                    ' A result of -1 is treated as no valuation.
                    If ValuationForStamp = -1 Then
                        ValuationForStamp = 0
                    End If
                    ' In the shared-asset branch the valuation is raised to at least the sale
                    ' price. For example, sale 500,000 and valuation 400,000 give a valuation of
                    ' 500,000, so the property test max(sale, valuation) then picks the valuation.
                    If ValuationForStamp <= SalePrice Then
                        ValuationForStamp = SalePrice
                    End If
                    PVOA = Val(Math.Round(Val(dt.Rows(rowNo)("PurchasePrice").ToString) * shareOfAsset))
                    IndexCost = Val(Math.Round(Val(dt.Rows(rowNo)("IndexCast").ToString) * shareOfAsset))
                    TransferExpences = Val(Math.Round(Val(dt.Rows(rowNo)("TransferExpences").ToString) * shareOfAsset))
                Else
                    SalePrice = Math.Round(Val(dt.Rows(rowNo)("SalePrice").ToString))
                    ValuationForStamp = Math.Round(Val(dt.Rows(rowNo)("ValuationForStamp").ToString))
                    If ValuationForStamp = -1 Then
                        ValuationForStamp = 0
                    End If
                    PVOA = Math.Round(Val(dt.Rows(rowNo)("PurchasePrice").ToString))
                    IndexCost = Math.Round(Val(dt.Rows(rowNo)("IndexCast").ToString))
                    TransferExpences = Val(dt.Rows(rowNo)("TransferExpences").ToString)
                End If

                ' Improvement follows the same share rule as the other amounts.
                If shareOfAsset > 0 Then
                    Improvement = Math.Round(Val(dt.Rows(rowNo)("TotalImprovement").ToString) * shareOfAsset)
                Else
                    Improvement = Math.Round(Val(dt.Rows(rowNo)("TotalImprovement").ToString))
                End If
                ' Investment is never scaled by the share; it adds to the group's investment total
                ' and decides whether the row number is recorded.
                Investment = Math.Round(Val(dt.Rows(rowNo)("TotalInvestment").ToString))

                ' Rows with an empty AssetType add to no total and record no row number.
                Select Case AssetType
                    Case ""
                    Case Else
                        CGType = Trim(dt.Rows(rowNo)("CGType").ToString)
                        ' Short-term rows form four groups: depreciable assets, listed items with
                        ' TaxRate 15, immovable property, and all other assets.
                        If CGType = "STCG" Then
                            If AssetType = "Depriciable Asset" Then
                                If shareOfAsset > 0 Then
                                    ' Depreciable assets add only their rounded CapitalGainShares
                                    ' amount, to totPVOA.
                                    totPVOA = totPVOA + Math.Round(CGBasedAmt)
                                Else
                                    totPVOA = totPVOA + Math.Round(CGBasedAmt)
                                End If
                            Else
                                ' Listed types count here only when TaxRate equals 15. The same
                                ' types at any other rate fail the property test next and land in
                                ' the other short-term group.
                                If (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" _
                                 Or AssetType = "STCG111A@15 Manually" Or AssetType = "STCG111A@15 (Specify)" _
                                 Or AssetType = "STCG111A @ 15% (Specify)" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund" Or AssetType = "Units of Debts Oriented Mutual Fund") _
                                 And CDbl(TaxRate) = 15 Then
                                    totalGain15 = totalGain15 + SalePrice
                                    TotalExp15 = TotalExp15 + PVOA
                                    totImp15 = totImp15 + Improvement
                                    totTE15 = totTE15 + TransferExpences
                                Else
                                    ' Immovable property keeps two running figures, TaxOn70Grid
                                    ' and Exp70Grid, plus cost, improvement, transfer and
                                    ' investment totals.
                                    If (AssetType = "Agricultural Land" OrElse AssetType = "Residential Property" OrElse AssetType = "Land" _
                                      OrElse AssetType = "Plot" OrElse AssetType = "Shop" OrElse AssetType = "Building") Then

                                        ' While TaxOn70Grid is still zero, the row's sale price
                                        ' and valuation seed the totals. After that, the larger
                                        ' running total is carried and the larger of sale and
                                        ' valuation is added. Example: row one with sale 100 and
                                        ' valuation 120 gives 100 and 120. Row two with sale 200
                                        ' and valuation 150 gives max(100,120)+200 = 320 and
                                        ' 120+150 = 270. The grid then shows max(320,270) = 320.
                                        If TaxOn70Grid = 0 Then
                                            TaxOn70Grid = TaxOn70Grid + SalePrice
                                            Exp70Grid = Exp70Grid + ValuationForStamp
                                        Else
                                            TaxOn70Grid = If(TaxOn70Grid > Exp70Grid, TaxOn70Grid, Exp70Grid)
                                            TaxOn70Grid = TaxOn70Grid + If(SalePrice > ValuationForStamp, SalePrice, ValuationForStamp)
                                            Exp70Grid = Exp70Grid + ValuationForStamp
                                        End If
                                        totalPurchasePrice = totalPurchasePrice + PVOA
                                        totIMP = totIMP + Improvement
                                        totTE = totTE + TransferExpences
                                        totIC = totIC + Investment
                                        If Investment > 0 Then
                                            If AssetNoSTCG10 = "" Then
                                                AssetNoSTCG10 = (rowNo + 1).ToString
                                            Else
                                                AssetNoSTCG10 = Trim(AssetNoSTCG10.ToString) & "," & (rowNo + 1).ToString
                                            End If
                                        End If
                                    Else
                                        ' Other short-term assets add sale price and valuation to
                                        ' separate totals, without the running maximum.
                                        tot70GridEI = tot70GridEI + SalePrice
                                        tot70GridTotalGrid = tot70GridTotalGrid + ValuationForStamp
                                        tot70GridPurchasePrice = tot70GridPurchasePrice + PVOA
                                        tot70GridImp = tot70GridImp + Improvement
                                        tot70GridTotExp = tot70GridTotExp + TransferExpences
                                        tot70GridIC = tot70GridIC + Investment
                                        If Investment > 0 Then
                                            AssetNoOtherSTCG15 = Trim(AssetNoOtherSTCG15.ToString) & "," & (rowNo + 1).ToString
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' Long-term rows: a listed security, unit or mutual fund whose stored
                            ' valuation rounds to non-zero is flagged, which keeps it out of the
                            ' indexed path.
                            blnListedValued = False
                            If (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" _
                             Or AssetType = "Units of UTI or Equity Oriented Mutual Fund" Or AssetType = "Units of Debts Oriented Mutual Fund") _
                             And Math.Round(Val(dt.Rows(rowNo)("ValuationForStamp").ToString)) <> 0 Then
                                blnListedValued = True
                            End If

                            ' Indexed path: a non-zero IndexCastRate on a row that was not flagged
                            ' above. Property, debt fund units and all other assets each add
                            ' IndexCost as their cost.
                            If Val(dt.Rows(rowNo)("IndexCastRate").ToString) <> 0 And Not blnListedValued Then
                                Select Case AssetType
                                    Case "Agricultural Land", "Residential Property", "Land", "Plot", "Shop", "Building"
                                        ' Same seeding and carried maximum as TaxOn70Grid and
                                        ' Exp70Grid, applied to the long-term property totals.
                                        If TotalGain20 = 0 Then
                                            TotalGain20 = TotalGain20 + SalePrice
                                            TotalExp20 = TotalExp20 + ValuationForStamp
                                        Else
                                            TotalGain20 = If(TotalGain20 > TotalExp20, TotalGain20, TotalExp20)
                                            TotalGain20 = TotalGain20 + If(SalePrice > ValuationForStamp, SalePrice, ValuationForStamp)
                                            TotalExp20 = TotalExp20 + ValuationForStamp
                                        End If
                                        totExpIndex20 = totExpIndex20 + IndexCost
                                        totIMP20 = totIMP20 + Improvement
                                        totTE20 = totTE20 + TransferExpences
                                        totIC20 = totIC20 + Investment
                                        If Investment > 0 Then
                                            If AssetNoLTCG20 = "" Then
                                                AssetNoLTCG20 = (rowNo + 1).ToString
                                            Else
                                                AssetNoLTCG20 = Trim(AssetNoLTCG20.ToString) & "," & (rowNo + 1).ToString
                                            End If
                                        End If
                                    ' Debt mutual fund units join the other-assets totals only
                                    ' when their stored valuation is exactly zero; otherwise the
                                    ' row adds to nothing here.
                                    Case "Units of Debts Oriented Mutual Fund"
                                        If Val(dt.Rows(rowNo)("ValuationForStamp").ToString) = 0 Then
                                            OtherTotalGain20 = OtherTotalGain20 + SalePrice
                                            OtherTotExp20 = OtherTotExp20 + ValuationForStamp
                                            OtherTotIndex20 = OtherTotIndex20 + IndexCost
                                            OtherTotImp20 = OtherTotImp20 + Improvement
                                            OtherTotTE20 = OtherTotTE20 + TransferExpences
                                            OtherTotIC20 = OtherTotIC20 + Investment
                                            If Investment > 0 Then
                                                If AssetNoListedSTCG20 = "" Then
                                                    AssetNoListedSTCG20 = (rowNo + 1).ToString
                                                Else
                                                    AssetNoListedSTCG20 = Trim(AssetNoListedSTCG20.ToString) & "," & (rowNo + 1).ToString
                                                End If
                                            End If
                                        End If
                                    ' All remaining indexed assets join the other-assets totals
                                    ' and share the AssetNoListedSTCG20 list.
                                    Case Else
                                        OtherTotalGain20 = OtherTotalGain20 + SalePrice
                                        OtherTotExp20 = OtherTotExp20 + ValuationForStamp
                                        OtherTotIndex20 = OtherTotIndex20 + IndexCost
                                        OtherTotImp20 = OtherTotImp20 + Improvement
                                        OtherTotTE20 = OtherTotTE20 + TransferExpences
                                        OtherTotIC20 = OtherTotIC20 + Investment
                                        If Investment > 0 Then
                                            If AssetNoListedSTCG20 = "" Then
                                                AssetNoListedSTCG20 = (rowNo + 1).ToString
                                            Else
                                                AssetNoListedSTCG20 = Trim(AssetNoListedSTCG20.ToString) & "," & (rowNo + 1).ToString
                                            End If
                                        End If
                                End Select
                            Else
                                ' Non-indexed path. The manual and specify entries join the
                                ' other-assets totals but put PVOA in the slot that indexed rows
                                ' fill with IndexCost.
                                If AssetType = "LTCG@20 Manually" Or AssetType = "LTCG@20 (Specify)" Or AssetType = "LTCG @ 20% (Specify)" Then
                                    OtherTotalGain20 = OtherTotalGain20 + SalePrice
                                    OtherTotExp20 = OtherTotExp20 + ValuationForStamp
                                    OtherTotIndex20 = OtherTotIndex20 + PVOA
                                    OtherTotImp20 = OtherTotImp20 + Improvement
                                    OtherTotTE20 = OtherTotTE20 + TransferExpences
                                    OtherTotIC20 = OtherTotIC20 + Investment
                                    If Investment > 0 Then
                                        If AssetNoListedSTCG20 = "" Then
                                            AssetNoListedSTCG20 = (rowNo + 1).ToString
                                        Else
                                            AssetNoListedSTCG20 = Trim(AssetNoListedSTCG20.ToString) & "," & (rowNo + 1).ToString
                                        End If
                                    End If
                                ElseIf AssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                    ' Bonds and debentures have their own totals and their own
                                    ' asset-number list, which is later split by section.
                                    BondsTotalGain = BondsTotalGain + SalePrice
                                    BondsTotalExp = BondsTotalExp + ValuationForStamp
                                    BondsPurchasePrice = BondsPurchasePrice + PVOA
                                    BondsImp = BondsImp + Improvement
                                    BondsTE = BondsTE + TransferExpences
                                    BondsIC = BondsIC + Investment
                                    If Investment > 0 Then
                                        If AssetNoSTCG20BondsDebentures = "" Then
                                            AssetNoSTCG20BondsDebentures = (rowNo + 1).ToString
                                        Else
                                            AssetNoSTCG20BondsDebentures = Trim(AssetNoSTCG20BondsDebentures.ToString) & "," & (rowNo + 1).ToString
                                        End If
                                    End If
                                ElseIf Not blnListedValued Then
                                    ' Listed shares, units or equity funds with zero valuation
                                    ' join the other-assets group using purchase price. Debt fund
                                    ' units and any other asset without an index rate fall through
                                    ' to the listed totals below.
                                    If (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" _
                                     Or AssetType = "Units of UTI or Equity Oriented Mutual Fund") _
                                     And Math.Round(Val(dt.Rows(rowNo)("ValuationForStamp").ToString)) = 0 Then
                                        OtherTotalGain20 = OtherTotalGain20 + SalePrice
                                        OtherTotExp20 = OtherTotExp20 + ValuationForStamp
                                        OtherTotIndex20 = OtherTotIndex20 + PVOA
                                        OtherTotImp20 = OtherTotImp20 + Improvement
                                        OtherTotTE20 = OtherTotTE20 + TransferExpences
                                        OtherTotIC20 = OtherTotIC20 + Investment
                                        If Investment > 0 Then
                                            If AssetNoListedSTCG20 = "" Then
                                                AssetNoListedSTCG20 = (rowNo + 1).ToString
                                            Else
                                                AssetNoListedSTCG20 = Trim(AssetNoListedSTCG20.ToString) & "," & (rowNo + 1).ToString
                                            End If
                                        End If
                                    Else
                                        ' These listed totals are written later to the
                                        ' non-resident or the resident block, depending on
                                        ' cboResStatus.
                                        TotGainListed = TotGainListed + SalePrice
                                        TotValListed = TotValListed + ValuationForStamp
                                        TotExpListed = TotExpListed + PVOA
                                        TotImpListed = TotImpListed + Improvement
                                        TotTEListed = TotTEListed + TransferExpences
                                        totIcListed = totIcListed + Investment
                                        If Investment > 0 Then
                                            If AssetNoListedSTCG10Non = "" Then
                                                AssetNoListedSTCG10Non = (rowNo + 1).ToString
                                            Else
                                                AssetNoListedSTCG10Non = Trim(AssetNoListedSTCG10Non.ToString) & "," & (rowNo + 1).ToString
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                End Select
            Next
        End If

        ' Row 4 shows the larger of the two short-term property running totals.
        sprSTCG_Sheet1.Cells(2, 4).Value = TaxOn70Grid
        sprSTCG_Sheet1.Cells(3, 4).Value = Exp70Grid
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(TaxOn70Grid > Exp70Grid, TaxOn70Grid, Exp70Grid)
        sprSTCG_Sheet1.Cells(6, 4).Value = totalPurchasePrice
        sprSTCG_Sheet1.Cells(7, 4).Value = totIMP
        sprSTCG_Sheet1.Cells(8, 4).Value = totTE
        sprSTCG_Sheet1.Cells(11, 4).Value = totIC

        Dim dtInv As New DataTable
        ' CGInvestment is read here only when some short-term property row had investment. Matched
        ' rows fill sprDeduct1 from row 0, adding a row whenever the next index reaches RowCount.
        If totIC > 0 Then
            Strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' "
            dtInv = Connect.GetTable(Strsql)
            If totIC20 > 0 Then
                rowNo = 0
                dr = dtInv.Select("AssetNo in (" & AssetNoSTCG10 & ")")
                For Each row As DataRow In dr
                    If rowNo >= sprDeduct1_Sheet1.RowCount Then
                        sprDeduct1_Sheet1.RowCount += 1
                    End If
                    sprDeduct1_Sheet1.Cells(rowNo, 0).Text = row.Item("Section").ToString
                    sprDeduct1_Sheet1.Cells(rowNo, 1).Text = row.Item("ExemptAmount").ToString
                    rowNo = rowNo + 1
                Next
            End If
            ' Called only after the deduction rows are written, so the grid already holds them.
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        End If
        ' Fixed label, written whether or not any listed row exists.
        sprSTCG_Sheet1.Cells(13, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(14, 4).Value = totalGain15
        sprSTCG_Sheet1.Cells(16, 4).Value = TotalExp15
        sprSTCG_Sheet1.Cells(17, 4).Value = totImp15
        sprSTCG_Sheet1.Cells(18, 4).Value = totTE15

        ' The other short-term group writes sale price, cost, improvement and transfer expenses
        ' but not its valuation or investment totals.
        sprSTCG_Sheet1.Cells(38, 4).Value = tot70GridEI
        sprSTCG_Sheet1.Cells(40, 4).Value = tot70GridPurchasePrice
        sprSTCG_Sheet1.Cells(41, 4).Value = tot70GridImp
        sprSTCG_Sheet1.Cells(42, 4).Value = tot70GridTotExp

        ' The long-term property block mirrors the short-term one: sale running total, valuation
        ' total and their maximum in row 4, then indexed cost, improvement and transfer expenses.
        sprLTCG_Sheet1.Cells(2, 4).Value = TotalGain20
        sprLTCG_Sheet1.Cells(3, 4).Value = TotalExp20
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(TotalGain20 > TotalExp20, TotalGain20, TotalExp20)
        sprLTCG_Sheet1.Cells(6, 4).Value = totExpIndex20
        sprLTCG_Sheet1.Cells(7, 4).Value = totIMP20
        sprLTCG_Sheet1.Cells(8, 4).Value = totTE20

        If totIC20 > 0 Then
            sprDeduct1_Sheet1.Cells(0, 1).Text = totIC20
        End If
        ' Queried again unconditionally so dtInv holds every investment row even when totIC was
        ' zero; the bond, other-asset and listed lookups and the full list below all read it.
        Strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtInv = Connect.GetTable(Strsql)

        If totIC20 > 0 Then
            rowNo = 0
            dr = dtInv.Select("AssetNo in (" & AssetNoLTCG20 & ")")
            For Each row As DataRow In dr
                ' Grows the grid one step earlier than the short-term loop, so a spare row stays
                ' after the last one written.
                If rowNo >= sprDeduct1_Sheet1.RowCount - 1 Then
                    sprDeduct1_Sheet1.RowCount += 1
                End If
                sprDeduct1_Sheet1.Cells(rowNo, 0).Text = row.Item("Section").ToString
                sprDeduct1_Sheet1.Cells(rowNo, 1).Text = row.Item("ExemptAmount").ToString
                rowNo = rowNo + 1
            Next
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        End If

        sprLTCG_Sheet1.Cells(14, 4).Value = BondsTotalGain
        sprLTCG_Sheet1.Cells(16, 4).Value = BondsPurchasePrice
        sprLTCG_Sheet1.Cells(17, 4).Value = BondsImp
        sprLTCG_Sheet1.Cells(18, 4).Value = BondsTE

        Dim totIC2, totIC21 As Double
        totIC2 = 0
        totIC21 = 0
        rowNo = 0
        ' BondsIC > 0 means at least one bond row had positive Investment, so
        ' AssetNoSTCG20BondsDebentures is non-empty and the filter is valid. Exempt amounts are
        ' split between section "54EC" and every other section.
        If BondsIC > 0 Then
            dr = dtInv.Select("AssetNo in (" & AssetNoSTCG20BondsDebentures & ")")
            For Each row As DataRow In dr
                If row.Item("Section").ToString = "54EC" Then
                    totIC21 = totIC21 + Val(row.Item("ExemptAmount").ToString)
                Else
                    totIC2 = totIC2 + Val(row.Item("ExemptAmount").ToString)
                End If
            Next
        End If
        ' The 54EC sum takes row 0, and the remainder is labelled 54F in the next row, or in row 0
        ' when there is no 54EC amount. Example: 54EC 50,000, 54F 20,000 and another section
        ' 10,000 give row 0 = 54EC 50,000 and row 1 = 54F 30,000.
        If totIC21 > 0 Then
            sprDeduct2_Sheet1.Cells(rowNo, 0).Text = "54EC"
            sprDeduct2_Sheet1.Cells(rowNo, 1).Text = totIC21

            rowNo = rowNo + 1
        End If

        If totIC2 > 0 Then
            sprDeduct2_Sheet1.Cells(rowNo, 0).Text = "54F"
            sprDeduct2_Sheet1.Cells(rowNo, 1).Text = totIC2

            rowNo = rowNo + 1
        End If
        ' Runs even when both sums are zero.
        SetTotalDeduction(sprDeduct2_Sheet1, 21, 4)

        sprLTCG_Sheet1.Cells(57, 4).Value = OtherTotalGain20
        sprLTCG_Sheet1.Cells(59, 4).Value = OtherTotIndex20
        sprLTCG_Sheet1.Cells(60, 4).Value = OtherTotImp20
        sprLTCG_Sheet1.Cells(61, 4).Value = OtherTotTE20

        ' Counters are reset so the other-assets split starts again at row 0 of sprDeduct6.
        totIC2 = 0
        totIC21 = 0
        rowNo = 0

        ' The same 54EC-versus-rest split as for bonds, over the rows in AssetNoListedSTCG20;
        ' OtherTotIC20 > 0 likewise guarantees that list is non-empty.
        If OtherTotIC20 > 0 Then
            dr = dtInv.Select("AssetNo in (" & AssetNoListedSTCG20 & ")")
            For Each row As DataRow In dr
                If row.Item("Section").ToString = "54EC" Then
                    totIC21 = totIC21 + Val(row.Item("ExemptAmount").ToString)
                Else
                    totIC2 = totIC2 + Val(row.Item("ExemptAmount").ToString)
                End If
            Next
        End If
        If totIC21 > 0 Then
            sprDeduct6_Sheet1.Cells(rowNo, 0).Text = "54EC"
            sprDeduct6_Sheet1.Cells(rowNo, 1).Text = totIC21

            rowNo = rowNo + 1
        End If

        If totIC2 > 0 Then
            sprDeduct6_Sheet1.Cells(rowNo, 0).Text = "54F"
            sprDeduct6_Sheet1.Cells(rowNo, 1).Text = totIC2

            rowNo = rowNo + 1
        End If
        SetTotalDeduction(sprDeduct6_Sheet1, 64, 4)

        ' Non-resident listed totals go to rows 38 to 43 of sprLTCG and to sprDeduct51; resident
        ' ones go to rows 23 to 28 and to sprDeduct31. Neither loop changes its grid's RowCount.
        If cboResStatus.Text = "Non-Resident" Then
            sprLTCG_Sheet1.Cells(38, 4).Value = "21ciii"
            sprLTCG_Sheet1.Cells(39, 4).Value = TotGainListed
            sprLTCG_Sheet1.Cells(41, 4).Value = TotExpListed
            sprLTCG_Sheet1.Cells(42, 4).Value = TotImpListed
            sprLTCG_Sheet1.Cells(43, 4).Value = TotTEListed
            If totIcListed > 0 Then
                rowNo = 0
                dr = dtInv.Select("AssetNo in (" & AssetNoListedSTCG10Non & ")")
                For Each row As DataRow In dr
                    sprDeduct51_Sheet1.Cells(rowNo, 0).Text = row.Item("Section").ToString
                    sprDeduct51_Sheet1.Cells(rowNo, 1).Text = row.Item("ExemptAmount").ToString
                    rowNo = rowNo + 1
                Next
            End If

            SetTotalDeduction(sprDeduct51_Sheet1, 46, 4)

        Else

            ' Fixed description text is written into the cell whether or not listed totals are
            ' zero.
            sprLTCG_Sheet1.Cells(23, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without"
            sprLTCG_Sheet1.Cells(24, 4).Value = TotGainListed
            sprLTCG_Sheet1.Cells(26, 4).Value = TotExpListed
            sprLTCG_Sheet1.Cells(27, 4).Value = TotImpListed
            sprLTCG_Sheet1.Cells(28, 4).Value = TotTEListed
            If totIcListed > 0 Then
                rowNo = 0
                dr = dtInv.Select("AssetNo in (" & AssetNoListedSTCG10Non & ")")

                For Each row As DataRow In dr
                    sprDeduct31_Sheet1.Cells(rowNo, 0).Text = row.Item("Section").ToString
                    sprDeduct31_Sheet1.Cells(rowNo, 1).Text = row.Item("ExemptAmount").ToString
                    rowNo = rowNo + 1
                Next
            End If
            SetTotalDeduction(sprDeduct31_Sheet1, 31, 4)

        End If

        ' Installment amounts come in InstallmentNo order; a negative value is shown as 0.
        Strsql = "select STCG10,STCG30,STCG,LTCG10,LTCG20 from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"

        dt = New DataTable
        dt = Connect.GetTable(Strsql)
        Dim i As Short
        i = 1

        ' strAY is compared as text, which orders correctly for the fixed YYYY-YY form; for
        ' example "2018-19" >= "2017-18".
        Select Case strAY
            Case Is >= "2017-18"
                ' From 2017-18, each of up to five installments fills its own column, 1 to 5, of
                ' sprSetOffCY17; any further rows are ignored.
                For rowNo = 0 To dt.Rows.Count - 1
                    If rowNo >= 5 Then
                        Exit For
                    End If
                    sprSetOffCY17_Sheet1.Cells(0, i).Text = IIf(Val(dt.Rows(rowNo)("STCG10").ToString) < 0, 0, Val(dt.Rows(rowNo)("STCG10").ToString))
                    sprSetOffCY17_Sheet1.Cells(1, i).Text = IIf(Val(dt.Rows(rowNo)("STCG30").ToString) < 0, 0, Val(dt.Rows(rowNo)("STCG30").ToString))
                    sprSetOffCY17_Sheet1.Cells(2, i).Text = IIf(Val(dt.Rows(rowNo)("STCG").ToString) < 0, 0, Val(dt.Rows(rowNo)("STCG").ToString))
                    sprSetOffCY17_Sheet1.Cells(3, i).Text = IIf(Val(dt.Rows(rowNo)("LTCG10").ToString) < 0, 0, Val(dt.Rows(rowNo)("LTCG10").ToString))
                    sprSetOffCY17_Sheet1.Cells(4, i).Text = IIf(Val(dt.Rows(rowNo)("LTCG20").ToString) < 0, 0, Val(dt.Rows(rowNo)("LTCG20").ToString))

                    i = i + 1
                Next
            Case Else
                For rowNo = 0 To dt.Rows.Count - 1
                    ' Earlier years merge the first two installments into column 1, adding to
                    ' whatever that column already holds. Installments three to five go to columns
                    ' 2 to 4, and the rest are dropped. Example: four rows put rows 0 and 1
                    ' together in column 1, row 2 in column 2 and row 3 in column 3.
                    If rowNo = 0 Or rowNo = 1 Then
                        i = 1
                        sprSetOffCY_Sheet1.Cells(0, i).Value = Val(sprSetOffCY_Sheet1.Cells(0, i).Value) + IIf(Val(dt.Rows(rowNo)("STCG10").ToString) < 0, 0, Val(dt.Rows(rowNo)("STCG10").ToString))
                        sprSetOffCY_Sheet1.Cells(1, i).Value = Val(sprSetOffCY_Sheet1.Cells(1, i).Value) + IIf(Val(dt.Rows(rowNo)("STCG30").ToString) < 0, 0, Val(dt.Rows(rowNo)("STCG30").ToString))
                        sprSetOffCY_Sheet1.Cells(2, i).Value = Val(sprSetOffCY_Sheet1.Cells(2, i).Value) + IIf(Val(dt.Rows(rowNo)("STCG").ToString) < 0, 0, Val(dt.Rows(rowNo)("STCG").ToString))
                        sprSetOffCY_Sheet1.Cells(3, i).Value = Val(sprSetOffCY_Sheet1.Cells(3, i).Value) + IIf(Val(dt.Rows(rowNo)("LTCG10").ToString) < 0, 0, Val(dt.Rows(rowNo)("LTCG10").ToString))
                        sprSetOffCY_Sheet1.Cells(4, i).Value = Val(sprSetOffCY_Sheet1.Cells(4, i).Value) + IIf(Val(dt.Rows(rowNo)("LTCG20").ToString) < 0, 0, Val(dt.Rows(rowNo)("LTCG20").ToString))

                    Else
                        ' i is advanced before the limit check, so rowNo 2 writes column 2 and
                        ' rowNo 5 exits without writing.
                        i = i + 1
                        If rowNo >= 5 Then
                            Exit For
                        End If
                        sprSetOffCY_Sheet1.Cells(0, i).Text = IIf(Val(dt.Rows(rowNo)("STCG10").ToString) < 0, 0, Val(dt.Rows(rowNo)("STCG10").ToString))
                        sprSetOffCY_Sheet1.Cells(1, i).Text = IIf(Val(dt.Rows(rowNo)("STCG30").ToString) < 0, 0, Val(dt.Rows(rowNo)("STCG30").ToString))
                        sprSetOffCY_Sheet1.Cells(2, i).Text = IIf(Val(dt.Rows(rowNo)("STCG").ToString) < 0, 0, Val(dt.Rows(rowNo)("STCG").ToString))
                        sprSetOffCY_Sheet1.Cells(3, i).Text = IIf(Val(dt.Rows(rowNo)("LTCG10").ToString) < 0, 0, Val(dt.Rows(rowNo)("LTCG10").ToString))
                        sprSetOffCY_Sheet1.Cells(4, i).Text = IIf(Val(dt.Rows(rowNo)("LTCG20").ToString) < 0, 0, Val(dt.Rows(rowNo)("LTCG20").ToString))

                    End If
                Next
        End Select

        ' Lists every investment row, not only matched ones, keeping one spare row as the
        ' long-term loop does.
        For rowNo = 0 To dtInv.Rows.Count - 1
            If rowNo >= sprCGDeduct_Sheet1.RowCount - 1 Then
                sprCGDeduct_Sheet1.RowCount += 1
            End If
            sprCGDeduct_Sheet1.Cells(rowNo, 0).Text = dtInv.Rows(rowNo).Item("Section").ToString
            sprCGDeduct_Sheet1.Cells(rowNo, 1).Text = dtInv.Rows(rowNo).Item("ExemptAmount").ToString
            ' Amounts placed in the "Capital Gain Account Scheme" go to column 4 and all others to
            ' column 2; the date always goes to column 3.
            If dtInv.Rows(rowNo).Item("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                sprCGDeduct_Sheet1.Cells(rowNo, 4).Text = Val(dtInv.Rows(rowNo).Item("InvestmentAmount").ToString)
            Else
                sprCGDeduct_Sheet1.Cells(rowNo, 2).Text = Val(dtInv.Rows(rowNo).Item("InvestmentAmount").ToString)
            End If

            sprCGDeduct_Sheet1.Cells(rowNo, 3).Text = dtInv.Rows(rowNo).Item("InvestmentDate").ToString
        Next
        ' The grid's change handler is run directly once the list is filled.
        sprCGDeduct_Change(Nothing, Nothing)

        dt = New DataTable
        Strsql = "Select DeductionClaimed,ClaimedFrom,DeemedCapitalGain from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(Strsql)
        Dim totDeemedGainLTCG, totDeemedGainSTCG As Double
        ' Deemed gains are summed by ClaimedFrom; rows with any value other than LTCG or STCG are
        ' ignored.
        If dt.Rows.Count > 0 Then
            For rowNo = 0 To dt.Rows.Count - 1
                If dt.Rows(rowNo)("ClaimedFrom") = "LTCG" Then
                    totDeemedGainLTCG = totDeemedGainLTCG + Val(dt.Rows(rowNo)("DeemedCapitalGain").ToString)
                ElseIf dt.Rows(rowNo)("ClaimedFrom") = "STCG" Then
                    totDeemedGainSTCG = totDeemedGainSTCG + Val(dt.Rows(rowNo)("DeemedCapitalGain").ToString)
                End If
            Next
        End If
        ' The LTCG deemed total is written to both row 68 and row 69.
        sprLTCG_Sheet1.Cells(68, 4).Value = totDeemedGainLTCG
        sprLTCG_Sheet1.Cells(69, 4).Value = totDeemedGainLTCG
        sprSTCG_Sheet1.Cells(45, 4).Value = totDeemedGainSTCG
' Normal exit point; the error handler also resumes here.
EXIT_Renamed:
        Exit Sub
ERR_Renamed:
        ClsError.ReportErrors()
        ClsError.LogError("ITeR - FillScheduleCG")
        Resume EXIT_Renamed
    End Sub
End Class
