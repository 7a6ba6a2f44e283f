' Loads the saved loss set-off figures for one assessee (intAssesseeNo) and assessment year
' (strAY) into four grid sheets on the form, and spreads a brought-forward capital-gains loss
' across the columns of one current-year row. FillScheduleCYLA_BFLA_CFL_UD reads the CurrSetOff,
' BfLossesSetOff, BfLosses and UnabsorbedDepreciation tables in that order through
' Connect.GetTable and the shared strsql field. After each sheet is filled it calls that sheet's
' change handler so the sheet recomputes. The order matters because the carried-forward totals row
' of sprBfCfLosses is built from values already placed in sprSetoffBfLosses. Option Strict Off
' lets Double sums be assigned straight to cell Text and lets the Select Case test untyped Item
' values.
Option Strict Off
Option Explicit On

Imports DITUtility.Utility
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

#Region "FillFunctions"
    ''' <summary>
    ''' Fills the current-year set-off, brought-forward set-off, brought-forward/carried-forward
    ''' loss and unabsorbed depreciation sheets from the database for the form's assessee and year,
    ''' then triggers their recalculation.
    ''' </summary>
    Private Sub FillScheduleCYLA_BFLA_CFL_UD()
        Dim intRowNo As Integer = 0
        Dim dtCurrYearSetOff As DataTable
        Dim intRow As Integer
        ' AssesseeNo is compared as a quoted string in this query, while the
        ' UnabsorbedDepreciation query below compares it unquoted.
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtCurrYearSetOff = Connect.GetTable(strsql)
        Dim dblSTCG15 As Double, dblSTCG30 As Double, dblSTCGOther As Double, dblBussLoss As Double, dblDepreciationLoss As Double
        Dim dblBussAllowanceLoss As Double, dblSpeculationLoss As Double, dblSpecifiedLoss As Double, dblHPLoss As Double, dblRaceHorseLoss As Double
        Dim dblLTCG10 As Double, dblLTCG20 As Double
        Dim logLossAYExists As Boolean
        Dim shtRow As Int16
        ' Each stored row is placed on the sheet row matching its SourceOfIncome. No source maps
        ' to sheet rows 0, 3, 9 or 12, so this loop never writes to them.
        For intRow = 0 To dtCurrYearSetOff.Rows.Count - 1
            With dtCurrYearSetOff.Rows(intRow)
                Select Case (.Item("SourceOfIncome"))
                    Case "House Property"
                        intRowNo = 1
                    Case "Business/Profession"
                        intRowNo = 2
                    Case "Speculation Business"
                        intRowNo = 4
                    Case "Specified Business"
                        intRowNo = 5
                    Case "STCG Taxable @ 15 %"
                        intRowNo = 6
                    Case "STCG Taxable @ 30%"
                        intRowNo = 7
                    Case "STCG Taxable @ Normal Rates"
                        intRowNo = 8
                    Case "LTCG Taxable @10%"
                        intRowNo = 10
                    Case "LTCG Taxable @20%"
                        intRowNo = 11
                    Case "Other Source"
                        intRowNo = 13
                    Case "Owning Race Horses"
                        intRowNo = 14
                End Select
                ' intRowNo starts at 0, so rows read before the first recognised source are
                ' skipped by this test.
                If intRowNo >= 1 Then
                    ' Columns 1 to 5 take the row's income, house-property loss set off, business
                    ' loss, other-source loss and the resulting current-year income.
                    sprCurrYearSetoff_Sheet1.Cells(intRowNo, 1).Text = .Item("IncomeOfCurIncome").ToString
                    sprCurrYearSetoff_Sheet1.Cells(intRowNo, 2).Text = .Item("HPLossSetOff").ToString
                    sprCurrYearSetoff_Sheet1.Cells(intRowNo, 3).Text = .Item("BussLoss").ToString
                    sprCurrYearSetoff_Sheet1.Cells(intRowNo, 4).Text = .Item("OSLOss").ToString
                    sprCurrYearSetoff_Sheet1.Cells(intRowNo, 5).Text = .Item("CurrYearIncome").ToString
                End If
            End With
        Next
        ' Runs the sheet's change handler with null arguments so it recomputes from the cells just
        ' filled.
        sprCurrYearSetoff_Change(Nothing, Nothing)


        ' The same DataTable variable is reused for the brought-forward set-off rows. Their sheet
        ' rows sit one lower than above: House Property goes to row 0 here but to row 1 in the
        ' current-year sheet.
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtCurrYearSetOff.Clear()
        dtCurrYearSetOff = New DataTable
        dtCurrYearSetOff = Connect.GetTable(strsql)
        intRowNo = 0

        For shtRow = 0 To dtCurrYearSetOff.Rows.Count - 1
            With dtCurrYearSetOff.Rows(shtRow)
                Select Case (.Item("SourceOfIncome"))
                    Case "House Property"
                        intRowNo = 0
                    Case "Business/Profession"
                        intRowNo = 1
                    Case "Speculation Business"
                        intRowNo = 3
                    Case "Specified Business"
                        intRowNo = 4
                    Case "STCG Taxable @ 15 %"
                        intRowNo = 5
                    Case "STCG Taxable @ 30%"
                        intRowNo = 6
                    Case "STCG Taxable @ Normal Rates"
                        intRowNo = 7
                    Case "LTCG Taxable @10%"
                        intRowNo = 9
                    Case "LTCG Taxable @20%"
                        intRowNo = 10
                    Case "Other Source"
                        intRowNo = 12
                    Case "Owning Race Horses"
                        intRowNo = 13
                    ' Unrecognised sources are skipped, so they never overwrite a previously
                    ' mapped row.
                    Case Else
                        Continue For
                End Select
                ' Column 5 is what FillCGQuartlyBreakUp later reads as the brought-forward loss
                ' amount for a row.
                sprSetoffBfLosses_Sheet1.Cells(intRowNo, 1).Text = .Item("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(intRowNo, 2).Text = .Item("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(intRowNo, 3).Text = .Item("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells(intRowNo, 4).Text = .Item("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells(intRowNo, 5).Text = .Item("CurrYearIncome").ToString
            End With
        Next

        sprSetoffBfLosses_Change(Nothing, Nothing)

        logLossAYExists = False
        ' Rows come back sorted by RowID. Each carries a LossAY, the current AY, or the marker
        ' text SetOffCY.
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'order by RowID"
        dtCurrYearSetOff.Clear()
        dtCurrYearSetOff = New DataTable
        dtCurrYearSetOff = Connect.GetTable(strsql)
        If dtCurrYearSetOff.Rows.Count > 0 Then
            For intRow = 0 To dtCurrYearSetOff.Rows.Count - 1
                ' Searches rows 0 to 8 of column 0 for the year text matching LossAY and fills
                ' only the first match. A LossAY not already listed in column 0 is not written to
                ' those rows.
                For shtRow = 0 To 8
                    If Trim(sprBfCfLosses_Sheet1.Cells(shtRow, 0).Text) = Trim(dtCurrYearSetOff.Rows(intRow).Item("LossAY").ToString) Then
                        sprBfCfLosses_Sheet1.Cells(shtRow, 1).Text = dtCurrYearSetOff.Rows(intRow).Item("RetDate").ToString
                        sprBfCfLosses_Sheet1.Cells(shtRow, 2).Text = dtCurrYearSetOff.Rows(intRow).Item("HPLoss").ToString
                        ' Business loss and depreciation loss share column 3. Val turns an empty
                        ' or non-numeric field into 0, so BussLoss "1200" and DepreciationLoss ""
                        ' give 1200.
                        sprBfCfLosses_Sheet1.Cells(shtRow, 3).Text = Val(dtCurrYearSetOff.Rows(intRow).Item("BussLoss").ToString) + Val(dtCurrYearSetOff.Rows(intRow).Item("DepreciationLoss").ToString)
                        sprBfCfLosses_Sheet1.Cells(shtRow, 4).Text = dtCurrYearSetOff.Rows(intRow).Item("SpeculationLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(shtRow, 5).Text = dtCurrYearSetOff.Rows(intRow).Item("SpecifiedLoss").ToString
                        ' The three short-term capital-gain loss classes (15%, 30%, normal rates)
                        ' are combined into column 6, and the two long-term ones into column 7 on
                        ' the next line.
                        sprBfCfLosses_Sheet1.Cells(shtRow, 6).Text = Val(dtCurrYearSetOff.Rows(intRow).Item("STCG15").ToString) + Val(dtCurrYearSetOff.Rows(intRow).Item("STCG30").ToString) + Val(dtCurrYearSetOff.Rows(intRow).Item("STCGOther").ToString)
                        sprBfCfLosses_Sheet1.Cells(shtRow, 7).Text = Val(dtCurrYearSetOff.Rows(intRow).Item("LTCG10").ToString) + Val(dtCurrYearSetOff.Rows(intRow).Item("LTCG20").ToString)
                        sprBfCfLosses_Sheet1.Cells(shtRow, 8).Text = dtCurrYearSetOff.Rows(intRow).Item("RaceHorseLoss").ToString
                        Exit For
                    End If
                Next
                ' A row for the current year also fills row 11, the current-year loss row. Column
                ' 5 of row 11 is not written here.
                If dtCurrYearSetOff.Rows(intRow).Item("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(11, 2).Text = dtCurrYearSetOff.Rows(intRow).Item("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(11, 3).Text = Val(dtCurrYearSetOff.Rows(intRow).Item("BussLoss").ToString) + Val(dtCurrYearSetOff.Rows(intRow).Item("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(11, 4).Text = dtCurrYearSetOff.Rows(intRow).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(11, 6).Text = Val(dtCurrYearSetOff.Rows(intRow).Item("STCG15").ToString) + Val(dtCurrYearSetOff.Rows(intRow).Item("STCG30").ToString) + Val(dtCurrYearSetOff.Rows(intRow).Item("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(11, 7).Text = Val(dtCurrYearSetOff.Rows(intRow).Item("LTCG10").ToString) + Val(dtCurrYearSetOff.Rows(intRow).Item("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(11, 8).Text = dtCurrYearSetOff.Rows(intRow).Item("RaceHorseLoss").ToString
                ElseIf dtCurrYearSetOff.Rows(intRow).Item("LossAY").ToString = "SetOffCY" Then
                    ' The SetOffCY row supplies the row 10 totals directly, so the fallback
                    ' computation below is skipped.
                    logLossAYExists = True
                    dblSTCG15 = Val(dtCurrYearSetOff.Rows(intRow).Item("STCG15").ToString)
                    dblSTCG30 = Val(dtCurrYearSetOff.Rows(intRow).Item("STCG30").ToString)
                    dblSTCGOther = Val(dtCurrYearSetOff.Rows(intRow).Item("STCGOther").ToString)
                    dblLTCG10 = Val(dtCurrYearSetOff.Rows(intRow).Item("LTCG10").ToString)
                    dblLTCG20 = Val(dtCurrYearSetOff.Rows(intRow).Item("LTCG20").ToString)
                    dblBussLoss = Val(dtCurrYearSetOff.Rows(intRow).Item("BussLoss").ToString)
                    dblDepreciationLoss = Val(dtCurrYearSetOff.Rows(intRow).Item("DepreciationLoss").ToString)
                    dblBussAllowanceLoss = Val(dtCurrYearSetOff.Rows(intRow).Item("BussAllowanceLoss").ToString)
                    dblSpeculationLoss = Val(dtCurrYearSetOff.Rows(intRow).Item("SpeculationLoss").ToString)
                    dblSpecifiedLoss = Val(dtCurrYearSetOff.Rows(intRow).Item("SpecifiedLoss").ToString)
                    dblHPLoss = Val(dtCurrYearSetOff.Rows(intRow).Item("HPLoss").ToString)
                    dblRaceHorseLoss = Val(dtCurrYearSetOff.Rows(intRow).Item("RaceHorseLoss").ToString)
                End If
            Next
        End If
        ' Without a SetOffCY row, each column of row 10 is the sum of columns 2 to 4 of one
        ' sprSetoffBfLosses row. For example, 100 + 50 + 0 in row 1 gives 150 in column 2.
        If Not logLossAYExists Then
            sprBfCfLosses_Sheet1.Cells(10, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            sprBfCfLosses_Sheet1.Cells(10, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            ' Reads the current value of cell (10,4). If it is positive, that cell is replaced by
            ' the row 3 sum. Otherwise column 3 is rewritten as cell (9,3) plus the row 3 sum,
            ' e.g. 40 + 60 = 100, replacing the value set two lines above.
            If Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) > 0 Then
                sprBfCfLosses_Sheet1.Cells(10, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            Else
                sprBfCfLosses_Sheet1.Cells(10, 3).Value = Val(sprBfCfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            End If
            sprBfCfLosses_Sheet1.Cells(10, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            ' The short-term sums from rows 5, 6 and 7 are kept separately and then added together
            ' into column 6. Rows 8 and 9 are added together into column 7.
            dblSTCG15 = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            dblSTCG30 = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)
            dblSTCGOther = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            dblLTCG10 = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)
            dblLTCG20 = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 4).Value)
            sprBfCfLosses_Sheet1.Cells(10, 6).Value = dblSTCG15 + dblSTCG30 + dblSTCGOther
            sprBfCfLosses_Sheet1.Cells(10, 7).Value = dblLTCG10 + dblLTCG20
            ' Column 8 is the sum of columns 2 to 4 of sprSetoffBfLosses row 10.
            sprBfCfLosses_Sheet1.Cells(10, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 4).Value)
        Else
            ' From the SetOffCY row, column 3 also includes the business allowance loss, which the
            ' per-year rows above leave out.
            sprBfCfLosses_Sheet1.Cells(10, 2).Value = dblHPLoss
            sprBfCfLosses_Sheet1.Cells(10, 3).Value = dblBussLoss + dblDepreciationLoss + dblBussAllowanceLoss
            sprBfCfLosses_Sheet1.Cells(10, 4).Value = dblSpeculationLoss
            sprBfCfLosses_Sheet1.Cells(10, 5).Value = dblSpecifiedLoss
            sprBfCfLosses_Sheet1.Cells(10, 6).Value = dblSTCG15 + dblSTCG30 + dblSTCGOther
            sprBfCfLosses_Sheet1.Cells(10, 7).Value = dblLTCG10 + dblLTCG20
            sprBfCfLosses_Sheet1.Cells(10, 8).Value = dblRaceHorseLoss
        End If
        ' intTemp is the next sprSchUD row for an earlier year. Row 0 is reserved for the current
        ' year.
        Dim intTemp As Int16
        intTemp = 1
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + strAY + "'"
        dtCurrYearSetOff = New DataTable
        dtCurrYearSetOff = Connect.GetTable(strsql)
        For shtRow = 0 To dtCurrYearSetOff.Rows.Count - 1
            ' Adds a row whenever shtRow reaches the last row. intTemp never exceeds shtRow + 1,
            ' so the target row always exists: with 3 rows and shtRow 2, the count becomes 4 and
            ' intTemp is at most 3.
            If shtRow >= sprSchUD_Sheet1.RowCount - 1 Then sprSchUD_Sheet1.RowCount += 1
            ' The current year's row fills only the carried-forward depreciation and allowance
            ' cells of row 0. Its depreciation is also added to row 11, column 3, of the loss
            ' sheet, on top of any business loss placed there earlier.
            If dtCurrYearSetOff.Rows(shtRow).Item("DepYear").ToString = strAY Then
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(dtCurrYearSetOff.Rows(shtRow).Item("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(dtCurrYearSetOff.Rows(shtRow).Item("AllowAmtCarriedForward").ToString)
                sprBfCfLosses_Sheet1.Cells(11, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(11, 3).Value) + Val(dtCurrYearSetOff.Rows(shtRow).Item("DepAmtCarriedForward").ToString)
            Else
                ' Earlier years are written one per row in the order the query returns them:
                ' brought forward, set off and carried forward, first for depreciation, then for
                ' allowance.
                sprSchUD_Sheet1.Cells(intTemp, 0).Text = dtCurrYearSetOff.Rows(shtRow).Item("DepYear").ToString
                sprSchUD_Sheet1.Cells(intTemp, 1).Value = Val(dtCurrYearSetOff.Rows(shtRow).Item("DepAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(intTemp, 2).Value = Val(dtCurrYearSetOff.Rows(shtRow).Item("DepAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(intTemp, 3).Value = Val(dtCurrYearSetOff.Rows(shtRow).Item("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(intTemp, 4).Value = Val(dtCurrYearSetOff.Rows(shtRow).Item("AllowAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(intTemp, 5).Value = Val(dtCurrYearSetOff.Rows(shtRow).Item("AllowAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(intTemp, 6).Value = Val(dtCurrYearSetOff.Rows(shtRow).Item("AllowAmtCarriedForward").ToString)

                intTemp += 1
            End If
        Next
        sprBfCfLosses_Change(Nothing, Nothing)
        ' Unlike the other handlers, sprSchUD_Change is given real arguments: a change at cell
        ' (0,0) of a new view over sprSchUD.
        sprSchUD_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchUD), 0, 0))
    End Sub

    ''' <summary>
    ''' Spends the loss in column 5 of sprSetoffBfLosses row intBFLARow against sprSetOffCY row
    ''' intCGRow, working from column 5 down to column 1. A column the loss fully covers keeps its
    ''' value. The column where the loss runs out is set to the remainder, and every lower column is
    ''' set to 0. With a loss of 250 and 100 in each column, columns 5 to 1 end as 100, 100, 50, 0,
    ''' 0.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(intBFLARow As Int16, intCGRow As Int16)
        Dim dblBFLossAmt As Double
        dblBFLossAmt = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)
        ' When the loss equals the column value exactly, the Else branch runs: it writes the same
        ' value back and leaves nothing to spend on the lower columns.
        If dblBFLossAmt > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value) Then
            dblBFLossAmt = dblBFLossAmt - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value)
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = dblBFLossAmt
            dblBFLossAmt = 0
        End If


        If dblBFLossAmt > 0 Then
            If dblBFLossAmt > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value) Then
                dblBFLossAmt = dblBFLossAmt - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblBFLossAmt
                dblBFLossAmt = 0
            End If
        Else
            ' Once the loss is used up in column 5, columns 1 to 4 are cleared. The later blocks
            ' then also take their Else branches and write zeros again.
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If

        If dblBFLossAmt > 0 Then
            If dblBFLossAmt > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblBFLossAmt = dblBFLossAmt - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblBFLossAmt
                dblBFLossAmt = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If

        If dblBFLossAmt > 0 Then
            If dblBFLossAmt > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                dblBFLossAmt = dblBFLossAmt - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dblBFLossAmt
                dblBFLossAmt = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If

        ' Whatever remains after columns 5 to 2 goes entirely into column 1, without comparing it
        ' to that column's existing value. A loss of 600 against 100 in each column leaves 200 in
        ' column 1.
        If dblBFLossAmt > 0 Then ' can be equated to zero
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dblBFLossAmt
            dblBFLossAmt = 0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If


    End Sub
#End Region
End Class
