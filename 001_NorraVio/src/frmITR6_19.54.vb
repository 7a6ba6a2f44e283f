' Loads one assessee's capital-gain records for strAY from the database and lays them out on the
' form's spreadsheet grids: short-term and long-term summaries, per-asset land columns,
' listed-equity grids, exemption deduction grids and the installment set-off sheet. FillScheduleCG
' reads capitalGain, CGBuyer, CGInvestment and a CGOther flag, then makes one pass over the
' assets. Each asset is scaled by its ownership share and routed by gain type, asset type, tax
' rate and indexation into running totals, grid rows or land columns, and buyer and deduction
' detail rows are added to form-level DataTables. It then writes the totals to fixed cells, calls
' the sheets' change handlers and CalculateTotalCG so derived cells recompute, and fills the
' installment breakup.
Option Strict Off
Option Explicit On
Imports System
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Partial Public Class frmITR6_19
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Needs intAssesseeNo, strAY and Connect set before it runs. The detail tables are cleared
    ''' only when capitalGain has rows, but the totals block after the loop always runs, so an empty
    ''' result writes zeros. Each asset is tied to its CGBuyer and CGInvestment rows by AssetNo = K
    ''' + 1, its 1-based position in RowID order, so that order must match how AssetNo values were
    ''' assigned. The change handlers are called with Nothing as sender and arguments, so they must
    ''' not depend on either.
    ''' </summary>
    Private Sub FillScheduleCG()
        ' Holds the capitalGain rows during the loop and is then reassigned to
        ' CGInstallmentBreakup rows in InstallmentNo order. Each installment fills the next column
        ' of the set-off sheet, starting at column 1, and a negative amount is shown as 0. A sixth
        ' row ends the method, so only columns 1 to 5 are used.
        Dim dt As DataTable
        ' Loaded once and filtered in memory with AssetNo = K + 1 for each land asset; every
        ' matching buyer becomes one land detail row.
        Dim dtCGBuyer As DataTable
        ' Read three ways: for each land asset by AssetNo, through the comma lists in lblVal1 and
        ' lblValLT1 as IN filters, and row by row by Section to fill the 54D, 54EC, 54G and 54GA
        ' grids.
        Dim dtInv As DataTable
        Dim drBuy As DataRow
        ' Holds the trimmed CGType. Only the exact text "STCG" takes the short-term branch; any
        ' other value, an empty one included, is handled as long-term.
        Dim TotalCG As String
        ' String form of CGOther.MultipalExemptionFlag. Only the exact text "True" makes
        ' qualifying listed-equity rows be summed instead of placed one per grid row.
        Dim MulExemp As String
        ' Holds the text of Val's result. Option Strict Off lets the later comparisons with 15 and
        ' 20 convert it back to a number.
        Dim TaxRate As String
        ' VB names ignore case, so the loop's K is this variable, and K + 1 is the AssetNo used to
        ' find buyers and investments.
        Dim k As Short
        ' TSalePrice actually holds ShareOfAsset. When it is above zero, amounts are multiplied by
        ' it and rounded: SalePrice 1,000,000 with ShareOfAsset 0.5 gives 500,000. StampValue is
        ' the stamp valuation; a value of exactly -1 after that step is treated as none and set to
        ' 0.
        Dim TSalePrice, StampValue As Double
        ' Per-row costs. Improvement, purchase and transfer costs are scaled by the share when it
        ' is positive, and transfer cost is left unrounded when it is not. TInvestment is
        ' TotalInvestment, never scaled.
        Dim TImproveCost, TTransExpen, TInvestment, TPurchasePrice As Double
        ' TCGShares is used only for depreciable assets. TIndexCast replaces purchase price as the
        ' cost in indexed long-term rows. TFMV is the unscaled FMV used for listed equity.
        Dim TCGShares, TIndexCast, TFMV As Double
        ' Per-row sale consideration, used by every branch whatever its name. When the share is
        ' positive, StampValue is raised to it if the stamp value does not exceed it; that raise
        ' is skipped otherwise.
        Dim TSTCG111A15 As Double
        ' The row's COA, unscaled; it only feeds the aggregated listed-equity total
        ' TotalCapi112_A2.
        Dim TUTILTCG112A As Double
        ' Run-wide short-term totals shown in cells 46, 54 and 56. Depreciable assets add their
        ' rounded CapitalGainShares whether or not the share is positive, and the two pass-through
        ' kinds add the TotalSTCG column.
        Dim TSTCG111A_DeemedCG, TSTCG111A15Pass, TRegularSTCGPass As Double
        ' Listed short-term items whose tax rate equals 15; shown in rows 5, 7, 8 and 9 under the
        ' label written to row 4.
        Dim tSTCG111A15_Tot, tSTCG111A15_SBuy, tSTCG111A15_Imp, tSTCG111A15_TRExp As Double
        ' Short-term items outside the named categories. Names starting with "Listed" go to row
        ' 37, and the rest build the transfer and stamp totals for rows 34 to 36.
        ' tSTCG111A15_Exemp sums their TotalInvestment for row 47, which becomes a button cell
        ' when positive.
        Dim TSTCG111A15_Listed, tSTCG111A15_Exemp, tSTCG111A15_Trans, tSTCG111A15_Stamp As Double
        ' Costs of those same other short-term items, shown in rows 40, 41 and 42.
        Dim tSTCGOther_SBuy, tSTCGOther_Imp, tSTCGOther_TRExp As Double
        ' Sale totals for "LTCG @ 10% (Specify)" rows, split by whether AssetDesc contains
        ' UNLISTED in any case. Because names ignore case, TLTCG112 in the resident listed-equity
        ' branch is this same tLTCG112, which row 17 shows.
        Dim tLTCG112, tLTCG112Unlist As Double
        ' Costs and exemptions for "LTCG @ 10% (Specify)" rows and for resident listed-equity
        ' rows; the capitalized names in that branch are these same variables. Rows 19, 20, 21 and
        ' 24 show them.
        Dim tLTCG112_Stamp1, tLTCG112_SBuy1, tLTCG112_Imp1, tLTCG112_TRExp1, tLTCG112_Exemp1 As Double
        ' Long-term transfer, stamp and listed totals. Non-land indexed rows, manual LTCG@20 rows
        ' and the catch-all long-term branch all add to them, and rows 77 to 80 of the long-term
        ' sheet show them.
        Dim tSTCG111A15_Trans1, tSTCG111A15_Stamp1, TSTCG111A15_Listed1 As Double
        ' Long-term costs and exemption for those same rows, shown in rows 83, 84, 85 and 88. For
        ' indexed rows the cost added to tSTCG111A15_SBuy1 is the index cost, not the purchase
        ' price.
        Dim tSTCG111A15_SBuy1, tSTCG111A15_Imp1, tSTCG111A15_TRExp1, tSTCG111A15_Exemp1 As Double
        Dim TOtherLTCG As Double
        ' Totals for bond or debenture long-term rows, shown in rows 7, 9, 10, 11 and 14 of the
        ' long-term sheet.
        Dim TOtherLTCG_Stamp, TOtherLTCG_SBuy, TOtherLTCG_Imp, TOtherLTCG_TRExp, TOtherLTCG_Exemp As Double
        ' Long-term slump sales. LTSlumSale1 sums sale consideration and is shown in row 1;
        ' LTSlumSale2 sums purchase price.
        Dim LTSlumSale1, LTSlumSale2 As Double
        ' Pass-through long-term sums from the TotalLTCG column for the 10% and 20% kinds, shown
        ' in rows 95 and 96.
        Dim tLTCG112195, tLTCG112220 As Double
        ' Aggregated purchase price of listed-equity rows whose raw stamp value is -1 while
        ' MulExemp is "True"; shown in row 64 for non-residents, otherwise row 30.
        Dim TotalCapi112A As Double
        ' Aggregated sale consideration. It is shown in rows 61 and 67 for non-residents, or 27
        ' and 33 otherwise, and compared with the FMV total.
        Dim TotalCapi112 As Double
        ' Aggregated FMV. Rows 65 or 31 take the lower of it and the sale total: FMV 80,000
        ' against a sale total of 100,000 gives 80,000. Rows 66 or 32 show it unchanged.
        Dim TotalCapi112_1 As Double
        ' Aggregated improvement cost, shown in rows 68 or 34.
        Dim TotalCapi112_2 As Double
        ' Aggregated transfer expenses, shown in rows 69 or 35.
        Dim TotalCapi112_1_2 As Double
        ' Aggregated COA, shown in rows 63 or 29.
        Dim TotalCapi112_A2 As Double
        ' Aggregated TotalInvestment of the same listed-equity rows.
        Dim TTot_112_Exemp As Double
        ' Next free row in whichever listed-equity grid a security goes to. One counter serves
        ' both grids, and a grid gains a row whenever the counter reaches its RowCount.
        Dim ExempRow115AD As Int16
        ' Next free row in the 54D, 54EC, 54G and 54GA deduction grids, each starting at 0. A grid
        ' grows by one row when its counter passes the last index. When GainInvestedIn is "Capital
        ' Gain Account Scheme", the investment amount goes to a separate column, except in 54EC.
        Dim CGAdd, RowCGRowCox, RowCG1128, RowCG112A1 As Integer
        ' Reused holder for each new detail row. It is fully filled, including AssesseeNo and
        ' strAY, before Rows.Add.
        Dim drInv As DataRow
        ' Buyers of one land asset; an asset with no buyer adds no land detail row.
        Dim drCGBuyer() As DataRow
        ' Investment rows for one asset or for an IN list of assets. In the short-term land branch
        ' each match overwrites col2 and col3, so the last one is kept.
        Dim drIncome() As DataRow
        ' The row's AssetType. Routing compares it with exact texts, so any other spelling falls
        ' to a catch-all branch. Rows with an empty AssetType are skipped entirely.
        Dim lblVal As String
        ' Comma list of 1-based asset numbers, such as "2,5", for other short-term rows with a
        ' positive investment. After the loop it is used as an IN list to make one dtSTCG_6FDed
        ' row per matching CGInvestment row.
        Dim lblVal1 As String = ""
        ' The same kind of list for resident listed-equity long-term rows with a positive
        ' investment.
        Dim lblValLT As String
        ' The same kind of list for rows sharing the tSTCG111A15_*1 totals. When it is non-empty
        ' and their exemption total is nonzero, dtLTCG_9dDed is cleared and rebuilt from the
        ' matching CGInvestment rows.
        Dim lblValLT1 As String = ""
        ' List for bond rows. It starts as Nothing, and VB compares a Nothing string as equal to
        ' "", so the first append still starts the list.
        Dim lblValLTy As String
        ' Both listed-equity grids are filled from row 0.
        ExempRow115AD = 0
        ' RowID order fixes each asset's position, and that position is the AssetNo used to find
        ' its buyers and investments.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'" & "order by RowID"

        dt = Connect.GetTable(strsql)

        ' Loaded once for the whole run and filtered in memory for each land asset.
        strsql = "select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by AssetNo"

        dtCGBuyer = Connect.GetTable(strsql)


        ' Exemption and investment rows, each with AssetNo, Section, ExemptAmount and investment
        ' details; loaded once and filtered in memory.
        strsql = "select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtInv = Connect.GetTable(strsql)
        strsql = "Select MultipalExemptionFlag From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        ' After these four reads, the If below clears the detail tables and walks the rows. The
        ' code after it writes totals whether or not any rows were found.
        MulExemp = Connect.Getsqlvalue(strsql, Nothing).ToString
