' Fills the form's loss set-off sheets from the database and spreads a brought-forward balance
' across one capital gains row. FillScheduleCYLA_BFLA_CFL_UD reads the CurrSetOff, BfLossesSetOff,
' BfLosses and UnabsorbedDepreciation tables for intAssesseeNo and strAY, writes each one into its
' own sheet, and calls that grid's Change handler with Nothing arguments once each load is done.
' The totals row 10 of sprBfCfLosses comes from a stored SetOffCY record or, if there is none,
' from sprSetoffBfLosses, so that sheet has to be filled first. FillCGQuartlyBreakUp takes a
' balance from sprSetoffBfLosses column 5 and caps the columns of a sprSetOffCY row from column 5
' down to column 1.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks row intCGRow of sprSetOffCY from column 5 back to column 1. While the balance covers a
    ''' column, that column keeps its value and the value is subtracted. The column where the
    ''' balance runs out gets the leftover, and every column before it is set to 0. Example: a
    ''' balance of 100 against columns 5, 4 and 3 holding 30, 50 and 40 gives 100-30=70 and
    ''' 70-50=20. Column 3 then becomes 20, and columns 2 and 1 become 0.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)
        Dim dblCurrBfLossBal As Double
        ' The balance is read from column 5 of row intBFLARow. Val turns an empty cell into 0, and
        ' with a non-negative column 5 that zeroes every column of the row.
        dblCurrBfLossBal = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)
        ' Only a strictly larger balance keeps the cell and carries the rest on. An equal balance
        ' takes the Else branch, writes the same value back and leaves nothing.
        If dblCurrBfLossBal > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value) Then
            dblCurrBfLossBal = dblCurrBfLossBal - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value)
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = dblCurrBfLossBal
            dblCurrBfLossBal = 0
        End If
        If dblCurrBfLossBal > 0 Then
            If dblCurrBfLossBal > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value) Then
                dblCurrBfLossBal = dblCurrBfLossBal - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblCurrBfLossBal
                dblCurrBfLossBal = 0
            End If
        Else
            ' The balance was used up at column 5, so all earlier columns are cleared here. The
            ' later Else branches repeat part of this clearing.
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
        ' This is the same step for column 3. Its Else branch runs whenever the balance reached 0
        ' at column 4 or earlier.
        If dblCurrBfLossBal > 0 Then
            If dblCurrBfLossBal > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblCurrBfLossBal = dblCurrBfLossBal - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblCurrBfLossBal
                dblCurrBfLossBal = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0

        End If
        ' This is the same step for column 2. Once the balance is spent, columns 2 and 1 are
        ' cleared.
        If dblCurrBfLossBal > 0 Then
            If dblCurrBfLossBal > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                dblCurrBfLossBal = dblCurrBfLossBal - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dblCurrBfLossBal
                dblCurrBfLossBal = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
        End If
        ' Whatever remains after column 2 goes into column 1 in full. It is not compared with
        ' column 1's current value, so column 1 can end up larger than before.
        If dblCurrBfLossBal > 0 Then
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dblCurrBfLossBal
            dblCurrBfLossBal = 0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the four set-off schedules for the current assessee and year. The fixed row numbers
    ''' used below assume each grid already has its row layout.
    ''' </summary>
    Private Sub FillScheduleCYLA_BFLA_CFL_UD()
        Dim intRowCnt As Integer
        Dim intSetOffRow As Integer
        Dim dblLTCG20BfLossCY As Double
        Dim dblLTCG10BfLossCY As Double
        Dim dblSTCGOtherBfLossCY As Double
        Dim dblSTCG30BfLossCY As Double
        Dim dblSTCG15BfLossCY As Double
        Dim dblSplHBFLossCY As Double
        Dim dblSpecuBfLossCY As Double
        Dim dblDepLossCY As Double
        Dim dblHPBfLossCY As Double
        Dim dblRHLossCY As Double
        Dim dblBussAllowLossCY As Double
        Dim dblbusslossCY As Double
        Dim blnCYLossfromBFL As Boolean
        ' strsql, intAssesseeNo, strAY and Connect are declared outside this method. AssesseeNo is
        ' quoted as text here but unquoted in the UnabsorbedDepreciation query below.
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dim dtTab As DataTable = Connect.GetTable(strsql)
        intSetOffRow = 0
        If dtTab.Rows.Count > 0 Then
            For intRowCnt = 0 To dtTab.Rows.Count - 1
                ' Each SourceOfIncome text maps to a fixed row of sprCurrYearSetoff, and Salaries
                ' records are skipped. This mapping never picks rows 2, 8 or 11.
                Select Case dtTab.Rows(intRowCnt).Item("SourceOfIncome").ToString
                    Case "Salaries"
                        Continue For
                    Case "House Property"
                        intSetOffRow = 0
                    Case "Business/Profession"
                        intSetOffRow = 1
                    Case "Speculation Business"
                        intSetOffRow = 3
                    Case "Specified Business"
                        intSetOffRow = 4
                    Case "STCG Taxable @ 15 %"
                        intSetOffRow = 5
                    Case "STCG Taxable @ 30%"
                        intSetOffRow = 6
                    Case "STCG Taxable @ Normal Rates"
                        intSetOffRow = 7
                    Case "LTCG Taxable @10%"
                        intSetOffRow = 9
                    Case "LTCG Taxable @20%"
                        intSetOffRow = 10
                    Case "Other Source"
                        intSetOffRow = 12
                    Case "Owning Race Horses"
                        intSetOffRow = 13
                End Select
                ' Values are written through Text, so they land as the stored strings. They are
                ' not converted with Val.
                sprCurrYearSetoff_Sheet1.Cells(intSetOffRow, 1).Text = dtTab.Rows(intRowCnt).Item("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(intSetOffRow, 2).Text = dtTab.Rows(intRowCnt).Item("HPLossSetOff").ToString
                If intSetOffRow <> 2 Then
                    sprCurrYearSetoff_Sheet1.Cells(intSetOffRow, 3).Text = dtTab.Rows(intRowCnt).Item("BussLoss").ToString
                End If
                sprCurrYearSetoff_Sheet1.Cells(intSetOffRow, 4).Text = dtTab.Rows(intRowCnt).Item("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(intSetOffRow, 5).Text = dtTab.Rows(intRowCnt).Item("CurrYearIncome").ToString
            Next
        End If
        ' Calls the change handler directly with a Nothing sender and arguments. It runs once
        ' after the whole table is written, not once per cell.
        sprCurrYearSetoff_Change(Nothing, Nothing)
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        ' The old table's rows are cleared, and the variable then takes the new query result.
        dtTab.Clear()
        dtTab = New DataTable
        dtTab = Connect.GetTable(strsql)

        intSetOffRow = 0
        If dtTab.Rows.Count > 0 Then
            For intRowCnt = 0 To dtTab.Rows.Count - 1
                ' Uses the same row mapping as above, except that any unlisted source, Salaries
                ' included, is skipped through Case Else.
                Select Case dtTab.Rows(intRowCnt).Item("SourceOfIncome")
                    Case "House Property"
                        intSetOffRow = 0
                    Case "Business/Profession"
                        intSetOffRow = 1
                    Case "Speculation Business"
                        intSetOffRow = 3
                    Case "Specified Business"
                        intSetOffRow = 4
                    Case "STCG Taxable @ 15 %"
                        intSetOffRow = 5
                    Case "STCG Taxable @ 30%"
                        intSetOffRow = 6
                    Case "STCG Taxable @ Normal Rates"
                        intSetOffRow = 7
                    Case "LTCG Taxable @10%"
                        intSetOffRow = 9
                    Case "LTCG Taxable @20%"
                        intSetOffRow = 10
                    Case "Other Source"
                        intSetOffRow = 12
                    Case "Owning Race Horses"
                        intSetOffRow = 13
                    Case Else
                        Continue For
                End Select
                sprSetoffBfLosses_Sheet1.Cells(intSetOffRow, 1).Text = dtTab.Rows(intRowCnt).Item("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(intSetOffRow, 2).Text = dtTab.Rows(intRowCnt).Item("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(intSetOffRow, 3).Text = dtTab.Rows(intRowCnt).Item("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells(intSetOffRow, 4).Text = dtTab.Rows(intRowCnt).Item("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells(intSetOffRow, 5).Text = dtTab.Rows(intRowCnt).Item("CurrYearIncome").ToString
            Next
        End If
        sprSetoffBfLosses_Change(Nothing, Nothing)

        'sprBfCfLosses
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowId"
        dtTab.Clear()
        dtTab = New DataTable
        dtTab = Connect.GetTable(strsql)
        Dim iRow As Short
        blnCYLossfromBFL = False
        ' Records arrive in RowId order. Each one is matched by LossAY against the year labels
        ' already in column 0 of rows 0 to 8, and only the first matching row is filled. A record
        ' whose LossAY matches no label writes nothing to those rows.
        If dtTab.Rows.Count > 0 Then
            For intRowCnt = 0 To dtTab.Rows.Count - 1
                For iRow = 0 To 8
                    If Trim(sprBfCfLosses_Sheet1.Cells(iRow, 0).Text) = Trim(dtTab.Rows(intRowCnt).Item("LossAY").ToString) Then
                        sprBfCfLosses_Sheet1.Cells(iRow, 1).Text = dtTab.Rows(intRowCnt).Item("RetDate").ToString
                        sprBfCfLosses_Sheet1.Cells(iRow, 2).Text = dtTab.Rows(intRowCnt).Item("HPLoss").ToString
                        ' Business loss and depreciation share one column. The three short-term
                        ' losses go into column 6 and the two long-term ones into column 7. Val
                        ' counts a missing value as 0, so STCG15 500, STCG30 empty and STCGOther
                        ' 200 gives 700.
                        sprBfCfLosses_Sheet1.Cells(iRow, 3).Text = Val(dtTab.Rows(intRowCnt).Item("BussLoss").ToString) + Val(dtTab.Rows(intRowCnt).Item("DepreciationLoss").ToString)
                        sprBfCfLosses_Sheet1.Cells(iRow, 4).Text = dtTab.Rows(intRowCnt).Item("SpeculationLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(iRow, 5).Text = dtTab.Rows(intRowCnt).Item("SpecifiedLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(iRow, 6).Text = Val(dtTab.Rows(intRowCnt).Item("STCG15").ToString) + Val(dtTab.Rows(intRowCnt).Item("STCG30").ToString) + Val(dtTab.Rows(intRowCnt).Item("STCGOther").ToString)
                        sprBfCfLosses_Sheet1.Cells(iRow, 7).Text = Val(dtTab.Rows(intRowCnt).Item("LTCG10").ToString) + Val(dtTab.Rows(intRowCnt).Item("LTCG20").ToString)
                        sprBfCfLosses_Sheet1.Cells(iRow, 8).Text = dtTab.Rows(intRowCnt).Item("RaceHorseLoss").ToString
                        Exit For
                    End If
                Next
                ' A record for the current year strAY also fills row 11 with the same combined
                ' columns. A record labelled SetOffCY instead sets blnCYLossfromBFL and supplies
                ' the row 10 amounts. If several SetOffCY records exist, the last one in RowId
                ' order wins.
                If dtTab.Rows(intRowCnt).Item("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(11, 2).Text = dtTab.Rows(intRowCnt).Item("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(11, 3).Text = Val(dtTab.Rows(intRowCnt).Item("BussLoss").ToString) + Val(dtTab.Rows(intRowCnt).Item("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(11, 4).Text = dtTab.Rows(intRowCnt).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(11, 5).Text = dtTab.Rows(intRowCnt).Item("specifiedLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(11, 6).Text = Val(dtTab.Rows(intRowCnt).Item("STCG15").ToString) + Val(dtTab.Rows(intRowCnt).Item("STCG30").ToString) + Val(dtTab.Rows(intRowCnt).Item("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(11, 7).Text = Val(dtTab.Rows(intRowCnt).Item("LTCG10").ToString) + Val(dtTab.Rows(intRowCnt).Item("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(11, 8).Text = dtTab.Rows(intRowCnt).Item("RaceHorseLoss").ToString
                ElseIf dtTab.Rows(intRowCnt).Item("LossAY").ToString = "SetOffCY" Then
                    blnCYLossfromBFL = True
                    dblSTCG15BfLossCY = Val(dtTab.Rows(intRowCnt).Item("STCG15").ToString)
                    dblSTCG30BfLossCY = Val(dtTab.Rows(intRowCnt).Item("STCG30").ToString)
                    dblSTCGOtherBfLossCY = Val(dtTab.Rows(intRowCnt).Item("STCGOther").ToString)
                    dblLTCG10BfLossCY = Val(dtTab.Rows(intRowCnt).Item("LTCG10").ToString)
                    dblLTCG20BfLossCY = Val(dtTab.Rows(intRowCnt).Item("LTCG20").ToString)
                    dblbusslossCY = Val(dtTab.Rows(intRowCnt).Item("BussLoss").ToString)
                    dblDepLossCY = Val(dtTab.Rows(intRowCnt).Item("DepreciationLoss").ToString)
                    dblBussAllowLossCY = Val(dtTab.Rows(intRowCnt).Item("BussAllowanceLoss").ToString)
                    dblSpecuBfLossCY = Val(dtTab.Rows(intRowCnt).Item("SpeculationLoss").ToString)
                    dblSplHBFLossCY = Val(dtTab.Rows(intRowCnt).Item("SpecifiedLoss").ToString)
                    dblHPBfLossCY = Val(dtTab.Rows(intRowCnt).Item("HPLoss").ToString)
                    dblRHLossCY = Val(dtTab.Rows(intRowCnt).Item("RaceHorseLoss").ToString)
                End If
            Next
        End If
        ' With no SetOffCY record, row 10 is derived from sprSetoffBfLosses by adding columns 2 to
        ' 4 of each of rows 0 to 9. Rows 0 to 3 go to columns 2 to 5, rows 4 to 6 are summed into
        ' column 6, rows 7 and 8 into column 7, and row 9 into column 8. Example: if row 4 holds
        ' 100, 0 and 50 and rows 5 and 6 are empty, column 6 gets 150.
        If blnCYLossfromBFL = False Then
            sprBfCfLosses_Sheet1.Cells(10, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(0, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 4).Value)
            sprBfCfLosses_Sheet1.Cells(10, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            sprBfCfLosses_Sheet1.Cells(10, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            sprBfCfLosses_Sheet1.Cells(10, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)

            dblSTCG15BfLossCY = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            dblSTCG30BfLossCY = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            dblSTCGOtherBfLossCY = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)

            dblLTCG10BfLossCY = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            dblLTCG20BfLossCY = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)

            sprBfCfLosses_Sheet1.Cells(10, 6).Value = dblSTCG15BfLossCY + dblSTCG30BfLossCY + dblSTCGOtherBfLossCY
            sprBfCfLosses_Sheet1.Cells(10, 7).Value = dblLTCG10BfLossCY + dblLTCG20BfLossCY

            sprBfCfLosses_Sheet1.Cells(10, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 4).Value)
        Else
            sprBfCfLosses_Sheet1.Cells(10, 2).Value = dblHPBfLossCY
            ' This business column also adds BussAllowanceLoss, which the per-year rows and row 11
            ' leave out.
            sprBfCfLosses_Sheet1.Cells(10, 3).Value = dblbusslossCY + dblDepLossCY + dblBussAllowLossCY
            sprBfCfLosses_Sheet1.Cells(10, 4).Value = dblSpecuBfLossCY
            sprBfCfLosses_Sheet1.Cells(10, 5).Value = dblSplHBFLossCY
            sprBfCfLosses_Sheet1.Cells(10, 6).Value = dblSTCG15BfLossCY + dblSTCG30BfLossCY + dblSTCGOtherBfLossCY
            sprBfCfLosses_Sheet1.Cells(10, 7).Value = dblLTCG10BfLossCY + dblLTCG20BfLossCY
            sprBfCfLosses_Sheet1.Cells(10, 8).Value = dblRHLossCY
        End If
        'sprSchUD
        Dim intUDRow As Short
        Dim intDepRow As Short
        ' Row 0 of sprSchUD holds the current year's carried-forward amounts. Other years are
        ' written from row 1 onward, in the order the query returns them.
        intUDRow = 1
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTab.Clear()
        dtTab = New DataTable
        dtTab = Connect.GetTable(strsql)
        For intDepRow = 0 To dtTab.Rows.Count - 1
            ' Adds a row each time the record index reaches the last row. That keeps at least
            ' intDepRow + 2 rows, enough for intUDRow, which never exceeds intDepRow + 1, provided
            ' the sheet starts with at least one row.
            If intDepRow >= sprSchUD_Sheet1.RowCount - 1 Then
                sprSchUD_Sheet1.RowCount += 1
            End If
            If dtTab.Rows(intDepRow).Item("DepYear").ToString = strAY Then
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(dtTab.Rows(intDepRow).Item("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(dtTab.Rows(intDepRow).Item("AllowAmtCarriedForward").ToString)
                ' The current year's carried-forward depreciation is added onto row 11, column 3
                ' of sprBfCfLosses. It adds to the business and depreciation losses already
                ' written there from BfLosses.
                sprBfCfLosses_Sheet1.Cells(11, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(11, 3).Value) + Val(dtTab.Rows(intDepRow).Item("DepAmtCarriedForward").ToString)
            Else
                sprSchUD_Sheet1.Cells(intUDRow, 0).Text = dtTab.Rows(intDepRow).Item("DepYear").ToString
                sprSchUD_Sheet1.Cells(intUDRow, 1).Value = Val(dtTab.Rows(intDepRow).Item("DepAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(intUDRow, 2).Value = Val(dtTab.Rows(intDepRow).Item("DepAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(intUDRow, 3).Value = Val(dtTab.Rows(intDepRow).Item("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(intUDRow, 4).Value = Val(dtTab.Rows(intDepRow).Item("AllowAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(intUDRow, 5).Value = Val(dtTab.Rows(intDepRow).Item("AllowAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(intUDRow, 6).Value = Val(dtTab.Rows(intDepRow).Item("AllowAmtCarriedForward").ToString)
                intUDRow += 1
            End If
        Next
        ' These two handlers run only after all four tables are loaded. By then rows 10 and 11 of
        ' sprBfCfLosses and row 0 of sprSchUD have been set above.
        sprBfCfLosses_Change(Nothing, Nothing)
        sprSchUD_Change(Nothing, Nothing)
    End Sub

End Class
