' Loads one assessee's capital-gain records for the current assessment year and fills the form's
' short-term, long-term, deduction, installment and deemed-gain spreadsheet grids from them.
' FillScheduleCG reads the capitalGain rows in RowID order, scales each by its share, and routes
' it by CGType, asset type text and rate columns into separate running totals. Those totals go
' into fixed cells of sprSTCG and sprLTCG. Comma lists of 1-based row positions then pick the
' matching CGInvestment rows for the deduction grids. It then writes installment, deduction-list
' and deemed-gain data, calling CalculateTotalCG and several event handlers directly so the grids
' recompute. It depends on the form-level strsql, intAssesseeNo, strAY and Connect.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

#Region "Veriable Declaration"

    ''' <summary>
    ''' Most local totals are never assigned before their first use, so they start at 0, and all of
    ''' them are fed by one pass over the rows. Each group of five amounts plus a TotalInvestment
    ''' and an asset-number list forms one bucket that is later written to its own block of grid
    ''' cells.
    ''' </summary>
    Private Sub FillScheduleCG()
        'CapitalGain
        Dim sellName As String
        Dim shareOfAssetSTCG, shareOfAssetLTCG As Double
        Dim sellPrice, valuationStamp, purchasePrice, importovement, totalInvestment, indexCast, transferExpences As Double
        Dim strSellTaxRate As String
        Dim strCGType As String

        Dim STCGSellPrice111A15, STCGValuationStamp111A15, STCGPurchasePrice111A15, STCGImprovement111A15, STCGTransferExpences111A15 As Double
        Dim DepasableAsset_111A30 As Double

        Dim SellPrice111A30, ValuationStamp111A30, PurchasePrice111A30, Improvement111A30, TransferExpences111A30 As Double
        Dim strAssetNo111A30 As String = ""
        Dim TotalInvestment111A30 As Double

        Dim SellPrice_STCGOther, ValuationStamp_STCGOther, PurchasePrice_STCGOther, Improvement_STCGOther, TransferExpences_STCGOther As Double
        Dim strAssetNo_STCGOther As String = ""
        Dim TotalInvestment_STCGOther As Double

        Dim Sell_112_LTCG112, ValuationStamp_112_LTCG112, PurchasePrice_112_LTCG112, Improvement_112_LTCG112, TransferExpences_112_LTCG112 As Double
        Dim strAssetNo_112_LTCG112 As String = ""
        Dim TotalInvestment_112_LTCG112 As Double

        Dim SellPrice_112A, ValuationStamp_112A, PurchasePrice_112A, Improvement_112A, TransferExpences_112A As Double
        Dim strAssetNo_112A As String = ""
        Dim TotalInvestment_112A As Double

        Dim SellPrice_Bonds, ValuationStamp_Bonds, PurchasePrice_Bonds, Improvement_Bonds, TransferExpences_Bonds As Double
        Dim strAssetNo_Bonds As String = ""
        Dim TotalInvestment_Bonds As Double

        Dim SellPrice_LTCG10, ValuationStamp_LTCG10, PurchasePrice_LTCG10, Improvement_LTCG10, TransferExpences_LTCG10 As Double
        Dim strAssetNo_LTCG10 As String = ""
        Dim TotalInvestment_LTCG10 As Double

        Dim SalePrice_SlumpSale, PurchasePrice_SlumpSale As Double

        Dim bytLoopCntr As Short
        Dim intCntr As Integer

        Dim hsttbl, tblDeduct As DataTable
        Dim hstRow As DataRow(), introw2 As DataRow

        '54EC
        Dim ExpDeduction54EC, ExpDeduction54F As Double
        '54EC
        Dim ExpDeductionLAnd54EC, ExpDeductionLand54F As Double

        Dim dtCGDeemed As DataTable
        Dim DeemedSTCG As Double
        Dim DeemedLTCG As Double


        ' The RowID order matters: a row's position in this result plus one is used as its asset
        ' number when matching CGInvestment.AssetNo further down.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'order by RowID"

        hsttbl = Connect.GetTable(strsql)
        If hsttbl.Rows.Count > 0 Then
            For intCntr = 0 To hsttbl.Rows.Count - 1

                ' These per-row values are cleared at the top of each pass so a value from the
                ' previous row cannot carry into this one. purchasePrice and indexCast are not
                ' cleared here because both branches below always set them.
                shareOfAssetSTCG = 0

                shareOfAssetLTCG = 0

                sellPrice = 0

                importovement = 0

                valuationStamp = 0

                transferExpences = 0

                totalInvestment = 0

                sellName = hsttbl.Rows(intCntr).Item("AssetType").ToString
                ' With Option Strict Off these text values are converted to Double implicitly.
                ' Unlike Val, that conversion does not accept empty or non-numeric text, so both
                ' share columns must hold a number.
                shareOfAssetSTCG = hsttbl.Rows(intCntr).Item("ShareOfAsset").ToString
                shareOfAssetLTCG = hsttbl.Rows(intCntr).Item("CapitalGainShares").ToString
                ' TaxRate passes through Val and is stored as text. The later comparison with 15
                ' converts it back to a number because Option Strict is Off.
                strSellTaxRate = Val(hsttbl.Rows(intCntr).Item("TaxRate").ToString)

                ' A positive ShareOfAsset means only that fraction of the asset belongs to the
                ' assessee, so each amount is scaled by it and rounded. For example, SalePrice
                ' 1,000,000 with share 0.5 gives 500,000.
                If shareOfAssetSTCG > 0 Then
                    sellPrice = Math.Round(Val(hsttbl.Rows(intCntr).Item("SalePrice").ToString) * shareOfAssetSTCG)

                    valuationStamp = Val(Math.Round(Val(hsttbl.Rows(intCntr).Item("ValuationForStamp").ToString) * shareOfAssetSTCG))
                    ' A stored stamp valuation of -1 is read as "no valuation" and treated as 0.
                    If valuationStamp = -1 Then valuationStamp = 0

                    ' In the shared case the stamp value can never stay below the sale price. With
                    ' sale 500,000 and scaled stamp 400,000, valuationStamp becomes 500,000. If no
                    ' valuation was given (0), it also becomes the sale price.
                    If valuationStamp <= sellPrice Then
                        valuationStamp = sellPrice
                    End If
                    purchasePrice = Val(Math.Round(Val(hsttbl.Rows(intCntr).Item("PurchasePrice").ToString) * shareOfAssetSTCG))
                    indexCast = Val(Math.Round(Val(hsttbl.Rows(intCntr).Item("IndexCast").ToString) * shareOfAssetSTCG))
                    transferExpences = Val(Math.Round(Val(hsttbl.Rows(intCntr).Item("TransferExpences").ToString) * shareOfAssetSTCG))
                Else
                    ' Without a share, the full amounts are used unscaled. The stamp value is not
                    ' raised to the sale price here, and transfer expenses are taken without
                    ' rounding.
                    sellPrice = Math.Round(Val(hsttbl.Rows(intCntr).Item("SalePrice").ToString))
                    valuationStamp = Math.Round(Val(hsttbl.Rows(intCntr).Item("ValuationForStamp").ToString))
                    If valuationStamp = -1 Then valuationStamp = 0
                    purchasePrice = Math.Round(Val(hsttbl.Rows(intCntr).Item("PurchasePrice").ToString))
                    indexCast = Math.Round(Val(hsttbl.Rows(intCntr).Item("IndexCast").ToString))
                    transferExpences = Val(hsttbl.Rows(intCntr).Item("TransferExpences").ToString)
                End If

                If shareOfAssetSTCG > 0 Then
                    importovement = Math.Round(Val(hsttbl.Rows(intCntr).Item("TotalImprovement").ToString) * shareOfAssetSTCG)
                Else
                    importovement = Math.Round(Val(hsttbl.Rows(intCntr).Item("TotalImprovement").ToString))
                End If
                ' TotalInvestment is taken whole, never multiplied by the share. Below, a value
                ' above zero is what adds this row's position to a bucket's asset list.
                totalInvestment = Math.Round(Val(hsttbl.Rows(intCntr).Item("TotalInvestment").ToString))

                ' Rows with no AssetType are ignored completely.
                If sellName <> "" Then

                    strCGType = Trim(hsttbl.Rows(intCntr).Item("CGType").ToString)
                    ' Any CGType other than exactly "STCG" after trimming, including an empty one,
                    ' is handled as long-term in the Else branch.
                    If strCGType = "STCG" Then

                        If sellName = "Depreciable Asset" Then

                            If shareOfAssetSTCG > 0 Then
                                ' For depreciable assets the bucket total takes the rounded
                                ' CapitalGainShares value, not the sale and purchase amounts. Both
                                ' branches add the same value.
                                DepasableAsset_111A30 += Math.Round(shareOfAssetLTCG)
                            Else
                                DepasableAsset_111A30 += Math.Round(shareOfAssetLTCG)
                            End If

                        ElseIf (sellName = "Listed Securities/Units" Or sellName = "Listed Shares and Securities" Or sellName = "STCG111A@15 Manually" Or sellName = "STCG111A@15 (Specify)" Or sellName = "STCG111A @ 15% (Specify)" Or sellName = "Units of UTI or Equity Oriented Mutual Fund" Or sellName = "Units of Debts Oriented Mutual Fund") And strSellTaxRate = 15 Then


                            ' Listed securities and equity or debt fund units at a 15 rate go to
                            ' the 111A bucket. This bucket keeps no stamp value, investment total
                            ' or asset list.
                            STCGSellPrice111A15 += sellPrice
                            STCGPurchasePrice111A15 += purchasePrice
                            STCGImprovement111A15 += importovement
                            STCGTransferExpences111A15 += transferExpences


                        ElseIf sellName = "Agricultural Land" Or sellName = "Residential Property" Or sellName = "Land" Or sellName = "Plot" Or sellName = "Shop" Or sellName = "Building" Then

                            ' The first property row adds its sale price as given. Later rows
                            ' first turn the running sale total into the larger of the two totals,
                            ' then add the larger of this row's sale and stamp values. Example:
                            ' row 1 sale 100, stamp 150, then row 2 sale 200, stamp 180: SellPrice
                            ' becomes max(100,150)=150, plus max(200,180)=200, giving 350, while
                            ' the stamp total is 330.
                            If SellPrice111A30 = 0 Then
                                SellPrice111A30 += sellPrice
                                ValuationStamp111A30 += valuationStamp
                            Else
                                SellPrice111A30 = If(SellPrice111A30 > ValuationStamp111A30, SellPrice111A30, ValuationStamp111A30)
                                SellPrice111A30 += If(sellPrice > valuationStamp, sellPrice, valuationStamp)
                                ValuationStamp111A30 += valuationStamp
                            End If


                            PurchasePrice111A30 += purchasePrice
                            Improvement111A30 += importovement
                            TransferExpences111A30 += transferExpences
                            TotalInvestment111A30 += totalInvestment

                            ' The asset list holds the 1-based positions of rows that carry an
                            ' investment, for example "1,3". It is later placed inside an
                            ' SQL-style IN clause for DataTable.Select.
                            If totalInvestment > 0 Then
                                If strAssetNo111A30 = "" Then
                                    strAssetNo111A30 = CStr(intCntr + 1)
                                Else
                                    strAssetNo111A30 = Trim(strAssetNo111A30.ToString) & "," & CStr(intCntr + 1)
                                End If
                            End If
                        Else
                            SellPrice_STCGOther += sellPrice
                            ValuationStamp_STCGOther += valuationStamp
                            PurchasePrice_STCGOther += purchasePrice
                            Improvement_STCGOther += importovement
                            TransferExpences_STCGOther += transferExpences
                            TotalInvestment_STCGOther += totalInvestment

                            If totalInvestment > 0 Then
                                ' This list is built with a comma even when it is empty. Nothing
                                ' later in this method reads it.
                                strAssetNo_STCGOther = Trim(strAssetNo_STCGOther.ToString) & "," & CStr(intCntr + 1)
                            End If
                        End If
                    Else
                        ' blnrate15 marks listed securities or fund units that have a non-zero
                        ' stamp valuation. Such long-term rows skip the indexed branch and,
                        ' through GoTo L1, are added to no bucket at all.
                        Dim blnrate15 As Boolean = False
                        If (sellName = "Listed Securities/Units" Or sellName = "Listed Shares and Securities" Or sellName = "Units of UTI or Equity Oriented Mutual Fund" Or sellName = "Units of Debts Oriented Mutual Fund") And Math.Round(Val(hsttbl.Rows(intCntr).Item("ValuationForStamp").ToString)) <> 0 Then
                            blnrate15 = True
                        End If


                        ' Rows that have both an indexation rate and a tax rate are indexed. In
                        ' both buckets of this branch, indexCast replaces purchasePrice as the
                        ' cost.
                        If Val(hsttbl.Rows(intCntr).Item("IndexCastRate").ToString) <> 0 And Val(hsttbl.Rows(intCntr).Item("TaxRate").ToString) <> 0 And Not blnrate15 Then

                            If sellName = "Agricultural Land" Or sellName = "Residential Property" Or sellName = "Land" Or sellName = "Plot" Or sellName = "Shop" Or sellName = "Building" Then

                                ' The same max-of-sale-or-stamp accumulation as the short-term
                                ' property bucket, applied to indexed long-term property.
                                If Sell_112_LTCG112 = 0 Then
                                    Sell_112_LTCG112 += sellPrice
                                    ValuationStamp_112_LTCG112 += valuationStamp
                                Else
                                    Sell_112_LTCG112 = If(Sell_112_LTCG112 > ValuationStamp_112_LTCG112, Sell_112_LTCG112, ValuationStamp_112_LTCG112)
                                    Sell_112_LTCG112 += If(sellPrice > valuationStamp, sellPrice, valuationStamp)
                                    ValuationStamp_112_LTCG112 += valuationStamp
                                End If

                                PurchasePrice_112_LTCG112 += indexCast
                                Improvement_112_LTCG112 += importovement
                                TransferExpences_112_LTCG112 += transferExpences
                                TotalInvestment_112_LTCG112 += totalInvestment

                                If totalInvestment > 0 Then
                                    If strAssetNo_112_LTCG112 = "" Then
                                        strAssetNo_112_LTCG112 = CStr(intCntr + 1)
                                    Else
                                        strAssetNo_112_LTCG112 = Trim(strAssetNo_112_LTCG112.ToString) & "," & CStr(intCntr + 1)
                                    End If
                                End If
                            Else
                                SellPrice_112A += sellPrice
                                ValuationStamp_112A += valuationStamp
                                PurchasePrice_112A += indexCast
                                Improvement_112A += importovement
                                TransferExpences_112A += transferExpences
                                TotalInvestment_112A += totalInvestment

                                If totalInvestment > 0 Then
                                    If strAssetNo_112A = "" Then
                                        strAssetNo_112A = CStr(intCntr + 1)
                                    Else
                                        strAssetNo_112A = Trim(strAssetNo_112A.ToString) & "," & CStr(intCntr + 1)
                                    End If
                                End If
                            End If
                        Else
                            ' Manually entered 20-rate entries join the indexed non-property rows
                            ' in the 112A totals, but with their plain purchase price.
                            If sellName = "LTCG@20 Manually" Or sellName = "LTCG@20 (Specify)" Or sellName = "LTCG @ 20% (Specify)" Then
                                SellPrice_112A += sellPrice
                                ValuationStamp_112A += valuationStamp
                                PurchasePrice_112A += purchasePrice
                                Improvement_112A += importovement
                                TransferExpences_112A += transferExpences
                                TotalInvestment_112A += totalInvestment

                                If totalInvestment > 0 Then
                                    If strAssetNo_112A = "" Then
                                        strAssetNo_112A = CStr(intCntr + 1)
                                    Else
                                        strAssetNo_112A = Trim(strAssetNo_112A.ToString) & "," & CStr(intCntr + 1)
                                    End If
                                End If
                            ElseIf sellName = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                SellPrice_Bonds += sellPrice
                                ValuationStamp_Bonds += valuationStamp
                                PurchasePrice_Bonds += purchasePrice
                                Improvement_Bonds += importovement
                                TransferExpences_Bonds += transferExpences
                                TotalInvestment_Bonds += totalInvestment

                                If totalInvestment > 0 Then
                                    If strAssetNo_Bonds = "" Then
                                        strAssetNo_Bonds = CStr(intCntr + 1)
                                    Else
                                        strAssetNo_Bonds = Trim(strAssetNo_Bonds.ToString) & "," & CStr(intCntr + 1)
                                    End If
                                End If
                            ElseIf blnrate15 Then
                                ' Jumps to the end of this row's handling, past the later
                                ' branches, so the row contributes nothing.
                                GoTo L1

                            ElseIf (sellName = "Listed Securities/Units" Or sellName = "Listed Shares and Securities" Or sellName = "Units of UTI or Equity Oriented Mutual Fund") And Math.Round(Val(hsttbl.Rows(intCntr).Item("ValuationForStamp").ToString)) = 0 Then
                                SellPrice_112A += sellPrice
                                ValuationStamp_112A += valuationStamp
                                PurchasePrice_112A += purchasePrice
                                Improvement_112A += importovement
                                TransferExpences_112A += transferExpences
                                TotalInvestment_112A += totalInvestment

                                If totalInvestment > 0 Then
                                    If strAssetNo_112A = "" Then
                                        strAssetNo_112A = CStr(intCntr + 1)
                                    Else
                                        strAssetNo_112A = Trim(strAssetNo_112A.ToString) & "," & CStr(intCntr + 1)
                                    End If
                                End If
                            ElseIf sellName = "Slump Sale" Then
                                ' Slump sales keep only sale and purchase totals and do not touch
                                ' any asset list.
                                SalePrice_SlumpSale += sellPrice
                                PurchasePrice_SlumpSale += purchasePrice
                            Else
                                ' Every remaining long-term row lands here, including asset types
                                ' this method does not name.
                                SellPrice_LTCG10 += sellPrice
                                ValuationStamp_LTCG10 += valuationStamp
                                PurchasePrice_LTCG10 += purchasePrice
                                Improvement_LTCG10 += importovement
                                TransferExpences_LTCG10 += transferExpences
                                TotalInvestment_LTCG10 += totalInvestment

                                If totalInvestment > 0 Then
                                    If strAssetNo_LTCG10 = "" Then
                                        strAssetNo_LTCG10 = CStr(intCntr + 1)
                                    Else
                                        strAssetNo_LTCG10 = Trim(strAssetNo_LTCG10.ToString) & "," & CStr(intCntr + 1)
                                    End If
                                End If
                            End If
                        End If
                    End If
