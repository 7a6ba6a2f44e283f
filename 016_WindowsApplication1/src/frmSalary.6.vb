' Loads one employer's stored salary record for the current assessee and assessment year into the
' salary form's grids and input controls. LoadSalaryData runs six queries in a fixed sequence
' through Connect.GetTable. Each query is filtered by the form's intAssesseeNo, strAY and the
' employer id passed in, and all of them reuse the shared StrSql field and one local DataTable
' variable. Allowance rows fill sprAllowance and build running totals in the summary text boxes.
' HRA, asset-use, asset-transfer and sweat-equity rows fill their own grids, and the single
' SalPerk row sets the many perk, pension, gratuity and VRS controls. Any runtime error sends
' control to one handler that logs the error, reports it and leaves the method, so controls filled
' before the failure keep their new values.
Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form for the employer whose id is intEmpId and returns nothing; intAssesseeNo and
    ''' strAY must already hold the current assessee and year, because every query's WHERE clause is
    ''' built from them.
    ''' </summary>
    Private Sub LoadSalaryData(ByVal intEmpId As Integer)
        ' Populate the salary details based on specific Employer
        On Error GoTo ErrHandler

        ' The totals are zeroed first because the allowance loop adds each row onto the current
        ' text via Val; without this reset, loading a second employer would add onto the first
        ' employer's totals. Assigning 0 to Text stores the string "0".
        txtTotalSalary.Text = 0
        txtBasic.Text = 0
        txtTotalExempt.Text = 0
        txtProfTax.Text = 0
        txtMonthlyTotal.Text = 0

        ' Numeric keys are concatenated unquoted and the assessment year is wrapped in single
        ' quotes, so the query text depends on strAY being a plain string value.
        StrSql = "Select * from SalBasicAllowances where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and EmployerId=" & intEmpId.ToString & ""
        Dim tmpTable As DataTable
        tmpTable = Connect.GetTable(StrSql)
        Dim curRow As Integer
        Dim cbt As FarPoint.Win.Spread.CellType.CheckBoxCellType
        ' Table row curRow is written to grid row curRow one-to-one, so the grid must have at
        ' least as many rows as the table before each write.
        For curRow = 0 To tmpTable.Rows.Count - 1
            ' Grows the sheet one row per pass while the data would reach its last row, inserting
            ' before the last row so the existing bottom row stays at the bottom; for example, a
            ' 3-row sheet and 5 data rows give inserts on the first three passes, ending with 6
            ' rows.
            If tmpTable.Rows.Count - 1 >= sprAllowance_Sheet1.RowCount - 1 Then
                sprAllowance_Sheet1.AddRows(sprAllowance_Sheet1.RowCount - 1, 1)
            End If

            ' A local declared inside a VB loop keeps its value from the previous iteration, so
            ' the explicit reset on the next line is what stops one row's match from carrying into
            ' the next row.
            Dim blFound As Boolean
            blFound = False
            ' A row counts as a known item when any entry of strSalItemList contains the
            ' SalDetails text as a substring; the first match ends the search. Known items get a
            ' locked combo cell, and any other name leaves the cell editable so custom text can be
            ' kept.
            For Each s As String In strSalItemList
                If s.Contains(tmpTable.Rows(curRow).Item("SalDetails").ToString) Then
                    ' The cast requires column 0 to already carry a ComboBoxCellType; any other
                    ' cell type throws here and sends control to ErrHandler.
                    CType(sprAllowance_Sheet1.Cells(curRow, 0).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Editable = False
                    blFound = True
                    Exit For
                End If
            Next
            If blFound = False Then
                CType(sprAllowance_Sheet1.Cells(curRow, 0).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Editable = True
            End If
            sprAllowance_Sheet1.Cells(curRow, 0).Text = tmpTable.Rows(curRow).Item("SalDetails").ToString

            ' A new checkbox type is built for each row, so a caption set for one allowance never
            ' appears on another row; names not listed below get a checkbox with no caption.
            cbt = New FarPoint.Win.Spread.CellType.CheckBoxCellType
            ' Add Captions for Salary Allowance Exemption cases
            If tmpTable.Rows(curRow).Item("SalDetails").ToString = "Dearness Allowance" Then
                cbt.Caption = "Forms Part of Salary"
            ElseIf tmpTable.Rows(curRow).Item("SalDetails").ToString = "Conveyance Allowance" Then
                cbt.Caption = "Blind or Disable with lower extremities"
            ElseIf tmpTable.Rows(curRow).Item("SalDetails").ToString = "Commission" Then
                cbt.Caption = "Based on Fixed % of Turnover"
            ElseIf tmpTable.Rows(curRow).Item("SalDetails").ToString = "Employer's Contribution to Pension Scheme" Then
                cbt.Caption = "Central Government Employee"
            ElseIf tmpTable.Rows(curRow).Item("SalDetails").ToString = "Entertainment Allowance" Then
                cbt.Caption = "Government Employee"
            ElseIf tmpTable.Rows(curRow).Item("SalDetails").ToString = "Highly Active Field Area Allowance" Then
                cbt.Caption = "Altitude above 15,000 feet"
            ElseIf tmpTable.Rows(curRow).Item("SalDetails").ToString = "Other (Specify)" Then
                cbt.Caption = "Wholly Taxable"
            ElseIf tmpTable.Rows(curRow).Item("SalDetails").ToString = "Dearness Pay" Then
                cbt.Caption = "Forms Part of Salary"
            ElseIf tmpTable.Rows(curRow).Item("SalDetails").ToString = "House Rent Allowance" Then
                ' The HRA row is the only allowance that also enables grbHRA. Nothing in this
                ' method disables the group again, so it stays enabled for later employers once
                ' any HRA row has been loaded.
                cbt.Caption = "Rented House"
                grbHRA.Enabled = True
            End If

            ' Columns 1 to 5 show Months, SalAmount, SalTotal, Exempt and NetSalary as stored
            ' text, and the running totals below read these cells back.
            sprAllowance_Sheet1.Cells(curRow, 1).Text = tmpTable.Rows(curRow).Item("Months").ToString
            sprAllowance_Sheet1.Cells(curRow, 2).Text = tmpTable.Rows(curRow).Item("SalAmount").ToString
            sprAllowance_Sheet1.Cells(curRow, 3).Text = tmpTable.Rows(curRow).Item("SalTotal").ToString
            sprAllowance_Sheet1.Cells(curRow, 4).Text = tmpTable.Rows(curRow).Item("Exempt").ToString
            sprAllowance_Sheet1.Cells(curRow, 5).Text = tmpTable.Rows(curRow).Item("NetSalary").ToString
            ' Only a trimmed Remark of exactly "True" or "False" turns column 6 into the captioned
            ' checkbox and sets its value. Any other remark, including an empty one from a null
            ' field, is shown as plain text, and that row's checkbox type goes unused.
            If tmpTable.Rows(curRow).Item("Remark").ToString.Trim = "True" Or tmpTable.Rows(curRow).Item("Remark").ToString.Trim = "False" Then
                sprAllowance_Sheet1.Cells(curRow, 6).CellType = cbt
                If tmpTable.Rows(curRow).Item("Remark").ToString = "True" Then
                    sprAllowance_Sheet1.Cells(curRow, 6).Value = True
                Else
                    sprAllowance_Sheet1.Cells(curRow, 6).Value = False
                End If
            Else
                sprAllowance_Sheet1.Cells(curRow, 6).Text = tmpTable.Rows(curRow).Item("Remark").ToString
            End If

            ' Running totals use Val, which reads the leading number and gives 0 for empty or
            ' non-numeric text; for example, monthly amounts 10000 and 2500 in column 2 leave
            ' txtMonthlyTotal at 12500. Column 3 feeds txtBasic and column 5 feeds txtTotalSalary.
            txtMonthlyTotal.Text = Val(txtMonthlyTotal.Text) + Val(sprAllowance_Sheet1.Cells(curRow, 2).Value)
            txtBasic.Text = Val(txtBasic.Text) + Val(sprAllowance_Sheet1.Cells(curRow, 3).Value)
            txtTotalExempt.Text = Val(txtTotalExempt.Text) + sprAllowance_Sheet1.Cells(curRow, 4).Value
            txtTotalSalary.Text = Val(txtTotalSalary.Text) + Val(sprAllowance_Sheet1.Cells(curRow, 5).Value)
        Next

        ' The HRA section reuses the same variable. After GetTable, tmpTable holds only the HRA
        ' rows, whose eight columns are copied as text into grid columns 0 to 7 in order. The HRA
        ' grid gets no totals here.
        StrSql = "Select * from SalHRA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and EmployerId=" & intEmpId.ToString & ""
        tmpTable.Clear()
        tmpTable = New DataTable
        tmpTable = Connect.GetTable(StrSql)
        ' The sheet-growth check here compares the full row count, unlike the allowance loop. For
        ' example, 4 data rows against a 5-row sheet add one row on the first pass, giving 6 rows.
        For curRow = 0 To tmpTable.Rows.Count - 1
            If tmpTable.Rows.Count >= sprHRA_Sheet1.RowCount - 1 Then
                sprHRA_Sheet1.AddRows(sprHRA_Sheet1.RowCount - 1, 1)
            End If

            sprHRA_Sheet1.Cells(curRow, 0).Text = tmpTable.Rows(curRow).Item("NoMonth").ToString
            sprHRA_Sheet1.Cells(curRow, 1).Text = tmpTable.Rows(curRow).Item("HRAReceived").ToString
            sprHRA_Sheet1.Cells(curRow, 2).Text = tmpTable.Rows(curRow).Item("SalaryRecived").ToString
            sprHRA_Sheet1.Cells(curRow, 3).Text = tmpTable.Rows(curRow).Item("RentPaid").ToString
            sprHRA_Sheet1.Cells(curRow, 4).Text = tmpTable.Rows(curRow).Item("HARPerMonth").ToString
            sprHRA_Sheet1.Cells(curRow, 5).Text = tmpTable.Rows(curRow).Item("Salary").ToString
            sprHRA_Sheet1.Cells(curRow, 6).Text = tmpTable.Rows(curRow).Item("ExcessOfRent").ToString
            sprHRA_Sheet1.Cells(curRow, 7).Text = tmpTable.Rows(curRow).Item("HRAExemption").ToString
        Next

        ' Asset-use perk rows are copied into five grid columns, assigned through Value rather
        ' than Text but still as strings produced by ToString.
        StrSql = "Select * from SalAssetUsePerk where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and EmployerId=" & intEmpId.ToString & ""
        tmpTable.Clear()
        tmpTable = New DataTable
        tmpTable = Connect.GetTable(StrSql)
        For curRow = 0 To tmpTable.Rows.Count - 1
            If tmpTable.Rows.Count >= sprAssetUsePerk_Sheet1.RowCount - 1 Then
                sprAssetUsePerk_Sheet1.AddRows(sprAssetUsePerk_Sheet1.RowCount - 1, 1)
            End If

            sprAssetUsePerk_Sheet1.Cells(curRow, 0).Value = tmpTable.Rows(curRow).Item("AssetName").ToString
            sprAssetUsePerk_Sheet1.Cells(curRow, 1).Value = tmpTable.Rows(curRow).Item("CostToEmployer").ToString
            sprAssetUsePerk_Sheet1.Cells(curRow, 2).Value = tmpTable.Rows(curRow).Item("UsedForMonth").ToString
            sprAssetUsePerk_Sheet1.Cells(curRow, 3).Value = tmpTable.Rows(curRow).Item("HireCharges").ToString
            sprAssetUsePerk_Sheet1.Cells(curRow, 4).Value = tmpTable.Rows(curRow).Item("PaidByEmp").ToString
        Next

        ' Asset-transfer perk rows fill seven columns: the first three through Text and the
        ' depreciation, recovery and taxable-perk figures through Value, all as strings.
        StrSql = "Select * from SalAssetTranPerk where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and EmployerId=" & intEmpId.ToString & ""
        tmpTable.Clear()
        tmpTable = New DataTable
        tmpTable = Connect.GetTable(StrSql)
        For curRow = 0 To tmpTable.Rows.Count - 1
            If tmpTable.Rows.Count >= sprAssetPerk_Sheet1.RowCount - 1 Then
                sprAssetPerk_Sheet1.AddRows(sprAssetPerk_Sheet1.RowCount - 1, 1)
            End If

            sprAssetPerk_Sheet1.Cells(curRow, 0).Text = tmpTable.Rows(curRow).Item("AssetType").ToString
            sprAssetPerk_Sheet1.Cells(curRow, 1).Text = tmpTable.Rows(curRow).Item("CostToEmployer").ToString
            sprAssetPerk_Sheet1.Cells(curRow, 2).Text = tmpTable.Rows(curRow).Item("UsedForYear").ToString
            sprAssetPerk_Sheet1.Cells(curRow, 3).Value = tmpTable.Rows(curRow).Item("NormalWear").ToString
            sprAssetPerk_Sheet1.Cells(curRow, 4).Value = tmpTable.Rows(curRow).Item("WrittenDownValue").ToString
            sprAssetPerk_Sheet1.Cells(curRow, 5).Value = tmpTable.Rows(curRow).Item("RecoveredAmount").ToString
            sprAssetPerk_Sheet1.Cells(curRow, 6).Value = tmpTable.Rows(curRow).Item("TaxablePerk").ToString
        Next

        ' SalPerk holds a single row per assessee, year and employer, and only row 0 is read. When
        ' no row exists, none of the controls below are touched, so they keep whatever they showed
        ' before, while txtProfTax stays at the 0 set at the top.
        StrSql = "select * from SalPerk  where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and EmployerId=" & intEmpId.ToString & ""
        tmpTable.Clear()
        tmpTable = New DataTable
        tmpTable = Connect.GetTable(StrSql)
        If tmpTable.Rows.Count > 0 Then
            txtPenUncommuted.Text = tmpTable.Rows(0).Item("MonthlyPension").ToString
            txtPenCommutedGovt.Text = tmpTable.Rows(0).Item("PensionGovt").ToString
            txtPenCommutedNGovt.Text = tmpTable.Rows(0).Item("PenCommutedNGovt").ToString
            txtPenGratuity.Text = tmpTable.Rows(0).Item("PensionGratuity").ToString
            txtPenExempt.Text = tmpTable.Rows(0).Item("PenExempt").ToString
            txtPenTotal.Text = tmpTable.Rows(0).Item("PensionAmt").ToString

            ' The city population is loaded in both branches, so only the accommodation checkbox
            ' depends on this flag.
            If tmpTable.Rows(0).Item("AccomodationPerk") = "True" Then
                cboPopulation.Text = tmpTable.Rows(0).Item("CityPopulation").ToString
                chkAccomodation.Checked = True
            Else
                chkAccomodation.Checked = False
                cboPopulation.Text = tmpTable.Rows(0).Item("CityPopulation").ToString
            End If

            ' Flags stored as text map to controls by an exact match with "True"; any other text,
            ' including the empty string from a null field, unchecks the control. Within one
            ' container, checking a radio button unchecks its siblings, so if two flags are both
            ' "True", the one set later stays checked.
            If tmpTable.Rows(0).Item("AccoGovtEmp").ToString = "True" Then
                rdoAccoGovtEmp.Checked = True
            Else
                rdoAccoGovtEmp.Checked = False
            End If
            If tmpTable.Rows(0).Item("AccoOther").ToString = "True" Then
                rdoAccoOther.Checked = True
            Else
                rdoAccoOther.Checked = False
            End If

            If tmpTable.Rows(0).Item("AccoEmpRemoteArea").ToString = "True" Then
                rdooptAccoEmpRemoteArea.Checked = True
            Else
                rdooptAccoEmpRemoteArea.Checked = False
            End If

            ' The same radio-group rule applies to owned, hired and hotel accommodation: the
            ' assignment order decides which button stays checked when the stored data has more
            ' than one set.
            If tmpTable.Rows(0).Item("AccoOwned").ToString = "True" Then
                rdoAccoOwned.Checked = True
            Else
                rdoAccoOwned.Checked = False
            End If
            If tmpTable.Rows(0).Item("AccoHired").ToString = "True" Then
                rdoAccoHired.Checked = True
            Else
                rdoAccoHired.Checked = False
            End If
            If tmpTable.Rows(0).Item("AccoInHotel").ToString = "True" Then
                rdoAccoInHotel.Checked = True
            Else
                rdoAccoInHotel.Checked = False
            End If
            If tmpTable.Rows(0).Item("Unfurnished").ToString = "True" Then
                rdoFurnished.Checked = True
            Else
                rdoFurnished.Checked = False
            End If

            If tmpTable.Rows(0).Item("Furnished").ToString = "True" Then
                rdoUnfurnished.Checked = True
            Else
                rdoUnfurnished.Checked = False
            End If
            ' Furniture and rent amounts are shown as stored text without numeric conversion, so a
            ' null field shows as an empty box rather than 0.
            txtFurnitureHire.Text = tmpTable.Rows(0).Item("FurnitureHire").ToString
            txtFurnitureCost.Text = tmpTable.Rows(0).Item("FurnitureCost").ToString
            txtRentGovt.Text = tmpTable.Rows(0).Item("RentGovt").ToString
            txtRentFreeAccoM.Text = tmpTable.Rows(0).Item("RentFreeAccoM").ToString
            txtRentChargedbyEyer.Text = tmpTable.Rows(0).Item("RentChargedbyEyer").ToString

            ' The motor car perk checkbox is set separately from the vehicle-type, ownership,
            ' maintenance, purpose and engine-size radio buttons that follow. Each pair is loaded
            ' in its stored order, so the later "True" wins within a shared container.
            If tmpTable.Rows(0).Item("MotorCarPerk").ToString = "True" Then
                chkMotorCar.Checked = True
            Else
                chkMotorCar.Checked = False
            End If
            If tmpTable.Rows(0).Item("MotorCar").ToString = "True" Then
                rdoMotorCar.Checked = True
            Else
                rdoMotorCar.Checked = False
            End If
            If tmpTable.Rows(0).Item("MotorCycle").ToString = "True" Then
                rdoMotorCycle.Checked = True
            Else
                rdoMotorCycle.Checked = False
            End If
            If tmpTable.Rows(0).Item("OwnEmployer").ToString = "True" Then
                rdoOwnEmployer.Checked = True
            Else
                rdoOwnEmployer.Checked = False
            End If
            If tmpTable.Rows(0).Item("OwnEmployee").ToString = "True" Then
                rdoOwnEmployee.Checked = True
            Else
                rdoOwnEmployee.Checked = False
            End If
            If tmpTable.Rows(0).Item("MaintEmployer").ToString = "True" Then
                rdoMaintEmployer.Checked = True
            Else
                rdoMaintEmployer.Checked = False
            End If
            If tmpTable.Rows(0).Item("MaintEmployee").ToString = "True" Then
                rdoMaintEmployee.Checked = True
            Else
                rdoMaintEmployee.Checked = False
            End If
            If tmpTable.Rows(0).Item("BothPourpose").ToString = "True" Then
                rdoBothPourpose.Checked = True
            Else
                rdoBothPourpose.Checked = False
            End If
            If tmpTable.Rows(0).Item("PrivatePourpose").ToString = "True" Then
                rdoPrivatePourpose.Checked = True
            Else
                rdoPrivatePourpose.Checked = False
            End If
            If tmpTable.Rows(0).Item("Below16Lit").ToString = "True" Then
                rdoBelow16Lit.Checked = True
            Else
                rdoBelow16Lit.Checked = False
            End If
            If tmpTable.Rows(0).Item("Above16Lit") = "True" Then
                rdoAbove16Lit.Checked = True
            Else
                rdoAbove16Lit.Checked = False
            End If
            ' The driver flag is matched against "1", not "True", so this field follows a
            ' different stored convention from the neighbouring perk flags; a stored "True" here
            ' leaves the box unchecked.
            If tmpTable.Rows(0).Item("DriverProvided").ToString = "1" Then
                chkDriverProvided.Checked = True
            Else
                chkDriverProvided.Checked = False
            End If
            ' Running-cost, depreciation and month-count values for the car are copied as text for
            ' the user to see and edit.
            txtActualMotorExp.Text = tmpTable.Rows(0).Item("ActualMotorExp").ToString
            txtDepreciationOnCar.Text = tmpTable.Rows(0).Item("DepreciationOnCar").ToString
            txtCarForMonths.Text = tmpTable.Rows(0).Item("CarForMonths").ToString

            ' Each perk section below follows one pattern: a checkbox from a "True" flag, then its
            ' amount boxes copied as stored text.
            If tmpTable.Rows(0).Item("GasPerk").ToString = "True" Then
                chkGas.Checked = True
            Else
                chkGas.Checked = False
            End If
            txtGasAmountPaid.Text = tmpTable.Rows(0).Item("GasAmountPaid").ToString
            txtGasMfgCost.Text = tmpTable.Rows(0).Item("GasMfgCost").ToString
            txtGasAmtByEmployee.Text = tmpTable.Rows(0).Item("GasAmtByEmployee").ToString

            If tmpTable.Rows(0).Item("FreeEduPerk").ToString = "True" Then
                chkFreeEdu.Checked = True
            Else
                chkFreeEdu.Checked = False
            End If
            txtEduCost1.Text = tmpTable.Rows(0).Item("EduCost1").ToString
            txtEduCost2.Text = tmpTable.Rows(0).Item("EduCost2").ToString
            txtEduCostByEmployee.Text = tmpTable.Rows(0).Item("EduCostByEmployee").ToString

            If tmpTable.Rows(0).Item("AssetUsePerk").ToString = "True" Then
                chkAssetUsePerk.Checked = True
            Else
                chkAssetUsePerk.Checked = False
            End If

            If tmpTable.Rows(0).Item("ServantsPerk").ToString = "True" Then
                chkServants.Checked = True
            Else
                chkServants.Checked = False
            End If
            txtServantSalEmployer.Text = tmpTable.Rows(0).Item("ServantSalEmployer").ToString
            txtServantSalEmployee.Text = tmpTable.Rows(0).Item("ServantSalEmployee").ToString

            If tmpTable.Rows(0).Item("MedicalFacilities").ToString = "True" Then
                chkMedicalFacilities.Checked = True
            Else
                chkMedicalFacilities.Checked = False
            End If
            txtApprovedHospital.Text = tmpTable.Rows(0).Item("ApprovedHospital").ToString
            txtEmployerHospital.Text = tmpTable.Rows(0).Item("EmployerHospital").ToString
            txtOtherHospital.Text = tmpTable.Rows(0).Item("OtherHospital").ToString
            txtMedInsu.Text = tmpTable.Rows(0).Item("MedInsu").ToString

            If tmpTable.Rows(0).Item("MovableAssets").ToString = "True" Then
                chkAssetPerk.Checked = True
            Else
                chkAssetPerk.Checked = False
            End If

            ' Arrears and, later, Compensation use the "1" convention like DriverProvided; other
            ' values, including "True", leave the box unchecked.
            If tmpTable.Rows(0).Item("Arrears") = "1" Then
                chkArrears.Checked = True
            Else
                chkArrears.Checked = False
            End If

            If tmpTable.Rows(0).Item("GiftPerk").ToString = "True" Then
                chkGiftPerk.Checked = True
            Else
                chkGiftPerk.Checked = False
            End If

            If tmpTable.Rows(0).Item("Compensation").ToString = "1" Then
                chkCompensation.Checked = True
            Else
                chkCompensation.Checked = False
            End If

            txtGiftPerkAmt.Text = tmpTable.Rows(0).Item("GiftPerkAmt").ToString
            If tmpTable.Rows(0).Item("OtherPerk").ToString = "True" Then
                chkOtherPerk2.Checked = True
            Else
                chkOtherPerk2.Checked = False
            End If
            ' Only the superannuation figures pass through Val, so a blank or null contribution
            ' shows as 0 instead of an empty box.
            txtSuperEmployerContribution.Text = Val(tmpTable.Rows(0).Item("ContributionPerkAmt").ToString)
            txtSuperEmployeeContribution.Text = Val(tmpTable.Rows(0).Item("EmpSuperAnnuation").ToString)
            txtOtherPerkName.Text = tmpTable.Rows(0).Item("OtherPerkName").ToString
            txtOtherPerkAmt.Text = tmpTable.Rows(0).Item("OtherPerkAmt").ToString

            ' Leave encashment has a checkbox plus a government/non-government radio pair, then
            ' the retirement leave-salary inputs as text.
            If tmpTable.Rows(0).Item("LeaveSalEncash").ToString = "True" Then
                chkLeaveSalEncash.Checked = True
            Else
                chkLeaveSalEncash.Checked = False
            End If
            If tmpTable.Rows(0).Item("LeaveSalNonGovt").ToString = "True" Then
                rdoLeaveSalNonGovt.Checked = True
            Else
                rdoLeaveSalNonGovt.Checked = False
            End If
            If tmpTable.Rows(0).Item("LeaveSalGovt").ToString = "True" Then
                rdoLeaveSalGovt.Checked = True
            Else
                rdoLeaveSalGovt.Checked = False
            End If
            txtRetireLeaveSal.Text = tmpTable.Rows(0).Item("RetireLeaveSal").ToString
            txtSalFor10MBefRet1.Text = tmpTable.Rows(0).Item("SalFor10MBefRet1").ToString
            txtServiceRend.Text = tmpTable.Rows(0).Item("ServiceRend").ToString
            txtLeaveAvailed.Text = tmpTable.Rows(0).Item("LeaveAvailed").ToString

            If tmpTable.Rows(0).Item("InLieuOfSalary").ToString = "True" Then
                chkProfitInLieuOfSalary.Checked = True
            Else
                chkProfitInLieuOfSalary.Checked = False
            End If

            txtProfitInLieuOfSalary.Text = tmpTable.Rows(0).Item("ProfitInLieuOfSalary").ToString
            txtProfitInLieuOfSalaryAmt.Text = tmpTable.Rows(0).Item("ProfitInLieuOfSalaryAmt").ToString

            ' Gratuity uses the same pattern, with three radio buttons for the employee category;
            ' if more than one flag is "True", the last one assigned stays checked.
            If tmpTable.Rows(0).Item("Gratuity").ToString = "True" Then
                chkGratuity.Checked = True
            Else
                chkGratuity.Checked = False
            End If
            If tmpTable.Rows(0).Item("GratuityGA1972").ToString = "True" Then
                rdoGratuityGA1972.Checked = True
            Else
                rdoGratuityGA1972.Checked = False
            End If
            If tmpTable.Rows(0).Item("GratuityGovt").ToString = "True" Then
                rdoGratuityGovt.Checked = True
            Else
                rdoGratuityGovt.Checked = False
            End If
            If tmpTable.Rows(0).Item("GratuityOtherEmp").ToString = "True" Then
                rdoGratuityOtherEmp.Checked = True
            Else
                rdoGratuityOtherEmp.Checked = False
            End If
            txtGratuityRec.Text = tmpTable.Rows(0).Item("GratuityRec").ToString
            txtLeaveDaysPerYear.Text = tmpTable.Rows(0).Item("LeaveDaysPerYear").ToString
            txtSalDrawnBefore.Text = tmpTable.Rows(0).Item("SalDrawnBefore").ToString
            txtPeriodServiceY.Text = tmpTable.Rows(0).Item("PeriodServiceY").ToString
            txtPeriodServiceM.Text = tmpTable.Rows(0).Item("PeriodServiceM").ToString

            ' The voluntary retirement amount, years of service, age, remaining months and last
            ' salary are copied as stored text.
            If tmpTable.Rows(0).Item("VRS").ToString = "True" Then
                chkVRS.Checked = True
            Else
                chkVRS.Checked = False
            End If
            txtVRSAmt.Text = tmpTable.Rows(0).Item("VRSAmt").ToString
            txtVRSCompletedYrsOfSrv.Text = tmpTable.Rows(0).Item("VRSCompletedYrsOfSrv").ToString
            txtVRSAge.Text = tmpTable.Rows(0).Item("VRSAge").ToString
            txtVRSBalMonOfSrv.Text = tmpTable.Rows(0).Item("VRSBalMonOfSrv").ToString
            txtVRSLastSalary.Text = tmpTable.Rows(0).Item("VRSLastSalary").ToString

            ' Professional tax is converted with Val, so a null or non-numeric PT shows as 0 and
            ' replaces the reset value set at the top only when a SalPerk row exists.
            txtProfTax.Text = Val(tmpTable.Rows(0).Item("PT").ToString)
        End If

        ' Reset before the equity loop, which accumulates onto this box through Val in the same
        ' way as the allowance totals.
        txtTotalPerk.Text = 0
        ' Sweat-equity rows for the same key fill five grid columns as text.
        StrSql = "Select * from SweatEquityShares where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and EmployerId=" & intEmpId.ToString & ""
        tmpTable.Clear()
        tmpTable = New DataTable
        tmpTable = Connect.GetTable(StrSql)
        For curRow = 0 To tmpTable.Rows.Count - 1
            If tmpTable.Rows.Count >= sprEquityShares_Sheet1.RowCount - 1 Then
                sprEquityShares_Sheet1.AddRows(sprEquityShares_Sheet1.RowCount - 1, 1)
            End If

            sprEquityShares_Sheet1.Cells(curRow, 0).Text = tmpTable.Rows(curRow).Item("ShareDesc").ToString
            sprEquityShares_Sheet1.Cells(curRow, 1).Text = tmpTable.Rows(curRow).Item("NoOfShares").ToString
            sprEquityShares_Sheet1.Cells(curRow, 2).Text = tmpTable.Rows(curRow).Item("FairMarketValue").ToString
            sprEquityShares_Sheet1.Cells(curRow, 3).Text = tmpTable.Rows(curRow).Item("AmtRecovered").ToString
            sprEquityShares_Sheet1.Cells(curRow, 4).Text = tmpTable.Rows(curRow).Item("PerkValue").ToString
            txtTotalPerk.Text = Val(txtTotalPerk.Text) + Val(sprEquityShares_Sheet1.Cells(curRow, 5).Value)
        Next
        ' Releases the last table read; earlier tables were cleared and replaced before each new
        ' query.
        tmpTable.Dispose()

' Normal completion falls through to here and leaves without running the handler below it.
ExitHere:
        Exit Sub
ErrHandler:
        ' The log entry is labelled with the form and method name, then the error is reported.
        ' Resume ExitHere clears the error state and exits, so a failed load never reaches the
        ' caller as an exception.
        Call ClsError.LogError("frmSalary - LoadSalaryData()")
        Call ClsError.ReportErrors()
        Resume ExitHere
    End Sub

End Class
