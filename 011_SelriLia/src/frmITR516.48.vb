' Loads the saved loss set-off figures for the current assessee and assessment year from four
' tables and writes them into four grids: current-year set-off, set-off of brought-forward losses,
' brought-forward and carried-forward losses, and unabsorbed depreciation. Each section queries
' one table, places rows on fixed grid rows by source-of-income text or by position, and then
' calls that grid's Change handler with Nothing arguments. Order matters. The brought-forward
' set-off grid is filled and recalculated before row 9 of the losses grid may be derived from it.
' The depreciation loop adds onto column 3 of the losses grid before that grid's handler runs.
Imports System.Data.OleDb
Imports System.Deployment
Imports Microsoft.Office.Interop
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills the set-off and loss schedules from stored rows, using the shared strsql,
    ''' intAssesseeNo, strAY and Connect. Cells not matched by any stored row keep whatever they
    ''' already held.
    ''' </summary>
    Private Sub FillScheduleCYLA_BFLA_CFL_UD()
        Dim dtCurrSetoff As New DataTable

        ' Single quotes in the assessment year are doubled so the value stays inside its SQL
        ' string literal; the assessee number is compared as quoted text.
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.Replace("'", "''") & "'"
        dtCurrSetoff = Connect.GetTable(strsql)
        Dim intCurrYearLoss As Integer = 0
        ' With no stored rows the grid is left as it is, but its Change handler below still runs.
        If dtCurrSetoff.Rows.Count > 0 Then
            For I As Integer = 0 To dtCurrSetoff.Rows.Count - 1
                ' Each source of income owns a fixed grid row, for example "Speculation Business"
                ' goes to row 2 and "Other Source" to row 9. Salaries rows are skipped, so no
                ' salary figures are written to this grid.
                Select Case dtCurrSetoff.Rows(I)("SourceOfIncome")
                    Case "Salaries"
                        Continue For
                    Case "House Property"
                        intCurrYearLoss = 0
                    Case "Business/Profession"
                        intCurrYearLoss = 1
                    Case "Speculation Business"
                        intCurrYearLoss = 2
                    Case "Specified Business"
                        intCurrYearLoss = 3
                    Case "STCG Taxable @ 15 %"
                        intCurrYearLoss = 4
                    Case "STCG Taxable @ 30%"
                        intCurrYearLoss = 5
                    Case "STCG Taxable @ Normal Rates"
                        intCurrYearLoss = 6
                    Case "LTCG Taxable @10%"
                        intCurrYearLoss = 7
                    Case "LTCG Taxable @20%"
                        intCurrYearLoss = 8
                    Case "Other Source"
                        intCurrYearLoss = 9
                    Case "Owning Race Horses"
                        intCurrYearLoss = 10
                End Select
                sprCurrYearSetoff_Sheet1.Cells(intCurrYearLoss, 1).Text = dtCurrSetoff.Rows(I)("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(intCurrYearLoss, 2).Text = dtCurrSetoff.Rows(I)("HPLossSetOff").ToString
                ' The speculation row (row 2) never receives a value in column 3.
                If intCurrYearLoss <> 2 Then
                    sprCurrYearSetoff_Sheet1.Cells(intCurrYearLoss, 3).Text = dtCurrSetoff.Rows(I)("BussLoss").ToString
                End If
                sprCurrYearSetoff_Sheet1.Cells(intCurrYearLoss, 4).Text = dtCurrSetoff.Rows(I)("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(intCurrYearLoss, 5).Text = dtCurrSetoff.Rows(I)("CurrYearIncome").ToString
            Next

        End If
        ' Calling the Change handler directly recomputes whatever that handler derives from the
        ' cells just loaded.
        sprCurrYearSetoff_Change(Nothing, Nothing)
        Dim dtBfLossSetoff As New DataTable

        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.Replace("'", "''") & "'"
        dtBfLossSetoff = Connect.GetTable(strsql)
        intCurrYearLoss = 0
        If dtBfLossSetoff.Rows.Count > 0 Then
            For I As Integer = 0 To dtBfLossSetoff.Rows.Count - 1

                ' Same row mapping as the current-year grid, but any source not listed, including
                ' Salaries, is skipped by Case Else.
                Select Case dtBfLossSetoff.Rows(I)("SourceOfIncome")
                    Case "House Property"
                        intCurrYearLoss = 0
                    Case "Business/Profession"
                        intCurrYearLoss = 1
                    Case "Speculation Business"
                        intCurrYearLoss = 2
                    Case "Specified Business"
                        intCurrYearLoss = 3
                    Case "STCG Taxable @ 15 %"
                        intCurrYearLoss = 4
                    Case "STCG Taxable @ 30%"
                        intCurrYearLoss = 5
                    Case "STCG Taxable @ Normal Rates"
                        intCurrYearLoss = 6
                    Case "LTCG Taxable @10%"
                        intCurrYearLoss = 7
                    Case "LTCG Taxable @20%"
                        intCurrYearLoss = 8
                    Case "Other Source"
                        intCurrYearLoss = 9
                    Case "Owning Race Horses"
                        intCurrYearLoss = 10
                    Case Else
                        Continue For

                End Select
                ' Columns 1 to 5 take income after set-off, brought-forward loss, depreciation,
                ' allowance and current-year income in that order.
                sprSetoffBfLosses_Sheet1.Cells(intCurrYearLoss, 1).Text = dtBfLossSetoff.Rows(I)("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(intCurrYearLoss, 2).Text = dtBfLossSetoff.Rows(I)("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(intCurrYearLoss, 3).Text = dtBfLossSetoff.Rows(I)("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells(intCurrYearLoss, 4).Text = dtBfLossSetoff.Rows(I)("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells(intCurrYearLoss, 5).Text = dtBfLossSetoff.Rows(I)("CurrYearIncome").ToString
            Next
        End If
        ' This grid must be recalculated before the Flag = False branch below reads its columns 2
        ' to 4.
        sprSetoffBfLosses_Change(Nothing, Nothing)
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.Replace("'", "''") & "' order by RowId"
        Dim dtBfLosses As New DataTable
        dtBfLosses = Connect.GetTable(strsql)
        Dim Flag As Boolean
        ' Flag stays False and every sum stays 0 unless a "SetOffCY" row is found.
        Dim Stcg15Sum, Stcg30Sum, STCGOtherSum, LTCG10Sum, LTCG20Sum, BussSum, DepreciationSum, AllowanceSum, SpeculationSum, SpecifiedSum, HPSum, RACESum As Double
        If dtBfLosses.Rows.Count > 0 Then
            For I As Integer = 0 To dtBfLosses.Rows.Count - 1


                ' A stored row is written only when the grid row at the same position already
                ' shows the same loss year in column 0. This guards against a row landing under
                ' the wrong year.
                If sprBfCfLosses_Sheet1.Cells(I, 0).Text = dtBfLosses.Rows(I)("LossAY").ToString Then
                    sprBfCfLosses_Sheet1.Cells(I, 1).Text = dtBfLosses.Rows(I)("RetDate").ToString
                    sprBfCfLosses_Sheet1.Cells(I, 2).Text = dtBfLosses.Rows(I)("HPLoss").ToString
                    ' Val turns text into a number, treating empty text as 0. For example,
                    ' business 5000 plus depreciation 2000 shows 7000.
                    sprBfCfLosses_Sheet1.Cells(I, 3).Text = Val(dtBfLosses.Rows(I)("BussLoss").ToString) + Val(dtBfLosses.Rows(I)("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(I, 4).Text = dtBfLosses.Rows(I)("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(I, 6).Text = Val(dtBfLosses.Rows(I)("STCG15").ToString) + Val(dtBfLosses.Rows(I)("STCG30").ToString) + Val(dtBfLosses.Rows(I)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(I, 7).Text = Val(dtBfLosses.Rows(I)("LTCG10").ToString) + Val(dtBfLosses.Rows(I)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(I, 8).Text = dtBfLosses.Rows(I)("RaceHorseLoss").ToString
                End If

                ' A row whose loss year is the current assessment year fills the fixed row 10
                ' rather than a positional row.
                If dtBfLosses.Rows(I)("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = dtBfLosses.Rows(I)("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(dtBfLosses.Rows(I)("BussLoss").ToString) + Val(dtBfLosses.Rows(I)("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = dtBfLosses.Rows(I)("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 6).Text = Val(dtBfLosses.Rows(I)("STCG15").ToString) + Val(dtBfLosses.Rows(I)("STCG30").ToString) + Val(dtBfLosses.Rows(I)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 7).Text = Val(dtBfLosses.Rows(I)("LTCG10").ToString) + Val(dtBfLosses.Rows(I)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 8).Text = dtBfLosses.Rows(I)("RaceHorseLoss").ToString
                ElseIf dtBfLosses.Rows(I)("LossAY").ToString = "SetOffCY" Then
                    Flag = True
                    Stcg15Sum = Val(dtBfLosses.Rows(I)("STCG15").ToString)
                    Stcg30Sum = Val(dtBfLosses.Rows(I)("STCG30").ToString)
                    STCGOtherSum = Val(dtBfLosses.Rows(I)("STCGOther").ToString)

                    LTCG10Sum = Val(dtBfLosses.Rows(I)("LTCG10").ToString)
                    LTCG20Sum = Val(dtBfLosses.Rows(I)("LTCG20").ToString)
                    BussSum = Val(dtBfLosses.Rows(I)("BussLoss").ToString)
                    DepreciationSum = Val(dtBfLosses.Rows(I)("DepreciationLoss").ToString)
                    AllowanceSum = Val(dtBfLosses.Rows(I)("BussAllowanceLoss").ToString)
                    SpeculationSum = Val(dtBfLosses.Rows(I)("SpeculationLoss").ToString)
                    SpecifiedSum = Val(dtBfLosses.Rows(I)("SpecifiedLoss").ToString)
                    HPSum = Val(dtBfLosses.Rows(I)("HPLoss").ToString)
                    RACESum = Val(dtBfLosses.Rows(I)("RaceHorseLoss").ToString)
                End If
            Next


        End If
        ' Without a "SetOffCY" row, each row 9 figure is the sum of columns 2 to 4 of the matching
        ' brought-forward set-off row. For example, row 4 holding 100, 50 and 0 gives Stcg15Sum
        ' 150.
        If Flag = False Then
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(0, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            ' Column 5 of the losses grid takes the specified-business row (row 3).
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)

            Stcg15Sum = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            Stcg30Sum = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            STCGOtherSum = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)

            LTCG10Sum = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            LTCG20Sum = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)


            ' The three short-term categories merge into one column and the two long-term ones
            ' into another.
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = Stcg15Sum + Stcg30Sum + STCGOtherSum
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = LTCG10Sum + LTCG20Sum
            ' Race-horse losses come from row 9 of the set-off grid, so the "Other Source" row is
            ' not included.
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 4).Value)
        Else
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = HPSum
            ' In this branch column 3 also includes the business allowance, which the other branch
            ' takes from the set-off grid's columns 3 and 4.
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = BussSum + DepreciationSum + AllowanceSum
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = SpeculationSum
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = SpecifiedSum
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = Stcg15Sum + Stcg30Sum + STCGOtherSum
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = LTCG10Sum + LTCG20Sum
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = RACESum

        End If
        ' Row 0 of the depreciation grid is kept for the current year, so earlier years start at
        ' row 1.
        Dim J As Int16 = 1
        Dim dtUnabsorbedDepreciation As New DataTable
        ' This query compares AssesseeNo without quotes, unlike the three queries above.
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dtUnabsorbedDepreciation = Connect.GetTable(strsql)
        For Rowindex As Int16 = 0 To dtUnabsorbedDepreciation.Rows.Count - 1
            ' The grid is kept at least one row longer than the index reached. For example, with
            ' RowCount 3 and Rowindex 2 it grows to 4.
            If Rowindex >= sprSchUD_Sheet1.RowCount - 1 Then
                sprSchUD_Sheet1.RowCount += 1
            End If
            ' The current year's row fills only the carried-forward cells of row 0 and does not
            ' advance J.
            If dtUnabsorbedDepreciation.Rows(Rowindex)("DepYear").ToString = strAY Then


                ' IsDBNull gives 0 for missing amounts before Val converts the value.
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(IIf(IsDBNull(dtUnabsorbedDepreciation.Rows(Rowindex)("DepAmtCarriedForward")), 0, dtUnabsorbedDepreciation.Rows(Rowindex)("DepAmtCarriedForward")))
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(IIf(IsDBNull(dtUnabsorbedDepreciation.Rows(Rowindex)("AllowAmtCarriedForward")), 0, dtUnabsorbedDepreciation.Rows(Rowindex)("AllowAmtCarriedForward")))
                ' Adds the current year's carried-forward depreciation onto row 10 column 3, which
                ' already holds business plus depreciation loss from the loop above.
                sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(dtUnabsorbedDepreciation.Rows(Rowindex)("DepAmtCarriedForward").ToString)

            Else
                ' A null year is written as 0. The Trim comparison below then depends on this
                ' text.
                sprSchUD_Sheet1.Cells(J, 0).Text = IIf(IsDBNull(dtUnabsorbedDepreciation.Rows(Rowindex)("DepYear")), 0, dtUnabsorbedDepreciation.Rows(Rowindex)("DepYear"))
                sprSchUD_Sheet1.Cells(J, 1).Value = Val(IIf(IsDBNull(dtUnabsorbedDepreciation.Rows(Rowindex)("DepAmtofBroForward")), 0, dtUnabsorbedDepreciation.Rows(Rowindex)("DepAmtofBroForward")))
                sprSchUD_Sheet1.Cells(J, 2).Value = Val(IIf(IsDBNull(dtUnabsorbedDepreciation.Rows(Rowindex)("DepAmtofSetoff")), 0, dtUnabsorbedDepreciation.Rows(Rowindex)("DepAmtofSetoff")))
                sprSchUD_Sheet1.Cells(J, 3).Value = Val(IIf(IsDBNull(dtUnabsorbedDepreciation.Rows(Rowindex)("DepAmtCarriedForward")), 0, dtUnabsorbedDepreciation.Rows(Rowindex)("DepAmtCarriedForward")))

                sprSchUD_Sheet1.Cells(J, 4).Value = Val(IIf(IsDBNull(dtUnabsorbedDepreciation.Rows(Rowindex)("AllowAmtofBroForward")), 0, dtUnabsorbedDepreciation.Rows(Rowindex)("AllowAmtofBroForward")))
                sprSchUD_Sheet1.Cells(J, 5).Value = Val(IIf(IsDBNull(dtUnabsorbedDepreciation.Rows(Rowindex)("AllowAmtofSetoff")), 0, dtUnabsorbedDepreciation.Rows(Rowindex)("AllowAmtofSetoff")))
                sprSchUD_Sheet1.Cells(J, 6).Value = Val(IIf(IsDBNull(dtUnabsorbedDepreciation.Rows(Rowindex)("AllowAmtCarriedForward")), 0, dtUnabsorbedDepreciation.Rows(Rowindex)("AllowAmtCarriedForward")))
                ' Rows 0 to 7 of the losses grid are scanned for the same year, and the
                ' brought-forward depreciation is added to that row's business column.
                For no As Int16 = 0 To 7
                    If Trim(sprSchUD_Sheet1.Cells(J, 0).Text) = Trim(sprBfCfLosses_Sheet1.Cells(no, 0).Text) Then
                        sprBfCfLosses_Sheet1.Cells(no, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(no, 3).Value) + Val(dtUnabsorbedDepreciation.Rows(Rowindex)("DepAmtofBroForward").ToString)

                    End If
                Next
                ' J counts only non-current years, so stored rows fill the grid in table order
                ' without gaps.
                J += 1
            End If

        Next
        ' Both handlers run last so totals reflect the depreciation added above.
        sprBfCfLosses_Change(Nothing, Nothing)

        sprSchUD_Change(Nothing, Nothing)
    End Sub

End Class
