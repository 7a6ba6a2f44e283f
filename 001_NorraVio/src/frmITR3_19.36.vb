' Loads an assessee's saved loss set-off data for the year in strAY from the database into the
' form's grids, then rebuilds the derived cells. FillScheduleCYLA_BFLA_CFL_UD runs four queries in
' a fixed order: current-year set-off, brought-forward set-off, brought-forward losses by year,
' and unabsorbed depreciation. After each grid is loaded it calls that grid's Change handler with
' Nothing arguments, and later steps then read cells from grids loaded earlier.
' FillCGQuartlyBreakUp runs between the second and third queries and spreads each capital-gain
' set-off amount across the columns of sprSetOffCY. Both methods share the form fields strsql,
' intAssesseeNo, strAY and the grids.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per load. Several steps read grid cells that earlier steps wrote, so the order of
    ''' the blocks matters.
    ''' </summary>
    Private Sub FillScheduleCYLA_BFLA_CFL_UD()
        Dim dt As DataTable
        Dim intRowIndex As Integer
        Dim counter As Integer
        Dim SquarelocBLJan As Double
        Dim SqarelocBLMar As Double
        Dim SquarelocBLJun As Double
        Dim SquarelocBLSep As Double
        Dim SquareLocBlDec As Double
        Dim IncreaceStrcgMay As Double
        Dim IncreaceStrcgAug As Double
        Dim IncreaceStrcgDec As Double
        Dim IncreaceLtcgAug As Double
        Dim IncreaceLtcgDec As Double
        Dim SquareLocCgDec As Double
        Dim SquareLocCgMar As Double
        Dim bolSetOffCY As Boolean = False
        Dim intBfLosses As Short

        counter = 0
        SquarelocBLJan = 0
        SqarelocBLMar = 0
        SquarelocBLJun = 0
        SquarelocBLSep = 0
        SquareLocBlDec = 0

        'Fill Current Year Setoff
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        ' Each CurrSetOff record is routed to a grid row by its SourceOfIncome text. Rows 9 and 12
        ' are never a target of this mapping.
        dt = Connect.GetTable(strsql)
        counter = 0
        If dt.Rows.Count > 0 Then
            For intRowIndex = 0 To dt.Rows.Count - 1
                ' counter is not reset for each record and there is no Case Else, so a source not
                ' listed here keeps the row index from the previous record.
                Select Case dt.Rows(intRowIndex).Item("SourceOfIncome")
                    Case "Salaries"
                        counter = 1
                    Case "House Property"
                        counter = 2
                    Case "Business/Profession"
                        counter = 3
                    Case "Speculation Business"
                        counter = 4
                    Case "Specified Business"
                        counter = 5
                    Case "STCG Taxable @ 15 %"
                        counter = 6
                    Case "STCG Taxable @ 30%"
                        counter = 7
                    Case "STCG Taxable @ Normal Rates"
                        counter = 8
                    Case "LTCG Taxable @10%"
                        counter = 10
                    Case "LTCG Taxable @20%"
                        counter = 11
                    Case "Other Source"
                        counter = 13
                    Case "Owning Race Horses"
                        counter = 14
                End Select
                ' For the five capital-gain rows, column 1 comes from column 10 of
                ' sprCGSetOffLOsses, not from the record. Grid rows 6, 7, 8, 10 and 11 take that
                ' sheet's rows 1, 2, 3, 5 and 6, and all five are rewritten whenever any
                ' capital-gain record is seen.
                If counter = 6 Or counter = 7 Or counter = 8 Or counter = 10 Or counter = 11 Then
                    sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)
                    sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)
                    sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)
                    sprCurrYearSetoff_Sheet1.Cells(10, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)
                    sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)
                Else
                    sprCurrYearSetoff_Sheet1.Cells(counter, 1).Text = dt.Rows(intRowIndex).Item("IncomeOfCurIncome").ToString
                End If
                sprCurrYearSetoff_Sheet1.Cells(counter, 2).Text = dt.Rows(intRowIndex).Item("HPLossSetOff").ToString
                ' Column 3 of the speculation row (4) is left as it is.
                If Not counter = 4 Then sprCurrYearSetoff_Sheet1.Cells(counter, 3).Text = dt.Rows(intRowIndex).Item("BussLoss").ToString
                sprCurrYearSetoff_Sheet1.Cells(counter, 4).Text = dt.Rows(intRowIndex).Item("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(counter, 5).Text = dt.Rows(intRowIndex).Item("CurrYearIncome").ToString
            Next
        End If

        ' Invoked directly with Nothing for sender and event args, so the handler must not depend
        ' on either.
        sprCurrYearSetoff_Change(Nothing, Nothing)
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        ' The old table is cleared and replaced before the next query reuses dt.
        dt.Clear()
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        counter = 0
        If dt.Rows.Count > 0 Then
            For intRowIndex = 0 To dt.Rows.Count - 1
                ' Here there is no Salaries row, so each source sits one row above its place in
                ' the current-year grid, for example House Property is row 1 instead of 2. Sources
                ' not listed are skipped by Continue For, so counter never carries over.
                Select Case dt.Rows(intRowIndex).Item("SourceOfIncome")
                    Case "House Property"
                        counter = 1
                    Case "Business/Profession"
                        counter = 2
                    Case "Speculation Business"
                        counter = 3
                    Case "Specified Business"
                        counter = 4
                    Case "STCG Taxable @ 15 %"
                        counter = 5
                    Case "STCG Taxable @ 30%"
                        counter = 6
                    Case "STCG Taxable @ Normal Rates"
                        counter = 7
                    Case "LTCG Taxable @10%"
                        counter = 9
                    Case "LTCG Taxable @20%"
                        counter = 10
                    Case "Other Source"
                        counter = 12
                    Case "Owning Race Horses"
                        counter = 13
                    Case Else
                        Continue For
                End Select
                ' Rows 5, 6, 9 and 10 keep their existing column 1. Row 7 (STCG at normal rates)
                ' does receive IncomeAfterSetOff.
                If counter = 5 Or counter = 6 Or counter = 9 Or counter = 10 Then
                Else
                    sprSetoffBfLosses_Sheet1.Cells(counter, 1).Text = dt.Rows(intRowIndex).Item("IncomeAfterSetOff").ToString
                End If
                sprSetoffBfLosses_Sheet1.Cells(counter, 2).Text = dt.Rows(intRowIndex).Item("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(counter, 3).Text = dt.Rows(intRowIndex).Item("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells(counter, 4).Text = dt.Rows(intRowIndex).Item("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells(counter, 5).Text = dt.Rows(intRowIndex).Item("CurrYearIncome").ToString
            Next
        End If
        sprSetoffBfLosses_Change(Nothing, Nothing)
        ' Pairs brought-forward rows 5, 6, 7, 9 and 10 with sprSetOffCY rows 0, 1, 2, 4 and 5.
        ' These calls read column 5 of sprSetoffBfLosses, so they must stay after that grid is
        ' filled and its Change handler has run.
        FillCGQuartlyBreakUp(5, 0)
        FillCGQuartlyBreakUp(6, 1)
        FillCGQuartlyBreakUp(7, 2)
        FillCGQuartlyBreakUp(9, 4)
        FillCGQuartlyBreakUp(10, 5)


        bolSetOffCY = False
        ' Records are processed in RowID order. For the SetOffCY record, that order decides which
        ' values are kept if more than one exists.
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'order by RowID"
        dt.Clear()
        dt = New DataTable
        dt = Connect.GetTable(strsql)

        If dt.Rows.Count > 0 Then
            For intRowIndex = 0 To dt.Rows.Count - 1
                ' Finds the first row among 0 to 8 whose column 0 label matches the record's
                ' LossAY, ignoring surrounding spaces. A record with no matching label writes
                ' nothing in this loop.
                For intBfLosses = 0 To 8
                    If Trim(sprBfCfLosses_Sheet1.Cells(intBfLosses, 0).Text) = Trim(dt.Rows(intRowIndex).Item("LossAY").ToString) Then
                        sprBfCfLosses_Sheet1.Cells(intBfLosses, 1).Text = dt.Rows(intRowIndex).Item("RetDate").ToString
                        sprBfCfLosses_Sheet1.Cells(intBfLosses, 2).Text = dt.Rows(intRowIndex).Item("HPLoss").ToString
                        ' Val turns blank or non-numeric text into 0, so missing parts add
                        ' nothing. For example, BussLoss "1200" plus DepreciationLoss "300" puts
                        ' 1500 in column 3. Columns 6 and 7 likewise add the three STCG parts and
                        ' the two LTCG parts.
                        sprBfCfLosses_Sheet1.Cells(intBfLosses, 3).Text = Val(dt.Rows(intRowIndex).Item("BussLoss").ToString) + Val(dt.Rows(intRowIndex).Item("DepreciationLoss").ToString)
                        sprBfCfLosses_Sheet1.Cells(intBfLosses, 4).Text = dt.Rows(intRowIndex).Item("SpeculationLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(intBfLosses, 5).Text = dt.Rows(intRowIndex).Item("SpecifiedLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(intBfLosses, 6).Text = Val(dt.Rows(intRowIndex).Item("STCG15").ToString) + Val(dt.Rows(intRowIndex).Item("STCG30").ToString) + Val(dt.Rows(intRowIndex).Item("STCGOther").ToString)
                        sprBfCfLosses_Sheet1.Cells(intBfLosses, 7).Text = Val(dt.Rows(intRowIndex).Item("LTCG10").ToString) + Val(dt.Rows(intRowIndex).Item("LTCG20").ToString)
                        sprBfCfLosses_Sheet1.Cells(intBfLosses, 8).Text = dt.Rows(intRowIndex).Item("RaceHorseLoss").ToString
                        Exit For
                    End If
                Next
                ' A record for the current year fills row 11. A record whose LossAY is the literal
                ' "SetOffCY" fills no cells and only stores its amounts for row 10 below, setting
                ' bolSetOffCY.
                If dt.Rows(intRowIndex).Item("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(11, 2).Text = dt.Rows(intRowIndex).Item("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(11, 3).Text = Val(dt.Rows(intRowIndex).Item("BussLoss").ToString) + Val(dt.Rows(intRowIndex).Item("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(11, 4).Text = dt.Rows(intRowIndex).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(11, 6).Text = Val(dt.Rows(intRowIndex).Item("STCG15").ToString) + Val(dt.Rows(intRowIndex).Item("STCG30").ToString) + Val(dt.Rows(intRowIndex).Item("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(11, 7).Text = Val(dt.Rows(intRowIndex).Item("LTCG10").ToString) + Val(dt.Rows(intRowIndex).Item("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(11, 8).Text = dt.Rows(intRowIndex).Item("RaceHorseLoss").ToString
                ElseIf dt.Rows(intRowIndex).Item("LossAY").ToString = "SetOffCY" Then
                    bolSetOffCY = True
                    IncreaceStrcgMay = Val(dt.Rows(intRowIndex).Item("STCG15").ToString)
                    IncreaceStrcgAug = Val(dt.Rows(intRowIndex).Item("STCG30").ToString)
                    IncreaceStrcgDec = Val(dt.Rows(intRowIndex).Item("STCGOther").ToString)

                    IncreaceLtcgAug = Val(dt.Rows(intRowIndex).Item("LTCG10").ToString)
                    IncreaceLtcgDec = Val(dt.Rows(intRowIndex).Item("LTCG20").ToString)

                    SqarelocBLMar = Val(dt.Rows(intRowIndex).Item("BussLoss").ToString)
                    SquarelocBLJun = Val(dt.Rows(intRowIndex).Item("DepreciationLoss").ToString)
                    SquarelocBLSep = Val(dt.Rows(intRowIndex).Item("BussAllowanceLoss").ToString)

                    SquareLocBlDec = Val(dt.Rows(intRowIndex).Item("SpeculationLoss").ToString)
                    SquareLocCgDec = Val(dt.Rows(intRowIndex).Item("SpecifiedLoss").ToString)
                    SquarelocBLJan = Val(dt.Rows(intRowIndex).Item("HPLoss").ToString)
                    SquareLocCgMar = Val(dt.Rows(intRowIndex).Item("RaceHorseLoss").ToString)
                End If

            Next
        End If

        ' With no SetOffCY record, row 10 is built from sprSetoffBfLosses. Each column adds
        ' columns 2 to 4 of one source row, for example column 2 from the House Property row 1.
        If (Not bolSetOffCY) Then
            sprBfCfLosses_Sheet1.Cells(10, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            sprBfCfLosses_Sheet1.Cells(10, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            ' The branch tests the value already in row 10, column 4 before this block writes it.
            ' When that value is not positive, the speculation total is added to row 9, column 3
            ' and written over the column 3 value set on the line above.
            If (Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) > 0) Then
                sprBfCfLosses_Sheet1.Cells(10, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            Else
                sprBfCfLosses_Sheet1.Cells(10, 3).Value = Val(sprBfCfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            End If
            sprBfCfLosses_Sheet1.Cells(10, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            ' The Increace variables are reused here as scratch totals for the short-term and
            ' long-term rows. Only their sums reach columns 6 and 7.
            IncreaceStrcgMay = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            IncreaceStrcgAug = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)
            IncreaceStrcgDec = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            IncreaceLtcgAug = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)
            IncreaceLtcgDec = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 4).Value)
            sprBfCfLosses_Sheet1.Cells(10, 6).Value = IncreaceStrcgMay + IncreaceStrcgAug + IncreaceStrcgDec
            sprBfCfLosses_Sheet1.Cells(10, 7).Value = IncreaceLtcgAug + IncreaceLtcgDec
            sprBfCfLosses_Sheet1.Cells(10, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 4).Value)

        Else
            ' Uses the amounts stored from the SetOffCY record. Column 3 adds business loss,
            ' depreciation and allowance, for example 500 + 200 + 100 = 800.
            sprBfCfLosses_Sheet1.Cells(10, 2).Value = SquarelocBLJan
            sprBfCfLosses_Sheet1.Cells(10, 3).Value = SqarelocBLMar + SquarelocBLJun + SquarelocBLSep
            sprBfCfLosses_Sheet1.Cells(10, 4).Value = SquareLocBlDec
            sprBfCfLosses_Sheet1.Cells(10, 5).Value = SquareLocCgDec
            sprBfCfLosses_Sheet1.Cells(10, 6).Value = IncreaceStrcgMay + IncreaceStrcgAug + IncreaceStrcgDec
            sprBfCfLosses_Sheet1.Cells(10, 7).Value = IncreaceLtcgAug + IncreaceLtcgDec
            sprBfCfLosses_Sheet1.Cells(10, 8).Value = SquareLocCgMar
        End If
        ' Next free detail row of sprSchUD. It starts at 1 because row 0 is kept for the current
        ' year's figures.
        Dim shtUnabsorbedDep As Short = 1
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt.Clear()
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For shtUDRow As Short = 0 To dt.Rows.Count - 1
            ' Adds a row when the loop index reaches the last row, so the grid keeps pace with the
            ' records. For example, with RowCount 3 and shtUDRow 2, RowCount becomes 4.
            If shtUDRow >= sprSchUD_Sheet1.RowCount - 1 Then
                sprSchUD_Sheet1.RowCount += 1
            End If
            ' The current year's record fills only the carried-forward columns 3 and 6 of row 0.
            ' Its depreciation carried forward is also added onto row 11, column 3 of the losses
            ' grid, which already holds business plus depreciation loss from the BfLosses pass.
            If dt.Rows(shtUDRow).Item("DepYear").ToString = strAY Then
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(dt.Rows(shtUDRow).Item("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(dt.Rows(shtUDRow).Item("AllowAmtCarriedForward").ToString)
                sprBfCfLosses_Sheet1.Cells(11, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(11, 3).Value) + Val(dt.Rows(shtUDRow).Item("DepAmtCarriedForward").ToString)
            Else
                ' Earlier years fill consecutive rows from 1 in query order. The loop index is not
                ' used as the row because the current-year record takes no detail row.
                sprSchUD_Sheet1.Cells(shtUnabsorbedDep, 0).Text = dt.Rows(shtUDRow).Item("DepYear").ToString
                sprSchUD_Sheet1.Cells(shtUnabsorbedDep, 1).Value = Val(dt.Rows(shtUDRow).Item("DepAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(shtUnabsorbedDep, 2).Value = Val(dt.Rows(shtUDRow).Item("DepAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(shtUnabsorbedDep, 3).Value = Val(dt.Rows(shtUDRow).Item("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(shtUnabsorbedDep, 4).Value = Val(dt.Rows(shtUDRow).Item("AllowAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(shtUnabsorbedDep, 5).Value = Val(dt.Rows(shtUDRow).Item("AllowAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(shtUnabsorbedDep, 6).Value = Val(dt.Rows(shtUDRow).Item("AllowAmtCarriedForward").ToString)
                shtUnabsorbedDep += 1
            End If
        Next
        ' Both handlers run only after the two grids are fully loaded, since row 11 of
        ' sprBfCfLosses is changed in the loop above.
        sprBfCfLosses_Change(Nothing, Nothing)
        sprSchUD_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Spreads the amount in column 5 of a sprSetoffBfLosses row over columns 5, 4, 3 and 2 of a
    ''' sprSetOffCY row, in that order, and puts any leftover in column 1. Each column keeps its
    ''' value while the remaining amount is larger. The first column that can absorb the rest is cut
    ''' down to that rest, and every column further left is set to 0. Example: amount 700 with
    ''' columns 5..1 at 300, 200, 400, 100, 50 gives 300, 200, 200, 0, 0.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)
        Dim bfLosssetoff As Double = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)

        ' Consumes column 5 first. If the amount is not larger than column 5, column 5 is cut down
        ' to the amount and nothing remains. An amount of 0 therefore sets column 5 to 0, and the
        ' later branches zero the rest of the row.
        If bfLosssetoff > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value) Then
            bfLosssetoff = bfLosssetoff - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value)
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = bfLosssetoff
            bfLosssetoff = 0
        End If

        ' Each stage has the same shape: subtract while the remainder is larger than the column,
        ' otherwise cap the column and stop. Once the remainder is 0, the Else branches clear the
        ' columns to the left.
        If bfLosssetoff > 0 Then
            If bfLosssetoff > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value) Then
                bfLosssetoff = bfLosssetoff - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = bfLosssetoff
                bfLosssetoff = 0
            End If
        Else
            ' Nothing remains after column 5, so columns 1 to 4 are cleared.
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If

        If bfLosssetoff > 0 Then
            If bfLosssetoff > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                bfLosssetoff = bfLosssetoff - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = bfLosssetoff
                bfLosssetoff = 0
            End If
        Else
            ' Column 4 absorbed the rest or was reached with nothing left, so columns 1 to 3 are
            ' cleared. Some of these were already zeroed by the stage above.
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
        End If

        If bfLosssetoff > 0 Then
            If bfLosssetoff > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                bfLosssetoff = bfLosssetoff - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = bfLosssetoff
                bfLosssetoff = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
        End If

        ' Whatever is still left after column 2 goes to column 1, replacing its old value. For
        ' example, 1000 against columns 5..2 totalling 900 leaves 100 there.
        If bfLosssetoff > 0 Then
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = bfLosssetoff
            bfLosssetoff = 0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If

    End Sub
End Class