' Target of the GoTo above; the label sits inside the row loop, so processing resumes with the
' next row.
L1:
                End If
            Next
        End If

        ' Short-term property totals fill column 4 rows 2 to 11. Row 4 takes the larger of the
        ' sale and stamp totals, for example max(350, 330) = 350.
        sprSTCG_Sheet1.Cells(2, 4).Value = (SellPrice111A30)
        sprSTCG_Sheet1.Cells(3, 4).Value = (ValuationStamp111A30)
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(SellPrice111A30 > ValuationStamp111A30, SellPrice111A30, ValuationStamp111A30)

        sprSTCG_Sheet1.Cells(6, 4).Value = (PurchasePrice111A30)
        sprSTCG_Sheet1.Cells(7, 4).Value = (Improvement111A30)
        sprSTCG_Sheet1.Cells(8, 4).Value = (TransferExpences111A30)

        sprSTCG_Sheet1.Cells(11, 4).Value = (TotalInvestment111A30)


        ' The investment and exemption rows are loaded once. They are filtered several times below
        ' by asset number and listed in full into sprCGDeduct.
        strsql = "select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

        tblDeduct = Connect.GetTable(strsql)

        ' The asset list is only filtered when the total is positive, which also means the list is
        ' non-empty. An empty list would make the IN clause invalid.
        If TotalInvestment111A30 > 0 Then
            intCntr = 0
            hstRow = tblDeduct.Select("AssetNo in (" & (strAssetNo111A30) & ")")
            For Each introw2 In hstRow
                sprSTCG1_Sheet1.Cells(intCntr, 0).Text = introw2.Item("Section").ToString
                sprSTCG1_Sheet1.Cells(intCntr, 1).Text = (introw2.Item("ExemptAmount").ToString)
                intCntr += 1
            Next
            ' The button's Click handler runs after the grid rows are written, so it works on
            ' them.
            btnSTCG1_Click(Nothing, Nothing)
        End If
        sprSTCG_Sheet1.Cells(17, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(18, 4).Value = (STCGSellPrice111A15)
        sprSTCG_Sheet1.Cells(20, 4).Value = (STCGPurchasePrice111A15)
        sprSTCG_Sheet1.Cells(21, 4).Value = (STCGImprovement111A15)
        sprSTCG_Sheet1.Cells(22, 4).Value = (STCGTransferExpences111A15)

        sprSTCG_Sheet1.Cells(42, 4).Value = (SellPrice_STCGOther)
        sprSTCG_Sheet1.Cells(44, 4).Value = (PurchasePrice_STCGOther)
        sprSTCG_Sheet1.Cells(45, 4).Value = (Improvement_STCGOther)
        sprSTCG_Sheet1.Cells(46, 4).Value = (TransferExpences_STCGOther)

        ' This is a plain string comparison of assessment years in the same "yyyy-yy" form. For
        ' example, "2017-18" >= "2016-17" is true, so later years use row 50 and earlier years row
        ' 57.
        If strAY >= "2016-17" Then
            sprSTCG_Sheet1.Cells(50, 4).Value = (DepasableAsset_111A30)
        Else
            sprSTCG_Sheet1.Cells(57, 4).Value = (DepasableAsset_111A30)
        End If

        sprLTCG_Sheet1.Cells(20, 4).Value = (SellPrice_Bonds)
        sprLTCG_Sheet1.Cells(22, 4).Value = (PurchasePrice_Bonds)
        sprLTCG_Sheet1.Cells(23, 4).Value = (Improvement_Bonds)
        sprLTCG_Sheet1.Cells(24, 4).Value = (TransferExpences_Bonds)


        ExpDeduction54F = 0
        ExpDeduction54EC = 0
        intCntr = 0

        ' Bond deductions are folded into two figures: section 54EC, and every other section
        ' counted as 54F.
        If TotalInvestment_Bonds > 0 Then
            hstRow = tblDeduct.Select("AssetNo in (" & (strAssetNo_Bonds) & ")")
            For Each introw2 In hstRow
                If introw2.Item("Section").ToString = "54EC" Then
                    ExpDeduction54EC += Val(introw2.Item("ExemptAmount").ToString)
                Else
                    ExpDeduction54F += Val(introw2.Item("ExemptAmount").ToString)
                End If
            Next
        End If

        ' intCntr chooses the grid row, so if there is no 54EC amount the 54F amount moves up to
        ' row 0 instead of leaving a gap.
        If ExpDeduction54EC > 0 Then

            sprDeduct6_Sheet1.Cells(intCntr, 0).Text = "54EC"
            sprDeduct6_Sheet1.Cells(intCntr, 1).Text = (ExpDeduction54EC)
            intCntr += 1
        End If

        If ExpDeduction54F > 0 Then

            sprDeduct6_Sheet1.Cells(intCntr, 0).Text = "54F"
            sprDeduct6_Sheet1.Cells(intCntr, 1).Text = (ExpDeduction54F)
            intCntr += 1
        End If

        ' This runs even when no deduction row was written above.
        SetTotalDeduction(sprDeduct6_Sheet1, 27, 4)

        'LTCG
        sprLTCG_Sheet1.Cells(2, 4).Value = (Sell_112_LTCG112)
        sprLTCG_Sheet1.Cells(3, 4).Value = (ValuationStamp_112_LTCG112)
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(Sell_112_LTCG112 > ValuationStamp_112_LTCG112, Sell_112_LTCG112, ValuationStamp_112_LTCG112)

        sprLTCG_Sheet1.Cells(6, 4).Value = (PurchasePrice_112_LTCG112)
        sprLTCG_Sheet1.Cells(7, 4).Value = (Improvement_112_LTCG112)
        sprLTCG_Sheet1.Cells(8, 4).Value = (TransferExpences_112_LTCG112)

        If TotalInvestment_112_LTCG112 > 0 Then
            intCntr = 0
            hstRow = tblDeduct.Select("AssetNo in (" & (strAssetNo_112_LTCG112) & ")")
            For Each introw2 In hstRow
                ' This grid gets an extra row whenever the matching rows outnumber its current
                ' rows.
                If intCntr >= sprDeduct1_Sheet1.RowCount Then sprDeduct1_Sheet1.RowCount += 1
                sprDeduct1_Sheet1.Cells(intCntr, 0).Text = introw2.Item("Section").ToString
                sprDeduct1_Sheet1.Cells(intCntr, 1).Text = (introw2.Item("ExemptAmount").ToString)
                intCntr += 1
            Next
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        End If

        sprLTCG_Sheet1.Cells(14, 4).Value = (SalePrice_SlumpSale)


        ' 112A totals fill column 4 rows 63 to 67. Their deductions are again split into 54EC and
        ' all other sections, shown as 54F, in sprDeduct7.
        sprLTCG_Sheet1.Cells(63, 4).Value = (SellPrice_112A)
        sprLTCG_Sheet1.Cells(65, 4).Value = (PurchasePrice_112A)
        sprLTCG_Sheet1.Cells(66, 4).Value = (Improvement_112A)

        sprLTCG_Sheet1.Cells(67, 4).Value = (TransferExpences_112A)

        ExpDeductionLand54F = 0
        ExpDeductionLAnd54EC = 0
        intCntr = 0

        If TotalInvestment_112A > 0 Then
            hstRow = tblDeduct.Select("AssetNo in (" & (strAssetNo_112A) & ")")
            For Each introw2 In hstRow
                If introw2.Item("Section").ToString = "54EC" Then
                    ExpDeductionLAnd54EC += Val(introw2.Item("ExemptAmount").ToString)
                Else
                    ExpDeductionLand54F += Val(introw2.Item("ExemptAmount").ToString)
                End If
            Next
        End If

        If ExpDeductionLAnd54EC > 0 Then

            sprDeduct7_Sheet1.Cells(intCntr, 0).Text = "54EC"
            sprDeduct7_Sheet1.Cells(intCntr, 1).Text = (ExpDeductionLAnd54EC)
            intCntr += 1
        End If

        If ExpDeductionLand54F > 0 Then

            sprDeduct7_Sheet1.Cells(intCntr, 0).Text = "54F"
            sprDeduct7_Sheet1.Cells(intCntr, 1).Text = (ExpDeductionLand54F)
            intCntr += 1
        End If

        SetTotalDeduction(sprDeduct7_Sheet1, 70, 4)

        'LTCG2
        sprLTCG_Sheet1.Cells(29, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
        sprLTCG_Sheet1.Cells(30, 4).Value = (SellPrice_LTCG10)
        sprLTCG_Sheet1.Cells(32, 4).Value = (PurchasePrice_LTCG10)

        sprLTCG_Sheet1.Cells(33, 4).Value = (Improvement_LTCG10)
        sprLTCG_Sheet1.Cells(34, 4).Value = (TransferExpences_LTCG10)

        If TotalInvestment_LTCG10 > 0 Then
            intCntr = 0
            hstRow = tblDeduct.Select("AssetNo in (" & (strAssetNo_LTCG10) & ")")
            For Each introw2 In hstRow
                sprDeduct31_Sheet1.Cells(intCntr, 0).Text = introw2.Item("Section").ToString
                sprDeduct31_Sheet1.Cells(intCntr, 1).Text = (introw2.Item("ExemptAmount").ToString)
                intCntr += 1
            Next
        End If

        SetTotalDeduction(sprDeduct31_Sheet1, 37, 4)
        ' The totals are recalculated once every schedule block and deduction grid has been
        ' filled. The deemed-gain section below runs it again when it changes values.
        CalculateTotalCG()

        'Quarterly installment CapitalGain
        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"

        ' hsttbl is reused for the installment table. The capitalGain rows are no longer needed
        ' once their totals have been written out.
        hsttbl = New DataTable
        hsttbl = Connect.GetTable(strsql)
        ' Installments fill columns 1 to 4 in InstallmentNo order; column 0 is left alone, and a
        ' fifth or later installment is ignored. Negative values show as 0: STCG10 of -500 appears
        ' as 0.
        bytLoopCntr = 1
        For intCntr = 0 To hsttbl.Rows.Count - 1

            If bytLoopCntr >= 5 Then Exit For

            sprSetOffCY_Sheet1.Cells(0, bytLoopCntr).Text = IIf(Val(hsttbl.Rows(intCntr).Item("STCG10").ToString) < 0, 0, Val(hsttbl.Rows(intCntr).Item("STCG10").ToString))
            sprSetOffCY_Sheet1.Cells(1, bytLoopCntr).Text = IIf(Val(hsttbl.Rows(intCntr).Item("STCG30").ToString) < 0, 0, Val(hsttbl.Rows(intCntr).Item("STCG30").ToString))
            sprSetOffCY_Sheet1.Cells(2, bytLoopCntr).Text = IIf(Val(hsttbl.Rows(intCntr).Item("STCG").ToString) < 0, 0, Val(hsttbl.Rows(intCntr).Item("STCG").ToString))

            sprSetOffCY_Sheet1.Cells(3, bytLoopCntr).Text = IIf(Val(hsttbl.Rows(intCntr).Item("LTCG10").ToString) < 0, 0, Val(hsttbl.Rows(intCntr).Item("LTCG10").ToString))
            sprSetOffCY_Sheet1.Cells(4, bytLoopCntr).Text = IIf(Val(hsttbl.Rows(intCntr).Item("LTCG20").ToString) < 0, 0, Val(hsttbl.Rows(intCntr).Item("LTCG20").ToString))

            bytLoopCntr += 1
        Next

        'CGDeduction 'Capital Gain Deduction
        For intCntr = 0 To tblDeduct.Rows.Count - 1

            ' The grid grows when the index reaches the last existing row, so one spare row stays
            ' at the bottom. With RowCount 3, index 2 makes it 4.
            If intCntr >= sprCGDeduct_Sheet1.RowCount - 1 Then sprCGDeduct_Sheet1.RowCount += 1

            sprCGDeduct_Sheet1.Cells(intCntr, 0).Text = tblDeduct.Rows(intCntr).Item("Section").ToString
            sprCGDeduct_Sheet1.Cells(intCntr, 1).Text = Val(tblDeduct.Rows(intCntr).Item("ExemptAmount").ToString)

            ' Amounts deposited in the Capital Gain Account Scheme go to column 4; every other
            ' investment goes to column 2.
            If tblDeduct.Rows(intCntr).Item("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                sprCGDeduct_Sheet1.Cells(intCntr, 4).Text = Val(tblDeduct.Rows(intCntr).Item("InvestmentAmount").ToString)
            Else
                sprCGDeduct_Sheet1.Cells(intCntr, 2).Text = Val(tblDeduct.Rows(intCntr).Item("InvestmentAmount").ToString)
            End If
            sprCGDeduct_Sheet1.Cells(intCntr, 3).Text = tblDeduct.Rows(intCntr).Item("InvestmentDate").ToString
        Next
        ' The grid's Change handler is run directly so that it reacts to the rows just written.
        sprCGDeduct_Change(Nothing, Nothing)


        strsql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtCGDeemed = Connect.GetTable(strsql)
        If dtCGDeemed.Rows.Count > 0 Then
            For intCntr = 0 To dtCGDeemed.Rows.Count - 1
                ' LTCG entries set the "Yes" flag in row 72. A 54B claim fills deduction row 1,
                ' and any other named claim fills row 0, so a later matching entry overwrites an
                ' earlier one. Entries with no claim are added to DeemedLTCG.
                If dtCGDeemed.Rows(intCntr)("ClaimedFrom") = "LTCG" Then
                    sprLTCG_Sheet1.Cells(72, 4).Text = "Yes"
                    If dtCGDeemed.Rows(intCntr)("DeductionClaimed").ToString <> "" And dtCGDeemed.Rows(intCntr)("DeductionClaimed").ToString = "54B" Then
                        sprDeduct8_Sheet1.Cells(1, 1).Text = dtCGDeemed.Rows(intCntr)("DeductionClaimed").ToString
                        sprDeduct8_Sheet1.Cells(1, 2).Text = dtCGDeemed.Rows(intCntr)("Year").ToString
                        sprDeduct8_Sheet1.Cells(1, 3).Text = dtCGDeemed.Rows(intCntr)("AmountUtilized").ToString
                        sprDeduct8_Sheet1.Cells(1, 4).Text = dtCGDeemed.Rows(intCntr)("DeemedCapitalGain").ToString
                    ElseIf dtCGDeemed.Rows(intCntr)("DeductionClaimed").ToString <> "" Then
                        sprDeduct8_Sheet1.Cells(0, 1).Text = dtCGDeemed.Rows(intCntr)("DeductionClaimed").ToString
                        sprDeduct8_Sheet1.Cells(0, 2).Text = dtCGDeemed.Rows(intCntr)("Year").ToString
                        sprDeduct8_Sheet1.Cells(0, 3).Text = dtCGDeemed.Rows(intCntr)("AmountUtilized").ToString
                        sprDeduct8_Sheet1.Cells(0, 4).Text = dtCGDeemed.Rows(intCntr)("DeemedCapitalGain").ToString
                    Else
                        ' CDbl, unlike Val, does not accept an empty or non-numeric
                        ' DeemedCapitalGain.
                        DeemedLTCG += CDbl(dtCGDeemed.Rows(intCntr)("DeemedCapitalGain").ToString)
                    End If
                ElseIf dtCGDeemed.Rows(intCntr)("ClaimedFrom") = "STCG" Then
                    DeemedSTCG += CDbl(dtCGDeemed.Rows(intCntr)("DeemedCapitalGain").ToString)
                End If
            Next
            ' These steps only run when deemed rows exist: the handler runs, the deemed totals go
            ' to their cells, and the totals are recalculated.
            btnLTCG8_Click(Nothing, Nothing)
            sprLTCG_Sheet1.Cells(74, 4).Value = (DeemedLTCG)
            sprSTCG_Sheet1.Cells(54, 4).Value = (DeemedSTCG)
            CalculateTotalCG()
        End If

        ' Called for five argument pairs, the first going from 5 to 9 and the second from 0 to 4,
        ' after all values above are in place.
        FillCGQuartlyBreakUp(5, 0)
        FillCGQuartlyBreakUp(6, 1)
        FillCGQuartlyBreakUp(7, 2)
        FillCGQuartlyBreakUp(8, 3)
        FillCGQuartlyBreakUp(9, 4)

        ' hsttbl now refers to the installment table; the earlier capitalGain table is not
        ' disposed here.
        dtCGDeemed.Dispose()
        hsttbl.Dispose()
        tblDeduct.Dispose()
    End Sub
#End Region

End Class
