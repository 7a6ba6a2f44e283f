' Loads one assessee's capital-gain records for the current assessment year and lays them out
' across the capital-gain spreadsheets of frmITR4. FillScheduleCG reads each capitalGain row and
' scales its amounts by the owner's share. It sorts each row into a short-term or long-term bucket
' by CGType and AssetType, keeping running totals plus comma lists of the row positions that carry
' investments. Those lists later filter CGInvestment rows into the deduction grids. Installment,
' investment and deemed-gain tables are read afterwards, CalculateTotalCG runs after the main
' totals and again when deemed gains exist, and the quarterly break-up is filled last.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports OpenQA
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports System.Threading.Thread
Imports Selenium = OpenQA.Selenium
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bucket totals start at zero once per call and carry across all rows, while per-row working
    ''' values are reset on each loop pass; nothing is returned, as every result is written into
    ''' sheet cells.
    ''' </summary>
    Private Sub FillScheduleCG()

        ' Any runtime error, such as a failed conversion or a malformed filter, jumps to
        ' errHandler, and the cells already written stay as they are.
        On Error GoTo errHandler
        Dim dtg5 As New DataTable
        Dim CGI As Double = 0
        Dim saledepreciable20 As Double = 0
        Dim strAssetType As String = ""
        Dim strCGType As String = ""
        Dim Cost As Double = 0
        Dim Exp As Double = 0
        Dim SalePrice As Double = 0
        Dim ValuePrice As Double = 0
        Dim PurchasePrice As Double = 0
        Dim IndexCost As Double = 0
        Dim TotalImprovement As Double
        Dim ExpenceTransfer As Double = 0
        Dim BalanceSales As Double = 0
        Dim LoadedInvestment As Double = 0
        Dim CostSlump As Double = 0
        Dim ExpSlump As Double = 0
        ' TaxRate is a String holding Val's numeric result; with Option Strict Off the later
        ' TaxRate = 15 test converts it back to a number, so a stored "15.00" becomes "15" and
        ' still matches.
        Dim TaxRate As String = 0
        Dim salelistedandunlistedCasha15 As Double
        Dim ExemptAmount As Double = 0
        Dim PrevCostBonds As Double = 0
        Dim TotalImprovementSTCG As Double = 0
        Dim TotalExpenceTransfer As Double = 0
        Dim SaleSTCGLand As Double
        Dim ValueSTCGLand As Double
        Dim CostExistingBonds As Double = 0
        Dim CostSTCGLand As Double = 0
        Dim ImpSTCGLand As Double = 0
        Dim TransExpSTCGLand As Double = 0
        Dim InvestdeprAmount As Double = 0
        Dim AssetNo As String = ""
        Dim SaleSTCGOther As Double
        Dim ValueSTCGOther As Double
        Dim saledepreciable30 As Double = 0
        Dim CostSTCGOther As Double = 0
        Dim ImpSTCGOther As Double = 0
        Dim TransExpSTCGOther As Double = 0
        Dim InvestSTCGOther As Double = 0
        Dim AssetNoLTCG1 As String = ""
        Dim CostLTCGListed As Double
        Dim ValueLTCGListed As Double
        Dim saledepreciable15 As Double = 0
        Dim ExpLTCGListed As Double = 0
        Dim TotalImprovementLTCG As Double = 0
        Dim TransExpLTCGListed As Double = 0
        Dim InvestLTCGListed As Double = 0
        Dim AssetNoLTCGListed As String = ""
        Dim CostLTCG As Double
        Dim ValueLTCG As Double
        Dim CostBonds10 As Double = 0
        Dim ExpLTCG As Double = 0
        Dim ImpLTCG As Double = 0
        Dim TransExpLTCG As Double = 0
        Dim InvestLTCGLand As Double = 0
        Dim AssetNoLTCG As String = ""
        Dim CostBond20 As Double
        Dim saleBonds20 As Double
        Dim CostSlump10 As Double = 0
        Dim CostLTCG20 As Double = 0
        Dim ImpLTCG20 As Double = 0
        Dim TELTCG20 As Double = 0
        Dim LoadedInvestmentLTCG As Double = 0
        Dim AssetNoLTCG2 As String = ""
        ' row serves as the index over each table in turn and as the target grid row in the
        ' investment loops; each section resets it before use.
        Dim row As Integer
        Dim dtnew As DataTable
        Dim dr7() As DataRow
        Dim IsListedAndUnlisted As Boolean


        ' The loop's 1-based row positions over this result are what the AssetNo lists later match
        ' in CGInvestment, so the order of rows returned here decides which investments are picked
        ' up.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtg5 = Connect.GetTable(strsql)
        If dtg5.Rows.Count > 0 Then
            For row = 0 To dtg5.Rows.Count - 1
                ' Per-row values are cleared so a row does not inherit the previous row's amounts;
                ' PurchasePrice and IndexCost need no reset because both branches below always
                ' assign them.
                Cost = 0
                Exp = 0
                SalePrice = 0
                TotalImprovement = 0
                ValuePrice = 0
                ExpenceTransfer = 0
                LoadedInvestment = 0

                ' AssetType is assigned without ToString, so a null value fails the conversion and
                ' ends the fill through errHandler.
                strAssetType = dtg5.Rows(row).Item("AssetType")
                ' CDbl is used here instead of Val, so blank or non-numeric share text raises an
                ' error rather than reading as zero.
                Cost = CDbl(dtg5.Rows(row).Item("ShareOfAsset").ToString)
                Exp = CDbl(dtg5.Rows(row).Item("CapitalGainShares").ToString)

                TaxRate = Val(dtg5.Rows(row).Item("TaxRate").ToString)

                ' With a positive share every amount is scaled and rounded to whole units, e.g.
                ' share 0.5 and SalePrice 200001 gives Math.Round(100000.5) = 100000, since
                ' Math.Round rounds halves to even; a share of zero or less uses the stored
                ' amounts unscaled.
                If Cost > 0 Then
                    SalePrice = Math.Round(Val(dtg5.Rows(row).Item("SalePrice").ToString) * Cost)
                    ValuePrice = Val(Math.Round(Val(dtg5.Rows(row).Item("ValuationForStamp").ToString) * Cost))

                    ' A scaled valuation of -1 is treated as no valuation.
                    If ValuePrice = -1 Then
                        ValuePrice = 0
                    End If

                    ' The valuation is lifted to at least the sale price, e.g. sale 500000 and
                    ' valuation 450000 leave ValuePrice = 500000; the unscaled branch below has no
                    ' such floor.
                    If ValuePrice <= SalePrice Then
                        ValuePrice = SalePrice
                    End If

                    PurchasePrice = Val(Math.Round(Val(dtg5.Rows(row).Item("PurchasePrice").ToString) * Cost))
                    IndexCost = Val(Math.Round(Val(dtg5.Rows(row).Item("IndexCast").ToString) * Cost))
                    ExpenceTransfer = Val(Math.Round(Val(dtg5.Rows(row).Item("TransferExpences").ToString) * Cost))
                Else
                    SalePrice = Math.Round(Val(dtg5.Rows(row).Item("SalePrice").ToString))
                    ValuePrice = Math.Round(Val(dtg5.Rows(row).Item("ValuationForStamp").ToString))

                    If ValuePrice = -1 Then
                        ValuePrice = 0
                    End If

                    PurchasePrice = Math.Round(Val(dtg5.Rows(row).Item("PurchasePrice").ToString))
                    IndexCost = Math.Round(Val(dtg5.Rows(row).Item("IndexCast").ToString))
                    ' Unlike the scaled branch, transfer expenses are not rounded here.
                    ExpenceTransfer = Val(dtg5.Rows(row).Item("TransferExpences").ToString)
                End If

                If Cost > 0 Then
                    TotalImprovement = Math.Round(Val(dtg5.Rows(row).Item("TotalImprovement").ToString) * Cost)
                Else
                    TotalImprovement = Math.Round(Val(dtg5.Rows(row).Item("TotalImprovement").ToString))
                End If

                If Cost > 0 Then
                    LoadedInvestment = Math.Round(Val(dtg5.Rows(row).Item("TotalInvestment").ToString) * Cost)
                Else
                    LoadedInvestment = Math.Round(Val(dtg5.Rows(row).Item("TotalInvestment").ToString))
                End If

                ' Rows with an empty AssetType add nothing; any CGType other than "STCG",
                ' including blank, goes to the Case Else long-term logic.
                If strAssetType <> "" Then
                    strCGType = Trim(dtg5.Rows(row).Item("CGType").ToString)
                    Select Case strCGType

                        Case "STCG"

                            If strAssetType = "Depreciable Asset" Then

                                ' Both branches add the rounded CapitalGainShares value itself, so
                                ' depreciable rows contribute their gain rather than sale and
                                ' cost, with no share scaling.
                                If Cost > 0 Then
                                    saledepreciable20 = saledepreciable20 + Math.Round(Exp)
                                Else
                                    saledepreciable20 = saledepreciable20 + Math.Round(Exp)
                                End If
                            ElseIf (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of Debts Oriented Mutual Fund" Or strAssetType = "STCG111A@15 Manually" Or strAssetType = "STCG111A@15 (Specify)" Or strAssetType = "STCG111A @ 15% (Specify)" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund") And TaxRate = 15 Then
                                ' Reached only for the listed-security and fund types above when
                                ' TaxRate is 15; the same types at any other rate fail the land
                                ' test and go to the "other" short-term bucket.
                                salelistedandunlistedCasha15 = salelistedandunlistedCasha15 + SalePrice
                                PrevCostBonds = PrevCostBonds + PurchasePrice
                                TotalImprovementSTCG = TotalImprovementSTCG + TotalImprovement
                                TotalExpenceTransfer = TotalExpenceTransfer + ExpenceTransfer
                            ElseIf strAssetType = "Agricultural Land" OrElse strAssetType = "Residential Property" OrElse strAssetType = "Land" OrElse strAssetType = "Plot" OrElse strAssetType = "Shop" OrElse strAssetType = "Building" Then
                                ' Land and building sales add the larger of sale and valuation,
                                ' after first raising the running sale to the running valuation.
                                ' Example: row A sale 100, value 120 gives Sale 100, Value 120;
                                ' row B sale 200, value 150 makes Sale max(100,120)=120 plus
                                ' max(200,150)=200, so 320, and Value 270. While the running sale
                                ' is still 0, raw figures are added.
                                If SaleSTCGLand = 0 Then
                                    SaleSTCGLand = SaleSTCGLand + SalePrice
                                    ValueSTCGLand = ValueSTCGLand + ValuePrice
                                Else
                                    SaleSTCGLand = If(SaleSTCGLand > ValueSTCGLand, SaleSTCGLand, ValueSTCGLand)
                                    SaleSTCGLand = SaleSTCGLand + If(SalePrice > ValuePrice, SalePrice, ValuePrice)
                                    ValueSTCGLand = ValueSTCGLand + ValuePrice
                                End If

                                CostSTCGLand = CostSTCGLand + PurchasePrice
                                ImpSTCGLand = ImpSTCGLand + TotalImprovement
                                TransExpSTCGLand = TransExpSTCGLand + ExpenceTransfer
                                InvestdeprAmount = InvestdeprAmount + LoadedInvestment
                                ' Only rows with a positive investment join the list of 1-based
                                ' positions, e.g. rows 1 and 3 give "1,3", used later inside an
                                ' AssetNo in (...) filter.
                                If LoadedInvestment > 0 Then
                                    If AssetNo = "" Then
                                        AssetNo = (row + 1).ToString
                                    Else
                                        AssetNo = Trim(AssetNo.ToString()) & "," & (row + 1).ToString
                                    End If
                                End If
                            Else
                                SaleSTCGOther = SaleSTCGOther + SalePrice
                                ValueSTCGOther = ValueSTCGOther + ValuePrice
                                CostSTCGOther = CostSTCGOther + PurchasePrice
                                ImpSTCGOther = ImpSTCGOther + TotalImprovement
                                TransExpSTCGOther = TransExpSTCGOther + ExpenceTransfer
                                InvestSTCGOther = InvestSTCGOther + LoadedInvestment
                                If LoadedInvestment > 0 Then
                                    AssetNoLTCG1 = Trim(AssetNoLTCG1.ToString()) & "," & (row + 1).ToString
                                End If
                            End If

                        Case Else
                            ' Listed types with a non-zero unscaled valuation are flagged; the
                            ' flag keeps them off the indexed path and, further down, skips the
                            ' row outright.
                            IsListedAndUnlisted = False
                            If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Units of Debts Oriented Mutual Fund") And Math.Round(Val(dtg5.Rows(row).Item("ValuationForStamp").ToString)) <> 0 Then
                                IsListedAndUnlisted = True
                            End If

                            ' The indexed path needs non-zero IndexCastRate and TaxRate, both read
                            ' afresh from the row; land and building rows use the same max-based
                            ' accumulation as the short-term land bucket but with indexed cost.
                            If Val(dtg5.Rows(row).Item("IndexCastRate").ToString) <> 0 And Val(dtg5.Rows(row).Item("TaxRate").ToString) <> 0 And IsListedAndUnlisted = False Then
                                If strAssetType = "Agricultural Land" OrElse strAssetType = "Residential Property" OrElse strAssetType = "Land" OrElse strAssetType = "Plot" OrElse strAssetType = "Shop" OrElse strAssetType = "Building" Then
                                    If CostLTCG = 0 Then
                                        CostLTCG = CostLTCG + SalePrice
                                        ValueLTCG = ValueLTCG + ValuePrice
                                    Else
                                        CostLTCG = If(CostLTCG > ValueLTCG, CostLTCG, ValueLTCG)
                                        CostLTCG = CostLTCG + If(SalePrice > ValuePrice, SalePrice, ValuePrice)
                                        ValueLTCG = ValueLTCG + ValuePrice
                                    End If
                                    ExpLTCG = ExpLTCG + IndexCost
                                    ImpLTCG = ImpLTCG + TotalImprovement
                                    TransExpLTCG = TransExpLTCG + ExpenceTransfer
                                    InvestLTCGLand = InvestLTCGLand + LoadedInvestment
                                    If LoadedInvestment > 0 Then
                                        If AssetNoLTCG = "" Then
                                            AssetNoLTCG = (row + 1).ToString
                                        Else
                                            AssetNoLTCG = Trim(AssetNoLTCG.ToString()) & "," & (row + 1).ToString
                                        End If
                                    End If
                                Else
                                    ' This indexed branch adds IndexCost to CostLTCG20, whereas
                                    ' the manual and listed paths below add unindexed
                                    ' PurchasePrice to the same total.
                                    CostBond20 = CostBond20 + SalePrice
                                    saleBonds20 = saleBonds20 + ValuePrice
                                    CostLTCG20 = CostLTCG20 + IndexCost
                                    ImpLTCG20 = ImpLTCG20 + TotalImprovement
                                    TELTCG20 = TELTCG20 + ExpenceTransfer
                                    LoadedInvestmentLTCG = LoadedInvestmentLTCG + LoadedInvestment
                                    If LoadedInvestment > 0 Then
                                        If AssetNoLTCG2 = "" Then
                                            AssetNoLTCG2 = (row + 1).ToString
                                        Else
                                            AssetNoLTCG2 = Trim(AssetNoLTCG2.ToString()) & "," & (row + 1).ToString
                                        End If
                                    End If
                                End If

                            ElseIf strAssetType = "LTCG@20 Manually" Or strAssetType = "LTCG@20 (Specify)" Or strAssetType = "LTCG @ 20% (Specify)" Then
                                    ' Manual 20% rows reach here only when the indexed test
                                    ' failed, e.g. with a zero IndexCastRate; otherwise they were
                                    ' already counted above at indexed cost.
                                    CostBond20 = CostBond20 + SalePrice
                                    saleBonds20 = saleBonds20 + ValuePrice
                                    CostLTCG20 = CostLTCG20 + PurchasePrice
                                    ImpLTCG20 = ImpLTCG20 + TotalImprovement
                                    TELTCG20 = TELTCG20 + ExpenceTransfer
                                    LoadedInvestmentLTCG = LoadedInvestmentLTCG + LoadedInvestment
                                    If LoadedInvestment > 0 Then
                                        If AssetNoLTCG2 = "" Then
                                            AssetNoLTCG2 = (row + 1).ToString
                                        Else
                                            AssetNoLTCG2 = Trim(AssetNoLTCG2.ToString()) & "," & (row + 1).ToString
                                        End If
                                    End If
                            Else
                                    ' Flagged listed rows skip all totals and never enter an
                                    ' AssetNo list, so their investments are not shown in the
                                    ' matched grids.
                                    If IsListedAndUnlisted = True Then
                                        Continue For
                                    End If
                                    ' Listed shares, units and equity-fund units with no valuation
                                    ' go to the 20% bucket; debt-fund units with no valuation are
                                    ' not in this test and fall to the listed bucket below.
                                    If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund") And Math.Round(Val(dtg5.Rows(row).Item("ValuationForStamp").ToString)) = 0 Then
                                        CostBond20 = CostBond20 + SalePrice
                                        saleBonds20 = saleBonds20 + ValuePrice
                                        CostLTCG20 = CostLTCG20 + PurchasePrice
                                        ImpLTCG20 = ImpLTCG20 + TotalImprovement
                                        TELTCG20 = TELTCG20 + ExpenceTransfer
                                        LoadedInvestmentLTCG = LoadedInvestmentLTCG + LoadedInvestment
                                        If LoadedInvestment > 0 Then
                                            If AssetNoLTCG2 = "" Then
                                                AssetNoLTCG2 = (row + 1).ToString
                                            Else
                                                AssetNoLTCG2 = Trim(AssetNoLTCG2.ToString()) & "," & (row + 1).ToString
                                            End If
                                        End If
                                    Else
                                        ' Slump sales record only sale and purchase price; their
                                        ' improvement, transfer and investment amounts are not
                                        ' added anywhere.
                                        If strAssetType = "Slump Sale" Then
                                            CostSlump = CostSlump + SalePrice
                                            ExpSlump = ExpSlump + PurchasePrice
                                        Else
                                            ' Remaining long-term rows, such as debt-fund units
                                            ' without valuation or asset types matched by no test
                                            ' above, form the listed bucket.
                                            CostLTCGListed = CostLTCGListed + SalePrice
                                            ValueLTCGListed = ValueLTCGListed + ValuePrice
                                            ExpLTCGListed = ExpLTCGListed + PurchasePrice
                                            TotalImprovementLTCG = TotalImprovementLTCG + TotalImprovement
                                            TransExpLTCGListed = TransExpLTCGListed + ExpenceTransfer
                                            InvestLTCGListed = InvestLTCGListed + LoadedInvestment
                                            If LoadedInvestment > 0 Then
                                                If AssetNoLTCGListed = "" Then
                                                    AssetNoLTCGListed = (row + 1).ToString
                                                Else
                                                    AssetNoLTCGListed = Trim(AssetNoLTCGListed.ToString()) & "," & (row + 1).ToString
                                                End If
                                            End If
                                        End If
                                    End If
                            End If

                    End Select

                End If

            Next


        End If

        dtnew = New DataTable

        ' Short term capital gain
        sprSTCG_Sheet1.Cells(2, 4).Value = SaleSTCGLand
        sprSTCG_Sheet1.Cells(3, 4).Value = ValueSTCGLand
        ' The larger of the two land totals is shown, e.g. sale 320 against valuation 270 gives
        ' 320.
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(SaleSTCGLand > ValueSTCGLand, SaleSTCGLand, ValueSTCGLand)
        sprSTCG_Sheet1.Cells(6, 4).Value = CostSTCGLand
        sprSTCG_Sheet1.Cells(7, 4).Value = ImpSTCGLand
        sprSTCG_Sheet1.Cells(8, 4).Value = TransExpSTCGLand
        sprSTCG_Sheet1.Cells(11, 4).Value = InvestdeprAmount

        ' A positive total means at least one row had a positive investment, so AssetNo is
        ' non-empty and the IN filter is well formed.
        If InvestdeprAmount > 0 Then

            strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' "

            dtnew = Connect.GetTable(strsql)
            ' Rows go into sprDeduct1 only when long-term land investments exist too; the
            ' long-term loop below writes into the same grid from row 0 and replaces these entries
            ' where it has matches.
            If InvestLTCGLand > 0 Then
                row = 0
                dr7 = dtnew.Select("AssetNo in (" & AssetNo & ")")
                For Each dr9 As DataRow In dr7
                    sprDeduct1_Sheet1.Cells(row, 0).Text = dr9("Section").ToString
                    sprDeduct1_Sheet1.Cells(row, 1).Text = dr9("ExemptAmount").ToString
                    row = row + 1
                Next
            End If
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)

        End If
        sprSTCG_Sheet1.Cells(17, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(18, 4).Value = salelistedandunlistedCasha15
        sprSTCG_Sheet1.Cells(20, 4).Value = PrevCostBonds
        sprSTCG_Sheet1.Cells(21, 4).Value = TotalImprovementSTCG
        sprSTCG_Sheet1.Cells(22, 4).Value = TotalExpenceTransfer

        sprSTCG_Sheet1.Cells(42, 4).Value = SaleSTCGOther
        sprSTCG_Sheet1.Cells(44, 4).Value = CostSTCGOther
        sprSTCG_Sheet1.Cells(45, 4).Value = ImpSTCGOther
        sprSTCG_Sheet1.Cells(46, 4).Value = TransExpSTCGOther

        sprSTCG_Sheet1.Cells(56, 4).Value = saledepreciable20


        ' Long-term land cells mirror the short-term ones: sale total, valuation total and the
        ' larger of the two, with indexed cost in place of purchase price.
        sprLTCG_Sheet1.Cells(2, 4).Value = CostLTCG
        sprLTCG_Sheet1.Cells(3, 4).Value = ValueLTCG
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(CostLTCG > ValueLTCG, CostLTCG, ValueLTCG)
        sprLTCG_Sheet1.Cells(6, 4).Value = ExpLTCG
        sprLTCG_Sheet1.Cells(7, 4).Value = ImpLTCG
        sprLTCG_Sheet1.Cells(8, 4).Value = TransExpLTCG

        If InvestLTCGLand > 0 Then
            ' The total is written to cell (0,1) first and is replaced by the first matched
            ' ExemptAmount if the loop below finds any.
            sprDeduct1_Sheet1.Cells(0, 1).Text = InvestLTCGLand
        End If
        strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        ' This query always runs and supplies dtnew for the long-term, 20%, listed and
        ' full-deduction sections that follow.
        dtnew = Connect.GetTable(strsql)

        If InvestLTCGLand > 0 Then
            row = 0
            dr7 = dtnew.Select("AssetNo in (" & AssetNoLTCG & ")")
            For Each dr9 As DataRow In dr7
                ' The grid grows one row at a time when there are more matches than rows.
                If row >= sprDeduct1_Sheet1.RowCount Then
                    sprDeduct1_Sheet1.RowCount = sprDeduct1_Sheet1.RowCount + 1
                End If

                sprDeduct1_Sheet1.Cells(row, 0).Text = dr9("Section").ToString
                sprDeduct1_Sheet1.Cells(row, 1).Text = dr9("ExemptAmount").ToString
                row = row + 1
            Next
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        End If
        sprLTCG_Sheet1.Cells(14, 4).Value = CostSlump
        sprLTCG_Sheet1.Cells(63, 4).Value = CostBond20
        sprLTCG_Sheet1.Cells(65, 4).Value = CostLTCG20
        sprLTCG_Sheet1.Cells(66, 4).Value = ImpLTCG20
        sprLTCG_Sheet1.Cells(67, 4).Value = TELTCG20
        Dim InvestLTCG As Double = 0
        Dim Inv54ec As Double = 0
        row = 0
        If LoadedInvestmentLTCG > 0 Then
            dr7 = dtnew.Select("AssetNo in (" & AssetNoLTCG2 & ")")
            For Each dr9 As DataRow In dr7
                ' Matched investments are split by Section: "54EC" amounts sum separately and
                ' every other section is pooled under "54F"; ExemptAmount text is converted to a
                ' number by late binding.
                If IIf(IsDBNull(dr9("Section").ToString), "", dr9("Section").ToString) = "54EC" Then
                    Inv54ec = Inv54ec + IIf(IsDBNull(dr9("ExemptAmount").ToString), 0, dr9("ExemptAmount").ToString)
                Else
                    InvestLTCG = InvestLTCG + IIf(IsDBNull(dr9("ExemptAmount").ToString), 0, dr9("ExemptAmount").ToString)
                End If

            Next
        End If
        ' The summary rows are packed from row 0, so with no 54EC amount a 54F total of 50000
        ' lands in row 0.
        If Inv54ec > 0 Then
            sprDeduct7_Sheet1.Cells(row, 0).Text = "54EC"
            sprDeduct7_Sheet1.Cells(row, 1).Text = Inv54ec
            row = row + 1
        End If
        If InvestLTCG > 0 Then
            sprDeduct7_Sheet1.Cells(row, 0).Text = "54F"
            sprDeduct7_Sheet1.Cells(row, 1).Text = InvestLTCG
            row = row + 1
        End If
        SetTotalDeduction(sprDeduct7_Sheet1, 70, 4)

        sprLTCG_Sheet1.Cells(29, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
        sprLTCG_Sheet1.Cells(30, 4).Value = CostLTCGListed
        sprLTCG_Sheet1.Cells(32, 4).Value = ExpLTCGListed
        sprLTCG_Sheet1.Cells(33, 4).Value = TotalImprovementLTCG
        sprLTCG_Sheet1.Cells(34, 4).Value = TransExpLTCGListed

        If InvestLTCGListed > 0 Then
            row = 0
            dr7 = dtnew.Select("AssetNo in (" & AssetNoLTCGListed & ")")
            For Each dr9 As DataRow In dr7
                sprDeduct31_Sheet1.Cells(row, 0).Text = dr9("Section").ToString
                sprDeduct31_Sheet1.Cells(row, 1).Text = dr9("ExemptAmount").ToString
                row = row + 1
            Next
        End If
        SetTotalDeduction(sprDeduct31_Sheet1, 37, 4)
        ' Totals are recalculated once the short- and long-term cells are filled, before the
        ' set-off grid is loaded.
        CalculateTotalCG()

        '**********************************************SET OFF CP*****************************************

        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
        dtg5 = New DataTable
        dtg5 = Connect.GetTable(strsql)
        Dim i1 As Int16 = 0
        ' Installments arrive in InstallmentNo order: the first two rows are summed into column 1,
        ' rows three to five fill columns 2 to 4 one each, and a sixth row ends the loop. Negative
        ' amounts count as 0, e.g. STCG10 values 100, 50, -20 give column 1 = 150 and column 2 =
        ' 0.
        If dtg5.Rows.Count > 0 Then
            row = 0
            For row = 0 To dtg5.Rows.Count - 1
                If row = 0 Or row = 1 Then
                    i1 = 1
                    ' Column 1 adds onto the cell's current value, so anything already in that
                    ' column is included in the sum.
                    sprSetOffCY_Sheet1.Cells(0, i1).Value = Val(sprSetOffCY_Sheet1.Cells(0, i1).Value) + IIf(Val(dtg5.Rows(row).Item("STCG10").ToString) < 0, 0, Val(dtg5.Rows(row).Item("STCG10").ToString))
                    sprSetOffCY_Sheet1.Cells(1, i1).Value = Val(sprSetOffCY_Sheet1.Cells(1, i1).Value) + IIf(Val(dtg5.Rows(row).Item("STCG30").ToString) < 0, 0, Val(dtg5.Rows(row).Item("STCG30").ToString))
                    sprSetOffCY_Sheet1.Cells(2, i1).Value = Val(sprSetOffCY_Sheet1.Cells(2, i1).Value) + IIf(Val(dtg5.Rows(row).Item("STCG").ToString) < 0, 0, Val(dtg5.Rows(row).Item("STCG").ToString))
                    sprSetOffCY_Sheet1.Cells(3, i1).Value = Val(sprSetOffCY_Sheet1.Cells(3, i1).Value) + IIf(Val(dtg5.Rows(row).Item("LTCG10").ToString) < 0, 0, Val(dtg5.Rows(row).Item("LTCG10").ToString))
                    sprSetOffCY_Sheet1.Cells(4, i1).Value = Val(sprSetOffCY_Sheet1.Cells(4, i1).Value) + IIf(Val(dtg5.Rows(row).Item("LTCG20").ToString) < 0, 0, Val(dtg5.Rows(row).Item("LTCG20").ToString))
                Else
                    ' i1 is 1 after the first two rows, so row 2 maps to column 2, row 3 to column
                    ' 3 and row 4 to column 4.
                    i1 = i1 + 1
                    If row >= 5 Then
                        Exit For
                    Else
                        sprSetOffCY_Sheet1.Cells(0, i1).Text = IIf(Val(dtg5.Rows(row).Item("STCG10").ToString) < 0, 0, Val(dtg5.Rows(row).Item("STCG10").ToString))
                        sprSetOffCY_Sheet1.Cells(1, i1).Text = IIf(Val(dtg5.Rows(row).Item("STCG30").ToString) < 0, 0, Val(dtg5.Rows(row).Item("STCG30").ToString))
                        sprSetOffCY_Sheet1.Cells(2, i1).Text = IIf(Val(dtg5.Rows(row).Item("STCG").ToString) < 0, 0, Val(dtg5.Rows(row).Item("STCG").ToString))
                        sprSetOffCY_Sheet1.Cells(3, i1).Text = IIf(Val(dtg5.Rows(row).Item("LTCG10").ToString) < 0, 0, Val(dtg5.Rows(row).Item("LTCG10").ToString))
                        sprSetOffCY_Sheet1.Cells(4, i1).Text = IIf(Val(dtg5.Rows(row).Item("LTCG20").ToString) < 0, 0, Val(dtg5.Rows(row).Item("LTCG20").ToString))
                    End If
                End If
            Next

        End If


        ' Every CGInvestment row of the year is listed, not only matched ones; the grid grows
        ' whenever row reaches RowCount - 1, so an empty row always follows the last filled one.
        For row = 0 To dtnew.Rows.Count - 1
            If row >= sprCGDeduct_Sheet1.RowCount - 1 Then
                sprCGDeduct_Sheet1.RowCount = sprCGDeduct_Sheet1.RowCount + 1
            End If
            sprCGDeduct_Sheet1.Cells(row, 0).Text = IIf(IsDBNull(dtnew.Rows(row).Item("Section").ToString), "", dtnew.Rows(row).Item("Section").ToString)
            sprCGDeduct_Sheet1.Cells(row, 1).Text = IIf(IsDBNull(dtnew.Rows(row).Item("ExemptAmount").ToString), "", dtnew.Rows(row).Item("ExemptAmount").ToString)
            sprCGDeduct_Sheet1.Cells(row, 2).Text = IIf(IsDBNull(dtnew.Rows(row).Item("InvestmentAmount").ToString), "", dtnew.Rows(row).Item("InvestmentAmount").ToString)
            sprCGDeduct_Sheet1.Cells(row, 3).Text = IIf(IsDBNull(dtnew.Rows(row).Item("InvestmentDate").ToString), "", dtnew.Rows(row).Item("InvestmentDate").ToString)
        Next
        ' The change handler is called directly with no sender or arguments, so whatever it
        ' recomputes from this grid runs once after the bulk fill.
        sprCGDeduct_Change(Nothing, Nothing)

        Dim dtDeemed As New DataTable
        strsql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtDeemed = Connect.GetTable(strsql)
        Dim STCG20Ded As Double = 0
        Dim LTCG20Ded As Double = 0
        ' LTCG rows with "54B" go to row 1 of sprDeduct8, other named sections to row 0, and
        ' unnamed ones add to LTCG20Ded; STCG rows add to STCG20Ded. A later row of the same kind
        ' overwrites an earlier one in sprDeduct8.
        If dtDeemed.Rows.Count > 0 Then
            For row = 0 To dtDeemed.Rows.Count - 1
                If dtDeemed.Rows(row).Item("ClaimedFrom") = "LTCG" Then
                    ' Any LTCG deemed row marks this cell "Yes".
                    sprLTCG_Sheet1.Cells(72, 4).Text = "Yes"
                    If dtDeemed.Rows(row).Item("DeductionClaimed").ToString <> "" And dtDeemed.Rows(row).Item("DeductionClaimed").ToString = "54B" Then
                        sprDeduct8_Sheet1.Cells(1, 1).Text = dtDeemed.Rows(row).Item("DeductionClaimed").ToString
                        sprDeduct8_Sheet1.Cells(1, 2).Text = dtDeemed.Rows(row).Item("Year").ToString
                        sprDeduct8_Sheet1.Cells(1, 3).Text = dtDeemed.Rows(row).Item("AmountUtilized").ToString
                        sprDeduct8_Sheet1.Cells(1, 4).Text = dtDeemed.Rows(row).Item("DeemedCapitalGain").ToString
                    Else
                        If dtDeemed.Rows(row).Item("DeductionClaimed").ToString <> "" Then
                            sprDeduct8_Sheet1.Cells(0, 1).Text = dtDeemed.Rows(row).Item("DeductionClaimed").ToString
                            sprDeduct8_Sheet1.Cells(0, 2).Text = dtDeemed.Rows(row).Item("Year").ToString
                            sprDeduct8_Sheet1.Cells(0, 3).Text = dtDeemed.Rows(row).Item("AmountUtilized").ToString
                            sprDeduct8_Sheet1.Cells(0, 4).Text = dtDeemed.Rows(row).Item("DeemedCapitalGain").ToString
                        Else
                            ' DeemedCapitalGain text is added through late-bound conversion, so
                            ' blank text raises an error that goes to errHandler.
                            LTCG20Ded = LTCG20Ded + dtDeemed.Rows(row).Item("DeemedCapitalGain").ToString
                        End If
                    End If
                Else
                    If dtDeemed.Rows(row).Item("ClaimedFrom") = "STCG" Then
                        STCG20Ded = STCG20Ded + dtDeemed.Rows(row).Item("DeemedCapitalGain").ToString
                    End If

                End If
            Next
            ' The button handler runs after sprDeduct8 is filled but before the two deemed totals
            ' are written; CalculateTotalCG then runs again with them in place.
            btnLTCG8_Click(Nothing, Nothing)
            sprLTCG_Sheet1.Cells(74, 4).Value = LTCG20Ded
            sprSTCG_Sheet1.Cells(54, 4).Value = STCG20Ded
            CalculateTotalCG()
        End If
        ' The quarterly break-up is filled for the argument pairs (5,0) through (9,4) once all
        ' totals above are final.
        FillCGQuartlyBreakUp(5, 0)
        FillCGQuartlyBreakUp(6, 1)
        FillCGQuartlyBreakUp(7, 2)
        FillCGQuartlyBreakUp(8, 3)
        FillCGQuartlyBreakUp(9, 4)
' Normal completion and the error path both leave through here.
exitPoint:
        Exit Sub
errHandler:
        ' The error is reported and logged under the procedure label, then execution resumes at
        ' exitPoint, so no error reaches the caller.
        ClsError.ReportErrors()
        ClsError.LogError("ITeR - FillScheduleCG")
        Resume exitPoint
    End Sub

End Class
