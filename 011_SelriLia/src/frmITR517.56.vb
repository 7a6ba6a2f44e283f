' Builds the capital-gains schedule of this form from the database and writes it into the STCG,
' LTCG, deduction, set-off and installment spread grids, and adds a helper that writes a message
' into the error-report grid. FillScheduleCG reads the capitalGain rows for the current assessee
' and assessment year and sorts each row into one bucket by gain type, asset type and rate. It
' writes the bucket totals into fixed cells, then fills exemptions from CGInvestment and deemed
' gains from CGDeemed. After that it calls CalculateTotalCG and lays out the installment breakup,
' so the totals routine sees the figures already in the cells.
Imports CrystalDecisions.CrystalReports.Engine
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

#Region "ErrorReport Saved code"
    ''' <summary>
    ''' Writes strText into column 0 of row IntRowNum. The sheet is not grown while it has fewer
    ''' than 50 rows, so callers below that size must pass a row that already exists.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        'Write Error Report to Grid
        Dim intRow As Integer
        ' Once the sheet has 50 or more rows, each call adds exactly one row, whatever IntRowNum
        ' is.
        If sprErrorReport_Sheet1.RowCount < 50 Then
        Else
            intRow = sprErrorReport_Sheet1.RowCount
            sprErrorReport_Sheet1.RowCount = intRow + 1
        End If
        sprErrorReport_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub
#End Region

#Region "FillScheduleCG"
    ''' <summary>
    ''' Reads the assessee's capital-gain rows for strAY and sums them into short-term buckets (111A
    ''' at 15%, property "28", depreciable, other "20") and long-term buckets (property "LT28",
    ''' "LT20", "LT111A", slump sale). It then fills fixed cells of the schedule grids. The cell
    ''' rows written here are the layout the totals routine and the grids expect, so moving a value
    ''' to another row changes what is totalled.
    ''' </summary>
    Private Sub FillScheduleCG()
        ' Any runtime error jumps to ERR1, which reports and logs it and leaves the method. Cells
        ' written before the error keep their values.
        On Error GoTo ERR1
        Dim dt As New DataTable
        Dim ExemptionUS54F As Double = 0
        Dim dcnumeric As Double = 0
        Dim AssetType As String = ""
        Dim CapitalGainType As String = ""
        Dim ShareOfAsset As Double = 0
        Dim CapitalGainShares As Double = 0
        Dim SalePrice As Double = 0
        Dim ValuationForStamp As Double = 0
        Dim PurchasePrice As Double = 0
        Dim IndexCast As Double = 0
        Dim TotalImprovement As Double
        Dim TransferExpensesCost As Double = 0
        Dim TotalDeductionCG As Double = 0
        Dim TotalInvestmentCost As Double = 0
        Dim SalePriceSlump As Double = 0
        Dim PurchasePriceSlump As Double = 0
        Dim TaxRate As String = 0
        ' The bucket totals declared from here on are summed over every row and are set to zero
        ' only once, before the loop.
        Dim SalePrice111A As Double
        Dim ValuationForStamp111A As Double = 0
        Dim PurchasePrice111A As Double = 0
        Dim TotalImprovement111A As Double = 0
        Dim TransferExpences111A As Double = 0
        Dim SalePrice28 As Double
        Dim ValuationForStamp28 As Double
        Dim IndexedCost28 As Double = 0
        Dim PurchasePrice28 As Double = 0
        Dim TotalImprovement28 As Double = 0
        Dim TransferExpences28 As Double = 0
        Dim TotalInvestment28 As Double = 0
        Dim TotalValueOfInvestments28 As String = ""
        Dim SalePrice20 As Double
        Dim ValuationForStamp20 As Double
        Dim IndexedCost20 As Double = 0
        Dim PurchasePrice20 As Double = 0
        Dim TotalImprovement20 As Double = 0
        Dim TransferExpences20 As Double = 0
        Dim TotalInvestment20 As Double = 0
        Dim TotalValueOfInvestments20 As String = ""
        Dim SalePriceLT111A As Double
        Dim ValuationForStampLT111A As Double
        Dim IndexedCostLT111A As Double = 0
        Dim PurchasePriceLT111A As Double = 0
        Dim TotalImprovementLT111A As Double = 0
        Dim TransferExpencesLT111A As Double = 0
        Dim TotalInvestmentLT111A As Double = 0
        Dim TotalValueOfInvestmentsLT111A As String = ""
        Dim SalePriceLT28 As Double
        Dim ValuationForStampLT28 As Double
        Dim PurchasePriceLT28 As Double = 0
        Dim IndexedCostLT28 As Double = 0
        Dim TotalImprovementLT28 As Double = 0
        Dim TransferExpencesLT28 As Double = 0
        Dim TotalInvestmentLT28 As Double = 0
        Dim TotalValueOfInvestmentsLT28 As String = ""
        Dim SalePriceLT20 As Double
        Dim ValuationForStampLT20 As Double
        Dim PurchasePriceLT20 As Double = 0
        Dim IndexedCostLT20 As Double = 0
        Dim TotalImprovementLT20 As Double = 0
        Dim TransferExpencesLT20 As Double = 0
        Dim TotalInvestmentLT20 As Double = 0
        Dim TotalValueOfInvestmentsLT20 As String = ""
        ' The assessee number and strAY select the rows. Only rows for this assessee and year take
        ' part in the totals.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        Dim i As Integer
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Per-row amounts are cleared so that a value from the previous row cannot leak
                ' into this row's bucket.
                ShareOfAsset = 0
                CapitalGainShares = 0
                SalePrice = 0
                TotalImprovement = 0
                ValuationForStamp = 0
                TransferExpensesCost = 0
                TotalInvestmentCost = 0
                AssetType = dt.Rows(i).Item("AssetType")
                ShareOfAsset = dt.Rows(i).Item("ShareOfAsset").ToString
                CapitalGainShares = dt.Rows(i).Item("CapitalGainShares").ToString
                ' TaxRate is a String that holds the Val result, so the later "TaxRate = 15" test
                ' compares it to 15 as a number.
                TaxRate = Val(dt.Rows(i).Item("TaxRate").ToString)
                ' A positive ShareOfAsset scales each amount to the assessee's share before
                ' rounding. For example, share 0.5 with sale 800 and valuation 1000 gives 400 and
                ' 500. The valuation stays 500 because it is above the sale price.
                If ShareOfAsset > 0 Then
                    SalePrice = Math.Round(Val(dt.Rows(i).Item("SalePrice").ToString) * ShareOfAsset)
                    ValuationForStamp = Val(Math.Round(Val(dt.Rows(i).Item("ValuationForStamp").ToString) * ShareOfAsset))
                    ' A stored valuation of -1 is read as "no valuation". After scaling it can
                    ' also round to zero. Either way, the next line then raises it to the sale
                    ' price.
                    If ValuationForStamp = -1 Then ValuationForStamp = 0
                    ' In the shared-asset branch the valuation is never below the sale price. The
                    ' branch without a share keeps the raw valuation. The sheets later take the
                    ' larger of the two for the property buckets in any case.
                    If ValuationForStamp <= SalePrice Then ValuationForStamp = SalePrice
                    PurchasePrice = Val(Math.Round(Val(dt.Rows(i).Item("PurchasePrice").ToString) * ShareOfAsset))
                    IndexCast = Val(Math.Round(Val(dt.Rows(i).Item("IndexCast").ToString) * ShareOfAsset))
                    TransferExpensesCost = Val(Math.Round(Val(dt.Rows(i).Item("TransferExpences").ToString) * ShareOfAsset))
                Else
                    ' With no positive share, amounts are used whole. TransferExpences is also
                    ' left unrounded here.
                    SalePrice = Math.Round(Val(dt.Rows(i).Item("SalePrice").ToString))
                    ValuationForStamp = Math.Round(Val(dt.Rows(i).Item("ValuationForStamp").ToString))
                    If ValuationForStamp = -1 Then ValuationForStamp = 0
                    PurchasePrice = Math.Round(Val(dt.Rows(i).Item("PurchasePrice").ToString))
                    IndexCast = Math.Round(Val(dt.Rows(i).Item("IndexCast").ToString))
                    TransferExpensesCost = Val(dt.Rows(i).Item("TransferExpences").ToString)
                End If

                If ShareOfAsset > 0 Then
                    TotalImprovement = Math.Round(Val(dt.Rows(i).Item("TotalImprovement").ToString) * ShareOfAsset)
                Else
                    TotalImprovement = Math.Round(Val(dt.Rows(i).Item("TotalImprovement").ToString))
                End If

                If ShareOfAsset > 0 Then
                    TotalInvestmentCost = Math.Round(Val(dt.Rows(i).Item("TotalInvestment").ToString) * ShareOfAsset)
                Else
                    TotalInvestmentCost = Math.Round(Val(dt.Rows(i).Item("TotalInvestment").ToString))
                End If

                ' Rows with an empty AssetType are counted in no bucket.
                If AssetType <> "" Then
                    CapitalGainType = Trim(dt.Rows(i).Item("CGType").ToString)

                    ' Only a CGType of exactly "STCG" after trimming is short term. Any other
                    ' value, including an empty one, goes to the long-term branches below.
                    If CapitalGainType = "STCG" Then
                        If AssetType = "Depreciable Asset" Then
                            If ShareOfAsset > 0 Then
                                ' Depreciable assets add their precomputed CapitalGainShares, not
                                ' the sale and cost figures. Both branches of the share test do
                                ' the same thing.
                                dcnumeric = dcnumeric + Math.Round(CapitalGainShares)
                            Else
                                dcnumeric = dcnumeric + Math.Round(CapitalGainShares)
                            End If
                        ElseIf (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "STCG111A@15 Manually" Or AssetType = "STCG111A@15 (Specify)" Or AssetType = "STCG111A @ 15% (Specify)" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund" Or AssetType = "Units of Debts Oriented Mutual Fund") And TaxRate = 15 Then
                            SalePrice111A = SalePrice111A + SalePrice
                            PurchasePrice111A = PurchasePrice111A + PurchasePrice
                            TotalImprovement111A = TotalImprovement111A + TotalImprovement
                            TransferExpences111A = TransferExpences111A + TransferExpensesCost
                        ElseIf AssetType = "Agricultural Land" OrElse AssetType = "Residential Property" OrElse AssetType = "Land" OrElse AssetType = "Plot" OrElse AssetType = "Shop" OrElse AssetType = "Building" Then
                            SalePrice28 = SalePrice28 + SalePrice
                            ValuationForStamp28 = ValuationForStamp28 + ValuationForStamp
                            PurchasePrice28 = PurchasePrice28 + PurchasePrice
                            TotalImprovement28 = TotalImprovement28 + TotalImprovement
                            TransferExpences28 = TransferExpences28 + TransferExpensesCost
                            TotalInvestment28 = TotalInvestment28 + TotalInvestmentCost
                            ' The 1-based position of each row with an investment is collected as
                            ' "1,3,...". It is used later in an "AssetNo in (...)" filter to pick
                            ' the matching CGInvestment rows.
                            If TotalInvestmentCost > 0 Then
                                If TotalValueOfInvestments28 = "" Then
                                    TotalValueOfInvestments28 = (i + 1).ToString
                                Else
                                    TotalValueOfInvestments28 = Trim(TotalValueOfInvestments28.ToString) + "," + (i + 1).ToString
                                End If
                            End If
                        Else
                            ' Any other short-term asset, including listed types not at 15%, is
                            ' summed here. Its position list is built by always putting a comma
                            ' before each number.
                            SalePrice20 = SalePrice20 + SalePrice
                            ValuationForStamp20 = ValuationForStamp20 + ValuationForStamp
                            PurchasePrice20 = PurchasePrice20 + PurchasePrice
                            TotalImprovement20 = TotalImprovement20 + TotalImprovement
                            TransferExpences20 = TransferExpences20 + TransferExpensesCost
                            TotalInvestment20 = TotalInvestment20 + TotalInvestmentCost
                            If TotalInvestmentCost > 0 Then
                                TotalValueOfInvestments20 = Trim(TotalValueOfInvestments20.ToString) + "," + (i + 1).ToString
                            End If
                        End If
                        'Long_Term_Capital_Gain
                    Else
                        ' Indexation applies only when both IndexCastRate and TaxRate are
                        ' non-zero. Property then goes to LT28 and every other type to LT20, both
                        ' using the indexed cost IndexCast.
                        If Not (Val(dt.Rows(i).Item("IndexCastRate").ToString) = 0) And Not (Val(dt.Rows(i).Item("TaxRate").ToString) = 0) Then
                            If AssetType = "Agricultural Land" OrElse AssetType = "Residential Property" OrElse AssetType = "Land" OrElse AssetType = "Plot" OrElse AssetType = "Shop" OrElse AssetType = "Building" Then
                                SalePriceLT28 = SalePriceLT28 + SalePrice
                                ValuationForStampLT28 = ValuationForStampLT28 + ValuationForStamp
                                IndexedCostLT28 = IndexedCostLT28 + IndexCast
                                TotalImprovementLT28 = TotalImprovementLT28 + TotalImprovement
                                TransferExpencesLT28 = TransferExpencesLT28 + TransferExpensesCost
                                TotalInvestmentLT28 = TotalInvestmentLT28 + TotalInvestmentCost
                                If TotalInvestmentCost > 0 Then
                                    If TotalValueOfInvestmentsLT28 = "" Then
                                        TotalValueOfInvestmentsLT28 = (i + 1).ToString
                                    Else
                                        TotalValueOfInvestmentsLT28 = Trim(TotalValueOfInvestmentsLT28.ToString) + "," + (i + 1).ToString
                                    End If
                                End If
                            Else
                                SalePriceLT20 = SalePriceLT20 + SalePrice
                                ValuationForStampLT20 = ValuationForStampLT20 + ValuationForStamp
                                IndexedCostLT20 = IndexedCostLT20 + IndexCast
                                TotalImprovementLT20 = TotalImprovementLT20 + TotalImprovement
                                TransferExpencesLT20 = TransferExpencesLT20 + TransferExpensesCost
                                TotalInvestmentLT20 = TotalInvestmentLT20 + TotalInvestmentCost
                                If TotalInvestmentCost > 0 Then
                                    If TotalValueOfInvestmentsLT20 = "" Then
                                        TotalValueOfInvestmentsLT20 = (i + 1).ToString
                                    Else
                                        TotalValueOfInvestmentsLT20 = Trim(TotalValueOfInvestmentsLT20.ToString) + "," + (i + 1).ToString
                                    End If
                                End If
                            End If
                        Else
                            ' Without indexation, the manual 20% types go to LT20, but the plain
                            ' purchase price is summed into the indexed-cost total in place of
                            ' IndexCast.
                            If AssetType = "LTCG@20 Manually" Or AssetType = "LTCG@20 (Specify)" Or AssetType = "LTCG @ 20% (Specify)" Then
                                SalePriceLT20 = SalePriceLT20 + SalePrice
                                ValuationForStampLT20 = ValuationForStampLT20 + ValuationForStamp
                                IndexedCostLT20 = IndexedCostLT20 + PurchasePrice
                                TotalImprovementLT20 = TotalImprovementLT20 + TotalImprovement
                                TransferExpencesLT20 = TransferExpencesLT20 + TransferExpensesCost
                                TotalInvestmentLT20 = TotalInvestmentLT20 + TotalInvestmentCost
                                If TotalInvestmentCost > 0 Then
                                    If TotalValueOfInvestmentsLT20 = "" Then
                                        TotalValueOfInvestmentsLT20 = (i + 1).ToString
                                    Else
                                        TotalValueOfInvestmentsLT20 = Trim(TotalValueOfInvestmentsLT20.ToString) + "," + (i + 1).ToString
                                    End If
                                End If
                            ElseIf (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund" Or AssetType = "Units of Debts Oriented Mutual Fund") And Not (Math.Round(Val(dt.Rows(i).Item("ValuationForStamp").ToString)) = 0) Then
                                Continue For
                            ElseIf (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund") And Math.Round(Val(dt.Rows(i).Item("ValuationForStamp").ToString)) = 0 Then
                                SalePriceLT20 = SalePriceLT20 + SalePrice
                                ValuationForStampLT20 = ValuationForStampLT20 + ValuationForStamp
                                IndexedCostLT20 = IndexedCostLT20 + PurchasePrice
                                TotalImprovementLT20 = TotalImprovementLT20 + TotalImprovement
                                TransferExpencesLT20 = TransferExpencesLT20 + TransferExpensesCost
                                TotalInvestmentLT20 = TotalInvestmentLT20 + TotalInvestmentCost
                                If TotalInvestmentCost > 0 Then
                                    If TotalValueOfInvestmentsLT20 = "" Then
                                        TotalValueOfInvestmentsLT20 = (i + 1).ToString
                                    Else
                                        TotalValueOfInvestmentsLT20 = Trim(TotalValueOfInvestmentsLT20.ToString) + "," + (i + 1).ToString
                                    End If
                                End If
                            Else
                                ' "Slump Sale" keeps only its sale and purchase totals. Every
                                ' other remaining long-term row, such as a zero-valuation debt
                                ' fund, is summed into LT111A.
                                If AssetType = "Slump Sale" Then
                                    SalePriceSlump = SalePriceSlump + SalePrice
                                    PurchasePriceSlump = PurchasePriceSlump + PurchasePrice
                                Else
                                    SalePriceLT111A = SalePriceLT111A + SalePrice
                                    ValuationForStampLT111A = ValuationForStampLT111A + ValuationForStamp
                                    PurchasePriceLT111A = PurchasePriceLT111A + PurchasePrice
                                    TotalImprovementLT111A = TotalImprovementLT111A + TotalImprovement
                                    TransferExpencesLT111A = TransferExpencesLT111A + TransferExpensesCost
                                    TotalInvestmentLT111A = TotalInvestmentLT111A + TotalInvestmentCost
                                    If TotalInvestmentCost > 0 Then
                                        If TotalValueOfInvestmentsLT111A = "" Then
                                            TotalValueOfInvestmentsLT111A = (i + 1).ToString
                                        Else
                                            TotalValueOfInvestmentsLT111A = Trim(TotalValueOfInvestmentsLT111A.ToString) + "," + (i + 1).ToString
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If
        Dim dt1 As New DataTable
        ' The short-term "28" figures go to column 4 of fixed rows. Row 4 holds the larger of the
        ' sale price and the stamp valuation.
        sprSTCG_Sheet1.Cells(2, 4).Value = SalePrice28
        sprSTCG_Sheet1.Cells(3, 4).Value = ValuationForStamp28
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(SalePrice28 > ValuationForStamp28, SalePrice28, ValuationForStamp28)
        sprSTCG_Sheet1.Cells(6, 4).Value = PurchasePrice28
        sprSTCG_Sheet1.Cells(7, 4).Value = TotalImprovement28
        sprSTCG_Sheet1.Cells(8, 4).Value = TransferExpences28
        sprSTCG_Sheet1.Cells(11, 4).Value = TotalInvestment28
        ' The matching investment rows are listed only when both the short-term and the long-term
        ' property investment totals are positive.
        If TotalInvestment28 > 0 Then
            strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' "
            dt1 = Connect.GetTable(strsql)
            If TotalInvestmentLT28 > 0 Then
                i = 0
                ' The filter depends on the position list built in the loop. That list is
                ' non-empty whenever TotalInvestment28 is positive, so the "in ()" filter gets at
                ' least one value.
                For Each dr1 As DataRow In dt1.Select("AssetNo in (" & TotalValueOfInvestments28 & ")")
                    sprSTCG1_Sheet1.Cells(i, 0).Text = dr1("Section").ToString
                    sprSTCG1_Sheet1.Cells(i, 1).Text = dr1("ExemptAmount").ToString
                    i = i + 1
                Next
            End If
        End If
        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        sprSTCG_Sheet1.Cells(17, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(18, 4).Value = SalePrice111A
        sprSTCG_Sheet1.Cells(20, 4).Value = PurchasePrice111A
        sprSTCG_Sheet1.Cells(21, 4).Value = TotalImprovement111A
        sprSTCG_Sheet1.Cells(22, 4).Value = TransferExpences111A
        sprSTCG_Sheet1.Cells(42, 4).Value = SalePrice20
        sprSTCG_Sheet1.Cells(44, 4).Value = PurchasePrice20
        sprSTCG_Sheet1.Cells(45, 4).Value = TotalImprovement20
        sprSTCG_Sheet1.Cells(46, 4).Value = TransferExpences20
        sprSTCG_Sheet1.Cells(51, 4).Value = 0
        sprSTCG_Sheet1.Cells(50, 4).Value = dcnumeric

        ' The long-term property figures mirror the short-term layout. Row 6 takes the summed
        ' indexed cost.
        sprLTCG_Sheet1.Cells(2, 4).Value = SalePriceLT28
        sprLTCG_Sheet1.Cells(3, 4).Value = ValuationForStampLT28
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(SalePriceLT28 > ValuationForStampLT28, SalePriceLT28, ValuationForStampLT28)
        sprLTCG_Sheet1.Cells(6, 4).Value = IndexedCostLT28
        sprLTCG_Sheet1.Cells(7, 4).Value = TotalImprovementLT28
        sprLTCG_Sheet1.Cells(8, 4).Value = TransferExpencesLT28
        If TotalInvestmentLT28 > 0 Then
            sprDeduct1_Sheet1.Cells(0, 1).Text = TotalInvestmentLT28
        End If
        ' The investment table is reloaded here in all cases. It is used again for the LT20 and
        ' LT111A exemptions and for the full deduction grid near the end.
        strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt1 = Connect.GetTable(strsql)
        If TotalInvestmentLT28 > 0 Then
            i = 0
            ' The deduction sheet gains a row whenever the next investment would go past its last
            ' row.
            For Each dr1 As DataRow In dt1.Select("AssetNo in (" & TotalValueOfInvestmentsLT28 & ")")
                If i >= sprDeduct1_Sheet1.RowCount Then
                    sprDeduct1_Sheet1.RowCount += 1
                End If
                sprDeduct1_Sheet1.Cells(i, 0).Text = dr1("Section").ToString
                sprDeduct1_Sheet1.Cells(i, 1).Text = dr1("ExemptAmount").ToString
                i = i + 1
            Next
        End If
        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        sprLTCG_Sheet1.Cells(14, 4).Value = SalePriceSlump
        sprLTCG_Sheet1.Cells(56, 4).Value = SalePriceLT20

        sprLTCG_Sheet1.Cells(58, 4).Value = IndexedCostLT20
        sprLTCG_Sheet1.Cells(59, 4).Value = TotalImprovementLT20
        sprLTCG_Sheet1.Cells(60, 4).Value = TransferExpencesLT20

        Dim ExemptionUS54 As Double
        Dim ExemptionUS54EC As Double
        ExemptionUS54 = 0
        ExemptionUS54EC = 0
        ' LT20 exemptions are split by section. "54EC" rows are summed apart from the rest, and
        ' every other section is summed together and shown as "54F".
        If TotalInvestmentLT20 > 0 Then
            For Each dr1 As DataRow In dt1.Select("AssetNo in (" & TotalValueOfInvestmentsLT20 & ")")
                If IIf(IsDBNull(dr1("Section").ToString), "", dr1("Section").ToString) = "54EC" Then
                    ExemptionUS54EC = ExemptionUS54EC + IIf(IsDBNull(dr1("ExemptAmount").ToString), 0, dr1("ExemptAmount").ToString)
                Else
                    ExemptionUS54 = ExemptionUS54 + IIf(IsDBNull(dr1("ExemptAmount").ToString), 0, dr1("ExemptAmount").ToString)
                End If
            Next
        End If
        i = 0
        ' Only non-zero sections get a row. A row is written only for the sections present,
        ' starting at row 0.
        If ExemptionUS54EC > 0 Then
            sprDeduct2_Sheet1.Cells(i, 0).Text = "54EC"
            sprDeduct2_Sheet1.Cells(i, 1).Text = ExemptionUS54EC
            i = i + 1
        End If
        If ExemptionUS54 > 0 Then
            sprDeduct2_Sheet1.Cells(i, 0).Text = "54F"
            sprDeduct2_Sheet1.Cells(i, 1).Text = ExemptionUS54
            i = i + 1
        End If
        TotalLTCGDetails(sprDeduct2_Sheet1, 63, 4)
        ExemptionUS54F = 0
        sprLTCG_Sheet1.Cells(30, 4).Value = SalePriceLT111A

        sprLTCG_Sheet1.Cells(32, 4).Value = PurchasePriceLT111A
        sprLTCG_Sheet1.Cells(33, 4).Value = TotalImprovementLT111A
        sprLTCG_Sheet1.Cells(34, 4).Value = TransferExpencesLT111A

        ' All exemption amounts linked to LT111A assets are summed without regard to section. Val
        ' turns a blank or non-numeric amount into 0.
        If TotalInvestmentLT111A > 0 Then
            i = 0
            For Each dr1 As DataRow In dt1.Select("AssetNo in (" & TotalValueOfInvestmentsLT111A & ")")
                ExemptionUS54F = ExemptionUS54F + Val(dr1("ExemptAmount").ToString)
            Next
        End If
        sprLTCG_Sheet1.Cells(37, 4).Value = ExemptionUS54F
        sprLTCG_Sheet1.Cells(66, 4).Value = 0
        sprLTCG_Sheet1.Cells(69, 4).Value = 0
        Dim dt2 As New DataTable
        ' Deemed gains are read for the same assessee and year. Rows claimed from "LTCG" are
        ' listed, and rows claimed from "STCG" are summed into one cell.
        strsql = "Select DeductionClaimed,ClaimedFrom,DeemedCapitalGain from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt2 = Connect.GetTable(strsql)
        Dim DeemedtmpSTCG As Double = 0
        If dt2.Rows.Count > 0 Then
            For i = 0 To dt2.Rows.Count - 1
                If dt2.Rows(i).Item("ClaimedFrom") = "LTCG" Then
                    ' The grid row is the row's index in the result, so STCG rows between LTCG
                    ' rows leave blank rows in this grid.
                    sprDeduct8_Sheet1.Cells(i, 0).Text = dt2.Rows(i).Item("DeductionClaimed").ToString
                    sprDeduct8_Sheet1.Cells(i, 1).Text = dt2.Rows(i).Item("DeemedCapitalGain").ToString
                ElseIf dt2.Rows(i).Item("ClaimedFrom") = "STCG" Then
                    DeemedtmpSTCG = DeemedtmpSTCG + dt2.Rows(i).Item("DeemedCapitalGain").ToString
                End If
            Next
        End If
        sprSTCG_Sheet1.Cells(55, 4).Value = DeemedtmpSTCG
        ' This runs only after every bucket and deduction cell above has been written, so the
        ' totals are computed from the filled sheets.
        CalculateTotalCG()
        ' Installments are read in InstallmentNo order. The first five go into columns 1 to 5, and
        ' any after the fifth are ignored.
        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        Dim intcol As Short = 0
        If dt.Rows.Count > 0 Then
            intcol = 1
            For i = 0 To dt.Rows.Count - 1
                If i >= 5 Then
                    Exit For
                End If
                ' A negative installment figure is shown as 0. For example, STCG10 of -2500
                ' displays 0, and 1200 displays 1200.
                sprSetOffCY_Sheet1.Cells(0, intcol).Text = IIf(Val(dt.Rows(i).Item("STCG10").ToString) < 0, 0, Val(dt.Rows(i).Item("STCG10").ToString))
                sprSetOffCY_Sheet1.Cells(1, intcol).Text = IIf(Val(dt.Rows(i).Item("STCG30").ToString) < 0, 0, Val(dt.Rows(i).Item("STCG30").ToString))
                sprSetOffCY_Sheet1.Cells(2, intcol).Text = IIf(Val(dt.Rows(i).Item("STCG").ToString) < 0, 0, Val(dt.Rows(i).Item("STCG").ToString))
                sprSetOffCY_Sheet1.Cells(3, intcol).Text = IIf(Val(dt.Rows(i).Item("LTCG10").ToString) < 0, 0, Val(dt.Rows(i).Item("LTCG10").ToString))
                sprSetOffCY_Sheet1.Cells(4, intcol).Text = IIf(Val(dt.Rows(i).Item("LTCG20").ToString) < 0, 0, Val(dt.Rows(i).Item("LTCG20").ToString))
                intcol += 1
            Next
        End If
        ' Every investment row for the year is listed, whether or not it was linked to a bucket
        ' above.
        For i = 0 To dt1.Rows.Count - 1
            ' The grid is grown so that at least one empty row always stays after the last filled
            ' one.
            If i >= sprCGDeduct_Sheet1.RowCount - 1 Then
                sprCGDeduct_Sheet1.RowCount += 1
            End If
            sprCGDeduct_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dt1.Rows(i).Item("Section").ToString), "", dt1.Rows(i).Item("Section").ToString)
            sprCGDeduct_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt1.Rows(i).Item("ExemptAmount").ToString), "", dt1.Rows(i).Item("ExemptAmount").ToString)
            sprCGDeduct_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt1.Rows(i).Item("InvestmentDate").ToString), "", dt1.Rows(i).Item("InvestmentDate").ToString)
        Next
        ' The change handler is called directly with no sender or arguments, so whatever it
        ' computes from the grid is refreshed after the bulk load.
        sprCGDeduct_Change(Nothing, Nothing)
        ' The five quarterly breakup calls pair grid positions 4 to 8 with indexes 0 to 4 in
        ' order.
        FillCGQuartlyBreakUp(4, 0)
        FillCGQuartlyBreakUp(5, 1)
        FillCGQuartlyBreakUp(6, 2)
        FillCGQuartlyBreakUp(7, 3)
        FillCGQuartlyBreakUp(8, 4)
Done:
        Exit Sub
' The error is reported and logged under "ITeR - FillScheduleCG", and Resume Done leaves the
' method without retrying.
ERR1:
        ClsError.ReportErrors()
        ClsError.LogError("ITeR - FillScheduleCG")
        Resume Done
    End Sub
#End Region

End Class
