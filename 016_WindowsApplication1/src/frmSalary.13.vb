' Event handlers for a salary entry form. The arrears grid computes, for each earlier year, the
' tax at two income figures and the difference between them, and keeps running totals in text
' boxes. Checkbox and radio handlers enable or disable the perquisite inputs that belong to each
' choice. The grid Advance handlers add rows as the user moves past the last one. The equity-share
' save replaces the stored rows for the current assessee, year and employer. The arrears code
' shares form-level state: the dtTaxRate cache, the blnNewTaxRegime flag, StrSql and strAY.
Imports FarPoint.Win.Spread

Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    Private Sub sprArrears_Change(sender As Object, e As ChangeEventArgs) Handles sprArrears.Change
        On Error GoTo ModErr
        Dim lngAY As Integer, lngAY1 As Integer
        Dim MyTax As Double = 0
        Dim SeniorCitizen As Double = 0

        ' TaxRate is loaded only while the cached table is empty, so later changes reuse the rows
        ' already in memory.
        If dtTaxRate.Rows.Count = 0 Then
            StrSql = "Select * From TaxRate"
            dtTaxRate = GetTable(StrSql)
        End If
        Dim j As Integer = 0
        ' Editing either year column rebuilds the year list, but only once cell (0,0) holds at
        ' least a four-digit start year.
        If (e.Column = 0 Or e.Column = 1) And Len(sprArrears_Sheet1.Cells(0, 0).Value) >= 4 Then
            ' Example: cell (0,0) "2015-16" and strAY "2020-21" give lngAY 2015 and lngAY1 2020.
            ' The loop then writes rows 2015-16 to 2018-19 in column 0 and 2016-17 to 2019-20 in
            ' column 1.
            lngAY = Microsoft.VisualBasic.Left(sprArrears_Sheet1.Cells(0, 0).Value, 4)
            lngAY1 = Microsoft.VisualBasic.Left(strAY, 4)
            ' Only the first two columns of the used rows are cleared (data only), so amounts
            ' typed in other columns stay on their rows after the rebuild.
            sprArrears_Sheet1.ClearRange(0, 0, sprArrears_Sheet1.NonEmptyRowCount, 2, True)

            Do Until lngAY > lngAY1 - 2
                ' Str puts a leading space before a positive number, and Right(...,4) removes it.
                ' Right(...,2) keeps the two-digit suffix, so 2016 becomes "16".
                sprArrears_Sheet1.Cells(j, 0).Text = Microsoft.VisualBasic.Right(Str(lngAY), 4) & "-" & Microsoft.VisualBasic.Right(Str(lngAY + 1), 2)
                sprArrears_Sheet1.Cells(j, 1).Text = Microsoft.VisualBasic.Right(Str(lngAY + 1), 4) & "-" & Microsoft.VisualBasic.Right(Str(lngAY + 2), 2)
                j = j + 1
                ' A row is added while j reaches the last row, so the sheet always keeps a spare
                ' row below the generated years.
                If j >= sprArrears_Sheet1.RowCount - 1 Then
                    sprArrears_Sheet1.Rows.Add(j, 1)
                End If
                lngAY = lngAY + 1
            Loop
            SetSpreadAlternatingRowColor(sprArrears_Sheet1)
        End If
        If e.Column = 4 Then
            MsgBox("Column (e): (Amount of Arrears Contributed/Deductible u/s 80C) not available while e-filing Form 10E.")
        End If
        ' Only the input columns trigger a recalculation. Columns 8, 9 and 10 are outputs written
        ' below.
        If e.Column = 2 Or e.Column = 3 Or e.Column = 4 Or e.Column = 6 Or e.Column = 7 Then
            Dim lngAY2 As String
            lngAY2 = sprArrears_Sheet1.Cells(e.Row, 1).Text
            ' Years are compared as "YYYY-YY" strings, which sort in year order. A blank column 1
            ' also compares below "1994-95", so it leaves here. That exit also skips the column 10
            ' and totals update at the end.
            If lngAY2 <= "1994-95" Then Exit Sub
            Dim DRArr() As DataRow
            ' DRArr(0) is used as the rate row in every later step. A year with no TaxRate row
            ' raises an error there, and control goes to ModErr.
            DRArr = dtTaxRate.Select("AY='" & lngAY2 & "'")

            CheckSeniorCitizen(Microsoft.VisualBasic.Left(sprArrears_Sheet1.Cells(e.Row, 1).Value, 4), frmAssesseeIndex.txtDOB.Text)

            Dim Tax As Double = 0
            ' Column 6 is read first, so a year that matches no rebate case below still keeps the
            ' amount already in the cell.
            SeniorCitizen = Val(sprArrears_Sheet1.Cells(e.Row, 6).Value)
            ' Column 7 is subtracted from both computed taxes (columns 8 and 9).
            MyTax = Val(sprArrears_Sheet1.Cells(e.Row, 7).Value)

            Dim blnOldNewRegimeSlab As Boolean
            ' The flag is saved and forced False for both CalcIndividualTax passes, then restored
            ' at the end of this block.
            blnOldNewRegimeSlab = blnNewTaxRegime
            blnNewTaxRegime = False
            ' First pass: tax on the column 5 income.
            Tax = CalcIndividualTax(lngAY2, strResStatus, Val(sprArrears_Sheet1.Cells(e.Row, 5).Value), DRArr(0), CategoryCode, strGender)
            ' Select Case takes the first matching case, so "2020-21" and later never reach the
            ' ranges below. Each case applies an income limit and a cap: the reduction is min(Tax,
            ' cap) when income is within the limit, otherwise 0. The result is written back to
            ' column 6.
            Select Case lngAY2
                Case Is >= "2020-21"
                    If Val(sprArrears_Sheet1.Cells(e.Row, 5).Value) <= 500000 Then
                        ' Example: income 450000 with Tax 10000 gives 10000 (under the 12500 cap),
                        ' and Tax then drops to 0.
                        SeniorCitizen = If(Tax >= 12500, 12500, Tax)
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = SeniorCitizen
                    Else
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                        SeniorCitizen = 0
                    End If
                Case "2018-19", "2019-20"
                    If Val(sprArrears_Sheet1.Cells(e.Row, 5).Value) <= 350000 Then
                        SeniorCitizen = If(Tax >= 2500, 2500, Tax)
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = SeniorCitizen
                    Else
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                        SeniorCitizen = 0
                    End If
                Case "2017-18"
                    If Val(sprArrears_Sheet1.Cells(e.Row, 5).Value) <= 500000 Then
                        SeniorCitizen = If(Tax >= 5000, 5000, Tax)
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = SeniorCitizen
                    Else
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                        SeniorCitizen = 0
                    End If
                Case "2016-17", "2015-16", "2014-15"
                    If Val(sprArrears_Sheet1.Cells(e.Row, 5).Value) <= 500000 Then
                        SeniorCitizen = If(Tax >= 2000, 2000, Tax)
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = SeniorCitizen
                    Else
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                        SeniorCitizen = 0
                    End If
                ' Years after 2006-07 that match none of the listed cases get no reduction. Years
                ' up to 2006-07 keep the column 6 value read above.
                Case Is > "2006-07"
                    sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                    SeniorCitizen = 0
            End Select
            ' The reduction is floored so tax never goes negative.
            Tax = IIf(Val(Tax - SeniorCitizen) < 0, 0, Tax - SeniorCitizen)
            Tax = Tax + CalcSC(Tax, Val(sprArrears_Sheet1.Cells(e.Row, 5).Value), DRArr(0))

            ' The percentage added depends on the year: 4% from 2019-20, 3% from 2008-09, 2% from
            ' 2005-06, and nothing before that. Example: 22500 with no reduction, if CalcSC adds
            ' nothing, becomes 23400 for 2021-22.
            Select Case lngAY2
                Case Is >= "2019-20"
                    Tax = Tax + Tax * 0.04
                Case Is >= "2008-09"
                    Tax = Tax + Tax * 0.03
                Case Is >= "2005-06"
                    Tax = Tax + Tax * 0.02
            End Select

            ' Column 8 is the rounded first-pass tax minus column 7, floored at 0.
            sprArrears_Sheet1.Cells(e.Row, 8).Value = IIf(Val(Math.Round(Tax) - MyTax) < 0, 0, Math.Round(Tax) - MyTax)

            ' Second pass: the same steps on the column 2 income. The within-limit branches here
            ' leave column 6 unchanged, but the over-limit branches still set it to 0.
            Tax = CalcIndividualTax(lngAY2, strResStatus, Val(sprArrears_Sheet1.Cells(e.Row, 2).Value), DRArr(0), CategoryCode, strGender)
            ' This Select has no "> 2006-07" case, so for those years the reduction from the first
            ' pass carries over.
            Select Case lngAY2
                Case Is >= "2020-21"
                    If Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000 Then
                        SeniorCitizen = If(Tax >= 12500, 12500, Tax)
                    Else
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                        SeniorCitizen = 0
                    End If
                Case "2018-19", "2019-20"
                    If Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 350000 Then
                        SeniorCitizen = If(Tax >= 2500, 2500, Tax)
                    Else
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                        SeniorCitizen = 0
                    End If
                Case "2017-18"
                    If Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000 Then
                        SeniorCitizen = If(Tax >= 5000, 5000, Tax)
                    Else
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                        SeniorCitizen = 0
                    End If
                Case "2016-17", "2015-16", "2014-15"
                    If Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000 Then
                        SeniorCitizen = If(Tax >= 2000, 2000, Tax)
                    Else
                        sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                        SeniorCitizen = 0
                    End If
            End Select
            Tax = IIf(Val(Tax - SeniorCitizen) < 0, 0, Tax - SeniorCitizen)
            Tax = Tax + CalcSC(Tax, Val(sprArrears_Sheet1.Cells(e.Row, 2).Value), DRArr(0))
            Select Case lngAY2
                Case Is >= "2019-20"
                    Tax = Tax + Tax * 0.04
                Case Is >= "2008-09"
                    Tax = Tax + Tax * 0.03
                Case Is >= "2005-06"
                    Tax = Tax + Tax * 0.02
            End Select
            ' Column 9 is the rounded second-pass tax minus column 7, floored at 0.
            sprArrears_Sheet1.Cells(e.Row, 9).Value = IIf(Val(Math.Round(Tax) - MyTax) < 0, 0, Math.Round(Tax) - MyTax)
            ' The flag is restored here only on the normal path. An error above jumps to ModErr
            ' before this line runs.
            blnNewTaxRegime = blnOldNewRegimeSlab
        End If
        ' This runs for any changed column, not only the recalculated ones, so column 10 always
        ' shows column 8 minus column 9 for the edited row.
        sprArrears_Sheet1.Cells(e.Row, 10).Text = Val(sprArrears_Sheet1.Cells(e.Row, 8).Value) - Val(sprArrears_Sheet1.Cells(e.Row, 9).Value)
        ' All three totals are reset and then rebuilt from the grid. txtTotalArr80C is only reset
        ' here and is not summed in this loop.
        txtTotArrears.Text = 0
        txtTotalArr80C.Text = 0
        txtArrearsDiff.Text = 0
        ' j is reused here after the year-generation loop.
        For j = 0 To sprArrears_Sheet1.NonEmptyRowCount - 1
            ' The arrears total sums column 3. The difference total sums column 10 rounded row by
            ' row.
            txtTotArrears.Text = Val(txtTotArrears.Text) + Val(sprArrears_Sheet1.Cells(j, 3).Value)
            txtArrearsDiff.Text = Val(txtArrearsDiff.Text) + Math.Round(Val(sprArrears_Sheet1.Cells(j, 10).Value))
        Next