10:        If dt.Rows.Count > 0 Then
20:            dtSTCG_Land.Clear()
30:            dtSTCG_6FDed.Clear()
40:            dtSTCG_DeemedCG.Clear()
50:            dtSTCG_LandDed.Clear()
60:            dtLTCG_DeemedInc.Clear()
70:            dtLTCG_Land.Clear()
80:            dtLTCG_LandDed.Clear()
90:            dtLTCG_2dDed.Clear()
100:           dtLTCG_3dDed.Clear()
110:           dtLTCG_4dDed.Clear()
120:           dtLTCG_5eDed.Clear()
130:           dtLTCG_6bDed.Clear()
140:           dtLTCG_7dDed.Clear()
150:           dtLTCG_8eDed.Clear()
160:           dtLTCG_9dDed.Clear()
171:           Dim RowCG112A As Int16 = 4
180:           Dim RowCG112 As Int16 = 4
200:           For K = 0 To dt.Rows.Count - 1
210:               TSalePrice = 0
220:               TCGShares = 0
230:               TSTCG111A15 = 0
240:               TImproveCost = 0
250:               StampValue = 0
260:               TTransExpen = 0
265:               TInvestment = 0
270:               lblVal = dt.Rows(K)("AssetType").ToString

280:               TSalePrice = CDbl(dt.Rows(K)("ShareOfAsset").ToString())
290:               TCGShares = CDbl(dt.Rows(K)("CapitalGainShares").ToString())
291:               TaxRate = Val(dt.Rows(K)("TaxRate").ToString)
300:               If TSalePrice > 0 Then
310:                   TSTCG111A15 = Round(Val(dt.Rows(K)("SalePrice").ToString()) * TSalePrice)
320:                   StampValue = Val(Round(Val(dt.Rows(K)("ValuationForStamp").ToString()) * TSalePrice))
331:                   If StampValue = -1 Then StampValue = 0

