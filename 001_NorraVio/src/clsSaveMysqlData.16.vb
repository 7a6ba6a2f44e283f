' Rebuilds one assessee's capital-gain records for the current assessment year from the ITR-2
' form's short-term and long-term capital gain spreadsheets. It first deletes that assessee's
' existing CapitalGain and CGImprovement rows for strAY. It then checks six fixed cell groups in
' turn: three on sprSTCG_Sheet1 and three on sprLTCG_Sheet1. Each group that passes its test
' becomes one CapitalGain row, plus one CGImprovement row when its improvement cell is nonzero. A
' shared counter numbers the inserted rows, so RowID in CapitalGain and AssetNo in CGImprovement
' tie each improvement to its asset row; every statement runs on cnTPITMysql using the shared
' strsql, strAY and strFY values.
Imports MySql.Data.MySqlClient

Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' Only an ITRName of "2" does any work; any other value returns without touching the database.
    ''' lnAssNo identifies the assessee in every delete and insert. An exception from any
    ''' ExecuteNonQuery propagates out of the method, and statements that already ran are not undone
    ''' here.
    ''' </summary>
    Private Sub SaveCG(ITRName As String, lnAssNo As Long)
        Select Case ITRName
            Case "2"

                ' Both tables are cleared for this assessee and year before anything is written,
                ' so a repeated save replaces the earlier data instead of adding duplicate rows
                ' beside it.
                strsql = "Delete from CGImprovement where AssesseeNo=@AssesseeNo and AY=@AY"

                ' The connection is opened on demand and this method never closes it, so it stays
                ' open after the method returns.
                If cnTPITMysql.State <> ConnectionState.Open Then
                    cnTPITMysql.Open()
                End If
                Dim cmdDel As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                ' These two named parameters serve both delete statements that follow.
                cmdDel.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmdDel.Parameters.AddWithValue("AY", strAY.ToString)
                ' The affected-row count is ignored, so a first save with no existing rows simply
                ' deletes nothing and carries on.
                cmdDel.ExecuteNonQuery()

                strsql = "Delete from CapitalGain where AssesseeNo=@AssesseeNo and AY=@AY"

                ' Only CommandText changes; the AssesseeNo and AY parameters already on cmdDel are
                ' reused for the CapitalGain delete.
                cmdDel.CommandText = strsql
                cmdDel.ExecuteNonQuery()

                ' i numbers only the rows actually inserted. It starts at 1 and rises by one after
                ' each block that writes a row, so skipped blocks leave no gap: if only the first
                ' and third blocks qualify, they get RowID 1 and 2. With six blocks at most, i
                ' ends between 1 and 7.
                Dim i As Short
                ' dtsaledate holds a date as slash-separated text built from strAY, and each block
                ' rebuilds it from scratch.
                Dim dtsaledate As String
                i = 1

                ' First short-term block. It is written when cell (9,4) is positive or cell (10,4)
                ' is nonzero, so a negative value in (10,4) alone still produces a row. Val turns
                ' text that does not start with a number into 0, which fails both tests.
                If Val(frmITR2.sprSTCG_Sheet1.Cells(9, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(10, 4).Value) <> 0 Then

                    ' The column list includes ValuationForStamp. Every figure for this row is
                    ' read from column 4 of sprSTCG_Sheet1.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"

                    ' This open happens only if the connection is not already open; otherwise it
                    ' is skipped.
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    ' A fresh command per insert keeps its parameter set separate from cmdDel and
                    ' from the other blocks' commands.
                    Dim cmdCG As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdCG.Parameters.AddWithValue("AY", strAY)
                    ' AssetType and AssetDesc are fixed labels for this block rather than values
                    ' read from the sheet.
                    cmdCG.Parameters.AddWithValue("AssetType", "Building")
                    cmdCG.Parameters.AddWithValue("AssetDesc", "Building")
                    ' SalePrice comes from row 2 and ValuationForStamp from row 3, each converted
                    ' by Val to a Double.
                    cmdCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(2, 4).Value))
                    cmdCG.Parameters.AddWithValue("ValuationForStamp", Val(frmITR2.sprSTCG_Sheet1.Cells(3, 4).Value))

                    Dim loopCount As Short
                    ' Default sale date: "01/03/" followed by the first four characters of strAY.
                    ' For a strAY beginning with 2017, that gives "01/03/2017".
                    dtsaledate = "01/03/" & Left(strAY, 4)

                    ' Scans columns 1 to NonEmptyColumnCount - 1 of row 2 on sprSetOffCY17_Sheet1,
                    ' so column 0 is never read. When the sheet reports one or no non-empty
                    ' column, the loop body does not run and the default date stays. loopCount is
                    ' a Short, so a count beyond its range would overflow.
                    For loopCount = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1

                        ' Any positive cell in the scanned row replaces the date with "10/06/" and
                        ' the prior year. For a strAY beginning with 2017, Val gives 2017, minus 1
                        ' gives 2016, and the result is "10/06/2016". A later positive column only
                        ' assigns the same text again, so the outcome depends only on whether some
                        ' cell in the row is positive.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, loopCount).Value) > 0 Then
                            dtsaledate = "10/06/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, loopCount).Value) > 0 Then
                            dtsaledate = "10/09/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, loopCount).Value) > 0 Then
                            dtsaledate = "10/12/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        End If

                    Next
                    ' SaleDate and PurchaseDate both receive the same computed text.
                    cmdCG.Parameters.AddWithValue("SaleDate", dtsaledate)
                    cmdCG.Parameters.AddWithValue("PurchaseDate", dtsaledate)
                    ' Purchase price, improvement total and transfer expenses come from rows 6, 7
                    ' and 8, the gain from row 10, and the shares figure from row 12.
                    cmdCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(6, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value))
                    cmdCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(8, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(10, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(12, 4).Value))
                    ' The row is tagged STCG, with TotalLTCG and TotalInvestment fixed at 0 and
                    ' TotalSTCG repeating the row 12 value.
                    cmdCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(12, 4).Value))
                    cmdCG.Parameters.AddWithValue("CGType", "STCG")
                    cmdCG.Parameters.AddWithValue("TotalInvestment", 0)
                    ' RowID is sent as the text of i, so the first inserted block stores "1".
                    cmdCG.Parameters.AddWithValue("RowID", (i).ToString)
                    ' The asset row is written before its improvement row, and both use the same
                    ' value of i.
                    cmdCG.ExecuteNonQuery()

                    ' An improvement row is added only when the row 7 improvement cost is nonzero,
                    ' negative values included.
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value) <> 0 Then
                        ' strsql is overwritten here because cmdCG has already taken the insert
                        ' text. Each later block sets strsql again before using it.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(@AssesseeNo,@AY,@AssetNo,@ImprovementFY,@ImprovementCost,@ImprovementCostIndex)"
                        ' No open check comes before this command; it relies on the connection
                        ' opened just above for the CapitalGain insert.
                        Dim cmdImp As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                        cmdImp.Parameters.AddWithValue("AssesseeNo", lnAssNo)
                        cmdImp.Parameters.AddWithValue("AY", strAY)
                        ' AssetNo takes the same i as the CapitalGain RowID just written, which
                        ' links the improvement to that asset.
                        cmdImp.Parameters.AddWithValue("AssetNo", i)
                        ' ImprovementFY is the shared strFY, so every improvement is recorded
                        ' under the current financial year.
                        cmdImp.Parameters.AddWithValue("ImprovementFY", strFY)
                        cmdImp.Parameters.AddWithValue("ImprovementCost", Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value))
                        ' ImprovementCostIndex receives the same raw cost value as
                        ' ImprovementCost.
                        cmdImp.Parameters.AddWithValue("ImprovementCostIndex", Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value))
                        cmdImp.ExecuteNonQuery()
                    End If

                    ' The counter advances only when this block inserted a row, so the next
                    ' qualifying block gets the next RowID.
                    i = i + 1
                End If
                ' Second short-term block, labelled STCG111A. It is triggered when cell (14,4) is
                ' positive or (19,4) is nonzero, and its figures come from rows 14 to 22 of column
                ' 4.
                If Val(frmITR2.sprSTCG_Sheet1.Cells(14, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(19, 4).Value) <> 0 Then

                    ' This column list leaves out ValuationForStamp and no such parameter is
                    ' added, so that column gets whatever the table supplies for an omitted
                    ' column.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"

                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmdCG As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdCG.Parameters.AddWithValue("AY", strAY)
                    ' Fixed AssetType label with an empty AssetDesc.
                    cmdCG.Parameters.AddWithValue("AssetType", "STCG111A @ 15% (Specify)")
                    cmdCG.Parameters.AddWithValue("AssetDesc", "")
                    cmdCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(14, 4).Value))

                    Dim loopCount As Short
                    ' The default date is rebuilt here so the previous block's result does not
                    ' carry over.
                    dtsaledate = "01/03/" & Left(strAY, 4)

                    ' Same date scan as the first block, but over row 0 of sprSetOffCY17_Sheet1
                    ' instead of row 2.
                    For loopCount = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1

                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, loopCount).Value) > 0 Then
                            dtsaledate = "10/06/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, loopCount).Value) > 0 Then
                            dtsaledate = "10/09/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, loopCount).Value) > 0 Then
                            dtsaledate = "10/12/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        End If

                    Next

                    cmdCG.Parameters.AddWithValue("SaleDate", dtsaledate)
                    cmdCG.Parameters.AddWithValue("PurchaseDate", dtsaledate)
                    ' Purchase price, improvement and transfer expenses come from rows 16 to 18,
                    ' the gain from row 20, and the shares figure and TotalSTCG from row 22.
                    cmdCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(16, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value))
                    cmdCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(18, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(20, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(22, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(22, 4).Value))
                    cmdCG.Parameters.AddWithValue("CGType", "STCG")
                    cmdCG.Parameters.AddWithValue("TotalInvestment", 0)
                    ' RowID continues from the previous block: 2 if the first block was written, 1
                    ' if it was skipped.
                    cmdCG.Parameters.AddWithValue("RowID", (i).ToString)
                    cmdCG.ExecuteNonQuery()

                    ' An improvement row is added when the row 17 cost is nonzero, with AssetNo
                    ' equal to this block's i.
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value) <> 0 Then
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(@AssesseeNo,@AY,@AssetNo,@ImprovementFY,@ImprovementCost,@ImprovementCostIndex)"
                        Dim cmdImp As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                        cmdImp.Parameters.AddWithValue("AssesseeNo", lnAssNo)
                        cmdImp.Parameters.AddWithValue("AY", strAY)
                        cmdImp.Parameters.AddWithValue("AssetNo", i)
                        cmdImp.Parameters.AddWithValue("ImprovementFY", strFY)
                        cmdImp.Parameters.AddWithValue("ImprovementCost", Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value))
                        cmdImp.Parameters.AddWithValue("ImprovementCostIndex", Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value))
                        cmdImp.ExecuteNonQuery()
                    End If

                    i = i + 1
                End If
                ' Third short-term block, labelled STCG at applicable rate. It is written when
                ' cell (47,4) is positive or (52,4) is nonzero.
                If Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(52, 4).Value) <> 0 Then

                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"

                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmdCG As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdCG.Parameters.AddWithValue("AY", strAY)
                    cmdCG.Parameters.AddWithValue("AssetType", "STCG @ Applicable Rate (Specify)")
                    cmdCG.Parameters.AddWithValue("AssetDesc", "")
                    ' SalePrice and ValuationForStamp both take the row 47 value.
                    cmdCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value))
                    cmdCG.Parameters.AddWithValue("ValuationForStamp", Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value))

                    Dim loopCount As Short
                    dtsaledate = "01/03/" & Left(strAY, 4)

                    ' Scans row 2 again, the same row as the first block, so these two blocks
                    ' always get the same date.
                    For loopCount = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1

                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, loopCount).Value) > 0 Then
                            dtsaledate = "10/06/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, loopCount).Value) > 0 Then
                            dtsaledate = "10/09/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, loopCount).Value) > 0 Then
                            dtsaledate = "10/12/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        End If

                    Next

                    cmdCG.Parameters.AddWithValue("SaleDate", dtsaledate)
                    cmdCG.Parameters.AddWithValue("PurchaseDate", dtsaledate)
                    ' Rows 49, 50 and 51 give purchase price, improvement and transfer expenses.
                    ' Row 53 feeds CapitalGain, CapitalGainShares and TotalSTCG alike.
                    cmdCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(49, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value))
                    cmdCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(51, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    cmdCG.Parameters.AddWithValue("CGType", "STCG")
                    cmdCG.Parameters.AddWithValue("TotalInvestment", 0)
                    cmdCG.Parameters.AddWithValue("RowID", (i).ToString)

                    cmdCG.ExecuteNonQuery()

                    ' An improvement row is added when the row 50 cost is nonzero, linked by the
                    ' current i.
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value) <> 0 Then
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(@AssesseeNo,@AY,@AssetNo,@ImprovementFY,@ImprovementCost,@ImprovementCostIndex)"
                        Dim cmdImp As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                        cmdImp.Parameters.AddWithValue("AssesseeNo", lnAssNo)
                        cmdImp.Parameters.AddWithValue("AY", strAY)
                        cmdImp.Parameters.AddWithValue("AssetNo", i)
                        cmdImp.Parameters.AddWithValue("ImprovementFY", strFY)
                        cmdImp.Parameters.AddWithValue("ImprovementCost", Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value))
                        cmdImp.Parameters.AddWithValue("ImprovementCostIndex", Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value))
                        cmdImp.ExecuteNonQuery()
                    End If

                    i = i + 1
                End If

                ' First long-term block, on sprLTCG_Sheet1. Unlike the short-term blocks, both
                ' tests require a positive value, so a negative (9,4) with a non-positive (4,4)
                ' produces no row.
                If Val(frmITR2.sprLTCG_Sheet1.Cells(4, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(9, 4).Value) > 0 Then

                    ' Long-term inserts add a TaxRate column, passed as the text "20".
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"

                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmdCG As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdCG.Parameters.AddWithValue("AY", strAY)
                    cmdCG.Parameters.AddWithValue("AssetType", "LTCG @ 20% (Specify)")
                    cmdCG.Parameters.AddWithValue("AssetDesc", "Building")
                    cmdCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(4, 4).Value))
                    ' ValuationForStamp is fixed at 0 for long-term rows instead of being read
                    ' from the sheet.
                    cmdCG.Parameters.AddWithValue("ValuationForStamp", 0)

                    Dim loopCount As Short
                    dtsaledate = "01/03/" & Left(strAY, 4)

                    ' This date scan runs over row 4 of sprSetOffCY17_Sheet1.
                    For loopCount = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1

                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, loopCount).Value) > 0 Then
                            dtsaledate = "10/06/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, loopCount).Value) > 0 Then
                            dtsaledate = "10/09/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, loopCount).Value) > 0 Then
                            dtsaledate = "10/12/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        End If

                    Next

                    cmdCG.Parameters.AddWithValue("SaleDate", dtsaledate)
                    cmdCG.Parameters.AddWithValue("PurchaseDate", dtsaledate)
                    ' Purchase price, improvement and transfer expenses come from rows 6, 7 and 8
                    ' of the long-term sheet, and CapitalGain and TotalSTCG from row 12.
                    cmdCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(6, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value))
                    cmdCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(8, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(12, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(53, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(12, 4).Value))
                    cmdCG.Parameters.AddWithValue("CGType", "LTCG")
                    cmdCG.Parameters.AddWithValue("TaxRate", "20")
                    cmdCG.Parameters.AddWithValue("TotalInvestment", 0)
                    cmdCG.Parameters.AddWithValue("RowID", (i).ToString)
                    cmdCG.ExecuteNonQuery()

                    ' An improvement row is added when the row 7 cost on the long-term sheet is
                    ' nonzero, linked by the current i.
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value) <> 0 Then
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(@AssesseeNo,@AY,@AssetNo,@ImprovementFY,@ImprovementCost,@ImprovementCostIndex)"
                        Dim cmdImp As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                        cmdImp.Parameters.AddWithValue("AssesseeNo", lnAssNo)
                        cmdImp.Parameters.AddWithValue("AY", strAY)
                        cmdImp.Parameters.AddWithValue("AssetNo", i)
                        cmdImp.Parameters.AddWithValue("ImprovementFY", strFY)
                        cmdImp.Parameters.AddWithValue("ImprovementCost", Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value))
                        cmdImp.Parameters.AddWithValue("ImprovementCostIndex", Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value))
                        cmdImp.ExecuteNonQuery()
                    End If

                    i = i + 1
                End If
                ' Second long-term block, for bonds or debentures. It is written only when cell
                ' (14,4) or (19,4) holds a positive value.
                If Val(frmITR2.sprLTCG_Sheet1.Cells(14, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(19, 4).Value) > 0 Then

                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"

                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmdCG As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdCG.Parameters.AddWithValue("AY", strAY)
                    cmdCG.Parameters.AddWithValue("AssetType", "LTCG bonds or debenture(other than capital indexed bond issued by Government)")
                    cmdCG.Parameters.AddWithValue("AssetDesc", "Building")
                    cmdCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(14, 4).Value))
                    cmdCG.Parameters.AddWithValue("ValuationForStamp", 0)

                    Dim loopCount As Short
                    dtsaledate = "01/03/" & Left(strAY, 4)

                    ' Scans row 4, the same row as the previous long-term block, so both share one
                    ' date outcome.
                    For loopCount = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1

                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, loopCount).Value) > 0 Then
                            dtsaledate = "10/06/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, loopCount).Value) > 0 Then
                            dtsaledate = "10/09/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, loopCount).Value) > 0 Then
                            dtsaledate = "10/12/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        End If

                    Next
                    cmdCG.Parameters.AddWithValue("SaleDate", dtsaledate)
                    cmdCG.Parameters.AddWithValue("PurchaseDate", dtsaledate)
                    ' Rows 16 to 18 give purchase price, improvement and transfer expenses, row 20
                    ' the gain, and row 22 the shares figure and TotalSTCG.
                    cmdCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(16, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value))
                    cmdCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(18, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(20, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(22, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(22, 4).Value))
                    cmdCG.Parameters.AddWithValue("CGType", "LTCG")
                    cmdCG.Parameters.AddWithValue("TaxRate", "20")
                    cmdCG.Parameters.AddWithValue("TotalInvestment", 0)
                    cmdCG.Parameters.AddWithValue("RowID", (i).ToString)
                    cmdCG.ExecuteNonQuery()

                    ' An improvement row is added when the row 17 cost is nonzero, with AssetNo
                    ' equal to this block's i.
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value) <> 0 Then
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(@AssesseeNo,@AY,@AssetNo,@ImprovementFY,@ImprovementCost,@ImprovementCostIndex)"
                        Dim cmdImp As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                        cmdImp.Parameters.AddWithValue("AssesseeNo", lnAssNo)
                        cmdImp.Parameters.AddWithValue("AY", strAY)
                        cmdImp.Parameters.AddWithValue("AssetNo", i)
                        cmdImp.Parameters.AddWithValue("ImprovementFY", strFY)
                        cmdImp.Parameters.AddWithValue("ImprovementCost", Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value))
                        cmdImp.Parameters.AddWithValue("ImprovementCostIndex", Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value))
                        cmdImp.ExecuteNonQuery()
                    End If

                    i = i + 1
                End If
                ' Third long-term block. It is written when cell (65,4) or (70,4) is positive, and
                ' its figures come from rows 65 to 73.
                If Val(frmITR2.sprLTCG_Sheet1.Cells(65, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(70, 4).Value) > 0 Then

                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"


                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmdCG As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdCG.Parameters.AddWithValue("AY", strAY)
                    cmdCG.Parameters.AddWithValue("AssetType", "LTCG @ 10% (Specify)")
                    cmdCG.Parameters.AddWithValue("AssetDesc", "Building")
                    cmdCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(65, 4).Value))
                    cmdCG.Parameters.AddWithValue("ValuationForStamp", 0)

                    Dim loopCount As Short
                    dtsaledate = "01/03/" & Left(strAY, 4)

                    ' This date scan runs over row 3 of sprSetOffCY17_Sheet1.
                    For loopCount = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1

                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, loopCount).Value) > 0 Then
                            dtsaledate = "10/06/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, loopCount).Value) > 0 Then
                            dtsaledate = "10/09/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, loopCount).Value) > 0 Then
                            dtsaledate = "10/12/" & (CDbl(Val(Left(strAY, 4))) - 1).ToString
                        End If

                    Next
                    cmdCG.Parameters.AddWithValue("SaleDate", dtsaledate)
                    cmdCG.Parameters.AddWithValue("PurchaseDate", dtsaledate)
                    ' Rows 67, 68 and 69 give purchase price, improvement and transfer expenses,
                    ' row 71 the gain, and row 73 the shares figure and TotalSTCG.
                    cmdCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(67, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value))
                    cmdCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(69, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(71, 4).Value))
                    cmdCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(73, 4).Value))
                    cmdCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(73, 4).Value))
                    cmdCG.Parameters.AddWithValue("CGType", "LTCG")
                    cmdCG.Parameters.AddWithValue("TaxRate", "20")
                    cmdCG.Parameters.AddWithValue("TotalInvestment", 0)
                    cmdCG.Parameters.AddWithValue("RowID", (i).ToString)
                    cmdCG.ExecuteNonQuery()

                    ' An improvement row is added when the row 68 cost is nonzero, linked by the
                    ' current i.
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value) <> 0 Then
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(@AssesseeNo,@AY,@AssetNo,@ImprovementFY,@ImprovementCost,@ImprovementCostIndex)"
                        Dim cmdImp As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                        cmdImp.Parameters.AddWithValue("AssesseeNo", lnAssNo)
                        cmdImp.Parameters.AddWithValue("AY", strAY)
                        cmdImp.Parameters.AddWithValue("AssetNo", i)
                        cmdImp.Parameters.AddWithValue("ImprovementFY", strFY)
                        cmdImp.Parameters.AddWithValue("ImprovementCost", Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value))
                        cmdImp.Parameters.AddWithValue("ImprovementCostIndex", Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value))
                        cmdImp.ExecuteNonQuery()
                    End If

                    ' After this, i is one more than the number of CapitalGain rows inserted, and
                    ' nothing later reads it.
                    i = i + 1
                End If

        End Select

    End Sub

End Class
