' Loads one assessee's saved return data for the selected assessment year from the database into
' the form's salary, house-property and other-sources grids and text boxes. Salary comes from the
' Form 16 tables (SalaryForm16, Sal_17desc, SalAllow10) when any Form 16 row exists, and otherwise
' from SalMain with SalBasicAllowances. Control then moves through house properties, co-owners,
' tenants, other-source income, common expenses, minor and relative income, special-rate totals
' and the dividend and lottery accrual periods. The code reads form-level state (intAssesseeNo,
' strAY, strFY, strsql, dtTaxDetails) and the GetTable and Getsqlvalue helpers. After each block
' is filled, the matching *_Change handlers and HPCalculation are called directly so dependent
' totals recompute, and many text boxes are added to rather than overwritten, so whatever they
' already hold becomes part of the totals.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills everything in a fixed order. The salary grids must be complete before sprSalary_Change
    ''' runs, and the other-sources accumulators must be complete before the special-rate and
    ''' accrual grids are built from them. The 17(1), 17(2) and 17(3) grids each list every
    ''' employer's items one after another, with the employer number in column 0.
    ''' </summary>
    Private Sub FillScheduleSalary_HP_OS()
        Dim strBalDistance, strCRA As String
        Dim Salary As Double
        Dim intSal171, intSal172, intSal173 As Short
        Dim intCount, intIndex, intBuilCount As Short
        ' These row counters are zeroed once for the whole method, not per employer, so the second
        ' employer's allowance rows follow the first employer's rows in the same grid.
        intSal171 = 0
        intSal172 = 0
        intSal173 = 0
        ' When this query returns any row, the Form 16 branch is used and SalMain is not read at
        ' all.
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtSal16 As DataTable = GetTable(strsql)
        If dtSal16.Rows.Count > 0 Then
            ' Sal_17desc is loaded once and then filtered in memory for each employer with
            ' DataTable.Select, so there is one query for it instead of one per employer.
            strsql = "Select * from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Dim dtSal17 As DataTable = GetTable(strsql)
            For intCount = 0 To dtSal16.Rows.Count - 1
                ' The grid grows by one row whenever the write index reaches its last row, which
                ' keeps one spare blank row at the bottom. For example, with RowCount 3, writing
                ' index 2 first raises RowCount to 4.
                If intCount >= sprSalary_Sheet1.RowCount - 1 Then
                    sprSalary_Sheet1.RowCount += 1
                End If
                sprSalary_Sheet1.Cells(intCount, 0).Text = dtSal16.Rows(intCount).Item("EmployerName").ToString
                strsql = "Select * FROM EmployerDetails WHERE EmpId='" & dtSal16.Rows(intCount).Item("EmployerId").ToString & "'"
                Dim dtEmp As DataTable = GetTable(strsql)
                ' When no EmployerDetails row matches, the TAN and address columns for this
                ' employer keep whatever they held before.
                If dtEmp.Rows.Count > 0 Then
                    sprSalary_Sheet1.Cells(intCount, 1).Text = dtEmp.Rows(0).Item("TAN").ToString
                    sprSalary_Sheet1.Cells(intCount, 10).Text = dtEmp.Rows(0).Item("EmpAddress").ToString
                    sprSalary_Sheet1.Cells(intCount, 11).Text = dtEmp.Rows(0).Item("EmpCity").ToString
                    sprSalary_Sheet1.Cells(intCount, 12).Text = dtEmp.Rows(0).Item("EmpState").ToString
                    sprSalary_Sheet1.Cells(intCount, 13).Text = dtEmp.Rows(0).Item("PIN").ToString
                End If
                Dim dtr() As DataRow
                ' Employers are matched by position. The zero-based Form 16 row intCount pairs
                ' with the Sal_17desc rows whose EmployerId equals intCount + 1, so the order in
                ' which SalaryForm16 rows come back decides which allowance rows attach to which
                ' employer.
                dtr = dtSal17.Select("SalType='17(1)' and  EmployerId=" & (intCount + 1).ToString)
                For Each dr In dtr
                    If intSal171 >= sprsal171_Sheet1.RowCount - 1 Then
                        sprsal171_Sheet1.RowCount += 1
                    End If
                    ' Column 0 holds the 1-based employer position, the same number used in the
                    ' filter above.
                    sprsal171_Sheet1.Cells(intSal171, 0).Text = intCount + 1
                    sprsal171_Sheet1.Cells(intSal171, 1).Text = dr("AllowDesc").ToString
                    ' The text is written first and then read back. If the cell reads back empty
                    ' although the source description is not empty, column 1 is set to the code
                    ' "OTH" and the description is kept as free text in column 3. Otherwise column
                    ' 3 is left untouched.
                    If sprsal171_Sheet1.Cells(intSal171, 1).Text = "" And dr("AllowDesc").ToString <> "" Then
                        sprsal171_Sheet1.Cells(intSal171, 1).Value = "OTH"
                        sprsal171_Sheet1.Cells(intSal171, 3).Text = dr("AllowDesc").ToString
                    End If
                    sprsal171_Sheet1.Cells(intSal171, 2).Text = dr("AllowAmount").ToString
                    intSal171 += 1
                Next
                ' Val turns empty or non-numeric text into 0, so a missing SalaryProvision shows
                ' as 0 rather than raising an error.
                sprSalary_Sheet1.Cells(intCount, 2).Text = Val(dtSal16.Rows(intCount).Item("SalaryProvision").ToString)

                dtr = dtSal17.Select("SalType='17(2)' and  EmployerId=" & (intCount + 1).ToString)
                For Each dr In dtr
                    If intSal172 >= sprSal172_Sheet1.RowCount - 1 Then
                        sprSal172_Sheet1.RowCount += 1
                    End If
                    sprSal172_Sheet1.Cells(intSal172, 0).Text = intCount + 1
                    sprSal172_Sheet1.Cells(intSal172, 1).Text = dr("AllowDesc").ToString
                    ' Uses the same read-back rule as the 17(1) grid: an empty read-back stores
                    ' "OTH" and moves the description to column 3.
                    If sprSal172_Sheet1.Cells(intSal172, 1).Text = "" And dr("AllowDesc").ToString <> "" Then
                        sprSal172_Sheet1.Cells(intSal172, 1).Value = "OTH"
                        sprSal172_Sheet1.Cells(intSal172, 3).Text = dr("AllowDesc").ToString
                    End If
                    sprSal172_Sheet1.Cells(intSal172, 2).Text = dr("AllowAmount").ToString
                    intSal172 += 1
                Next
                sprSalary_Sheet1.Cells(intCount, 4).Text = Val(dtSal16.Rows(intCount).Item("ValuePerk").ToString)

                dtr = dtSal17.Select("SalType='17(3)' and  EmployerId=" & (intCount + 1).ToString)
                For Each dr In dtr
                    If intSal173 >= sprSal173_Sheet1.RowCount - 1 Then
                        sprSal173_Sheet1.RowCount += 1
                    End If
                    sprSal173_Sheet1.Cells(intSal173, 0).Text = intCount + 1
                    sprSal173_Sheet1.Cells(intSal173, 1).Text = dr("AllowDesc").ToString

                    ' Uses the same read-back rule for the 17(3) grid.
                    If sprSal173_Sheet1.Cells(intSal173, 1).Text = "" And dr("AllowDesc").ToString <> "" Then
                        sprSal173_Sheet1.Cells(intSal173, 1).Value = "OTH"
                        sprSal173_Sheet1.Cells(intSal173, 3).Text = dr("AllowDesc").ToString
                    End If
                    sprSal173_Sheet1.Cells(intSal173, 2).Text = dr("AllowAmount").ToString
                    intSal173 += 1
                Next
                sprSalary_Sheet1.Cells(intCount, 6).Text = Val(dtSal16.Rows(intCount).Item("ProfitLieo").ToString)
                sprSalary_Sheet1.Cells(intCount, 9).Text = dtSal16.Rows(intCount).Item("EmplomentType").ToString
                ' Relief89 is taken only from the first Form 16 row. Later employers' values are
                ' not added.
                If intCount = 0 Then
                    txtSal16ia.Text = Val(dtSal16.Rows(intCount).Item("Relief89").ToString)
                End If
                ' Any value above 40001 is replaced with 40000. For example, 52000 becomes 40000,
                ' while values up to 40001 pass through unchanged.
                If Val(txtSal16ia.Text) > 40001 Then
                    txtSal16ia.Text = 40000
                End If
                ' Professional tax and entertainment allowance are running sums added onto the
                ' current text box values, so they total across all employers.
                txtSal16iii.Text = Val(txtSal16iii.Text) + Val(dtSal16.Rows(intCount).Item("ProfTax").ToString)
                txtSal16ii.Text = Val(txtSal16ii.Text) + Val(dtSal16.Rows(intCount).Item("EntertainmentAllow").ToString)
            Next intCount

            strsql = "Select * FROM SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            ' dtSal16 is reused for the exempt-allowance rows, so the Form 16 rows are no longer
            ' available after this point.
            dtSal16.Clear()
            dtSal16 = GetTable(strsql)
            For intCount = 0 To dtSal16.Rows.Count - 1
                If intCount >= sprOtherAllowanceDetails_Sheet1.RowCount - 1 Then
                    sprOtherAllowanceDetails_Sheet1.RowCount += 1
                End If
                ' Descriptions that start with "Sec" go into column 0 unchanged with column 2
                ' blanked. Any other description becomes the code "OTH" with its text in column 2.
                ' The amount always goes into column 1.
                If dtSal16.Rows(intCount).Item("AllowDesc").ToString.StartsWith("Sec") Then
                    sprOtherAllowanceDetails_Sheet1.Cells(intCount, 0).Text = dtSal16.Rows(intCount).Item("AllowDesc").ToString
                    sprOtherAllowanceDetails_Sheet1.Cells(intCount, 2).Text = ""
                    sprOtherAllowanceDetails_Sheet1.Cells(intCount, 1).Value = Val(dtSal16.Rows(intCount).Item("AllowAmount").ToString)
                Else
                    sprOtherAllowanceDetails_Sheet1.Cells(intCount, 0).Value = "OTH"
                    sprOtherAllowanceDetails_Sheet1.Cells(intCount, 2).Text = dtSal16.Rows(intCount).Item("AllowDesc").ToString
                    sprOtherAllowanceDetails_Sheet1.Cells(intCount, 1).Value = Val(dtSal16.Rows(intCount).Item("AllowAmount").ToString)
                End If
            Next
            ' The change handler is called directly with Nothing for both arguments so the
            ' exempt-allowance totals recompute, which means that handler must not depend on its
            ' sender or event data.
            sprOtherAllowanceDetails_Change(Nothing, Nothing)
        Else
            ' This branch runs only when there are no Form 16 rows, and it rebuilds the same grids
            ' from SalMain and SalBasicAllowances.
            Dim Sal171, Exempt As Double
            Dim Allow10 As Short
            Exempt = 0
            ' Basic allowance rows are loaded once, ordered by employer, and filtered per employer
            ' inside the loop.
            strsql = "Select * from SalBasicAllowances where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by EmployerId"
            Dim dtr As DataTable = GetTable(strsql)

            ' SalMain is read one row per employer, ordered by EmoloyerNo, and the row index
            ' intIndex is also the salary grid row.
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by EmoloyerNo"
            dtSal16 = New DataTable
            dtSal16 = GetTable(strsql)
            Allow10 = 0
            For intIndex = 0 To dtSal16.Rows.Count - 1
                If intIndex >= sprSalary_Sheet1.RowCount - 1 Then
                    sprSalary_Sheet1.RowCount += 1
                End If
                ' Here StandardDed is summed over all employers and capped after each addition.
                ' For example, 30000 plus 30000 gives 60000, which is then replaced with 40000.
                txtSal16ia.Text = Val(txtSal16ia.Text) + Val(dtSal16.Rows(intIndex).Item("StandardDed").ToString)
                If Val(txtSal16ia.Text) > 40001 Then
                    txtSal16ia.Text = 40000
                End If
                txtSal16iii.Text = Val(txtSal16iii.Text) + Val(dtSal16.Rows(intIndex).Item("ProfTax").ToString)
                txtSal16ii.Text = Val(txtSal16ii.Text) + Val(dtSal16.Rows(intIndex).Item("EntAllowances").ToString)

                ' EmployerId is placed into the query without quotes, so it must be numeric text
                ' for the lookup to match.
                strsql = "Select * FROM EmployerDetails WHERE EmpId =" & dtSal16.Rows(intIndex).Item("EmployerId").ToString & ""
                Dim dtEmp As DataTable = GetTable(strsql)
                If dtEmp.Rows.Count > 0 Then
                    sprSalary_Sheet1.Cells(intIndex, 0).Text = dtEmp.Rows(0).Item("EmpName").ToString
                    sprSalary_Sheet1.Cells(intIndex, 1).Text = dtEmp.Rows(0).Item("TAN").ToString
                    sprSalary_Sheet1.Cells(intIndex, 10).Text = dtEmp.Rows(0).Item("EmpAddress").ToString
                    sprSalary_Sheet1.Cells(intIndex, 11).Text = dtEmp.Rows(0).Item("EmpCity").ToString
                    sprSalary_Sheet1.Cells(intIndex, 12).Text = dtEmp.Rows(0).Item("EmpState").ToString
                    sprSalary_Sheet1.Cells(intIndex, 13).Text = dtEmp.Rows(0).Item("PIN").ToString
                End If
                dtEmp.Dispose()

                ' A new clsList2019 is created for each employer. Its SalatyItem result fills
                ' column 1, and when that result is "Others" the raw SalDetails text is kept in
                ' column 3.
                Dim sal17 As New clsList2019
                Dim Dr() As DataRow
                ' Allowance rows are matched by comparing their EmployerId with the SalMain row's
                ' EmoloyerNo, not with SalMain's EmployerId.
                Dr = dtr.Select("EmployerId=" & dtSal16.Rows(intIndex).Item("EmoloyerNo").ToString & "")
                ' The per-employer totals are reset here because they are used for the
                ' reconciliation against SalMain that follows the loop.
                Sal171 = 0
                Exempt = 0
                For Each dr1 In Dr
                    If intSal171 >= sprsal171_Sheet1.RowCount - 1 Then
                        sprsal171_Sheet1.RowCount += 1
                    End If
                    sprsal171_Sheet1.Cells(intSal171, 0).Text = dr1("EmployerId").ToString
                    sprsal171_Sheet1.Cells(intSal171, 1).Text = sal17.SalatyItem(dr1("SalDetails").ToString)
                    sprsal171_Sheet1.Cells(intSal171, 2).Text = dr1("SalTotal").ToString
                    If sprsal171_Sheet1.Cells(intSal171, 1).Text = "Others" Then
                        sprsal171_Sheet1.Cells(intSal171, 3).Text = dr1("SalDetails").ToString
                    End If
                    Sal171 = Sal171 + Val(dr1("SalTotal").ToString)
                    intSal171 += 1
                    ' A detail row with a non-zero Exempt amount also adds an "OTH" row to the
                    ' exempt-allowance grid. Allow10 is shared across employers, so these rows
                    ' accumulate.
                    If Val(dr1("Exempt").ToString) <> 0 Then
                        If Allow10 >= sprOtherAllowanceDetails_Sheet1.RowCount - 1 Then
                            sprOtherAllowanceDetails_Sheet1.RowCount += 1
                        End If
                        sprOtherAllowanceDetails_Sheet1.Cells(Allow10, 0).Value = "OTH"
                        sprOtherAllowanceDetails_Sheet1.Cells(Allow10, 2).Text = dr1("SalDetails").ToString
                        sprOtherAllowanceDetails_Sheet1.Cells(Allow10, 1).Value = Val(dr1("Exempt").ToString)
                        Exempt = Exempt + Val(dr1("Exempt").ToString)
                        Allow10 += 1
                    End If
                Next
                ' If the detail rows do not add up to BasicAndAllo, the gap is added as an
                ' "Others" row. For example, a BasicAndAllo of 500000 with details of 450000 adds
                ' 50000, and details larger than the total give a negative row.
                If Sal171 <> Val(dtSal16.Rows(intIndex).Item("BasicAndAllo").ToString) Then
                    If intSal171 >= sprsal171_Sheet1.RowCount - 1 Then
                        sprsal171_Sheet1.RowCount += 1
                    End If
                    sprsal171_Sheet1.Cells(intSal171, 0).Text = dtSal16.Rows(intIndex).Item("EmoloyerNo").ToString
                    sprsal171_Sheet1.Cells(intSal171, 1).Text = "Others"
                    sprsal171_Sheet1.Cells(intSal171, 2).Text = Val(dtSal16.Rows(intIndex).Item("BasicAndAllo").ToString) - Sal171
                    sprsal171_Sheet1.Cells(intSal171, 3).Text = "Other Allowance"
                    intSal171 += 1
                End If
                ' The exemptions are reconciled the same way: any difference from AllowanceExempt
                ' becomes an "Other Allowance" exempt row, and it can be negative.
                If Exempt <> Val(dtSal16.Rows(intIndex).Item("AllowanceExempt").ToString) Then
                    If Allow10 >= sprOtherAllowanceDetails_Sheet1.RowCount - 1 Then
                        sprOtherAllowanceDetails_Sheet1.RowCount += 1
                    End If
                    sprOtherAllowanceDetails_Sheet1.Cells(Allow10, 0).Value = "OTH"
                    sprOtherAllowanceDetails_Sheet1.Cells(Allow10, 2).Text = "Other Allowance"
                    sprOtherAllowanceDetails_Sheet1.Cells(Allow10, 1).Value = Val(dtSal16.Rows(intIndex).Item("AllowanceExempt").ToString) - Exempt
                    Allow10 += 1
                End If
                ' The 17(1) totals are recalculated after each employer, before the perquisite and
                ' exempt grids are refreshed.
                sprsal171_Change(Nothing, Nothing)
                ' Only a non-zero Perquisite produces a 17(2) entry in this branch, written as an
                ' "Others" row with an "Other Allowance" description.
                If Val(dtSal16.Rows(intIndex).Item("Perquisite").ToString) <> 0 Then
                    sprSal172_Sheet1.RowCount += 1
                    sprSal172_Sheet1.Cells(0, 0).Text = Val(dtSal16.Rows(intIndex).Item("EmoloyerNo").ToString)
                    sprSal172_Sheet1.Cells(0, 1).Text = "Others"
                    sprSal172_Sheet1.Cells(0, 2).Text = Val(dtSal16.Rows(intIndex).Item("Perquisite").ToString)
                    sprSal172_Sheet1.Cells(0, 3).Text = "Other Allowance"
                End If
                sprsal172_Change(Nothing, Nothing)

                sprOtherAllowanceDetails_Change(Nothing, Nothing)
            Next intIndex
        End If
        ' The salary grid is recalculated once after either branch, using a constructed
        ' ChangeEventArgs that points at row 0, column 0 of sprSalary.
        sprSalary_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSalary), 0, 0))

        ' Each house property fills one column of sprHouseProperty, starting at column 1, in SrNo
        ' order. Rows 0 to 3 hold the address, 4 and 5 the co-ownership flag and share, 6 the
        ' occupancy type, 9 to 11 rent, unrealised rent and municipal tax, 16 the deductions, and
        ' 20 to 22 country, zip code and owner.
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        Dim CoOwnerPer As String
        CoOwnerPer = 1
        Dim PercentLetOut As String
        Dim dtBuildInfo As DataTable = GetTable(strsql)
        ' Clears data from column 1 rightward, leaving column 0 in place, so values from an
        ' earlier load do not linger in property columns.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)
        If dtBuildInfo.Rows.Count > 0 Then
            For intBuilCount = 0 To dtBuildInfo.Rows.Count - 1
                ' HPAdvanceNext is called whenever the target column index intBuilCount + 1 is at
                ' or past ColumnCount, before any cell in that column is written.
                If intBuilCount + 1 >= sprHouseProperty_Sheet1.ColumnCount Then
                    HPAdvanceNext()
                End If
                Salary = 0
                sprHouseProperty_Sheet1.Cells(0, intBuilCount + 1).Text = dtBuildInfo.Rows(intBuilCount).Item("Address").ToString
                sprHouseProperty_Sheet1.Cells(1, intBuilCount + 1).Text = dtBuildInfo.Rows(intBuilCount).Item("City").ToString
                sprHouseProperty_Sheet1.Cells(2, intBuilCount + 1).Text = dtBuildInfo.Rows(intBuilCount).Item("State").ToString
                sprHouseProperty_Sheet1.Cells(3, intBuilCount + 1).Text = dtBuildInfo.Rows(intBuilCount).Item("Pin").ToString

                sprHouseProperty_Sheet1.Cells(20, intBuilCount + 1).Text = dtBuildInfo.Rows(intBuilCount).Item("CountryName").ToString
                sprHouseProperty_Sheet1.Cells(21, intBuilCount + 1).Text = dtBuildInfo.Rows(intBuilCount).Item("ZipCode").ToString
                ' A DBNull co-owned flag is stored as False. Otherwise the field's text is stored,
                ' and it is compared as a string further down.
                sprHouseProperty_Sheet1.Cells(4, intBuilCount + 1).Value = IIf(IsDBNull(dtBuildInfo.Rows(intBuilCount).Item("IsPropertyCoOwned")), False, dtBuildInfo.Rows(intBuilCount).Item("IsPropertyCoOwned").ToString)
                ' The percentage text has any "%" removed and is divided by 100. For example, "50
                ' %" becomes 50 and then 0.5.
                strCRA = dtBuildInfo.Rows(intBuilCount).Item("YourPercentage").ToString
                strCRA = strCRA.Replace("%", "").Trim
                sprHouseProperty_Sheet1.Cells(5, intBuilCount + 1).Value = Val(strCRA) / 100
                ' An empty country defaults to "INDIA-91". Rows 20 and 21 are written a second
                ' time here with the same source values.
                If dtBuildInfo.Rows(intBuilCount).Item("CountryName").ToString = "" Then
                    sprHouseProperty_Sheet1.Cells(20, intBuilCount + 1).Text = "INDIA-91"
                Else
                    sprHouseProperty_Sheet1.Cells(20, intBuilCount + 1).Text = dtBuildInfo.Rows(intBuilCount).Item("CountryName").ToString
                End If
                sprHouseProperty_Sheet1.Cells(21, intBuilCount + 1).Text = dtBuildInfo.Rows(intBuilCount).Item("ZipCode").ToString

                ' When PropertyOwner is empty, the owner code defaults to "SE".
                If dtBuildInfo.Rows(intBuilCount).Item("PropertyOwner").ToString <> "" Then
                    sprHouseProperty_Sheet1.Cells(22, intBuilCount + 1).Text = dtBuildInfo.Rows(intBuilCount).Item("PropertyOwner").ToString
                Else
                    sprHouseProperty_Sheet1.Cells(22, intBuilCount + 1).Value = "SE"
                End If
                ' When the property is not co-owned (the flag reads "False" or is empty), the
                ' share is forced to 1, overriding the percentage written just above.
                If sprHouseProperty_Sheet1.Cells(4, intBuilCount + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, intBuilCount + 1).Value = "" Then
                    sprHouseProperty_Sheet1.Cells(5, intBuilCount + 1).Value = 1
                End If
                ' PercentLetOut stays empty unless the property is let out, and an empty value
                ' acts as a factor of 1 in the scaling below.
                PercentLetOut = ""
                ' Occupancy is chosen in this order: any positive PercentLetOut gives "Let Out".
                ' Otherwise a positive PercentSO gives "Deemed let out" when DeemedTobeLetout has
                ' that exact text, and "Self-Occupied" in every other case. When neither is
                ' positive, row 6 stays cleared.
                If Val(dtBuildInfo.Rows(intBuilCount).Item("PercentLetOut").ToString) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, intBuilCount + 1).Text = "Let Out"
                    PercentLetOut = Val(dtBuildInfo.Rows(intBuilCount).Item("PercentLetOut").ToString)
                Else
                    If Val(dtBuildInfo.Rows(intBuilCount).Item("PercentSO").ToString) > 0 Then
                        If dtBuildInfo.Rows(intBuilCount).Item("DeemedTobeLetout").ToString = "Deemed to be let out" Then
                            sprHouseProperty_Sheet1.Cells(6, intBuilCount + 1).Text = "Deemed let out"
                        Else
                            sprHouseProperty_Sheet1.Cells(6, intBuilCount + 1).Text = "Self-Occupied"
                        End If
                    End If
                End If
                sprHouseProperty_Sheet1.Cells(9, intBuilCount + 1).Value = Val(dtBuildInfo.Rows(intBuilCount).Item("RentReceived").ToString)
                ' The annual letable value replaces rent received only when it is larger both
                ' before and after scaling by PercentLetOut. For example, with rent 100000, a
                ' value of 120000 and no let-out percentage, row 9 becomes 120000, while a stored
                ' PercentLetOut of 0.5 gives 60000 and the rent stays at 100000.
                Salary = Val(dtBuildInfo.Rows(intBuilCount).Item("AnnualLatableValue").ToString)
                If Salary > Val(sprHouseProperty_Sheet1.Cells(9, intBuilCount + 1).Value) Then
                    Salary = Salary * IIf(Val(PercentLetOut) = 0, 1, Val(PercentLetOut))
                    If Val(sprHouseProperty_Sheet1.Cells(9, intBuilCount + 1).Value) < Salary Then
                        sprHouseProperty_Sheet1.Cells(9, intBuilCount + 1).Value = Salary
                    End If
                End If
                sprHouseProperty_Sheet1.Cells(10, intBuilCount + 1).Value = Val(dtBuildInfo.Rows(intBuilCount).Item("UnRealizedRent").ToString)
                ' Municipal tax is scaled by the same factor and rounded with Math.Round, which by
                ' default rounds halves to the even number. For example, 2500 times 0.5 gives
                ' 1250.
                sprHouseProperty_Sheet1.Cells(11, intBuilCount + 1).Value = Math.Round(Val(dtBuildInfo.Rows(intBuilCount).Item("MunicipalTax").ToString) * IIf(Val(PercentLetOut) = 0, 1, Val(PercentLetOut)))
                sprHouseProperty_Sheet1.Cells(16, intBuilCount + 1).Value = Val(dtBuildInfo.Rows(intBuilCount).Item("TotalDeduction").ToString)
                ' HPCalculation is called with the 1-based property column after that column's
                ' inputs are all written.
                HPCalculation(intBuilCount + 1)
            Next intBuilCount
            ' The whole house-property grid is recalculated once after all properties are loaded,
            ' and only when at least one property exists.
            sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
        End If
        ' Only co-owner rows with HPNo above 0 are loaded, one grid row each. The HPNo in column 0
        ' links each row to its property.
        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'and HPNo>0"
        dtBuildInfo.Clear()
        dtBuildInfo = GetTable(strsql)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)
        For intBuilCount = 0 To dtBuildInfo.Rows.Count - 1
            ' Unlike the salary grids, this grid grows only when the index equals RowCount, so no
            ' spare blank row is kept.
            If intBuilCount >= sprITR2CoOwnerProp_Sheet1.RowCount Then
                sprITR2CoOwnerProp_Sheet1.RowCount += 1
            End If
            sprITR2CoOwnerProp_Sheet1.Cells(intBuilCount, 0).Text = IIf(IsDBNull(dtBuildInfo.Rows(intBuilCount).Item("HPNo")), "", dtBuildInfo.Rows(intBuilCount).Item("HPNo"))
            sprITR2CoOwnerProp_Sheet1.Cells(intBuilCount, 1).Text = IIf(IsDBNull(dtBuildInfo.Rows(intBuilCount).Item("NameOfCowner")), "", dtBuildInfo.Rows(intBuilCount).Item("NameOfCowner"))
            sprITR2CoOwnerProp_Sheet1.Cells(intBuilCount, 2).Text = IIf(IsDBNull(dtBuildInfo.Rows(intBuilCount).Item("PANOfCowner")), "", dtBuildInfo.Rows(intBuilCount).Item("PANOfCowner"))
            ' A DBNull SharePercent becomes 0, and the value is then converted in the same way as
            ' a property share, for example "25%" becomes 0.25.
            strCRA = IIf(IsDBNull(dtBuildInfo.Rows(intBuilCount).Item("SharePercent")), 0, dtBuildInfo.Rows(intBuilCount).Item("SharePercent"))
            strCRA = strCRA.Replace("%", "").Trim
            sprITR2CoOwnerProp_Sheet1.Cells(intBuilCount, 3).Text = Val(strCRA) / 100
        Next intBuilCount

        ' Tenant rows are linked to properties through HPNo in column 0. DBNull fields are shown
        ' as empty text.
        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtBuildInfo.Clear()
        dtBuildInfo = GetTable(strsql)
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)
        If dtBuildInfo.Rows.Count > 0 Then
            For intBuilCount = 0 To dtBuildInfo.Rows.Count - 1
                If intBuilCount >= sprTenantDetails_Sheet1.RowCount Then
                    sprTenantDetails_Sheet1.RowCount += 1
                End If
                sprTenantDetails_Sheet1.Cells(intBuilCount, 0).Text = IIf(IsDBNull(dtBuildInfo.Rows(intBuilCount).Item("HPNo")), "", dtBuildInfo.Rows(intBuilCount).Item("HPNo"))
                sprTenantDetails_Sheet1.Cells(intBuilCount, 1).Text = IIf(IsDBNull(dtBuildInfo.Rows(intBuilCount).Item("NameOfTenant")), "", dtBuildInfo.Rows(intBuilCount).Item("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(intBuilCount, 2).Text = IIf(IsDBNull(dtBuildInfo.Rows(intBuilCount).Item("PANOfTenant")), "", dtBuildInfo.Rows(intBuilCount).Item("PANOfTenant"))
            Next intBuilCount
        End If
        ' Arrears of rent are read as a single value straight into txtHPPassInc.
        strsql = "Select ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        txtHPPassInc.Text = Getsqlvalue(strsql, Nothing)
        ' Only rows with MinorNo '0' are read here, which are the assessee's own other-source
        ' income rows. Minors' income is loaded separately further down.
        strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        Dim dtOthInc As DataTable = GetTable(strsql)
        ' dblIncome collects the expenses that end up in txtExpensesSec57. dblPassInc1, dblIncFPI,
        ' dblTFA, dblDivInc10 and dblDivInc feed the special-rate grid. intCntCS and intCntSI are
        ' the next free rows in sprOSOther and sprOSSI. All of them start at 0 as VB locals.
        Dim strType, strExempt As String, dblIncome, dblTFA, dblDivInc, dblPassInc1, dblDivInc10, dblIncFPI As Double, intCntCS, intCntSI As Short

        For i = 0 To dtOthInc.Rows.Count - 1
            ' The source name is upper-cased before matching, so every Case label below must be
            ' written in upper case.
            strType = UCase(dtOthInc.Rows(i).Item("strOthIncomeSource").ToString)
            strExempt = dtOthInc.Rows(i).Item("OthIncOthInfo").ToString
            ' sprOSOther is grown before the code knows whether this income row will use it.
            If intCntCS >= sprOSOther_Sheet1.RowCount Then
                sprOSOther_Sheet1.RowCount += 1
            End If
            Select Case strType
                ' Both royalty clauses add into dblIncFPI, which later becomes the "5A1bA" row of
                ' the special-rate grid.
                Case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(A)]", "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(B)]"
                    dblIncFPI = dblIncFPI + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                Case "OTHER DIVIDEND"
                    txtDividendsIncome.Text = Val(txtDividendsIncome.Text) + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                Case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES"
                    If Not UCase(strExempt).Contains("EXEMPT") Then
                        txtOSPassInc.Text = Val(txtOSPassInc.Text) + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    End If
                ' PPF interest falls into an empty case, so it reaches no box and adds no expense.
                Case "PPF INTEREST"

                Case "INCOME FROM OWNING RACE HORSES"
                    txtReceiptRaceHorse.Text = Val(txtReceiptRaceHorse.Text) + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    txtDeductionSec57RaceHorse.Text = Val(txtDeductionSec57RaceHorse.Text) + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                Case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA"
                    ' This case adds the taxable amount rather than OthIncome. AnonymousDonation
                    ' is added to this total later, before the 5BBDA row is written.
                    dblPassInc1 = dblPassInc1 + Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                Case "DEEMED INCOME CHARGEABLE TO TAX U/S 59"
                    ' The exact text "From Owning or Maintaining Race Horses" sends the amount to
                    ' the race-horse box. These boxes are assigned, not added to, so the last
                    ' matching row wins.
                    If strExempt = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    Else
                        txtOSDed59.Text = Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    End If
                Case "DEDUCTION NOT ALLOWABLE U/S 58"
                    If strExempt = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    Else
                        txtOSDed58.Text = Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    End If
                    dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                Case "INCOME FROM PATENT U/S 115BBF"
                    dblDivInc = dblDivInc + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                Case "FAMILY PENSION"
                    txtFamilyPension.Text = Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    ' The deduction is the gross amount minus the taxable amount. For example,
                    ' 60000 gross and 45000 taxable give a deduction of 15000.
                    txtDeductionUs57iia.Text = Val(dtOthInc.Rows(i).Item("OthIncome").ToString) - Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                Case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION", "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)"
                    ' The asset-wise differences are read only when this row's income is positive.
                    ' Any AssetType other than the four named ones falls into the last case.
                    If Val(dtOthInc.Rows(i).Item("OthIncome").ToString) > 0 Then
                        strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'" & _
                        "group by AssetType"
                        Dim dtImmov As DataTable = GetTable(strsql)
                        Dim strImmovType As String
                        For IntIndex = 0 To dtImmov.Rows.Count - 1
                            strImmovType = dtImmov.Rows(IntIndex).Item("AssetType").ToString
                            Select Case strImmovType
                                Case "Money"
                                    txtOSaggrtvaluewithoutcons562x.Text = Val(dtImmov.Rows(IntIndex).Item("Difference").ToString)
                                Case "ImmovableWithoutConsideration"
                                    txtimmovpropwithoutcons562x.Text = Val(dtImmov.Rows(IntIndex).Item("Difference").ToString)
                                Case "OthWithoutConsideration"
                                    txtanyotherpropwithoutcons562x.Text = Val(dtImmov.Rows(IntIndex).Item("Difference").ToString)
                                Case "OthInadequateConsideration"
                                    txtanyotherpropinadeqcons562x.Text = Val(dtImmov.Rows(IntIndex).Item("Difference").ToString)
                                Case Else '"ImmovableInadequateConsideration"
                                    txtimmovpropinadeqcons562x.Text = Val(dtImmov.Rows(IntIndex).Item("Difference").ToString)
                            End Select
                        Next
                    End If
                    dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)

                Case "INVESTMENT INCOME U/S 115E(A)"
                    dblTFA = dblTFA + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)

                Case "BANK SAVING A/C INTEREST"
                    txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                Case "POST OFFICE INTEREST"
                    ' The text "True" in OthIncOthInfo sends the taxable amount to term deposits,
                    ' and anything else sends it to savings interest.
                    If dtOthInc.Rows(i).Item("OthIncOthInfo").ToString = "True" Then
                        txtOSTermDeposit.Text = Val(txtOSTermDeposit.Text) + Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                        dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                    Else
                        txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                        dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                    End If
                    ' Any gap between gross and taxable interest is logged as an exempt "Post
                    ' Office Interest" row.
                    If Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString) <> Val(dtOthInc.Rows(i).Item("OthIncome").ToString) Then
                        Dim Indext As Short
                        sprOtherExemptDetails_Sheet1.RowCount += 1
                        ' The target row works out to the count of non-empty rows: an empty grid
                        ' gives -1, which becomes 0, and two filled rows give 1 plus 1, which is
                        ' 2. The row added just above makes room for it.
                        Indext = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        If Indext < 0 Then
                            Indext = 0
                        Else
                            Indext += 1
                        End If
                        sprOtherExemptDetails_Sheet1.Cells(Indext, 0).Value = "OTH"
                        sprOtherExemptDetails_Sheet1.Cells(Indext, 2).Text = "Post Office Interest"
                        sprOtherExemptDetails_Sheet1.Cells(Indext, 1).Text = Val(dtOthInc.Rows(i).Item("OthIncome").ToString) - Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                    End If
                Case "INTEREST ON FIXED DEPOSITES", "INTEREST ON FIXED(TERM) DEPOSITES", "BANK FDR INTEREST", "INTEREST FROM COOPERATIVE SOCIETY"
                    txtOSTermDeposit.Text = Val(txtOSTermDeposit.Text) + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                Case "INTEREST ON IT REFUND"
                    txtOSTaxRefund.Text = Val(txtOSTaxRefund.Text) + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                Case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG"
                    dblDivInc10 = dblDivInc10 + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                    dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                Case "DEEMED INCOME U/S 115BBE"
                    ' The sub-type is matched on the exact OthIncOthInfo text, spelling included.
                    ' An unmatched text sets no box, but its expenses are still added below.
                    Select Case strExempt
                        Case "Cash credits u/s 68"
                            txtOS68.Text = Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                        Case "Unexplained investments u/s 69"
                            txtOS69.Text = Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                        Case "Unexplained money etc. u/s 69A"
                            txtOS69A.Text = Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                        Case "Undisclosed investments etc. u/s 69B"
                            txtOS69B.Text = Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                        Case "Unexplained expenditurte etc. u/s 69C"
                            txtOS69C.Text = Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                        Case "Amount borrowed or repaid on hundi u/s 69D"
                            txtOS69D.Text = Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString)
                    End Select
                    dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                Case Else
                    ' These tests run in order. Sukanya Samriddhi interest, allowances of members
                    ' of Parliament and any row whose info contains "EXEMPT" are skipped first.
                    ' After that, "INTEREST" is tested before "RENT" and "WINNINGS", so a name
                    ' containing both words counts as interest.
                    If strType.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then
                    ElseIf strType.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") Then
                    ElseIf UCase(strExempt).Contains("EXEMPT") Then
                    ElseIf strType.Contains("INTEREST") Then
                        txtOSotherinterest.Text = Val(txtOSotherinterest.Text) + Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                        dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                    ElseIf strType.Contains("RENT") Then
                        ' Rent and winnings add the raw field values without Val, unlike the other
                        ' cases.
                        txtRentalIncome.Text = Val(txtRentalIncome.Text) + dtOthInc.Rows(i).Item("OthIncome")
                        dblIncome += dtOthInc.Rows(i).Item("OthIncExpenses")
                    ElseIf strType.Contains("WINNINGS") Then
                        txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + dtOthInc.Rows(i).Item("OthIncome")
                        ' strBalDistance keeps the period text of the last winnings row, and it
                        ' decides the accrual column for lottery winnings at the end.
                        strBalDistance = dtOthInc.Rows(i).Item("OthIncOthInfo").ToString
                    Else
                        ' Any remaining source goes into sprOSOther only when its taxable amount
                        ' is non-zero and it is not marked exempt. Column 1 gets the gross
                        ' OthIncome.
                        If Val(dtOthInc.Rows(i).Item("OthIncTaxable").ToString) <> 0 And Not UCase(strExempt).Contains("EXEMPT") Then
                            sprOSOther_Sheet1.Cells(intCntCS, 0).Text = strType
                            sprOSOther_Sheet1.Cells(intCntCS, 1).Value = Val(dtOthInc.Rows(i).Item("OthIncome").ToString)
                            intCntCS += 1
                            dblIncome = dblIncome + Val(dtOthInc.Rows(i).Item("OthIncExpenses").ToString)
                        End If
                    End If
            End Select
        Next
        strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtOthInc = New DataTable
        dtOthInc = GetTable(strsql)

        ' Common expenses named "Depreciation" go into their own box. Every other description is
        ' added to the total expenses.
        For i = 0 To dtOthInc.Rows.Count - 1
            strType = dtOthInc.Rows(i).Item("ExpenseDescription")
            Select Case strType
                Case "Depreciation"
                    txtDepreciationSec57.Text = Val(txtDepreciationSec57.Text) + Val(dtOthInc.Rows(i).Item("Amount").ToString)
                Case Else
                    dblIncome = dblIncome + dtOthInc.Rows(i).Item("Amount")
            End Select
        Next

        strsql = "Select * From OthPersonIncome Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.ToString & "'"
        dtOthInc = New DataTable
        dtOthInc = GetTable(strsql)
        ' Minors' exempt rows are appended after the rows already filled in the exempt grid,
        ' including any Post Office rows added above.
        Dim Index As Integer = sprOtherExemptDetails_Sheet1.NonEmptyRowCount
        Dim dblIncomeInterest As Double = 0
        intCntCS = 0
        For i = 0 To dtOthInc.Rows.Count - 1
            If Index >= sprOtherExemptDetails_Sheet1.RowCount Then sprOtherExemptDetails_Sheet1.RowCount += 1
            If intCntCS >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            sprMinorIncome_Sheet1.Cells(intCntCS, 0).Text = dtOthInc.Rows(i).Item("MinorName").ToString
            sprMinorIncome_Sheet1.Cells(intCntCS, 1).Text = dtOthInc.Rows(i).Item("MinorPAN").ToString
            sprMinorIncome_Sheet1.Cells(intCntCS, 2).Text = dtOthInc.Rows(i).Item("Relation").ToString
            sprMinorIncome_Sheet1.Cells(intCntCS, 3).Value = Val(dtOthInc.Rows(i).Item("Income").ToString)
            sprMinorIncome_Sheet1.Cells(intCntCS, 4).Value = "OS"
            ' Above 1500, the clubbed income is reduced by 1500 and 1500 is logged as exempt. At
            ' or below 1500, the whole amount is exempt and the clubbed income is 0. For example,
            ' 5000 gives 3500 clubbed and 1500 exempt, while 1200 gives 0 and 1200.
            If Val(sprMinorIncome_Sheet1.Cells(intCntCS, 3).Value) > 1500 Then
                sprMinorIncome_Sheet1.Cells(intCntCS, 3).Value = Val(sprMinorIncome_Sheet1.Cells(intCntCS, 3).Value) - 1500
                ' BankSavingInt80TTA is collected only for minors above the 1500 threshold, and it
                ' is later moved into savings interest.
                dblIncomeInterest = dblIncomeInterest + Val(dtOthInc.Rows(i).Item("BankSavingInt80TTA").ToString)
                sprOtherExemptDetails_Sheet1.Cells(Index, 0).Value = "OTH"
                sprOtherExemptDetails_Sheet1.Cells(Index, 2).Text = "Minor Income Exempt u/s 10(32)"
                sprOtherExemptDetails_Sheet1.Cells(Index, 1).Text = 1500
                Index += 1
            Else
                sprMinorIncome_Sheet1.Cells(intCntCS, 3).Value = 0
                sprOtherExemptDetails_Sheet1.Cells(Index, 0).Value = "OTH"
                sprOtherExemptDetails_Sheet1.Cells(Index, 2).Text = "Minor Income Exempt u/s 10(32)"
                sprOtherExemptDetails_Sheet1.Cells(Index, 1).Text = Val(dtOthInc.Rows(i).Item("Income").ToString)
                Index += 1
            End If
            intCntCS += 1
        Next
        strsql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtOthInc = New DataTable
        dtOthInc = GetTable(strsql)
        ' Only the first relative-income row is used. Each non-zero amount takes the next row of
        ' the minor grid, and only column 3 is filled.
        If dtOthInc.Rows.Count > 0 Then
            If intCntCS >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If
            If Val(dtOthInc.Rows(0).Item("SpouceIncome").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intCntCS, 3).Value = Val(dtOthInc.Rows(0).Item("SpouceIncome").ToString)
                intCntCS += 1
            End If
            If intCntCS >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If
            If Val(dtOthInc.Rows(0).Item("AssetToSpouce").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intCntCS, 3).Value = Val(dtOthInc.Rows(0).Item("AssetToSpouce").ToString)
                intCntCS += 1
            End If
            If intCntCS >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If
            If Val(dtOthInc.Rows(0).Item("AssetToSunsWife").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intCntCS, 3).Value = Val(dtOthInc.Rows(0).Item("AssetToSunsWife").ToString)
                intCntCS += 1
            End If
        End If
        intCntSI = 0
        ' The minors' savings interest is added to bank savings interest, and ClubbingIncome minus
        ' that interest becomes a "Minor Income" row. For example, 10000 clubbing with 2000
        ' interest gives 8000.
        If dtTaxDetails.Rows.Count > 0 Then
            txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + dblIncomeInterest
            If Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString) - dblIncomeInterest <> 0 Then
                ' intCntCS is reset to the non-empty row count so the row is appended after the
                ' sources already listed.
                intCntCS = sprOSOther_Sheet1.NonEmptyRowCount
                If intCntCS >= sprOSOther_Sheet1.RowCount Then
                    sprOSOther_Sheet1.RowCount += 1
                End If
                sprOSOther_Sheet1.Cells(intCntCS, 0).Text = "Minor Income"
                sprOSOther_Sheet1.Cells(intCntCS, 1).Text = Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString) - dblIncomeInterest
            End If
        End If
        ' Special-rate rows are written from row 0 in a fixed order: 5BBDA, 5A1bA, 5Ea, 5BBG,
        ' 5BBF. Only totals above zero are written, except 5A1bA, which is written whenever it is
        ' non-zero.
        If dblPassInc1 > 0 Then
            strsql = "select AnonymousDonation from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            ' AnonymousDonation is added only when there is 115BBDA income, and the combined total
            ' is also what the dividend accrual split below works with.
            dblPassInc1 = dblPassInc1 + Val(Getsqlvalue(strsql, Nothing).ToString)
            If intCntSI >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If
            sprOSSI_Sheet1.Cells(intCntSI, 0).Value = "5BBDA"
            sprOSSI_Sheet1.Cells(intCntSI, 1).Value = dblPassInc1
            intCntSI += 1
        End If
        If dblIncFPI <> 0 Then
            If intCntSI >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If
            sprOSSI_Sheet1.Cells(intCntSI, 0).Value = "5A1bA"
            sprOSSI_Sheet1.Cells(intCntSI, 1).Value = dblIncFPI
            intCntSI += 1
        End If
        If dblTFA > 0 Then
            If intCntSI >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If
            sprOSSI_Sheet1.Cells(intCntSI, 0).Value = "5Ea"
            sprOSSI_Sheet1.Cells(intCntSI, 1).Value = dblTFA
            intCntSI += 1
        End If
        If dblDivInc10 > 0 Then
            If intCntSI >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If
            sprOSSI_Sheet1.Cells(intCntSI, 0).Value = "5BBG"
            sprOSSI_Sheet1.Cells(intCntSI, 1).Value = dblDivInc10
            intCntSI = intCntSI + 1
        End If
        If dblDivInc > 0 Then
            If intCntSI >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If
            sprOSSI_Sheet1.Cells(intCntSI, 0).Text = "5BBF"
            sprOSSI_Sheet1.Cells(intCntSI, 1).Value = dblDivInc
            intCntSI += 1
        End If
        ' The collected expenses replace the expenses box rather than adding to it.
        txtExpensesSec57.Text = dblIncome
        sprOSOther_Change(Nothing, Nothing)

        sprOSSI_Change(Nothing, Nothing)
        ' The 115BBDA dividends are spread over the five accrual periods in row 0 of
        ' sprOSAccruDtls, and the amounts are then trimmed to match dblPassInc1.
        If dblPassInc1 > 0 Then
            strsql = "select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by RowNo"
            dtOthInc = New DataTable
            dtOthInc = GetTable(strsql)
            Dim dtDivdate As Date
            For i = 0 To dtOthInc.Rows.Count - 1
                ' When DividentDate is not a valid date, dtDivdate keeps the previous row's value,
                ' or the default Date for the first row.
                If IsDate(dtOthInc.Rows(i).Item("DividentDate").ToString) Then
                    dtDivdate = DateValue(Format(Convert.ToDateTime(dtOthInc.Rows(i).Item("DividentDate").ToString), "dd/MM/yyyy"))
                End If
                ' The first matching bound wins: before 16 June, 16 September and 16 December of
                ' the year taken from the first four characters of strFY, then before 16 March and
                ' up to 31 March of the following year. These map to columns 1 to 5. For example,
                ' with strFY starting 2018, a dividend on 10 August 2018 goes to column 2, and a
                ' date after 31 March 2019 lands in no column.
                Select Case dtDivdate
                    Case Is < "16/06/" & Strings.Left(strFY, 4)
                        sprOSAccruDtls_Sheet1.Cells(0, 1).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 1).Value) + Val(dtOthInc.Rows(i).Item("DividentInc").ToString)
                    Case Is < "16/09/" & Strings.Left(strFY, 4)
                        sprOSAccruDtls_Sheet1.Cells(0, 2).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 2).Value) + Val(dtOthInc.Rows(i).Item("DividentInc").ToString)
                    Case Is < "16/12/" & Strings.Left(strFY, 4)
                        sprOSAccruDtls_Sheet1.Cells(0, 3).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 3).Value) + Val(dtOthInc.Rows(i).Item("DividentInc").ToString)
                    Case Is < "16/03/" & Val(Strings.Left(strFY, 4) + 1).ToString
                        sprOSAccruDtls_Sheet1.Cells(0, 4).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 4).Value) + Val(dtOthInc.Rows(i).Item("DividentInc").ToString)
                    Case Is <= "31/03/" & Val(Strings.Left(strFY, 4) + 1).ToString
                        sprOSAccruDtls_Sheet1.Cells(0, 5).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 5).Value) + Val(dtOthInc.Rows(i).Item("DividentInc").ToString)
                End Select
            Next
            ' Periods are walked from the latest (5) back to the earliest (1). A column is kept
            ' while the remaining total exceeds it, the column that uses up the total is capped at
            ' what is left, and earlier columns are zeroed. For example, a total of 15000 over
            ' 5000, 8000, 0, 4000 and 6000 gives 0, 5000, 0, 4000 and 6000.
            For i = 5 To 1 Step -1
                If Val(sprOSAccruDtls_Sheet1.Cells(0, i).Value) > 0 And dblPassInc1 > 0 Then
                    If dblPassInc1 > Val(sprOSAccruDtls_Sheet1.Cells(0, i).Value) Then
                        dblPassInc1 = dblPassInc1 - Val(sprOSAccruDtls_Sheet1.Cells(0, i).Value)
                    Else
                        sprOSAccruDtls_Sheet1.Cells(0, i).Value = dblPassInc1
                        dblPassInc1 = 0
                    End If
                Else
                    sprOSAccruDtls_Sheet1.Cells(0, i).Value = 0
                End If
            Next
        End If

        ' The whole winnings amount goes into one column of row 1, chosen by the exact period
        ' text. Any other text leaves row 1 unfilled.
        If Val(txtWinningFromLotteries.Text) > 0 Then
            If strBalDistance = "Up to 15/6" Then
                sprOSAccruDtls_Sheet1.Cells(1, 1).Text = Val(txtWinningFromLotteries.Text)
            ElseIf strBalDistance = "From 16/6 to 15/9" Then
                sprOSAccruDtls_Sheet1.Cells(1, 2).Text = Val(txtWinningFromLotteries.Text)
            ElseIf strBalDistance = "From 16/9 to 15/12" Then
                sprOSAccruDtls_Sheet1.Cells(1, 3).Text = Val(txtWinningFromLotteries.Text)
            ElseIf strBalDistance = "From 16/12 to 15/3" Then
                sprOSAccruDtls_Sheet1.Cells(1, 4).Text = Val(txtWinningFromLotteries.Text)
            ElseIf strBalDistance = "From 16/3 to 31/3" Then
                sprOSAccruDtls_Sheet1.Cells(1, 5).Text = Val(txtWinningFromLotteries.Text)
            End If
        End If
        strsql = "select FAApplicable from Assessee_OtherDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The FAApplicable value is set directly as the combo box text.
        cboYNOutsideIndia.Text = Getsqlvalue(strsql, Nothing).ToString
    End Sub
End Class