340:                   If StampValue <= TSTCG111A15 Then
350:                       StampValue = TSTCG111A15
360:                   End If
365:                   TPurchasePrice = Val(Round(Val(dt.Rows(K)("PurchasePrice").ToString()) * TSalePrice))
370:                   TIndexCast = Val(Round(Val(dt.Rows(K)("IndexCast").ToString()) * TSalePrice))
380:                   TTransExpen = Val(Round(Val(dt.Rows(K)("TransferExpences").ToString()) * TSalePrice))
390:               Else
400:                   TSTCG111A15 = Round(Val(dt.Rows(K)("SalePrice").ToString()))
410:                   StampValue = Round(Val(dt.Rows(K)("ValuationForStamp").ToString()))
421:                   If StampValue = -1 Then StampValue = 0
425:                   TPurchasePrice = Round(Val(dt.Rows(K)("PurchasePrice").ToString()))
430:                   TIndexCast = Round(Val(dt.Rows(K)("IndexCast").ToString()))
440:                   TTransExpen = Val(dt.Rows(K)("TransferExpences").ToString())
450:               End If
460:               If TSalePrice > 0 Then
470:                   TImproveCost = Round(Val(dt.Rows(K)("TotalImprovement").ToString()) * TSalePrice)


480:               Else
490:                   TImproveCost = Round(Val(dt.Rows(K)("TotalImprovement").ToString()))

500:               End If

510:               TFMV = Round(Val(dt.Rows(K)("FMV").ToString()))
520:               TUTILTCG112A = Round(Val(dt.Rows(K)("COA").ToString()))
530:               TInvestment = Round(Val(dt.Rows(K)("TotalInvestment").ToString()))
540:               If lblVal <> "" Then

550:                   TotalCG = Trim(dt.Rows(K)("CGType").ToString())
560:                   If TotalCG = "STCG" Then
580:                       If lblVal = "Depreciable Asset" Then
590:                           If TSalePrice > 0 Then
600:                               TSTCG111A_DeemedCG += Round(TCGShares)
610:                           Else
620:                               TSTCG111A_DeemedCG += Round(TCGShares)
630:                           End If
640:                       ElseIf lblVal = "Pass Through Income in the nature of STCG @ 15%" Then
650:                           TSTCG111A15Pass += Val(dt.Rows(K)("TotalSTCG").ToString())
660:                       ElseIf lblVal = "Pass Through Income in the nature of STCG @ applicable rates" Then
670:                           TRegularSTCGPass += Val(dt.Rows(K)("TotalSTCG").ToString())
680:                       ElseIf (lblVal = "Listed Securities/Units" Or lblVal = "Listed Shares and Securities" Or lblVal = "STCG111A@15 Manually" Or lblVal = "STCG111A@15 (Specify)" Or lblVal = "STCG111A @ 15% (Specify)" Or lblVal = "Units of UTI or Equity Oriented Mutual Fund" Or lblVal = "Units of Debts Oriented Mutual Fund") And TaxRate = 15 Then
690:                           tSTCG111A15_Tot += TSTCG111A15
700:                           tSTCG111A15_SBuy += TPurchasePrice
710:                           tSTCG111A15_Imp += TImproveCost
720:                           tSTCG111A15_TRExp += TTransExpen
730:                       Else
                                ' Reached for short-term rows that are not depreciable, not
                                ' pass-through and not listed at 15; from here routing depends on
                                ' AssetType alone.
                                Select Case lblVal
                                    ' Each land asset gets its own column from 4 upward, so the
                                    ' first has detail rows with col1 = 1. Row 4 keeps the sale
                                    ' consideration unless the stamp value is at least 105% of it
                                    ' after rounding. A sale of 100,000 against a stamp value of
                                    ' 104,000 keeps 100,000, while 106,000 takes the stamp value.
                                    ' A positive investment adds one deduction row, and each buyer
                                    ' adds one land row.
                                    Case "Agricultural Land", "Residential Property", "Land", "Plot", "Shop", "Building"
740:                                   If RowCG112A >= sprSTCGLand_Sheet1.ColumnCount Then
750:                                       sprSTCGLand_Sheet1.ColumnCount += 1
760:                                       SprLandWidth(sprSTCGLand_Sheet1)
770:                                   End If
780:                                   sprSTCGLand_Sheet1.Cells(2, RowCG112A).Text = TSTCG111A15
790:                                   sprSTCGLand_Sheet1.Cells(3, RowCG112A).Text = StampValue
800:                                   If Round((TSTCG111A15 * 0.05) + TSTCG111A15) > StampValue Then
810:                                       sprSTCGLand_Sheet1.Cells(4, RowCG112A).Value = TSTCG111A15
820:                                   Else
830:                                       sprSTCGLand_Sheet1.Cells(4, RowCG112A).Value = StampValue
840:                                   End If

850:                                   sprSTCGLand_Sheet1.Cells(6, RowCG112A).Value = TPurchasePrice
860:                                   sprSTCGLand_Sheet1.Cells(7, RowCG112A).Value = TImproveCost
870:                                   sprSTCGLand_Sheet1.Cells(8, RowCG112A).Value = TTransExpen
880:                                   If TInvestment <> 0 Then
890:                                       Dim tb4 As New FarPoint.Win.Spread.CellType.ButtonCellType
900:                                       tb4.Text = TInvestment
910:                                       sprSTCGLand_Sheet1.Cells(11, RowCG112A).Value = TInvestment
920:                                       sprSTCGLand_Sheet1.Cells(11, RowCG112A).CellType = tb4
                                        End If
930:                                   If TInvestment > 0 Then
940:                                       drInv = dtSTCG_LandDed.NewRow()
950:                                       drInv("AssesseeNo") = intAssesseeNo
960:                                       drInv("AY") = strAY
970:                                       drInv("Description") = sprSTCGLand_Sheet1.Cells(11, RowCG112A).Tag
980:                                       drInv("col1") = RowCG112A - 3
990:                                       drIncome = dtInv.Select("AssetNo=" & (K + 1).ToString)
1000:                                      For Each drInc In drIncome
1010:                                          drInv("col2") = drInc("Section").ToString
1020:                                          drInv("col3") = drInc("ExemptAmount").ToString
1030:                                      Next
1040:                                      dtSTCG_LandDed.Rows.Add(drInv)
                                        End If
