' Saves the deductions and losses entered for one assessee and assessment year, and keeps the loss
' grids' totals in step while they are edited. SaveDeduction first warns if the stored donation
' qualifying amount is above ten percent of income net of the other deductions. It then rebuilds
' six tables in turn, each by deleting the rows for intAssesseeNo and strAY and adding new ones
' from the matching grid or text boxes. Editing the current-year loss grid recalculates the loss
' and income totals. That edit also fills the carry-forward cells of the brought-forward grid and
' the depreciation grid, and copies each head's income into the set-off grid.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    Private Sub SaveDeduction()
        ' Any error jumps to Proc_Err, is logged and reported, and ends the save at that step;
        ' tables handled before it stay rewritten.
        On Error GoTo Proc_Err

        Dim i As Integer
        Dim dr As DataRow
        Dim dt As New DataTable
        Dim x As Double

        ' The donation check runs only when some deduction row's code contains "80G -", and only
        ' once because of Exit For, even if several rows match.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text.Contains("80G -") Then

                Dim str As String = ""
                Dim j As Short
                ' Adds column 3 (deductible amount) of each row whose prefix in str is not exactly
                ' "80G"; a blank code cell leaves str as it was for the previous row, so that row
                ' is treated the same way.
                For j = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                    If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                        If sprDeduction_Sheet1.Cells(j, 0).Text.Contains("-") = True Then
                            str = sprDeduction_Sheet1.Cells(j, 0).Text.Split("-"c)(0)
                        Else
                            str = sprDeduction_Sheet1.Cells(j, 0).Text.Substring(0, sprDeduction_Sheet1.Cells(j, 0).Text.IndexOf("-")).Trim
                        End If
                    End If

                    If str <> "80G" Then
                        x += Val(sprDeduction_Sheet1.Cells(j, 3).Value)
                    End If
                Next

                ' Gross total income is column 5 of row 0 of the current-loss grid plus column 5
                ' of rows 0, 1, 2, 5, 8 and 9 of the set-off grid.
                Dim Gti As Double = Val(sprCurrLosses_Sheet1.Cells(0, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(0, 5).Value) _
                    + Val(sprPrevLossSetOff_Sheet1.Cells(1, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(2, 5).Value) _
                    + Val(sprPrevLossSetOff_Sheet1.Cells(5, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(8, 5).Value) _
                    + Val(sprPrevLossSetOff_Sheet1.Cells(9, 5).Value)
                ' Ten percent of income after the other deductions, rounded; for example Gti
                ' 500000 and x 150000 give 35000.
                Dim value As Double = Math.Round((Gti - x) * 0.1)

                ' Largest qualifying amount stored for the listed donation categories of this
                ' assessee and year.
                StrSql = "select max(DonationQulifyAmt) from Donation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' " & _
                    "and strDonation in ('Prime Minister Drought Relief Fund', " & _
                    "'Jawaharlal Nehru Memorial Fund', " & _
                    "'Indira Gandhi Memorial Trust', " & _
                    "'Rajiv Gandhi Foundation','Donations deductible 100% of Qualifying amount','Donations deductible 50% of Qualifying amount')"
                ' For example a stored 40000 against a limit of 35000 shows the warning; the save
                ' still goes on afterwards.
                If Val(GetSqlvalue(StrSql, Nothing).ToString) > value Then
                    ShowMessage("Income / Deductions has been changed, so recalculate 80G deduction again.")
                End If
                Exit For
            End If
        Next

        ' Delete-then-reinsert: the old rows go first, then the select on the same keys returns an
        ' empty table that supplies the column layout for the new rows.
        StrSql = "Delete from Deduction where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        StrSql = "select * from Deduction where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = New DataTable : dt = GetTable(StrSql)

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Rows with a blank code are not saved.
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                dr = dt.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("Deduction") = sprDeduction_Sheet1.Cells(i, 0).Text
                dr("strDeduction") = sprDeduction_Sheet1.Cells(i, 1).Text
                ' When column 2 holds a button cell, the gross amount is read from the button's
                ' caption rather than from the cell value.
                If TypeOf sprDeduction_Sheet1.Cells(i, 2).CellType Is ButtonCellType Then
                    Dim btc As ButtonCellType = CType(Me.sprDeduction_Sheet1.Cells(i, 2).CellType, ButtonCellType)
                    dr("DedGrossAmt") = Val(btc.Text)
                Else
                    dr("DedGrossAmt") = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                End If
                dr("DeductibleAmt") = Val(sprDeduction_Sheet1.Cells(i, 3).Value)
                dr("DedOtherInfo") = sprDeduction_Sheet1.Cells(i, 4).Text
                ' strAY is compared as text; for the fixed "YYYY-YY" form this ordering follows
                ' the years, e.g. "2025-26" >= "2021-22".
                If strAY >= "2025-26" Then
                    dr("SpecifiedDisease") = sprDeduction_Sheet1.Cells(i, 6).Text
                End If
                If strAY = "2020-21" Then
                    dr("DedBetweenAprtoJun2020") = Val(sprDeduction_Sheet1.Cells(i, 5).Value)
                End If
                ' For individuals and HUFs from 2021-22 this field takes column 3 under the old
                ' regime and column 5 under the new one, overriding the 2020-21 rule; other
                ' statuses from 2021-22 leave it unset.
                If strAY >= "2021-22" And blnNewTaxRegime = False And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                    dr("DedBetweenAprtoJun2020") = Val(sprDeduction_Sheet1.Cells(i, 3).Value)
                ElseIf strAY >= "2021-22" And blnNewTaxRegime = True And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                    dr("DedBetweenAprtoJun2020") = Val(sprDeduction_Sheet1.Cells(i, 5).Value)
                End If
                dr("DeductionFlag") = Val("")
                dt.Rows.Add(dr)
            End If
        Next
        ' The new rows are handed to UpdateDataSet together with the select that produced the
        ' table's layout.
        UpdateDataSet(StrSql, dt)
        dt.Clear()


        dt = New DataTable
        StrSql = "Delete From BfLosses Where  AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * From BfLosses Where  AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dt = GetTable(StrSql)

        ' The brought-forward grid is stored sideways: each of columns 1 to 12 becomes one record,
        ' with grid rows 0 to 18 as its fields and RowID holding the column index.
        For i = 1 To 12
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            ' Column 10 is stored with the fixed LossAY "SetOffCY" instead of its header cell.
            If i = 10 Then
                dr("LossAY") = "SetOffCY"
            Else
                dr("LossAY") = sprBfLosses_Sheet1.Cells(0, i).Text
            End If
            dr("RowID") = i.ToString
            dr("RetWithinDueDate") = sprBfLosses_Sheet1.Cells(1, i).Text
            dr("RetDate") = sprBfLosses_Sheet1.Cells(2, i).Text
            dr("HPLoss") = Val(sprBfLosses_Sheet1.Cells(3, i).Value)
            dr("SpeculationLoss") = Val(sprBfLosses_Sheet1.Cells(4, i).Value)
            dr("BussLoss") = Val(sprBfLosses_Sheet1.Cells(5, i).Value)
            dr("DepreciationLoss") = Val(sprBfLosses_Sheet1.Cells(6, i).Value)
            dr("BussAllowanceLoss") = Val(sprBfLosses_Sheet1.Cells(7, i).Value)
            dr("STCG15") = Val(sprBfLosses_Sheet1.Cells(8, i).Value)
            dr("STCG30") = Val(sprBfLosses_Sheet1.Cells(9, i).Value)
            dr("STCGOther") = Val(sprBfLosses_Sheet1.Cells(10, i).Value)
            dr("LTCG10") = Val(sprBfLosses_Sheet1.Cells(11, i).Value)
            dr("LTCG20") = Val(sprBfLosses_Sheet1.Cells(12, i).Value)
            dr("RaceHorseLoss") = Val(sprBfLosses_Sheet1.Cells(13, i).Value)
            dr("SpecifiedLoss") = Val(sprBfLosses_Sheet1.Cells(14, i).Value)
            dr("STCGPTI") = Val(sprBfLosses_Sheet1.Cells(15, i).Value)
            dr("LTCGPTI") = Val(sprBfLosses_Sheet1.Cells(16, i).Value)
            dr("STCG20") = Val(sprBfLosses_Sheet1.Cells(17, i).Value)
            dr("LTCG125") = Val(sprBfLosses_Sheet1.Cells(18, i).Value)
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        dt.Clear()

        dt = New DataTable
        StrSql = "delete from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt = GetTable(StrSql)

        ' Every non-empty set-off row is saved, with its zero-based grid row index as RowID.
        For i = 0 To sprPrevLossSetOff_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("RowID") = i.ToString
            dr("SourceOfIncome") = sprPrevLossSetOff_Sheet1.Cells(i, 0).Text
            dr("IncomeAfterSetOff") = Val(sprPrevLossSetOff_Sheet1.Cells(i, 1).Value)
            dr("BFLoss") = Val(sprPrevLossSetOff_Sheet1.Cells(i, 2).Value)
            dr("BFDepriciation") = Val(sprPrevLossSetOff_Sheet1.Cells(i, 3).Value)
            dr("BFAllowance") = Val(sprPrevLossSetOff_Sheet1.Cells(i, 4).Value)
            dr("CurrYearIncome") = Val(sprPrevLossSetOff_Sheet1.Cells(i, 5).Value)
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        dt.Clear()


        dt = New DataTable
        StrSql = "delete from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt = GetTable(StrSql)

        For i = 0 To sprCurrLosses_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("RowID") = i.ToString
            dr("SourceOfIncome") = sprCurrLosses_Sheet1.Cells(i, 0).Text
            dr("IncomeOfCurIncome") = Val(sprCurrLosses_Sheet1.Cells(i, 1).Value)
            dr("HPLossSetOff") = Val(sprCurrLosses_Sheet1.Cells(i, 2).Value)
            dr("BussLoss") = Val(sprCurrLosses_Sheet1.Cells(i, 3).Value)
            dr("OSLOss") = Val(sprCurrLosses_Sheet1.Cells(i, 4).Value)
            dr("CurrYearIncome") = Val(sprCurrLosses_Sheet1.Cells(i, 5).Value)
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        dt.Clear()

        dt = New DataTable
        StrSql = "Delete  from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = GetTable(StrSql)

        ' Reset so that a grid without a row for strAY leaves zero; if several rows match strAY,
        ' the last one wins.
        dblDepCurrentYear = 0

        For i = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            If sprDepreciation_Sheet1.Cells(i, 0).Text <> "" Then
                dr = dt.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY
                dr("DepYear") = sprDepreciation_Sheet1.Cells(i, 0).Text
                dr("DepAmtofBroForward") = Val(sprDepreciation_Sheet1.Cells(i, 1).Value)
                dr("DepAmtofSetoff") = Val(sprDepreciation_Sheet1.Cells(i, 2).Value)
                dr("DepAmt115BAA") = Val(sprDepreciation_Sheet1.Cells(i, 3).Value)
                If sprDepreciation_Sheet1.Cells(i, 0).Text = strAY Then
                    dblDepCurrentYear = Val(sprDepreciation_Sheet1.Cells(i, 4).Value)
                End If
                dr("DepAmtCarriedForward") = Val(sprDepreciation_Sheet1.Cells(i, 4).Value)
                dr("AllowAmtofBroForward") = Val(sprDepreciation_Sheet1.Cells(i, 5).Value)
                dr("AllowAmtofSetoff") = Val(sprDepreciation_Sheet1.Cells(i, 6).Value)
                dr("AllowAmtof115BAA") = Val(sprDepreciation_Sheet1.Cells(i, 7).Value)
                dr("AllowAmtCarriedForward") = Val(sprDepreciation_Sheet1.Cells(i, 8).Value)
                dt.Rows.Add(dr)
            End If
        Next
        UpdateDataSet(StrSql, dt)
        dt.Clear()

        dt = New DataTable
        StrSql = "delete from deductionOtherDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from deductionOtherDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = GetTable(StrSql)

        ' A single record holds the two auto set-off checkbox states and the depreciation, capital
        ' and business loss totals.
        dr = dt.NewRow
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("AY") = strAY
        dr("AutoSetOffLoss") = IIf(chkAutoCurrSetoff.Checked = True, True, False)
        dr("AutoSetOffBF") = IIf(chkAutoBFSetOff.Checked = True, True, False)
        dr("DepLoss") = Val(txtDep.Text)
        dr("CapitalExpenditure") = Val(txtCapital.Text)
        dr("BusLoss") = Val(txtTotalBuss.Text)
        dt.Rows.Add(dr)
        UpdateDataSet(StrSql, dt)

        ' Carry-forward depreciation leaves out the current year's carried-forward amount; for
        ' example a balance of 80000 and a current-year amount of 30000 give 50000. This line is
        ' reached only when every earlier step succeeded.
        dblDepCarryForwad = Val(txtDepBalance.Text) - dblDepCurrentYear

Proc_Exit:
        Exit Sub
Proc_Err:
        LogError("frmDeduction - SaveDeduction()") : ReportErrors()
        Resume Proc_Exit

    End Sub

    ''' <summary>
    ''' Recalculates the totals first, then copies column 5 of current-loss rows 1 to 13 into column
    ''' 1 of set-off rows 0 to 12, so the set-off grid is offset by one row and never receives row
    ''' 0.
    ''' </summary>
    Private Sub sprCurrLosses_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrLosses.Change
        Dim i As Integer

        Call CalculateTotalLoss()
        For i = 1 To 13
            sprPrevLossSetOff_Sheet1.Cells(i - 1, 1).Value = sprCurrLosses_Sheet1.Cells(i, 5).Value
        Next
    End Sub

    ''' <summary>
    ''' Recomputes the loss and income totals from the current-loss grid, then writes the
    ''' carry-forward figures into column 12 of the brought-forward grid and row 0 of the
    ''' depreciation grid.
    ''' </summary>
    Private Sub CalculateTotalLoss()
        On Error GoTo Proc_Err

        Dim i As Short

        ' Under the new tax regime the house-property total starts from zero instead of from
        ' txtHPLoss.
        If blnNewTaxRegime = True Then
            txtHPLossCF.Text = 0
        Else
            txtHPLossCF.Text = Val(txtHPLoss.Text)
        End If

        txtBussLossCF.Text = Val(txtBussLoss.Text)
        txtOtherLossCF.Text = Val(txtOtherLoss.Text)
        txtGrossTotalIncome.Text = 0

        ' Sums columns 2 to 5 over rows 0 to 13; a negative loss total is later treated as an
        ' amount to carry forward.
        For i = 0 To 13
            txtHPLossCF.Text = Val(txtHPLossCF.Text) + Val(sprCurrLosses_Sheet1.Cells(i, 2).Value)
            txtBussLossCF.Text = Val(txtBussLossCF.Text) + Val(sprCurrLosses_Sheet1.Cells(i, 3).Value)
            txtOtherLossCF.Text = Val(txtOtherLossCF.Text) + Val(sprCurrLosses_Sheet1.Cells(i, 4).Value)
            txtGrossTotalIncome.Text = Val(txtGrossTotalIncome.Text) + Val(sprCurrLosses_Sheet1.Cells(i, 5).Value)
        Next

        ' Row 1 of column 12 holds the return-within-due-date value; when it is False, the
        ' business, allowance and house-property cells of that column are zeroed.
        If sprBfLosses_Sheet1.Cells(1, 12).Value = False Then
            sprBfLosses_Sheet1.Cells(5, 12).Text = 0
            sprBfLosses_Sheet1.Cells(7, 12).Text = 0
            sprBfLosses_Sheet1.Cells(3, 12).Text = 0
        Else
            ' A negative business total carries txtTotalBuss, txtDep and txtCapital forward with
            ' their signs flipped; for example txtDep -12000 gives 12000 in the depreciation grid.
            If Val(txtBussLossCF.Text) < 0 Then
                sprBfLosses_Sheet1.Cells(5, 12).Text = -Val(txtTotalBuss.Text)

                If sprDepreciation_Sheet1.Cells(0, 0).Text = strAY Then
                    sprDepreciation_Sheet1.Cells(0, 1).Text = -Val(txtDep.Text)
                Else
                    ' If the top depreciation row is not the current year, a new row for strAY is
                    ' inserted at index 0, so later runs find it there.
                    sprDepreciation_Sheet1.Rows.Add(0, 1)
                    sprDepreciation_Sheet1.Cells(0, 0).Text = strAY
                    sprDepreciation_Sheet1.Cells(0, 1).Text = -Val(txtDep.Text)
                End If
                sprBfLosses_Sheet1.Cells(7, 12).Text = -Val(txtCapital.Text)
            Else
                ' With no business loss, depreciation is cleared, and the current-year
                ' depreciation row, if it is at the top, gets zero.
                txtDep.Text = 0
                sprBfLosses_Sheet1.Cells(5, 12).Text = 0
                If sprDepreciation_Sheet1.Cells(0, 0).Text = strAY Then
                    sprDepreciation_Sheet1.Cells(0, 1).Text = -Val(txtDep.Text)
                End If
                sprBfLosses_Sheet1.Cells(7, 12).Text = 0
            End If

            ' For example a house-property total of -20000 becomes 20000 in row 3 of column 12.
            If Val(txtHPLossCF.Text) < 0 Then
                sprBfLosses_Sheet1.Cells(3, 12).Text = -Val(txtHPLossCF.Text)
            Else
                sprBfLosses_Sheet1.Cells(3, 12).Text = 0
            End If
            ' Calls the depreciation grid's change handler directly, with Nothing for sender and
            ' arguments, after the values above are written.
            sprDepreciation_Change(Nothing, Nothing)
        End If
Proc_Exit:
        Exit Sub
Proc_Err:
        LogError("frmDeduction - CalculateTotalLoss()") : ReportErrors()
        Resume Proc_Exit
    End Sub

End Class
