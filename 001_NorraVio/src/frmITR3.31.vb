' Loads one assessee's saved loss set-off records for the assessment year in stRAY from four
' tables and writes them into the form's spreadsheet grids, and also splits an amount across a
' capital-gains row. The loader runs each query through Connect.GetTable using the shared strsql
' field, and its step order matters. The carry-forward totals read cells of sprSetoffBfLosses
' filled by the second query, and the unabsorbed-depreciation step adds onto column 3 values
' written by the third. After a grid is filled, its change handler is called directly with Nothing
' arguments, so that work runs without a user edit. The break-up method takes the column 5 amount
' of a sprSetoffBfLosses row and spreads it over the columns of a sprSetOffCY row.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills four grids in sequence, placing each query row by matching a text key (source of
    ''' income or assessment year) to a fixed grid row, not by its position in the result.
    ''' </summary>
    Private Sub FillScheduleCYLA_BFLA_CFL_UD()
        Dim dtTable As DataTable
        Dim intRowCnt As Integer
        Dim intRow As Integer
        Dim intUDRow, intCol As Short
        Dim intRetRowCnt As Short
        ' Hold the figures of a BfLosses row whose LossAY is SetOffCY; a1, d1, g1, b1 and c1 are
        ' reused in the other branch below for capital-gain sums read from sprSetoffBfLosses.
        Dim a1, a2, b1, b2, c1, c2, d1, d2, e1, e2, g1, g2 As Double
        ' Set only when a SetOffCY row exists; it decides whether row 9 of the carry-forward grid
        ' comes from that stored row or is rebuilt from the set-off grid.
        Dim blnSetoffCY As Boolean


        ' Single quotes in the year are doubled so the value stays inside its SQL string literal.
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & Replace(stRAY, "'", "''") & "'"
        dtTable = Connect.GetTable(strsql)
        intRowCnt = 0
        If dtTable.Rows.Count > 0 Then
            For intRow = 0 To dtTable.Rows.Count - 1
                ' Maps each source of income to a fixed grid row from 1 to 12; no case targets row
                ' 0 of the grid.
                Select Case dtTable.Rows(intRow)("SourceOfIncome")
                    Case "Salaries"
                        intRowCnt = 1
                    Case "House Property"
                        intRowCnt = 2
                    Case "Business/Profession"
                        intRowCnt = 3
                    Case "Speculation Business"
                        intRowCnt = 4
                    Case "Specified Business"
                        intRowCnt = 5
                    Case "STCG Taxable @ 15 %"
                        intRowCnt = 6
                    Case "STCG Taxable @ 30%"
                        intRowCnt = 7
                    Case "STCG Taxable @ Normal Rates"
                        intRowCnt = 8
                    Case "LTCG Taxable @10%"
                        intRowCnt = 9
                    Case "LTCG Taxable @20%"
                        intRowCnt = 10
                    Case "Other Source"
                        intRowCnt = 11
                    Case "Owning Race Horses"
                        intRowCnt = 12
                End Select
        
                ' Columns 1 to 5 receive IncomeOfCurIncome, HPLossSetOff, BussLoss, OSLOss and
                ' CurrYearIncome in that order.
                sprCurrYearSetoff_Sheet1.Cells(intRowCnt, 1).Text = dtTable.Rows(intRow)("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(intRowCnt, 2).Text = dtTable.Rows(intRow)("HPLossSetOff").ToString
                ' The speculation row (4) leaves column 3 untouched, so whatever that cell already
                ' holds stays.
                If intRowCnt <> 4 Then
                    sprCurrYearSetoff_Sheet1.Cells(intRowCnt, 3).Text = dtTable.Rows(intRow)("BussLoss").ToString
                End If
                sprCurrYearSetoff_Sheet1.Cells(intRowCnt, 4).Text = dtTable.Rows(intRow)("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(intRowCnt, 5).Text = dtTable.Rows(intRow)("CurrYearIncome").ToString
            Next
        End If
        ' Passes Nothing for both sender and arguments, so the handler must not rely on either.
        sprCurrYearSetoff_Change(Nothing, Nothing)

        ' Loaded before the carry-forward block because the row 9 totals there read columns 2 to 4
        ' of this grid.
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & Replace(stRAY, "'", "''") & "'"
        dtTable.Clear()
        dtTable = New DataTable
        dtTable = Connect.GetTable(strsql)
        intRowCnt = 0
        If dtTable.Rows.Count > 0 Then
            For intRow = 0 To dtTable.Rows.Count - 1
                ' Uses the same sources as above shifted up one row, since this grid has no
                ' Salaries row; any other source hits Case Else and is skipped.
                Select Case dtTable.Rows(intRow)("SourceOfIncome")
                    Case "House Property"
                        intRowCnt = 1
                    Case "Business/Profession"
                        intRowCnt = 2
                    Case "Speculation Business"
                        intRowCnt = 3
                    Case "Specified Business"
                        intRowCnt = 4
                    Case "STCG Taxable @ 15 %"
                        intRowCnt = 5
                    Case "STCG Taxable @ 30%"
                        intRowCnt = 6
                    Case "STCG Taxable @ Normal Rates"
                        intRowCnt = 7
                    Case "LTCG Taxable @10%"
                        intRowCnt = 8
                    Case "LTCG Taxable @20%"
                        intRowCnt = 9
                    Case "Other Source"
                        intRowCnt = 10
                    Case "Owning Race Horses"
                        intRowCnt = 11
                    Case Else
                        Continue For
                End Select
                ' Columns 1 to 5 receive IncomeAfterSetOff, BFLoss, BFDepriciation, BFAllowance
                ' and CurrYearIncome, and the row 9 totals below add up columns 2 to 4.
                sprSetoffBfLosses_Sheet1.Cells(intRowCnt, 1).Text = dtTable.Rows(intRow)("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(intRowCnt, 2).Text = dtTable.Rows(intRow)("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(intRowCnt, 3).Text = dtTable.Rows(intRow)("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells(intRowCnt, 4).Text = dtTable.Rows(intRow)("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells(intRowCnt, 5).Text = dtTable.Rows(intRow)("CurrYearIncome").ToString
            Next
        End If
        sprSetoffBfLosses_Change(Nothing, Nothing)


        blnSetoffCY = False
        ' Ordered by RowID so rows are applied in a fixed order; when two rows share a LossAY, the
        ' later one overwrites the cells of the earlier.
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & Replace(stRAY, "'", "''") & "'order by RowID"
        dtTable.Clear()
        dtTable = New DataTable
        dtTable = Connect.GetTable(strsql)
        If dtTable.Rows.Count > 0 Then
            For intRow = 0 To dtTable.Rows.Count - 1
                ' Column 0 of rows 0 to 7 holds earlier assessment years, and the loop stops at
                ' the first one matching LossAY after trimming both sides. A LossAY with no
                ' matching row, such as SetOffCY, writes nothing here.
                For intRetRowCnt = 0 To 7
                    If Trim(sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 0).Text) = Trim(dtTable.Rows(intRow)("LossAY").ToString) Then
                        sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 1).Text = dtTable.Rows(intRow)("RetDate").ToString
                        sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 2).Text = dtTable.Rows(intRow)("HPLoss").ToString
                        ' Business loss and depreciation loss share one column, so 40000 and 15000
                        ' show as 55000; Val turns empty or non-numeric text into 0.
                        sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 3).Text = Val(dtTable.Rows(intRow)("BussLoss").ToString) + Val(dtTable.Rows(intRow)("DepreciationLoss").ToString)
                        sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 4).Text = dtTable.Rows(intRow)("SpeculationLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 5).Text = dtTable.Rows(intRow)("SpecifiedLoss").ToString
                        ' The three short-term gain heads collapse into column 6, and the two
                        ' long-term heads go into column 7.
                        sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 6).Text = Val(dtTable.Rows(intRow)("STCG15").ToString) + Val(dtTable.Rows(intRow)("STCG30").ToString) + Val(dtTable.Rows(intRow)("STCGOther").ToString)
                        sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 7).Text = Val(dtTable.Rows(intRow)("LTCG10").ToString) + Val(dtTable.Rows(intRow)("LTCG20").ToString)
                        sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 8).Text = dtTable.Rows(intRow)("RaceHorseLoss").ToString
                        Exit For
                    End If
                Next
                ' A row for the current year fills row 10 of the grid; column 5 is not set on that
                ' row.
                If dtTable.Rows(intRow)("LossAY").ToString = stRAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = dtTable.Rows(intRow)("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(dtTable.Rows(intRow)("BussLoss").ToString) + Val(dtTable.Rows(intRow)("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = dtTable.Rows(intRow)("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 6).Text = Val(dtTable.Rows(intRow)("STCG15").ToString) + Val(dtTable.Rows(intRow)("STCG30").ToString) + Val(dtTable.Rows(intRow)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 7).Text = Val(dtTable.Rows(intRow)("LTCG10").ToString) + Val(dtTable.Rows(intRow)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 8).Text = dtTable.Rows(intRow)("RaceHorseLoss").ToString
                ElseIf dtTable.Rows(intRow)("LossAY").ToString = "SetOffCY" Then
                    blnSetoffCY = True
                    a1 = Val(dtTable.Rows(intRow)("STCG15").ToString)
                    d1 = Val(dtTable.Rows(intRow)("STCG30").ToString)
                    g1 = Val(dtTable.Rows(intRow)("STCGOther").ToString)
                    b1 = Val(dtTable.Rows(intRow)("LTCG10").ToString)
                    c1 = Val(dtTable.Rows(intRow)("LTCG20").ToString)
                    a2 = Val(dtTable.Rows(intRow)("BussLoss").ToString)
                    b2 = Val(dtTable.Rows(intRow)("DepreciationLoss").ToString)
                    c2 = Val(dtTable.Rows(intRow)("BussAllowanceLoss").ToString)
                    d2 = Val(dtTable.Rows(intRow)("SpeculationLoss").ToString)
                    e2 = Val(dtTable.Rows(intRow)("SpecifiedLoss").ToString)
                    e1 = Val(dtTable.Rows(intRow)("HPLoss").ToString)
                    g2 = Val(dtTable.Rows(intRow)("RaceHorseLoss").ToString)
                End If
            Next
        End If

        ' Without a stored SetOffCY row, each row 9 cell is the sum of columns 2 to 4 of the
        ' matching set-off row; house property values of 5000, 2000 and 0 give 7000 in column 2.
        If Not blnSetoffCY Then
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            ' Speculation gets its own column only when the carry-forward cell at row 8, column 4
            ' holds a positive value; otherwise the speculation sum is added onto the business
            ' total in column 3.
            If Val(sprBfCfLosses_Sheet1.Cells(8, 4).Value) > 0 Then
                sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            Else
                sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprBfCfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            End If
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            ' Set-off rows 5 to 7 are added into column 6 and rows 8 and 9 into column 7.
            a1 = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            d1 = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)
            g1 = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            b1 = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)
            c1 = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = a1 + d1 + g1
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = b1 + c1
            ' Column 8 takes the sum from set-off row 10.
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 4).Value)
        Else
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = e1
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = a2 + b2 + c2
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = d2
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = e2
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = a1 + d1 + g1
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = b1 + c1
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = g2
        End If

        ' Next free row of the depreciation grid; row 0 is kept for the current year, so other
        ' years start at 1 and this advances only for them.
        intCol = 1
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(stRAY, "'", "''") & "'"
        dtTable.Clear()
        dtTable = New DataTable
        dtTable = Connect.GetTable(strsql)
        ' With no rows the upper bound is -1 and the loop does not run.
        For intUDRow = 0 To CShort(dtTable.Rows.Count - 1)
            ' Adds one row whenever the index reaches the grid's last row, leaving room for
            ' intCol, which is never more than one past intUDRow.
            If intUDRow >= sprSchUD_Sheet1.RowCount - 1 Then
                sprSchUD_Sheet1.RowCount += 1
            End If

            'Current year row of UD
            If dtTable.Rows(intUDRow)("DepYear").ToString = stRAY Then

                ' Only the carried-forward columns 3 and 6 are set for the current year.
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(dtTable.Rows(intUDRow)("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(dtTable.Rows(intUDRow)("AllowAmtCarriedForward").ToString)

                ' Adds this year's carried-forward depreciation onto the business figure that the
                ' BfLosses step wrote to row 10, column 3; 55000 plus 10000 gives 65000.
                sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(dtTable.Rows(intUDRow)("DepAmtCarriedForward").ToString)
            Else
                sprSchUD_Sheet1.Cells(intCol, 0).Text = dtTable.Rows(intUDRow)("DepYear").ToString
                sprSchUD_Sheet1.Cells(intCol, 1).Value = Val(dtTable.Rows(intUDRow)("DepAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(intCol, 2).Value = Val(dtTable.Rows(intUDRow)("DepAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(intCol, 3).Value = Val(dtTable.Rows(intUDRow)("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(intCol, 4).Value = Val(dtTable.Rows(intUDRow)("AllowAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(intCol, 5).Value = Val(dtTable.Rows(intUDRow)("AllowAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(intCol, 6).Value = Val(dtTable.Rows(intUDRow)("AllowAmtCarriedForward").ToString)

                ' Adds the depreciation brought forward for this year onto the business column 3
                ' of the matching year in the carry-forward grid. There is no Exit For, so every
                ' one of rows 0 to 7 holding that year receives it.
                For intRetRowCnt = 0 To 7
                    If Trim(sprSchUD_Sheet1.Cells(intCol, 0).Text) = Trim(sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 0).Text) Then
                        sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(intRetRowCnt, 3).Value) + Val(dtTable.Rows(intUDRow)("DepAmtofBroForward").ToString)
                    End If
                Next

                intCol += 1
            End If
        Next

        ' The handlers run only after all cells are in place, including the depreciation added
        ' above.
        sprBfCfLosses_Change(Nothing, Nothing)
        sprSchUD_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Spreads the column 5 amount of set-off row intBFLARow over columns 5 down to 1 of
    ''' sprSetOffCY row intCGRow. Moving leftwards from column 5, each cell keeps its value while
    ''' the remaining amount is larger. The cell where the amount runs out is cut to what is left,
    ''' and cells to its left become 0. Any amount left after column 2 goes to column 1. With 1000
    ''' and columns 5 to 2 holding 300, 500, 400 and 200, the result is 300, 500, 200, 0, with 0 in
    ''' column 1. With 1500, column 1 gets 100.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)
        Dim dblVal As Double


        dblVal = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)

        ' The test is strictly greater-than, so an amount equal to the cell goes to Else, which
        ' writes the same value and ends the split. A zero or negative amount also lands there:
        ' column 5 takes that amount and the next block zeroes columns 1 to 4.
        If dblVal > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value) Then
            dblVal -= Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value)
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = dblVal
            dblVal = 0
        End If

        If dblVal > 0 Then
            If dblVal > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value) Then
                dblVal -= Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblVal
                dblVal = 0
            End If
        Else
            ' The amount was used up at column 5, so every column to its left is cleared.
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If

        ' Each later block repeats the same step one column further left, and once the amount is
        ' gone it clears the remaining left-hand columns.
        If dblVal > 0 Then
            If dblVal > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblVal -= Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblVal
                dblVal = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
        End If

        If dblVal > 0 Then
            If dblVal > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                dblVal -= Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dblVal
                dblVal = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
        End If

        ' Column 1 has no cap and takes whatever column 2 did not absorb.
        If dblVal > 0 Then
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dblVal
            dblVal = 0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If

    End Sub

End Class