1050:                                   drCGBuyer = dtCGBuyer.Select("AssetNo=" & (K + 1).ToString)
1060:                                   For Each drBuy In drCGBuyer
1070:                                       drInv = dtSTCG_Land.NewRow()
1080:                                       drInv("AssesseeNo") = intAssesseeNo
1090:                                       drInv("AY") = strAY
1100:                                       drInv("Description") = sprSTCGLand_Sheet1.Cells(12, RowCG112A).Tag
1110:                                       drInv("col1") = RowCG112A - 3
1120:                                       drInv("col2") = drBuy("BuyName").ToString
1130:                                       drInv("col3") = drBuy("BuyPAN").ToString
1140:                                       drInv("col4") = drBuy("BuyPer").ToString
1150:                                       drInv("col5") = drBuy("BuyAmount").ToString
1160:                                       drInv("col6") = drBuy("BuyAddress").ToString
1170:                                       drInv("col7") = drBuy("BuyPin").ToString
1180:                                       dtSTCG_Land.Rows.Add(drInv)
1190:                                   Next
1200:                                   RowCG112A = RowCG112A + 1

                                    ' Writes straight into fixed cells and keeps no total, so with
                                    ' several short-term slump sales the last one in RowID order
                                    ' is shown.
                                    Case "Slump Sale"
1210:                                   sprSTCG_Sheet1.Cells(1, 4).Text = TSTCG111A15
1220:                                   sprSTCG_Sheet1.Cells(2, 4).Text = TPurchasePrice

                                    ' Non-listed items build the transfer total as a running
                                    ' maximum. The first adds its sale and stamp value; each later
                                    ' one lifts the running total to the stamp total if that is
                                    ' larger, then adds the larger of its own sale and stamp
                                    ' value. Sale 100 with stamp 120, then sale 200 with stamp
                                    ' 150, gives 100, then max(100, 120) + 200 = 320, with a stamp
                                    ' total of 270; row 36 shows 320. A running total of 0 takes
                                    ' the first-item path again.
                                    Case Else
1230:                                   If lblVal.StartsWith("Listed") Then
1240:                                       TSTCG111A15_Listed += TSTCG111A15
1250:                                   Else
1260:                                       If tSTCG111A15_Trans = 0 Then
1270:                                           tSTCG111A15_Trans += TSTCG111A15
1280:                                           tSTCG111A15_Stamp += StampValue
1290:                                       Else
1300:                                           tSTCG111A15_Trans = If(tSTCG111A15_Trans > tSTCG111A15_Stamp, tSTCG111A15_Trans, tSTCG111A15_Stamp)

1310:                                           tSTCG111A15_Trans += If((TSTCG111A15) > StampValue, TSTCG111A15, StampValue)
1320:                                           tSTCG111A15_Stamp += StampValue
1330:                                       End If
1340:                                   End If
1350:                                   tSTCGOther_SBuy += TPurchasePrice
1360:                                   tSTCGOther_Imp += TImproveCost
1370:                                   tSTCGOther_TRExp += TTransExpen
1380:                                   tSTCG111A15_Exemp += TInvestment
1391:                                   If TInvestment > 0 Then
                                            ' Only rows with a positive investment enter the list.
                                            ' A positive exemption total needs at least one such
                                            ' row, so the later short-term IN filter never gets an
                                            ' empty list.
                                            If lblVal1 = "" Then
                                                ' The first qualifying asset number starts the list;
                                                ' later ones are appended after a comma.
                                                lblVal1 = (K + 1).ToString
1400:                                       Else
1410:                                           lblVal1 = Trim(lblVal1.ToString) & "," & (K + 1).ToString

                                            End If
                                        End If
                                End Select
                            End If

1420:                   Else
1430:                       If Val(dt.Rows(K)("IndexCastRate").ToString()) <> 0 Then
1440:                           If lblVal = "Agricultural Land" Or lblVal = "Residential Property" Or lblVal = "Land" Or lblVal = "Plot" Or lblVal = "Shop" Or lblVal = "Building" Then
1450:                               If RowCG112 >= sprLTCGLand_Sheet1.ColumnCount Then
1460:                                   sprLTCGLand_Sheet1.ColumnCount += 1
1470:                                   SprLandWidth(sprLTCGLand_Sheet1)
1480:                               End If
1490:                               sprLTCGLand_Sheet1.Cells(2, RowCG112).Text = TSTCG111A15
1500:                               sprLTCGLand_Sheet1.Cells(3, RowCG112).Text = StampValue
1510:                               If Round((TSTCG111A15 * 0.05) + TSTCG111A15) > StampValue Then
1520:                                   sprLTCGLand_Sheet1.Cells(4, RowCG112).Value = TSTCG111A15
1530:                               Else
1540:                                   sprLTCGLand_Sheet1.Cells(4, RowCG112).Value = StampValue
1550:                               End If
1560:                               sprLTCGLand_Sheet1.Cells(6, RowCG112).Value = TIndexCast
1570:                               sprLTCGLand_Sheet1.Cells(7, RowCG112).Value = TImproveCost
1580:                               sprLTCGLand_Sheet1.Cells(8, RowCG112).Value = TTransExpen
1590:                               sprLTCGLand_Sheet1.Cells(11, RowCG112).Value = TInvestment
1600:                               If TInvestment > 0 Then
1610:                                   TInvestment = 0
1620:                                   drIncome = dtInv.Select("AssetNo=" & (K + 1).ToString)
1630:                                   For Each drInc In drIncome
1640:                                       drInv = dtLTCG_LandDed.NewRow()
1650:                                       drInv("AssesseeNo") = intAssesseeNo
1660:                                       drInv("AY") = strAY
1670:                                       drInv("Description") = sprLTCGLand_Sheet1.Cells(11, RowCG112).Tag
1680:                                       drInv("col1") = RowCG112 - 3
1690:                                       drInv("col2") = drInc("Section").ToString
1700:                                       drInv("col3") = drInc("ExemptAmount").ToString
1710:                                       dtLTCG_LandDed.Rows.Add(drInv)
1720:                                       TInvestment += Val(drInc("ExemptAmount").ToString)
1730:                                   Next
1740:                               End If
1750:                               If TInvestment <> 0 Then
1760:                                   Dim tb4 As New FarPoint.Win.Spread.CellType.ButtonCellType
1770:                                   tb4.Text = TInvestment
1780:                                   sprLTCGLand_Sheet1.Cells(11, RowCG112).Value = TInvestment
1790:                                   sprLTCGLand_Sheet1.Cells(11, RowCG112).CellType = tb4
                                    End If
