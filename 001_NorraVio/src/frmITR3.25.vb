' Rebuilds the capital gain schedule on the form from saved data for the current assessee and
' assessment year. The work happens in four passes. The first pass reads the capitalGain rows in
' RowID order and sorts each row, by CGType, AssetType, tax rate and indexation rate, into local
' running totals. It also records the 1-based positions of rows that carry investments. The second
' pass writes those totals into the STCG and LTCG sheets and uses the recorded positions to pick
' matching CGInvestment rows for the exemption grids. The third pass copies every CGInvestment row
' into the grid for its section, and then loads installment breakup and deemed gain rows.
' CalculateTotalCG runs after the deduction grids are filled and again after the deemed values are
' written, so the totals reflect both.
Option Strict Off
Option Explicit On


Imports FarPoint.Win.Spread.CellType
Imports NorraVio.ClsGeneral
Imports Microsoft.Office.Interop

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Schedule CG - Fill Previous Saved Data"
    ''' <summary>
    ''' Every accumulator below starts at zero or Nothing and is only added to inside the row loop,
    ''' so values from an earlier call never carry over. The string lists of asset numbers begin as
    ''' Nothing; this is why they are compared with "" before the first append.
    ''' </summary>
    Private Sub FillScheduleCG()
        Dim dblSTCG10 As Double
        Dim dblSTCG30 As Double
        Dim dblRestSTCG As Double
        Dim strAssetNostcg As String
        Dim strAssetNoltcg As String
        Dim strAssetNoLand As String
        Dim strAssetNoOthers As String
        Dim strAssetNoGovt As String
        Dim strAssetNoltcg112 As String = ""

        Dim dblSTCG111A15 As Double
        Dim dblSTCG111A15Pur As Double
        Dim dblSTCG111A15Imp As Double
        Dim dblSTCG111A15Exp As Double

        Dim dblSTCGLandSale As Double
        Dim dblSTCGLandStamp As Double
        Dim dblSTCGLandPur As Double
        Dim dblSTCGLandImp As Double
        Dim dblSTCGLandExp As Double
        Dim dblSTCGLandInv As Double

        Dim dblSTCGListedSale As Double
        Dim dblSTCGOtherSale As Double
        Dim dblSTCGOtherStamp As Double
        Dim dblSTCGOtherPur As Double
        Dim dblSTCGOtherImp As Double
        Dim dblSTCGOtherExp As Double
        Dim dblSTCGOtherInv As Double

        Dim dblLTCGOtherSale As Double
        Dim dblLTCGOtherStamp As Double
        Dim dblLTCGOtherPur As Double
        Dim dblLTCGOtherImp As Double
        Dim dblLTCGOtherExp As Double
        Dim dblLTCGOtherInv As Double

        Dim dblRestLTCG30 As Double
        Dim dblLTCGLandStamp As Double
        Dim dblLTCGLandIndx As Double
        Dim dblLTCGLandImp As Double
        Dim dblLTCGLandExp As Double
        Dim dblLTCGLandInv As Double

        Dim dblLTCGRestSale As Double
        Dim dblRestLTCG10 As Double
        Dim dblLTCGRestStamp As Double
        Dim dblLTCGRestCost As Double
        Dim dblLTCGRestImp As Double
        Dim dblLTCGRestExp As Double
        Dim dblLTCGRestInv As Double

        Dim dblLTCGBondSale As Double
        Dim dblLTCGBondStamp As Double
        Dim dblLTCGBondPur As Double
        Dim dblLTCGBondImp As Double
        Dim dblLTCGBondExp As Double
        Dim dblLTCGBondInv As Double

        Dim dblSTCGDeemed As Double
        Dim dblLTCGDeemed As Double

        Dim rowsCount As Integer
        Dim dblLTCGexp As Double
        Dim dblLTCGimp As Double
        Dim dblLTCGsales As Double
        Dim dblLTCGpur As Double
        Dim dblLTCGdv As Double
        Dim dblLTCGshareof As Double
        Dim dblLTCGtotShares As Double
        Dim dblLTCGinv As Double
        Dim dblLTCGindx As Double

        Dim dblSTCGexp As Double
        Dim dblSTCGinv As Double
        Dim strAssetType As String
        Dim strType As String
        Dim strTaxRate As String

        Dim tabResult As DataTable
        Dim tabResult1 As DataRow()
        Dim tabResult2 As DataTable
        Dim rowCount As Integer

        ' Doubles backslashes and single quotes in the year before it goes into an SQL literal.
        ' For example, an apostrophe in A'B becomes A''B.
        Dim strAYSql As String = Replace(Replace(strAY, "\", "\\"), "'", "''")

        ' The order by RowID matters because the loop records each row's position (rowCount + 1)
        ' as its asset number. Those numbers are later matched against CGInvestment.AssetNo.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAYSql & "'" & "order by RowID"
        tabResult = Connect.GetTable(strsql)
        If tabResult.Rows.Count > 0 Then
            ' Per-row working values are reset here. dblLTCGpur and dblLTCGindx are not reset, but
            ' both branches below always assign them.
            For rowCount = 0 To tabResult.Rows.Count - 1
                dblLTCGshareof = 0
                dblLTCGtotShares = 0
                dblLTCGsales = 0
                dblLTCGimp = 0
                dblLTCGdv = 0
                dblLTCGexp = 0
                dblLTCGinv = 0
                strAssetType = tabResult.Rows(rowCount)("AssetType").ToString
                ' CType on a string raises a conversion error for an empty or non-numeric field,
                ' unlike the Val calls used for the other columns.
                dblLTCGshareof = CType(tabResult.Rows(rowCount)("ShareOfAsset").ToString, Double)
                dblLTCGtotShares = CType(tabResult.Rows(rowCount)("CapitalGainShares").ToString, Double)
                ' strTaxRate holds Val's Double converted to text, for example "15". With Option
                ' Strict Off, the later comparison with 15 is done numerically.
                strTaxRate = Val(tabResult.Rows(rowCount)("TaxRate").ToString)
                ' A positive share scales sale, stamp valuation, purchase, indexed cost and
                ' expenses by the share before rounding. For example, a share of 0.5 and a
                ' SalePrice of 200 gives sales of 100.
                If dblLTCGshareof > 0 Then
                    dblLTCGsales = Math.Round(Val(tabResult.Rows(rowCount)("SalePrice").ToString) * dblLTCGshareof)
                    dblLTCGdv = Val(Math.Round(Val(tabResult.Rows(rowCount)("ValuationForStamp").ToString) * dblLTCGshareof))
                    ' A stamp valuation that comes out as -1 after scaling is treated as zero.
                    If dblLTCGdv = -1 Then
                        dblLTCGdv = 0
                    End If
                    ' In the shared case only, the stamp value is raised to at least the sale
                    ' value. For example, sales 100 and dv 75 gives dv 100. The whole-asset branch
                    ' below keeps the stored valuation as it is.
                    If dblLTCGdv <= dblLTCGsales Then
                        dblLTCGdv = dblLTCGsales
                    End If
                    dblLTCGpur = Val(Math.Round(Val(tabResult.Rows(rowCount)("PurchasePrice").ToString) * dblLTCGshareof))
                    dblLTCGindx = Val(Math.Round(Val(tabResult.Rows(rowCount)("IndexCast").ToString) * dblLTCGshareof))
                    dblLTCGexp = Val(Math.Round(Val(tabResult.Rows(rowCount)("TransferExpences").ToString) * dblLTCGshareof))
                Else
                    ' With no share, the stored figures are used whole and only rounded. Transfer
                    ' expenses are the exception and are taken unrounded.
                    dblLTCGsales = Math.Round(Val(tabResult.Rows(rowCount)("SalePrice").ToString))
                    dblLTCGdv = Math.Round(Val(tabResult.Rows(rowCount)("ValuationForStamp").ToString))
                    If dblLTCGdv = -1 Then
                        dblLTCGdv = 0
                    End If
                    dblLTCGpur = Math.Round(Val(tabResult.Rows(rowCount)("PurchasePrice").ToString))
                    dblLTCGindx = Math.Round(Val(tabResult.Rows(rowCount)("IndexCast").ToString))
                    dblLTCGexp = Val(tabResult.Rows(rowCount)("TransferExpences").ToString)
                End If
                If dblLTCGshareof > 0 Then
                    dblLTCGimp = Math.Round(Val(tabResult.Rows(rowCount)("TotalImprovement").ToString) * dblLTCGshareof)
                Else
                    dblLTCGimp = Math.Round(Val(tabResult.Rows(rowCount)("TotalImprovement").ToString))
                End If
                ' TotalInvestment is never scaled by the share. Any value above zero marks this
                ' row's position for the investment lookups below.
                dblLTCGinv = Math.Round(Val(tabResult.Rows(rowCount)("TotalInvestment").ToString))
                ' Rows with an empty AssetType add nothing to any total.
                If strAssetType <> "" Then
                    strType = Trim(tabResult.Rows(rowCount)("CGType").ToString)
                    ' Only a trimmed CGType of exactly "STCG" takes this branch. Every other
                    ' value, including an empty one, is handled as long term in the Else part.
                    If strType = "STCG" Then
                        ' Depreciable assets take their figure from CapitalGainShares rather than
                        ' from sale and cost. The total is written to STCG cell (59,4).
                        If strAssetType = "Depreciable Asset" Then
                            If dblLTCGshareof > 0 Then
                                dblRestSTCG = dblRestSTCG + Math.Round(dblLTCGtotShares)
                            Else
                                dblRestSTCG = dblRestSTCG + Math.Round(dblLTCGtotShares)
                            End If
                        Else
                            ' Listed or fund types at a rate of 15 feed the 111A totals, which
                            ' keep sale, purchase, improvement and expenses but no stamp
                            ' valuation. The same types at any other rate fall to the last Else
                            ' below.
                            If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "STCG111A@15 Manually" Or strAssetType = "STCG111A@15 (Specify)" Or strAssetType = "STCG111A @ 15% (Specify)" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Units of Debts Oriented Mutual Fund") And strTaxRate = 15 Then
                                dblSTCG111A15 = dblSTCG111A15 + dblLTCGsales
                                dblSTCG111A15Pur = dblSTCG111A15Pur + dblLTCGpur
                                dblSTCG111A15Imp = dblSTCG111A15Imp + dblLTCGimp
                                dblSTCG111A15Exp = dblSTCG111A15Exp + dblLTCGexp
                            ElseIf strAssetType = "Agricultural Land" Or strAssetType = "Residential Property" Or strAssetType = "Land" Or strAssetType = "Plot" Or strAssetType = "Shop" Or strAssetType = "Building" Then
                                ' The first property row sets both sums directly. Each later row
                                ' first lifts the running sale to the larger of running sale and
                                ' running stamp, then adds the larger of this row's sale and
                                ' stamp. For example, rows (100,120) then (50,40) give a sale of
                                ' 120+50=170 and a stamp of 160.
                                If dblSTCGLandSale = 0 Then
                                    dblSTCGLandSale = dblSTCGLandSale + dblLTCGsales
                                    dblSTCGLandStamp = dblSTCGLandStamp + dblLTCGdv
                                Else
                                    dblSTCGLandSale = If(dblSTCGLandSale > dblSTCGLandStamp, dblSTCGLandSale, dblSTCGLandStamp)
                                    dblSTCGLandSale = dblSTCGLandSale + If(dblLTCGsales > dblLTCGdv, dblLTCGsales, dblLTCGdv)
                                    dblSTCGLandStamp = dblSTCGLandStamp + dblLTCGdv
                                End If
                                dblSTCGLandPur = dblSTCGLandPur + dblLTCGpur
                                dblSTCGLandImp = dblSTCGLandImp + dblLTCGimp
                                dblSTCGLandExp = dblSTCGLandExp + dblLTCGexp
                                dblSTCGLandInv = dblSTCGLandInv + dblLTCGinv
                                ' Positions are kept as a comma list such as "1,3" so they can be
                                ' dropped straight into a DataTable.Select "in (...)" filter.
                                If dblLTCGinv > 0 Then
                                    If strAssetNoltcg = "" Then
                                        strAssetNoltcg = (rowCount + 1).ToString
                                    Else
                                        strAssetNoltcg = Trim(strAssetNoltcg.ToString) + "," + (rowCount + 1).ToString
                                    End If
                                End If
                            Else
                                ' Types starting with "Listed" only add their sale to a separate
                                ' listed total, written to cell (50,4). Their cost figures still
                                ' go into the shared Other totals below.
                                If strAssetType.StartsWith("Listed") Then
                                    dblSTCGListedSale = dblSTCGListedSale + dblLTCGsales
                                Else
                                    ' Non-listed other assets use the same larger-of merge as the
                                    ' land totals, so cell (49,4) ends up with the larger of the
                                    ' two running sums.
                                    If dblSTCGOtherSale = 0 Then
                                        dblSTCGOtherSale = dblSTCGOtherSale + dblLTCGsales
                                        dblSTCGOtherStamp = dblSTCGOtherStamp + dblLTCGdv
                                    Else
                                        dblSTCGOtherSale = If(dblSTCGOtherSale > dblSTCGOtherStamp, dblSTCGOtherSale, dblSTCGOtherStamp)
                                        dblSTCGOtherSale = dblSTCGOtherSale + If(dblLTCGsales > dblLTCGdv, dblLTCGsales, dblLTCGdv)
                                        dblSTCGOtherStamp = dblSTCGOtherStamp + dblLTCGdv
                                    End If
                                End If
                                ' Purchase, improvement, expenses and investment are summed for
                                ' every row reaching this Else, listed or not. Investment
                                ' positions go to strAssetNoltcg112 for the sprSTCG2 grid.
                                dblSTCGOtherPur = dblSTCGOtherPur + dblLTCGpur
                                dblSTCGOtherImp = dblSTCGOtherImp + dblLTCGimp
                                dblSTCGOtherExp = dblSTCGOtherExp + dblLTCGexp
                                dblSTCGOtherInv = dblSTCGOtherInv + dblLTCGinv
                                If dblLTCGinv > 0 Then
                                    If strAssetNoltcg112 = "" Then
                                        strAssetNoltcg112 = (rowCount + 1).ToString
                                    Else
                                        strAssetNoltcg112 = Trim(strAssetNoltcg112.ToString) + "," + (rowCount + 1).ToString
                                    End If
                                End If
                            End If
                            ' Once a short-term row has been added to a total, the jump skips the
                            ' rest of the loop body for that row.
                            GoTo NextRecord
                        End If
                    Else
                        ' Listed or fund rows with a nonzero stamp valuation are flagged. A
                        ' flagged row skips the indexed branch and, because it cannot match the
                        ' manual 20% or bond types, it reaches the jump below and adds nothing.
                        Dim blnCheck As Boolean = False
                        If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Units of Debts Oriented Mutual Fund") And Math.Round(Val(tabResult.Rows(rowCount)("ValuationForStamp").ToString)) <> 0 Then
                            blnCheck = True
                        End If
                        ' Long-term rows with both an indexation rate and a tax rate, and not
                        ' flagged, are treated as indexed. They use dblLTCGindx as their cost
                        ' instead of the purchase price.
                        If Val(tabResult.Rows(rowCount)("IndexCastRate").ToString) <> 0 And Val(tabResult.Rows(rowCount)("TaxRate").ToString) <> 0 And blnCheck = False Then
                            ' Indexed property rows use the larger-of merge for the land sale and
                            ' stamp, written to LTCG cells (2,4) to (4,4). Investment positions go
                            ' to strAssetNoLand.
                            If strAssetType = "Agricultural Land" Or strAssetType = "Residential Property" Or strAssetType = "Land" Or strAssetType = "Plot" Or strAssetType = "Shop" Or strAssetType = "Building" Then
                                If dblRestLTCG30 = 0 Then
                                    dblRestLTCG30 = dblRestLTCG30 + dblLTCGsales
                                    dblLTCGLandStamp = dblLTCGLandStamp + dblLTCGdv
                                Else
                                    dblRestLTCG30 = If(dblRestLTCG30 > dblLTCGLandStamp, dblRestLTCG30, dblLTCGLandStamp)
                                    dblRestLTCG30 = dblRestLTCG30 + If(dblLTCGsales > dblLTCGdv, dblLTCGsales, dblLTCGdv)
                                    dblLTCGLandStamp = dblLTCGLandStamp + dblLTCGdv
                                End If
                                dblLTCGLandIndx = dblLTCGLandIndx + dblLTCGindx
                                dblLTCGLandImp = dblLTCGLandImp + dblLTCGimp
                                dblLTCGLandExp = dblLTCGLandExp + dblLTCGexp
                                dblLTCGLandInv = dblLTCGLandInv + dblLTCGinv
                                If dblLTCGinv > 0 Then
                                    If strAssetNoLand = "" Then
                                        strAssetNoLand = (rowCount + 1).ToString
                                    Else
                                        strAssetNoLand = Trim(strAssetNoLand.ToString) + "," + (rowCount + 1).ToString
                                    End If
                                End If
                            Else
                                ' Indexed non-property rows are summed plainly, without the
                                ' larger-of merge, into the Rest totals. Their investment
                                ' positions go to strAssetNoOthers.
                                dblLTCGRestSale = dblLTCGRestSale + dblLTCGsales
                                dblLTCGRestStamp = dblLTCGRestStamp + dblLTCGdv
                                dblLTCGRestCost = dblLTCGRestCost + dblLTCGindx
                                dblLTCGRestImp = dblLTCGRestImp + dblLTCGimp
                                dblLTCGRestExp = dblLTCGRestExp + dblLTCGexp
                                dblLTCGRestInv = dblLTCGRestInv + dblLTCGinv
                                If dblLTCGinv > 0 Then
                                    If strAssetNoOthers = "" Then
                                        strAssetNoOthers = (rowCount + 1).ToString
                                    Else
                                        strAssetNoOthers = Trim(strAssetNoOthers.ToString) + "," + (rowCount + 1).ToString
                                    End If
                                End If
                            End If
                        Else
                            ' The manual 20% types use the Rest totals too, but they take the
                            ' purchase price as cost because no indexed cost applies here.
                            If strAssetType = "LTCG@20 Manually" Or strAssetType = "LTCG@20 (Specify)" Or strAssetType = "LTCG @ 20% (Specify)" Then
                                dblLTCGRestSale = dblLTCGRestSale + dblLTCGsales
                                dblLTCGRestStamp = dblLTCGRestStamp + dblLTCGdv
                                dblLTCGRestCost = dblLTCGRestCost + dblLTCGpur
                                dblLTCGRestImp = dblLTCGRestImp + dblLTCGimp
                                dblLTCGRestExp = dblLTCGRestExp + dblLTCGexp
                                dblLTCGRestInv = dblLTCGRestInv + dblLTCGinv
                                If dblLTCGinv > 0 Then
                                    If strAssetNoOthers = "" Then
                                        strAssetNoOthers = (rowCount + 1).ToString
                                    Else
                                        strAssetNoOthers = Trim(strAssetNoOthers.ToString) + "," + (rowCount + 1).ToString
                                    End If
                                End If
                            ElseIf strAssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                ' The bond type keeps its own totals. Its investment positions go
                                ' to strAssetNoGovt, which drives the sprDeduct6 rows.
                                dblLTCGBondSale = dblLTCGBondSale + dblLTCGsales
                                dblLTCGBondStamp = dblLTCGBondStamp + dblLTCGdv
                                dblLTCGBondPur = dblLTCGBondPur + dblLTCGpur
                                dblLTCGBondImp = dblLTCGBondImp + dblLTCGimp
                                dblLTCGBondExp = dblLTCGBondExp + dblLTCGexp
                                dblLTCGBondInv = dblLTCGBondInv + dblLTCGinv
                                If dblLTCGinv > 0 Then
                                    If strAssetNoGovt = "" Then
                                        strAssetNoGovt = (rowCount + 1).ToString
                                    Else
                                        strAssetNoGovt = Trim(strAssetNoGovt.ToString) + "," + (rowCount + 1).ToString
                                    End If
                                End If
                            Else
                                ' Flagged listed or fund rows, meaning those with a nonzero stamp
                                ' valuation, are skipped here.
                                If blnCheck = True Then
                                    GoTo NextRecord
                                Else
                                    ' Listed and UTI or equity fund rows with a zero stamp
                                    ' valuation reach this branch. The debt fund type is not in
                                    ' this test, so it falls to the final Else.
                                    If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund") And Math.Round(Val(tabResult.Rows(rowCount)("ValuationForStamp").ToString)) = 0 Then
                                        ' Listed rows add their sale to dblRestLTCG10, written to
                                        ' cell (72,4). Fund rows merge into the Rest sale with the
                                        ' larger-of rule. Both kinds add their cost figures to the
                                        ' Rest totals.
                                        If strAssetType.StartsWith("Listed") Then
                                            dblRestLTCG10 = dblRestLTCG10 + dblLTCGsales
                                        Else
                                            If dblLTCGRestSale = 0 Then
                                                dblLTCGRestSale = dblLTCGRestSale + dblLTCGsales
                                                dblLTCGRestStamp = dblLTCGRestStamp + dblLTCGdv
                                            Else
                                                dblLTCGRestSale = If(dblLTCGRestSale > dblLTCGRestStamp, dblLTCGRestSale, dblLTCGRestStamp)
                                                dblLTCGRestSale = dblLTCGRestSale + If(dblLTCGsales > dblLTCGdv, dblLTCGsales, dblLTCGdv)
                                                dblLTCGRestStamp = dblLTCGRestStamp + dblLTCGdv
                                            End If
                                        End If
                                        dblLTCGRestCost = dblLTCGRestCost + dblLTCGpur
                                        dblLTCGRestImp = dblLTCGRestImp + dblLTCGimp
                                        dblLTCGRestExp = dblLTCGRestExp + dblLTCGexp
                                        dblLTCGRestInv = dblLTCGRestInv + dblLTCGinv
                                        If dblLTCGinv > 0 Then
                                            If strAssetNoOthers = "" Then
                                                strAssetNoOthers = (rowCount + 1).ToString
                                            Else
                                                strAssetNoOthers = Trim(strAssetNoOthers.ToString) + "," + (rowCount + 1).ToString
                                            End If
                                        End If
                                    ElseIf strAssetType = "Slump Sale" Then
                                        ' A slump sale's sale value goes to dblSTCG30, which is
                                        ' written to LTCG cell (14,4). Its purchase price goes to
                                        ' dblSTCG10, which no cell below receives.
                                        dblSTCG30 = dblSTCG30 + dblLTCGsales
                                        dblSTCG10 = dblSTCG10 + dblLTCGpur
                                    Else
                                        ' Every remaining long-term row lands in the Other totals
                                        ' shown at LTCG rows 30 to 34. Its investment positions go
                                        ' to strAssetNostcg for sprDeduct31.
                                        dblLTCGOtherSale = dblLTCGOtherSale + dblLTCGsales
                                        dblLTCGOtherStamp = dblLTCGOtherStamp + dblLTCGdv
                                        dblLTCGOtherPur = dblLTCGOtherPur + dblLTCGpur
                                        dblLTCGOtherImp = dblLTCGOtherImp + dblLTCGimp
                                        dblLTCGOtherExp = dblLTCGOtherExp + dblLTCGexp
                                        dblLTCGOtherInv = dblLTCGOtherInv + dblLTCGinv
                                        If dblLTCGinv > 0 Then
                                            If strAssetNostcg = "" Then
                                                strAssetNostcg = (rowCount + 1).ToString
                                            Else
                                                strAssetNostcg = Trim(strAssetNostcg.ToString) + "," + (rowCount + 1).ToString
                                            End If
                                        End If

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
NextRecord:
            Next
        End If

        ' Writing starts only after the loop, so each cell receives a total over all rows. Cell
        ' (4,4) shows the larger of the land sale and stamp sums.
        sprSTCG_Sheet1.Cells(2, 4).Value = dblSTCGLandSale
        sprSTCG_Sheet1.Cells(3, 4).Value = dblSTCGLandStamp
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(dblSTCGLandSale > dblSTCGLandStamp, dblSTCGLandSale, dblSTCGLandStamp)
        sprSTCG_Sheet1.Cells(6, 4).Value = dblSTCGLandPur
        sprSTCG_Sheet1.Cells(7, 4).Value = dblSTCGLandImp
        sprSTCG_Sheet1.Cells(8, 4).Value = dblSTCGLandExp
        sprSTCG_Sheet1.Cells(11, 4).Value = dblSTCGLandInv

        ' One read of CGInvestment serves every filtered lookup below and also the per-section
        ' pass at the end.
        strsql = "select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        tabResult2 = Connect.GetTable(strsql)
        ' The asset-number filter only runs when that group has investment, so an empty list never
        ' reaches Select.
        If dblSTCGLandInv > 0 Then
            rowCount = 0
            ' Matching investment rows are copied into sprSTCG1 from its first row down. The same
            ' handler as the button's is then run with Nothing arguments.
            tabResult1 = tabResult2.Select("AssetNo in (" & strAssetNoltcg & ")")
            For Each drInvestment As DataRow In tabResult1
                sprSTCG1_Sheet1.Cells(rowCount, 0).Text = drInvestment("Section").ToString
                sprSTCG1_Sheet1.Cells(rowCount, 1).Text = drInvestment("ExemptAmount").ToString
                rowCount = rowCount + 1
            Next
            btnSTCG1_Click(Nothing, Nothing)
        End If
        ' This writes a label into the value column of row 17, above the 111A totals.
        sprSTCG_Sheet1.Cells(17, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(18, 4).Value = dblSTCG111A15
        sprSTCG_Sheet1.Cells(20, 4).Value = dblSTCG111A15Pur
        sprSTCG_Sheet1.Cells(21, 4).Value = dblSTCG111A15Imp
        sprSTCG_Sheet1.Cells(22, 4).Value = dblSTCG111A15Exp

        ' The other-asset sale and stamp sums and their larger value go to rows 47 to 49. The
        ' separate listed sale goes to row 50.
        sprSTCG_Sheet1.Cells(47, 4).Value = dblSTCGOtherSale
        sprSTCG_Sheet1.Cells(48, 4).Value = dblSTCGOtherStamp
        sprSTCG_Sheet1.Cells(49, 4).Value = If(dblSTCGOtherSale > dblSTCGOtherStamp, dblSTCGOtherSale, dblSTCGOtherStamp)
        sprSTCG_Sheet1.Cells(50, 4).Value = dblSTCGListedSale

        sprSTCG_Sheet1.Cells(53, 4).Value = dblSTCGOtherPur
        sprSTCG_Sheet1.Cells(54, 4).Value = dblSTCGOtherImp
        sprSTCG_Sheet1.Cells(55, 4).Value = dblSTCGOtherExp
        ' This follows the same pattern as the land grid, using the positions collected for
        ' non-listed and listed STCG others.
        If dblSTCGOtherInv > 0 Then
            rowCount = 0
            tabResult1 = tabResult2.Select("AssetNo in (" & strAssetNoltcg112 & ")")
            For Each drInvestment As DataRow In tabResult1
                sprSTCG2_Sheet1.Cells(rowCount, 0).Text = drInvestment("Section").ToString
                sprSTCG2_Sheet1.Cells(rowCount, 1).Text = drInvestment("ExemptAmount").ToString
                rowCount = rowCount + 1
            Next
            btnSTCG2_Click(Nothing, Nothing)
        End If

        ' The depreciable asset total from CapitalGainShares goes to cell (59,4).
        sprSTCG_Sheet1.Cells(59, 4).Value = dblRestSTCG
        '------LTCG FIll Other
        sprLTCG_Sheet1.Cells(20, 4).Value = dblLTCGBondSale
        ' Row 21, between sale and purchase, is not written for bonds, and dblLTCGBondStamp is not
        ' used.
        sprLTCG_Sheet1.Cells(22, 4).Value = dblLTCGBondPur
        sprLTCG_Sheet1.Cells(23, 4).Value = dblLTCGBondImp
        sprLTCG_Sheet1.Cells(24, 4).Value = dblLTCGBondExp
        ' These two variables are reused here as accumulators for bond exemptions.
        dblSTCGinv = 0
        dblSTCGexp = 0
        rowCount = 0
        If dblLTCGBondInv > 0 Then
            tabResult1 = tabResult2.Select("AssetNo in (" & strAssetNoGovt & ")")
            For Each drInvestment As DataRow In tabResult1
                ' Only section "54EC" is summed on its own. Every other section's amount is summed
                ' under the "54F" label. For example, 54EC 5000, 54 3000 and 54F 2000 give rows of
                ' 5000 and 5000.
                If drInvestment("Section").ToString = "54EC" Then
                    dblSTCGexp = dblSTCGexp + Val(drInvestment("ExemptAmount").ToString)
                Else
                    dblSTCGinv = dblSTCGinv + Val(drInvestment("ExemptAmount").ToString)
                End If
            Next
        End If
        ' Rows are written only for nonzero sums, so with no 54EC amount the "54F" line takes row
        ' 0.
        If dblSTCGexp > 0 Then
            sprDeduct6_Sheet1.Cells(rowCount, 0).Text = "54EC"
            sprDeduct6_Sheet1.Cells(rowCount, 1).Text = dblSTCGexp
            rowCount = rowCount + 1
        End If
        If dblSTCGinv > 0 Then
            sprDeduct6_Sheet1.Cells(rowCount, 0).Text = "54F"
            sprDeduct6_Sheet1.Cells(rowCount, 1).Text = dblSTCGinv
            rowCount = rowCount + 1
        End If
        ' The bond deduction total is set after sprDeduct6 is filled.
        SetTotalDeduction(sprDeduct6_Sheet1, 27, 4)

        ' Indexed property totals go to LTCG rows 2 to 8. Cell (4,4) takes the larger of sale and
        ' stamp.
        sprLTCG_Sheet1.Cells(2, 4).Value = dblRestLTCG30
        sprLTCG_Sheet1.Cells(3, 4).Value = dblLTCGLandStamp
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(dblRestLTCG30 > dblLTCGLandStamp, dblRestLTCG30, dblLTCGLandStamp)

        sprLTCG_Sheet1.Cells(6, 4).Value = dblLTCGLandIndx
        sprLTCG_Sheet1.Cells(7, 4).Value = dblLTCGLandImp
        sprLTCG_Sheet1.Cells(8, 4).Value = dblLTCGLandExp


        ' Land investment amounts are capped against the remaining land investment total, which
        ' shrinks as rows are used. For example, with 10000 and rows of 6000 and 7000, the grid
        ' shows 6000 and then 4000, and any later row gets 0.
        If dblLTCGLandInv > 0 Then
            rowCount = 0
            tabResult1 = tabResult2.Select("AssetNo in (" & strAssetNoLand & ")")
            For Each drInvestment As DataRow In tabResult1
                ' One row is appended whenever the next index would go past the sheet's current
                ' rows.
                If rowCount < sprDeduct1_Sheet1.RowCount Then
                Else
                    sprDeduct1_Sheet1.RowCount = sprDeduct1_Sheet1.RowCount + 1
                End If
                sprDeduct1_Sheet1.Cells(rowCount, 0).Text = drInvestment("Section").ToString
                sprDeduct1_Sheet1.Cells(rowCount, 1).Text = If(Val(drInvestment("ExemptAmount").ToString) > dblLTCGLandInv, dblLTCGLandInv, Val(drInvestment("ExemptAmount").ToString))
                ' The net effect of this If and the line above is that each cell holds the smaller
                ' of the row's amount and what remains of dblLTCGLandInv.
                If Val(drInvestment("ExemptAmount").ToString) >= dblLTCGLandInv Then
                    sprDeduct1_Sheet1.Cells(rowCount, 1).Text = dblLTCGLandInv
                    dblLTCGLandInv = 0
                Else
                    sprDeduct1_Sheet1.Cells(rowCount, 1).Text = If(Val(drInvestment("ExemptAmount").ToString) > dblLTCGLandInv, dblLTCGLandInv, Val(drInvestment("ExemptAmount").ToString))
                    dblLTCGLandInv = dblLTCGLandInv - Val(drInvestment("ExemptAmount").ToString)
                    If dblLTCGLandInv < 0 Then
                        dblLTCGLandInv = 0
                    End If
                End If
                rowCount = rowCount + 1
            Next
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        End If
        ' The slump sale's sale total is written here.
        sprLTCG_Sheet1.Cells(14, 4).Value = dblSTCG30

        ' The Rest totals go to rows 69 to 77. The listed-only sale from dblRestLTCG10 goes
        ' separately to row 72.
        sprLTCG_Sheet1.Cells(69, 4).Value = dblLTCGRestSale
        sprLTCG_Sheet1.Cells(70, 4).Value = dblLTCGRestStamp
        sprLTCG_Sheet1.Cells(71, 4).Value = IIf(dblLTCGRestSale > dblLTCGRestStamp, dblLTCGRestSale, dblLTCGRestStamp)
        sprLTCG_Sheet1.Cells(72, 4).Value = dblRestLTCG10
        sprLTCG_Sheet1.Cells(75, 4).Value = dblLTCGRestCost
        sprLTCG_Sheet1.Cells(76, 4).Value = dblLTCGRestImp
        sprLTCG_Sheet1.Cells(77, 4).Value = dblLTCGRestExp
        ' The exemption accumulators are cleared again so the bond sums do not leak into the Rest
        ' grid.
        dblSTCGinv = 0
        dblSTCGexp = 0
        rowCount = 0
        ' The split is the same as for bonds: 54EC on its own and every other section under "54F".
        ' These rows go to sprDeduct7.
        If dblLTCGRestInv > 0 Then
            tabResult1 = tabResult2.Select("AssetNo in (" & strAssetNoOthers & ")")
            For Each drInvestment As DataRow In tabResult1
                If drInvestment("Section").ToString = "54EC" Then
                    dblSTCGexp = dblSTCGexp + Val(drInvestment("ExemptAmount").ToString)
                Else
                    dblSTCGinv = dblSTCGinv + Val(drInvestment("ExemptAmount").ToString)
                End If
            Next
        End If
        If dblSTCGexp > 0 Then
            sprDeduct7_Sheet1.Cells(rowCount, 0).Text = "54EC"
            sprDeduct7_Sheet1.Cells(rowCount, 1).Text = dblSTCGexp
            rowCount = rowCount + 1
        End If
        If dblSTCGinv > 0 Then
            sprDeduct7_Sheet1.Cells(rowCount, 0).Text = "54F"
            sprDeduct7_Sheet1.Cells(rowCount, 1).Text = dblSTCGinv
            rowCount = rowCount + 1
        End If
        ' The Rest deduction total is set after sprDeduct7 is filled.
        SetTotalDeduction(sprDeduct7_Sheet1, 80, 4)

        ' The descriptive text for the Other block is placed in the value column of row 29.
        sprLTCG_Sheet1.Cells(29, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
        sprLTCG_Sheet1.Cells(30, 4).Value = dblLTCGOtherSale
        sprLTCG_Sheet1.Cells(32, 4).Value = dblLTCGOtherPur
        sprLTCG_Sheet1.Cells(33, 4).Value = dblLTCGOtherImp
        sprLTCG_Sheet1.Cells(34, 4).Value = dblLTCGOtherExp
        ' Other-asset investment rows are copied as they are, section and amount, into
        ' sprDeduct31.
        If dblLTCGOtherInv > 0 Then
            rowCount = 0
            tabResult1 = tabResult2.Select("AssetNo in (" & strAssetNostcg & ")")
            For Each drInvestment As DataRow In tabResult1
                sprDeduct31_Sheet1.Cells(rowCount, 0).Text = drInvestment("Section").ToString
                sprDeduct31_Sheet1.Cells(rowCount, 1).Text = drInvestment("ExemptAmount").ToString
                rowCount = rowCount + 1
            Next
        End If

        ' This runs whether or not sprDeduct31 received any rows.
        SetTotalDeduction(sprDeduct31_Sheet1, 37, 4)
        ' The first total is taken once all sale totals and deduction grids above are in place.
        CalculateTotalCG()
        ' This loop covers every CGInvestment row, not only those matched by asset number.
        rowsCount = tabResult2.Rows.Count - 1
        rowCount = 0
        Dim ss54 As Integer
        Dim ss54B As Integer
        Dim ss54D As Integer
        Dim ss54EE As Integer
        Dim ss54GA As Integer
        Dim ss54G As Integer
        Dim ss54EC As Integer
        Dim ss54F As Integer
        Dim ss115F As Integer
        ss54 = 0
        ss54B = 0
        ss54D = 0
        ss54EE = 0
        ss54GA = 0
        ss54G = 0
        ss54EC = 0
        ss54F = 0
        ss115F = 0
        ' Each section has its own counter, so rows of that section fill its grid from row 0 in
        ' table order. Rows whose section matches none of the tests are ignored.
        For rowCount = 0 To rowsCount
            If tabResult2.Rows(rowCount)("Section").ToString = "54" Then
                ' For section 54, a row is appended when the counter reaches the last row index,
                ' which keeps a spare row at the end.
                If ss54 >= sprCGDeduction54_Sheet1.RowCount - 1 Then
                    sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1
                End If
                sprCGDeduction54_Sheet1.Cells(ss54, 0).Text = tabResult2.Rows(rowCount)("SaleDate").ToString
                sprCGDeduction54_Sheet1.Cells(ss54, 4).Text = tabResult2.Rows(rowCount)("ExemptAmount").ToString
                ' An amount placed in the "Capital Gain Account Scheme" goes to column 3, and any
                ' other amount goes to column 1. The exempt amount is always in column 4.
                If tabResult2.Rows(rowCount)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54_Sheet1.Cells(ss54, 3).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54_Sheet1.Cells(ss54, 1).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54_Sheet1.Cells(ss54, 2).Text = tabResult2.Rows(rowCount)("InvestmentDate").ToString
                ss54 = ss54 + 1
            End If
            If tabResult2.Rows(rowCount)("Section").ToString = "54B" Then
                If sprCGDeduction54B_Sheet1.RowCount - 1 < ss54B Then
                Else
                    sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1
                End If
                sprCGDeduction54B_Sheet1.Cells(ss54B, 0).Text = tabResult2.Rows(rowCount)("SaleDate").ToString
                sprCGDeduction54B_Sheet1.Cells(ss54B, 4).Text = tabResult2.Rows(rowCount)("ExemptAmount").ToString
                If tabResult2.Rows(rowCount)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54B_Sheet1.Cells(ss54B, 3).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54B_Sheet1.Cells(ss54B, 1).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54B_Sheet1.Cells(ss54B, 2).Text = tabResult2.Rows(rowCount)("InvestmentDate").ToString
                ss54B = ss54B + 1
            End If
            If tabResult2.Rows(rowCount)("Section").ToString = "54D" Then
                If sprCGDeduction54D_Sheet1.RowCount - 1 < ss54D Then
                Else
                    sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1
                End If
                sprCGDeduction54D_Sheet1.Cells(ss54D, 0).Text = tabResult2.Rows(rowCount)("SaleDate").ToString
                sprCGDeduction54D_Sheet1.Cells(ss54D, 4).Text = tabResult2.Rows(rowCount)("ExemptAmount").ToString
                If tabResult2.Rows(rowCount)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54D_Sheet1.Cells(ss54D, 3).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54D_Sheet1.Cells(ss54D, 1).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54D_Sheet1.Cells(ss54D, 2).Text = tabResult2.Rows(rowCount)("InvestmentDate").ToString
                ss54D = ss54D + 1
            End If
            ' The 54EC, 54EE and 115F grids have no account-scheme column. The investment goes to
            ' column 1 and the exempt amount to column 3.
            If tabResult2.Rows(rowCount)("Section").ToString = "54EC" Then
                If sprCGDeduction54EC_Sheet1.RowCount - 1 < ss54EC Then
                Else
                    sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1
                End If
                sprCGDeduction54EC_Sheet1.Cells(ss54EC, 0).Text = tabResult2.Rows(rowCount)("SaleDate").ToString
                sprCGDeduction54EC_Sheet1.Cells(ss54EC, 3).Text = tabResult2.Rows(rowCount)("ExemptAmount").ToString
                sprCGDeduction54EC_Sheet1.Cells(ss54EC, 1).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                sprCGDeduction54EC_Sheet1.Cells(ss54EC, 2).Text = tabResult2.Rows(rowCount)("InvestmentDate").ToString
                ss54EC = ss54EC + 1
            End If
            If tabResult2.Rows(rowCount)("Section").ToString = "54EE" Then
                If sprCGDeduction54EE_Sheet1.RowCount - 1 < ss54EE Then
                Else
                    sprCGDeduction54EE_Sheet1.RowCount = sprCGDeduction54EE_Sheet1.RowCount + 1
                End If
                sprCGDeduction54EE_Sheet1.Cells(ss54EE, 0).Text = tabResult2.Rows(rowCount)("SaleDate").ToString
                sprCGDeduction54EE_Sheet1.Cells(ss54EE, 3).Text = tabResult2.Rows(rowCount)("ExemptAmount").ToString
                sprCGDeduction54EE_Sheet1.Cells(ss54EE, 1).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                sprCGDeduction54EE_Sheet1.Cells(ss54EE, 2).Text = tabResult2.Rows(rowCount)("InvestmentDate").ToString
                ss54EE = ss54EE + 1
            End If
            If tabResult2.Rows(rowCount)("Section").ToString = "54F" Then
                If sprCGDeduction54F_Sheet1.RowCount - 1 < ss54F Then
                Else
                    sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1
                End If
                sprCGDeduction54F_Sheet1.Cells(ss54F, 0).Text = tabResult2.Rows(rowCount)("SaleDate").ToString
                sprCGDeduction54F_Sheet1.Cells(ss54F, 4).Text = tabResult2.Rows(rowCount)("ExemptAmount").ToString
                If tabResult2.Rows(rowCount)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54F_Sheet1.Cells(ss54F, 3).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54F_Sheet1.Cells(ss54F, 1).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54F_Sheet1.Cells(ss54F, 2).Text = tabResult2.Rows(rowCount)("InvestmentDate").ToString
                ss54F = ss54F + 1
            End If
            If tabResult2.Rows(rowCount)("Section").ToString = "54G" Then
                If sprCGDeduction54G_Sheet1.RowCount - 1 < ss54G Then
                Else
                    sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1
                End If
                sprCGDeduction54G_Sheet1.Cells(ss54G, 0).Text = tabResult2.Rows(rowCount)("SaleDate").ToString
                sprCGDeduction54G_Sheet1.Cells(ss54G, 4).Text = tabResult2.Rows(rowCount)("ExemptAmount").ToString
                If tabResult2.Rows(rowCount)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54G_Sheet1.Cells(ss54G, 3).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54G_Sheet1.Cells(ss54G, 1).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54G_Sheet1.Cells(ss54G, 2).Text = tabResult2.Rows(rowCount)("InvestmentDate").ToString
                ss54G = ss54G + 1
            End If
            If tabResult2.Rows(rowCount)("Section").ToString = "54GA" Then
                If sprCGDeduction54GA_Sheet1.RowCount - 1 < ss54GA Then
                Else
                    sprCGDeduction54GA_Sheet1.RowCount = sprCGDeduction54GA_Sheet1.RowCount + 1
                End If
                sprCGDeduction54GA_Sheet1.Cells(ss54GA, 0).Text = tabResult2.Rows(rowCount)("SaleDate").ToString
                ' The 54GA grid uses wider columns: exempt amount in 7, account scheme in 6, other
                ' investment in 4, investment date in 5.
                sprCGDeduction54GA_Sheet1.Cells(ss54GA, 7).Text = tabResult2.Rows(rowCount)("ExemptAmount").ToString
                If tabResult2.Rows(rowCount)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54GA_Sheet1.Cells(ss54GA, 6).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54GA_Sheet1.Cells(ss54GA, 4).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54GA_Sheet1.Cells(ss54GA, 5).Text = tabResult2.Rows(rowCount)("InvestmentDate").ToString
                ss54GA = ss54GA + 1
            End If
            If tabResult2.Rows(rowCount)("Section").ToString = "115F" Then
                If sprCGDeduction115F_Sheet1.RowCount - 1 < ss115F Then
                Else
                    sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1
                End If
                sprCGDeduction115F_Sheet1.Cells(ss115F, 0).Text = tabResult2.Rows(rowCount)("SaleDate").ToString
                sprCGDeduction115F_Sheet1.Cells(ss115F, 3).Text = tabResult2.Rows(rowCount)("ExemptAmount").ToString
                sprCGDeduction115F_Sheet1.Cells(ss115F, 1).Text = Val(tabResult2.Rows(rowCount)("InvestmentAmount").ToString)
                sprCGDeduction115F_Sheet1.Cells(ss115F, 2).Text = tabResult2.Rows(rowCount)("InvestmentDate").ToString
                ss115F = ss115F + 1
            End If
        Next
        ' Each section's change handler is run with Nothing arguments once its grid is loaded.
        sprCGDeduction54_Change(Nothing, Nothing)
        sprCGDeduction54B_Change(Nothing, Nothing)
        sprCGDeduction54EC_Change(Nothing, Nothing)
        sprCGDeduction54EE_Change(Nothing, Nothing)
        sprCGDeduction54G_Change(Nothing, Nothing)
        sprCGDeduction54GA_Change(Nothing, Nothing)
        sprCGDeduction54D_Change(Nothing, Nothing)
        sprCGDeduction115F_Change(Nothing, Nothing)
        sprCGDeduction54F_Change(Nothing, Nothing)
        ' Installments are read in InstallmentNo order. The first five fill sheet columns 1 to 5.
        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAYSql & "' order by InstallmentNo"
        tabResult = New DataTable
        tabResult = Connect.GetTable(strsql)
        Dim intSpreadCol As Int16
        intSpreadCol = 1
        For rowCount = 0 To tabResult.Rows.Count - 1
            ' Loading stops once column 6 is reached, so a sixth installment or any later one is
            ' not shown.
            If intSpreadCol < 6 Then
            Else
                Exit For
            End If
            ' Negative amounts are shown as 0. For example, a stored STCG10 of -200 appears as 0.
            sprSetOffCY_Sheet1.Cells(0, intSpreadCol).Text = IIf(Val(tabResult.Rows(rowCount)("STCG10").ToString) < 0, 0, Val(tabResult.Rows(rowCount)("STCG10").ToString))
            sprSetOffCY_Sheet1.Cells(1, intSpreadCol).Text = IIf(Val(tabResult.Rows(rowCount)("STCG30").ToString) < 0, 0, Val(tabResult.Rows(rowCount)("STCG30").ToString))
            sprSetOffCY_Sheet1.Cells(2, intSpreadCol).Text = IIf(Val(tabResult.Rows(rowCount)("STCG").ToString) < 0, 0, Val(tabResult.Rows(rowCount)("STCG").ToString))
            sprSetOffCY_Sheet1.Cells(3, intSpreadCol).Text = IIf(Val(tabResult.Rows(rowCount)("LTCG10").ToString) < 0, 0, Val(tabResult.Rows(rowCount)("LTCG10").ToString))
            sprSetOffCY_Sheet1.Cells(4, intSpreadCol).Text = IIf(Val(tabResult.Rows(rowCount)("LTCG20").ToString) < 0, 0, Val(tabResult.Rows(rowCount)("LTCG20").ToString))
            intSpreadCol = intSpreadCol + 1
        Next

        ' The deemed gain rows are loaded after the investment grids because they add to the
        ' totals recomputed at the end of this block.
        strsql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        tabResult = New DataTable
        tabResult = Connect.GetTable(strsql)
        If tabResult.Rows.Count > 0 Then
            Dim intRowLT8 As Int16
            Dim intRowST3 As Int16
            intRowLT8 = 0
            intRowST3 = 0
            For rowCount = 0 To tabResult.Rows.Count - 1
                ' Only "LTCG" and "STCG" in ClaimedFrom are handled. Rows with any other value are
                ' ignored.
                Select Case tabResult.Rows(rowCount)("ClaimedFrom").ToString
                    Case "LTCG"
                        ' This marks the LTCG deemed question as "Yes" as soon as any long-term
                        ' deemed row exists.
                        sprLTCG_Sheet1.Cells(82, 4).Text = "Yes"
                        ' Rows with a DeductionClaimed value are listed one per grid row, and the
                        ' grid grows by one when full. Rows with an empty DeductionClaimed only
                        ' add their DeemedCapitalGain to a total, and an empty gain there raises a
                        ' conversion error.
                        If tabResult.Rows(rowCount)("DeductionClaimed").ToString <> "" Then
                            If intRowLT8 < sprDeduct8_Sheet1.RowCount Then
                            Else
                                sprDeduct8_Sheet1.RowCount = sprDeduct8_Sheet1.RowCount + 1
                            End If
                            sprDeduct8_Sheet1.Cells(intRowLT8, 0).Text = tabResult.Rows(rowCount)("PreviousYear").ToString
                            sprDeduct8_Sheet1.Cells(intRowLT8, 1).Text = tabResult.Rows(rowCount)("DeductionClaimed").ToString
                            sprDeduct8_Sheet1.Cells(intRowLT8, 2).Text = tabResult.Rows(rowCount)("Year").ToString
                            sprDeduct8_Sheet1.Cells(intRowLT8, 3).Text = tabResult.Rows(rowCount)("AmountUtilized").ToString
                            sprDeduct8_Sheet1.Cells(intRowLT8, 4).Text = tabResult.Rows(rowCount)("DeemedCapitalGain").ToString
                            intRowLT8 = intRowLT8 + 1
                        Else
                            dblLTCGDeemed = dblLTCGDeemed + CType(tabResult.Rows(rowCount)("DeemedCapitalGain").ToString, Double)
                        End If
                    Case "STCG"
                        ' The short-term rows follow the same split, listing into sprSTCG3 or
                        ' adding to dblSTCGDeemed.
                        If tabResult.Rows(rowCount)("DeductionClaimed").ToString <> "" Then
                            If intRowST3 < sprSTCG3_Sheet1.RowCount Then
                            Else
                                sprSTCG3_Sheet1.RowCount = sprSTCG3_Sheet1.RowCount + 1
                            End If
                            sprSTCG3_Sheet1.Cells(intRowST3, 0).Text = tabResult.Rows(rowCount)("PreviousYear").ToString
                            sprSTCG3_Sheet1.Cells(intRowST3, 1).Text = tabResult.Rows(rowCount)("DeductionClaimed").ToString
                            sprSTCG3_Sheet1.Cells(intRowST3, 2).Text = tabResult.Rows(rowCount)("Year").ToString
                            sprSTCG3_Sheet1.Cells(intRowST3, 3).Text = tabResult.Rows(rowCount)("AmountUtilized").ToString
                            sprSTCG3_Sheet1.Cells(intRowST3, 4).Text = tabResult.Rows(rowCount)("DeemedCapitalGain").ToString
                            intRowST3 = intRowST3 + 1
                        Else
                            dblSTCGDeemed = dblSTCGDeemed + CType(tabResult.Rows(rowCount)("DeemedCapitalGain").ToString, Double)
                        End If
                End Select
            Next
            ' The button handlers run with Nothing arguments before the summed deemed amounts are
            ' written to cells (84,4) and (64,4).
            btnLTCG8_Click(Nothing, Nothing)
            btnSTCG3_Click(Nothing, Nothing)
            sprLTCG_Sheet1.Cells(84, 4).Value = dblLTCGDeemed
            sprSTCG_Sheet1.Cells(64, 4).Value = dblSTCGDeemed
            ' The totals are recomputed so the deemed amounts are included. This happens only when
            ' deemed rows exist.
            CalculateTotalCG()
        End If
        ' The quarterly breakup runs for five argument pairs, 5 to 9 paired with 0 to 4, after
        ' every total above has been set.
        FillCGQuartlyBreakUp(5, 0)
        FillCGQuartlyBreakUp(6, 1)
        FillCGQuartlyBreakUp(7, 2)
        FillCGQuartlyBreakUp(8, 3)
        FillCGQuartlyBreakUp(9, 4)
        ' tabResult now refers to the CGDeemed table, so only that table and the CGInvestment
        ' table are disposed here.
        tabResult.Dispose()
        tabResult2.Dispose()
    End Sub
#End Region
End Class
