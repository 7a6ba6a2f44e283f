' Loads four loss schedules for the current assessee and assessment year from database tables into
' grid sheets on the form. CurrSetOff fills sprCurrYearSetoff, BfLossesSetOff fills
' sprSetoffBfLosses, BfLosses fills sprBfCfLosses, and UnabsorbedDepreciation fills sprSchUD while
' adding depreciation into the business column of sprBfCfLosses. Each query uses the shared
' strsql, intAssesseeNo, strAY and Connect, and each schedule's Change handler is called with
' Nothing arguments once its cells are written. The order matters: row 9 of sprBfCfLosses can be
' totalled from the sprSetoffBfLosses sheet filled just before it, and the depreciation step adds
' to business amounts that the BfLosses step has already written.
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the four schedules in a fixed order, because later steps read or add to cells written
    ''' by earlier ones.
    ''' </summary>
    Private Sub FillScheduleCYLA_BFLA_CFL_UD()

        ' These hold the amounts of a BfLosses row whose LossAY is "SetOffCY", and row 9 of
        ' sprBfCfLosses is built from them; race takes the HPLoss column, UBIL takes
        ' SpeculationLoss and SpecBusLoss takes BussLoss.
        Dim race As Double
        Dim specified As Double
        Dim SpecBusLoss As Double
        Dim BussAllowLoss As Double
        Dim UBIL As Double
        Dim LTCG20Set As Double
        Dim STCGOthSet As Double
        Dim STCG30Set As Double
        Dim STCG15Set As Double
        Dim DepLoss As Double
        Dim LTCG10Set As Double
        Dim RaceHorseLoss As Double
        ' Starts False and becomes True only when a "SetOffCY" row is read, which decides how row
        ' 9 of sprBfCfLosses is filled.
        Dim UBILCY As Boolean

        ''Schedule CYLA
        ''***************

        Dim dtcsof As DataTable = New DataTable
        ' AssesseeNo is compared as a quoted string here, as in the BFLA and CFL queries.
        strsql = "select * from CurrSetOff where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY + "'"
        dtcsof = Connect.GetTable(strsql)
        ' Maps each income source to a fixed sheet row from 0 to 10; the same mapping is used for
        ' the BFLA sheet below.
        Dim intsos As Integer = 0
        If dtcsof.Rows.Count > 0 Then
            For i = 0 To dtcsof.Rows.Count - 1
                Select Case dtcsof.Rows(i).Item("SourceOfIncome").ToString
                    Case "Salaries"
                        ' Salary rows are skipped entirely, so the set-off sheet has no row for
                        ' them.
                        Continue For

                    Case "House Property"
                        intsos = 0

                    Case "Business/Profession"
                        intsos = 1

                    Case "Speculation Business"
                        intsos = 2

                    Case "Specified Business"
                        intsos = 3

                    Case "STCG Taxable @ 15 %"
                        intsos = 4

                    Case "STCG Taxable @ 30%"
                        intsos = 5

                    Case "STCG Taxable @ Normal Rates"
                        intsos = 6

                    Case "LTCG Taxable @10%"
                        intsos = 7

                    Case "LTCG Taxable @20%"
                        intsos = 8

                    Case "Other Source"
                        intsos = 9

                    Case "Owning Race Horses"
                        intsos = 10

                End Select

                sprCurrYearSetoff_Sheet1.Cells(intsos, 1).Text = dtcsof.Rows(i).Item("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(intsos, 2).Text = dtcsof.Rows(i).Item("HPLossSetOff").ToString

                ' The speculation row (2) never gets column 3 from BussLoss, so that cell keeps
                ' whatever it held before.
                If Not intsos = 2 Then
                    sprCurrYearSetoff_Sheet1.Cells(intsos, 3).Text = dtcsof.Rows(i).Item("BussLoss").ToString
                End If

                sprCurrYearSetoff_Sheet1.Cells(intsos, 4).Text = dtcsof.Rows(i).Item("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(intsos, 5).Text = dtcsof.Rows(i).Item("CurrYearIncome").ToString

            Next
        End If

        ' Called only after every row has been written, so the handler sees the full sheet.
        Call sprCurrYearSetoff_Change(Nothing, Nothing)

        ''Schedule BFLA
        ''**************
        Dim dtblsetoff As DataTable = New DataTable
        strsql = "select * from BfLossesSetOff where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY + "'"
        dtblsetoff = Connect.GetTable(strsql)
        intsos = 0
        If dtblsetoff.Rows.Count > 0 Then
            For i = 0 To dtblsetoff.Rows.Count - 1
                ' Unlike the CYLA loop, any source not listed falls to Case Else and the row is
                ' skipped.
                Select Case dtblsetoff.Rows(i).Item("SourceOfIncome")
                    Case "House Property"
                        intsos = 0

                    Case "Business/Profession"
                        intsos = 1

                    Case "Speculation Business"
                        intsos = 2

                    Case "Specified Business"
                        intsos = 3

                    Case "STCG Taxable @ 15 %"
                        intsos = 4

                    Case "STCG Taxable @ 30%"
                        intsos = 5

                    Case "STCG Taxable @ Normal Rates"
                        intsos = 6

                    Case "LTCG Taxable @10%"
                        intsos = 7

                    Case "LTCG Taxable @20%"
                        intsos = 8

                    Case "Other Source"
                        intsos = 9

                    Case "Owning Race Horses"
                        intsos = 10

                    Case Else
                        Continue For

                End Select

                sprSetoffBfLosses_Sheet1.Cells(intsos, 1).Text = dtblsetoff.Rows(i).Item("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(intsos, 2).Text = dtblsetoff.Rows(i).Item("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(intsos, 3).Text = dtblsetoff.Rows(i).Item("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells(intsos, 4).Text = dtblsetoff.Rows(i).Item("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells(intsos, 5).Text = dtblsetoff.Rows(i).Item("CurrYearIncome").ToString

            Next
        End If

        Call sprSetoffBfLosses_Change(Nothing, Nothing)

        ''Schedule CFL
        ''**************

        Dim dtbl As DataTable
        ' Ordering by RowId lets table row i be paired with sheet row i by position in the check
        ' below.
        strsql = "select * from BfLosses where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY + "' order by RowId"
        dtbl = Connect.GetTable(strsql)

        If dtbl.Rows.Count > 0 Then
            For i = 0 To dtbl.Rows.Count - 1

                ' Rows are matched by position, not by search: table row i is copied only if sheet
                ' row i already shows the same LossAY in column 0. For example, if table row 2
                ' holds a year different from the label in sheet row 2, that row's amounts are not
                ' written.
                If sprBfCfLosses_Sheet1.Cells(i, 0).Text = dtbl.Rows(i).Item("LossAY").ToString Then
                    sprBfCfLosses_Sheet1.Cells(i, 1).Text = dtbl.Rows(i).Item("RetDate").ToString
                    sprBfCfLosses_Sheet1.Cells(i, 2).Text = dtbl.Rows(i).Item("HPLoss").ToString
                    ' Column 3 combines business loss and depreciation loss; Val turns empty text
                    ' into 0, so "5000" plus "" gives 5000.
                    sprBfCfLosses_Sheet1.Cells(i, 3).Text = CStr(Val(dtbl.Rows(i).Item("BussLoss").ToString) + Val(dtbl.Rows(i).Item("DepreciationLoss").ToString))
                    sprBfCfLosses_Sheet1.Cells(i, 4).Text = dtbl.Rows(i).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(i, 5).Text = dtbl.Rows(i).Item("specifiedLoss").ToString
                    ' Column 6 holds the sum of the three short-term categories, and column 7
                    ' below holds the sum of the two long-term ones.
                    sprBfCfLosses_Sheet1.Cells(i, 6).Text = CStr(Val(dtbl.Rows(i).Item("STCG15").ToString) + Val(dtbl.Rows(i).Item("STCG30").ToString) + Val(dtbl.Rows(i).Item("STCGOther").ToString()))
                    sprBfCfLosses_Sheet1.Cells(i, 7).Text = CStr(Val(dtbl.Rows(i).Item("LTCG10").ToString) + Val(dtbl.Rows(i).Item("LTCG20").ToString))
                    sprBfCfLosses_Sheet1.Cells(i, 8).Text = dtbl.Rows(i).Item("RaceHorseLoss").ToString
                End If

                ' The current year's own loss goes to row 10, while a "SetOffCY" row only loads
                ' the locals used for row 9.
                If dtbl.Rows(i).Item("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = dtbl.Rows(i).Item("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = CStr(Val(dtbl.Rows(i).Item("BussLoss").ToString) + Val(dtbl.Rows(i).Item("DepreciationLoss").ToString))
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = dtbl.Rows(i).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 5).Text = dtbl.Rows(i).Item("specifiedLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 6).Text = CStr(Val(dtbl.Rows(i).Item("STCG15").ToString) + Val(dtbl.Rows(i).Item("STCG30").ToString) + Val(dtbl.Rows(i).Item("STCGOther").ToString()))
                    sprBfCfLosses_Sheet1.Cells(10, 7).Text = CStr(Val(dtbl.Rows(i).Item("LTCG10").ToString) + Val(dtbl.Rows(i).Item("LTCG20").ToString))
                    sprBfCfLosses_Sheet1.Cells(10, 8).Text = dtbl.Rows(i).Item("RaceHorseLoss").ToString
                ElseIf dtbl.Rows(i).Item("LossAY").ToString = "SetOffCY" Then
                    UBILCY = True

                    STCG15Set = Val(dtbl.Rows(i).Item("STCG15").ToString)
                    STCG30Set = Val(dtbl.Rows(i).Item("STCG30").ToString)
                    STCGOthSet = Val(dtbl.Rows(i).Item("STCGOther").ToString)
                    LTCG10Set = Val(dtbl.Rows(i).Item("LTCG10").ToString)
                    LTCG20Set = Val(dtbl.Rows(i).Item("LTCG20").ToString)
                    SpecBusLoss = Val(dtbl.Rows(i).Item("BussLoss").ToString)
                    DepLoss = Val(dtbl.Rows(i).Item("DepreciationLoss").ToString)
                    BussAllowLoss = Val(dtbl.Rows(i).Item("BussAllowanceLoss").ToString)
                    UBIL = Val(dtbl.Rows(i).Item("SpeculationLoss").ToString)
                    specified = Val(dtbl.Rows(i).Item("SpecifiedLoss").ToString)
                    race = Val(dtbl.Rows(i).Item("HPLoss").ToString)
                    RaceHorseLoss = Val(dtbl.Rows(i).Item("RaceHorseLoss").ToString())


                End If

            Next
        End If

        ' Without a "SetOffCY" row, row 9 is totalled from the BFLA sheet, adding its columns 2, 3
        ' and 4 for each source row. BFLA rows 0 to 3 feed columns 2 to 5, rows 4 to 6 feed column
        ' 6, rows 7 and 8 feed column 7, and row 9 feeds column 8. For example, house property
        ' amounts of 1000, 0 and 0 give 1000 in cell (9,2).
        If Not UBILCY Then
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(0, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(0, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            ' The capital-gain locals are reused here as running sums and are then combined into
            ' columns 6 and 7.
            STCG15Set = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            STCG30Set = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            STCGOthSet = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)
            LTCG10Set = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            LTCG20Set = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)

            sprBfCfLosses_Sheet1.Cells(9, 6).Value = STCG15Set + STCG30Set + STCGOthSet
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = LTCG10Set + LTCG20Set
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 4).Value)
        Else
            ' With a stored "SetOffCY" row, the saved amounts are used as they are; column 3 adds
            ' BussLoss, DepreciationLoss and BussAllowanceLoss.
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = race
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = SpecBusLoss + DepLoss + BussAllowLoss
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = UBIL
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = specified
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = STCG15Set + STCG30Set + STCGOthSet
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = LTCG10Set + LTCG20Set
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = RaceHorseLoss
        End If

        ''ScheduleUD
        '''***********
        Dim i1 As Int16 = 1
        Dim dtbldep As DataTable = New DataTable
        ' Unlike the other queries, AssesseeNo is not quoted in this one.
        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        dtbldep = Connect.GetTable(strsql)

        For i As Int16 = 0 To dtbldep.Rows.Count - 1

            ' Adds a row once i reaches the last row. For example, with RowCount 5, i = 4 makes it
            ' 6. Since i1 never exceeds i + 1, row i1 always exists before it is written.
            If Not i < sprSchUD_Sheet1.RowCount - 1 Then
                sprSchUD_Sheet1.RowCount += 1
            End If

            ' The current year fills only columns 3 and 6 of UD row 0, and its carried-forward
            ' depreciation is added to CFL row 10 column 3 on top of the business and depreciation
            ' loss already there.
            If dtbldep.Rows(i).Item("DepYear").ToString = strAY Then
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(IIf(IsDBNull(dtbldep.Rows(i).Item("DepAmtCarriedForward")), 0, dtbldep.Rows(i).Item("DepAmtCarriedForward")))
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(IIf(IsDBNull(dtbldep.Rows(i).Item("AllowAmtCarriedForward")), 0, dtbldep.Rows(i).Item("AllowAmtCarriedForward")))

                ' ToString turns a DBNull into empty text, which Val reads as 0, so a null amount
                ' adds nothing.
                sprBfCfLosses_Sheet1.Cells(10, 3).Text = CStr(Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(dtbldep.Rows(i).Item("DepAmtCarriedForward").ToString))
            Else
                ' A null year is written as 0, which will not match any CFL year label in the loop
                ' below.
                sprSchUD_Sheet1.Cells(i1, 0).Text = IIf(IsDBNull(dtbldep.Rows(i).Item("DepYear")), 0, dtbldep.Rows(i).Item("DepYear"))

                sprSchUD_Sheet1.Cells(i1, 1).Value = Val(IIf(IsDBNull(dtbldep.Rows(i).Item("DepAmtofBroForward")), 0, dtbldep.Rows(i).Item("DepAmtofBroForward")))
                sprSchUD_Sheet1.Cells(i1, 2).Value = Val(IIf(IsDBNull(dtbldep.Rows(i).Item("DepAmtofSetoff")), 0, dtbldep.Rows(i).Item("DepAmtofSetoff")))
                sprSchUD_Sheet1.Cells(i1, 3).Value = Val(IIf(IsDBNull(dtbldep.Rows(i).Item("DepAmtCarriedForward")), 0, dtbldep.Rows(i).Item("DepAmtCarriedForward")))
                sprSchUD_Sheet1.Cells(i1, 4).Value = Val(IIf(IsDBNull(dtbldep.Rows(i).Item("AllowAmtofBroForward")), 0, dtbldep.Rows(i).Item("AllowAmtofBroForward")))
                sprSchUD_Sheet1.Cells(i1, 5).Value = Val(IIf(IsDBNull(dtbldep.Rows(i).Item("AllowAmtofSetoff")), 0, dtbldep.Rows(i).Item("AllowAmtofSetoff")))
                sprSchUD_Sheet1.Cells(i1, 6).Value = Val(IIf(IsDBNull(dtbldep.Rows(i).Item("AllowAmtCarriedForward")), 0, dtbldep.Rows(i).Item("AllowAmtCarriedForward")))

                ' Compares the trimmed year with the labels in CFL rows 0 to 7 and adds the
                ' brought-forward depreciation to column 3 of every matching row, so a duplicated
                ' label would receive the amount twice.
                For j As Int16 = 0 To 7

                    If Trim(sprSchUD_Sheet1.Cells(i1, 0).Text) = Trim(sprBfCfLosses_Sheet1.Cells(j, 0).Text) Then
                        sprBfCfLosses_Sheet1.Cells(j, 3).Text = CStr(Val(sprBfCfLosses_Sheet1.Cells(j, 3).Value) + Val(dtbldep.Rows(i).Item("DepAmtofBroForward").ToString))
                    End If

                Next

                ' Advances only for earlier years, so UD rows stay contiguous even when the
                ' current-year row comes partway through the table.
                i1 += 1
            End If

        Next

        ' Both handlers run last, after the UD loop has finished adding depreciation into column 3
        ' of the CFL sheet.
        Call sprBfCfLosses_Change(Nothing, Nothing)
        Call sprSchUD_Change(Nothing, Nothing)

    End Sub

End Class