1800:                               drCGBuyer = dtCGBuyer.Select("AssetNo=" & (K + 1).ToString)
1810:                               For Each drBuy In drCGBuyer
1820:                                   drInv = dtLTCG_Land.NewRow()
1830:                                   drInv("AssesseeNo") = intAssesseeNo
1840:                                   drInv("AY") = strAY
1850:                                   drInv("Description") = sprLTCGLand_Sheet1.Cells(12, RowCG112).Tag
1860:                                   drInv("col1") = RowCG112 - 3
1870:                                   drInv("col2") = drBuy("BuyName").ToString
1880:                                   drInv("col3") = drBuy("BuyPAN").ToString
1890:                                   drInv("col4") = drBuy("BuyPer").ToString
1900:                                   drInv("col5") = drBuy("BuyAmount").ToString
1910:                                   drInv("col6") = drBuy("BuyAddress").ToString
1920:                                   drInv("col7") = drBuy("BuyPin").ToString
1930:                                   dtLTCG_Land.Rows.Add(drInv)
1940:                               Next
1950:                               RowCG112 = RowCG112 + 1
1960:                           Else
1970:                               tSTCG111A15_Trans1 += TSTCG111A15
1980:                               tSTCG111A15_Stamp1 += StampValue
1990:                               tSTCG111A15_SBuy1 += TIndexCast
2000:                               tSTCG111A15_Imp1 += TImproveCost
2010:                               tSTCG111A15_TRExp1 += TTransExpen
2020:                               tSTCG111A15_Exemp1 += TInvestment
2030:                               If TInvestment > 0 Then
                                        ' Unlike the indexed land branch above, this branch writes
                                        ' no sheet cells, only totals. In that land branch, row 6
                                        ' holds index cost, and a positive TotalInvestment is
                                        ' replaced by the sum of ExemptAmount over the asset's
                                        ' CGInvestment rows, with one deduction row per match.
                                        If lblValLT1 = "" Then
                                            lblValLT1 = (K + 1).ToString
2040:                                   Else
2050:                                       lblValLT1 = Trim(lblValLT1.ToString) & "," & (K + 1).ToString
                                        End If
                                    End If
2060:                           End If
2070:                       Else


2080:                           If lblVal = "LTCG@20 Manually" Or lblVal = "LTCG@20 (Specify)" Or lblVal = "LTCG @ 20% (Specify)" Then
2090:                               tSTCG111A15_Trans1 += TSTCG111A15
2100:                               tSTCG111A15_Stamp1 += StampValue
2110:                               tSTCG111A15_SBuy1 += TPurchasePrice
2120:                               tSTCG111A15_Imp1 += TImproveCost
2130:                               tSTCG111A15_TRExp1 += TTransExpen
2140:                               tSTCG111A15_Exemp1 += TInvestment
2150:                               If TInvestment > 0 Then
                                        ' Manual LTCG@20 rows reach this only when IndexCastRate
                                        ' is zero. They add purchase price where indexed rows add
                                        ' index cost, into the same totals.
                                        If lblValLT1 = "" Then
                                            lblValLT1 = (K + 1).ToString
2160:                                   Else
2170:                                       lblValLT1 = Trim(lblValLT1.ToString) & "," & (K + 1).ToString
                                        End If
                                    End If
2180:                           ElseIf lblVal = "Pass Through Income in the nature of LTCG @ 10%" Then
2190:                               tLTCG112195 += Val(dt.Rows(K)("TotalLTCG").ToString())
2200:                           ElseIf lblVal = "Pass Through Income in the nature of LTCG @ 20%" Then
2210:                               tLTCG112220 += Val(dt.Rows(K)("TotalLTCG").ToString())
2220:                           ElseIf lblVal = "LTCG @ 10% (Specify)" Then
2230:                               If UCase(dt.Rows(K)("AssetDesc").ToString).Contains("UNLISTED") Then
2240:                                   tLTCG112Unlist += TSTCG111A15
2250:                               Else
2260:                                   tLTCG112 += TSTCG111A15
2270:                               End If
2280:                               tLTCG112_Stamp1 += StampValue
2290:                               tLTCG112_SBuy1 += TPurchasePrice
2300:                               tLTCG112_Imp1 += TImproveCost
2310:                               tLTCG112_TRExp1 += TTransExpen
2320:                               tLTCG112_Exemp1 += TInvestment

2330:                           ElseIf lblVal = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
2340:                               TOtherLTCG += TSTCG111A15
2350:                               TOtherLTCG_Stamp += StampValue
2360:                               TOtherLTCG_SBuy += TPurchasePrice
2370:                               TOtherLTCG_Imp += TImproveCost
2380:                               TOtherLTCG_TRExp += TTransExpen
2390:                               TOtherLTCG_Exemp += TInvestment
2400:                               If TInvestment > 0 Then
2410:                                   If lblValLTy = "" Then
2420:                                       lblValLTy = (K + 1).ToString
2430:                                   Else
2440:                                       lblValLTy = Trim(lblValLTy.ToString) & "," & (K + 1).ToString
2450:                                   End If
2460:                               End If
2483:                           ElseIf lblVal = "Slump Sale" Then
2484:                               LTSlumSale1 += TSTCG111A15
2485:                               LTSlumSale2 += TPurchasePrice

2490:                           ElseIf (lblVal = "Listed Securities/Units" Or lblVal = "Listed Shares and Securities" Or lblVal = "Units of UTI or Equity Oriented Mutual Fund" Or lblVal = "Zero Coupon Bonds") And TaxRate <> 20 Then
2500:                               If Val(dt.Rows(K)("ValuationForStamp").ToString) = -1 Then 'For Non Resident Start
2510:                                   If MulExemp = "True" Then

2520:                                       TotalCapi112 += TSTCG111A15
2530:                                       TotalCapi112A += TPurchasePrice
2535:                                       TotalCapi112_1 += TFMV
2540:                                       TotalCapi112_2 += TImproveCost
2550:                                       TotalCapi112_1_2 += TTransExpen
2560:                                       TTot_112_Exemp += TInvestment
2565:                                       TotalCapi112_A2 += TUTILTCG112A

2570:                                   Else

                                            ' Listed equity, UTI units or zero coupon bonds with a
                                            ' tax rate other than 20, a raw stamp value of -1 and
                                            ' multiple exemption off. Each becomes one grid row:
                                            ' ISIN in 0, description in 1, share count in 2,
                                            ' per-share and total sale in 3 and 4, purchase in 6,
                                            ' per-share and total FMV in 8 and 9, improvement in
                                            ' 11 and transfer in 12. Every cell is set before
                                            ' Cal_Capital115AD or Cal_Capital112A receives the row
                                            ' index.
                                            If cboResStatus.Text = "Non-Resident" Then ' Start 29/01/2014

2580:                                           If ExempRow115AD >= sprCG115AD_Sheet1.RowCount Then
2590:                                               sprCG115AD_Sheet1.RowCount += 1

2600:                                           End If
2610:                                           sprCG115AD_Sheet1.Cells(ExempRow115AD, 0).Text = dt.Rows(K)("ISINCode").ToString
2620:                                           sprCG115AD_Sheet1.Cells(ExempRow115AD, 1).Text = dt.Rows(K)("AssetDesc").ToString
2630:                                           sprCG115AD_Sheet1.Cells(ExempRow115AD, 2).Value = Val(dt.Rows(K)("NoofShare").ToString)
2640:                                           sprCG115AD_Sheet1.Cells(ExempRow115AD, 3).Value = Val(dt.Rows(K)("SalePricePerShare").ToString)
2650:                                           sprCG115AD_Sheet1.Cells(ExempRow115AD, 8).Value = Val(dt.Rows(K)("FMVPerShare").ToString)
2660:                                           sprCG115AD_Sheet1.Cells(ExempRow115AD, 4).Value = TSTCG111A15

