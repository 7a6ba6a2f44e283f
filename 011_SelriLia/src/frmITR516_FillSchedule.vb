' Loads one assessee's capital-gain records for the selected assessment year and turns them into
' the figures on the form's short-term, long-term, deduction, set-off and deemed-gain spreadsheet
' sheets. FillScheduleCG reads capitalGain rows through GetTable and scales each row's amounts by
' its share of the asset. It sorts each row into one of several running totals by gain type, asset
' type and rates, then writes those totals into fixed cells. Next it reads CGInvestment, CGDeemed
' and CGInstallmentBreakup for the same assessee and year to fill the deduction and set-off grids.
' It finishes by calling CalculateTotalCG, sprCGDeduct_Change and FillCGQuartlyBreakUp. strsql,
' intAssesseeNo and strAY are used here but not declared here, so they must be set before the
' call.
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any runtime error anywhere in the method jumps to PROC_ERR, which reports and logs it and
    ''' then returns normally. Cells already written before the error keep their new values, and the
    ''' later grids are left unfilled.
    ''' </summary>
    Private Sub FillScheduleCG()
        On Error GoTo PROC_ERR
        Dim rsCG As New DataTable
        Dim TotalExemptCG As Double = 0
        Dim TotalSTCG As Double = 0
        Dim CGType As String = ""
        Dim AssetType As String = ""

        Dim ShareOfAsset As Double = 0
        Dim CapitalGainShares As Double = 0
        Dim SaleConsideration As Double = 0
        Dim Stampduty As Double = 0
        Dim PurchasePrice As Double = 0
        Dim IndexCast As Double = 0
        Dim Improvement As Double
        Dim TransferExp As Double = 0
        Dim OtherExpences As Double = 0
        Dim Investment As Double = 0
        Dim SlumpSaleSaleConsideration As Double = 0
        Dim SlumpSalePurchasePrice As Double = 0
        ' Holds the row's TaxRate as text; it is converted back with CDbl when tested against 15
        ' in the short-term branch.
        Dim STCGNotTF As String = CStr(0)

        Dim STCG111ATotalCG As Double = 0
        Dim STCG111ASaleConsideration As Double = 0
        Dim STCG111APurchasePrice As Double = 0
        Dim STCG111AImprovement As Double = 0
        Dim STCG111ATransferExp As Double = 0

        ' Each group below is one bucket of running totals. In every bucket the ...TotalCG
        ' variable collects sale consideration and the ...SaleConsideration variable collects the
        ' stamp-duty value. The ...AssetNo strings gather 1-based row positions of rows that carry
        ' an investment, for later filtering of CGInvestment.
        Dim LandBuildingExmSaleTotalCG As Double = 0
        Dim LandBuildingExmSaleSaleConsideration As Double = 0
        Dim LandBuildingExmSaleStampDuty As Double = 0
        Dim LandBuildingExmSalePurchasePrice As Double = 0
        Dim LandBuildingExmSaleImprovement As Double = 0
        Dim LandBuildingExmSaleTransferExp As Double = 0
        Dim LandBuildingExmSaleInvestment As Double = 0
        Dim LBExmSaleAssetNo As String = ""

        Dim LandBuildingNormalTotalCG As Double = 0
        Dim LandBuildingNormalSaleConsideration As Double = 0
        Dim LandBuildingNormalStampDuty As Double = 0
        Dim LandBuildingNormalPurchasePrice As Double = 0
        Dim LandBuildingNormalImprovement As Double = 0
        Dim LandBuildingNormalTransferExp As Double = 0
        Dim LandBuildingNormalInvestment As Double = 0
        Dim LBNormalAssetNo As String = ""

        Dim LTCGOtherTotalCG As Double = 0
        Dim LTCGOtherSaleConsideration As Double = 0
        Dim LTCGOtherStampDuty As Double = 0
        Dim LTCGOtherPurchasePrice As Double = 0
        Dim LTCGOtherImprovement As Double = 0
        Dim LTCGOtherTransferExp As Double = 0
        Dim LTCGOtherInvestment As Double = 0
        Dim LTCGOtherAssetNo As String = ""

        Dim LandBuildingNormalPurchaseTotalCG As Double = 0
        Dim LandBuildingNormalPurchaseSaleConsideration As Double = 0
        Dim LandBuildingNormalPurchaseStampDuty As Double = 0
        Dim LandBuildingNormalPurchaseIndexCast As Double = 0
        Dim LandBuildingNormalPurchaseImprovement As Double = 0
        Dim LandBuildingNormalPurchaseTransferExp As Double = 0
        Dim LandBuildingNormalPurchaseInvestment As Double = 0
        Dim LBNPurchaseAssetNo As String = ""

        Dim LTCGNormalTotalCG As Double = 0
        Dim LTCGNormalSaleConsideration As Double = 0
        Dim LTCGNormalStampDuty As Double = 0
        Dim LTCGNormalIndexCast As Double = 0
        Dim LTCGNormalImprovement As Double = 0
        Dim LTCGNormalTransferExp As Double = 0
        Dim LTCGNormalInvestment As Double = 0
        Dim LTCGNormalAssetNo As String = ""

        ' Takes every capitalGain row for this assessee and year, in the order the table returns
        ' them. That order matters, because each row's position (i + 1) becomes the AssetNo used
        ' later to match CGInvestment rows.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        rsCG = GetTable(strsql)
        Dim i As Integer

        If rsCG.Rows.Count > 0 Then
            For i = 0 To rsCG.Rows.Count - 1
                ' Per-row amounts are reset so a value from the previous row cannot carry into
                ' this one. PurchasePrice and IndexCast are not reset here because both branches
                ' below always assign them.
                ShareOfAsset = 0
                CapitalGainShares = 0
                SaleConsideration = 0
                Improvement = 0
                Stampduty = 0
                TransferExp = 0
                Investment = 0
                ' A null AssetType cannot be assigned to a String, and an empty ShareOfAsset or
                ' CapitalGainShares cannot pass through CDbl. Either case raises an error and ends
                ' the whole fill through PROC_ERR.
                AssetType = rsCG.Rows(i)("AssetType")
                ShareOfAsset = CDbl(rsCG.Rows(i)("ShareOfAsset").ToString)
                CapitalGainShares = CDbl(rsCG.Rows(i)("CapitalGainShares").ToString)
                STCGNotTF = Val(rsCG.Rows(i)("TaxRate").ToString)
                ' A positive share scales each amount by that fraction before rounding, which is
                ' banker's rounding by default. For example, a share of 0.5 with a sale price of
                ' 1,000,000 gives 500,000. A zero or negative share uses the full recorded
                ' amounts.
                If ShareOfAsset > 0 Then
                    SaleConsideration = System.Math.Round(Val(rsCG.Rows(i)("SalePrice").ToString) * ShareOfAsset)
                    Stampduty = Val(System.Math.Round(Val(rsCG.Rows(i)("ValuationForStamp").ToString) * ShareOfAsset))
                    ' A scaled stamp value of exactly -1 is treated as zero.
                    If Stampduty = -1 Then Stampduty = 0
                    ' With a share, the stamp value is raised to at least the sale consideration.
                    ' A stamp valuation of 900,000 at share 0.5 gives 450,000, which is below the
                    ' 500,000 sale figure, so it becomes 500,000. The no-share branch below has no
                    ' such floor.
                    If Stampduty <= SaleConsideration Then Stampduty = SaleConsideration
                    PurchasePrice = Val(System.Math.Round(Val(rsCG.Rows(i)("PurchasePrice").ToString) * ShareOfAsset))
                    IndexCast = Val(System.Math.Round(Val(rsCG.Rows(i)("IndexCast").ToString) * ShareOfAsset))
                    TransferExp = Val(System.Math.Round(Val(rsCG.Rows(i)("TransferExpences").ToString) * ShareOfAsset))
                Else
                    SaleConsideration = System.Math.Round(Val(rsCG.Rows(i)("SalePrice").ToString))
                    Stampduty = System.Math.Round(Val(rsCG.Rows(i)("ValuationForStamp").ToString))
                    If Stampduty = -1 Then Stampduty = 0
                    PurchasePrice = System.Math.Round(Val(rsCG.Rows(i)("PurchasePrice").ToString))
                    IndexCast = System.Math.Round(Val(rsCG.Rows(i)("IndexCast").ToString))
                    ' Without a share, transfer expenses are taken as recorded, without rounding.
                    TransferExp = Val(rsCG.Rows(i)("TransferExpences").ToString)
                End If
                If ShareOfAsset > 0 Then
                    Improvement = System.Math.Round(Val(rsCG.Rows(i)("TotalImprovement").ToString) * ShareOfAsset)
                Else
                    Improvement = System.Math.Round(Val(rsCG.Rows(i)("TotalImprovement").ToString))
                End If
                If ShareOfAsset > 0 Then
                    Investment = System.Math.Round(Val(rsCG.Rows(i)("TotalInvestment").ToString) * ShareOfAsset)
                Else
                    Investment = System.Math.Round(Val(rsCG.Rows(i)("TotalInvestment").ToString))
                End If
                ' Rows with an empty AssetType are added to no total at all.
                If AssetType <> "" Then
                    CGType = Trim(rsCG.Rows(i)("CGType").ToString)

                    ' Only CGType "STCG" is handled as short-term; every other value, including
                    ' empty, goes to the long-term branch.
                    Select Case CGType
                        Case "STCG"
                            ' The gain is taken ready-made from CapitalGainShares and rounded,
                            ' whatever the share, instead of being rebuilt from sale and cost
                            ' figures.
                            If AssetType = "Depreciable Asset" Then
                                If ShareOfAsset > 0 Then
                                    TotalSTCG += System.Math.Round(CapitalGainShares)
                                Else
                                    TotalSTCG += System.Math.Round(CapitalGainShares)
                                End If
                            ElseIf (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "STCG111A@15 Manually" Or AssetType = "STCG111A@15 (Specify)" _
                                    Or AssetType = "STCG111A @ 15% (Specify)" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund" Or AssetType = "Units of Debts Oriented Mutual Fund") And CDbl(STCGNotTF) = 15 Then
                                ' Listed and equity-fund types at a TaxRate of exactly 15 go to
                                ' this bucket. Stamp value and investment are not collected for
                                ' it.
                                STCG111ATotalCG += SaleConsideration
                                STCG111APurchasePrice += PurchasePrice
                                STCG111AImprovement += Improvement
                                STCG111ATransferExp += TransferExp
                            Else
                                ' Short-term land and building types go to the bucket whose
                                ' investments are matched to deductions. Every other short-term
                                ' asset goes to the else branch, including listed types at rates
                                ' other than 15.
                                If AssetType = "Agricultural Land" OrElse AssetType = "Residential Property" OrElse AssetType = "Land" OrElse AssetType = "Plot" OrElse AssetType = "Shop" OrElse AssetType = "Building" Then
                                    LandBuildingExmSaleTotalCG += SaleConsideration
                                    LandBuildingExmSaleSaleConsideration += Stampduty
                                    LandBuildingExmSalePurchasePrice += PurchasePrice
                                    LandBuildingExmSaleImprovement += Improvement
                                    LandBuildingExmSaleTransferExp += TransferExp
                                    LandBuildingExmSaleInvestment += Investment
                                    ' A row's position is recorded only when it carries a positive
                                    ' investment. The list is comma-separated, e.g. "2,5" after
                                    ' rows 2 and 5.
                                    If Investment > 0 Then
                                        If LBExmSaleAssetNo = "" Then
                                            LBExmSaleAssetNo = (i + 1).ToString
                                        Else
                                            LBExmSaleAssetNo = Trim(LBExmSaleAssetNo.ToString) & "," & (i + 1).ToString
                                        End If
                                    End If
                                Else
                                    LandBuildingNormalTotalCG += SaleConsideration
                                    LandBuildingNormalSaleConsideration += Stampduty
                                    LandBuildingNormalPurchasePrice += PurchasePrice
                                    LandBuildingNormalImprovement += Improvement
                                    LandBuildingNormalTransferExp += TransferExp
                                    LandBuildingNormalInvestment += Investment
                                    If Investment > 0 Then
                                        LBNormalAssetNo = Trim(LBNormalAssetNo.ToString) & "," & (i + 1).ToString
                                    End If
                                End If
                            End If

                        Case Else
                            ' A long-term row with both IndexCastRate and TaxRate non-zero is
                            ' treated as indexed, so IndexCast rather than PurchasePrice goes into
                            ' the cost total.
                            If Val(rsCG.Rows(i)("IndexCastRate").ToString) <> 0 And Val(rsCG.Rows(i)("TaxRate").ToString) <> 0 Then
                                If AssetType = "Agricultural Land" OrElse AssetType = "Residential Property" OrElse AssetType = "Land" OrElse AssetType = "Plot" OrElse AssetType = "Shop" OrElse AssetType = "Building" Then
                                    LandBuildingNormalPurchaseTotalCG += SaleConsideration
                                    LandBuildingNormalPurchaseSaleConsideration += Stampduty
                                    LandBuildingNormalPurchaseIndexCast += IndexCast
                                    LandBuildingNormalPurchaseImprovement += Improvement
                                    LandBuildingNormalPurchaseTransferExp += TransferExp
                                    LandBuildingNormalPurchaseInvestment += Investment
                                    If Investment > 0 Then
                                        If LBNPurchaseAssetNo = "" Then
                                            LBNPurchaseAssetNo = (i + 1).ToString
                                        Else
                                            LBNPurchaseAssetNo = Trim(LBNPurchaseAssetNo.ToString) & "," & (i + 1).ToString
                                        End If
                                    End If
                                Else
                                    LTCGNormalTotalCG += SaleConsideration
                                    LTCGNormalSaleConsideration += Stampduty
                                    LTCGNormalIndexCast += IndexCast
                                    LTCGNormalImprovement += Improvement
                                    LTCGNormalTransferExp += TransferExp
                                    LTCGNormalInvestment += Investment
                                    If Investment > 0 Then
                                        If LTCGNormalAssetNo = "" Then
                                            LTCGNormalAssetNo = (i + 1).ToString
                                        Else
                                            LTCGNormalAssetNo = Trim(LTCGNormalAssetNo.ToString) & "," & (i + 1).ToString
                                        End If
                                    End If
                                End If

                            Else
                                ' When there are no indexation rates, the manual 20% types join
                                ' the same LTCGNormal bucket. For these types the unindexed
                                ' purchase price is added to the LTCGNormalIndexCast total.
                                If AssetType = "LTCG@20 Manually" Or AssetType = "LTCG@20 (Specify)" Or AssetType = "LTCG @ 20% (Specify)" Then
                                    LTCGNormalTotalCG += SaleConsideration
                                    LTCGNormalSaleConsideration += Stampduty
                                    LTCGNormalIndexCast += PurchasePrice
                                    LTCGNormalImprovement += Improvement
                                    LTCGNormalTransferExp += TransferExp
                                    LTCGNormalInvestment += Investment
                                    If Investment > 0 Then
                                        If LTCGNormalAssetNo = "" Then
                                            LTCGNormalAssetNo = (i + 1).ToString
                                        Else
                                            LTCGNormalAssetNo = Trim(LTCGNormalAssetNo.ToString) & "," & (i + 1).ToString
                                        End If
                                    End If
                                ElseIf (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund" Or AssetType = "Units of Debts Oriented Mutual Fund") And System.Math.Round(Val(rsCG.Rows(i)("ValuationForStamp").ToString)) <> 0 Then
                                Else
                                    ' Listed types with a zero stamp valuation join the LTCGNormal
                                    ' bucket at purchase price. Debt-oriented fund units are not
                                    ' in this list, so with a zero valuation they fall through to
                                    ' the LTCGOther bucket.
                                    If (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund") And System.Math.Round(Val(rsCG.Rows(i)("ValuationForStamp").ToString)) = 0 Then
                                        LTCGNormalTotalCG += SaleConsideration
                                        LTCGNormalSaleConsideration += Stampduty
                                        LTCGNormalIndexCast += PurchasePrice
                                        LTCGNormalImprovement += Improvement
                                        LTCGNormalTransferExp += TransferExp
                                        LTCGNormalInvestment += Investment
                                        If Investment > 0 Then
                                            If LTCGNormalAssetNo = "" Then
                                                LTCGNormalAssetNo = (i + 1).ToString
                                            Else
                                                LTCGNormalAssetNo = Trim(LTCGNormalAssetNo.ToString) & "," & (i + 1).ToString
                                            End If
                                        End If
                                    Else
                                        ' For a slump sale only sale consideration and purchase
                                        ' price are totalled; improvement, transfer expenses and
                                        ' investment are not.
                                        If AssetType = "Slump Sale" Then
                                            SlumpSaleSaleConsideration += SaleConsideration
                                            SlumpSalePurchasePrice += PurchasePrice
                                        Else

                                            LTCGOtherTotalCG += SaleConsideration
                                            LTCGOtherSaleConsideration += Stampduty
                                            LTCGOtherPurchasePrice += PurchasePrice
                                            LTCGOtherImprovement += Improvement
                                            LTCGOtherTransferExp += TransferExp
                                            LTCGOtherInvestment += Investment
                                            If Investment > 0 Then
                                                If LTCGOtherAssetNo = "" Then
                                                    LTCGOtherAssetNo = (i + 1).ToString
                                                Else
                                                    LTCGOtherAssetNo = Trim(LTCGOtherAssetNo.ToString) & "," & (i + 1).ToString
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                    End Select
                End If
            Next
        End If

        Dim rsInvestment As New DataTable
        ' Column 4 of the short-term sheet receives the exempt-sale land and building bucket. Row
        ' 4 gets the larger of sale consideration and stamp value, e.g. 500,000 against 450,000
        ' gives 500,000.
        sprSTCG_Sheet1.Cells(2, 4).Value = LandBuildingExmSaleTotalCG
        sprSTCG_Sheet1.Cells(3, 4).Value = LandBuildingExmSaleSaleConsideration
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(LandBuildingExmSaleTotalCG > LandBuildingExmSaleSaleConsideration, LandBuildingExmSaleTotalCG, LandBuildingExmSaleSaleConsideration)
        sprSTCG_Sheet1.Cells(6, 4).Value = LandBuildingExmSalePurchasePrice
        sprSTCG_Sheet1.Cells(7, 4).Value = LandBuildingExmSaleImprovement
        sprSTCG_Sheet1.Cells(8, 4).Value = LandBuildingExmSaleTransferExp
        sprSTCG_Sheet1.Cells(11, 4).Value = LandBuildingExmSaleInvestment
        'Deductions Claimed-STCG
        If LandBuildingExmSaleInvestment > 0 Then
            strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' "
            rsInvestment = GetTable(strsql)
            If LandBuildingNormalPurchaseInvestment > 0 Then
                i = 0
                ' The filter keeps CGInvestment rows whose AssetNo is among the collected row
                ' positions. The list is non-empty here because the bucket's investment total is
                ' positive.
                For Each dr As DataRow In rsInvestment.Select("AssetNo in (" & LBExmSaleAssetNo & ")")
                    sprSTCG1_Sheet1.Cells(i, 0).Text = dr("Section").ToString
                    sprSTCG1_Sheet1.Cells(i, 1).Text = dr("ExemptAmount").ToString
                    i = i + 1
                Next
            End If
        End If

        ' Called with the deduction grid and the same row 11, column 4 written just above.
        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        ' Labels the 111A block with literal text before its totals are written below it.
        sprSTCG_Sheet1.Cells(17, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(18, 4).Value = STCG111ATotalCG
        sprSTCG_Sheet1.Cells(20, 4).Value = STCG111APurchasePrice
        sprSTCG_Sheet1.Cells(21, 4).Value = STCG111AImprovement
        sprSTCG_Sheet1.Cells(22, 4).Value = STCG111ATransferExp

        sprSTCG_Sheet1.Cells(42, 4).Value = LandBuildingNormalTotalCG
        sprSTCG_Sheet1.Cells(44, 4).Value = LandBuildingNormalPurchasePrice
        sprSTCG_Sheet1.Cells(45, 4).Value = LandBuildingNormalImprovement
        sprSTCG_Sheet1.Cells(46, 4).Value = LandBuildingNormalTransferExp
        ' Row 50 receives the depreciable-asset short-term gain total and row 51 is cleared to
        ' zero.
        sprSTCG_Sheet1.Cells(51, 4).Value = 0
        sprSTCG_Sheet1.Cells(50, 4).Value = TotalSTCG

        'LTCG Calculations
        sprLTCG_Sheet1.Cells(2, 4).Value = LandBuildingNormalPurchaseTotalCG
        sprLTCG_Sheet1.Cells(3, 4).Value = LandBuildingNormalPurchaseSaleConsideration
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(LandBuildingNormalPurchaseTotalCG > LandBuildingNormalPurchaseSaleConsideration, LandBuildingNormalPurchaseTotalCG, LandBuildingNormalPurchaseSaleConsideration)
        sprLTCG_Sheet1.Cells(6, 4).Value = LandBuildingNormalPurchaseIndexCast
        sprLTCG_Sheet1.Cells(7, 4).Value = LandBuildingNormalPurchaseImprovement
        sprLTCG_Sheet1.Cells(8, 4).Value = LandBuildingNormalPurchaseTransferExp

        If LandBuildingNormalPurchaseInvestment > 0 Then
            ' Cell (0,1) is set to the investment total first. If any CGInvestment row matches
            ' below, the listing loop overwrites that same cell with its exempt amount.
            sprDeduct1_Sheet1.Cells(0, 1).Text = LandBuildingNormalPurchaseInvestment
        End If
        ' This copy of CGInvestment is queried every time and serves the remaining deduction grids
        ' and the final sprCGDeduct listing.
        strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        rsInvestment = GetTable(strsql)
        If LandBuildingNormalPurchaseInvestment > 0 Then
            i = 0
            For Each dr As DataRow In rsInvestment.Select("AssetNo in (" & LBNPurchaseAssetNo & ")")
                ' The grid grows one row at a time, so any number of matching investment rows
                ' fits.
                If i >= sprDeduct1_Sheet1.RowCount Then
                    sprDeduct1_Sheet1.RowCount += 1
                End If
                sprDeduct1_Sheet1.Cells(i, 0).Text = dr("Section").ToString
                sprDeduct1_Sheet1.Cells(i, 1).Text = dr("ExemptAmount").ToString
                i = i + 1
            Next
        End If
        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        sprLTCG_Sheet1.Cells(14, 4).Value = SlumpSaleSaleConsideration
        sprLTCG_Sheet1.Cells(56, 4).Value = LTCGNormalTotalCG
        sprLTCG_Sheet1.Cells(58, 4).Value = LTCGNormalIndexCast
        sprLTCG_Sheet1.Cells(59, 4).Value = LTCGNormalImprovement
        sprLTCG_Sheet1.Cells(60, 4).Value = LTCGNormalTransferExp
        Dim LTCG54F As Double = 0
        Dim LTCG54EC As Double = 0
        i = 0
        If LTCGNormalInvestment > 0 Then
            ' Exempt amounts for the LTCGNormal assets are split by section: rows marked "54EC" go
            ' to one total and every other section to the 54F total.
            For Each dr As DataRow In rsInvestment.Select("AssetNo in (" & LTCGNormalAssetNo & ")")
                If IIf(IsDBNull(dr("Section").ToString), "", dr("Section").ToString) = "54EC" Then
                    LTCG54EC += IIf(IsDBNull(dr("ExemptAmount").ToString), 0, dr("ExemptAmount").ToString)
                Else
                    LTCG54F += IIf(IsDBNull(dr("ExemptAmount").ToString), 0, dr("ExemptAmount").ToString)
                End If
            Next
        End If
        ' Only sections with a positive total get a row, 54EC first. So 54F lands in row 0 when
        ' there is no 54EC amount and in row 1 otherwise.
        If LTCG54EC > 0 Then
            sprDeduct2_Sheet1.Cells(i, 0).Text = "54EC"
            sprDeduct2_Sheet1.Cells(i, 1).Text = LTCG54EC
            i = i + 1
        End If
        If LTCG54F > 0 Then
            sprDeduct2_Sheet1.Cells(i, 0).Text = "54F"
            sprDeduct2_Sheet1.Cells(i, 1).Text = LTCG54F
            i = i + 1
        End If
        TotalLTCGDetails(sprDeduct2_Sheet1, 63, 4)

        TotalExemptCG = 0
        sprLTCG_Sheet1.Cells(30, 4).Value = LTCGOtherTotalCG
        sprLTCG_Sheet1.Cells(32, 4).Value = LTCGOtherPurchasePrice
        sprLTCG_Sheet1.Cells(33, 4).Value = LTCGOtherImprovement
        sprLTCG_Sheet1.Cells(34, 4).Value = LTCGOtherTransferExp
        If LTCGOtherInvestment > 0 Then
            i = 0
            ' For the LTCGOther assets, only the sum of matched exempt amounts is kept, with no
            ' per-section listing.
            For Each dr As DataRow In rsInvestment.Select("AssetNo in (" & LTCGOtherAssetNo & ")")
                TotalExemptCG += Val(dr("ExemptAmount").ToString)
            Next
        End If
        sprLTCG_Sheet1.Cells(37, 4).Value = TotalExemptCG

        ' Rows 66 and 69 of the long-term sheet are cleared on every fill.
        sprLTCG_Sheet1.Cells(66, 4).Value = 0
        sprLTCG_Sheet1.Cells(69, 4).Value = 0

        Dim dtDeem As New DataTable
        strsql = "Select DeductionClaimed,ClaimedFrom,DeemedCapitalGain from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtDeem = GetTable(strsql)
        Dim DeemSTCG As Double = 0
        If dtDeem.Rows.Count > 0 Then
            For i = 0 To dtDeem.Rows.Count - 1
                ' A "LTCG" deemed row is written to sprDeduct8 at its own position in the result.
                ' An "STCG" row is only added into a total that goes to short-term row 55.
                If dtDeem.Rows(i)("ClaimedFrom") = "LTCG" Then
                    sprDeduct8_Sheet1.Cells(i, 0).Text = dtDeem.Rows(i)("DeductionClaimed").ToString
                    sprDeduct8_Sheet1.Cells(i, 1).Text = dtDeem.Rows(i)("DeemedCapitalGain").ToString
                ElseIf dtDeem.Rows(i)("ClaimedFrom") = "STCG" Then
                    DeemSTCG += CDbl(dtDeem.Rows(i)("DeemedCapitalGain").ToString)
                End If
            Next
        End If
        sprSTCG_Sheet1.Cells(55, 4).Value = DeemSTCG

        ' Runs once every schedule cell above has been written.
        CalculateTotalCG()

        ' Installments are read in InstallmentNo order, because each row's position decides its
        ' column in the set-off grid.
        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
        rsCG = New DataTable
        rsCG = GetTable(strsql)
        Dim col As Short = 0
        If rsCG.Rows.Count > 0 Then
            i = 0
            For i = 0 To rsCG.Rows.Count - 1
                ' The first two installments are both added into column 1 on top of whatever that
                ' column already holds. Each value is floored at zero, so STCG10 values of -500
                ' and 300 add 300.
                If i = 0 Or i = 1 Then
                    col = 1
                    sprSetOffCY_Sheet1.Cells(0, col).Value = Val(sprSetOffCY_Sheet1.Cells(0, col).Value) + (IIf(Val(rsCG.Rows(i)("STCG10").ToString) < 0, 0, Val(rsCG.Rows(i)("STCG10").ToString)))
                    sprSetOffCY_Sheet1.Cells(1, col).Value = Val(sprSetOffCY_Sheet1.Cells(1, col).Value) + (IIf(Val(rsCG.Rows(i)("STCG30").ToString) < 0, 0, Val(rsCG.Rows(i)("STCG30").ToString)))
                    sprSetOffCY_Sheet1.Cells(2, col).Value = Val(sprSetOffCY_Sheet1.Cells(2, col).Value) + (IIf(Val(rsCG.Rows(i)("STCG").ToString) < 0, 0, Val(rsCG.Rows(i)("STCG").ToString)))
                    sprSetOffCY_Sheet1.Cells(3, col).Value = Val(sprSetOffCY_Sheet1.Cells(3, col).Value) + (IIf(Val(rsCG.Rows(i)("LTCG10").ToString) < 0, 0, Val(rsCG.Rows(i)("LTCG10").ToString)))
                    sprSetOffCY_Sheet1.Cells(4, col).Value = Val(sprSetOffCY_Sheet1.Cells(4, col).Value) + (IIf(Val(rsCG.Rows(i)("LTCG20").ToString) < 0, 0, Val(rsCG.Rows(i)("LTCG20").ToString)))

                Else
                    ' Installments 3, 4 and 5 go to columns 2, 3 and 4 and replace those cells. At
                    ' the sixth row, col becomes 5 and the loop exits before writing, so later
                    ' installments are dropped.
                    col += 1
                    If i >= 5 Then Exit For
                    sprSetOffCY_Sheet1.Cells(0, col).Text = IIf(Val(rsCG.Rows(i)("STCG10").ToString) < 0, 0, Val(rsCG.Rows(i)("STCG10").ToString))
                    sprSetOffCY_Sheet1.Cells(1, col).Text = IIf(Val(rsCG.Rows(i)("STCG30").ToString) < 0, 0, Val(rsCG.Rows(i)("STCG30").ToString))
                    sprSetOffCY_Sheet1.Cells(2, col).Text = IIf(Val(rsCG.Rows(i)("STCG").ToString) < 0, 0, Val(rsCG.Rows(i)("STCG").ToString))
                    sprSetOffCY_Sheet1.Cells(3, col).Text = IIf(Val(rsCG.Rows(i)("LTCG10").ToString) < 0, 0, Val(rsCG.Rows(i)("LTCG10").ToString))
                    sprSetOffCY_Sheet1.Cells(4, col).Text = IIf(Val(rsCG.Rows(i)("LTCG20").ToString) < 0, 0, Val(rsCG.Rows(i)("LTCG20").ToString))
                End If
            Next
        End If

        ' Every CGInvestment row for the year is listed here, not only matched ones. The grid is
        ' grown while the index reaches its last row, which keeps one spare row at the end.
        For i = 0 To rsInvestment.Rows.Count - 1
            If i >= sprCGDeduct_Sheet1.RowCount - 1 Then
                sprCGDeduct_Sheet1.RowCount += 1
            End If
            sprCGDeduct_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rsInvestment.Rows(i)("Section").ToString), "", rsInvestment.Rows(i)("Section").ToString)
            sprCGDeduct_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(rsInvestment.Rows(i)("ExemptAmount").ToString), "", rsInvestment.Rows(i)("ExemptAmount").ToString)
            sprCGDeduct_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rsInvestment.Rows(i)("InvestmentDate").ToString), "", rsInvestment.Rows(i)("InvestmentDate").ToString)
        Next
        ' Called directly with no sender or event arguments once the deduction grid is filled.
        sprCGDeduct_Change(Nothing, Nothing)

        ' Five calls pair first arguments 4 to 8 with second arguments 0 to 4, in step.
        FillCGQuartlyBreakUp(4, 0) 'april'
        FillCGQuartlyBreakUp(5, 1) 'may'
        FillCGQuartlyBreakUp(6, 2)
        FillCGQuartlyBreakUp(7, 3)
        FillCGQuartlyBreakUp(8, 4)

Exit_PROC:
        Exit Sub

' ReportErrors is called before LogError, and Resume then clears the error and leaves through
' Exit_PROC.
PROC_ERR:
        Call ClsError.ReportErrors
        Call ClsError.LogError("ITeR - FillScheduleCG")
        Resume Exit_PROC
    End Sub
End Class