ExitPath:
        Exit Sub
ModErr:
        LogError("frmSalary - sprArrears_Change")
        ReportErrors()
        Resume ExitPath
    End Sub

    Private Sub chkArrears_CheckedChanged(sender As Object, e As EventArgs) Handles chkArrears.CheckedChanged
        On Error GoTo ModErr
        If chkArrears.Checked Then
            sprArrears.Enabled = True
            ' Column 4 is hidden whenever the grid is enabled; the message in sprArrears_Change
            ' covers edits to that column.
            sprArrears_Sheet1.Columns(4).Visible = False
            ' Focus starts at the first year cell, which drives the year-list rebuild.
            sprArrears_Sheet1.SetActiveCell(0, 0)
            sprArrears.Focus()
        Else
            sprArrears.Enabled = False
        End If
ExitPath:
        Exit Sub
ModErr:
        LogError("frmSalary - chkArrears_CheckedChanged")
        ReportErrors()
        Resume ExitPath
    End Sub

    Private Sub rdoAccoOwned_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAccoOwned.CheckedChanged
        ' The furniture fields are enabled only if Furnished is already selected; otherwise they
        ' keep their current state.
        If rdoAccoOwned.Checked Then
            rdoFurnished.Enabled = True
            rdoUnfurnished.Enabled = True
            If rdoFurnished.Checked Then
                Label10.Enabled = True
                txtFurnitureHire.Enabled = True
                Label17.Enabled = True
                txtFurnitureCost.Enabled = True
            End If
            Label20.Enabled = False
            ' With this choice the rent field and its label are disabled.
            txtRentGovt.Enabled = False
        End If
    End Sub

    Private Sub rdoAccoHired_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAccoHired.CheckedChanged
        ' The condition tests rdoAccoOther, not the radio whose change fires this handler. When it
        ' is checked, the furnished choices are enabled and Label20 is retitled for lease rental.
        If rdoAccoOther.Checked Then
            rdoFurnished.Enabled = True
            rdoUnfurnished.Enabled = True
            If rdoFurnished.Checked Then
                Label10.Enabled = True
                txtFurnitureHire.Enabled = True
                Label17.Enabled = True
                txtFurnitureCost.Enabled = True
            End If
            Label20.Text = "Actual amount of lease rental paid by the employer"
            Label20.Enabled = True
            txtRentGovt.Enabled = True
        End If
    End Sub

    Private Sub rdoAccoInHotel_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAccoInHotel.CheckedChanged
        ' Like the hired case, this tests rdoAccoOther. Here it disables every furniture control
        ' and retitles Label20 for hotel charges.
        If rdoAccoOther.Checked Then
            rdoFurnished.Enabled = False
            rdoUnfurnished.Enabled = False
            Label10.Enabled = False
            txtFurnitureHire.Enabled = False
            Label17.Enabled = False
            txtFurnitureCost.Enabled = False
            Label20.Text = "Actual charges paid to Hotel by the employer"
            Label20.Enabled = True
            txtRentGovt.Enabled = True
        End If
    End Sub

    Private Sub rdoMotorCar_CheckedChanged(sender As Object, e As EventArgs) Handles rdoMotorCar.CheckedChanged
        rdoOwnEmployer.Enabled = True
        rdoMaintEmployee.Enabled = True
        ' Private purpose enables only the depreciation input. The car-size, driver and months
        ' inputs are enabled only for the other purpose.
        If rdoPrivatePourpose.Checked Then
            rdoBelow16Lit.Enabled = False
            rdoAbove16Lit.Enabled = False
            chkDriverProvided.Enabled = False
            Label24.Enabled = True
            txtDepreciationOnCar.Enabled = True
            txtCarForMonths.Enabled = False
            Label25.Enabled = False
            Label26.Enabled = False
        Else
            rdoBelow16Lit.Enabled = True
            rdoAbove16Lit.Enabled = True
            chkDriverProvided.Enabled = True
            Label24.Enabled = False
            txtDepreciationOnCar.Enabled = False
            txtCarForMonths.Enabled = True
            Label25.Enabled = True
            Label26.Enabled = True
        End If
    End Sub

    Private Sub rdoOwnEmployee_CheckedChanged(sender As Object, e As EventArgs) Handles rdoOwnEmployee.CheckedChanged
        ' Owned and maintained by the employee together is refused: the message appears and
        ' ownership moves to the employer.
        If rdoMaintEmployee.Checked Then
            MsgBox("Vechile Owned and Maintained by Employee, hence not a Perquisite", vbInformation)
            rdoOwnEmployer.Checked = True
        End If
        txtActualMotorExp.Enabled = True
        ' The enabling of Label24 in this block is undone two lines later, so Label24 and the
        ' depreciation box always end up disabled.
        If rdoBothPourpose.Checked Then
            Label24.Enabled = True
            txtActualMotorExp.Enabled = True
            Label25.Enabled = True
            txtCarForMonths.Enabled = True
            Label26.Enabled = True
        End If
        Label24.Enabled = False
        txtDepreciationOnCar.Enabled = False
    End Sub

    Private Sub rdoMaintEmployee_CheckedChanged(sender As Object, e As EventArgs) Handles rdoMaintEmployee.CheckedChanged
        ' This mirrors the ownership check, except that here the maintenance choice is moved to
        ' the employer.
        If rdoOwnEmployee.Checked Then
            MsgBox("Vechile Owned and Maintained by Employee, hence not a Perquisite", vbInformation)
            rdoMaintEmployer.Checked = True
        End If
    End Sub

    Private Sub rdoBothPourpose_CheckedChanged(sender As Object, e As EventArgs) Handles rdoBothPourpose.CheckedChanged
        ' The car-size, driver and months inputs are enabled only when a motor car is selected.
        ' The expense and depreciation boxes are disabled.
        If rdoMotorCar.Checked Then
            rdoBelow16Lit.Enabled = True
            rdoAbove16Lit.Enabled = True
            chkDriverProvided.Enabled = True
            Label24.Enabled = False
            txtActualMotorExp.Enabled = False
            txtDepreciationOnCar.Enabled = False
            txtCarForMonths.Enabled = True
            Label25.Enabled = True
            Label26.Enabled = True
        End If
        ' Actual expenses stay editable for an employee-owned vehicle even when the block above
        ' disabled them.
        If rdoOwnEmployee.Checked Then
            Label18.Enabled = True
            txtActualMotorExp.Enabled = True
        End If
    End Sub

    Private Sub rdoPrivatePourpose_CheckedChanged(sender As Object, e As EventArgs) Handles rdoPrivatePourpose.CheckedChanged
        rdoBelow16Lit.Enabled = False
        rdoAbove16Lit.Enabled = False
        chkDriverProvided.Enabled = False
        Label18.Enabled = True
        txtActualMotorExp.Enabled = True
        ' Depreciation applies only when the employee does not own the vehicle.
        If rdoOwnEmployee.Checked Then
            Label24.Enabled = False
            txtDepreciationOnCar.Enabled = False
        Else
            Label24.Enabled = True
            txtDepreciationOnCar.Enabled = True
        End If
        Label25.Enabled = False
        txtCarForMonths.Enabled = False
        Label26.Enabled = False
    End Sub

    ''' <summary>
    ''' This keeps each label enabled or disabled together with its box and moves focus to the first
    ''' box when checked. The other chk...Check helpers below follow the same pattern.
    ''' </summary>
    Sub chkGasCheck()
        If chkGas.Checked Then
            Label27.Enabled = True
            Label28.Enabled = True
            Label29.Enabled = True
            txtGasAmountPaid.Enabled = True
            txtGasMfgCost.Enabled = True
            txtGasAmtByEmployee.Enabled = True
            txtGasAmountPaid.Focus()
        Else
            Label27.Enabled = False
            Label28.Enabled = False
            Label29.Enabled = False
            txtGasAmountPaid.Enabled = False
            txtGasMfgCost.Enabled = False
            txtGasAmtByEmployee.Enabled = False
        End If
    End Sub

    Private Sub chkGas_CheckedChanged(sender As Object, e As EventArgs) Handles chkGas.CheckedChanged
        chkGasCheck()
    End Sub

    Sub chkFreeEduCheck()
        If chkFreeEdu.Checked Then
            Label30.Enabled = True
            Label31.Enabled = True
            Label32.Enabled = True
            txtEduCost1.Enabled = True
            txtEduCost2.Enabled = True
            txtEduCostByEmployee.Enabled = True
            txtEduCost1.Focus()
        Else
            Label30.Enabled = False
            Label31.Enabled = False
            Label32.Enabled = False
            txtEduCost1.Enabled = False
            txtEduCost2.Enabled = False
            txtEduCostByEmployee.Enabled = False
        End If
    End Sub

    Private Sub chkFreeEdu_CheckedChanged(sender As Object, e As EventArgs) Handles chkFreeEdu.CheckedChanged
        chkFreeEduCheck()
    End Sub

    Sub chkServantsCheck()
        If chkServants.Checked Then
            Label34.Enabled = True
            Label35.Enabled = True
            txtServantSalEmployer.Enabled = True
            txtServantSalEmployee.Enabled = True
            txtServantSalEmployer.Focus()
        Else
            Label34.Enabled = False
            Label35.Enabled = False
            txtServantSalEmployer.Enabled = False
            txtServantSalEmployee.Enabled = False
        End If
    End Sub

    Private Sub chkServants_CheckedChanged(sender As Object, e As EventArgs) Handles chkServants.CheckedChanged
        chkServantsCheck()
    End Sub

    Sub chkMedicalCheck()
        If chkMedicalFacilities.Checked Then
            Label33.Enabled = True
            txtApprovedHospital.Enabled = True
            Label36.Enabled = True
            txtEmployerHospital.Enabled = True
            Label37.Enabled = True
            txtOtherHospital.Enabled = True
            Label38.Enabled = True
            txtMedInsu.Enabled = True
            txtApprovedHospital.Focus()
        Else
            Label33.Enabled = False
            txtApprovedHospital.Enabled = False
            Label36.Enabled = False
            txtEmployerHospital.Enabled = False
            Label37.Enabled = False
            txtOtherHospital.Enabled = False
            Label38.Enabled = False
            txtMedInsu.Enabled = False
        End If
    End Sub

    Private Sub chkMedicalFacilities_CheckedChanged(sender As Object, e As EventArgs) Handles chkMedicalFacilities.CheckedChanged
        chkMedicalCheck()
    End Sub

    Sub chkOtherPerkCheck()
        ' btnEquityShares is set twice in each branch; the second assignment has no further
        ' effect.
        If chkOtherPerk2.Checked Then
            btnEquityShares.Enabled = True
            Label40.Enabled = True
            Label41.Enabled = True
            btnEquityShares.Enabled = True
            txtOtherPerkName.Enabled = True
            txtOtherPerkAmt.Enabled = True
        Else
            btnEquityShares.Enabled = False
            btnEquityShares.Enabled = False
            Label40.Enabled = False
            Label41.Enabled = False
            txtOtherPerkName.Enabled = False
            txtOtherPerkAmt.Enabled = False
        End If
    End Sub

    Private Sub chkOtherPerk2_CheckedChanged(sender As Object, e As EventArgs) Handles chkOtherPerk2.CheckedChanged
        chkOtherPerkCheck()
    End Sub

    Sub chkAssetUseCheck()
        If chkAssetUsePerk.Checked Then
            sprAssetUsePerk.Enabled = True
            ' SetActiveCell takes (row, column), so this selects row 0 at the column index equal
            ' to the non-empty row count.
            sprAssetUsePerk_Sheet1.SetActiveCell(0, sprAssetUsePerk_Sheet1.NonEmptyRowCount)
            sprAssetUsePerk.Focus()
        Else
            sprAssetUsePerk.Enabled = False
        End If
    End Sub

    Private Sub chkAssetUsePerk_CheckedChanged(sender As Object, e As EventArgs) Handles chkAssetUsePerk.CheckedChanged
        chkAssetUseCheck()
    End Sub

    Sub chkAssetPerkCheck()
        If chkAssetPerk.Checked Then
            sprAssetPerk.Enabled = True
            sprAssetPerk_Sheet1.SetActiveCell(0, sprAssetPerk_Sheet1.NonEmptyRowCount)
            sprAssetPerk.Focus()
        Else
            sprAssetPerk.Enabled = False
        End If
    End Sub

    Private Sub chkAssetPerk_CheckedChanged(sender As Object, e As EventArgs) Handles chkAssetPerk.CheckedChanged
        chkAssetPerkCheck()
    End Sub

    Private Sub sprHRA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprHRA.Advance
        ' AdvanceNext is true when the user moves forward past the last cell. One row is appended
        ' at the end, so entry can continue without a fixed grid size. The other Advance handlers
        ' do the same.
        If e.AdvanceNext Then
            sprHRA_Sheet1.Rows.Add(sprHRA_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub btnSaveEquityShares_Click(sender As Object, e As EventArgs) Handles btnSaveEquityShares.Click
        On Error GoTo ModErr
        Dim dtEquity As New DataTable
        Dim dr As DataRow
        Dim i As Int32

        ' Deleting before inserting makes the save a full replacement. Rows removed from the grid
        ' do not stay in the table. Quotes in strAY are doubled for the SQL literal; the two IDs
        ' are numbers.
        StrSql = "Delete from SweatEquityShares where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & intEmpId.ToString & ""
        RunSql(StrSql)

        ' After the delete this Select returns no rows. It supplies the table schema and the
        ' command that UpdateDataSet reuses to write the new rows.
        StrSql = "Select * from SweatEquityShares where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & intEmpId.ToString & ""
        dtEquity = GetTable(StrSql)
        For i = 0 To sprEquityShares_Sheet1.NonEmptyRowCount - 1
            ' Rows with a blank description are skipped, even when their amount cells hold values.
            If sprEquityShares_Sheet1.Cells(i, 0).Text <> "" Then
                dr = dtEquity.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY
                dr("EmployerId") = intEmpId
                dr("ShareDesc") = sprEquityShares_Sheet1.Cells(i, 0).Text
                ' Val turns empty or non-numeric cells into 0, so each numeric column is stored as
                ' a number.
                dr("NoOfShares") = Val(sprEquityShares_Sheet1.Cells(i, 1).Value)
                dr("FairMarketValue") = Val(sprEquityShares_Sheet1.Cells(i, 2).Value)
                dr("AmtRecovered") = Val(sprEquityShares_Sheet1.Cells(i, 3).Value)
                dr("PerkValue") = Val(sprEquityShares_Sheet1.Cells(i, 4).Value)
                dr("TotalPerkValue") = Val(sprEquityShares_Sheet1.Cells(i, 5).Value)
                dtEquity.Rows.Add(dr)
            End If
        Next
        UpdateDataSet(StrSql, dtEquity)
        ' The equity-share group is hidden only after a successful update, because an error jumps
        ' past this line.
        grbEquityShares.Visible = False
ExitPath:
        Exit Sub
ModErr:
        LogError("frmSalary - btnSaveEquityShares_Click")
        ReportErrors()
        Resume ExitPath
    End Sub

    Private Sub sprEquityShares_Advance(sender As Object, e As AdvanceEventArgs) Handles sprEquityShares.Advance
        If e.AdvanceNext Then
            sprEquityShares_Sheet1.Rows.Add(sprEquityShares_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprEquityShares_Change(sender As Object, e As ChangeEventArgs) Handles sprEquityShares.Change
        Dim i As Int32
        ' The total is rebuilt from column 5 on each change. Column 5 is used as entered and not
        ' recomputed from the other columns.
        txtTotalPerk.Text = 0
        For i = 0 To sprEquityShares_Sheet1.NonEmptyRowCount - 1
            txtTotalPerk.Text = Val(txtTotalPerk.Text) + Val(sprEquityShares_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    Private Sub sprAssetUsePerk_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAssetUsePerk.Advance
        If e.AdvanceNext Then
            sprAssetUsePerk_Sheet1.Rows.Add(sprAssetUsePerk_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprAssetPerk_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAssetPerk.Advance
        If e.AdvanceNext Then
            sprAssetPerk_Sheet1.Rows.Add(sprAssetPerk_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprAllow10_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAllow10.Advance
        If e.AdvanceNext Then
            sprAllow10_Sheet1.Rows.Add(sprAllow10_Sheet1.RowCount, 1)
        End If
    End Sub


End Class
