' Loads the saved loss set-off and carry-forward figures for the current assessee and assessment
' year into four spreadsheet grids on the form: current-year set-off, brought-forward set-off, the
' year-wise loss grid, and unabsorbed depreciation. Each section reads its own table, writes cells
' by row and column position, and then calls that grid's change handler so dependent cells are
' recomputed. The sections must run in this order. Row 9 of the loss grid can be derived from the
' brought-forward set-off grid filled earlier. The depreciation section also adds into cells of
' the loss grid that the earlier section already set.
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each section reuses the shared strsql field and replaces dt, so a section's data is gone
    ''' once the next query runs.
    ''' </summary>
    Private Sub FillScheduleCYLA_BFLA_CFL_UD()
        Dim dt As New DataTable
        Dim i As Integer = 0

        ''Setoff current year losses
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For I1 As Integer = 0 To dt.Rows.Count - 1
                ' Maps each source-of-income label to a fixed grid row from 1 to 12, so row 0 of
                ' this grid is never written here. The label must match exactly, including spaces
                ' such as in "STCG Taxable @ 15 %".
                Select Case dt.Rows(I1).Item("SourceOfIncome")
                    Case "Salaries"
                        i = 1
                    Case "House Property"
                        i = 2
                    Case "Business/Profession"
                        i = 3
                    Case "Speculation Business"
                        i = 4
                    Case "Specified Business"
                        i = 5
                    Case "STCG Taxable @ 15 %"
                        i = 6
                    Case "STCG Taxable @ 30%"
                        i = 7
                    Case "STCG Taxable @ Normal Rates"
                        i = 8
                    Case "LTCG Taxable @10%"
                        i = 9
                    Case "LTCG Taxable @20%"
                        i = 10
                    Case "Other Source"
                        i = 11
                    Case "Owning Race Horses"
                        i = 12
                End Select
                sprCurrYearSetoff_Sheet1.Cells(i, 1).Text = dt.Rows(I1).Item("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(i, 2).Text = dt.Rows(I1).Item("HPLossSetOff").ToString
                ' Row 4 is the speculation row, so column 3 (business loss) is left as it was for
                ' it and filled for every other row.
                If i <> 4 Then
                    sprCurrYearSetoff_Sheet1.Cells(i, 3).Text = dt.Rows(I1).Item("BussLoss").ToString
                End If
                sprCurrYearSetoff_Sheet1.Cells(i, 4).Text = dt.Rows(I1).Item("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(i, 5).Text = dt.Rows(I1).Item("CurrYearIncome").ToString
            Next
        End If
        ' The change handler is called with Nothing for both arguments so the grid's totals are
        ' recomputed once after the bulk load. The handler must therefore not depend on sender or
        ' e.
        sprCurrYearSetoff_Change(Nothing, Nothing)

        ''setoff Bf Losses
        dt = New DataTable
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        i = 0
        If dt.Rows.Count > 0 Then
            For I1 As Integer = 0 To dt.Rows.Count - 1
                ' This grid has no salaries row, so each label sits one row higher than in the
                ' current-year grid. Labels that are not listed skip the row entirely through
                ' Continue For instead of writing cells.
                Select Case dt.Rows(I1).Item("SourceOfIncome")
                    Case "House Property"
                        i = 1
                    Case "Business/Profession"
                        i = 2
                    Case "Speculation Business"
                        i = 3
                    Case "Specified Business"
                        i = 4
                    Case "STCG Taxable @ 15 %"
                        i = 5
                    Case "STCG Taxable @ 30%"
                        i = 6
                    Case "STCG Taxable @ Normal Rates"
                        i = 7
                    Case "LTCG Taxable @10%"
                        i = 8
                    Case "LTCG Taxable @20%"
                        i = 9
                    Case "Other Source"
                        i = 10
                    Case "Owning Race Horses"
                        i = 11
                    Case Else
                        Continue For
                End Select
                sprSetoffBfLosses_Sheet1.Cells(i, 1).Text = dt.Rows(I1).Item("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(i, 2).Text = dt.Rows(I1).Item("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(i, 3).Text = dt.Rows(I1).Item("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells(i, 4).Text = dt.Rows(I1).Item("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells(i, 5).Text = dt.Rows(I1).Item("CurrYearIncome").ToString
            Next
        End If
        sprSetoffBfLosses_Change(Nothing, Nothing)


        ''Brought forward losses and current set off losses
        Dim flag As Boolean = False
        ' Ordering by RowID means that if two rows share a LossAY, the later one's values
        ' overwrite the earlier one's in the grid.
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'order by RowID"
        Dim dtBfLosses As New DataTable
        dtBfLosses = Connect.GetTable(strsql)

        ' These locals hold the per-head totals for row 9 of the loss grid. They are filled either
        ' from a "SetOffCY" marker row or, when no such row exists, from the set-off grid.
        Dim STCG15, STCG30, STCGOther, LTCG10, LTCG20, BussLoss, speculationLoss, SpecifiedLoss, HpLoss, DepLoss, RacehrseLoss, BussAllowanceLoss As Double

        If dtBfLosses.Rows.Count > 0 Then
            For J1 As Integer = 0 To dtBfLosses.Rows.Count - 1
                Dim k1 As Int16 = 0
                ' Scans only grid rows 0 to 7, matching column 0 (the loss year label) against
                ' LossAY after trimming. A LossAY with no matching label writes nothing in this
                ' loop. The loop exits at the first match.
                Do
                    If Trim(sprBfCfLosses_Sheet1.Cells(k1, 0).Text) = Trim(dtBfLosses.Rows(J1).Item("LossAY").ToString) Then
                        sprBfCfLosses_Sheet1.Cells(k1, 1).Text = dtBfLosses.Rows(J1).Item("RetDate").ToString

                        sprBfCfLosses_Sheet1.Cells(k1, 2).Text = dtBfLosses.Rows(J1).Item("HPLoss").ToString
                        ' Business and depreciation losses share one column. For example, BussLoss
                        ' 5000 plus DepreciationLoss 2000 shows 7000. Val turns non-numeric text
                        ' into 0.
                        sprBfCfLosses_Sheet1.Cells(k1, 3).Text = Val(dtBfLosses.Rows(J1).Item("BussLoss").ToString) + Val(dtBfLosses.Rows(J1).Item("DepreciationLoss").ToString)
                        sprBfCfLosses_Sheet1.Cells(k1, 4).Text = dtBfLosses.Rows(J1).Item("SpeculationLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(k1, 5).Text = dtBfLosses.Rows(J1).Item("SpecifiedLoss").ToString
                        ' The three short-term gain buckets are added into one column, and the two
                        ' long-term buckets into the next.
                        sprBfCfLosses_Sheet1.Cells(k1, 6).Text = Val(dtBfLosses.Rows(J1).Item("STCG15").ToString) + Val(dtBfLosses.Rows(J1).Item("STCG30").ToString) + Val(dtBfLosses.Rows(J1).Item("STCGOther").ToString)
                        sprBfCfLosses_Sheet1.Cells(k1, 7).Text = Val(dtBfLosses.Rows(J1).Item("LTCG10").ToString) + Val(dtBfLosses.Rows(J1).Item("LTCG20").ToString)
                        sprBfCfLosses_Sheet1.Cells(k1, 8).Text = dtBfLosses.Rows(J1).Item("RaceHorseLoss").ToString
                        Exit Do
                    End If
                    k1 = k1 + 1
                Loop Until k1 > 7

                ' A row for the current assessment year goes to fixed grid row 10, and column 5 is
                ' not written for it. A row whose LossAY is "SetOffCY" supplies the row 9 totals
                ' instead. A row can match both a year label above and one of these branches.
                If dtBfLosses.Rows(J1).Item("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = dtBfLosses.Rows(J1).Item("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(dtBfLosses.Rows(J1).Item("BussLoss").ToString) + Val(dtBfLosses.Rows(J1).Item("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = dtBfLosses.Rows(J1).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 6).Text = Val(dtBfLosses.Rows(J1).Item("STCG15").ToString) + Val(dtBfLosses.Rows(J1).Item("STCG30").ToString) + Val(dtBfLosses.Rows(J1).Item("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 7).Text = Val(dtBfLosses.Rows(J1).Item("LTCG10").ToString) + Val(dtBfLosses.Rows(J1).Item("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 8).Text = dtBfLosses.Rows(J1).Item("RaceHorseLoss").ToString
                ElseIf dtBfLosses.Rows(J1).Item("LossAY").ToString = "SetOffCY" Then
                    flag = True
                    STCG15 = Val(dtBfLosses.Rows(J1).Item("STCG15").ToString)
                    STCG30 = Val(dtBfLosses.Rows(J1).Item("STCG30").ToString)
                    STCGOther = Val(dtBfLosses.Rows(J1).Item("STCGOther").ToString)
                    LTCG10 = Val(dtBfLosses.Rows(J1).Item("LTCG10").ToString)
                    LTCG20 = Val(dtBfLosses.Rows(J1).Item("LTCG20").ToString)
                    BussLoss = Val(dtBfLosses.Rows(J1).Item("BussLoss").ToString)
                    DepLoss = Val(dtBfLosses.Rows(J1).Item("DepreciationLoss").ToString)
                    BussAllowanceLoss = Val(dtBfLosses.Rows(J1).Item("BussAllowanceLoss").ToString)
                    speculationLoss = Val(dtBfLosses.Rows(J1).Item("SpeculationLoss").ToString)
                    SpecifiedLoss = Val(dtBfLosses.Rows(J1).Item("SpecifiedLoss").ToString)
                    HpLoss = Val(dtBfLosses.Rows(J1).Item("HPLoss").ToString)
                    RacehrseLoss = Val(dtBfLosses.Rows(J1).Item("RaceHorseLoss").ToString)
                End If
            Next
        End If

        ' With no "SetOffCY" row, row 9 is rebuilt by adding columns 2 to 4 of the matching rows
        ' of the brought-forward set-off grid. For example, 100, 50 and 0 in row 1 give 150 in the
        ' house property column.
        If flag = False Then
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            ' If column 4 of grid row 8 is positive, the speculation row gets its own column 4.
            ' Otherwise its set-off amount is added onto the business total already placed in
            ' column 3.
            If Val(sprBfCfLosses_Sheet1.Cells(8, 4).Value) > 0 Then
                sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            Else
                sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprBfCfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            End If
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            ' The capital gain buckets are summed per row into the locals first, then combined
            ' into the two gain columns below.
            STCG15 = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            STCG30 = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)
            STCGOther = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            LTCG10 = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)
            LTCG20 = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = STCG15 + STCG30 + STCGOther
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = LTCG10 + LTCG20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 4).Value)
        Else
            ' Business, depreciation and allowance losses are combined into column 3. For example,
            ' 1000, 400 and 100 give 1500.
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = HpLoss
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = BussLoss + DepLoss + BussAllowanceLoss
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = speculationLoss
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = SpecifiedLoss
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = STCG15 + STCG30 + STCGOther
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = LTCG10 + LTCG20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = RacehrseLoss
        End If
        '' Unabsorbed depreciation(AY) under income heads
        Dim j As Int16 = 1
        Dim dtUD As New DataTable
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtUD = Connect.GetTable(strsql)
        For K1 As Int16 = 0 To dtUD.Rows.Count - 1

            ' Adds a row whenever the record index reaches the grid's last row. This keeps room
            ' for the current-year row 0 plus one row per earlier year.
            If K1 >= sprSchUD_Sheet1.RowCount - 1 Then
                sprSchUD_Sheet1.RowCount += 1
            End If
            ' The current year's depreciation and allowance carried forward go to row 0. Its
            ' carried-forward depreciation is also added onto loss grid cell (10, 3), which the
            ' BfLosses section may already have set.
            If dtUD.Rows(K1).Item("DepYear").ToString = strAY Then
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(IIf(IsDBNull(dtUD.Rows(K1).Item("DepAmtCarriedForward")), 0, dtUD.Rows(K1).Item("DepAmtCarriedForward")))
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(IIf(IsDBNull(dtUD.Rows(K1).Item("AllowAmtCarriedForward")), 0, dtUD.Rows(K1).Item("AllowAmtCarriedForward")))
                sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(dtUD.Rows(K1).Item("DepAmtCarriedForward").ToString)
            Else
                ' Every database null is shown as 0, and each earlier year takes the next
                ' sequential row j. Only records for years other than the current one advance j.
                sprSchUD_Sheet1.Cells(j, 0).Text = IIf(IsDBNull(dtUD.Rows(K1).Item("DepYear")), 0, dtUD.Rows(K1).Item("DepYear"))
                sprSchUD_Sheet1.Cells(j, 1).Value = Val(IIf(IsDBNull(dtUD.Rows(K1).Item("DepAmtofBroForward")), 0, dtUD.Rows(K1).Item("DepAmtofBroForward")))
                sprSchUD_Sheet1.Cells(j, 2).Value = Val(IIf(IsDBNull(dtUD.Rows(K1).Item("DepAmtofSetoff")), 0, dtUD.Rows(K1).Item("DepAmtofSetoff")))
                sprSchUD_Sheet1.Cells(j, 3).Value = Val(IIf(IsDBNull(dtUD.Rows(K1).Item("DepAmtCarriedForward")), 0, dtUD.Rows(K1).Item("DepAmtCarriedForward")))
                sprSchUD_Sheet1.Cells(j, 4).Value = Val(IIf(IsDBNull(dtUD.Rows(K1).Item("AllowAmtofBroForward")), 0, dtUD.Rows(K1).Item("AllowAmtofBroForward")))
                sprSchUD_Sheet1.Cells(j, 5).Value = Val(IIf(IsDBNull(dtUD.Rows(K1).Item("AllowAmtofSetoff")), 0, dtUD.Rows(K1).Item("AllowAmtofSetoff")))
                sprSchUD_Sheet1.Cells(j, 6).Value = Val(IIf(IsDBNull(dtUD.Rows(K1).Item("AllowAmtCarriedForward")), 0, dtUD.Rows(K1).Item("AllowAmtCarriedForward")))

                ' The year's brought-forward depreciation is added into the business column of
                ' whichever loss grid row (0 to 7) carries the same year label.
                For J1 As Int16 = 0 To 7
                    If Trim(sprSchUD_Sheet1.Cells(j, 0).Text) = Trim(sprBfCfLosses_Sheet1.Cells(J1, 0).Text) Then
                        sprBfCfLosses_Sheet1.Cells(J1, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(J1, 3).Value) + Val(dtUD.Rows(K1).Item("DepAmtofBroForward").ToString)
                    End If
                Next
                j = j + 1
            End If

        Next
        ' Both grids are recomputed only after all depreciation amounts have been added, so their
        ' totals include those additions.
        sprBfCfLosses_Change(Nothing, Nothing)
        sprSchUD_Change(Nothing, Nothing)

    End Sub

End Class
