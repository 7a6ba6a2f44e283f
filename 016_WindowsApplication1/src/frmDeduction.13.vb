' Saves and recalculates the deduction and loss set-off screens for one assessee (intAssesseeNo)
' and assessment year (strAY). SaveDeduction first warns when the stored 80G qualifying amount is
' higher than what the grids now allow. It then rewrites six tables in turn by deleting their
' rows, loading the now-empty table for its schema, filling it from a grid or text boxes, and
' writing it back through UpdateDataSet. Editing sprCurrLosses triggers CalculateTotalLoss, which
' totals the loss columns into text boxes and pushes carry-forward figures into sprBfLosses and
' sprDepreciation. The change handler then copies each income row's column 5 into
' sprPrevLossSetOff column 1.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any runtime error in any step jumps to ErrHandler, which logs and reports it, so the
    ''' remaining tables are not written.
    ''' </summary>
    Private Sub SaveDeduction()
        Dim intCnt As Integer
        Dim dblTotDedAmt As Double
        Dim dblQualifyAmount As Double
        On Error GoTo ErrHandler
        Dim udtDeductionTemp As New DataTable
        Dim udtDeductionRowTemp As DataRow

        '------------- 80G Deduction Check ------------------------
        For intCnt = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' The check runs at most once, on the first row whose label contains "80G -". It
            ' compares the stored 80G qualifying amount with ten percent of income left after the
            ' other deductions.
            If sprDeduction_Sheet1.Cells(intCnt, 0).Text.Contains("80G -") Then
                Dim strdeduction As String = ""
                ' Sums column 3 (deductible amount) of every non-empty row whose section code, the
                ' text before the first hyphen, is not "80G". A label with no hyphen makes IndexOf
                ' return -1, so Substring throws and control goes to ErrHandler.
                For j As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                    If sprDeduction_Sheet1.Cells(intCnt, 0).Text = "" Then
                    Else
                        strdeduction = sprDeduction_Sheet1.Cells(CInt(j), 0).Text.Substring(0, sprDeduction_Sheet1.Cells(CInt(j), 0).Text.IndexOf("-")).Trim
                    End If
                    ' A row whose label is blank keeps the code from the previous row, so its
                    ' amount is counted or skipped the same way.
                    If strdeduction <> "80G" Then
                        dblTotDedAmt = dblTotDedAmt + Val(sprDeduction_Sheet1.Cells(CInt(j), 3).Value)
                    End If
                Next
                ' Income base: column 5 of the first current-loss row plus column 5 of rows 0, 1,
                ' 2, 5, 8 and 9 of the previous-loss set-off grid.
                dblQualifyAmount = Val(sprCurrLosses_Sheet1.Cells(0, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(0, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(1, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(2, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(5, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(8, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(9, 5).Value)
                ' Example: a base of 500000 and other deductions of 150000 give Math.Round(350000
                ' * 0.1) = 35000.
                dblQualifyAmount = Math.Round((dblQualifyAmount - dblTotDedAmt) * 0.1)

                ' Takes the largest qualifying amount saved for the listed donation categories. If
                ' it exceeds the figure just computed, the saved 80G figure was based on different
                ' income or deductions.
                StrSql = "select max(DonationQulifyAmt) from Donation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' and strDonation in ('Prime Minister Drought Relief Fund', 'Jawaharlal Nehru Memorial Fund', 'Indira Gandhi Memorial Trust', 'Rajiv Gandhi Foundation','Donations deductible 100% of Qualifying amount','Donations deductible 50% of Qualifying amount')"
                ' The message is only a warning. Saving continues either way.
                If Val(GetSqlvalue(StrSql, Nothing).ToString) > dblQualifyAmount Then
                    ShowMessage("Income / Deductions has been changed, so recalculate 80G deduction again.")
                End If

                Exit For
            End If

        Next

        '-----------------------------------------------------------
        StrSql = "Delete from Deduction where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        ' Deleting first makes the save a full replace. The select that follows returns no rows
        ' but gives the DataTable the Deduction columns that NewRow needs.
        RunSql(StrSql)
        StrSql = "select * from Deduction where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        udtDeductionTemp = New DataTable
        udtDeductionTemp = GetTable(StrSql)

        ' One row is written per grid row that has a label, so blank rows inside the non-empty
        ' range are dropped.
        For intCnt = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCnt, 0).Text <> "" Then
                udtDeductionRowTemp = udtDeductionTemp.NewRow
                udtDeductionRowTemp.Item("AssesseeNo") = intAssesseeNo.ToString
                udtDeductionRowTemp.Item("AY") = strAY.ToString
                udtDeductionRowTemp.Item("Deduction") = sprDeduction_Sheet1.Cells(intCnt, 0).Text
                udtDeductionRowTemp.Item("strDeduction") = sprDeduction_Sheet1.Cells(intCnt, 1).Text
                ' Column 2 can hold a button cell. For those the gross amount is the button's
                ' caption text, not the cell value.
                If TypeOf sprDeduction_Sheet1.Cells(intCnt, 2).CellType Is ButtonCellType Then
                    Dim btn As ButtonCellType = sprDeduction_Sheet1.Cells(intCnt, 2).CellType
                    udtDeductionRowTemp.Item("DedGrossAmt") = Val(btn.Text)
                Else
                    udtDeductionRowTemp.Item("DedGrossAmt") = Val(sprDeduction_Sheet1.Cells(intCnt, 2).Value)
                End If
                udtDeductionRowTemp.Item("DeductibleAmt") = Val(sprDeduction_Sheet1.Cells(intCnt, 3).Value)
                udtDeductionRowTemp.Item("DedOtherInfo") = sprDeduction_Sheet1.Cells(intCnt, 4).Text
                ' For 2020-21, column 5 of the grid fills DedBetweenAprtoJun2020.
                If strAY = "2020-21" Then
                    udtDeductionRowTemp.Item("DedBetweenAprtoJun2020") = Val(sprDeduction_Sheet1.Cells(intCnt, 5).Value)
                End If
                ' The comparison is on text. Because years share the "yyyy-yy" form, "2022-23" >=
                ' "2021-22" holds. For those years, under the old regime and for Individual or
                ' HUF, the same column receives the deductible amount from column 3 and overrides
                ' the 2020-21 value.
                If strAY >= "2021-22" And (blnNewTaxRegime = False And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF")) Then
                    udtDeductionRowTemp.Item("DedBetweenAprtoJun2020") = Val(sprDeduction_Sheet1.Cells(intCnt, 3).Value)
                End If


                udtDeductionRowTemp.Item("DeductionFlag") = Val("")
                udtDeductionTemp.Rows.Add(udtDeductionRowTemp)
            End If
        Next
        ' UpdateDataSet is given the same select text used to load the table, so the new rows are
        ' written to that table.
        UpdateDataSet(StrSql, udtDeductionTemp)
        udtDeductionTemp.Clear()


        udtDeductionTemp = New DataTable
        StrSql = "Delete From BfLosses Where  AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(StrSql)

        StrSql = "Select * From BfLosses Where  AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        udtDeductionTemp = GetTable(StrSql)

        ' Each of grid columns 1 to 12 becomes one BfLosses row, with RowID 1 to 12. Grid rows 0
        ' to 16 map to the fields below, so the grid must keep that layout.
        For intCnt = 1 To 12
            udtDeductionRowTemp = udtDeductionTemp.NewRow
            udtDeductionRowTemp.Item("AssesseeNo") = intAssesseeNo.ToString
            udtDeductionRowTemp.Item("AY") = strAY
            ' Column 10 is saved under the fixed key "SetOffCY" instead of its header text.
            If intCnt = 10 Then
                udtDeductionRowTemp.Item("LossAY") = "SetOffCY"
            Else
                udtDeductionRowTemp.Item("LossAY") = sprBfLosses_Sheet1.Cells(0, intCnt).Text
            End If

            udtDeductionRowTemp.Item("RowID") = intCnt.ToString

            udtDeductionRowTemp.Item("RetWithinDueDate") = sprBfLosses_Sheet1.Cells(1, intCnt).Text

            udtDeductionRowTemp.Item("RetDate") = sprBfLosses_Sheet1.Cells(2, intCnt).Text
            udtDeductionRowTemp.Item("HPLoss") = Val(sprBfLosses_Sheet1.Cells(3, intCnt).Value)
            udtDeductionRowTemp.Item("SpeculationLoss") = Val(sprBfLosses_Sheet1.Cells(4, intCnt).Value)
            udtDeductionRowTemp.Item("BussLoss") = Val(sprBfLosses_Sheet1.Cells(5, intCnt).Value)
            udtDeductionRowTemp.Item("DepreciationLoss") = Val(sprBfLosses_Sheet1.Cells(6, intCnt).Value)
            udtDeductionRowTemp.Item("BussAllowanceLoss") = Val(sprBfLosses_Sheet1.Cells(7, intCnt).Value)
            udtDeductionRowTemp.Item("STCG15") = Val(sprBfLosses_Sheet1.Cells(8, intCnt).Value)
            udtDeductionRowTemp.Item("STCG30") = Val(sprBfLosses_Sheet1.Cells(9, intCnt).Value)
            udtDeductionRowTemp.Item("STCGOther") = Val(sprBfLosses_Sheet1.Cells(10, intCnt).Value)
            udtDeductionRowTemp.Item("LTCG10") = Val(sprBfLosses_Sheet1.Cells(11, intCnt).Value)
            udtDeductionRowTemp.Item("LTCG20") = Val(sprBfLosses_Sheet1.Cells(12, intCnt).Value)
            udtDeductionRowTemp.Item("RaceHorseLoss") = Val(sprBfLosses_Sheet1.Cells(13, intCnt).Value)
            udtDeductionRowTemp.Item("SpecifiedLoss") = Val(sprBfLosses_Sheet1.Cells(14, intCnt).Value)
            udtDeductionRowTemp.Item("STCGPTI") = Val(sprBfLosses_Sheet1.Cells(15, intCnt).Value)
            udtDeductionRowTemp.Item("LTCGPTI") = Val(sprBfLosses_Sheet1.Cells(16, intCnt).Value)
            udtDeductionTemp.Rows.Add(udtDeductionRowTemp)
        Next
        UpdateDataSet(StrSql, udtDeductionTemp)
        udtDeductionTemp.Clear()


        udtDeductionTemp = New DataTable
        StrSql = "delete from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        udtDeductionTemp = GetTable(StrSql)
        ' Unlike BfLosses, these RowIDs start at 0 and follow the grid row index.
        For intCnt = 0 To sprPrevLossSetOff_Sheet1.NonEmptyRowCount - 1
            udtDeductionRowTemp = udtDeductionTemp.NewRow
            udtDeductionRowTemp.Item("AssesseeNo") = intAssesseeNo.ToString
            udtDeductionRowTemp.Item("AY") = strAY
            udtDeductionRowTemp.Item("RowID") = intCnt.ToString
            udtDeductionRowTemp.Item("SourceOfIncome") = sprPrevLossSetOff_Sheet1.Cells(intCnt, 0).Text
            udtDeductionRowTemp.Item("IncomeAfterSetOff") = Val(sprPrevLossSetOff_Sheet1.Cells(intCnt, 1).Value)
            udtDeductionRowTemp.Item("BFLoss") = Val(sprPrevLossSetOff_Sheet1.Cells(intCnt, 2).Value)
            udtDeductionRowTemp.Item("BFDepriciation") = Val(sprPrevLossSetOff_Sheet1.Cells(intCnt, 3).Value)
            udtDeductionRowTemp.Item("BFAllowance") = Val(sprPrevLossSetOff_Sheet1.Cells(intCnt, 4).Value)
            udtDeductionRowTemp.Item("CurrYearIncome") = Val(sprPrevLossSetOff_Sheet1.Cells(intCnt, 5).Value)
            udtDeductionTemp.Rows.Add(udtDeductionRowTemp)
        Next
        UpdateDataSet(StrSql, udtDeductionTemp)
        udtDeductionTemp.Clear()


        udtDeductionTemp = New DataTable
        StrSql = "delete from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        udtDeductionTemp = GetTable(StrSql)
        For intCnt = 0 To sprCurrLosses_Sheet1.NonEmptyRowCount - 1
            udtDeductionRowTemp = udtDeductionTemp.NewRow
            udtDeductionRowTemp.Item("AssesseeNo") = intAssesseeNo.ToString
            udtDeductionRowTemp.Item("AY") = strAY
            udtDeductionRowTemp.Item("RowID") = intCnt.ToString
            udtDeductionRowTemp.Item("SourceOfIncome") = sprCurrLosses_Sheet1.Cells(intCnt, 0).Text
            udtDeductionRowTemp.Item("IncomeOfCurIncome") = Val(sprCurrLosses_Sheet1.Cells(intCnt, 1).Value)
            udtDeductionRowTemp.Item("HPLossSetOff") = Val(sprCurrLosses_Sheet1.Cells(intCnt, 2).Value)
            udtDeductionRowTemp.Item("BussLoss") = Val(sprCurrLosses_Sheet1.Cells(intCnt, 3).Value)
            udtDeductionRowTemp.Item("OSLOss") = Val(sprCurrLosses_Sheet1.Cells(intCnt, 4).Value)
            udtDeductionRowTemp.Item("CurrYearIncome") = Val(sprCurrLosses_Sheet1.Cells(intCnt, 5).Value)
            udtDeductionTemp.Rows.Add(udtDeductionRowTemp)
        Next
        UpdateDataSet(StrSql, udtDeductionTemp)
        udtDeductionTemp.Clear()
        udtDeductionTemp = New DataTable
        StrSql = "Delete  from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        udtDeductionTemp = GetTable(StrSql)
        ' Reset here so a year missing from the grid leaves the current-year depreciation at zero
        ' when dblDepCarryForwad is derived below.
        dblDepCurrentYear = 0
        For intCnt = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            ' Rows with no year are skipped. The GoTo jumps past Rows.Add to the loop's Next.
            If sprDepreciation_Sheet1.Cells(intCnt, 0).Text = "" Then GoTo NextForEntry
            udtDeductionRowTemp = udtDeductionTemp.NewRow
            udtDeductionRowTemp.Item("AssesseeNo") = intAssesseeNo.ToString
            udtDeductionRowTemp.Item("AY") = strAY
            udtDeductionRowTemp.Item("DepYear") = sprDepreciation_Sheet1.Cells(intCnt, 0).Text
            udtDeductionRowTemp.Item("DepAmtofBroForward") = Val(sprDepreciation_Sheet1.Cells(intCnt, 1).Value)
            udtDeductionRowTemp.Item("DepAmtofSetoff") = Val(sprDepreciation_Sheet1.Cells(intCnt, 2).Value)
            udtDeductionRowTemp.Item("DepAmt115BAA") = Val(sprDepreciation_Sheet1.Cells(intCnt, 3).Value)
            ' Only the row for the assessment year being saved supplies the current-year
            ' carried-forward depreciation from column 4.
            If sprDepreciation_Sheet1.Cells(intCnt, 0).Text = strAY Then
                dblDepCurrentYear = Val(sprDepreciation_Sheet1.Cells(intCnt, 4).Value)
            End If
            udtDeductionRowTemp.Item("DepAmtCarriedForward") = Val(sprDepreciation_Sheet1.Cells(intCnt, 4).Value)
            udtDeductionRowTemp.Item("AllowAmtofBroForward") = Val(sprDepreciation_Sheet1.Cells(intCnt, 5).Value)
            udtDeductionRowTemp.Item("AllowAmtofSetoff") = Val(sprDepreciation_Sheet1.Cells(intCnt, 6).Value)
            udtDeductionRowTemp.Item("AllowAmtof115BAA") = Val(sprDepreciation_Sheet1.Cells(intCnt, 7).Value)
            udtDeductionRowTemp.Item("AllowAmtCarriedForward") = Val(sprDepreciation_Sheet1.Cells(intCnt, 8).Value)
            udtDeductionTemp.Rows.Add(udtDeductionRowTemp)
NextForEntry:
        Next
        UpdateDataSet(StrSql, udtDeductionTemp)
        udtDeductionTemp.Clear()
        udtDeductionTemp = New DataTable
        StrSql = "delete from deductionOtherDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from deductionOtherDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        udtDeductionTemp = GetTable(StrSql)
        udtDeductionRowTemp = udtDeductionTemp.NewRow
        udtDeductionRowTemp.Item("AssesseeNo") = intAssesseeNo.ToString
        udtDeductionRowTemp.Item("AY") = strAY
        ' Stores the two auto set-off check boxes as booleans, along with the depreciation,
        ' capital and business totals shown in the text boxes.
        udtDeductionRowTemp.Item("AutoSetOffLoss") = IIf(chkAutoCurrSetoff.Checked, True, False)
        udtDeductionRowTemp.Item("AutoSetOffBF") = IIf(chkAutoBFSetOff.Checked, True, False)
        udtDeductionRowTemp.Item("DepLoss") = Val(txtDep.Text)
        udtDeductionRowTemp.Item("CapitalExpenditure") = Val(txtCapital.Text)
        udtDeductionRowTemp.Item("BusLoss") = Val(txtTotalBuss.Text)
        udtDeductionTemp.Rows.Add(udtDeductionRowTemp)
        UpdateDataSet(StrSql, udtDeductionTemp)
        ' Example: a depreciation balance of 80000 with 30000 carried forward for the current year
        ' leaves dblDepCarryForwad at 50000.
        dblDepCarryForwad = Val(txtDepBalance.Text) - dblDepCurrentYear
        Exit Sub
ErrHandler:
        ClsError.LogError("frmDeduction - SaveDeduction()")
        ClsError.ReportErrors()
    End Sub


    ''' <summary>
    ''' Totals are recalculated first so the dependent grids see the edited figures.
    ''' </summary>
    Private Sub sprCurrLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrLosses.Change
        Dim intCnt As Integer
        CalculateTotalLoss()
        ' The copy is shifted by one row. Current-loss rows 1 to 10 feed previous-loss set-off
        ' rows 0 to 9, and the first current-loss row is not copied.
        For intCnt = 1 To 10
            sprPrevLossSetOff_Sheet1.Cells(intCnt - 1, 1).Value = sprCurrLosses_Sheet1.Cells(intCnt, 5).Value
        Next
    End Sub


    ''' <summary>
    ''' Rebuilds the loss totals from the current-loss grid and writes the resulting carry-forwards
    ''' into column 12 of sprBfLosses and into the current year's row of sprDepreciation.
    ''' </summary>
    Private Sub CalculateTotalLoss()
        Dim intCnt As Int16
        On Error GoTo ErrHandler

        ' Under the new tax regime the house-property total starts from zero instead of from
        ' txtHPLoss.
        If blnNewTaxRegime Then
            txtHPLossCF.Text = 0
        Else

            txtHPLossCF.Text = Val(txtHPLoss.Text)
        End If
        txtBussLossCF.Text = Val(txtBussLoss.Text)
        txtOtherLossCF.Text = Val(txtOtherLoss.Text)
        txtGrossTotalIncome.Text = 0
        ' Rows 0 to 11 are summed. Columns 2, 3 and 4 add to the house-property, business and
        ' other loss totals, and column 5 adds to gross total income.
        For intCnt = 0 To 11
            txtHPLossCF.Text = Val(txtHPLossCF.Text) + Val(sprCurrLosses_Sheet1.Cells(intCnt, 2).Value)
            txtBussLossCF.Text = Val(txtBussLossCF.Text) + Val(sprCurrLosses_Sheet1.Cells(intCnt, 3).Value)
            txtOtherLossCF.Text = Val(txtOtherLossCF.Text) + Val(sprCurrLosses_Sheet1.Cells(intCnt, 4).Value)
            txtGrossTotalIncome.Text = Val(txtGrossTotalIncome.Text) + Val(sprCurrLosses_Sheet1.Cells(intCnt, 5).Value)
        Next
        ' Row 1 of column 12 is the return-within-due-date flag saved as RetWithinDueDate. When it
        ' is false, the business, allowance and house-property carry-forwards in that column are
        ' zeroed, and the method returns before the depreciation handler runs.
        If sprBfLosses_Sheet1.Cells(1, 12).Value = False Then
            sprBfLosses_Sheet1.Cells(5, 12).Text = 0
            sprBfLosses_Sheet1.Cells(7, 12).Text = 0
            sprBfLosses_Sheet1.Cells(3, 12).Text = 0
            Exit Sub
        End If
        ' A negative business total means a loss remains. The carry-forwards are stored as
        ' positive figures by negating the text box values.
        If Val(txtBussLossCF.Text) < 0 Then
            sprBfLosses_Sheet1.Cells(5, 12).Text = -Val(txtTotalBuss.Text)
            ' The current year's depreciation must sit in row 0 of sprDepreciation. If row 0 holds
            ' another year, a row is inserted at the top and labelled with strAY.
            If sprDepreciation_Sheet1.Cells(0, 0).Text = strAY Then
                sprDepreciation_Sheet1.Cells(0, 1).Text = -Val(txtDep.Text)
            Else
                sprDepreciation_Sheet1.Rows.Add(0, 1)
                sprDepreciation_Sheet1.Cells(0, 0).Text = strAY
                sprDepreciation_Sheet1.Cells(0, 1).Text = -Val(txtDep.Text)
            End If
            sprBfLosses_Sheet1.Cells(7, 12).Text = -Val(txtCapital.Text)
        Else
            ' With no business loss, txtDep is cleared first, so the current-year depreciation
            ' cell then receives zero.
            txtDep.Text = 0
            sprBfLosses_Sheet1.Cells(5, 12).Text = 0
            If sprDepreciation_Sheet1.Cells(0, 0).Text = strAY Then
                sprDepreciation_Sheet1.Cells(0, 1).Text = -Val(txtDep.Text)
            End If
            sprBfLosses_Sheet1.Cells(7, 12).Text = 0
        End If
        ' Example: a house-property total of -200000 puts 200000 in row 3 of column 12, while a
        ' positive total puts 0 there.
        If Val(txtHPLossCF.Text) < 0 Then
            sprBfLosses_Sheet1.Cells(3, 12).Text = -Val(txtHPLossCF.Text)
        Else
            sprBfLosses_Sheet1.Cells(3, 12).Text = 0
        End If
        ' Runs the depreciation grid's change handler directly, with no sender or event arguments,
        ' so it reacts to the values just written into that grid.
        sprDepreciation_Change(Nothing, Nothing)

        Exit Sub
ErrHandler:
        ClsError.LogError("frmDeduction - CalculateTotalLoss()")
        ClsError.ReportErrors()
    End Sub

End Class
