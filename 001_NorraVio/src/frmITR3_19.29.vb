' Loads one assessee's capital-gain data for the selected assessment year and spreads it across
' the form's short-term and long-term grids, the per-section deduction grids and the instalment
' grid. Each capitalGain row is scaled by its ownership share and then routed by CGType and
' AssetType. A row goes to its own column in a land sheet, to its own line in the 112A or 115AD
' list sheet, or into running totals that are written to fixed cells after the loop. Side
' DataTables (dtSTCG_*, dtLTCG_*) collect buyer and exemption detail rows, each linked to a sheet
' cell through that cell's Tag. The sheet Change handlers are then called directly so derived
' cells recompute, and CalculateTotalCG runs after every grid is filled.
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class frmITR3_19
    Inherits Form

    'Capital Gain
    Private Sub FillScheduleCG()

        ' All Double accumulators declared here start at zero and are only ever added to inside
        ' the row loop. After the loop they are written to fixed sheet cells, so a total with no
        ' matching rows still writes 0 rather than leaving the cell untouched.
        Dim LTCGSaleInSlump, LTCGPurchaseInSlump, STCGCG As Double
        ' These three strings start as Nothing, and VB's = operator treats Nothing as equal to "".
        ' That is why the first asset number appended to each list is stored without a leading
        ' comma.
        Dim strListedDematList, strForeign_NRE_SC_54F_list, strOtherList As String
        Dim SalePriceForeign, PurchasePriceForeign, TotalImprovementForeign, TransferExpencesForeign As Double
        Dim NetOthSaleListed, TotalInvestment, NetOthexpense, NetOthSale, NetstampSale, NetOthPurchase, NetOthImpro As Double
        Dim SalePriceunlisted_demat_Share, SalePriceunlisted_ANI_Share, Invest_unlisted_demat_Share, TransferExpenceunlisted_demat_Share, StampValueunlisted_demat_Share, TotalImprovementunlisted_demat_Share, purchasepriceunlisted_demat_Share As Double
        ' The LTCG property totals are shared by several asset branches: the indexed non-land
        ' case, the 20% specify items and the Oth_LTCG fallback. Whatever one branch adds changes
        ' how the next branch's sale-versus-stamp logic behaves.
        Dim LTCGSaleProperty, LTCGNetSaleListed, LTCGStampValueProperty, LTCGTotalInvestmentPropert, LTCGExpencesPropert, LTCGIndexCastProperty, LTCGImprovementPropert As Double
        Dim SalePriceother_LookAlike, Invest_other_LookAlike, TransferExpenceother_LookAlike, purchasepriceother_LookAlike, TotalImprovementother_LookAlike, StampValueother_LookAlike As Double
        ' These totals hold the listed-share rows whose ValuationForStamp is -1 when
        ' MultipalExemptionFlag is "True". They are written either to the non-resident block or to
        ' the resident block of sprLTCG, depending on cboResStatus.
        Dim SalePriceForeign_NRI, COAForeign_NRI, TotalInvestmentForeign_NRI, TransferExpencesForeign_NRI, TotalImprovementForeign_NRI, FMVForeign_NRI, PurchasePriceForeign_NRI As Double
        ' These are reset to zero just before the per-section investment split near the end of the
        ' method, so their earlier values never matter.
        Dim SuminvestCrore, SuminvestFC_54F, SuminvestBSAP As Double
        ' Each counter is the next free row in the deduction grid for one section. Each one
        ' advances only when an investment row of that section is placed.
        Dim intRow54, intRow54B, intRow54D, intRow54EC, intRow54EE, intRow54F, intRow54G, intRow54GA, intRow115F As Integer

        Dim dtCG As DataTable
        ' The land sheets keep their first asset in column 4, and each further land or property
        ' asset takes the next column. Detail rows store column - 3, so column 4 becomes asset 1
        ' and column 5 becomes asset 2.
        Dim STCGLandCol As Short = 4
        Dim LTCGLandCol As Short = 4
        Dim STCGAssetDesc As String = ""
        Dim LTCGAssetDesc As String = ""

        ' This is the next free row shared by sprCG112A and sprCG115AD. Each qualifying row goes
        ' to one sheet or the other depending on cboResStatus.Text at the moment it is handled.
        Dim rowCount112A_List As Short = 0

        ' Rows are ordered by RowID because the loop uses the position i + 1 as the AssetNo.
        ' CGBuyer and CGInvestment rows are matched to an asset only through this position.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'order by RowID"
        dtCG = GetTable(strsql)

        Dim dt1 As DataTable

        'Buyer Information
        strsql = "select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by AssetNo"
        ' dt1 holds every buyer for the assessee and year. It is filtered per land asset by
        ' AssetNo inside the loop.
        dt1 = GetTable(strsql)

        ' dtCGInvest is used three ways. It is filtered per asset for the land sheets, filtered by
        ' comma lists for the summary exemption rows, and walked in full at the end to fill the
        ' deduction grids.
        strsql = "select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtCGInvest As DataTable = GetTable(strsql)

        strsql = "Select MultipalExemptionFlag From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        ' The flag is compared against the literal text "True". It decides whether listed shares
        ' marked with ValuationForStamp -1 are summed into one block or listed one line per share.
        Dim strMultipalExemptionFlag As String = Getsqlvalue(strsql, Nothing).ToString
        ' The side tables are cleared and the loop runs only when capital-gain rows exist. With no
        ' rows, every total stays zero but is still written to its cell below.
        If dtCG.Rows.Count > 0 Then
            ' Clearing first keeps a repeated call from appending a second copy of the buyer,
            ' exemption and deemed-gain rows.
            dtSTCG_Land.Clear()
            dtSTCG_6FDed.Clear()
            dtSTCG_DeemedCG.Clear()
            dtSTCG_LandDed.Clear()
            dtLTCG_10dDed.Clear()
            dtLTCG_2dDed.Clear()
            dtLTCG_DeemedInc.Clear()
            dtLTCG_Land.Clear()
            dtLTCG_LandDed.Clear()
            dtLTCG_3dDed.Clear()
            dtLTCG_4dDed.Clear()
            dtLTCG_5eDed.Clear()
            dtLTCG_6bDed.Clear()
            dtLTCG_7dDed.Clear()
            dtLTCG_8eDed.Clear()
            For i As Int16 = 0 To dtCG.Rows.Count - 1
                Dim strAssetType As String = CStr(0)
                Dim dblCapitalGainShare As Double = CDbl(0.0)
                Dim DblShareAsset As Double = CDbl(0.0)
                Dim dblDedSec As String
                Dim dblSalePrice As Double
                Dim dblValForStamp As Double
                Dim dblTotalImprovement As Double
                Dim dblPurchasePrice As Double
                Dim dblIndexCast As Double
                Dim dblTransferExpence As Double
                Dim dblTotalInvestment As Double

                ' VB keeps the value of a variable declared with Dim inside a loop from one pass
                ' to the next unless it is assigned again. These resets stop one asset's amounts
                ' from carrying into the next asset.
                dblTotalImprovement = CDbl(0.0)
                DblShareAsset = CDbl(0.0)
                dblSalePrice = CDbl(0.0)
                dblTransferExpence = CDbl(0.0)
                dblValForStamp = CDbl(0.0)
                dblPurchasePrice = CDbl(0.0)
                dblIndexCast = CDbl(0.0)
                dblTotalInvestment = CDbl(0.0)
                strAssetType = dtCG.Rows(i)("AssetType").ToString

                ' ShareOfAsset acts as a multiplier. When it is above zero, sale, stamp, purchase,
                ' indexed cost, transfer expense and improvement are scaled by it. Otherwise the
                ' stored amounts are used as they are.
                DblShareAsset = CDbl(dtCG.Rows(i)("ShareOfAsset").ToString)

                dblCapitalGainShare = CDbl(dtCG.Rows(i)("CapitalGainShares").ToString)

                ' TaxRate is read through Val, so non-numeric text gives 0. It is compared later
                ' against 15 for STCG listed rows and 20 for LTCG listed rows.
                dblDedSec = Val((dtCG.Rows(i)("TaxRate").ToString))
                If DblShareAsset > CInt(0.0) Then
                    ' Each amount is multiplied by the share and then rounded with Math.Round,
                    ' which rounds halves to even. Example: SalePrice 1000000 with share 0.5 gives
                    ' 500000, and IndexCast 333333 with share 0.5 gives 166666.5, which rounds to
                    ' 166666.
                    dblSalePrice = Round(Val(dtCG.Rows(i)("SalePrice").ToString) * DblShareAsset)
                    dblValForStamp = Val(Round(Val(dtCG.Rows(i)("ValuationForStamp").ToString) * DblShareAsset))
                    ' A ValuationForStamp of -1 marks a row rather than holding a value, so it is
                    ' zeroed here. The LTCG listed branch re-reads the raw column to detect the
                    ' marker.
                    If dblValForStamp = -1 Then dblValForStamp = 0
                    ' In the scaled branch the stamp value is raised to at least the sale price.
                    ' Example: sale 500000 and stamp 450000 make the stamp 500000. The unscaled
                    ' branch below does not apply this floor.
                    If dblValForStamp <= dblSalePrice Then dblValForStamp = dblSalePrice
                    dblPurchasePrice = Val(Round(Val(dtCG.Rows(i)("PurchasePrice").ToString) * DblShareAsset))
                    dblIndexCast = Val(Round(Val(dtCG.Rows(i)("IndexCast").ToString) * DblShareAsset))
                    dblTransferExpence = Val(Round(Val(dtCG.Rows(i)("TransferExpences").ToString) * DblShareAsset))
                Else
                    dblSalePrice = Round(Val(dtCG.Rows(i)("SalePrice").ToString))
                    dblValForStamp = Round(Val(dtCG.Rows(i)("ValuationForStamp").ToString))
                    If dblValForStamp = -1 Then dblValForStamp = 0
                    dblPurchasePrice = Round(Val(dtCG.Rows(i)("PurchasePrice").ToString))
                    dblIndexCast = Round(Val(dtCG.Rows(i)("IndexCast").ToString))
                    ' In the unscaled branch the transfer expense is taken without rounding,
                    ' unlike the other amounts here.
                    dblTransferExpence = Val(dtCG.Rows(i)("TransferExpences").ToString)
                End If
                If DblShareAsset > CInt(0.0) Then
                    dblTotalImprovement = Round(Val(dtCG.Rows(i)("TotalImprovement").ToString) * DblShareAsset)
                Else
                    dblTotalImprovement = Round(Val(dtCG.Rows(i)("TotalImprovement").ToString))
                End If
                ' FMV, COA and TotalInvestment are never multiplied by ShareOfAsset, whichever
                ' branch ran above.
                Dim dblFMV As Double = Round(Val(dtCG.Rows(i)("FMV").ToString))
                Dim dblCOA As Double = Round(Val(dtCG.Rows(i)("COA").ToString))
                dblTotalInvestment = Round(Val(dtCG.Rows(i)("TotalInvestment").ToString))
                '*******************************************************************************************************
                If strAssetType <> "" Then
                    Dim strCGType As String = Trim(dtCG.Rows(i)("CGType").ToString)
                    Select Case strCGType
                        Case "STCG"
                            Select Case strAssetType
                                Case "Depreciable Asset"
                                    If DblShareAsset > CInt(0.0) Then
                                        ' For depreciable assets the precomputed CapitalGainShares
                                        ' value is rounded and added to STCGCG, whatever the
                                        ' share. That total is written to row 46 of sprSTCG.
                                        STCGCG = STCGCG + CDbl(Round(dblCapitalGainShare))
                                    Else
                                        STCGCG = STCGCG + CDbl(Round(dblCapitalGainShare))
                                    End If

                                Case "Listed Securities/Units", "Listed Shares and Securities", "STCG111A@15 Manually", "STCG111A@15 (Specify)", "STCG111A @ 15% (Specify)", "Units of UTI or Equity Oriented Mutual Fund", "Units of Debts Oriented Mutual Fund"
                                    ' Only rows taxed at 15 feed the 111A block in rows 5 to 9 of
                                    ' sprSTCG. Any other rate jumps to Oth_CG and is added to the
                                    ' general STCG totals instead.
                                    If dblDedSec = 15.0 Then
                                        SalePriceForeign = SalePriceForeign + dblSalePrice
                                        PurchasePriceForeign = PurchasePriceForeign + dblPurchasePrice
                                        TotalImprovementForeign = TotalImprovementForeign + dblTotalImprovement
                                        TransferExpencesForeign = TransferExpencesForeign + dblTransferExpence
                                    Else
                                        GoTo Oth_CG
                                    End If

                                Case "Other Securities/Units"
                                    ' GoTo Oth_CG jumps into the Case Else block. When that block
                                    ' finishes, the Select ends and the loop moves on to the next
                                    ' row.
                                    GoTo Oth_CG

                                Case "Agricultural Land", "Residential Property", "Land", "Plot", "Shop", "Building"
                                    ' Each land or property asset needs its own column, so the
                                    ' sheet grows by one column when the next index reaches
                                    ' ColumnCount. SprLandWidth is then called for the sheet.
                                    If STCGLandCol >= sprSTCGLand_Sheet1.ColumnCount Then
                                        sprSTCGLand_Sheet1.ColumnCount += 1
                                        SprLandWidth(sprSTCGLand_Sheet1)
                                    End If
                                    sprSTCGLand_Sheet1.Cells(2, STCGLandCol).Text = dblSalePrice
                                    sprSTCGLand_Sheet1.Cells(3, STCGLandCol).Text = dblValForStamp
                                    ' Row 4 keeps the sale price unless the stamp value is at
                                    ' least 5% above it. Example: sale 1000000 gives a threshold
                                    ' of 1050000. A stamp of 1040000 keeps 1000000, while a stamp
                                    ' of 1050000 fails the strict > test, so the stamp value is
                                    ' used.
                                    If Round((dblSalePrice * 5 / 100) + dblSalePrice) > dblValForStamp Then
                                        sprSTCGLand_Sheet1.Cells(4, STCGLandCol).Value = dblSalePrice
                                    Else
                                        sprSTCGLand_Sheet1.Cells(4, STCGLandCol).Value = dblValForStamp
                                    End If
                                    sprSTCGLand_Sheet1.Cells(6, STCGLandCol).Value = dblPurchasePrice
                                    sprSTCGLand_Sheet1.Cells(7, STCGLandCol).Value = dblTotalImprovement
                                    sprSTCGLand_Sheet1.Cells(8, STCGLandCol).Value = dblTransferExpence
                                    ' A non-zero investment is shown as a button cell whose
                                    ' caption and value both carry the amount.
                                    If dblTotalInvestment <> 0 Then
                                        Dim btnBox As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                                        btnBox.Text = dblTotalInvestment
                                        sprSTCGLand_Sheet1.Cells(11, STCGLandCol).Value = dblTotalInvestment
                                        sprSTCGLand_Sheet1.Cells(11, STCGLandCol).CellType = btnBox
                                    End If
                                    ' One dtSTCG_LandDed row is added per asset. The loop
                                    ' overwrites col2 and col3, so with several matching
                                    ' investment rows the row ends up holding the last one's
                                    ' section and amount. The LTCG land branch instead adds one
                                    ' row per investment.
                                    If dblTotalInvestment > CInt(0) Then
                                        Dim drw As DataRow
                                        drw = dtSTCG_LandDed.NewRow()
                                        drw("AssesseeNo") = intAssesseeNo
                                        drw("AY") = strAY
                                        ' The Description column holds the Tag of the sheet cell
                                        ' being detailed. This is how every side row is tied back
                                        ' to its cell.
                                        drw("Description") = sprSTCGLand_Sheet1.Cells(11, STCGLandCol).Tag
                                        drw("col1") = STCGLandCol - 3
                                        ' AssetNo is the 1-based position of the row in dtCG. The
                                        ' third capital-gain row, for example, matches investments
                                        ' with AssetNo 3.
                                        Dim dataRows() As DataRow = dtCGInvest.Select("AssetNo" & "=" & (i + 1).ToString)
                                        For Each dr As DataRow In dataRows
                                            drw("col2") = dr("Section").ToString
                                            drw("col3") = dr("ExemptAmount").ToString
                                        Next
                                        dtSTCG_LandDed.Rows.Add(drw)
                                    End If
                                    ' Each buyer of this asset becomes one dtSTCG_Land row, linked
                                    ' to the row-12 cell of the asset's column. An asset with no
                                    ' buyers adds none.
                                    Dim drBuyer() As DataRow = dt1.Select("AssetNo" & "=" & (i + 1).ToString)
                                    For Each dr As DataRow In drBuyer
                                        Dim drw As DataRow
                                        drw = dtSTCG_Land.NewRow
                                        drw("AssesseeNo") = intAssesseeNo
                                        drw("AY") = strAY
                                        drw("Description") = sprSTCGLand_Sheet1.Cells(12, STCGLandCol).Tag
                                        drw("col1") = STCGLandCol - 3
                                        drw("col2") = dr("BuyName").ToString
                                        drw("col3") = dr("BuyPAN").ToString
                                        drw("col4") = dr("BuyPer").ToString
                                        drw("col5") = dr("BuyAmount").ToString
                                        drw("col6") = dr("BuyAddress").ToString
                                        drw("col7") = dr("BuyPin").ToString
                                        dtSTCG_Land.Rows.Add(drw)
                                    Next

                                    ' The column index advances only after everything for this
                                    ' asset has been written, so the next land asset lands in the
                                    ' next column.
                                    STCGLandCol = STCGLandCol + 1

                                Case "Slump Sale"
                                    ' These cells are assigned, not added to. If several STCG
                                    ' slump-sale rows exist, the last one processed is what
                                    ' remains. The LTCG branch sums its slump-sale rows instead.
                                    sprSTCG_Sheet1.Cells(1, 4).Text = dblSalePrice
                                    sprSTCG_Sheet1.Cells(2, 4).Text = dblPurchasePrice

                                Case Else

