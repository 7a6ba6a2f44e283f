' Loads one assessee's capital gain data for the current assessment year from the database and
' spreads it across the form's FarPoint Spread sheets and its in-memory detail tables. Each
' capital gain row is scaled by its share of asset, then routed by CGType, AssetType, tax rate,
' IndexCastRate and a raw -1 stamp valuation to one of three places: a per-asset land column, a
' per-security row of the 112A or 115AD grid, or running totals written to the STCG and LTCG
' summary sheets after the loop. Buyer and exemption rows are joined to an asset by its 1-based
' position in the capital gain table, used as AssetNo. After the summary cells are set, the
' sheets' change routines run, then the exemption grids by section, the installment set-off
' columns, the deemed gain rows, and last the quarterly break-up calls. The method relies on form
' state: intAssesseeNo, strAY, the shared strsql field, Connect, cboResStatus and the dtSTCG_* and
' dtLTCG_* tables.
Imports Microsoft.VisualBasic.ControlChars
Imports System.Data.OleDb
Imports System.Convert
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; it leaves its results in spreadsheet cells and in
    ''' the detail tables. Every accumulator below is a local starting at zero, so each call builds
    ''' its totals afresh. This method does not blank the spreadsheet cells before writing, so any
    ''' cell it does not touch on a given run keeps its earlier content.
    ''' </summary>
    Private Sub FillScheduleCG()
        Dim dtTemp, dtTemp1111, dtTemp2222, dtTempInv As DataTable
        Dim intRowID As Short
        Dim strAssetType, strSTCGUTI_Size, strSTCGOther_Size, strLTCGUTI_Size, strLTCGOther_Size, strLTCGDebenture_Size As String
        Dim strCGType, strTaxRate As String
        Dim NoofSTCGUTI, NoofSTCGOther, NoofLTCGUTI, NoofLTCGOther, NoofLTCGDebenture As Short
        Dim TotalShareofAsset, TotalSalePrice, TotalValuationForStamp, TotalIndexCast, TotalTransferExpense, TotalFMV, TotalImprovement, TotalCOA, TotalInvestment, TotalExemptedAmount, TotalPurchasePrice As Double
        Dim STCGUTI_TotalShareOfAsset, STCGUTI_TotalSalePrice, STCGUTI_TotalValuationForStamp, STCGUTI_TotalIndexCast, STCGUTI_TotalTransferExpense, STCGUTI_TotalImprovement, STCGUTI_TotalFMV, STCGUTI_TotalCOA, STCGUTI_TotalInvestment, STCGUTI_TotalExemptedAmount, STCGUTI_TotalPurchasePrice As Double
        Dim STCGOther_TotalShareOfAsset, STCGOther_TotalTransferExpense, STCGOther_TotalValuationForStamp, STCGOther_TotalSalePrice, STCGOther_TotalPurchasePrice, STCGOther_TotalIndexCast As Double
        Dim STCGOther_TotalImprovement, STCGOther_TotalCOA, STCGOther_TotalFMV, STCGOther_TotalInvestment, STCGOther_TotalExemptedAmount As Double
        Dim STCGIndex_TotalShareOfAsset, STCGIndex_TotalTransferExpense, STCGIndex_TotalValuationForStamp, STCGIndex_TotalSalePrice, STCGIndex_TotalPurchasePrice, STCGIndex_TotalIndexCast As Double
        Dim STCGIndex_TotalImprovement, STCGIndex_TotalCOA, STCGIndex_TotalFMV, STCGIndex_TotalInvestment, STCGIndex_TotalExemptedAmount As Double
        Dim LTCGUTI_TotalShareOfAsset, LTCGUTI_TotalSalePrice, LTCGUTI_TotalValuationForStamp, LTCGUTI_TotalIndexCast, LTCGUTI_TotalTransferExpense, LTCGUTI_TotalImprovement, LTCGUTI_TotalFMV, LTCGUTI_TotalCOA, LTCGUTI_TotalInvestment, LTCGUTI_TotalExemptedAmount, LTCGUTI_TotalPurchasePrice As Double
        Dim LTCGIndex_TotalShareOfAsset, LTCGIndex_TotalSalePrice, LTCGIndex_TotalValuationForStamp, LTCGIndex_TotalIndexCast, LTCGIndex_TotalTransferExpense, LTCGIndex_TotalImprovement, LTCGIndex_TotalFMV, LTCGIndex_TotalCOA, LTCGIndex_TotalInvestment, LTCGIndex_TotalExemptedAmount As Double
        Dim LTCGOther_TotalShareOfAsset, LTCGOther_TotalSalePrice, LTCGOther_TotalValuationForStamp, LTCGOther_TotalIndexCast, LTCGOther_TotalTransferExpense, LTCGOther_TotalImprovement, LTCGOther_TotalFMV, LTCGOther_TotalCOA, LTCGOther_TotalInvestment, LTCGOther_TotalExemptedAmount, LTCGOther_TotalPurchasePrice As Double
        Dim LTCGDebanture_TotalShareOfAsset, LTCGDebanture_TotalSalePrice, LTCGDebanture_TotalValuationForStamp, LTCGDebanture_TotalIndexCast, LTCGDebanture_TotalTransferExpense, LTCGDebanture_TotalImprovement, LTCGDebanture_TotalFMV, LTCGDebanture_TotalCOA, LTCGDebanture_TotalInvestment, LTCGDebanture_TotalExemptedAmount, LTCGDebanture_TotalPurchasePrice As Double
        Dim STCGUTI_Names, STCGOther_Names, LTCGUTI_Names, LTCGDebanture_Names, STCGIndex_Names, LTCGOther_Names As String
        Dim NRITotalSaleProcess, NRITotalPurchasePrice, NRITotalFMV, NRITotalImprovement, NRITotalTransferExpense, NRITotalInvestment, NRITotalCOA As Double
        Dim STCGOther_TotalCapital, STCG15, STCG24, LTCG10, LTCG20, LTSlumpsalePurPrice As Double
        Dim IsinCodeRowPosition, RowPosition As Int16
        Dim DedEligible As String = ""
        Dim STSlumpsale, LTSlumpsale As Double
        Dim CG54Btotal, CG54Dtotal, CG54ECtotal, CG54Gtotal, CG54GAtotal As Int16
        Dim RowID, ColID As Short
        Dim NonListedLS_TotalSalePrice, NonListedLS_TotalValueofAsset, NonListedLS_TotalfairMarketValue, NonListedLS_TotalCostofAcquisition, NonListedLS_TotalCostofImprovement, NonListedLS_TotalTransferExpense, NonListedLS_TotalDeduction, NonListedLS_TotalCapitalGain, _
       NonListedLS_TotalShareofAsset, NonListedLS_TotalIndexCast As Double
        ' VB identifiers ignore case, so the LTCGotherLS_* names here and the LTCGOtherLS_*
        ' spellings used later are the same variables, and LTCGother_TotalSalePrice is the
        ' LTCGOther_TotalSalePrice declared above. The indexed non-land branch, the manual 20%
        ' branch and the listed non-marker branch therefore all add into one shared set of totals.
        Dim LTCGotherLS_TotalSalePrice, LTCGotherLS_TotalValueofAsset, LTCGotherLS_TotalfairMarketValue, LTCGotherLS_TotalCostofAcquisition, LTCGotherLS_TotalCostofImprovement, LTCGotherLS_TotalTransferExpense, _
         LTCGotherLS_TotalDeduction, LTCGotherLS_TotalCapitalGain, LTCGotherLS_TotalShareofAsset, LTCGotherLS_TotalIndexCast As Double
        ' Row order by RowID matters: later code treats each row's 1-based position in this table
        ' (Cnt + 1) as its AssetNo when it selects buyer rows from CGBuyer and exemption rows from
        ' CGInvestment.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "'" & "order by RowID"
        dtTemp = Connect.GetTable(strsql)
        strsql = "select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "' order by AssetNo"
        dtTempInv = Connect.GetTable(strsql)
        ' The exemption rows are used three ways: filtered per asset with DataTable.Select,
        ' filtered by a comma list of asset numbers for the summary deductions, and walked in full
        ' at the end to fill the section grids.
        strsql = "select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        Dim dtEx As DataTable = Connect.GetTable(strsql)
        strsql = "Select MultipalExemptionFlag From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & Replace(strAY, "'", "''") & "'"
        ' The value is turned into text and compared with the literal "True" later; any other
        ' text, empty included, takes the path where listed marker rows fill the 112A or 115AD
        ' grid one row per security.
        Dim strMulExemption As String = Connect.Getsqlvalue(strsql, Nothing).ToString
        Dim dr2(), dr1() As DataRow
        ' LSTI is the next free row in whichever of sprCG112A or sprCG115AD is being filled. Only
        ' one of the two grids is written in a run, because both choices read the same
        ' cboResStatus text.
        Dim LSTI As Short = 0
        Dim strBuyerName, strBuyerPAN, strBuyerPercen, strBuyerAddress, strBuyerPin, strBuyerAmount As String

        ' The spb_* totals gather listed marker rows only when strMulExemption is "True". In that
        ' mode the rows are summed here instead of being listed in a grid, and the totals are
        ' written straight to the LTCG sheet after the loop.
        Dim spb_TotalTransferPrice, spb_TotalCostOfAcquisition, spb_TotalCOA, spb_TotalCapitalGain, spb_TotalPurchasePrice, spb_TotalImprovment, spb_TotalTransferExpense As Double
        Dim spbShareTotalTransferPrice, spbShareTotalCostOfAcquisition, spbShareTotalDeduction, spbShareTotalCapitalGain, spbShareTotalPurchasePrice, spbShareTotalImprovment, spbShareTotalTransferExpense As Double
        Dim apb_TotalTransferPrice, apb_TotalCostOfAcquisition, apb_TotalCapitalGain, apb_TotalPurchasePrice, apb_TotalImprovment, apb_TotalTransferExpense As Double
        Dim apbShareTotalTransferPrice, apbShareTotalCostOfAcquisition, apbShareTotalCapitalGain, apbShareTotalPurchasePrice, apbShareTotalImprovment, apbShareTotalTransferExpense As Double
        Dim lteLstSpb_TotalTransferPrice, lteLstSpb_TotalCostOfAcquisition, lteLstSpb_TotalTransferexpense, lteLstSpb_TotalCapitalGain, lteLstSpb_TotalPurchasePrice, lteLstSpb_TotalImprovment As Double
        Dim lteLstApb_TotalPurchasePrice, lteLstApb_TotalTransferPrice, lteLstApb_TotalCostOfAcquisition, lteLstApb_TotalCapitalGain As Double
        Dim desc1, desc2, desc3 As String
        ' With no capital gain rows the detail tables are not cleared and the loop is skipped, but
        ' the summary cells below are still written, all with zero totals.
        If dtTemp.Rows.Count > 0 Then

            ' The detail tables are cleared before refilling, so a second call does not duplicate
            ' buyer, deduction or deemed rows added by the first.
            dtSTCG_Land.Clear()
            dtSTCG_6FDed.Clear()
            dtSTCG_DeemedCG.Clear()
            dtSTCG_LandDed.Clear()

            dtLTCG_9dDed.Clear()
            dtLTCG_2dDed.Clear()
            dtLTCG_DeemedInc.Clear()
            dtLTCG_Land.Clear()
            dtLTCG_LandDed.Clear()

            ' Each land asset gets its own column, starting at column 4. The detail rows store the
            ' column minus 3 in col1, so the first land asset is numbered 1, the second 2, and so
            ' on. Short-term and long-term land columns are counted separately.
            Dim STCGLand_Col As Short = 4
            Dim LTCGLand_Col As Short = 4

            For Cnt As Int16 = 0 To dtTemp.Rows.Count - 1
                ' These per-row values are reset on each pass. TotalFMV, TotalCOA and
                ' TotalIndexCast need no reset because they are overwritten on every row.
                TotalSalePrice = 0
                TotalValuationForStamp = 0
                TotalImprovement = 0
                TotalTransferExpense = 0
                TotalPurchasePrice = 0
                TotalExemptedAmount = 0
                strAssetType = dtTemp.Rows(Cnt)("AssetType").ToString()
                ' ShareOfAsset is converted by implicit string-to-Double conversion rather than
                ' Val, so the column is expected to hold a number. A value above zero means the
                ' row's amounts are scaled by it.
                TotalShareofAsset = dtTemp.Rows(Cnt)("ShareOfAsset").ToString()
                ' CapitalGainShares is read fresh for every row into this variable, not
                ' accumulated. It is only used by the depreciable-asset branch, which adds its
                ' rounded value to STCGOther_TotalCapital.
                NonListedLS_TotalShareofAsset = dtTemp.Rows(Cnt)("CapitalGainShares").ToString()
                ' Passing TaxRate through Val and back to text guarantees a numeric string, so the
                ' CDbl comparison with 15 below does not fail on an empty or non-numeric rate;
                ' such a rate becomes "0".
                strTaxRate = CStr(Val(dtTemp.Rows(Cnt)("TaxRate").ToString))
                If TotalShareofAsset > 0 Then
                    ' Worked example: SalePrice 1000, ValuationForStamp 800 and share 0.5 give
                    ' TotalSalePrice 500 and TotalValuationForStamp 400. The rule two lines down
                    ' then raises the stamp value to 500, because a stamp value not above the sale
                    ' price is replaced by the sale price.
                    TotalSalePrice = Math.Round(Val(dtTemp.Rows(Cnt)("SalePrice").ToString) * TotalShareofAsset)
                    TotalValuationForStamp = Val(Math.Round(Val(dtTemp.Rows(Cnt)("ValuationForStamp").ToString) * TotalShareofAsset))
                    ' Only a scaled stamp value of exactly -1 is zeroed here, and the comparison
                    ' below then lifts it to the sale price. The raw -1 check for listed long-term
                    ' rows reads the column again, so this change does not affect it.
                    If TotalValuationForStamp = -1 Then TotalValuationForStamp = 0
                    If TotalValuationForStamp <= TotalSalePrice Then TotalValuationForStamp = TotalSalePrice
                    TotalPurchasePrice = Val(Math.Round(Val(dtTemp.Rows(Cnt)("PurchasePrice").ToString) * TotalShareofAsset))
                    TotalIndexCast = Val(Math.Round(Val(dtTemp.Rows(Cnt)("IndexCast").ToString()) * TotalShareofAsset))
                    TotalTransferExpense = Val(Math.Round(Val(dtTemp.Rows(Cnt)("TransferExpences").ToString) * TotalShareofAsset))

                Else
                    ' Without a positive share every amount is taken whole and rounded, except
                    ' TransferExpences, which is taken as read. On this path the stamp value is
                    ' not lifted to the sale price, so it can stay below it.
                    TotalSalePrice = Math.Round(Val(dtTemp.Rows(Cnt)("SalePrice").ToString))
                    TotalValuationForStamp = Math.Round(Val(dtTemp.Rows(Cnt)("ValuationForStamp").ToString))
                    If TotalValuationForStamp = -1 Then TotalValuationForStamp = 0
                    TotalPurchasePrice = Math.Round(Val(dtTemp.Rows(Cnt)("PurchasePrice").ToString))
                    TotalIndexCast = Math.Round(Val(dtTemp.Rows(Cnt)("IndexCast").ToString()))
                    TotalTransferExpense = Val(dtTemp.Rows(Cnt)("TransferExpences").ToString)
                End If
                If TotalShareofAsset > 0 Then
                    TotalImprovement = Math.Round(Val(dtTemp.Rows(Cnt)("TotalImprovement").ToString) * TotalShareofAsset)
                Else
                    TotalImprovement = Math.Round(Val(dtTemp.Rows(Cnt)("TotalImprovement").ToString))
                End If
                ' FMV, COA and TotalInvestment are never scaled by the share of asset; both paths
                ' use the row's full rounded amount. TotalInvestment becomes the row's exempted
                ' amount.
                TotalFMV = Math.Round(Val(dtTemp.Rows(Cnt)("FMV").ToString))
                TotalCOA = Math.Round(Val(dtTemp.Rows(Cnt)("COA").ToString))
                TotalExemptedAmount = Math.Round(Val(dtTemp.Rows(Cnt)("TotalInvestment").ToString))

                ' Rows with an empty AssetType are skipped entirely: they add to no total and get
                ' no land column, buyer row or deduction row. Their position still counts toward
                ' the AssetNo numbers of the rows after them.
                If (strAssetType <> "") Then
                    strCGType = Trim(dtTemp.Rows(Cnt)("CGType").ToString)
                    ' Only the exact trimmed CGType "STCG" takes the short-term branch. Every
                    ' other value, empty included, is handled by the long-term branch.
                    If (strCGType = "STCG") Then
                        If strAssetType = "Depreciable Asset" Then
                            ' Depreciable assets add the rounded CapitalGainShares value rather
                            ' than any sale or cost figure. Both share branches add the same
                            ' amount, and the total ends up in cell (46,4) of the STCG sheet.
                            If TotalShareofAsset > 0 Then
                                STCGOther_TotalCapital += Math.Round(NonListedLS_TotalShareofAsset)
                            Else
                                STCGOther_TotalCapital += Math.Round(NonListedLS_TotalShareofAsset)
                            End If
                        ElseIf strAssetType = "Pass Through Income in the nature of STCG @ 15%" Then
                            ' Pass-through rows take their gain straight from the TotalSTCG
                            ' column, unscaled and unrounded. The two kinds go to separate totals,
                            ' which are written to cells (54,4) and (56,4).
                            STCG15 += Val(dtTemp.Rows(Cnt)("TotalSTCG").ToString)
                        ElseIf strAssetType = "Pass Through Income in the nature of STCG @ applicable rates" Then
                            STCG24 += Val(dtTemp.Rows(Cnt)("TotalSTCG").ToString)
                        ElseIf ((strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "STCG111A@15 Manually" Or strAssetType = "STCG111A@15 (Specify)" Or strAssetType = "STCG111A @ 15% (Specify)" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Units of Debts Oriented Mutual Fund") And CDbl(strTaxRate) = 15) Then
                            STCGUTI_TotalSalePrice += TotalSalePrice
                            STCGUTI_TotalPurchasePrice += TotalPurchasePrice
                            STCGUTI_TotalImprovement += TotalImprovement
                            STCGUTI_TotalTransferExpense += TotalTransferExpense
                        ElseIf strAssetType = "Agricultural Land" Or strAssetType = "Residential Property" Or strAssetType = "Land" Or strAssetType = "Plot" Or strAssetType = "Shop" Or strAssetType = "Building" Then
                            ' Each land-type row fills one column of sprSTCGLand. Sale price goes
                            ' in row 2, stamp value in row 3, the chosen consideration in row 4,
                            ' and purchase price, improvement and transfer expense in rows 6 to 8.
                            sprSTCGLand_Sheet1.Cells(2, STCGLand_Col).Text = TotalSalePrice
                            sprSTCGLand_Sheet1.Cells(3, STCGLand_Col).Text = TotalValuationForStamp
                            ' The sale price is kept unless the stamp value exceeds it by more
                            ' than 5%, after rounding. With sale 1000 the threshold is 1050: a
                            ' stamp of 1040 keeps 1000, while a stamp of 1100 writes 1100.
                            If (Math.Round(TotalSalePrice * 0.05 + TotalSalePrice) > TotalValuationForStamp) Then
                                sprSTCGLand_Sheet1.Cells(4, STCGLand_Col).Value = TotalSalePrice
                            Else
                                sprSTCGLand_Sheet1.Cells(4, STCGLand_Col).Value = TotalValuationForStamp
                            End If
                            sprSTCGLand_Sheet1.Cells(6, STCGLand_Col).Value = TotalPurchasePrice
                            sprSTCGLand_Sheet1.Cells(7, STCGLand_Col).Value = TotalImprovement
                            sprSTCGLand_Sheet1.Cells(8, STCGLand_Col).Value = TotalTransferExpense
                            ' The button cell shows any non-zero exempted amount, but a deduction
                            ' detail row is added only when the amount is positive.
                            If TotalExemptedAmount <> 0 Then
                                Dim btn As New ButtonCellType()
                                btn.Text = TotalExemptedAmount
                                sprSTCGLand_Sheet1.Cells(11, STCGLand_Col).Value = TotalExemptedAmount
                                sprSTCGLand_Sheet1.Cells(11, STCGLand_Col).CellType = btn
                            End If
                            If TotalExemptedAmount > 0 Then
                                Dim dtrowSection As DataRow = dtSTCG_LandDed.NewRow
                                'DIFF IN PERSON
                                dtrowSection("AssesseeNo") = intAssesseeNo
                                dtrowSection("AY") = strAY
                                ''DIFF IN PERSON
                                dtrowSection("Description") = sprSTCGLand_Sheet1.Cells(11, STCGLand_Col).Tag
                                dtrowSection("col1") = STCGLand_Col - 3
                                ' Exemption rows are matched by AssetNo = Cnt + 1. If several
                                ' match, each pass overwrites col2 and col3, so the single detail
                                ' row keeps the last match's section and amount. With no match the
                                ' row is still added, with those two columns left unset.
                                dr2 = dtEx.Select("AssetNo=" & (Cnt + 1).ToString)
                                For Each dr3 In dr2
                                    dtrowSection("col2") = dr3("Section").ToString
                                    dtrowSection("col3") = dr3("ExemptAmount").ToString
                                Next
                                dtSTCG_LandDed.Rows.Add(dtrowSection)
                            End If

                            ' One buyer detail row is added for each CGBuyer row with this asset
                            ' number, all tagged with the same land column number in col1. An
                            ' asset with no buyer rows adds none.
                            dr2 = dtTempInv.Select("AssetNo=" & (Cnt + 1).ToString)
                            For Each dr3 In dr2
                                Dim dtrowSection As DataRow = dtSTCG_Land.NewRow
                                'DIFF IN PERSON
                                dtrowSection("AssesseeNo") = intAssesseeNo
                                dtrowSection("AY") = strAY
                                ''DIFF IN PERSON
                                dtrowSection("Description") = sprSTCGLand_Sheet1.Cells(12, STCGLand_Col).Tag
                                dtrowSection("col1") = STCGLand_Col - 3
                                dtrowSection("col2") = dr3("BuyName").ToString
                                dtrowSection("col3") = dr3("BuyPAN").ToString
                                dtrowSection("col4") = dr3("BuyPer").ToString
                                dtrowSection("col5") = dr3("BuyAmount").ToString
                                dtrowSection("col6") = dr3("BuyAddress").ToString
                                dtrowSection("col7") = dr3("BuyPin").ToString
                                dtSTCG_Land.Rows.Add(dtrowSection)
                            Next
                            ' The column advances only after a land row, so the next land asset of
                            ' the same term goes in the next column however many non-land rows
                            ' come between.
                            STCGLand_Col += 1
                        ElseIf strAssetType = "Slump Sale" Then
                            ' A short-term slump sale writes its prices directly to cells (1,4)
                            ' and (2,4) instead of accumulating. When several such rows exist, the
                            ' last one processed is what stays.
                            sprSTCG_Sheet1.Cells(1, 4).Text = TotalSalePrice
                            sprSTCG_Sheet1.Cells(2, 4).Text = TotalPurchasePrice
                        Else
                            ' This catch-all covers every other short-term type. A type starting
                            ' with "Listed" adds only its sale price to STSlumpsale. Every row
                            ' here, listed or not, adds its purchase price, improvement, transfer
                            ' expense and exemption to the NonListedLS totals.
                            If strAssetType.StartsWith("Listed") Then
                                STSlumpsale += TotalSalePrice
                            Else
                                ' The non-listed sale total sums the larger of each row's price
                                ' and stamp value. The first row seeds both totals unchanged;
                                ' later rows first raise the sale total to the stamp total if that
                                ' is larger. Example: row A (sale 100, stamp 120) gives totals 100
                                ' and 120. Row B (sale 200, stamp 150) gives 120 + 200 = 320, with
                                ' a stamp total of 270.
                                If NonListedLS_TotalSalePrice = 0 Then
                                    NonListedLS_TotalSalePrice += TotalSalePrice
                                    NonListedLS_TotalValueofAsset += TotalValuationForStamp
                                Else
                                    NonListedLS_TotalSalePrice = If(NonListedLS_TotalSalePrice > NonListedLS_TotalValueofAsset, NonListedLS_TotalSalePrice, NonListedLS_TotalValueofAsset)
                                    NonListedLS_TotalSalePrice += If(TotalSalePrice > TotalValuationForStamp, TotalSalePrice, TotalValuationForStamp)
                                    NonListedLS_TotalValueofAsset += TotalValuationForStamp
                                End If
                            End If
                            NonListedLS_TotalCostofAcquisition += TotalPurchasePrice
                            NonListedLS_TotalCostofImprovement += TotalImprovement
                            NonListedLS_TotalTransferExpense += TotalTransferExpense
                            NonListedLS_TotalDeduction += TotalExemptedAmount

                            ' Asset numbers of rows with a positive exemption are joined with
                            ' commas, for example "2,5". After the loop the list feeds an "AssetNo
                            ' in (...)" filter that builds the dtSTCG_6FDed rows.
                            If TotalExemptedAmount > 0 Then
                                If DedEligible = "" Then
                                    DedEligible = (Cnt + 1).ToString
                                Else
                                    DedEligible = Trim(DedEligible.ToString) & "," & (Cnt + 1).ToString
                                End If

                            End If
                        End If
                    Else
                        ' The long-term side splits on IndexCastRate. A non-zero rate sends land
                        ' types to their own sheet column and all other types into the LTCGOtherLS
                        ' totals with the indexed cost. A zero rate goes through the type-based
                        ' branches further down.
                        If Val(dtTemp.Rows(Cnt)("IndexCastRate").ToString) <> 0 Then
                            If strAssetType = "Agricultural Land" Or strAssetType = "Residential Property" Or strAssetType = "Land" Or strAssetType = "Plot" Or strAssetType = "Shop" Or strAssetType = "Building" Then
                                sprLTCGLand_Sheet1.Cells(2, LTCGLand_Col).Text = TotalSalePrice
                                sprLTCGLand_Sheet1.Cells(3, LTCGLand_Col).Text = TotalValuationForStamp
                                If (Math.Round(TotalSalePrice * 0.05 + TotalSalePrice) > TotalValuationForStamp) Then
                                    sprLTCGLand_Sheet1.Cells(4, LTCGLand_Col).Value = TotalSalePrice
                                Else
                                    sprLTCGLand_Sheet1.Cells(4, LTCGLand_Col).Value = TotalValuationForStamp
                                End If
                                ' Unlike the short-term land sheet, row 6 here gets the indexed
                                ' cost rather than the purchase price.
                                sprLTCGLand_Sheet1.Cells(6, LTCGLand_Col).Value = TotalIndexCast
                                sprLTCGLand_Sheet1.Cells(7, LTCGLand_Col).Value = TotalImprovement
                                sprLTCGLand_Sheet1.Cells(8, LTCGLand_Col).Value = TotalTransferExpense
                                ' Row 11 first shows TotalInvestment. When that is positive, the
                                ' amount is rebuilt as the sum of the matching exemption rows,
                                ' with one detail row per match. Example: 500 with matches of 300
                                ' and 150 rewrites the cell as 450 with a button. With no match
                                ' the sum is 0, so the cell keeps 500 but gets no button.
                                sprLTCGLand_Sheet1.Cells(11, LTCGLand_Col).Value = TotalExemptedAmount
                                If TotalExemptedAmount > 0 Then
                                    TotalExemptedAmount = 0
                                    dr2 = dtEx.Select("AssetNo=" & (Cnt + 1).ToString)
                                    For Each dr3 In dr2
                                        Dim dtrowSection As DataRow = dtLTCG_LandDed.NewRow
                                        'DIFF IN PERSON
                                        dtrowSection("AssesseeNo") = intAssesseeNo
                                        dtrowSection("AY") = strAY
                                        ''DIFF IN PERSON
                                        dtrowSection("Description") = sprLTCGLand_Sheet1.Cells(11, LTCGLand_Col).Tag
                                        dtrowSection("col1") = LTCGLand_Col - 3
                                        dtrowSection("col2") = dr3("Section").ToString
                                        dtrowSection("col3") = dr3("ExemptAmount").ToString
                                        dtLTCG_LandDed.Rows.Add(dtrowSection)
                                        TotalExemptedAmount += Val(dr3("ExemptAmount").ToString)
                                    Next
                                End If
                                If TotalExemptedAmount <> 0 Then
                                    Dim btn As New ButtonCellType()
                                    btn.Text = TotalExemptedAmount
                                    sprLTCGLand_Sheet1.Cells(11, LTCGLand_Col).Value = TotalExemptedAmount
                                    sprLTCGLand_Sheet1.Cells(11, LTCGLand_Col).CellType = btn
                                End If
                                dr2 = dtTempInv.Select("AssetNo=" & (Cnt + 1).ToString)
                                For Each dr3 In dr2
                                    Dim dtrowSection As DataRow = dtLTCG_Land.NewRow
                                    'DIFF IN PERSON
                                    dtrowSection("AssesseeNo") = intAssesseeNo
                                    dtrowSection("AY") = strAY
                                    ''DIFF IN PERSON
                                    dtrowSection("Description") = sprLTCGLand_Sheet1.Cells(12, LTCGLand_Col).Tag
                                    dtrowSection("col1") = LTCGLand_Col - 3
                                    dtrowSection("col2") = dr3("BuyName").ToString
                                    dtrowSection("col3") = dr3("BuyPAN").ToString
                                    dtrowSection("col4") = dr3("BuyPer").ToString
                                    dtrowSection("col5") = dr3("BuyAmount").ToString
                                    dtrowSection("col6") = dr3("BuyAddress").ToString
                                    dtrowSection("col7") = dr3("BuyPin").ToString
                                    dtLTCG_Land.Rows.Add(dtrowSection)

                                Next

                                LTCGLand_Col += 1
                            Else
                                ' Indexed non-land rows add the indexed cost into
                                ' LTCGOtherLS_TotalIndexCast. When the exemption is positive, they
                                ' also add their asset number to LTCGOther_Names.
                                LTCGOtherLS_TotalSalePrice += TotalSalePrice
                                LTCGOtherLS_TotalValueofAsset += TotalValuationForStamp
                                LTCGOtherLS_TotalIndexCast += TotalIndexCast
                                LTCGOtherLS_TotalCostofImprovement += TotalImprovement
                                LTCGOtherLS_TotalTransferExpense += TotalTransferExpense
                                LTCGOtherLS_TotalDeduction += TotalExemptedAmount
                                If TotalExemptedAmount > 0 Then
                                    If LTCGOther_Names = "" Then
                                        LTCGOther_Names = (Cnt + 1).ToString
                                    Else
                                        LTCGOther_Names = Trim(LTCGOther_Names.ToString) & "," & (Cnt + 1).ToString
                                    End If

                                End If

                            End If
                        Else
                            ' The manual 20% types use the shared LTCGOtherLS totals. They add
                            ' their purchase price, not an indexed cost, to
                            ' LTCGOtherLS_TotalIndexCast, which cell (83,4) shows.
                            If (strAssetType = "LTCG@20 Manually" Or strAssetType = "LTCG@20 (Specify)" Or strAssetType = "LTCG @ 20% (Specify)") Then
                                LTCGOtherLS_TotalSalePrice += TotalSalePrice
                                LTCGOtherLS_TotalValueofAsset += TotalValuationForStamp
                                LTCGOtherLS_TotalIndexCast += TotalPurchasePrice
                                LTCGOtherLS_TotalCostofImprovement += TotalImprovement
                                LTCGOtherLS_TotalTransferExpense += TotalTransferExpense
                                LTCGOtherLS_TotalDeduction += TotalExemptedAmount
                                If TotalExemptedAmount > 0 Then
                                    If LTCGOther_Names = "" Then
                                        LTCGOther_Names = (Cnt + 1).ToString
                                    Else
                                        LTCGOther_Names = Trim(LTCGOther_Names.ToString) & "," & (Cnt + 1).ToString
                                    End If

                                End If
                            ElseIf strAssetType = "Pass Through Income in the nature of LTCG @ 10%" Then
                                ' Pass-through long-term rows take TotalLTCG unscaled. The 10% and
                                ' 20% kinds go to cells (95,4) and (96,4) after the loop.
                                LTCG10 += Val(dtTemp.Rows(Cnt)("TotalLTCG").ToString)
                            ElseIf strAssetType = "Pass Through Income in the nature of LTCG @ 20%" Then
                                LTCG20 += Val(dtTemp.Rows(Cnt)("TotalLTCG").ToString)
                            ElseIf strAssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                ' Debenture rows accumulate their totals across rows, and after
                                ' the loop the totals fill LTCG sheet rows 7 to 14.
                                LTCGDebanture_TotalSalePrice += TotalSalePrice
                                LTCGDebanture_TotalValuationForStamp += TotalValuationForStamp
                                LTCGDebanture_TotalPurchasePrice += TotalPurchasePrice
                                LTCGDebanture_TotalImprovement += TotalImprovement
                                LTCGDebanture_TotalTransferExpense += TotalTransferExpense
                                LTCGDebanture_TotalExemptedAmount += TotalExemptedAmount
                                If TotalExemptedAmount > 0 Then
                                    If LTCGDebanture_Names = "" Then
                                        LTCGDebanture_Names = (Cnt + 1).ToString
                                    Else
                                        LTCGDebanture_Names = Trim(LTCGDebanture_Names.ToString) & "," & (Cnt + 1).ToString
                                    End If

                                End If
                            ElseIf strAssetType = "Slump Sale" Then
                                ' Long-term slump sales accumulate across rows, unlike the
                                ' short-term case where the last row wins. The sale total goes to
                                ' cell (1,4).
                                LTSlumpsale += TotalSalePrice
                                LTSlumpsalePurPrice += TotalPurchasePrice
                            ElseIf ((strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund")) Then
                                ' A raw ValuationForStamp of exactly -1 marks the listed rows that
                                ' take the per-security path. The value is read from the column
                                ' again here, not from the scaled and adjusted
                                ' TotalValuationForStamp.
                                If (Val(dtTemp.Rows(Cnt)("ValuationForStamp").ToString) = -1) Then
                                    If (strMulExemption = "True") Then
                                        ' In this mode the securities are not listed one by one.
                                        ' Their amounts are summed instead, with FMV going into
                                        ' spb_TotalCostOfAcquisition and the exempted amount into
                                        ' spb_TotalCapitalGain.
                                        spb_TotalTransferPrice += TotalSalePrice
                                        spb_TotalPurchasePrice += TotalPurchasePrice
                                        spb_TotalCostOfAcquisition += TotalFMV
                                        spb_TotalCapitalGain += TotalExemptedAmount
                                        spb_TotalImprovment += TotalImprovement
                                        spb_TotalTransferExpense += TotalTransferExpense
                                        spb_TotalCOA += TotalCOA


                                    Else
                                        If (cboResStatus.Text = "Non-Resident") Then
                                            ' The target grid grows by one row only when LSTI has
                                            ' reached its current row count, so any empty rows
                                            ' already in the grid are used first.
                                            If LSTI >= sprCG115AD_Sheet1.RowCount Then sprCG115AD_Sheet1.RowCount += 1
                                        Else
                                            If LSTI >= sprCG112A_Sheet1.RowCount Then sprCG112A_Sheet1.RowCount += 1
                                        End If

                                        If (cboResStatus.Text = "Non-Resident") Then
                                            ' Columns written: 0 ISIN code, 1 description, 2 share
                                            ' count, 3 sale price per share, 4 total sale price, 6
                                            ' purchase price, 8 FMV per share, 9 total FMV, 11
                                            ' improvement and 12 transfer expense. The per-share
                                            ' fields come from the row unscaled. Cal_Capital115AD
                                            ' then runs for this row index before LSTI moves on.
                                            sprCG115AD_Sheet1.Cells(LSTI, 0).Text = dtTemp.Rows(Cnt)("ISINCode").ToString
                                            sprCG115AD_Sheet1.Cells(LSTI, 1).Text = dtTemp.Rows(Cnt)("AssetDesc").ToString
                                            sprCG115AD_Sheet1.Cells(LSTI, 2).Value = Val(dtTemp.Rows(Cnt)("NoofShare").ToString)
                                            sprCG115AD_Sheet1.Cells(LSTI, 3).Value = Val(dtTemp.Rows(Cnt)("SalePricePerShare").ToString)
                                            sprCG115AD_Sheet1.Cells(LSTI, 8).Value = Val(dtTemp.Rows(Cnt)("FMVPerShare").ToString)
                                            sprCG115AD_Sheet1.Cells(LSTI, 4).Value = TotalSalePrice
                                            sprCG115AD_Sheet1.Cells(LSTI, 6).Value = TotalPurchasePrice
                                            sprCG115AD_Sheet1.Cells(LSTI, 9).Value = TotalFMV
                                            sprCG115AD_Sheet1.Cells(LSTI, 11).Value = TotalImprovement
                                            sprCG115AD_Sheet1.Cells(LSTI, 12).Value = TotalTransferExpense
                                            Cal_Capital115AD(LSTI)
                                            LSTI += 1
                                        Else
                                            ' This uses the same column layout as the non-resident
                                            ' grid, and Cal_Capital112A runs for each filled row
                                            ' index in turn.
                                            sprCG112A_Sheet1.Cells(LSTI, 0).Text = dtTemp.Rows(Cnt)("ISINCode").ToString
                                            sprCG112A_Sheet1.Cells(LSTI, 1).Text = dtTemp.Rows(Cnt)("AssetDesc").ToString
                                            sprCG112A_Sheet1.Cells(LSTI, 2).Value = Val(dtTemp.Rows(Cnt)("NoofShare").ToString)
                                            sprCG112A_Sheet1.Cells(LSTI, 3).Value = Val(dtTemp.Rows(Cnt)("SalePricePerShare").ToString)
                                            sprCG112A_Sheet1.Cells(LSTI, 8).Value = Val(dtTemp.Rows(Cnt)("FMVPerShare").ToString)
                                            sprCG112A_Sheet1.Cells(LSTI, 4).Value = TotalSalePrice
                                            sprCG112A_Sheet1.Cells(LSTI, 6).Value = TotalPurchasePrice
                                            sprCG112A_Sheet1.Cells(LSTI, 9).Value = TotalFMV
                                            sprCG112A_Sheet1.Cells(LSTI, 11).Value = TotalImprovement
                                            sprCG112A_Sheet1.Cells(LSTI, 12).Value = TotalTransferExpense
                                            Cal_Capital112A(LSTI)
                                            LSTI += 1
                                        End If

                                    End If
                                Else
                                    ' Only the three listed and UTI types reach here. The two
                                    ' "Listed" types add only their sale price to
                                    ' LTCGother_TotalSalePrice, shown in cell (80,4). The UTI fund
                                    ' type uses the running larger-of sale total. All of them add
                                    ' purchase price, improvement, expense and exemption to the
                                    ' shared LTCGotherLS totals.
                                    If strAssetType.StartsWith("Listed") Then
                                        LTCGother_TotalSalePrice += TotalSalePrice
                                    Else
                                        If LTCGotherLS_TotalSalePrice = 0 Then
                                            LTCGotherLS_TotalSalePrice += TotalSalePrice
                                            LTCGotherLS_TotalValueofAsset += TotalValuationForStamp
                                        Else
                                            LTCGotherLS_TotalSalePrice = If(LTCGotherLS_TotalSalePrice > LTCGotherLS_TotalValueofAsset, LTCGotherLS_TotalSalePrice, LTCGotherLS_TotalValueofAsset)
                                            LTCGotherLS_TotalSalePrice += If(TotalSalePrice > TotalValuationForStamp, TotalSalePrice, TotalValuationForStamp)
                                            LTCGotherLS_TotalValueofAsset += TotalValuationForStamp
                                        End If
                                    End If
                                    LTCGotherLS_TotalIndexCast += TotalPurchasePrice
                                    LTCGotherLS_TotalCostofImprovement += TotalImprovement
                                    LTCGotherLS_TotalTransferExpense += TotalTransferExpense
                                    LTCGotherLS_TotalDeduction += TotalExemptedAmount
                                    If TotalExemptedAmount > 0 Then
                                        If LTCGOther_Names = "" Then
                                            LTCGOther_Names = (Cnt + 1).ToString
                                        Else
                                            LTCGOther_Names = Trim(LTCGOther_Names.ToString) & "," & (Cnt + 1).ToString
                                        End If
                                    End If
                                End If
                            Else
                                ' Every remaining long-term row with a zero IndexCastRate lands
                                ' here, including unrecognised type names. These totals go to LTCG
                                ' sheet rows 17 to 24.
                                LTCGUTI_TotalSalePrice += TotalSalePrice
                                LTCGUTI_TotalValuationForStamp += TotalValuationForStamp
                                LTCGUTI_TotalPurchasePrice += TotalPurchasePrice
                                LTCGUTI_TotalImprovement += TotalImprovement
                                LTCGUTI_TotalTransferExpense += TotalTransferExpense
                                LTCGUTI_TotalExemptedAmount += TotalExemptedAmount
                                If TotalExemptedAmount > 0 Then
                                    If LTCGUTI_Names = "" Then
                                        LTCGUTI_Names = (Cnt + 1).ToString
                                    Else
                                        LTCGUTI_Names = Trim(LTCGUTI_Names.ToString) & "," & (Cnt + 1).ToString
                                    End If

                                End If
                            End If

                        End If
                    End If
                End If
            Next
        End If
        ' The STCG summary cells are written even when the loop did not run. Row 36 shows the
        ' larger of the non-listed sale and stamp totals; with the 320 and 270 from the earlier
        ' example, it shows 320.
        sprSTCG_Sheet1.Cells(4, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(5, 4).Value = STCGUTI_TotalSalePrice
        sprSTCG_Sheet1.Cells(7, 4).Value = STCGUTI_TotalPurchasePrice
        sprSTCG_Sheet1.Cells(8, 4).Value = STCGUTI_TotalImprovement
        sprSTCG_Sheet1.Cells(9, 4).Value = STCGUTI_TotalTransferExpense
        sprSTCG_Sheet1.Cells(34, 4).Value = NonListedLS_TotalSalePrice
        sprSTCG_Sheet1.Cells(35, 4).Value = NonListedLS_TotalValueofAsset
        sprSTCG_Sheet1.Cells(36, 4).Value = If(NonListedLS_TotalSalePrice > NonListedLS_TotalValueofAsset, NonListedLS_TotalSalePrice, NonListedLS_TotalValueofAsset)
        sprSTCG_Sheet1.Cells(37, 4).Value = STSlumpsale
        sprSTCG_Sheet1.Cells(40, 4).Value = NonListedLS_TotalCostofAcquisition
        sprSTCG_Sheet1.Cells(41, 4).Value = NonListedLS_TotalCostofImprovement
        sprSTCG_Sheet1.Cells(42, 4).Value = NonListedLS_TotalTransferExpense
        ' The total can be positive only if some row had a positive exemption, so DedEligible is
        ' non-empty whenever this Select runs. The button shows the total gathered in the loop,
        ' not the sum of the matched rows.
        If NonListedLS_TotalDeduction > 0 Then

            dr2 = dtEx.Select("AssetNo in (" & DedEligible & ")")
            For Each dr3 In dr2
                Dim dtrowSection As DataRow = dtSTCG_6FDed.NewRow
                'DIFF IN PERSON
                dtrowSection("AssesseeNo") = intAssesseeNo
                dtrowSection("AY") = strAY
                ''DIFF IN PERSON
                dtrowSection("Description") = sprSTCG_Sheet1.Cells(47, 4).Tag
                dtrowSection("Col1") = dr3("Section").ToString
                dtrowSection("Col2") = dr3("ExemptAmount").ToString
                dtSTCG_6FDed.Rows.Add(dtrowSection)
            Next
            Dim btn As New ButtonCellType()
            btn.Text = NonListedLS_TotalDeduction
            sprSTCG_Sheet1.Cells(47, 4).Value = NonListedLS_TotalDeduction
            sprSTCG_Sheet1.Cells(47, 4).CellType = btn
        End If
        sprSTCG_Sheet1.Cells(46, 4).Value = STCGOther_TotalCapital
        sprSTCG_Sheet1.Cells(54, 4).Value = STCG15
        sprSTCG_Sheet1.Cells(56, 4).Value = STCG24

        '''LTCG
        sprLTCG_Sheet1.Cells(7, 4).Value = LTCGDebanture_TotalSalePrice
        sprLTCG_Sheet1.Cells(9, 4).Value = LTCGDebanture_TotalPurchasePrice
        sprLTCG_Sheet1.Cells(10, 4).Value = LTCGDebanture_TotalImprovement
        sprLTCG_Sheet1.Cells(11, 4).Value = LTCGDebanture_TotalTransferExpense
        sprLTCG_Sheet1.Cells(14, 4).Value = LTCGDebanture_TotalExemptedAmount
        sprLTCG_Sheet1.Cells(1, 4).Value = LTSlumpsale
        sprLTCG_Sheet1.Cells(77, 4).Value = LTCGotherLS_TotalSalePrice
        sprLTCG_Sheet1.Cells(78, 4).Value = LTCGotherLS_TotalValueofAsset
        sprLTCG_Sheet1.Cells(79, 4).Value = IIf(LTCGotherLS_TotalSalePrice > LTCGotherLS_TotalValueofAsset, LTCGotherLS_TotalSalePrice, LTCGotherLS_TotalValueofAsset)
        sprLTCG_Sheet1.Cells(80, 4).Value = LTCGother_TotalSalePrice
        sprLTCG_Sheet1.Cells(83, 4).Value = LTCGotherLS_TotalIndexCast
        sprLTCG_Sheet1.Cells(84, 4).Value = LTCGotherLS_TotalCostofImprovement
        sprLTCG_Sheet1.Cells(85, 4).Value = LTCGotherLS_TotalTransferExpense
        ' Unlike the short-term deduction, this total is reset and rebuilt from the exemption rows
        ' matching LTCGOther_Names. The button at (88,4) therefore shows the sum of their
        ' ExemptAmount values, not the TotalInvestment amounts added during the loop.
        If LTCGotherLS_TotalDeduction <> 0 Then
            LTCGotherLS_TotalDeduction = 0
            dr2 = dtEx.Select("AssetNo in (" & LTCGOther_Names & ")")
            For Each dr3 In dr2
                Dim dtrowSection As DataRow = dtLTCG_9dDed.NewRow
                'DIFF IN PERSON
                dtrowSection("AssesseeNo") = intAssesseeNo
                dtrowSection("AY") = strAY
                ''DIFF IN PERSON
                dtrowSection("Description") = sprLTCG_Sheet1.Cells(95, 4).Tag
                dtrowSection("Col1") = dr3("Section").ToString
                dtrowSection("Col2") = dr3("ExemptAmount").ToString
                LTCGotherLS_TotalDeduction += Val(dr3("ExemptAmount").ToString)
                dtLTCG_9dDed.Rows.Add(dtrowSection)
            Next
            Dim btn As New ButtonCellType()
            btn.Text = LTCGotherLS_TotalDeduction
            sprLTCG_Sheet1.Cells(88, 4).Value = LTCGotherLS_TotalDeduction
            sprLTCG_Sheet1.Cells(88, 4).CellType = btn
        End If
        sprLTCG_Sheet1.Cells(16, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
        sprLTCG_Sheet1.Cells(17, 4).Value = LTCGUTI_TotalSalePrice
        sprLTCG_Sheet1.Cells(19, 4).Value = LTCGUTI_TotalPurchasePrice
        sprLTCG_Sheet1.Cells(20, 4).Value = LTCGUTI_TotalImprovement
        sprLTCG_Sheet1.Cells(21, 4).Value = LTCGUTI_TotalTransferExpense
        sprLTCG_Sheet1.Cells(24, 4).Value = LTCGUTI_TotalExemptedAmount

        ' Without the "True" flag, the per-security grids were filled in the loop, and both grids'
        ' change routines now run with Nothing as sender and arguments, whichever grid was used.
        ' With the flag, the spb_* totals go directly to rows 61 to 69 for a non-resident and to
        ' rows 27 to 35 otherwise.
        If (strMulExemption <> "True") Then

            sprCG112A_Change(Nothing, Nothing)
            sprCG115AD_Change(Nothing, Nothing)

        Else
            If (cboResStatus.Text = "Non-Resident") Then
                sprLTCG_Sheet1.Cells(61, 4).Value = spb_TotalTransferPrice
                sprLTCG_Sheet1.Cells(63, 4).Value = spb_TotalCOA
                sprLTCG_Sheet1.Cells(64, 4).Value = spb_TotalCOA
                ' The lower of the FMV total and the transfer price total is written; for example,
                ' FMV 800 against transfer 600 writes 600. The COA total is written to the two
                ' rows above.
                sprLTCG_Sheet1.Cells(65, 4).Value = IIf(spb_TotalCostOfAcquisition < spb_TotalTransferPrice, spb_TotalCostOfAcquisition, spb_TotalTransferPrice)
                sprLTCG_Sheet1.Cells(66, 4).Value = spb_TotalCostOfAcquisition
                sprLTCG_Sheet1.Cells(67, 4).Value = spb_TotalTransferPrice
                sprLTCG_Sheet1.Cells(68, 4).Value = spb_TotalImprovment
                sprLTCG_Sheet1.Cells(69, 4).Value = spb_TotalTransferExpense

            Else
                sprLTCG_Sheet1.Cells(27, 4).Value = spb_TotalTransferPrice
                sprLTCG_Sheet1.Cells(29, 4).Value = spb_TotalCOA
                sprLTCG_Sheet1.Cells(30, 4).Value = spb_TotalCOA
                sprLTCG_Sheet1.Cells(31, 4).Value = IIf(spb_TotalCostOfAcquisition < spb_TotalTransferPrice, spb_TotalCostOfAcquisition, spb_TotalTransferPrice)
                sprLTCG_Sheet1.Cells(32, 4).Value = spb_TotalCostOfAcquisition
                sprLTCG_Sheet1.Cells(33, 4).Value = spb_TotalTransferPrice
                sprLTCG_Sheet1.Cells(34, 4).Value = spb_TotalImprovment
                sprLTCG_Sheet1.Cells(35, 4).Value = spb_TotalTransferExpense

            End If

        End If

        sprLTCG_Sheet1.Cells(95, 4).Value = LTCG10
        sprLTCG_Sheet1.Cells(96, 4).Value = LTCG20

        ' The four sheet change routines run only after all their cells are set, land sheets
        ' before the summary sheets, each with Nothing arguments.
        sprSTCGLand_Change(Nothing, Nothing)
        sprSTCG_Change(Nothing, Nothing)
        sprLTCGLand_Change(Nothing, Nothing)
        sprLTCG_Change(Nothing, Nothing)


        '''''Exemptions
        For i = 0 To dtEx.Rows.Count - 1
            If dtEx.Rows(i)("Section").ToString = "54B" Then
                ' The grid gains a row whenever the counter reaches its last index, so a spare row
                ' always follows the last filled one. Example: RowCount 1 and counter 0 give 0 >=
                ' 0, so RowCount becomes 2 and row 0 is filled; with counter 1, RowCount becomes
                ' 3.
                If sprCGDeduction54B_Sheet1.RowCount - 1 >= CG54Btotal Then sprCGDeduction54B_Sheet1.RowCount += 1
                sprCGDeduction54B_Sheet1.Cells(CG54Btotal, 0).Text = dtEx.Rows(i)("SaleDate").ToString
                sprCGDeduction54B_Sheet1.Cells(CG54Btotal, 4).Text = dtEx.Rows(i)("ExemptAmount").ToString
                ' An amount invested in the Capital Gain Account Scheme goes to column 3, and any
                ' other investment to column 1. The date and exempt amount columns are the same
                ' either way.
                If dtEx.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54B_Sheet1.Cells(CG54Btotal, 3).Text = Val(dtEx.Rows(i)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54B_Sheet1.Cells(CG54Btotal, 1).Text = Val(dtEx.Rows(i)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54B_Sheet1.Cells(CG54Btotal, 2).Text = dtEx.Rows(i)("InvestmentDate").ToString
                CG54Btotal += 1
            End If

            If dtEx.Rows(i)("Section").ToString = "54D" Then
                If sprCGDeduction54D_Sheet1.RowCount - 1 >= CG54Dtotal Then sprCGDeduction54D_Sheet1.RowCount += 1
                sprCGDeduction54D_Sheet1.Cells(CG54Dtotal, 0).Text = dtEx.Rows(i)("SaleDate").ToString
                sprCGDeduction54D_Sheet1.Cells(CG54Dtotal, 4).Text = dtEx.Rows(i)("ExemptAmount").ToString
                If dtEx.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54D_Sheet1.Cells(CG54Dtotal, 3).Text = Val(dtEx.Rows(i)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54D_Sheet1.Cells(CG54Dtotal, 1).Text = Val(dtEx.Rows(i)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54D_Sheet1.Cells(CG54Dtotal, 2).Text = dtEx.Rows(i)("InvestmentDate").ToString
                CG54Dtotal += 1
            End If

            ' 54EC rows have no scheme split: the investment amount always goes to column 1 and
            ' the exempt amount to column 3.
            If dtEx.Rows(i)("Section").ToString = "54EC" Then
                If sprCGDeduction54EC_Sheet1.RowCount - 1 >= CG54ECtotal Then sprCGDeduction54EC_Sheet1.RowCount += 1
                sprCGDeduction54EC_Sheet1.Cells(CG54ECtotal, 0).Text = dtEx.Rows(i)("SaleDate").ToString
                sprCGDeduction54EC_Sheet1.Cells(CG54ECtotal, 3).Text = dtEx.Rows(i)("ExemptAmount").ToString
                sprCGDeduction54EC_Sheet1.Cells(CG54ECtotal, 1).Text = Val(dtEx.Rows(i)("InvestmentAmount").ToString)
                sprCGDeduction54EC_Sheet1.Cells(CG54ECtotal, 2).Text = dtEx.Rows(i)("InvestmentDate").ToString
                CG54ECtotal += 1
            End If
            If dtEx.Rows(i)("Section").ToString = "54G" Then
                If sprCGDeduction54G_Sheet1.RowCount - 1 >= CG54Gtotal Then sprCGDeduction54G_Sheet1.RowCount += 1
                sprCGDeduction54G_Sheet1.Cells(CG54Gtotal, 0).Text = dtEx.Rows(i)("SaleDate").ToString
                sprCGDeduction54G_Sheet1.Cells(CG54Gtotal, 4).Text = dtEx.Rows(i)("ExemptAmount").ToString
                If dtEx.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54G_Sheet1.Cells(CG54Gtotal, 3).Text = Val(dtEx.Rows(i)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54G_Sheet1.Cells(CG54Gtotal, 1).Text = Val(dtEx.Rows(i)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54G_Sheet1.Cells(CG54Gtotal, 2).Text = dtEx.Rows(i)("InvestmentDate").ToString
                CG54Gtotal += 1
            End If


            ' 54GA rows use a wider layout: the investment goes to column 4 or to column 6 for the
            ' scheme, the date to column 5 and the exempt amount to column 7.
            If dtEx.Rows(i)("Section").ToString = "54GA" Then
                If sprCGDeduction54GA_Sheet1.RowCount - 1 >= CG54GAtotal Then sprCGDeduction54GA_Sheet1.RowCount += 1
                sprCGDeduction54GA_Sheet1.Cells(CG54GAtotal, 0).Text = dtEx.Rows(i)("SaleDate").ToString
                sprCGDeduction54GA_Sheet1.Cells(CG54GAtotal, 7).Text = dtEx.Rows(i)("ExemptAmount").ToString
                If dtEx.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54GA_Sheet1.Cells(CG54GAtotal, 6).Text = Val(dtEx.Rows(i)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54GA_Sheet1.Cells(CG54GAtotal, 4).Text = Val(dtEx.Rows(i)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54GA_Sheet1.Cells(CG54GAtotal, 5).Text = dtEx.Rows(i)("InvestmentDate").ToString
                CG54GAtotal += 1
            End If


        Next
        ' The five exemption grids' change routines run after every exemption row has been placed.
        sprCGDeduction54B_Change(Nothing, Nothing)
        sprCGDeduction54EC_Change(Nothing, Nothing)
        sprCGDeduction54G_Change(Nothing, Nothing)
        sprCGDeduction54GA_Change(Nothing, Nothing)
        sprCGDeduction54D_Change(Nothing, Nothing)

        ''''Set Off Current year CG
        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "' order by InstallmentNo"
        dtTemp = New DataTable
        ' Installment rows, ordered by InstallmentNo, fill sprSetOffCY columns 1 to 5; rows past
        ' the fifth are ignored. Each negative amount is shown as 0, so an STCG of -2000 writes 0
        ' and 3500 writes 3500.
        dtTemp = Connect.GetTable(strsql)
        Dim colCount As Short = 1
        For i = 0 To dtTemp.Rows.Count - 1
            If colCount > 5 Then Exit For
            sprSetOffCY_Sheet1.Cells(0, colCount).Text = IIf(Val(dtTemp.Rows(i)("STCG10").ToString) < 0, 0, Val(dtTemp.Rows(i)("STCG10").ToString))
            sprSetOffCY_Sheet1.Cells(1, colCount).Text = IIf(Val(dtTemp.Rows(i)("STCG30").ToString) < 0, 0, Val(dtTemp.Rows(i)("STCG30").ToString))
            sprSetOffCY_Sheet1.Cells(2, colCount).Text = IIf(Val(dtTemp.Rows(i)("STCG").ToString) < 0, 0, Val(dtTemp.Rows(i)("STCG").ToString))
            sprSetOffCY_Sheet1.Cells(4, colCount).Text = IIf(Val(dtTemp.Rows(i)("LTCG10").ToString) < 0, 0, Val(dtTemp.Rows(i)("LTCG10").ToString))
            sprSetOffCY_Sheet1.Cells(5, colCount).Text = IIf(Val(dtTemp.Rows(i)("LTCG20").ToString) < 0, 0, Val(dtTemp.Rows(i)("LTCG20").ToString))
            colCount += 1
        Next

        ''''''Deemedcapital Gain
        strsql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtTemp = New DataTable
        ' Deemed gain rows are read separately. The whole block below, CalculateTotalCG included,
        ' runs only when at least one such row exists.
        dtTemp = Connect.GetTable(strsql)
        If dtTemp.Rows.Count > 0 Then


            Dim rowLTCG As Short = 0, rowSTCG As Short = 0
            Dim LTCG_DeemedCap, STCG_DeemedCap, LTCGOther_TotalDeemed, LTCGTotalPrev, STCGTotalPrev As Double


            For i = 0 To dtTemp.Rows.Count - 1
                Dim strClaimFrom As String
                strClaimFrom = dtTemp.Rows(i)("ClaimedFrom").ToString
                ' Rows claimed from LTCG set "Yes" at (90,4). Rows with a non-empty
                ' DeductionClaimed become detail rows and add to LTCGOther_TotalDeemed. The others
                ' add their DeemedCapitalGain, converted implicitly, to the previous-year total.
                If strClaimFrom = "LTCG" Then
                    sprLTCG_Sheet1.Cells(90, 4).Text = "Yes"
                    If dtTemp.Rows(i)("DeductionClaimed").ToString <> "" Then
                        'DIFF IN PERSON
                        Dim dtrowSection As DataRow = dtLTCG_DeemedInc.NewRow
                        'DIFF IN PERSON
                        dtrowSection("AssesseeNo") = intAssesseeNo
                        dtrowSection("AY") = strAY
                        ''DIFF IN PERSON
                        dtrowSection("Description") = sprLTCG_Sheet1.Cells(98, 4).Tag
                        dtrowSection("Col1") = dtTemp.Rows(i)("PreviousYear").ToString
                        dtrowSection("Col2") = dtTemp.Rows(i)("DeductionClaimed").ToString
                        dtrowSection("Col3") = dtTemp.Rows(i)("Year").ToString
                        dtrowSection("Col4") = dtTemp.Rows(i)("AmountUtilized").ToString
                        dtrowSection("Col5") = dtTemp.Rows(i)("DeemedCapitalGain").ToString
                        LTCGOther_TotalDeemed += Val(dtTemp.Rows(i)("DeemedCapitalGain").ToString)
                        dtLTCG_DeemedInc.Rows.Add(dtrowSection)
                    Else
                        LTCGTotalPrev += dtTemp.Rows(i)("DeemedCapitalGain").ToString
                    End If


                ElseIf strClaimFrom = "STCG" Then
                    ' Short-term rows mirror this into dtSTCG_DeemedCG, and their deemed gain also
                    ' adds to LTCGOther_TotalDeemed. The button at (50,4) on the STCG sheet
                    ' therefore shows the sum from both claim sources. Rows with any other
                    ' ClaimedFrom value are ignored.
                    If dtTemp.Rows(i)("DeductionClaimed").ToString <> "" Then
                        'DIFF IN PERSON
                        Dim dtrowSection As DataRow = dtSTCG_DeemedCG.NewRow
                        'DIFF IN PERSON
                        dtrowSection("AssesseeNo") = intAssesseeNo
                        dtrowSection("AY") = strAY
                        ''DIFF IN PERSON
                        dtrowSection("Description") = sprSTCG_Sheet1.Cells(50, 4).Tag
                        dtrowSection("Col1") = dtTemp.Rows(i)("PreviousYear").ToString
                        dtrowSection("Col2") = dtTemp.Rows(i)("DeductionClaimed").ToString
                        dtrowSection("Col3") = dtTemp.Rows(i)("Year").ToString
                        dtrowSection("Col4") = dtTemp.Rows(i)("AmountUtilized").ToString
                        dtrowSection("Col5") = dtTemp.Rows(i)("DeemedCapitalGain").ToString
                        LTCGOther_TotalDeemed += Val(dtTemp.Rows(i)("DeemedCapitalGain").ToString)
                        dtSTCG_DeemedCG.Rows.Add(dtrowSection)
                    Else
                        STCGTotalPrev += dtTemp.Rows(i)("DeemedCapitalGain").ToString

                    End If
                End If
            Next
            If LTCGOther_TotalDeemed <> 0 Then
                Dim btn As New ButtonCellType()
                btn.Text = LTCGOther_TotalDeemed
                sprSTCG_Sheet1.Cells(50, 4).Value = LTCGOther_TotalDeemed
                sprSTCG_Sheet1.Cells(50, 4).CellType = btn
            End If
            If LTCG_DeemedCap <> 0 Then
                Dim btn As New ButtonCellType()
                btn.Text = LTCG_DeemedCap
                sprLTCG_Sheet1.Cells(92, 4).Value = LTCG_DeemedCap
                sprLTCG_Sheet1.Cells(92, 4).CellType = btn
            End If

            ' After this line, cell (92,4) holds LTCGTotalPrev, whatever was set just above; the
            ' STCG previous-year total goes to (51,4).
            sprLTCG_Sheet1.Cells(92, 4).Value = LTCGTotalPrev
            sprSTCG_Sheet1.Cells(51, 4).Value = STCGTotalPrev
            CalculateTotalCG()

        End If

        ' The quarterly break-up routine runs for these five argument pairs on every call, even
        ' when there are no capital gain, installment or deemed rows.
        FillCGQuartlyBreakUp(5, 0)
        FillCGQuartlyBreakUp(6, 1)
        FillCGQuartlyBreakUp(7, 2)
        FillCGQuartlyBreakUp(9, 4)
        FillCGQuartlyBreakUp(10, 5)
        ' At this point dtTemp refers to the CGDeemed result table, and dtEx still holds the
        ' exemption rows.
        dtTemp.Dispose()
        dtEx.Dispose()
    End Sub

End Class
