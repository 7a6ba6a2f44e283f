' Saves the capital-gain schedule of an ITR-2 return from the form's spreadsheet grids into the
' CapitalGain and CGImprovement tables for one assessee and assessment year. For this return type
' it first deletes the assessee's rows for the year in both tables. It then runs up to six guarded
' blocks, three short-term and three long-term, and each block that passes inserts one CapitalGain
' row. The blocks share the class-level strsql buffer, the cnTPIT connection and the strAY/strFY
' year strings, plus a running RowID that ties each improvement row to its asset row. Because
' numbering depends on which earlier blocks ran, the blocks must run in this order.
Imports System.Data.SqlClient

Partial Public Class clsSaveData

    ''' <summary>
    ''' ITRName selects the return layout and lnAssNo is the assessee key; any ITRName other than
    ''' "2" falls through the Select and nothing is deleted or written.
    ''' </summary>
    Private Sub SaveCG(ITRName As String, lnAssNo As Long)
        Select Case ITRName
            Case "2"
                ' Both tables are cleared for this assessee and year before any insert, so saving
                ' the form again replaces the earlier set instead of adding duplicate RowIDs; here
                ' the assessee number is quoted as text, while the CGImprovement inserts below
                ' write it unquoted.
                strsql = "Delete from CGImprovement where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                Call RunSql(strsql)

                ' This delete runs through RunSql with concatenated text, while the CapitalGain
                ' inserts below use a parameterised SqlCommand on cnTPIT directly.
                strsql = "Delete from CapitalGain where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                Call RunSql(strsql)
                ' lnRowID numbers only the rows actually inserted, so a block's RowID depends on
                ' which earlier blocks ran; if the building block is skipped, the 111A row becomes
                ' RowID 1.
                Dim lnRowID As Short = 1
                'STCG on Building
                If (Val(frmITR2.sprSTCG_Sheet1.Cells(9, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(10, 4).Value) <> 0) Then
                    ' The short-term building row is written when grid row 9 is positive or grid
                    ' row 10 is non-zero, so a negative row-10 figure alone still produces a
                    ' record; Val turns non-numeric cell text into 0.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"
                    ' The connection is opened only when it is not already open and is left open
                    ' afterwards, so later blocks and later callers reuse it.
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    ' A new command is built per block from the current strsql, so strsql must
                    ' hold this block's insert text before this line and not be overwritten until
                    ' then.
                    Dim cmdLTCG As New SqlClient.SqlCommand(strsql, cnTPIT)
                    ' The key is passed as text here, so the parameter carries a string even
                    ' though it comes from a Long.
                    cmdLTCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdLTCG.Parameters.AddWithValue("AY", strAY)
                    cmdLTCG.Parameters.AddWithValue("AssetType", "Building")
                    cmdLTCG.Parameters.AddWithValue("AssetDesc", "Building")
                    ' Sale price comes from grid row 2, and stamp valuation from row 3, both in
                    ' column 4 of the short-term grid.
                    cmdLTCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(2, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("ValuationForStamp", Val(frmITR2.sprSTCG_Sheet1.Cells(3, 4).Value))
                    ' The default date is 1 March of the first four characters of strAY; for strAY
                    ' "2017-18" this gives "01/03/2017", and it stays so when no set-off cell
                    ' qualifies.
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    ' The loop scans the set-off grid's columns from 1 up to one less than its
                    ' non-empty column count, so it never runs when that count is 1 or less; any
                    ' positive cell in row 2 sets the date to "10/06/" and the year before, e.g.
                    ' "10/06/2016" for "2017-18".
                    For i As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next

                    ' The same computed string is stored as both sale and purchase date, so this
                    ' row never carries a separate purchase date.
                    cmdLTCG.Parameters.AddWithValue("SaleDate", strSaleDate)
                    cmdLTCG.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    cmdLTCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(6, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(8, 4).Value))
                    ' CapitalGain takes grid row 10, while CapitalGainShares and TotalSTCG both
                    ' take row 12, so the two totals always match on this row.
                    cmdLTCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(10, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(12, 4).Value))
                    ' TotalLTCG and TotalInvestment are fixed at 0 for every short-term row.
                    cmdLTCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdLTCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(12, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("CGType", "STCG")
                    cmdLTCG.Parameters.AddWithValue("TotalInvestment", 0)
                    cmdLTCG.Parameters.AddWithValue("RowID", lnRowID.ToString)
                    ' The row is written immediately on execute; a failure here throws out of the
                    ' method after the deletes above have already run.
                    cmdLTCG.ExecuteNonQuery()
                    ' An improvement row is written only when the improvement cost in grid row 7
                    ' is non-zero, so a negative cost is still saved.
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value) = 0 Then
                    Else
                        ' ImprovementCost and ImprovementCostIndex both receive the same row-7
                        ' figure, ImprovementFY is strFY, and AssetNo is the current lnRowID,
                        ' which links this record to the CapitalGain row just inserted.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) " _
                       & "values(" & lnAssNo.ToString & ",'" & strAY & "'," & lnRowID.ToString & ",'" & strFY & "'," & Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value).ToString & "," & Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    ' The counter moves on only after both inserts, so the next qualifying block
                    ' gets the next number.
                    lnRowID = lnRowID + 1
                End If
                'STCG 111A at 15%
                If (Val(frmITR2.sprSTCG_Sheet1.Cells(14, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(19, 4).Value) <> 0) Then
                    ' The section 111A row is written when grid row 14 is positive or row 19 is
                    ' non-zero; its column list leaves out ValuationForStamp, so that column takes
                    ' the table's default value.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmdLTCG As New SqlClient.SqlCommand(strsql, cnTPIT)
                    cmdLTCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdLTCG.Parameters.AddWithValue("AY", strAY)
                    cmdLTCG.Parameters.AddWithValue("AssetType", "STCG111A @ 15% (Specify)")
                    ' An empty AssetDesc is stored for this row, unlike the building row.
                    cmdLTCG.Parameters.AddWithValue("AssetDesc", "")
                    cmdLTCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(14, 4).Value))
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    ' This block tests row 0 of the set-off grid instead of row 2; a positive cell
                    ' there sets the date to 10 June of the prior year, otherwise the 1 March
                    ' default stays.
                    For i As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, i).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, i).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, i).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    cmdLTCG.Parameters.AddWithValue("SaleDate", strSaleDate)
                    cmdLTCG.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    cmdLTCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(16, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(18, 4).Value))
                    ' The gain comes from grid row 20, while CapitalGainShares and TotalSTCG both
                    ' come from row 22.
                    cmdLTCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(20, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(22, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdLTCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(22, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("CGType", "STCG")
                    cmdLTCG.Parameters.AddWithValue("TotalInvestment", 0)
                    cmdLTCG.Parameters.AddWithValue("RowID", lnRowID.ToString)
                    cmdLTCG.ExecuteNonQuery()
                    ' The improvement check uses grid row 17, which is the same cell written to
                    ' TotalImprovement above.
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value) = 0 Then
                    Else
                        ' AssetNo again equals the RowID just stored, e.g. 2 when the building row
                        ' was also saved.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) " _
                       & "values(" & lnAssNo.ToString & ",'" & strAY & "'," & lnRowID.ToString & ",'" & strFY & "'," & Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value).ToString & "," & Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    ' After this block the counter is 1, 2 or 3, depending on how many of the
                    ' first two blocks inserted a row.
                    lnRowID = lnRowID + 1
                End If
                'STCG at Applicable Rate
                If (Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(52, 4).Value) <> 0) Then
                    ' The applicable-rate row is written when grid row 47 is positive or row 52 is
                    ' non-zero, reading from the lower section of the same short-term grid.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmdSTCG As New SqlClient.SqlCommand(strsql, cnTPIT)
                    cmdSTCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdSTCG.Parameters.AddWithValue("AY", strAY)
                    cmdSTCG.Parameters.AddWithValue("AssetType", "STCG @ Applicable Rate (Specify)")
                    cmdSTCG.Parameters.AddWithValue("AssetDesc", "")
                    cmdSTCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value))
                    ' SalePrice and ValuationForStamp are both filled from grid row 47, so the two
                    ' columns hold the same amount.
                    cmdSTCG.Parameters.AddWithValue("ValuationForStamp", Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value))
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    ' Like the building block, this reads row 2 of the set-off grid to choose
                    ' between the 1 March default and 10 June of the prior year.
                    For i As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    cmdSTCG.Parameters.AddWithValue("SaleDate", strSaleDate)
                    cmdSTCG.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    cmdSTCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(49, 4).Value))
                    cmdSTCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value))
                    cmdSTCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(51, 4).Value))
                    ' The gain, shares gain and TotalSTCG all take grid row 53, so the three
                    ' columns are equal on this row.
                    cmdSTCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    cmdSTCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    cmdSTCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdSTCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    cmdSTCG.Parameters.AddWithValue("CGType", "STCG")
                    cmdSTCG.Parameters.AddWithValue("TotalInvestment", 0)
                    cmdSTCG.Parameters.AddWithValue("RowID", lnRowID.ToString)
                    cmdSTCG.ExecuteNonQuery()
                    ' The improvement check reads grid row 50, the same cell stored as
                    ' TotalImprovement.
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value) = 0 Then
                    Else
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) " _
                       & "values(" & lnAssNo.ToString & ",'" & strAY & "'," & lnRowID.ToString & ",'" & strFY & "'," & Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value).ToString & "," & Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    ' From here the counter carries on into the long-term blocks, so long-term
                    ' RowIDs follow after any short-term ones.
                    lnRowID = lnRowID + 1
                End If

                ' Long Term Capital Gain.
                'LTCG @ 20%
                If (Val(frmITR2.sprLTCG_Sheet1.Cells(4, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(9, 4).Value) > 0) Then
                    ' The long-term blocks use the separate LTCG grid and add a TaxRate column;
                    ' both guard cells, rows 4 and 9, must be positive to count, so negative
                    ' figures alone never insert a long-term row.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmdLTCG As New SqlClient.SqlCommand(strsql, cnTPIT)
                    cmdLTCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdLTCG.Parameters.AddWithValue("AY", strAY)
                    ' AssetType holds the label text, while AssetDesc is the fixed text "Building"
                    ' for every long-term row.
                    cmdLTCG.Parameters.AddWithValue("AssetType", "LTCG @ 20% (Specify)")
                    cmdLTCG.Parameters.AddWithValue("AssetDesc", "Building")
                    cmdLTCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(4, 4).Value))
                    ' ValuationForStamp is written as 0 for every long-term row, while the
                    ' short-term rows read it from the grid.
                    cmdLTCG.Parameters.AddWithValue("ValuationForStamp", 0)
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    ' Row 4 of the set-off grid drives the sale date for this block and for the
                    ' bonds block below.
                    For i As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    cmdLTCG.Parameters.AddWithValue("SaleDate", strSaleDate)
                    cmdLTCG.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    cmdLTCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(6, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(8, 4).Value))
                    ' CapitalGain comes from LTCG grid row 12 and CapitalGainShares from row 53,
                    ' while TotalSTCG repeats row 12 and TotalLTCG is 0.
                    cmdLTCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(12, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(53, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdLTCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(12, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("CGType", "LTCG")
                    ' TaxRate is passed as the text "20" and left for the database to convert to
                    ' the column's type.
                    cmdLTCG.Parameters.AddWithValue("TaxRate", "20")
                    cmdLTCG.Parameters.AddWithValue("TotalInvestment", 0)
                    cmdLTCG.Parameters.AddWithValue("RowID", lnRowID.ToString)
                    cmdLTCG.ExecuteNonQuery()
                    ' Improvement cost for this asset is LTCG grid row 7; a zero skips the
                    ' CGImprovement insert.
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value) = 0 Then
                    Else
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) " _
                       & "values(" & lnAssNo.ToString & ",'" & strAY & "'," & lnRowID.ToString & ",'" & strFY & "'," & Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value).ToString & "," & Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    lnRowID = lnRowID + 1
                End If
                'LTCG on bonds or debentures at 20%
                If (Val(frmITR2.sprLTCG_Sheet1.Cells(14, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(19, 4).Value) > 0) Then
                    ' The bonds-and-debentures row is written when LTCG grid rows 14 or 19 hold a
                    ' positive amount.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmdLTCG As New SqlClient.SqlCommand(strsql, cnTPIT)
                    cmdLTCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdLTCG.Parameters.AddWithValue("AY", strAY)
                    ' The long AssetType label is stored as given, so the column must be wide
                    ' enough to hold it.
                    cmdLTCG.Parameters.AddWithValue("AssetType", "LTCG bonds or debenture(other than capital indexed bond issued by Government)")
                    cmdLTCG.Parameters.AddWithValue("AssetDesc", "Building")
                    cmdLTCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(14, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("ValuationForStamp", 0)
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    ' This uses the same set-off row 4 as the 20% block, so both rows get the same
                    ' sale date.
                    For i As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    cmdLTCG.Parameters.AddWithValue("SaleDate", strSaleDate)
                    cmdLTCG.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    cmdLTCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(16, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(18, 4).Value))
                    ' The gain is LTCG grid row 20, while CapitalGainShares and TotalSTCG both
                    ' take row 22.
                    cmdLTCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(20, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(22, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdLTCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(22, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("CGType", "LTCG")
                    cmdLTCG.Parameters.AddWithValue("TaxRate", "20")
                    cmdLTCG.Parameters.AddWithValue("TotalInvestment", 0)
                    cmdLTCG.Parameters.AddWithValue("RowID", lnRowID.ToString)
                    cmdLTCG.ExecuteNonQuery()
                    ' The improvement check uses LTCG grid row 17, matching the TotalImprovement
                    ' value above.
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value) = 0 Then
                    Else
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) " _
                       & "values(" & lnAssNo.ToString & ",'" & strAY & "'," & lnRowID.ToString & ",'" & strFY & "'," & Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value).ToString & "," & Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    lnRowID = lnRowID + 1
                End If
                'LTCG @ 10%
                If (Val(frmITR2.sprLTCG_Sheet1.Cells(65, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(70, 4).Value) > 0) Then
                    ' The 10% row reads the lower LTCG section, rows 65 to 73, and is written when
                    ' row 65 or row 70 is positive.
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)" _
                        & "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmdLTCG As New SqlClient.SqlCommand(strsql, cnTPIT)
                    cmdLTCG.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdLTCG.Parameters.AddWithValue("AY", strAY)
                    cmdLTCG.Parameters.AddWithValue("AssetType", "LTCG @ 10% (Specify)")
                    cmdLTCG.Parameters.AddWithValue("AssetDesc", "Building")
                    cmdLTCG.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(65, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("ValuationForStamp", 0)
                    Dim strSaleDate As String = "01/03/" & Left(strAY, 4)
                    ' Row 3 of the set-off grid decides this block's sale date; a positive cell
                    ' gives 10 June of the year before the first four characters of strAY.
                    For i As Short = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, i).Value) > 0 Then
                            strSaleDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, i).Value) > 0 Then
                            strSaleDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, i).Value) > 0 Then
                            strSaleDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    cmdLTCG.Parameters.AddWithValue("SaleDate", strSaleDate)
                    cmdLTCG.Parameters.AddWithValue("PurchaseDate", strSaleDate)
                    cmdLTCG.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(67, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(69, 4).Value))
                    ' The gain is LTCG grid row 71, and CapitalGainShares and TotalSTCG both take
                    ' row 73.
                    cmdLTCG.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(71, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(73, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("TotalLTCG", 0)
                    cmdLTCG.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(73, 4).Value))
                    cmdLTCG.Parameters.AddWithValue("CGType", "LTCG")
                    ' TaxRate is stored as the text "20" on this row too, the same value the two
                    ' blocks above write.
                    cmdLTCG.Parameters.AddWithValue("TaxRate", "20")
                    cmdLTCG.Parameters.AddWithValue("TotalInvestment", 0)
                    cmdLTCG.Parameters.AddWithValue("RowID", lnRowID.ToString)
                    cmdLTCG.ExecuteNonQuery()
                    ' Improvement cost here is LTCG grid row 68; only a non-zero value creates the
                    ' linked CGImprovement row.
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value) = 0 Then
                    Else
                        ' With all six blocks taken, this row's AssetNo is 6, the highest RowID
                        ' this method produces.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) " _
                       & "values(" & lnAssNo.ToString & ",'" & strAY & "'," & lnRowID.ToString & ",'" & strFY & "'," & Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value).ToString & "," & Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    ' The final increment leaves the counter one past the last RowID written.
                    lnRowID = lnRowID + 1
                End If


        End Select
    End Sub

End Class