Oth_CG:
                                    ' Assets whose type starts with "Listed" add only their sale
                                    ' price to the listed total in row 37. Their stamp value takes
                                    ' no part in the comparison below.
                                    If strAssetType.StartsWith("Listed") Then
                                        NetOthSaleListed = NetOthSaleListed + dblSalePrice
                                    Else

                                        ' The first non-listed row adds its sale and stamp values
                                        ' as they are. Each later row first lifts the running sale
                                        ' total to at least the stamp total, then adds the larger
                                        ' of its own sale and stamp. Example: row A (100 sale, 120
                                        ' stamp) gives 100 and 120. Row B (200 sale, 150 stamp)
                                        ' gives max(100,120) = 120 plus 200, so 320, with stamp
                                        ' 270.
                                        If NetOthSale = CInt(0.0) Then
                                            NetOthSale = NetOthSale + dblSalePrice
                                            NetstampSale = NetstampSale + dblValForStamp
                                        Else
                                            NetOthSale = If(NetOthSale > NetstampSale, NetOthSale, NetstampSale)
                                            NetOthSale = NetOthSale + If(dblSalePrice > dblValForStamp, dblSalePrice, dblValForStamp)
                                            NetstampSale = NetstampSale + dblValForStamp
                                        End If
                                    End If

                                    ' Cost, improvement, expense and investment are summed for
                                    ' every row that reaches Oth_CG, whether listed or not.
                                    NetOthPurchase = NetOthPurchase + dblPurchasePrice
                                    NetOthImpro = NetOthImpro + dblTotalImprovement
                                    NetOthexpense = (NetOthexpense) + dblTransferExpence
                                    TotalInvestment = TotalInvestment + dblTotalInvestment
                                    ' Asset numbers that carry an investment are joined into a
                                    ' comma list, for example "2,5". That list feeds the "AssetNo
                                    ' in (...)" filter used for the summary exemption rows after
                                    ' the loop.
                                    If dblTotalInvestment > CInt(0) Then
                                        If STCGAssetDesc = "" Then
                                            STCGAssetDesc = (i + 1).ToString
                                        Else
                                            STCGAssetDesc = Trim(STCGAssetDesc.ToString) & "," & (i + 1).ToString
                                        End If
                                    End If
                            End Select

                            '****************************************************************************************************
                            '****************************************************************************************************
                        Case "LTCG"
                            ' A non-zero IndexCastRate sends the row down the indexed path. Land
                            ' and property get their own columns, and every other asset type is
                            ' summed into the property totals using its indexed cost.
                            If Val(dtCG.Rows(i)("IndexCastRate").ToString) <> CInt(0.0) Then
                                Select Case strAssetType
                                    Case "Agricultural Land", "Residential Property", "Land", "Plot", "Shop", "Building"
                                        If LTCGLandCol >= sprLTCGLand_Sheet1.ColumnCount Then
                                            sprLTCGLand_Sheet1.ColumnCount += 1
                                            SprLandWidth(sprLTCGLand_Sheet1)
                                        End If
                                        ' This uses the same cell layout as the STCG land sheet,
                                        ' except that row 6 holds the indexed cost instead of the
                                        ' purchase price.
                                        sprLTCGLand_Sheet1.Cells(2, LTCGLandCol).Text = dblSalePrice
                                        sprLTCGLand_Sheet1.Cells(3, LTCGLandCol).Text = dblValForStamp
                                        If Round((dblSalePrice * 5 / 100) + dblSalePrice) > dblValForStamp Then
                                            sprLTCGLand_Sheet1.Cells(4, LTCGLandCol).Value = dblSalePrice
                                        Else
                                            sprLTCGLand_Sheet1.Cells(4, LTCGLandCol).Value = dblValForStamp
                                        End If
                                        sprLTCGLand_Sheet1.Cells(6, LTCGLandCol).Value = dblIndexCast
                                        sprLTCGLand_Sheet1.Cells(7, LTCGLandCol).Value = dblTotalImprovement
                                        sprLTCGLand_Sheet1.Cells(8, LTCGLandCol).Value = dblTransferExpence
                                        sprLTCGLand_Sheet1.Cells(11, LTCGLandCol).Value = dblTotalInvestment
                                        ' When an investment exists, the amount shown in row 11 is
                                        ' rebuilt as the sum of the matching ExemptAmount values,
                                        ' with one dtLTCG_LandDed row each. Example: 300000 and
                                        ' 200000 give 500000. If nothing matches, the sum is 0, no
                                        ' button is set, and row 11 keeps the value written just
                                        ' above.
                                        If dblTotalInvestment > 0 Then
                                            dblTotalInvestment = 0.0
                                            Dim dataRows() As DataRow = dtCGInvest.Select("AssetNo" & "=" & (i + 1).ToString)
                                            For Each dr2 As DataRow In dataRows
                                                Dim drw As DataRow
                                                drw = dtLTCG_LandDed.NewRow()
                                                drw("AssesseeNo") = intAssesseeNo
                                                drw("AY") = strAY
                                                drw("Description") = sprLTCGLand_Sheet1.Cells(11, LTCGLandCol).Tag
                                                drw("col1") = LTCGLandCol - 3
                                                drw("col2") = dr2("Section").ToString
                                                drw("col3") = dr2("ExemptAmount").ToString
                                                dtLTCG_LandDed.Rows.Add(drw)
                                                dblTotalInvestment = dblTotalInvestment + Val(dr2("ExemptAmount").ToString)
                                            Next
                                        End If
                                        If dblTotalInvestment <> 0 Then
                                            Dim btnBox As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                                            btnBox.Text = dblTotalInvestment
                                            sprLTCGLand_Sheet1.Cells(11, LTCGLandCol).Value = dblTotalInvestment
                                            sprLTCGLand_Sheet1.Cells(11, LTCGLandCol).CellType = btnBox
                                        End If

                                        ' Buyers are recorded exactly as on the STCG side, but
                                        ' they go to dtLTCG_Land and are linked to the row-12 cell
                                        ' of this column.
                                        Dim drBuyer() As DataRow = dt1.Select("AssetNo" & "=" & (i + 1).ToString)
                                        For Each dr1 As DataRow In drBuyer
                                            Dim drw1 As DataRow
                                            drw1 = dtLTCG_Land.NewRow
                                            drw1("AssesseeNo") = intAssesseeNo
                                            drw1("AY") = strAY
                                            drw1("Description") = sprLTCGLand_Sheet1.Cells(12, LTCGLandCol).Tag
                                            drw1("col1") = LTCGLandCol - 3
                                            drw1("col2") = dr1("BuyName").ToString
                                            drw1("col3") = dr1("BuyPAN").ToString
                                            drw1("col4") = dr1("BuyPer").ToString
                                            drw1("col5") = dr1("BuyAmount").ToString
                                            drw1("col6") = dr1("BuyAddress").ToString
                                            drw1("col7") = dr1("BuyPin").ToString
                                            dtLTCG_Land.Rows.Add(drw1)
                                        Next

                                        LTCGLandCol = LTCGLandCol + 1
                                    Case Else
                                        ' Indexed assets that are not land or property are summed
                                        ' into the property totals. Their indexed cost goes to
                                        ' LTCGIndexCastProperty, and their sale and stamp values
                                        ' are added without comparing them.
                                        LTCGSaleProperty = LTCGSaleProperty + dblSalePrice
                                        LTCGStampValueProperty = LTCGStampValueProperty + dblValForStamp
                                        LTCGIndexCastProperty = LTCGIndexCastProperty + dblIndexCast
                                        LTCGImprovementPropert = LTCGImprovementPropert + dblTotalImprovement
                                        LTCGExpencesPropert = LTCGExpencesPropert + dblTransferExpence
                                        LTCGTotalInvestmentPropert = LTCGTotalInvestmentPropert + dblTotalInvestment
                                        If dblTotalInvestment > CInt(0) Then
                                            If LTCGAssetDesc = "" Then
                                                LTCGAssetDesc = (i + 1).ToString
                                            Else
                                                LTCGAssetDesc = Trim(LTCGAssetDesc.ToString) & "," & (i + 1).ToString
                                            End If
                                        End If
                                End Select
                            Else
                                Select Case strAssetType
                                    ' These specify items share the property totals with the
                                    ' indexed path. Here, though, the unindexed purchase price is
                                    ' added to LTCGIndexCastProperty, so row 90 can combine both
                                    ' kinds of cost.
                                    Case "LTCG@20 Manually", "LTCG@20 (Specify)", "LTCG @ 20% (Specify)"
                                        LTCGSaleProperty = LTCGSaleProperty + dblSalePrice
                                        LTCGStampValueProperty = LTCGStampValueProperty + dblValForStamp
                                        LTCGIndexCastProperty = LTCGIndexCastProperty + dblPurchasePrice
                                        LTCGImprovementPropert = LTCGImprovementPropert + dblTotalImprovement
                                        LTCGExpencesPropert = LTCGExpencesPropert + dblTransferExpence
                                        LTCGTotalInvestmentPropert = LTCGTotalInvestmentPropert + dblTotalInvestment
                                        If dblTotalInvestment > CInt(0) Then
                                            If LTCGAssetDesc = "" Then
                                                LTCGAssetDesc = (i + 1).ToString
                                            Else
                                                LTCGAssetDesc = Trim(LTCGAssetDesc.ToString) & "," & (i + 1).ToString
                                            End If
                                        End If

                                    Case "LTCG @ 10% (Specify)"
                                        ' The sale amount is split by whether AssetDesc contains
                                        ' "UNLISTED" in any case, because UCase is applied first.
                                        ' Stamp, cost, improvement, expense and investment go to
                                        ' the demat totals either way.
                                        If UCase(dtCG.Rows(i)("AssetDesc").ToString).Contains("UNLISTED") Then
                                            SalePriceunlisted_ANI_Share = SalePriceunlisted_ANI_Share + dblSalePrice
                                        Else
                                            SalePriceunlisted_demat_Share = SalePriceunlisted_demat_Share + dblSalePrice
                                        End If

                                        StampValueunlisted_demat_Share = StampValueunlisted_demat_Share + dblValForStamp
                                        purchasepriceunlisted_demat_Share = purchasepriceunlisted_demat_Share + dblPurchasePrice
                                        TotalImprovementunlisted_demat_Share = TotalImprovementunlisted_demat_Share + dblTotalImprovement
                                        TransferExpenceunlisted_demat_Share = TransferExpenceunlisted_demat_Share + dblTransferExpence
                                        Invest_unlisted_demat_Share = Invest_unlisted_demat_Share + dblTotalInvestment


                                    Case "LTCG bonds or debenture(other than capital indexed bond issued by Government)"
                                        ' Bonds and debentures keep their own totals, which are
                                        ' written to rows 7 to 14 of sprLTCG after the loop.
                                        SalePriceother_LookAlike = SalePriceother_LookAlike + dblSalePrice
                                        StampValueother_LookAlike = StampValueother_LookAlike + dblValForStamp
                                        purchasepriceother_LookAlike = purchasepriceother_LookAlike + dblPurchasePrice
                                        TotalImprovementother_LookAlike = TotalImprovementother_LookAlike + dblTotalImprovement
                                        TransferExpenceother_LookAlike = TransferExpenceother_LookAlike + dblTransferExpence
                                        Invest_other_LookAlike = Invest_other_LookAlike + dblTotalInvestment
                                        If dblTotalInvestment > CInt(0) Then
                                            If strOtherList = "" Then
                                                strOtherList = (i + 1).ToString
                                            Else
                                                strOtherList = Trim(strOtherList.ToString) & "," & (i + 1).ToString
                                            End If
                                        End If

                                    Case "Slump Sale"
                                        ' LTCG slump-sale amounts are summed across rows and
                                        ' written to rows 1 and 2 of sprLTCG.
                                        LTCGSaleInSlump = LTCGSaleInSlump + dblSalePrice
                                        LTCGPurchaseInSlump = LTCGPurchaseInSlump + dblPurchasePrice

                                    Case "Listed Securities/Units", "Listed Shares and Securities", "Units of UTI or Equity Oriented Mutual Fund", "Zero Coupon Bonds"
                                        ' Rows taxed at 20 fall through to Oth_LTCG. Every other
                                        ' rate is split next by the raw ValuationForStamp marker.
                                        If dblDedSec <> CInt(20) Then
                                            ' The raw column is read here because dblValForStamp
                                            ' has already turned -1 into 0. A marked row is either
                                            ' summed into the NRI totals or listed one line per
                                            ' share, depending on the exemption flag.
                                            If Val(dtCG.Rows(i)("ValuationForStamp").ToString) = CInt(-1) Then
                                                If strMultipalExemptionFlag = "True" Then
                                                    ' With the flag on, every amount is added to the NRI
                                                    ' totals, with COA and FMV unscaled. Asset numbers
                                                    ' with an investment are collected for the section
                                                    ' split done after the loop.
                                                    SalePriceForeign_NRI = SalePriceForeign_NRI + dblSalePrice
                                                    PurchasePriceForeign_NRI = PurchasePriceForeign_NRI + dblPurchasePrice
                                                    FMVForeign_NRI = FMVForeign_NRI + dblFMV
                                                    TotalImprovementForeign_NRI = TotalImprovementForeign_NRI + dblTotalImprovement
                                                    TransferExpencesForeign_NRI = TransferExpencesForeign_NRI + dblTransferExpence
                                                    TotalInvestmentForeign_NRI = TotalInvestmentForeign_NRI + dblTotalInvestment

                                                    COAForeign_NRI = COAForeign_NRI + dblCOA
                                                    If dblTotalInvestment > CInt(0) Then
                                                        If strForeign_NRE_SC_54F_list = "" Then
                                                            strForeign_NRE_SC_54F_list = (i + 1).ToString
                                                        Else
                                                            strForeign_NRE_SC_54F_list = Trim(strForeign_NRE_SC_54F_list.ToString) & "," & (i + 1).ToString
                                                        End If
                                                    End If
                                                Else     ' 112A code
                                                    ' With the flag off, the row becomes one line in
                                                    ' sprCG115AD for a non-resident or in sprCG112A
                                                    ' otherwise. Both sheets use the same column layout,
                                                    ' and the sheet grows by one row when the shared
                                                    ' index reaches RowCount.
                                                    If cboResStatus.Text = "Non-Resident" Then
                                                        If rowCount112A_List >= sprCG115AD_Sheet1.RowCount Then sprCG115AD_Sheet1.RowCount += 1
                                                        sprCG115AD_Sheet1.Cells(rowCount112A_List, 0).Text = dtCG.Rows(i)("ISINCode").ToString
                                                        sprCG115AD_Sheet1.Cells(rowCount112A_List, 1).Text = dtCG.Rows(i)("AssetDesc").ToString
                                                        sprCG115AD_Sheet1.Cells(rowCount112A_List, 2).Value = Val(dtCG.Rows(i)("NoofShare").ToString)
                                                        sprCG115AD_Sheet1.Cells(rowCount112A_List, 3).Value = Val(dtCG.Rows(i)("SalePricePerShare").ToString)
                                                        sprCG115AD_Sheet1.Cells(rowCount112A_List, 8).Value = Val(dtCG.Rows(i)("FMVPerShare").ToString)
                                                        sprCG115AD_Sheet1.Cells(rowCount112A_List, 4).Value = dblSalePrice
                                                        sprCG115AD_Sheet1.Cells(rowCount112A_List, 6).Value = dblPurchasePrice
                                                        sprCG115AD_Sheet1.Cells(rowCount112A_List, 9).Value = dblFMV
                                                        sprCG115AD_Sheet1.Cells(rowCount112A_List, 11).Value = dblTotalImprovement
                                                        sprCG115AD_Sheet1.Cells(rowCount112A_List, 12).Value = dblTransferExpence
                                                        ' The per-row calculation runs only after every
                                                        ' input cell of this line has been set, so it reads
                                                        ' the completed row.
                                                        Cal_Capital115AD(rowCount112A_List)
                                                        rowCount112A_List += 1
                                                    Else
                                                        If rowCount112A_List >= sprCG112A_Sheet1.RowCount Then sprCG112A_Sheet1.RowCount += 1
                                                        sprCG112A_Sheet1.Cells(rowCount112A_List, 0).Text = dtCG.Rows(i)("ISINCode").ToString
                                                        sprCG112A_Sheet1.Cells(rowCount112A_List, 1).Text = dtCG.Rows(i)("AssetDesc").ToString
                                                        sprCG112A_Sheet1.Cells(rowCount112A_List, 2).Value = Val(dtCG.Rows(i)("NoofShare").ToString)
                                                        sprCG112A_Sheet1.Cells(rowCount112A_List, 3).Value = Val(dtCG.Rows(i)("SalePricePerShare").ToString)
                                                        sprCG112A_Sheet1.Cells(rowCount112A_List, 8).Value = Val(dtCG.Rows(i)("FMVPerShare").ToString)
                                                        sprCG112A_Sheet1.Cells(rowCount112A_List, 4).Value = dblSalePrice
                                                        sprCG112A_Sheet1.Cells(rowCount112A_List, 6).Value = dblPurchasePrice
                                                        sprCG112A_Sheet1.Cells(rowCount112A_List, 9).Value = dblFMV
                                                        sprCG112A_Sheet1.Cells(rowCount112A_List, 11).Value = dblTotalImprovement
                                                        sprCG112A_Sheet1.Cells(rowCount112A_List, 12).Value = dblTransferExpence
                                                        Cal_Capital112A(rowCount112A_List)
                                                        rowCount112A_List += 1
                                                    End If
                                                End If

                                            Else
                                                ' Listed rows without the -1 marker share the 10%
                                                ' totals with the "LTCG @ 10% (Specify)" items.
                                                ' Their asset numbers go to strListedDematList when
                                                ' an investment exists.
                                                SalePriceunlisted_demat_Share = SalePriceunlisted_demat_Share + dblSalePrice
                                                StampValueunlisted_demat_Share = StampValueunlisted_demat_Share + dblValForStamp
                                                purchasepriceunlisted_demat_Share = purchasepriceunlisted_demat_Share + dblPurchasePrice
                                                TotalImprovementunlisted_demat_Share = TotalImprovementunlisted_demat_Share + dblTotalImprovement
                                                TransferExpenceunlisted_demat_Share = TransferExpenceunlisted_demat_Share + dblTransferExpence
                                                Invest_unlisted_demat_Share = Invest_unlisted_demat_Share + dblTotalInvestment
                                                If dblTotalInvestment > CInt(0) Then
                                                    If strListedDematList = "" Then
                                                        strListedDematList = (i + 1).ToString
                                                    Else
                                                        strListedDematList = Trim(strListedDematList.ToString) & "," & (i + 1).ToString
                                                    End If
                                                End If
                                            End If
                                        Else
                                            GoTo Oth_LTCG
                                        End If

                                    Case Else
