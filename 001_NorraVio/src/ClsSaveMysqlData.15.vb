' Saves the capital-gain figures from the ITR-2 form's short-term and long-term grids into the
' MySQL tables CapitalGain and CGImprovement, for one assessee and the assessment year in strAY.
' SaveCG2019 first deletes that assessee's rows for the year. It then checks six fixed blocks of
' grid rows in a set order: three short-term, then three long-term. For each block that holds
' figures it inserts one CapitalGain row, and it adds a CGImprovement row when that block's
' improvement cost is nonzero. A local counter numbers the inserted gain rows and links each
' improvement row to its gain row. The method uses strsql, strAY, strFY, cnTPITMysql and RunSql,
' none of which are declared inside it, and it reads the grids of frmITR2 directly.
Imports NorraVio.TPITRMod1

Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient

Imports System.Xml.XPath
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' Runs only when ITRName is exactly the string "2"; any other value leaves both tables
    ''' untouched. lnAssNo is turned into text with ToString and keys every delete and insert. Grid
    ''' cells are read as Cells(row, column) with zero-based indexes, and column 4 holds every
    ''' amount read here.
    ''' </summary>
    Private Sub SaveCG2019(ByVal ITRName As String, ByVal lnAssNo As Long)
        ''''Capital Gain
        'CY00
        Select Case ITRName
            ' All deleting and inserting sits inside this one Case, so a different form type
            ' cannot clear the saved data.
            Case "2"

                ' Improvement rows go first, before the gain rows they point to through AssetNo.
                ' The filter matches both the assessee and the year, so other years' rows stay.
                strsql = "Delete from CGImprovement where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                RunSql(strsql)
                ' Clearing the year's rows first makes every save a full replace. Without it, a
                ' second save would add rows beside the old ones with RowID values that clash.
                strsql = "Delete from CapitalGain where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                RunSql(strsql)
                'CY01 STCG 
                Dim intRowId As Short = 1
                ' Short-term block read from rows 2 to 12 of the STCG grid. It is written when the
                ' sale price in row 9 is positive, or when the gain in row 10 is nonzero, so a
                ' loss also counts.
                If Val(frmITR2.sprSTCG_Sheet1.Cells(9, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(10, 4).Value) <> 0 Then
                    ' Parameterised insert: grid values go in as bound values, not as text joined
                    ' into the SQL.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"
                    ' Opens the connection only when it is not already open; calling Open on an
                    ' open MySqlConnection throws.
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    ' Each block makes its own command inside its If, so parameters from one block
                    ' never carry over into the next.
                    Dim sqlcmdInsertCapitalGain As New MySqlCommand(strsql, cnTPITMysql)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AY", strAY)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetType", "Building")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetDesc", "Building")
                    ' Val turns the cell's value into a Double; the text "1200" gives 1200.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(2, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("ValuationForStamp", Val(frmITR2.sprSTCG_Sheet1.Cells(3, 4).Value))

                    ' Default sale date is "01/03/" plus the first four characters of strAY. If
                    ' strAY starts with "2019", this gives "01/03/2019".
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    ' Checks row 2 of the set-off grid from column 1 up to one less than its
                    ' non-empty column count. When that count is 1 or less, the loop does not run
                    ' and the default date stays.
                    For df As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' A positive cell sets the date to "10/06/" of the year before the one
                        ' taken from strAY: "2019" becomes "10/06/2018". Later positive columns
                        ' set the same value again, so the result depends only on whether at least
                        ' one such cell is positive.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, df).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, df).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, df).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    ' The date is stored as a day/month/year string, not as a DateTime, so the
                    ' column receives exactly this text.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SaleDate", strSaleDate)
                    ' PurchaseDate gets the same string as SaleDate.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(6, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(8, 4).Value))
                    ' CapitalGain takes row 10, the same cell tested in the entry condition.
                    ' CapitalGainShares and TotalSTCG both take row 12.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(10, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(12, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalLTCG", 0)
                    ' TotalSTCG repeats the row 12 value, and TotalLTCG is fixed at 0 for this
                    ' short-term row.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(12, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CGType", "STCG")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalInvestment", 0)
                    ' RowID is bound as the counter's text, so the first inserted gain row stores
                    ' "1".
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("RowID", intRowId.ToString)
                    ' Runs immediately. Any database error surfaces here and stops the later
                    ' blocks, after the delete has already run.
                    sqlcmdInsertCapitalGain.ExecuteNonQuery()
                    'CGImprovement
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value) = 0 Then
                    Else
                        ' Written only when the improvement cost in row 7 is nonzero. AssetNo
                        ' takes the current intRowId before it is incremented, which ties this row
                        ' to the gain row just inserted. ImprovementCost and ImprovementCostIndex
                        ' both get the same raw row 7 amount, and ImprovementFY comes from strFY.
                        ' Values are joined into the SQL text and passed to RunSql.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & intRowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value).ToString & "," & Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If

                    ' Increment comes after both inserts, so the gain row and its improvement row
                    ' share one number.
                    intRowId = intRowId + 1
                End If
                'CY01 STCG Rate
                If Val(frmITR2.sprSTCG_Sheet1.Cells(14, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(19, 4).Value) <> 0 Then
                    ' Second short-term block, read from rows 14 to 22. Its column list has no
                    ' ValuationForStamp, so that column gets whatever the table supplies when a
                    ' value is absent.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"
                    ' Same open-if-needed check as the first block; the blocks can run in any
                    ' combination, so each one checks again.
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim sqlcmdInsertCapitalGain As New MySqlCommand(strsql, cnTPITMysql)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AY", strAY)
                    ' AssetType holds the label text; AssetDesc is saved as an empty string for
                    ' this block.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetType", "STCG111A @ 15% (Specify)")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetDesc", "")
                    ' Sale price from row 14, the same cell used in this block's entry test
                    ' alongside row 19.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(14, 4).Value))
                    ' Same date rule as the first block: the default is March 1 of the strAY year.
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    For df As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' This block checks row 0 of the set-off grid, not row 2, so its date can
                        ' differ from the first block's date.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, df).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, df).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, df).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    ' The date again fills both SaleDate and PurchaseDate.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SaleDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(16, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(18, 4).Value))
                    ' Gain from row 20, while TotalSTCG and CapitalGainShares take row 22.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(20, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(22, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalLTCG", 0)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(22, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CGType", "STCG")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalInvestment", 0)
                    ' Takes the counter as it stands, so this row gets 1 or 2 depending on whether
                    ' the first block was written.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("RowID", intRowId.ToString)
                    sqlcmdInsertCapitalGain.ExecuteNonQuery()
                    'CGImprovement
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value) = 0 Then
                    Else
                        ' Improvement row for this block, linked through the current intRowId. The
                        ' row 17 amount fills both the cost and the indexed cost.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & intRowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value).ToString & "," & Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If
                    ' Moves the counter past this block's RowID so the next written block gets the
                    ' following number.
                    intRowId = intRowId + 1
                End If


                'CY01 STCG 
                If Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(52, 4).Value) <> 0 Then
                    ' Third short-term block, read from rows 47 to 53. It is written when row 47
                    ' is positive or row 52 is nonzero, and it uses the full column list again,
                    ' with ValuationForStamp.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim sqlcmdInsertCapitalGain As New MySqlCommand(strsql, cnTPITMysql)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AY", strAY)
                    ' AssetType is a fixed label; AssetDesc is empty, as in the second block.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetType", "STCG @ Applicable Rate (Specify)")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetDesc", "")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value))
                    ' ValuationForStamp repeats the row 47 sale price, so the two columns match
                    ' for this row.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("ValuationForStamp", Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value))

                    ' Default date is rebuilt from strAY for each block rather than reused.
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    For df As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' Row 2 of the set-off grid again, the same row the first block checks.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, df).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, df).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, df).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SaleDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(49, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(51, 4).Value))
                    ' CapitalGain, CapitalGainShares and TotalSTCG all come from row 53 in this
                    ' block.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalLTCG", 0)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CGType", "STCG")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalInvestment", 0)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("RowID", intRowId.ToString)
                    sqlcmdInsertCapitalGain.ExecuteNonQuery()
                    'CGImprovement
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value) = 0 Then
                    Else
                        ' Improvement cost from row 50, the same cell bound to TotalImprovement
                        ' above. No row is written when it reads 0.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & intRowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value).ToString & "," & Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If
                    ' Advances the counter before the long-term blocks, which continue the same
                    ' RowID sequence instead of starting again at 1.
                    intRowId = intRowId + 1
                End If


                'LTCG
                If Val(frmITR2.sprLTCG_Sheet1.Cells(4, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(9, 4).Value) > 0 Then
                    ' First long-term block, from the LTCG grid rows 4 to 12. Its entry test needs
                    ' row 4 or row 9 to be strictly positive, so a negative row 9 alone does not
                    ' create a row. The column list adds TaxRate.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim sqlcmdInsertCapitalGain As New MySqlCommand(strsql, cnTPITMysql)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AY", strAY)
                    ' AssetType holds the rate label, while AssetDesc is the fixed text
                    ' "Building".
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetType", "LTCG @ 20% (Specify)")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetDesc", "Building")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(4, 4).Value))
                    ' ValuationForStamp is bound to 0 for every long-term block instead of being
                    ' read from the grid.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("ValuationForStamp", 0)
                    ' Same date default; the scan below looks at row 4 of the set-off grid.
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    For df As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' One positive cell in row 4 moves the date to "10/06/" of the previous
                        ' year.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, df).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, df).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, df).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SaleDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(6, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(8, 4).Value))
                    ' Gain comes from row 12 of the LTCG grid.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(12, 4).Value))
                    ' CapitalGainShares reads row 53 of the LTCG grid, outside this block's rows 4
                    ' to 12.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(53, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalLTCG", 0)
                    ' The row 12 gain is bound to TotalSTCG, and TotalLTCG is bound to 0.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(12, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CGType", "LTCG")
                    ' TaxRate is sent as the text "20", not as a number.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TaxRate", "20")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalInvestment", 0)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("RowID", intRowId.ToString)
                    sqlcmdInsertCapitalGain.ExecuteNonQuery()
                    'CGImprovement
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value) = 0 Then
                    Else
                        ' Improvement row for the first long-term block, taken from LTCG row 7 and
                        ' linked by the current intRowId.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & intRowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value).ToString & "," & Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If

                    ' Counter moves on so the next long-term block gets a new RowID.
                    intRowId = intRowId + 1
                End If

                If Val(frmITR2.sprLTCG_Sheet1.Cells(14, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(19, 4).Value) > 0 Then
                    ' Second long-term block, rows 14 to 22. It is written when row 14 or row 19
                    ' is positive and uses the same column list as the first long-term block.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim sqlcmdInsertCapitalGain As New MySqlCommand(strsql, cnTPITMysql)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AY", strAY)
                    ' The asset-type label is stored verbatim; AssetDesc is again "Building".
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetType", "LTCG bonds or debenture(other than capital indexed bond issued by Government)")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetDesc", "Building")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(14, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("ValuationForStamp", 0)
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    For df As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' Scans row 4 of the set-off grid, the same row the first long-term block
                        ' uses, so both get the same date.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, df).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, df).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, df).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SaleDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(16, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(18, 4).Value))
                    ' Gain from row 20; CapitalGainShares and TotalSTCG both take row 22.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(20, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(22, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalLTCG", 0)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(22, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CGType", "LTCG")
                    ' TaxRate is "20" for this block as well.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TaxRate", "20")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalInvestment", 0)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("RowID", intRowId.ToString)
                    sqlcmdInsertCapitalGain.ExecuteNonQuery()
                    'CGImprovement
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value) = 0 Then
                    Else
                        ' Improvement amount from LTCG row 17, written twice into the cost and
                        ' indexed-cost columns.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & intRowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value).ToString & "," & Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If

                    ' Counter step after the second long-term block.
                    intRowId = intRowId + 1
                End If

                'LTCG
                If Val(frmITR2.sprLTCG_Sheet1.Cells(65, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(70, 4).Value) > 0 Then
                    ' Last long-term block, rows 65 to 73. It is written when row 65 or row 70 is
                    ' positive.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim sqlcmdInsertCapitalGain As New MySqlCommand(strsql, cnTPITMysql)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AY", strAY)
                    ' AssetType carries this block's rate label text.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetType", "LTCG @ 10% (Specify)")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("AssetDesc", "Building")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(65, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("ValuationForStamp", 0)
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    For df As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' This block checks row 3 of the set-off grid for its date.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, df).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, df).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, df).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("SaleDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(67, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(69, 4).Value))
                    ' Gain from row 71; CapitalGainShares and TotalSTCG both take row 73.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(71, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(73, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalLTCG", 0)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(73, 4).Value))
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("CGType", "LTCG")
                    ' TaxRate is bound to "20" here too.
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TaxRate", "20")
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("TotalInvestment", 0)
                    sqlcmdInsertCapitalGain.Parameters.AddWithValue("RowID", intRowId.ToString)
                    sqlcmdInsertCapitalGain.ExecuteNonQuery()
                    'CGImprovement
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value) = 0 Then
                    Else
                        ' Improvement row from LTCG row 68, linked to this block's RowID, with the
                        ' cost copied into both amount columns.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & intRowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value).ToString & "," & Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If

                    ' Last increment. The counter goes out of scope with the method, so numbering
                    ' restarts at 1 on the next save, which matches the delete done at the start.
                    intRowId = intRowId + 1
                End If
        End Select
    End Sub

End Class
