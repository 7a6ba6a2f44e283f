' Fills the capital gains part of the return form by reading the assessee's capitalGain rows for
' the current AY (from the shared intAssesseeNo and strAY) and sorting each row into a bucket by
' CGType, AssetType, tax rate and indexation. The buckets become running totals, and the totals
' are written into fixed cells on the STCG and LTCG sheets. Comma lists of 1-based row numbers are
' built alongside the totals. Those lists later select matching CGInvestment rows for the
' deduction sheets. After that the method fills the current-year set-off grid from
' CGInstallmentBreakup and the deduction grid from CGInvestment, adds deemed gains from CGDeemed,
' and then calls CalculateTotalCG and FillCGQuartlyBreakUp to finish the schedule.
Imports SelriLia.Connect
Imports SelriLia.ClsError
Imports SelriLia.ClsGalreRenGeneral

Imports SelriLia.ClsGalreRenGeneral.LogSource
Imports SelriLia.ClsGalreRenGeneral.ExceptionBehavior
Imports SelriLia.ClsScheduleCG
Imports SelriLia.Databox
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports SelriLia.TPITRMod1

Imports SelriLia.Information
Imports SelriLia.ClsITRCommon
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in one pass: it classifies every capitalGain row, writes the bucket totals to the
    ''' sheets, and then loads the installment, investment and deemed-gain tables. Any runtime error
    ''' jumps to err_Renamed, so the later steps are skipped and the sheets stay partly filled.
    ''' </summary>
    Private Sub FillScheduleCG()
        On Error GoTo err_Renamed

        Dim dtCG As New DataTable
        Dim dSetOffSTCG111A, dSetOffSTCGOther As Double
        Dim strAsset As String = ""
        Dim strCGType As String = ""
        Dim ShareOfAsset, CapExempt As Double
        Dim dSoldCGTotal, dValuation, dPurchaseCost, dIndex, dTotalImprovement, dTransferExpense, dValuationTot, dInvestment As Double
        Dim dSoldCGOtherSlumpSale, dPurchaseCostOtherSlumpSale As Double
        ' The tax rate is held as text, but it is compared with the number 15 further down, so VB
        ' converts it back to a number for that test.
        Dim strSTTRate As String = 0
        Dim dSoldCGIsUsed, dValuationIsUsed, dPurchaseCostIsUsed, dTotalImprovementIsUsed, dTransferExpenseIsUsed As Double
        Dim dSoldCGTot20, dValuationTot20, dPurchaseCostTot20, dTotalImprovementTot20, dTransferExpenseTot20, dInvestmentOther20 As Double
        Dim strotherAsset20 As String = ""
        Dim dSoldCGSTOther, dValuationSTOther, dPurchaseCostSTOther, dTotalImprovementSTOther, dTransferExpenseSTOther, dInvestmentSTOther As Double
        Dim strSTOtherAsset As String = ""
        Dim dSoldCGOther10, dValuationOther10, dPurchaseCostOther10, dTotalImprovementOther10, dTransferExpenseOther10, dInvestmentOther10 As Double
        Dim strotherAsset10 As String = ""
        Dim dSoldCGSlump, dValuationSlump, dPurchaseCostSlump, dTotalImprovementSlump, dTransferExpenseSlump, dInvestmentOtherSlump As Double
        Dim strDeprIsUsed As String = ""
        Dim dSoldCGOther, dValuationOther, dPurchaseCostOther, dTotalImprovementOther, dTransferExpenseOther, dInvestmentOther As Double
        Dim strotherAsset As String = ""
        Dim dSoldCGOther54EC, dValuationOther54EC, dPurchaseCostOther54EC, dTotalImprovementOther54EC, dTransferExpenseOther54EC, dInvestmentOther54EC As Double
        Dim strOtherAssetSec54EC As String = ""
        Dim ValuationUsed As Boolean
        Dim iCount As Integer

        ' No ORDER BY is given, so the 1-based row numbers recorded below follow the order in
        ' which the database returns the rows.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtCG = GetTable(strsql)

        If dtCG.Rows.Count > 0 Then
            For iCount = 0 To dtCG.Rows.Count - 1
                ''CG
                ShareOfAsset = 0
                ' Every per-row amount is reset here so that no value carries over from the
                ' previous row. The bucket totals are not reset, because they accumulate across
                ' all rows.
                CapExempt = 0
                dSoldCGTotal = 0
                dTotalImprovement = 0
                dValuation = 0
                dTransferExpense = 0
                dInvestment = 0
                strAsset = dtCG.Rows(iCount).Item("AssetType").ToString
                ' ShareOfAsset and CapitalGainShares are assigned with implicit conversion rather
                ' than Val. A blank or non-numeric value therefore raises an error and sends
                ' control to the error handler.
                ShareOfAsset = dtCG.Rows(iCount).Item("ShareOfAsset").ToString
                CapExempt = dtCG.Rows(iCount).Item("CapitalGainShares").ToString
                ' Val stops at the first non-numeric character and gives 0 for blank, so a missing
                ' TaxRate ends up as "0".
                strSTTRate = Val(dtCG.Rows(iCount).Item("TaxRate").ToString)

                ' A positive share scales every amount before rounding. For example, SalePrice
                ' 1,000,000 with ShareOfAsset 0.5 gives dSoldCGTotal 500,000. A share of 0 or less
                ' uses the amounts unscaled.
                If ShareOfAsset > 0 Then
                    dSoldCGTotal = Math.Round(Val(dtCG.Rows(iCount).Item("SalePrice").ToString) * ShareOfAsset)
                    dValuation = Val(Math.Round(Val(dtCG.Rows(iCount).Item("ValuationForStamp").ToString) * ShareOfAsset))
                    ' A stored valuation of -1 is treated as no valuation.
                    If dValuation = -1 Then
                        dValuation = 0
                    End If
                    ' This happens only in the scaled branch. A valuation that does not exceed the
                    ' sale price is raised to equal it, so valuation 400,000 against sale 500,000
                    ' becomes 500,000.
                    If dValuation <= dSoldCGTotal Then
                        dValuation = dSoldCGTotal
                    End If


                    dPurchaseCost = Val(Math.Round(Val(dtCG.Rows(iCount).Item("PurchasePrice").ToString) * ShareOfAsset))
                    dIndex = Val(Math.Round(Val(dtCG.Rows(iCount).Item("IndexCast").ToString) * ShareOfAsset))
                    dTransferExpense = Val(Math.Round(Val(dtCG.Rows(iCount).Item("TransferExpences").ToString) * ShareOfAsset))
                Else
                    ' In the unscaled branch the valuation is not raised to the sale price.
                    dSoldCGTotal = Math.Round(Val(dtCG.Rows(iCount).Item("SalePrice").ToString))
                    dValuation = Math.Round(Val(dtCG.Rows(iCount).Item("ValuationForStamp").ToString))
                    If dValuation = -1 Then
                        dValuation = 0
                    End If
                    dPurchaseCost = Math.Round(Val(dtCG.Rows(iCount).Item("PurchasePrice").ToString))
                    dIndex = Math.Round(Val(dtCG.Rows(iCount).Item("IndexCast").ToString))
                    dTransferExpense = Val(dtCG.Rows(iCount).Item("TransferExpences").ToString)
                End If

                ' Improvement cost and investment follow the same share rule as the amounts above:
                ' they are scaled and rounded when ShareOfAsset is positive, and only rounded
                ' otherwise.
                If ShareOfAsset > 0 Then
                    dTotalImprovement = Math.Round(Val(dtCG.Rows(iCount).Item("TotalImprovement").ToString) * ShareOfAsset)
                Else
                    dTotalImprovement = Math.Round(Val(dtCG.Rows(iCount).Item("TotalImprovement").ToString))
                End If
                If ShareOfAsset > 0 Then
                    dInvestment = Math.Round(Val(dtCG.Rows(iCount).Item("TotalInvestment").ToString) * ShareOfAsset)
                Else
                    dInvestment = Math.Round(Val(dtCG.Rows(iCount).Item("TotalInvestment").ToString))
                End If
                ' A row with a blank AssetType adds nothing to any bucket.
                If strAsset <> "" Then
                    strCGType = Trim(dtCG.Rows(iCount).Item("CGType").ToString)
                    ' CGType is trimmed and compared exactly, so any other value, including blank,
                    ' is treated as LTCG.
                    If strCGType = "STCG" Then
                        If strAsset = "Depreciable Asset" Then
                            If ShareOfAsset > 0 Then
                                ' Both branches add the same rounded CapitalGainShares value, so
                                ' ShareOfAsset does not affect the set-off total.
                                dSetOffSTCGOther = dSetOffSTCGOther + Math.Round(CapExempt)
                            Else
                                dSetOffSTCGOther = dSetOffSTCGOther + Math.Round(CapExempt)
                            End If

                        ElseIf (strAsset = "Listed Securities/Units" Or strAsset = "Listed Shares and Securities" Or strAsset = "STCG111A@15 Manually" Or strAsset = "STCG111A@15 (Specify)" Or strAsset = "STCG111A @ 15% (Specify)" Or strAsset = "Units of UTI or Equity Oriented Mutual Fund" Or strAsset = "Units of Debts Oriented Mutual Fund") And strSTTRate = 15 Then
                            dSoldCGIsUsed = dSoldCGIsUsed + dSoldCGTotal
                            dPurchaseCostIsUsed = dPurchaseCostIsUsed + dPurchaseCost
                            dTotalImprovementIsUsed = dTotalImprovementIsUsed + dTotalImprovement
                            dTransferExpenseIsUsed = dTransferExpenseIsUsed + dTransferExpense
                        ElseIf strAsset = "Agricultural Land" OrElse strAsset = "Residential Property" OrElse strAsset = "Land" OrElse strAsset = "Plot" OrElse strAsset = "Shop" OrElse strAsset = "Building" Then
                            ' The first property row takes its sale and valuation directly. Each
                            ' later row first lifts the running sale to the larger of the two
                            ' running totals, then adds that row's larger figure. For example, row
                            ' A (sale 100, valuation 120) gives 100/120. Row B (sale 50, valuation
                            ' 40) then gives max(100,120)+max(50,40) = 170, with valuation 160.
                            If dSoldCGTot20 = 0 Then
                                dSoldCGTot20 = dSoldCGTot20 + dSoldCGTotal
                                dValuationTot20 = dValuationTot20 + dValuation
                            Else
                                dSoldCGTot20 = If(dSoldCGTot20 > dValuationTot20, dSoldCGTot20, dValuationTot20)
                                dSoldCGTot20 = dSoldCGTot20 + If(dSoldCGTotal > dValuation, dSoldCGTotal, dValuation)
                                dValuationTot20 = dValuationTot20 + dValuation
                            End If


                            dPurchaseCostTot20 = dPurchaseCostTot20 + dPurchaseCost
                            dTotalImprovementTot20 = dTotalImprovementTot20 + dTotalImprovement
                            dTransferExpenseTot20 = dTransferExpenseTot20 + dTransferExpense
                            dInvestmentOther20 = dInvestmentOther20 + dInvestment
                            ' Only rows with a positive investment are listed. The number is
                            ' iCount+1, a 1-based position that is later matched against
                            ' CGInvestment.AssetNo.
                            If dInvestment > 0 Then
                                If strotherAsset20 = "" Then
                                    strotherAsset20 = iCount + 1
                                Else
                                    strotherAsset20 = Trim(strotherAsset20.ToString) & "," & iCount + 1
                                End If
                            End If

                        Else
                            ' Every STCG asset type not matched above is added to these other-STCG
                            ' totals.
                            dSoldCGSTOther = dSoldCGSTOther + dSoldCGTotal
                            dValuationSTOther = dValuationSTOther + dValuation
                            dPurchaseCostSTOther = dPurchaseCostSTOther + dPurchaseCost
                            dTotalImprovementSTOther = dTotalImprovementSTOther + dTotalImprovement
                            dTransferExpenseSTOther = dTransferExpenseSTOther + dTransferExpense
                            dInvestmentSTOther = dInvestmentSTOther + dInvestment
                            If dInvestment > 0 Then
                                strSTOtherAsset = Trim(strSTOtherAsset.ToString) & "," & iCount + 1
                            End If

                        End If
                    Else
                        'LTCG

                        ValuationUsed = False
                        ' Listed shares and equity or debt fund units that carry a stamp valuation
                        ' are flagged. A flagged row skips the indexed branch and is dropped at
                        ' the Continue For below.
                        If (strAsset = "Listed Securities/Units" Or strAsset = "Listed Shares and Securities" Or strAsset = "Units of UTI or Equity Oriented Mutual Fund" Or strAsset = "Units of Debts Oriented Mutual Fund") And Math.Round(Val(dtCG.Rows(iCount).Item("ValuationForStamp").ToString)) <> 0 Then
                            ValuationUsed = True
                        End If
                        ' Both IndexCastRate and TaxRate must be non-zero to take the indexed
                        ' path. On this path the indexed cost in dIndex replaces the purchase
                        ' price as the cost.
                        If Val(dtCG.Rows(iCount).Item("IndexCastRate").ToString) <> 0 And Val(dtCG.Rows(iCount).Item("TaxRate").ToString) <> 0 And ValuationUsed = False Then
                            If strAsset = "Agricultural Land" OrElse strAsset = "Residential Property" OrElse strAsset = "Land" OrElse strAsset = "Plot" OrElse strAsset = "Shop" OrElse strAsset = "Building" Then
                                ' Uses the same running max-of-sale-or-valuation accumulation as
                                ' the STCG property bucket above.
                                If dSoldCGSlump = 0 Then
                                    dSoldCGSlump = dSoldCGSlump + dSoldCGTotal
                                    dValuationSlump = dValuationSlump + dValuation
                                Else
                                    dSoldCGSlump = If(dSoldCGSlump > dValuationSlump, dSoldCGSlump, dValuationSlump)
                                    dSoldCGSlump = dSoldCGSlump + If(dSoldCGTotal > dValuation, dSoldCGTotal, dValuation)
                                    dValuationSlump = dValuationSlump + dValuation
                                End If

                                ' The indexed cost is accumulated here in place of the purchase
                                ' price.
                                dPurchaseCostSlump = dPurchaseCostSlump + dIndex
                                dTotalImprovementSlump = dTotalImprovementSlump + dTotalImprovement
                                dTransferExpenseSlump = dTransferExpenseSlump + dTransferExpense
                                dInvestmentOtherSlump = dInvestmentOtherSlump + dInvestment
                                If dInvestment > 0 Then

                                    If strDeprIsUsed = "" Then
                                        strDeprIsUsed = iCount + 1
                                    Else
                                        strDeprIsUsed = Trim(strDeprIsUsed.ToString) & "," & iCount + 1
                                    End If
                                End If
                            Else
                                ' Non-property rows on the indexed path also use dIndex, but their
                                ' totals go into the shared Other bucket.
                                dSoldCGOther = dSoldCGOther + dSoldCGTotal
                                dValuationOther = dValuationOther + dValuation
                                dPurchaseCostOther = dPurchaseCostOther + dIndex
                                dTotalImprovementOther = dTotalImprovementOther + dTotalImprovement
                                dTransferExpenseOther = dTransferExpenseOther + dTransferExpense
                                dInvestmentOther = dInvestmentOther + dInvestment

                                If dInvestment > 0 Then
                                    If strotherAsset = "" Then
                                        strotherAsset = iCount + 1
                                    Else
                                        strotherAsset = Trim(strotherAsset.ToString) & "," & iCount + 1
                                    End If
                                End If
                            End If

                        ElseIf strAsset = "LTCG@20 Manually" Or strAsset = "LTCG@20 (Specify)" Or strAsset = "LTCG @ 20% (Specify)" Then
                            ' Manually entered 20% entries share the Other bucket but use the
                            ' unindexed purchase price.
                            dSoldCGOther = dSoldCGOther + dSoldCGTotal
                            dValuationOther = dValuationOther + dValuation
                            dPurchaseCostOther = dPurchaseCostOther + dPurchaseCost
                            dTotalImprovementOther = dTotalImprovementOther + dTotalImprovement
                            dTransferExpenseOther = dTransferExpenseOther + dTransferExpense
                            dInvestmentOther = dInvestmentOther + dInvestment
                            If dInvestment > 0 Then

                                If strotherAsset = "" Then
                                    strotherAsset = iCount + 1
                                Else
                                    strotherAsset = Trim(strotherAsset.ToString) & "," & iCount + 1
                                End If
                            End If


                        ElseIf strAsset = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                            ' This bond type has its own bucket. Its deductions are later split
                            ' between 54EC and everything else.
                            dSoldCGOther54EC = dSoldCGOther54EC + dSoldCGTotal
                            dValuationOther54EC = dValuationOther54EC + dValuation
                            dPurchaseCostOther54EC = dPurchaseCostOther54EC + dPurchaseCost
                            dTotalImprovementOther54EC = dTotalImprovementOther54EC + dTotalImprovement
                            dTransferExpenseOther54EC = dTransferExpenseOther54EC + dTransferExpense
                            dInvestmentOther54EC = dInvestmentOther54EC + dInvestment
                            If dInvestment > 0 Then
                                If strOtherAssetSec54EC = "" Then
                                    strOtherAssetSec54EC = iCount + 1
                                Else
                                    strOtherAssetSec54EC = Trim(strOtherAssetSec54EC.ToString) & "," & iCount + 1
                                End If
                            End If

                        Else
                            ' Listed rows flagged with a stamp valuation end here and add nothing
                            ' to any LTCG total.
                            If ValuationUsed = True Then
                                Continue For
                            ElseIf (strAsset = "Listed Securities/Units" Or strAsset = "Listed Shares and Securities" Or strAsset = "Units of UTI or Equity Oriented Mutual Fund") And Math.Round(Val(dtCG.Rows(iCount).Item("ValuationForStamp").ToString)) = 0 Then
                                dSoldCGOther = dSoldCGOther + dSoldCGTotal
                                dValuationOther = dValuationOther + dValuation
                                dPurchaseCostOther = dPurchaseCostOther + dPurchaseCost
                                dTotalImprovementOther = dTotalImprovementOther + dTotalImprovement
                                dTransferExpenseOther = dTransferExpenseOther + dTransferExpense
                                dInvestmentOther = dInvestmentOther + dInvestment
                                If dInvestment > 0 Then
                                    If strotherAsset = "" Then
                                        strotherAsset = iCount + 1
                                    Else
                                        strotherAsset = Trim(strotherAsset.ToString) & "," & iCount + 1
                                    End If
                                End If

                            ElseIf strAsset = "Slump Sale" Then
                                ' Only the sale and cost totals are kept for a slump sale. No row
                                ' numbers are recorded for it.
                                dSoldCGOtherSlumpSale = dSoldCGOtherSlumpSale + dSoldCGTotal
                                dPurchaseCostOtherSlumpSale = dPurchaseCostOtherSlumpSale + dPurchaseCost

                            Else
                                ' Every remaining LTCG row lands in the Other10 bucket.
                                dSoldCGOther10 = dSoldCGOther10 + dSoldCGTotal
                                dValuationOther10 = dValuationOther10 + dValuation
                                dPurchaseCostOther10 = dPurchaseCostOther10 + dPurchaseCost
                                dTotalImprovementOther10 = dTotalImprovementOther10 + dTotalImprovement
                                dTransferExpenseOther10 = dTransferExpenseOther10 + dTransferExpense
                                dInvestmentOther10 = dInvestmentOther10 + dInvestment
                                If dInvestment > 0 Then
                                    If strotherAsset10 = "" Then
                                        strotherAsset10 = iCount + 1
                                    Else
                                        strotherAsset10 = Trim(strotherAsset10.ToString) & "," & iCount + 1
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            Next iCount
        End If
        ' dtResidential stays empty unless the STCG property investment total below is positive.
        ' Because of that, the 54EC block further down sees zero rows when that total is not
        ' positive.
        Dim dtResidential As New DataTable
        sprSTCG_Sheet1.Cells(2, 4).Value = dSoldCGTot20
        sprSTCG_Sheet1.Cells(3, 4).Value = dValuationTot20
        ' The full-value cell takes the larger of the two property totals.
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(dSoldCGTot20 > dValuationTot20, dSoldCGTot20, dValuationTot20)
        sprSTCG_Sheet1.Cells(6, 4).Value = dPurchaseCostTot20
        sprSTCG_Sheet1.Cells(7, 4).Value = dTotalImprovementTot20
        sprSTCG_Sheet1.Cells(8, 4).Value = dTransferExpenseTot20

        sprSTCG_Sheet1.Cells(11, 4).Value = dInvestmentOther20
        ' A positive total means at least one row number was recorded in strotherAsset20, so the
        ' IN list built below is never empty.
        If dInvestmentOther20 > 0 Then

            strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' "
            dtResidential = GetTable(strsql)

            ' The gate tests the LTCG property investment total, but the filter uses the STCG
            ' property row list.
            If dInvestmentOtherSlump > 0 Then
                iCount = 0
                Dim rows1 As DataRow()
                rows1 = dtResidential.Select("AssetNo in (" & strotherAsset20 & ")")
                For Each row1 As DataRow In rows1
                    ' The row count is not grown here, unlike the later fill of the same grid, so
                    ' every matching row must fit in the rows the grid already has.
                    sprDeduct1_Sheet1.Cells(iCount, 0).Text = row1("Section").ToString
                    sprDeduct1_Sheet1.Cells(iCount, 1).Text = row1("ExemptAmount").ToString
                    iCount = iCount + 1
                Next row1
            End If
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        End If
        sprSTCG_Sheet1.Cells(17, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(18, 4).Value = dSoldCGIsUsed
        sprSTCG_Sheet1.Cells(20, 4).Value = dPurchaseCostIsUsed
        sprSTCG_Sheet1.Cells(21, 4).Value = dTotalImprovementIsUsed
        sprSTCG_Sheet1.Cells(22, 4).Value = dTransferExpenseIsUsed

        sprSTCG_Sheet1.Cells(42, 4).Value = dSoldCGSTOther
        sprSTCG_Sheet1.Cells(44, 4).Value = dPurchaseCostSTOther
        sprSTCG_Sheet1.Cells(45, 4).Value = dTotalImprovementSTOther
        sprSTCG_Sheet1.Cells(46, 4).Value = dTransferExpenseSTOther

        ' AY is compared as text. This orders correctly for equal-length "YYYY-YY" values, so
        ' "2017-18" goes to row 50 and "2015-16" to row 57.
        If strAY >= "2016-17" Then
            sprSTCG_Sheet1.Cells(50, 4).Value = dSetOffSTCGOther
        Else
            sprSTCG_Sheet1.Cells(57, 4).Value = dSetOffSTCGOther
        End If

        'LTCG
        sprLTCG_Sheet1.Cells(20, 4).Value = dSoldCGOther54EC
        sprLTCG_Sheet1.Cells(22, 4).Value = dPurchaseCostOther54EC
        sprLTCG_Sheet1.Cells(23, 4).Value = dTotalImprovementOther54EC
        sprLTCG_Sheet1.Cells(24, 4).Value = dTransferExpenseOther54EC
        Dim dDeduct54EC As Double = 0
        Dim dDeduct54F As Double = 0
        iCount = 0
        ' A positive total guarantees a non-empty strOtherAssetSec54EC. The block also needs
        ' dtResidential to hold rows from the earlier query.
        If dInvestmentOther54EC > 0 And dtResidential.Rows.Count > 0 Then

            Dim rows1 As DataRow()
            rows1 = dtResidential.Select("AssetNo in (" & strOtherAssetSec54EC & ")")
            For Each row1 As DataRow In rows1
                ' Only an exact "54EC" section counts as 54EC, and every other section is summed
                ' as 54F.
                If row1("Section").ToString = "54EC" Then
                    dDeduct54EC = dDeduct54EC + Val(row1("ExemptAmount").ToString)
                Else
                    dDeduct54F = dDeduct54F + Val(row1("ExemptAmount").ToString)
                End If

            Next row1

        End If
        ' The deduction rows are packed from the top, so a 54F-only case puts 54F in row 0.
        If dDeduct54EC > 0 Then
            sprDeduct6_Sheet1.Cells(iCount, 0).Text = "54EC"
            sprDeduct6_Sheet1.Cells(iCount, 1).Text = dDeduct54EC
            iCount = iCount + 1
        End If
        If dDeduct54F > 0 Then
            sprDeduct6_Sheet1.Cells(iCount, 0).Text = "54F"
            sprDeduct6_Sheet1.Cells(iCount, 1).Text = dDeduct54F
            iCount = iCount + 1
        End If
        SetTotalDeduction(sprDeduct6_Sheet1, 27, 4)
        sprLTCG_Sheet1.Cells(2, 4).Value = dSoldCGSlump
        sprLTCG_Sheet1.Cells(3, 4).Value = dValuationSlump
        ' The same larger-of-sale-or-valuation rule used for the STCG property bucket is applied
        ' to the LTCG property totals.
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(dSoldCGSlump > dValuationSlump, dSoldCGSlump, dValuationSlump)
        sprLTCG_Sheet1.Cells(6, 4).Value = dPurchaseCostSlump
        sprLTCG_Sheet1.Cells(7, 4).Value = dTotalImprovementSlump
        sprLTCG_Sheet1.Cells(8, 4).Value = dTransferExpenseSlump
        If dInvestmentOtherSlump > 0 Then
            ' This is overwritten by the loop below whenever the filter finds at least one
            ' matching CGInvestment row.
            sprDeduct1_Sheet1.Cells(0, 1).Text = dInvestmentOtherSlump
        End If
        strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        ' The table is reloaded unconditionally. From here on, dtResidential holds every
        ' CGInvestment row for the assessee and AY.
        dtResidential.Clear()
        dtResidential = GetTable(strsql)
        If dInvestmentOtherSlump > 0 Then

            iCount = 0
            Dim rows1 As DataRow()
            ' A positive slump investment total guarantees strDeprIsUsed has at least one row
            ' number.
            rows1 = dtResidential.Select("AssetNo in (" & strDeprIsUsed & ")")
            For Each row1 As DataRow In rows1
                ' The grid grows one row at a time, so any number of matching investments fit.
                If iCount >= sprDeduct1_Sheet1.RowCount Then
                    sprDeduct1_Sheet1.RowCount += 1
                End If
                sprDeduct1_Sheet1.Cells(iCount, 0).Text = row1("Section").ToString
                sprDeduct1_Sheet1.Cells(iCount, 1).Text = row1("ExemptAmount").ToString
                iCount = iCount + 1
            Next row1
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        End If
        ' Only the slump-sale sale total is written to the sheet.
        sprLTCG_Sheet1.Cells(14, 4).Value = dSoldCGOtherSlumpSale
        sprLTCG_Sheet1.Cells(63, 4).Value = dSoldCGOther
        sprLTCG_Sheet1.Cells(65, 4).Value = dPurchaseCostOther
        sprLTCG_Sheet1.Cells(66, 4).Value = dTotalImprovementOther
        sprLTCG_Sheet1.Cells(67, 4).Value = dTransferExpenseOther

        dDeduct54EC = 0
        dDeduct54F = 0
        iCount = 0
        ' A positive total means strotherAsset is non-empty, so the IN filter below is valid.
        If dInvestmentOther > 0 Then
            Dim rows1 As DataRow()
            rows1 = dtResidential.Select("AssetNo in (" & strotherAsset & ")")
            For Each row1 As DataRow In rows1
                ' ToString never returns DBNull, so the IIf always yields the text itself. The
                ' section is then compared exactly, as in the 54EC bucket above.
                If IIf(IsDBNull(row1("Section").ToString), "", row1("Section").ToString) = "54EC" Then
                    dDeduct54EC = dDeduct54EC + IIf(IsDBNull(row1("ExemptAmount").ToString), 0, row1("ExemptAmount").ToString)
                Else
                    dDeduct54F = dDeduct54F + IIf(IsDBNull(row1("ExemptAmount").ToString), 0, row1("ExemptAmount").ToString)
                End If
            Next row1
        End If
        ' The rows are packed the same way as on sprDeduct6, with 54EC first when present.
        If dDeduct54EC > 0 Then
            sprDeduct7_Sheet1.Cells(iCount, 0).Text = "54EC"
            sprDeduct7_Sheet1.Cells(iCount, 1).Text = dDeduct54EC
            iCount = iCount + 1
        End If
        If dDeduct54F > 0 Then
            sprDeduct7_Sheet1.Cells(iCount, 0).Text = "54F"
            sprDeduct7_Sheet1.Cells(iCount, 1).Text = dDeduct54F
            iCount = iCount + 1
        End If
        SetTotalDeduction(sprDeduct7_Sheet1, 70, 4)
        ' The row label is written as text into the value column of the Other10 block.
        sprLTCG_Sheet1.Cells(29, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
        sprLTCG_Sheet1.Cells(30, 4).Value = dSoldCGOther10
        sprLTCG_Sheet1.Cells(32, 4).Value = dPurchaseCostOther10
        sprLTCG_Sheet1.Cells(33, 4).Value = dTotalImprovementOther10
        sprLTCG_Sheet1.Cells(34, 4).Value = dTransferExpenseOther10
        If dInvestmentOther10 > 0 Then

            iCount = 0
            Dim rows1 As DataRow()
            rows1 = dtResidential.Select("AssetNo in (" & strotherAsset10 & ")")
            For Each row1 As DataRow In rows1

                sprDeduct31_Sheet1.Cells(iCount, 0).Text = row1("Section").ToString
                sprDeduct31_Sheet1.Cells(iCount, 1).Text = row1("ExemptAmount").ToString

                iCount = iCount + 1
            Next row1


        End If
        SetTotalDeduction(sprDeduct31_Sheet1, 37, 4)
        ' This is called once all bucket cells are set, and again after the deemed-gain cells are
        ' written.
        CalculateTotalCG()

        'Set off of CY

        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
        ' dtCG is reused for the installment rows, which are sorted by InstallmentNo so that the
        ' columns follow installment order.
        dtCG = New DataTable
        dtCG = GetTable(strsql)
        Dim iColumn As Short = 0
        If dtCG.Rows.Count > 0 Then
            iCount = 0
            For iCount = 0 To dtCG.Rows.Count - 1
                ' The first two installments are added together into column 1. Each later one gets
                ' its own column. For example, five rows give column 1 = rows 0+1, then columns 2,
                ' 3 and 4. Negative figures are written as 0.
                If iCount = 0 Or iCount = 1 Then
                    iColumn = 1
                    ' Column 1 adds to whatever value the cell already holds, while columns 2 to 4
                    ' overwrite their cells with text.
                    sprSetOffCY_Sheet1.Cells(0, iColumn).Value = Val(sprSetOffCY_Sheet1.Cells(0, iColumn).Value) + IIf(Val(dtCG.Rows(iCount).Item("STCG10").ToString) < 0, 0, Val(dtCG.Rows(iCount).Item("STCG10").ToString))
                    sprSetOffCY_Sheet1.Cells(1, iColumn).Value = Val(sprSetOffCY_Sheet1.Cells(1, iColumn).Value) + IIf(Val(dtCG.Rows(iCount).Item("STCG30").ToString) < 0, 0, Val(dtCG.Rows(iCount).Item("STCG30").ToString))
                    sprSetOffCY_Sheet1.Cells(2, iColumn).Value = Val(sprSetOffCY_Sheet1.Cells(2, iColumn).Value) + IIf(Val(dtCG.Rows(iCount).Item("STCG").ToString) < 0, 0, Val(dtCG.Rows(iCount).Item("STCG").ToString))
                    sprSetOffCY_Sheet1.Cells(3, iColumn).Value = Val(sprSetOffCY_Sheet1.Cells(3, iColumn).Value) + IIf(Val(dtCG.Rows(iCount).Item("LTCG10").ToString) < 0, 0, Val(dtCG.Rows(iCount).Item("LTCG10").ToString))
                    sprSetOffCY_Sheet1.Cells(4, iColumn).Value = Val(sprSetOffCY_Sheet1.Cells(4, iColumn).Value) + IIf(Val(dtCG.Rows(iCount).Item("LTCG20").ToString) < 0, 0, Val(dtCG.Rows(iCount).Item("LTCG20").ToString))
                Else
                    iColumn = iColumn + 1
                    ' Installments after the fifth row are ignored.
                    If iCount < 5 Then
                        sprSetOffCY_Sheet1.Cells(0, iColumn).Text = IIf(Val(dtCG.Rows(iCount).Item("STCG10").ToString) < 0, 0, Val(dtCG.Rows(iCount).Item("STCG10").ToString))
                        sprSetOffCY_Sheet1.Cells(1, iColumn).Text = IIf(Val(dtCG.Rows(iCount).Item("STCG30").ToString) < 0, 0, Val(dtCG.Rows(iCount).Item("STCG30").ToString))
                        sprSetOffCY_Sheet1.Cells(2, iColumn).Text = IIf(Val(dtCG.Rows(iCount).Item("STCG").ToString) < 0, 0, Val(dtCG.Rows(iCount).Item("STCG").ToString))
                        sprSetOffCY_Sheet1.Cells(3, iColumn).Text = IIf(Val(dtCG.Rows(iCount).Item("LTCG10").ToString) < 0, 0, Val(dtCG.Rows(iCount).Item("LTCG10").ToString))
                        sprSetOffCY_Sheet1.Cells(4, iColumn).Text = IIf(Val(dtCG.Rows(iCount).Item("LTCG20").ToString) < 0, 0, Val(dtCG.Rows(iCount).Item("LTCG20").ToString))
                    Else
                        Exit For
                    End If
                End If
            Next iCount
        End If
        ' Every CGInvestment row is listed, whichever bucket it belongs to.
        For iCount = 0 To dtResidential.Rows.Count - 1
            ' Growing at RowCount - 1 keeps at least one blank row below the last filled row.
            If iCount >= sprCGDeduct_Sheet1.RowCount - 1 Then
                sprCGDeduct_Sheet1.RowCount += 1
            End If
            sprCGDeduct_Sheet1.Cells(iCount, 0).Text = dtResidential.Rows(iCount).Item("Section").ToString
            sprCGDeduct_Sheet1.Cells(iCount, 1).Text = Val(dtResidential.Rows(iCount).Item("ExemptAmount").ToString)
            ' Money placed in the Capital Gain Account Scheme goes to column 4. All other
            ' investments go to column 2.
            If dtResidential.Rows(iCount).Item("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                sprCGDeduct_Sheet1.Cells(iCount, 4).Text = Val(dtResidential.Rows(iCount).Item("InvestmentAmount").ToString)
            Else
                sprCGDeduct_Sheet1.Cells(iCount, 2).Text = Val(dtResidential.Rows(iCount).Item("InvestmentAmount").ToString)
            End If
            sprCGDeduct_Sheet1.Cells(iCount, 3).Text = dtResidential.Rows(iCount).Item("InvestmentDate").ToString
        Next iCount
        ' The change handler is called directly with Nothing for both arguments, so it must not
        ' depend on sender or event data.
        sprCGDeduct_Change(Nothing, Nothing)

        Dim dtCGDeemed As New DataTable
        ' Unlike the other queries, AssesseeNo is not quoted here.
        strsql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtCGDeemed = GetTable(strsql)
        Dim dTotalDeemedFromstcg As Double = 0
        Dim dTotalDeemedFromltcg As Double = 0
        If dtCGDeemed.Rows.Count > 0 Then
            For iCount = 0 To dtCGDeemed.Rows.Count - 1
                ' A row whose ClaimedFrom is neither LTCG nor STCG is ignored.
                If dtCGDeemed.Rows(iCount).Item("ClaimedFrom") = "LTCG" Then
                    sprLTCG_Sheet1.Cells(72, 4).Text = "Yes"
                    ' A 54B claim fills sprDeduct8 row 1, and any other named deduction fills row
                    ' 0. A later row of the same kind overwrites the earlier one.
                    If dtCGDeemed.Rows(iCount).Item("DeductionClaimed").ToString <> "" And dtCGDeemed.Rows(iCount).Item("DeductionClaimed").ToString = "54B" Then
                        sprDeduct8_Sheet1.Cells(1, 1).Text = dtCGDeemed.Rows(iCount).Item("DeductionClaimed").ToString
                        sprDeduct8_Sheet1.Cells(1, 2).Text = dtCGDeemed.Rows(iCount).Item("Year").ToString
                        sprDeduct8_Sheet1.Cells(1, 3).Text = dtCGDeemed.Rows(iCount).Item("AmountUtilized").ToString
                        sprDeduct8_Sheet1.Cells(1, 4).Text = dtCGDeemed.Rows(iCount).Item("DeemedCapitalGain").ToString
                    Else
                        If dtCGDeemed.Rows(iCount).Item("DeductionClaimed").ToString <> "" Then
                            sprDeduct8_Sheet1.Cells(0, 1).Text = dtCGDeemed.Rows(iCount).Item("DeductionClaimed").ToString
                            sprDeduct8_Sheet1.Cells(0, 2).Text = dtCGDeemed.Rows(iCount).Item("Year").ToString
                            sprDeduct8_Sheet1.Cells(0, 3).Text = dtCGDeemed.Rows(iCount).Item("AmountUtilized").ToString
                            sprDeduct8_Sheet1.Cells(0, 4).Text = dtCGDeemed.Rows(iCount).Item("DeemedCapitalGain").ToString
                        Else
                            ' A row with no deduction named adds its DeemedCapitalGain to the LTCG
                            ' deemed total. The text is converted to a number implicitly, so a
                            ' blank value raises an error.
                            dTotalDeemedFromltcg = dTotalDeemedFromltcg + dtCGDeemed.Rows(iCount).Item("DeemedCapitalGain").ToString
                        End If
                    End If
                ElseIf dtCGDeemed.Rows(iCount).Item("ClaimedFrom") = "STCG" Then
                    dTotalDeemedFromstcg = dTotalDeemedFromstcg + dtCGDeemed.Rows(iCount).Item("DeemedCapitalGain").ToString

                End If
            Next iCount
            ' The LTCG8 button handler is run only after the sprDeduct8 rows are filled, and
            ' before the deemed totals are written.
            btnLTCG8_Click(Nothing, Nothing)
            sprLTCG_Sheet1.Cells(74, 4).Value = dTotalDeemedFromltcg

            sprSTCG_Sheet1.Cells(54, 4).Value = dTotalDeemedFromstcg
            CalculateTotalCG()
        End If
        ' The quarterly break-up is filled last, with five argument pairs in a fixed order. This
        ' happens only when no earlier step raised an error.
        FillCGQuartlyBreakUp(5, 0)
        FillCGQuartlyBreakUp(6, 1)
        FillCGQuartlyBreakUp(7, 2)
        FillCGQuartlyBreakUp(8, 3)
        FillCGQuartlyBreakUp(9, 4)
exit_Renamed:
        Exit Sub
' Any error reports, logs with this method's tag, and then resumes at exit_Renamed. The rest of
' the fill is abandoned.
err_Renamed:
        ReportErrors()
        LogError("frmITR4 - FillScheduleCG")
        Resume exit_Renamed
    End Sub
End Class
