' Fills the capital-gains part of the frmITR2 form for the current assessee and assessment year,
' using database tables read through Connect.GetTable. FillScheduleCG reads the capitalGain rows
' once and scales each row by its share. It then sorts each row by CGType, AssetType, tax rate,
' index rate and stamp valuation into short-term and long-term buckets, and writes the bucket
' totals into the sprSTCG and sprLTCG sheets only after that loop ends. Row numbers of assets with
' reinvestment, gathered in the loop, then drive DataTable.Select filters on the CGInvestment rows
' that feed the exemption grids; the same investment rows are also spread into per-section
' deduction grids whose Change handlers run afterwards. The method ends with set-off installments
' and deemed gains, shares the form fields strsql, dt1, intAssesseeNo, strAY and cboResStatus with
' the rest of the class, and reports and logs any runtime error through ClsError.
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Data.OleDb
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports ElvaTec
Partial Public Class frmITR2
    Inherits Form


    Private Sub FillScheduleCG()
        ' Any runtime error jumps to err_Renamed, which reports and logs it and then resumes at
        ' exit_Renamed. A failure part way through therefore leaves every sheet cell written
        ' before it in place and skips all later steps.
        On Error GoTo err_Renamed
        Dim j As Integer
        Dim dt As New DataTable
        Dim DepreciableCG As Double
        ' Each bucket keeps running totals of sale value, stamp-duty value, cost, improvement,
        ' transfer expenses and reinvested amount; the 111A bucket keeps only sale, cost,
        ' improvement and transfer. They are locals starting at 0, so totals never carry over
        ' between calls, and a bucket that gets no rows writes 0 to its cells.
        Dim STCG111ASale, STCG111ACost, STCG111AImprovement, STCG111ATransfer As Double
        Dim STCGLandSale, STCGLandStamp, STCGLandCost, STCGLandImprovement, STCGLandTransfer, STCGLandInvest As Double
        Dim STCGListedSale, STCGOtherSale, STCGOtherStamp, STCGOtherCost, STCGOtherImprovement, STCGOtherTransfer, STCGOtherInvest As Double
        Dim LTCGProvisoSale, LTCGProvisoStamp, LTCGProvisoCost, LTCGProvisoImprovement, LTCGProvisoTransfer, LTCGProvisoInvest As Double
        Dim LTCGLandSale, LTCGLandStamp, LTCGLandCost, LTCGLandImprovement, LTCGLandTransfer, LTCGLandInvest As Double
        Dim LTCGOtherSale, LTCGOtherListedSale, LTCGOtherStamp, LTCGOtherCost, LTCGOtherImprovement, LTCGOtherTransfer, LTCGOtherInvest As Double
        Dim LTCGBondSale, LTCGBondStamp, LTCGBondCost, LTCGBondImprovement, LTCGBondTransfer, LTCGBondInvest As Double
        Dim AssetType, strTaxRate As String
        Dim STCGShare, LTCGShare, SaleValue, StampValue, PurchaseValue, IndexValue, ImprovementValue, TransferValue, TotalInvestmentValue As Double
        ' strTaxRate is a String that receives the numeric result of Val for each row, and the
        ' later test against 15 relies on Visual Basic's implicit string-to-number conversion, so
        ' a rate stored as 15.0 becomes "15" and still matches.
        strTaxRate = 0
        Dim sortorder As String
        ' Each assets list collects the 1-based positions (j + 1) of capital-gain rows with a
        ' positive TotalInvestment, separated by commas, for example "2,5". The list is later
        ' pasted into an "AssetNo in (...)" filter on CGInvestment, so a match depends on AssetNo
        ' following the RowId order of the capitalGain query.
        Dim assetsSTCGLand As String = ""
        Dim assetsSTCGOther As String = ""
        Dim assetsLTCGProviso As String = ""
        Dim assetsLTCGLand As String = ""
        Dim assetsLTCGOther As String = ""
        Dim assetsLTCGBond As String = ""
        ' For a non-resident, only the first CGDTAA row is copied into the first row of
        ' sprDeduct8, with the fixed text B8 in its second column, even when the query returns
        ' several rows. btnLTCG8_Click is then run directly with Nothing for sender and event
        ' arguments.
        If cboResStatus.Text = "Non-Resident" Then
            strsql = "select * from CGDTAA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dt1 = New DataTable
            dt1 = Connect.GetTable(strsql)
            j = 0
            If dt1.Rows.Count > 0 Then
                ' Val turns an empty or non-numeric DTAAAmount into 0 instead of raising an error;
                ' column 5 of this row is left as it was.
                sprDeduct8_Sheet1.Cells(j, 0).Text = Val(dt1.Rows(0)("DTAAAmount").ToString)
                sprDeduct8_Sheet1.Cells(j, 1).Text = "B8"
                sprDeduct8_Sheet1.Cells(j, 2).Text = dt1.Rows(0)("CountryName").ToString
                sprDeduct8_Sheet1.Cells(j, 3).Text = dt1.Rows(0)("CountryCode").ToString
                sprDeduct8_Sheet1.Cells(j, 4).Text = dt1.Rows(0)("DTAAArticle").ToString
                sprDeduct8_Sheet1.Cells(j, 6).Text = dt1.Rows(0)("TRCObtained").ToString
                j += 1
            End If
            btnLTCG8_Click(Nothing, Nothing)
        End If
        ' Rows come back in RowId order, which fixes the j + 1 numbers recorded in the assets
        ' lists below.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowId"
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For j = 0 To dt.Rows.Count - 1
                ' The per-row values are reset before each row. PurchaseValue and IndexValue are
                ' not reset here, but both branches below always assign them.
                STCGShare = 0 'Share of asset
                LTCGShare = 0 'Capital gain shares
                SaleValue = 0 'total sale value
                ImprovementValue = 0 'Improvement
                StampValue = 0 ' Full value of consideration for stamp duty
                TransferValue = 0 ' total transfer expenses
                TotalInvestmentValue = 0 'Total Investment
                AssetType = dt.Rows(j)("AssetType").ToString
                ' A positive ShareOfAsset scales the sale, stamp, purchase, index, transfer and
                ' improvement amounts, each rounded to a whole number; for example, SalePrice
                ' 1,000,000 with a share of 0.5 gives SaleValue 500,000. CapitalGainShares is read
                ' separately and is used only for depreciable assets.
                STCGShare = Val(dt.Rows(j)("ShareOfAsset").ToString)
                LTCGShare = Val(dt.Rows(j)("CapitalGainShares").ToString)
                ' Val reads a blank or non-numeric TaxRate as 0, so such a row can never pass the
                ' 15 test for the 111A bucket.
                strTaxRate = Val(dt.Rows(j)("TaxRate").ToString)
                If STCGShare > 0 Then
                    SaleValue = Math.Round(Val(dt.Rows(j)("SalePrice").ToString) * STCGShare)
                    StampValue = Val(Math.Round(Val(dt.Rows(j)("ValuationForStamp").ToString) * STCGShare))
                    ' A scaled stamp value of exactly -1 is cleared to 0 before it is compared
                    ' with the sale value.
                    If StampValue = -1 Then
                        StampValue = 0
                    End If
                    ' In the scaled branch the stamp value is raised to the sale value whenever it
                    ' is not larger, so with sale 500,000 and stamp 400,000 both become 500,000.
                    If StampValue <= SaleValue Then
                        StampValue = SaleValue
                    End If
                    PurchaseValue = Val(Math.Round(Val(dt.Rows(j)("PurchasePrice").ToString) * STCGShare))
                    IndexValue = Val(Math.Round(Val(dt.Rows(j)("IndexCast").ToString) * STCGShare))
                    TransferValue = Val(Math.Round(Val(dt.Rows(j)("TransferExpences").ToString) * STCGShare))
                Else
                    ' Without a share, amounts are taken in full; here the stamp value is not
                    ' raised to the sale value, and TransferValue is used without rounding.
                    SaleValue = Math.Round(Val(dt.Rows(j)("SalePrice").ToString))
                    StampValue = Math.Round(Val(dt.Rows(j)("ValuationForStamp").ToString))
                    If StampValue = -1 Then
                        StampValue = 0
                    End If
                    PurchaseValue = Math.Round(Val(dt.Rows(j)("PurchasePrice").ToString))
                    IndexValue = Math.Round(Val(dt.Rows(j)("IndexCast").ToString))
                    TransferValue = Val(dt.Rows(j)("TransferExpences").ToString)
                End If
                ' Improvement follows the same share rule as the other amounts, with rounding
                ' applied after the multiplication.
                If STCGShare > 0 Then
                    ImprovementValue = Math.Round(Val(dt.Rows(j)("TotalImprovement").ToString) * STCGShare)
                Else
                    ImprovementValue = Math.Round(Val(dt.Rows(j)("TotalImprovement").ToString))
                End If
                ' TotalInvestment is never scaled by the share, unlike every other amount, and
                ' only its sign decides whether the row is numbered for the investment lookups.
                TotalInvestmentValue = Math.Round(Val(dt.Rows(j)("TotalInvestment").ToString))

                ' Rows with an empty AssetType add to no bucket and record no asset number.
                If Not AssetType = "" Then
                    ' Only a trimmed CGType of exactly STCG goes to the short-term branch; every
                    ' other value, including an empty one, is treated as long-term by Case Else.
                    sortorder = Trim(dt.Rows(j)("CGType").ToString)
                    Select Case sortorder
                        Case "STCG"
                            ' Depreciable Asset
                            If AssetType = "Depriciable Asset" Then
                                ' The asset-type tests here and below are exact string
                                ' comparisons, so the stored text must match spelling and spacing,
                                ' including this one. Both branches add the same rounded
                                ' CapitalGainShares amount.
                                If STCGShare > 0 Then
                                    DepreciableCG += Math.Round(LTCGShare)
                                Else
                                    DepreciableCG += Math.Round(LTCGShare)
                                End If
                                '15% STCG
                            ElseIf (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "STCG111A@15 Manually" _
        Or AssetType = "STCG111A@15 (Specify)" Or AssetType = "STCG111A @ 15% (Specify)" _
        Or AssetType = "Units of UTI or Equity Oriented Mutual Fund" Or AssetType = "Units of Debts Oriented Mutual Fund") And strTaxRate = 15 Then
                                ' The 111A bucket takes a row only when its asset type is in the
                                ' listed-securities or fund-unit group and its rate is 15. The
                                ' same types at any other rate fall to the final Else, where names
                                ' starting with Listed add only to STCGListedSale.
                                STCG111ASale += SaleValue
                                STCG111ACost += PurchaseValue
                                STCG111AImprovement += ImprovementValue
                                STCG111ATransfer += TransferValue
                                'total value of consideration
                            ElseIf AssetType = "Agricultural Land" Or AssetType = "Residential Property" _
        Or AssetType = "Land" Or AssetType = "Plot" Or AssetType = "Shop" Or AssetType = "Building" Then
                                ' The first row to reach an empty land bucket stores its sale and
                                ' stamp values as they are. Each later row first lifts the running
                                ' sale to the larger of running sale and running stamp, then adds
                                ' the larger of its own sale and stamp. For example, rows (sale
                                ' 500, stamp 600) and (sale 300, stamp 200) give sale 600 + 300 =
                                ' 900 and stamp 800. A running sale of 0 sends the next row down
                                ' the first path again.
                                If STCGLandSale = 0 Then
                                    STCGLandSale += SaleValue
                                    STCGLandStamp += StampValue
                                Else
                                    STCGLandSale = If(STCGLandSale > STCGLandStamp, STCGLandSale, STCGLandStamp)
                                    STCGLandSale += If(SaleValue > StampValue, SaleValue, StampValue)
                                    STCGLandStamp += StampValue
                                End If
                                STCGLandCost += PurchaseValue
                                STCGLandImprovement += ImprovementValue
                                STCGLandTransfer += TransferValue
                                STCGLandInvest += TotalInvestmentValue
                                ' Only rows that carry reinvestment are numbered, so an exemption
                                ' row in CGInvestment for an asset with no positive
                                ' TotalInvestment is never picked up by the filters below.
                                If TotalInvestmentValue > 0 Then
                                    If assetsSTCGLand = "" Then
                                        assetsSTCGLand = (j + 1).ToString()
                                    Else
                                        assetsSTCGLand = Trim(assetsSTCGLand.ToString) & "," & (j + 1).ToString()
                                    End If
                                End If
                            Else
                                ' In this short-term case, asset types starting with Listed add
                                ' only their sale to STCGListedSale and take no part in the
                                ' sale-versus-stamp rule. Their cost, improvement, transfer and
                                ' investment still go into the other-assets totals.
                                If AssetType.StartsWith("Listed") Then
                                    STCGListedSale += SaleValue
                                Else
                                    ' Other types use the same first-row and larger-of rule as the
                                    ' land bucket.
                                    If STCGOtherSale = 0 Then
                                        STCGOtherSale += SaleValue
                                        STCGOtherStamp += StampValue
                                    Else
                                        STCGOtherSale = If(STCGOtherSale > STCGOtherStamp, STCGOtherSale, STCGOtherStamp)
                                        STCGOtherSale += If(SaleValue > StampValue, SaleValue, StampValue)
                                        STCGOtherStamp += StampValue
                                    End If
                                End If
                                ' These totals are shared by listed and unlisted rows that reach
                                ' this branch.
                                STCGOtherCost += PurchaseValue
                                STCGOtherImprovement += ImprovementValue
                                STCGOtherTransfer += TransferValue
                                STCGOtherInvest += TotalInvestmentValue
                                If TotalInvestmentValue > 0 Then
                                    If assetsSTCGOther = "" Then
                                        assetsSTCGOther = (j + 1).ToString()
                                    Else
                                        assetsSTCGOther = Trim(assetsSTCGOther.ToString) & "," & (j + 1).ToString()
                                    End If
                                End If
                            End If

                    ' LTCG
                        Case Else
                            ' listedSec marks listed securities and fund units that carry a
                            ' nonzero rounded stamp valuation. Such rows add to no long-term
                            ' bucket at all, because every branch below needs listedSec to be
                            ' False or an asset type outside that group.
                            Dim listedSec As Boolean = False
                            If (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" _
      Or AssetType = "Units of UTI or Equity Oriented Mutual Fund" Or AssetType = "Units of Debts Oriented Mutual Fund") _
      And Not (Math.Round(Val(dt.Rows(j)("ValuationForStamp").ToString)) = 0) Then
                                listedSec = True
                            End If
                            ' A nonzero IndexCastRate selects the indexed path, where IndexValue
                            ' rather than PurchaseValue is taken as the cost. With a zero or
                            ' missing rate, the row is placed by asset type using the purchase
                            ' cost.
                            If Not Val(dt.Rows(j)("IndexCastRate").ToString) = 0 And Not listedSec Then
                                Select Case AssetType
                                    Case "Agricultural Land", "Residential Property", "Land", "Plot", "Shop", "Building"
                                        ' Land uses the same first-row and larger-of rule as the
                                        ' short-term land bucket.
                                        If LTCGLandSale = 0 Then
                                            LTCGLandSale += SaleValue
                                            LTCGLandStamp += StampValue
                                        Else
                                            LTCGLandSale = If(LTCGLandSale > LTCGLandStamp, LTCGLandSale, LTCGLandStamp)
                                            LTCGLandSale += If(SaleValue > StampValue, SaleValue, StampValue)
                                            LTCGLandStamp += StampValue
                                        End If
                                        ' On this path the indexed cost replaces the purchase
                                        ' price in every bucket the row feeds.
                                        LTCGLandCost += IndexValue
                                        LTCGLandImprovement += ImprovementValue
                                        LTCGLandTransfer += TransferValue
                                        LTCGLandInvest += TotalInvestmentValue
                                        If TotalInvestmentValue > 0 Then
                                            If assetsLTCGLand = "" Then
                                                assetsLTCGLand = (j + 1).ToString()
                                            Else
                                                assetsLTCGLand = Trim(assetsLTCGLand.ToString) & "," & (j + 1).ToString()
                                            End If
                                        End If
                                    ' An indexed debt-fund row counts only when Val of its stamp
                                    ' valuation is exactly 0; otherwise it is dropped from every
                                    ' bucket.
                                    Case "Units of Debts Oriented Mutual Fund"
                                        If Val(dt.Rows(j)("ValuationForStamp").ToString) = 0 Then
                                            LTCGOtherSale += SaleValue
                                            LTCGOtherStamp += StampValue
                                            LTCGOtherCost += IndexValue
                                            LTCGOtherImprovement += ImprovementValue
                                            LTCGOtherTransfer += TransferValue
                                            LTCGOtherInvest += TotalInvestmentValue
                                            If TotalInvestmentValue > 0 Then
                                                If assetsLTCGOther = "" Then
                                                    assetsLTCGOther = (j + 1).ToString()
                                                Else
                                                    assetsLTCGOther = Trim(assetsLTCGOther.ToString) & "," & (j + 1).ToString()
                                                End If
                                            End If
                                        End If
                                    ' Any other indexed asset type goes to the other-assets
                                    ' bucket, with sale and stamp simply summed and no larger-of
                                    ' rule.
                                    Case Else
                                        LTCGOtherSale += SaleValue
                                        LTCGOtherStamp += StampValue
                                        LTCGOtherCost += IndexValue
                                        LTCGOtherImprovement += ImprovementValue
                                        LTCGOtherTransfer += TransferValue
                                        LTCGOtherInvest += TotalInvestmentValue
                                        If TotalInvestmentValue > 0 Then
                                            If assetsLTCGOther = "" Then
                                                assetsLTCGOther = (j + 1).ToString()
                                            Else
                                                assetsLTCGOther = Trim(assetsLTCGOther.ToString) & "," & (j + 1).ToString()
                                            End If
                                        End If
                                End Select
                            Else
                                ' Without indexation, the manual 20% types go to the other-assets
                                ' bucket at purchase cost, and the named bond type goes to its own
                                ' bucket.
                                If AssetType = "LTCG@20 Manually" Or AssetType = "LTCG@20 (Specify)" Or AssetType = "LTCG @ 20% (Specify)" Then
                                    LTCGOtherSale += SaleValue
                                    LTCGOtherStamp += StampValue
                                    LTCGOtherCost += PurchaseValue
                                    LTCGOtherImprovement += ImprovementValue
                                    LTCGOtherTransfer += TransferValue
                                    LTCGOtherInvest += TotalInvestmentValue
                                    If TotalInvestmentValue > 0 Then
                                        If assetsLTCGOther = "" Then
                                            assetsLTCGOther = (j + 1).ToString()
                                        Else
                                            assetsLTCGOther = Trim(assetsLTCGOther.ToString) & "," & (j + 1).ToString()
                                        End If
                                    End If
                                ElseIf AssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                    LTCGBondSale += SaleValue
                                    LTCGBondStamp += StampValue
                                    LTCGBondCost += PurchaseValue
                                    LTCGBondImprovement += ImprovementValue
                                    LTCGBondTransfer += TransferValue
                                    LTCGBondInvest += TotalInvestmentValue
                                    If TotalInvestmentValue > 0 Then
                                        If assetsLTCGBond = "" Then
                                            assetsLTCGBond = (j + 1).ToString()
                                        Else
                                            assetsLTCGBond = Trim(assetsLTCGBond.ToString) & "," & (j + 1).ToString()
                                        End If
                                    End If
                                ElseIf Not listedSec Then
                                    ' The remaining unindexed rows split two ways. Listed shares
                                    ' or equity units with a zero rounded stamp valuation go to
                                    ' the other-assets bucket, and listed names again add only to
                                    ' the listed sale total. Everything else, including unindexed
                                    ' debt-fund units, goes to the proviso bucket.
                                    If (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund") And Math.Round(Val(dt.Rows(j)("ValuationForStamp").ToString)) = 0 Then
                                        If AssetType.StartsWith("Listed") Then
                                            LTCGOtherListedSale += SaleValue
                                        Else
                                            If LTCGOtherSale = 0 Then
                                                LTCGOtherSale += SaleValue
                                                LTCGOtherStamp += StampValue
                                            Else
                                                LTCGOtherSale = If(LTCGOtherSale > LTCGOtherStamp, LTCGOtherSale, LTCGOtherStamp)
                                                LTCGOtherSale += If(SaleValue > StampValue, SaleValue, StampValue)
                                                LTCGOtherStamp += StampValue
                                            End If
                                        End If
                                        LTCGOtherCost += PurchaseValue
                                        LTCGOtherImprovement += ImprovementValue
                                        LTCGOtherTransfer += TransferValue
                                        LTCGOtherInvest += TotalInvestmentValue
                                        If TotalInvestmentValue > 0 Then
                                            If assetsLTCGOther = "" Then
                                                assetsLTCGOther = (j + 1).ToString()
                                            Else
                                                assetsLTCGOther = Trim(assetsLTCGOther.ToString) & "," & (j + 1).ToString()
                                            End If
                                        End If
                                    Else
                                        ' The proviso bucket keeps plain sums of sale and stamp;
                                        ' the larger-of rule is applied only in the land and
                                        ' other-assets buckets.
                                        LTCGProvisoSale += SaleValue
                                        LTCGProvisoStamp += StampValue
                                        LTCGProvisoCost += PurchaseValue
                                        LTCGProvisoImprovement += ImprovementValue
                                        LTCGProvisoTransfer += TransferValue
                                        LTCGProvisoInvest += TotalInvestmentValue
                                        If TotalInvestmentValue > 0 Then
                                            If assetsLTCGProviso = "" Then
                                                assetsLTCGProviso = (j + 1).ToString()
                                            Else
                                                assetsLTCGProviso = Trim(assetsLTCGProviso.ToString) & "," & (j + 1).ToString()
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                    End Select
                End If
            Next
        End If
        ' Short-term land totals are written only after every capital-gain row has been
        ' classified.
        sprSTCG_Sheet1.Cells(2, 4).Value = STCGLandSale
        sprSTCG_Sheet1.Cells(3, 4).Value = STCGLandStamp
        ' This cell holds the larger of the sale and stamp totals; with the example above, the
        ' larger of 900 and 800 gives 900.
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(STCGLandSale > STCGLandStamp, STCGLandSale, STCGLandStamp)
        sprSTCG_Sheet1.Cells(6, 4).Value = STCGLandCost
        sprSTCG_Sheet1.Cells(7, 4).Value = STCGLandImprovement
        sprSTCG_Sheet1.Cells(8, 4).Value = STCGLandTransfer
        sprSTCG_Sheet1.Cells(11, 4).Value = STCGLandInvest


        Dim dtInvest As New DataTable
        Dim JDR() As DataRow
        Dim i As Integer
        Dim jdr1 As DataRow
        If STCGLandInvest > 0 Then
            strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' "
            dtInvest = Connect.GetTable(strsql)

            If LTCGLandInvest > 0 Then
                i = 0
                JDR = dtInvest.Select("AssetNo in (" & assetsSTCGLand & ")")
                For Each jdr1 In JDR
                    If i >= sprDeduct1_Sheet1.RowCount Then
                        sprDeduct1_Sheet1.RowCount += 1
                    End If
                    sprDeduct1_Sheet1.Cells(i, 0).Text = jdr1("Section").ToString
                    sprDeduct1_Sheet1.Cells(i, 1).Text = jdr1("ExemptAmount").ToString
                    i += 1
                Next
            End If
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        End If
        ' The short-term 111A block gets a fixed label and its four totals; it has no stamp or
        ' investment figure.
        sprSTCG_Sheet1.Cells(13, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(14, 4).Value = STCG111ASale
        sprSTCG_Sheet1.Cells(16, 4).Value = STCG111ACost
        sprSTCG_Sheet1.Cells(17, 4).Value = STCG111AImprovement
        sprSTCG_Sheet1.Cells(18, 4).Value = STCG111ATransfer

        '------- SET SHARE STAX**************
        sprSTCG_Sheet1.Cells(43, 4).Value = STCGOtherSale
        sprSTCG_Sheet1.Cells(44, 4).Value = STCGOtherStamp
        ' As for land, the larger of sale and stamp is shown. The listed sale total stays in its
        ' own cell and is not part of that comparison.
        sprSTCG_Sheet1.Cells(45, 4).Value = If(STCGOtherSale > STCGOtherStamp, STCGOtherSale, STCGOtherStamp)
        sprSTCG_Sheet1.Cells(46, 4).Value = STCGListedSale
        sprSTCG_Sheet1.Cells(49, 4).Value = STCGOtherCost
        sprSTCG_Sheet1.Cells(50, 4).Value = STCGOtherImprovement
        sprSTCG_Sheet1.Cells(51, 4).Value = STCGOtherTransfer

        'LTCG
        sprLTCG_Sheet1.Cells(2, 4).Value = LTCGLandSale
        sprLTCG_Sheet1.Cells(3, 4).Value = LTCGLandStamp
        ' The long-term land block uses the same sale, stamp and larger-of layout as the
        ' short-term land block.
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(LTCGLandSale > LTCGLandStamp, LTCGLandSale, LTCGLandStamp)
        sprLTCG_Sheet1.Cells(6, 4).Value = LTCGLandCost
        sprLTCG_Sheet1.Cells(7, 4).Value = LTCGLandImprovement
        sprLTCG_Sheet1.Cells(8, 4).Value = LTCGLandTransfer

        ' CGInvestment is read again here without any condition, because the long-term filters,
        ' the proviso lists and the per-section loop further down all use dtInvest, even when
        ' short-term land had no investment.
        strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtInvest = Connect.GetTable(strsql)
        ' The list filter can never be empty here: a positive LTCGLandInvest total means at least
        ' one row had a positive TotalInvestment and was numbered. The same holds for the bond,
        ' other-assets and proviso filters below.
        If LTCGLandInvest > 0 Then
            i = 0
            JDR = dtInvest.Select("AssetNo in (" & assetsLTCGLand & ")")
            For Each jdr1 In JDR
                ' The grid grows whenever the next index reaches its last row, keeping one row
                ' beyond the filled ones.
                If i >= (sprDeduct1_Sheet1.RowCount - 1) Then
                    sprDeduct1_Sheet1.RowCount += 1
                End If
                sprDeduct1_Sheet1.Cells(i, 0).Text = jdr1("Section").ToString
                ' Each exempt amount is capped by the value already in cell (10, 4) of the LTCG
                ' sheet; for example, an exemption of 300,000 against 250,000 shows 250,000. IIf
                ' evaluates both operands, so both conversions always run.
                sprDeduct1_Sheet1.Cells(i, 1).Text = IIf(Val(jdr1("ExemptAmount").ToString) > Val(sprLTCG_Sheet1.Cells(10, 4).Value), Val(sprLTCG_Sheet1.Cells(10, 4).Value), jdr1("ExemptAmount").ToString)
                i += 1
            Next
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        End If
        sprLTCG_Sheet1.Cells(14, 4).Value = LTCGBondSale
        sprLTCG_Sheet1.Cells(16, 4).Value = LTCGBondCost
        sprLTCG_Sheet1.Cells(17, 4).Value = LTCGBondImprovement
        sprLTCG_Sheet1.Cells(18, 4).Value = LTCGBondTransfer
        ' Bond exemptions are split into a 54EC total and one total for every other section, which
        ' is labelled 54F. i places 54EC in the first row and the other total directly after it,
        ' or in the first row when there is no 54EC amount.
        Dim ex54 As Double = 0
        Dim ex54ec As Double = 0
        i = 0
        If LTCGBondInvest > 0 Then

            JDR = dtInvest.Select("AssetNo in (" & assetsLTCGBond & ")")
            For Each jdr1 In JDR
                If jdr1("Section").ToString = "54EC" Then
                    ex54ec += Val(jdr1("ExemptAmount").ToString)
                Else
                    ex54 += Val(jdr1("ExemptAmount").ToString)
                End If
            Next

        End If
        ' Zero totals are not written, so a grid with no matching exemption gets no new rows from
        ' this step.
        If ex54ec > 0 Then
            sprDeduct2_Sheet1.Cells(i, 0).Text = "54EC"
            sprDeduct2_Sheet1.Cells(i, 1).Text = ex54ec
            i += 1
        End If
        If ex54 > 0 Then
            sprDeduct2_Sheet1.Cells(i, 0).Text = "54F"
            sprDeduct2_Sheet1.Cells(i, 1).Text = ex54
            i += 1
        End If
        ' SetTotalDeduction runs even when no exemption row was written.
        SetTotalDeduction(sprDeduct2_Sheet1, 21, 4)
        ' The other-assets block writes the larger of its sale and stamp totals, and keeps the
        ' long-term listed sale apart, as on the short-term sheet.
        sprLTCG_Sheet1.Cells(61, 4).Value = LTCGOtherSale
        sprLTCG_Sheet1.Cells(62, 4).Value = LTCGOtherStamp
        sprLTCG_Sheet1.Cells(63, 4).Value = IIf(LTCGOtherSale > LTCGOtherStamp, LTCGOtherSale, LTCGOtherStamp)
        sprLTCG_Sheet1.Cells(64, 4).Value = LTCGOtherListedSale
        sprLTCG_Sheet1.Cells(67, 4).Value = LTCGOtherCost
        sprLTCG_Sheet1.Cells(68, 4).Value = LTCGOtherImprovement
        sprLTCG_Sheet1.Cells(69, 4).Value = LTCGOtherTransfer
        ' The accumulators and the row index are reset so that the other-assets exemptions start
        ' in the first row of sprDeduct6, with the same split into 54EC and other sections.
        ex54 = 0
        ex54ec = 0
        i = 0
        If LTCGOtherInvest > 0 Then
            JDR = dtInvest.Select("AssetNo in (" & assetsLTCGOther & ")")
            For Each jdr1 In JDR
                If jdr1("Section").ToString = "54EC" Then
                    ex54ec += Val(jdr1("ExemptAmount").ToString)
                Else
                    ex54 += Val(jdr1("ExemptAmount").ToString)
                End If
            Next
        End If
        If ex54ec > 0 Then
            sprDeduct6_Sheet1.Cells(i, 0).Text = "54EC"
            sprDeduct6_Sheet1.Cells(i, 1).Text = ex54ec
            i += 1
        End If
        If ex54 > 0 Then
            sprDeduct6_Sheet1.Cells(i, 0).Text = "54F"
            sprDeduct6_Sheet1.Cells(i, 1).Text = ex54
            i += 1
        End If
        SetTotalDeduction(sprDeduct6_Sheet1, 72, 4)
        Dim jdr12 As DataRow
        Dim jdr10 As DataRow
        ' The proviso totals go to different rows and labels of the LTCG sheet depending on
        ' residential status. Their exemption rows go to sprDeduct51 for a non-resident and to
        ' sprDeduct31 otherwise.
        If cboResStatus.Text = "Non-Resident" Then
            sprLTCG_Sheet1.Cells(37, 4).Value = "21ciii"
            sprLTCG_Sheet1.Cells(42, 4).Value = LTCGProvisoSale
            sprLTCG_Sheet1.Cells(45, 4).Value = LTCGProvisoCost
            sprLTCG_Sheet1.Cells(46, 4).Value = LTCGProvisoImprovement
            sprLTCG_Sheet1.Cells(47, 4).Value = LTCGProvisoTransfer
            If LTCGProvisoInvest > 0 Then
                i = 0
                JDR = dtInvest.Select("AssetNo in (" & assetsLTCGProviso & ")")
                For Each jdr12 In JDR
                    sprDeduct51_Sheet1.Cells(i, 0).Text = jdr12("Section").ToString
                    sprDeduct51_Sheet1.Cells(i, 1).Text = jdr12("ExemptAmount").ToString
                    i += 1
                Next
            End If
            SetTotalDeduction(sprDeduct31_Sheet1, 50, 4)
        Else
            sprLTCG_Sheet1.Cells(23, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without"
            ' For residents, the proviso block sits higher in the LTCG sheet and carries a fixed
            ' descriptive label.
            sprLTCG_Sheet1.Cells(24, 4).Value = LTCGProvisoSale
            sprLTCG_Sheet1.Cells(26, 4).Value = LTCGProvisoCost
            sprLTCG_Sheet1.Cells(27, 4).Value = LTCGProvisoImprovement
            sprLTCG_Sheet1.Cells(28, 4).Value = LTCGProvisoTransfer

            If LTCGProvisoInvest > 0 Then
                i = 0
                JDR = dtInvest.Select("AssetNo in (" & assetsLTCGProviso & ")")
                For Each jdr10 In JDR
                    sprDeduct31_Sheet1.Cells(i, 0).Text = jdr10("Section").ToString
                    sprDeduct31_Sheet1.Cells(i, 1).Text = jdr10("ExemptAmount").ToString
                    i += 1
                Next
            End If
            SetTotalDeduction(sprDeduct31_Sheet1, 31, 4)
        End If

        'Set Off CG carry forwarded
        strsql = "select STCG10,STCG30,STCG,LTCG10,LTCG20 from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
        ' Up to five installment rows fill columns 1 to 5 of the set-off grid, one column per
        ' installment in InstallmentNo order. Extra rows are ignored, and negative amounts show as
        ' 0, so an STCG10 of -2,000 appears as 0.
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        Dim k As Short = 1
        For j = 0 To dt.Rows.Count - 1
            If k >= 6 Then Exit For
            sprSetOffCY17_Sheet1.Cells(0, k).Text = IIf(Val(dt.Rows(j)("STCG10").ToString) < 0, 0, Val(dt.Rows(j)("STCG10").ToString))
            sprSetOffCY17_Sheet1.Cells(1, k).Text = IIf(Val(dt.Rows(j)("STCG30").ToString) < 0, 0, Val(dt.Rows(j)("STCG30").ToString))
            sprSetOffCY17_Sheet1.Cells(2, k).Text = IIf(Val(dt.Rows(j)("STCG").ToString) < 0, 0, Val(dt.Rows(j)("STCG").ToString))
            sprSetOffCY17_Sheet1.Cells(3, k).Text = IIf(Val(dt.Rows(j)("LTCG10").ToString) < 0, 0, Val(dt.Rows(j)("LTCG10").ToString))
            sprSetOffCY17_Sheet1.Cells(4, k).Text = IIf(Val(dt.Rows(j)("LTCG20").ToString) < 0, 0, Val(dt.Rows(j)("LTCG20").ToString))
            k += 1
        Next


        ' One counter per section grid, each starting at 0. Every investment row is placed only in
        ' the grid whose Section matches exactly, and rows with any other section code appear in
        ' none of them.
        Dim m1, m2, m3, m4, m5, m6, m7 As Integer
        For i = 0 To dtInvest.Rows.Count - 1
            'Exemp u/s 54
            If dtInvest.Rows(i)("Section").ToString = "54" Then
                ' The 54 grid grows when its next row index reaches the last row, as in the
                ' exemption lists above.
                If m1 >= (sprCGDeduction54_Sheet1.RowCount - 1) Then
                    sprCGDeduction54_Sheet1.RowCount += 1
                End If
                sprCGDeduction54_Sheet1.Cells(m1, 0).Text = dtInvest.Rows(i)("SaleDate").ToString
                sprCGDeduction54_Sheet1.Cells(m1, 4).Text = dtInvest.Rows(i)("ExemptAmount").ToString
                ' For sections 54, 54B, 54F and 54GB, the invested amount goes to one column when
                ' it went into the Capital Gain Account Scheme and to another column otherwise.
                ' The 54EC, 54EE and 115F grids have a single amount column.
                If dtInvest.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54_Sheet1.Cells(m1, 3).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54_Sheet1.Cells(m1, 1).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54_Sheet1.Cells(m1, 2).Text = dtInvest.Rows(i)("InvestmentDate").ToString
                m1 += 1
            End If
            'Exemp u/s 54B
            If dtInvest.Rows(i)("Section").ToString = "54B" Then
                If Not (sprCGDeduction54B_Sheet1.RowCount - 1 < m2) Then
                    sprCGDeduction54B_Sheet1.RowCount += 1
                End If
                sprCGDeduction54B_Sheet1.Cells(m2, 0).Text = dtInvest.Rows(i)("SaleDate").ToString
                sprCGDeduction54B_Sheet1.Cells(m2, 4).Text = dtInvest.Rows(i)("ExemptAmount").ToString
                If dtInvest.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54B_Sheet1.Cells(m2, 3).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54B_Sheet1.Cells(m2, 1).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54B_Sheet1.Cells(m2, 2).Text = dtInvest.Rows(i)("InvestmentDate").ToString
                m2 += 1
            End If
            'Exemp u/s 54EC
            If dtInvest.Rows(i)("Section").ToString = "54EC" Then
                If Not (sprCGDeduction54EC_Sheet1.RowCount - 1 < m3) Then
                    sprCGDeduction54EC_Sheet1.RowCount += 1
                End If
                sprCGDeduction54EC_Sheet1.Cells(m3, 0).Text = dtInvest.Rows(i)("SaleDate").ToString
                ' In the single-amount grids, the exempt amount sits in column 3 instead of column
                ' 4.
                sprCGDeduction54EC_Sheet1.Cells(m3, 3).Text = dtInvest.Rows(i)("ExemptAmount").ToString
                sprCGDeduction54EC_Sheet1.Cells(m3, 1).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                sprCGDeduction54EC_Sheet1.Cells(m3, 2).Text = dtInvest.Rows(i)("InvestmentDate").ToString
                m3 += 1
            End If

            'Exemp u/s 54EE
            If dtInvest.Rows(i)("Section").ToString = "54EE" Then
                If Not (sprCGDeduction54EE_Sheet1.RowCount - 1 < m4) Then
                    sprCGDeduction54EE_Sheet1.RowCount += 1
                End If
                sprCGDeduction54EE_Sheet1.Cells(m4, 0).Text = dtInvest.Rows(i)("SaleDate").ToString
                sprCGDeduction54EE_Sheet1.Cells(m4, 3).Text = dtInvest.Rows(i)("ExemptAmount").ToString
                sprCGDeduction54EE_Sheet1.Cells(m4, 1).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                sprCGDeduction54EE_Sheet1.Cells(m4, 2).Text = dtInvest.Rows(i)("InvestmentDate").ToString
                m4 += 1
            End If

            'Exemp u/s 54F
            If dtInvest.Rows(i)("Section").ToString = "54F" Then
                If Not (sprCGDeduction54F_Sheet1.RowCount - 1 < m5) Then
                    sprCGDeduction54F_Sheet1.RowCount += 1
                End If
                sprCGDeduction54F_Sheet1.Cells(m5, 0).Text = dtInvest.Rows(i)("SaleDate").ToString
                sprCGDeduction54F_Sheet1.Cells(m5, 4).Text = dtInvest.Rows(i)("ExemptAmount").ToString
                If dtInvest.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54F_Sheet1.Cells(m5, 3).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54F_Sheet1.Cells(m5, 1).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54F_Sheet1.Cells(m5, 2).Text = dtInvest.Rows(i)("InvestmentDate").ToString
                m5 += 1
            End If

            'Exemp u/s 54GB
            If dtInvest.Rows(i)("Section").ToString = "54GB" Then
                If Not (sprCGDeduction54GB_Sheet1.RowCount - 1 < m6) Then
                    sprCGDeduction54GB_Sheet1.RowCount += 1
                End If
                sprCGDeduction54GB_Sheet1.Cells(m6, 0).Text = dtInvest.Rows(i)("SaleDate").ToString
                ' The 54GB grid uses a wider layout, with the sale date in column 0 and the
                ' invested, date and exempt values in columns 4 to 7.
                sprCGDeduction54GB_Sheet1.Cells(m6, 7).Text = dtInvest.Rows(i)("ExemptAmount").ToString
                If dtInvest.Rows(i)("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54GB_Sheet1.Cells(m6, 6).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54GB_Sheet1.Cells(m6, 4).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                End If
                sprCGDeduction54GB_Sheet1.Cells(m6, 5).Text = dtInvest.Rows(i)("InvestmentDate").ToString
                m6 += 1
            End If

            'Exemp u/s 115F
            If dtInvest.Rows(i)("Section").ToString = "115F" Then
                If Not (sprCGDeduction115F_Sheet1.RowCount - 1 < m7) Then
                    sprCGDeduction115F_Sheet1.RowCount += 1
                End If
                sprCGDeduction115F_Sheet1.Cells(m7, 0).Text = dtInvest.Rows(i)("SaleDate").ToString
                sprCGDeduction115F_Sheet1.Cells(m7, 3).Text = dtInvest.Rows(i)("ExemptAmount").ToString
                sprCGDeduction115F_Sheet1.Cells(m7, 1).Text = Val(dtInvest.Rows(i)("InvestmentAmount").ToString)
                sprCGDeduction115F_Sheet1.Cells(m7, 2).Text = dtInvest.Rows(i)("InvestmentDate").ToString
                m7 += 1
            End If
        Next
        ' Each grid's Change handler is run directly with Nothing arguments after all investment
        ' rows are written, so it sees the complete set of rows.
        sprCGDeduction54_Change(Nothing, Nothing)
        sprCGDeduction54B_Change(Nothing, Nothing)
        sprCGDeduction54EC_Change(Nothing, Nothing)
        sprCGDeduction54EE_Change(Nothing, Nothing)
        sprCGDeduction54GB_Change(Nothing, Nothing)
        sprCGDeduction115F_Change(Nothing, Nothing)
        sprCGDeduction54F_Change(Nothing, Nothing)
        dt = New DataTable
        ' CGDeemed rows are split by ClaimedFrom; any value other than LTCG or STCG is ignored.
        strsql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        Dim deemedcapital, deemedOtherthan54 As Double
        Dim ct As Short
        Dim sht As Short
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("ClaimedFrom") = "LTCG" Then
                ' Long-term rows whose DeductionClaimed is one of four codes are listed in
                ' sprDeduct7, and btnLTCG7_Click runs after every listed row. All other long-term
                ' rows add their DeemedCapitalGain to deemedcapital.
                If dt.Rows(i)("DeductionClaimed").ToString = "544" Or dt.Rows(i)("DeductionClaimed").ToString = "54B" Or dt.Rows(i)("DeductionClaimed").ToString = "54F" Or dt.Rows(i)("DeductionClaimed").ToString = "54GB" Then
                    If ct >= (sprDeduct7_Sheet1.RowCount - 1) Then
                        sprDeduct7_Sheet1.RowCount += 1
                    End If
                    ' ct and sht are Short counters starting at 0, one for each target grid.
                    sprDeduct7_Sheet1.Cells(ct, 0).Text = dt.Rows(i)("PreviousYear").ToString
                    sprDeduct7_Sheet1.Cells(ct, 1).Text = dt.Rows(i)("DeductionClaimed").ToString
                    sprDeduct7_Sheet1.Cells(ct, 2).Text = dt.Rows(i)("Year").ToString
                    sprDeduct7_Sheet1.Cells(ct, 3).Text = dt.Rows(i)("AmountUtilized").ToString
                    sprDeduct7_Sheet1.Cells(ct, 4).Text = dt.Rows(i)("DeemedCapitalGain").ToString
                    ct += 1
                    btnLTCG7_Click(Nothing, Nothing)
                Else
                    deemedcapital += dt.Rows(i)("DeemedCapitalGain").ToString
                End If
            ElseIf dt.Rows(i)("ClaimedFrom") = "STCG" Then
                ' Short-term rows claimed under 54B are listed in sprSTCG1. Every other short-term
                ' row adds its DeemedCapitalGain, read through Val so that blanks count as 0, to
                ' deemedOtherthan54.
                If dt.Rows(i)("DeductionClaimed").ToString = "54B" Then
                    If sht >= (sprDeduct7_Sheet1.RowCount - 1) Then
                        sprSTCG1_Sheet1.RowCount += 1
                    End If
                    sprSTCG1_Sheet1.Cells(sht, 0).Text = dt.Rows(i)("PreviousYear").ToString
                    sprSTCG1_Sheet1.Cells(sht, 1).Text = dt.Rows(i)("DeductionClaimed").ToString
                    sprSTCG1_Sheet1.Cells(sht, 2).Text = dt.Rows(i)("Year").ToString
                    sprSTCG1_Sheet1.Cells(sht, 3).Text = dt.Rows(i)("AmountUtilized").ToString
                    sprSTCG1_Sheet1.Cells(sht, 4).Text = dt.Rows(i)("DeemedCapitalGain").ToString
                    sht += 1
                Else
                    deemedOtherthan54 += Val(dt.Rows(i)("DeemedCapitalGain").ToString)
                End If
            End If
        Next
        ' Both deemed totals are written once after the loop, so 0 is shown when no row fed them.
        sprLTCG_Sheet1.Cells(76, 4).Value = deemedcapital
        sprSTCG_Sheet1.Cells(58, 4).Value = deemedOtherthan54
exit_Renamed:
        Exit Sub
' The handler reports the error, logs it with the method's label, and then leaves through
' exit_Renamed without retrying.
err_Renamed:
        ClsError.ReportErrors()
        ClsError.LogError("ITeR - FillScheduleCG")
        Resume exit_Renamed
    End Sub

End Class
