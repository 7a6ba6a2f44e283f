' Loads the saved loss set-off figures for one assessee and assessment year (intAssesseeNo, strAY)
' from four tables into the form's spread grids, and spreads a set-off amount across capital-gain
' columns. Each table is read with Connect.GetTable into a DataTable, and the shared strsql field
' is reused for each query. The fill runs in a fixed order. The brought-forward set-off grid is
' filled before the carried-forward total row is derived from it. BfLosses is loaded before
' unabsorbed depreciation is added onto its business-loss column. After each grid is filled, its
' Change handler is called so that dependent totals recompute.
Imports System.Xml.XPath
Imports ElvaTec
Imports DITUtility.Info

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Fill procedures"
    ''' <summary>
    ''' Fills schedules CYLA, BFLA, CFL and UD in sequence; later steps read cells written by
    ''' earlier ones, so the blocks must keep this order.
    ''' </summary>
    Private Sub FillScheduleCYLA_BFLA_CFL_UD()
        Dim i, j As Integer
        'fill current year loss set off details in schedule CYLA
        Dim dblSTCGSetOff15, dblSTCGSetOff30, dblSTCGSetOffOther, dblSpecifiedLoss As Double
        Dim dblLTCGSetOff10, dblLTCGSetOff20, dblBussLossOther, dblBussLossDepreciation, dblSpeculationLoss As Double
        Dim dblBussLossAllowance, dblHPLoss, dblRaceHorseLoss As Double
        ' strAY has its single quotes doubled so it can sit inside the SQL literal; the same
        ' assessee and year filter is applied to all four tables.
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "'"
        Dim dt As DataTable = Connect.GetTable(strsql)
        i = 0
        For j = 0 To dt.Rows.Count - 1
            ' Maps the source label to grid rows 1 to 11, so row 0 is never written here. Labels
            ' must match the stored text exactly, including the uneven spacing around "@".
            Select Case dt.Rows(j)("SourceOfIncome")
                Case "House Property" : i = 1
                Case "Business/Profession" : i = 2
                Case "Speculation Business" : i = 3
                Case "Specified Business" : i = 4
                Case "STCG Taxable @ 15 %" : i = 5
                Case "STCG Taxable @ 30%" : i = 6
                Case "STCG Taxable @ Normal Rates" : i = 7
                Case "LTCG Taxable @10%" : i = 8
                Case "LTCG Taxable @20%" : i = 9
                Case "Other Source" : i = 10
                Case "Owning Race Horses" : i = 11
            End Select
            If i >= 1 Then
                sprCurrYearSetoff_Sheet1.Cells(i, 1).Text = dt.Rows(j).Item("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(i, 2).Text = dt.Rows(j).Item("HPLossSetOff").ToString
                sprCurrYearSetoff_Sheet1.Cells(i, 3).Text = dt.Rows(j).Item("BussLoss").ToString
                sprCurrYearSetoff_Sheet1.Cells(i, 4).Text = dt.Rows(j).Item("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(i, 5).Text = dt.Rows(j).Item("CurrYearIncome").ToString
            End If
        Next j
        ' Called directly with Nothing for sender and arguments so the grid's change logic runs
        ' once after the bulk fill.
        sprCurrYearSetoff_Change(Nothing, Nothing)

        'fill B/f losses set off details in schedule BFLA
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "'"
        dt.Clear()
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        i = 0
        ' Uses rows 0 to 10, one lower than the CYLA mapping above. Any unrecognised label skips
        ' the row through Continue For.
        For intRow As Int16 = 0 To dt.Rows.Count - 1
            Select Case dt.Rows(intRow)("SourceOfIncome")
                Case "House Property" : i = 0
                Case "Business/Profession" : i = 1
                Case "Speculation Business" : i = 2
                Case "Specified Business" : i = 3
                Case "STCG Taxable @ 15 %" : i = 4
                Case "STCG Taxable @ 30%" : i = 5
                Case "STCG Taxable @ Normal Rates" : i = 6
                Case "LTCG Taxable @10%" : i = 7
                Case "LTCG Taxable @20%" : i = 8
                Case "Other Source" : i = 9
                Case "Owning Race Horses" : i = 10
                Case Else : Continue For
            End Select
            sprSetoffBfLosses_Sheet1.Cells(i, 1).Text = dt.Rows(intRow).Item("IncomeAfterSetOff").ToString
            sprSetoffBfLosses_Sheet1.Cells(i, 2).Text = dt.Rows(intRow).Item("BFLoss").ToString
            sprSetoffBfLosses_Sheet1.Cells(i, 3).Text = dt.Rows(intRow).Item("BFDepriciation").ToString
            sprSetoffBfLosses_Sheet1.Cells(i, 4).Text = dt.Rows(intRow).Item("BFAllowance").ToString
            sprSetoffBfLosses_Sheet1.Cells(i, 5).Text = dt.Rows(intRow).Item("CurrYearIncome").ToString
        Next intRow
        sprSetoffBfLosses_Change(Nothing, Nothing)

        'fill Colunm B,C,D,E,F of sprBfCfLosses from DB tabel BfLosses
        Dim blnSetOff As Boolean
        blnSetOff = False
        ' Ordered by RowId so that, when several rows carry the same LossAY, the later row's
        ' values are written last.
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "' order by RowId"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Only rows 0 to 7 hold prior-year labels in column 0; a trimmed exact match picks
                ' the row, and Exit For stops at the first match.
                For j = 0 To 7
                    If Trim(sprBfCfLosses_Sheet1.Cells(j, 0).Text) = Trim(dt.Rows(i).Item("LossAY").ToString) Then
                        sprBfCfLosses_Sheet1.Cells(j, 1).Text = dt.Rows(i).Item("RetDate").ToString
                        sprBfCfLosses_Sheet1.Cells(j, 2).Text = dt.Rows(i).Item("HPLoss").ToString
                        ' Val reads the leading number of each text and gives 0 for empty or
                        ' DBNull text. For example, BussLoss "1500" with an empty DepreciationLoss
                        ' gives the text "1500".
                        sprBfCfLosses_Sheet1.Cells(j, 3).Text = Val(dt.Rows(i).Item("BussLoss").ToString) + Val(dt.Rows(i).Item("DepreciationLoss").ToString)
                        sprBfCfLosses_Sheet1.Cells(j, 4).Text = dt.Rows(i).Item("SpeculationLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(j, 5).Text = dt.Rows(i).Item("SpecifiedLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(j, 6).Text = Val(dt.Rows(i).Item("STCG15").ToString) + Val(dt.Rows(i).Item("STCG30").ToString) + Val(dt.Rows(i).Item("STCGOther").ToString)
                        sprBfCfLosses_Sheet1.Cells(j, 7).Text = Val(dt.Rows(i).Item("LTCG10").ToString) + Val(dt.Rows(i).Item("LTCG20").ToString)
                        sprBfCfLosses_Sheet1.Cells(j, 8).Text = dt.Rows(i).Item("RaceHorseLoss").ToString
                        Exit For
                    End If
                Next
                ' A row whose LossAY equals the current year also fills total row 10. The literal
                ' "SetOffCY" marks a row holding set-off totals, which are kept in locals for row
                ' 9 below.
                If dt.Rows(i).Item("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = dt.Rows(i).Item("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(dt.Rows(i).Item("BussLoss").ToString) + Val(dt.Rows(i).Item("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = dt.Rows(i).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 5).Text = dt.Rows(i).Item("SpecifiedLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 6).Text = Val(dt.Rows(i).Item("STCG15").ToString) + Val(dt.Rows(i).Item("STCG30").ToString) + Val(dt.Rows(i).Item("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 7).Text = Val(dt.Rows(i).Item("LTCG10").ToString) + Val(dt.Rows(i).Item("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 8).Text = dt.Rows(i).Item("RaceHorseLoss").ToString
                ElseIf dt.Rows(i).Item("LossAY").ToString = "SetOffCY" Then
                    blnSetOff = True
                    dblSTCGSetOff15 = Val(dt.Rows(i).Item("STCG15").ToString)
                    dblSTCGSetOff30 = Val(dt.Rows(i).Item("STCG30").ToString)
                    dblSTCGSetOffOther = Val(dt.Rows(i).Item("STCGOther").ToString)
                    dblLTCGSetOff10 = Val(dt.Rows(i).Item("LTCG10").ToString)
                    dblLTCGSetOff20 = Val(dt.Rows(i).Item("LTCG20").ToString)
                    dblBussLossOther = Val(dt.Rows(i).Item("BussLoss").ToString)
                    dblBussLossDepreciation = Val(dt.Rows(i).Item("DepreciationLoss").ToString)
                    dblBussLossAllowance = Val(dt.Rows(i).Item("BussAllowanceLoss").ToString)
                    dblSpeculationLoss = Val(dt.Rows(i).Item("SpeculationLoss").ToString)
                    dblSpecifiedLoss = Val(dt.Rows(i).Item("SpecifiedLoss").ToString)
                    dblHPLoss = Val(dt.Rows(i).Item("HPLoss").ToString)
                    dblRaceHorseLoss = Val(dt.Rows(i).Item("RaceHorseLoss").ToString)
                End If
            Next i
        End If
        'If BfLosses table doesn't have any setoff row,then fill sprBfCfLosses form sprSetoffBfLosses using different formulLa
        If blnSetOff = False Then
            ' Without a SetOffCY row, row 9 is built by adding columns 2 to 4 (BFLoss,
            ' BFDepriciation, BFAllowance as filled above) of the matching sprSetoffBfLosses
            ' source row.
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(0, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            ' The choice depends on row 8 column 4 of sprBfCfLosses, which the BfLosses loop set
            ' only if a year matched. If that cell is 0 or empty, column 4 of row 9 is left as it
            ' was and the specified-business sum is added into column 3 instead.
            If Val(sprBfCfLosses_Sheet1.Cells(8, 4).Value) > 0 Then
                sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            Else
                sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprBfCfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            End If
            ' Specified-business row 3 is written to column 5 in both branches above. For example,
            ' with row 3 at 100, 0, 0 and row 8 column 4 empty, column 3 gains 100 and column 5 is
            ' 100.
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            dblSTCGSetOff15 = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            dblSTCGSetOff30 = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            dblSTCGSetOffOther = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)
            dblLTCGSetOff10 = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            dblLTCGSetOff20 = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)
            ' The STCG and LTCG locals are filled in either branch, so columns 6 and 7 are always
            ' the three-way and two-way sums of them.
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = dblSTCGSetOff15 + dblSTCGSetOff30 + dblSTCGSetOffOther
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = dblLTCGSetOff10 + dblLTCGSetOff20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 4).Value)
        Else
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = dblHPLoss
            ' The business total here includes BussAllowanceLoss, whereas rows 0 to 7 and row 10
            ' add only BussLoss and DepreciationLoss.
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = dblBussLossOther + dblBussLossDepreciation + dblBussLossAllowance
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = dblSpeculationLoss
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = dblSpecifiedLoss
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = dblSTCGSetOff15 + dblSTCGSetOff30 + dblSTCGSetOffOther
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = dblLTCGSetOff10 + dblLTCGSetOff20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = dblRaceHorseLoss
        End If

        'fill UD details from db table : UnabsorbedDepreciation
        Dim intSchRow As Int16
        ' Row 0 of sprSchUD is kept for the current year; other years fill from row 1 onward in
        ' the order the table returns them.
        intSchRow = 1
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For intRow As Int16 = 0 To dt.Rows.Count - 1
            ' Adds a row whenever the loop index reaches the last row. intSchRow never exceeds
            ' intRow + 1, so a target row exists provided the sheet starts with at least one row.
            If intRow >= sprSchUD_Sheet1.RowCount - 1 Then sprSchUD_Sheet1.RowCount += 1
            If dt.Rows(intRow).Item("DepYear").ToString = strAY Then
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(dt.Rows(intRow)("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(dt.Rows(intRow)("AllowAmtCarriedForward").ToString)
                ' Current-year carried-forward depreciation is added on top of the row 10 column 3
                ' value set from BfLosses, so BfLosses must be loaded first.
                sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(dt.Rows(intRow)("DepAmtCarriedForward").ToString)
            Else
                sprSchUD_Sheet1.Cells(intSchRow, 0).Text = dt.Rows(intRow)("DepYear").ToString
                sprSchUD_Sheet1.Cells(intSchRow, 1).Value = Val(dt.Rows(intRow)("DepAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(intSchRow, 2).Value = Val(dt.Rows(intRow)("DepAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(intSchRow, 3).Value = Val(dt.Rows(intRow)("DepAmtCarriedForward").ToString)
                sprSchUD_Sheet1.Cells(intSchRow, 4).Value = Val(dt.Rows(intRow)("AllowAmtofBroForward").ToString)
                sprSchUD_Sheet1.Cells(intSchRow, 5).Value = Val(dt.Rows(intRow)("AllowAmtofSetoff").ToString)
                sprSchUD_Sheet1.Cells(intSchRow, 6).Value = Val(dt.Rows(intRow)("AllowAmtCarriedForward").ToString)
                'Fill UD details from SCH UD to BFLA(Lossess)
                For j = 0 To 7
                    ' Every matching row among 0 to 7 receives the brought-forward depreciation,
                    ' added to the business loss already placed in column 3.
                    If Trim(sprSchUD_Sheet1.Cells(intSchRow, 0).Text) = Trim(sprBfCfLosses_Sheet1.Cells(j, 0).Text) Then
                        sprBfCfLosses_Sheet1.Cells(j, 3).Text = Val(sprBfCfLosses_Sheet1.Cells(j, 3).Value) + Val(dt.Rows(intRow)("DepAmtofBroForward").ToString)
                    End If
                Next
                intSchRow += 1
            End If
        Next intRow
        sprBfCfLosses_Change(Nothing, Nothing)
        ' Unlike the other handlers, sprSchUD_Change gets a non-null sender and a ChangeEventArgs
        ' pointing at row 0, column 0 of a new SpreadView over sprSchUD.
        sprSchUD_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchUD), 0, 0))
    End Sub

    ''' <summary>
    ''' Spreads the column 5 amount of row intBFLARow in sprSetoffBfLosses across columns 5 down to
    ''' 1 of row intCGRow in sprSetOffCY. Each column keeps its value while the running amount
    ''' exceeds it, the column where the amount runs out is cut to the remainder, and every column
    ''' to its left is zeroed.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(intBFLARow As Int16, intCGRow As Int16)
        Dim dblLossOffset As Double
        ' The amount to spread is column 5 (CurrYearIncome, as filled from BfLossesSetOff) of the
        ' source row; empty text reads as 0.
        dblLossOffset = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)
        'first colunm - STCG 15
        If dblLossOffset > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value) Then
            dblLossOffset = dblLossOffset - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value)
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = dblLossOffset
            dblLossOffset = 0
        End If
        'second colunm -STCG30
        If dblLossOffset > 0 Then
            If dblLossOffset > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value) Then
                dblLossOffset = dblLossOffset - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblLossOffset
                dblLossOffset = 0
            End If
        Else
            ' Once the amount is used up, the remaining columns to the left are cleared; the later
            ' blocks clear them again, so the result does not depend on which block runs out.
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
        'third colunm -STCGother
        If dblLossOffset > 0 Then
            If dblLossOffset > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblLossOffset = dblLossOffset - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblLossOffset
                dblLossOffset = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If
        'fourth colunm -LTCG10
        If dblLossOffset > 0 Then
            If dblLossOffset > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                dblLossOffset = dblLossOffset - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dblLossOffset
                dblLossOffset = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If
        ' Column 1 takes the whole remainder, replacing its earlier value. For example, amount
        ' 1000 against 200, 100, 400, 50, 30 leaves 250 in column 1, so the five columns add up to
        ' the starting amount.
        If dblLossOffset > 0 Then
            'fifth colunm -LTCG20
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dblLossOffset
            dblLossOffset = 0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If
    End Sub
#End Region

End Class
