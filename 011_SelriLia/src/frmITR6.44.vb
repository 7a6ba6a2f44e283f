' Fills four loss-schedule grids on the ITR-6 form from database tables for the current assessee
' and assessment year: current-year set-off, brought-forward set-off, brought/carried forward
' losses, and unabsorbed depreciation. The sections run in a fixed order because later ones read
' grids filled by earlier ones. The carried-forward totals row is built either from a stored
' "SetOffCY" record or from the brought-forward set-off grid. Unabsorbed depreciation is then
' added onto depreciation-bearing cells of the loss grid. After each grid is loaded, its change
' handler is called so its own recalculation runs.
Imports System.Data.OleDb
Imports System.Math
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Reports"
    Private Sub FillScheduleCYLA_BFLA_CFL_UD()
        ' Any runtime error jumps to ERR1, which logs it under this method's name, reports it and
        ' exits, leaving whatever grids were already filled as they are.
        On Error GoTo ERR1
        Dim Dt As New DataTable
        Dim SourceOfIncome As Integer = 0
        ' Selects every current-year set-off row stored for this assessee and assessment year.
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dt = Connect.GetTable(strsql)
        If Dt.Rows.Count > 0 Then
            For i As Integer = 0 To Dt.Rows.Count - 1
                ' Maps the source-of-income label to a sheet row in the current-year grid, from 1
                ' for house property to 11 for race horses; this loop never writes row 0.
                Select Case Dt.Rows(i).Item("SourceOfIncome")
                    Case "House Property"
                        SourceOfIncome = 1
                    Case "Business/Profession"
                        SourceOfIncome = 2
                    Case "Speculation Business"
                        SourceOfIncome = 3
                    Case "Specified Business"
                        SourceOfIncome = 4
                    Case "STCG Taxable @ 15 %"
                        SourceOfIncome = 5
                    Case "STCG Taxable @ 30%"
                        SourceOfIncome = 6
                    Case "STCG Taxable @ Normal Rates"
                        SourceOfIncome = 7
                    Case "LTCG Taxable @10%"
                        SourceOfIncome = 8
                    Case "LTCG Taxable @20%"
                        SourceOfIncome = 9
                    Case "Other Source"
                        SourceOfIncome = 10
                    Case "Owning Race Horses"
                        SourceOfIncome = 11
                End Select
                ' The zero start value keeps anything from being written until a label has
                ' matched.
                If SourceOfIncome >= 1 Then
                    sprCurrYearSetoff_Sheet1.Cells((SourceOfIncome), 1).Text = Dt.Rows(i).Item("IncomeOfCurIncome").ToString
                    sprCurrYearSetoff_Sheet1.Cells((SourceOfIncome), 2).Text = Dt.Rows(i).Item("HPLossSetOff").ToString
                    sprCurrYearSetoff_Sheet1.Cells((SourceOfIncome), 3).Text = Dt.Rows(i).Item("BussLoss").ToString
                    sprCurrYearSetoff_Sheet1.Cells((SourceOfIncome), 4).Text = Dt.Rows(i).Item("OSLOss").ToString
                    sprCurrYearSetoff_Sheet1.Cells((SourceOfIncome), 5).Text = Dt.Rows(i).Item("CurrYearIncome").ToString
                End If
            Next
        End If
        ' Calls the grid's change handler with Nothing arguments, so its recalculation runs on the
        ' loaded values; the handler must accept null sender and args.
        sprCurrYearSetoff_Change(Nothing, Nothing)

        Dim Dt1 As New DataTable
        ' Second pass: brought-forward set-off rows for the same assessee and year.
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dt1 = Connect.GetTable(strsql)
        SourceOfIncome = 0
        If Dt1.Rows.Count > 0 Then
            For i As Integer = 0 To Dt1.Rows.Count - 1
                ' This grid uses rows 0 to 10, one lower than the current-year grid, e.g.
                ' "Business/Profession" goes to row 1 here but row 2 above.
                Select Case Dt1.Rows(i).Item("SourceOfIncome")
                    Case "House Property"
                        SourceOfIncome = 0
                    Case "Business/Profession"
                        SourceOfIncome = 1
                    Case "Speculation Business"
                        SourceOfIncome = 2
                    Case "Specified Business"
                        SourceOfIncome = 3
                    Case "STCG Taxable @ 15 %"
                        SourceOfIncome = 4
                    Case "STCG Taxable @ 30%"
                        SourceOfIncome = 5
                    Case "STCG Taxable @ Normal Rates"
                        SourceOfIncome = 6
                    Case "LTCG Taxable @10%"
                        SourceOfIncome = 7
                    Case "LTCG Taxable @20%"
                        SourceOfIncome = 8
                    Case "Other Source"
                        SourceOfIncome = 9
                    Case "Owning Race Horses"
                        SourceOfIncome = 10
                    ' Labels with no row in this grid skip the cell writes and go on to the next
                    ' record.
                    Case Else
                        GoTo LoopEnd
                End Select
                sprSetoffBfLosses_Sheet1.Cells((SourceOfIncome), 1).Text = Dt1.Rows(i).Item("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells((SourceOfIncome), 2).Text = Dt1.Rows(i).Item("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells((SourceOfIncome), 3).Text = Dt1.Rows(i).Item("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells((SourceOfIncome), 4).Text = Dt1.Rows(i).Item("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells((SourceOfIncome), 5).Text = Dt1.Rows(i).Item("CurrYearIncome").ToString
LoopEnd:
            Next
        End If
        ' Refreshes the set-off grid before its columns 2 to 4 are read to build the
        ' carried-forward totals row below.
        sprSetoffBfLosses_Change(Nothing, Nothing)
        Dim STCG_15, STCG_30, STCG_Other, LTCG_10, LTCG_20, BussLosses, SpeculationLosses, BussAllow, BussDepre, SpecifiedLoss, HPLoss, RaceHorseLoss As Double
        Dim IsPrevSetOffExist As Boolean = False
        ' Loss records come back in RowId order, so when several records share a loss year, the
        ' last one read decides that row's cells.
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'order by RowId"
        Dim Dt_BfLosses As New DataTable
        Dt_BfLosses = Connect.GetTable(strsql)
        If Dt_BfLosses.Rows.Count > 0 Then
            For i As Integer = 0 To Dt_BfLosses.Rows.Count - 1
                ' Searches only the first eight rows of the loss grid, matching column 0 (the loss
                ' year label) after trimming; the first match wins.
                For k As Int16 = 0 To 7
                    If Trim(sprBfCfLosses_Sheet1.Cells(k, 0).Text) = Trim(Dt_BfLosses.Rows(i)("LossAY").ToString) Then
                        sprBfCfLosses_Sheet1.Cells(k, 1).Text = Dt_BfLosses.Rows(i)("RetDate").ToString
                        sprBfCfLosses_Sheet1.Cells(k, 2).Text = Dt_BfLosses.Rows(i)("HPLoss").ToString
                        ' Column 3 holds business loss plus depreciation loss, e.g. 40000 and
                        ' 10000 show as 50000.
                        sprBfCfLosses_Sheet1.Cells(k, 3).Text = Val(Dt_BfLosses.Rows(i)("BussLoss").ToString) + Val(Dt_BfLosses.Rows(i)("DepreciationLoss").ToString)
                        sprBfCfLosses_Sheet1.Cells(k, 4).Text = Dt_BfLosses.Rows(i)("SpeculationLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(k, 5).Text = Dt_BfLosses.Rows(i)("SpecifiedLoss").ToString
                        ' Short-term capital losses at all three rates share column 6, and
                        ' long-term losses at both rates share column 7.
                        sprBfCfLosses_Sheet1.Cells(k, 6).Text = Val(Dt_BfLosses.Rows(i)("STCG15").ToString) + Val(Dt_BfLosses.Rows(i)("STCG30").ToString) + Val(Dt_BfLosses.Rows(i)("STCGOther").ToString)
                        sprBfCfLosses_Sheet1.Cells(k, 7).Text = Val(Dt_BfLosses.Rows(i)("LTCG10").ToString) + Val(Dt_BfLosses.Rows(i)("LTCG20").ToString)
                        sprBfCfLosses_Sheet1.Cells(k, 8).Text = Dt_BfLosses.Rows(i)("RaceHorseLoss").ToString
                        Exit For
                    End If
                Next k
                ' Checked independently of the search above: a record for the current assessment
                ' year also fills row 10 with the same totals.
                If Dt_BfLosses.Rows(i)("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = Dt_BfLosses.Rows(i)("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(Dt_BfLosses.Rows(i)("BussLoss").ToString) + Val(Dt_BfLosses.Rows(i)("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = Dt_BfLosses.Rows(i)("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 5).Text = Dt_BfLosses.Rows(i)("SpecifiedLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 6).Text = Val(Dt_BfLosses.Rows(i)("STCG15").ToString) + Val(Dt_BfLosses.Rows(i)("STCG30").ToString) + Val(Dt_BfLosses.Rows(i)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 7).Text = Val(Dt_BfLosses.Rows(i)("LTCG10").ToString) + Val(Dt_BfLosses.Rows(i)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 8).Text = Dt_BfLosses.Rows(i)("RaceHorseLoss").ToString

                ElseIf Dt_BfLosses.Rows(i)("LossAY").ToString = "SetOffCY" Then
                    IsPrevSetOffExist = True
                    STCG_15 = Val(Dt_BfLosses.Rows(i)("STCG15").ToString)
                    STCG_30 = Val(Dt_BfLosses.Rows(i)("STCG30").ToString)
                    STCG_Other = Val(Dt_BfLosses.Rows(i)("STCGOther").ToString)
                    LTCG_10 = Val(Dt_BfLosses.Rows(i)("LTCG10").ToString)
                    LTCG_20 = Val(Dt_BfLosses.Rows(i)("LTCG20").ToString)
                    BussLosses = Val(Dt_BfLosses.Rows(i)("BussLoss").ToString)
                    BussDepre = Val(Dt_BfLosses.Rows(i)("DepreciationLoss").ToString)
                    BussAllow = Val(Dt_BfLosses.Rows(i)("BussAllowanceLoss").ToString)
                    SpeculationLosses = Val(Dt_BfLosses.Rows(i)("SpeculationLoss").ToString)
                    SpecifiedLoss = Val(Dt_BfLosses.Rows(i)("SpecifiedLoss").ToString)
                    HPLoss = Val(Dt_BfLosses.Rows(i)("HPLoss").ToString)
                    RaceHorseLoss = Val(Dt_BfLosses.Rows(i)("RaceHorseLoss").ToString)
                End If
            Next i
        End If

        ' Without a saved record, each row 9 cell is the sum of columns 2 to 4 (brought-forward
        ' loss, depreciation, allowance) of one set-off grid row; e.g. set-off row 1 holding 100,
        ' 50 and 0 gives 150 in column 3.
        If IsPrevSetOffExist = False Then
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(0, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            ' The branch depends on the speculation cell (column 4) of the eighth loss-year row
            ' filled above.
            If Val(sprBfCfLosses_Sheet1.Cells(8, 4).Value) > 0 Then
                sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            Else
                ' When that cell is not positive, the set-off grid's row 3 sums are added into
                ' column 3 on top of the business figure, and column 4 is left unset.
                sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprBfCfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            End If

            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            ' Capital gain rows 4 to 8 of the set-off grid are kept separately per rate, then
            ' combined into the short-term and long-term columns.
            STCG_15 = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            STCG_30 = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            STCG_Other = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)
            LTCG_10 = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            LTCG_20 = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)

            sprBfCfLosses_Sheet1.Cells(9, 6).Value = STCG_15 + STCG_30 + STCG_Other
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = LTCG_10 + LTCG_20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 4).Value)
        Else
            ' With a saved record, row 9 is copied from it; column 3 adds business loss,
            ' depreciation and allowance, e.g. 100 + 50 + 25 gives 175.
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = HPLoss
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = BussLosses + BussDepre + BussAllow
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = SpeculationLosses
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = SpecifiedLoss

            sprBfCfLosses_Sheet1.Cells(9, 6).Value = STCG_15 + STCG_30 + STCG_Other
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = LTCG_10 + LTCG_20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = RaceHorseLoss
        End If

        Dim Dt_UD As New DataTable
        ' Row 0 of the depreciation grid is kept for the 2015-16 year, so other years are written
        ' from row 1 downward.
        Dim UDRow As Integer = 1
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        Dt_UD = Connect.GetTable(strsql)
        If Dt_UD.Rows.Count > 0 Then
            For i As Integer = 0 To Dt_UD.Rows.Count - 1
                ' Grows the grid one row at a time as records arrive, e.g. with 3 rows, record
                ' index 2 adds a fourth.
                If i >= sprSchUD_Sheet1.RowCount - 1 Then
                    sprSchUD_Sheet1.RowCount += 1
                End If
                ' For 2015-16 only the carried-forward depreciation and allowance are shown, and
                ' the depreciation amount is added onto column 3 of the current-year row of the
                ' loss grid.
                If Dt_UD.Rows(i)("DepYear") = "2015-16" Then
                    sprSchUD_Sheet1.Cells(0, 3).Value = Val(IIf(IsDBNull(Dt_UD.Rows(i)("DepAmtCarriedForward")) = True, 0, Dt_UD.Rows(i)("DepAmtCarriedForward")))
                    sprSchUD_Sheet1.Cells(0, 6).Value = Val(IIf(IsDBNull(Dt_UD.Rows(i)("AllowAmtCarriedForward")) = True, 0, Dt_UD.Rows(i)("AllowAmtCarriedForward")))
                    ' Adds to the value written from the loss records above, so that pass must run
                    ' first; otherwise the total starts from whatever the cell already held.
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(Dt_UD.Rows(i)("DepAmtCarriedForward").ToString)
                Else
                    ' DBNull fields become an empty year or zero amount instead of raising an
                    ' error.
                    sprSchUD_Sheet1.Cells((UDRow), 0).Text = IIf(IsDBNull(Dt_UD.Rows(i)("DepYear")) = True, "", Dt_UD.Rows(i)("DepYear"))
                    sprSchUD_Sheet1.Cells((UDRow), 1).Value = Val(IIf(IsDBNull(Dt_UD.Rows(i)("DepAmtofBroForward")) = True, 0, Dt_UD.Rows(i)("DepAmtofBroForward")))
                    sprSchUD_Sheet1.Cells((UDRow), 2).Value = Val(IIf(IsDBNull(Dt_UD.Rows(i)("DepAmtofSetoff")) = True, 0, Dt_UD.Rows(i)("DepAmtofSetoff")))
                    sprSchUD_Sheet1.Cells((UDRow), 3).Value = Val(IIf(IsDBNull(Dt_UD.Rows(i)("DepAmtCarriedForward")) = True, 0, Dt_UD.Rows(i)("DepAmtCarriedForward")))
                    sprSchUD_Sheet1.Cells((UDRow), 4).Value = Val(IIf(IsDBNull(Dt_UD.Rows(i)("AllowAmtofBroForward")) = True, 0, Dt_UD.Rows(i)("AllowAmtofBroForward")))
                    sprSchUD_Sheet1.Cells((UDRow), 5).Value = Val(IIf(IsDBNull(Dt_UD.Rows(i)("AllowAmtofSetoff")) = True, 0, Dt_UD.Rows(i)("AllowAmtofSetoff")))
                    sprSchUD_Sheet1.Cells((UDRow), 6).Value = Val(IIf(IsDBNull(Dt_UD.Rows(i)("AllowAmtCarriedForward")) = True, 0, Dt_UD.Rows(i)("AllowAmtCarriedForward")))

                    ' Adds this year's brought-forward depreciation onto column 3 of each loss
                    ' grid row among the first eight whose year label matches, so that column
                    ' shows business loss plus depreciation.
                    For k As Int16 = 0 To 7
                        If Trim(sprSchUD_Sheet1.Cells(UDRow, 0).Text) = Trim(sprBfCfLosses_Sheet1.Cells(k, 0).Text) Then
                            sprBfCfLosses_Sheet1.Cells(k, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(k, 3).Value) + Val(Dt_UD.Rows(i)("DepAmtofBroForward").ToString)
                        End If
                    Next k
                    UDRow = UDRow + 1
                End If
            Next i
        End If
        ' Both handlers run after every addition above, so their recalculation sees the final loss
        ' and depreciation figures.
        sprBfCfLosses_Change(Nothing, Nothing)
        ' Passes a freshly built view and cell (0, 0) as the changed cell, since this handler is
        ' called with real event arguments.
        sprSchUD_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchUD), 0, 0))
EXIT1:
        Exit Sub
ERR1:
        ClsError.LogError("frmITR6 - FillScheduleCYLA_BFLA_CFL_UD")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub
#End Region
End Class