2670:                                           sprCG115AD_Sheet1.Cells(ExempRow115AD, 6).Value = TPurchasePrice

2680:                                           sprCG115AD_Sheet1.Cells(ExempRow115AD, 9).Value = TFMV


2690:                                           sprCG115AD_Sheet1.Cells(ExempRow115AD, 11).Value = TImproveCost
2700:                                           sprCG115AD_Sheet1.Cells(ExempRow115AD, 12).Value = TTransExpen
2710:                                           Cal_Capital115AD(ExempRow115AD)
2720:                                           ExempRow115AD = ExempRow115AD + 1
                                            Else 'For Capital 112A
2730:                                           If ExempRow115AD >= sprCG112A_Sheet1.RowCount Then
2740:                                               sprCG112A_Sheet1.RowCount += 1
2750:                                           End If
2760:                                           sprCG112A_Sheet1.Cells(ExempRow115AD, 0).Text = dt.Rows(K)("ISINCode").ToString
2770:                                           sprCG112A_Sheet1.Cells(ExempRow115AD, 1).Text = dt.Rows(K)("AssetDesc").ToString
2780:                                           sprCG112A_Sheet1.Cells(ExempRow115AD, 2).Value = Val(dt.Rows(K)("NoofShare").ToString)
2790:                                           sprCG112A_Sheet1.Cells(ExempRow115AD, 3).Value = Val(dt.Rows(K)("SalePricePerShare").ToString)
2800:                                           sprCG112A_Sheet1.Cells(ExempRow115AD, 8).Value = Val(dt.Rows(K)("FMVPerShare").ToString)
2810:                                           sprCG112A_Sheet1.Cells(ExempRow115AD, 4).Value = TSTCG111A15
2820:                                           sprCG112A_Sheet1.Cells(ExempRow115AD, 6).Value = TPurchasePrice
2830:                                           sprCG112A_Sheet1.Cells(ExempRow115AD, 9).Value = TFMV
2840:                                           sprCG112A_Sheet1.Cells(ExempRow115AD, 11).Value = TImproveCost
2850:                                           sprCG112A_Sheet1.Cells(ExempRow115AD, 12).Value = TTransExpen
2860:                                           Cal_Capital112A(ExempRow115AD)
2870:                                           ExempRow115AD = ExempRow115AD + 1
                                            End If

                                        End If

2880:                               Else ' For Resident Start
2890:                                   TLTCG112 = TLTCG112 + TSTCG111A15
2900:                                   TLTCG112_Stamp1 = TLTCG112_Stamp1 + StampValue
2910:                                   TLTCG112_SBuy1 = TLTCG112_SBuy1 + TPurchasePrice
2920:                                   TLTCG112_Imp1 = TLTCG112_Imp1 + TImproveCost
2930:                                   TLTCG112_TRExp1 = TLTCG112_TRExp1 + TTransExpen
2940:                                   TLTCG112_Exemp1 = TLTCG112_Exemp1 + TInvestment
2950:                                   If TInvestment > 0 Then
                                            ' Listed-equity rows whose raw stamp value is not -1
                                            ' add to the tLTCG112 totals, since the capitalized
                                            ' names are the same variables; those with a positive
                                            ' investment also enter lblValLT.
                                            If lblValLT = "" Then
                                                lblValLT = (K + 1).ToString
2960:                                       Else
2970:                                           lblValLT = Trim(lblValLT.ToString) & "," & (K + 1).ToString
                                            End If
                                        End If

2980:                               End If 'For Resident End
2990:                           Else
3000:                               If lblVal.StartsWith("Listed") Then
3010:                                   TSTCG111A15_Listed1 += TSTCG111A15
3020:                               Else
3030:                                   If tSTCG111A15_Trans1 = 0 Then
3040:                                       tSTCG111A15_Trans1 += TSTCG111A15
3050:                                       tSTCG111A15_Stamp1 += StampValue
3060:                                   Else

3070:                                       tSTCG111A15_Trans1 = If(tSTCG111A15_Trans1 > tSTCG111A15_Stamp1, tSTCG111A15_Trans1, tSTCG111A15_Stamp1)
3075:                                       tSTCG111A15_Trans1 += If(TSTCG111A15 > StampValue, TSTCG111A15, StampValue)
3080:                                       tSTCG111A15_Stamp1 += StampValue
3090:                                   End If

3100:                               End If
3110:                               tSTCG111A15_SBuy1 += TPurchasePrice
3120:                               tSTCG111A15_Imp1 += TImproveCost
3130:                               tSTCG111A15_TRExp1 += TTransExpen
3140:                               tSTCG111A15_Exemp1 += TInvestment
3150:                           End If
3160:                       End If
3170:                   End If
3180:               End If
3200:           Next


3201:       End If
3210:       sprSTCG_Sheet1.Cells(4, 4).Text = "111A (For Others)"
3220:       sprSTCG_Sheet1.Cells(5, 4).Value = tSTCG111A15_Tot
3230:       sprSTCG_Sheet1.Cells(7, 4).Value = tSTCG111A15_SBuy
3240:       sprSTCG_Sheet1.Cells(8, 4).Value = tSTCG111A15_Imp
3250:       sprSTCG_Sheet1.Cells(9, 4).Value = tSTCG111A15_TRExp

3260:       sprSTCG_Sheet1.Cells(34, 4).Value = tSTCG111A15_Trans
3261:       sprSTCG_Sheet1.Cells(35, 4).Value = tSTCG111A15_Stamp
3262:       sprSTCG_Sheet1.Cells(36, 4).Value = If(tSTCG111A15_Trans > tSTCG111A15_Stamp, tSTCG111A15_Trans, tSTCG111A15_Stamp)
3270:       sprSTCG_Sheet1.Cells(37, 4).Value = TSTCG111A15_Listed


3280:       sprSTCG_Sheet1.Cells(40, 4).Value = tSTCGOther_SBuy
3290:       sprSTCG_Sheet1.Cells(41, 4).Value = tSTCGOther_Imp
3300:       sprSTCG_Sheet1.Cells(42, 4).Value = tSTCGOther_TRExp

3310:       If tSTCG111A15_Exemp > 0 Then
3320:           drIncome = dtInv.Select("AssetNo in (" & lblVal1 & ")")

