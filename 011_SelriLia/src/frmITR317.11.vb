' Fills four return-schedule grids on the form from database rows for the current assessee
' (intAssesseeNo) and assessment year (strAY): current-year set-off, brought-forward set-off,
' brought-forward/carried-forward losses and unabsorbed depreciation. Each section queries a table
' through GetTable with the shared strsql field and maps each row's text or year key to a fixed
' grid row. The order matters: the carried-forward grid's row 9 can be derived from the
' brought-forward set-off grid, and its business column is later topped up with depreciation
' amounts from the unabsorbed-depreciation rows. Each grid's change handler is called directly
' once its cells are written.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleCYLA_BFLA_CFL_UD()

        ' Rows are matched on assessee number and assessment year, both taken as text and wrapped
        ' in quotes.
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dim dtCYLA As DataTable = GetTable(strsql)

        ' Sno is the target grid row: rows 1 to 12 follow the fixed order of sources in the Select
        ' Case below.
        Dim Sno As Integer = 0
        If dtCYLA.Rows.Count > 0 Then
            For i = 0 To dtCYLA.Rows.Count - 1
                Select Case dtCYLA.Rows(i).Item("SourceOfIncome")
                    Case "Salaries"
                        Sno = 1
                    Case "House Property"
                        Sno = 2
                    Case "Business/Profession"
                        Sno = 3
                    Case "Speculation Business"
                        Sno = 4
                    Case "Specified Business"
                        Sno = 5
                    Case "STCG Taxable @ 15 %"
                        Sno = 6
                    Case "STCG Taxable @ 30%"
                        Sno = 7
                    Case "STCG Taxable @ Normal Rates"
                        Sno = 8
                    Case "LTCG Taxable @10%"
                        Sno = 9
                    Case "LTCG Taxable @20%"
                        Sno = 10
                    Case "Other Source"
                        Sno = 11
                    Case "Owning Race Horses"
                        Sno = 12
                End Select

                sprCurrYearSetoff_Sheet1.Cells(Sno, 1).Text = dtCYLA.Rows(i).Item("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(Sno, 2).Text = dtCYLA.Rows(i).Item("HPLossSetOff").ToString
                ' Row 4 (Speculation Business) never receives a business-loss value in column 3;
                ' every other mapped row does.
                If Not Sno = 4 Then sprCurrYearSetoff_Sheet1.Cells(Sno, 3).Text = dtCYLA.Rows(i).Item("BussLoss").ToString
                sprCurrYearSetoff_Sheet1.Cells(Sno, 4).Text = dtCYLA.Rows(i).Item("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(Sno, 5).Text = dtCYLA.Rows(i).Item("CurrYearIncome").ToString
            Next
        End If

        ' Runs the grid's change handler with no sender or event arguments, so it runs only after
        ' every loaded row is in place.
        sprCurrYearSetoff_Change(Nothing, Nothing)

        ''Schedule BFLA
        Dim dtBFLA As New DataTable
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtBFLA = GetTable(strsql)

        ' The set-off grid has no Salaries row, so its mapping starts House Property at row 1
        ' instead of 2.
        Sno = 0
        If dtBFLA.Rows.Count > 0 Then
            For i = 0 To dtBFLA.Rows.Count - 1
                Select Case dtBFLA.Rows(i).Item("SourceOfIncome")
                    Case "House Property"
                        Sno = 1
                    Case "Business/Profession"
                        Sno = 2
                    Case "Speculation Business"
                        Sno = 3
                    Case "Specified Business"
                        Sno = 4
                    Case "STCG Taxable @ 15 %"
                        Sno = 5
                    Case "STCG Taxable @ 30%"
                        Sno = 6
                    Case "STCG Taxable @ Normal Rates"
                        Sno = 7
                    Case "LTCG Taxable @10%"
                        Sno = 8
                    Case "LTCG Taxable @20%"
                        Sno = 9
                    Case "Other Source"
                        Sno = 10
                    Case "Owning Race Horses"
                        Sno = 11
                    ' Sources without a row here, including Salaries, are skipped without writing
                    ' any cell.
                    Case Else
                        Continue For
                End Select

                sprSetoffBfLosses_Sheet1.Cells(Sno, 1).Text = dtBFLA.Rows(i).Item("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(Sno, 2).Text = dtBFLA.Rows(i).Item("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(Sno, 3).Text = dtBFLA.Rows(i).Item("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells(Sno, 4).Text = dtBFLA.Rows(i).Item("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells(Sno, 5).Text = dtBFLA.Rows(i).Item("CurrYearIncome").ToString

            Next
        End If

        ' Same direct handler call as for the current-year grid, after all brought-forward rows
        ' are written.
        sprSetoffBfLosses_Change(Nothing, Nothing)

        ''Shcedule CFL
        Dim IsCurYearLoss As Boolean = False
        Dim CurYearSTCG15, CurYearSTCG30, CurYearSTCGOther, CurYearLTCG10, CurYearLTCG20, CurYearBusLoss, CurYearSpeculationLoss, _
        CurYearDepLoss, CurYearBusAllowLoss, CurYearSpecifiedLoss, CurYearHPLoss, CurYearRaceHorseLoss As Double
        ' Ordered by RowID, so when two rows hit the same grid row or several rows are marked
        ' SetOffCY, the later row's values win.
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'order by RowID"
        Dim dtCFL As New DataTable

        dtCFL = GetTable(strsql)

        If dtCFL.Rows.Count > 0 Then
            For i = 0 To dtCFL.Rows.Count - 1
                Dim Index As Short
                ' Column 0 of grid rows 0 to 7 holds year labels; each loss row lands on the first
                ' row whose trimmed label equals its LossAY, and a year with no label is not
                ' written there.
                For Index = 0 To 7
                    If Trim(sprBfCfLosses_Sheet1.Cells(Index, 0).Text) = Trim(dtCFL.Rows(i).Item("LossAY").ToString) Then
                        sprBfCfLosses_Sheet1.Cells(Index, 1).Text = dtCFL.Rows(i).Item("RetDate").ToString
                        sprBfCfLosses_Sheet1.Cells(Index, 2).Text = dtCFL.Rows(i).Item("HPLoss").ToString
                        ' Business and depreciation losses share one column; Val turns text such
                        ' as "5000" and "2000" into 7000, with blank or non-numeric text giving 0.
                        sprBfCfLosses_Sheet1.Cells(Index, 3).Text = Val(dtCFL.Rows(i).Item("BussLoss").ToString) + Val(dtCFL.Rows(i).Item("DepreciationLoss").ToString)
                        sprBfCfLosses_Sheet1.Cells(Index, 4).Text = dtCFL.Rows(i).Item("SpeculationLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(Index, 5).Text = dtCFL.Rows(i).Item("SpecifiedLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(Index, 6).Text = Val(dtCFL.Rows(i).Item("STCG15").ToString) + Val(dtCFL.Rows(i).Item("STCG30").ToString) + Val(dtCFL.Rows(i).Item("STCGOther").ToString)
                        sprBfCfLosses_Sheet1.Cells(Index, 7).Text = Val(dtCFL.Rows(i).Item("LTCG10").ToString) + Val(dtCFL.Rows(i).Item("LTCG20").ToString)
                        sprBfCfLosses_Sheet1.Cells(Index, 8).Text = dtCFL.Rows(i).Item("RaceHorseLoss").ToString

                        Exit For
                    End If
                Next

                ' A row whose LossAY equals the current year also fills row 10; it may already
                ' have been written to one of rows 0 to 7 above. Column 5 of row 10 is not set
                ' here.
                If dtCFL.Rows(i).Item("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = dtCFL.Rows(i).Item("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(dtCFL.Rows(i).Item("BussLoss").ToString) + Val(dtCFL.Rows(i).Item("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = dtCFL.Rows(i).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 6).Text = Val(dtCFL.Rows(i).Item("STCG15").ToString) + Val(dtCFL.Rows(i).Item("STCG30").ToString) + Val(dtCFL.Rows(i).Item("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 7).Text = Val(dtCFL.Rows(i).Item("LTCG10").ToString) + Val(dtCFL.Rows(i).Item("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 8).Text = dtCFL.Rows(i).Item("RaceHorseLoss").ToString
                ElseIf dtCFL.Rows(i).Item("LossAY").ToString = "SetOffCY" Then
                    IsCurYearLoss = True

                    CurYearSTCG15 = Val(dtCFL.Rows(i).Item("STCG15").ToString)
                    CurYearSTCG30 = Val(dtCFL.Rows(i).Item("STCG30").ToString)
                    CurYearSTCGOther = Val(dtCFL.Rows(i).Item("STCGOther").ToString)
                    CurYearLTCG10 = Val(dtCFL.Rows(i).Item("LTCG10").ToString)
                    CurYearLTCG20 = Val(dtCFL.Rows(i).Item("LTCG20").ToString)
                    CurYearBusLoss = Val(dtCFL.Rows(i).Item("BussLoss").ToString)
                    CurYearDepLoss = Val(dtCFL.Rows(i).Item("DepreciationLoss").ToString)
                    CurYearBusAllowLoss = Val(dtCFL.Rows(i).Item("BussAllowanceLoss").ToString)
                    CurYearSpeculationLoss = Val(dtCFL.Rows(i).Item("SpeculationLoss").ToString)
                    CurYearSpecifiedLoss = Val(dtCFL.Rows(i).Item("SpecifiedLoss").ToString)
                    CurYearHPLoss = Val(dtCFL.Rows(i).Item("HPLoss").ToString)
                    CurYearRaceHorseLoss = Val(dtCFL.Rows(i).Item("RaceHorseLoss").ToString)
                End If
            Next
        End If

        ' Without a SetOffCY row, row 9 is rebuilt from the brought-forward set-off grid, summing
        ' columns 2 to 4 of the matching row; for example House Property with 100, 0 and 0 gives
        ' 100.
        If Not IsCurYearLoss = True Then
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)

            ' Only when row 8's speculation cell holds a positive value does speculation get its
            ' own total; otherwise the speculation row's sum is added to the business total in
            ' column 3.
            If Val(sprBfCfLosses_Sheet1.Cells(8, 4).Value) > 0 Then
                sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            Else
                sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprBfCfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            End If
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            Dim Col15, Col30, ColOther, ColLTCG10, ColLTCG20 As Double

            ' Set-off grid rows 5, 6 and 7 are the three short-term capital gain rows, and rows 8
            ' and 9 below are the two long-term rows, matching the mapping above.
            Col15 = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            Col30 = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)
            ColOther = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)

            ColLTCG10 = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)
            ColLTCG20 = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 4).Value)

            sprBfCfLosses_Sheet1.Cells(9, 6).Value = Col15 + Col30 + ColOther
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = ColLTCG10 + ColLTCG20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 4).Value)
        Else
            ' With a SetOffCY row, row 9 is filled straight from its stored amounts; business,
            ' depreciation and business-allowance losses are added into one figure.
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = CurYearHPLoss
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = CurYearBusLoss + CurYearDepLoss + CurYearBusAllowLoss
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = CurYearSpeculationLoss
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = CurYearSpecifiedLoss
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = CurYearSTCG15 + CurYearSTCG30 + CurYearSTCGOther
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = CurYearLTCG10 + CurYearLTCG20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = CurYearRaceHorseLoss
        End If


        'Schedule UD
        Dim SNo1 As Short = 1
        Dim dtUD As New DataTable
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtUD = GetTable(strsql)

        ' When j reaches RowCount - 1 the grid grows by one row, so row j + 1 always exists; since
        ' SNo1 only rises for non-current years it never passes j + 1.
        For j As Short = 0 To dtUD.Rows.Count - 1
            If Not j < sprSchUD_Sheet1.RowCount - 1 Then
                Me.sprSchUD_Sheet1.RowCount += 1
            End If

            If dtUD.Rows(j).Item("DepYear").ToString = strAY Then
                ' A DBNull amount becomes 0 before Val; only the carried-forward depreciation and
                ' allowance cells of row 0 are filled for the current year.
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(IIf(IsDBNull(dtUD.Rows(j).Item("DepAmtCarriedForward")), 0, dtUD.Rows(j).Item("DepAmtCarriedForward")))
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(IIf(IsDBNull(dtUD.Rows(j).Item("AllowAmtCarriedForward")), 0, dtUD.Rows(j).Item("AllowAmtCarriedForward")))

                ' The current year's carried-forward depreciation is added on top of the
                ' business-plus-depreciation figure already in row 10, column 3.
                sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(dtUD.Rows(j).Item("DepAmtCarriedForward").ToString)
            Else
                ' A DBNull year is shown as 0, which then matches no year label in the loop below.
                sprSchUD_Sheet1.Cells(SNo1, 0).Text = IIf(IsDBNull(dtUD.Rows(j).Item("DepYear")), 0, dtUD.Rows(j).Item("DepYear"))
                sprSchUD_Sheet1.Cells(SNo1, 1).Value = Val(IIf(IsDBNull(dtUD.Rows(j).Item("DepAmtofBroForward")), 0, dtUD.Rows(j).Item("DepAmtofBroForward")))
                sprSchUD_Sheet1.Cells(SNo1, 2).Value = Val(IIf(IsDBNull(dtUD.Rows(j).Item("DepAmtofSetoff")), 0, dtUD.Rows(j).Item("DepAmtofSetoff")))
                sprSchUD_Sheet1.Cells(SNo1, 3).Value = Val(IIf(IsDBNull(dtUD.Rows(j).Item("DepAmtCarriedForward")), 0, dtUD.Rows(j).Item("DepAmtCarriedForward")))

                sprSchUD_Sheet1.Cells(SNo1, 4).Value = Val(IIf(IsDBNull(dtUD.Rows(j).Item("AllowAmtofBroForward")), 0, dtUD.Rows(j).Item("AllowAmtofBroForward")))
                sprSchUD_Sheet1.Cells(SNo1, 5).Value = Val(IIf(IsDBNull(dtUD.Rows(j).Item("AllowAmtofSetoff")), 0, dtUD.Rows(j).Item("AllowAmtofSetoff")))
                sprSchUD_Sheet1.Cells(SNo1, 6).Value = Val(IIf(IsDBNull(dtUD.Rows(j).Item("AllowAmtCarriedForward")), 0, dtUD.Rows(j).Item("AllowAmtCarriedForward")))

                ' The brought-forward depreciation for a year is added to that year's business
                ' column in rows 0 to 7; every matching label row gets it, not only the first.
                For Index As Short = 0 To 7
                    If Trim(sprSchUD_Sheet1.Cells(SNo1, 0).Text) = Trim(sprBfCfLosses_Sheet1.Cells(Index, 0).Text) Then
                        sprBfCfLosses_Sheet1.Cells(Index, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(Index, 3).Value) + Val(dtUD.Rows(j).Item("DepAmtofBroForward").ToString)
                    End If
                Next

                ' Only rows for other years take a detail row, so the current year never leaves a
                ' gap.
                SNo1 += 1
            End If
        Next


        ' The losses grid's handler runs after the depreciation amounts have been merged into its
        ' business column, then the depreciation grid's handler runs.
        sprBfCfLosses_Change(Nothing, Nothing)
        sprSchUD_Change(Nothing, Nothing)

    End Sub

End Class
