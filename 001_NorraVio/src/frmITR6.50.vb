' Fills the income-tax form's capital-gain grids and a balance-sheet/profit-and-loss grid from
' database tables for the current assessee and year. FillScheduleCG reads every capital-gain row
' and scales its amounts by the asset share. It then sorts each row into short-term or long-term
' buckets by CGType, AssetType and rate columns, and writes the bucket totals to fixed cells.
' Per-asset exemption rows are then pulled from CGInvestment by matching asset numbers collected
' during that loop. Deemed gains and installment breakups follow, and CalculateTotalCG runs only
' after every input cell is written.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleCG()
        ' Running bucket totals accumulate across all capital-gain rows and rely on Visual Basic
        ' zero-initialising locals; only the per-row values are reset inside the loop.
        Dim dblSaleTotal, dblValuationAsOn01_04_2001Total, dblPurchaseTotal, dblCIITotal, dblTransferExpensesTotal, dblImprovementTotal, dblTotalInvestmentCGTotal As Double
        Dim dblCII, dblValuationAsOn01_04_2001 As Double
        Dim StrAssetType, strTaxRate As String
        Dim dblImpAgriSTCG As Double
        Dim dblSaleSTCG111A, dblPurchaseSTCG111A, dblImpSTCG111A, dblTrSTCG111A As Double
        Dim dblSaleAgriSTCG, dblPurchaseAgriSTCG As Double
        Dim dblSaleTotalAgriSTCG, dblValuationTotalAgriSTCG, dblPurchaseTotalAgriSTCG, dblImpTotAgriSTCG, dblTrTotAgriSTCG, dblTotInvTotAgriSTCG As Double
        Dim dblAddSaleListed, dblAddSaleOthers, dblAddValOthers, dblAddPurchaseOthers, dblAddImpOthers, dblAddTrOthers, dblAddTotInvOthers As Double
        Dim dblSaleTotalAgriLTCGExempt, dblValuationAsOn01_04_2001ExemptLTCGTotal, dblCIITotalLTCGResi, dblImpTotAgriLTCGExempt, dblTrTotAgriLTCGExempt, dblTotInvTotAgriLTCGExempt As Double
        Dim dblSaleTotalLTCG112, dblValuationAsOn01_04_2001Total112, dblCIITotalLTCG112, dblImpTotLTCG112, dblTrTotLTCG112, dblTotInvTotLTCG112, dblAddSaleListed112 As Double
        Dim dblSaleBondsLTCGExempt, dblValuationAsOn01_04_2001TotalBondsLTCGExempt As Double
        Dim dblSaleLTCG112, dblPurchaseLTCG112 As Double
        Dim dblSaleTotalLTCG, dblValuationTotalLTCG, dblPurchaseTotalLTCG, dblImprovementTotalLTCG, dblTransferExpensesTotalLTCG, dblTotalInvestmentCGTotalLTCG As Double

        Dim intRowCounter As Integer
        ' Comma-separated lists of asset numbers, each the 1-based position of a row in the
        ' capital-gain result, later spliced into DataTable.Select "AssetNo in (...)" filters
        ' against CGInvestment.
        Dim strAssetNoSTCGExemptList As String = ""
        Dim strAssetNoSTCGList As String = ""
        Dim strAssetNoLTCGList As String = ""
        Dim strAssetNoLTCGExemptList As String = ""
        Dim strAssetNoLTCG112 As String = ""
        Dim dblTotInvBondsLTCGExempt As Double = 0
        Dim dblTrBondsLTCGExempt As Double = 0
        Dim dblImpBondsLTCGExempt As Double = 0
        Dim dblPurchaseBondsLTCGExempt As Double = 0
        Dim dblCIITotalBondsLTCGExempt As Double = 0
        Dim strAssetNoLTCGExemptBondsList As String = ""
        Dim dtCG, dtCGInv As DataTable
        Dim strResultCG As DataRow()

        ' The query uses shared form fields strsql, intAssesseeNo and strAY, so those must be set
        ' before this runs.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtCG = Connect.GetTable(strsql)

        ' Per-row amounts are reset at the start of each pass; dblPurchaseTotal and dblCIITotal
        ' are not reset here but are assigned in both branches below, so no value carries over
        ' between rows.
        For intRowCounter = 0 To dtCG.Rows.Count - 1
            dblCII = 0
            dblValuationAsOn01_04_2001 = 0
            dblSaleTotal = 0
            dblImprovementTotal = 0
            dblValuationAsOn01_04_2001Total = 0
            dblTransferExpensesTotal = 0
            dblTotalInvestmentCGTotal = 0

            StrAssetType = dtCG.Rows(intRowCounter).Item("AssetType")
            ' ShareOfAsset and CapitalGainShares are converted implicitly from text to Double,
            ' unlike the other columns, which go through Val and become 0 when not numeric.
            dblCII = dtCG.Rows(intRowCounter).Item("ShareOfAsset").ToString()
            dblValuationAsOn01_04_2001 = dtCG.Rows(intRowCounter).Item("CapitalGainShares").ToString()

            ' strTaxRate holds Val's number as text; the later comparison with 15 converts it
            ' back, so "15.0" in the column still matches.
            strTaxRate = Val(dtCG.Rows(intRowCounter).Item("TaxRate").ToString())

            ' A positive share scales every amount before rounding, e.g. ShareOfAsset 0.5 and
            ' SalePrice 1000001 give Math.Round(500000.5) = 500000, because Math.Round rounds
            ' halves to the even number by default.
            If dblCII > 0 Then
                dblSaleTotal = Math.Round(Val(dtCG.Rows(intRowCounter).Item("SalePrice").ToString()) * dblCII)
                dblValuationAsOn01_04_2001Total = Val(Math.Round(Val(dtCG.Rows(intRowCounter).Item("ValuationForStamp").ToString()) * dblCII))
                ' A stored valuation of -1 is read as no valuation.
                If dblValuationAsOn01_04_2001Total = -1 Then
                    dblValuationAsOn01_04_2001Total = 0
                End If
                ' With a share set, valuation is raised to at least the sale amount, so later
                ' max(sale, valuation) picks the valuation; the unshared branch below has no such
                ' floor.
                If dblValuationAsOn01_04_2001Total <= dblSaleTotal Then
                    dblValuationAsOn01_04_2001Total = dblSaleTotal
                End If
                dblPurchaseTotal = Val(Math.Round(Val(dtCG.Rows(intRowCounter).Item("PurchasePrice").ToString()) * dblCII))
                dblCIITotal = Val(Math.Round(Val(dtCG.Rows(intRowCounter).Item("IndexCast").ToString()) * dblCII))
                dblTransferExpensesTotal = Val(Math.Round(Val(dtCG.Rows(intRowCounter).Item("TransferExpences").ToString()) * dblCII))
            Else
                dblSaleTotal = Math.Round(Val(dtCG.Rows(intRowCounter).Item("SalePrice").ToString()))
                dblValuationAsOn01_04_2001Total = Math.Round(Val(dtCG.Rows(intRowCounter).Item("ValuationForStamp").ToString()))
                If dblValuationAsOn01_04_2001Total = -1 Then
                    dblValuationAsOn01_04_2001Total = 0
                End If
                dblPurchaseTotal = Math.Round(Val(dtCG.Rows(intRowCounter).Item("PurchasePrice").ToString()))
                dblCIITotal = Math.Round(Val(dtCG.Rows(intRowCounter).Item("IndexCast").ToString()))
                ' Without a share, transfer expenses are taken as Val returns them, without
                ' rounding, unlike the other amounts in this branch.
                dblTransferExpensesTotal = Val(dtCG.Rows(intRowCounter).Item("TransferExpences").ToString())
            End If

            If dblCII > 0 Then
                dblImprovementTotal = Math.Round(Val(dtCG.Rows(intRowCounter).Item("TotalImprovement").ToString()) * dblCII)
            Else
                dblImprovementTotal = Math.Round(Val(dtCG.Rows(intRowCounter).Item("TotalImprovement").ToString()))
            End If

            If dblCII > 0 Then
                dblTotalInvestmentCGTotal = Math.Round(Val(dtCG.Rows(intRowCounter).Item("TotalInvestment").ToString()) * dblCII)
            Else
                dblTotalInvestmentCGTotal = Math.Round(Val(dtCG.Rows(intRowCounter).Item("TotalInvestment").ToString()))
            End If

            ' Rows with an empty AssetType feed no bucket at all.
            If StrAssetType <> "" Then
                ' CGType is trimmed, and anything other than exactly "STCG", including blank, goes
                ' to the long-term handling under Case Else.
                Select Case Trim(dtCG.Rows(intRowCounter).Item("CGType").ToString())
                    Case "STCG"
                        ' For this asset type the bucket receives the rounded CapitalGainShares
                        ' value rather than sale or purchase amounts; the total lands in the
                        ' short-term sheet at row 59.
                        If StrAssetType = "Depreciable Asset" Then
                            If (dblCII > 0) Then
                                dblImpAgriSTCG = dblImpAgriSTCG + Math.Round(dblValuationAsOn01_04_2001)
                            Else
                                dblImpAgriSTCG = dblImpAgriSTCG + Math.Round(dblValuationAsOn01_04_2001)
                            End If
                        ElseIf (StrAssetType = "Listed Securities/Units" Or StrAssetType = "Listed Shares and Securities" Or
                                StrAssetType = "STCG111A@15 Manually" Or StrAssetType = "STCG111A@15 (Specify)" Or StrAssetType = "STCG111A @ 15% (Specify)" Or StrAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or StrAssetType = "Units of Debts Oriented Mutual Fund") And strTaxRate = 15 Then
                            ' The listed-security and mutual-fund types reach this bucket only
                            ' when the row's tax rate equals 15; other rates fall through to the
                            ' later branches.
                            dblSaleSTCG111A = dblSaleSTCG111A + dblSaleTotal
                            dblPurchaseSTCG111A = dblPurchaseSTCG111A + dblPurchaseTotal
                            dblImpSTCG111A = dblImpSTCG111A + dblImprovementTotal
                            dblTrSTCG111A = dblTrSTCG111A + dblTransferExpensesTotal
                        ElseIf StrAssetType = "Slump Sale" Then
                            ' Slump sales contribute only sale and purchase amounts; improvement,
                            ' transfer and investment amounts are not accumulated for them.
                            dblSaleAgriSTCG = dblSaleAgriSTCG + dblSaleTotal
                            dblPurchaseAgriSTCG = dblPurchaseAgriSTCG + dblPurchaseTotal
                        ElseIf StrAssetType = "Agricultural Land" OrElse StrAssetType = "Residential Property" OrElse StrAssetType = "Land" OrElse StrAssetType = "Plot" OrElse StrAssetType = "Shop" OrElse StrAssetType = "Building" Then
                            ' Land and building types share one bucket, and an asset number is
                            ' listed only when its investment is positive, so the list is
                            ' non-empty whenever that bucket's investment total is positive.
                            dblSaleTotalAgriSTCG = dblSaleTotalAgriSTCG + dblSaleTotal
                            dblValuationTotalAgriSTCG = dblValuationTotalAgriSTCG + dblValuationAsOn01_04_2001Total
                            dblPurchaseTotalAgriSTCG = dblPurchaseTotalAgriSTCG + dblPurchaseTotal
                            dblImpTotAgriSTCG = dblImpTotAgriSTCG + dblImprovementTotal
                            dblTrTotAgriSTCG = dblTrTotAgriSTCG + dblTransferExpensesTotal
                            dblTotInvTotAgriSTCG = dblTotInvTotAgriSTCG + dblTotalInvestmentCGTotal
                            If dblTotalInvestmentCGTotal > 0 Then
                                If strAssetNoSTCGExemptList = "" Then
                                    strAssetNoSTCGExemptList = (intRowCounter + 1).ToString
                                Else
                                    strAssetNoSTCGExemptList = Trim(strAssetNoSTCGExemptList.ToString) & "," & (intRowCounter + 1).ToString
                                End If
                            End If
                        Else
                            ' Remaining short-term types: names starting with "Listed" add only to
                            ' the listed sale total, everything else goes into a running
                            ' sale-versus-valuation total.
                            If StrAssetType.StartsWith("Listed") Then
                                dblAddSaleListed = dblAddSaleListed + dblSaleTotal
                            Else
                                ' The first contribution stores sale and valuation apart; later
                                ' rows first lift the sale total to the larger of the two and then
                                ' add each row's larger figure. Example: row one sale 100,
                                ' valuation 120; row two sale 50, valuation 40 gives sale
                                ' max(100,120)+max(50,40) = 170 and valuation 160.
                                If dblAddSaleOthers = 0 Then
                                    dblAddSaleOthers = dblAddSaleOthers + dblSaleTotal
                                    dblAddValOthers = dblAddValOthers + dblValuationAsOn01_04_2001Total
                                Else
                                    dblAddSaleOthers = If(dblAddSaleOthers > dblAddValOthers, dblAddSaleOthers, dblAddValOthers)
                                    dblAddSaleOthers = dblAddSaleOthers + If(dblSaleTotal > dblValuationAsOn01_04_2001Total, dblSaleTotal, dblValuationAsOn01_04_2001Total)
                                    dblAddValOthers = dblAddValOthers + dblValuationAsOn01_04_2001Total
                                End If
                            End If
                            ' Purchase, improvement, transfer and investment totals here include
                            ' listed rows as well as the others.
                            dblAddPurchaseOthers = dblAddPurchaseOthers + dblPurchaseTotal
                            dblAddImpOthers = dblAddImpOthers + dblImprovementTotal
                            dblAddTrOthers = dblAddTrOthers + dblTransferExpensesTotal
                            dblAddTotInvOthers = dblAddTotInvOthers + dblTotalInvestmentCGTotal
                            If dblTotalInvestmentCGTotal > 0 Then
                                strAssetNoSTCGList = Trim(strAssetNoSTCGList.ToString) & "," & (intRowCounter + 1).ToString
                            End If
                        End If
                    Case Else
                        ' Rows with both a non-zero IndexCastRate and a non-zero TaxRate use the
                        ' indexed-cost column; rows missing either fall to the asset-type checks
                        ' in the Else part.
                        If Val(dtCG.Rows(intRowCounter).Item("IndexCastRate").ToString()) <> 0 And Val(dtCG.Rows(intRowCounter).Item("TaxRate").ToString()) <> 0 Then
                            If StrAssetType = "Agricultural Land" OrElse StrAssetType = "Residential Property" OrElse StrAssetType = "Land" OrElse StrAssetType = "Plot" OrElse StrAssetType = "Shop" OrElse StrAssetType = "Building" Then
                                ' Indexed land and building rows accumulate IndexCast rather than
                                ' purchase price as their cost figure.
                                dblSaleTotalAgriLTCGExempt = dblSaleTotalAgriLTCGExempt + dblSaleTotal
                                dblValuationAsOn01_04_2001ExemptLTCGTotal = dblValuationAsOn01_04_2001ExemptLTCGTotal + dblValuationAsOn01_04_2001Total
                                dblCIITotalLTCGResi = dblCIITotalLTCGResi + dblCIITotal
                                dblImpTotAgriLTCGExempt = dblImpTotAgriLTCGExempt + dblImprovementTotal
                                dblTrTotAgriLTCGExempt = dblTrTotAgriLTCGExempt + dblTransferExpensesTotal
                                dblTotInvTotAgriLTCGExempt = dblTotInvTotAgriLTCGExempt + dblTotalInvestmentCGTotal
                                If dblTotalInvestmentCGTotal > 0 Then
                                    If strAssetNoLTCGExemptList = "" Then
                                        strAssetNoLTCGExemptList = (intRowCounter + 1).ToString
                                    Else
                                        strAssetNoLTCGExemptList = Trim(strAssetNoLTCGExemptList.ToString) & "," & (intRowCounter + 1).ToString
                                    End If
                                End If
                            Else
                                ' All other indexed types share the bucket also fed by the manual
                                ' and zero-valuation listed branches below, so these totals mix
                                ' rows from three paths.
                                dblSaleTotalLTCG112 = dblSaleTotalLTCG112 + dblSaleTotal
                                dblValuationAsOn01_04_2001Total112 = dblValuationAsOn01_04_2001Total112 + dblValuationAsOn01_04_2001Total
                                dblCIITotalLTCG112 = dblCIITotalLTCG112 + dblCIITotal
                                dblImpTotLTCG112 = dblImpTotLTCG112 + dblImprovementTotal
                                dblTrTotLTCG112 = dblTrTotLTCG112 + dblTransferExpensesTotal
                                dblTotInvTotLTCG112 = dblTotInvTotLTCG112 + dblTotalInvestmentCGTotal
                                If dblTotalInvestmentCGTotal > 0 Then
                                    If strAssetNoLTCG112 = "" Then
                                        strAssetNoLTCG112 = (intRowCounter + 1).ToString
                                    Else
                                        strAssetNoLTCG112 = Trim(strAssetNoLTCG112.ToString) & "," & (intRowCounter + 1).ToString
                                    End If
                                End If
                            End If
                        Else
                            ' For these manually specified types the purchase amount, not
                            ' IndexCast, is added to the cost total shared with the indexed
                            ' bucket.
                            If StrAssetType = "LTCG@20 Manually" Or StrAssetType = "LTCG@20 (Specify)" Or StrAssetType = "LTCG @ 20% (Specify)" Then
                                dblSaleTotalLTCG112 = dblSaleTotalLTCG112 + dblSaleTotal
                                dblValuationAsOn01_04_2001Total112 = dblValuationAsOn01_04_2001Total112 + dblValuationAsOn01_04_2001Total
                                dblCIITotalLTCG112 = dblCIITotalLTCG112 + dblPurchaseTotal
                                dblImpTotLTCG112 = dblImpTotLTCG112 + dblImprovementTotal
                                dblTrTotLTCG112 = dblTrTotLTCG112 + dblTransferExpensesTotal
                                dblTotInvTotLTCG112 = dblTotInvTotLTCG112 + dblTotalInvestmentCGTotal
                                If dblTotalInvestmentCGTotal > 0 Then
                                    If strAssetNoLTCG112 = "" Then
                                        strAssetNoLTCG112 = (intRowCounter + 1).ToString
                                    Else
                                        strAssetNoLTCG112 = Trim(strAssetNoLTCG112.ToString) & "," & (intRowCounter + 1).ToString
                                    End If
                                End If
                            ElseIf StrAssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                ' The bond type keeps its own totals and asset list, written to
                                ' rows 20 to 24 of the long-term sheet.
                                dblSaleBondsLTCGExempt = dblSaleBondsLTCGExempt + dblSaleTotal
                                dblValuationAsOn01_04_2001TotalBondsLTCGExempt = dblValuationAsOn01_04_2001TotalBondsLTCGExempt + dblValuationAsOn01_04_2001Total
                                dblPurchaseBondsLTCGExempt = dblPurchaseBondsLTCGExempt + dblPurchaseTotal
                                dblImpBondsLTCGExempt = dblImpBondsLTCGExempt + dblImprovementTotal
                                dblTrBondsLTCGExempt = dblTrBondsLTCGExempt + dblTransferExpensesTotal
                                dblTotInvBondsLTCGExempt = dblTotInvBondsLTCGExempt + dblTotalInvestmentCGTotal
                                If dblTotalInvestmentCGTotal > 0 Then
                                    If strAssetNoLTCGExemptBondsList = "" Then
                                        strAssetNoLTCGExemptBondsList = (intRowCounter + 1).ToString
                                    Else
                                        strAssetNoLTCGExemptBondsList = Trim(strAssetNoLTCGExemptBondsList.ToString) & "," & (intRowCounter + 1).ToString
                                    End If
                                End If
                            ElseIf (StrAssetType = "Listed Securities/Units" Or StrAssetType = "Listed Shares and Securities" Or
                                    StrAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or StrAssetType = "Units of Debts Oriented Mutual Fund") And Math.Round(Val(dtCG.Rows(intRowCounter).Item("ValuationForStamp").ToString())) <> 0 Then
                                ' skip this code for totals due to bonds(111A and 112)
                            ElseIf (StrAssetType = "Listed Securities/Units" Or StrAssetType = "Listed Shares and Securities" Or StrAssetType = "Units of UTI or Equity Oriented Mutual Fund") And Math.Round(Val(dtCG.Rows(intRowCounter).Item("ValuationForStamp").ToString())) = 0 Then
                                ' Only listed and equity-fund types with a zero stamp valuation
                                ' reach here; the debt-oriented fund type with zero valuation is
                                ' not in this list and drops to the final Else.
                                If StrAssetType.StartsWith("Listed") Then
                                    dblAddSaleListed112 = dblAddSaleListed112 + dblSaleTotal
                                Else
                                    ' Same running max as the short-term others bucket, but the
                                    ' first-row test reads a total shared with other branches, so
                                    ' an earlier indexed or manual row already makes it non-zero.
                                    If dblSaleTotalLTCG112 = 0 Then
                                        dblSaleTotalLTCG112 = dblSaleTotalLTCG112 + dblSaleTotal
                                        dblValuationAsOn01_04_2001Total112 = dblValuationAsOn01_04_2001Total112 + dblValuationAsOn01_04_2001Total
                                    Else
                                        dblSaleTotalLTCG112 = If(dblSaleTotalLTCG112 > dblValuationAsOn01_04_2001Total112, dblSaleTotalLTCG112, dblValuationAsOn01_04_2001Total112)
                                        dblSaleTotalLTCG112 = dblSaleTotalLTCG112 + If(dblSaleTotal > dblValuationAsOn01_04_2001Total, dblSaleTotal, dblValuationAsOn01_04_2001Total)
                                        dblValuationAsOn01_04_2001Total112 = dblValuationAsOn01_04_2001Total112 + dblValuationAsOn01_04_2001Total
                                    End If
                                End If
                                ' As in the manual branch, purchase amount goes into the cost
                                ' total here.
                                dblCIITotalLTCG112 = dblCIITotalLTCG112 + dblPurchaseTotal
                                dblImpTotLTCG112 = dblImpTotLTCG112 + dblImprovementTotal
                                dblTrTotLTCG112 = dblTrTotLTCG112 + dblTransferExpensesTotal
                                dblTotInvTotLTCG112 = dblTotInvTotLTCG112 + dblTotalInvestmentCGTotal
                                If dblTotalInvestmentCGTotal > 0 Then
                                    If strAssetNoLTCG112 = "" Then
                                        strAssetNoLTCG112 = (intRowCounter + 1).ToString
                                    Else
                                        strAssetNoLTCG112 = Trim(strAssetNoLTCG112.ToString) & "," & (intRowCounter + 1).ToString
                                    End If
                                End If
                            Else
                                ' Long-term slump sales keep only sale and purchase, written to
                                ' rows 14 and 15 of the long-term sheet.
                                If StrAssetType = "Slump Sale" Then
                                    dblSaleLTCG112 = dblSaleLTCG112 + dblSaleTotal
                                    dblPurchaseLTCG112 = dblPurchaseLTCG112 + dblPurchaseTotal
                                Else
                                    ' Every remaining long-term row lands in the general long-term
                                    ' bucket written to rows 30 to 34.
                                    dblSaleTotalLTCG = dblSaleTotalLTCG + dblSaleTotal
                                    dblValuationTotalLTCG = dblValuationTotalLTCG + dblValuationAsOn01_04_2001Total
                                    dblPurchaseTotalLTCG = dblPurchaseTotalLTCG + dblPurchaseTotal
                                    dblImprovementTotalLTCG = dblImprovementTotalLTCG + dblImprovementTotal
                                    dblTransferExpensesTotalLTCG = dblTransferExpensesTotalLTCG + dblTransferExpensesTotal
                                    dblTotalInvestmentCGTotalLTCG = dblTotalInvestmentCGTotalLTCG + dblTotalInvestmentCGTotal
                                    If dblTotalInvestmentCGTotal > 0 Then
                                        If strAssetNoLTCGList = "" Then
                                            strAssetNoLTCGList = (intRowCounter + 1).ToString
                                        Else
                                            strAssetNoLTCGList = Trim(strAssetNoLTCGList.ToString) & "," & (intRowCounter + 1).ToString
                                        End If
                                    End If
                                End If
                            End If
                        End If
                End Select
            End If
        Next

        ' Column 4 of each sheet holds the amounts; the row numbers are fixed positions in the
        ' sheet layout, so moving a row in the designer means changing these indexes.
        sprSTCG_Sheet1.Cells(2, 4).Value = dblSaleTotalAgriSTCG
        sprSTCG_Sheet1.Cells(3, 4).Value = dblValuationTotalAgriSTCG
        ' The larger of total sale and total valuation is shown as the figure used, e.g. sale 900
        ' and valuation 1000 show 1000.
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(dblSaleTotalAgriSTCG > dblValuationTotalAgriSTCG, dblSaleTotalAgriSTCG, dblValuationTotalAgriSTCG)
        sprSTCG_Sheet1.Cells(6, 4).Value = dblPurchaseTotalAgriSTCG
        sprSTCG_Sheet1.Cells(7, 4).Value = dblImpTotAgriSTCG
        sprSTCG_Sheet1.Cells(8, 4).Value = dblTrTotAgriSTCG
        sprSTCG_Sheet1.Cells(11, 4).Value = dblTotInvTotAgriSTCG
        ' CGInvestment is read once and filtered in memory for each bucket, matching its AssetNo
        ' column against the row positions collected above.
        strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' "
        dtCGInv = Connect.GetTable(strsql)

        ' Filtering only when the investment total is positive guarantees at least one listed
        ' asset, so the "in ()" clause is never empty.
        If dblTotInvTotAgriSTCG > 0 Then
            intRowCounter = 0
            strResultCG = dtCGInv.Select("AssetNo in (" & strAssetNoSTCGExemptList & ")")
            For Each dr As DataRow In strResultCG
                ' This grid is written without adding rows, so it must already have a row for
                ' every matching investment record.
                sprSTCG1_Sheet1.Cells(intRowCounter, 0).Text = dr("Section").ToString
                sprSTCG1_Sheet1.Cells(intRowCounter, 1).Text = dr("ExemptAmount").ToString
                intRowCounter = intRowCounter + 1
            Next
        End If

        ' Totals the grid just filled; it is passed the same sheet coordinates that received the
        ' summed investment above.
        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)

        sprSTCG_Sheet1.Cells(14, 4).Value = dblSaleAgriSTCG
        sprSTCG_Sheet1.Cells(15, 4).Value = dblPurchaseAgriSTCG

        ' Fixed label text written into the amount column of the sheet.
        sprSTCG_Sheet1.Cells(17, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(18, 4).Value = dblSaleSTCG111A
        sprSTCG_Sheet1.Cells(20, 4).Value = dblPurchaseSTCG111A
        sprSTCG_Sheet1.Cells(21, 4).Value = dblImpSTCG111A
        sprSTCG_Sheet1.Cells(22, 4).Value = dblTrSTCG111A
        ' Rows 47 to 49 repeat the running sale-versus-valuation result: sale, valuation and the
        ' larger of the two.
        sprSTCG_Sheet1.Cells(47, 4).Value = dblAddSaleOthers
        sprSTCG_Sheet1.Cells(48, 4).Value = dblAddValOthers
        sprSTCG_Sheet1.Cells(49, 4).Value = If(dblAddSaleOthers > dblAddValOthers, dblAddSaleOthers, dblAddValOthers)
        sprSTCG_Sheet1.Cells(50, 4).Value = dblAddSaleListed

        sprSTCG_Sheet1.Cells(53, 4).Value = dblAddPurchaseOthers
        sprSTCG_Sheet1.Cells(54, 4).Value = dblAddImpOthers
        sprSTCG_Sheet1.Cells(55, 4).Value = dblAddTrOthers

        sprSTCG_Sheet1.Cells(59, 4).Value = dblImpAgriSTCG
        sprLTCG_Sheet1.Cells(2, 4).Value = dblSaleTotalAgriLTCGExempt
        sprLTCG_Sheet1.Cells(3, 4).Value = dblValuationAsOn01_04_2001ExemptLTCGTotal
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(dblSaleTotalAgriLTCGExempt > dblValuationAsOn01_04_2001ExemptLTCGTotal, dblSaleTotalAgriLTCGExempt, dblValuationAsOn01_04_2001ExemptLTCGTotal)
        sprLTCG_Sheet1.Cells(6, 4).Value = dblCIITotalLTCGResi
        sprLTCG_Sheet1.Cells(7, 4).Value = dblImpTotAgriLTCGExempt
        sprLTCG_Sheet1.Cells(8, 4).Value = dblTrTotAgriLTCGExempt

        If dblTotInvTotAgriLTCGExempt > 0 Then
            intRowCounter = 0
            strResultCG = dtCGInv.Select("AssetNo in (" & strAssetNoLTCGExemptList & ")")
            For Each dr As DataRow In strResultCG
                ' The deduction grid grows one row at a time as matches exceed its current row
                ' count.
                If intRowCounter >= sprDeduct1_Sheet1.RowCount Then
                    sprDeduct1_Sheet1.RowCount += 1
                End If
                sprDeduct1_Sheet1.Cells(intRowCounter, 0).Text = dr("Section").ToString
                sprDeduct1_Sheet1.Cells(intRowCounter, 1).Text = dr("ExemptAmount").ToString
                intRowCounter = intRowCounter + 1
            Next
        End If

        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)

        sprLTCG_Sheet1.Cells(14, 4).Value = dblSaleLTCG112
        sprLTCG_Sheet1.Cells(15, 4).Value = dblPurchaseLTCG112

        sprLTCG_Sheet1.Cells(20, 4).Value = dblSaleBondsLTCGExempt
        sprLTCG_Sheet1.Cells(22, 4).Value = dblPurchaseBondsLTCGExempt
        sprLTCG_Sheet1.Cells(23, 4).Value = dblImpBondsLTCGExempt
        sprLTCG_Sheet1.Cells(24, 4).Value = dblTrBondsLTCGExempt
        sprLTCG_Sheet1.Cells(61, 4).Value = dblSaleTotalLTCG112
        sprLTCG_Sheet1.Cells(62, 4).Value = dblValuationAsOn01_04_2001Total112
        sprLTCG_Sheet1.Cells(63, 4).Value = IIf(dblSaleTotalLTCG112 > dblValuationAsOn01_04_2001Total112, dblSaleTotalLTCG112, dblValuationAsOn01_04_2001Total112)
        sprLTCG_Sheet1.Cells(64, 4).Value = dblAddSaleListed112
        sprLTCG_Sheet1.Cells(67, 4).Value = dblCIITotalLTCG112
        sprLTCG_Sheet1.Cells(68, 4).Value = dblImpTotLTCG112
        sprLTCG_Sheet1.Cells(69, 4).Value = dblTrTotLTCG112
        intRowCounter = 0
        ' The counter is reset outside the check, and this grid is written without adding rows.
        If dblTotInvTotLTCG112 > 0 Then
            strResultCG = dtCGInv.Select("AssetNo in (" & strAssetNoLTCG112 & ")")
            For Each dr As DataRow In strResultCG
                sprDeduct2_Sheet1.Cells(intRowCounter, 0).Text = dr("ExemptAmount").ToString
                sprDeduct2_Sheet1.Cells(intRowCounter, 1).Text = Val(dr("ExemptAmount").ToString)
                intRowCounter = intRowCounter + 1
            Next
        End If

        ' Totals the second deduction grid against row 72 of the long-term sheet.
        TotalLTCGDetails(sprDeduct2_Sheet1, 72, 4)

        Dim dblDeduct4 As Double
        dblDeduct4 = 0
        sprLTCG_Sheet1.Cells(30, 4).Value = dblSaleTotalLTCG
        sprLTCG_Sheet1.Cells(32, 4).Value = dblPurchaseTotalLTCG
        sprLTCG_Sheet1.Cells(33, 4).Value = dblImprovementTotalLTCG
        sprLTCG_Sheet1.Cells(34, 4).Value = dblTransferExpensesTotalLTCG
        ' The exemption total is summed while rows are copied, so it stays 0 when no general
        ' long-term asset had a positive investment.
        If dblTotalInvestmentCGTotalLTCG > 0 Then
            intRowCounter = 0
            strResultCG = dtCGInv.Select("AssetNo in (" & strAssetNoLTCGList & ")")
            For Each dr As DataRow In strResultCG
                dblDeduct4 = dblDeduct4 + Val(dr("ExemptAmount").ToString)
                ' The grid grows once the counter reaches its last row, which keeps one spare
                ' empty row at the bottom.
                If intRowCounter >= sprDeduct4_Sheet1.RowCount - 1 Then
                    sprDeduct4_Sheet1.RowCount += 1
                End If
                sprDeduct4_Sheet1.Cells(intRowCounter, 0).Text = dr("Section").ToString
                sprDeduct4_Sheet1.Cells(intRowCounter, 1).Text = Val(dr("ExemptAmount").ToString)
                intRowCounter = intRowCounter + 1
            Next

        End If

        sprLTCG_Sheet1.Cells(37, 4).Value = dblDeduct4

        Dim dtlc8 As DataTable
        ' CGDeemed rows are split by ClaimedFrom; grid rows use the row's index in the full
        ' result, so LTCG and STCG rows leave each other's positions empty in their grids.
        strsql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtlc8 = Connect.GetTable(strsql)
        Dim dblDLC8, dblDSC3 As Double
        For intRowCounter = 0 To dtlc8.Rows.Count - 1
            Select Case dtlc8.Rows(intRowCounter)("ClaimedFrom").ToString
                Case "LTCG"
                    ' Rows with a DeductionClaimed value are shown in detail; rows without one
                    ' only add their deemed gain to the single total cell.
                    If dtlc8.Rows(intRowCounter)("DeductionClaimed").ToString <> "" Then
                        sprDeduct8_Sheet1.Cells(intRowCounter, 0).Text = dtlc8.Rows(intRowCounter)("PreviousYear").ToString
                        sprDeduct8_Sheet1.Cells(intRowCounter, 1).Text = dtlc8.Rows(intRowCounter)("DeductionClaimed").ToString
                        sprDeduct8_Sheet1.Cells(intRowCounter, 2).Text = dtlc8.Rows(intRowCounter)("Year").ToString
                        sprDeduct8_Sheet1.Cells(intRowCounter, 3).Text = dtlc8.Rows(intRowCounter)("AmountUtilized").ToString
                        sprDeduct8_Sheet1.Cells(intRowCounter, 4).Text = dtlc8.Rows(intRowCounter)("DeemedCapitalGain").ToString
                    Else
                        dblDLC8 += Val(dtlc8.Rows(intRowCounter)("DeemedCapitalGain").ToString)
                    End If
                    ' The button handler is invoked directly with no sender or event arguments,
                    ' once for each LTCG row.
                    btnLTCG8_Click(Nothing, Nothing)
                Case "STCG"
                    If dtlc8.Rows(intRowCounter)("DeductionClaimed").ToString <> "" Then
                        sprSTCG3_Sheet1.Cells(intRowCounter, 0).Text = dtlc8.Rows(intRowCounter)("PreviousYear").ToString
                        sprSTCG3_Sheet1.Cells(intRowCounter, 1).Text = dtlc8.Rows(intRowCounter)("DeductionClaimed").ToString
                        sprSTCG3_Sheet1.Cells(intRowCounter, 2).Text = dtlc8.Rows(intRowCounter)("Year").ToString
                        sprSTCG3_Sheet1.Cells(intRowCounter, 3).Text = dtlc8.Rows(intRowCounter)("AmountUtilized").ToString
                        sprSTCG3_Sheet1.Cells(intRowCounter, 4).Text = dtlc8.Rows(intRowCounter)("DeemedCapitalGain").ToString
                    Else
                        dblDSC3 += Val(dtlc8.Rows(intRowCounter)("DeemedCapitalGain").ToString)
                    End If
                    ' Likewise the STCG handler runs once for each STCG row, whether or not it was
                    ' written to the grid.
                    btnSTCG3_Click(Nothing, Nothing)
            End Select
        Next
        sprLTCG_Sheet1.Cells(76, 4).Value = dblDLC8
        sprSTCG_Sheet1.Cells(64, 4).Value = dblDSC3

        ' Runs after every input cell above is filled, so it works on the complete set of values.
        CalculateTotalCG()

        ' Installments are read in InstallmentNo order so they fill columns left to right.
        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
        dtCG = New DataTable
        dtCG = Connect.GetTable(strsql)
        Dim tempC As Short = 0

        ' Columns 1 to 5 take at most five installments; column 0 is never written, and any
        ' further installment is ignored.
        If dtCG.Rows.Count > 0 Then
            tempC = 1
            For intRowCounter = 0 To dtCG.Rows.Count - 1
                If tempC >= 6 Then Exit For
                ' Negative values show as 0, e.g. STCG10 of -500 becomes "0"; non-numeric text
                ' becomes 0 through Val.
                sprSetOffCY_Sheet1.Cells(0, tempC).Text = IIf((Val(dtCG.Rows(intRowCounter)!STCG10.ToString) < 0), 0, Val(dtCG.Rows(intRowCounter)!STCG10.ToString))
                sprSetOffCY_Sheet1.Cells(1, tempC).Text = IIf((Val(dtCG.Rows(intRowCounter)!STCG30.ToString) < 0), 0, Val(dtCG.Rows(intRowCounter)!STCG30.ToString))
                sprSetOffCY_Sheet1.Cells(2, tempC).Text = IIf((Val(dtCG.Rows(intRowCounter)!STCG.ToString) < 0), 0, Val(dtCG.Rows(intRowCounter)!STCG.ToString))
                sprSetOffCY_Sheet1.Cells(3, tempC).Text = IIf((Val(dtCG.Rows(intRowCounter)!LTCG10.ToString) < 0), 0, Val(dtCG.Rows(intRowCounter)!LTCG10.ToString))
                sprSetOffCY_Sheet1.Cells(4, tempC).Text = IIf((Val(dtCG.Rows(intRowCounter)!LTCG20.ToString) < 0), 0, Val(dtCG.Rows(intRowCounter)!LTCG20.ToString))
                tempC += 1
            Next
        End If
        ' Called after the installment grid is filled, with five argument pairs whose first value
        ' runs 4 to 8 and second 0 to 4.
        FillCGQuartlyBreakUp(4, 0)
        FillCGQuartlyBreakUp(5, 1)
        FillCGQuartlyBreakUp(6, 2)
        FillCGQuartlyBreakUp(7, 3)
        FillCGQuartlyBreakUp(8, 4)
    End Sub

    ''' <summary>
    ''' Fills a two-column grid with description and amount rows for one header of the financial
    ''' details for the current assessee and FY. Only businesses listed for that assessee and FY in
    ''' the table named by strComName are included, and rows with AccountType IASPL are left out.
    ''' </summary>
    Private Sub FillBSPLDetails(ByVal strBSPLDetails As String, ByVal sprSpreadSheet As FarPoint.Win.Spread.SheetView, ByVal strComName As String)
        ' The whole sheet range is cleared first so rows from an earlier fill don't linger below a
        ' shorter result.
        sprSpreadSheet.ClearRange(0, 0, sprSpreadSheet.RowCount, sprSpreadSheet.ColumnCount, True)
        strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString & "' AND Header='" & strBSPLDetails.ToString & "' and AccountType<>'IASPL' and Businessname in (select BusinessName from " & strComName & " where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "')"

        Dim dtList As DataTable
        dtList = Connect.GetTable(strsql)
        Dim intRowCount As Integer
        For intRowCount = 0 To dtList.Rows.Count - 1
            ' Grows the sheet one row when the next row would be its last, keeping one spare row
            ' at the bottom.
            If intRowCount >= sprSpreadSheet.Rows.Count - 1 Then
                sprSpreadSheet.Rows.Count += 1
            End If
            sprSpreadSheet.Cells(intRowCount, 0).Text = dtList.Rows(intRowCount).Item("Discription").ToString()
            ' Amount is written as the raw column value, keeping it numeric for any totals the
            ' sheet computes.
            sprSpreadSheet.Cells(intRowCount, 1).Value = dtList.Rows(intRowCount).Item("Amount")
        Next
    End Sub
End Class