3330:           For Each drInc In drIncome
3340:               drInv = dtSTCG_6FDed.NewRow()
3350:               drInv("AssesseeNo") = intAssesseeNo
3360:               drInv("AY") = strAY
3370:               drInv("Description") = sprSTCG_Sheet1.Cells(47, 4).Tag
3380:               drInv("Col1") = drInc("Section").ToString
3390:               drInv("Col2") = drInc("ExemptAmount").ToString
3400:               dtSTCG_6FDed.Rows.Add(drInv)
3410:           Next
3420:           Dim tb4 As New FarPoint.Win.Spread.CellType.ButtonCellType
3430:           tb4.Text = tSTCG111A15_Exemp
3440:           sprSTCG_Sheet1.Cells(47, 4).Value = tSTCG111A15_Exemp
3450:           sprSTCG_Sheet1.Cells(47, 4).CellType = tb4
        End If
3460:       sprSTCG_Sheet1.Cells(46, 4).Value = TSTCG111A_DeemedCG

3470:       sprSTCG_Sheet1.Cells(54, 4).Value = TSTCG111A15Pass
3480:       sprSTCG_Sheet1.Cells(56, 4).Value = TRegularSTCGPass


        'LongTerm
3490:       sprLTCG_Sheet1.Cells(7, 4).Value = TOtherLTCG
3500:       sprLTCG_Sheet1.Cells(9, 4).Value = TOtherLTCG_SBuy
3510:       sprLTCG_Sheet1.Cells(10, 4).Value = TOtherLTCG_Imp
3520:       sprLTCG_Sheet1.Cells(11, 4).Value = TOtherLTCG_TRExp
3530:       sprLTCG_Sheet1.Cells(14, 4).Value = TOtherLTCG_Exemp

3540:       sprLTCG_Sheet1.Cells(1, 4).Value = LTSlumSale1   'Slump Sale

3560:       sprLTCG_Sheet1.Cells(77, 4).Value = tSTCG111A15_Trans1
3570:       sprLTCG_Sheet1.Cells(78, 4).Value = tSTCG111A15_Stamp1
3580:       sprLTCG_Sheet1.Cells(79, 4).Value = IIf(tSTCG111A15_Trans1 > tSTCG111A15_Stamp1, tSTCG111A15_Trans1, tSTCG111A15_Stamp1)
3590:       sprLTCG_Sheet1.Cells(80, 4).Value = TSTCG111A15_Listed1


3600:       sprLTCG_Sheet1.Cells(83, 4).Value = tSTCG111A15_SBuy1
3610:       sprLTCG_Sheet1.Cells(84, 4).Value = tSTCG111A15_Imp1
3620:       sprLTCG_Sheet1.Cells(85, 4).Value = tSTCG111A15_TRExp1

3630:       sprLTCG_Sheet1.Cells(88, 4).Value = tSTCG111A15_Exemp1

3640:       If tSTCG111A15_Exemp1 <> 0 And lblValLT1 <> "" Then
3650:           drIncome = dtInv.Select("AssetNo in (" & lblValLT1 & ")")
3660:           tSTCG111A15_Exemp1 = 0
3670:           dtLTCG_9dDed.Clear()
3680:           For Each drInc In drIncome
3690:               drInv = dtLTCG_9dDed.NewRow()
3700:               drInv("AssesseeNo") = intAssesseeNo
3710:               drInv("AY") = strAY
3720:               drInv("Description") = sprLTCG_Sheet1.Cells(95, 4).Tag
3730:               drInv("Col1") = drInc("Section").ToString
3740:               drInv("Col2") = drInc("ExemptAmount").ToString
3750:               tSTCG111A15_Exemp1 += Val(drInc("ExemptAmount").ToString)

3760:               dtLTCG_9dDed.Rows.Add(drInv)
3770:           Next
3780:       End If

        'Other Capitl 112 below

