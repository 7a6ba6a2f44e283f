' Saves the capital-gain figures of the ITR-2 form into the CapitalGain and CGImprovement tables
' for one assessee and assessment year. It first deletes all existing rows for that assessee and
' year. It then inserts up to six CapitalGain rows: three short-term blocks read from the sprSTCG
' sheet and three long-term blocks read from the sprLTCG sheet. Each block gets the next RowId
' and, when its improvement cell is non-zero, also writes a CGImprovement row keyed by that same
' RowId. The code relies on shared class state (strsql, strAY, strFY, the cnTPIT connection and
' the RunSql helper) and on the cell layout of the frmITR2 sheets.
Imports System.Data.SqlClient

Partial Public Class clsSaveData

    ''' <summary>
    ''' Rebuilds the capital-gain rows from the current grid values, so saving the same return twice
    ''' replaces the earlier rows instead of adding to them. lnAssNo identifies the assessee, and
    ''' the class field strAY supplies the assessment year for every delete and insert.
    ''' </summary>
    Private Sub SaveCG2019(ITRName As String, lnAssNo As Long)
        ' Only ITRName "2" is handled. For any other value the method returns without deleting or
        ' inserting anything, so rows saved earlier stay as they are.
        Select Case ITRName
            Case "2"
                '''''''''''''''''''''''''''''''Capital Gain'''''''''''''''''''''''''''''''''''''''''''
                '''''''''''''''''''''''''Capital Gain Short Term Normal Rate'''''''''''''''''''''''''''''''''''''
                strsql = "Delete from CGImprovement where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                ' Both tables are cleared for this assessee and year before any insert.
                ' CGImprovement goes first, then CapitalGain. This ordering means the AssetNo
                ' links in CGImprovement are never left pointing at CapitalGain rows from an
                ' earlier save.
                RunSql(strsql)
                strsql = "Delete from CapitalGain where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                RunSql(strsql)
                ' Holds the next free row number. It starts at 1 and grows by one only when a
                ' block actually inserts, so the rows written are numbered consecutively. For
                ' example, if only the second and fourth blocks fire, they get RowID 1 and 2.
                Dim RowId As Int16 = 1
                ' The first short-term block writes a row when cell (9,4) is positive or cell
                ' (10,4) is non-zero. Because of the Or, a block whose sale-side cell is empty
                ' still saves a row when only its gain cell (10,4) holds a value.
                If Val(frmITR2.sprSTCG_Sheet1.Cells(9, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(10, 4).Value) <> 0 Then
                    '''''''''''''''''''''Capital Gain
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)" &
                "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"

                    ' The shared connection is opened only when it is not already open, and it is
                    ' left open afterwards. Each later block repeats this check before it executes
                    ' its own command.
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cm As SqlCommand
                    ' Each block builds a fresh SqlCommand on cnTPIT with its own parameter set.
                    ' Unlike the deletes, the main insert passes its values as parameters.
                    cm = New SqlCommand(strsql, cnTPIT)
                    cm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cm.Parameters.AddWithValue("AY", strAY)
                    cm.Parameters.AddWithValue("AssetType", "Building")
                    cm.Parameters.AddWithValue("AssetDesc", "Building")
                    cm.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(2, 4).Value))
                    cm.Parameters.AddWithValue("ValuationForStamp", Val(frmITR2.sprSTCG_Sheet1.Cells(3, 4).Value))
                    ' Default holding date, in day/month/year order as text, using the first four
                    ' characters of strAY. If strAY begins with 2019, the default is "01/03/2019".
                    Dim strHoldingDate As String = "01/03/" & Left(strAY, 4)
                    ' Walks the set-off sheet from column 1 up to the last non-empty column,
                    ' reading row 2. If any column in that row holds a positive value, the date
                    ' becomes "10/06/" plus the year before, for example "10/06/2018" when strAY
                    ' begins with 2019. Otherwise the default stays.
                    For i As Int16 = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strHoldingDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strHoldingDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strHoldingDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    ' The same date string is stored as both SaleDate and PurchaseDate.
                    cm.Parameters.AddWithValue("SaleDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchaseDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(6, 4).Value))
                    cm.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value))
                    cm.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(8, 4).Value))
                    ' CapitalGain comes from cell (10,4). CapitalGainShares and TotalSTCG both
                    ' come from cell (12,4), so those two columns always hold equal values for
                    ' this row.
                    cm.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(10, 4).Value))
                    cm.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(12, 4).Value))
                    cm.Parameters.AddWithValue("TotalLTCG", 0)
                    cm.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(12, 4).Value))

                    cm.Parameters.AddWithValue("CGType", "STCG")

                    cm.Parameters.AddWithValue("TotalInvestment", 0)
                    ' RowID is passed as text, and the same RowId value becomes AssetNo in the
                    ' matching CGImprovement row.
                    cm.Parameters.AddWithValue("RowID", RowId.ToString)
                    cm.ExecuteNonQuery()
                    ' An improvement row is added only when the improvement cell (7,4) is
                    ' non-zero. A negative value also qualifies, because the test is "not equal to
                    ' zero".
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value) <> 0 Then
                        ' This insert joins its values into the SQL text. ImprovementCost and
                        ' ImprovementCostIndex both receive the same cell value, and ImprovementFY
                        ' comes from the class field strFY.
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & RowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value).ToString & "," & Val(frmITR2.sprSTCG_Sheet1.Cells(7, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If

                    ' Moves to the next row number only after this block has written its rows, so
                    ' the next block that fires does not reuse this AssetNo.
                    RowId += 1
                End If

                ' The second short-term block, keyed on sale cell (14,4) being positive or gain
                ' cell (19,4) being non-zero. Its source cells run from row 14 to row 22 of the
                ' same sheet.
                If Val(frmITR2.sprSTCG_Sheet1.Cells(14, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(19, 4).Value) <> 0 Then

                    '''''''''''''''''''''Capital Gain STCG @111A of IT Act
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)" &
                     "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cm As SqlCommand
                    cm = New SqlCommand(strsql, cnTPIT)
                    cm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cm.Parameters.AddWithValue("AY", strAY)
                    ' AssetType holds the descriptive label text, and AssetDesc is left empty for
                    ' this row.
                    cm.Parameters.AddWithValue("AssetType", "STCG111A @ 15% (Specify)")
                    cm.Parameters.AddWithValue("AssetDesc", "")
                    ' This insert has no ValuationForStamp column, so the column is not set by
                    ' this block.
                    cm.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(14, 4).Value))

                    Dim strHoldingDate As String = "01/03/" & Left(strAY, 4)
                    For i As Int16 = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' Unlike the first block, this block reads row 0 of the set-off sheet to
                        ' choose the date. A positive value in any column of row 0 gives "10/06/"
                        ' plus the previous year.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, i).Value) > 0 Then
                            strHoldingDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, i).Value) > 0 Then
                            strHoldingDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(0, i).Value) > 0 Then
                            strHoldingDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    cm.Parameters.AddWithValue("SaleDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchaseDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(16, 4).Value))
                    cm.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value))
                    cm.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(18, 4).Value))
                    cm.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(20, 4).Value))
                    cm.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(22, 4).Value))
                    cm.Parameters.AddWithValue("TotalLTCG", 0)
                    cm.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(22, 4).Value))

                    cm.Parameters.AddWithValue("CGType", "STCG")

                    cm.Parameters.AddWithValue("TotalInvestment", 0)
                    cm.Parameters.AddWithValue("RowID", RowId.ToString)
                    ' Executes the insert before the improvement check, so the CapitalGain row
                    ' always exists before its CGImprovement row refers to it.
                    cm.ExecuteNonQuery()
                    ' The improvement row for this block is keyed on cell (17,4), which is the
                    ' same cell passed as TotalImprovement above.
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value) <> 0 Then
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & RowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value).ToString & "," & Val(frmITR2.sprSTCG_Sheet1.Cells(17, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If
                    RowId += 1
                End If

                ' The third short-term block reads rows 47 to 53 of the STCG sheet. It fires when
                ' sale cell (47,4) is positive or gain cell (52,4) is non-zero.
                If Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value) > 0 Or Val(frmITR2.sprSTCG_Sheet1.Cells(52, 4).Value) <> 0 Then
                    '''''''''''''''''''''Capital Gain STCG
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID)" &
                    "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID)"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cm As SqlCommand
                    cm = New SqlCommand(strsql, cnTPIT)
                    cm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cm.Parameters.AddWithValue("AY", strAY)
                    cm.Parameters.AddWithValue("AssetType", "STCG @ Applicable Rate (Specify)")
                    cm.Parameters.AddWithValue("AssetDesc", "")
                    cm.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value))
                    ' ValuationForStamp is filled from sale cell (47,4), so for this row it always
                    ' equals SalePrice.
                    cm.Parameters.AddWithValue("ValuationForStamp", Val(frmITR2.sprSTCG_Sheet1.Cells(47, 4).Value))
                    Dim strHoldingDate As String = "01/03/" & Left(strAY, 4)
                    For i As Int16 = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' Uses row 2 of the set-off sheet, the same row as the first short-term
                        ' block, so both blocks get the same date whenever they both fire.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strHoldingDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strHoldingDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(2, i).Value) > 0 Then
                            strHoldingDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    cm.Parameters.AddWithValue("SaleDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchaseDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprSTCG_Sheet1.Cells(49, 4).Value))
                    cm.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value))
                    cm.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprSTCG_Sheet1.Cells(51, 4).Value))
                    ' CapitalGain, CapitalGainShares and TotalSTCG all take cell (53,4), so the
                    ' three columns always hold the same number for this row.
                    cm.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    cm.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))
                    cm.Parameters.AddWithValue("TotalLTCG", 0)
                    cm.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprSTCG_Sheet1.Cells(53, 4).Value))

                    cm.Parameters.AddWithValue("CGType", "STCG")

                    cm.Parameters.AddWithValue("TotalInvestment", 0)
                    cm.Parameters.AddWithValue("RowID", RowId.ToString)
                    cm.ExecuteNonQuery()
                    If Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value) <> 0 Then
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & RowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value).ToString & "," & Val(frmITR2.sprSTCG_Sheet1.Cells(50, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If
                    RowId += 1
                End If

                ' The first long-term block reads the LTCG sheet. Both of its trigger tests use
                ' "greater than zero", so a negative value in gain cell (9,4) alone does not write
                ' a row.
                If Val(frmITR2.sprLTCG_Sheet1.Cells(4, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(9, 4).Value) > 0 Then
                    '''''''Normal Case
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)" &
                    "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cm As SqlCommand
                    cm = New SqlCommand(strsql, cnTPIT)
                    cm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cm.Parameters.AddWithValue("AY", strAY)
                    ' This block and the next two also set a TaxRate column, which the short-term
                    ' inserts leave out. AssetDesc is the fixed text "Building" here.
                    cm.Parameters.AddWithValue("AssetType", "LTCG @ 20% (Specify)")
                    cm.Parameters.AddWithValue("AssetDesc", "Building")
                    cm.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(4, 4).Value))
                    cm.Parameters.AddWithValue("ValuationForStamp", 0)
                    Dim strHoldingDate As String = "01/03/" & Left(strAY, 4)
                    For i As Int16 = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' The date for this block follows row 4 of the set-off sheet. The same
                        ' loop rule applies: any positive column gives "10/06/" plus the previous
                        ' year.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strHoldingDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strHoldingDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strHoldingDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    cm.Parameters.AddWithValue("SaleDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchaseDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(6, 4).Value))
                    cm.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value))
                    cm.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(8, 4).Value))
                    ' CapitalGain comes from cell (12,4), and CapitalGainShares is read from cell
                    ' (53,4) of the LTCG sheet.
                    cm.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(12, 4).Value))
                    cm.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(53, 4).Value))
                    ' TotalLTCG is written as 0, and the gain from cell (12,4) is written to
                    ' TotalSTCG, even though CGType is "LTCG".
                    cm.Parameters.AddWithValue("TotalLTCG", 0)
                    cm.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(12, 4).Value))
                    cm.Parameters.AddWithValue("CGType", "LTCG")
                    ' TaxRate is passed as the text "20" rather than as a number.
                    cm.Parameters.AddWithValue("TaxRate", "20")
                    cm.Parameters.AddWithValue("TotalInvestment", 0)
                    cm.Parameters.AddWithValue("RowID", RowId.ToString)
                    cm.ExecuteNonQuery()
                    ' The improvement row is keyed on cell (7,4), which is the same source as
                    ' TotalImprovement for this block.
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value) <> 0 Then
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & RowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value).ToString & "," & Val(frmITR2.sprLTCG_Sheet1.Cells(7, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If
                    RowId += 1
                End If
                ' The second long-term block reads rows 14 to 22 of the LTCG sheet. It fires only
                ' when sale cell (14,4) or gain cell (19,4) is positive.
                If Val(frmITR2.sprLTCG_Sheet1.Cells(14, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(19, 4).Value) > 0 Then
                    '''''''Normal Case
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)" &
                    "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cm As SqlCommand
                    cm = New SqlCommand(strsql, cnTPIT)
                    cm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cm.Parameters.AddWithValue("AY", strAY)
                    ' AssetType carries the bonds-or-debentures label, while AssetDesc is still
                    ' set to "Building".
                    cm.Parameters.AddWithValue("AssetType", "LTCG bonds or debenture(other than capital indexed bond issued by Government)")
                    cm.Parameters.AddWithValue("AssetDesc", "Building")
                    cm.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(14, 4).Value))
                    cm.Parameters.AddWithValue("ValuationForStamp", 0)
                    Dim strHoldingDate As String = "01/03/" & Left(strAY, 4)
                    For i As Int16 = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' Reads row 4 of the set-off sheet, the same row as the previous block, so
                        ' the two long-term rows share one date rule.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strHoldingDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strHoldingDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(4, i).Value) > 0 Then
                            strHoldingDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    cm.Parameters.AddWithValue("SaleDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchaseDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(16, 4).Value))
                    cm.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value))
                    cm.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(18, 4).Value))
                    cm.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(20, 4).Value))
                    ' CapitalGainShares and TotalSTCG both take cell (22,4), while CapitalGain
                    ' takes cell (20,4).
                    cm.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(22, 4).Value))
                    cm.Parameters.AddWithValue("TotalLTCG", 0)
                    cm.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(22, 4).Value))
                    cm.Parameters.AddWithValue("CGType", "LTCG")
                    cm.Parameters.AddWithValue("TaxRate", "20")
                    cm.Parameters.AddWithValue("TotalInvestment", 0)
                    cm.Parameters.AddWithValue("RowID", RowId.ToString)
                    cm.ExecuteNonQuery()
                    ' As in the other blocks, the improvement row reuses the RowId just inserted
                    ' as its AssetNo.
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value) <> 0 Then
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & RowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value).ToString & "," & Val(frmITR2.sprLTCG_Sheet1.Cells(17, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If
                    RowId += 1
                End If

                ' The third long-term block reads rows 65 to 73 of the LTCG sheet. It fires when
                ' sale cell (65,4) or gain cell (70,4) is positive.
                If Val(frmITR2.sprLTCG_Sheet1.Cells(65, 4).Value) > 0 Or Val(frmITR2.sprLTCG_Sheet1.Cells(70, 4).Value) > 0 Then
                    '''''''Normal Case
                    strsql = "Insert into CapitalGain (AssesseeNo,AY,AssetType,AssetDesc,SalePrice,ValuationForStamp,SaleDate,PurchasePrice,PurchaseDate,TransferExpences,TotalImprovement,CapitalGain,CapitalGainShares,TotalInvestment,TotalLTCG,TotalSTCG,CGType,RowID,TaxRate)" &
                    "values(@AssesseeNo,@AY,@AssetType,@AssetDesc,@SalePrice,@ValuationForStamp,@SaleDate,@PurchasePrice,@PurchaseDate,@TransferExpences,@TotalImprovement,@CapitalGain,@CapitalGainShares,@TotalInvestment,@TotalLTCG,@TotalSTCG,@CGType,@RowID,@TaxRate)"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cm As SqlCommand
                    cm = New SqlCommand(strsql, cnTPIT)
                    cm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cm.Parameters.AddWithValue("AY", strAY)
                    cm.Parameters.AddWithValue("AssetType", "LTCG @ 10% (Specify)")
                    cm.Parameters.AddWithValue("AssetDesc", "Building")
                    cm.Parameters.AddWithValue("SalePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(65, 4).Value))
                    cm.Parameters.AddWithValue("ValuationForStamp", 0)
                    Dim strHoldingDate As String = "01/03/" & Left(strAY, 4)
                    For i As Int16 = 1 To frmITR2.sprSetOffCY17_Sheet1.NonEmptyColumnCount - 1
                        ' The date for this block follows row 3 of the set-off sheet.
                        If Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, i).Value) > 0 Then
                            strHoldingDate = "10/06/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, i).Value) > 0 Then
                            strHoldingDate = "10/09/" & (Val(Left(strAY, 4)) - 1).ToString
                        ElseIf Val(frmITR2.sprSetOffCY17_Sheet1.Cells(3, i).Value) > 0 Then
                            strHoldingDate = "10/12/" & (Val(Left(strAY, 4)) - 1).ToString
                        End If
                    Next
                    cm.Parameters.AddWithValue("SaleDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchaseDate", strHoldingDate)
                    cm.Parameters.AddWithValue("PurchasePrice", Val(frmITR2.sprLTCG_Sheet1.Cells(67, 4).Value))
                    cm.Parameters.AddWithValue("TotalImprovement", Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value))
                    cm.Parameters.AddWithValue("TransferExpences", Val(frmITR2.sprLTCG_Sheet1.Cells(69, 4).Value))
                    cm.Parameters.AddWithValue("CapitalGain", Val(frmITR2.sprLTCG_Sheet1.Cells(71, 4).Value))
                    ' CapitalGainShares and TotalSTCG both come from cell (73,4), and CapitalGain
                    ' comes from cell (71,4).
                    cm.Parameters.AddWithValue("CapitalGainShares", Val(frmITR2.sprLTCG_Sheet1.Cells(73, 4).Value))
                    cm.Parameters.AddWithValue("TotalLTCG", 0)
                    cm.Parameters.AddWithValue("TotalSTCG", Val(frmITR2.sprLTCG_Sheet1.Cells(73, 4).Value))
                    cm.Parameters.AddWithValue("CGType", "LTCG")
                    ' TaxRate is written as the text "20" for this block as well.
                    cm.Parameters.AddWithValue("TaxRate", "20")
                    cm.Parameters.AddWithValue("TotalInvestment", 0)
                    cm.Parameters.AddWithValue("RowID", RowId.ToString)
                    cm.ExecuteNonQuery()
                    ' The improvement row is keyed on cell (68,4), the same cell used for
                    ' TotalImprovement above.
                    If Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value) <> 0 Then
                        strsql = "Insert Into CGImprovement(AssesseeNo,AY,AssetNo,ImprovementFY,ImprovementCost,ImprovementCostIndex) values(" & lnAssNo.ToString & ",'" & strAY & "'," & RowId.ToString & ",'" & strFY & "'," & Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value).ToString & "," & Val(frmITR2.sprLTCG_Sheet1.Cells(68, 4).Value).ToString & ")"
                        RunSql(strsql)
                    End If
                    ' This is the last block, so the final RowId value is not used after this
                    ' increment. With all six blocks firing, the rows written are numbered 1 to 6.
                    RowId += 1
                End If

        End Select
    End Sub
End Class