Oth_LTCG:
                                        ' This uses the same sale-versus-stamp running logic as
                                        ' Oth_CG. LTCGSaleProperty may already be non-zero from
                                        ' the indexed or 20% branches, in which case even the
                                        ' first row reaching here takes the max-based path.
                                        If strAssetType.StartsWith("Listed") Then
                                            LTCGNetSaleListed = LTCGNetSaleListed + dblSalePrice
                                        Else
                                            If LTCGSaleProperty = CInt(0.0) Then
                                                LTCGSaleProperty = LTCGSaleProperty + dblSalePrice
                                                LTCGStampValueProperty = LTCGStampValueProperty + dblValForStamp
                                            Else
                                                LTCGSaleProperty = If(LTCGSaleProperty > LTCGStampValueProperty, LTCGSaleProperty, LTCGStampValueProperty)
                                                LTCGSaleProperty = LTCGSaleProperty + If(dblSalePrice > dblValForStamp, dblSalePrice, dblValForStamp)
                                                LTCGStampValueProperty = LTCGStampValueProperty + dblValForStamp
                                            End If
                                        End If

                                        ' Oth_LTCG rows add their unindexed purchase price to the
                                        ' same cost total that the indexed path fills.
                                        LTCGIndexCastProperty = LTCGIndexCastProperty + dblPurchasePrice
                                        LTCGImprovementPropert = LTCGImprovementPropert + dblTotalImprovement
                                        LTCGExpencesPropert = LTCGExpencesPropert + dblTransferExpence
                                        LTCGTotalInvestmentPropert = LTCGTotalInvestmentPropert + dblTotalInvestment

                                End Select
                            End If

                    End Select
                End If

            Next

        End If
        ' The STCG totals are written once, after the loop, so each cell holds the sum over all
        ' rows and not a per-row value.
        sprSTCG_Sheet1.Cells(4, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(5, 4).Value = SalePriceForeign
        sprSTCG_Sheet1.Cells(7, 4).Value = PurchasePriceForeign
        sprSTCG_Sheet1.Cells(8, 4).Value = TotalImprovementForeign
        sprSTCG_Sheet1.Cells(9, 4).Value = TransferExpencesForeign

        sprSTCG_Sheet1.Cells(34, 4).Value = NetOthSale
        sprSTCG_Sheet1.Cells(35, 4).Value = NetstampSale
        ' Row 36 takes the larger of the two running totals. Example: sale total 320 and stamp
        ' total 270 write 320.
        sprSTCG_Sheet1.Cells(36, 4).Value = If(NetOthSale > NetstampSale, NetOthSale, NetstampSale)
        sprSTCG_Sheet1.Cells(37, 4).Value = NetOthSaleListed
        sprSTCG_Sheet1.Cells(40, 4).Value = NetOthPurchase
        sprSTCG_Sheet1.Cells(41, 4).Value = NetOthImpro
        sprSTCG_Sheet1.Cells(42, 4).Value = NetOthexpense

        ' When the other-STCG investment total is positive, each investment belonging to an asset
        ' in STCGAssetDesc becomes a dtSTCG_6FDed row linked to cell (47,4). The cell then shows
        ' the total as a button.
        If TotalInvestment > CInt(0.0) Then
            Dim dataRows() As DataRow = dtCGInvest.Select("AssetNo" & " in (" & STCGAssetDesc & ")")
            For Each dr As DataRow In dataRows
                Dim drw1 As DataRow
                drw1 = dtSTCG_6FDed.NewRow()
                drw1("AssesseeNo") = intAssesseeNo
                drw1("AY") = strAY
                drw1("Description") = sprSTCG_Sheet1.Cells(47, 4).Tag
                drw1("Col1") = dr("Section").ToString
                drw1("Col2") = dr("ExemptAmount").ToString
                dtSTCG_6FDed.Rows.Add(drw1)
            Next
            Dim btnBox As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
            btnBox.Text = TotalInvestment
            sprSTCG_Sheet1.Cells(47, 4).Value = TotalInvestment
            sprSTCG_Sheet1.Cells(47, 4).CellType = btnBox
        End If
        sprSTCG_Sheet1.Cells(46, 4).Value = STCGCG

        sprLTCG_Sheet1.Cells(7, 4).Value = SalePriceother_LookAlike
        sprLTCG_Sheet1.Cells(9, 4).Value = purchasepriceother_LookAlike
        sprLTCG_Sheet1.Cells(10, 4).Value = TotalImprovementother_LookAlike
        sprLTCG_Sheet1.Cells(11, 4).Value = TransferExpenceother_LookAlike
        sprLTCG_Sheet1.Cells(14, 4).Value = Invest_other_LookAlike

        sprLTCG_Sheet1.Cells(1, 4).Value = LTCGSaleInSlump
        sprLTCG_Sheet1.Cells(2, 4).Value = LTCGPurchaseInSlump

        sprLTCG_Sheet1.Cells(84, 4).Value = LTCGSaleProperty
        sprLTCG_Sheet1.Cells(85, 4).Value = LTCGStampValueProperty
        ' Row 86 shows the larger of the property sale and stamp totals, mirroring row 36 on the
        ' STCG sheet.
        sprLTCG_Sheet1.Cells(86, 4).Value = IIf(LTCGSaleProperty > LTCGStampValueProperty, LTCGSaleProperty, LTCGStampValueProperty)
        sprLTCG_Sheet1.Cells(87, 4).Value = LTCGNetSaleListed
        sprLTCG_Sheet1.Cells(90, 4).Value = LTCGIndexCastProperty
        sprLTCG_Sheet1.Cells(91, 4).Value = LTCGImprovementPropert
        sprLTCG_Sheet1.Cells(92, 4).Value = LTCGExpencesPropert
        sprLTCG_Sheet1.Cells(95, 4).Value = LTCGTotalInvestmentPropert

        ' dtLTCG_10dDed is rebuilt with one row per investment of the collected LTCG assets.
        ' LTCGTotalInvestmentPropert is recomputed as the sum of their ExemptAmount, after row 95
        ' has already been written above.
        If LTCGTotalInvestmentPropert <> 0 And LTCGAssetDesc <> "" Then
            Dim dataRows() As DataRow = dtCGInvest.Select("AssetNo" & " in (" & LTCGAssetDesc & ")")
            LTCGTotalInvestmentPropert = 0
            dtLTCG_10dDed.Clear()
            For Each dr As DataRow In dataRows
                Dim drw1 As DataRow
                drw1 = dtLTCG_10dDed.NewRow()
                drw1("AssesseeNo") = intAssesseeNo
                drw1("AY") = strAY
                drw1("Description") = sprLTCG_Sheet1.Cells(95, 4).Tag
                drw1("Col1") = dr("Section").ToString
                drw1("Col2") = dr("ExemptAmount").ToString
                LTCGTotalInvestmentPropert = LTCGTotalInvestmentPropert + Val(dr("ExemptAmount").ToString)
                dtLTCG_10dDed.Rows.Add(drw1)
            Next
        End If


        ' Row 16 is a fixed label written on every call, followed by the 10% demat and specify
        ' totals gathered in the loop.
        sprLTCG_Sheet1.Cells(16, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
        sprLTCG_Sheet1.Cells(17, 4).Value = SalePriceunlisted_demat_Share
        sprLTCG_Sheet1.Cells(19, 4).Value = purchasepriceunlisted_demat_Share
        sprLTCG_Sheet1.Cells(20, 4).Value = TotalImprovementunlisted_demat_Share
        sprLTCG_Sheet1.Cells(21, 4).Value = TransferExpenceunlisted_demat_Share
        sprLTCG_Sheet1.Cells(24, 4).Value = Invest_unlisted_demat_Share
        ' With the flag off, marked shares were listed per share, so the two list sheets' Change
        ' handlers are run directly to recompute them. With the flag on, the summed NRI totals are
        ' written to sprLTCG instead.
        If strMultipalExemptionFlag <> "True" Then
            sprCG112A_Change(Nothing, Nothing)
            sprCG115AD_Change(Nothing, Nothing)
        Else
            ' Foreign S 112A
            If cboResStatus.Text = "Non-Resident" Then
                ' The non-resident block uses rows 61 to 69, with COA written to both rows 63 and
                ' 64. Row 65 takes the smaller of FMV and sale: FMV 800 against sale 600 writes
                ' 600.
                sprLTCG_Sheet1.Cells(61, 4).Value = SalePriceForeign_NRI
                sprLTCG_Sheet1.Cells(63, 4).Value = COAForeign_NRI
                sprLTCG_Sheet1.Cells(64, 4).Value = COAForeign_NRI
                sprLTCG_Sheet1.Cells(65, 4).Value = IIf(FMVForeign_NRI < SalePriceForeign_NRI, FMVForeign_NRI, SalePriceForeign_NRI)
                sprLTCG_Sheet1.Cells(66, 4).Value = FMVForeign_NRI
                sprLTCG_Sheet1.Cells(67, 4).Value = SalePriceForeign_NRI
                sprLTCG_Sheet1.Cells(68, 4).Value = TotalImprovementForeign_NRI
                sprLTCG_Sheet1.Cells(69, 4).Value = TransferExpencesForeign_NRI
            Else     ' Resident 112A
                ' The resident block uses rows 27 to 39 with the same arrangement. Here the
                ' investment total is also written to row 39.
                sprLTCG_Sheet1.Cells(27, 4).Value = SalePriceForeign_NRI
                sprLTCG_Sheet1.Cells(29, 4).Value = COAForeign_NRI
                sprLTCG_Sheet1.Cells(30, 4).Value = COAForeign_NRI
                sprLTCG_Sheet1.Cells(31, 4).Value = IIf(FMVForeign_NRI < SalePriceForeign_NRI, FMVForeign_NRI, SalePriceForeign_NRI)
                sprLTCG_Sheet1.Cells(32, 4).Value = FMVForeign_NRI
                sprLTCG_Sheet1.Cells(33, 4).Value = SalePriceForeign_NRI
                sprLTCG_Sheet1.Cells(34, 4).Value = TotalImprovementForeign_NRI
                sprLTCG_Sheet1.Cells(35, 4).Value = TransferExpencesForeign_NRI
                sprLTCG_Sheet1.Cells(39, 4).Value = TotalInvestmentForeign_NRI

                ' This fills dtLTCG_5eDed with one row per matching investment. When the total is
                ' positive, the block below clears it and rebuilds it as per-section sums.
                If TotalInvestmentForeign_NRI <> CInt(0.0) Then
                    Dim dataRows() As DataRow
                    dataRows = dtCGInvest.Select("AssetNo" & " in (" & strForeign_NRE_SC_54F_list & ")")
                    dtLTCG_5eDed.Clear()
                    For Each dr As DataRow In dataRows
                        Dim drw1 As DataRow
                        drw1 = dtLTCG_5eDed.NewRow()
                        drw1("AssesseeNo") = intAssesseeNo
                        drw1("AY") = strAY
                        drw1("Description") = sprLTCG_Sheet1.Cells(39, 3).Tag
                        drw1("Col1") = dr("Section").ToString
                        drw1("Col2") = dr("ExemptAmount").ToString
                        dtLTCG_5eDed.Rows.Add(drw1)
                    Next
                End If
            End If

            '/////////////////////////////////////////////////////////////////////////////////////////////////////////////
            'For listing 112A investment section
            SuminvestCrore = CDbl(0.0)
            SuminvestFC_54F = CDbl(0.0)
            SuminvestBSAP = CDbl(0.0)
            ' Investments of the listed assets are summed per section. 54EE and 54F each get their
            ' own total, and every other section is pooled into one total whose col1 is left
            ' empty. Example: 54EE 500000, 54F 200000 and 54EC 100000 give three rows: 54EE
            ' 500000, 54F 200000 and "" 100000.
            If TotalInvestmentForeign_NRI > CInt(0.0) Then

                dtLTCG_5eDed.Clear()
                dtLTCG_8eDed.Clear()
                Dim dataRows() As DataRow = dtCGInvest.Select("AssetNo" & " in (" & strForeign_NRE_SC_54F_list & ")")
                For Each dr As DataRow In dataRows
                    If dr("Section").ToString = "54EE" Then
                        SuminvestCrore = SuminvestCrore + Val(dr("ExemptAmount").ToString)
                    ElseIf dr("Section").ToString = "54F" Then
                        SuminvestFC_54F = SuminvestFC_54F + Val(dr("ExemptAmount").ToString)
                    Else
                        SuminvestBSAP = SuminvestBSAP + Val(dr("ExemptAmount").ToString)
                    End If
                Next

                ' Non-resident sums go to dtLTCG_8eDed, linked to cell (72,2), with the total in
                ' row 73. Resident sums go to dtLTCG_5eDed, linked to cell (39,3), with the total
                ' in row 39. A section sum of zero adds no row.
                If cboResStatus.Text = "Non-Resident" Then
                    If SuminvestCrore <> CInt(0.0) Then
                        Dim drw As DataRow
                        drw = dtLTCG_8eDed.NewRow()
                        drw("Description") = sprLTCG_Sheet1.Cells(72, 2).Tag
                        drw("AssesseeNo") = intAssesseeNo
                        drw("AY") = strAY
                        drw("col1") = "54EE"
                        drw("col2") = SuminvestCrore
                        dtLTCG_8eDed.Rows.Add(drw)
                    End If

                    If SuminvestFC_54F <> CInt(0.0) Then
                        Dim drw As DataRow
                        drw = dtLTCG_8eDed.NewRow()
                        drw("Description") = sprLTCG_Sheet1.Cells(72, 2).Tag
                        drw("AssesseeNo") = intAssesseeNo
                        drw("AY") = strAY
                        drw("col1") = "54F"
                        drw("col2") = SuminvestFC_54F
                        dtLTCG_8eDed.Rows.Add(drw)
                    End If

                    If SuminvestBSAP <> CInt(0.0) Then
                        Dim drw As DataRow
                        drw = dtLTCG_8eDed.NewRow()
                        drw("Description") = sprLTCG_Sheet1.Cells(72, 2).Tag
                        drw("AssesseeNo") = intAssesseeNo
                        drw("AY") = strAY
                        drw("col1") = ""
                        drw("col2") = SuminvestBSAP
                        dtLTCG_8eDed.Rows.Add(drw)
                    End If
                    sprLTCG_Sheet1.Cells(73, 4).Value = TotalInvestmentForeign_NRI
                Else  ' Checking 112A investment in Resident
                    sprLTCG_Sheet1.Cells(39, 4).Value = TotalInvestmentForeign_NRI
                    If SuminvestCrore <> CInt(0.0) Then
                        Dim drw As DataRow
                        drw = dtLTCG_5eDed.NewRow()
                        drw("Description") = sprLTCG_Sheet1.Cells(39, 3).Tag
                        drw("AssesseeNo") = intAssesseeNo
                        drw("AY") = strAY
                        drw("col1") = "54EE"
                        drw("col2") = SuminvestCrore
                        dtLTCG_5eDed.Rows.Add(drw)
                    End If

                    If SuminvestFC_54F <> CInt(0.0) Then
                        Dim drw As DataRow
                        drw = dtLTCG_5eDed.NewRow()
                        drw("Description") = sprLTCG_Sheet1.Cells(39, 3).Tag
                        drw("AssesseeNo") = intAssesseeNo
                        drw("AY") = strAY
                        drw("col1") = "54F"
                        drw("col2") = SuminvestFC_54F
                        dtLTCG_5eDed.Rows.Add(drw)
                    End If

                    If SuminvestBSAP <> CInt(0.0) Then
                        Dim drw As DataRow
                        drw = dtLTCG_5eDed.NewRow()
                        drw("Description") = sprLTCG_Sheet1.Cells(39, 3).Tag
                        drw("AssesseeNo") = intAssesseeNo
                        drw("AY") = strAY
                        drw("col1") = ""
                        drw("col2") = SuminvestBSAP
                        dtLTCG_5eDed.Rows.Add(drw)
                    End If
                End If
            End If
        End If

        '******************************************************************************************************************
        strsql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' dtCG is reused for the deemed-gain rows. From here on it no longer holds the capitalGain
        ' data.
        dtCG = New DataTable
        dtCG = GetTable(strsql)
        If dtCG.Rows.Count > 0 Then
            Dim drw As DataRow
            Dim rowNo1, rowSTCG As Int16
            Dim DeemCG As Double = 0
            Dim DeemCG1 As Double = 0
            Dim tempDeemCG As Double = 0
            Dim tempDeemCG1 As Double = 0
            rowNo1 = 0 : rowSTCG = 0
            For i = 0 To dtCG.Rows.Count - 1
                Dim ClaimedFrom As String
                ClaimedFrom = dtCG.Rows(i)("ClaimedFrom").ToString
                ' Any LTCG deemed row sets row 97 to "Yes". Sections 54, 54B, 54D, 54F, 54G and
                ' 54GA get a detail row and are summed for row 98. Any other section is only added
                ' to the row 99 total.
                If ClaimedFrom = "LTCG" Then
                    sprLTCG_Sheet1.Cells(97, 4).Text = "Yes"
                    If dtCG.Rows(i)("DeductionClaimed").ToString = "54" Or dtCG.Rows(i)("DeductionClaimed").ToString = "54B" Or dtCG.Rows(i)("DeductionClaimed").ToString = "54D" Or dtCG.Rows(i)("DeductionClaimed").ToString = "54F" Or dtCG.Rows(i)("DeductionClaimed").ToString = "54G" Or dtCG.Rows(i)("DeductionClaimed").ToString = "54GA" Then
                        drw = dtLTCG_DeemedInc.NewRow
                        drw("AssesseeNo") = intAssesseeNo
                        drw("AY") = strAY
                        drw("Description") = sprLTCG_Sheet1.Cells(98, 1).Tag
                        drw("Col1") = dtCG.Rows(i)("PreviousYear").ToString
                        drw("Col2") = dtCG.Rows(i)("DeductionClaimed").ToString
                        drw("Col3") = dtCG.Rows(i)("Year").ToString
                        drw("Col4") = dtCG.Rows(i)("AmountUtilized").ToString
                        drw("Col5") = dtCG.Rows(i)("DeemedCapitalGain").ToString
                        DeemCG1 = DeemCG1 + Val(dtCG.Rows(i)("DeemedCapitalGain").ToString)
                        dtLTCG_DeemedInc.Rows.Add(drw)
                    Else
                        ' The DeemedCapitalGain text is added to the Double directly and relies on
                        ' VB's implicit string-to-number conversion, whereas the branch above uses
                        ' Val.
                        tempDeemCG1 = tempDeemCG1 + dtCG.Rows(i)("DeemedCapitalGain").ToString
                    End If
                ElseIf ClaimedFrom = "STCG" Then
                    ' On the STCG side only 54B, 54D, 54G and 54GA produce detail rows and add to
                    ' row 50. Every other section is summed into row 51.
                    If dtCG.Rows(i)("DeductionClaimed").ToString = "54B" Or dtCG.Rows(i)("DeductionClaimed").ToString = "54D" Or dtCG.Rows(i)("DeductionClaimed").ToString = "54G" Or dtCG.Rows(i)("DeductionClaimed").ToString = "54GA" Then
                        drw = dtSTCG_DeemedCG.NewRow
                        drw("AssesseeNo") = intAssesseeNo
                        drw("AY") = strAY
                        drw("Description") = sprSTCG_Sheet1.Cells(50, 4).Tag
                        drw("Col1") = dtCG.Rows(i)("PreviousYear").ToString
                        drw("Col2") = dtCG.Rows(i)("DeductionClaimed").ToString
                        drw("Col3") = dtCG.Rows(i)("Year").ToString
                        drw("Col4") = dtCG.Rows(i)("AmountUtilized").ToString
                        drw("Col5") = dtCG.Rows(i)("DeemedCapitalGain").ToString
                        DeemCG = DeemCG + Val(dtCG.Rows(i)("DeemedCapitalGain").ToString)
                        dtSTCG_DeemedCG.Rows.Add(drw)
                    Else
                        tempDeemCG = tempDeemCG + dtCG.Rows(i)("DeemedCapitalGain").ToString
                    End If
                End If

            Next
            ' Row 50 becomes a button only when the detailed sum is non-zero. Rows 99 and 51 are
            ' written even when their totals are zero.
            If DeemCG <> 0 Then
                Dim btnBox As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                btnBox.Text = DeemCG
                sprSTCG_Sheet1.Cells(50, 4).Value = DeemCG
                sprSTCG_Sheet1.Cells(50, 4).CellType = btnBox
            End If
            If DeemCG1 <> 0 Then
                sprLTCG_Sheet1.Cells(98, 4).Value = DeemCG1
            End If
            sprLTCG_Sheet1.Cells(99, 4).Value = tempDeemCG1
            sprSTCG_Sheet1.Cells(51, 4).Value = tempDeemCG
        End If

        ' Each handler is called directly with Nothing for both sender and event args so that
        ' derived cells are recomputed from the values just written. Each land sheet is processed
        ' before its main sheet.
        sprSTCGLand_Change(Nothing, Nothing)
        sprSTCG_Change(Nothing, Nothing)
        sprLTCGLand_Change(Nothing, Nothing)
        sprLTCG_Change(Nothing, Nothing)

        ' Each investment row goes into the grid of its section, and rows with any other section
        ' are skipped. A grid grows when its counter reaches RowCount - 1, so one blank row always
        ' stays below the data. Example: RowCount 3 with counter 2 becomes 4 before row 2 is
        ' filled.
        For i = 0 To (dtCGInvest.Rows.Count - 1)
            Dim sec As String = dtCGInvest.Rows(i)("Section").ToString
            Select Case sec
                Case "54"
                    If intRow54 >= (sprCGDeduction54_Sheet1.RowCount - 1) Then sprCGDeduction54_Sheet1.RowCount += 1
                    sprCGDeduction54_Sheet1.Cells(intRow54, 0).Text = dtCGInvest.Rows(i)("SaleDate").ToString
                    sprCGDeduction54_Sheet1.Cells(intRow54, 4).Text = dtCGInvest.Rows(i)("ExemptAmount").ToString
                    ' Amounts invested through "Capital Gain Account Scheme" go to column 3, and
                    ' every other kind of investment goes to column 1. The exempt amount sits in
                    ' column 4.
                    If dtCGInvest.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                        sprCGDeduction54_Sheet1.Cells(intRow54, 3).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    Else
                        sprCGDeduction54_Sheet1.Cells(intRow54, 1).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    End If
                    sprCGDeduction54_Sheet1.Cells(intRow54, 2).Text = dtCGInvest.Rows(i)("InvestmentDate").ToString
                    intRow54 = intRow54 + 1
                Case "54B"
                    If intRow54B >= (sprCGDeduction54B_Sheet1.RowCount - 1) Then sprCGDeduction54B_Sheet1.RowCount += 1
                    sprCGDeduction54B_Sheet1.Cells(intRow54B, 0).Text = dtCGInvest.Rows(i)("SaleDate").ToString
                    sprCGDeduction54B_Sheet1.Cells(intRow54B, 4).Text = dtCGInvest.Rows(i)("ExemptAmount").ToString
                    If dtCGInvest.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                        sprCGDeduction54B_Sheet1.Cells(intRow54B, 3).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    Else
                        sprCGDeduction54B_Sheet1.Cells(intRow54B, 1).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    End If
                    sprCGDeduction54B_Sheet1.Cells(intRow54B, 2).Text = dtCGInvest.Rows(i)("InvestmentDate").ToString
                    intRow54B = intRow54B + 1
                Case "54D"
                    If intRow54D >= (sprCGDeduction54D_Sheet1.RowCount - 1) Then sprCGDeduction54D_Sheet1.RowCount += 1
                    sprCGDeduction54D_Sheet1.Cells(intRow54D, 0).Text = dtCGInvest.Rows(i)("SaleDate").ToString
                    sprCGDeduction54D_Sheet1.Cells(intRow54D, 4).Text = dtCGInvest.Rows(i)("ExemptAmount").ToString
                    If dtCGInvest.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                        sprCGDeduction54D_Sheet1.Cells(intRow54D, 3).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    Else
                        sprCGDeduction54D_Sheet1.Cells(intRow54D, 1).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    End If
                    sprCGDeduction54D_Sheet1.Cells(intRow54D, 2).Text = dtCGInvest.Rows(i)("InvestmentDate").ToString
                    intRow54D = intRow54D + 1
                ' The 54EC grid has no account-scheme split. The investment goes to column 1, the
                ' date to column 2 and the exempt amount to column 3. The 54EE and 115F grids
                ' below use the same layout.
                Case "54EC"
                    If intRow54EC >= (sprCGDeduction54EC_Sheet1.RowCount - 1) Then sprCGDeduction54EC_Sheet1.RowCount += 1
                    sprCGDeduction54EC_Sheet1.Cells(intRow54EC, 0).Text = dtCGInvest.Rows(i)("SaleDate").ToString
                    sprCGDeduction54EC_Sheet1.Cells(intRow54EC, 3).Text = dtCGInvest.Rows(i)("ExemptAmount").ToString
                    sprCGDeduction54EC_Sheet1.Cells(intRow54EC, 1).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    sprCGDeduction54EC_Sheet1.Cells(intRow54EC, 2).Text = dtCGInvest.Rows(i)("InvestmentDate").ToString
                    intRow54EC = intRow54EC + 1
                Case "54EE"
                    If intRow54EE >= (sprCGDeduction54EE_Sheet1.RowCount - 1) Then sprCGDeduction54EE_Sheet1.RowCount += 1
                    sprCGDeduction54EE_Sheet1.Cells(intRow54EE, 0).Text = dtCGInvest.Rows(i)("SaleDate").ToString
                    sprCGDeduction54EE_Sheet1.Cells(intRow54EE, 3).Text = dtCGInvest.Rows(i)("ExemptAmount").ToString
                    sprCGDeduction54EE_Sheet1.Cells(intRow54EE, 1).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    sprCGDeduction54EE_Sheet1.Cells(intRow54EE, 2).Text = dtCGInvest.Rows(i)("InvestmentDate").ToString
                    intRow54EE = intRow54EE + 1

                Case "54F"
                    If intRow54F >= (sprCGDeduction54F_Sheet1.RowCount - 1) Then sprCGDeduction54F_Sheet1.RowCount += 1
                    sprCGDeduction54F_Sheet1.Cells(intRow54F, 0).Text = dtCGInvest.Rows(i)("SaleDate").ToString
                    sprCGDeduction54F_Sheet1.Cells(intRow54F, 4).Text = dtCGInvest.Rows(i)("ExemptAmount").ToString
                    If dtCGInvest.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                        sprCGDeduction54F_Sheet1.Cells(intRow54F, 3).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    Else
                        sprCGDeduction54F_Sheet1.Cells(intRow54F, 1).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    End If
                    sprCGDeduction54F_Sheet1.Cells(intRow54F, 2).Text = dtCGInvest.Rows(i)("InvestmentDate").ToString
                    intRow54F = intRow54F + 1

                Case "54G"
                    If intRow54G >= (sprCGDeduction54G_Sheet1.RowCount - 1) Then sprCGDeduction54G_Sheet1.RowCount += 1
                    sprCGDeduction54G_Sheet1.Cells(intRow54G, 0).Text = dtCGInvest.Rows(i)("SaleDate").ToString
                    sprCGDeduction54G_Sheet1.Cells(intRow54G, 4).Text = dtCGInvest.Rows(i)("ExemptAmount").ToString
                    If dtCGInvest.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                        sprCGDeduction54G_Sheet1.Cells(intRow54G, 3).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    Else
                        sprCGDeduction54G_Sheet1.Cells(intRow54G, 1).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    End If
                    sprCGDeduction54G_Sheet1.Cells(intRow54G, 2).Text = dtCGInvest.Rows(i)("InvestmentDate").ToString
                    intRow54G = intRow54G + 1

                ' The 54GA grid places its fields further right. Sale date is in column 0,
                ' investment in column 4 or 6 (6 for the account scheme), date in column 5 and
                ' exempt amount in column 7.
                Case "54GA"
                    If intRow54GA >= (sprCGDeduction54GA_Sheet1.RowCount - 1) Then sprCGDeduction54GA_Sheet1.RowCount += 1
                    sprCGDeduction54GA_Sheet1.Cells(intRow54GA, 0).Text = dtCGInvest.Rows(i)("SaleDate").ToString
                    sprCGDeduction54GA_Sheet1.Cells(intRow54GA, 7).Text = dtCGInvest.Rows(i)("ExemptAmount").ToString
                    If dtCGInvest.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                        sprCGDeduction54GA_Sheet1.Cells(intRow54GA, 6).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    Else
                        sprCGDeduction54GA_Sheet1.Cells(intRow54GA, 4).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    End If
                    sprCGDeduction54GA_Sheet1.Cells(intRow54GA, 5).Text = dtCGInvest.Rows(i)("InvestmentDate").ToString
                    intRow54GA = intRow54GA + 1

                Case "115F"
                    If intRow115F >= (sprCGDeduction115F_Sheet1.RowCount - 1) Then sprCGDeduction115F_Sheet1.RowCount += 1
                    sprCGDeduction115F_Sheet1.Cells(intRow115F, 0).Text = dtCGInvest.Rows(i)("SaleDate").ToString
                    sprCGDeduction115F_Sheet1.Cells(intRow115F, 3).Text = dtCGInvest.Rows(i)("ExemptAmount").ToString
                    sprCGDeduction115F_Sheet1.Cells(intRow115F, 1).Text = Val(dtCGInvest.Rows(i)("InvestmentAmount").ToString)
                    sprCGDeduction115F_Sheet1.Cells(intRow115F, 2).Text = dtCGInvest.Rows(i)("InvestmentDate").ToString
                    intRow115F = intRow115F + 1

            End Select
        Next


        ' Each deduction grid's handler runs after all investment rows are placed.
        ' CalculateTotalCG runs after every sheet and grid handler has run.
        sprCGDeduction54_Change(Nothing, Nothing)
        sprCGDeduction54B_Change(Nothing, Nothing)
        sprCGDeduction54EC_Change(Nothing, Nothing)
        sprCGDeduction54EE_Change(Nothing, Nothing)
        sprCGDeduction54G_Change(Nothing, Nothing)
        sprCGDeduction54GA_Change(Nothing, Nothing)
        sprCGDeduction54D_Change(Nothing, Nothing)
        sprCGDeduction115F_Change(Nothing, Nothing)
        sprCGDeduction54F_Change(Nothing, Nothing)
        CalculateTotalCG()

        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
        dtCG = New DataTable
        dtCG = GetTable(strsql)
        Dim j As Int16 = 1
        ' At most five instalment rows are shown, in columns 1 to 5 in InstallmentNo order. Later
        ' rows are ignored, and row 3 of the grid is never written.
        For i = 0 To dtCG.Rows.Count - 1
            If j >= 6 Then Exit For
            ' Negative values are shown as 0. Example: an STCG10 value of -2500 is displayed as 0,
            ' while 4000 stays 4000.
            sprSetOffCY_Sheet1.Cells(0, j).Text = IIf(Val(dtCG.Rows(i)("STCG10").ToString) < CInt(0), CInt(0), Val(dtCG.Rows(i)("STCG10").ToString))
            sprSetOffCY_Sheet1.Cells(1, j).Text = IIf(Val(dtCG.Rows(i)("STCG30").ToString) < CInt(0), CInt(0), Val(dtCG.Rows(i)("STCG30").ToString))
            sprSetOffCY_Sheet1.Cells(2, j).Text = IIf(Val(dtCG.Rows(i)("STCG").ToString) < CInt(0), CInt(0), Val(dtCG.Rows(i)("STCG").ToString))
            sprSetOffCY_Sheet1.Cells(4, j).Text = IIf(Val(dtCG.Rows(i)("LTCG10").ToString) < CInt(0), CInt(0), Val(dtCG.Rows(i)("LTCG10").ToString))
            sprSetOffCY_Sheet1.Cells(5, j).Text = IIf(Val(dtCG.Rows(i)("LTCG20").ToString) < CInt(0), CInt(0), Val(dtCG.Rows(i)("LTCG20").ToString))
            j = j + CInt(1)
        Next
        ' Both tables are released once their rows have been copied into the sheets and side
        ' tables.
        dtCG.Dispose()
        dtCGInvest.Dispose()

    End Sub
End Class