3790:       sprLTCG_Sheet1.Cells(16, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"

3800:       sprLTCG_Sheet1.Cells(17, 4).Value = tLTCG112
3810:       sprLTCG_Sheet1.Cells(19, 4).Value = tLTCG112_SBuy1

3820:       sprLTCG_Sheet1.Cells(20, 4).Value = tLTCG112_Imp1
3830:       sprLTCG_Sheet1.Cells(21, 4).Value = tLTCG112_TRExp1

3840:       sprLTCG_Sheet1.Cells(24, 4).Value = tLTCG112_Exemp1


        'For Resident Start
3850:       If Not MulExemp = "True" Then
3860:           sprCG112A_Change(Nothing, Nothing)
3870:           sprCG115AD_Change(Nothing, Nothing)

3880:       Else '' For Multipal

            ' With multiple exemption on, listed-equity rows were only summed, so their totals are
            ' written here: rows 61 to 69 for non-residents, rows 27 to 35 otherwise. With it off,
            ' sprCG112A_Change and sprCG115AD_Change recompute from the grid rows filled in the
            ' loop.
            If cboResStatus.Text = "Non-Resident" Then ' Start 29/01/2014

                ' Rows 61 and 67 both receive the sale total. Row 65 gets the lower of the FMV and
                ' sale totals, matching rows 31 and 33 in the other branch.
                sprLTCG_Sheet1.Cells(61, 4).Value = TotalCapi112
3890:           sprLTCG_Sheet1.Cells(63, 4).Value = TotalCapi112_A2
3900:           sprLTCG_Sheet1.Cells(64, 4).Value = TotalCapi112A
3910:           sprLTCG_Sheet1.Cells(65, 4).Value = IIf((TotalCapi112_1 < TotalCapi112), TotalCapi112_1, TotalCapi112)
3920:           sprLTCG_Sheet1.Cells(66, 4).Value = TotalCapi112_1 'Stamp Value Deemed
3930:           sprLTCG_Sheet1.Cells(67, 4).Value = TotalCapi112 'Full value of consisderation
3940:           sprLTCG_Sheet1.Cells(68, 4).Value = TotalCapi112_2
3950:           sprLTCG_Sheet1.Cells(69, 4).Value = TotalCapi112_1_2
            Else
3960:           sprLTCG_Sheet1.Cells(27, 4).Value = TotalCapi112
3970:           sprLTCG_Sheet1.Cells(29, 4).Value = TotalCapi112_A2
3980:           sprLTCG_Sheet1.Cells(30, 4).Value = TotalCapi112A
3990:           sprLTCG_Sheet1.Cells(31, 4).Value = IIf((TotalCapi112_1 < TotalCapi112), TotalCapi112_1, TotalCapi112)
4000:           sprLTCG_Sheet1.Cells(32, 4).Value = TotalCapi112_1 'Stamp Value Deemed
4010:           sprLTCG_Sheet1.Cells(33, 4).Value = TotalCapi112 'Full value of consisderation
4020:           sprLTCG_Sheet1.Cells(34, 4).Value = TotalCapi112_2
4030:           sprLTCG_Sheet1.Cells(35, 4).Value = TotalCapi112_1_2
            End If
4040:       End If
4041:       sprLTCG_Sheet1.Cells(95, 4).Value = tLTCG112195
4050:       sprLTCG_Sheet1.Cells(96, 4).Value = tLTCG112220

4051:       sprSTCGLand_Change(Nothing, Nothing)
4060:       sprSTCG_Change(Nothing, Nothing)

4061:       sprLTCGLand_Change(Nothing, Nothing)
4070:       sprLTCG_Change(Nothing, Nothing)

4080:       For i = 0 To dtInv.Rows.Count - 1
4090:           If dtInv.Rows(i)("Section").ToString = "54D" Then
4100:               If sprCGDeduction54D_Sheet1.RowCount - 1 < CGAdd Then
4110:                   sprCGDeduction54D_Sheet1.RowCount += 1
4120:               End If
4130:               sprCGDeduction54D_Sheet1.Cells(CGAdd, 0).Text = dtInv.Rows(i)("SaleDate").ToString
4140:               sprCGDeduction54D_Sheet1.Cells(CGAdd, 4).Text = dtInv.Rows(i)("ExemptAmount").ToString
4150:               If dtInv.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
4160:                   sprCGDeduction54D_Sheet1.Cells(CGAdd, 3).Text = Val(dtInv.Rows(i)("InvestmentAmount").ToString())
4170:               Else
4180:                   sprCGDeduction54D_Sheet1.Cells(CGAdd, 1).Text = Val(dtInv.Rows(i)("InvestmentAmount").ToString())
4190:               End If
4200:               sprCGDeduction54D_Sheet1.Cells(CGAdd, 2).Text = dtInv.Rows(i)("InvestmentDate").ToString
4210:               CGAdd = CGAdd + 1
4220:           End If
4230:           If dtInv.Rows(i)("Section").ToString = "54EC" Then
4240:               If sprCGDeduction54EC_Sheet1.RowCount - 1 < RowCGRowCox Then
4250:                   sprCGDeduction54EC_Sheet1.RowCount += 1
4260:               End If
4270:               sprCGDeduction54EC_Sheet1.Cells(RowCGRowCox, 0).Text = dtInv.Rows(i)("SaleDate").ToString
4280:               sprCGDeduction54EC_Sheet1.Cells(RowCGRowCox, 3).Text = dtInv.Rows(i)("ExemptAmount").ToString
4290:               sprCGDeduction54EC_Sheet1.Cells(RowCGRowCox, 1).Text = Val(dtInv.Rows(i)("InvestmentAmount").ToString)
4300:               sprCGDeduction54EC_Sheet1.Cells(RowCGRowCox, 2).Text = dtInv.Rows(i)("InvestmentDate").ToString
4310:               RowCGRowCox = RowCGRowCox + 1
4320:           End If
4330:           If dtInv.Rows(i)("Section").ToString = "54G" Then
4340:               If sprCGDeduction54G_Sheet1.RowCount - 1 < RowCG1128 Then
4350:                   sprCGDeduction54G_Sheet1.RowCount += 1
4360:               End If
4370:               sprCGDeduction54G_Sheet1.Cells(RowCG1128, 0).Text = dtInv.Rows(i)("SaleDate").ToString
4380:               sprCGDeduction54G_Sheet1.Cells(RowCG1128, 4).Text = dtInv.Rows(i)("ExemptAmount").ToString
4390:               If dtInv.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
4400:                   sprCGDeduction54G_Sheet1.Cells(RowCG1128, 3).Text = Val(dtInv.Rows(i)("InvestmentAmount").ToString())
4410:               Else
4420:                   sprCGDeduction54G_Sheet1.Cells(RowCG1128, 1).Text = Val(dtInv.Rows(i)("InvestmentAmount").ToString())
4430:               End If
4440:               sprCGDeduction54G_Sheet1.Cells(RowCG1128, 2).Text = dtInv.Rows(i)("InvestmentDate").ToString
4450:               RowCG1128 = RowCG1128 + 1
4460:           End If
4470:           If dtInv.Rows(i)("Section").ToString = "54GA" Then
4480:               If sprCGDeduction54GA_Sheet1.RowCount - 1 < RowCG112A1 Then
4490:                   sprCGDeduction54GA_Sheet1.RowCount += 1
4500:               End If
4510:               sprCGDeduction54GA_Sheet1.Cells(RowCG112A1, 0).Text = dtInv.Rows(i)("SaleDate").ToString
4520:               sprCGDeduction54GA_Sheet1.Cells(RowCG112A1, 7).Text = dtInv.Rows(i)("ExemptAmount").ToString
4530:               If dtInv.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
4540:                   sprCGDeduction54GA_Sheet1.Cells(RowCG112A1, 6).Text = Val(dtInv.Rows(i)("InvestmentAmount").ToString())
4550:               Else
4560:                   sprCGDeduction54GA_Sheet1.Cells(RowCG112A1, 4).Text = Val(dtInv.Rows(i)("InvestmentAmount").ToString())
4570:               End If
4580:               sprCGDeduction54GA_Sheet1.Cells(RowCG112A1, 5).Text = dtInv.Rows(i)("InvestmentDate").ToString
4590:               RowCG112A1 = RowCG112A1 + 1
4600:           End If
4610:       Next

4611:       sprCGDeduction54EC_Change(Nothing, Nothing)
4620:       sprCGDeduction54G_Change(Nothing, Nothing)
4630:       sprCGDeduction54GA_Change(Nothing, Nothing)
4640:       sprCGDeduction54D_Change(Nothing, Nothing)

4650:       CalculateTotalCG()

4660:       strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"

4670:       dt = New DataTable
4680:       dt = Connect.GetTable(strsql)
4690:       Dim intIns As Short = 1
4691:       For i = 0 To dt.Rows.Count - 1
4700:           If intIns >= 6 Then Exit Sub
4710:           sprSetOffCY_Sheet1.Cells(0, intIns).Text = IIf(Val(dt.Rows(i)("STCG10").ToString) < 0, 0, Val(dt.Rows(i)("STCG10").ToString))
4720:           sprSetOffCY_Sheet1.Cells(1, intIns).Text = IIf(Val(dt.Rows(i)("STCG30").ToString) < 0, 0, Val(dt.Rows(i)("STCG30").ToString))
4730:           sprSetOffCY_Sheet1.Cells(2, intIns).Text = IIf(Val(dt.Rows(i)("STCG").ToString) < 0, 0, Val(dt.Rows(i)("STCG").ToString))
4740:           sprSetOffCY_Sheet1.Cells(4, intIns).Text = IIf(Val(dt.Rows(i)("LTCG10").ToString) < 0, 0, Val(dt.Rows(i)("LTCG10").ToString))
4750:           sprSetOffCY_Sheet1.Cells(5, intIns).Text = IIf(Val(dt.Rows(i)("LTCG20").ToString) < 0, 0, Val(dt.Rows(i)("LTCG20").ToString))
4760:           intIns = intIns + 1
4770:       Next
    End Sub
End Class
