' Loads the loss set-off schedules for one assessee and assessment year (intAssesseeNo, strAY)
' from database tables into the form's FarPoint grids, and spreads a capital-gain amount across
' period columns. FillScheduleCYLA_BFLA_CFL_UD runs in a fixed order. It fills the current-year
' set-off grid, then the brought-forward set-off grid, then the brought-forward/carried-forward
' grid, then the unabsorbed depreciation grid. After each fill it calls that grid's change handler
' so derived totals are recalculated. The carried-forward row reads the recalculated
' brought-forward set-off grid, and the depreciation step adds into cells already written in the
' carried-forward grid, so reordering these steps changes the results. FillCGQuartlyBreakUp caps
' one row of sprSetOffCY against a total read from the brought-forward set-off grid.
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleCYLA_BFLA_CFL_UD()
        ' Any runtime error jumps to EventErr, is logged, and then leaves through EventExit. Every
        ' step after the failing line is skipped, so the grids can be left partly filled.
        On Error GoTo EventErr
        Dim IntSrNo As Integer
        IntSrNo = 0
        ' Backslashes and single quotes in strAY are doubled before it is placed inside the quoted
        ' literal.
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo & "' and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
        Dim tbl As DataTable = Connect.GetTable(strsql)
        If tbl.Rows.Count > 0 Then
            For i As Integer = 0 To tbl.Rows.Count - 1
                ' The match is exact text. Known sources go to grid rows 1 to 11 of the
                ' current-year grid, so row 0 is never written by this loop.
                Select Case tbl.Rows(i).Item("SourceOfIncome")
                    Case "House Property" : IntSrNo = 1
                    Case "Business/Profession" : IntSrNo = 2
                    Case "Speculation Business" : IntSrNo = 3
                    Case "Specified Business" : IntSrNo = 4
                    Case "STCG Taxable @ 15 %" : IntSrNo = 5
                    Case "STCG Taxable @ 30%" : IntSrNo = 6
                    Case "STCG Taxable @ Normal Rates" : IntSrNo = 7
                    Case "LTCG Taxable @10%" : IntSrNo = 8
                    Case "LTCG Taxable @20%" : IntSrNo = 9
                    Case "Other Source" : IntSrNo = 10
                    Case "Owning Race Horses" : IntSrNo = 11
                End Select
                ' Skips writing while no recognised source has set a row number.
                If IntSrNo < 1 Then GoTo SkipOne
                ' Columns 1 to 5 receive the current income, the house property loss set off, the
                ' business loss, the other-source loss and the income left for the current year,
                ' all as raw text.
                sprCurrYearSetoff_Sheet1.Cells(IntSrNo, 1).Text = tbl.Rows(i).Item("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(IntSrNo, 2).Text = tbl.Rows(i).Item("HPLossSetOff").ToString
                sprCurrYearSetoff_Sheet1.Cells(IntSrNo, 3).Text = tbl.Rows(i).Item("BussLoss").ToString
                sprCurrYearSetoff_Sheet1.Cells(IntSrNo, 4).Text = tbl.Rows(i).Item("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(IntSrNo, 5).Text = tbl.Rows(i).Item("CurrYearIncome").ToString
SkipOne:
            Next i
        End If
        ' The handler is called directly with Nothing for both arguments so the grid's dependent
        ' cells are recomputed after loading. It must therefore not read its sender or event
        ' arguments.
        sprCurrYearSetoff_Change(Nothing, Nothing)

        ' The brought-forward grid uses the same source order as the current-year grid but starts
        ' one row earlier: House Property is row 0 and Owning Race Horses is row 10.
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo & "' and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
        tbl.Clear()
        tbl = New DataTable
        ' The empty table created above is replaced at once by the query result. The same pattern
        ' repeats for the later queries.
        tbl = Connect.GetTable(strsql)
        IntSrNo = 0
        If tbl.Rows.Count > 0 Then
            For i As Integer = 0 To tbl.Rows.Count - 1
                Select Case tbl.Rows(i).Item("SourceOfIncome")
                    Case "House Property" : IntSrNo = 0
                    Case "Business/Profession" : IntSrNo = 1
                    Case "Speculation Business" : IntSrNo = 2
                    Case "Specified Business" : IntSrNo = 3
                    Case "STCG Taxable @ 15 %" : IntSrNo = 4
                    Case "STCG Taxable @ 30%" : IntSrNo = 5
                    Case "STCG Taxable @ Normal Rates" : IntSrNo = 6
                    Case "LTCG Taxable @10%" : IntSrNo = 7
                    Case "LTCG Taxable @20%" : IntSrNo = 8
                    Case "Other Source" : IntSrNo = 9
                    Case "Owning Race Horses" : IntSrNo = 10
                    ' An unrecognised source skips the whole row, so no cell is written for it.
                    Case Else : Continue For
                End Select
                sprSetoffBfLosses_Sheet1.Cells(IntSrNo, 1).Text = tbl.Rows(i).Item("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(IntSrNo, 2).Text = tbl.Rows(i).Item("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(IntSrNo, 3).Text = tbl.Rows(i).Item("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells(IntSrNo, 4).Text = tbl.Rows(i).Item("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells(IntSrNo, 5).Text = tbl.Rows(i).Item("CurrYearIncome").ToString
            Next i
        End If
        ' Rows 0 to 10, columns 2 to 4 of this grid are read later to build the carried-forward
        ' row, so they must be recalculated before that step.
        sprSetoffBfLosses_Change(Nothing, Nothing)

        '_______________ Balance Brought Forward CYLA Other Section_______________________ 
        Dim bolCYReadCompleted As Boolean = False
        ' These hold the totals from a saved "SetOffCY" row. When such a row exists, they replace
        ' the values derived from the grid.
        Dim dblOldSTCGNormal, dblOldSTCG30, dblOldSTCG15, dblOldLTCG10, dblOldLTCG20, dblOldHPLoss, dblOldNormalBusinessLoss, dblOldBALoss, dblOldDepreciationLoss, dblOldSpeculationBussLoss, dblOldSpecifiedBussLoss, dblOldRaceHorseLoss As Double
        ' Ordering by RowId makes the rows apply in a stable order. Where two rows target the same
        ' cells, the later row wins.
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo & "' and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' order by RowId"
        tbl.Clear()
        tbl = New DataTable
        tbl = Connect.GetTable(strsql)
        If tbl.Rows.Count > 0 Then
            For i As Integer = 0 To tbl.Rows.Count - 1
                ' Column 0 of rows 0 to 7 holds the earlier assessment years. The first row whose
                ' trimmed text equals LossAY receives the data, and a LossAY matching no row is
                ' not written here.
                For cntRow As Short = 0 To 7
                    If Trim(sprBfCfLosses_Sheet1.Cells(cntRow, 0).Text) = Trim(tbl.Rows(i).Item("LossAY").ToString) Then
                        sprBfCfLosses_Sheet1.Cells(cntRow, 1).Text = tbl.Rows(i).Item("RetDate").ToString
                        sprBfCfLosses_Sheet1.Cells(cntRow, 2).Text = tbl.Rows(i).Item("HPLoss").ToString
                        ' Business and depreciation losses share one column. Val turns blank or
                        ' non-numeric text into 0, so "5000" and "" give 5000.
                        sprBfCfLosses_Sheet1.Cells(cntRow, 3).Text = Val(tbl.Rows(i).Item("BussLoss").ToString) + Val(tbl.Rows(i).Item("DepreciationLoss").ToString)
                        sprBfCfLosses_Sheet1.Cells(cntRow, 4).Text = tbl.Rows(i).Item("SpeculationLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(cntRow, 5).Text = tbl.Rows(i).Item("SpecifiedLoss").ToString
                        ' The three short-term rates are summed into one column, and the next line
                        ' sums the two long-term rates the same way.
                        sprBfCfLosses_Sheet1.Cells(cntRow, 6).Text = Val(tbl.Rows(i).Item("STCG15").ToString) + Val(tbl.Rows(i).Item("STCG30").ToString) + Val(tbl.Rows(i).Item("STCGOther").ToString)
                        sprBfCfLosses_Sheet1.Cells(cntRow, 7).Text = Val(tbl.Rows(i).Item("LTCG10").ToString) + Val(tbl.Rows(i).Item("LTCG20").ToString)
                        sprBfCfLosses_Sheet1.Cells(cntRow, 8).Text = tbl.Rows(i).Item("RaceHorseLoss").ToString
                        Exit For
                    End If
                Next cntRow
                ' Unlike the loop above, this comparison is not trimmed. A row for the current
                ' year itself fills row 10.
                If tbl.Rows(i).Item("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = tbl.Rows(i).Item("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(tbl.Rows(i).Item("BussLoss").ToString) + Val(tbl.Rows(i).Item("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = tbl.Rows(i).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 5).Text = tbl.Rows(i).Item("SpecifiedLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 6).Text = Val(tbl.Rows(i).Item("STCG15").ToString) + Val(tbl.Rows(i).Item("STCG30").ToString) + Val(tbl.Rows(i).Item("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 7).Text = Val(tbl.Rows(i).Item("LTCG10").ToString) + Val(tbl.Rows(i).Item("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 8).Text = tbl.Rows(i).Item("RaceHorseLoss").ToString
                ElseIf tbl.Rows(i).Item("LossAY").ToString = "SetOffCY" Then
                    bolCYReadCompleted = True
                    dblOldSTCG15 = Val(tbl.Rows(i).Item("STCG15").ToString)
                    dblOldSTCG30 = Val(tbl.Rows(i).Item("STCG30").ToString)
                    dblOldSTCGNormal = Val(tbl.Rows(i).Item("STCGOther").ToString)
                    dblOldLTCG10 = Val(tbl.Rows(i).Item("LTCG10").ToString)
                    dblOldLTCG20 = Val(tbl.Rows(i).Item("LTCG20").ToString)
                    dblOldNormalBusinessLoss = Val(tbl.Rows(i).Item("BussLoss").ToString)
                    dblOldDepreciationLoss = Val(tbl.Rows(i).Item("DepreciationLoss").ToString)
                    dblOldBALoss = Val(tbl.Rows(i).Item("BussAllowanceLoss").ToString)
                    dblOldSpeculationBussLoss = Val(tbl.Rows(i).Item("SpeculationLoss").ToString)
                    dblOldSpecifiedBussLoss = Val(tbl.Rows(i).Item("SpecifiedLoss").ToString)
                    dblOldHPLoss = Val(tbl.Rows(i).Item("HPLoss").ToString)
                    dblOldRaceHorseLoss = Val(tbl.Rows(i).Item("RaceHorseLoss").ToString)
                End If
            Next i
        End If
        '_________  Balance Carried Forward Last Row of Schedule Loss  _________________ 
        If bolCYReadCompleted = False Then
            ' For example, if row 0 holds 1000, 0 and 500, the house property carried forward is
            ' 1500.
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(0, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            ' The test reads column 4 of row 8, the last earlier year. If that value is positive,
            ' speculation row 2 fills column 4. Otherwise the specified-business row 3 is added
            ' into the business column and column 4 is left as it was.
            If Val(sprBfCfLosses_Sheet1.Cells(8, 4).Value) > 0.0 Then
                sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            Else
                sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprBfCfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            End If
            ' Column 5 takes row 3 in both branches.
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            Dim dblCFSTCG15, dblCFSTCG30, dblCFSTCGNormal, dblCFSTCG, dblCFLTCG10, dblCFLTCG20, dblCFLTCG As Double
            ' Rows 4 to 8 are summed per rate, then folded into one short-term column and one
            ' long-term column.
            dblCFSTCG15 = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            dblCFSTCG30 = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            dblCFSTCGNormal = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)
            dblCFLTCG10 = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            dblCFLTCG20 = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = dblCFSTCG15 + dblCFSTCG30 + dblCFSTCGNormal
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = dblCFLTCG10 + dblCFLTCG20
            ' Race horses come from row 10, the last row of the brought-forward grid.
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 4).Value)
        Else
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = dblOldHPLoss
            ' The saved business figure also includes the allowance loss, which the per-year rows
            ' above do not add.
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = dblOldNormalBusinessLoss + dblOldDepreciationLoss + dblOldBALoss
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = dblOldSpeculationBussLoss
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = dblOldSpecifiedBussLoss
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = dblOldSTCG15 + dblOldSTCG30 + dblOldSTCGNormal
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = dblOldLTCG10 + dblOldLTCG20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = dblOldRaceHorseLoss
        End If
        Dim cntSchDepRows As Integer
        ' Row 0 of the depreciation grid is reserved for the current year, so earlier years are
        ' written from row 1 downward.
        cntSchDepRows = 1
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo & " And AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
        tbl.Clear()
        tbl = New DataTable
        tbl = Connect.GetTable(strsql)
        For i As Integer = 0 To tbl.Rows.Count - 1
            ' The grid grows by one row whenever the index reaches its last row. For example,
            ' RowCount 3 and i = 2 gives RowCount 4, which keeps room for the next earlier-year
            ' row.
            If i >= sprSchUD_Sheet1.RowCount - 1 Then
                sprSchUD_Sheet1.RowCount += 1
            End If
            ' The current year's carried-forward depreciation and allowance go to row 0, columns 3
            ' and 6. The depreciation is also added onto row 10, column 3 of the carried-forward
            ' grid, which already holds business plus depreciation loss from the BfLosses step.
            If tbl.Rows(i).Item("DepYear").ToString = strAY Then
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(tbl.Rows(i).Item("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(tbl.Rows(i).Item("AllowAmtCarriedForward").ToString)
                sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(tbl.Rows(i).Item("DepAmtCarriedForward").ToString)
            Else
                sprSchUD_Sheet1.Cells(cntSchDepRows, 0).Text = tbl.Rows(i).Item("DepYear").ToString
                sprSchUD_Sheet1.Cells(cntSchDepRows, 1).Value = Val(tbl.Rows(i).Item("DepAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(cntSchDepRows, 2).Value = Val(tbl.Rows(i).Item("DepAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(cntSchDepRows, 3).Value = Val(tbl.Rows(i).Item("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(cntSchDepRows, 4).Value = Val(tbl.Rows(i).Item("AllowAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(cntSchDepRows, 5).Value = Val(tbl.Rows(i).Item("AllowAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(cntSchDepRows, 6).Value = Val(tbl.Rows(i).Item("AllowAmtCarriedForward").ToString)
                ' The brought-forward depreciation of an earlier year is added into the business
                ' column of the matching year row, on top of the loss written earlier.
                For cntSchLos As Short = 0 To 7
                    If Trim(sprSchUD_Sheet1.Cells(cntSchDepRows, 0).Text) = Trim(sprBfCfLosses_Sheet1.Cells(cntSchLos, 0).Text) Then
                        sprBfCfLosses_Sheet1.Cells(cntSchLos, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(cntSchLos, 3).Value) + Val(tbl.Rows(i).Item("DepAmtofBroForward").ToString)
                    End If
                Next cntSchLos
                cntSchDepRows += 1
            End If
        Next i
        ' Both dependent grids are recalculated once, after all loading is finished.
        sprBfCfLosses_Change(Nothing, Nothing)
        ' This handler receives a real ChangeEventArgs built on a view of sprSchUD at cell 0,0,
        ' unlike the other handlers, which are passed Nothing.
        sprSchUD_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchUD), 0, 0))
EventExit:
        Exit Sub
' The method name is logged before reporting, and Resume EventExit clears the error state so the
' method returns normally.
EventErr:
        ClsError.LogError("frmITR616 - FillScheduleCYLA_BFLA_CFL_UD")
        ClsError.ReportErrors()
        Resume EventExit
    End Sub

    ''' <summary>
    ''' Takes the income left in column 5 of intBFLARow and walks columns 1 to 4 of intCGRow in
    ''' order. While the remainder exceeds a cell, that cell keeps its value and is subtracted. The
    ''' first cell that is greater than or equal to the remainder is set to it, and every later
    ''' column becomes 0. Whatever is still left after column 4 overwrites column 5. For example,
    ''' 100 against cells 30, 40, 50 and 20 gives 30, 40, 30, 0, 0.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)
        Dim dblTemp As Double
        dblTemp = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)
        ' A negative or zero total never exceeds a non-negative cell, so it lands in column 1 and
        ' zeroes columns 2 to 5.
        If dblTemp > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value) Then
            dblTemp = dblTemp - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value)
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dblTemp
            dblTemp = 0.0
        End If
        If dblTemp > 0.0 Then
            If dblTemp > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                dblTemp = dblTemp - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dblTemp
                dblTemp = 0.0
            End If
        Else
            ' Once the remainder is used up, later columns are cleared here. The following blocks
            ' repeat the clearing for the columns they cover.
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0

        End If
        If dblTemp > 0.0 Then
            If dblTemp > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblTemp = dblTemp - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblTemp
                dblTemp = 0.0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0

        End If
        If dblTemp > 0.0 Then
            If dblTemp > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value) Then
                dblTemp = dblTemp - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblTemp
                dblTemp = 0.0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0
        End If

        ' Column 5 is not compared with the remainder. It simply receives whatever is left, or 0.
        If dblTemp > 0.0 Then
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = dblTemp
            dblTemp = 0.0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0
        End If
    End Sub
End Class
